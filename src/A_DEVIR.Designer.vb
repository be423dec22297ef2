<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A_DEVIR
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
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
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(111, 42)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 6)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "&Kapat"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(112, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Devri Başlat"
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.Location = New System.Drawing.Point(564, 221)
        Me.ListBox1.Size = New System.Drawing.Size(430, 413)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.TabIndex = 23
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(381, 42)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 3
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(651, 42)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 4
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(111, 67)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 5
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(381, 67)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 6
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(651, 67)
        Me.ComboBox5.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 7
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(111, 92)
        Me.ComboBox6.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 8
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(276, 92)
        Me.CheckBox8.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.TabIndex = 9
        Me.CheckBox8.Text = ""
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(546, 92)
        Me.CheckBox7.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.TabIndex = 10
        Me.CheckBox7.Text = ""
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(6, 117)
        Me.CheckBox6.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 11
        Me.CheckBox6.Text = ""
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(276, 117)
        Me.CheckBox5.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 12
        Me.CheckBox5.Text = ""
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(546, 117)
        Me.CheckBox4.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 13
        Me.CheckBox4.Text = ""
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(6, 142)
        Me.CheckBox3.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 14
        Me.CheckBox3.Text = ""
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(276, 142)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 15
        Me.CheckBox2.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(546, 142)
        Me.CheckBox1.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = ""
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(6, 167)
        Me.CheckBox9.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.TabIndex = 17
        Me.CheckBox9.Text = ""
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(276, 167)
        Me.CheckBox10.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.TabIndex = 18
        Me.CheckBox10.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(546, 171)
        Me.Label11.Size = New System.Drawing.Size(260, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 19
        Me.Label11.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 196)
        Me.Label12.Size = New System.Drawing.Size(260, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 20
        Me.Label12.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(276, 196)
        Me.Label15.Size = New System.Drawing.Size(260, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 21
        Me.Label15.Text = ""
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(6, 221)
        Me.PictureBox3.Size = New System.Drawing.Size(120, 100)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabIndex = 22
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CheckBox11)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(6, 327)
        Me.Panel1.Size = New System.Drawing.Size(282, 147)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 24
        Me.Panel1.Text = ""
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox11.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.TabIndex = 0
        Me.CheckBox11.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(6, 35)
        Me.PictureBox1.Size = New System.Drawing.Size(120, 100)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabIndex = 1
        '
        'A_DEVIR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox7)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Ttextbox1)
        Me.Name = "A_DEVIR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Devir İşlemleri"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
