<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TeklifBagla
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TeklifBagla))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SubeTxt = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.Label()
        Me.F_ID = New System.Windows.Forms.Label()
        Me.TUR = New System.Windows.Forms.Label()
        Me.A_CARIADI = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.Label()
        Me.A_BELGENO = New System.Windows.Forms.Label()
        Me.A_ISLEMNO = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid1 = New eyaz.XGrid()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SubeTxt)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.F_ID)
        Me.Panel1.Controls.Add(Me.TUR)
        Me.Panel1.Controls.Add(Me.A_CARIADI)
        Me.Panel1.Controls.Add(Me.TextBox19)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.A_BELGENO)
        Me.Panel1.Controls.Add(Me.A_ISLEMNO)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1011, 67)
        Me.Panel1.TabIndex = 0
        '
        'SubeTxt
        '
        Me.SubeTxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubeTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SubeTxt.Location = New System.Drawing.Point(874, 9)
        Me.SubeTxt.Name = "SubeTxt"
        Me.SubeTxt.Size = New System.Drawing.Size(121, 20)
        Me.SubeTxt.TabIndex = 130
        Me.SubeTxt.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(773, 9)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(95, 20)
        Me.TextBox12.TabIndex = 129
        Me.TextBox12.Visible = False
        '
        'F_ID
        '
        Me.F_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.F_ID.Location = New System.Drawing.Point(672, 9)
        Me.F_ID.Name = "F_ID"
        Me.F_ID.Size = New System.Drawing.Size(95, 20)
        Me.F_ID.TabIndex = 128
        Me.F_ID.Visible = False
        '
        'TUR
        '
        Me.TUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUR.Location = New System.Drawing.Point(555, 9)
        Me.TUR.Name = "TUR"
        Me.TUR.Size = New System.Drawing.Size(111, 20)
        Me.TUR.TabIndex = 127
        Me.TUR.Visible = False
        '
        'A_CARIADI
        '
        Me.A_CARIADI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A_CARIADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_CARIADI.Location = New System.Drawing.Point(188, 34)
        Me.A_CARIADI.Name = "A_CARIADI"
        Me.A_CARIADI.Size = New System.Drawing.Size(807, 20)
        Me.A_CARIADI.TabIndex = 126
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(73, 34)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(111, 20)
        Me.TextBox19.TabIndex = 125
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(439, 9)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(95, 20)
        Me.TextBox5.TabIndex = 124
        '
        'A_BELGENO
        '
        Me.A_BELGENO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_BELGENO.Location = New System.Drawing.Point(254, 9)
        Me.A_BELGENO.Name = "A_BELGENO"
        Me.A_BELGENO.Size = New System.Drawing.Size(111, 20)
        Me.A_BELGENO.TabIndex = 123
        '
        'A_ISLEMNO
        '
        Me.A_ISLEMNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_ISLEMNO.Location = New System.Drawing.Point(73, 9)
        Me.A_ISLEMNO.Name = "A_ISLEMNO"
        Me.A_ISLEMNO.Size = New System.Drawing.Size(111, 20)
        Me.A_ISLEMNO.TabIndex = 122
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 121
        Me.Label3.Text = "Cari Hesap"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(372, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "Tarih"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(190, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "Belge No"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 20)
        Me.Label14.TabIndex = 118
        Me.Label14.Text = "İşlem No"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SimpleButton2)
        Me.Panel2.Controls.Add(Me.SimpleButton1)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 429)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1011, 51)
        Me.Panel2.TabIndex = 1
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(922, 6)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(86, 40)
        Me.Button6.TabIndex = 14
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Kapat"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(193, 6)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(130, 40)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "Seçileleri &Aktar"
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 67)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1011, 362)
        Me.XGrid1.TabIndex = 2
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(3, 6)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(88, 40)
        Me.SimpleButton1.TabIndex = 15
        Me.SimpleButton1.Text = "+ Tümünü Seç"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(97, 6)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(88, 40)
        Me.SimpleButton2.TabIndex = 16
        Me.SimpleButton2.Text = "- Tümünü Bırak"
        '
        'TeklifBagla
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1011, 480)
        Me.Controls.Add(Me.XGrid1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "TeklifBagla"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Teklif Listesi"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents A_CARIADI As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.Label
    Friend WithEvents A_BELGENO As System.Windows.Forms.Label
    Friend WithEvents A_ISLEMNO As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents F_ID As System.Windows.Forms.Label
    Friend WithEvents TUR As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.Label
    Friend WithEvents SubeTxt As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
