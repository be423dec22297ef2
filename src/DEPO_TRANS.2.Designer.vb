Partial Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents KKON As Label
    Friend WithEvents K_ID As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CDEPO As ComboBox
    Friend WithEvents GDEPO As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents BIRIMLER As ComboBox
    Friend WithEvents XDG2 As eyaz.XGrid
    Friend WithEvents CB_IS_GSUBE As ComboBox
    Friend WithEvents CB_IS_CSUBE As ComboBox
    Friend WithEvents GRP_DOku As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
End Class
