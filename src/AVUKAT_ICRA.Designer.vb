<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AVUKAT_ICRA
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
    Friend WithEvents T_CARI As System.Windows.Forms.TextBox
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_CARI As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.T_CARI = New System.Windows.Forms.TextBox()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.L_CARI = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Controls.Add(Me.Label4)
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(640, 24)
        Me.Label4.Text = "İcraya Verilen Cariler"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cari Kodu"
        Me.Panel2.Controls.Add(Me.Label1)
        '
        'T_CARI
        '
        Me.T_CARI.Location = New System.Drawing.Point(100, 35)
        Me.T_CARI.Name = "T_CARI"
        Me.T_CARI.Size = New System.Drawing.Size(120, 23)
        Me.T_CARI.TabIndex = 2
        Me.Panel2.Controls.Add(Me.T_CARI)
        '
        'B_ARA
        '
        Me.B_ARA.Location = New System.Drawing.Point(226, 34)
        Me.B_ARA.Name = "B_ARA"
        Me.B_ARA.Size = New System.Drawing.Size(40, 25)
        Me.B_ARA.TabIndex = 3
        Me.B_ARA.Text = "..."
        Me.Panel2.Controls.Add(Me.B_ARA)
        '
        'L_CARI
        '
        Me.L_CARI.Location = New System.Drawing.Point(272, 38)
        Me.L_CARI.Name = "L_CARI"
        Me.L_CARI.Size = New System.Drawing.Size(350, 20)
        Me.L_CARI.TabIndex = 4
        Me.Panel2.Controls.Add(Me.L_CARI)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Avukat"
        Me.Panel2.Controls.Add(Me.Label2)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(100, 65)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(260, 23)
        Me.ComboBox1.TabIndex = 6
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel2.Controls.Add(Me.ComboBox1)
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(370, 63)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(80, 27)
        Me.B_KAYIT.TabIndex = 7
        Me.B_KAYIT.Text = "Kaydet"
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        '
        'B_SIL
        '
        Me.B_SIL.Location = New System.Drawing.Point(456, 63)
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(80, 27)
        Me.B_SIL.TabIndex = 8
        Me.B_SIL.Text = "Sil"
        Me.Panel2.Controls.Add(Me.B_SIL)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(542, 63)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(80, 27)
        Me.B_CIK.TabIndex = 9
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(8, 100)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(622, 350)
        Me.DGV1.TabIndex = 10
        Me.DGV1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DGV1)
        '
        'AVUKAT_ICRA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 460)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "AVUKAT_ICRA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " İcraya Verilen Cariler"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
