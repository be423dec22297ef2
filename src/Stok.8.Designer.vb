Partial Class STOK
    Inherits System.Windows.Forms.Form

    Public WithEvents SimpleButton17 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton20 As DevExpress.XtraEditors.SimpleButton
End Class
