<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Agac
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Agac))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_BIRIM = New System.Windows.Forms.Label()
        Me.L_DEPARTMAN = New System.Windows.Forms.Label()
        Me.L_SUBE = New System.Windows.Forms.Label()
        Me.L_FIRMA = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SECIM = New System.Windows.Forms.Label()
        Me.B_Cik = New DevExpress.XtraEditors.SimpleButton()
        Me.B_Ekle = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TV1 = New System.Windows.Forms.TreeView()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.L_BIRIM)
        Me.Panel1.Controls.Add(Me.L_DEPARTMAN)
        Me.Panel1.Controls.Add(Me.L_SUBE)
        Me.Panel1.Controls.Add(Me.L_FIRMA)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(641, 116)
        Me.Panel1.TabIndex = 0
        '
        'L_BIRIM
        '
        Me.L_BIRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_BIRIM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_BIRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_BIRIM.ForeColor = System.Drawing.Color.Black
        Me.L_BIRIM.Location = New System.Drawing.Point(91, 88)
        Me.L_BIRIM.Name = "L_BIRIM"
        Me.L_BIRIM.Size = New System.Drawing.Size(547, 19)
        Me.L_BIRIM.TabIndex = 7
        '
        'L_DEPARTMAN
        '
        Me.L_DEPARTMAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_DEPARTMAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_DEPARTMAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_DEPARTMAN.ForeColor = System.Drawing.Color.Black
        Me.L_DEPARTMAN.Location = New System.Drawing.Point(91, 60)
        Me.L_DEPARTMAN.Name = "L_DEPARTMAN"
        Me.L_DEPARTMAN.Size = New System.Drawing.Size(547, 19)
        Me.L_DEPARTMAN.TabIndex = 6
        '
        'L_SUBE
        '
        Me.L_SUBE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_SUBE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_SUBE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SUBE.ForeColor = System.Drawing.Color.Black
        Me.L_SUBE.Location = New System.Drawing.Point(91, 35)
        Me.L_SUBE.Name = "L_SUBE"
        Me.L_SUBE.Size = New System.Drawing.Size(547, 19)
        Me.L_SUBE.TabIndex = 5
        '
        'L_FIRMA
        '
        Me.L_FIRMA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_FIRMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_FIRMA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_FIRMA.ForeColor = System.Drawing.Color.Black
        Me.L_FIRMA.Location = New System.Drawing.Point(91, 9)
        Me.L_FIRMA.Name = "L_FIRMA"
        Me.L_FIRMA.Size = New System.Drawing.Size(547, 19)
        Me.L_FIRMA.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 19)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Birim"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 19)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Departman"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Şube"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Firma"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SECIM)
        Me.Panel2.Controls.Add(Me.B_Cik)
        Me.Panel2.Controls.Add(Me.B_Ekle)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 471)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(641, 47)
        Me.Panel2.TabIndex = 1
        '
        'SECIM
        '
        Me.SECIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SECIM.Location = New System.Drawing.Point(104, 14)
        Me.SECIM.Name = "SECIM"
        Me.SECIM.Size = New System.Drawing.Size(85, 19)
        Me.SECIM.TabIndex = 6
        Me.SECIM.Text = "0"
        Me.SECIM.Visible = False
        '
        'B_Cik
        '
        Me.B_Cik.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Cik.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.B_Cik.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Cik.Appearance.Options.UseFont = True
        Me.B_Cik.Appearance.Options.UseForeColor = True
        Me.B_Cik.Image = CType(resources.GetObject("B_Cik.Image"), System.Drawing.Image)
        Me.B_Cik.Location = New System.Drawing.Point(543, 3)
        Me.B_Cik.LookAndFeel.SkinName = "Lilian"
        Me.B_Cik.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Cik.Name = "B_Cik"
        Me.B_Cik.Size = New System.Drawing.Size(95, 38)
        Me.B_Cik.TabIndex = 5
        Me.B_Cik.Text = "&Cıkış"
        '
        'B_Ekle
        '
        Me.B_Ekle.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.B_Ekle.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Ekle.Appearance.Options.UseFont = True
        Me.B_Ekle.Appearance.Options.UseForeColor = True
        Me.B_Ekle.Image = CType(resources.GetObject("B_Ekle.Image"), System.Drawing.Image)
        Me.B_Ekle.Location = New System.Drawing.Point(3, 3)
        Me.B_Ekle.LookAndFeel.SkinName = "Lilian"
        Me.B_Ekle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Ekle.Name = "B_Ekle"
        Me.B_Ekle.Size = New System.Drawing.Size(95, 38)
        Me.B_Ekle.TabIndex = 1
        Me.B_Ekle.Text = "&Seç"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TV1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 116)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(641, 355)
        Me.Panel3.TabIndex = 3
        '
        'TV1
        '
        Me.TV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TV1.Location = New System.Drawing.Point(0, 0)
        Me.TV1.Name = "TV1"
        Me.TV1.Size = New System.Drawing.Size(641, 355)
        Me.TV1.TabIndex = 66
        '
        'Agac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(641, 518)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "Agac"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kurum Ağacı"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents B_Ekle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Cik As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TV1 As TreeView
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Public WithEvents L_BIRIM As Label
    Public WithEvents L_DEPARTMAN As Label
    Public WithEvents L_SUBE As Label
    Public WithEvents L_FIRMA As Label
    Public WithEvents SECIM As Label
End Class
