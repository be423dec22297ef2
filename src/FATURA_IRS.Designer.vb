<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FATURA_IRS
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

    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents A_ISLEMNO As System.Windows.Forms.Label
    Friend WithEvents A_BELGENO As System.Windows.Forms.Label
    Friend WithEvents A_TARIH As System.Windows.Forms.Label
    Friend WithEvents A_CARIKOD As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents A_CARIADI As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FATURA_IRS))
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.A_ISLEMNO = New System.Windows.Forms.Label()
        Me.A_BELGENO = New System.Windows.Forms.Label()
        Me.A_TARIH = New System.Windows.Forms.Label()
        Me.A_CARIKOD = New System.Windows.Forms.Label()
        Me.A_CARIADI = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid1 = New eyaz.XGrid()
        Me.SuspendLayout()
        '
        'FTUR
        '
        Me.FTUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FTUR.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.FTUR.Location = New System.Drawing.Point(8, 4)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(872, 18)
        Me.FTUR.TabIndex = 108
        Me.FTUR.Text = "< Fatura Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 20)
        Me.Label14.TabIndex = 109
        Me.Label14.Text = "İşlem No"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(192, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "Belge No"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(374, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 111
        Me.Label2.Text = "Tarih"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Cari Hesap"
        '
        'A_ISLEMNO
        '
        Me.A_ISLEMNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_ISLEMNO.Location = New System.Drawing.Point(75, 25)
        Me.A_ISLEMNO.Name = "A_ISLEMNO"
        Me.A_ISLEMNO.Size = New System.Drawing.Size(111, 20)
        Me.A_ISLEMNO.TabIndex = 113
        '
        'A_BELGENO
        '
        Me.A_BELGENO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_BELGENO.Location = New System.Drawing.Point(256, 25)
        Me.A_BELGENO.Name = "A_BELGENO"
        Me.A_BELGENO.Size = New System.Drawing.Size(111, 20)
        Me.A_BELGENO.TabIndex = 114
        '
        'A_TARIH
        '
        Me.A_TARIH.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_TARIH.Location = New System.Drawing.Point(441, 25)
        Me.A_TARIH.Name = "A_TARIH"
        Me.A_TARIH.Size = New System.Drawing.Size(95, 20)
        Me.A_TARIH.TabIndex = 115
        '
        'A_CARIKOD
        '
        Me.A_CARIKOD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_CARIKOD.Location = New System.Drawing.Point(75, 50)
        Me.A_CARIKOD.Name = "A_CARIKOD"
        Me.A_CARIKOD.Size = New System.Drawing.Size(111, 20)
        Me.A_CARIKOD.TabIndex = 116
        '
        'A_CARIADI
        '
        Me.A_CARIADI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.A_CARIADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.A_CARIADI.Location = New System.Drawing.Point(190, 50)
        Me.A_CARIADI.Name = "A_CARIADI"
        Me.A_CARIADI.Size = New System.Drawing.Size(690, 20)
        Me.A_CARIADI.TabIndex = 117
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 61)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Cari Hesap Geçerli Adresi"
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(75, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(805, 20)
        Me.Label5.TabIndex = 119
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(75, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(805, 20)
        Me.Label6.TabIndex = 120
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(75, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(805, 20)
        Me.Label7.TabIndex = 121
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(759, 493)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 36)
        Me.Button2.TabIndex = 122
        Me.Button2.Text = "Kapat"
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Location = New System.Drawing.Point(8, 152)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(872, 335)
        Me.XGrid1.TabIndex = 123
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'FATURA_IRS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(882, 532)
        Me.Controls.Add(Me.XGrid1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.A_CARIADI)
        Me.Controls.Add(Me.A_CARIKOD)
        Me.Controls.Add(Me.A_TARIH)
        Me.Controls.Add(Me.A_BELGENO)
        Me.Controls.Add(Me.A_ISLEMNO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.FTUR)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "FATURA_IRS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Faturaya Bağlı İrsaliyeler."
        Me.ResumeLayout(False)

    End Sub
End Class
