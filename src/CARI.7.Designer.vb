Partial Class CARI
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage9 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CheckBox10 As Windows.Forms.CheckBox
    Friend WithEvents L_CARI_UNVAN2 As Windows.Forms.Label
    Friend WithEvents Button32 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label87 As Windows.Forms.Label
    Friend WithEvents ComboBox7 As Windows.Forms.ComboBox
    Friend WithEvents Label88 As Windows.Forms.Label
    Friend WithEvents TextBox64 As Windows.Forms.TextBox
    Friend WithEvents TextBox65 As Windows.Forms.TextBox
    Friend WithEvents L_CARI_TIC_AYVADE As Windows.Forms.Label
End Class
