<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class STOK_HRKT
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.XGrid2 = New eyaz.XGrid()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Lbl_Stok = New System.Windows.Forms.Label()
        Me.Button31 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.Location = New System.Drawing.Point(3, 29)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.Size = New System.Drawing.Size(893, 220)
        Me.XGrid2.TabIndex = 190
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(903, 35)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(143, 21)
        Me.ComboBox5.TabIndex = 142
        '
        'Lbl_Stok
        '
        Me.Lbl_Stok.BackColor = System.Drawing.Color.White
        Me.Lbl_Stok.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lbl_Stok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Stok.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Stok.Location = New System.Drawing.Point(0, 0)
        Me.Lbl_Stok.Name = "Lbl_Stok"
        Me.Lbl_Stok.Size = New System.Drawing.Size(1057, 27)
        Me.Lbl_Stok.TabIndex = 191
        Me.Lbl_Stok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button31
        '
        Me.Button31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button31.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button31.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button31.Appearance.Options.UseFont = True
        Me.Button31.Appearance.Options.UseForeColor = True
        Me.Button31.Location = New System.Drawing.Point(903, 203)
        Me.Button31.LookAndFeel.SkinName = "Lilian"
        Me.Button31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(142, 46)
        Me.Button31.TabIndex = 192
        Me.Button31.Text = "&Geri Dön"
        '
        'STOK_HRKT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1057, 254)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Lbl_Stok)
        Me.Controls.Add(Me.XGrid2)
        Me.Controls.Add(Me.ComboBox5)
        Me.Name = "STOK_HRKT"
        Me.Text = "Stok Hareketleri"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents ComboBox5 As Windows.Forms.ComboBox
    Friend WithEvents Lbl_Stok As Windows.Forms.Label
    Friend WithEvents Button31 As DevExpress.XtraEditors.SimpleButton
End Class
