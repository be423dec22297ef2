Partial Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    Public WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents CheckBox25 As CheckBox
    Friend WithEvents CheckBox26 As CheckBox
    Public WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox27 As CheckBox
    Friend WithEvents CheckBox19 As CheckBox

End Class
