<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CARI_ZOR_ALAN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI_ZOR_ALAN))
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.S_Cikis = New DevExpress.XtraEditors.SimpleButton()
        Me.S_Duzelt = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New eyaz.XGrid()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TextBox2)
        Me.Panel5.Controls.Add(Me.TextBox1)
        Me.Panel5.Controls.Add(Me.S_Cikis)
        Me.Panel5.Controls.Add(Me.S_Duzelt)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 545)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(960, 48)
        Me.Panel5.TabIndex = 160
        '
        'S_Cikis
        '
        Me.S_Cikis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.S_Cikis.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Cikis.Appearance.Options.UseForeColor = True
        Me.S_Cikis.Image = CType(resources.GetObject("S_Cikis.Image"), System.Drawing.Image)
        Me.S_Cikis.Location = New System.Drawing.Point(889, 3)
        Me.S_Cikis.LookAndFeel.SkinName = "Lilian"
        Me.S_Cikis.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Cikis.Name = "S_Cikis"
        Me.S_Cikis.Size = New System.Drawing.Size(71, 42)
        Me.S_Cikis.TabIndex = 12
        Me.S_Cikis.Tag = "0"
        Me.S_Cikis.Text = "&Cıkış"
        '
        'S_Duzelt
        '
        Me.S_Duzelt.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Duzelt.Appearance.Options.UseForeColor = True
        Me.S_Duzelt.Image = CType(resources.GetObject("S_Duzelt.Image"), System.Drawing.Image)
        Me.S_Duzelt.Location = New System.Drawing.Point(3, 3)
        Me.S_Duzelt.LookAndFeel.SkinName = "Lilian"
        Me.S_Duzelt.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Duzelt.Name = "S_Duzelt"
        Me.S_Duzelt.Size = New System.Drawing.Size(61, 42)
        Me.S_Duzelt.TabIndex = 10
        Me.S_Duzelt.Text = "&Kaydet"
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(960, 545)
        Me.DGV1.TabIndex = 161
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(156, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 13
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(284, 16)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 14
        Me.TextBox2.Visible = False
        '
        'CARI_ZOR_ALAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(960, 593)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Panel5)
        Me.Name = "CARI_ZOR_ALAN"
        Me.Text = "Cari Zorunlu Alanlar"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents S_Cikis As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents S_Duzelt As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
End Class
