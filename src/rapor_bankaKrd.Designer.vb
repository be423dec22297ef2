<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rapor_bankaKrd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_bankaKrd))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CB_RaporTur = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BTN_Kapat = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Yazdir = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TB_BasTar = New eyaz.TbTarih()
        Me.TB_BitTar = New eyaz.TbTarih()
        Me.CHB_VTarihAra = New System.Windows.Forms.CheckBox()
        Me.CHB_TarihAra = New System.Windows.Forms.CheckBox()
        Me.TB_BitVTar = New eyaz.TbTarih()
        Me.TB_BasVTar = New eyaz.TbTarih()
        Me.HL_Banka = New GALBEREX.HL_LISTE()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CB_RaporTur)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(282, 179)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rapor Türleri"
        '
        'CB_RaporTur
        '
        Me.CB_RaporTur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RaporTur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CB_RaporTur.ItemHeight = 15
        Me.CB_RaporTur.Location = New System.Drawing.Point(10, 17)
        Me.CB_RaporTur.Name = "CB_RaporTur"
        Me.CB_RaporTur.Size = New System.Drawing.Size(254, 23)
        Me.CB_RaporTur.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BTN_Kapat)
        Me.Panel1.Controls.Add(Me.BTN_Yazdir)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(282, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(591, 42)
        Me.Panel1.TabIndex = 2
        '
        'BTN_Kapat
        '
        Me.BTN_Kapat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Kapat.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BTN_Kapat.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BTN_Kapat.Appearance.Options.UseFont = True
        Me.BTN_Kapat.Appearance.Options.UseForeColor = True
        Me.BTN_Kapat.Image = CType(resources.GetObject("BTN_Kapat.Image"), System.Drawing.Image)
        Me.BTN_Kapat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BTN_Kapat.Location = New System.Drawing.Point(482, 6)
        Me.BTN_Kapat.LookAndFeel.SkinName = "Lilian"
        Me.BTN_Kapat.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_Kapat.Name = "BTN_Kapat"
        Me.BTN_Kapat.Size = New System.Drawing.Size(106, 32)
        Me.BTN_Kapat.TabIndex = 13
        Me.BTN_Kapat.Text = "Ka&pat"
        '
        'BTN_Yazdir
        '
        Me.BTN_Yazdir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_Yazdir.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BTN_Yazdir.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BTN_Yazdir.Appearance.Options.UseFont = True
        Me.BTN_Yazdir.Appearance.Options.UseForeColor = True
        Me.BTN_Yazdir.Image = CType(resources.GetObject("BTN_Yazdir.Image"), System.Drawing.Image)
        Me.BTN_Yazdir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BTN_Yazdir.Location = New System.Drawing.Point(6, 7)
        Me.BTN_Yazdir.LookAndFeel.SkinName = "Lilian"
        Me.BTN_Yazdir.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_Yazdir.Name = "BTN_Yazdir"
        Me.BTN_Yazdir.Size = New System.Drawing.Size(106, 32)
        Me.BTN_Yazdir.TabIndex = 12
        Me.BTN_Yazdir.Text = "&Yazdır"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(282, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(591, 137)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kriterler"
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.TB_BasTar)
        Me.Panel2.Controls.Add(Me.TB_BitTar)
        Me.Panel2.Controls.Add(Me.CHB_VTarihAra)
        Me.Panel2.Controls.Add(Me.CHB_TarihAra)
        Me.Panel2.Controls.Add(Me.TB_BitVTar)
        Me.Panel2.Controls.Add(Me.TB_BasVTar)
        Me.Panel2.Controls.Add(Me.HL_Banka)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(585, 118)
        Me.Panel2.TabIndex = 204
        '
        'TB_BasTar
        '
        Me.TB_BasTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_BasTar.BackColor = System.Drawing.Color.White
        Me.TB_BasTar.ForeColor = System.Drawing.Color.DimGray
        Me.TB_BasTar.Location = New System.Drawing.Point(152, 3)
        Me.TB_BasTar.Name = "TB_BasTar"
        Me.TB_BasTar.Size = New System.Drawing.Size(93, 23)
        Me.TB_BasTar.TabIndex = 201
        '
        'TB_BitTar
        '
        Me.TB_BitTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_BitTar.BackColor = System.Drawing.Color.White
        Me.TB_BitTar.ForeColor = System.Drawing.Color.DimGray
        Me.TB_BitTar.Location = New System.Drawing.Point(257, 3)
        Me.TB_BitTar.Name = "TB_BitTar"
        Me.TB_BitTar.Size = New System.Drawing.Size(93, 23)
        Me.TB_BitTar.TabIndex = 200
        '
        'CHB_VTarihAra
        '
        Me.CHB_VTarihAra.AutoSize = True
        Me.CHB_VTarihAra.Location = New System.Drawing.Point(12, 34)
        Me.CHB_VTarihAra.Name = "CHB_VTarihAra"
        Me.CHB_VTarihAra.Size = New System.Drawing.Size(136, 17)
        Me.CHB_VTarihAra.TabIndex = 199
        Me.CHB_VTarihAra.Text = "Kredi Vade Tarih Aralığı"
        Me.CHB_VTarihAra.UseVisualStyleBackColor = True
        '
        'CHB_TarihAra
        '
        Me.CHB_TarihAra.AutoSize = True
        Me.CHB_TarihAra.Location = New System.Drawing.Point(12, 8)
        Me.CHB_TarihAra.Name = "CHB_TarihAra"
        Me.CHB_TarihAra.Size = New System.Drawing.Size(108, 17)
        Me.CHB_TarihAra.TabIndex = 198
        Me.CHB_TarihAra.Text = "Kredi Tarih Aralığı"
        Me.CHB_TarihAra.UseVisualStyleBackColor = True
        '
        'TB_BitVTar
        '
        Me.TB_BitVTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_BitVTar.BackColor = System.Drawing.Color.White
        Me.TB_BitVTar.ForeColor = System.Drawing.Color.DimGray
        Me.TB_BitVTar.Location = New System.Drawing.Point(257, 32)
        Me.TB_BitVTar.Name = "TB_BitVTar"
        Me.TB_BitVTar.Size = New System.Drawing.Size(93, 23)
        Me.TB_BitVTar.TabIndex = 197
        '
        'TB_BasVTar
        '
        Me.TB_BasVTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_BasVTar.BackColor = System.Drawing.Color.White
        Me.TB_BasVTar.ForeColor = System.Drawing.Color.DimGray
        Me.TB_BasVTar.Location = New System.Drawing.Point(152, 33)
        Me.TB_BasVTar.Name = "TB_BasVTar"
        Me.TB_BasVTar.Size = New System.Drawing.Size(93, 23)
        Me.TB_BasVTar.TabIndex = 196
        '
        'HL_Banka
        '
        Me.HL_Banka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Banka.BackColor = System.Drawing.Color.White
        Me.HL_Banka.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Banka.Location = New System.Drawing.Point(12, 62)
        Me.HL_Banka.Name = "HL_Banka"
        Me.HL_Banka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Banka.Size = New System.Drawing.Size(564, 24)
        Me.HL_Banka.TabIndex = 195
        '
        'rapor_bankaKrd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(873, 179)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "rapor_bankaKrd"
        Me.Text = "Banka Kredi Raporları"
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_RaporTur As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TB_BasTar As eyaz.TbTarih
    Friend WithEvents TB_BitTar As eyaz.TbTarih
    Friend WithEvents CHB_VTarihAra As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_TarihAra As System.Windows.Forms.CheckBox
    Friend WithEvents TB_BitVTar As eyaz.TbTarih
    Friend WithEvents TB_BasVTar As eyaz.TbTarih
    Friend WithEvents HL_Banka As GALBEREX.HL_LISTE
    Friend WithEvents BTN_Kapat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Yazdir As DevExpress.XtraEditors.SimpleButton
End Class
