Partial Class CARI_BILGI
    Inherits System.Windows.Forms.Form

    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents Label11 As Label
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CB_Cari As ComboBox
    Friend WithEvents Label128 As Label
    Friend WithEvents TextBox86 As TextBox
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label127 As Label
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
End Class
