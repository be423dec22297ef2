<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CEKSENKART_D
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.B_F5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LBL_VTAR = New System.Windows.Forms.Label()
        Me.TB_VTAR = New eyaz.TbTarih()
        Me.LBL_PNOSU = New System.Windows.Forms.Label()
        Me.TM_PNOSU = New eyaz.Tmetin()
        Me.LBL_ODEYER = New System.Windows.Forms.Label()
        Me.TM_ODEYER = New eyaz.Tmetin()
        Me.LBL_SERINO = New System.Windows.Forms.Label()
        Me.TM_SERINO = New eyaz.Tmetin()
        Me.LBL_BORCLU = New System.Windows.Forms.Label()
        Me.TM_BORCLU = New eyaz.Tmetin()
        Me.LBL_TUTAR = New System.Windows.Forms.Label()
        Me.TN_TUTAR = New eyaz.TNsayi()
        Me.LBL_DOVID = New System.Windows.Forms.Label()
        Me.CB_DOVID = New System.Windows.Forms.ComboBox()
        Me.LBL_DOVKUR = New System.Windows.Forms.Label()
        Me.TN_DOVKUR = New eyaz.TNsayi()
        Me.LBL_DOVTUT = New System.Windows.Forms.Label()
        Me.TN_DOVTUT = New eyaz.TNsayi()
        Me.LBL_BANKA = New System.Windows.Forms.Label()
        Me.TM_BANKA = New eyaz.Tmetin()
        Me.LBL_SUBESI = New System.Windows.Forms.Label()
        Me.TM_SUBESI = New eyaz.Tmetin()
        Me.LBL_BANKID = New System.Windows.Forms.Label()
        Me.TB_BANKID = New eyaz.Tmetin()
        Me.BT_BANKID = New DevExpress.XtraEditors.SimpleButton()
        Me.LB_BANKID = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.T_Carisi = New eyaz.Tmetin()
        Me.B_Carisi = New DevExpress.XtraEditors.SimpleButton()
        Me.L_Carisi = New System.Windows.Forms.Label()
        Me.LB_CARI = New System.Windows.Forms.Label()
        Me.T_CARI = New eyaz.Tmetin()
        Me.B_CARI = New DevExpress.XtraEditors.SimpleButton()
        Me.L_CARI = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.P_Ciro = New System.Windows.Forms.Panel()
        Me.P_Banka = New System.Windows.Forms.Panel()
        Me.P_Sube = New System.Windows.Forms.Panel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TB_TTAR = New eyaz.TbTarih()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.P_Ciro.SuspendLayout()
        Me.P_Banka.SuspendLayout()
        Me.P_Sube.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_F5
        '
        Me.B_F5.Location = New System.Drawing.Point(462, 71)
        Me.B_F5.LookAndFeel.SkinName = "Lilian"
        Me.B_F5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_F5.Name = "B_F5"
        Me.B_F5.Size = New System.Drawing.Size(32, 24)
        Me.B_F5.TabIndex = 2
        Me.B_F5.Text = "F5"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(462, 99)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(32, 24)
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "..."
        '
        'LBL_VTAR
        '
        Me.LBL_VTAR.Location = New System.Drawing.Point(11, 46)
        Me.LBL_VTAR.Name = "LBL_VTAR"
        Me.LBL_VTAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_VTAR.TabIndex = 101
        Me.LBL_VTAR.Text = "Vade Tarihi"
        Me.LBL_VTAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_VTAR
        '
        Me.TB_VTAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_VTAR.BackColor = System.Drawing.Color.White
        Me.TB_VTAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_VTAR.Location = New System.Drawing.Point(121, 46)
        Me.TB_VTAR.Name = "TB_VTAR"
        Me.TB_VTAR.Size = New System.Drawing.Size(113, 23)
        Me.TB_VTAR.TabIndex = 0
        '
        'LBL_PNOSU
        '
        Me.LBL_PNOSU.Location = New System.Drawing.Point(11, 71)
        Me.LBL_PNOSU.Name = "LBL_PNOSU"
        Me.LBL_PNOSU.Size = New System.Drawing.Size(100, 20)
        Me.LBL_PNOSU.TabIndex = 102
        Me.LBL_PNOSU.Text = "Pörtföy No"
        Me.LBL_PNOSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_PNOSU
        '
        Me.TM_PNOSU.BackColor = System.Drawing.Color.White
        Me.TM_PNOSU.Location = New System.Drawing.Point(121, 71)
        Me.TM_PNOSU.Name = "TM_PNOSU"
        Me.TM_PNOSU.Size = New System.Drawing.Size(340, 24)
        Me.TM_PNOSU.TabIndex = 1
        '
        'LBL_ODEYER
        '
        Me.LBL_ODEYER.Location = New System.Drawing.Point(11, 99)
        Me.LBL_ODEYER.Name = "LBL_ODEYER"
        Me.LBL_ODEYER.Size = New System.Drawing.Size(100, 20)
        Me.LBL_ODEYER.TabIndex = 103
        Me.LBL_ODEYER.Text = "Ödeme Yeri"
        Me.LBL_ODEYER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_ODEYER
        '
        Me.TM_ODEYER.BackColor = System.Drawing.Color.Gainsboro
        Me.TM_ODEYER.Location = New System.Drawing.Point(121, 99)
        Me.TM_ODEYER.Name = "TM_ODEYER"
        Me.TM_ODEYER.Size = New System.Drawing.Size(340, 24)
        Me.TM_ODEYER.TabIndex = 3
        '
        'LBL_SERINO
        '
        Me.LBL_SERINO.Location = New System.Drawing.Point(11, 124)
        Me.LBL_SERINO.Name = "LBL_SERINO"
        Me.LBL_SERINO.Size = New System.Drawing.Size(100, 20)
        Me.LBL_SERINO.TabIndex = 99
        Me.LBL_SERINO.Text = "Seri Nosu"
        Me.LBL_SERINO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_SERINO
        '
        Me.TM_SERINO.BackColor = System.Drawing.Color.White
        Me.TM_SERINO.Location = New System.Drawing.Point(121, 124)
        Me.TM_SERINO.Name = "TM_SERINO"
        Me.TM_SERINO.Size = New System.Drawing.Size(373, 24)
        Me.TM_SERINO.TabIndex = 5
        '
        'LBL_BORCLU
        '
        Me.LBL_BORCLU.Location = New System.Drawing.Point(11, 149)
        Me.LBL_BORCLU.Name = "LBL_BORCLU"
        Me.LBL_BORCLU.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BORCLU.TabIndex = 100
        Me.LBL_BORCLU.Text = "Borçlusu"
        Me.LBL_BORCLU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_BORCLU
        '
        Me.TM_BORCLU.BackColor = System.Drawing.Color.White
        Me.TM_BORCLU.Location = New System.Drawing.Point(121, 149)
        Me.TM_BORCLU.Name = "TM_BORCLU"
        Me.TM_BORCLU.Size = New System.Drawing.Size(373, 24)
        Me.TM_BORCLU.TabIndex = 6
        '
        'LBL_TUTAR
        '
        Me.LBL_TUTAR.Location = New System.Drawing.Point(363, 179)
        Me.LBL_TUTAR.Name = "LBL_TUTAR"
        Me.LBL_TUTAR.Size = New System.Drawing.Size(131, 20)
        Me.LBL_TUTAR.TabIndex = 108
        Me.LBL_TUTAR.Text = "TL Tutarı"
        Me.LBL_TUTAR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TN_TUTAR
        '
        Me.TN_TUTAR.BackColor = System.Drawing.Color.White
        Me.TN_TUTAR.Location = New System.Drawing.Point(363, 202)
        Me.TN_TUTAR.Name = "TN_TUTAR"
        Me.TN_TUTAR.Size = New System.Drawing.Size(131, 24)
        Me.TN_TUTAR.TabIndex = 10
        '
        'LBL_DOVID
        '
        Me.LBL_DOVID.Location = New System.Drawing.Point(11, 179)
        Me.LBL_DOVID.Name = "LBL_DOVID"
        Me.LBL_DOVID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_DOVID.TabIndex = 106
        Me.LBL_DOVID.Text = "Döviz Cinsi"
        Me.LBL_DOVID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_DOVID
        '
        Me.CB_DOVID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_DOVID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_DOVID.FormattingEnabled = True
        Me.CB_DOVID.Location = New System.Drawing.Point(12, 202)
        Me.CB_DOVID.Name = "CB_DOVID"
        Me.CB_DOVID.Size = New System.Drawing.Size(101, 24)
        Me.CB_DOVID.TabIndex = 7
        '
        'LBL_DOVKUR
        '
        Me.LBL_DOVKUR.Location = New System.Drawing.Point(118, 179)
        Me.LBL_DOVKUR.Name = "LBL_DOVKUR"
        Me.LBL_DOVKUR.Size = New System.Drawing.Size(116, 20)
        Me.LBL_DOVKUR.TabIndex = 107
        Me.LBL_DOVKUR.Text = "Döviz Kuru"
        Me.LBL_DOVKUR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TN_DOVKUR
        '
        Me.TN_DOVKUR.BackColor = System.Drawing.Color.White
        Me.TN_DOVKUR.Location = New System.Drawing.Point(121, 202)
        Me.TN_DOVKUR.Name = "TN_DOVKUR"
        Me.TN_DOVKUR.Size = New System.Drawing.Size(113, 24)
        Me.TN_DOVKUR.TabIndex = 8
        '
        'LBL_DOVTUT
        '
        Me.LBL_DOVTUT.Location = New System.Drawing.Point(240, 179)
        Me.LBL_DOVTUT.Name = "LBL_DOVTUT"
        Me.LBL_DOVTUT.Size = New System.Drawing.Size(117, 20)
        Me.LBL_DOVTUT.TabIndex = 109
        Me.LBL_DOVTUT.Text = "Döviz Tutarı"
        Me.LBL_DOVTUT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TN_DOVTUT
        '
        Me.TN_DOVTUT.BackColor = System.Drawing.Color.White
        Me.TN_DOVTUT.Location = New System.Drawing.Point(240, 202)
        Me.TN_DOVTUT.Name = "TN_DOVTUT"
        Me.TN_DOVTUT.Size = New System.Drawing.Size(117, 24)
        Me.TN_DOVTUT.TabIndex = 9
        '
        'LBL_BANKA
        '
        Me.LBL_BANKA.Location = New System.Drawing.Point(4, 11)
        Me.LBL_BANKA.Name = "LBL_BANKA"
        Me.LBL_BANKA.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BANKA.TabIndex = 117
        Me.LBL_BANKA.Text = "Bankası"
        Me.LBL_BANKA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_BANKA
        '
        Me.TM_BANKA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BANKA.BackColor = System.Drawing.Color.White
        Me.TM_BANKA.Location = New System.Drawing.Point(114, 11)
        Me.TM_BANKA.Name = "TM_BANKA"
        Me.TM_BANKA.Size = New System.Drawing.Size(391, 24)
        Me.TM_BANKA.TabIndex = 18
        '
        'LBL_SUBESI
        '
        Me.LBL_SUBESI.Location = New System.Drawing.Point(4, 37)
        Me.LBL_SUBESI.Name = "LBL_SUBESI"
        Me.LBL_SUBESI.Size = New System.Drawing.Size(100, 20)
        Me.LBL_SUBESI.TabIndex = 116
        Me.LBL_SUBESI.Text = "Şubesi"
        Me.LBL_SUBESI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_SUBESI
        '
        Me.TM_SUBESI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_SUBESI.BackColor = System.Drawing.Color.White
        Me.TM_SUBESI.Location = New System.Drawing.Point(114, 37)
        Me.TM_SUBESI.Name = "TM_SUBESI"
        Me.TM_SUBESI.Size = New System.Drawing.Size(391, 24)
        Me.TM_SUBESI.TabIndex = 19
        '
        'LBL_BANKID
        '
        Me.LBL_BANKID.Location = New System.Drawing.Point(4, 9)
        Me.LBL_BANKID.Name = "LBL_BANKID"
        Me.LBL_BANKID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BANKID.TabIndex = 115
        Me.LBL_BANKID.Text = "Banka Hesabı"
        Me.LBL_BANKID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_BANKID
        '
        Me.TB_BANKID.BackColor = System.Drawing.Color.White
        Me.TB_BANKID.Location = New System.Drawing.Point(114, 9)
        Me.TB_BANKID.Name = "TB_BANKID"
        Me.TB_BANKID.Size = New System.Drawing.Size(100, 24)
        Me.TB_BANKID.TabIndex = 16
        '
        'BT_BANKID
        '
        Me.BT_BANKID.Location = New System.Drawing.Point(214, 9)
        Me.BT_BANKID.LookAndFeel.SkinName = "Lilian"
        Me.BT_BANKID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_BANKID.Name = "BT_BANKID"
        Me.BT_BANKID.Size = New System.Drawing.Size(50, 24)
        Me.BT_BANKID.TabIndex = 17
        Me.BT_BANKID.Text = "..."
        '
        'LB_BANKID
        '
        Me.LB_BANKID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_BANKID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_BANKID.Location = New System.Drawing.Point(264, 9)
        Me.LB_BANKID.Name = "LB_BANKID"
        Me.LB_BANKID.Size = New System.Drawing.Size(241, 24)
        Me.LB_BANKID.TabIndex = 114
        Me.LB_BANKID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(511, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Cari Hesap"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'T_Carisi
        '
        Me.T_Carisi.BackColor = System.Drawing.Color.White
        Me.T_Carisi.Location = New System.Drawing.Point(621, 69)
        Me.T_Carisi.Name = "T_Carisi"
        Me.T_Carisi.Size = New System.Drawing.Size(100, 24)
        Me.T_Carisi.TabIndex = 12
        '
        'B_Carisi
        '
        Me.B_Carisi.Location = New System.Drawing.Point(721, 69)
        Me.B_Carisi.LookAndFeel.SkinName = "Lilian"
        Me.B_Carisi.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Carisi.Name = "B_Carisi"
        Me.B_Carisi.Size = New System.Drawing.Size(50, 24)
        Me.B_Carisi.TabIndex = 13
        Me.B_Carisi.Text = "..."
        '
        'L_Carisi
        '
        Me.L_Carisi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Carisi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Carisi.Location = New System.Drawing.Point(775, 69)
        Me.L_Carisi.Name = "L_Carisi"
        Me.L_Carisi.Size = New System.Drawing.Size(242, 24)
        Me.L_Carisi.TabIndex = 122
        Me.L_Carisi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_CARI
        '
        Me.LB_CARI.Location = New System.Drawing.Point(3, 10)
        Me.LB_CARI.Name = "LB_CARI"
        Me.LB_CARI.Size = New System.Drawing.Size(100, 20)
        Me.LB_CARI.TabIndex = 127
        Me.LB_CARI.Text = "Ciro Cari Hesap"
        Me.LB_CARI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'T_CARI
        '
        Me.T_CARI.BackColor = System.Drawing.Color.White
        Me.T_CARI.Location = New System.Drawing.Point(113, 10)
        Me.T_CARI.Name = "T_CARI"
        Me.T_CARI.Size = New System.Drawing.Size(100, 24)
        Me.T_CARI.TabIndex = 14
        '
        'B_CARI
        '
        Me.B_CARI.Location = New System.Drawing.Point(213, 10)
        Me.B_CARI.LookAndFeel.SkinName = "Lilian"
        Me.B_CARI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CARI.Name = "B_CARI"
        Me.B_CARI.Size = New System.Drawing.Size(50, 24)
        Me.B_CARI.TabIndex = 15
        Me.B_CARI.Text = "..."
        '
        'L_CARI
        '
        Me.L_CARI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_CARI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_CARI.Location = New System.Drawing.Point(263, 10)
        Me.L_CARI.Name = "L_CARI"
        Me.L_CARI.Size = New System.Drawing.Size(241, 24)
        Me.L_CARI.TabIndex = 126
        Me.L_CARI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(511, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "Devir Durumu"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(625, 37)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(392, 24)
        Me.ComboBox1.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 175
        Me.Label6.Text = "Kart Türü"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FTUR
        '
        Me.FTUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FTUR.ForeColor = System.Drawing.Color.Blue
        Me.FTUR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FTUR.Location = New System.Drawing.Point(118, 7)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(1032, 24)
        Me.FTUR.TabIndex = 174
        Me.FTUR.Text = "ÇEK/SENET"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_Ciro
        '
        Me.P_Ciro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_Ciro.Controls.Add(Me.LB_CARI)
        Me.P_Ciro.Controls.Add(Me.L_CARI)
        Me.P_Ciro.Controls.Add(Me.B_CARI)
        Me.P_Ciro.Controls.Add(Me.T_CARI)
        Me.P_Ciro.Location = New System.Drawing.Point(507, 101)
        Me.P_Ciro.Name = "P_Ciro"
        Me.P_Ciro.Size = New System.Drawing.Size(506, 45)
        Me.P_Ciro.TabIndex = 176
        '
        'P_Banka
        '
        Me.P_Banka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_Banka.Controls.Add(Me.LBL_BANKID)
        Me.P_Banka.Controls.Add(Me.LB_BANKID)
        Me.P_Banka.Controls.Add(Me.BT_BANKID)
        Me.P_Banka.Controls.Add(Me.TB_BANKID)
        Me.P_Banka.Location = New System.Drawing.Point(507, 152)
        Me.P_Banka.Name = "P_Banka"
        Me.P_Banka.Size = New System.Drawing.Size(506, 45)
        Me.P_Banka.TabIndex = 177
        '
        'P_Sube
        '
        Me.P_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.P_Sube.Controls.Add(Me.LBL_BANKA)
        Me.P_Sube.Controls.Add(Me.TM_SUBESI)
        Me.P_Sube.Controls.Add(Me.LBL_SUBESI)
        Me.P_Sube.Controls.Add(Me.TM_BANKA)
        Me.P_Sube.Location = New System.Drawing.Point(507, 203)
        Me.P_Sube.Name = "P_Sube"
        Me.P_Sube.Size = New System.Drawing.Size(506, 78)
        Me.P_Sube.TabIndex = 178
        '
        'KKON
        '
        Me.KKON.BackColor = System.Drawing.Color.White
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(1026, 24)
        Me.KKON.TabIndex = 179
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'B_SIL
        '
        Me.B_SIL.Image = My.Resources.Resources.sil
        Me.B_SIL.Location = New System.Drawing.Point(240, 231)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(117, 49)
        Me.B_SIL.TabIndex = 180
        Me.B_SIL.Text = "Sil"
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(366, 231)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(128, 49)
        Me.B_CIKIS.TabIndex = 21
        Me.B_CIKIS.Text = "Çıkış"
        '
        'B_KAYDET
        '
        Me.B_KAYDET.Image = My.Resources.Resources.kaydet
        Me.B_KAYDET.Location = New System.Drawing.Point(121, 231)
        Me.B_KAYDET.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYDET.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(113, 49)
        Me.B_KAYDET.TabIndex = 20
        Me.B_KAYDET.Text = "&Kaydet"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(275, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "Tanzim Tarihi"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_TTAR
        '
        Me.TB_TTAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_TTAR.BackColor = System.Drawing.Color.White
        Me.TB_TTAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_TTAR.Location = New System.Drawing.Point(381, 46)
        Me.TB_TTAR.Name = "TB_TTAR"
        Me.TB_TTAR.Size = New System.Drawing.Size(113, 23)
        Me.TB_TTAR.TabIndex = 181
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 24)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[False]
        Me.XtraTabControl1.Size = New System.Drawing.Size(1026, 327)
        Me.XtraTabControl1.TabIndex = 183
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.Label6)
        Me.XtraTabPage1.Controls.Add(Me.Label2)
        Me.XtraTabPage1.Controls.Add(Me.TM_BORCLU)
        Me.XtraTabPage1.Controls.Add(Me.TB_TTAR)
        Me.XtraTabPage1.Controls.Add(Me.LBL_BORCLU)
        Me.XtraTabPage1.Controls.Add(Me.B_SIL)
        Me.XtraTabPage1.Controls.Add(Me.TM_SERINO)
        Me.XtraTabPage1.Controls.Add(Me.LBL_SERINO)
        Me.XtraTabPage1.Controls.Add(Me.P_Sube)
        Me.XtraTabPage1.Controls.Add(Me.TM_ODEYER)
        Me.XtraTabPage1.Controls.Add(Me.P_Banka)
        Me.XtraTabPage1.Controls.Add(Me.LBL_ODEYER)
        Me.XtraTabPage1.Controls.Add(Me.P_Ciro)
        Me.XtraTabPage1.Controls.Add(Me.TM_PNOSU)
        Me.XtraTabPage1.Controls.Add(Me.LBL_PNOSU)
        Me.XtraTabPage1.Controls.Add(Me.FTUR)
        Me.XtraTabPage1.Controls.Add(Me.TB_VTAR)
        Me.XtraTabPage1.Controls.Add(Me.B_CIKIS)
        Me.XtraTabPage1.Controls.Add(Me.LBL_VTAR)
        Me.XtraTabPage1.Controls.Add(Me.B_KAYDET)
        Me.XtraTabPage1.Controls.Add(Me.SimpleButton1)
        Me.XtraTabPage1.Controls.Add(Me.ComboBox1)
        Me.XtraTabPage1.Controls.Add(Me.B_F5)
        Me.XtraTabPage1.Controls.Add(Me.Label5)
        Me.XtraTabPage1.Controls.Add(Me.TN_DOVTUT)
        Me.XtraTabPage1.Controls.Add(Me.Label1)
        Me.XtraTabPage1.Controls.Add(Me.LBL_DOVTUT)
        Me.XtraTabPage1.Controls.Add(Me.T_Carisi)
        Me.XtraTabPage1.Controls.Add(Me.TN_DOVKUR)
        Me.XtraTabPage1.Controls.Add(Me.B_Carisi)
        Me.XtraTabPage1.Controls.Add(Me.LBL_DOVKUR)
        Me.XtraTabPage1.Controls.Add(Me.L_Carisi)
        Me.XtraTabPage1.Controls.Add(Me.CB_DOVID)
        Me.XtraTabPage1.Controls.Add(Me.LBL_TUTAR)
        Me.XtraTabPage1.Controls.Add(Me.LBL_DOVID)
        Me.XtraTabPage1.Controls.Add(Me.TN_TUTAR)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1020, 321)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.XGrid1)
        Me.XtraTabPage2.Controls.Add(Me.Panel1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1020, 321)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 275)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1020, 46)
        Me.Panel1.TabIndex = 0
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1020, 275)
        Me.XGrid1.TabIndex = 21
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Image = My.Resources.Resources.cikis
        Me.SimpleButton2.Location = New System.Drawing.Point(892, 2)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(128, 41)
        Me.SimpleButton2.TabIndex = 22
        Me.SimpleButton2.Text = "Çıkış"
        '
        'CEKSENKART_D
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1026, 351)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.KKON)
        Me.Name = "CEKSENKART_D"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Çek / Senet Devir Kartları"
        Me.P_Ciro.ResumeLayout(False)
        Me.P_Banka.ResumeLayout(False)
        Me.P_Sube.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_F5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_VTAR As System.Windows.Forms.Label
    Friend WithEvents TB_VTAR As eyaz.TbTarih
    Friend WithEvents LBL_PNOSU As System.Windows.Forms.Label
    Friend WithEvents TM_PNOSU As eyaz.Tmetin
    Friend WithEvents LBL_ODEYER As System.Windows.Forms.Label
    Friend WithEvents TM_ODEYER As eyaz.Tmetin
    Friend WithEvents LBL_SERINO As System.Windows.Forms.Label
    Friend WithEvents TM_SERINO As eyaz.Tmetin
    Friend WithEvents LBL_BORCLU As System.Windows.Forms.Label
    Friend WithEvents TM_BORCLU As eyaz.Tmetin
    Friend WithEvents LBL_TUTAR As System.Windows.Forms.Label
    Friend WithEvents TN_TUTAR As eyaz.TNsayi
    Friend WithEvents LBL_DOVID As System.Windows.Forms.Label
    Friend WithEvents CB_DOVID As System.Windows.Forms.ComboBox
    Friend WithEvents LBL_DOVKUR As System.Windows.Forms.Label
    Friend WithEvents TN_DOVKUR As eyaz.TNsayi
    Friend WithEvents LBL_DOVTUT As System.Windows.Forms.Label
    Friend WithEvents TN_DOVTUT As eyaz.TNsayi
    Friend WithEvents LBL_BANKA As System.Windows.Forms.Label
    Friend WithEvents TM_BANKA As eyaz.Tmetin
    Friend WithEvents LBL_SUBESI As System.Windows.Forms.Label
    Friend WithEvents TM_SUBESI As eyaz.Tmetin
    Friend WithEvents LBL_BANKID As System.Windows.Forms.Label
    Friend WithEvents TB_BANKID As eyaz.Tmetin
    Friend WithEvents BT_BANKID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_BANKID As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents T_Carisi As eyaz.Tmetin
    Friend WithEvents B_Carisi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_Carisi As System.Windows.Forms.Label
    Friend WithEvents LB_CARI As System.Windows.Forms.Label
    Friend WithEvents T_CARI As eyaz.Tmetin
    Friend WithEvents B_CARI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_CARI As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIKIS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents P_Ciro As System.Windows.Forms.Panel
    Friend WithEvents P_Banka As System.Windows.Forms.Panel
    Friend WithEvents P_Sube As System.Windows.Forms.Panel
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TB_TTAR As eyaz.TbTarih
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
