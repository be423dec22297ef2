<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CARI_KartBilgi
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
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI_KartBilgi))
Me.Panel1 = New System.Windows.Forms.Panel()
Me.Panel3 = New System.Windows.Forms.Panel()
Me.Panel2 = New System.Windows.Forms.Panel()
Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
Me.XGrid1 = New eyaz.XGrid()
Me.Panel3.SuspendLayout
Me.Panel2.SuspendLayout
Me.SuspendLayout
'
'Panel1
'
Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
Me.Panel1.Location = New System.Drawing.Point(0, 0)
Me.Panel1.Name = "Panel1"
Me.Panel1.Size = New System.Drawing.Size(874, 22)
Me.Panel1.TabIndex = 0
'
'Panel3
'
Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel3.Controls.Add(Me.Button8)
Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
Me.Panel3.Location = New System.Drawing.Point(0, 443)
Me.Panel3.Name = "Panel3"
Me.Panel3.Size = New System.Drawing.Size(874, 46)
Me.Panel3.TabIndex = 2
'
'Panel2
'
Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Panel2.Controls.Add(Me.XGrid1)
Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
Me.Panel2.Location = New System.Drawing.Point(0, 22)
Me.Panel2.Name = "Panel2"
Me.Panel2.Size = New System.Drawing.Size(874, 421)
Me.Panel2.TabIndex = 3
'
'Button8
'
Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
Me.Button8.Appearance.Options.UseForeColor = true
Me.Button8.Image = CType(resources.GetObject("Button8.Image"),System.Drawing.Image)
Me.Button8.Location = New System.Drawing.Point(748, 2)
Me.Button8.LookAndFeel.SkinName = "Lilian"
Me.Button8.LookAndFeel.UseDefaultLookAndFeel = false
Me.Button8.Name = "Button8"
Me.Button8.Size = New System.Drawing.Size(121, 39)
Me.Button8.TabIndex = 22
Me.Button8.Tag = "0"
Me.Button8.Text = "&Kapat"
'
'XGrid1
'
Me.XGrid1.BackColor = System.Drawing.Color.White
Me.XGrid1.DataSource = Nothing
Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
Me.XGrid1.Location = New System.Drawing.Point(0, 0)
Me.XGrid1.Name = "XGrid1"
Me.XGrid1.RowCount = 0
Me.XGrid1.Size = New System.Drawing.Size(872, 419)
Me.XGrid1.TabIndex = 0
Me.XGrid1.X_RowCount = 0
Me.XGrid1.X_Secili_Satir = 0
Me.XGrid1.X_Secili_Sutun = ""
'
'CARI_KartBilgi
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.Color.White
Me.ClientSize = New System.Drawing.Size(874, 489)
Me.Controls.Add(Me.Panel2)
Me.Controls.Add(Me.Panel3)
Me.Controls.Add(Me.Panel1)
Me.Name = "CARI_KartBilgi"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Cari Hesap Kart Bilgileri"
Me.Panel3.ResumeLayout(false)
Me.Panel2.ResumeLayout(false)
Me.ResumeLayout(false)

End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
End Class
