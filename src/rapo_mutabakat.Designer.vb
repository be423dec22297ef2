<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rapo_mutabakat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HL_LISTE1 As HL_LISTE
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents HL_LISTE2 As HL_LISTE
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tmetin1 As eyaz.Tmetin
    Friend WithEvents Tmetin2 As eyaz.Tmetin
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapo_mutabakat))
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tmetin1 = New eyaz.Tmetin()
        Me.Tmetin2 = New eyaz.Tmetin()
        Me.HL_LISTE2 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE1 = New GALBEREX.HL_LISTE()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(20, 368)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 32)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "&Rapor"
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(511, 368)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(103, 32)
        Me.B_CIK.TabIndex = 4
        Me.B_CIK.Text = "&Cıkış"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(16, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 20)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Hesap Tarihi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(17, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 20)
        Me.Label8.TabIndex = 161
        Me.Label8.Text = "Rapora Yansıtılacak Notlar"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(20, 176)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(593, 186)
        Me.TextBox1.TabIndex = 162
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(589, 89)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 26)
        Me.Button3.TabIndex = 168
        Me.Button3.Text = "..."
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(16, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 24)
        Me.Label17.TabIndex = 167
        Me.Label17.Text = "Hesap grubu"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(17, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 24)
        Me.Label18.TabIndex = 166
        Me.Label18.Text = "Hesap türü"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(589, 122)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(26, 24)
        Me.Button2.TabIndex = 169
        Me.Button2.Text = "..."
        '
        'Tmetin1
        '
        Me.Tmetin1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin1.BackColor = System.Drawing.Color.White
        Me.Tmetin1.Location = New System.Drawing.Point(110, 91)
        Me.Tmetin1.Name = "Tmetin1"
        Me.Tmetin1.Size = New System.Drawing.Size(479, 24)
        Me.Tmetin1.TabIndex = 170
        '
        'Tmetin2
        '
        Me.Tmetin2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin2.BackColor = System.Drawing.Color.White
        Me.Tmetin2.Location = New System.Drawing.Point(110, 122)
        Me.Tmetin2.Name = "Tmetin2"
        Me.Tmetin2.Size = New System.Drawing.Size(479, 24)
        Me.Tmetin2.TabIndex = 171
        '
        'HL_LISTE2
        '
        Me.HL_LISTE2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE2.BackColor = System.Drawing.Color.White
        Me.HL_LISTE2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE2.Location = New System.Drawing.Point(28, 66)
        Me.HL_LISTE2.Name = "HL_LISTE2"
        Me.HL_LISTE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE2.Size = New System.Drawing.Size(589, 20)
        Me.HL_LISTE2.TabIndex = 163
        '
        'HL_LISTE1
        '
        Me.HL_LISTE1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE1.BackColor = System.Drawing.Color.White
        Me.HL_LISTE1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE1.Location = New System.Drawing.Point(28, 40)
        Me.HL_LISTE1.Name = "HL_LISTE1"
        Me.HL_LISTE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE1.Size = New System.Drawing.Size(589, 20)
        Me.HL_LISTE1.TabIndex = 1
        '
        'Ttextbox1
        '
        Me.Ttextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox1.Location = New System.Drawing.Point(110, 12)
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.Size = New System.Drawing.Size(101, 20)
        Me.Ttextbox1.TabIndex = 0
        '
        'Tsayi1
        '
        Me.Tsayi1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Location = New System.Drawing.Point(462, 10)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(152, 24)
        Me.Tsayi1.TabIndex = 173
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(408, 11)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(48, 21)
        Me.ComboBox6.TabIndex = 172
        Me.ComboBox6.Text = "ComboBox6"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(217, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 20)
        Me.Label2.TabIndex = 174
        Me.Label2.Text = "Cari Hesap Bakiyesi"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(354, 11)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(48, 21)
        Me.ComboBox1.TabIndex = 175
        Me.ComboBox1.Text = "ComboBox1"
        '
        'rapo_mutabakat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(619, 412)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Tsayi1)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.Tmetin2)
        Me.Controls.Add(Me.Tmetin1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.HL_LISTE2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.HL_LISTE1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.Ttextbox1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "rapo_mutabakat"
        Me.Text = "Cari Hesap Mutabakat Mektubu"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
