Partial Class MUHFIS
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Txt_Grp4 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Txt_Grp3 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Txt_Grp2 As System.Windows.Forms.TextBox
    Friend WithEvents L_GRUP6 As System.Windows.Forms.Label
    Friend WithEvents Txt_Grp1 As System.Windows.Forms.TextBox
    Friend WithEvents L_GRUP5 As System.Windows.Forms.Label
    Friend WithEvents CbM_Grup As eyaz.CbMs
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button18 As DevExpress.XtraEditors.SimpleButton
End Class
