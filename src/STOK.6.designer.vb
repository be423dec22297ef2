Partial Class STOK
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox53 As System.Windows.Forms.TextBox
    Public WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextBox58 As System.Windows.Forms.TextBox
End Class
