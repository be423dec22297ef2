Partial Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    Friend WithEvents HL_LISTE8 As GALBEREX.HL_LISTE
    Friend WithEvents HL_LISTE9 As GALBEREX.HL_LISTE
    Friend WithEvents SimpleButton20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton21 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HL_LISTE10 As GALBEREX.HL_LISTE
    Friend WithEvents HL_LISTE11 As GALBEREX.HL_LISTE
    Friend WithEvents SimpleButton17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HL_LISTE7 As GALBEREX.HL_LISTE
    Friend WithEvents SimpleButton14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HL_LISTE4 As GALBEREX.HL_LISTE
    Friend WithEvents HL_LISTE5 As GALBEREX.HL_LISTE
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton22 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents CB_Uretim As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_Uretim1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton25 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton26 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents CbM_OzNitelik As eyaz.CbMs
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents SimpleButton27 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents CBM_OzNitelik2 As eyaz.CbMs
    Friend WithEvents SimpleButton28 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton29 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents SimpleButton30 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
