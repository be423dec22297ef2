<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class A_KAYADET
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DG1 As System.Windows.Forms.DataGrid
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DG2 As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel3 As System.Windows.Forms.Panel

    Friend WithEvents Ttextbox2 As eyaz.TbTarih

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_KAYADET))
        Me.DG1 = New System.Windows.Forms.DataGrid()
        Me.DG2 = New System.Windows.Forms.DataGrid()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'DG1
        '
        Me.DG1.CaptionText = "Nakit Hareket Kayıt Adetleri"
        Me.DG1.DataMember = ""
        Me.DG1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DG1.Location = New System.Drawing.Point(0, 0)
        Me.DG1.Name = "DG1"
        Me.DG1.Size = New System.Drawing.Size(616, 286)
        Me.DG1.TabIndex = 1
        '
        'DG2
        '
        Me.DG2.CaptionText = "Stok Hareket Kayıt Adetleri"
        Me.DG2.DataMember = ""
        Me.DG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG2.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DG2.Location = New System.Drawing.Point(0, 0)
        Me.DG2.Name = "DG2"
        Me.DG2.Size = New System.Drawing.Size(616, 247)
        Me.DG2.TabIndex = 2
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(11, 112)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(88, 40)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "Bul"
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(11, 156)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 40)
        Me.Button1.TabIndex = 8
        Me.Button1.Tag = "0"
        Me.Button1.Text = "&Çıkış"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 20)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Başlangıç tarihi"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Bitiş tarihi"
        '
        'Ttextbox1
        '
        Me.Ttextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox1.Location = New System.Drawing.Point(7, 24)
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.Size = New System.Drawing.Size(92, 20)
        Me.Ttextbox1.TabIndex = 11
        '
        'Ttextbox2
        '
        Me.Ttextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox2.Location = New System.Drawing.Point(7, 76)
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.Size = New System.Drawing.Size(92, 20)
        Me.Ttextbox2.TabIndex = 12
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Ttextbox2)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Ttextbox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(616, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(111, 543)
        Me.Panel1.TabIndex = 13
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DG1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(616, 286)
        Me.Panel2.TabIndex = 14
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 286)
        Me.Splitter1.MinExtra = 1
        Me.Splitter1.MinSize = 1
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(616, 10)
        Me.Splitter1.TabIndex = 15
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DG2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 296)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(616, 247)
        Me.Panel3.TabIndex = 17
        '
        'A_KAYADET
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(727, 543)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "A_KAYADET"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kayıt Adetleri"
        CType(Me.DG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DG2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
