<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CGruplar
    Inherits System.Windows.Forms.UserControl

    'UserControl, bileşenlerin temizlenmesini sağlamak için Dispose işlemini geçersiz kılar.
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

    'Windows Form Tasarımcısı için gerekli
    Private components As System.ComponentModel.IContainer

    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Cg4 = New System.Windows.Forms.ComboBox()
        Me.Cg3 = New System.Windows.Forms.ComboBox()
        Me.Cg2 = New System.Windows.Forms.ComboBox()
        Me.Cg1 = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.DimGray
        Me.Label71.Location = New System.Drawing.Point(8, 91)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(29, 25)
        Me.Label71.TabIndex = 163
        Me.Label71.Text = "4."
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.DimGray
        Me.Label70.Location = New System.Drawing.Point(8, 63)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(29, 25)
        Me.Label70.TabIndex = 162
        Me.Label70.Text = "3."
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.DimGray
        Me.Label69.Location = New System.Drawing.Point(8, 33)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(29, 25)
        Me.Label69.TabIndex = 161
        Me.Label69.Text = "2."
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.DimGray
        Me.Label68.Location = New System.Drawing.Point(8, 6)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(29, 25)
        Me.Label68.TabIndex = 160
        Me.Label68.Text = "1."
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cg4
        '
        Me.Cg4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cg4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cg4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cg4.ForeColor = System.Drawing.Color.DimGray
        Me.Cg4.Location = New System.Drawing.Point(45, 92)
        Me.Cg4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cg4.Name = "Cg4"
        Me.Cg4.Size = New System.Drawing.Size(324, 26)
        Me.Cg4.TabIndex = 159
        '
        'Cg3
        '
        Me.Cg3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cg3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cg3.ForeColor = System.Drawing.Color.DimGray
        Me.Cg3.Location = New System.Drawing.Point(45, 63)
        Me.Cg3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cg3.Name = "Cg3"
        Me.Cg3.Size = New System.Drawing.Size(324, 26)
        Me.Cg3.TabIndex = 158
        '
        'Cg2
        '
        Me.Cg2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cg2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cg2.ForeColor = System.Drawing.Color.DimGray
        Me.Cg2.Location = New System.Drawing.Point(45, 33)
        Me.Cg2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cg2.Name = "Cg2"
        Me.Cg2.Size = New System.Drawing.Size(324, 26)
        Me.Cg2.TabIndex = 157
        '
        'Cg1
        '
        Me.Cg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cg1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cg1.ForeColor = System.Drawing.Color.DimGray
        Me.Cg1.Location = New System.Drawing.Point(45, 4)
        Me.Cg1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cg1.Name = "Cg1"
        Me.Cg1.Size = New System.Drawing.Size(324, 26)
        Me.Cg1.TabIndex = 156
        '
        'CGruplar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Cg4)
        Me.Controls.Add(Me.Cg3)
        Me.Controls.Add(Me.Cg2)
        Me.Controls.Add(Me.Cg1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "CGruplar"
        Me.Size = New System.Drawing.Size(375, 122)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label71 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label68 As Label
    Public WithEvents Cg4 As ComboBox
    Public WithEvents Cg3 As ComboBox
    Public WithEvents Cg2 As ComboBox
    Public WithEvents Cg1 As ComboBox
End Class
