<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class HL_LISTE
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Public WithEvents T_Adi As Label
    Public WithEvents T_Button As DevExpress.XtraEditors.SimpleButton
    Public WithEvents T_BASLIK As Label
    Public WithEvents T_Kod As TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.T_Adi = New System.Windows.Forms.Label()
        Me.T_Button = New DevExpress.XtraEditors.SimpleButton()
        Me.T_Kod = New System.Windows.Forms.TextBox()
        Me.T_BASLIK = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'T_Adi
        '
        Me.T_Adi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_Adi.BackColor = System.Drawing.Color.White
        Me.T_Adi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_Adi.Location = New System.Drawing.Point(257, 2)
        Me.T_Adi.Name = "T_Adi"
        Me.T_Adi.Size = New System.Drawing.Size(319, 20)
        Me.T_Adi.TabIndex = 73
        '
        'T_Button
        '
        Me.T_Button.Appearance.ForeColor = System.Drawing.Color.Black
        Me.T_Button.Appearance.Options.UseForeColor = True
        Me.T_Button.Location = New System.Drawing.Point(215, 2)
        Me.T_Button.LookAndFeel.SkinName = "Lilian"
        Me.T_Button.LookAndFeel.UseDefaultLookAndFeel = False
        Me.T_Button.Name = "T_Button"
        Me.T_Button.Size = New System.Drawing.Size(41, 20)
        Me.T_Button.TabIndex = 72
        Me.T_Button.Text = "..."
        '
        'T_Kod
        '
        Me.T_Kod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_Kod.Location = New System.Drawing.Point(76, 2)
        Me.T_Kod.MaxLength = 50
        Me.T_Kod.Name = "T_Kod"
        Me.T_Kod.Size = New System.Drawing.Size(138, 20)
        Me.T_Kod.TabIndex = 70
        '
        'T_BASLIK
        '
        Me.T_BASLIK.Location = New System.Drawing.Point(1, 2)
        Me.T_BASLIK.Name = "T_BASLIK"
        Me.T_BASLIK.Size = New System.Drawing.Size(73, 20)
        Me.T_BASLIK.TabIndex = 71
        Me.T_BASLIK.Text = "[??] Kodu"
        '
        'HL_LISTE
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.T_Adi)
        Me.Controls.Add(Me.T_Button)
        Me.Controls.Add(Me.T_Kod)
        Me.Controls.Add(Me.T_BASLIK)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "HL_LISTE"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Size = New System.Drawing.Size(578, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
