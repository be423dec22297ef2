<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CSLISTE
    Inherits System.Windows.Forms.Form

    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CSTUR As System.Windows.Forms.Label
    Friend WithEvents SCID As System.Windows.Forms.Label
    Friend WithEvents CSNO As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents HL_LISTE1 As GALBEREX.HL_LISTE
    Friend WithEvents HL_LISTE2 As GALBEREX.HL_LISTE
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    Friend WithEvents HL_LISTE3 As GALBEREX.HL_LISTE
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents CPNO As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button38 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CSTUR = New System.Windows.Forms.Label()
        Me.SCID = New System.Windows.Forms.Label()
        Me.CSNO = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.HL_LISTE1 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE2 = New GALBEREX.HL_LISTE()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.HL_LISTE3 = New GALBEREX.HL_LISTE()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.CPNO = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Button38 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Ttextbox3 = New eyaz.TbTarih()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.GB1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 10)
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 1
        Me.Label11.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(111, 6)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 0
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.Label19)
        Me.GB1.Controls.Add(Me.Label20)
        Me.GB1.Controls.Add(Me.Label21)
        Me.GB1.Controls.Add(Me.Label22)
        Me.GB1.Controls.Add(Me.CSTUR)
        Me.GB1.Controls.Add(Me.SCID)
        Me.GB1.Controls.Add(Me.CSNO)
        Me.GB1.Controls.Add(Me.Label23)
        Me.GB1.Controls.Add(Me.TextBox2)
        Me.GB1.Controls.Add(Me.Button4)
        Me.GB1.Controls.Add(Me.V_SQL)
        Me.GB1.Controls.Add(Me.ComboBox5)
        Me.GB1.Controls.Add(Me.CPNO)
        Me.GB1.Controls.Add(Me.ComboBox6)
        Me.GB1.Controls.Add(Me.Label3)
        Me.GB1.Controls.Add(Me.ComboBox7)
        Me.GB1.Controls.Add(Me.Button2)
        Me.GB1.Controls.Add(Me.Label6)
        Me.GB1.Controls.Add(Me.TextBox1)
        Me.GB1.Controls.Add(Me.Button7)
        Me.GB1.Controls.Add(Me.Label9)
        Me.GB1.Controls.Add(Me.Label13)
        Me.GB1.Controls.Add(Me.Label14)
        Me.GB1.Controls.Add(Me.Label25)
        Me.GB1.Controls.Add(Me.Label26)
        Me.GB1.Location = New System.Drawing.Point(6, 35)
        Me.GB1.Size = New System.Drawing.Size(552, 266)
        Me.GB1.Name = "GB1"
        Me.GB1.TabIndex = 2
        Me.GB1.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 60)
        Me.Label19.Size = New System.Drawing.Size(260, 13)
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 3
        Me.Label19.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(276, 60)
        Me.Label20.Size = New System.Drawing.Size(260, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 4
        Me.Label20.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 85)
        Me.Label21.Size = New System.Drawing.Size(260, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 5
        Me.Label21.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(276, 85)
        Me.Label22.Size = New System.Drawing.Size(260, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 6
        Me.Label22.Text = ""
        '
        'CSTUR
        '
        Me.CSTUR.Location = New System.Drawing.Point(6, 110)
        Me.CSTUR.Size = New System.Drawing.Size(260, 13)
        Me.CSTUR.AutoSize = True
        Me.CSTUR.Name = "CSTUR"
        Me.CSTUR.TabIndex = 8
        Me.CSTUR.Text = ""
        '
        'SCID
        '
        Me.SCID.Location = New System.Drawing.Point(276, 110)
        Me.SCID.Size = New System.Drawing.Size(102, 13)
        Me.SCID.AutoSize = True
        Me.SCID.Name = "SCID"
        Me.SCID.TabIndex = 9
        Me.SCID.Text = ""
        '
        'CSNO
        '
        Me.CSNO.Location = New System.Drawing.Point(6, 135)
        Me.CSNO.Size = New System.Drawing.Size(102, 13)
        Me.CSNO.AutoSize = True
        Me.CSNO.Name = "CSNO"
        Me.CSNO.TabIndex = 12
        Me.CSNO.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(276, 135)
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 13
        Me.Label23.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(381, 106)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 7
        '
        'HL_LISTE1
        '
        Me.HL_LISTE1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE1.Location = New System.Drawing.Point(564, 35)
        Me.HL_LISTE1.Size = New System.Drawing.Size(430, 145)
        Me.HL_LISTE1.Name = "HL_LISTE1"
        Me.HL_LISTE1.TabIndex = 3
        '
        'HL_LISTE2
        '
        Me.HL_LISTE2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE2.Location = New System.Drawing.Point(564, 186)
        Me.HL_LISTE2.Size = New System.Drawing.Size(430, 145)
        Me.HL_LISTE2.Name = "HL_LISTE2"
        Me.HL_LISTE2.TabIndex = 4
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 20)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "&Yazdır"
        '
        'V_SQL
        '
        Me.V_SQL.Location = New System.Drawing.Point(111, 131)
        Me.V_SQL.Size = New System.Drawing.Size(155, 21)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.TabIndex = 10
        Me.V_SQL.Visible = False
        '
        'HL_LISTE3
        '
        Me.HL_LISTE3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE3.Location = New System.Drawing.Point(564, 337)
        Me.HL_LISTE3.Size = New System.Drawing.Size(430, 145)
        Me.HL_LISTE3.Name = "HL_LISTE3"
        Me.HL_LISTE3.TabIndex = 8
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(381, 131)
        Me.ComboBox5.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 11
        '
        'CPNO
        '
        Me.CPNO.Location = New System.Drawing.Point(6, 160)
        Me.CPNO.Size = New System.Drawing.Size(102, 13)
        Me.CPNO.AutoSize = True
        Me.CPNO.Name = "CPNO"
        Me.CPNO.TabIndex = 16
        Me.CPNO.Text = ""
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(111, 156)
        Me.ComboBox6.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(276, 160)
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 17
        Me.Label3.Text = ""
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(381, 156)
        Me.ComboBox7.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.TabIndex = 15
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(112, 20)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&İncele"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 185)
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 19
        Me.Label6.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(111, 181)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 18
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(218, 20)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "Sql Kos"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(276, 185)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 20
        Me.Label9.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 210)
        Me.Label13.Size = New System.Drawing.Size(260, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 21
        Me.Label13.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(276, 210)
        Me.Label14.Size = New System.Drawing.Size(260, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 22
        Me.Label14.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 235)
        Me.Label25.Size = New System.Drawing.Size(260, 13)
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 23
        Me.Label25.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(276, 235)
        Me.Label26.Size = New System.Drawing.Size(260, 13)
        Me.Label26.AutoSize = True
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 24
        Me.Label26.Text = ""
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(6, 307)
        Me.Panel1.Size = New System.Drawing.Size(10, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 5
        Me.Panel1.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 307)
        Me.Panel2.Size = New System.Drawing.Size(10, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 6
        Me.Panel2.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Button38)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Controls.Add(Me.Ttextbox1)
        Me.Panel3.Controls.Add(Me.Ttextbox2)
        Me.Panel3.Controls.Add(Me.B_CIK)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.ComboBox2)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Ttextbox3)
        Me.Panel3.Controls.Add(Me.Button5)
        Me.Panel3.Location = New System.Drawing.Point(6, 307)
        Me.Panel3.Size = New System.Drawing.Size(552, 161)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 7
        Me.Panel3.Text = ""
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(564, 488)
        Me.DGV1.Size = New System.Drawing.Size(430, 145)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 9
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(6, 6)
        Me.Button38.Size = New System.Drawing.Size(100, 30)
        Me.Button38.Name = "Button38"
        Me.Button38.TabIndex = 0
        Me.Button38.Text = "Tablo Kolon Kaydet"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 80)
        Me.Label24.Size = New System.Drawing.Size(102, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 8
        Me.Label24.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(112, 6)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Durum Değiştir"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(218, 6)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "Vazgeç"
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(111, 76)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 6
        '
        'Ttextbox2
        '
        Me.Ttextbox2.Location = New System.Drawing.Point(381, 76)
        Me.Ttextbox2.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.TabIndex = 7
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(324, 6)
        Me.B_CIK.Size = New System.Drawing.Size(100, 30)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.TabIndex = 3
        Me.B_CIK.Text = "Çıkan"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(111, 101)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 9
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(381, 101)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 10
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(111, 126)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 11
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(430, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Listele"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(276, 130)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 13
        Me.Label7.Text = ""
        '
        'Ttextbox3
        '
        Me.Ttextbox3.Location = New System.Drawing.Point(381, 126)
        Me.Ttextbox3.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox3.BackColor = System.Drawing.Color.White
        Me.Ttextbox3.Name = "Ttextbox3"
        Me.Ttextbox3.TabIndex = 12
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(6, 40)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Uygula"
        '
        'CSLISTE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.HL_LISTE3)
        Me.Controls.Add(Me.HL_LISTE2)
        Me.Controls.Add(Me.HL_LISTE1)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label11)
        Me.Name = "CSLISTE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Çek / Senet Listesi"
        Me.GB1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
