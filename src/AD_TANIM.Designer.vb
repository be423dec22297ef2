<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AD_TANIM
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

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SEC = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.ListBox1)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        Me.Panel2.Controls.Add(Me.B_SIL)
        Me.Panel2.Controls.Add(Me.B_SEC)
        Me.Panel2.Controls.Add(Me.B_CIK)
        Me.Panel2.Location = New System.Drawing.Point(12, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(400, 353)
        Me.Panel2.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(4, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(390, 23)
        Me.Label4.TabIndex = 13
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Ülke"
        Me.Label1.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(90, 33)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(304, 24)
        Me.ComboBox1.TabIndex = 4
        Me.ComboBox1.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Black
        Me.ListBox1.ItemHeight = 19
        Me.ListBox1.Location = New System.Drawing.Point(4, 63)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(390, 213)
        Me.ListBox1.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(4, 280)
        Me.TextBox1.MaxLength = 255
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(390, 23)
        Me.TextBox1.TabIndex = 0
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_KAYIT.Location = New System.Drawing.Point(4, 308)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(80, 39)
        Me.B_KAYIT.TabIndex = 2
        Me.B_KAYIT.Text = "Kaydet"
        '
        'B_SIL
        '
        Me.B_SIL.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_SIL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_SIL.Appearance.Options.UseFont = True
        Me.B_SIL.Appearance.Options.UseForeColor = True
        Me.B_SIL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_SIL.Location = New System.Drawing.Point(90, 308)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(80, 39)
        Me.B_SIL.TabIndex = 3
        Me.B_SIL.Text = "Sil"
        '
        'B_SEC
        '
        Me.B_SEC.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_SEC.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_SEC.Appearance.Options.UseFont = True
        Me.B_SEC.Appearance.Options.UseForeColor = True
        Me.B_SEC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_SEC.Location = New System.Drawing.Point(228, 308)
        Me.B_SEC.LookAndFeel.SkinName = "Lilian"
        Me.B_SEC.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SEC.Name = "B_SEC"
        Me.B_SEC.Size = New System.Drawing.Size(80, 39)
        Me.B_SEC.TabIndex = 5
        Me.B_SEC.Text = "Seç"
        '
        'B_CIK
        '
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.B_CIK.Location = New System.Drawing.Point(314, 308)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(80, 39)
        Me.B_CIK.TabIndex = 6
        Me.B_CIK.Text = "Çıkış"
        '
        'AD_TANIM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(424, 377)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AD_TANIM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
