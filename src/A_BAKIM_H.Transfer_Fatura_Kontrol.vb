' Repairs stock document tables in place through maintenance routines on A_BAKIM_H. Each routine
' builds SQL text, reads candidate rows with SQL_TABLO and writes changes one row at a time with
' SQL_KOS. Stok_GC_FisKontrol reconciles stkhdet detail lines with stkhmas headers and keeps each
' type-49 'C' line paired with a type-50 'G' line of the same a_id and a_sira. Fat_Vade_Tarihi
' recomputes invoice due dates from the cari day counts, Fat_Irs_Baglanti fills empty
' a_fattur/a_fatid links, and TEVKIAT_GUNCELLE copies withholding fields from stkcmas and stkgmas
' into stkhmas. The routines share no state, and every table name is built from the KUL.tper or
' KUL.tfrm prefix.
Imports eyaz

Partial Public Class A_BAKIM_H
    Inherits Form

    ''' <summary>
    ''' Runs five passes in an order that matters. Headers are created first so later passes can
    ''' find a type-49 header, then orphaned pairs are deleted, and only after that are half-missing
    ''' pairs rebuilt. Each pass re-queries the database, so it sees the rows an earlier pass
    ''' inserted or deleted.
    ''' </summary>
    Sub Stok_GC_FisKontrol()
        Dim S As String = ""
        Dim Tablo As New DataTable
        Dim Tablo2 As New DataTable
        Dim Tablo3 As New DataTable
        Dim dongu As Long = 0
        Dim TAR_GC As Date = Nothing

        Dim tmstokfis_kod As String = ""
        S = ""
        ' Finds detail groups with no stkhmas header of the same a_tur and a_id, where the LEFT
        ' JOIN leaves the header columns NULL. Type 50 is excluded, so G-side documents never get
        ' a header here. Because a_tarih, a_gc, a_cari_id and a_ambar_id are also grouped, a
        ' document whose lines differ in any of them yields more than one row.
        S = "SELECT " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_id, " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhmas.a_tur AS Expr1, "
        S = S & " " & KUL.tper & "stkhmas.a_id AS Expr2, " & KUL.tper & "stkhdet.a_gc, "
        S = S & " " & KUL.tper & "stkhdet.a_cari_id , "
        S = S & " " & KUL.tper & "stkhdet.a_ambar_id  "

        S = S & " FROM " & KUL.tper & "stkhdet LEFT OUTER JOIN"
        s = s & " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id"
        s = s & " GROUP BY " & KUL.tper & "stkhdet.a_tur, " & KUL.tper & "stkhdet.a_id, " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhmas.a_tur, " & KUL.tper & "stkhmas.a_id, "
        s = s & " " & KUL.tper & "stkhdet.a_gc, " & KUL.tper & "stkhdet.a_cari_id, " & KUL.tper & "stkhdet.a_ambar_id"

        s = s & " HAVING  (" & KUL.tper & "stkhmas.a_tur IS NULL) AND (" & KUL.tper & "stkhmas.a_id IS NULL) AND (" & KUL.tper & "stkhdet.a_tur <> 50)"
        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            S = ""
            ' Inserts one header per row found, taking a_tarih, a_gc, a_ambar_id and a_cari_id
            ' from the detail. a_kod and a_bno both become 'S' + type + '-' + id, so a_tur 49 with
            ' a_id 12 gives 'S49-12'.
            S = "INSERT INTO " & KUL.tper & "stkhmas (a_tarih, a_gc, a_tur, a_id, a_kod, a_bno, a_ambar_id, a_cari_id)"
            s = s & " VALUES "
            s = s & " ("
            s = s & " N'" & TTAR.TR2UK(NULA(Tablo, dongu, "a_tarih")) & "' , "
            s = s & " N'" & NULA(Tablo, dongu, "a_gc") & "' , "
            s = s & " " & NULN(Tablo, dongu, "a_tur") & " , "
            s = s & " " & NULN(Tablo, dongu, "a_id") & " , "
            s = s & " 'S" & NULA(Tablo, dongu, "a_tur") & "-" & NULA(Tablo, dongu, "a_id") & "' , "
            s = s & " 'S" & NULA(Tablo, dongu, "a_tur") & "-" & NULA(Tablo, dongu, "a_id") & "' , "
            s = s & " " & NULN(Tablo, dongu, "a_ambar_id") & " , "
            s = s & " " & NULN(Tablo, dongu, "a_cari_id") & "  "
            s = s & " )"
            SQL_KOS(S, False)
        Next

        ' Unlike the first pass, this join also matches a_gc, so a type-49 document whose header
        ' exists only with a different a_gc still counts as headerless here.
        S = "SELECT DET.a_tur, DET.a_id, MAS.a_gc"
        S = s & " FROM "
        S = S & " " & KUL.tper & "stkhdet AS DET LEFT OUTER JOIN"
        s = s & " " & KUL.tper & "stkhmas AS MAS ON DET.a_gc = MAS.a_gc AND DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id"
        s = s & " GROUP BY DET.a_tur, DET.a_id, MAS.a_gc"
        S = S & " HAVING (DET.a_tur = 49) AND (MAS.a_gc IS NULL)"
        Tablo = SQL_TABLO(S, "T", False, False, False)
        ' For each such a_id both halves are removed: the 'C' lines of type 49 and the 'G' lines
        ' of type 50 with the same a_id.
        For dongu = 0 To Tablo.Rows.Count - 1
            S = "DELETE "
            S = S & " FROM " & KUL.tper & "stkhdet"
            S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
            SQL_KOS(S, False)
            S = "DELETE "
            S = S & " FROM " & KUL.tper & "stkhdet"
            S = S & " WHERE (a_gc = N'G') AND (a_tur = 50) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
            SQL_KOS(S, False)
        Next
        ' Every a_id used by type-50 lines needs a type-49 header in stkhmas with any a_gc, or
        ' both halves of that a_id are deleted. The first pass never creates type-50 headers, so
        ' the 49 header is the only anchor a G-side document has.
        S = "SELECT a_tur, a_id"
        S = S & " FROM " & KUL.tper & "stkhdet AS DET"
        S = S & " GROUP BY a_tur, a_id"
        S = S & " HAVING(a_tur = 50)"
        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            S = "SELECT a_tur, a_id"
            S = S & " FROM " & KUL.tper & "stkhmas AS mas"
            S = S & " WHERE (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
            Tablo2 = SQL_TABLO(S, "T", False, False, False)
            If Tablo2.Rows.Count = 0 Then
                S = "DELETE "
                S = S & " FROM " & KUL.tper & "stkhdet"
                S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
                SQL_KOS(S, False)
                S = "DELETE "
                S = S & " FROM " & KUL.tper & "stkhdet"
                S = S & " WHERE (a_gc = N'G') AND (a_tur = 50) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
                SQL_KOS(S, False)
            End If
        Next

        S = ""
        ' Groups type 49 and 50 lines together by a_id and a_sira only, with SUM(1) as a row
        ' count. A complete pair counts 2, and a line whose partner is missing counts 1. For
        ' example, id 7 sira 3 with only a G/50 line gives ADET 1.
        S = "SELECT a_id, a_sira, SUM(1) AS ADET"
        S = S & " FROM " & KUL.tper & "stkhdet"
        S = S & " WHERE (a_tur = 50) OR (a_tur = 49)"
        S = S & " GROUP BY a_id, a_sira"
        S = S & " HAVING(SUM(1) < 2)"
        S = S & " ORDER BY a_sira, a_id"
        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            S = ""
            S = "SELECT a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_ambar_id, a_oplan_id"
            S = S & " FROM " & KUL.tper & "stkhmas"
            S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
            Tablo2 = SQL_TABLO(S, "T", False, False, False)
            ' Without a C/49 header the lone line cannot be rebuilt, so both sides of the whole
            ' a_id are deleted, not only that line.
            If Tablo2.Rows.Count = 0 Then
                S = "DELETE "
                S = S & " FROM " & KUL.tper & "stkhdet"
                S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
                SQL_KOS(S, False)
                S = "DELETE "
                S = S & " FROM " & KUL.tper & "stkhdet"
                S = S & " WHERE (a_gc = N'G') AND (a_tur = 50) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
                SQL_KOS(S, False)
            Else
                ' Decides which side is missing. If no C/49 line exists at this a_sira, the lone
                ' line is the G/50 one and is copied back as C/49. Otherwise the G/50 side is
                ' missing and is copied from C/49.
                S = "SELECT a_gc, a_tur, a_id, a_sira "
                S = S & " FROM " & KUL.tper & "stkhdet"
                S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ") AND (a_sira = " & NULN(Tablo, dongu, "a_sira") & ")"
                Tablo3 = SQL_TABLO(S, "T", False, False, False)
                If Tablo3.Rows.Count = 0 Then
                    S = "INSERT INTO " & KUL.tper & "stkhdet "
                    s = s & " ("
                    s = s & " a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                    s = s & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, "
                    s = s & " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt"
                    s = s & " )"
                    ' Copies every column from the G/50 line except a_gc, a_tur and a_ambar_id;
                    ' a_ambar_id comes from the header's a_ambar_id in Tablo2 row 0. Tracing id 7
                    ' sira 3: the G line is found, and a C/49 line with the same a_sira is
                    ' inserted beside it.
                    S = S & " SELECT 'C' As a_gc, 49 As a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, " & NULN(Tablo2, 0, "a_ambar_id") & " As a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                    s = s & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, "
                    s = s & " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt"
                    S = S & " FROM " & KUL.tper & "stkhdet"
                    S = S & " WHERE (a_gc = N'G') AND (a_tur = 50) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ") AND (a_sira = " & NULN(Tablo, dongu, "a_sira") & ")"
                    SQL_KOS(S, False)
                Else
                    S = "INSERT INTO " & KUL.tper & "stkhdet "
                    s = s & " ("
                    s = s & " a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                    s = s & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, "
                    s = s & " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt"
                    s = s & " )"
                    ' The rebuilt G/50 line takes a_ambar_id from the C/49 header's a_oplan_id.
                    ' The two sides of a pair therefore draw a_ambar_id from different header
                    ' columns: a_ambar_id on the C side and a_oplan_id on the G side.
                    S = S & " SELECT 'G' As a_gc, 50 As a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, " & NULN(Tablo2, 0, "a_oplan_id") & " As a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                    s = s & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, "
                    s = s & " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt"
                    S = S & " FROM " & KUL.tper & "stkhdet"
                    S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ") AND (a_sira = " & NULN(Tablo, dongu, "a_sira") & ")"
                    SQL_KOS(S, False)
                End If
            End If
        Next


        S = ""
        ' Repeats the pairing check with a_stok_id added to the grouping. A pair whose two lines
        ' name different a_stok_id values now counts 1 per line and is caught, although the
        ' previous pass saw it as complete.
        S = "SELECT a_id, a_sira, a_stok_id, SUM(1) AS ADET"
        S = S & " FROM " & KUL.tper & "stkhdet"
        S = S & " WHERE (a_tur = 50 OR a_tur = 49)"
        S = S & " GROUP BY a_id, a_sira, a_stok_id"
        S = S & " HAVING(SUM(1) < 2)"
        S = S & " ORDER BY a_id, a_sira, a_stok_id"
        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            S = ""
            S = "SELECT a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_ambar_id, a_oplan_id"
            S = S & " FROM " & KUL.tper & "stkhmas"
            S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
            Tablo2 = SQL_TABLO(S, "T", False, False, False)

            ' Rebuilds the G/50 line from its C/49 partner in every case. The delete removes any G
            ' line at this a_id and a_sira, and the INSERT...SELECT copies the C line if one
            ' exists. When the lone line was itself the G line, the SELECT finds no C row, so the
            ' G line is removed and nothing replaces it.
            S = "DELETE "
            S = S & " FROM " & KUL.tper & "stkhdet"
            S = S & " WHERE (a_gc = N'G') AND (a_tur = 50) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ") AND (a_sira = " & NULN(Tablo, dongu, "a_sira") & ")"
            SQL_KOS(S, False)
            S = "INSERT INTO " & KUL.tper & "stkhdet "
            s = s & " ("
            s = s & " a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
            s = s & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, "
            s = s & " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt"
            s = s & " )"
            S = S & " SELECT 'G' As a_gc, 50 As a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, " & NULN(Tablo2, 0, "a_oplan_id") & " As a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
            s = s & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, "
            s = s & " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt"
            S = S & " FROM " & KUL.tper & "stkhdet"
            S = S & " WHERE (a_gc = N'C') AND (a_tur = 49) AND (a_id = " & NULN(Tablo, dongu, "a_id") & ") AND (a_sira = " & NULN(Tablo, dongu, "a_sira") & ")"
            SQL_KOS(S, False)

        Next

    End Sub
    ''' <summary>
    ''' Recomputes a_vadetarihi for every invoice header whose type maps in maxid to 'SCFAT'
    ''' (stkcmas) or 'SGFAT' (stkgmas). The existing a_vadetarihi is selected but not consulted, so
    ''' it is always overwritten. The same date goes to the stkhmas header with the same a_tur and
    ''' a_id, and if both passes touch one stkhmas key, the second pass wins.
    ''' </summary>
    Sub Fat_Vade_Tarihi()
        Dim S As String = ""
        Dim Tablo As New DataTable
        Dim dongu As Long = 0
        Dim TAR_GC As Date = Nothing
        Dim TAR_GC2 As String = ""

        S = ""
        S = "SELECT " & KUL.tper & "stkcmas.a_tur, " & KUL.tper & "stkcmas.a_id, " & KUL.tper & "stkcmas.a_tarih, " & KUL.tper & "stkcmas.a_vadetarihi, " & KUL.tfrm & "cari.a_vguna, "
        S = S & " " & KUL.tfrm & "cari.a_vguns, " & KUL.tper & "maxid.a_tur AS Expr1"
        S = S & " FROM         " & KUL.tper & "stkcmas INNER JOIN"
        s = s & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkcmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
        ' Joins maxid on its a_id against the header's a_tur, so the filter on maxid.a_tur selects
        ' invoice types by code. The INNER JOINs drop headers that have no matching cari or maxid
        ' row.
        s = s & " " & KUL.tper & "maxid ON " & KUL.tper & "stkcmas.a_tur = " & KUL.tper & "maxid.a_id"
        s = s & " WHERE (" & KUL.tper & "maxid.a_tur = N'SCFAT')"

        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            ' a_tarih is read as text and implicitly converted to Date under the current culture.
            ' This pass adds cari.a_vguns days, so a_vguns 30 puts the due date 30 days after
            ' a_tarih, and a negative count moves it earlier.
            TAR_GC = NULA(Tablo, dongu, "a_tarih")
            TAR_GC = DateAdd(DateInterval.Day, NULN(Tablo, dongu, "a_vguns"), TAR_GC)
            ' Assigning the Date to a String yields the culture's date-time text. Mid keeps the
            ' first 10 characters, which drops the time part only when the culture's short date is
            ' exactly 10 characters long; the result then goes through TTAR.TR2UK.
            TAR_GC2 = TAR_GC
            TAR_GC2 = Mid(TAR_GC2, 1, 10)

            S = "UPDATE " & KUL.tper & "stkcmas "
            s = s & " SET a_vadetarihi = N'" & TTAR.TR2UK(TAR_GC2) & "'"
            S = S & " WHERE a_tur = " & NULN(Tablo, dongu, "a_tur") & " and a_id =" & NULN(Tablo, dongu, "a_id") & ""
            SQL_KOS(S, False)
            S = "UPDATE " & KUL.tper & "stkhmas "
            s = s & " SET a_vadetarihi = N'" & TTAR.TR2UK(TAR_GC2) & "'"
            S = S & " WHERE a_tur = " & NULN(Tablo, dongu, "a_tur") & " and a_id =" & NULN(Tablo, dongu, "a_id") & ""
            SQL_KOS(S, False)
        Next

        S = ""
        S = "SELECT " & KUL.tper & "stkgmas.a_tur, " & KUL.tper & "stkgmas.a_id, " & KUL.tper & "stkgmas.a_tarih, " & KUL.tper & "stkgmas.a_vadetarihi, " & KUL.tfrm & "cari.a_vguna, "
        S = S & " " & KUL.tfrm & "cari.a_vguns, " & KUL.tper & "maxid.a_tur AS Expr1"
        S = S & " FROM         " & KUL.tper & "stkgmas INNER JOIN"
        s = s & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkgmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
        s = s & " " & KUL.tper & "maxid ON " & KUL.tper & "stkgmas.a_tur = " & KUL.tper & "maxid.a_id"
        s = s & " WHERE (" & KUL.tper & "maxid.a_tur = N'SGFAT')"

        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            TAR_GC = NULA(Tablo, dongu, "a_tarih")
            ' The stkgmas pass adds cari.a_vguna instead of a_vguns; every other step matches the
            ' stkcmas pass.
            TAR_GC = DateAdd(DateInterval.Day, NULN(Tablo, dongu, "a_vguna"), TAR_GC)
            TAR_GC2 = TAR_GC
            TAR_GC2 = Mid(TAR_GC2, 1, 10)

            S = "UPDATE " & KUL.tper & "stkgmas "
            s = s & " SET a_vadetarihi = N'" & TTAR.TR2UK(TAR_GC2) & "'"
            S = S & " WHERE a_tur = " & NULN(Tablo, dongu, "a_tur") & " and a_id =" & NULN(Tablo, dongu, "a_id") & ""
            SQL_KOS(S, False)
            S = "UPDATE " & KUL.tper & "stkhmas "
            s = s & " SET a_vadetarihi = N'" & TTAR.TR2UK(TAR_GC2) & "'"
            S = S & " WHERE a_tur = " & NULN(Tablo, dongu, "a_tur") & " and a_id =" & NULN(Tablo, dongu, "a_id") & ""
            SQL_KOS(S, False)
        Next

    End Sub
    ''' <summary>
    ''' In stkcdet, stkgdet and stkhdet, points each line whose a_fattur or a_fatid is NULL or 0 at
    ''' its own document by copying a_tur and a_id. Because of the OR, both columns are overwritten
    ''' even when only one was empty: a_fattur 49 with a_fatid 0 becomes a_fattur = a_tur and
    ''' a_fatid = a_id. Lines already linked elsewhere are left alone, so a repeat run finds nothing
    ''' new unless a_tur or a_id itself is 0.
    ''' </summary>
    Sub Fat_Irs_Baglanti()
        Dim S As String
        Dim Tablo As New DataTable

        S = ""
        s = s & " UPDATE " & KUL.tper & "stkcdet"
        S = S & " SET "
        S = S & " a_fattur = a_tur, "
        S = S & " a_fatid  = a_id "
        S = S & " WHERE     "
        S = S & " (a_fattur IS NULL) OR"
        S = S & " (a_fattur = 0) OR"
        S = S & " (a_fatid IS NULL) OR"
        S = S & " (a_fatid = 0)"
        ' The Boolean from SQL_KOS is tested, but the branch is empty, so execution continues with
        ' the next table whatever it returns.
        If SQL_KOS(S, False) = True Then
        End If


        S = ""
        s = s & " UPDATE " & KUL.tper & "stkgdet"
        S = S & " SET "
        S = S & " a_fattur = a_tur, "
        S = S & " a_fatid  = a_id "
        S = S & " WHERE     "
        S = S & " (a_fattur IS NULL) OR"
        S = S & " (a_fattur = 0) OR"
        S = S & " (a_fatid IS NULL) OR"
        S = S & " (a_fatid = 0)"
        If SQL_KOS(S, False) = True Then
        End If

        S = ""
        s = s & " UPDATE " & KUL.tper & "stkhdet"
        S = S & " SET "
        S = S & " a_fattur = a_tur, "
        S = S & " a_fatid  = a_id "
        S = S & " WHERE     "
        S = S & " (a_fattur IS NULL) OR"
        S = S & " (a_fattur = 0) OR"
        S = S & " (a_fatid IS NULL) OR"
        S = S & " (a_fatid = 0)"
        If SQL_KOS(S, False) = True Then
        End If

    End Sub
    ''' <summary>
    ''' Copies a_kdvtevora and a_kdvtevtut from stkcmas headers, then from stkgmas headers, onto the
    ''' stkhmas header with the same a_tur and a_id. Only sources where both values are non-zero are
    ''' copied, so a stkhmas header whose source has either value at 0 keeps its current values. The
    ''' stkgmas pass runs second, so its values win when both tables hold the same key.
    ''' </summary>
    Sub TEVKIAT_GUNCELLE()
        Dim S As String
        Dim Tablo As New DataTable
        Dim dongu As Long

        S = ""
        S = "SELECT a_tur, a_id, a_kdvtevora, a_kdvtevtut"
        S = S & " FROM " & KUL.tper & "stkcmas"
        S = S & " WHERE (a_kdvtevora <> 0) AND (a_kdvtevtut <> 0)"
        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            S = ""
            S = "Update " & KUL.tper & "stkhmas"
            ' The two values from NULD are placed unquoted in the SET clause as numeric literals.
            S = S & " SET a_kdvtevora = " & NULD(Tablo, dongu, "a_kdvtevora") & ", a_kdvtevtut = " & NULD(Tablo, dongu, "a_kdvtevtut") & ""
            S = S & " WHERE (a_tur = " & NULN(Tablo, dongu, "a_tur") & ") AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
            SQL_KOS(S, False)
        Next

        S = ""
        S = "SELECT a_tur, a_id, a_kdvtevora, a_kdvtevtut"
        S = S & " FROM " & KUL.tper & "stkgmas"
        S = S & " WHERE (a_kdvtevora <> 0) AND (a_kdvtevtut <> 0)"
        Tablo = SQL_TABLO(S, "T", False, False, False)
        For dongu = 0 To Tablo.Rows.Count - 1
            S = ""
            S = "Update " & KUL.tper & "stkhmas"
            S = S & " SET a_kdvtevora = " & NULD(Tablo, dongu, "a_kdvtevora") & ", a_kdvtevtut = " & NULD(Tablo, dongu, "a_kdvtevtut") & ""
            S = S & " WHERE (a_tur = " & NULN(Tablo, dongu, "a_tur") & ") AND (a_id = " & NULN(Tablo, dongu, "a_id") & ")"
            SQL_KOS(S, False)
        Next
    End Sub

End Class
