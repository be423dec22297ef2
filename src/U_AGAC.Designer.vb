Partial Class U_AGAC
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents T_Kar_Oran As eyaz.Tsayi
    Friend WithEvents Label41 As Label
    Friend WithEvents T_Sat_Fiyat As eyaz.Tsayi
    Friend WithEvents Label40 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents Label44 As Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBox1 As PictureBox
End Class
