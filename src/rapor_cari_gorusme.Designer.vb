<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rapor_cari_gorusme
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_cari_gorusme))
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.XGrid2 = New eyaz.XGrid()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(97, 63)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(552, 25)
        Me.CbM_Sube.TabIndex = 226
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(5, 68)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(86, 20)
        Me.Label98.TabIndex = 225
        Me.Label98.Text = "Kullanıcılar"
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(8, 107)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(990, 488)
        Me.XGrid2.TabIndex = 224
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(97, 36)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(106, 23)
        Me.TbTarih2.TabIndex = 223
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 222
        Me.Label2.Text = "Görüşme Tarihi"
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(97, 10)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(106, 23)
        Me.TbTarih1.TabIndex = 221
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(655, 10)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 78)
        Me.Button2.TabIndex = 209
        Me.Button2.Text = "&Bul"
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
        Me.B_CIK.Location = New System.Drawing.Point(887, 10)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(96, 23)
        Me.B_CIK.TabIndex = 207
        Me.B_CIK.Text = "Ka&pat"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 208
        Me.Label1.Text = "Görüşme Tarihi"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(887, 39)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 49)
        Me.Button1.TabIndex = 227
        Me.Button1.Text = "&Yazdır"
        '
        'rapor_cari_gorusme
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1003, 597)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CbM_Sube)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.XGrid2)
        Me.Controls.Add(Me.TbTarih2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TbTarih1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.Label1)
        Me.Name = "rapor_cari_gorusme"
        Me.Text = "Müşteri Görüşmeleri Sorgulama"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As Label
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Label2 As Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
End Class
