Imports DevExpress.Utils
Imports eyaz.eyazdll4

Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs its passes in a fixed order: csbmas totals, carried-over card dates, unlinked nakitgc
    ''' cleanup, then bordro totals. Each statement is built as text and sent one row at a time, so
    ''' the number of round trips grows with the row counts of csbmas, cskart and bordro.
    ''' </summary>
    Public Sub ceksen_hesapla()
        Dim i, x, say1, say2 As Long
        Dim sql As String
        Dim tbl As New DataTable
        Dim tbl2 As New DataTable
        Dim tbl3 As New DataTable
        Dim adet As Long
        Dim dongu As Long = 0
        Dim val As Long = 0
        Dim toplam As Double
        Dim tur As String
        Dim id As Long
        Dim tarih, devir As String
        Dim a_id As Long
        Dim tarih0 As String = ""
        Dim tbmas As New DataTable

        sql = ""
        sql = "SELECT a_id, a_tutar"
        sql = sql & " FROM " & KUL.tper & "csbmas"
        ' Each csbmas row read here gets its own UPDATE in the loop below, keyed by its a_id.
        tbmas = SQL_TABLO(sql, "T", False, False, False)
        For x = 0 To tbmas.Rows.Count - 1
            sql = ""
            ' Sets a_tutar to a correlated sum of cskart.a_tutar over the cards linked to this
            ' master through csbdet. ISNULL(...,0) makes a master with no detail rows store 0
            ' rather than NULL. For example, linked cards of 100 and 250 give 350. This statement
            ' goes through SQL_KOS_2005 with B_SQL, while the later writes use SQL_KOS.
            sql = "UPDATE " & KUL.tper & "csbmas"
            sql = sql & " SET "
            sql = sql & " a_tutar =  "
            sql = sql & " ("
            sql = sql & " SELECT  ISNULL(SUM(cskart.a_tutar), 0) AS TOPLAM"
            sql = sql & " FROM "
            sql = sql & " " & KUL.tper & "csbdet AS csbdet INNER JOIN"
            sql = sql & " " & KUL.tper & "cskart AS cskart ON csbdet.a_kartid = cskart.a_id"
            sql = sql & " WHERE(csbdet.a_masid = " & NULN(tbmas, x, "a_id") & ")"
            sql = sql & " )"
            sql = sql & " WHERE(" & KUL.tper & "csbmas.a_id = " & NULN(tbmas, x, "a_id") & ")"
            SQL_KOS_2005(B_SQL, sql, False)
        Next

        'devrolmuş karların açılış tarihlerini bordro tarihleriyle eşitliyoruz.

        sql = ""
        ' Picks cards flagged a_devir = 'E' whose a_vadetar equals a_tanzimtar. Only these cards
        ' have their dates realigned in the loop.
        sql = "SELECT a_id, a_vadetar, a_tanzimtar, a_devir, a_cdate"
        sql = sql & " FROM " & KUL.tper & "cskart"
        sql = sql & " WHERE (a_devir = N'E') AND (a_vadetar = a_tanzimtar)"
        tbl = SQL_TABLO(sql, "T", False, False, False)
        For i = 0 To tbl.Rows.Count - 1
            ' Keeps only the first ten characters of the a_cdate text, so any time part after them
            ' is dropped. The value is passed through TTAR.TR2UK before each write.
            tarih0 = Mid(NULA(tbl, i, "a_cdate"), 1, 10)

            ' Finds the carried-over (MAS.a_devir = 'E') csbmas masters that contain this card
            ' through csbdet.
            sql = "SELECT  MAS.a_id, MAS.a_tarih, MAS.a_istar, MAS.a_devir, DET.a_kartid"
            sql = sql & " FROM "
            sql = sql & " " & KUL.tper & "csbmas AS MAS INNER JOIN"
            sql = sql & " " & KUL.tper & "csbdet AS DET ON MAS.a_id = DET.a_masid"
            sql = sql & " WHERE (MAS.a_devir = N'E') AND (DET.a_kartid = " & NULN(tbl, i, "a_id") & ")"
            tbl2 = SQL_TABLO(sql, "T", False, False, False)

            sql = ""
            sql = "UPDATE  " & KUL.tper & "cskart"
            ' The card's a_tanzimtar and, just below, the master's a_tarih and a_istar all receive
            ' the same tarih0. This leaves the card and its bordro with one shared date.
            sql = sql & " SET a_tanzimtar = N'" & TTAR.TR2UK(tarih0) & "'"
            sql = sql & " WHERE (a_id = " & NULN(tbl, i, "a_id") & ")"
            SQL_KOS(sql, False)

            sql = ""
            sql = "UPDATE  " & KUL.tper & "csbmas"
            sql = sql & " SET a_tarih = N'" & TTAR.TR2UK(tarih0) & "'"
            sql = sql & " ,   a_istar = N'" & TTAR.TR2UK(tarih0) & "'"
            ' Only row 0 of tbl2 is used. If the card belongs to several carried-over masters,
            ' only the first one returned is updated.
            sql = sql & " WHERE (a_id = " & NULN(tbl2, 0, "a_id") & ")"
            SQL_KOS(sql, False)
        Next
        ' Reports completion of the csbmas total pass above, after the date pass has also run.
        N_TextEkle(TextBox1, "Yeni Çek/Senet Bordro Toplamları Hesaplandı.")


        ' Selects nakitgc rows whose a_yer is one of the four cheque/note entry or exit values.
        ' The LEFT OUTER JOIN on a_yertur/a_yerid plus BDET.a_tur IS NULL keeps only those with no
        ' matching bordrodetay row. nakitgc takes the KUL.tper prefix here, while bordrodetay
        ' takes KUL.tfrm.
        sql = "SELECT NGC.a_tur, NGC.a_id, NGC.a_yer, BDET.a_tur AS BD_TUR, BDET.a_masterid AS BD_MASID, BDET.a_id AS BD_ID"
        sql = sql & " FROM "
        sql = sql & " " & KUL.tper & "nakitgc AS NGC LEFT OUTER JOIN"
        sql = sql & " " & KUL.tfrm & "bordrodetay AS BDET ON NGC.a_tur = BDET.a_yertur AND NGC.a_id = BDET.a_yerid"
        sql = sql & " WHERE "
        sql = sql & " (NGC.a_yer = N'ÇEK ÇIKIŞI' OR"
        sql = sql & "  NGC.a_yer = N'SENET ÇIKIŞI' OR"
        sql = sql & "  NGC.a_yer = N'ÇEK GİRİŞİ' OR"
        sql = sql & "  NGC.a_yer = N'SENET GİRİŞİ') AND (BDET.a_tur IS NULL)"
        tbl3 = SQL_TABLO(sql, "T", False, False, False)
        If tbl3.Rows.Count <> 0 Then
            ' The user is asked only when unlinked rows exist, and the row count is placed inside
            ' the text looked up through Sozlukde_Bul with L_LISAN. Nothing is deleted unless the
            ' answer equals XL_Evet.
            If MKUTU(Sozlukde_Bul("Bağlantısı Kopuk ", L_LISAN) & tbl3.Rows.Count & Sozlukde_Bul(" adet kayıt var. Düzeltelim mi ?", L_LISAN), "HE", "Uyarı") = XL_Evet Then
                For i = 0 To tbl3.Rows.Count - 1
                    ' Deletes by the same (a_tur, a_id) pair the join used, so only the nakitgc
                    ' rows reported in the prompt are targeted.
                    sql = "DELETE "
                    sql = sql & " FROM "
                    sql = sql & " " & KUL.tper & "nakitgc"
                    sql = sql & " WHERE "
                    sql = sql & " a_tur = " & NULN(tbl3, i, "a_tur") & " and "
                    sql = sql & " a_id = " & NULN(tbl3, i, "a_id") & " "
                    SQL_KOS(sql)
                Next
            End If
        End If


        ' The older bordro tables are counted first. A count of zero only logs a message and skips
        ' the whole pass, including the progress bar setup.
        adet = 0
        sql = "SELECT COUNT(a_id) AS ADET"
        sql = sql & " FROM " & KUL.tfrm & "bordro"
        tbl = SQL_TABLO(sql, "T", False, False, False)
        adet = NULN(tbl, 0, "ADET")
        If adet = 0 Then
            N_TextEkle(TextBox1, "Eski Çek/Senet Bordro Kaydı Bulunamadı.")
        Else
            N_Value(pb1, 0)
            ' The progress bar maximum is capped at 32000. With 50,000 bordro rows the maximum
            ' becomes 32000, and the guard before N_ValueEkle stops the bar at 31999 while the
            ' remaining rows are still processed.
            If adet > 32000 Then adet = 32000

            ' Any exception from N_MinMax is swallowed, and the loop runs with whatever range pb1
            ' already had.
            Try
                N_MinMax(pb1, 0, adet)
            Catch ex As Exception

            End Try
            sql = ""
            sql = "SELECT a_tur AS tur, a_id AS id"
            sql = sql & " FROM " & KUL.tfrm & "bordro"
            tbl = SQL_TABLO(sql, "T", False, False, False)

            ' For each bordro row, (tur, id) selects its bordrodetay rows through a_tur and
            ' a_masterid. Single quotes in tur are doubled so the text literal stays intact.
            For x = 0 To tbl.Rows.Count - 1
                tur = NULA(tbl, x, "tur")
                id = NULN(tbl, x, "id")

                sql = ""
                sql = "SELECT a_tur AS tur, a_masterid AS mid, a_tutar AS tutar"
                sql = sql & " FROM " & KUL.tfrm & "bordrodetay"
                sql = sql & " WHERE (a_tur = N'" & Replace(tur, "'", "''") & "') AND (a_masterid = " & id & ")"
                tbl2 = SQL_TABLO(sql, "T", False, False, False)

                ' The sum is done client-side with NULD over the detail rows. Details of 40.5 and
                ' 59.5 give 100, and a bordro with no details gets 0 written.
                toplam = 0
                For say1 = 0 To tbl2.Rows.Count - 1
                    toplam = toplam + NULD(tbl2, say1, "tutar")
                Next

                sql = ""
                sql = "Update " & KUL.tfrm & "bordro"
                ' The total is concatenated straight into the statement text and written to the
                ' bordro row with the same (a_tur, a_id) key used for the detail lookup.
                sql = sql & " SET a_toplam = " & toplam & "" & ""
                sql = sql & " WHERE (a_tur = N'" & Replace(tur, "'", "''") & "') AND (a_id = " & id & ")"
                SQL_KOS(sql)
                If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
            Next

            N_TextEkle(TextBox1, "Eski Çek/Senet Bordro toplamları hesaplandı.")
            ' Resets the bar so a later run starts from zero.
            N_Value(pb1, 0)

        End If
    End Sub

    ''' <summary>
    ''' Only runs SELECTs and writes each finding to TextBox1 as a block framed by dash lines,
    ''' printed only when the check returns rows. Three preconditions jump to SON_224 and skip every
    ''' later check: no 'A' rows in muhpln, no 'T' rows, or any row whose a_tur is neither.
    ''' </summary>
    Public Sub Muhasebe_Hesap_Plan_Kontrol()

        Dim sql As String = ""
        Dim tbl As New DataTable
        Dim tbl2 As New DataTable
        Dim tbl3 As New DataTable
        Dim say As Long
        Dim say3 As Long
        Dim sayac As Long
        Dim sayac2 As Long

        sql = "SELECT a_id, a_kod, a_adi, a_tur"
        sql = sql & " FROM " & KUL.tfrm & "muhpln"
        sql = sql & " WHERE (a_tur = N'A')"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)

        If tbl.Rows.Count = 0 Then
            N_TextEkle(TextBox1, "Hiç bir ana hesap bulunamadı.")
            GoTo SON_224
        End If
        sql = "SELECT a_id, a_kod, a_adi, a_tur"
        sql = sql & " FROM " & KUL.tfrm & "muhpln"
        sql = sql & " WHERE (a_tur = N'T')"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)

        If tbl.Rows.Count = 0 Then
            N_TextEkle(TextBox1, "Hiç bir tali hesap bulunamadı.")
            GoTo SON_224
        End If

        sql = "SELECT a_id, a_kod, a_adi, a_tur"
        sql = sql & " FROM " & KUL.tfrm & "muhpln"
        sql = sql & " WHERE (a_tur NOT IN('T','A'))"

        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "Ana - Tali olmayan Hesaplar Var ")

            ' The codes of the offending rows are listed before the routine stops.
            For say = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, NULA(tbl, say, "a_kod"))
            Next


            GoTo SON_224
        End If

        sql = "SELECT a_id, a_kod, a_adi, a_tur"
        sql = sql & " FROM " & KUL.tfrm & "muhpln"
        sql = sql & " WHERE (a_tur = N'A')"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)


        ' For each 'A' account, looks for muhdet rows whose a_kod equals the account's a_id.
        ' muhdet.a_kod holds the plan row id, not its code text. Any match is reported with the
        ' voucher's type, id and date.
        For say = 0 To tbl.Rows.Count - 1
            sql = "SELECT a_tur, a_id, a_sira, a_tarih, a_kod"
            sql = sql & " FROM " & KUL.tper & "muhdet"
            sql = sql & " WHERE(a_kod = " & NULN(tbl, say, "a_id") & ")"
            tbl2 = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
            If tbl2.Rows.Count <> 0 Then
                N_TextEkle(TextBox1, "---------------------------------------------------------------")
                N_TextEkle(TextBox1, "Ana Hesap Fişde Kullanılmış :  " & NULA(tbl, say, "a_kod"))
                N_TextEkle(TextBox1, "---------------------------------------------------------------")

                For say3 = 0 To tbl2.Rows.Count - 1
                    N_TextEkle(TextBox1, "Tur :  " & NULA(tbl2, say3, "a_tur") & " Id : " & NULA(tbl2, say3, "a_id") & " Tarih : " & NULA(tbl2, say3, "a_tarih"))
                Next
                N_TextEkle(TextBox1, "---------------------------------------------------------------")

            End If
        Next

        sql = "SELECT a_id, a_kod, a_adi, a_tur"
        sql = sql & " FROM " & KUL.tfrm & "muhpln"
        sql = sql & " WHERE (a_tur = N'T')"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)

        For say = 0 To tbl.Rows.Count - 1
            sql = "SELECT a_id, a_kod, a_adi, a_tur"
            sql = sql & " FROM " & KUL.tfrm & "muhpln"
            ' Looks for plan rows whose code starts with this 'T' code plus a dot. For example,
            ' "120" matches "120.01" but not "1200". Only when such rows exist are the muhdet rows
            ' posted to the 'T' account also fetched and counted.
            sql = sql & " WHERE (a_kod Like '" & Replace(NULA(tbl, say, "a_kod"), "'", "''") & ".%')"
            tbl2 = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
            If tbl2.Rows.Count <> 0 Then

                sql = "SELECT a_tur, a_id, a_sira, a_tarih, a_kod"
                sql = sql & " FROM " & KUL.tper & "muhdet"
                sql = sql & " WHERE(a_kod = " & NULN(tbl, say, "a_id") & ")"
                tbl3 = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)


                N_TextEkle(TextBox1, "---------------------------------------------------------------")
                ' tbl3 is the muhdet lookup for this 'T' account, so "Fiş Adet" is the number of
                ' voucher lines posted directly to it, and it can be 0.
                N_TextEkle(TextBox1, "Tali Hesap Altında Hesap Var :  " & NULA(tbl, say, "a_kod") & " Fiş Adet : " & tbl3.Rows.Count)
                N_TextEkle(TextBox1, "---------------------------------------------------------------")

                For say3 = 0 To tbl2.Rows.Count - 1
                    N_TextEkle(TextBox1, "Kod :  " & NULA(tbl2, say3, "a_kod"))
                Next

                For say3 = 0 To tbl3.Rows.Count - 1
                    N_TextEkle(TextBox1, "Tur :  " & NULA(tbl3, say3, "a_tur") & " Id : " & NULA(tbl3, say3, "a_id") & " Tarih : " & NULA(tbl3, say3, "a_tarih"))
                Next
                N_TextEkle(TextBox1, "---------------------------------------------------------------")

            End If
        Next

        ' Anti-join that lists mizmas headers with no muhmas row of the same (a_tur, a_id). The
        ' messages treat miz* as the approved copy and muh* as the original.
        sql = "SELECT  MIZ.a_tur, MIZ.a_id, MUH.a_tur AS Expr1"
        sql = sql & " FROM "
        sql = sql & " " & KUL.tper & "mizmas AS MIZ LEFT OUTER JOIN"
        sql = sql & " " & KUL.tper & "muhmas AS MUH ON MIZ.a_tur = MUH.a_tur AND MIZ.a_id = MUH.a_id"
        sql = sql & " WHERE(MUH.a_tur Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)

        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Orjinal Kopyası Olmayan Onaylı Fiş Başlıkları Var")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Tur :  " & NULA(tbl, say3, "a_tur") & " Id : " & NULA(tbl, say3, "a_id"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If


        ' The reverse check: muhmas headers with a_kesin = 1 that have no mizmas counterpart.
        sql = "SELECT  MUH.a_tur, MUH.a_id, MUH.a_kesin"
        sql = sql & " FROM "
        sql = sql & " " & KUL.tper & "muhmas AS MUH LEFT OUTER JOIN"
        sql = sql & " " & KUL.tper & "mizmas AS MIZ ON MUH.a_tur = MIZ.a_tur AND MUH.a_id = MIZ.a_id"
        sql = sql & " WHERE (MUH.a_kesin = 1) AND (MIZ.a_tur IS NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Onaylı olupda Onaylı Kopyası Bulunamayan Fiş Başlıkları var")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Tur :  " & NULA(tbl, say3, "a_tur") & " Id : " & NULA(tbl, say3, "a_id"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If

        sql = "SELECT   MIZ.a_tur, MIZ.a_id, MIZ.a_sira, MUH.a_tur AS Expr1"
        sql = sql & " FROM "
        sql = sql & " " & KUL.tper & "mizdet AS MIZ LEFT OUTER JOIN"
        ' Detail-level version of the header check. A mizdet line needs a muhdet line with the
        ' same a_tur, a_id and a_sira, or it is reported.
        sql = sql & " " & KUL.tper & "muhdet AS MUH ON MIZ.a_tur = MUH.a_tur AND MIZ.a_id = MUH.a_id AND MIZ.a_sira = MUH.a_sira"
        sql = sql & " WHERE(MUH.a_tur Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Orjinal Kopyası Olmayan Onaylı Fiş Detayları Var")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Tur :  " & NULA(tbl, say3, "a_tur") & " Id : " & NULA(tbl, say3, "a_id") & " Sıra : " & NULA(tbl, say3, "a_sira"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If

        'onaylı hesap planında olmayan kod
        sql = "SELECT FIS.a_tur, FIS.a_id, FIS.a_sira, PLN.a_kod"
        sql = sql & " FROM "
        ' The join compares the line's a_kod with muhpln.a_id, so a line whose stored id no longer
        ' exists in muhpln comes back with PLN.a_kod NULL.
        sql = sql & " " & KUL.tper & "mizdet AS FIS LEFT OUTER JOIN"
        sql = sql & " " & KUL.tfrm & "muhpln AS PLN ON FIS.a_kod = PLN.a_id"
        sql = sql & " WHERE(PLN.a_kod Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Onaylı Fiş Satırında Hesap Hatası")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Tur :  " & NULA(tbl, say3, "a_tur") & " Id : " & NULA(tbl, say3, "a_id") & " Sıra : " & NULA(tbl, say3, "a_sira"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If

        'onaysız hesap planında olmayan kod
        sql = "SELECT FIS.a_tur, FIS.a_id, FIS.a_sira, PLN.a_kod"
        sql = sql & " FROM "
        ' Same plan-id check as above, run against muhdet instead of mizdet.
        sql = sql & " " & KUL.tper & "muhdet AS FIS LEFT OUTER JOIN"
        sql = sql & " " & KUL.tfrm & "muhpln AS PLN ON FIS.a_kod = PLN.a_id"
        sql = sql & " WHERE(PLN.a_kod Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Onaysız Fiş Satırında Hesap Hatası")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Tur :  " & NULA(tbl, say3, "a_tur") & " Id : " & NULA(tbl, say3, "a_id") & " Sıra : " & NULA(tbl, say3, "a_sira"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If

        ' Lists muhpln rows whose a_sinifkod matches no muhsinif.a_kod. A NULL a_sinifkod also
        ' lands here, because the join cannot match it.
        sql = "SELECT  PLN.a_id, PLN.a_kod, PLN.a_adi, PLN.a_sinifkod, PLN.a_grupkod"
        sql = sql & " FROM  "
        sql = sql & " " & KUL.tfrm & "muhpln AS PLN LEFT OUTER JOIN"
        sql = sql & " " & KUL.tfrm & "muhsinif AS SNF ON PLN.a_sinifkod = SNF.a_kod"
        sql = sql & " WHERE(SNF.a_kod Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Hesap Planında Sınıf Hatası")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Kod :  " & NULA(tbl, say3, "a_kod") & " Adı : " & NULA(tbl, say3, "a_adi") & " Sınıf : " & NULA(tbl, say3, "a_sinifkod"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If
        ' Same check for a_grupkod against muhgrup.a_kod, and NULL group codes are reported the
        ' same way.
        sql = "SELECT PLN.a_id, PLN.a_kod, PLN.a_adi, PLN.a_sinifkod, PLN.a_grupkod"
        sql = sql & " FROM "
        sql = sql & " " & KUL.tfrm & "muhpln AS PLN LEFT OUTER JOIN"
        sql = sql & " " & KUL.tfrm & "muhgrup AS GRP ON PLN.a_grupkod = GRP.a_kod"
        sql = sql & " WHERE(GRP.a_kod Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Hesap Planında Grup Hatası")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Kod :  " & NULA(tbl, say3, "a_kod") & " Adı : " & NULA(tbl, say3, "a_adi") & " Grup : " & NULA(tbl, say3, "a_grupkod"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If

        ' Lists mizdet lines whose (a_tur, a_id) has no mizmas header row.
        sql = "SELECT DET.a_tur, DET.a_id, DET.a_sira"
        sql = sql & " FROM "
        sql = sql & " " & KUL.tper & "mizdet AS DET LEFT OUTER JOIN"
        sql = sql & " " & KUL.tper & "mizmas AS MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id"
        sql = sql & " WHERE(MAS.a_id Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Başlık Kaydı Olmayan Onaylı Fiş Satırları")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Tur :  " & NULA(tbl, say3, "a_tur") & " Id : " & NULA(tbl, say3, "a_id") & " Sıra : " & NULA(tbl, say3, "a_sira"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If

        ' Same orphan-line check for muhdet against muhmas.
        sql = "SELECT DET.a_tur, DET.a_id, DET.a_sira"
        sql = sql & " FROM "
        sql = sql & " " & KUL.tper & "muhdet AS DET LEFT OUTER JOIN"
        sql = sql & " " & KUL.tper & "muhmas AS MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id"
        sql = sql & " WHERE(MAS.a_id Is NULL)"
        tbl = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        If tbl.Rows.Count <> 0 Then
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
            N_TextEkle(TextBox1, "Başlık Kaydı Olmayan Onaysız Fiş Satırları")
            N_TextEkle(TextBox1, "---------------------------------------------------------------")

            For say3 = 0 To tbl.Rows.Count - 1
                N_TextEkle(TextBox1, "Tur :  " & NULA(tbl, say3, "a_tur") & " Id : " & NULA(tbl, say3, "a_id") & " Sıra : " & NULA(tbl, say3, "a_sira"))
            Next
            N_TextEkle(TextBox1, "---------------------------------------------------------------")
        End If

' Target of the three early exits, which bypass every check that follows them.
SON_224:
    End Sub


End Class
