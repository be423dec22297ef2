<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class STOK_SIPHAR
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
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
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
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(3, 29)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(893, 220)
        Me.XGrid2.TabIndex = 190
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'ComboBox21
        '
        Me.ComboBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox21.Location = New System.Drawing.Point(903, 62)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(142, 21)
        Me.ComboBox21.TabIndex = 180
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
        'RadioButton3
        '
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(902, 136)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton3.TabIndex = 140
        Me.RadioButton3.Text = "Tümü"
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(902, 113)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton2.TabIndex = 139
        Me.RadioButton2.Text = "Kapanan"
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(902, 90)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton1.TabIndex = 138
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Bekleyen"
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
        'STOK_SIPHAR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1057, 254)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Lbl_Stok)
        Me.Controls.Add(Me.XGrid2)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox21)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton3)
        Me.Name = "STOK_SIPHAR"
        Me.Text = "Stok Sipariş Hareketleri"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents ComboBox21 As Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As Windows.Forms.ComboBox
    Friend WithEvents RadioButton3 As Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As Windows.Forms.RadioButton
    Friend WithEvents Lbl_Stok As Windows.Forms.Label
    Friend WithEvents Button31 As DevExpress.XtraEditors.SimpleButton
End Class
