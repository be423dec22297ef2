<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class R_PersonelPrim
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(R_PersonelPrim))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.CbM_Depo = New eyaz.CbMs()
        Me.CbMs_Personel = New eyaz.CbMs()
        Me.CbM_Belge = New eyaz.CbMs()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 415)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(874, 53)
        Me.Panel1.TabIndex = 0
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(790, 2)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(72, 48)
        Me.B_CIK.TabIndex = 13
        Me.B_CIK.Text = "Ka&pat"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = My.Resources.Resources.ara
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(795, 35)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 116)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "&Bul"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.CB_IS_SUBE)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CbM_Depo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CbMs_Personel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CbM_Belge)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TbTarih2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TbTarih1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.CbM_Sube)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label98)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.XGrid1)
        Me.SplitContainer1.Size = New System.Drawing.Size(874, 415)
        Me.SplitContainer1.SplitterDistance = 159
        Me.SplitContainer1.TabIndex = 1
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(436, 6)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(104, 21)
        Me.CB_IS_SUBE.TabIndex = 247
        Me.CB_IS_SUBE.Visible = False
        '
        'CbM_Depo
        '
        Me.CbM_Depo.AllowDrop = True
        Me.CbM_Depo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Depo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Depo.BackColor = System.Drawing.Color.White
        Me.CbM_Depo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo.Location = New System.Drawing.Point(120, 64)
        Me.CbM_Depo.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Depo.Name = "CbM_Depo"
        Me.CbM_Depo.Size = New System.Drawing.Size(673, 25)
        Me.CbM_Depo.TabIndex = 246
        '
        'CbMs_Personel
        '
        Me.CbMs_Personel.AllowDrop = True
        Me.CbMs_Personel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs_Personel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs_Personel.BackColor = System.Drawing.Color.White
        Me.CbMs_Personel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs_Personel.Location = New System.Drawing.Point(120, 126)
        Me.CbMs_Personel.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs_Personel.Name = "CbMs_Personel"
        Me.CbMs_Personel.Size = New System.Drawing.Size(673, 25)
        Me.CbMs_Personel.TabIndex = 245
        '
        'CbM_Belge
        '
        Me.CbM_Belge.AllowDrop = True
        Me.CbM_Belge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Belge.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Belge.BackColor = System.Drawing.Color.White
        Me.CbM_Belge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Belge.Location = New System.Drawing.Point(120, 35)
        Me.CbM_Belge.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Belge.Name = "CbM_Belge"
        Me.CbM_Belge.Size = New System.Drawing.Size(673, 25)
        Me.CbM_Belge.TabIndex = 244
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(324, 6)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(95, 23)
        Me.TbTarih2.TabIndex = 243
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(120, 6)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 242
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(120, 95)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(673, 25)
        Me.CbM_Sube.TabIndex = 241
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ForeColor = System.Drawing.Color.DimGray
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(12, 102)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(108, 15)
        Me.Label98.TabIndex = 240
        Me.Label98.Text = "İşlem Şubesi"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(14, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 24)
        Me.Label4.TabIndex = 239
        Me.Label4.Text = "Personel"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(14, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 24)
        Me.Label3.TabIndex = 238
        Me.Label3.Text = "Depo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(230, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 21)
        Me.Label6.TabIndex = 237
        Me.Label6.Text = "Son Satış Tarihi"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(12, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 20)
        Me.Label7.TabIndex = 236
        Me.Label7.Text = "Başlangıç Sat.Tarihi"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(14, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 20)
        Me.Label2.TabIndex = 235
        Me.Label2.Text = "Belge Türü"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(874, 252)
        Me.XGrid1.TabIndex = 199
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'R_PersonelPrim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(874, 468)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "R_PersonelPrim"
        Me.Text = "Personel Prim Raporu"
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents CbM_Depo As eyaz.CbMs
    Friend WithEvents CbMs_Personel As eyaz.CbMs
    Friend WithEvents CbM_Belge As eyaz.CbMs
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CB_IS_SUBE As ComboBox
End Class
