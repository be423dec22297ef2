' Imports bulk entry of a warehouse transfer from a delimited text file and handles edits to the
' transfer's line grid. For each file line, the import looks up the stock card by its first field
' and prices it by the chosen price level and the unit the code matched. It then writes a paired
' out row ('C', type 49) for the source warehouse and in row ('G', type 50) for the target
' warehouse. Both rows share one sequence number. The grid handlers either add a new line when a
' stock code is entered on an empty row, or recalculate and update an existing one.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class DEPO_TRANS

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Dim D1 As New OpenFileDialog
        Dim X As String
        Dim FIL As String = ""
        Dim SATIR() As String
        Dim ALAN() As String
        Dim ERR_BULUNAMAYAN_BARKODLAR As New List(Of String)
        Dim S_GER As Long = 0
        Dim RCT As Long = 0
        Dim AYRAC As Integer = 0
        Dim OSTOK As String = ""
        Dim OMAL As Double = 0.0
        Dim KODFIYAT_TUTAR As Double = 0
        Dim KODFIYAT_BIRIM As String = ""
        Dim YBARBUL As String = ""
        Dim SQL As String = ""
        Dim DT_BUL As New DataTable
        Dim SBIRIM As String = ""
        Dim SFIYAT As Double = 0
        Dim CRPSAYI As Double = 0
        Dim ALTTOP As Double = 0
        Dim TOPMIKTAR As Double = 0
        Dim tc As Double = 0
        Dim ktop As Double = 0
        Dim tts As Double = 0
        Dim C_DEPO_ID As Long = 0
        Dim G_DEPO_ID As Long = 0
        Dim SRAPI As Long = 0

        GRP_DOku.Visible = False

        ' The import needs a saved document id in K_ID, so it first tries to save via Button1; if
        ' the record is still new afterwards, the import stops.
        If KKON.Text = X_YENI_KAYIT Then
            Button1.PerformClick()
            If KKON.Text = X_YENI_KAYIT Then
                SORU("Uyarı", "Belge henüz kaydedilmemiş", "T")
                Exit Sub
            End If
        End If

        If ComboBox4.Text = Sozlukde_Bul("Fiyat Seçiniz", L_LISAN) Then
            SORU("Uyarı", "Lütfen Fiyat Öndeğerini Seçiniz.", "T")
            Exit Sub
        End If

        ' Val of the trimmed selected value gives 0 when the value is not numeric, and that 0 is
        ' then written as the warehouse id of every row.
        C_DEPO_ID = Val(Trim(CDEPO.SelectedValue.ToString))
        G_DEPO_ID = Val(Trim(GDEPO.SelectedValue.ToString))
        FARE(Me, 1)
        Dim AKTIF_DIZINE = CurDir()
        D1.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"
        D1.FilterIndex = 1

        ' Cancelling the dialog leaves FIL empty, so no line is read, but the completion message
        ' and the grid reload below still run.
        If D1.ShowDialog() = DialogResult.OK Then
            FIL = D1.FileName.ToString
        End If

        ' Restores the working directory, since browsing in the file dialog can change it.
        ChDir(AKTIF_DIZINE)

        ' ASCII codes: 32 is space, 9 is tab, 44 is comma. If no option is checked, AYRAC stays 0
        ' and lines are split on Chr(0).
        If RadioButton6.Checked = True Then AYRAC = 32
        If RadioButton5.Checked = True Then AYRAC = 9
        If RadioButton4.Checked = True Then AYRAC = 44

        If FIL <> "" Then
            SATIR = IO.File.ReadAllLines(FIL, System.Text.Encoding.Default)
            For S_GER = 0 To UBound(SATIR)
                ALAN = SATIR(S_GER).Split(Chr(AYRAC))
                ' A line needs at least two fields (code and quantity), so blank lines or lines
                ' without the separator are skipped silently.
                If UBound(ALAN) < 1 Then GoTo KAL_GEC

                OSTOK = Trim(ALAN(0))
                ' Val reads only a leading number with '.' as decimal point, so "3,5" gives 3 and
                ' non-numeric text gives 0; a zero quantity still produces rows.
                OMAL = Val(Trim(ALAN(1)))

                YBARBUL = OSTOK
                ' Codes that fail the lookup are collected rather than stopping the import, so the
                ' remaining lines still go in.
                If ST_KART.BUL(YBARBUL) = False Then
                    ERR_BULUNAMAYAN_BARKODLAR.Add(YBARBUL)
                    GoTo KAL_GEC
                End If

                ' The price level code is the combo index minus one, e.g. index 3 gives "2"; Trim
                ' removes the leading space Str puts before positive numbers.
                KODFIYAT_BIRIM = Trim(Str(ComboBox4.SelectedIndex - 1))
                KODFIYAT_TUTAR = FIYAT_BUL_X(KODFIYAT_BIRIM, ST_KART.SKART.S01_kod, "", TextBox5.Text, -1, 0, "TL", 0)
                ' Converts the base unit price to the unit the code was found under. Example: base
                ' price 2.5 and a first-unit factor of 12 give SFIYAT 30 and CRPSAYI 12. A file
                ' quantity of 3 is then stored as a_sbrmmik 3, a_mik 36 and a_tutar 90.
                Select Case ST_KART.SKART.S99_Nerede_Buldun
                    Case "a_1brmbar"
                        KODFIYAT_TUTAR = KODFIYAT_TUTAR * ST_KART.SKART.S25_a_1brmcar
                        SBIRIM = ST_KART.SKART.S24_a_1birim
                        SFIYAT = KODFIYAT_TUTAR
                        CRPSAYI = ST_KART.SKART.S25_a_1brmcar
                    Case "a_2brmbar"
                        KODFIYAT_TUTAR = KODFIYAT_TUTAR * ST_KART.SKART.S30_a_2brmcar
                        SBIRIM = ST_KART.SKART.S29_a_2birim
                        SFIYAT = KODFIYAT_TUTAR
                        CRPSAYI = ST_KART.SKART.S30_a_2brmcar
                    ' For this match, the unit price is taken directly from the stock card's own
                    ' extra-unit price rather than from the selected price level.
                    Case "a_lotadi"
                        KODFIYAT_TUTAR = ST_KART.SKART.S47_a_EK_brmfiy / ST_KART.SKART.S45_a_EK_brmcar
                        SBIRIM = ST_KART.SKART.S44_a_EK_birim
                        SFIYAT = ST_KART.SKART.S47_a_EK_brmfiy
                        CRPSAYI = ST_KART.SKART.S45_a_EK_brmcar
                    ' Codes matched on the base unit keep the looked-up price with a factor of 1,
                    ' so the quantity in base units equals the file quantity.
                    Case Else
                        SBIRIM = ST_KART.SKART.S03_birim
                        SFIYAT = KODFIYAT_TUTAR
                        CRPSAYI = 1
                End Select

                ' One sequence number is fetched per file line and reused for both the C and G
                ' rows, which is how the two halves of a transfer line are tied together.
                SRAPI = max_det_id(ComboBox2.SelectedValue.ToString, Me.K_ID.Text)
                '****************  C kısmı eklendi.
                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                SQL = SQL & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, "
                SQL = SQL & " a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_sube_id, a_bloke, a_kesin) "
                SQL = SQL & " Select "
                SQL = SQL & " 'C' as a_gc,"
                SQL = SQL & " " & 49 & " as a_tur,"
                SQL = SQL & " " & Val(K_ID.Text) & " as a_id,"
                SQL = SQL & " " & 49 & " as a_fattur,"
                SQL = SQL & " " & Val(K_ID.Text) & " as a_fatid,"
                SQL = SQL & " " & SRAPI & " as a_sira,"
                SQL = SQL & " " & OMAL & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(SBIRIM, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & CRPSAYI & " as a_sbrmcrp, "
                SQL = SQL & " " & SFIYAT & " as a_sbrmfiy, "
                SQL = SQL & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                SQL = SQL & " 0 as a_cari_id,"
                SQL = SQL & " " & Val(ST_KART.SKART.S00_id) & " as a_stok_id,"
                SQL = SQL & " " & C_DEPO_ID & " as a_ambar_id,"
                ' a_mik holds the quantity in base units (file quantity times factor), while
                ' a_sbrmmik keeps the quantity as typed in the matched unit.
                SQL = SQL & " " & OMAL * CRPSAYI & " as a_mik,"
                SQL = SQL & " " & SFIYAT & " as a_brmfiy,"
                SQL = SQL & " 0 as a_kdv,"
                SQL = SQL & " 0 as a_kdvtut,"
                SQL = SQL & " 0  as a_isk,"
                SQL = SQL & " 0 as a_isktut,"
                SQL = SQL & " " & OMAL * SFIYAT & " as a_tutar,"
                SQL = SQL & " N'" & "" & "' as a_ack,"

                ' A branch value of 0 or a non-numeric one is stored as NULL instead of 0.
                If Val(CB_IS_CSUBE.SelectedValue) <> 0 Then
                    SQL = SQL & " " & Val(CB_IS_CSUBE.SelectedValue) & " aS a_sube_id,"
                Else
                    SQL = SQL & " NULL aS a_sube_id,"
                End If
                SQL = SQL & " 0 as a_bloke,"
                SQL = SQL & " 0 as a_kesin;"

                ' The stock quantity update for the source warehouse runs only when the insert
                ' reports success, with the same base-unit quantity as a_mik.
                If SQL_KOS(SQL, True) = True Then
                    BG.depo_stok_miktar(C_DEPO_ID, CLng(ST_KART.SKART.S00_id), OMAL * CRPSAYI, "C+")
                End If
                '****************  C kısmı sonu.
                SQL = ""
                ' Any existing G row with this document id and sequence number is deleted first,
                ' so the insert below cannot leave two G rows for the same line.
                SQL = "DELETE "
                SQL = SQL & " FROM " & KUL.tper & "stkhdet"
                SQL = SQL & " WHERE  a_gc = N'G' and a_tur = 50 and a_id = " & Val(K_ID.Text) & "  and a_sira = " & SRAPI & ""
                If SQL_KOS(SQL) = True Then

                End If

                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                SQL = SQL & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id,"
                SQL = SQL & " a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_sube_id, a_bloke, a_kesin) "
                SQL = SQL & " Select "
                SQL = SQL & " 'G' as a_gc,"
                SQL = SQL & " " & 50 & " as a_tur,"
                SQL = SQL & " " & Val(K_ID.Text) & " as a_id,"
                SQL = SQL & " " & 50 & " as a_fattur,"
                SQL = SQL & " " & Val(K_ID.Text) & " as a_fatid,"
                SQL = SQL & " " & SRAPI & " as a_sira,"
                SQL = SQL & " " & OMAL & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(SBIRIM, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & CRPSAYI & " as a_sbrmcrp, "
                SQL = SQL & " " & SFIYAT & " as a_sbrmfiy, "
                SQL = SQL & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                SQL = SQL & " 0 as a_cari_id,"
                SQL = SQL & " " & Val(ST_KART.SKART.S00_id) & " as a_stok_id,"
                SQL = SQL & " " & G_DEPO_ID & " as a_ambar_id,"
                SQL = SQL & " " & OMAL * CRPSAYI & " as a_mik,"
                SQL = SQL & " " & SFIYAT & " as a_brmfiy,"
                SQL = SQL & " 0 as a_kdv,"
                SQL = SQL & " 0 as a_kdvtut,"
                SQL = SQL & " 0  as a_isk,"
                SQL = SQL & " 0 as a_isktut,"
                SQL = SQL & " " & OMAL * SFIYAT & " as a_tutar,"
                SQL = SQL & " N'" & "" & "' as a_ack,"

                If Val(CB_IS_GSUBE.SelectedValue) <> 0 Then
                    SQL = SQL & " " & Val(CB_IS_GSUBE.SelectedValue) & " aS a_sube_id,"
                Else
                    SQL = SQL & " NULL aS a_sube_id,"
                End If
                SQL = SQL & " 0 as a_bloke,"
                SQL = SQL & " 0 as a_kesin;"

                ' Mirrors the C row with the target warehouse, type 50 and the G-side branch; its
                ' quantity update uses "G+".
                If SQL_KOS(SQL, True) = True Then
                    BG.depo_stok_miktar(G_DEPO_ID, CLng(ST_KART.SKART.S00_id), OMAL * CRPSAYI, "G+")
                End If
KAL_GEC:
            Next
        End If
        FARE(Me, 0)

        ' Missing codes are written one per line to ERRDEPOBAR.TXT in the program folder,
        ' overwriting any earlier list, and then opened in Notepad if the user answers yes.
        If ERR_BULUNAMAYAN_BARKODLAR.Count > 0 Then
            X = MKUTU("Bulunamayan Bardodların Listesini Görmek İstermisiniz?", "EH", "Uyarı")
            If X = XL_Evet Then
                Dim S1 As String = ""
                For S_GER = 0 To ERR_BULUNAMAYAN_BARKODLAR.Count - 1
                    S1 = S1 & ERR_BULUNAMAYAN_BARKODLAR(S_GER) & vbNewLine
                Next
                IO.File.WriteAllText(genel.X_EXE_Yolu & "ERRDEPOBAR.TXT", S1)
                Shell("NOTEPAD.EXE " & genel.X_EXE_Yolu & "ERRDEPOBAR.TXT", AppWinStyle.NormalFocus, False)
            End If
        Else
            MKUTU("Dışarıdan Dosya Okuma İşlemi Tamamlandı.", "T", "Bilgi")
        End If

        ' Reloads the grid from the stored rows for this document and recomputes the totals, so
        ' the inserted lines appear even though they never passed through the grid.
        stok_fisi(Val(ComboBox2.SelectedValue.ToString), Val(K_ID.Text), 0, "skod")
        FIS_TOPLAM()
        T_TOPLAM_HESAPLA()

    End Sub

    ''' <summary>
    ''' Handles the button in the stock code column. It opens the stock picker, after making sure a
    ''' new document has been saved so that lines have an id to attach to.
    ''' </summary>
    Private Sub XDG2_XGrid_But_Click(sender As Object, e As ButtonPressedEventArgs) Handles XDG2.XGrid_But_Click
        Dim S_KOLON As String = ""
        Dim SECIM As Integer = 0
        Dim AKTIF_KOLON As Integer = 0

        S_KOLON = XDG2.GridView1.FocusedColumn.Name
        SECIM = XDG2.Sec_Sat


        AKTIF_KOLON = XDG2.GridView1.FocusedColumn.ColumnHandle
        If S_KOLON = "skod" Then
            If KKON.Text = X_YENI_KAYIT Then
                If EVRAK_EKLE() = False Then Exit Sub
            End If
            F_STOK.ShowDialog()
            If F_STOK.Tag = "SEC" Then
                ' With several stock cards selected, they are all added starting at the clicked
                ' row, and the single-code path is skipped.
                If F_STOK.DGV1.SelectedRowsCount > 1 Then
                    Secilenleri_Ekle(F_STOK.DGV1, SECIM, AKTIF_KOLON)
                    Exit Sub
                End If

                ' A single pick only writes the code into the cell; the row is filled in by the
                ' cell change handling.
                XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "skod", F_STOK.KOD)


            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the row and the document totals after a grid edit, or creates a new line when a
    ''' code is typed on a row that has no stock id yet.
    ''' </summary>
    Private Sub XDG2_XGrid_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles XDG2.XGrid_CellValueChanged

        ' The handler does nothing while SW is True, and it keeps SW True while its row routines
        ' run, so any change event raised during them returns at once.
        If SW = True Then Exit Sub

        Dim S_KOLON As String = ""
        Dim SQL_KOMUT As String = ""
        Dim HAFIZA As New DataTable
        Dim BARKOD As String = ""
        Dim STOK_KODU As String = ""
        Dim KOLON_ADI As String = ""
        Dim KOLON_ADI_ORJ As String = ""
        Dim MIKTAR As Double
        Dim T_MIKTAR As Double
        Dim TEMP_FLT As Double
        Dim TEMP_KAT As Double
        Dim AKTIF_KOLON As Integer
        Dim AKTIF_SATIR As Integer
        Dim SIRAID As Double
        Dim SIRAID2 As Integer
        Dim MIKTAR2 As Double
        Dim FIYAT_INT As Double
        Dim STOKID As Long
        Dim SIRANO As Long
        Dim SIRA_AID As Long

        AKTIF_KOLON = e.Column.ColumnHandle
        AKTIF_SATIR = e.RowHandle
        ' Negative row handles are clamped to 0 for the lookups, so those values are read from the
        ' first row; the later calls still receive the original e.RowHandle.
        If AKTIF_SATIR < 0 Then AKTIF_SATIR = 0
        S_KOLON = e.Column.Name
        KOLON_ADI_ORJ = e.Column.Name

        SIRA_AID = XDG2.X_NULN(AKTIF_SATIR, "a_id")
        SIRANO = XDG2.X_NULN(AKTIF_SATIR, "sira")
        STOKID = XDG2.X_NULN(AKTIF_SATIR, "sid")
        STOK_KODU = XDG2.X_NULA(AKTIF_SATIR, "skod")
        BIRIMLER.Visible = False
        If S_KOLON = "skod" Then
            ' A code entered on a row with stock id 0 means the line does not exist yet, so it is
            ' added instead of updated; a row that already has a stock id goes on to the update
            ' path.
            If STOKID = 0 Then
                SW = True
                T_kalem_ekle(AKTIF_SATIR, STOK_KODU, S_KOLON)
                SW = False
                Exit Sub
            End If
        End If

        SW = True
        ' Row values are recalculated before the document totals, and both happen before the line
        ' is saved, so the saved line and the totals match what the row shows.
        T_KALEM_HESAPLA(e.RowHandle)

        T_TOPLAM_HESAPLA()

        T_kalem_duzelt(e.RowHandle, STOK_KODU, S_KOLON)
        SW = False

    End Sub

End Class
