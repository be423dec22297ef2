<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TAKSIT_ODE_FAIZ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TAKSIT_ODE_FAIZ))
        Me.RB_Taksit = New System.Windows.Forms.RadioButton()
        Me.RB_FaturaNkt = New System.Windows.Forms.RadioButton()
        Me.RB_BorcDkt = New System.Windows.Forms.RadioButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'RB_Taksit
        '
        Me.RB_Taksit.AutoSize = True
        Me.RB_Taksit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB_Taksit.Location = New System.Drawing.Point(32, 12)
        Me.RB_Taksit.Name = "RB_Taksit"
        Me.RB_Taksit.Size = New System.Drawing.Size(160, 17)
        Me.RB_Taksit.TabIndex = 0
        Me.RB_Taksit.TabStop = True
        Me.RB_Taksit.Text = "Faizi Taksit Olarak Ekle"
        Me.RB_Taksit.UseVisualStyleBackColor = True
        '
        'RB_FaturaNkt
        '
        Me.RB_FaturaNkt.AutoSize = True
        Me.RB_FaturaNkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB_FaturaNkt.Location = New System.Drawing.Point(32, 35)
        Me.RB_FaturaNkt.Name = "RB_FaturaNkt"
        Me.RB_FaturaNkt.Size = New System.Drawing.Size(195, 17)
        Me.RB_FaturaNkt.TabIndex = 1
        Me.RB_FaturaNkt.TabStop = True
        Me.RB_FaturaNkt.Text = "Vade Farkı Faturası + Tahsilat"
        Me.RB_FaturaNkt.UseVisualStyleBackColor = True
        '
        'RB_BorcDkt
        '
        Me.RB_BorcDkt.AutoSize = True
        Me.RB_BorcDkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RB_BorcDkt.Location = New System.Drawing.Point(32, 58)
        Me.RB_BorcDkt.Name = "RB_BorcDkt"
        Me.RB_BorcDkt.Size = New System.Drawing.Size(135, 17)
        Me.RB_BorcDkt.TabIndex = 3
        Me.RB_BorcDkt.TabStop = True
        Me.RB_BorcDkt.Text = "Vade Farkı Faturası"
        Me.RB_BorcDkt.UseVisualStyleBackColor = True
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(157, 101)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(66, 46)
        Me.B_CIK.TabIndex = 10
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Vazgeç"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Appearance.Options.UseTextOptions = True
        Me.B_KAYIT.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(3, 101)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(70, 48)
        Me.B_KAYIT.TabIndex = 9
        Me.B_KAYIT.Text = "&Kaydet"
        '
        'TAKSIT_ODE_FAIZ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(235, 157)
        Me.ControlBox = False
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.B_KAYIT)
        Me.Controls.Add(Me.RB_BorcDkt)
        Me.Controls.Add(Me.RB_FaturaNkt)
        Me.Controls.Add(Me.RB_Taksit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "TAKSIT_ODE_FAIZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Borç Faiz İşlemleri"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RB_Taksit As RadioButton
    Friend WithEvents RB_FaturaNkt As RadioButton
    Friend WithEvents RB_BorcDkt As RadioButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
End Class
