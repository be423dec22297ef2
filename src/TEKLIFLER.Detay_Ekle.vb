' Copies chosen quotation lines into other documents. It reads the lines of one quotation whose
' a_refsira matches the given number, together with their stock, currency and group data. It then
' inserts one row per line into a stock-in, stock-out or order detail table, chosen by TUR. Every
' inserted row is tied to the target document through TUR and F_ID, and back to its source through
' MasSira. The date, account, warehouse and branch come from the form's controls at the time of
' the call.
Imports System.Data
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports nsoft.ELisansController
Imports nSoft.ELisansExtensions
Imports DevExpress.XtraNavBar
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes


Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    'TOPLU DETAY EKLEMELER
    Private Sub Detay_Ekle(ByVal FisTur As Integer, ByVal FisID As Long, ByVal FisSira As Integer, ByVal MasSira As Long, ByVal TUR As Integer, ByVal F_ID As Long, ByVal A_ISLEMNO As String, ByVal A_BELGENO As String)
        Dim SQL$ = "", iSAY% = 0
        Dim ISLEMNO$ = ""
        Dim BELGENO$ = ""
        Dim S As DataTable = New DataTable
        ' The column aliases here are the names that the insert loops read with NULN, NULD and
        ' NULA. Changing an alias means changing every branch that reads it.
        SQL = "SELECT "
        SQL &= " '' As bos , "
        ' The source tables take the KUL.tfrm prefix, while every insert target below takes
        ' KUL.tper. So each copy moves rows from the one set of prefixed tables into the other.
        SQL &= " " & KUL.tfrm & "Teklifdet.a_tur, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_id, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_sira as sira, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_stok_id as sid, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_mik as smik, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_kapamik as skar, "
        ' skalan is the quantity still open on the quotation line. For example, 10 ordered minus 4
        ' closed gives 6. No insert branch reads it; TUR 33 and TUR 34 both take
        ' sbrmmik.
        SQL &= " " & KUL.tfrm & "Teklifdet.a_mik - " & KUL.tfrm & "Teklifdet.a_kapamik as skalan, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_brmfiy as sfiyat, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_kdv as skdvo, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_kdvtut as skdvtut, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_isk as sisko, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_isktut as sisktut, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_tutar as stutar, "
        ' tut_kdv, tut_isk and tut_top repeat a_kdvtut, a_isktut and a_tutar under the names the
        ' inserts read. Renaming them means changing every branch.
        SQL &= " " & KUL.tfrm & "Teklifdet.a_kdvtut as tut_kdv, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_isktut as tut_isk, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_tutar as tut_top, "
        ' This is the net amount before tax. For example, a total of 118 with 18 tax gives 100.
        SQL &= " " & KUL.tfrm & "Teklifdet.a_tutar  - " & KUL.tfrm & "Teklifdet.a_kdvtut as a_kdvsiztut, "
        SQL &= " 0 As sidnew , "
        SQL &= " '' As S , "
        SQL &= " '' As bos , "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_ack as sack, "
        SQL &= " " & KUL.tfrm & "stok.a_kod as skod, "
        SQL &= " " & KUL.tfrm & "stok.a_adi as sadi, "
        SQL &= " " & KUL.tfrm & "stok.a_birim as sbrm, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_sbrm as sabirim, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_sbrmcrp as sbrmcarp, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_sbrmmik as sbrmmik, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_sbrmfiy as sbrmfiy, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_indirim, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_gsisko, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_gsiskt, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_reftur, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_did as sdovtur, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_dkur as sdovkur, "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_dtut as sdovtut, "
        SQL &= "  tbl_doviz.a_kod as sdovadi , "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_grpid as tekgrupid, "
        SQL &= " " & KUL.tfrm & "teklifgrup.a_adi as tekgrupadi,"
        SQL &= " " & KUL.tfrm & "Teklifdet.a_pozno as pozkod,"
        SQL &= " " & KUL.tfrm & "Teklifdet.a_perid as perid , "
        SQL &= " " & KUL.tfrm & "stok.a_reftip  "
        SQL &= " FROM " & KUL.tfrm & "Teklifdet INNER JOIN"
        ' The stock join is INNER, so a quotation line whose stock record is missing is never
        ' copied. The currency and group joins are OUTER, so lines without them are still copied.
        SQL &= " " & KUL.tfrm & "stok ON " & KUL.tfrm & "Teklifdet.a_stok_id = " & KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
        SQL &= " tbl_doviz ON " & KUL.tfrm & "Teklifdet.a_did = tbl_doviz.a_id LEFT OUTER JOIN"
        SQL &= " " & KUL.tfrm & "teklifgrup  ON " & KUL.tfrm & "Teklifdet.a_grpid =" & KUL.tfrm & "teklifgrup.a_id"

        ' FisID, FisTur and FisSira are put into the text as numbers. For example, FisID 12,
        ' FisTur 39 and FisSira 3 give "a_id = 12 AND a_tur = 39 AND a_refsira = 3".
        SQL &= " WHERE "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_id = " & FisID & " AND "
        SQL &= " " & KUL.tfrm & "Teklifdet.a_tur = " & FisTur & " AND "
        ' Only lines whose a_refsira equals FisSira are copied, not every line of the quotation.
        SQL &= " " & KUL.tfrm & "Teklifdet.a_refsira = " & FisSira & " AND "
        ' This condition repeats the INNER JOIN's own condition, so it removes no further rows.
        SQL &= " " & KUL.tfrm & "Teklifdet.a_stok_id = " & KUL.tfrm & "stok.a_id  "
        ' The busy cursor is set before the quotation query and cleared only at the end of the
        ' method.
        FARE(Me, 1)
        ' S then holds one row per matching quotation line, and each branch below walks it in row
        ' order.
        S = SQL_TABLO(SQL, "T", True, True, True)
        ISLEMNO = A_ISLEMNO
        BELGENO = A_BELGENO
        ' TUR picks the target table: 17 or 71 write to stkgdet, 11 or 70 write to stkcdet, and 33
        ' or 34 write to sipdet. Any other value runs the query but inserts nothing.
        If TUR = 17 Or TUR = 71 Then
            iSAY = 0
            ' Each component keeps its quotation line's a_sira, as its parent line does in
            ' Button27_Click and the SPK/DPK lines do, so it takes no number of a later parent line.
            ' With no matching quotation lines the loop does not run.
            For iSAY = 0 To S.Rows.Count - 1
                SQL = ""
                ' Each quotation line becomes its own INSERT ... SELECT of literal values. Each is
                ' sent by a separate SQL_KOS call, so the rows are written one at a time, in the
                ' order they appear in S.
                SQL = "INSERT INTO " & KUL.tper & "stkgdet"
                SQL &= " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                SQL &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira,a_reftur)"
                SQL &= " Select "
                ' All inserted rows share a_tur = TUR and a_id = F_ID, which is how they join the
                ' target document's header.
                SQL &= " " & TUR & " as a_tur,"
                SQL &= " " & F_ID & " as a_id,"
                SQL &= " " & NULN(S, iSAY, "sira") & " as a_sira,"
                ' Every copied line takes the date from TextBox5, the account from TextBox19.Tag
                ' and the warehouse from TextBox12.Tag, not the values on the quotation line.
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                SQL &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL &= " " & NULN(S, iSAY, "sid") & " as a_stok_id,"
                SQL &= " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                SQL &= " " & NULD(S, iSAY, "smik") & " as a_mik,"
                SQL &= " " & NULD(S, iSAY, "sfiyat") & " as a_brmfiy,"
                SQL &= " " & NULD(S, iSAY, "skdvo") & " as a_kdv,"
                SQL &= " " & NULD(S, iSAY, "tut_kdv") & " as a_kdvtut,"
                SQL &= " " & NULD(S, iSAY, "sisko") & " as a_isk,"
                ' Only the first discount rate and amount are carried over. a_isk1, a_isk2 and the
                ' a_otv fields always start at zero.
                SQL &= " 0 as a_isk1,"
                SQL &= " 0 as a_isk2,"
                SQL &= " " & NULD(S, iSAY, "tut_isk") & " as a_isktut,"
                SQL &= " " & NULD(S, iSAY, "tut_top") & " as a_tutar,"
                ' The stock and warehouse tables get the stock name as a_ack, while the sipdet
                ' branches take the quotation line note (sack).
                SQL &= " N'" & Replace(NULA(S, iSAY, "sadi"), "'", "''") & "' as a_ack,"
                SQL &= " 0 as a_otv,"
                SQL &= " 0 as a_otvtut,"
                SQL &= " 0 as a_bloke,"
                SQL &= " 0 as a_kesin,"
                SQL &= " 0 as a_perid,"
                ' a_fattur and a_fatid point each line back to the document it is inserted into.
                SQL &= " " & TUR & " as a_fattur,"
                SQL &= " " & F_ID & " as a_fatid,"
                ' The unit columns take the quotation line's own unit (sabirim, sbrmcarp, sbrmmik,
                ' sbrmfiy), not the stock card's base unit sbrm.
                SQL &= " N'" & Replace(NULA(S, iSAY, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL &= " " & NULD(S, iSAY, "sbrmcarp") & " as a_sbrmcrp,"
                SQL &= " " & NULD(S, iSAY, "sbrmmik") & " as a_sbrmmik,"
                SQL &= " " & NULD(S, iSAY, "sbrmfiy") & " as a_sbrmfiy,"
                ' A branch value of 0 is stored as NULL rather than 0. Exactly one of these two
                ' lines always adds the a_sube_id column, so the column list and the values stay
                ' aligned.
                If Not Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " NULL as a_sube_id ,"
                ' MasSira is written to every inserted line as its back-reference, whichever
                ' quotation line it came from.
                SQL &= " " & MasSira & " as a_refsira, "
                SQL &= " '" & Replace(NULA(S, iSAY, "a_reftur"), "'", "''") & "' as a_reftur "
                SQL_KOS(SQL)
            Next

        ElseIf TUR = 11 Or TUR = 70 Then
            iSAY = 0
            For iSAY = 0 To S.Rows.Count - 1
                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "stkcdet"
                SQL &= " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                SQL &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira,a_reftur)"
                SQL &= " Select "
                SQL &= " " & TUR & " as a_tur,"
                SQL &= " " & F_ID & " as a_id,"
                SQL &= " " & NULN(S, iSAY, "sira") & " as a_sira,"
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                SQL &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL &= " " & NULN(S, iSAY, "sid") & " as a_stok_id,"
                SQL &= " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                SQL &= " " & NULD(S, iSAY, "smik") & " as a_mik,"
                SQL &= " " & NULD(S, iSAY, "sfiyat") & " as a_brmfiy,"
                SQL &= " " & NULD(S, iSAY, "skdvo") & " as a_kdv,"
                SQL &= " " & NULD(S, iSAY, "tut_kdv") & " as a_kdvtut,"
                SQL &= " " & NULD(S, iSAY, "sisko") & " as a_isk,"
                SQL &= " 0 as a_isk1,"
                SQL &= " 0 as a_isk2,"
                SQL &= " " & NULD(S, iSAY, "tut_isk") & " as a_isktut,"
                SQL &= " " & NULD(S, iSAY, "tut_top") & " as a_tutar,"
                SQL &= " N'" & Replace(NULA(S, iSAY, "sadi"), "'", "''") & "' as a_ack,"
                SQL &= " 0 as a_otv,"
                SQL &= " 0 as a_otvtut,"
                SQL &= " 0 as a_bloke,"
                SQL &= " 0 as a_kesin,"
                SQL &= " 0 as a_perid,"
                SQL &= " " & TUR & " as a_fattur,"
                SQL &= " " & F_ID & " as a_fatid,"
                SQL &= " N'" & Replace(NULA(S, iSAY, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL &= " " & NULD(S, iSAY, "sbrmcarp") & " as a_sbrmcrp,"
                SQL &= " " & NULD(S, iSAY, "sbrmmik") & " as a_sbrmmik,"
                SQL &= " " & NULD(S, iSAY, "sbrmfiy") & " as a_sbrmfiy,"
                If Not Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " NULL as a_sube_id ,"
                SQL &= " " & MasSira & " as a_refsira, "
                SQL &= " N'" & Replace(NULA(S, iSAY, "a_reftur"), "'", "''") & "' as a_reftur"
                SQL_KOS(SQL)
            Next

        ElseIf TUR = 33 Then
            iSAY = 0
            For iSAY = 0 To S.Rows.Count - 1
                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "sipdet"
                SQL &= " ("
                SQL &= " a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, "
                SQL &= " a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, A_ACK, a_tel, a_atar, a_durum, a_bloke, a_kesin, "
                SQL &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira,a_reftur"
                SQL &= " ) "
                SQL &= " Select "
                SQL &= " " & TUR & " as a_tur,"
                SQL &= " " & F_ID & " as a_id,"
                SQL &= " " & NULN(S, iSAY, "sira") & " as a_sira,"
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                ' The delivery date and a_atar both take the same date as a_tarih.
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_teslim,"
                SQL &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL &= " " & NULN(S, iSAY, "sid") & " as a_stok_id,"
                SQL &= " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                SQL &= " " & NULD(S, iSAY, "smik") & " as a_mik,"
                ' A new order line starts with nothing closed.
                SQL &= " " & 0 & " as a_kapamik,"
                SQL &= " " & NULD(S, iSAY, "sfiyat") & " as a_brmfiy,"
                SQL &= " " & NULD(S, iSAY, "skdvo") & " as a_kdv,"
                SQL &= " " & NULD(S, iSAY, "tut_kdv") & " as a_kdvtut,"
                SQL &= " " & NULD(S, iSAY, "sisko") & " as a_isk,"
                SQL &= " " & NULD(S, iSAY, "tut_isk") & " as a_isktut,"
                SQL &= " " & NULD(S, iSAY, "tut_top") & " as a_tutar,"
                ' Order lines take the quotation line's note (sack) as a_ack.
                SQL &= " N'" & Replace(NULA(S, iSAY, "sack"), "'", "''") & "' as a_ack,"
                ' a_tel is written as an empty string and a_durum as a single space, not NULL.
                SQL &= " N'" & "" & "' as a_tel,"
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_atar,"
                SQL &= " N'" & " " & "' as a_durum,"
                SQL &= " 0 as a_bloke,"
                SQL &= " 0 as a_kesin,"
                SQL &= " N'" & Replace(NULA(S, iSAY, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL &= " " & NULD(S, iSAY, "sbrmcarp") & " as a_sbrmcrp,"
                SQL &= " " & NULD(S, iSAY, "sbrmmik") & " as a_sbrmmik,"
                SQL &= " " & NULD(S, iSAY, "sbrmfiy") & " as a_sbrmfiy, "
                If Not Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " NULL as a_sube_id ,"
                SQL &= " " & MasSira & " as a_refsira, "
                SQL &= " N'" & Replace(NULA(S, iSAY, "a_reftur"), "'", "''") & "' as a_reftur"
                ' Both sipdet branches pass False as SQL_KOS's second argument, while the stock
                ' branches use the one-argument call.
                SQL_KOS(SQL, False)
            Next

        ElseIf TUR = 34 Then
            iSAY = 0
            For iSAY = 0 To S.Rows.Count - 1
                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "sipdet"
                ' This column list has no a_reftur, so the quotation's a_reftur is not carried
                ' into TUR 34 lines.
                SQL &= " (a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_tel, a_atar, a_durum, a_bloke, a_kesin, "
                SQL &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira"
                SQL &= " )"
                SQL &= " Select "
                SQL &= " " & TUR & " as a_tur,"
                SQL &= " " & F_ID & " as a_id,"
                SQL &= " " & NULN(S, iSAY, "sira") & " as a_sira,"
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_teslim,"
                SQL &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL &= " " & NULN(S, iSAY, "sid") & " as a_stok_id,"
                SQL &= " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                SQL &= " " & NULD(S, iSAY, "smik") & " as a_mik,"
                SQL &= " " & 0 & " as a_kapamik,"
                SQL &= " " & NULD(S, iSAY, "sfiyat") & " as a_brmfiy,"
                SQL &= " " & NULD(S, iSAY, "skdvo") & " as a_kdv,"
                SQL &= " " & NULD(S, iSAY, "tut_kdv") & " as a_kdvtut,"
                SQL &= " " & NULD(S, iSAY, "sisko") & " as a_isk,"
                SQL &= " " & NULD(S, iSAY, "tut_isk") & " as a_isktut,"
                SQL &= " " & NULD(S, iSAY, "tut_top") & " as a_tutar,"
                SQL &= " N'" & Replace(NULA(S, iSAY, "sack"), "'", "''") & "' as a_ack,"
                SQL &= " N'" & "" & "' as a_tel,"
                SQL &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_atar,"
                SQL &= " N'" & " " & "' as a_durum,"
                SQL &= " 0 as a_bloke,"
                SQL &= " 0 as a_kesin,"
                SQL &= " N'" & Replace(NULA(S, iSAY, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL &= " " & NULD(S, iSAY, "sbrmcarp") & " as a_sbrmcrp,"
                SQL &= " " & NULD(S, iSAY, "sbrmmik") & " as a_sbrmmik,"
                SQL &= " " & NULD(S, iSAY, "sbrmfiy") & " as a_sbrmfiy, "
                If Not Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then SQL &= " NULL as a_sube_id ,"
                ' a_refsira is the last column here, so no trailing comma follows it.
                SQL &= " " & MasSira & " as a_refsira "
                SQL_KOS(SQL, False)
            Next

        End If

        ' This line is reached after every branch, including an unmatched TUR or an empty S, so
        ' the cursor set by FARE(Me, 1) is always reset.
        FARE(Me, 0)
    End Sub

End Class
