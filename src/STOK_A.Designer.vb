<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_A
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
        Me.L_BARKOD = New System.Windows.Forms.Label()
        Me.L_ADI = New System.Windows.Forms.Label()
        Me.L_TUR = New System.Windows.Forms.Label()
        Me.L_BIRIM = New System.Windows.Forms.Label()
        Me.L_AFIYAT = New System.Windows.Forms.Label()
        Me.L_SFIYAT = New System.Windows.Forms.Label()
        Me.L_AKDV = New System.Windows.Forms.Label()
        Me.L_SKDV = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.LKAPAT = New System.Windows.Forms.Label()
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
        Me.L_KOD.Size = New System.Drawing.Size(100, 22)
        Me.L_KOD.TabIndex = 20
        Me.L_KOD.Text = "Stok Kodu"
        Me.L_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(116, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(180, 22)
        Me.TextBox1.TabIndex = 0
        '
        'L_BARKOD
        '
        Me.L_BARKOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_BARKOD.Location = New System.Drawing.Point(10, 42)
        Me.L_BARKOD.Name = "L_BARKOD"
        Me.L_BARKOD.Size = New System.Drawing.Size(100, 22)
        Me.L_BARKOD.TabIndex = 21
        Me.L_BARKOD.Text = "Barkod"
        Me.L_BARKOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(116, 42)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(180, 22)
        Me.TextBox2.TabIndex = 1
        '
        'L_ADI
        '
        Me.L_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ADI.Location = New System.Drawing.Point(10, 72)
        Me.L_ADI.Name = "L_ADI"
        Me.L_ADI.Size = New System.Drawing.Size(100, 22)
        Me.L_ADI.TabIndex = 22
        Me.L_ADI.Text = "Stok Adı"
        Me.L_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(116, 72)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(330, 22)
        Me.TextBox3.TabIndex = 2
        '
        'L_TUR
        '
        Me.L_TUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_TUR.Location = New System.Drawing.Point(10, 102)
        Me.L_TUR.Name = "L_TUR"
        Me.L_TUR.Size = New System.Drawing.Size(100, 22)
        Me.L_TUR.TabIndex = 23
        Me.L_TUR.Text = "Türü"
        Me.L_TUR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(116, 102)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox1.TabIndex = 3
        '
        'L_BIRIM
        '
        Me.L_BIRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_BIRIM.Location = New System.Drawing.Point(10, 132)
        Me.L_BIRIM.Name = "L_BIRIM"
        Me.L_BIRIM.Size = New System.Drawing.Size(100, 22)
        Me.L_BIRIM.TabIndex = 24
        Me.L_BIRIM.Text = "Birim"
        Me.L_BIRIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox2.Location = New System.Drawing.Point(116, 132)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(180, 22)
        Me.ComboBox2.TabIndex = 4
        '
        'L_AFIYAT
        '
        Me.L_AFIYAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_AFIYAT.Location = New System.Drawing.Point(10, 162)
        Me.L_AFIYAT.Name = "L_AFIYAT"
        Me.L_AFIYAT.Size = New System.Drawing.Size(100, 22)
        Me.L_AFIYAT.TabIndex = 25
        Me.L_AFIYAT.Text = "Alış Fiyatı"
        Me.L_AFIYAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(116, 162)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(180, 22)
        Me.TextBox4.TabIndex = 5
        '
        'L_SFIYAT
        '
        Me.L_SFIYAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SFIYAT.Location = New System.Drawing.Point(10, 192)
        Me.L_SFIYAT.Name = "L_SFIYAT"
        Me.L_SFIYAT.Size = New System.Drawing.Size(100, 22)
        Me.L_SFIYAT.TabIndex = 26
        Me.L_SFIYAT.Text = "Satış Fiyatı"
        Me.L_SFIYAT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(116, 192)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(180, 22)
        Me.TextBox5.TabIndex = 6
        '
        'L_AKDV
        '
        Me.L_AKDV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_AKDV.Location = New System.Drawing.Point(10, 222)
        Me.L_AKDV.Name = "L_AKDV"
        Me.L_AKDV.Size = New System.Drawing.Size(100, 22)
        Me.L_AKDV.TabIndex = 27
        Me.L_AKDV.Text = "Alış Kdv %"
        Me.L_AKDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(116, 222)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(180, 22)
        Me.TextBox6.TabIndex = 7
        '
        'L_SKDV
        '
        Me.L_SKDV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SKDV.Location = New System.Drawing.Point(10, 252)
        Me.L_SKDV.Name = "L_SKDV"
        Me.L_SKDV.Size = New System.Drawing.Size(100, 22)
        Me.L_SKDV.TabIndex = 28
        Me.L_SKDV.Text = "Satış Kdv %"
        Me.L_SKDV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(116, 252)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(180, 22)
        Me.TextBox7.TabIndex = 8
        '
        'LKAPAT
        '
        Me.LKAPAT.Location = New System.Drawing.Point(10, 20)
        Me.LKAPAT.Name = "LKAPAT"
        Me.LKAPAT.Size = New System.Drawing.Size(20, 13)
        Me.LKAPAT.TabIndex = 40
        Me.LKAPAT.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.LKAPAT)
        Me.Panel3.Controls.Add(Me.XKAYIT)
        Me.Panel3.Controls.Add(Me.XCIK)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 286)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(460, 60)
        Me.Panel3.TabIndex = 10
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
        Me.XKAYIT.TabIndex = 11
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
        Me.XCIK.TabIndex = 12
        Me.XCIK.Text = "&Çıkış"
        '
        'STOK_A
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 346)
        Me.Controls.Add(Me.L_KOD)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.L_BARKOD)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.L_ADI)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.L_TUR)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.L_BIRIM)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.L_AFIYAT)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.L_SFIYAT)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.L_AKDV)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.L_SKDV)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Panel3)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "STOK_A"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Kartı Hızlı Açılış"
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_KOD As System.Windows.Forms.Label
    Friend WithEvents L_BARKOD As System.Windows.Forms.Label
    Friend WithEvents L_ADI As System.Windows.Forms.Label
    Friend WithEvents L_TUR As System.Windows.Forms.Label
    Friend WithEvents L_BIRIM As System.Windows.Forms.Label
    Friend WithEvents L_AFIYAT As System.Windows.Forms.Label
    Friend WithEvents L_SFIYAT As System.Windows.Forms.Label
    Friend WithEvents L_AKDV As System.Windows.Forms.Label
    Friend WithEvents L_SKDV As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents LKAPAT As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents XKAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XCIK As DevExpress.XtraEditors.SimpleButton
End Class
