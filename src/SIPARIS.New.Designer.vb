Partial Class SIPARIS
    Inherits System.Windows.Forms.Form

    Friend WithEvents CB_Fatura As System.Windows.Forms.ComboBox
    Friend WithEvents ArayaSatırEkleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TB_FatIrsVTar As eyaz.TbTarih
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BT_FatIrs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TM_FatIrsBelgeNo As eyaz.Tmetin
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents TB_FatIrsTar As eyaz.TbTarih
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents CHB_Kapat As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents TahsilatİşlemleriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents KurGuncelleCheck As System.Windows.Forms.CheckBox

    Public Sub New()
        H_ARA = False
        Web_Sip_ID = 0L
        Test = 0L
        BASAMAK = 2
        CSW = False
        SW = False
        KDV_TEV_SINIR = 0.0
        SUREC = False
        GelenIDD = 0
        GTUR = 0
        GID = 0
        tablo2 = New System.Data.DataTable()
        eskibrmfiy = 0.0
        eskiMik = 0.0
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Gerekli Tasarımcı değişkeni.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
End Class
