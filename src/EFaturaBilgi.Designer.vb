<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFaturaBilgi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EFaturaBilgi))
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_GenelTutar = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Lbl_IskToplam = New System.Windows.Forms.Label()
        Me.lbl_KdvTutar = New System.Windows.Forms.Label()
        Me.Txt_BelgeNo = New System.Windows.Forms.TextBox()
        Me.Txt_UUID = New System.Windows.Forms.TextBox()
        Me.Lbl_Durum = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button8
        '
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(387, 226)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(96, 38)
        Me.Button8.TabIndex = 22
        Me.Button8.Tag = "0"
        Me.Button8.Text = "&Kapat"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(11, 148)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 20)
        Me.Label18.TabIndex = 247
        Me.Label18.Text = "Kdv Toplam"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(11, 124)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 20)
        Me.Label20.TabIndex = 246
        Me.Label20.Text = "İsk Toplam"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(11, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 20)
        Me.Label13.TabIndex = 245
        Me.Label13.Text = "Belge UUID"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(11, 172)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 20)
        Me.Label16.TabIndex = 244
        Me.Label16.Text = "Genel Tutar"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(11, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 20)
        Me.Label3.TabIndex = 238
        Me.Label3.Text = "Belge No"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_GenelTutar
        '
        Me.Lbl_GenelTutar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_GenelTutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_GenelTutar.ForeColor = System.Drawing.Color.Red
        Me.Lbl_GenelTutar.Location = New System.Drawing.Point(94, 172)
        Me.Lbl_GenelTutar.Name = "Lbl_GenelTutar"
        Me.Lbl_GenelTutar.Size = New System.Drawing.Size(389, 20)
        Me.Lbl_GenelTutar.TabIndex = 250
        Me.Lbl_GenelTutar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(11, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 20)
        Me.Label2.TabIndex = 253
        Me.Label2.Text = "Son Durum"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_IskToplam
        '
        Me.Lbl_IskToplam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_IskToplam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_IskToplam.Location = New System.Drawing.Point(94, 124)
        Me.Lbl_IskToplam.Name = "Lbl_IskToplam"
        Me.Lbl_IskToplam.Size = New System.Drawing.Size(389, 20)
        Me.Lbl_IskToplam.TabIndex = 248
        Me.Lbl_IskToplam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_KdvTutar
        '
        Me.lbl_KdvTutar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_KdvTutar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_KdvTutar.Location = New System.Drawing.Point(94, 148)
        Me.lbl_KdvTutar.Name = "lbl_KdvTutar"
        Me.lbl_KdvTutar.Size = New System.Drawing.Size(389, 20)
        Me.lbl_KdvTutar.TabIndex = 249
        Me.lbl_KdvTutar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Txt_BelgeNo
        '
        Me.Txt_BelgeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_BelgeNo.Location = New System.Drawing.Point(94, 76)
        Me.Txt_BelgeNo.Name = "Txt_BelgeNo"
        Me.Txt_BelgeNo.ReadOnly = True
        Me.Txt_BelgeNo.Size = New System.Drawing.Size(389, 20)
        Me.Txt_BelgeNo.TabIndex = 251
        '
        'Txt_UUID
        '
        Me.Txt_UUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_UUID.Location = New System.Drawing.Point(94, 100)
        Me.Txt_UUID.Name = "Txt_UUID"
        Me.Txt_UUID.ReadOnly = True
        Me.Txt_UUID.Size = New System.Drawing.Size(389, 20)
        Me.Txt_UUID.TabIndex = 252
        '
        'Lbl_Durum
        '
        Me.Lbl_Durum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Durum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_Durum.Location = New System.Drawing.Point(94, 53)
        Me.Lbl_Durum.Name = "Lbl_Durum"
        Me.Lbl_Durum.Size = New System.Drawing.Size(389, 20)
        Me.Lbl_Durum.TabIndex = 254
        Me.Lbl_Durum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(94, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(389, 20)
        Me.Label1.TabIndex = 256
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(11, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 20)
        Me.Label4.TabIndex = 255
        Me.Label4.Text = "Durum Id"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EFaturaBilgi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(495, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lbl_Durum)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Txt_UUID)
        Me.Controls.Add(Me.Txt_BelgeNo)
        Me.Controls.Add(Me.Lbl_GenelTutar)
        Me.Controls.Add(Me.lbl_KdvTutar)
        Me.Controls.Add(Me.Lbl_IskToplam)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "EFaturaBilgi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Elektronik Fatura Bilgileri"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label18 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Lbl_GenelTutar As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Lbl_IskToplam As Label
    Friend WithEvents lbl_KdvTutar As Label
    Friend WithEvents Txt_BelgeNo As TextBox
    Friend WithEvents Txt_UUID As TextBox
    Friend WithEvents Lbl_Durum As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
End Class
