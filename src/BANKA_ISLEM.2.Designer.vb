Partial Class BANKA_ISLEM
    Inherits System.Windows.Forms.Form

    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TbTarih5 As eyaz.TbTarih
    Friend WithEvents TNsayi1 As eyaz.Tsayi
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents CB_OHK6 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_OHK5 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_OHK4 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_OHK3 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_OHK2 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_OHK1 As System.Windows.Forms.ComboBox
    Friend WithEvents a_kkt_mas As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CMS3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VadeTarihiGüncelleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
End Class
