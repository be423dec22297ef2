<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EK_NOTLAR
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_BELGE = New System.Windows.Forms.Label()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.L_NO = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.XKAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.XSIL = New DevExpress.XtraEditors.SimpleButton()
        Me.XCIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.L_BELGE)
        Me.Panel1.Controls.Add(Me.FTUR)
        Me.Panel1.Controls.Add(Me.L_NO)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 64)
        Me.Panel1.TabIndex = 0
        '
        'L_BELGE
        '
        Me.L_BELGE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_BELGE.Location = New System.Drawing.Point(7, 8)
        Me.L_BELGE.Name = "L_BELGE"
        Me.L_BELGE.Size = New System.Drawing.Size(90, 20)
        Me.L_BELGE.TabIndex = 0
        Me.L_BELGE.Text = "Belge Türü"
        Me.L_BELGE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FTUR
        '
        Me.FTUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FTUR.Location = New System.Drawing.Point(103, 8)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(404, 20)
        Me.FTUR.TabIndex = 1
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_NO
        '
        Me.L_NO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_NO.Location = New System.Drawing.Point(7, 34)
        Me.L_NO.Name = "L_NO"
        Me.L_NO.Size = New System.Drawing.Size(90, 20)
        Me.L_NO.TabIndex = 2
        Me.L_NO.Text = "İşlem No"
        Me.L_NO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(103, 33)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(160, 22)
        Me.TextBox7.TabIndex = 3
        Me.TextBox7.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(0, 64)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(520, 230)
        Me.TextBox1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.CheckBox1)
        Me.Panel3.Controls.Add(Me.XKAYIT)
        Me.Panel3.Controls.Add(Me.XSIL)
        Me.Panel3.Controls.Add(Me.XCIK)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 294)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(520, 60)
        Me.Panel3.TabIndex = 2
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 18)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Belge açılırken uyarılsın"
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
        Me.XKAYIT.TabIndex = 1
        Me.XKAYIT.Text = "&Kaydet"
        '
        'XSIL
        '
        Me.XSIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XSIL.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XSIL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XSIL.Appearance.Options.UseFont = True
        Me.XSIL.Appearance.Options.UseForeColor = True
        Me.XSIL.Location = New System.Drawing.Point(386, 6)
        Me.XSIL.LookAndFeel.SkinName = "Lilian"
        Me.XSIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XSIL.Name = "XSIL"
        Me.XSIL.Size = New System.Drawing.Size(64, 45)
        Me.XSIL.TabIndex = 2
        Me.XSIL.Text = "Si&l"
        '
        'XCIK
        '
        Me.XCIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XCIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XCIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XCIK.Appearance.Options.UseFont = True
        Me.XCIK.Appearance.Options.UseForeColor = True
        Me.XCIK.Location = New System.Drawing.Point(452, 6)
        Me.XCIK.LookAndFeel.SkinName = "Lilian"
        Me.XCIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XCIK.Name = "XCIK"
        Me.XCIK.Size = New System.Drawing.Size(64, 45)
        Me.XCIK.TabIndex = 3
        Me.XCIK.Text = "&Çıkış"
        '
        'EK_NOTLAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(520, 354)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "EK_NOTLAR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ek Notlar"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents L_BELGE As System.Windows.Forms.Label
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents L_NO As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents XKAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XSIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XCIK As DevExpress.XtraEditors.SimpleButton
End Class
