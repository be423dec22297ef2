<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rapor_tahliste
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label11 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents Label20 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Label24 As Label
    Friend WithEvents ORT_V_TAR As Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox4 As eyaz.Tsayi
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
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
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.DGV1 = New eyaz.XGrid()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ORT_V_TAR = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox4 = New eyaz.Tsayi()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ORT_V_GUN = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(111, 42)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 1
        '
        'Ttextbox2
        '
        Me.Ttextbox2.Location = New System.Drawing.Point(381, 42)
        Me.Ttextbox2.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Listele"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(112, 6)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "Rapor"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(546, 42)
        Me.RadioButton2.Size = New System.Drawing.Size(260, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 71)
        Me.Label11.Size = New System.Drawing.Size(260, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 4
        Me.Label11.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.TextBox20)
        Me.GroupBox1.Controls.Add(Me.TextBox21)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.ComboBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.ComboBox6)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Tsayi1)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.ORT_V_TAR)
        Me.GroupBox1.Controls.Add(Me.SimpleButton1)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.ORT_V_GUN)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 96)
        Me.GroupBox1.Size = New System.Drawing.Size(552, 391)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.Text = ""
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(6, 56)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 4
        Me.CheckBox2.Text = ""
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(276, 56)
        Me.CheckBox3.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 85)
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 8
        Me.Label12.Text = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(111, 81)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(276, 85)
        Me.Label13.Size = New System.Drawing.Size(102, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 9
        Me.Label13.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(381, 81)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 7
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(6, 20)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "Cari Hesap Yardımı"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 110)
        Me.Label14.Size = New System.Drawing.Size(260, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 11
        Me.Label14.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(276, 110)
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 12
        Me.Label15.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(381, 106)
        Me.TextBox3.Size = New System.Drawing.Size(155, 21)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 10
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(6, 131)
        Me.CheckBox1.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 13
        Me.CheckBox1.Text = ""
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(276, 131)
        Me.CheckBox4.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 14
        Me.CheckBox4.Text = ""
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(6, 156)
        Me.CheckBox5.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 15
        Me.CheckBox5.Text = ""
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(112, 20)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "..."
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(218, 20)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "..."
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(381, 156)
        Me.TextBox20.Size = New System.Drawing.Size(155, 21)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TabIndex = 16
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(111, 181)
        Me.TextBox21.Size = New System.Drawing.Size(155, 21)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(276, 185)
        Me.Label17.Size = New System.Drawing.Size(260, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 18
        Me.Label17.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 210)
        Me.Label18.Size = New System.Drawing.Size(260, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 20
        Me.Label18.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(276, 210)
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 21
        Me.Label16.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(381, 206)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 19
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 235)
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 24
        Me.Label19.Text = ""
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(111, 231)
        Me.ComboBox5.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 22
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(276, 231)
        Me.CheckBox6.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 23
        Me.CheckBox6.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 260)
        Me.Label20.Size = New System.Drawing.Size(102, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 27
        Me.Label20.Text = ""
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(111, 256)
        Me.ComboBox6.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(276, 260)
        Me.Label21.Size = New System.Drawing.Size(102, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 28
        Me.Label21.Text = ""
        '
        'Tsayi1
        '
        Me.Tsayi1.Location = New System.Drawing.Point(381, 256)
        Me.Tsayi1.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.TabIndex = 26
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 285)
        Me.Label22.Size = New System.Drawing.Size(260, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 29
        Me.Label22.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(276, 285)
        Me.Label23.Size = New System.Drawing.Size(260, 13)
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 30
        Me.Label23.Text = ""
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(6, 306)
        Me.CheckBox7.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.TabIndex = 31
        Me.CheckBox7.Text = ""
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(564, 96)
        Me.DGV1.Size = New System.Drawing.Size(430, 538)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 6
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(276, 310)
        Me.Label24.Size = New System.Drawing.Size(260, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 32
        Me.Label24.Text = ""
        '
        'ORT_V_TAR
        '
        Me.ORT_V_TAR.Location = New System.Drawing.Point(6, 335)
        Me.ORT_V_TAR.Size = New System.Drawing.Size(102, 13)
        Me.ORT_V_TAR.AutoSize = True
        Me.ORT_V_TAR.Name = "ORT_V_TAR"
        Me.ORT_V_TAR.TabIndex = 35
        Me.ORT_V_TAR.Text = "Ort. V Tar"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(324, 20)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 3
        Me.SimpleButton1.Text = "Ortalama Vade"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(111, 331)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(276, 335)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 36
        Me.Label7.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(381, 331)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 34
        '
        'ORT_V_GUN
        '
        Me.ORT_V_GUN.Location = New System.Drawing.Point(6, 360)
        Me.ORT_V_GUN.Size = New System.Drawing.Size(102, 13)
        Me.ORT_V_GUN.AutoSize = True
        Me.ORT_V_GUN.Name = "ORT_V_GUN"
        Me.ORT_V_GUN.TabIndex = 38
        Me.ORT_V_GUN.Text = "Ort. V Gun"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(111, 356)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 37
        '
        'rapor_tahliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Ttextbox2)
        Me.Controls.Add(Me.Ttextbox1)
        Me.Name = "rapor_tahliste"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tahsilat Listesi"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
