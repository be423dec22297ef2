' Form helpers that move data between the form's controls and the database through eyaz.eyazdll4,
' building SQL as concatenated text with table names prefixed by KUL.tper or KUL.tfrm. The payment
' path reads its reference, date, number and place ids from fixed text boxes, so those controls
' must be filled before it runs. It writes a nakitgc row and a matching TERS_ISLEM record, then
' shifts two balances through BG. Stock lines linked to a given type and id are appended to the
' shared tablo DataTable, while a takdet lookup and a summing pass over DGV1 feed checks and the
' total labels.
Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts when kesin is 1 and reverses when kesin is 0; any other value does nothing. BN.Tag
    ''' supplies the account id and TextBox19.Tag the reference id. A posting moves the balances
    ''' with B+ and A+, and a reversal uses B- and A- with the same converted amount. A reversal
    ''' therefore cancels the balance effect of a posting of equal TUTAR, but it writes no rows and
    ''' removes none.
    ''' </summary>
    Public Sub BANKAYA_TEDIYE(ByVal kesin As Integer, ByVal BN As TextBox, ByVal TUTAR As Double, ByVal Sube_Id As Long)
        Dim ISLEM As String = ""
        Dim TUR As Long = 0
        Dim banka_id As Long = 0
        Dim REF_id As Long = 0
        Dim SAY As Long = 0
        Dim DT As New DataTable
        Dim ISK As Double = 0
        ' The same type code goes to MAX_FIS_BANKA, into the a_tur column and to EKLE, so the
        ' number, the row and the TERS_ISLEM record all use one kind.
        Const NK_tur As Long = 28

        Dim CARI_BR As Double = 0
        Dim BANKA_BR As Double = 0
        Dim DOVTUR As Long = 0
        Dim sdovkur As Double = 0
        Dim sdovtut As Double = 0

        banka_id = Val(BN.Tag)
        REF_id = Val(TextBox19.Tag)
        If kesin = 1 Then
            TUR = NK_tur
            ' SAY is reused as a_id and inside both document numbers, e.g. SAY = 57 gives KKI-57
            ' for both a_islemno and a_belgeno.
            SAY = TSAY.MAX_FIS_BANKA(TUR, 1)
            ISLEM = ""
            ISLEM = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_sube_id )"
            ' INSERT ... SELECT of literal values writes exactly one row without a FROM clause, so
            ' the SELECT items must stay in the same order as the column list above.
            ISLEM = ISLEM & " SELECT "
            ISLEM = ISLEM & " " & TUR & " AS a_tur, "
            ISLEM = ISLEM & " " & SAY & " AS a_id, "
            ISLEM = ISLEM & " 'C' AS a_gc, "
            ISLEM = ISLEM & " " & banka_id & " AS a_banka_id, "
            ISLEM = ISLEM & " 'KKI-" & SAY & "' AS a_islemno, "
            ISLEM = ISLEM & " 'KKI-" & SAY & "' AS a_belgeno, "
            ISLEM = ISLEM & "  " & REF_id & "  AS a_ref_id, "
            ' Assigning the text to a Date uses the current culture and throws if the box holds no
            ' valid date, which happens before anything is written. Turning it back into a string
            ' gives the culture's date form, which is what TR2UK receives.
            Dim TARIH As Date = TextBox5.Text
            Dim TARIH_STR As String = TARIH
            ISLEM = ISLEM & " N'" & eyaz.eyazdll4.TTAR.TR2UK(TARIH_STR) & "' AS a_tarih, "
            ' TextBox8 text is escaped because it sits inside quotes, while numeric values below
            ' are concatenated unquoted.
            ISLEM = ISLEM & " N'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TextBox8.Text) & " Nolu Faturanın Kredi Kartı İle taksit İşlemi' AS a_ack, "
            ' TUTAR goes through V_SIL and Val here and in every later use, so the row, the
            ' TERS_ISLEM record and both balance calls receive the same figure.
            ISLEM = ISLEM & " " & Val(eyaz.eyazdll4.V_SIL(TUTAR)) & " AS a_mebla, "
            ISLEM = ISLEM & " 'FATURA' AS a_yer, "
            Dim YER_ID As Long = Val(K_ID.Text)
            ISLEM = ISLEM & " " & YER_ID & " AS a_yerid, "
            ISLEM = ISLEM & " " & Val(FTUR.Tag) & " AS a_yertur, "

            ISLEM = ISLEM & " N'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(eyaz.eyazdll4.KUL.KOD) & "' AS a_cuser, "
            ' The creation and modification stamps get the same current date and time because the
            ' row is new. The time uses the machine culture's short time format.
            ISLEM = ISLEM & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            ISLEM = ISLEM & " N'" & Date.Now.ToShortTimeString() & "' AS a_ctime, "
            ISLEM = ISLEM & " N'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(eyaz.eyazdll4.KUL.KOD) & "' AS a_muser, "
            ISLEM = ISLEM & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            ISLEM = ISLEM & " N'" & Date.Now.ToShortTimeString() & "' AS a_mtime,"
            ' A branch id of 0 is stored as SQL NULL rather than 0, while T18_SUBE_ID below still
            ' receives the raw 0.
            If Sube_Id = 0 Then
                ISLEM = ISLEM & "  Null As a_sube_id  "
            Else
                ISLEM = ISLEM & "  " & Sube_Id & " as a_sube_id "
            End If
            ' The TERS_ISLEM record is written only when SQL_KOS returns True, and the balances
            ' move only when EKLE also returns True. If EKLE fails, the nakitgc row remains
            ' without any balance change.
            If eyaz.eyazdll4.SQL_KOS(ISLEM) = True Then
                Dim KMT As New eyaz.eyazdll4.TERS_ISLEM
                ' T03_T_ID and T06_REF_ID both take the reference id. The numbers repeat those of
                ' the inserted row, so the two records share KKI-SAY.
                KMT.T03_T_ID = REF_id
                KMT.T04_ISLEM_NO = "KKI-" & SAY
                KMT.T05_BELGE_NO = "KKI-" & SAY
                KMT.T06_REF_ID = REF_id
                ' T07_TARIH gets the raw box text, unlike the insert, which rewrote the date
                ' through TR2UK.
                KMT.T07_TARIH = TextBox5.Text
                KMT.T08_ACK = TextBox19.Text & " " & Label27.Text & " " & TextBox8.Text & " Fatura karşılığı ödenen"
                KMT.T09_MEBLA = Val(eyaz.eyazdll4.V_SIL(TUTAR))
                KMT.T10_YER = "FATURA"
                KMT.T11_YER_ID = K_ID.Text
                KMT.T12_YER_TUR = Val(FTUR.Tag)
                KMT.T18_SUBE_ID = Sube_Id
                If KMT.EKLE(TUR) = True Then
                    eyaz.eyazdll4.BG.cari_guncelle(REF_id, Val(eyaz.eyazdll4.V_SIL(TUTAR)), "B+")
                    eyaz.eyazdll4.BG.banka_guncelle(banka_id, Val(eyaz.eyazdll4.V_SIL(TUTAR)), "A+")
                End If
            End If
        End If

        ' The reversal path runs only the two balance calls with minus signs; it takes no number
        ' and inserts no row.
        If kesin = 0 Then
            eyaz.eyazdll4.BG.cari_guncelle(REF_id, Val(eyaz.eyazdll4.V_SIL(TUTAR)), "B-")
            eyaz.eyazdll4.BG.banka_guncelle(banka_id, Val(eyaz.eyazdll4.V_SIL(TUTAR)), "A-")
        End If
    End Sub

    ''' <summary>
    ''' Appends one tablo row per stkhdet line whose a_fattur and a_fatid equal tur and id, whose
    ''' own a_tur differs from tur and whose a_refsira is NULL, in a_sirano order. Existing tablo
    ''' rows are kept, so a second call for the same pair adds the lines again.
    ''' </summary>
    Public Sub irsaliye_bagla(ByVal tur As Long, ByVal id As Long)
        Dim SORGU As String = ""
        Dim DT As New DataTable
        Dim ROW As DataRow
        Dim i As Long = 0

        SORGU = ""
        SORGU = "SELECT "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_tur, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_id, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_sira As sira, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_sirano As sirano, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_stok_id as sid, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_mik as smik, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_brmfiy as sfiyat, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_kdv as skdvo, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_kdvtut as skdvtut, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_isk as sisko, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_isk1 as sisko1, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_isk2 as sisko2, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_isk3 as sisko3, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_isk4 as sisko4, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_isk5 as sisko5, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_sbrm as sabirim, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_sbrmcrp as sbrmcarp, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_sbrmmik as sbrmmik, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_sbrmfiy as sbrmfiy, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_isktut as sisktut, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_tutar as stutar, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_ack as sack, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_otv as otvy, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_otvtut as otvt, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_oivy as oivy, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_oivt as oivt, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_did as sdovtur, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_dtut as sdovtut, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_dkur as sdovkur, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_perid as per_id, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod as skod, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi as sadi, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_birim as sbrm, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_tur as sstur, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_ambar_id, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_indirim, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_gsisko, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_gsiskt, "
        ' Constant columns such as sdovadi, sdovtutharic and MMSEV give the result the column set
        ' the loop reads. sdovadi and sdovtutharic are then recomputed per row.
        SORGU = SORGU & " '' As sdovadi ,"
        SORGU = SORGU & " '' As a_sipdur ,"
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_opsgun as sopsgun, "
        SORGU = SORGU & " 0.00 As sdovtutharic ,"
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_fatfiyat, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_reftip, "
        SORGU = SORGU & " 0 As MMSEV , "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_selo, "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "otv.a_tur AS a_otvturu,"
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_reftur"
        SORGU = SORGU & " FROM  "
        ' The join nesting keeps every matching stkhdet row: ambar is LEFT joined to stkhdet, stok
        ' is RIGHT joined to that result and otv RIGHT joined to stok. A line with no stok, ambar
        ' or otv record therefore still appears, with NULL in those columns.
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "otv RIGHT OUTER JOIN"
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "stok ON " & eyaz.eyazdll4.KUL.tfrm & "otv.a_id = " & eyaz.eyazdll4.KUL.tfrm & "stok.a_otvid RIGHT OUTER JOIN"
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet LEFT OUTER JOIN"
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tfrm & "ambar ON " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_ambar_id = " & eyaz.eyazdll4.KUL.tfrm & "ambar.a_id ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id = " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_stok_id"
        SORGU = SORGU & " WHERE "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_fattur = " & tur & " AND "
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_fatid = " & id & " AND "
        ' Lines whose own a_tur equals tur are left out, so only lines of other types bound to
        ' this pair are loaded.
        SORGU = SORGU & " " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_tur <> " & tur & " "
        SORGU = SORGU & " AND " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_refsira IS NULL "
        SORGU = SORGU & " ORDER BY " & eyaz.eyazdll4.KUL.tper & "stkhdet.a_sirano"

        ' FARE is called with 1 here and with 0 after the loop, bracketing the query and the row
        ' building.
        eyaz.eyazdll4.FARE(Me, 1)
        DT = eyaz.eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)

        For i = 0 To DT.Rows.Count - 1
            ROW = tablo.NewRow
            ROW("a_tur") = eyaz.eyazdll4.NULN(DT, i, "a_tur")
            ROW("a_id") = eyaz.eyazdll4.NULN(DT, i, "a_id")

            ROW("bos") = ""

            ROW("sira") = Trim(eyaz.eyazdll4.NULA(DT, i, "sira"))
            ROW("sirano") = eyaz.eyazdll4.NULN(DT, i, "sirano")
            ROW("sid") = Trim(eyaz.eyazdll4.NULA(DT, i, "sid"))
            ROW("skod") = Trim(eyaz.eyazdll4.NULA(DT, i, "skod"))
            ROW("sadi") = Trim(eyaz.eyazdll4.NULA(DT, i, "sadi"))
            ROW("smik") = eyaz.eyazdll4.NULD(DT, i, "smik")

            ROW("sbrm") = Trim(eyaz.eyazdll4.NULA(DT, i, "sbrm"))

            ROW("sfiyat") = eyaz.eyazdll4.NULD(DT, i, "sfiyat")
            ROW("skdvo") = eyaz.eyazdll4.NULD(DT, i, "skdvo")
            ROW("sisko") = eyaz.eyazdll4.NULD(DT, i, "sisko")
            ROW("sisko1") = eyaz.eyazdll4.NULD(DT, i, "sisko1")
            ROW("sisko2") = eyaz.eyazdll4.NULD(DT, i, "sisko2")
            ROW("sisko3") = eyaz.eyazdll4.NULD(DT, i, "sisko3")
            ROW("sisko4") = eyaz.eyazdll4.NULD(DT, i, "sisko4")
            ROW("sisko5") = eyaz.eyazdll4.NULD(DT, i, "sisko5")
            ROW("sack") = eyaz.eyazdll4.NULA(DT, i, "sack")
            ' In tablo, stutar is recomputed as smik times sfiyat, e.g. 3 × 12.50 = 37.50. tut_top
            ' below keeps the stored a_tutar, so the two can differ.
            ROW("stutar") = eyaz.eyazdll4.NULD(DT, i, "smik") * eyaz.eyazdll4.NULD(DT, i, "sfiyat")
            ROW("sisktut") = eyaz.eyazdll4.NULD(DT, i, "sisktut")
            ROW("skdvtut") = eyaz.eyazdll4.NULD(DT, i, "skdvtut")

            ROW("sdovtur") = eyaz.eyazdll4.NULN(DT, i, "sdovtur")
            ' The code is looked up by id in tbl_doviz, a table name used without any KUL prefix,
            ' unlike the personel lookup below.
            ROW("sdovadi") = eyaz.eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", eyaz.eyazdll4.NULN(DT, i, "sdovtur"))
            ROW("sdovtut") = eyaz.eyazdll4.NULD(DT, i, "sdovtut")
            ROW("sdovkur") = eyaz.eyazdll4.NULD(DT, i, "sdovkur")
            ' The foreign amount is divided by (1 + skdvo/100) and then by quantity, e.g. 118 /
            ' 1.18 / 2 = 50. A zero quantity gives 0 instead of dividing by zero.
            ROW("sdovtutharic") = If(eyaz.eyazdll4.NULD(DT, i, "smik") <> 0, eyaz.eyazdll4.NULD(DT, i, "sdovtut") / (1 + (eyaz.eyazdll4.NULD(DT, i, "skdvo") / 100)) / eyaz.eyazdll4.NULD(DT, i, "smik"), 0)
            ROW("sdovtutharic") = eyaz.eyazdll4.kurus(Val(ROW("sdovtutharic")), 2)

            ROW("a_indirim") = eyaz.eyazdll4.NULD(DT, i, "a_indirim")
            ROW("a_gsisko") = eyaz.eyazdll4.NULD(DT, i, "a_gsisko")
            ROW("a_gsiskt") = eyaz.eyazdll4.NULD(DT, i, "a_gsiskt")

            ' itur and ino repeat a_tur and a_id, keeping the source line's identity in separate
            ' columns.
            ROW("itur") = eyaz.eyazdll4.NULN(DT, i, "a_tur")
            ROW("ino") = eyaz.eyazdll4.NULN(DT, i, "a_id")
            ROW("tut_kdv") = eyaz.eyazdll4.NULD(DT, i, "skdvtut")
            ROW("tut_isk") = eyaz.eyazdll4.NULD(DT, i, "sisktut")
            ROW("tut_top") = eyaz.eyazdll4.NULD(DT, i, "stutar")

            ROW("otvy") = eyaz.eyazdll4.NULD(DT, i, "otvy")
            ROW("otvt") = eyaz.eyazdll4.NULD(DT, i, "otvt")
            ROW("oivy") = eyaz.eyazdll4.NULD(DT, i, "oivy")
            ROW("oivt") = eyaz.eyazdll4.NULD(DT, i, "oivt")
            ROW("per_id") = eyaz.eyazdll4.NULD(DT, i, "per_id")
            ROW("per_ad") = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "personel", "a_id", "a_adi", eyaz.eyazdll4.NULN(DT, i, "per_id"))
            ROW("sstur") = Trim(eyaz.eyazdll4.NULA(DT, i, "sstur"))
            ROW("a_ambar_adi") = eyaz.eyazdll4.NULA(DT, i, "a_ambar_adi")
            ROW("a_ambar_id") = eyaz.eyazdll4.NULN(DT, i, "a_ambar_id")

            ROW("a_fatfiyat") = eyaz.eyazdll4.NULD(DT, i, "a_fatfiyat")
            ROW("a_otvturu") = eyaz.eyazdll4.NULA(DT, i, "a_otvturu")
            ROW("a_selo") = eyaz.eyazdll4.NULN(DT, i, "sopsgun")

            ' When sabirim is empty, the stok unit is used with sbrmcarp 1 and the line's own smik
            ' and sfiyat, so these four columns are always filled.
            If eyaz.eyazdll4.NULA(DT, i, "sabirim") <> "" Then
                ROW("sabirim") = eyaz.eyazdll4.NULA(DT, i, "sabirim")
                ROW("sbrmcarp") = eyaz.eyazdll4.NULD(DT, i, "sbrmcarp")
                ROW("sbrmmik") = eyaz.eyazdll4.NULD(DT, i, "sbrmmik")
                ROW("sbrmfiy") = eyaz.eyazdll4.NULD(DT, i, "sbrmfiy")
            Else
                ROW("sabirim") = Trim(eyaz.eyazdll4.NULA(DT, i, "sbrm"))
                ROW("sbrmcarp") = 1
                ROW("sbrmmik") = eyaz.eyazdll4.NULD(DT, i, "smik")
                ROW("sbrmfiy") = eyaz.eyazdll4.NULD(DT, i, "sfiyat")
            End If
            ' The stored a_tutar is divided by quantity, e.g. 236 / 2 = 118, and a zero quantity
            ' gives 0.
            ROW("sbrmfykdv") = If(eyaz.eyazdll4.NULD(DT, i, "smik") <> 0, eyaz.eyazdll4.NULD(DT, i, "stutar") / eyaz.eyazdll4.NULD(DT, i, "smik"), 0)
            ROW("a_reftip") = eyaz.eyazdll4.NULA(DT, i, "a_reftip")
            ROW("a_reftur") = eyaz.eyazdll4.NULA(DT, i, "a_reftur")
            ROW("MMSEV") = 0

            ROW("a_selo") = eyaz.eyazdll4.NULN(DT, i, "a_selo")

            tablo.Rows.Add(ROW)
        Next
        ' The counter shows every row in tablo, including rows that were there before this call.
        L_SATSAY.Text = Str(tablo.Rows.Count)

        eyaz.eyazdll4.FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Returns True when takdet holds at least one row for this type and id with a nonzero
    ''' a_odenen. Rows where a_odenen is NULL do not count, because NULL &lt;&gt; 0 is not true in
    ''' SQL. Only the row count is used, not the selected columns.
    ''' </summary>
    Public Function TAKSITLI_MI(ByVal Tur As Long, ByVal Id As Long) As Boolean
        Dim ISLEM As String = ""
        Dim DT As New DataTable

        ISLEM = ""
        ISLEM = "SELECT a_tur, a_id, a_sira, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_odenen"
        ISLEM = ISLEM & " FROM " & eyaz.eyazdll4.KUL.tper & "takdet "
        ISLEM = ISLEM & " WHERE a_tur = " & Tur & " AND a_id = " & Id & " AND a_odenen <> 0"

        DT = eyaz.eyazdll4.SQL_TABLO(ISLEM, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sums a_tuttop and a_kdvtop over every DGV1 row, subtracting rows whose a_tur is 12 or 13 and
    ''' adding all others. For example, a row of 100 with type 1 and a row of 30 with type 12 give
    ''' 70.
    ''' </summary>
    Public Sub toplam_bul()
        Dim i As Integer = 0
        Dim tut As Double = 0
        Dim kdvtut As Double = 0
        For i = 0 To DGV1.Rows.Count - 1
            If DGV1.X_NULD(i, "a_tur") = 12 Or DGV1.X_NULD(i, "a_tur") = 13 Then
                tut = tut - DGV1.X_NULD(i, "a_tuttop")
                kdvtut = kdvtut - DGV1.X_NULD(i, "a_kdvtop")
            Else
                tut = tut + DGV1.X_NULD(i, "a_tuttop")
                kdvtut = kdvtut + DGV1.X_NULD(i, "a_kdvtop")
            End If
        Next

        ' With CB_ihracat checked, the tax total shown is 0 whatever the rows hold, and the amount
        ' total is unaffected.
        If CB_ihracat.Checked = True Then
            kdvtut = 0
        End If
        ' The pattern groups thousands and always prints two decimals but forces no integer digit,
        ' so 0.5 appears as .50.
        Label32.Text = Format(tut, "##,###.#0")
        Label53.Text = Format(kdvtut, "##,###.#0")
    End Sub
End Class
