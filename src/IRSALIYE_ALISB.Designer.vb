<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IRSALIYE_ALISB
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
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
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BFis_Kaydet = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.sg1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TGrid1 = New eyaz.TGrid()
        Me.SuspendLayout()
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(6, 6)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "Belge Ac"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(112, 6)
        Me.Button10.Size = New System.Drawing.Size(100, 30)
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "Gizle"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(111, 42)
        Me.TextBox12.Size = New System.Drawing.Size(155, 21)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 7
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(276, 46)
        Me.Label21.Size = New System.Drawing.Size(260, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 9
        Me.Label21.Text = ""
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Location = New System.Drawing.Point(218, 6)
        Me.BFis_Kaydet.Size = New System.Drawing.Size(100, 30)
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.TabIndex = 2
        Me.BFis_Kaydet.Text = "Bfis Kaydet"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(324, 6)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "Belge Kaydet"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(546, 46)
        Me.Label24.Size = New System.Drawing.Size(102, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 10
        Me.Label24.Text = ""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(651, 42)
        Me.TextBox10.Size = New System.Drawing.Size(155, 21)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TabIndex = 8
        '
        'sg1
        '
        Me.sg1.Location = New System.Drawing.Point(6, 67)
        Me.sg1.Size = New System.Drawing.Size(260, 21)
        Me.sg1.Name = "sg1"
        Me.sg1.TabIndex = 11
        Me.sg1.Text = "Sg1"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(276, 67)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 12
        Me.CheckBox2.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(651, 67)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 13
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(430, 6)
        Me.Button11.Size = New System.Drawing.Size(100, 30)
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 4
        Me.Button11.Text = "Yeni Belge"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(536, 6)
        Me.Button13.Size = New System.Drawing.Size(100, 30)
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 5
        Me.Button13.Text = "Kalem Sil"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(810, 42)
        Me.Button19.Size = New System.Drawing.Size(25, 21)
        Me.Button19.Name = "Button19"
        Me.Button19.TabIndex = 6
        Me.Button19.Text = "..."
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(642, 6)
        Me.Button20.Size = New System.Drawing.Size(100, 30)
        Me.Button20.Name = "Button20"
        Me.Button20.TabIndex = 7
        Me.Button20.Text = "Ek Notlar"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(111, 92)
        Me.TextBox19.Size = New System.Drawing.Size(155, 21)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.TabIndex = 14
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(381, 92)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 15
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(651, 92)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 16
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(111, 117)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 17
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(381, 117)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 18
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(546, 121)
        Me.KKON.Size = New System.Drawing.Size(260, 13)
        Me.KKON.AutoSize = True
        Me.KKON.Name = "KKON"
        Me.KKON.TabIndex = 19
        Me.KKON.Text = ""
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(6, 146)
        Me.K_ID.Size = New System.Drawing.Size(260, 13)
        Me.K_ID.AutoSize = True
        Me.K_ID.Name = "K_ID"
        Me.K_ID.TabIndex = 21
        Me.K_ID.Text = ""
        '
        'FTUR
        '
        Me.FTUR.Location = New System.Drawing.Point(276, 146)
        Me.FTUR.Size = New System.Drawing.Size(260, 13)
        Me.FTUR.AutoSize = True
        Me.FTUR.Name = "FTUR"
        Me.FTUR.TabIndex = 22
        Me.FTUR.Tag = "43"
        Me.FTUR.Text = "Mal Alım İrsaliyesi"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(546, 146)
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 23
        Me.Label5.Text = ""
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(651, 142)
        Me.TextBox20.Size = New System.Drawing.Size(155, 21)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 171)
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 27
        Me.Label12.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(276, 171)
        Me.Label17.Size = New System.Drawing.Size(102, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 28
        Me.Label17.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(111, 167)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 24
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(381, 167)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 25
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(651, 167)
        Me.TextBox14.Size = New System.Drawing.Size(155, 21)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.TabIndex = 26
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(111, 192)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 29
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(276, 196)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 31
        Me.Label7.Text = ""
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(381, 192)
        Me.TextBox13.Size = New System.Drawing.Size(155, 21)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.TabIndex = 30
        '
        'TGrid1
        '
        Me.TGrid1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TGrid1.Location = New System.Drawing.Point(6, 221)
        Me.TGrid1.Size = New System.Drawing.Size(988, 413)
        Me.TGrid1.BackColor = System.Drawing.Color.White
        Me.TGrid1.Name = "TGrid1"
        Me.TGrid1.TabIndex = 32
        '
        'IRSALIYE_ALISB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.TGrid1)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FTUR)
        Me.Controls.Add(Me.K_ID)
        Me.Controls.Add(Me.KKON)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox19)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.sg1)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.BFis_Kaydet)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button8)
        Me.Name = "IRSALIYE_ALISB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hızlı Alış İrsaliyesi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
