' Copies the sipdet rows that match one (FisTur, FisID, FisSira) key into a stock-detail table,
' recomputing each row's a_isktut, a_kdvtut and a_tutar amounts along the way. The TUR argument
' chooses the path. For 41, 96, 11 or 75, the tbl_user a_sfbno counter is raised and full
' quantities go into stkcdet. For 43 or 17, remaining quantities and the currency fields go into
' stkgdet. On either path, each insert that SQL_KOS reports as True is followed by a sipbag row
' and a sipdet update that sets a_kapamik equal to a_mik. The cari, ambar and sube values come
' from TextBox19.Tag, TextBox12.Tag and CB_IS_SUBE on this form.
Imports eyaz.eyazdll4

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' FisTur, FisID and FisSira select the source rows. TUR and F_ID are written as both
    ''' a_tur/a_id and a_fattur/a_fatid of each new row, and MasSira becomes a_refsira. A TUR
    ''' outside the six handled values only runs the select below and writes nothing.
    ''' </summary>
    Private Sub Detay_Ekle(FisTur As Integer, FisID As Long, FisSira As Integer, MasSira As Long, TUR As Integer, F_ID As Long, A_ISLEMNO As String, A_BELGENO As String)
        Dim sorgu As String = ""
        Dim tbl As DataTable = New DataTable()
        Dim TBLGNL As DataTable = New DataTable()
        Dim row As Int64 = 0, rdh As Integer = 0, EtkiliRow As Int64 = 0

        ' These are running sums of the per-row amounts, accumulated across every row processed in
        ' one call.
        Dim fatkdv As Double = 0
        Dim fatisk As Double = 0
        Dim fathes As Double = 0

        Dim detadet As Double = 0

        Dim detmik As Double = 0
        Dim detfyt As Double = 0
        Dim detiska As Double = 0
        Dim detiskt As Double = 0

        Dim detkdvo As Double = 0
        Dim dettop As Double = 0

        ' These hold per-row intermediates. dettoptmp keeps the product of quantity and price
        ' before kurus is applied to detadet.
        Dim dettoptmp As Double = 0
        Dim detiskttmp As Double = 0
        Dim detkdvttmp As Double = 0

        '##################################################################################
        sorgu = "SELECT     "
        ' The constant columns (bos, sidnew, indirim, masraf, S, sdovadi, tekdur) give the result
        ' a fixed shape. This method reads none of them.
        sorgu = sorgu & " '' AS bos, "
        sorgu = sorgu & " DET.a_tur, "
        sorgu = sorgu & " DET.a_id, "

        ' a_tur and a_id are selected twice, once under their own names and once as itur and ino.
        sorgu = sorgu & " DET.a_tur AS itur, "
        sorgu = sorgu & " DET.a_id AS ino, "

        sorgu = sorgu & " DET.a_sira AS sira, "
        sorgu = sorgu & " DET.a_stok_id AS sid, "
        sorgu = sorgu & " DET.a_mik AS smik, "
        sorgu = sorgu & " DET.a_kapamik AS skar, "
        ' skalan is the part of a_mik not yet counted in a_kapamik. For example, a_mik 10 with
        ' a_kapamik 4 gives 6, and the 43/17 path copies that 6.
        sorgu = sorgu & " DET.a_mik - DET.a_kapamik AS skalan, "
        sorgu = sorgu & " DET.a_brmfiy AS sfiyat, "
        sorgu = sorgu & " DET.a_kdv AS skdvo, "
        sorgu = sorgu & " DET.a_kdvtut AS skdvtut, "
        sorgu = sorgu & " DET.a_isk AS sisko, "
        sorgu = sorgu & " DET.a_isktut AS sisktut, "
        sorgu = sorgu & " DET.a_tutar AS stutar, "
        ' The same stored amounts appear again as tut_kdv, tut_isk and tut_top. The loops below
        ' compute fresh amounts instead of using these.
        sorgu = sorgu & " DET.a_kdvtut AS tut_kdv, "
        sorgu = sorgu & " DET.a_isktut AS tut_isk, "
        sorgu = sorgu & " DET.a_tutar AS tut_top, "
        sorgu = sorgu & " 0 AS sidnew, "
        sorgu = sorgu & " 0 AS indirim, "
        sorgu = sorgu & " 0 AS masraf, "
        sorgu = sorgu & " '' AS S, "
        sorgu = sorgu & " DET.a_tel AS stel, "
        sorgu = sorgu & " DET.a_ack AS sack, "
        sorgu = sorgu & " DET.a_kapamik AS skapamik, "
        sorgu = sorgu & " STK.a_kod AS skod, "
        sorgu = sorgu & " STK.a_adi AS sadi, "
        sorgu = sorgu & " STK.a_birim AS sbrm, "
        sorgu = sorgu & " DET.a_sbrm AS sabirim, "
        sorgu = sorgu & " DET.a_sbrmcrp AS sbrmcarp, "
        sorgu = sorgu & " DET.a_sbrmmik AS sbrmmik, "
        sorgu = sorgu & " DET.a_sbrmfiy AS sbrmfiy, "
        sorgu = sorgu & " DET.a_indirim, "
        sorgu = sorgu & " DET.a_gsisko, "
        sorgu = sorgu & " DET.a_gsiskt, "
        sorgu = sorgu & " DET.a_atar, "
        sorgu = sorgu & " DET.a_durum, "
        sorgu = sorgu & " '' As sdovadi ,"
        sorgu = sorgu & " DET.a_did AS sdovtur, "
        sorgu = sorgu & " DET.a_dtut AS sdovtut, "
        sorgu = sorgu & " DET.a_dkur AS sdovkur, "
        sorgu = sorgu & " DET.a_perid AS perid, "
        sorgu = sorgu & " DET.a_reftur, "
        sorgu = sorgu & " STK.a_reftip, "
        sorgu = sorgu & " DET.a_recete_id AS rid, "
        sorgu = sorgu & " RECETE.a_kod AS rkod, "
        sorgu = sorgu & " RECETE.a_sipadi AS radi,"

        sorgu = sorgu & " '' AS tekdur"
        sorgu = sorgu & " FROM "
        ' sipdet, uagacmas and the target tables take the KUL.tper prefix, while stok takes
        ' KUL.tfrm.
        sorgu = sorgu & " " & KUL.tper & "sipdet AS DET LEFT OUTER JOIN"
        ' Because both joins are LEFT OUTER, a source row with no matching recipe or stock record
        ' is still returned; its rkod, radi, skod, sadi and sbrm values are then empty.
        sorgu = sorgu & " " & KUL.tper & "uagacmas AS RECETE ON DET.a_recete_id = RECETE.a_id LEFT OUTER JOIN"
        sorgu = sorgu & " " & KUL.tfrm & "stok AS STK ON DET.a_stok_id = STK.a_id"

        ' The filter uses a_refsira = FisSira. The later sipdet update instead keys on a_sira,
        ' taking the value of each fetched row.
        sorgu = sorgu & " WHERE     (DET.a_tur = " & FisTur & ") AND (DET.a_id = " & FisID & ") AND (DET.a_refsira =" & FisSira & ")"
        ' This call is paired with FARE(Me, 0) at the end of the method and brackets all of the
        ' database work.
        FARE(Me, 1)
        TBLGNL = SQL_TABLO(sorgu, "T", True, True, True)

        ' The counter step runs once per call, before any rows are copied.
        If TUR = 41 Or TUR = 96 Or TUR = 11 Or TUR = 75 Then
            ' Both cases run the same two statements. They read the tbl_user row whose a_id is
            ' KUL.PRM_belgeuser, then write back a_sfbno plus one, so a stored 57 becomes 58. The
            ' read and the write are separate statements.
            Select Case TUR
                Case 41, 96
                    sorgu = ""
                    sorgu = "SELECT a_id, a_sfbseri, a_sfbno, a_sibseri, a_sibno"
                    sorgu += " FROM tbl_user"
                    sorgu += " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                    tbl = SQL_TABLO(sorgu, "T", False, False, False)
                    sorgu = ""
                    sorgu = "Update tbl_user"
                    sorgu += " SET a_sfbno = " & NULD(tbl, 0, "a_sfbno") + 1 & ""
                    sorgu += " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                    SQL_KOS(sorgu, False)
                Case 11, 75
                    sorgu = ""
                    sorgu = "SELECT a_id, a_sfbseri, a_sfbno, a_sibseri, a_sibno"
                    sorgu += " FROM tbl_user"
                    sorgu += " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                    tbl = SQL_TABLO(sorgu, "T", False, False, False)
                    sorgu = ""
                    sorgu = "Update tbl_user"
                    sorgu += " SET a_sfbno = " & NULD(tbl, 0, "a_sfbno") + 1 & ""
                    sorgu += " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                    SQL_KOS(sorgu, False)
            End Select
            '########################################################################################################
            For row = 0 To TBLGNL.Rows.Count - 1
                detmik = NULD(TBLGNL, row, "smik")
                detfyt = NULD(TBLGNL, row, "sfiyat")
                detiska = NULD(TBLGNL, row, "sisko")
                detkdvo = NULD(TBLGNL, row, "skdvo")
                detiskt = NULD(TBLGNL, row, "a_gsiskt")

                ' Worked example, with values kurus is taken to leave as they are: smik 10 and
                ' sfiyat 12.5 give 125; sisko 10 gives a_isktut 12.5; a_gsiskt 0 and skdvo 20 give
                ' (125 − 12.5) / 100 × 20 = 22.5; the total is 125 + 22.5 − 12.5 = 135.
                detadet = detmik * detfyt
                dettoptmp = detadet
                detadet = kurus(detadet, 2)
                ' The percentage amount is taken from detadet after kurus.
                detiskttmp = (detadet / 100) * detiska
                detiskttmp = kurus(detiskttmp, 2)
                ' This base uses dettoptmp, the product from before kurus, less both the computed
                ' amount and the stored a_gsiskt.
                detkdvttmp = ((dettoptmp - (detiskttmp + detiskt)) / 100) * detkdvo
                detkdvttmp = kurus(detkdvttmp, 2)
                ' a_gsiskt is subtracted from the total but is not added into fatisk; only
                ' detiskttmp is.
                dettop = detadet + detkdvttmp - (detiskttmp + detiskt)

                fatkdv = fatkdv + detkdvttmp
                fatisk = fatisk + detiskttmp
                fathes = fathes + dettop

                sorgu = ""
                sorgu = "INSERT INTO " & KUL.tper & "stkcdet"
                ' The column list and the SELECT expressions below must stay in the same order and
                ' count, because INSERT … SELECT matches them by position.
                sorgu += " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                sorgu += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id, a_refsira,a_reftur)"
                sorgu += " Select "
                sorgu += " " & Val(TUR) & " as a_tur,"
                sorgu += " " & Val(F_ID) & " as a_id,"
                ' a_sira copies the source row's sira, so each new row keeps its source row's
                ' sequence number.
                sorgu += " " & NULN(TBLGNL, row, "sira") & " as a_sira,"
                sorgu += " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
                sorgu += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                sorgu += " " & NULN(TBLGNL, row, "sid") & " as a_stok_id,"
                sorgu += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                sorgu += " " & NULD(TBLGNL, row, "smik") & " as a_mik,"
                sorgu += " " & NULD(TBLGNL, row, "sfiyat") & " as a_brmfiy,"
                sorgu += " " & NULD(TBLGNL, row, "skdvo") & " as a_kdv,"
                sorgu += " " & detkdvttmp & " as a_kdvtut,"
                sorgu += " " & NULD(TBLGNL, row, "sisko") & " as a_isk,"
                sorgu += " 0 as a_isk1,"
                sorgu += " 0 as a_isk2,"
                sorgu += " " & detiskttmp & " as a_isktut,"
                sorgu += " " & dettop & " as a_tutar,"
                ' Doubling single quotes keeps the text inside its N'…' literal. The same
                ' replacement is used for a_sbrm and a_reftur.
                sorgu += " N'" & Replace(NULA(TBLGNL, row, "sack"), "'", "''") & "' as a_ack,"
                sorgu += " 0 as a_otv,"
                sorgu += " 0 as a_otvtut,"
                sorgu += " 0 as a_bloke,"
                sorgu += " 0 as a_kesin,"
                sorgu += " 0 as a_perid,"
                sorgu += " " & Val(TUR) & " as a_fattur,"
                sorgu += " " & Val(F_ID) & " as a_fatid,"
                sorgu += " N'" & Replace(NULA(TBLGNL, row, "sabirim"), "'", "''") & "' as a_sbrm,"
                ' a_sbrmcrp is fixed at 1, and a_sbrmmik/a_sbrmfiy repeat smik and sfiyat. The
                ' source row's sbrmcarp, sbrmmik and sbrmfiy are not used here.
                sorgu += " " & 1 & " as a_sbrmcrp,"
                sorgu += " " & NULD(TBLGNL, row, "smik") & " as a_sbrmmik,"
                sorgu += " " & NULD(TBLGNL, row, "sfiyat") & " as a_sbrmfiy,"
                sorgu += " " & NULD(TBLGNL, row, "a_gsisko") & " as a_gsisko,"
                sorgu += " " & NULD(TBLGNL, row, "a_gsiskt") & " as a_gsiskt,"

                ' When Val of the selected value is 0, a_sube_id is written as NULL rather than 0.
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    sorgu += " NULL as a_sube_id,"
                Else
                    sorgu += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id,"
                End If

                ' MasSira is the same for every row of the call, whereas a_reftur comes from each
                ' source row.
                sorgu += " " & MasSira & " as a_refsira,"
                sorgu += " N'" & Replace(NULA(TBLGNL, row, "a_reftur"), "'", "''") & "' as a_reftur"
                ' The link row and the a_kapamik update happen only when this insert returns True.
                ' If it does not, the source row keeps its a_kapamik and no sipbag row exists for
                ' it.
                If SQL_KOS(sorgu) = True Then

                    sorgu = ""
                    ' The sipbag row pairs the source key (FisTur, FisID, sira) with the new row's
                    ' key (TUR, F_ID, sira).
                    sorgu = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                    sorgu += " VALUES "
                    sorgu += " ( "
                    sorgu += " " & FisTur & ", "
                    sorgu += " " & FisID & ", "
                    sorgu += " " & NULD(TBLGNL, row, "sira") & ", "
                    sorgu += " " & Val(TUR) & ", "
                    sorgu += " " & Val(F_ID) & ", "
                    sorgu += " " & NULN(TBLGNL, row, "sira") & " "
                    sorgu += " ) "
                    SQL_KOS(sorgu, False)
                    '####################################################################
                    sorgu = ""
                    sorgu = "Update " & KUL.tper & "sipdet"
                    ' Setting a_kapamik to a_mik makes that source row's skalan 0 on any later
                    ' read.
                    sorgu += " SET a_kapamik = a_mik"
                    sorgu += " WHERE (a_tur = " & FisTur & ") AND (a_id = " & FisID & ") AND (a_sira = " & NULD(TBLGNL, row, "sira") & ")"
                    SQL_KOS(sorgu, False)
                    '####################################################################
                End If
            Next
            '########################################################################################################
        End If
        '##################################################################################
        If TUR = 43 Or TUR = 17 Then
            '########################################################################################################
            For row = 0 To TBLGNL.Rows.Count - 1
                ' With a_mik 10 and a_kapamik 4, detmik is 6, and the amounts below are computed
                ' on those 6 units only.
                detmik = NULD(TBLGNL, row, "skalan")
                detfyt = NULD(TBLGNL, row, "sfiyat")
                detiska = NULD(TBLGNL, row, "sisko")
                detkdvo = NULD(TBLGNL, row, "skdvo")
                detiskt = NULD(TBLGNL, row, "a_gsiskt")

                detadet = detmik * detfyt
                dettoptmp = detadet
                detadet = kurus(detadet, 2)
                ' The arithmetic repeats the 41/96/11/75 path; only detmik's source differs.
                detiskttmp = (detadet / 100) * detiska
                detiskttmp = kurus(detiskttmp, 2)
                detkdvttmp = ((dettoptmp - (detiskttmp + detiskt)) / 100) * detkdvo
                detkdvttmp = kurus(detkdvttmp, 2)
                dettop = detadet + detkdvttmp - (detiskttmp + detiskt)

                fatkdv = fatkdv + detkdvttmp
                fatisk = fatisk + detiskttmp
                fathes = fathes + dettop
                sorgu = ""
                sorgu = "INSERT INTO " & KUL.tper & "stkgdet"
                ' Unlike the stkcdet list, this column list has a_did, a_dkur and a_dtut between
                ' a_kesin and a_perid. The SELECT expressions below follow the same order.
                sorgu += " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_did ,a_dkur, a_dtut, a_perid, a_fattur, a_fatid, "
                sorgu += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id, a_refsira,a_reftur)"
                sorgu += " Select "
                sorgu += " " & Val(TUR) & " as a_tur,"
                sorgu += " " & Val(F_ID) & " as a_id,"
                sorgu += " " & NULN(TBLGNL, row, "sira") & " as a_sira,"
                sorgu += " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
                sorgu += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                sorgu += " " & NULN(TBLGNL, row, "sid") & " as a_stok_id,"
                sorgu += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                ' The quantity written here is the remaining amount, so a source row that is
                ' already fully counted in a_kapamik is inserted with a_mik 0.
                sorgu += " " & NULD(TBLGNL, row, "skalan") & " as a_mik,"
                sorgu += " " & NULD(TBLGNL, row, "sfiyat") & " as a_brmfiy,"
                sorgu += " " & NULD(TBLGNL, row, "skdvo") & " as a_kdv,"
                sorgu += " " & detkdvttmp & " as a_kdvtut,"
                sorgu += " " & NULD(TBLGNL, row, "sisko") & " as a_isk,"
                sorgu += " 0 as a_isk1,"
                sorgu += " 0 as a_isk2,"
                sorgu += " " & detiskttmp & " as a_isktut,"
                sorgu += " " & dettop & " as a_tutar,"
                ' a_ack here takes sadi, the name from the joined stok row, which is empty when no
                ' stock record matched.
                sorgu += " N'" & Replace(NULA(TBLGNL, row, "sadi"), "'", "''") & "' as a_ack,"
                sorgu += " 0 as a_otv,"
                sorgu += " 0 as a_otvtut,"
                sorgu += " 0 as a_bloke,"
                sorgu += " 0 as a_kesin,"

                ' The currency type, rate and amount are copied unchanged from the source row;
                ' they are not recomputed from the new total.
                sorgu += " " & NULD(TBLGNL, row, "sdovtur") & " as a_did  ,"
                sorgu += " " & NULD(TBLGNL, row, "sdovkur") & " as a_dkur ,"
                sorgu += " " & NULD(TBLGNL, row, "sdovtut") & "as a_dtut  ,"

                sorgu += " 0 as a_perid,"
                sorgu += " " & Val(TUR) & " as a_fattur,"
                sorgu += " " & Val(F_ID) & " as a_fatid,"
                sorgu += " N'" & Replace(NULA(TBLGNL, row, "sabirim"), "'", "''") & "' as a_sbrm,"
                sorgu += " " & 1 & " as a_sbrmcrp,"
                ' As on the other path, the alternate-unit quantity and price mirror the main
                ' ones, with a_sbrmcrp fixed at 1.
                sorgu += " " & NULD(TBLGNL, row, "skalan") & " as a_sbrmmik,"
                sorgu += " " & NULD(TBLGNL, row, "sfiyat") & " as a_sbrmfiy,"

                sorgu += " " & NULD(TBLGNL, row, "a_gsisko") & " as a_gsisko,"
                sorgu += " " & NULD(TBLGNL, row, "a_gsiskt") & " as a_gsiskt,"

                ' The same rule applies as above: a value of 0 from CB_IS_SUBE stores NULL in
                ' a_sube_id.
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    sorgu += " NULL as a_sube_id,"
                Else
                    sorgu += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id,"
                End If

                sorgu += " " & MasSira & " as a_refsira,"
                sorgu += " N'" & Replace(NULA(TBLGNL, row, "a_reftur"), "'", "''") & "' as a_reftur"
                ' The same gating applies: the link and the a_kapamik update follow only an insert
                ' that returns True.
                If SQL_KOS(sorgu) = True Then
                    sorgu = ""
                    sorgu = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                    sorgu += " VALUES "
                    sorgu += " ( "
                    sorgu += " " & FisTur & ", "
                    sorgu += " " & FisID & ", "
                    sorgu += " " & NULD(TBLGNL, row, "sira") & ", "
                    sorgu += " " & Val(TUR) & ", "
                    sorgu += " " & Val(F_ID) & ", "
                    sorgu += " " & NULN(TBLGNL, row, "sira") & " "
                    sorgu += " ) "
                    SQL_KOS(sorgu, False)
                    '####################################################################
                    sorgu = ""
                    sorgu = "Update " & KUL.tper & "sipdet"
                    ' After the remaining quantity has been copied, the whole a_mik counts as
                    ' closed, so that source row is not carried over again.
                    sorgu += " SET a_kapamik = a_mik"
                    sorgu += " WHERE (a_tur = " & FisTur & ") AND (a_id = " & FisID & ") AND (a_sira = " & NULD(TBLGNL, row, "sira") & ")"
                    SQL_KOS(sorgu, False)
                    '####################################################################
                End If
            Next
            '########################################################################################################
        End If
        '##################################################################################
        FARE(Me, 0)
    End Sub

End Class
