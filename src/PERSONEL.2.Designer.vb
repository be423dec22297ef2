Partial Class PERSONEL
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSaatUcret As System.Windows.Forms.TextBox
    Friend WithEvents chkUcretsiz As System.Windows.Forms.CheckBox
    Friend WithEvents txtEkUcret As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
End Class
