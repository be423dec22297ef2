Partial Class CSLISTE
    Inherits System.Windows.Forms.Form

    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CSTUR As System.Windows.Forms.Label
    Friend WithEvents SCID As System.Windows.Forms.Label
    Friend WithEvents CSNO As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents HL_LISTE1 As GALBEREX.HL_LISTE
    Friend WithEvents HL_LISTE2 As GALBEREX.HL_LISTE
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    Friend WithEvents HL_LISTE3 As GALBEREX.HL_LISTE
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents CPNO As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button38 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
End Class
