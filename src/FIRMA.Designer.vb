Partial Class FIRMA
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label29 As Label
    Friend WithEvents TextBox28 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox29 As TextBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label31 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox30 As TextBox
    Friend WithEvents TextBox31 As TextBox
    Friend WithEvents TextBox32 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox33 As TextBox
    Friend WithEvents TextBox34 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents TextBox35 As TextBox
    Friend WithEvents TextBox36 As TextBox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label35 As Label
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
End Class
