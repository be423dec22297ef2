' Copies a confirmed document from the working database (B_SQL) to the backup database
' (KUL.Y_SQL), and handles other form events: staff and unit edits on grid rows, document copying,
' column-layout saving, shipment addresses and a date panel. The backup first copies the branch,
' warehouse, account and every stock line through separate transfer copiers, collecting each new
' ID. It then copies the document itself with those IDs and the grid's data source. Programmatic
' grid writes raise the form-level flag SW and lower it afterwards, and the unit handler does
' nothing while CSW is set.
Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem2.Click
        Dim S_Depo As Long = 0
        Dim S_Sube As Long = 0
        Dim S_Cari As Long = 0
        Dim S_Stok As Long = 0
        Dim I As Integer = 0

        ' Val gives 0 for an empty or non-numeric parameter, so a missing parameter "024" blocks
        ' backup just as an explicit 0 does.
        If Val(eyaz.eyazdll4.Parametre(-1, "024")) = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Alış Satış İrsaliyeleri Yedekleme izni Verilmemiştir. Genel Parametreler.", "T")
            Me.TextBox9.Focus()
            Exit Sub
        End If

        ' An empty target connection string means no backup database is defined for this company.
        If eyaz.eyazdll4.KUL.Y_SQL = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            Me.TextBox9.Focus()
            Exit Sub
        End If

        ' Button7 still being enabled is taken as "not yet confirmed", and only confirmed
        ' documents may be backed up.
        If Button7.Enabled = True Then
            eyaz.eyazdll4.SORU("Uyarı", "Onaylanmamış belge yedeklenemez.", "T")
            Me.TextBox9.Focus()
            Exit Sub
        End If


        ' The branch is copied only when one is selected; otherwise S_Sube stays 0 and 0 is what
        ' reaches Kopyala_SIRS.
        If Val(CB_IS_SUBE.SelectedValue) <> 0 Then

            Dim KSubeNE As New transfer.Sube_Kopyala
            KSubeNE.KB_SQL = eyaz.eyazdll4.B_SQL
            KSubeNE.HB_SQL = eyaz.eyazdll4.KUL.Y_SQL
            KSubeNE.Init()
            KSubeNE.Kopyala_Sube(Val(CB_IS_SUBE.SelectedValue))
            ' A copier whose zet_Islem is False but whose zet_Sonuc is 1 is still accepted and its
            ' Yeni_ID used. Any other failure stops the whole backup before the document is
            ' copied.
            If KSubeNE.zet_Islem = False Then
                If KSubeNE.zet_Sonuc <> 1 Then
                    eyaz.eyazdll4.SORU("Uyarı", eyaz.eyazdll4.Sozlukde_Bul("Şube ", eyaz.eyazdll4.L_LISAN) & vbNewLine & KSubeNE.zet_Bilgi, "T")
                    Me.TextBox9.Focus()
                    Exit Sub
                Else
                    S_Sube = KSubeNE.Yeni_ID
                End If
            Else
                S_Sube = KSubeNE.Yeni_ID
            End If
        End If

        ' The warehouse (TextBox12.Tag) and account (TextBox19.Tag) are always copied, with the
        ' same accept-or-abort rule as the branch.
        Dim KDepoNE As New transfer.Depo_Kopyala
        KDepoNE.KB_SQL = eyaz.eyazdll4.B_SQL
        KDepoNE.HB_SQL = eyaz.eyazdll4.KUL.Y_SQL
        KDepoNE.Init()
        KDepoNE.Kopyala_Depo(Val(TextBox12.Tag))
        If KDepoNE.zet_Islem = False Then
            If KDepoNE.zet_Sonuc <> 1 Then
                eyaz.eyazdll4.SORU("Uyarı", eyaz.eyazdll4.Sozlukde_Bul("Depo ", eyaz.eyazdll4.L_LISAN) & vbNewLine & KDepoNE.zet_Bilgi, "T")
                Me.TextBox9.Focus()
                Exit Sub
            Else
                S_Depo = KDepoNE.Yeni_ID
            End If
        Else
            S_Depo = KDepoNE.Yeni_ID
        End If

        Dim KCariNE As New transfer.Cari_Kopyala
        KCariNE.KB_SQL = eyaz.eyazdll4.B_SQL
        KCariNE.HB_SQL = eyaz.eyazdll4.KUL.Y_SQL
        KCariNE.Init()
        KCariNE.Kopyala_Cari(Val(TextBox19.Tag))
        If KCariNE.zet_Islem = False Then
            If KCariNE.zet_Sonuc <> 1 Then
                eyaz.eyazdll4.SORU("Uyarı", eyaz.eyazdll4.Sozlukde_Bul("Cari ", eyaz.eyazdll4.L_LISAN) & vbNewLine & KCariNE.zet_Bilgi, "T")
                Me.TextBox9.Focus()
                Exit Sub
            Else
                S_Cari = KCariNE.Yeni_ID
            End If
        Else
            S_Cari = KCariNE.Yeni_ID
        End If

        ' One stock copier serves all rows, and rows whose sid is 0 are skipped. Each new stock ID
        ' is written into that row's sidnew cell, so the grid data passed to Kopyala_SIRS carries
        ' the target-side IDs.
        Dim KStokNE As New transfer.Stok_Kopyala
        KStokNE.KB_SQL = eyaz.eyazdll4.B_SQL
        KStokNE.HB_SQL = eyaz.eyazdll4.KUL.Y_SQL
        KStokNE.Init()
        For I = 0 To Me.XGrid1.Rows.Count - 1

            If eyaz.eyazdll4.NULN(Me.XGrid1, I, "sid") <> 0 Then

                KStokNE.Kopyala_Stok(eyaz.eyazdll4.NULN(Me.XGrid1, I, "sid"))
                If KStokNE.zet_Islem = False Then
                    If KStokNE.zet_Sonuc <> 1 Then
                        eyaz.eyazdll4.SORU("Uyarı", eyaz.eyazdll4.Sozlukde_Bul("Stok ", eyaz.eyazdll4.L_LISAN) & vbNewLine & KStokNE.zet_Bilgi, "T")
                        Me.TextBox9.Focus()
                        ' Leaving here does not undo the copies already made or the sidnew values
                        ' already written for earlier rows.
                        Exit Sub
                    Else
                        S_Stok = KStokNE.Yeni_ID
                        SW = True
                        Me.XGrid1.GridView1.SetRowCellValue(I, "sidnew", S_Stok)
                        SW = False
                    End If
                Else
                    S_Stok = KStokNE.Yeni_ID
                    SW = True
                    Me.XGrid1.GridView1.SetRowCellValue(I, "sidnew", S_Stok)
                    SW = False
                End If
            End If
        Next I


        Dim KSateveIrsNE As New transfer.SIRS_Kopyala
        KSateveIrsNE.KB_SQL = eyaz.eyazdll4.B_SQL
        KSateveIrsNE.HB_SQL = eyaz.eyazdll4.KUL.Y_SQL
        KSateveIrsNE.Init()
        With KSateveIrsNE
            ' The document type comes from FTUR.Tag and its ID from K_ID.Tag, while account,
            ' warehouse and branch use the new target IDs gathered above.
            .Kopyala_SIRS(Val(FTUR.Tag), Val(K_ID.Tag), S_Cari, S_Depo, XGrid1.DataSource, True, S_Sube)
        End With
        If KSateveIrsNE.zet_Islem = False Then
            MsgBox("Yedekleme Hatalı." & vbNewLine & KSateveIrsNE.zet_Bilgi)
        Else
            MsgBox("Yedekleme Başarılı." & vbNewLine & KSateveIrsNE.zet_Bilgi)
        End If

    End Sub

    Private Sub MenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem6.Click
        ' This is the reverse of the backup check: a disabled Button7 marks a finalized document,
        ' which may not be edited.
        If Button7.Enabled = False Then
            eyaz.eyazdll4.SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If

        Dim SATIR As Integer = 0
        Try
            For SATIR = 0 To XGrid1.Rows.Count - 1
                If XGrid1.Rows(SATIR).Selected = True Then
                    SW = True
                    ' ComboBox14 text is fixed-width, with the name in the first 200 characters
                    ' and the ID from character 201. For a name padded to 200 characters followed
                    ' by "  15", per_id becomes 15.
                    Me.XGrid1.GridView1.SetRowCellValue(SATIR, "per_id", Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))))
                    Me.XGrid1.GridView1.SetRowCellValue(SATIR, "per_ad", Trim(Mid(ComboBox14.Text, 1, 200)))
                    ' Each selected row is saved right after its staff cells change. An exception
                    ' stops the loop at the row that failed, and a message is shown.
                    T_kalem_duzelt(SATIR, eyaz.eyazdll4.NULA(XGrid1, SATIR, "skod"))
                    SW = False
                End If

            Next SATIR

        Catch ex As Exception
            ' The exception skips the reset inside the loop, so SW is lowered here instead.
            SW = False
            eyaz.eyazdll4.SORU("Uyarı", ex.Message, "T")
        End Try


    End Sub

    Private Sub KDVT_YUV_TextChanged(sender As System.Object, e As System.EventArgs) Handles KDVT_YUV.TextChanged

    End Sub

    Private Sub KDVT_YUV_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles KDVT_YUV.KeyPress
        ' Keys that filtre_s rejects are marked handled and never reach the text box.
        If eyaz.eyazdll4.filtre_s(KDVT_YUV, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub KDVT_YUV_LostFocus(sender As Object, e As System.EventArgs) Handles KDVT_YUV.LostFocus
        ' Totals are recalculated once, when the field loses focus, rather than on each keystroke.
        T_TOPLAM_HESAPLA()
    End Sub

    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs) Handles Label13.Click
        Button16.PerformClick()
    End Sub

    Private Sub IRSALIYE_SAT_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            If GroupBox4.Visible = True Then
                ' The panel keeps a fixed height of 163 and follows Panel6 in width; any error
                ' while resizing is ignored.
                GroupBox4.Size = New Size(Panel6.Width, 163)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BIRIMLER_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles BIRIMLER.KeyDown
        ' Left returns to the quantity column (sbrmmik) of the grid's selected row and opens its
        ' editor, while Enter or Right goes to the unit price column (sbrmfiy).
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            Try
                XGrid1.Focus()
                XGrid1.GridView1.FocusedRowHandle = XGrid1.X_Secili_Satir
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmmik")
                XGrid1.GridView1.ShowEditor()

            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            e.Handled = True
            Try
                XGrid1.Focus()

                XGrid1.GridView1.FocusedRowHandle = XGrid1.X_Secili_Satir
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmfiy")

                XGrid1.GridView1.ShowEditor()

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub BIRIMLER_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles BIRIMLER.SelectedIndexChanged
        ' BIRIMLER text is fixed-width, with the unit name in the first 30 characters and the
        ' multiplier read from position 30 on. For "KOLI" padded to 30 followed by "12" and an
        ' sfiyat of 5, sabirim becomes KOLI, sbrmcarp 12 and sbrmfiy 60.
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" Then Exit Sub
        ' While CSW is set, a selection change makes no change to the grid.
        If CSW = True Then Exit Sub
        Dim SKOD As String = ""
        Dim SATIR As Integer = 0
        Dim KOLON As Integer = 0
        Dim ESKI_FIY As Double = 0

        SW = True
        SATIR = XGrid1.CurrentCell.RowIndex
        KOLON = XGrid1.CurrentCell.ColIndex

        Me.XGrid1.GridView1.SetRowCellValue(SATIR, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))

        ESKI_FIY = XGrid1.X_NULD(SATIR, "sfiyat")

        ' A missing, zero or negative multiplier falls back to the base price with a multiplier of
        ' 1.
        If Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))) <= 0 Then
            Me.XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", ESKI_FIY)
            Me.XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
        Else
            Me.XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", ESKI_FIY * Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
            Me.XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
        End If
        SKOD = XGrid1.X_NULA(SATIR, "skod")
        ' Only rows that carry a stock ID are recalculated, totalled and saved; a blank row just
        ' keeps the new unit cells.
        If XGrid1.X_NULN(SATIR, "sid") <> 0 Then
            SW = True
            ' Document types 40 and 94 pass "D" to the line calculation, and every other type
            ' passes "H".
            If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
                T_KALEM_HESAPLA(SATIR, "D", "sabirim")
            Else
                T_KALEM_HESAPLA(SATIR, "H", "sabirim")
            End If
            T_TOPLAM_HESAPLA()
            T_kalem_duzelt(SATIR, SKOD)
            ' Rows of this reference type also refresh their sub-rows after being saved.
            If XGrid1.X_NULA(SATIR, "a_reftip") = "A" Then   'ASORTİ
                Tali_Satir_Guncelle(SATIR)
            End If
            SW = False
        End If

        SW = False
    End Sub

    Private Sub Button24_Click(sender As System.Object, e As System.EventArgs) Handles Button24.Click
        Dim SORGU As String = ""
        Dim BILGI_TBL As New DataTable
        Dim BILGI_TBL2 As New DataTable
        Dim XTUR As Long = 0
        Dim YTUR As Long = 0
        Dim XID As Long = 0
        Dim YID As Long = 0
        Dim x_No As String = ""


        Try
            ' With no current cell, this read throws, and the handler shows the "not selected"
            ' message and stops.
            XTUR = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            XID = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Uyarı", "Kopyalanmak istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try

        ' The copy dialog receives only the type and ID of the selected list row and does its work
        ' modally.
        Dim FRM As New Evrak_Kopyala
        FRM.XTUR = XTUR
        FRM.XID = XID
        FRM.WindowState = FormWindowState.Normal
        FRM.StartPosition = FormStartPosition.CenterScreen
        FRM.ShowDialog()

    End Sub

    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        ' The column layout is stored under the key "DGV2" for this form.
        eyaz.eyazdll4.Tablo_Kolon_Kaydet("DGV2", Me.DGV2, Me)
        eyaz.eyazdll4.SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        ComboBox5.Focus()
    End Sub

    Private Sub DGV2_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub

    Private Sub TextBox19_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox19.TextChanged

    End Sub

    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) Handles Button21.Click

        ' An address can be added only after an account is chosen, and TextBox19.Tag holds its ID.
        If Val(TextBox19.Tag) <> 0 Then

            Dim YENIK As New CARI_ADRES_Y

            YENIK.Label1.Text = TextBox19.Text
            YENIK.Label1.Tag = TextBox19.Tag

            YENIK.Label2.Text = Label27.Text
            YENIK.ShowDialog()

            ' A non-zero ID means an address was created. The address list is reloaded for the
            ' account and the new entry selected; if that selection fails, it is ignored.
            If YENIK.ID <> 0 Then
                ADRES_SEVK.Tag = YENIK.ID
                Cari_Adres(Val(TextBox19.Tag))
                Try
                    ADRES_SEVK.SelectedValue = Val(ADRES_SEVK.Tag)
                Catch ex As Exception

                End Try
            End If
            ' The dialog is disposed only after its ID has been read.
            YENIK.Dispose()
        End If

        ADRES_SEVK.Focus()
    End Sub

    Private Sub ADRES_SEVK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ADRES_SEVK.KeyDown
        ' F3 is a keyboard shortcut for adding a new shipment address.
        If e.KeyCode = Keys.F3 Then
            Button21.PerformClick()
        End If
    End Sub


    Private Sub Button22_Click(sender As System.Object, e As System.EventArgs) Handles Button22.Click
        If DGV1.CurrentCell Is Nothing Then Exit Sub
        Dim TTUR As Integer = Val(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value)
        Dim TTURG As Integer
        Dim SORGU As String = ""
        Dim BILGI_TBL As New DataTable
        ' List types map to number series as 40→10, 41→11, 94→12, 95→13 and 96→75. Any other type
        ' leaves TTURG at 0, which is passed to X_Belge_No unchanged.
        If TTUR = 40 Then TTURG = 10
        If TTUR = 41 Then TTURG = 11
        If TTUR = 94 Then TTURG = 12
        If TTUR = 95 Then TTURG = 13
        If TTUR = 96 Then TTURG = 75
        Me.Tmetin1.Metin.Text = eyaz.eyazdll4.X_Belge_No(TTURG)

        Dim bc_tbl As New DataTable
        SORGU = ""
        SORGU = "SELECT a_vguns"
        SORGU = SORGU & " FROM " & eyaz.eyazdll4.KUL.tfrm & "cari"
        ' The account code's single quotes are doubled so the value stays a single N'' literal
        ' inside the SQL text.
        SORGU = SORGU & " WHERE a_kod=N'" & Replace(Trim(Me.DGV1.Item("c_kod", Me.DGV1.CurrentCell.RowIndex).Value), "'", "''") & "'"
        bc_tbl = eyaz.eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)

        GroupBox3.Size = New Size(363, 122)
        GroupBox3.Visible = True

        TbTarih1.TextBox1.Text = eyaz.eyazdll4.TTAR.TARIH
        ' The second date is the working date plus the account's a_vguns days, so a_vguns of 30
        ' sets it 30 days after the first date.
        TbTarih2.TextBox1.Text = DateAdd(DateInterval.Day, eyaz.eyazdll4.NULN(bc_tbl, 0, "a_vguns"), CDate(eyaz.eyazdll4.TTAR.TARIH))

        TbTarih1.Focus()
    End Sub

    Private Sub Button28_Click(sender As System.Object, e As System.EventArgs) Handles Button28.Click
        ' Only the panel is hidden; the number and dates already filled into it stay as they are.
        GroupBox3.Visible = False

    End Sub
End Class
