' Loads the stock lines recorded against one invoice into the form's table tablo, and separately
' reports whether a document has installments with a paid amount. irsaliye_bagla builds one query
' over stkhdet joined with stock, ÖTV and warehouse data, then turns each result row into a new
' tablo row whose item names match the field names set up in Grid1_Yukle. It calls FARE(Me, 1)
' before the query and FARE(Me, 0) after the loop, then refreshes L_SATSAY. TAKSITLI_MI runs its
' own query on takdet and uses only the number of rows it returns.
Imports eyaz.eyazdll4
Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------------------
    Public Sub irsaliye_bagla(ByVal tur As Int64, ByVal id As Int64)
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim SATIR As DataRow
        Dim SATIRSAY As Int64 = 0
        '--------------------------------------------------------------------------------------------------------------
        SQL = ""
        ' Each alias in this SELECT list must match the name later passed to NULA, NULD or NULN.
        ' Renaming only one side means the loop reads a column the result does not hold.
        SQL = "SELECT "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_tur, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_id, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_sira As sira, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_sirano As sirano, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_mik as smik, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_brmfiy as sfiyat, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_kdv as skdvo, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_kdvtut as skdvtut, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_isk as sisko, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_isk1 as sisko1, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_isk2 as sisko2, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_isk3 as sisko3, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_isk4 as sisko4, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_isk5 as sisko5, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_sbrm as sabirim, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_sbrmcrp as sbrmcarp, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_sbrmmik as sbrmmik, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_sbrmfiy as sbrmfiy, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_isktut as sisktut, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_tutar as stutar, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_ack as sack, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_otv as otvy, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_otvtut as otvt, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_oivy as oivy, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_oivt as oivt, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_did as sdovtur, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_dtut as sdovtut, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_dkur as sdovkur, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_perid as per_id, "
        SQL = SQL & " " & KUL.tfrm & "stok.a_kod as skod, "
        SQL = SQL & " " & KUL.tfrm & "stok.a_adi as sadi, "
        SQL = SQL & " " & KUL.tfrm & "stok.a_birim as sbrm, "
        SQL = SQL & " " & KUL.tfrm & "stok.a_tur as sstur, "
        SQL = SQL & " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_ambar_id, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_indirim, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_gsisko, "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_gsiskt, "
        ' sdovadi, a_sipdur, sdovtutharic and MMSEV come back as constants. The loop fills sdovadi
        ' and sdovtutharic itself and sets MMSEV to 0, while a_sipdur is never copied into the new
        ' row.
        SQL = SQL & " '' As sdovadi ,"
        SQL = SQL & " '' As a_sipdur ,"
        SQL = SQL & " " & KUL.tfrm & "stok.a_opsgun as sopsgun, "
        SQL = SQL & " 0.00 As sdovtutharic ,"
        SQL = SQL & " " & KUL.tper & "stkhdet.a_fatfiyat, "
        SQL = SQL & " " & KUL.tfrm & "stok.a_reftip, "
        SQL = SQL & " 0 As MMSEV , "
        SQL = SQL & " " & KUL.tfrm & "stok.a_selo, "
        ' The last item in the SELECT list has no trailing comma because FROM follows directly.
        SQL = SQL & " " & KUL.tfrm & "otv.a_tur AS a_otvturu"
        SQL = SQL & " FROM  "
        ' stkhdet is the preserved side of both outer joins, so a line whose stock, ÖTV or
        ' warehouse record is missing still loads, with those fields NULL.
        SQL = SQL & " " & KUL.tfrm & "otv RIGHT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "stok ON " & KUL.tfrm & "otv.a_id = " & KUL.tfrm & "stok.a_otvid RIGHT OUTER JOIN"
        SQL = SQL & " " & KUL.tper & "stkhdet LEFT OUTER JOIN"
        ' Two ON clauses follow each other here. The first pairs stkhdet with ambar, and the
        ' second closes the stok RIGHT OUTER JOIN on the stock id. Moving either one changes which
        ' tables each join links.
        SQL = SQL & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkhdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id ON " & KUL.tfrm & "stok.a_id = " & KUL.tper & "stkhdet.a_stok_id"
        SQL = SQL & " WHERE "
        ' tur and id are Int64, so the concatenated text can only be a number.
        SQL = SQL & " " & KUL.tper & "stkhdet.a_fattur = " & tur & " AND "
        SQL = SQL & " " & KUL.tper & "stkhdet.a_fatid = " & id & " AND "
        ' Lines whose own a_tur equals the invoice type are skipped, so only lines from other
        ' documents are loaded. Lines with a_refsira set are also left out.
        SQL = SQL & " " & KUL.tper & "stkhdet.a_tur <> " & tur & " "
        SQL = SQL & " AND " & KUL.tper & "stkhdet.a_refsira IS NULL "
        ' Sorting by a_sirano adds the rows to tablo in their stored line order.
        SQL = SQL & " ORDER BY " & KUL.tper & "stkhdet.a_sirano"
        FARE(Me, 1)
        T = SQL_TABLO(SQL, "T", False, False, False)
        ' When the query returns no rows, the loop body is skipped, but the label below is still
        ' updated.
        For SATIRSAY = 0 To T.Rows.Count - 1

            ' NewRow gives a row with tablo's own columns, so every name written to SATIR.Item
            ' must already exist in tablo.
            SATIR = tablo.NewRow
            SATIR.Item("a_tur") = NULN(T, SATIRSAY, "a_tur")
            SATIR.Item("a_id") = NULN(T, SATIRSAY, "a_id")
            SATIR.Item("bos") = ""
            ' sira and sid are stored as trimmed text read through NULA, while sirano goes through
            ' NULN.
            SATIR.Item("sira") = Trim(NULA(T, SATIRSAY, "sira"))
            SATIR.Item("sirano") = NULN(T, SATIRSAY, "sirano")
            SATIR.Item("sid") = Trim(NULA(T, SATIRSAY, "sid"))
            SATIR.Item("skod") = Trim(NULA(T, SATIRSAY, "skod"))
            SATIR.Item("sadi") = Trim(NULA(T, SATIRSAY, "sadi"))
            ' The ambar join is an outer join, so a line with no matching warehouse has a NULL
            ' a_ambar_adi. That value is read through NULA.
            SATIR.Item("smik") = NULD(T, SATIRSAY, "smik")
            SATIR.Item("sbrm") = Trim(NULA(T, SATIRSAY, "sbrm"))
            SATIR.Item("sfiyat") = NULD(T, SATIRSAY, "sfiyat")
            SATIR.Item("skdvo") = NULD(T, SATIRSAY, "skdvo")
            SATIR.Item("sisko") = NULD(T, SATIRSAY, "sisko")
            SATIR.Item("sisko1") = NULD(T, SATIRSAY, "sisko1")
            SATIR.Item("sisko2") = NULD(T, SATIRSAY, "sisko2")
            SATIR.Item("sisko3") = NULD(T, SATIRSAY, "sisko3")
            SATIR.Item("sisko4") = NULD(T, SATIRSAY, "sisko4")
            SATIR.Item("sisko5") = NULD(T, SATIRSAY, "sisko5")
            ' Unlike sira, sid and the stock names, sack is stored without Trim, so its spaces are
            ' kept.
            SATIR.Item("sack") = NULA(T, SATIRSAY, "sack")
            ' The amount is recomputed as quantity times unit price, e.g. 3 × 12.50 = 37.50. The
            ' stored stutar goes to tut_top and sbrmfykdv instead.
            SATIR.Item("stutar") = NULD(T, SATIRSAY, "smik") * NULD(T, SATIRSAY, "sfiyat")
            SATIR.Item("sisktut") = NULD(T, SATIRSAY, "sisktut")
            SATIR.Item("skdvtut") = NULD(T, SATIRSAY, "skdvtut")
            SATIR.Item("sdovtur") = NULN(T, SATIRSAY, "sdovtur")
            ' Runs one lookup per loaded row, so the number of queries grows with the number of
            ' lines.
            SATIR.Item("sdovadi") = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(T, SATIRSAY, "sdovtur"))
            SATIR.Item("sdovtut") = NULD(T, SATIRSAY, "sdovtut")
            SATIR.Item("sdovkur") = NULD(T, SATIRSAY, "sdovkur")
            ' Foreign-currency unit price without VAT: line total / (1 + VAT% / 100) / quantity.
            ' For example, 118 / 1.18 / 2 = 50.
            SATIR.Item("sdovtutharic") = If(NULD(T, SATIRSAY, "smik") <> 0, NULD(T, SATIRSAY, "sdovtut") / (1 + (NULD(T, SATIRSAY, "skdvo") / 100)) / NULD(T, SATIRSAY, "smik"), 0)
            ' The value computed above is passed through Val and then kurus with precision 2
            ' before it is written back. When smik is 0 the input is 0.
            SATIR.Item("sdovtutharic") = kurus(Val(SATIR.Item("sdovtutharic")), 2)
            SATIR.Item("a_indirim") = NULD(T, SATIRSAY, "a_indirim")
            SATIR.Item("a_gsisko") = NULD(T, SATIRSAY, "a_gsisko")
            SATIR.Item("a_gsiskt") = NULD(T, SATIRSAY, "a_gsiskt")
            ' itur and ino copy the source line's a_tur and a_id into the separate grid columns 23
            ' and 24.
            SATIR.Item("itur") = NULN(T, SATIRSAY, "a_tur")
            SATIR.Item("ino") = NULN(T, SATIRSAY, "a_id")
            ' tut_kdv and tut_isk take the same stored values as skdvtut and sisktut, so each pair
            ' starts out equal.
            SATIR.Item("tut_kdv") = NULD(T, SATIRSAY, "skdvtut")
            SATIR.Item("tut_isk") = NULD(T, SATIRSAY, "sisktut")
            SATIR.Item("tut_top") = NULD(T, SATIRSAY, "stutar")
            SATIR.Item("otvy") = NULD(T, SATIRSAY, "otvy")
            SATIR.Item("otvt") = NULD(T, SATIRSAY, "otvt")
            SATIR.Item("oivy") = NULD(T, SATIRSAY, "oivy")
            SATIR.Item("oivt") = NULD(T, SATIRSAY, "oivt")
            ' per_id is read with NULD here, while the personnel lookup below reads the same
            ' column with NULN.
            SATIR.Item("per_id") = NULD(T, SATIRSAY, "per_id")
            ' This is a second lookup per row, by per_id against the personnel table.
            SATIR.Item("per_ad") = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(T, SATIRSAY, "per_id"))
            SATIR.Item("sstur") = Trim(NULA(T, SATIRSAY, "sstur"))
            SATIR.Item("a_ambar_adi") = NULA(T, SATIRSAY, "a_ambar_adi")
            SATIR.Item("a_ambar_id") = NULN(T, SATIRSAY, "a_ambar_id")
            SATIR.Item("a_fatfiyat") = NULD(T, SATIRSAY, "a_fatfiyat")
            SATIR.Item("a_otvturu") = NULA(T, SATIRSAY, "a_otvturu")
            SATIR.Item("a_selo") = NULN(T, SATIRSAY, "sopsgun")
            ' With no secondary unit, the base unit stands in with multiplier 1, so the secondary
            ' quantity and price equal smik and sfiyat.
            If NULA(T, SATIRSAY, "sabirim") <> "" Then
                SATIR.Item("sabirim") = NULA(T, SATIRSAY, "sabirim")
                SATIR.Item("sbrmcarp") = NULD(T, SATIRSAY, "sbrmcarp")
                SATIR.Item("sbrmmik") = NULD(T, SATIRSAY, "sbrmmik")
                SATIR.Item("sbrmfiy") = NULD(T, SATIRSAY, "sbrmfiy")
            Else
                SATIR.Item("sabirim") = Trim(NULA(T, SATIRSAY, "sbrm"))
                SATIR.Item("sbrmcarp") = 1
                SATIR.Item("sbrmmik") = NULD(T, SATIRSAY, "smik")
                SATIR.Item("sbrmfiy") = NULD(T, SATIRSAY, "sfiyat")
            End If
            ' Unit price from the stored line amount: stutar 59 over quantity 2 gives 29.5.
            SATIR.Item("sbrmfykdv") = If(NULD(T, SATIRSAY, "smik") <> 0, NULD(T, SATIRSAY, "stutar") / NULD(T, SATIRSAY, "smik"), 0)
            SATIR.Item("a_reftip") = NULA(T, SATIRSAY, "a_reftip")
            SATIR.Item("MMSEV") = 0
            ' This overwrites the sopsgun value set earlier, so a_selo ends up holding the stock's
            ' a_selo.
            SATIR.Item("a_selo") = NULN(T, SATIRSAY, "a_selo")
            tablo.Rows.Add(SATIR)

        Next
        ' Counts every row in tablo, including rows that were there before this call. Str puts a
        ' leading space before a positive number.
        L_SATSAY.Text = Str(tablo.Rows.Count)
        FARE(Me, 0)
    End Sub
    '-----------------------------------------------------------------------------
    Public Function TAKSITLI_MI(ByVal Tur As Int64, ByVal Id As Int64) As Boolean
        Dim SQL As String = ""
        Dim TAK_TAB As New DataTable
        '---------------------------------------------------------------------------------------
        SQL = ""
        ' Only the row count of this result is used. None of the selected columns are read.
        SQL = "SELECT a_tur, a_id, a_sira, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_odenen"
        SQL = SQL & " FROM " & KUL.tper & "takdet "
        SQL = SQL & " WHERE a_tur = " & Tur & " AND a_id = " & Id & " AND a_odenen <> 0"
        TAK_TAB = SQL_TABLO(SQL, "T", False, False, False)
        ' For example, three installment rows that all have a_odenen 0 give an empty table, so the
        ' function returns False.
        If TAK_TAB.Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
