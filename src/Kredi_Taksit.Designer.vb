<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kredi_Taksit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kredi_Taksit))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Tb_BasTar = New eyaz.TbTarih()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.T_BSMV = New eyaz.TNsayi()
        Me.T_KKDF = New eyaz.TNsayi()
        Me.T_FAIZORAN = New eyaz.TNsayi()
        Me.T_ANAPARA = New eyaz.TNsayi()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.T_AYSAYISI = New eyaz.TNsayi()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.T_AYSAYISI)
        Me.Panel1.Controls.Add(Me.Tb_BasTar)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.T_BSMV)
        Me.Panel1.Controls.Add(Me.T_KKDF)
        Me.Panel1.Controls.Add(Me.T_FAIZORAN)
        Me.Panel1.Controls.Add(Me.T_ANAPARA)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(963, 74)
        Me.Panel1.TabIndex = 0
        '
        'Tb_BasTar
        '
        Me.Tb_BasTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Tb_BasTar.BackColor = System.Drawing.Color.White
        Me.Tb_BasTar.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_BasTar.Location = New System.Drawing.Point(594, 41)
        Me.Tb_BasTar.Name = "Tb_BasTar"
        Me.Tb_BasTar.Size = New System.Drawing.Size(93, 23)
        Me.Tb_BasTar.TabIndex = 116
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(492, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 115
        Me.Label6.Text = "Başlangıç Tarihi"
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseFont = True
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(862, 14)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(96, 47)
        Me.Button9.TabIndex = 114
        Me.Button9.Text = "Hesapla"
        '
        'T_BSMV
        '
        Me.T_BSMV.BackColor = System.Drawing.Color.White
        Me.T_BSMV.Location = New System.Drawing.Point(594, 11)
        Me.T_BSMV.Name = "T_BSMV"
        Me.T_BSMV.Size = New System.Drawing.Size(93, 24)
        Me.T_BSMV.TabIndex = 8
        '
        'T_KKDF
        '
        Me.T_KKDF.BackColor = System.Drawing.Color.White
        Me.T_KKDF.Location = New System.Drawing.Point(400, 37)
        Me.T_KKDF.Name = "T_KKDF"
        Me.T_KKDF.Size = New System.Drawing.Size(72, 24)
        Me.T_KKDF.TabIndex = 7
        '
        'T_FAIZORAN
        '
        Me.T_FAIZORAN.BackColor = System.Drawing.Color.White
        Me.T_FAIZORAN.Location = New System.Drawing.Point(400, 11)
        Me.T_FAIZORAN.Name = "T_FAIZORAN"
        Me.T_FAIZORAN.Size = New System.Drawing.Size(72, 24)
        Me.T_FAIZORAN.TabIndex = 6
        '
        'T_ANAPARA
        '
        Me.T_ANAPARA.BackColor = System.Drawing.Color.White
        Me.T_ANAPARA.Location = New System.Drawing.Point(84, 11)
        Me.T_ANAPARA.Name = "T_ANAPARA"
        Me.T_ANAPARA.Size = New System.Drawing.Size(161, 24)
        Me.T_ANAPARA.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(492, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "BSMV Oranı (%)"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(284, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "KKDF Oranı (%)"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(284, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Aylık Faiz Oranı (%)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(11, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ay Sayısı"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ana Para"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 490)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(963, 39)
        Me.Panel3.TabIndex = 2
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(862, 1)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 36)
        Me.Button8.TabIndex = 23
        Me.Button8.Text = "&Kapat"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 74)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(963, 416)
        Me.Panel2.TabIndex = 3
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(961, 414)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'T_AYSAYISI
        '
        Me.T_AYSAYISI.BackColor = System.Drawing.Color.White
        Me.T_AYSAYISI.Location = New System.Drawing.Point(84, 37)
        Me.T_AYSAYISI.Name = "T_AYSAYISI"
        Me.T_AYSAYISI.Size = New System.Drawing.Size(161, 24)
        Me.T_AYSAYISI.TabIndex = 117
        '
        'Kredi_Taksit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(963, 529)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Kredi_Taksit"
        Me.Text = "Kredi Geri Ödeme Tablosu"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents T_BSMV As eyaz.TNsayi
    Friend WithEvents T_KKDF As eyaz.TNsayi
    Friend WithEvents T_FAIZORAN As eyaz.TNsayi
    Friend WithEvents T_ANAPARA As eyaz.TNsayi
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Tb_BasTar As eyaz.TbTarih
    Friend WithEvents Label6 As Label
    Friend WithEvents T_AYSAYISI As eyaz.TNsayi
End Class
