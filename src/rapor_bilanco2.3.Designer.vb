Partial Class rapor_bilanco2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tmetin3 As eyaz.Tmetin
    Friend WithEvents Label11 As Label
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_TUR As Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CMS_Detay As ContextMenuStrip
    Friend WithEvents EkleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DüzeltToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents YazdırToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Btn_Yazdir As DevExpress.XtraEditors.SimpleButton
End Class
