Partial Class CARI
    Inherits System.Windows.Forms.Form

    Public Sub New()
        TabAdi = 0
        ekleGelsin = False
        SW = False
        tbl_eleman = New System.Data.DataTable()
        tbl_ozelgun = New System.Data.DataTable()
        tbl_banka = New System.Data.DataTable()
        tbl_gorusme = New System.Data.DataTable()
        EVRAK_KLASORU = ""
        TABLO = ""
        TabPage10 = New DevExpress.XtraTab.XtraTabPage()
        TabPage11 = New DevExpress.XtraTab.XtraTabPage()
        TabPage12 = New DevExpress.XtraTab.XtraTabPage()
        TabPage13 = New DevExpress.XtraTab.XtraTabPage()
        XL_COMBO4_ITEM01 = ""
        XL_COMBO4_ITEM02 = ""
        XL_COMBO4_ITEM03 = ""
        XL_COMBO4_ITEM04 = ""
        XL_COMBO4_ITEM05 = ""
        XL_COMBO4_ITEM06 = ""
        XL_COMBO4_ITEM07 = ""
        XL_COMBO4_ITEM08 = ""
        XL_COMBO4_ITEM09 = ""
        XL_COMBO4_ITEM10 = ""
        XL_COMBO4_ITEM11 = ""
        XL_COMBO4_ITEM12 = ""
        XL_COMBO4_ITEM13 = ""
        XL_COMBO4_ITEM14 = ""
        XL_COMBO4_ITEM15 = ""
        XL_COMBO4_ITEM16 = ""
        XL_COMBO4_ITEM17 = ""
        XL_COMBO4_ITEM18 = ""
        XL_COMBO4_ITEM19 = ""
        XL_COMBO4_ITEM20 = ""
        XL_COMBO4_ITEM21 = ""
        XL_COMBO4_ITEM22 = ""
        XL_COMBO4_ITEM23 = ""
        XL_COMBO4_ITEM24 = ""
        XL_COMBO4_ITEM25 = ""
        XL_COMBO4_ITEM26 = ""
        XL_COMBO4_ITEM27 = ""
        TAB_IZIN = False
        TabPage16 = New DevExpress.XtraTab.XtraTabPage()
        TabPage17 = New DevExpress.XtraTab.XtraTabPage()
        TabPage18 = New DevExpress.XtraTab.XtraTabPage()
        RENKLENDIR = ""
        TabControl1 = New DevExpress.XtraTab.XtraTabControl()
        TabPage1 = New DevExpress.XtraTab.XtraTabPage()
        TabPage4 = New DevExpress.XtraTab.XtraTabPage()
        TabPage3 = New DevExpress.XtraTab.XtraTabPage()
        TabPage5 = New DevExpress.XtraTab.XtraTabPage()
        TabPage6 = New DevExpress.XtraTab.XtraTabPage()
        TabPage7 = New DevExpress.XtraTab.XtraTabPage()
        TabPage9 = New DevExpress.XtraTab.XtraTabPage()
        TabPage8 = New DevExpress.XtraTab.XtraTabPage()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents L_CARI_FAT_WEB As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents L_CARI_FAT_EPOSTA As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents L_CARI_FAT_GSM1 As System.Windows.Forms.Label
    Friend WithEvents L_CARI_FAT_FAX As System.Windows.Forms.Label
    Friend WithEvents L_CARI_FAT_TEL1 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents L_CARI_ILGILI As System.Windows.Forms.Label
    Friend WithEvents Tsayi3 As eyaz.Tsayi
    Public WithEvents SimpleButton12 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents SimpleButton11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AşagıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YukarıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KaydetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV6 As eyaz.XGrid
    Friend WithEvents TbTarih6 As eyaz.TbTarih
    Friend WithEvents TbTarih7 As eyaz.TbTarih
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Tb_SipTar2 As eyaz.TbTarih
    Friend WithEvents SimpleButton25 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CB_SipDurum As System.Windows.Forms.ComboBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents CB_SipTur As System.Windows.Forms.ComboBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Txt_SipStok As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Lbl_SipStok As System.Windows.Forms.Label
    Friend WithEvents Tb_SipTar1 As eyaz.TbTarih
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents XGrid7 As eyaz.XGrid
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents TbTarih8 As eyaz.TbTarih
    Friend WithEvents TbTarih9 As eyaz.TbTarih
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
End Class
