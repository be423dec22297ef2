<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fr_Rapor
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB_ADI = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TB_DOSYA = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TB_SINIF = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TB_SQL = New System.Windows.Forms.TextBox()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KRITER = New DevExpress.XtraEditors.SimpleButton()
        Me.B_TASARLA = New DevExpress.XtraEditors.SimpleButton()
        Me.B_GOSTER = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.Location = New System.Drawing.Point(5, 5)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(440, 460)
        Me.DGV1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(455, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 0)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Adı"
        Me.Label1.AutoSize = True
        '
        'TB_ADI
        '
        Me.TB_ADI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_ADI.Location = New System.Drawing.Point(455, 24)
        Me.TB_ADI.Name = "TB_ADI"
        Me.TB_ADI.Size = New System.Drawing.Size(324, 20)
        Me.TB_ADI.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(455, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 0)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Rapor Dosyası"
        Me.Label2.AutoSize = True
        '
        'TB_DOSYA
        '
        Me.TB_DOSYA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_DOSYA.Location = New System.Drawing.Point(455, 66)
        Me.TB_DOSYA.Name = "TB_DOSYA"
        Me.TB_DOSYA.Size = New System.Drawing.Size(220, 20)
        Me.TB_DOSYA.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(685, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 0)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Sınıf"
        Me.Label3.AutoSize = True
        '
        'TB_SINIF
        '
        Me.TB_SINIF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_SINIF.Location = New System.Drawing.Point(685, 66)
        Me.TB_SINIF.Name = "TB_SINIF"
        Me.TB_SINIF.Size = New System.Drawing.Size(94, 20)
        Me.TB_SINIF.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(455, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 0)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "SQL"
        Me.Label4.AutoSize = True
        '
        'TB_SQL
        '
        Me.TB_SQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_SQL.Location = New System.Drawing.Point(455, 108)
        Me.TB_SQL.Multiline = True
        Me.TB_SQL.Name = "TB_SQL"
        Me.TB_SQL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TB_SQL.Size = New System.Drawing.Size(324, 357)
        Me.TB_SQL.TabIndex = 8
        '
        'B_YENI
        '
        Me.B_YENI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YENI.Location = New System.Drawing.Point(5, 476)
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(96, 40)
        Me.B_YENI.TabIndex = 9
        Me.B_YENI.Text = "&Yeni"
        '
        'B_KAYDET
        '
        Me.B_KAYDET.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KAYDET.Location = New System.Drawing.Point(107, 476)
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(96, 40)
        Me.B_KAYDET.TabIndex = 10
        Me.B_KAYDET.Text = "&Kaydet"
        '
        'B_SIL
        '
        Me.B_SIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_SIL.Location = New System.Drawing.Point(209, 476)
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(96, 40)
        Me.B_SIL.TabIndex = 11
        Me.B_SIL.Text = "&Sil"
        '
        'B_KRITER
        '
        Me.B_KRITER.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KRITER.Location = New System.Drawing.Point(311, 476)
        Me.B_KRITER.Name = "B_KRITER"
        Me.B_KRITER.Size = New System.Drawing.Size(96, 40)
        Me.B_KRITER.TabIndex = 12
        Me.B_KRITER.Text = "K&riterler"
        '
        'B_TASARLA
        '
        Me.B_TASARLA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_TASARLA.Location = New System.Drawing.Point(413, 476)
        Me.B_TASARLA.Name = "B_TASARLA"
        Me.B_TASARLA.Size = New System.Drawing.Size(96, 40)
        Me.B_TASARLA.TabIndex = 13
        Me.B_TASARLA.Text = "&Tasarla"
        '
        'B_GOSTER
        '
        Me.B_GOSTER.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_GOSTER.Location = New System.Drawing.Point(515, 476)
        Me.B_GOSTER.Name = "B_GOSTER"
        Me.B_GOSTER.Size = New System.Drawing.Size(96, 40)
        Me.B_GOSTER.TabIndex = 14
        Me.B_GOSTER.Text = "&Göster"
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Location = New System.Drawing.Point(683, 476)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(96, 40)
        Me.B_CIK.TabIndex = 15
        Me.B_CIK.Text = "Ka&pat"
        '
        'Fr_Rapor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 521)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TB_ADI)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TB_DOSYA)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TB_SINIF)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TB_SQL)
        Me.Controls.Add(Me.B_YENI)
        Me.Controls.Add(Me.B_KAYDET)
        Me.Controls.Add(Me.B_SIL)
        Me.Controls.Add(Me.B_KRITER)
        Me.Controls.Add(Me.B_TASARLA)
        Me.Controls.Add(Me.B_GOSTER)
        Me.Controls.Add(Me.B_CIK)
        Me.Name = "Fr_Rapor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kullanıcı Tanımlı Raporlar"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TB_ADI As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TB_DOSYA As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB_SINIF As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB_SQL As System.Windows.Forms.TextBox
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KRITER As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_TASARLA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_GOSTER As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
End Class
