<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_LOT_GIR
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_KOD = New System.Windows.Forms.Label()
        Me.L_AD = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.L_Depo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.L_MIK = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.L_TMIK = New System.Windows.Forms.Label()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.L_KOD)
        Me.Panel1.Controls.Add(Me.L_AD)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.L_Depo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.L_MIK)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.L_TMIK)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Controls.Add(Me.B_SIL)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(700, 80)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.Text = "Stok"
        '
        'L_KOD
        '
        Me.L_KOD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_KOD.ForeColor = System.Drawing.Color.Black
        Me.L_KOD.Location = New System.Drawing.Point(80, 8)
        Me.L_KOD.Name = "L_KOD"
        Me.L_KOD.Size = New System.Drawing.Size(110, 23)
        '
        'L_AD
        '
        Me.L_AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_AD.ForeColor = System.Drawing.Color.Black
        Me.L_AD.Location = New System.Drawing.Point(194, 8)
        Me.L_AD.Name = "L_AD"
        Me.L_AD.Size = New System.Drawing.Size(250, 23)
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.Text = "Depo"
        '
        'L_Depo
        '
        Me.L_Depo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Depo.ForeColor = System.Drawing.Color.Black
        Me.L_Depo.Location = New System.Drawing.Point(80, 40)
        Me.L_Depo.Name = "L_Depo"
        Me.L_Depo.Size = New System.Drawing.Size(180, 23)
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(450, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.Text = "Miktar"
        '
        'L_MIK
        '
        Me.L_MIK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_MIK.ForeColor = System.Drawing.Color.Black
        Me.L_MIK.Location = New System.Drawing.Point(532, 8)
        Me.L_MIK.Name = "L_MIK"
        Me.L_MIK.Size = New System.Drawing.Size(100, 23)
        Me.L_MIK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(450, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.Text = "Lot Toplamı"
        '
        'L_TMIK
        '
        Me.L_TMIK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_TMIK.ForeColor = System.Drawing.Color.Black
        Me.L_TMIK.Location = New System.Drawing.Point(532, 40)
        Me.L_TMIK.Name = "L_TMIK"
        Me.L_TMIK.Size = New System.Drawing.Size(100, 23)
        Me.L_TMIK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(270, 38)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(55, 27)
        Me.B_KAYIT.Text = "Kaydet"
        '
        'B_SIL
        '
        Me.B_SIL.Location = New System.Drawing.Point(329, 38)
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(55, 27)
        Me.B_SIL.Text = "Sil"
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(388, 38)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(55, 27)
        Me.B_CIK.Text = "Çıkış"
        '
        'DGV1
        '
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 80)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(700, 300)
        Me.DGV1.TabIndex = 1
        '
        'STOK_LOT_GIR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(700, 380)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.KeyPreview = True
        Me.Name = "STOK_LOT_GIR"
        Me.Text = "Lot Girişi"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_KOD As System.Windows.Forms.Label
    Friend WithEvents L_AD As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents L_Depo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents L_MIK As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents L_TMIK As System.Windows.Forms.Label
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
End Class
