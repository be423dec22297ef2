<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TAKSIT_ODE_CEKSEN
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.XGrid2 = New eyaz.XGrid()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BT_Kullan = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.BT_Cikart = New DevExpress.XtraEditors.SimpleButton()
        Me.BT_Ekle = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.BT_Ekle)
        Me.SplitContainer1.Panel2.Controls.Add(Me.BT_Cikart)
        Me.SplitContainer1.Panel2.Controls.Add(Me.BT_Kullan)
        Me.SplitContainer1.Panel2.Controls.Add(Me.B_CIKIS)
        Me.SplitContainer1.Size = New System.Drawing.Size(1071, 592)
        Me.SplitContainer1.SplitterDistance = 864
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.XGrid1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.XGrid2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer2.Size = New System.Drawing.Size(864, 592)
        Me.SplitContainer2.SplitterDistance = 280
        Me.SplitContainer2.TabIndex = 0
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 21)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(864, 259)
        Me.XGrid1.TabIndex = 3
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(864, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Kullanılabilecek Çek / Senet Kartları"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XGrid2
        '
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(0, 21)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(864, 287)
        Me.XGrid2.TabIndex = 3
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(864, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Tahsilat İçin Kullanılmış Çek / Senet Kartları"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BT_Kullan
        '
        Me.BT_Kullan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Kullan.Appearance.Options.UseTextOptions = True
        Me.BT_Kullan.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.BT_Kullan.Image = My.Resources.Resources.sec
        Me.BT_Kullan.Location = New System.Drawing.Point(5, 69)
        Me.BT_Kullan.LookAndFeel.SkinName = "Lilian"
        Me.BT_Kullan.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_Kullan.Name = "BT_Kullan"
        Me.BT_Kullan.Size = New System.Drawing.Size(195, 60)
        Me.BT_Kullan.TabIndex = 9
        Me.BT_Kullan.Text = "Seçilenleri Tahsilat İçin Kullan"
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(5, 540)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(195, 49)
        Me.B_CIKIS.TabIndex = 8
        Me.B_CIKIS.Text = "Çıkış"
        '
        'BT_Cikart
        '
        Me.BT_Cikart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Cikart.Appearance.Options.UseTextOptions = True
        Me.BT_Cikart.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.BT_Cikart.Image = My.Resources.Resources.sil
        Me.BT_Cikart.Location = New System.Drawing.Point(5, 474)
        Me.BT_Cikart.LookAndFeel.SkinName = "Lilian"
        Me.BT_Cikart.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_Cikart.Name = "BT_Cikart"
        Me.BT_Cikart.Size = New System.Drawing.Size(195, 60)
        Me.BT_Cikart.TabIndex = 10
        Me.BT_Cikart.Text = "Seçilenleri Tahsilattan Çıkart"
        '
        'BT_Ekle
        '
        Me.BT_Ekle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Ekle.Appearance.Options.UseTextOptions = True
        Me.BT_Ekle.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.BT_Ekle.Image = My.Resources.Resources.ekle
        Me.BT_Ekle.Location = New System.Drawing.Point(5, 3)
        Me.BT_Ekle.LookAndFeel.SkinName = "Lilian"
        Me.BT_Ekle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_Ekle.Name = "BT_Ekle"
        Me.BT_Ekle.Size = New System.Drawing.Size(195, 60)
        Me.BT_Ekle.TabIndex = 11
        Me.BT_Ekle.Text = "Yeni Çek/Senet Kaydı Oluştur"
        '
        'TAKSIT_ODE_CEKSEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1071, 592)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "TAKSIT_ODE_CEKSEN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Çek / Senet İle Taksit Tahsilat İşlemleri"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents B_CIKIS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BT_Kullan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BT_Ekle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BT_Cikart As DevExpress.XtraEditors.SimpleButton
End Class
