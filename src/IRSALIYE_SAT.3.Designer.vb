Partial Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents L_FLISTE As System.Windows.Forms.Label
    Friend WithEvents B_FLST As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_FLBAS As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents Miktar_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents BrmFiyat_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Kdv_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Iskonto_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Aciklama_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents CbMs1 As eyaz.CbMs
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button42 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button41 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button40 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents BIRIMLER As System.Windows.Forms.ComboBox
End Class
