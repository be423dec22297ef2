<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FR_Goster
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
        Me.PreviewControl1 = New FastReport.Preview.PreviewControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.B_YAZDIR = New DevExpress.XtraEditors.SimpleButton()
        Me.B_AKTAR = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_TABLO = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PreviewControl1
        '
        Me.PreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PreviewControl1.Location = New System.Drawing.Point(0, 0)
        Me.PreviewControl1.Name = "PreviewControl1"
        Me.PreviewControl1.Size = New System.Drawing.Size(884, 512)
        Me.PreviewControl1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.B_YAZDIR)
        Me.Panel1.Controls.Add(Me.B_AKTAR)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.B_TABLO)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 512)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(884, 50)
        Me.Panel1.TabIndex = 1
        '
        'B_YAZDIR
        '
        Me.B_YAZDIR.Location = New System.Drawing.Point(5, 5)
        Me.B_YAZDIR.Name = "B_YAZDIR"
        Me.B_YAZDIR.Size = New System.Drawing.Size(96, 40)
        Me.B_YAZDIR.TabIndex = 0
        Me.B_YAZDIR.Text = "&Yazdır"
        '
        'B_AKTAR
        '
        Me.B_AKTAR.Location = New System.Drawing.Point(107, 5)
        Me.B_AKTAR.Name = "B_AKTAR"
        Me.B_AKTAR.Size = New System.Drawing.Size(96, 40)
        Me.B_AKTAR.TabIndex = 1
        Me.B_AKTAR.Text = "&Dışa Aktar"
        '
        'B_TABLO
        '
        Me.B_TABLO.Location = New System.Drawing.Point(209, 5)
        Me.B_TABLO.Name = "B_TABLO"
        Me.B_TABLO.Size = New System.Drawing.Size(120, 40)
        Me.B_TABLO.TabIndex = 3
        Me.B_TABLO.Text = "&Tablo Görünümü"
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Location = New System.Drawing.Point(783, 5)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(96, 40)
        Me.B_CIK.TabIndex = 2
        Me.B_CIK.Text = "Ka&pat"
        '
        'FR_Goster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.PreviewControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FR_Goster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rapor"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PreviewControl1 As FastReport.Preview.PreviewControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents B_YAZDIR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_AKTAR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_TABLO As DevExpress.XtraEditors.SimpleButton
End Class
