<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VergiDairesi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtKapat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XG As eyaz.XGrid
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VergiDairesi))
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BtKapat = New DevExpress.XtraEditors.SimpleButton()
        Me.XG = New eyaz.XGrid()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Image = My.Resources.Resources.sec
        Me.Button3.Location = New System.Drawing.Point(3, 450)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(79, 32)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Seç"
        '
        'BtKapat
        '
        Me.BtKapat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtKapat.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BtKapat.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BtKapat.Appearance.Options.UseFont = True
        Me.BtKapat.Appearance.Options.UseForeColor = True
        Me.BtKapat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtKapat.Image = CType(resources.GetObject("BtKapat.Image"), System.Drawing.Image)
        Me.BtKapat.Location = New System.Drawing.Point(701, 450)
        Me.BtKapat.LookAndFeel.SkinName = "Lilian"
        Me.BtKapat.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BtKapat.Name = "BtKapat"
        Me.BtKapat.Size = New System.Drawing.Size(88, 32)
        Me.BtKapat.TabIndex = 5
        Me.BtKapat.Text = "&Kapat"
        '
        'XG
        '
        Me.XG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XG.BackColor = System.Drawing.Color.White
        Me.XG.DataSource = Nothing
        Me.XG.Location = New System.Drawing.Point(0, 0)
        Me.XG.Name = "XG"
        Me.XG.RowCount = 0
        Me.XG.Size = New System.Drawing.Size(789, 444)
        Me.XG.TabIndex = 6
        Me.XG.X_RowCount = 0
        Me.XG.X_Secili_Satir = 0
        Me.XG.X_Secili_Sutun = ""
        '
        'VergiDairesi
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(792, 485)
        Me.ControlBox = False
        Me.Controls.Add(Me.XG)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.BtKapat)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VergiDairesi"
        Me.Text = "Vergi Daireleri "
        Me.ResumeLayout(False)

    End Sub
End Class
