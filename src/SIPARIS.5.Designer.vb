Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Printing
Imports DevExpress.Utils
Imports FastReport

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form
#Region "Designer Bölmesi"
    Friend WithEvents Button31 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button32 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Button33 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Button34 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Kisa_Menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StokMiktarListesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FişiKopyalaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlışFaturaListesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SiparişListesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerilenSiparişListesiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox

#End Region
End Class
