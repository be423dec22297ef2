<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_LOT_CIK
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(STOK_LOT_CIK))
        Me.L_TMIK = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.L_MIK = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.L_AD = New System.Windows.Forms.Label()
        Me.L_KOD = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.L_Depo = New System.Windows.Forms.Label()
        Me.DGV2 = New eyaz.XGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_TMIK
        '
        Me.L_TMIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_TMIK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_TMIK.ForeColor = System.Drawing.Color.Black
        Me.L_TMIK.Location = New System.Drawing.Point(590, 15)
        Me.L_TMIK.Name = "L_TMIK"
        Me.L_TMIK.Size = New System.Drawing.Size(100, 23)
        Me.L_TMIK.TabIndex = 5
        Me.L_TMIK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(510, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Toplam Miktar"
        '
        'L_MIK
        '
        Me.L_MIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_MIK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_MIK.ForeColor = System.Drawing.Color.Black
        Me.L_MIK.Location = New System.Drawing.Point(586, 4)
        Me.L_MIK.Name = "L_MIK"
        Me.L_MIK.Size = New System.Drawing.Size(104, 23)
        Me.L_MIK.TabIndex = 3
        Me.L_MIK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(534, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 16)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Miktar"
        '
        'B_SIL
        '
        Me.B_SIL.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_SIL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_SIL.Appearance.Options.UseFont = True
        Me.B_SIL.Appearance.Options.UseForeColor = True
        Me.B_SIL.Image = CType(resources.GetObject("B_SIL.Image"), System.Drawing.Image)
        Me.B_SIL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_SIL.Location = New System.Drawing.Point(83, 3)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(64, 37)
        Me.B_SIL.TabIndex = 3
        Me.B_SIL.Text = "Sil"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(3, 3)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(72, 37)
        Me.B_KAYIT.TabIndex = 2
        Me.B_KAYIT.Text = "&Kaydet"
        '
        'B_CIK
        '
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(155, 3)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(64, 37)
        Me.B_CIK.TabIndex = 4
        Me.B_CIK.Text = "&Cıkış"
        '
        'L_AD
        '
        Me.L_AD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_AD.ForeColor = System.Drawing.Color.Black
        Me.L_AD.Location = New System.Drawing.Point(83, 28)
        Me.L_AD.Name = "L_AD"
        Me.L_AD.Size = New System.Drawing.Size(607, 23)
        Me.L_AD.TabIndex = 4
        '
        'L_KOD
        '
        Me.L_KOD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_KOD.ForeColor = System.Drawing.Color.Black
        Me.L_KOD.Location = New System.Drawing.Point(83, 4)
        Me.L_KOD.Name = "L_KOD"
        Me.L_KOD.Size = New System.Drawing.Size(132, 23)
        Me.L_KOD.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 23)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Stok Adı"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 23)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Stok Kodu"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.DGV1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGV2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(694, 572)
        Me.SplitContainer1.SplitterDistance = 286
        Me.SplitContainer1.SplitterWidth = 10
        Me.SplitContainer1.TabIndex = 190
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 79)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(694, 207)
        Me.DGV1.TabIndex = 189
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.L_Depo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.L_KOD)
        Me.Panel1.Controls.Add(Me.L_AD)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.L_MIK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(694, 79)
        Me.Panel1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Çıkış Depo"
        '
        'L_Depo
        '
        Me.L_Depo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Depo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Depo.ForeColor = System.Drawing.Color.Black
        Me.L_Depo.Location = New System.Drawing.Point(83, 52)
        Me.L_Depo.Name = "L_Depo"
        Me.L_Depo.Size = New System.Drawing.Size(607, 23)
        Me.L_Depo.TabIndex = 10
        '
        'DGV2
        '
        Me.DGV2.BackColor = System.Drawing.Color.White
        Me.DGV2.DataSource = Nothing
        Me.DGV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV2.Location = New System.Drawing.Point(0, 0)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.RowCount = 0
        Me.DGV2.Size = New System.Drawing.Size(694, 229)
        Me.DGV2.TabIndex = 190
        Me.DGV2.X_RowCount = 0
        Me.DGV2.X_Secili_Satir = 0
        Me.DGV2.X_Secili_Sutun = ""
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        Me.Panel2.Controls.Add(Me.B_CIK)
        Me.Panel2.Controls.Add(Me.L_TMIK)
        Me.Panel2.Controls.Add(Me.B_SIL)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 229)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(694, 47)
        Me.Panel2.TabIndex = 0
        '
        'STOK_LOT_CIK
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(694, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "STOK_LOT_CIK"
        Me.Text = "Stok Lot Çıkışı"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents L_TMIK As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents L_MIK As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Public WithEvents L_AD As System.Windows.Forms.Label
    Public WithEvents L_KOD As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DGV2 As eyaz.XGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents L_Depo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
