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
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.DGV1 = New eyaz.XGrid()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox4 = New eyaz.Tsayi()
        Me.SuspendLayout()
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(111, 42)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 5
        '
        'Ttextbox2
        '
        Me.Ttextbox2.Location = New System.Drawing.Point(381, 42)
        Me.Ttextbox2.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "..."
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(546, 42)
        Me.RadioButton2.Size = New System.Drawing.Size(260, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 7
        Me.RadioButton2.Text = ""
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(112, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Cari Hesap Yardımı"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(218, 6)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "..."
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(324, 6)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "..."
        '
        'Tsayi1
        '
        Me.Tsayi1.Location = New System.Drawing.Point(111, 67)
        Me.Tsayi1.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.TabIndex = 8
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(6, 96)
        Me.DGV1.Size = New System.Drawing.Size(988, 538)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 10
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(430, 6)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "..."
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(381, 67)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 9
        '
        'rapor_tahliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Tsayi1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Ttextbox2)
        Me.Controls.Add(Me.Ttextbox1)
        Me.Name = "rapor_tahliste"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tahsilat Listesi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
