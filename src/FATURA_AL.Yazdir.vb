' Prints an approved purchase invoice in the mode picked in ComboBox13, leaves the invoice to go
' back to its list, and prints text labels for its selected lines. Button23_Click raises the print
' counter in stkhmas a_yazsay, rebuilds the current user's rows in tbl_fatklm from the grid, the
' invoice's batch lots and the documents linked to it, stamps the supplier's address on those rows
' and then hands off to a batch script, a report window or a report picker; the square-barcode
' mode instead shows its own report and stops early. Button8_Click asks before leaving, passes the
' document to Belge_Ac, deletes this invoice's tbl_fatklm rows for the user and reloads the list.
' HIZ_BARKODBAS fills an .LDF text template once per label into out.txt and runs yaz.bat on it.
' Every statement binds its values through Prm, so a parameter list is normally cleared just
' before the statement it serves is built.
Imports eyaz
Imports eyaz.eyazdll4

' The purchase invoice's print (Button23) and its back-to-the-list button (Button8), joined as
' their twins on the sales invoice (FATURA_SAT.Yazdir and FATURA_SAT.Belge_Butonlari) do the job: that print
' already names the purchase types 17 to 22 and their report files r_fat_sat_17..22.frx.
' The text label print (HIZ_BARKODBAS, MenuItem31/32) follows the sales invoice's the same way.
Partial Public Class FATURA_AL

    ''' <summary>
    ''' The checks run in a fixed order: approval of the document, then the square-barcode shortcut,
    ''' then the reprint prompt, and only after these does anything get written. The print counter
    ''' is raised before tbl_fatklm is refilled, so any later exit, such as mode 1 with no marked
    ''' lines, still leaves the counter one higher. Each output mode compares ComboBox13.Text with
    ''' the text Sozlukde_Bul returns, so a mode fires only when the combo shows exactly that
    ''' translated word.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim Uzunluk As Long = 0.0
        Dim Sinif As New sinifmatbu
        Dim sql_cumle As String = "", P As New List(Of Object)
        Dim Veri_Tablo As New DataTable
        Dim Veri_Tablo1 As New DataTable
        Dim veri_tablo2 As New DataTable
        Dim Veri_Tablo3 As New DataTable
        Dim Tok_Tablo As New DataTable
        Dim TOPLAM4 As Long
        Dim x As Integer = 0
        Dim Ksay1 As Long = 0
        Dim asorti As New DataTable
        Dim stkcparti As New DataTable
        Dim lot1 As String
        Dim lot2 As String
        Dim lot3 As String
        Dim lot4 As String
        Dim lot5 As String

        Dim sbelge_lot1 As String
        Dim sbelge_lot2 As String
        Dim sbelge_lot3 As String
        Dim sbelge_lot4 As String
        Dim sbelge_lot5 As String
        ' XGrid1.Rows.Count / 10 is a Double, and storing it in an Integer rounds half to even: 25
        ' rows give 2, 35 rows give 4 and 4 rows give 0. kbarkod is declared with upper bound
        ' satir_sayisi, so it holds satir_sayisi + 1 strings (3 for 25 rows). The square-barcode
        ' loop walks the same range, 0 to satir_sayisi.
        Dim satir_sayisi As Integer = XGrid1.Rows.Count / 10

        Dim kbarkod(satir_sayisi) As String

        ' Two text columns make up the square-barcode report's second data source: a_id receives
        ' the index x and a_barkod the string kbarkod(x).
        Dim karebarkod_tablo As New DataTable
        karebarkod_tablo.Columns.Add("a_id", GetType(String))
        karebarkod_tablo.Columns.Add("a_barkod", GetType(String))

        Dim aciklamas As String = ""
        Dim gctur As String = ""
        Dim evrakadi As String

        ' tbl_doviz is read only when ComboBox17 holds a nonzero currency id. The currency's a_kod
        ' and a_abrm then go to the print helper as Dov_Adi and Dov_Krs. With no currency picked,
        ' neither is set here.
        If Val(ComboBox17.SelectedValue) <> 0 Then
            sql_cumle = ""
            P.Clear() : sql_cumle = "SELECT a_id, a_kod, a_adi, a_abrm, a_bsay, a_tur, a_sd, a_cuser, a_muser, a_bloke "
            sql_cumle += " FROM tbl_doviz"
            sql_cumle += " WHERE a_id = " & Prm(P, Val(ComboBox17.SelectedValue))
            Veri_Tablo = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())
            Sinif.Dov_Adi = NULA(Veri_Tablo, 0, "a_kod")
            Sinif.Dov_Krs = NULA(Veri_Tablo, 0, "a_abrm")
        End If


        ' FTUR.Tag picks evrakadi and gctur, and gctur later fills a_gc on every tbl_fatklm row.
        ' Among the listed types, 12, 13, 17 to 19, 21 and 22 give G, while 10, 11, 14 to 16, 20,
        ' 70 and 75 give C.
        Select Case Val(FTUR.Tag)
            Case 10
                evrakadi = "Gönderilen Ürünlerin Listesi"
                gctur = "C"
            Case 75
                evrakadi = "Gönderilen Ürünlerin Listesi"
                gctur = "C"
            Case 70
                evrakadi = "Gönderilen Ürünlerin Listesi"
                gctur = "C"
            Case 11
                evrakadi = "Gönderilen Ürünlerin Listesi"
                gctur = "C"
            Case 12
                evrakadi = "Gönderilen İade Ürünlerin Listesi"
                gctur = "G"
            Case 13
                evrakadi = "Gönderilen İade Ürünlerin Listesi"
                gctur = "G"
            Case 14
                evrakadi = "Gönderilen Hizmet Listesi"
                gctur = "C"
            Case 15
                evrakadi = "Gönderilen Proforma Listesi"
                gctur = "C"
            Case 16
                evrakadi = "Gönderilen Fiyat Farkı Listesi"
                gctur = "C"
            Case 17
                evrakadi = "Alınan Ürünlerin Listesi"
                gctur = "G"
            Case 18
                evrakadi = "Alınan Hizmet Listesi"
                gctur = "G"
            Case 19
                evrakadi = "Alınan Proforma Listesi"
                gctur = "G"
            Case 20
                evrakadi = "Alınan İade Listesi"
                gctur = "C"
            Case 21
                evrakadi = "Alınan Fiyat Farkı Listesi"
                gctur = "G"
            Case 22
                evrakadi = "Alınan Müstahsil Listesi"
                gctur = "G"
            ' An unlisted type gets the purchase goods title. gctur stays the empty string it was
            ' declared with, so a_gc is written empty for that type.
            Case Else

                evrakadi = "Alınan Ürünlerin Listesi"
        End Select
        ' This comparison comes before every other step. While the save button still reads
        ' XL_ONAYLA, nothing is printed, counted or written.
        If BFis_Kaydet.Text = XL_ONAYLA Then
            SORU("Uyarı", "Onaylanmamış Belge Yazdırılamaz. ", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        ' The square-barcode mode never touches a_yazsay or tbl_fatklm. KareBarkodOlustur receives
        ' kbarkod and the grid's bound DataTable. The loop then copies index x and kbarkod(x) into
        ' karebarkod_tablo for each x from 0 to satir_sayisi.
        If ComboBox13.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then

            Veri_Tablo = XGrid1.DataSource
            KareBarkodOlustur(kbarkod, Veri_Tablo)

            For x = 0 To satir_sayisi
                karebarkod_tablo.Rows.Add(x, kbarkod(x))
            Next

            '*****************BELGE SATIRLARI*****************
            sql_cumle = ""
            ' Veri_Tablo is reused here: the grid table it held is replaced by the tbl_firma row
            ' for KUL.FIRMA. That row becomes the report's first data source, next to
            ' karebarkod_tablo.
            P.Clear() : sql_cumle = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            sql_cumle += " FROM tbl_firma"
            sql_cumle += " WHERE(a_id = " & Prm(P, Val(KUL.FIRMA)) & ")"
            Veri_Tablo = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())

            ' Show opens the report as an MDI child of F_ANA without waiting. Exit Sub follows at
            ' once, so none of the steps below run in this mode.
            Dim Frm As New FR_Goster
            Frm.R_TUR = "DATA1"
            Frm.R_VERI = Veri_Tablo
            Frm.R_VERI1 = karebarkod_tablo
            Frm.R_DOSYA = "r_karebarkod.frx"
            Frm.R_SQL = ""
            Frm.MdiParent = F_ANA
            Frm.Show()

            Exit Sub
        End If
        ' This runs for every mode that gets past the square-barcode branch. ComboBox13's current
        ' text is handed to Kul_Param.Ekle_Guncelle along with the user code, under the names
        ' SATFAT_Yazdir and SATFAT.
        Dim Kul_Frm As New Kul_Param
        Kul_Frm.Ekle_Guncelle(Val(KUL.KOD), "SATFAT_Yazdir", "SATFAT", ComboBox13.Text, 0, 0, "")

        '************************YAZDIRILMA SAYISI TESPIT EDIYORUM*********************
        sql_cumle = ""
        ' Reads the print count of this invoice's header, keyed by FTUR.Tag and K_ID. stkhmas,
        ' stkhdet and stkgdet take the KUL.tper prefix throughout this file, while stok, cari,
        ' stokdeg and stokparti take KUL.tfrm.
        P.Clear() : sql_cumle = "SELECT a_tur, a_id, a_yazsay"
        sql_cumle += " FROM " & KUL.tper & "stkhmas"
        sql_cumle += " WHERE (a_tur = " & Prm(P, Val(FTUR.Tag)) & ") AND (a_id = " & Prm(P, Val(K_ID.Text)) & ")"
        Veri_Tablo = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())

        ' When the count is above zero, the user must confirm a reprint; the prompt shows the
        ' count between two dictionary-translated texts. Answering no puts focus back on TextBox9
        ' and leaves with nothing changed.
        If NULN(Veri_Tablo, 0, "a_yazsay") > 0 Then
            If SORU("Uyarı", Sozlukde_Bul("Fatura ", L_LISAN) & NULN(Veri_Tablo, 0, "a_yazsay") & Sozlukde_Bul(" kez yazdırılmış. Tekrar Yazdırılsın mı ? ", L_LISAN), "HE") = XL_Hayir Then
                TextBox9.Focus()
                Exit Sub
            End If
        End If
        ' The counter is raised from the value just read, so 2 becomes 3. This happens before the
        ' lines are gathered, so every later exit in this method leaves it raised.
        P.Clear() : sql_cumle = "Update " & KUL.tper & "stkhmas"
        sql_cumle += " SET a_yazsay = " & Prm(P, NULN(Veri_Tablo, 0, "a_yazsay") + 1)
        sql_cumle += " WHERE (a_tur = " & Prm(P, Val(FTUR.Tag)) & ") AND (a_id = " & Prm(P, Val(K_ID.Text)) & ")"
        Global.SqlServer.Veritabani.Calistir(B_SQL, sql_cumle, P.ToArray())


        '****************************************************************************
        lot1 = ""
        lot2 = ""
        lot3 = ""
        lot4 = ""
        lot5 = ""

        ' Fetches every batch row stored in stokparti for this invoice, matched on the same a_tur
        ' and a_id. Only a_lotno is used: the values are packed into lot1 to lot5, which fill
        ' a_slot1 to a_slot5 on each printed row.
        P.Clear() : sql_cumle = "SELECT a_tur, a_id, a_sira, a_stok_id, a_lotno, a_giren, a_cikan, a_sonkultar, a_cari_id, a_depo_id, a_tarih, a_b1, a_b2, a_b3, a_b4, a_b5"
        sql_cumle += " FROM " & KUL.tfrm & "stokparti"
        sql_cumle += " WHERE (a_tur = " & Prm(P, Val(FTUR.Tag)) & ") AND (a_id = " & Prm(P, Val(K_ID.Text)) & ")"
        stkcparti = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())


        ' Each lot number goes into the first of the five strings whose current length plus the
        ' lot's length stays under 79, with a comma before it, so no string passes 79 characters.
        ' Example: lot1 at 70 characters and an 8-character lot give 78, so the lot is appended
        ' and lot1 becomes 79; a further 5-character lot gives 84 and moves on to lot2. A lot
        ' number that fits none of the five is left out.
        For x = 0 To stkcparti.Rows.Count - 1
            If lot1.Length + Len(NULA(stkcparti, x, "a_lotno")) < 79 Then
                lot1 += "," & NULA(stkcparti, x, "a_lotno")
            Else
                If lot2.Length + Len(NULA(stkcparti, x, "a_lotno")) < 79 Then
                    lot2 += "," & NULA(stkcparti, x, "a_lotno")
                Else
                    If lot3.Length + Len(NULA(stkcparti, x, "a_lotno")) < 79 Then
                        lot3 += "," & NULA(stkcparti, x, "a_lotno")
                    Else
                        If lot4.Length + Len(NULA(stkcparti, x, "a_lotno")) < 79 Then
                            lot4 += "," & NULA(stkcparti, x, "a_lotno")
                        Else
                            If lot5.Length + Len(NULA(stkcparti, x, "a_lotno")) < 79 Then
                                lot5 += "," & NULA(stkcparti, x, "a_lotno")
                            End If
                        End If
                    End If
                End If
            End If
        Next

        ' Every appended entry starts with a comma, so the first character of each filled string
        ' is a comma and is cut off here. Mid on an empty string returns an empty string, so
        ' strings that were never filled stay empty.
        If Mid(lot1, 1, 1) = "," Then
            lot1 = Mid(lot1, 2, Len(lot1))
        End If
        If Mid(lot2, 1, 1) = "," Then
            lot2 = Mid(lot2, 2, Len(lot2))
        End If
        If Mid(lot3, 1, 1) = "," Then
            lot3 = Mid(lot3, 2, Len(lot3))
        End If
        If Mid(lot4, 1, 1) = "," Then
            lot4 = Mid(lot4, 2, Len(lot4))
        End If
        If Mid(lot5, 1, 1) = "," Then
            lot5 = Mid(lot5, 2, Len(lot5))
        End If
        sbelge_lot1 = ""
        sbelge_lot2 = ""
        sbelge_lot3 = ""
        sbelge_lot4 = ""
        sbelge_lot5 = ""

        sql_cumle = ""
        ' Selects the headers of other document types (a_tur differs from FTUR.Tag) whose detail
        ' lines point at this invoice through a_fattur and a_fatid. GROUP BY folds the many lines
        ' of one document into a single row of code, number and date. These rows become the
        ' sbelge_lot strings that are written to the a_irsaliyeler columns.
        P.Clear() : sql_cumle = "SELECT stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
        sql_cumle += " FROM "
        sql_cumle += " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        sql_cumle += " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
        sql_cumle += " WHERE "
        sql_cumle += " (stkhdet.a_tur <> " & Prm(P, Val(FTUR.Tag)) & ") "
        sql_cumle += " AND (stkhdet.a_fattur = " & Prm(P, Val(FTUR.Tag)) & ") "
        sql_cumle += " AND (stkhdet.a_fatid = " & Prm(P, Val(K_ID.Text)) & ")"
        sql_cumle += " GROUP BY  stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
        asorti = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())


        ' Unlike the lot packing, only the current length is checked (under 80) before appending,
        ' so one entry can carry a string past 80 characters, and the next entry then moves on to
        ' the next string. Each entry is the KTAR-formatted date, a dash, and the document number
        ' passed through Yasla at width 10 with SOL. Entries that come after the fifth string is
        ' full are left out.
        For x = 0 To asorti.Rows.Count - 1
            If sbelge_lot1.Length < 80 Then
                sbelge_lot1 += "," & TTAR.KTAR(NULA(asorti, x, "a_tarih")) + "-" + Yasla(NULA(asorti, x, "a_bno"), 10, "SOL")
            Else
                If sbelge_lot2.Length < 80 Then
                    sbelge_lot2 += "," & TTAR.KTAR(NULA(asorti, x, "a_tarih")) + "-" + Yasla(NULA(asorti, x, "a_bno"), 10, "SOL")
                Else
                    If sbelge_lot3.Length < 80 Then
                        sbelge_lot3 += "," & TTAR.KTAR(NULA(asorti, x, "a_tarih")) + "-" + Yasla(NULA(asorti, x, "a_bno"), 10, "SOL")
                    Else
                        If sbelge_lot4.Length < 80 Then
                            sbelge_lot4 += "," & TTAR.KTAR(NULA(asorti, x, "a_tarih")) + "-" + Yasla(NULA(asorti, x, "a_bno"), 10, "SOL")
                        Else
                            If sbelge_lot5.Length < 80 Then
                                sbelge_lot5 += "," & TTAR.KTAR(NULA(asorti, x, "a_tarih")) + "-" + Yasla(NULA(asorti, x, "a_bno"), 10, "SOL")
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' TextBox3's text is joined straight onto sbelge_lot1, with no comma in between, after
        ' packing is done. It is therefore not counted in the 80-character check and can lengthen
        ' sbelge_lot1 further.
        sbelge_lot1 = sbelge_lot1 + TextBox3.Text
        If Mid(sbelge_lot1, 1, 1) = "," Then
            sbelge_lot1 = Mid(sbelge_lot1, 2, Len(sbelge_lot1))
        End If
        If Mid(sbelge_lot2, 1, 1) = "," Then
            sbelge_lot2 = Mid(sbelge_lot2, 2, Len(sbelge_lot2))
        End If
        If Mid(sbelge_lot3, 1, 1) = "," Then
            sbelge_lot3 = Mid(sbelge_lot3, 2, Len(sbelge_lot3))
        End If
        If Mid(sbelge_lot4, 1, 1) = "," Then
            sbelge_lot4 = Mid(sbelge_lot4, 2, Len(sbelge_lot4))
        End If
        If Mid(sbelge_lot5, 1, 1) = "," Then
            sbelge_lot5 = Mid(sbelge_lot5, 2, Len(sbelge_lot5))
        End If

        ' Parameter 026 picks which grid rows reach tbl_fatklm. With 0, every row with a stock id
        ' is written. With 1, only rows whose stkgdet a_fateh is E or e are written. Any other
        ' value writes no rows, yet printing still goes ahead.
        Uzunluk = Val(Parametre(-1, "026"))


        '******************ONCEKI YAZDIRMALARDAN KALMIŞ ÜRÜNLERI SILIYORUM*******************
        sql_cumle = ""
        ' Deletes every tbl_fatklm row of the current user, whichever invoice it came from, so the
        ' table holds only the lines of this print. The address update further down relies on
        ' this, because it also filters by user alone.
        P.Clear() : sql_cumle = "DELETE FROM tbl_fatklm"
        sql_cumle += " WHERE (a_user = " & Prm(P, CLng(Val(KUL.KOD))) & ")"
        Global.SqlServer.Veritabani.Calistir(B_SQL, sql_cumle, P.ToArray())
        '****************ÜRÜNLERİ NORMAL STOKTAN TOPLUYORUM VE GRIDE EKL*********************************
        For x = 0 To XGrid1.Rows.Count - 1
            ' A grid row without a stock id (sid 0) is skipped entirely and produces no tbl_fatklm
            ' row.
            If NULN(XGrid1, x, "sid") <> 0 Then
                ' For each line, the stkgdet row it came from (itur, ino, sira) supplies the note,
                ' status, date, the mode-1 flag and price, and the assortment id and quantity.
                ' Every later read of veri_tablo2 uses that result's first row.
                P.Clear() : sql_cumle = ""
                sql_cumle += " SELECT a_durum, a_atar, a_ack, a_fateh, a_fatfiyat, a_asorti_id , a_asorti_mik"
                sql_cumle += " FROM " & KUL.tper & "stkgdet "
                sql_cumle += " WHERE (a_tur = " & Prm(P, NULN(XGrid1, x, "itur")) & ") AND (a_id = " & Prm(P, NULN(XGrid1, x, "ino")) & ") AND (a_sira = " & Prm(P, NULN(XGrid1, x, "sira")) & ")"
                veri_tablo2 = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())
                ' A line whose a_reftip is A gets a breakdown of its component lines: the stkhdet
                ' rows of this invoice whose a_refsira equals the grid row's sira, with stock data
                ' and a left-joined colour name. The finished text goes into a_asorti_ack.
                If XGrid1.X_NULA(x, "a_reftip") = "A" Then
                    sql_cumle = ""
                    P.Clear() : sql_cumle = "SELECT  Det.a_stok_id, stok.a_adi, Det.a_mik, stok.a_kavala, stok.a_beden, Det.a_asorti_id, Det.a_refsira, stok.a_birim, Renk.a_adi AS a_renk"
                    sql_cumle += "  FROM   " & KUL.tper & "stkhdet AS Det INNER JOIN"
                    sql_cumle += "  " & KUL.tfrm & "stok AS stok ON Det.a_stok_id = stok.a_id LEFT OUTER JOIN"
                    sql_cumle += "  " & KUL.tfrm & "stokrenk AS Renk ON stok.a_renkid = Renk.a_id"
                    sql_cumle += "  WHERE  (Det.a_tur = " & Prm(P, Val(FTUR.Tag)) & ") AND (Det.a_id = " & Prm(P, Val(K_ID.Text)) & ") AND (Det.a_refsira = " & Prm(P, NULN(XGrid1, x, "sira")) & ")"
                    Tok_Tablo = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())
                    If Tok_Tablo.Rows.Count <> 0 Then
                        Dim Y As Integer = 0
                        ' The heading has five columns at widths 25, 25, 25, 15 and 10, each
                        ' translated through Sozlukde_Bul, aligned through Yasla as SOL or SAG,
                        ' and ended with CR LF. Each component line below repeats the same widths
                        ' and alignments, so every row has the same column layout as the heading.
                        aciklamas = Yasla(Sozlukde_Bul("Renk", L_LISAN), 25, "SOL")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Beden", L_LISAN), 25, "SOL")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Kavala", L_LISAN), 25, "SAG")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Miktar", L_LISAN), 15, "SAG")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Birim", L_LISAN), 10, "SOL")
                        aciklamas = aciklamas & vbCrLf
                        For Y = 0 To Tok_Tablo.Rows.Count - 1
                            aciklamas = aciklamas & Yasla(NULA(Tok_Tablo, Y, "a_renk"), 25, "SOL")
                            aciklamas = aciklamas & Yasla(NULA(Tok_Tablo, Y, "a_beden"), 25, "SOL")
                            aciklamas = aciklamas & Yasla(NULA(Tok_Tablo, Y, "a_kavala"), 25, "SAG")
                            aciklamas = aciklamas & Yasla(NULN(Tok_Tablo, Y, "a_mik"), 15, "SAG")
                            aciklamas = aciklamas & Yasla(NULA(Tok_Tablo, Y, "a_birim"), 10, "SOL")
                            aciklamas = aciklamas & vbCrLf
                        Next
                    End If
                Else
                    ' A line of any other reftip clears aciklamas, so no breakdown from an earlier
                    ' line is carried onto it.
                    aciklamas = ""
                End If


                ' Mode 0 copies the line's figures straight from the grid: the unit price from
                ' sfiyat and the amount from stutar, as shown on the invoice.
                If Uzunluk = 0 Then
                    'kendi tablosuna alma
                    sql_cumle = ""
                    P.Clear() : sql_cumle = "INSERT INTO tbl_fatklm "
                    sql_cumle += " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2,a_isk3,a_isk4,a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
                    sql_cumle += "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4, a_durum, a_atar, a_itur, a_ino, a_kdvyuv,"
                    sql_cumle += "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_otvy, a_otvt, a_oivy, a_oivt, a_fatfiyat, a_slot1, a_slot2, a_slot3, a_slot4, a_slot5, a_xtur, a_xid, a_xsira,"
                    sql_cumle += "  a_asorti_id , a_asorti_mik , a_asorti_ack )"
                    sql_cumle += " VALUES ("
                    ' The VALUES list is positional and must follow the order of the column list
                    ' above. Besides the grid fields, x is bound twice, once for a_sira and once
                    ' in the a_bloke place. The literals 1, 0, 0 and 0 fill a_kesin, a_did, a_dtut
                    ' and a_dkur, and sbelge_lot1 to 5 fill a_irsaliyeler to a_irsaliyeler4. A
                    ' column added to the list needs its value added at the same place here and in
                    ' the mode-1 copy.
                    sql_cumle = sql_cumle & Prm(P, gctur) & ", "
                    sql_cumle = sql_cumle & Prm(P, Val(FTUR.Tag)) & ", "
                    sql_cumle = sql_cumle & Prm(P, Val(K_ID.Text)) & ", "
                    sql_cumle = sql_cumle & Prm(P, x) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "sirano")) & ", "
                    sql_cumle = sql_cumle & Prm(P, CLng(Val(KUL.KOD))) & ", "
                    sql_cumle = sql_cumle & Prm(P, TTAR.TR2UK(TextBox5.Text)) & ", "
                    sql_cumle = sql_cumle & Prm(P, Val(TextBox19.Tag)) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "sid")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "a_ambar_id")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "smik")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sfiyat")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "skdvo")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "tut_kdv")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko")) & ", "

                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko1")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko2")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko3")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko4")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko5")) & ", "

                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "tut_isk")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "stutar")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULA(veri_tablo2, 0, "a_ack")) & ", "
                    sql_cumle = sql_cumle & Prm(P, x) & ", "
                    sql_cumle += "1, "
                    sql_cumle += "0, "
                    sql_cumle += "0, "
                    sql_cumle += "0, "
                    sql_cumle = sql_cumle & Prm(P, sbelge_lot1) & ","
                    sql_cumle = sql_cumle & Prm(P, sbelge_lot2) & ","
                    sql_cumle = sql_cumle & Prm(P, sbelge_lot3) & ","
                    sql_cumle = sql_cumle & Prm(P, sbelge_lot4) & ","
                    sql_cumle = sql_cumle & Prm(P, sbelge_lot5) & ","
                    sql_cumle = sql_cumle & Prm(P, NULA(veri_tablo2, 0, "a_durum")) & ","
                    ' a_atar takes the stkgdet date when IsDate accepts it, and otherwise the
                    ' invoice date from TextBox5. Either value goes through TTAR.TR2UK before it
                    ' is bound.
                    If IsDate(NULA(veri_tablo2, 0, "a_atar")) Then
                        sql_cumle = sql_cumle & Prm(P, TTAR.TR2UK(NULA(veri_tablo2, 0, "a_atar"))) & ", "
                    Else
                        sql_cumle = sql_cumle & Prm(P, TTAR.TR2UK(TextBox5.Text)) & ","
                    End If
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "itur")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "ino")) & ", "
                    sql_cumle = sql_cumle & Prm(P, Val(KDVT_YUV.Text)) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULA(XGrid1, x, "sabirim")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sbrmcarp")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sbrmmik")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sbrmfiy")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "otvy")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "otvt")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "oivy")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "oivt")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "a_fatfiyat")) & ", "
                    ' The same lot1 to lot5 strings go to a_slot1 to a_slot5 on every row, because
                    ' they were gathered for the whole invoice rather than per line.
                    sql_cumle = sql_cumle & Prm(P, lot1) & ","
                    sql_cumle = sql_cumle & Prm(P, lot2) & ","
                    sql_cumle = sql_cumle & Prm(P, lot3) & ","
                    sql_cumle = sql_cumle & Prm(P, lot4) & ","
                    sql_cumle = sql_cumle & Prm(P, lot5) & ", "


                    ' a_xtur, a_xid and a_xsira come from the grid's a_tur, a_id and sira, whereas
                    ' a_itur and a_ino above come from itur and ino.
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "a_tur")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "a_id")) & ", "
                    sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "sira")) & " ,"
                    sql_cumle = sql_cumle & Prm(P, NULN(veri_tablo2, 0, "a_asorti_id")) & " ,"
                    sql_cumle = sql_cumle & Prm(P, NULN(veri_tablo2, 0, "a_asorti_mik")) & " ,"
                    sql_cumle = sql_cumle & Prm(P, aciklamas)
                    sql_cumle += " ) "

                    Global.SqlServer.Veritabani.Calistir(B_SQL, sql_cumle, P.ToArray())
                End If

                If Uzunluk = 1 Then
                    ' In mode 1 the unit price is replaced by stkgdet a_fatfiyat, and the amount
                    ' is recomputed as that price times smik (12.5 × 4 = 50). The discount and VAT
                    ' columns still come from the grid and are not recalculated.
                    If NULA(veri_tablo2, 0, "a_fateh") = "E" Or NULA(veri_tablo2, 0, "a_fateh") = "e" Then
                        'kendi tablosuna alma
                        sql_cumle = ""
                        ' Apart from a_brmfiy and a_tutar, this statement binds the same values in
                        ' the same order as the mode-0 insert, so the two statements must be
                        ' changed together.
                        P.Clear() : sql_cumle = "INSERT INTO tbl_fatklm "
                        sql_cumle += " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2  ,a_isk3 , a_isk4 , a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
                        sql_cumle += "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4, a_durum, a_atar, a_itur, a_ino, a_kdvyuv,"
                        sql_cumle += "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_otvy, a_otvt, a_oivy, a_oivt, a_fatfiyat, a_slot1, a_slot2, a_slot3, a_slot4, a_slot5, a_xtur, a_xid, a_xsira,"
                        sql_cumle += "  a_asorti_id , a_asorti_mik, a_asorti_ack )"
                        sql_cumle += " VALUES ("
                        sql_cumle = sql_cumle & Prm(P, gctur) & ", "
                        sql_cumle = sql_cumle & Prm(P, Val(FTUR.Tag)) & ", "
                        sql_cumle = sql_cumle & Prm(P, Val(K_ID.Text)) & ", "
                        sql_cumle = sql_cumle & Prm(P, x) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "sirano")) & ", "
                        sql_cumle = sql_cumle & Prm(P, CLng(Val(KUL.KOD))) & ", "

                        sql_cumle = sql_cumle & Prm(P, TTAR.TR2UK(TextBox5.Text)) & ", "
                        sql_cumle = sql_cumle & Prm(P, Val(TextBox19.Tag)) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "sid")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "a_ambar_id")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "smik")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(veri_tablo2, 0, "a_fatfiyat")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "skdvo")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "tut_kdv")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko")) & ", "

                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko1")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko2")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko3")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko4")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sisko5")) & ", "


                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "tut_isk")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(veri_tablo2, 0, "a_fatfiyat") * NULD(XGrid1, x, "smik")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULA(veri_tablo2, 0, "a_ack")) & ", "
                        sql_cumle = sql_cumle & Prm(P, x) & ", "
                        sql_cumle += "1, "
                        sql_cumle += "0, "
                        sql_cumle += "0, "
                        sql_cumle += "0, "
                        sql_cumle = sql_cumle & Prm(P, sbelge_lot1) & ","
                        sql_cumle = sql_cumle & Prm(P, sbelge_lot2) & ","
                        sql_cumle = sql_cumle & Prm(P, sbelge_lot3) & ","
                        sql_cumle = sql_cumle & Prm(P, sbelge_lot4) & ","
                        sql_cumle = sql_cumle & Prm(P, sbelge_lot5) & ","
                        sql_cumle = sql_cumle & Prm(P, NULA(veri_tablo2, 0, "a_durum")) & ","
                        If IsDate(NULA(veri_tablo2, 0, "a_atar")) Then
                            sql_cumle = sql_cumle & Prm(P, TTAR.TR2UK(NULA(veri_tablo2, 0, "a_atar"))) & ", "
                        Else
                            sql_cumle = sql_cumle & Prm(P, TTAR.TR2UK(TextBox5.Text)) & ", "
                        End If
                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "itur")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "ino")) & ", "
                        sql_cumle = sql_cumle & Prm(P, Val(KDVT_YUV.Text)) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULA(XGrid1, x, "sabirim")) & ", "

                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sbrmcarp")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sbrmmik")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "sbrmfiy")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "otvy")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "otvt")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "oivy")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "oivt")) & ", "

                        sql_cumle = sql_cumle & Prm(P, NULD(XGrid1, x, "a_fatfiyat")) & ", "
                        sql_cumle = sql_cumle & Prm(P, lot1) & ","
                        sql_cumle = sql_cumle & Prm(P, lot2) & ","
                        sql_cumle = sql_cumle & Prm(P, lot3) & ","
                        sql_cumle = sql_cumle & Prm(P, lot4) & ","
                        sql_cumle = sql_cumle & Prm(P, lot5) & ","

                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "a_tur")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "a_id")) & ", "
                        sql_cumle = sql_cumle & Prm(P, NULN(XGrid1, x, "sira")) & " ,"
                        sql_cumle = sql_cumle & Prm(P, NULN(veri_tablo2, 0, "a_asorti_id")) & " ,"
                        sql_cumle = sql_cumle & Prm(P, NULN(veri_tablo2, 0, "a_asorti_mik")) & " ,"
                        sql_cumle = sql_cumle & Prm(P, aciklamas)
                        sql_cumle += " ) "
                        Global.SqlServer.Veritabani.Calistir(B_SQL, sql_cumle, P.ToArray())

                        ' Ksay1 counts only the mode-1 inserts; mode 0 never raises it.
                        Ksay1 = Ksay1 + 1
                    End If
                End If
            End If
        Next
        ' In mode 1, when no line carried an E or e flag, the user is warned and the print stops
        ' here. At that point tbl_fatklm holds nothing for this user and a_yazsay has already been
        ' raised.
        If Uzunluk = 1 And Ksay1 = 0 Then
            SORU("Uyarı", "Faturaya Yazdırılıcak Ürünler Seçilmemiş.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' Called only once all rows of this print are in tbl_fatklm, with the invoice type and id.
        kdv_matrahlari(Val(FTUR.Tag), Val(K_ID.Text))

        '*********************ADRES EKLE GÜNCELLE
        ' A purchase has no delivery address: the supplier's invoice address is printed.
        P.Clear() : sql_cumle = "SELECT a_id, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_fpkod, a_fulke, a_vn, a_vd"
        sql_cumle += " FROM " & KUL.tfrm & "cari"
        sql_cumle += " WHERE(a_id = " & Prm(P, Val(TextBox19.Tag)) & ")"
        Veri_Tablo = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())

        sql_cumle = ""
        ' Stamps the supplier's invoice address on every tbl_fatklm row of this user in one
        ' statement; a_adr_adi gets the fixed text Geçerli Adres.
        P.Clear() : sql_cumle = "UPDATE tbl_fatklm "
        sql_cumle += " SET "
        sql_cumle += " a_adr_adi    = N'Geçerli Adres', "
        sql_cumle += " a_adr_adres1 = " & Prm(P, NULA(Veri_Tablo, 0, "a_fadres1")) & ", "
        sql_cumle += " a_adr_adres2 = " & Prm(P, NULA(Veri_Tablo, 0, "a_fadres2")) & ", "
        sql_cumle += " a_adr_adres3 = " & Prm(P, NULA(Veri_Tablo, 0, "a_fadres3")) & ", "
        sql_cumle += " a_adr_tel    = " & Prm(P, NULA(Veri_Tablo, 0, "a_ftel")) & ", "
        sql_cumle += " a_adr_fax    = " & Prm(P, NULA(Veri_Tablo, 0, "a_ffax")) & ", "
        sql_cumle += " a_adr_gsm    = " & Prm(P, NULA(Veri_Tablo, 0, "a_fgsm")) & ", "
        sql_cumle += " a_adr_pkod   = " & Prm(P, NULA(Veri_Tablo, 0, "a_fpkod")) & ", "
        sql_cumle += " a_adr_ulke   = " & Prm(P, NULN(Veri_Tablo, 0, "a_fulke")) & " , "
        ' a_adr_ulke keeps the numeric country id, while a_adr_ulkes gets that id's a_adi from
        ' tbl_ULKE through VT_BILGI.
        sql_cumle += " a_adr_ulkes  = " & Prm(P, VT_BILGI("tbl_ULKE", "a_id", "a_adi", NULN(Veri_Tablo, 0, "a_fulke"))) & ", "
        sql_cumle += " a_adr_sehir  = " & Prm(P, NULA(Veri_Tablo, 0, "a_fsehir")) & ", "
        sql_cumle += " a_adr_email  = " & Prm(P, NULA(Veri_Tablo, 0, "a_femail")) & ", "
        sql_cumle += " a_adr_web    = " & Prm(P, NULA(Veri_Tablo, 0, "a_fweb")) & ", "
        sql_cumle += " a_adr_vdaire = " & Prm(P, NULA(Veri_Tablo, 0, "a_vd")) & ", "
        sql_cumle += " a_adr_vnosu  = " & Prm(P, NULA(Veri_Tablo, 0, "a_vn")) & " "
        sql_cumle += " WHERE (a_user = " & Prm(P, CLng(Val(KUL.KOD))) & ")"
        Global.SqlServer.Veritabani.Calistir(B_SQL, sql_cumle, P.ToArray())

        ' Sinif is created fresh on each click, so satir_birlestir is set only when CheckBox1 is
        ' ticked. Otherwise it keeps whatever value a new instance starts with.
        If CheckBox1.Checked = True Then
            Sinif.satir_birlestir = True
        End If
        ' Printer mode uses sfatyaz.bat when VAR_MI finds it and falls back to yaz.bat otherwise.
        ' Screen mode below always uses ekran.bat. Both pass the invoice type and id to
        ' Sinif.YAZDIR.
        If ComboBox13.Text = Sozlukde_Bul("Yazıcı", L_LISAN) Then
            If VAR_MI("sfatyaz.bat") = True Then
                Sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "sfatyaz.bat")
            Else
                Sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "yaz.bat")
            End If
        End If
        If ComboBox13.Text = Sozlukde_Bul("Ekran", L_LISAN) Then
            Sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "ekran.bat")
        End If

        ' The graphic report reads the posted header and detail tables directly, not tbl_fatklm.
        ' The mode-1 line filter does not apply here.
        If ComboBox13.Text = Sozlukde_Bul("Grafik", L_LISAN) Then
            '***BELGE BAŞLIK

            sql_cumle = ""
            ' Returns one row per detail line of this invoice. The header totals, tax summaries,
            ' supplier, cari_adres, stock and staff fields are repeated on every row.
            sql_cumle = "SELECT     " & vbCrLf
            sql_cumle += "    SM.a_bno AS BELGENO, " & vbCrLf
            sql_cumle += "    SM.a_vadetarihi AS VADETARIHI, " & vbCrLf
            sql_cumle += "    SM.a_ack AS BELGEACIKLAMA, " & vbCrLf
            sql_cumle += "    SM.a_tarih AS BELGETARIHI, " & vbCrLf
            ' a_tuttop is treated as the gross total here. The tax base is a_tuttop minus
            ' a_kdvtop, rounded to 2 places, and BELGETOPLAM adds a_isktop and a_kalisktop back
            ' onto that base. Example: a_tuttop 1180, a_kdvtop 180, a_isktop 50 and a_kalisktop 20
            ' give a base of 1000 and a BELGETOPLAM of 1070.
            sql_cumle += "    SM.a_isktop +   SM.a_kalisktop AS ISKONTOTOPLAMTUTAR, " & vbCrLf
            sql_cumle += "    ROUND(SM.a_tuttop - SM.a_kdvtop, 2) AS BELGEKDVMATRAHI, " & vbCrLf
            sql_cumle += "    ROUND(SM.a_tuttop - SM.a_kdvtop + SM.a_isktop + SM.a_kalisktop, 2) AS BELGETOPLAM, " & vbCrLf
            sql_cumle += "    SM.a_kdvtop AS BELGEKDVTUTARI, SM.a_tuttop AS GENELTOPLAM, " & vbCrLf
            sql_cumle += "    SM.a_kdvtevora AS TEVKIFATORAN, " & vbCrLf
            sql_cumle += "    SM.a_kdvtevtut AS TEVKIFATTUTARI," & vbCrLf
            sql_cumle += "    DVZ.a_kod AS DOVIZ, " & vbCrLf
            sql_cumle += "    DVZ.a_adi AS DOVIZADI," & vbCrLf
            '/////////////////DÖVİZLLİ İŞLENLER
            sql_cumle += "    SM.a_dkur AS DOVIZKUR ,  " & vbCrLf
            ' The currency columns divide the same figures by the header's a_dkur: with a_tuttop
            ' 1180 and a_dkur 29.5, DOVIZGENELTOPLAM is 40.
            sql_cumle += "    SM.a_isktop / SM.a_dkur AS DOVIZKALEMISKONTOTUTARI, " & vbCrLf
            sql_cumle += "    SM.a_kalisktop/ SM.a_dkur AS DOVIZALTISKONTOTUTAR, " & vbCrLf
            sql_cumle += "    ROUND(SM.a_tuttop - SM.a_kdvtop, 2)/ SM.a_dkur AS DOVIZBELGEKDVMATRAHI, " & vbCrLf
            sql_cumle += "    ROUND(SM.a_tuttop - SM.a_kdvtop + SM.a_isktop + SM.a_kalisktop, 2)/ SM.a_dkur AS DOVIZBELGETOPLAM, " & vbCrLf
            sql_cumle += "    SM.a_kdvtop/ SM.a_dkur AS DOVIZBELGEKDVTUTARI," & vbCrLf
            sql_cumle += "    SM.a_tuttop / SM.a_dkur AS DOVIZGENELTOPLAM, " & vbCrLf

            '////////KDV ÖZET
            '%0
            sql_cumle += "    0 AS KDVOZETORAN0,  " & vbCrLf
            ' Each of the four rates summarized (0, 1, 8 and 18) has two correlated subqueries
            ' over this invoice's stkhdet lines at that rate. One gives the rounded sum of
            ' a_kdvtut; the other gives the sum of a_tutar minus a_kdvtut, rounded line by line.
            ' ISNULL gives 0 when no line has that rate, and lines at any other rate appear in
            ' none of these columns. Example: a single 18% line with a_tutar 118 and a_kdvtut 18
            ' gives KDVOZETTUTAR18 of 18 and KDVOZETMATRAH18 of 100.
            sql_cumle += "    ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 0)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR0," & vbCrLf
            sql_cumle += "    ISNULL((SELECT MATRAH FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 0)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0) AS KDVOZETMATRAH0," & vbCrLf
            '////////KDV ÖZET
            '%1
            sql_cumle += "    1 AS KDVOZETORAN1,  " & vbCrLf
            sql_cumle += "    ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 1)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR1," & vbCrLf
            sql_cumle += "    ISNULL((SELECT MATRAH FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar  - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 1)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0)  AS KDVOZETMATRAH1," & vbCrLf
            sql_cumle += " " & vbCrLf
            '////////KDV ÖZET
            '%8
            sql_cumle += "    8 AS KDVOZETORAN8,  " & vbCrLf
            sql_cumle += "    ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 8)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR8," & vbCrLf
            sql_cumle += "    ISNULL((SELECT MATRAH FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 8)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0) AS KDVOZETMATRAH8," & vbCrLf
            '////////KDV ÖZET
            '%18
            sql_cumle += "    18 AS KDVOZETORAN18,  " & vbCrLf
            sql_cumle += "    ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 18)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR18," & vbCrLf
            sql_cumle += "    ISNULL((SELECT MATRAH FROM " & vbCrLf
            sql_cumle += "        (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut  , 2)) AS MATRAH" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "FROM " & KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 18)" & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0) AS KDVOZETMATRAH18," & vbCrLf
            sql_cumle += " " & vbCrLf
            ' IRSALIYELER lists every document whose lines point at this invoice, each as number,
            ' dash and date in style 104 (dd.mm.yyyy). FOR XML PATH joins the entries, each
            ' starting with a comma and a space. STUFF then swaps the first character, the leading
            ' comma, for a space, so the text begins with two spaces. Unlike the asorti query,
            ' this one does not exclude the invoice's own type.
            sql_cumle += "    STUFF( (SELECT ', ' + Stkhmass.a_bno + '-' + LEFT(CONVERT(VARCHAR,Stkhmass.a_tarih, 104), 10)   " & vbCrLf
            sql_cumle += "            FROM " & KUL.tper & "stkhdet as StkhDett INNER JOIN" & vbCrLf
            sql_cumle += "                 " & KUL.tper & "stkhmas as Stkhmass ON StkhDett.a_tur = Stkhmass.a_tur AND StkhDett.a_id = Stkhmass.a_id" & vbCrLf
            sql_cumle += "            WHERE     (StkhDett.a_fattur = SM.a_tur) AND (StkhDett.a_fatid = SM.a_id)" & vbCrLf
            sql_cumle += "            GROUP BY StkhDett.a_tur, StkhDett.a_id, Stkhmass.a_bno, Stkhmass.a_tarih FOR XML PATH('')) ,1,1,' ')   " & vbCrLf
            sql_cumle += "    as IRSALIYELER,  " & vbCrLf
            sql_cumle += "    CR.a_ftel as cariFattel," & vbCrLf
            sql_cumle += "    CR.a_kod AS CARIKOD, " & vbCrLf
            sql_cumle += "    CR.a_adi AS CARIADI, " & vbCrLf
            sql_cumle += "    CR.a_ilgili AS CARIYETKILI, " & vbCrLf
            sql_cumle += "    CR.a_unvan1 + CR.a_unvan2 AS CARIUNVAN, " & vbCrLf
            sql_cumle += "    CR.a_fadres1 AS CRFATURAADRES1, " & vbCrLf
            sql_cumle += "    CR.a_fadres2 AS CRFATURAADRES2, " & vbCrLf
            sql_cumle += "    CR.a_fadres3 AS CRFATURAADRES3, " & vbCrLf
            sql_cumle += "    CR.a_fsehir AS CRFATURASEHIR, " & vbCrLf
            sql_cumle += "    CR.a_vn AS VERGINO, " & vbCrLf
            sql_cumle += "    CR.a_vd AS VERGIDAIRESI, " & vbCrLf
            '/////////////////////CARI BAKİYE
            sql_cumle += "    ROUND(CR.a_bakiye, 2) AS CARIBAKIYE, " & vbCrLf
            sql_cumle += "    CR.a_bakiyetur AS CARIBAKIYETUR, " & vbCrLf
            ' The previous balance subtracts this invoice's total from the current balance when
            ' a_bakiyetur is B and adds it otherwise, then shows the absolute value. Example: type
            ' B, balance 500 and total 200 give 300, typed B because 300 is above zero. Type A,
            ' balance 100 and total 300 give 400, typed A because 400 is not below zero.
            sql_cumle += "    CASE WHEN CR.a_bakiyetur='B' THEN ABS(ROUND(CR.a_bakiye, 2) - SM.a_tuttop) " & vbCrLf
            sql_cumle += "    ELSE ABS(ROUND(CR.a_bakiye, 2) + SM.a_tuttop) END  AS ONCEKIBAKIYE, " & vbCrLf
            sql_cumle += "    CASE WHEN CR.a_bakiyetur='B' THEN " & vbCrLf
            sql_cumle += " " & vbTab & vbTab & "CASE WHEN  ROUND(CR.a_bakiye, 2)- SM.a_tuttop > 0 THEN 'B' ELSE 'A' END" & vbCrLf
            sql_cumle += "    ELSE CASE WHEN  ROUND(CR.a_bakiye, 2)+ SM.a_tuttop < 0 THEN 'B' ELSE 'A' END" & vbCrLf
            sql_cumle += "    END AS ONCEKIBAKIYETUR," & vbCrLf
            sql_cumle += "    a_fcari AS FATURACARI , SM.a_fadres1 AS FATURAADRES1, SM.a_fadres2 AS FATURAADRES2, SM.a_fvno AS FATURAVERGINO, SM.a_fvda AS FATURAVERGIDAIRESI, " & vbCrLf
            sql_cumle += "    CRADRES.a_adi AS SEVKADRESADI , CRADRES.a_adres1 AS SEVKADRES1, CRADRES.a_adres2 AS SEVKADRES2, CRADRES.a_adres3 AS SEVKADRES3," & vbCrLf
            sql_cumle += "    CRADRES.a_tel AS SEVKTEL, CRADRES.a_fax AS SEVKFAX , CRADRES.a_gsm SEVKGSM , CRADRES.a_pkod SEVKPKOD, CRADRES.a_sehir AS SEVKSEHIR ,  " & vbCrLf
            sql_cumle += "    CRADRES.a_vdaire AS SEVKVERGIDAIRE , CRADRES.a_vnosu AS SEVKVERGINO ," & vbCrLf
            sql_cumle += "    STK.a_id AS STOKID, " & vbCrLf
            sql_cumle += "    STK.a_reftip AS STOKTUR, " & vbCrLf
            sql_cumle += "    STK.a_kod AS STOKKODU, " & vbCrLf
            sql_cumle += "    STK.a_adi AS STOKADI, " & vbCrLf
            '////////////// Satır satış
            sql_cumle += "    SD.a_sbrmmik AS MIKTAR, " & vbCrLf
            sql_cumle += "    SD.a_sbrm AS BIRIM, " & vbCrLf
            sql_cumle += "    SD.a_sbrmfiy AS BFIYAT, " & vbCrLf
            sql_cumle += "    SD.a_kdv AS KDVORAN, " & vbCrLf
            sql_cumle += "    SD.a_kdvtut AS SATIRKDVTUTARI, " & vbCrLf
            sql_cumle += "    SD.a_isk AS ISK1, SD.a_isk1 AS ISK2, SD.a_isk2 AS ISK3, SD.a_isk3 AS ISK4, SD.a_isk4 AS ISK5, SD.a_isk5 AS ISK6, " & vbCrLf
            sql_cumle += "    SD.a_isktut AS SATIRISKONTOTUTAR, " & vbCrLf
            sql_cumle += "    SD.a_tutar AS SATIRTUTAR, " & vbCrLf
            sql_cumle += "    SD.a_ack AS SATIRACIKLAMA , " & vbCrLf
            '/////////////DÖVİZLİ ISLER
            sql_cumle += "    SD.a_brmfiy * SD.a_mik / SM.a_dkur AS DOVIZSATIRTUTAR, " & vbCrLf
            sql_cumle += "    SD.a_brmfiy / SM.a_dkur AS DOVIZBIRIMFIYAT," & vbCrLf
            sql_cumle += "    PRS.a_adi AS PERSONEL " & vbCrLf
            sql_cumle += " FROM " & vbCrLf
            ' Type 15 reads its header and lines from stkcmas and stkcdet instead of stkhmas and
            ' stkhdet; the joins that follow are shared by both.
            If Val(FTUR.Tag) = 15 Then
                sql_cumle += "    " & KUL.tper & "stkcmas AS SM INNER JOIN" & vbCrLf
                sql_cumle += "    " & KUL.tper & "stkcdet AS SD ON SM.a_tur = SD.a_fattur AND SM.a_id = SD.a_fatid INNER JOIN" & vbCrLf
            Else
                sql_cumle += "    " & KUL.tper & "stkhmas AS SM INNER JOIN" & vbCrLf
                sql_cumle += "    " & KUL.tper & "stkhdet AS SD ON SM.a_tur = SD.a_fattur AND SM.a_id = SD.a_fatid INNER JOIN" & vbCrLf
            End If

            ' The INNER joins drop any line whose supplier, stock or currency row is missing. The
            ' cari_adres row, matched on the header's a_adresid, and the staff row are optional
            ' and come back null when absent.
            sql_cumle += "    " & KUL.tfrm & "cari AS CR ON SM.a_cari_id = CR.a_id INNER JOIN" & vbCrLf
            sql_cumle += "    " & KUL.tfrm & "stok AS STK ON SD.a_stok_id = STK.a_id INNER JOIN" & vbCrLf
            sql_cumle += "    tbl_doviz AS DVZ ON SM.a_did = DVZ.a_id LEFT OUTER JOIN" & vbCrLf
            sql_cumle += "    " & KUL.tfrm & "cari_adres AS CRADRES ON CRADRES.a_id = SM.a_cari_id AND CRADRES.a_sira = SM.a_adresid " & vbCrLf
            sql_cumle += "    LEFT JOIN  " & KUL.tfrm & "personel AS PRS ON SD.a_perid=PRS.a_id" & vbCrLf
            sql_cumle += " " & vbCrLf
            sql_cumle += " " & vbCrLf

            ' P is not cleared before this statement, so it still holds the address update's
            ' fifteen values. These two values therefore take the names @P15 and @P16, and the
            ' whole list is passed on.
            sql_cumle += " WHERE     (SM.a_tur = " & Prm(P, Val(FTUR.Tag)) & ") AND (SM.a_id = " & Prm(P, Val(K_ID.Text)) & ") " & vbCrLf

            ' The same statement runs twice, giving the report two separate DataTables with
            ' identical rows: one for R_VERI and one for R_VERI1.
            Veri_Tablo = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())
            Veri_Tablo1 = Global.SqlServer.Veritabani.Tablo(B_SQL, sql_cumle, P.ToArray())

            Dim Frm As New FR_Goster
            Frm.R_TUR = "DATA1"
            ' The report file name is built from the type number, so type 17 opens
            ' r_fat_sat_17.frx.
            Frm.R_DOSYA = "r_fat_sat_" & Val(FTUR.Tag) & ".frx"

            Frm.R_VERI = Veri_Tablo
            Frm.R_VERI1 = Veri_Tablo1
            Frm.R_CariID = Val(TextBox19.Tag)
            Frm.R_SQL = ""
            Frm.MdiParent = F_ANA
            Frm.Show()

            FARE(Me, 0)
        End If

        If ComboBox13.Text = Sozlukde_Bul("Grafik Özel", L_LISAN) Then
            ' The custom graphic print receives the raw FTUR.Tag and K_ID.Text and runs as a modal
            ' dialog, so this method waits until it closes.
            Dim Frm As New A_GRPYAZDIR
            Frm.TUR = FTUR.Tag
            Frm.IDD = K_ID.Text
            Frm.ShowDialog()
        End If

        ' Only the user-defined mode reaches the report picker. Every other mode, including those
        ' already handled above, ends in the Else branch, which puts focus back on TextBox9.
        If ComboBox13.Text = Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then
            FARE(Me, 0)
            Dim X_Rapor_Sec As New Fr_rapor_Sec
            ' X_SINIF is the type plus 1000, so type 17 opens the picker with class 1017.
            X_Rapor_Sec.X_SINIF = Val(FTUR.Tag) + 1000
            X_Rapor_Sec.X_Tur = Val(FTUR.Tag)
            X_Rapor_Sec.X_Id = Val(K_ID.Text)
            X_Rapor_Sec.CariId = Val(TextBox19.Tag)
            X_Rapor_Sec.Show()
        Else
            TextBox9.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Leaves the open invoice and returns to the list. Up to three confirmations can stop it. Once
    ''' past them, the document is passed to Belge_Ac, the screen switches back to the first tab,
    ''' this invoice's print rows are removed, and the list is reloaded with its previous selection.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim Str As String = "", PR As New List(Of Object)
        Dim Table As New DataTable
        ' An existing document whose Button7 is still enabled gets the not-approved question, but
        ' only while parameter 088 is 0.
        If KKON.Text <> eyazdll4.X_YENI_KAYIT And Button7.Enabled = True Then
            If Val(eyazdll4.Parametre(-1, "088")) = 0 Then
                If eyazdll4.SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = eyazdll4.XL_Hayir Then
                    TextBox9.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' A new record that already has a nonzero K_ID asks before being left unsaved.
        If KKON.Text = eyazdll4.X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If eyazdll4.SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = eyazdll4.XL_Hayir Then
                TextBox9.Focus()
                Exit Sub
            End If
        End If

        ' An existing document with Button7 disabled is checked for printing. When its a_yazsay is
        ' 0 and parameter 004 equals XL_Evet, leaving asks for confirmation first.
        If KKON.Text <> eyazdll4.X_YENI_KAYIT And Button7.Enabled = False Then
            Str = ""

            PR.Clear() : Str = "SELECT a_tur, a_id, a_yazsay"
            Str += " FROM " & eyazdll4.KUL.tper & "stkhmas"
            Str += " WHERE (a_tur = " & Prm(PR, Val(FTUR.Tag)) & ") AND (a_id = " & Prm(PR, Val(K_ID.Text)) & ")"
            Table = Global.SqlServer.Veritabani.Tablo(B_SQL, Str, PR.ToArray())

            If eyazdll4.NULN(Table, 0, "a_yazsay") = 0 Then
                If eyazdll4.Parametre(-1, "004") = eyazdll4.XL_Evet Then
                    If eyazdll4.SORU("Uyarı", "Faturayı yazdırmadınız.  Çıkmak İstiyormusunuz ? ", "HE") = eyazdll4.XL_Hayir Then
                        TextBox9.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If


        ' Reached only after every question has been skipped or answered yes; the last argument is
        ' 0.
        eyazdll4.Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)

        tablo.Rows.Clear()

        ' TAB_IZIN is true only while the first tab is selected in code, and goes back to false
        ' right after.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TAB_IZIN = False
        GroupBox1.Visible = False
        GroupBox2.Visible = True

        Str = ""

        ' Removes only this invoice's tbl_fatklm rows for this user (type, id and user). Button23,
        ' by contrast, clears all of the user's rows before each print.
        PR.Clear() : Str = "DELETE FROM tbl_fatklm"
        Str += " WHERE (a_tur = " & Prm(PR, Val(FTUR.Tag)) & ") AND (a_id = " & Prm(PR, Val(K_ID.Text)) & ") AND (a_user = " & Prm(PR, CLng(Val(eyazdll4.KUL.KOD))) & ")"
        Global.SqlServer.Veritabani.Calistir(B_SQL, Str, PR.ToArray())
        Dim yyr As Integer = 0
        ' The grid's selected row is saved before Button2_Click runs and selected again
        ' afterwards. If reading it fails, row 0 is used; if restoring it fails, the error is
        ' ignored.
        Try
            yyr = DGV1.X_Secili_Satir
        Catch ex As Exception
            yyr = 0
        End Try
        Button2_Click(sender, e)
        Try
            DGV1.GridView1.ClearSelection()
            DGV1.X_Secili_Satir = yyr
            DGV1.Focus()
            DGV1.GridView1.SelectRow(yyr)
        Catch ex As Exception

        End Try
        ' toplam_bul runs after the list is reloaded and the row restored, and focus then goes
        ' back to DGV1.
        toplam_bul()

        DGV1.Focus()


    End Sub

    ''' <summary>"Girilecek Miktar Kadar Bas": the count typed, for each selected line, through the text label template (HIZ_BARKODBAS).</summary>
    Private Sub MenuItem32_Click(sender As Object, e As EventArgs) Handles MenuItem32.Click
        ' The typed count goes through Trim, Val and CLng. Cancel or non-numeric text gives 0 and
        ' nothing is printed, a negative number is skipped too, and 2.5 rounds to 2 while 3.5
        ' rounds to 4. A count above zero prints that many labels for each matching stock of each
        ' selected line.
        Dim ADET As Long = CLng(Val(Trim(InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1"))))
        If ADET > 0 Then HIZ_BARKODBAS(ADET)
    End Sub

    ''' <summary>"Faturadaki Miktar Kadar Bas": each selected line's own quantity of labels.</summary>
    Private Sub MenuItem31_Click(sender As Object, e As EventArgs) Handles MenuItem31.Click
        HIZ_BARKODBAS(0)
    End Sub

    ''' <summary>
    ''' The labels of the selected lines through a text template (.LDF) into out.txt and yaz.bat, as
    ''' the sales invoice prints them (FATURA_SAT.HIZ_BARKODBAS), on this invoice's lines (stkgdet).
    ''' </summary>
    Sub HIZ_BARKODBAS(ByVal Adet As Long)
        ' Works in four steps: choose and read the template, open out.txt, write one filled
        ' template per label for each selected grid row, then run yaz.bat. File number 1 is used
        ' first for the template and then for out.txt, so the template must be closed before
        ' out.txt is opened.
        Dim SS As String, PR As New List(Of Object), PT As New List(Of Object)
        Dim dsx As New DataTable
        Dim dsxl As New DataTable
        Dim P1, P2, LS, OneLine As String
        Dim J, K As Integer
        Dim SS1 As Integer = 0
        Dim ProdPath As String = ""
        Dim MK As Long = 0
        Dim TXM2 As String = ""
        Dim TXM As String = ""
        Dim SORA As New DataTable
        Dim J_ As Integer = 0
        Dim I As Integer = 0
        Dim dst As New DataTable
        Dim dirs As String
        Dim dgBarkod As New OpenFileDialog

        ' With no grid row selected, the user is warned and focus returns to the grid before any
        ' dialog opens.
        If XGrid1.GridView1.SelectedRowsCount = 0 Then SORU("Uyarı", "Barkodlanacak Fatura Satırları Seçilmemiştir.", "T") : XGrid1.Focus() : Exit Sub
        ' The working folder from before the dialog is restored after it, because the dialog may
        ' change it. out.txt and yaz.bat are named without a path, so they resolve against this
        ' folder.
        dirs = CurDir()
        dgBarkod.Filter = "E-Yaz Barkod Tasarımı (*.LDF)|*.LDF|Tüm Dosyalar (*.*)|*.*"
        dgBarkod.FilterIndex = 1
        If dgBarkod.ShowDialog() = Windows.Forms.DialogResult.OK Then ProdPath = dgBarkod.FileName.ToString()
        ChDir(dirs)
        If ProdPath = "" Then Exit Sub
        'Varsayılan barkod tasarım veri dosyasına okunuyor.
        Try
            ' The whole template is read into LS at once, using the file length from LOF. If the
            ' file cannot be opened or read, the method shows an error message and ends.
            FileOpen(1, ProdPath, OpenMode.Input)
            LS = InputString(1, CInt(LOF(1)))
            FileClose(1)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod tasarım dosyası açılamadı  ", L_LISAN) & ProdPath, "T")
            Exit Sub
        End Try

        Try
            ' OpenMode.Output creates out.txt or empties an existing one, so the file holds only
            ' this run's labels. If it cannot be opened, the method ends.
            FileOpen(1, "out.txt", OpenMode.Output)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod dosyası oluşturulamıyor  ", L_LISAN) & "out.txt", "T")
            Exit Sub
        End Try


        FARE(Me, 1)
        ' Rows are walked by index and only the selected ones are printed, in grid order.
        For K = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(K).Selected Then
                SS = ""
                ' The stock query joins stokdeg on the line's warehouse (a_ambid matched to the
                ' grid's a_ambar_id). A stock with no stokdeg row there yields no label, and
                ' a_deporaf comes from that warehouse row.
                PR.Clear() : SS = "SELECT Stok.a_id, Stok.a_kod, Stok.a_adi, Stok.a_aadi, Stok.a_birim, Stok.a_tur, Stok.a_ekod, Stok.a_eadi, Stok.a_okod, Stok.a_barkod, Stok.a_1birim, Stok.a_1brmcar, Stok.a_2birim, Stok.a_2brmcar, Stok.a_alkdvor, Stok.a_sakdvor, "
                SS = SS & " Stok.a_aisk, Stok.a_sisk, Stok.a_acik, Stok.a_giren, Stok.a_cikan, Stok.a_kalan, Stok.a_afiyat, Stok.a_sfiyat, Stok.a_flkul, Stok.a_afliste, Stok.a_sfliste, Stok.a_cuser, Stok.a_cdate, Stok.a_ctime, Stok.a_muser, Stok.a_mdate, "
                SS = SS & " Stok.a_mtime, Stok.a_bloke, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_aon, Stok.a_son, Stok.a_afkurid, Stok.a_sfkurid, Stok.a_fcarp, Stok.a_yazar, Stok.a_yayinevi, Stok.a_malim, Stok.a_muretim_giris, "
                SS = SS & " Stok.a_malim_iade, Stok.a_mdiger_giris, Stok.a_malim_indirim, Stok.a_msatis, Stok.a_msarf, Stok.a_mfire, Stok.a_msatis_iade, Stok.a_msatis_indirim, Stok.a_mdiger_cikis, Stok.a_otvid, Stok.a_kresim, Stok.a_bresim, "
                SS = SS & " Stok.a_ofiyat1, Stok.a_ofiyat2, Stok.a_ofiyat3, Stok.a_ofiyat4, Stok.a_ofiyat5, Stok.a_ofiyat6, Stok.a_ofkurid1, Stok.a_ofkurid2, Stok.a_ofkurid3, Stok.a_ofkurid4, Stok.a_ofkurid5, Stok.a_ofkurid6, Stok.a_puan, Stok.a_tplu, "
                SS = SS & " Stok.a_ykasa, Stok.a_bartip, Stok.a_marka, Stok.a_model, Stok.a_raf, Stok.a_grup4, Stok.a_grup5, Stok.a_grup6, Stok.a_intpfiyat, Stok.a_intvfiyat, Stok.a_akpas, Stok.a_pesfkurid, Stok.a_vadfkurid, Stok.a_mailkgilkc, "
                SS = SS & " Stok.a_mailkgilkctar, Stok.a_masongilkc, Stok.a_masongilkctar, Stok.a_mayuragort, Stok.a_mayuragorttar, Stok.a_1brmbar, Stok.a_1brmfiy, Stok.a_1brmkurid, Stok.a_2brmbar, Stok.a_2brmfiy, Stok.a_2brmkurid, Stok.a_bilgi1, "
                SS = SS & " Stok.a_bilgi2, Stok.a_bilgi3, Stok.a_bilgi4, Stok.a_bilgi5, Stok.a_bilgi6, Stok.a_bilgi7, Stok.a_bilgi8, Stok.a_bilgi9, Stok.a_bilgi10, Stok.a_bilgi11, Stok.a_bilgi12, Stok.a_bilgi13, Stok.a_bilgi14, Stok.a_bilgi15, Stok.a_bilgi16, "
                SS = SS & " Stok.a_bilgi17, Stok.a_bilgi18, Stok.a_bilgi19, Stok.a_bilgi20, Depo.a_Raf AS a_deporaf"
                SS = SS & " FROM " & KUL.tfrm & "stok  AS Stok INNER JOIN"
                SS = SS & " " & KUL.tfrm & "stokdeg AS Depo ON Stok.a_id = Depo.a_id"
                SS = SS & " WHERE  (Depo.a_ambid = " & Prm(PR, NULN(XGrid1, K, "a_ambar_id")) & ")"
                ' For a stock whose a_reftip is A, the labels are printed for its component
                ' stocks. The stkgdet lines of this invoice whose a_refsira equals this row's sira
                ' supply the stock ids for an IN list.
                If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(NULN(XGrid1, K, "sid"))) = "A" Then          'Alt Birim Faturadan Geldiyse alt birimde yazdır
                    TXM = ""
                    PT.Clear() : TXM = "SELECT    a_stok_id"
                    TXM += " FROM " & KUL.tper & "stkgdet"
                    TXM += " WHERE (a_refsira = " & Prm(PT, NULN(XGrid1, K, "sira")) & ")"           'faturadan geliyorsan siparişe aktarılmamış olması gerekiyor
                    TXM = TXM + " AND a_tur=" & Prm(PT, Val(FTUR.Tag)) & " AND a_id=" & Prm(PT, Val(K_ID.Text))
                    SORA = Global.SqlServer.Veritabani.Tablo(B_SQL, TXM, PT.ToArray())
                    TXM2 = ""
                    For J_ = 0 To SORA.Rows.Count - 1
                        ' The ids are bound through PR rather than PT because they belong to the
                        ' SS statement; PT carries only the lookup's own three values. Their names
                        ' continue after SS's warehouse parameter, so three components get @P1,
                        ' @P2 and @P3.
                        TXM2 += " " & Prm(PR, NULN(SORA, J_, "a_stok_id"))
                        If J_ <> SORA.Rows.Count - 1 Then TXM2 += ","
                    Next
                    SS = SS & " AND Stok.a_id IN( " & TXM2 & ") "
                Else                                                                       'Müşteri Fiyat Listesinden Gelenin reftipi "F"
                    SS = SS & " AND Stok.a_id = " & Prm(PR, NULN(XGrid1, K, "sid")) & " "
                End If
                dsx = Global.SqlServer.Veritabani.Tablo(B_SQL, SS, PR.ToArray())

                ' One pass runs per stock row returned. Several component stocks, or a stock with
                ' several stokdeg rows at that warehouse, give several passes, each with its own
                ' label count.
                For I = 0 To dsx.Rows.Count - 1             'aynı üründen onlarcası varsa

                    ' With Adet 0, the count is the a_sbrmmik of this invoice's stkgdet line for
                    ' that stock, taken from the first row when several lines share the stock, and
                    ' converted with CLng (4.5 becomes 4, 5.5 becomes 6). A count of 0 prints
                    ' nothing. Any other Adet is used as given for every stock.
                    If Adet = 0 Then
                        SS = ""
                        PR.Clear() : SS = "SELECT a_sbrmmik"
                        SS = SS & " FROM " & KUL.tper & "stkgdet"
                        SS = SS & " WHERE a_tur=" & Prm(PR, Val(FTUR.Tag)) & " AND a_id=" & Prm(PR, Val(K_ID.Text))
                        SS = SS & " AND a_stok_id=" & Prm(PR, NULN(dsx, I, "a_id"))
                        dst = Global.SqlServer.Veritabani.Tablo(B_SQL, SS, PR.ToArray())
                        MK = CLng(NULD(dst, 0, "a_sbrmmik"))
                    Else
                        MK = Adet
                    End If


                    ' Each label starts again from the full template LS, so replacements never
                    ' carry over from one label to the next.
                    For J = 1 To CInt(MK)                             'istenen bar.miktarı
                        P1 = LS
                        ' P2 is the sale price times 1,000,000 and OneLine is the price itself,
                        ' both formatted with two decimals; every comma in the formatted text then
                        ' becomes a space. Where the group separator is a comma, a price of 12.5
                        ' gives P2 of 12 500 000.00 and OneLine of 12.50. They fill @a_tl and
                        ' @a_ytl.
                        P2 = Format(NULD(dsx, I, "a_sfiyat") * 1000000, "###,##0.00")
                        OneLine = Format(NULD(dsx, I, "a_sfiyat"), "###,##0.00")

                        P2 = P2.Replace(",", " ")
                        OneLine = OneLine.Replace(",", " ")

                        ' Each @name placeholder is swapped with String.Replace, which replaces
                        ' every occurrence; a placeholder missing from the template is simply not
                        ' found. Prices go through the two-decimal format, other fields go in as
                        ' text, and @a_kadet takes the grid line's smik.
                        P1 = P1.Replace("@a_id", NULA(dsx, I, "a_id"))
                        P1 = P1.Replace("@a_kod", NULA(dsx, I, "a_kod"))
                        P1 = P1.Replace("@a_adi", NULA(dsx, I, "a_adi"))
                        P1 = P1.Replace("@a_aadi", NULA(dsx, I, "a_aadi"))
                        P1 = P1.Replace("@a_birim", NULA(dsx, I, "a_birim"))
                        P1 = P1.Replace("@a_tur", NULA(dsx, I, "a_tur"))
                        P1 = P1.Replace("@a_ekod", NULA(dsx, I, "a_ekod"))
                        P1 = P1.Replace("@a_eadi", NULA(dsx, I, "a_eadi"))
                        P1 = P1.Replace("@a_okod", NULA(dsx, I, "a_okod"))
                        P1 = P1.Replace("@a_barkod", NULA(dsx, I, "a_barkod"))
                        P1 = P1.Replace("@a_1birim", NULA(dsx, I, "a_1birim"))
                        P1 = P1.Replace("@a_1brmcar", NULA(dsx, I, "a_1brmcar"))
                        P1 = P1.Replace("@a_2birim", NULA(dsx, I, "a_2birim"))
                        P1 = P1.Replace("@a_2brmcar", NULA(dsx, I, "a_2brmcar"))
                        P1 = P1.Replace("@a_alkdvor", NULA(dsx, I, "a_alkdvor"))
                        P1 = P1.Replace("@a_sakdvor", NULA(dsx, I, "a_sakdvor"))
                        P1 = P1.Replace("@a_aisk", NULA(dsx, I, "a_aisk"))
                        P1 = P1.Replace("@a_sisk", NULA(dsx, I, "a_sisk"))
                        P1 = P1.Replace("@a_acik", NULA(dsx, I, "a_acik"))
                        P1 = P1.Replace("@a_giren", NULA(dsx, I, "a_giren"))
                        P1 = P1.Replace("@a_cikan", NULA(dsx, I, "a_cikan"))
                        P1 = P1.Replace("@a_kalan", NULA(dsx, I, "a_kalan"))
                        P1 = P1.Replace("@a_afiyat", Format(NULD(dsx, I, "a_afiyat"), "###,##0.00"))
                        P1 = P1.Replace("@a_sfiyat", Format(NULD(dsx, I, "a_sfiyat"), "###,##0.00"))
                        P1 = P1.Replace("@a_tl", P2.ToString)
                        P1 = P1.Replace("@a_ytl", OneLine.ToString)
                        P1 = P1.Replace("@a_grup1", NULA(dsx, I, "a_grup1"))
                        P1 = P1.Replace("@a_grup2", NULA(dsx, I, "a_grup2"))
                        P1 = P1.Replace("@a_grup3", NULA(dsx, I, "a_grup3"))
                        P1 = P1.Replace("@a_kresim", NULA(dsx, I, "a_kresim"))
                        P1 = P1.Replace("@a_bresim", NULA(dsx, I, "a_bresim"))
                        P1 = P1.Replace("@a_tarih", TTAR.TARIH)
                        P1 = P1.Replace("@a_saat", TTAR.SAAT)
                        P1 = P1.Replace("@a_kadet", NULN(XGrid1, K, "smik"))

                        P1 = P1.Replace("@a_ofiyat1", Format(NULD(dsx, I, "a_ofiyat1"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat2", Format(NULD(dsx, I, "a_ofiyat2"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat3", Format(NULD(dsx, I, "a_ofiyat3"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat4", Format(NULD(dsx, I, "a_ofiyat4"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat5", Format(NULD(dsx, I, "a_ofiyat5"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat6", Format(NULD(dsx, I, "a_ofiyat6"), "###,##0.00"))

                        P1 = P1.Replace("@a_ofkurid1", NULA(dsx, I, "a_ofkurid1"))
                        P1 = P1.Replace("@a_ofkurid2", NULA(dsx, I, "a_ofkurid2"))
                        P1 = P1.Replace("@a_ofkurid3", NULA(dsx, I, "a_ofkurid3"))
                        P1 = P1.Replace("@a_ofkurid4", NULA(dsx, I, "a_ofkurid4"))
                        P1 = P1.Replace("@a_ofkurid5", NULA(dsx, I, "a_ofkurid5"))
                        P1 = P1.Replace("@a_ofkurid6", NULA(dsx, I, "a_ofkurid6"))

                        P1 = P1.Replace("@a_puan", NULA(dsx, I, "a_puan"))
                        P1 = P1.Replace("@a_tplu", NULA(dsx, I, "a_tplu"))
                        P1 = P1.Replace("@a_ykasa", NULA(dsx, I, "a_ykasa"))
                        P1 = P1.Replace("@a_bartip", NULA(dsx, I, "a_bartip"))
                        P1 = P1.Replace("@a_marka", NULA(dsx, I, "a_marka"))
                        P1 = P1.Replace("@a_model", NULA(dsx, I, "a_model"))
                        P1 = P1.Replace("@a_raf", NULA(dsx, I, "a_raf"))
                        P1 = P1.Replace("@a_deporaf", NULA(dsx, I, "a_deporaf"))

                        P1 = P1.Replace("@a_grup4", NULA(dsx, I, "a_grup4"))
                        P1 = P1.Replace("@a_grup5", NULA(dsx, I, "a_grup5"))
                        P1 = P1.Replace("@a_grup6", NULA(dsx, I, "a_grup6"))
                        P1 = P1.Replace("@a_intpfiyat", NULA(dsx, I, "a_intpfiyat"))
                        P1 = P1.Replace("@a_intvfiyat", NULA(dsx, I, "a_intvfiyat"))
                        P1 = P1.Replace("@a_akpas", NULA(dsx, I, "a_akpas"))
                        P1 = P1.Replace("@a_pesfkurid", NULA(dsx, I, "a_pesfkurid"))
                        P1 = P1.Replace("@a_vadfkurid", NULA(dsx, I, "a_vadfkurid"))
                        ' Replace also matches a placeholder that is the start of a longer one, so
                        ' each name ending in tar is replaced before its shorter stem. Replacing
                        ' @a_mailkgilkc first would turn @a_mailkgilkctar into the stem's value
                        ' followed by tar.
                        P1 = P1.Replace("@a_mailkgilkctar", NULA(dsx, I, "a_mailkgilkctar"))
                        P1 = P1.Replace("@a_mailkgilkc", NULA(dsx, I, "a_mailkgilkc"))
                        P1 = P1.Replace("@a_masongilkctar", NULA(dsx, I, "a_masongilkctar"))
                        P1 = P1.Replace("@a_masongilkc", NULA(dsx, I, "a_masongilkc"))
                        P1 = P1.Replace("@a_mayuragorttar", NULA(dsx, I, "a_mayuragorttar"))
                        P1 = P1.Replace("@a_mayuragort", NULA(dsx, I, "a_mayuragort"))
                        P1 = P1.Replace("@a_1brmbar", NULA(dsx, I, "a_1brmbar"))
                        P1 = P1.Replace("@a_1brmfiy", NULA(dsx, I, "a_1brmfiy"))
                        P1 = P1.Replace("@a_1brmkurid", NULA(dsx, I, "a_1brmkurid"))
                        P1 = P1.Replace("@a_2brmbar", NULA(dsx, I, "a_2brmbar"))
                        P1 = P1.Replace("@a_2brmfiy", NULA(dsx, I, "a_2brmfiy"))
                        P1 = P1.Replace("@a_2brmkurid", NULA(dsx, I, "a_2brmkurid"))

                        SS = ""
                        ' Lots are read for each label from stokparti, using the grid line's
                        ' source row (itur, ino, sira) and stock id. They fill numbered
                        ' placeholders starting from 1: @lot1, @lotgir1 and @lotcik1 take the
                        ' first lot's number, in quantity and out quantity. Numbered placeholders
                        ' beyond the lots found stay in the text as written.
                        PR.Clear() : SS = "SELECT a_lotno, a_sonkultar, a_giren, a_cikan"
                        SS = SS & " FROM " & KUL.tfrm & "stokparti"
                        SS += " WHERE "
                        SS = SS & " (a_tur = " & Prm(PR, NULN(XGrid1, K, "itur")) & ") AND "
                        SS = SS & " (a_id = " & Prm(PR, NULN(XGrid1, K, "ino")) & ") AND "
                        SS = SS & " (a_sira = " & Prm(PR, NULN(XGrid1, K, "sira")) & ") AND "
                        SS = SS & " (a_stok_id = " & Prm(PR, NULN(XGrid1, K, "sid")) & ")"
                        dsxl = Global.SqlServer.Veritabani.Tablo(B_SQL, SS, PR.ToArray())
                        For SS1 = 0 To dsxl.Rows.Count - 1
                            P1 = P1.Replace("@lot" & (SS1 + 1), NULA(dsxl, SS1, "a_lotno"))
                            P1 = P1.Replace("@lotgir" & (SS1 + 1), NULA(dsxl, SS1, "a_giren"))
                            P1 = P1.Replace("@lotcik" & (SS1 + 1), NULA(dsxl, SS1, "a_cikan"))
                        Next SS1
                        ' TURK runs on the filled template before it is written, and Print adds
                        ' the label followed by CR LF.
                        P1 = TURK(P1, 0)
                        Print(1, P1 & vbCrLf)
                    Next J
                Next I

            End If
        Next K
        FileClose(1)
        ' Shell starts yaz.bat hidden, with out.txt as its argument, and does not wait, so the
        ' closing message can appear while the batch is still running. out.txt has to be closed
        ' before this point, which the FileClose just above does.
        Shell("yaz.bat out.txt", AppWinStyle.Hide, False)
        FARE(Me, 0)
        SORU("Bilgi", "Barkodlar yazdırılıyor. ", "T")
    End Sub

    ''' <summary>Adds a value to a statement's parameters (name, value, ...) and gives its name: @P0, @P1, ...</summary>
    Private Shared Function Prm(ByVal Liste As List(Of Object), ByVal Deger As Object) As String
        ' Liste holds names and values in turns, so Count \ 2 is the number of values already
        ' added: a call on a list of 4 entries gives @P2. Because the function is Shared and takes
        ' the list as an argument, separate lists such as P, PR and PT each number their own
        ' names, and a list starts again at @P0 only after Clear.
        Dim Ad As String = "@P" & (Liste.Count \ 2)
        Liste.Add(Ad) : Liste.Add(Deger)
        Return Ad
    End Function
End Class
