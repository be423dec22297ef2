<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SUBE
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
        Me.L_KOD = New System.Windows.Forms.Label()
        Me.L_ADI = New System.Windows.Forms.Label()
        Me.L_ADRES1 = New System.Windows.Forms.Label()
        Me.L_ADRES2 = New System.Windows.Forms.Label()
        Me.L_ADRES3 = New System.Windows.Forms.Label()
        Me.L_TEL = New System.Windows.Forms.Label()
        Me.L_VDA = New System.Windows.Forms.Label()
        Me.L_VNO = New System.Windows.Forms.Label()
        Me.L_CARI = New System.Windows.Forms.Label()
        Me.L_CARI_ADI = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.XYENI = New DevExpress.XtraEditors.SimpleButton()
        Me.XKAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.XSIL = New DevExpress.XtraEditors.SimpleButton()
        Me.XCIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_KOD
        '
        Me.L_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_KOD.Location = New System.Drawing.Point(320, 12)
        Me.L_KOD.Name = "L_KOD"
        Me.L_KOD.Size = New System.Drawing.Size(110, 22)
        Me.L_KOD.TabIndex = 50
        Me.L_KOD.Text = "Şube Kodu"
        Me.L_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(436, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(180, 22)
        Me.TextBox1.TabIndex = 0
        '
        'L_ADI
        '
        Me.L_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ADI.Location = New System.Drawing.Point(320, 42)
        Me.L_ADI.Name = "L_ADI"
        Me.L_ADI.Size = New System.Drawing.Size(110, 22)
        Me.L_ADI.TabIndex = 51
        Me.L_ADI.Text = "Şube Adı"
        Me.L_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(436, 42)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(320, 22)
        Me.TextBox2.TabIndex = 1
        '
        'L_ADRES1
        '
        Me.L_ADRES1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ADRES1.Location = New System.Drawing.Point(320, 72)
        Me.L_ADRES1.Name = "L_ADRES1"
        Me.L_ADRES1.Size = New System.Drawing.Size(110, 22)
        Me.L_ADRES1.TabIndex = 52
        Me.L_ADRES1.Text = "Adres (1)"
        Me.L_ADRES1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(436, 72)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(320, 22)
        Me.TextBox3.TabIndex = 2
        '
        'L_ADRES2
        '
        Me.L_ADRES2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ADRES2.Location = New System.Drawing.Point(320, 102)
        Me.L_ADRES2.Name = "L_ADRES2"
        Me.L_ADRES2.Size = New System.Drawing.Size(110, 22)
        Me.L_ADRES2.TabIndex = 53
        Me.L_ADRES2.Text = "Adres (2)"
        Me.L_ADRES2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(436, 102)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(320, 22)
        Me.TextBox4.TabIndex = 3
        '
        'L_ADRES3
        '
        Me.L_ADRES3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ADRES3.Location = New System.Drawing.Point(320, 132)
        Me.L_ADRES3.Name = "L_ADRES3"
        Me.L_ADRES3.Size = New System.Drawing.Size(110, 22)
        Me.L_ADRES3.TabIndex = 54
        Me.L_ADRES3.Text = "Adres (3)"
        Me.L_ADRES3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(436, 132)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(320, 22)
        Me.TextBox5.TabIndex = 4
        '
        'L_TEL
        '
        Me.L_TEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_TEL.Location = New System.Drawing.Point(320, 162)
        Me.L_TEL.Name = "L_TEL"
        Me.L_TEL.Size = New System.Drawing.Size(110, 22)
        Me.L_TEL.TabIndex = 55
        Me.L_TEL.Text = "Telefon"
        Me.L_TEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(436, 162)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(180, 22)
        Me.TextBox6.TabIndex = 5
        '
        'L_VDA
        '
        Me.L_VDA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_VDA.Location = New System.Drawing.Point(320, 192)
        Me.L_VDA.Name = "L_VDA"
        Me.L_VDA.Size = New System.Drawing.Size(110, 22)
        Me.L_VDA.TabIndex = 56
        Me.L_VDA.Text = "Vergi Dairesi"
        Me.L_VDA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(436, 192)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(180, 22)
        Me.TextBox7.TabIndex = 6
        '
        'L_VNO
        '
        Me.L_VNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_VNO.Location = New System.Drawing.Point(320, 222)
        Me.L_VNO.Name = "L_VNO"
        Me.L_VNO.Size = New System.Drawing.Size(110, 22)
        Me.L_VNO.TabIndex = 57
        Me.L_VNO.Text = "Vergi No"
        Me.L_VNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(436, 222)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(180, 22)
        Me.TextBox8.TabIndex = 7
        '
        'L_CARI
        '
        Me.L_CARI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARI.Location = New System.Drawing.Point(320, 252)
        Me.L_CARI.Name = "L_CARI"
        Me.L_CARI.Size = New System.Drawing.Size(110, 22)
        Me.L_CARI.TabIndex = 58
        Me.L_CARI.Text = "Cari Hesap"
        Me.L_CARI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(436, 252)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(180, 22)
        Me.TextBox9.TabIndex = 8
        '
        'L_CARI_ADI
        '
        Me.L_CARI_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARI_ADI.Location = New System.Drawing.Point(320, 282)
        Me.L_CARI_ADI.Name = "L_CARI_ADI"
        Me.L_CARI_ADI.Size = New System.Drawing.Size(110, 22)
        Me.L_CARI_ADI.TabIndex = 59
        Me.L_CARI_ADI.Text = "Cari Adı"
        Me.L_CARI_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(436, 282)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 22)
        Me.Label1.TabIndex = 9
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.XYENI)
        Me.Panel3.Controls.Add(Me.XKAYIT)
        Me.Panel3.Controls.Add(Me.XSIL)
        Me.Panel3.Controls.Add(Me.XCIK)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 316)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(790, 60)
        Me.Panel3.TabIndex = 40
        '
        'XYENI
        '
        Me.XYENI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XYENI.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XYENI.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XYENI.Appearance.Options.UseFont = True
        Me.XYENI.Appearance.Options.UseForeColor = True
        Me.XYENI.Location = New System.Drawing.Point(514, 6)
        Me.XYENI.LookAndFeel.SkinName = "Lilian"
        Me.XYENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XYENI.Name = "XYENI"
        Me.XYENI.Size = New System.Drawing.Size(64, 45)
        Me.XYENI.TabIndex = 41
        Me.XYENI.Text = "&Yeni"
        '
        'XKAYIT
        '
        Me.XKAYIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XKAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XKAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XKAYIT.Appearance.Options.UseFont = True
        Me.XKAYIT.Appearance.Options.UseForeColor = True
        Me.XKAYIT.Location = New System.Drawing.Point(582, 6)
        Me.XKAYIT.LookAndFeel.SkinName = "Lilian"
        Me.XKAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XKAYIT.Name = "XKAYIT"
        Me.XKAYIT.Size = New System.Drawing.Size(64, 45)
        Me.XKAYIT.TabIndex = 42
        Me.XKAYIT.Text = "&Kaydet"
        '
        'XSIL
        '
        Me.XSIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XSIL.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XSIL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XSIL.Appearance.Options.UseFont = True
        Me.XSIL.Appearance.Options.UseForeColor = True
        Me.XSIL.Location = New System.Drawing.Point(650, 6)
        Me.XSIL.LookAndFeel.SkinName = "Lilian"
        Me.XSIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XSIL.Name = "XSIL"
        Me.XSIL.Size = New System.Drawing.Size(64, 45)
        Me.XSIL.TabIndex = 43
        Me.XSIL.Text = "Si&l"
        '
        'XCIK
        '
        Me.XCIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XCIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XCIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XCIK.Appearance.Options.UseFont = True
        Me.XCIK.Appearance.Options.UseForeColor = True
        Me.XCIK.Location = New System.Drawing.Point(718, 6)
        Me.XCIK.LookAndFeel.SkinName = "Lilian"
        Me.XCIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XCIK.Name = "XCIK"
        Me.XCIK.Size = New System.Drawing.Size(64, 45)
        Me.XCIK.TabIndex = 44
        Me.XCIK.Text = "&Çıkış"
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Left
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(300, 316)
        Me.DGV1.TabIndex = 30
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'SUBE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(790, 376)
        Me.Controls.Add(Me.L_KOD)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.L_ADI)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.L_ADRES1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.L_ADRES2)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.L_ADRES3)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.L_TEL)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.L_VDA)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.L_VNO)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.L_CARI)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.L_CARI_ADI)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Panel3)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "SUBE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Şube Tanımları"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_KOD As System.Windows.Forms.Label
    Friend WithEvents L_ADI As System.Windows.Forms.Label
    Friend WithEvents L_ADRES1 As System.Windows.Forms.Label
    Friend WithEvents L_ADRES2 As System.Windows.Forms.Label
    Friend WithEvents L_ADRES3 As System.Windows.Forms.Label
    Friend WithEvents L_TEL As System.Windows.Forms.Label
    Friend WithEvents L_VDA As System.Windows.Forms.Label
    Friend WithEvents L_VNO As System.Windows.Forms.Label
    Friend WithEvents L_CARI As System.Windows.Forms.Label
    Friend WithEvents L_CARI_ADI As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents XYENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XKAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XSIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XCIK As DevExpress.XtraEditors.SimpleButton
End Class
