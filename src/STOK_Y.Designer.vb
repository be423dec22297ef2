Partial Class STOK_Y
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SMI_DetayBilgi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMI_KampanyaListesi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMI_SubeDetay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents StokDepoMiktarlarıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StokYeterlilikToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents Tsayi2 As eyaz.Tsayi
    Friend WithEvents Tsayi3 As eyaz.Tsayi
    Friend WithEvents XBUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XCIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XSEC As DevExpress.XtraEditors.SimpleButton
End Class
