<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class p_puantaj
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents DG2 As System.Windows.Forms.DataGrid
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(p_puantaj))
        Me.DG2 = New System.Windows.Forms.DataGrid()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DG2
        '
        Me.DG2.AllowSorting = False
        Me.DG2.AlternatingBackColor = System.Drawing.Color.GhostWhite
        Me.DG2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG2.BackColor = System.Drawing.Color.GhostWhite
        Me.DG2.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DG2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DG2.CaptionBackColor = System.Drawing.Color.DimGray
        Me.DG2.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.DG2.CaptionForeColor = System.Drawing.Color.White
        Me.DG2.DataMember = ""
        Me.DG2.FlatMode = True
        Me.DG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.DG2.ForeColor = System.Drawing.Color.DimGray
        Me.DG2.GridLineColor = System.Drawing.Color.DimGray
        Me.DG2.HeaderBackColor = System.Drawing.Color.DimGray
        Me.DG2.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.DG2.HeaderForeColor = System.Drawing.Color.Lavender
        Me.DG2.LinkColor = System.Drawing.Color.Teal
        Me.DG2.Location = New System.Drawing.Point(4, 56)
        Me.DG2.Name = "DG2"
        Me.DG2.ParentRowsBackColor = System.Drawing.Color.Lavender
        Me.DG2.ParentRowsForeColor = System.Drawing.Color.DimGray
        Me.DG2.ReadOnly = True
        Me.DG2.SelectionBackColor = System.Drawing.Color.DimGray
        Me.DG2.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DG2.Size = New System.Drawing.Size(763, 348)
        Me.DG2.TabIndex = 23
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Location = New System.Drawing.Point(679, 412)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(88, 36)
        Me.Button8.TabIndex = 24
        Me.Button8.Tag = "0"
        Me.Button8.Text = "&Kapat"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.DimGray
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.ForeColor = System.Drawing.Color.White
        Me.TextBox13.Location = New System.Drawing.Point(7, 78)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(88, 26)
        Me.TextBox13.TabIndex = 80
        Me.TextBox13.Visible = False
        Me.TextBox13.WordWrap = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.TextBox1.Location = New System.Drawing.Point(148, 24)
        Me.TextBox1.MaxLength = 4
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 23)
        Me.TextBox1.TabIndex = 83
        Me.TextBox1.Text = "2005"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(252, 0)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(116, 48)
        Me.Button2.TabIndex = 84
        Me.Button2.Text = "&Bul"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(4, 24)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(141, 21)
        Me.ComboBox1.TabIndex = 82
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.Location = New System.Drawing.Point(148, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Çalışma Yılı"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 20)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Çalışma Dönemi"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'p_puantaj
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(771, 449)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.DG2)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "p_puantaj"
        Me.Text = "Puantaj"
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
