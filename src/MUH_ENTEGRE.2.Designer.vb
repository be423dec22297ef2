Partial Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    Friend WithEvents XGrid5 As eyaz.XGrid
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid6 As eyaz.XGrid
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid7 As eyaz.XGrid
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid8 As eyaz.XGrid
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid9 As eyaz.XGrid
    Friend WithEvents CB_Gunsay As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CB_FatTur As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid10 As eyaz.XGrid
    Friend WithEvents CHB_FisEntegre As System.Windows.Forms.CheckBox
    Friend WithEvents TN_DovizKur As eyaz.TNsayi
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid11 As eyaz.XGrid
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSM_Kaynak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Muhasebe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents DGV_Hata As eyaz.XGrid
    Public WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid12 As eyaz.XGrid
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents EntegrasyonuİptelEtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CB_Entegre As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid13 As eyaz.XGrid
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid14 As eyaz.XGrid
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
End Class
