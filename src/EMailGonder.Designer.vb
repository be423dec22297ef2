<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EMailGonder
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
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_Kime = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Txt_Bilgi = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Txt_Konu = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Txt_Mesaj = New System.Windows.Forms.TextBox()
        Me.Btn_Gonder = New DevExpress.XtraEditors.SimpleButton()
        Me.Btn_Cikis = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(4, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 20)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Kime..."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Txt_Kime
        '
        Me.Txt_Kime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Kime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Kime.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Txt_Kime.Location = New System.Drawing.Point(93, 12)
        Me.Txt_Kime.MaxLength = 512
        Me.Txt_Kime.Name = "Txt_Kime"
        Me.Txt_Kime.Size = New System.Drawing.Size(631, 27)
        Me.Txt_Kime.TabIndex = 61
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(4, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Bilgi..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Txt_Bilgi
        '
        Me.Txt_Bilgi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Bilgi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Bilgi.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Txt_Bilgi.Location = New System.Drawing.Point(93, 39)
        Me.Txt_Bilgi.MaxLength = 512
        Me.Txt_Bilgi.Name = "Txt_Bilgi"
        Me.Txt_Bilgi.Size = New System.Drawing.Size(631, 27)
        Me.Txt_Bilgi.TabIndex = 63
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Konu"
        '
        'Txt_Konu
        '
        Me.Txt_Konu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Konu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Konu.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Txt_Konu.Location = New System.Drawing.Point(93, 66)
        Me.Txt_Konu.MaxLength = 512
        Me.Txt_Konu.Name = "Txt_Konu"
        Me.Txt_Konu.Size = New System.Drawing.Size(631, 27)
        Me.Txt_Konu.TabIndex = 65
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(4, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Mesaj"
        '
        'Txt_Mesaj
        '
        Me.Txt_Mesaj.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Txt_Mesaj.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Mesaj.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Txt_Mesaj.Location = New System.Drawing.Point(93, 95)
        Me.Txt_Mesaj.MaxLength = 512
        Me.Txt_Mesaj.Multiline = True
        Me.Txt_Mesaj.Name = "Txt_Mesaj"
        Me.Txt_Mesaj.Size = New System.Drawing.Size(631, 303)
        Me.Txt_Mesaj.TabIndex = 67
        '
        'Btn_Gonder
        '
        Me.Btn_Gonder.Appearance.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Btn_Gonder.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_Gonder.Appearance.Options.UseFont = True
        Me.Btn_Gonder.Appearance.Options.UseForeColor = True
        Me.Btn_Gonder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btn_Gonder.Image = Global.GALBEREX.My.Resources.Resources.checkin
        Me.Btn_Gonder.Location = New System.Drawing.Point(93, 399)
        Me.Btn_Gonder.LookAndFeel.SkinName = "Lilian"
        Me.Btn_Gonder.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_Gonder.Name = "Btn_Gonder"
        Me.Btn_Gonder.Size = New System.Drawing.Size(115, 49)
        Me.Btn_Gonder.TabIndex = 70
        Me.Btn_Gonder.Text = "Gönder"
        '
        'Btn_Cikis
        '
        Me.Btn_Cikis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Cikis.Appearance.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Btn_Cikis.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_Cikis.Appearance.Options.UseFont = True
        Me.Btn_Cikis.Appearance.Options.UseForeColor = True
        Me.Btn_Cikis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btn_Cikis.Image = Global.GALBEREX.My.Resources.Resources.nexit
        Me.Btn_Cikis.Location = New System.Drawing.Point(609, 399)
        Me.Btn_Cikis.LookAndFeel.SkinName = "Lilian"
        Me.Btn_Cikis.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_Cikis.Name = "Btn_Cikis"
        Me.Btn_Cikis.Size = New System.Drawing.Size(115, 49)
        Me.Btn_Cikis.TabIndex = 69
        Me.Btn_Cikis.TabStop = False
        Me.Btn_Cikis.Text = "Vazgeç"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.XGrid1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(93, 180)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(631, 121)
        Me.Panel1.TabIndex = 71
        Me.Panel1.Visible = False
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(631, 80)
        Me.XGrid1.TabIndex = 1
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SimpleButton1)
        Me.Panel2.Controls.Add(Me.SimpleButton2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 80)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(631, 41)
        Me.Panel2.TabIndex = 0
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton1.Image = Global.GALBEREX.My.Resources.Resources.checkin
        Me.SimpleButton1.Location = New System.Drawing.Point(3, 4)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(115, 36)
        Me.SimpleButton1.TabIndex = 72
        Me.SimpleButton1.Text = "Ekle"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton2.Image = Global.GALBEREX.My.Resources.Resources.nexit
        Me.SimpleButton2.Location = New System.Drawing.Point(513, 4)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(115, 36)
        Me.SimpleButton2.TabIndex = 71
        Me.SimpleButton2.TabStop = False
        Me.SimpleButton2.Text = "Geri Dön"
        '
        'EMailGonder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(736, 450)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_Gonder)
        Me.Controls.Add(Me.Btn_Cikis)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Txt_Mesaj)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_Konu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Txt_Bilgi)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Txt_Kime)
        Me.Name = "EMailGonder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail Gönder"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_Kime As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Txt_Bilgi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Txt_Konu As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txt_Mesaj As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Gonder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Btn_Cikis As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
End Class
