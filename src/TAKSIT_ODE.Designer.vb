Partial Class TAKSIT_ODE
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tsayi2 As eyaz.Tsayi
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents CB_IS_SUBE As ComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents XGrid4 As eyaz.XGrid
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
End Class
