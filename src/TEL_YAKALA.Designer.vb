<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TEL_YAKALA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_NUMARA As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents L_KOD As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_ADI As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_NUMARA = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.L_KOD = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_ADI = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 23)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Gelen Arama"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Arayan Numara"
        '
        'L_NUMARA
        '
        Me.L_NUMARA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.L_NUMARA.ForeColor = System.Drawing.Color.Blue
        Me.L_NUMARA.Location = New System.Drawing.Point(118, 45)
        Me.L_NUMARA.Name = "L_NUMARA"
        Me.L_NUMARA.Size = New System.Drawing.Size(260, 20)
        Me.L_NUMARA.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Cari Kodu"
        '
        'L_KOD
        '
        Me.L_KOD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.L_KOD.ForeColor = System.Drawing.Color.Black
        Me.L_KOD.Location = New System.Drawing.Point(118, 70)
        Me.L_KOD.Name = "L_KOD"
        Me.L_KOD.Size = New System.Drawing.Size(260, 20)
        Me.L_KOD.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Cari Adı"
        '
        'L_ADI
        '
        Me.L_ADI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.L_ADI.ForeColor = System.Drawing.Color.Black
        Me.L_ADI.Location = New System.Drawing.Point(118, 95)
        Me.L_ADI.Name = "L_ADI"
        Me.L_ADI.Size = New System.Drawing.Size(260, 20)
        Me.L_ADI.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Görüşme Notu"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(118, 120)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(260, 80)
        Me.TextBox1.TabIndex = 0
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(330, 9)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(48, 20)
        Me.K_ID.TabIndex = 18
        Me.K_ID.Visible = False
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_KAYIT.Location = New System.Drawing.Point(118, 210)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(127, 32)
        Me.B_KAYIT.TabIndex = 1
        Me.B_KAYIT.Text = "Görüşmeyi Kaydet"
        '
        'B_CIK
        '
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_CIK.Location = New System.Drawing.Point(251, 210)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(127, 32)
        Me.B_CIK.TabIndex = 2
        Me.B_CIK.Text = "Kapat"
        '
        'TEL_YAKALA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(392, 254)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.B_KAYIT)
        Me.Controls.Add(Me.K_ID)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.L_ADI)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.L_KOD)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.L_NUMARA)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TEL_YAKALA"
        Me.Text = "Telefon Yakalama"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
