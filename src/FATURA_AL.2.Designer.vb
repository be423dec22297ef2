Partial Class FATURA_AL
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents H_Islem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents H_Combo As System.Windows.Forms.ComboBox
    Friend WithEvents H_Label As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CbMs1 As eyaz.CbMs
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV3 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents L_FLISTE As System.Windows.Forms.Label
    Friend WithEvents B_FLST As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_FLBAS As System.Windows.Forms.Label
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents Miktar_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents BrmFiyat_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Kdv_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Iskonto_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents Aciklama_Yay As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GRP_DOku As System.Windows.Forms.GroupBox
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents CB_Tarih As System.Windows.Forms.ComboBox
    Friend WithEvents TbTarih3 As eyaz.TbTarih
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem

End Class
