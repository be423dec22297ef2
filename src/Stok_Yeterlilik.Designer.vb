<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Stok_Yeterlilik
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Stok_Yeterlilik))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.XGrid1 = New eyaz.XGrid()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.XGrid2 = New eyaz.XGrid()
        Me.XGrid3 = New eyaz.XGrid()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(982, 16)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 499)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(982, 42)
        Me.Panel3.TabIndex = 2
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(847, 3)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(130, 35)
        Me.Button8.TabIndex = 22
        Me.Button8.Text = "&Kapat"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(982, 483)
        Me.Panel2.TabIndex = 3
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
        Me.SplitContainer1.Panel1.Controls.Add(Me.XGrid1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(980, 481)
        Me.SplitContainer1.SplitterDistance = 252
        Me.SplitContainer1.TabIndex = 0
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(980, 252)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.XGrid2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.XGrid3)
        Me.SplitContainer2.Size = New System.Drawing.Size(980, 225)
        Me.SplitContainer2.SplitterDistance = 507
        Me.SplitContainer2.TabIndex = 0
        '
        'XGrid2
        '
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(0, 0)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(507, 225)
        Me.XGrid2.TabIndex = 1
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'XGrid3
        '
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid3.Location = New System.Drawing.Point(0, 0)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(469, 225)
        Me.XGrid3.TabIndex = 1
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'Stok_Yeterlilik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(982, 541)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Stok_Yeterlilik"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Yeterlilik"
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents XGrid3 As eyaz.XGrid
End Class
