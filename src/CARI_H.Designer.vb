<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CARI_H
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
        Me.L_TEL = New System.Windows.Forms.Label()
        Me.L_GSM = New System.Windows.Forms.Label()
        Me.L_ADRES = New System.Windows.Forms.Label()
        Me.L_SEHIR = New System.Windows.Forms.Label()
        Me.L_VD = New System.Windows.Forms.Label()
        Me.L_VN = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.XKAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.XCIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_KOD
        '
        Me.L_KOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_KOD.Location = New System.Drawing.Point(10, 12)
        Me.L_KOD.Name = "L_KOD"
        Me.L_KOD.Size = New System.Drawing.Size(110, 22)
        Me.L_KOD.TabIndex = 50
        Me.L_KOD.Text = "Cari Kodu"
        Me.L_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(126, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(180, 22)
        Me.TextBox1.TabIndex = 0
        '
        'L_ADI
        '
        Me.L_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ADI.Location = New System.Drawing.Point(10, 42)
        Me.L_ADI.Name = "L_ADI"
        Me.L_ADI.Size = New System.Drawing.Size(110, 22)
        Me.L_ADI.TabIndex = 51
        Me.L_ADI.Text = "Cari Adı"
        Me.L_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(126, 42)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(320, 22)
        Me.TextBox2.TabIndex = 1
        '
        'L_TEL
        '
        Me.L_TEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_TEL.Location = New System.Drawing.Point(10, 72)
        Me.L_TEL.Name = "L_TEL"
        Me.L_TEL.Size = New System.Drawing.Size(110, 22)
        Me.L_TEL.TabIndex = 52
        Me.L_TEL.Text = "Telefon"
        Me.L_TEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(126, 72)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(180, 22)
        Me.TextBox3.TabIndex = 2
        '
        'L_GSM
        '
        Me.L_GSM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_GSM.Location = New System.Drawing.Point(10, 102)
        Me.L_GSM.Name = "L_GSM"
        Me.L_GSM.Size = New System.Drawing.Size(110, 22)
        Me.L_GSM.TabIndex = 53
        Me.L_GSM.Text = "Gsm"
        Me.L_GSM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(126, 102)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(180, 22)
        Me.TextBox4.TabIndex = 3
        '
        'L_ADRES
        '
        Me.L_ADRES.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ADRES.Location = New System.Drawing.Point(10, 132)
        Me.L_ADRES.Name = "L_ADRES"
        Me.L_ADRES.Size = New System.Drawing.Size(110, 22)
        Me.L_ADRES.TabIndex = 54
        Me.L_ADRES.Text = "Adres"
        Me.L_ADRES.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Multiline = True
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(126, 132)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(320, 60)
        Me.TextBox5.TabIndex = 4
        '
        'L_SEHIR
        '
        Me.L_SEHIR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SEHIR.Location = New System.Drawing.Point(10, 200)
        Me.L_SEHIR.Name = "L_SEHIR"
        Me.L_SEHIR.Size = New System.Drawing.Size(110, 22)
        Me.L_SEHIR.TabIndex = 55
        Me.L_SEHIR.Text = "Şehir"
        Me.L_SEHIR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(126, 200)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(180, 22)
        Me.TextBox6.TabIndex = 5
        '
        'L_VD
        '
        Me.L_VD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_VD.Location = New System.Drawing.Point(10, 230)
        Me.L_VD.Name = "L_VD"
        Me.L_VD.Size = New System.Drawing.Size(110, 22)
        Me.L_VD.TabIndex = 56
        Me.L_VD.Text = "Vergi Dairesi"
        Me.L_VD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(126, 230)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(180, 22)
        Me.TextBox7.TabIndex = 6
        '
        'L_VN
        '
        Me.L_VN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_VN.Location = New System.Drawing.Point(10, 260)
        Me.L_VN.Name = "L_VN"
        Me.L_VN.Size = New System.Drawing.Size(110, 22)
        Me.L_VN.TabIndex = 57
        Me.L_VN.Text = "Vergi / TC No"
        Me.L_VN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(126, 260)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(180, 22)
        Me.TextBox8.TabIndex = 7
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.XKAYIT)
        Me.Panel3.Controls.Add(Me.XCIK)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 294)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(460, 60)
        Me.Panel3.TabIndex = 40
        '
        'XKAYIT
        '
        Me.XKAYIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XKAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XKAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XKAYIT.Appearance.Options.UseFont = True
        Me.XKAYIT.Appearance.Options.UseForeColor = True
        Me.XKAYIT.Location = New System.Drawing.Point(320, 6)
        Me.XKAYIT.LookAndFeel.SkinName = "Lilian"
        Me.XKAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XKAYIT.Name = "XKAYIT"
        Me.XKAYIT.Size = New System.Drawing.Size(64, 45)
        Me.XKAYIT.TabIndex = 41
        Me.XKAYIT.Text = "&Kaydet"
        '
        'XCIK
        '
        Me.XCIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XCIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XCIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XCIK.Appearance.Options.UseFont = True
        Me.XCIK.Appearance.Options.UseForeColor = True
        Me.XCIK.Location = New System.Drawing.Point(388, 6)
        Me.XCIK.LookAndFeel.SkinName = "Lilian"
        Me.XCIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XCIK.Name = "XCIK"
        Me.XCIK.Size = New System.Drawing.Size(64, 45)
        Me.XCIK.TabIndex = 42
        Me.XCIK.Text = "&Çıkış"
        '
        'CARI_H
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 354)
        Me.Controls.Add(Me.L_KOD)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.L_ADI)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.L_TEL)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.L_GSM)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.L_ADRES)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.L_SEHIR)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.L_VD)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.L_VN)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Panel3)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "CARI_H"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Hesap Hızlı Açılış"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_KOD As System.Windows.Forms.Label
    Friend WithEvents L_ADI As System.Windows.Forms.Label
    Friend WithEvents L_TEL As System.Windows.Forms.Label
    Friend WithEvents L_GSM As System.Windows.Forms.Label
    Friend WithEvents L_ADRES As System.Windows.Forms.Label
    Friend WithEvents L_SEHIR As System.Windows.Forms.Label
    Friend WithEvents L_VD As System.Windows.Forms.Label
    Friend WithEvents L_VN As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents XKAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XCIK As DevExpress.XtraEditors.SimpleButton
End Class
