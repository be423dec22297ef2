<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Stok_adlari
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Stok_adlari))
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.L_Kod = New System.Windows.Forms.Label()
    Me.L_Adi = New System.Windows.Forms.Label()
    Me.TextBox1 = New System.Windows.Forms.TextBox()
    Me.TextBox2 = New System.Windows.Forms.TextBox()
    Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
    Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
    Me.XGrid1 = New eyaz.XGrid()
    Me.Panel1.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel1.Controls.Add(Me.L_Kod)
    Me.Panel1.Controls.Add(Me.L_Adi)
    Me.Panel1.Controls.Add(Me.TextBox1)
    Me.Panel1.Controls.Add(Me.TextBox2)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(820, 66)
    Me.Panel1.TabIndex = 0
    '
    'Panel3
    '
    Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel3.Controls.Add(Me.B_CIK)
    Me.Panel3.Controls.Add(Me.B_KAYIT)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel3.Location = New System.Drawing.Point(0, 437)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(820, 46)
    Me.Panel3.TabIndex = 2
    '
    'Panel2
    '
    Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Panel2.Controls.Add(Me.XGrid1)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel2.Location = New System.Drawing.Point(0, 66)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(820, 371)
    Me.Panel2.TabIndex = 3
    '
    'L_Kod
    '
    Me.L_Kod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
    Me.L_Kod.ForeColor = System.Drawing.Color.DimGray
    Me.L_Kod.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.L_Kod.Location = New System.Drawing.Point(11, 8)
    Me.L_Kod.Name = "L_Kod"
    Me.L_Kod.Size = New System.Drawing.Size(108, 25)
    Me.L_Kod.TabIndex = 34
    Me.L_Kod.Text = "Kodu"
    Me.L_Kod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'L_Adi
    '
    Me.L_Adi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
    Me.L_Adi.ForeColor = System.Drawing.Color.DimGray
    Me.L_Adi.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.L_Adi.Location = New System.Drawing.Point(11, 38)
    Me.L_Adi.Name = "L_Adi"
    Me.L_Adi.Size = New System.Drawing.Size(106, 24)
    Me.L_Adi.TabIndex = 35
    Me.L_Adi.Text = "Adı"
    Me.L_Adi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'TextBox1
    '
    Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
    Me.TextBox1.Location = New System.Drawing.Point(123, 6)
    Me.TextBox1.MaxLength = 30
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.ReadOnly = True
    Me.TextBox1.Size = New System.Drawing.Size(684, 26)
    Me.TextBox1.TabIndex = 32
    '
    'TextBox2
    '
    Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
    Me.TextBox2.Location = New System.Drawing.Point(123, 34)
    Me.TextBox2.MaxLength = 100
    Me.TextBox2.Name = "TextBox2"
    Me.TextBox2.ReadOnly = True
    Me.TextBox2.Size = New System.Drawing.Size(684, 26)
    Me.TextBox2.TabIndex = 33
    '
    'B_KAYIT
    '
    Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
    Me.B_KAYIT.Appearance.Options.UseFont = True
    Me.B_KAYIT.Appearance.Options.UseForeColor = True
    Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
    Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.B_KAYIT.Location = New System.Drawing.Point(3, 2)
    Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
    Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
    Me.B_KAYIT.Name = "B_KAYIT"
    Me.B_KAYIT.Size = New System.Drawing.Size(96, 40)
    Me.B_KAYIT.TabIndex = 43
    Me.B_KAYIT.Text = "&Kaydet"
    '
    'B_CIK
    '
    Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
    Me.B_CIK.Appearance.Options.UseFont = True
    Me.B_CIK.Appearance.Options.UseForeColor = True
    Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
    Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.B_CIK.Location = New System.Drawing.Point(719, 2)
    Me.B_CIK.LookAndFeel.SkinName = "Lilian"
    Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
    Me.B_CIK.Name = "B_CIK"
    Me.B_CIK.Size = New System.Drawing.Size(96, 40)
    Me.B_CIK.TabIndex = 47
    Me.B_CIK.Tag = "0"
    Me.B_CIK.Text = "&Cıkış"
    '
    'XGrid1
    '
    Me.XGrid1.BackColor = System.Drawing.Color.White
    Me.XGrid1.DataSource = Nothing
    Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.XGrid1.Location = New System.Drawing.Point(0, 0)
    Me.XGrid1.Name = "XGrid1"
    Me.XGrid1.RowCount = 0
    Me.XGrid1.Size = New System.Drawing.Size(818, 369)
    Me.XGrid1.TabIndex = 0
    Me.XGrid1.X_RowCount = 0
    Me.XGrid1.X_Secili_Satir = 0
    Me.XGrid1.X_Secili_Sutun = ""
    '
    'Stok_adlari
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(820, 483)
    Me.Controls.Add(Me.Panel2)
    Me.Controls.Add(Me.Panel3)
    Me.Controls.Add(Me.Panel1)
    Me.Name = "Stok_adlari"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Diğer Dillerde Stok İsimleri"
    Me.Panel1.ResumeLayout(False)
    Me.Panel1.PerformLayout()
    Me.Panel3.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents Panel1 As System.Windows.Forms.Panel
  Friend WithEvents Panel3 As System.Windows.Forms.Panel
  Friend WithEvents Panel2 As System.Windows.Forms.Panel
  Friend WithEvents L_Kod As System.Windows.Forms.Label
  Friend WithEvents L_Adi As System.Windows.Forms.Label
  Public WithEvents TextBox1 As System.Windows.Forms.TextBox
  Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
  Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents XGrid1 As eyaz.XGrid
End Class
