<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SipTek_Baglanti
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.L_ISLEMNO = New System.Windows.Forms.Label()
        Me.Lbl_IslemNo = New System.Windows.Forms.Label()
        Me.L_BELGENO = New System.Windows.Forms.Label()
        Me.Lbl_BelgeNo = New System.Windows.Forms.Label()
        Me.L_CARI = New System.Windows.Forms.Label()
        Me.Lbl_Cari = New System.Windows.Forms.Label()
        Me.L_STOK = New System.Windows.Forms.Label()
        Me.Lbl_Stok = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.XCIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.L_ISLEMNO)
        Me.Panel1.Controls.Add(Me.Lbl_IslemNo)
        Me.Panel1.Controls.Add(Me.L_BELGENO)
        Me.Panel1.Controls.Add(Me.Lbl_BelgeNo)
        Me.Panel1.Controls.Add(Me.L_CARI)
        Me.Panel1.Controls.Add(Me.Lbl_Cari)
        Me.Panel1.Controls.Add(Me.L_STOK)
        Me.Panel1.Controls.Add(Me.Lbl_Stok)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(651, 118)
        Me.Panel1.TabIndex = 0
        '
        'L_ISLEMNO
        '
        Me.L_ISLEMNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ISLEMNO.Location = New System.Drawing.Point(7, 8)
        Me.L_ISLEMNO.Name = "L_ISLEMNO"
        Me.L_ISLEMNO.Size = New System.Drawing.Size(90, 20)
        Me.L_ISLEMNO.TabIndex = 0
        Me.L_ISLEMNO.Text = "İşlem No"
        Me.L_ISLEMNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_IslemNo
        '
        Me.Lbl_IslemNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_IslemNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_IslemNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_IslemNo.Location = New System.Drawing.Point(103, 8)
        Me.Lbl_IslemNo.Name = "Lbl_IslemNo"
        Me.Lbl_IslemNo.Size = New System.Drawing.Size(535, 20)
        Me.Lbl_IslemNo.TabIndex = 1
        Me.Lbl_IslemNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_BELGENO
        '
        Me.L_BELGENO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_BELGENO.Location = New System.Drawing.Point(7, 35)
        Me.L_BELGENO.Name = "L_BELGENO"
        Me.L_BELGENO.Size = New System.Drawing.Size(90, 20)
        Me.L_BELGENO.TabIndex = 2
        Me.L_BELGENO.Text = "Belge No"
        Me.L_BELGENO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_BelgeNo
        '
        Me.Lbl_BelgeNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_BelgeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_BelgeNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_BelgeNo.Location = New System.Drawing.Point(103, 35)
        Me.Lbl_BelgeNo.Name = "Lbl_BelgeNo"
        Me.Lbl_BelgeNo.Size = New System.Drawing.Size(535, 20)
        Me.Lbl_BelgeNo.TabIndex = 3
        Me.Lbl_BelgeNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI
        '
        Me.L_CARI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARI.Location = New System.Drawing.Point(7, 62)
        Me.L_CARI.Name = "L_CARI"
        Me.L_CARI.Size = New System.Drawing.Size(90, 20)
        Me.L_CARI.TabIndex = 4
        Me.L_CARI.Text = "Cari Hesap"
        Me.L_CARI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Cari
        '
        Me.Lbl_Cari.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Cari.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Cari.Location = New System.Drawing.Point(103, 62)
        Me.Lbl_Cari.Name = "Lbl_Cari"
        Me.Lbl_Cari.Size = New System.Drawing.Size(535, 20)
        Me.Lbl_Cari.TabIndex = 5
        Me.Lbl_Cari.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_STOK
        '
        Me.L_STOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_STOK.Location = New System.Drawing.Point(7, 89)
        Me.L_STOK.Name = "L_STOK"
        Me.L_STOK.Size = New System.Drawing.Size(90, 20)
        Me.L_STOK.TabIndex = 6
        Me.L_STOK.Text = "Stok"
        Me.L_STOK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Stok
        '
        Me.Lbl_Stok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Stok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Stok.Location = New System.Drawing.Point(103, 89)
        Me.Lbl_Stok.Name = "Lbl_Stok"
        Me.Lbl_Stok.Size = New System.Drawing.Size(535, 20)
        Me.Lbl_Stok.TabIndex = 7
        Me.Lbl_Stok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.XCIK)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 380)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(651, 60)
        Me.Panel3.TabIndex = 2
        '
        'XCIK
        '
        Me.XCIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XCIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.XCIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.XCIK.Appearance.Options.UseFont = True
        Me.XCIK.Appearance.Options.UseForeColor = True
        Me.XCIK.Location = New System.Drawing.Point(581, 6)
        Me.XCIK.LookAndFeel.SkinName = "Lilian"
        Me.XCIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XCIK.Name = "XCIK"
        Me.XCIK.Size = New System.Drawing.Size(64, 45)
        Me.XCIK.TabIndex = 0
        Me.XCIK.Text = "&Çıkış"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DGV1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 118)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(651, 262)
        Me.Panel2.TabIndex = 1
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(649, 286)
        Me.DGV1.TabIndex = 0
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'SipTek_Baglanti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(651, 440)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.KeyPreview = True
        Me.Name = "SipTek_Baglanti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sipariş / Teklif Bağlantıları"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents L_ISLEMNO As System.Windows.Forms.Label
    Friend WithEvents Lbl_IslemNo As System.Windows.Forms.Label
    Friend WithEvents L_BELGENO As System.Windows.Forms.Label
    Friend WithEvents Lbl_BelgeNo As System.Windows.Forms.Label
    Friend WithEvents L_CARI As System.Windows.Forms.Label
    Friend WithEvents Lbl_Cari As System.Windows.Forms.Label
    Friend WithEvents L_STOK As System.Windows.Forms.Label
    Friend WithEvents Lbl_Stok As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents XCIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DGV1 As eyaz.XGrid
End Class
