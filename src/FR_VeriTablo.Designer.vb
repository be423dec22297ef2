<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_VeriTablo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FR_VeriTablo))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.XGrid2 = New eyaz.XGrid()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.XGrid3 = New eyaz.XGrid()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.XGrid4 = New eyaz.XGrid()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.XGrid5 = New eyaz.XGrid()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.XGrid6 = New eyaz.XGrid()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 482)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(837, 42)
        Me.Panel1.TabIndex = 0
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(101, 1)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(179, 40)
        Me.SimpleButton2.TabIndex = 59
        Me.SimpleButton2.Tag = "0"
        Me.SimpleButton2.Text = "Kolon Başlık Metinleri"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(-1, 1)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(96, 40)
        Me.SimpleButton1.TabIndex = 58
        Me.SimpleButton1.Tag = "0"
        Me.SimpleButton1.Text = "Tablo Kayıt"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(837, 482)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.XGrid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(829, 456)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tablo 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(3, 3)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(823, 450)
        Me.XGrid1.TabIndex = 1
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = -2147483648
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.XGrid2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(829, 456)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Tablo 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'XGrid2
        '
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(3, 3)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(823, 450)
        Me.XGrid2.TabIndex = 1
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = -2147483648
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.XGrid3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(829, 456)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tablo 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'XGrid3
        '
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid3.Location = New System.Drawing.Point(0, 0)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(829, 456)
        Me.XGrid3.TabIndex = 1
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = -2147483648
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.XGrid4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(829, 456)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Tablo 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'XGrid4
        '
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid4.Location = New System.Drawing.Point(0, 0)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(829, 456)
        Me.XGrid4.TabIndex = 1
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = -2147483648
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.XGrid5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(829, 456)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Tablo 5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'XGrid5
        '
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.DataSource = Nothing
        Me.XGrid5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid5.Location = New System.Drawing.Point(0, 0)
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.RowCount = 0
        Me.XGrid5.Size = New System.Drawing.Size(829, 456)
        Me.XGrid5.TabIndex = 1
        Me.XGrid5.X_RowCount = 0
        Me.XGrid5.X_Secili_Satir = -2147483648
        Me.XGrid5.X_Secili_Sutun = ""
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.XGrid6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(829, 456)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Tablo 6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'XGrid6
        '
        Me.XGrid6.BackColor = System.Drawing.Color.White
        Me.XGrid6.DataSource = Nothing
        Me.XGrid6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid6.Location = New System.Drawing.Point(0, 0)
        Me.XGrid6.Name = "XGrid6"
        Me.XGrid6.RowCount = 0
        Me.XGrid6.Size = New System.Drawing.Size(829, 456)
        Me.XGrid6.TabIndex = 1
        Me.XGrid6.X_RowCount = 0
        Me.XGrid6.X_Secili_Satir = -2147483648
        Me.XGrid6.X_Secili_Sutun = ""
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(738, 1)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(96, 40)
        Me.B_CIK.TabIndex = 57
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "Ka&pat"
        '
        'FR_VeriTablo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(837, 524)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FR_VeriTablo"
        Me.Text = "Rapor Verisi Tablo Görünümü"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Public WithEvents XGrid2 As eyaz.XGrid
    Public WithEvents XGrid3 As eyaz.XGrid
    Public WithEvents XGrid4 As eyaz.XGrid
    Public WithEvents XGrid5 As eyaz.XGrid
    Public WithEvents XGrid6 As eyaz.XGrid
    Public WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
