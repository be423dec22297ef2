Partial Class IRSALIYE_ALISB
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
End Class
