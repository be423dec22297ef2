<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PDKStanim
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
        Me.components = New System.ComponentModel.Container()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPerkon = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnKapatPpdks = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKaydetPpdks = New DevExpress.XtraEditors.SimpleButton()
        Me.TmPassword = New eyaz.Tmetin()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TmUserID = New eyaz.Tmetin()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TmCatalog = New eyaz.Tmetin()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TmDataSource = New eyaz.Tmetin()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tabAktarım = New DevExpress.XtraTab.XtraTabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioVerileriKoru = New System.Windows.Forms.RadioButton()
        Me.RadioUzerineYaz = New System.Windows.Forms.RadioButton()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnKapat2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAktar = New DevExpress.XtraEditors.SimpleButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RB_Perkotek = New System.Windows.Forms.RadioButton()
        Me.RB_Perkon = New System.Windows.Forms.RadioButton()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabPerkon.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabAktarım.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabPerkon
        Me.XtraTabControl1.Size = New System.Drawing.Size(310, 261)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPerkon, Me.tabAktarım})
        '
        'tabPerkon
        '
        Me.tabPerkon.Controls.Add(Me.Panel2)
        Me.tabPerkon.Name = "tabPerkon"
        Me.tabPerkon.Size = New System.Drawing.Size(304, 233)
        Me.tabPerkon.Text = "PDKS"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.btnKapatPpdks)
        Me.Panel2.Controls.Add(Me.btnKaydetPpdks)
        Me.Panel2.Controls.Add(Me.TmPassword)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TmUserID)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.TmCatalog)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TmDataSource)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(304, 233)
        Me.Panel2.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(11, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(286, 23)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Perkon/ Perkotek PDKS veri tabanı bilgileri"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKapatPpdks
        '
        Me.btnKapatPpdks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKapatPpdks.Location = New System.Drawing.Point(220, 187)
        Me.btnKapatPpdks.Name = "btnKapatPpdks"
        Me.btnKapatPpdks.Size = New System.Drawing.Size(77, 34)
        Me.btnKapatPpdks.TabIndex = 5
        Me.btnKapatPpdks.Text = "Kapat"
        '
        'btnKaydetPpdks
        '
        Me.btnKaydetPpdks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKaydetPpdks.Location = New System.Drawing.Point(11, 187)
        Me.btnKaydetPpdks.Name = "btnKaydetPpdks"
        Me.btnKaydetPpdks.Size = New System.Drawing.Size(77, 34)
        Me.btnKaydetPpdks.TabIndex = 4
        Me.btnKaydetPpdks.Text = "Kaydet"
        '
        'TmPassword
        '
        Me.TmPassword.BackColor = System.Drawing.Color.White
        Me.TmPassword.Location = New System.Drawing.Point(168, 136)
        Me.TmPassword.Name = "TmPassword"
        Me.TmPassword.Size = New System.Drawing.Size(120, 24)
        Me.TmPassword.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(11, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 23)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Password"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TmUserID
        '
        Me.TmUserID.BackColor = System.Drawing.Color.White
        Me.TmUserID.Location = New System.Drawing.Point(168, 106)
        Me.TmUserID.Name = "TmUserID"
        Me.TmUserID.Size = New System.Drawing.Size(120, 24)
        Me.TmUserID.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(11, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 23)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "User ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TmCatalog
        '
        Me.TmCatalog.BackColor = System.Drawing.Color.White
        Me.TmCatalog.Location = New System.Drawing.Point(168, 74)
        Me.TmCatalog.Name = "TmCatalog"
        Me.TmCatalog.Size = New System.Drawing.Size(120, 24)
        Me.TmCatalog.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(11, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(151, 23)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Initial Catalog"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TmDataSource
        '
        Me.TmDataSource.BackColor = System.Drawing.Color.White
        Me.TmDataSource.Location = New System.Drawing.Point(168, 42)
        Me.TmDataSource.Name = "TmDataSource"
        Me.TmDataSource.Size = New System.Drawing.Size(120, 24)
        Me.TmDataSource.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(11, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Data Soure"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabAktarım
        '
        Me.tabAktarım.Controls.Add(Me.Panel1)
        Me.tabAktarım.Name = "tabAktarım"
        Me.tabAktarım.Size = New System.Drawing.Size(304, 233)
        Me.tabAktarım.Text = "Aktarım"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.TbTarih2)
        Me.Panel1.Controls.Add(Me.TbTarih1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnKapat2)
        Me.Panel1.Controls.Add(Me.btnAktar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(304, 233)
        Me.Panel1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioVerileriKoru)
        Me.GroupBox1.Controls.Add(Me.RadioUzerineYaz)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 107)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(286, 71)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Aktarım Yöntemi"
        '
        'RadioVerileriKoru
        '
        Me.RadioVerileriKoru.AutoSize = True
        Me.RadioVerileriKoru.Location = New System.Drawing.Point(29, 46)
        Me.RadioVerileriKoru.Name = "RadioVerileriKoru"
        Me.RadioVerileriKoru.Size = New System.Drawing.Size(130, 17)
        Me.RadioVerileriKoru.TabIndex = 1
        Me.RadioVerileriKoru.Text = "T-Set'deki verileri koru"
        Me.RadioVerileriKoru.UseVisualStyleBackColor = True
        '
        'RadioUzerineYaz
        '
        Me.RadioUzerineYaz.AutoSize = True
        Me.RadioUzerineYaz.Checked = True
        Me.RadioUzerineYaz.Location = New System.Drawing.Point(29, 21)
        Me.RadioUzerineYaz.Name = "RadioUzerineYaz"
        Me.RadioUzerineYaz.Size = New System.Drawing.Size(158, 17)
        Me.RadioUzerineYaz.TabIndex = 0
        Me.RadioUzerineYaz.TabStop = True
        Me.RadioUzerineYaz.Text = "Çakışan verilerin üzerine yaz"
        Me.RadioUzerineYaz.UseVisualStyleBackColor = True
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(204, 78)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih2.TabIndex = 1
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(98, 78)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(11, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 23)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Tarih Aralığı"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Perkon/Perkotek PDKS verilerini içeriye aktar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKapat2
        '
        Me.btnKapat2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKapat2.Location = New System.Drawing.Point(220, 187)
        Me.btnKapat2.Name = "btnKapat2"
        Me.btnKapat2.Size = New System.Drawing.Size(77, 34)
        Me.btnKapat2.TabIndex = 3
        Me.btnKapat2.Text = "Kapat"
        '
        'btnAktar
        '
        Me.btnAktar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAktar.Location = New System.Drawing.Point(11, 187)
        Me.btnAktar.Name = "btnAktar"
        Me.btnAktar.Size = New System.Drawing.Size(77, 34)
        Me.btnAktar.TabIndex = 2
        Me.btnAktar.Text = "Aktar"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB_Perkotek)
        Me.GroupBox2.Controls.Add(Me.RB_Perkon)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(286, 40)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Aktarım Türü"
        '
        'RB_Perkotek
        '
        Me.RB_Perkotek.AutoSize = True
        Me.RB_Perkotek.Location = New System.Drawing.Point(91, 17)
        Me.RB_Perkotek.Name = "RB_Perkotek"
        Me.RB_Perkotek.Size = New System.Drawing.Size(68, 17)
        Me.RB_Perkotek.TabIndex = 1
        Me.RB_Perkotek.Text = "Perkotek"
        Me.RB_Perkotek.UseVisualStyleBackColor = True
        '
        'RB_Perkon
        '
        Me.RB_Perkon.AutoSize = True
        Me.RB_Perkon.Checked = True
        Me.RB_Perkon.Location = New System.Drawing.Point(6, 17)
        Me.RB_Perkon.Name = "RB_Perkon"
        Me.RB_Perkon.Size = New System.Drawing.Size(59, 17)
        Me.RB_Perkon.TabIndex = 0
        Me.RB_Perkon.TabStop = True
        Me.RB_Perkon.Text = "Perkon"
        Me.RB_Perkon.UseVisualStyleBackColor = True
        '
        'PDKStanim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(310, 261)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.MaximumSize = New System.Drawing.Size(318, 288)
        Me.MinimumSize = New System.Drawing.Size(318, 288)
        Me.Name = "PDKStanim"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PDKS Tanımları"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabPerkon.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.tabAktarım.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPerkon As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TmPassword As eyaz.Tmetin
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TmUserID As eyaz.Tmetin
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TmCatalog As eyaz.Tmetin
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TmDataSource As eyaz.Tmetin
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnKapatPpdks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnKaydetPpdks As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabAktarım As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnKapat2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAktar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioVerileriKoru As System.Windows.Forms.RadioButton
    Friend WithEvents RadioUzerineYaz As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB_Perkotek As System.Windows.Forms.RadioButton
    Friend WithEvents RB_Perkon As System.Windows.Forms.RadioButton
End Class
