<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_BOYGIR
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(STOK_BOYGIR))
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1043, 459)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button13)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 459)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1043, 50)
        Me.Panel1.TabIndex = 1
        '
        'Button13
        '
        Me.Button13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button13.Appearance.Options.UseFont = True
        Me.Button13.Appearance.Options.UseForeColor = True
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(121, 6)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(108, 38)
        Me.Button13.TabIndex = 2
        Me.Button13.Text = " &Satır Sil"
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
        Me.B_CIK.Location = New System.Drawing.Point(928, 6)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(112, 38)
        Me.B_CIK.TabIndex = 3
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Cıkış"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(3, 6)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(112, 38)
        Me.B_KAYIT.TabIndex = 1
        Me.B_KAYIT.Text = "&Kaydet"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1043, 459)
        Me.Panel2.TabIndex = 0
        '
        'STOK_BOYGIR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1043, 509)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "STOK_BOYGIR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Boyutlu Stok Girişi"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
End Class
