' Handles the print button of the invoice form. It first checks that the document has been
' approved and asks before reprinting, then raises the stored print count. It then rebuilds this
' user's staging rows in tbl_fatklm from the grid lines, together with lot numbers, linked
' delivery-note references and an optional assortment table, and fills a delivery address into
' every staged row. Finally it hands the document to one output path chosen by the translated text
' in ComboBox13. The "Kare Barkod" choice is the exception: it skips staging and shows a barcode
' report at once.
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT
    ''' <summary>
    ''' The steps run in a fixed order: approval check, barcode shortcut, saving the chosen mode,
    ''' print-count prompt and update, lot and delivery-note strings, staging insert, address
    ''' update, output dispatch. The staged rows and the Sinif settings must exist before any output
    ''' branch runs.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        ' Holds the value of parameter "026", read further down. A value of 0 stages every stock
        ' line, 1 stages only lines flagged for the invoice, and any other value stages nothing.
        Dim Uzunluk As Long = 0.0
        Dim Sinif As New sinifmatbu
        Dim sql_cumle As String = ""
        Dim Veri_Tablo As New DataTable
        Dim Veri_Tablo1 As New DataTable
        Dim veri_tablo2 As New DataTable
        Dim Veri_Tablo3 As New DataTable
        Dim Tok_Tablo As New DataTable
        Dim TOPLAM4 As Long
        Dim x As Integer = 0
        ' Counts the rows staged under parameter mode 1. If it is still zero after the loop,
        ' printing stops with a warning.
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
        ' Integer assignment of a division, so Visual Basic rounds half to even. For example, 25
        ' rows gives 2.5, which becomes 2, and 35 rows gives 3.5, which becomes 4.
        Dim satir_sayisi As Integer = XGrid1.Rows.Count / 10

        ' The upper bound is satir_sayisi, so the array holds satir_sayisi + 1 entries, indexed 0
        ' through satir_sayisi. The fill loop further down walks that same range.
        Dim kbarkod(satir_sayisi) As String

        ' An in-memory table passed to the square-barcode report as its second data source. Each
        ' row holds an index and the barcode text built by KareBarkodOlustur.
        Dim karebarkod_tablo As New DataTable
        karebarkod_tablo.Columns.Add("a_id", GetType(String))
        karebarkod_tablo.Columns.Add("a_barkod", GetType(String))

        Dim aciklamas As String = ""
        ' Direction code written into a_gc of every staged row: "C" or "G", depending on the
        ' document type. The Case Else branch below leaves it as an empty string.
        Dim gctur As String = ""
        Dim evrakadi As String

        ' When a currency is selected, its code and its a_abrm field are stored on the sinifmatbu
        ' instance. The later Sinif.YAZDIR calls run on that same instance. With no currency
        ' selected, both properties keep their defaults.
        If Val(ComboBox25.SelectedValue) <> 0 Then
            sql_cumle = ""
            sql_cumle = "SELECT a_id, a_kod, a_adi, a_abrm, a_bsay, a_tur, a_sd, a_cuser, a_muser, a_bloke "
            sql_cumle += " FROM tbl_doviz"
            sql_cumle += " WHERE a_id = " & Val(ComboBox25.SelectedValue)
            Veri_Tablo = SQL_TABLO(sql_cumle, "T", False, False, False)
            Sinif.Dov_Adi = NULA(Veri_Tablo, 0, "a_kod")
            Sinif.Dov_Krs = NULA(Veri_Tablo, 0, "a_abrm")
        End If


        ' FTUR.Tag is the document type. Each case sets the list title and the C/G direction.
        ' Types 12 and 13 (returns sent) are "G", while type 20 (a received return) is "C", so
        ' direction does not simply follow sales versus purchases.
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
            ' Unlisted types get a title but no direction code, so gctur stays empty in the staged
            ' rows.
            Case Else

                evrakadi = "Alınan Ürünlerin Listesi"
        End Select
        ' When the save button still shows the approval caption, the document has not been
        ' approved. Nothing is counted or staged, and focus goes back to TextBox9.
        If BFis_Kaydet.Text = XL_ONAYLA Then
            SORU("Uyarı", "Onaylanmamış Belge Yazdırılamaz. ", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        ' Barcode mode works only from the grid's current data source and the firm record. It
        ' returns before the mode is saved, the print count is raised or tbl_fatklm is touched.
        If ComboBox13.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then

            Veri_Tablo = XGrid1.DataSource
            KareBarkodOlustur(kbarkod, Veri_Tablo)

            ' Adds one row per array slot, 0 through satir_sayisi inclusive, so the table has as
            ' many rows as kbarkod has elements.
            For x = 0 To satir_sayisi
                karebarkod_tablo.Rows.Add(x, kbarkod(x))
            Next

            '*****************BELGE SATIRLARI*****************
            sql_cumle = ""
            ' Loads the logged-in firm's own header data (name, contact, address, phone, tax
            ' office) as the main data source of the barcode report.
            sql_cumle = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            sql_cumle += " FROM tbl_firma"
            sql_cumle += " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
            Veri_Tablo = SQL_TABLO(sql_cumle, "T", False, False, False)

            Dim Frm As New FR_Goster
            Frm.R_TUR = "DATA1"
            Frm.R_VERI = Veri_Tablo
            Frm.R_VERI1 = karebarkod_tablo
            Frm.R_DOSYA = "r_karebarkod.frx"
            Frm.R_SQL = ""
            Frm.MdiParent = F_ANA
            Frm.Show()

            ' Stops here so none of the invoice staging or output steps below run for barcode
            ' mode.
            Exit Sub
        End If
        Dim Kul_Frm As New Kul_Param
        ' Passes the chosen output-mode text, together with the user code and the
        ' "SATFAT_Yazdir"/"SATFAT" keys, to Kul_Param.Ekle_Guncelle. This happens before the
        ' reprint prompt, so it is stored even if the user then cancels.
        Kul_Frm.Ekle_Guncelle(Val(KUL.KOD), "SATFAT_Yazdir", "SATFAT", ComboBox13.Text, 0, 0, "")

        '************************YAZDIRILMA SAYISI TESPIT EDIYORUM*********************
        sql_cumle = ""
        ' KUL.tper is a prefix concatenated to the table name. The header row is found by document
        ' type plus the id in K_ID.
        sql_cumle = "SELECT a_tur, a_id, a_yazsay"
        sql_cumle += " FROM " & KUL.tper & "stkhmas"
        sql_cumle += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        Veri_Tablo = SQL_TABLO(sql_cumle, "T", False, False, False)

        ' A positive a_yazsay means the invoice was printed before. The prompt shows that count,
        ' and answering "no" leaves both the count and the staging table untouched.
        If NULN(Veri_Tablo, 0, "a_yazsay") > 0 Then
            If SORU("Uyarı", Sozlukde_Bul("Fatura ", L_LISAN) & NULN(Veri_Tablo, 0, "a_yazsay") & Sozlukde_Bul(" kez yazdırılmış. Tekrar Yazdırılsın mı ? ", L_LISAN), "HE") = XL_Hayir Then
                TextBox9.Focus()
                Exit Sub
            End If
        End If
        ' Writes the count read above plus one. For example, a stored 2 triggers the prompt "2
        ' kez" and, if confirmed, becomes 3. This runs before the later "no selected lines" check,
        ' so that exit still leaves the count raised.
        sql_cumle = "Update " & KUL.tper & "stkhmas"
        sql_cumle += " SET a_yazsay = " & NULN(Veri_Tablo, 0, "a_yazsay") + 1
        sql_cumle += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        SQL_KOS(sql_cumle, False)


        '****************************************************************************
        lot1 = ""
        lot2 = ""
        lot3 = ""
        lot4 = ""
        lot5 = ""

        ' Loads every lot record stored for this document type and id. Their lot numbers are
        ' packed into five text fields, written to a_slot1 through a_slot5 of each staged row.
        sql_cumle = "SELECT a_tur, a_id, a_sira, a_stok_id, a_lotno, a_giren, a_cikan, a_sonkultar, a_cari_id, a_depo_id, a_tarih, a_b1, a_b2, a_b3, a_b4, a_b5"
        sql_cumle += " FROM " & KUL.tfrm & "stokparti"
        sql_cumle += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        stkcparti = SQL_TABLO(sql_cumle, "T", False, False, False)


        ' Fills the five lot strings in turn. Each lot number goes into the first string whose
        ' current length plus the lot number's length is under 79; the comma added in front is not
        ' counted. For example, lot1 at 70 characters with a 9-character lot gives 79, which is
        ' not under 79, so the lot goes to lot2. A lot that fits none of the five is left out.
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

        ' Every appended entry starts with a comma, so each non-empty string begins with one. This
        ' strips only that first character, leaving the inner separators.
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
        ' Finds delivery documents of another type whose detail lines point to this invoice
        ' through a_fattur/a_fatid. Grouping by code, number and date returns each linked document
        ' once, however many of its lines belong to the invoice.
        sql_cumle = "SELECT stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
        sql_cumle += " FROM "
        sql_cumle += " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        sql_cumle += " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
        sql_cumle += " WHERE "
        sql_cumle += " (stkhdet.a_tur <> " & Val(FTUR.Tag) & ") "
        sql_cumle += " AND (stkhdet.a_fattur = " & Val(FTUR.Tag) & ") "
        sql_cumle += " AND (stkhdet.a_fatid = " & Val(K_ID.Text) & ")"
        sql_cumle += " GROUP BY  stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
        asorti = SQL_TABLO(sql_cumle, "T", False, False, False)


        ' Unlike the lot loop, this tests only the current length before appending. A string just
        ' under 80 characters still takes a whole entry and can go past 80. Each entry is the
        ' formatted date, a dash, and the document number left-aligned by Yasla to width 10.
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
        ' TextBox3 text is joined onto the first reference string with no separator. If no
        ' delivery document was found, the first field holds only that text.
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

        ' Read after the reference strings are built and before the staging loop, which branches
        ' on it.
        Uzunluk = Val(Parametre(-1, "026"))


        '******************ONCEKI YAZDIRMALARDAN KALMIŞ ÜRÜNLERI SILIYORUM*******************
        sql_cumle = ""
        ' Staging rows are keyed only by user code, so rows left from this user's previous print
        ' are cleared first. Without this, the new rows would mix with the old ones, and the
        ' address update below would touch both.
        sql_cumle = "DELETE FROM tbl_fatklm"
        sql_cumle += " WHERE (a_user = " & KUL.KOD & ")"
        SQL_KOS(sql_cumle, False)
        '****************ÜRÜNLERİ NORMAL STOKTAN TOPLUYORUM VE GRIDE EKL*********************************
        For x = 0 To XGrid1.Rows.Count - 1
            ' Grid lines with a zero stock id are neither staged nor counted.
            If NULN(XGrid1, x, "sid") <> 0 Then
                sql_cumle = ""
                ' Reads the matching stkcdet line, found by the grid's itur, ino and sira values.
                ' It supplies the description, status, a_atar date, the invoice flag a_fateh, the
                ' invoice price and the assortment fields used in both insert branches.
                sql_cumle += " SELECT a_durum, a_atar, a_ack, a_fateh, a_fatfiyat, a_asorti_id , a_asorti_mik"
                sql_cumle += " FROM " & KUL.tper & "stkcdet "
                sql_cumle += " WHERE (a_tur = " & NULN(XGrid1, x, "itur") & ") AND (a_id = " & NULN(XGrid1, x, "ino") & ") AND (a_sira = " & NULN(XGrid1, x, "sira") & ")"
                veri_tablo2 = SQL_TABLO(sql_cumle)
                ' For assortment lines (a_reftip "A"), the lines of this invoice whose a_refsira
                ' equals the grid line's sira are listed as a fixed-width text table. Every other
                ' line gets an empty text.
                If XGrid1.X_NULA(x, "a_reftip") = "A" Then
                    aciklamas = ""
                    sql_cumle = ""
                    sql_cumle = "SELECT  Det.a_stok_id, stok.a_adi, Det.a_mik, stok.a_kavala, stok.a_beden, Det.a_asorti_id, Det.a_refsira, stok.a_birim, Renk.a_adi AS a_renk"
                    sql_cumle += "  FROM   " & KUL.tper & "stkhdet AS Det INNER JOIN"
                    sql_cumle += "  " & KUL.tfrm & "stok AS stok ON Det.a_stok_id = stok.a_id LEFT OUTER JOIN"
                    sql_cumle += "  " & KUL.tfrm & "stokrenk AS Renk ON stok.a_renkid = Renk.a_id"
                    sql_cumle += "  WHERE  (Det.a_tur = " & Val(FTUR.Tag) & ") AND (Det.a_id = " & Val(K_ID.Text) & ") AND (Det.a_refsira = " & NULN(XGrid1, x, "sira") & ")"
                    Tok_Tablo = SQL_TABLO(sql_cumle, "T", False, False, False)
                    If Tok_Tablo.Rows.Count <> 0 Then
                        Dim Y As Integer = 0
                        ' Column widths are 25, 25, 25, 15 and 10, so each header or data line is
                        ' 100 characters plus CRLF. Kavala and quantity are right-aligned; the
                        ' other columns are left-aligned.
                        aciklamas = Yasla(Sozlukde_Bul("Renk", L_LISAN), 25, "SOL")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Beden", L_LISAN), 25, "SOL")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Kavala", L_LISAN), 25, "SAG")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Miktar", L_LISAN), 15, "SAG")
                        aciklamas = aciklamas & Yasla(Sozlukde_Bul("Birim", L_LISAN), 10, "SOL")
                        aciklamas = aciklamas & vbCrLf
                        ' The header is built only when at least one assortment line exists, so an
                        ' "A" line with no matches also stores an empty text.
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
                    aciklamas = ""
                End If


                ' Mode 0 stages every line with a stock id. Unit price and amount come straight
                ' from the grid.
                If Uzunluk = 0 Then
                    'kendi tablosuna alma
                    sql_cumle = ""
                    sql_cumle = "INSERT INTO tbl_fatklm "
                    sql_cumle += " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2,a_isk3,a_isk4,a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
                    sql_cumle += "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4, a_durum, a_atar, a_itur, a_ino, a_kdvyuv,"
                    sql_cumle += "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_otvy, a_otvt, a_oivy, a_oivt, a_fatfiyat, a_slot1, a_slot2, a_slot3, a_slot4, a_slot5, a_xtur, a_xid, a_xsira,"
                    sql_cumle += "  a_asorti_id , a_asorti_mik , a_asorti_ack )"
                    sql_cumle += " VALUES ("
                    ' VALUES is positional and must follow the column list exactly. After a_tutar
                    ' come a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, the five a_irsaliyeler
                    ' fields, a_durum, a_atar, a_itur, a_ino, a_kdvyuv, the unit fields, tax
                    ' fields, a_fatfiyat, five a_slot fields, a_xtur, a_xid, a_xsira, then the
                    ' three assortment fields.
                    sql_cumle = sql_cumle & "'" & gctur & "', "
                    sql_cumle = sql_cumle & Val(FTUR.Tag) & ", "
                    sql_cumle = sql_cumle & Val(K_ID.Text) & ", "
                    ' a_sira takes the grid row index, not the grid's own sira, which goes to
                    ' a_xsira near the end. The staged order therefore follows the grid's display
                    ' order.
                    sql_cumle = sql_cumle & x & ", "
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "sirano") & ", "
                    sql_cumle = sql_cumle & KUL.KOD & ", "
                    sql_cumle = sql_cumle & "'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "', "
                    sql_cumle = sql_cumle & Val(TextBox19.Tag) & ", "
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "sid") & ", "
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "a_ambar_id") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "smik") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sfiyat") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "skdvo") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "tut_kdv") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko") & ", "

                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko1") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko2") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko3") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko4") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko5") & ", "

                    sql_cumle = sql_cumle & NULD(XGrid1, x, "tut_isk") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "stutar") & ", "
                    ' Single quotes in the line description are replaced by an acute accent; most
                    ' other text values here double the quote instead.
                    sql_cumle = sql_cumle & "'" & NULA(veri_tablo2, 0, "a_ack").Replace("'", "´") & "', "
                    ' The grid index is written a second time, into a_bloke.
                    sql_cumle = sql_cumle & x & ", "
                    ' Fixed values: a_kesin = 1, and the currency id, amount and rate fields are
                    ' 0.
                    sql_cumle += "1, "
                    sql_cumle += "0, "
                    sql_cumle += "0, "
                    sql_cumle += "0, "
                    ' The five delivery-note reference strings fill a_irsaliyeler through
                    ' a_irsaliyeler4. Every staged row of the document gets the same five values.
                    sql_cumle = sql_cumle & "'" & sbelge_lot1.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & sbelge_lot2.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & sbelge_lot3.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & sbelge_lot4.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & sbelge_lot5.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & NULA(veri_tablo2, 0, "a_durum").Replace("'", "´") & "',"
                    ' Uses the stkcdet line's a_atar when it parses as a date; otherwise falls
                    ' back to the invoice date in TextBox5.
                    If IsDate(NULA(veri_tablo2, 0, "a_atar")) Then
                        sql_cumle = sql_cumle & "'" & TTAR.TR2UK(NULA(veri_tablo2, 0, "a_atar")) & "', "
                    Else
                        sql_cumle = sql_cumle & "'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "',"
                    End If
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "itur") & ", "
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "ino") & ", "
                    sql_cumle = sql_cumle & Val(KDVT_YUV.Text) & ", "
                    sql_cumle = sql_cumle & "'" & NULA(XGrid1, x, "sabirim").Replace("'", "''") & "', "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sbrmcarp") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sbrmmik") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "sbrmfiy") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "otvy") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "otvt") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "oivy") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "oivt") & ", "
                    sql_cumle = sql_cumle & NULD(XGrid1, x, "a_fatfiyat") & ", "
                    ' The same five lot strings are repeated on every staged row; they are not
                    ' split per line.
                    sql_cumle = sql_cumle & "'" & lot1.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & lot2.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & lot3.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & lot4.Replace("'", "''") & "',"
                    sql_cumle = sql_cumle & "'" & lot5.Replace("'", "''") & "', "


                    ' Stores the grid line's own a_tur, a_id and sira as a back-reference to the
                    ' source detail line.
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "a_tur") & ", "
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "a_id") & ", "
                    sql_cumle = sql_cumle & NULN(XGrid1, x, "sira") & " ,"
                    sql_cumle = sql_cumle & NULN(veri_tablo2, 0, "a_asorti_id") & " ,"
                    sql_cumle = sql_cumle & NULN(veri_tablo2, 0, "a_asorti_mik") & " ,"
                    sql_cumle = sql_cumle & "'" & aciklamas.Replace("'", "''") & "'"
                    sql_cumle += " ) "

                    SQL_KOS(sql_cumle, False)
                End If

                ' Mode 1 stages only lines whose stkcdet a_fateh is "E", in either case. Each
                ' staged line raises Ksay1.
                If Uzunluk = 1 Then
                    If NULA(veri_tablo2, 0, "a_fateh") = "E" Or NULA(veri_tablo2, 0, "a_fateh") = "e" Then
                        'kendi tablosuna alma
                        sql_cumle = ""
                        sql_cumle = "INSERT INTO tbl_fatklm "
                        sql_cumle += " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2  ,a_isk3 , a_isk4 , a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
                        sql_cumle += "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4, a_durum, a_atar, a_itur, a_ino, a_kdvyuv,"
                        sql_cumle += "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_otvy, a_otvt, a_oivy, a_oivt, a_fatfiyat, a_slot1, a_slot2, a_slot3, a_slot4, a_slot5, a_xtur, a_xid, a_xsira,"
                        sql_cumle += "  a_asorti_id , a_asorti_mik, a_asorti_ack )"
                        sql_cumle += " VALUES ("
                        sql_cumle = sql_cumle & "'" & gctur & "', "
                        sql_cumle = sql_cumle & Val(FTUR.Tag) & ", "
                        sql_cumle = sql_cumle & Val(K_ID.Text) & ", "
                        sql_cumle = sql_cumle & x & ", "
                        sql_cumle = sql_cumle & NULN(XGrid1, x, "sirano") & ", "
                        sql_cumle = sql_cumle & KUL.KOD & ", "

                        sql_cumle = sql_cumle & "'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "', "
                        sql_cumle = sql_cumle & Val(TextBox19.Tag) & ", "
                        sql_cumle = sql_cumle & NULN(XGrid1, x, "sid") & ", "
                        sql_cumle = sql_cumle & NULN(XGrid1, x, "a_ambar_id") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "smik") & ", "
                        ' In this mode the unit price comes from the stkcdet line's a_fatfiyat
                        ' instead of the grid's sfiyat.
                        sql_cumle = sql_cumle & NULD(veri_tablo2, 0, "a_fatfiyat") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "skdvo") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "tut_kdv") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko") & ", "

                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko1") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko2") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko3") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko4") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sisko5") & ", "


                        sql_cumle = sql_cumle & NULD(XGrid1, x, "tut_isk") & ", "
                        ' The amount is computed rather than taken from the grid. For example,
                        ' a_fatfiyat 12.5 times smik 4 stores 50. Tax and discount amounts are
                        ' still the grid values.
                        sql_cumle = sql_cumle & NULD(veri_tablo2, 0, "a_fatfiyat") * NULD(XGrid1, x, "smik") & ", "
                        sql_cumle = sql_cumle & "'" & NULA(veri_tablo2, 0, "a_ack").Replace("'", "´") & "', "
                        sql_cumle = sql_cumle & x & ", "
                        sql_cumle += "1, "
                        sql_cumle += "0, "
                        sql_cumle += "0, "
                        sql_cumle += "0, "
                        sql_cumle = sql_cumle & "'" & sbelge_lot1.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & sbelge_lot2.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & sbelge_lot3.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & sbelge_lot4.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & sbelge_lot5.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & NULA(veri_tablo2, 0, "a_durum").Replace("'", "´") & "',"
                        If IsDate(NULA(veri_tablo2, 0, "a_atar")) Then
                            sql_cumle = sql_cumle & "'" & TTAR.TR2UK(NULA(veri_tablo2, 0, "a_atar")) & "', "
                        Else
                            sql_cumle = sql_cumle & "'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "', "
                        End If
                        sql_cumle = sql_cumle & NULN(XGrid1, x, "itur") & ", "
                        sql_cumle = sql_cumle & NULN(XGrid1, x, "ino") & ", "
                        sql_cumle = sql_cumle & Val(KDVT_YUV.Text) & ", "
                        sql_cumle = sql_cumle & "'" & NULA(XGrid1, x, "sabirim").Replace("'", "''") & "', "

                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sbrmcarp") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sbrmmik") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "sbrmfiy") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "otvy") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "otvt") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "oivy") & ", "
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "oivt") & ", "

                        ' a_fatfiyat itself is still written from the grid's a_fatfiyat column, so
                        ' a_brmfiy and a_fatfiyat draw on different sources in this branch.
                        sql_cumle = sql_cumle & NULD(XGrid1, x, "a_fatfiyat") & ", "
                        sql_cumle = sql_cumle & "'" & lot1.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & lot2.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & lot3.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & lot4.Replace("'", "''") & "',"
                        sql_cumle = sql_cumle & "'" & lot5.Replace("'", "''") & "',"

                        sql_cumle = sql_cumle & NULN(XGrid1, x, "a_tur") & ", "
                        sql_cumle = sql_cumle & NULN(XGrid1, x, "a_id") & ", "
                        sql_cumle = sql_cumle & NULN(XGrid1, x, "sira") & " ,"
                        sql_cumle = sql_cumle & NULN(veri_tablo2, 0, "a_asorti_id") & " ,"
                        sql_cumle = sql_cumle & NULN(veri_tablo2, 0, "a_asorti_mik") & " ,"
                        sql_cumle = sql_cumle & "'" & aciklamas.Replace("'", "''") & "'"
                        sql_cumle += " ) "
                        SQL_KOS(sql_cumle, False)

                        ' The count of lines actually staged in mode 1, checked right after the
                        ' loop.
                        Ksay1 = Ksay1 + 1
                    End If
                End If
            End If
        Next
        ' Stops when mode 1 staged nothing. Any other mode value besides 0 or 1 stages nothing
        ' too, but passes this check.
        If Uzunluk = 1 And Ksay1 = 0 Then
            SORU("Uyarı", "Faturaya Yazdırılıcak Ürünler Seçilmemiş.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' Called with the document type and id once the staging rows for this user are in place,
        ' and before the address fields are filled.
        kdv_matrahlari(Val(FTUR.Tag), Val(K_ID.Text))

        '*********************ADRES EKLE GÜNCELLE
        If Val(ADRES_SEVK.SelectedValue) = 0 Then
            ' When no delivery address is chosen (value 0), the customer's own invoice address
            ' from the cari record is used, labelled "Geçerli Adres".
            sql_cumle = "SELECT a_id, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_fpkod, a_fulke, a_vn, a_vd"
            sql_cumle += " FROM " & KUL.tfrm & "cari"
            sql_cumle += " WHERE(a_id = " & Val(TextBox19.Tag) & ")"
            Veri_Tablo = SQL_TABLO(sql_cumle, "c", False, False, False)

            sql_cumle = ""
            sql_cumle = "UPDATE tbl_fatklm "
            sql_cumle += " SET "
            sql_cumle += " a_adr_adi    = N'Geçerli Adres', "
            sql_cumle += " a_adr_adres1 = N'" & NULA(Veri_Tablo, 0, "a_fadres1").Replace("'", "''") & "', "
            sql_cumle += " a_adr_adres2 = N'" & NULA(Veri_Tablo, 0, "a_fadres2").Replace("'", "''") & "', "
            sql_cumle += " a_adr_adres3 = N'" & NULA(Veri_Tablo, 0, "a_fadres3").Replace("'", "''") & "', "
            sql_cumle += " a_adr_tel    = N'" & NULA(Veri_Tablo, 0, "a_ftel").Replace("'", "''") & "', "
            sql_cumle += " a_adr_fax    = N'" & NULA(Veri_Tablo, 0, "a_ffax").Replace("'", "''") & "', "
            sql_cumle += " a_adr_gsm    = N'" & NULA(Veri_Tablo, 0, "a_fgsm").Replace("'", "''") & "', "
            sql_cumle += " a_adr_pkod   = N'" & NULA(Veri_Tablo, 0, "a_fpkod").Replace("'", "''") & "', "
            sql_cumle += " a_adr_ulke   = " & NULN(Veri_Tablo, 0, "a_fulke") & " , "
            ' Only the country id is stored on the customer, so its name is looked up in tbl_ULKE
            ' through VT_BILGI, and quotes are doubled like the other text values.
            sql_cumle += " a_adr_ulkes  = N'" & Replace(VT_BILGI("tbl_ULKE", "a_id", "a_adi", NULN(Veri_Tablo, 0, "a_fulke")), "'", "''") & "', "
            sql_cumle += " a_adr_sehir  = N'" & NULA(Veri_Tablo, 0, "a_fsehir").Replace("'", "''") & "', "
            sql_cumle += " a_adr_email  = N'" & NULA(Veri_Tablo, 0, "a_femail").Replace("'", "''") & "', "
            sql_cumle += " a_adr_web    = N'" & NULA(Veri_Tablo, 0, "a_fweb").Replace("'", "''") & "', "
            sql_cumle += " a_adr_vdaire = N'" & NULA(Veri_Tablo, 0, "a_vd").Replace("'", "''") & "', "
            sql_cumle += " a_adr_vnosu  = N'" & NULA(Veri_Tablo, 0, "a_vn").Replace("'", "''") & "' "
            ' One UPDATE sets the address on every staged row of this user. Every line of the
            ' printed document therefore carries the same address.
            sql_cumle += " WHERE (a_user = " & KUL.KOD & ")"
            SQL_KOS(sql_cumle, False)
        Else
            'eger diger adres secilmisse
            sql_cumle = ""
            ' Otherwise the address row is found by customer id plus the selected sequence number
            ' in cari_adres, and its own name is used as the address label.
            sql_cumle = "SELECT a_id, a_sira, a_adi, a_adres1, a_adres2, a_adres3, a_tel, a_fax, a_gsm, a_pkod, a_ulke, a_sehir, a_email, a_web, a_vdaire, a_vnosu"
            sql_cumle += " FROM " & KUL.tfrm & "cari_adres"
            sql_cumle += " WHERE (a_id = " & Val(TextBox19.Tag) & ") AND (a_sira = " & Val(ADRES_SEVK.SelectedValue) & ")"
            Veri_Tablo = SQL_TABLO(sql_cumle, "c", False, False, False)


            sql_cumle = ""
            sql_cumle = "UPDATE tbl_fatklm "
            sql_cumle += " SET "
            sql_cumle += " a_adr_adi    = N'" & NULA(Veri_Tablo, 0, "a_adi").Replace("'", "''") & "', "
            sql_cumle += " a_adr_adres1 = N'" & NULA(Veri_Tablo, 0, "a_adres1").Replace("'", "''") & "', "
            sql_cumle += " a_adr_adres2 = N'" & NULA(Veri_Tablo, 0, "a_adres2").Replace("'", "''") & "', "
            sql_cumle += " a_adr_adres3 = N'" & NULA(Veri_Tablo, 0, "a_adres3").Replace("'", "''") & "', "
            sql_cumle += " a_adr_tel    = N'" & NULA(Veri_Tablo, 0, "a_tel").Replace("'", "''") & "', "
            sql_cumle += " a_adr_fax    = N'" & NULA(Veri_Tablo, 0, "a_fax").Replace("'", "''") & "', "
            sql_cumle += " a_adr_gsm    = N'" & NULA(Veri_Tablo, 0, "a_gsm").Replace("'", "''") & "', "
            sql_cumle += " a_adr_pkod   = N'" & NULA(Veri_Tablo, 0, "a_pkod").Replace("'", "''") & "', "
            sql_cumle += " a_adr_ulke   = " & NULN(Veri_Tablo, 0, "a_ulke") & " , "
            sql_cumle += " a_adr_ulkes  = N'" & Replace(VT_BILGI("tbl_ULKE", "a_id", "a_adi", NULN(Veri_Tablo, 0, "a_ulke")), "'", "''") & "', "
            sql_cumle += " a_adr_sehir  = N'" & NULA(Veri_Tablo, 0, "a_sehir").Replace("'", "''") & "', "
            sql_cumle += " a_adr_email  = N'" & NULA(Veri_Tablo, 0, "a_email").Replace("'", "''") & "', "
            sql_cumle += " a_adr_web    = N'" & NULA(Veri_Tablo, 0, "a_web").Replace("'", "''") & "', "
            sql_cumle += " a_adr_vdaire = N'" & NULA(Veri_Tablo, 0, "a_vdaire").Replace("'", "''") & "', "
            sql_cumle += " a_adr_vnosu  = N'" & NULA(Veri_Tablo, 0, "a_vnosu").Replace("'", "''") & "' "
            sql_cumle += " WHERE (a_user = " & KUL.KOD & ")"
            SQL_KOS(sql_cumle, False)
        End If

        ' The merge-lines flag is only ever set to True here. Unchecked leaves the sinifmatbu
        ' default.
        If CheckBox1.Checked = True Then
            Sinif.satir_birlestir = True
        End If
        ' Printer mode prefers sfatyaz.bat when VAR_MI finds it and otherwise uses yaz.bat. Both
        ' calls pass the document type and id to Sinif.YAZDIR, which carries the currency and
        ' merge settings made above.
        If ComboBox13.Text = Sozlukde_Bul("Yazıcı", L_LISAN) Then
            If VAR_MI("sfatyaz.bat") = True Then
                Sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "sfatyaz.bat")
            Else
                Sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "yaz.bat")
            End If
        End If
        ' Screen mode calls the same Sinif.YAZDIR with ekran.bat. Several mode checks here are
        ' separate If blocks, not an ElseIf chain, but the combo text can match only one label.
        If ComboBox13.Text = Sozlukde_Bul("Ekran", L_LISAN) Then
            Sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "ekran.bat")
        End If

        ' Graphic mode builds one query that returns a row per invoice line. Each row repeats the
        ' header totals, per-rate tax summary, linked delivery notes, customer and delivery
        ' address, and the line's stock, price and staff fields for the report.
        If ComboBox13.Text = Sozlukde_Bul("Grafik", L_LISAN) Then
            '***BELGE BAŞLIK

            sql_cumle = ""
            sql_cumle = "SELECT     " & vbCrLf
            sql_cumle += "    SM.a_bno AS BELGENO, " & vbCrLf
            sql_cumle += "    SM.a_vadetarihi AS VADETARIHI, " & vbCrLf
            sql_cumle += "    SM.a_ack AS BELGEACIKLAMA, " & vbCrLf
            sql_cumle += "    SM.a_tarih AS BELGETARIHI, " & vbCrLf
            ' Line discounts plus the subtotal discount. The tax base is the grand total minus
            ' tax, and the gross total adds both discounts back. For example, a_tuttop 1180,
            ' a_kdvtop 180, a_isktop 50 and a_kalisktop 20 give a base of 1000, a gross of 1070
            ' and a discount of 70.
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
            ' The same amounts in the document currency, each divided by the header rate. For
            ' example, a base of 1000 at a rate of 20 gives 50.
            sql_cumle += "    SM.a_isktop / SM.a_dkur AS DOVIZKALEMISKONTOTUTARI, " & vbCrLf
            sql_cumle += "    SM.a_kalisktop/ SM.a_dkur AS DOVIZALTISKONTOTUTAR, " & vbCrLf
            sql_cumle += "    ROUND(SM.a_tuttop - SM.a_kdvtop, 2)/ SM.a_dkur AS DOVIZBELGEKDVMATRAHI, " & vbCrLf
            sql_cumle += "    ROUND(SM.a_tuttop - SM.a_kdvtop + SM.a_isktop + SM.a_kalisktop, 2)/ SM.a_dkur AS DOVIZBELGETOPLAM, " & vbCrLf
            sql_cumle += "    SM.a_kdvtop/ SM.a_dkur AS DOVIZBELGEKDVTUTARI," & vbCrLf
            sql_cumle += "    SM.a_tuttop / SM.a_dkur AS DOVIZGENELTOPLAM, " & vbCrLf

            '////////KDV ÖZET
            '%0
            sql_cumle += "    0 AS KDVOZETORAN0,  " & vbCrLf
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
            ' FOR XML PATH('') joins one ", number-date" piece per linked delivery document; style
            ' 104 formats the date day.month.year. STUFF then replaces the first character, the
            ' leading comma, with a space, so the result starts with two spaces.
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
            ' Rebuilds the balance before this invoice from the current one. With type "B", 500
            ' minus a total of 200 gives 300, still "B". With 100 minus 200, the result is an
            ' absolute 100 and the type turns "A". For other types the total is added instead, and
            ' the type becomes "B" only when that sum is negative.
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
            ' Type 15 reads its header and lines from stkcmas/stkcdet; every other type uses
            ' stkhmas/stkhdet. The tax summary and delivery-note subqueries above always read
            ' stkhdet.
            If Val(FTUR.Tag) = 15 Then
                sql_cumle += "    " & KUL.tper & "stkcmas AS SM INNER JOIN" & vbCrLf
                sql_cumle += "    " & KUL.tper & "stkcdet AS SD ON SM.a_tur = SD.a_fattur AND SM.a_id = SD.a_fatid INNER JOIN" & vbCrLf
            Else
                sql_cumle += "    " & KUL.tper & "stkhmas AS SM INNER JOIN" & vbCrLf
                sql_cumle += "    " & KUL.tper & "stkhdet AS SD ON SM.a_tur = SD.a_fattur AND SM.a_id = SD.a_fatid INNER JOIN" & vbCrLf
            End If

            ' Customer, stock and currency are inner joins, so a line whose stock or currency
            ' record is missing returns no row. The delivery address and staff member are outer
            ' joins and may come back null.
            sql_cumle += "    " & KUL.tfrm & "cari AS CR ON SM.a_cari_id = CR.a_id INNER JOIN" & vbCrLf
            sql_cumle += "    " & KUL.tfrm & "stok AS STK ON SD.a_stok_id = STK.a_id INNER JOIN" & vbCrLf
            sql_cumle += "    tbl_doviz AS DVZ ON SM.a_did = DVZ.a_id LEFT OUTER JOIN" & vbCrLf
            sql_cumle += "    " & KUL.tfrm & "cari_adres AS CRADRES ON CRADRES.a_id = SM.a_cari_id AND CRADRES.a_sira = SM.a_adresid " & vbCrLf
            sql_cumle += "    LEFT JOIN  " & KUL.tfrm & "personel AS PRS ON SD.a_perid=PRS.a_id" & vbCrLf
            sql_cumle += " " & vbCrLf
            sql_cumle += " " & vbCrLf

            sql_cumle += " WHERE     (SM.a_tur = " & Val(FTUR.Tag) & ") AND (SM.a_id = " & Val(K_ID.Text) & ") " & vbCrLf

            ' The same query is run twice, giving the report two separate tables with identical
            ' contents.
            Veri_Tablo = SQL_TABLO(sql_cumle, "VERI", True, True, True)
            Veri_Tablo1 = SQL_TABLO(sql_cumle, "VERI", True, True, True)

            Dim Frm As New FR_Goster
            Frm.R_TUR = "DATA1"
            ' The layout file is chosen by document type. For example, type 10 loads
            ' r_fat_sat_10.frx, so each type needs its own file.
            Frm.R_DOSYA = "r_fat_sat_" & Val(FTUR.Tag) & ".frx"

            Frm.R_VERI = Veri_Tablo
            Frm.R_VERI1 = Veri_Tablo1
            Frm.R_CariID = Val(TextBox19.Tag)
            Frm.R_SQL = ""
            Frm.MdiParent = F_ANA
            Frm.Show()

            FARE(Me, 0)
        End If

        ' The custom graphic mode passes the type and id to A_GRPYAZDIR and waits, since that form
        ' is shown modally.
        If ComboBox13.Text = Sozlukde_Bul("Grafik Özel", L_LISAN) Then
            Dim Frm As New A_GRPYAZDIR
            Frm.TUR = FTUR.Tag
            Frm.IDD = K_ID.Text
            Frm.ShowDialog()
        End If

        If ComboBox13.Text = Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then
            FARE(Me, 0)
            Dim X_Rapor_Sec As New Fr_rapor_Sec
            ' Report selection is keyed by the document type plus 1000. For example, type 10 asks
            ' for class 1010, and the form also gets the type, id and customer id.
            X_Rapor_Sec.X_SINIF = Val(FTUR.Tag) + 1000
            X_Rapor_Sec.X_Tur = Val(FTUR.Tag)
            X_Rapor_Sec.X_Id = Val(K_ID.Text)
            X_Rapor_Sec.CariId = Val(TextBox19.Tag)
            X_Rapor_Sec.Show()
        Else
            ' This Else belongs only to the user-defined check, so after printer, screen or
            ' graphic output, focus likewise returns to TextBox9.
            TextBox9.Focus()
            Exit Sub
        End If
    End Sub

End Class
