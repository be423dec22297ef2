Partial Class STOK
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
End Class
