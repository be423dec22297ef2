' Copies order detail lines into stock movement tables, checks whether a document's lot entries
' can be removed or reduced without a lot going negative, and expands an assortment row of an
' invoice into its component rows. Siparis_Detay_Ekle reads the order lines once. It then writes
' each line to one of two movement tables, depending on the target type, with discount, tax and
' total amounts recomputed from quantity and price. The two lot checks run the same per-lot totals
' query over stokparti and differ only in what they subtract. asorti_ekle works through X_Fatura:
' it loads the invoice, appends component rows, recalculates the parent row and saves the invoice.
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Reflection
Imports eyaz
Imports eyaz.eyazdll4

Partial Module genel

    ''' <summary>
    ''' Reads the lines of order FisTur/FisID whose a_refsira equals FisSira and copies them as rows
    ''' of target document TUR/F_ID, stamped with CariID, AmbarId, SubeID, today's date and MasSira.
    ''' TUR 41, 96, 11 and 75 copy the full ordered quantity into stkcdet. TUR 43 and 17 copy only
    ''' the open quantity into stkgdet. Any other TUR runs the read and writes nothing.
    ''' </summary>
    Public Sub Siparis_Detay_Ekle(FisTur As Integer, FisID As Long, FisSira As Integer, MasSira As Long, TUR As Integer, F_ID As Long, A_ISLEMNO As String, A_BELGENO As String, CariID As Long, AmbarId As Integer, SubeID As Integer)
        Dim SQLcmd As String = ""
        Dim TBL_User As New DataTable
        Dim tbldet As New DataTable
        Dim SAY As Long = 0
        Dim A As Integer = 0
        Dim INO As Long = 0


        ' AskiKdv, RFIYAT and RTUTAR add up tax, percentage discount and line totals across all
        ' copied lines; R, RLT, ARAT, RKALAN and STUTAR hold one line's intermediate amounts.
        Dim AskiKdv As Double = 0
        Dim RFIYAT As Double = 0
        Dim RTUTAR As Double = 0
        Dim R As Double = 0
        Dim RLT As Double = 0
        Dim ARAT As Double = 0
        Dim RKALAN As Double = 0
        Dim STUTAR As Double = 0
        Dim SMIK As Double = 0
        Dim SFIYAT As Double = 0
        Dim SISKO As Double = 0
        Dim SKDVO As Double = 0
        Dim SISKTUT As Double = 0


        SQLcmd = "SELECT     "
        SQLcmd = SQLcmd & " '' AS bos, "
        SQLcmd = SQLcmd & " DET.a_tur, "
        SQLcmd = SQLcmd & " DET.a_id, "
        SQLcmd = SQLcmd & " DET.a_tur AS itur, "
        SQLcmd = SQLcmd & " DET.a_id AS ino, "
        SQLcmd = SQLcmd & " DET.a_sira AS sira, "
        SQLcmd = SQLcmd & " DET.a_stok_id AS sid, "
        SQLcmd = SQLcmd & " DET.a_mik AS smik, "
        SQLcmd = SQLcmd & " DET.a_kapamik AS skar, "
        ' skalan is worked out in SQL as ordered minus closed quantity, so the open-quantity
        ' branch below never has to compute it; several columns are read twice under different
        ' aliases.
        SQLcmd = SQLcmd & " DET.a_mik - DET.a_kapamik AS skalan, "
        SQLcmd = SQLcmd & " DET.a_brmfiy AS sfiyat, "
        SQLcmd = SQLcmd & " DET.a_kdv AS skdvo, "
        SQLcmd = SQLcmd & " DET.a_kdvtut AS skdvtut, "
        SQLcmd = SQLcmd & " DET.a_isk AS sisko, "
        SQLcmd = SQLcmd & " DET.a_isktut AS sisktut, "
        SQLcmd = SQLcmd & " DET.a_tutar AS stutar, "
        SQLcmd = SQLcmd & " DET.a_kdvtut AS tut_kdv, "
        SQLcmd = SQLcmd & " DET.a_isktut AS tut_isk, "
        SQLcmd = SQLcmd & " DET.a_tutar AS tut_top, "
        SQLcmd = SQLcmd & " 0 AS sidnew, "
        SQLcmd = SQLcmd & " 0 AS indirim, "
        SQLcmd = SQLcmd & " 0 AS masraf, "
        SQLcmd = SQLcmd & " '' AS S, "
        SQLcmd = SQLcmd & " DET.a_tel AS stel, "
        SQLcmd = SQLcmd & " DET.a_ack AS sack, "
        SQLcmd = SQLcmd & " DET.a_kapamik AS skapamik, "
        SQLcmd = SQLcmd & " STK.a_kod AS skod, "
        SQLcmd = SQLcmd & " STK.a_adi AS sadi, "
        SQLcmd = SQLcmd & " STK.a_birim AS sbrm, "
        SQLcmd = SQLcmd & " DET.a_sbrm AS sabirim, "
        SQLcmd = SQLcmd & " DET.a_sbrmcrp AS sbrmcarp, "
        SQLcmd = SQLcmd & " DET.a_sbrmmik AS sbrmmik, "
        SQLcmd = SQLcmd & " DET.a_sbrmfiy AS sbrmfiy, "
        SQLcmd = SQLcmd & " DET.a_indirim, "
        SQLcmd = SQLcmd & " DET.a_gsisko, "
        SQLcmd = SQLcmd & " DET.a_gsiskt, "
        SQLcmd = SQLcmd & " DET.a_atar, "
        SQLcmd = SQLcmd & " DET.a_durum, "
        SQLcmd = SQLcmd & " '' As sdovadi ,"
        SQLcmd = SQLcmd & " DET.a_did AS sdovtur, "
        SQLcmd = SQLcmd & " DET.a_dtut AS sdovtut, "
        SQLcmd = SQLcmd & " DET.a_dkur AS sdovkur, "
        SQLcmd = SQLcmd & " DET.a_perid AS perid,"

        SQLcmd = SQLcmd & " DET.a_reftur, "
        SQLcmd = SQLcmd & " STK.a_reftip, "
        SQLcmd = SQLcmd & " DET.a_recete_id AS rid, "
        SQLcmd = SQLcmd & " RECETE.a_kod AS rkod, "
        SQLcmd = SQLcmd & " RECETE.a_sipadi AS radi,"

        SQLcmd = SQLcmd & " '' AS tekdur"
        SQLcmd = SQLcmd & " FROM "
        ' The LEFT OUTER JOINs keep every order line even without a recipe or stock record, and
        ' the joined columns are then null. The detail and recipe tables take the KUL.tper prefix,
        ' the stock table KUL.tfrm.
        SQLcmd = SQLcmd & " " & KUL.tper & "sipdet AS DET LEFT OUTER JOIN"
        SQLcmd = SQLcmd & " " & KUL.tper & "uagacmas AS RECETE ON DET.a_recete_id = RECETE.a_id LEFT OUTER JOIN"
        SQLcmd = SQLcmd & " " & KUL.tfrm & "stok AS STK ON DET.a_stok_id = STK.a_id"
        SQLcmd = SQLcmd & " WHERE     (DET.a_tur = " & FisTur & ") AND (DET.a_id = " & FisID & ") AND (DET.a_refsira =" & FisSira & ")"

        tbldet = SQL_TABLO(SQLcmd, "T", True, True, True)

        ' For these four types the tbl_user record KUL.PRM_belgeuser is read first and its a_sfbno
        ' raised by one with a separate UPDATE, once per call rather than once per line.
        If TUR = 41 Or TUR = 96 Or TUR = 11 Or TUR = 75 Then
            Select Case TUR
                Case 41, 96
                    SQLcmd = ""
                    SQLcmd = "SELECT a_id, a_sfbseri, a_sfbno, a_sibseri, a_sibno"
                    SQLcmd &= " FROM tbl_user"
                    SQLcmd &= " WHERE(a_id = " & eyaz.eyazdll4.KUL.PRM_belgeuser & ")"

                    TBL_User = SQL_TABLO(SQLcmd, "T", False, False, False)
                    SQLcmd = ""
                    SQLcmd = "Update tbl_user"
                    SQLcmd &= " SET a_sfbno = " & eyaz.eyazdll4.NULD(TBL_User, 0, "a_sfbno") + 1 & ""
                    SQLcmd &= " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                    SQL_KOS(SQLcmd, False)

                Case 11, 75
                    SQLcmd = ""
                    SQLcmd = "SELECT a_id, a_sfbseri, a_sfbno, a_sibseri, a_sibno"
                    SQLcmd &= " FROM tbl_user"
                    SQLcmd &= " WHERE(a_id = " & eyaz.eyazdll4.KUL.PRM_belgeuser & ")"

                    TBL_User = SQL_TABLO(SQLcmd, "T", False, False, False)

                    SQLcmd = ""
                    SQLcmd = "Update tbl_user"
                    SQLcmd &= " SET a_sfbno = " & eyaz.eyazdll4.NULD(TBL_User, 0, "a_sfbno") + 1 & ""
                    SQLcmd &= " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                    SQL_KOS(SQLcmd, False)

            End Select

            ' Per line, R is quantity times price. ARAT is sisko percent of R. RKALAN is skdvo
            ' percent of the product less both discounts. STUTAR is R plus tax less both
            ' discounts. Example: 10 units at 5, sisko 10, a_gsiskt 0, skdvo 18 give R = 50, ARAT
            ' = 5, RKALAN = (50 - 5) / 100 * 18 = 8.1 and STUTAR = 50 + 8.1 - 5 = 53.1.
            For SAY = 0 To tbldet.Rows.Count - 1
                SMIK = eyaz.eyazdll4.NULD(tbldet, SAY, "smik")
                SFIYAT = eyaz.eyazdll4.NULD(tbldet, SAY, "sfiyat")
                SISKO = eyaz.eyazdll4.NULD(tbldet, SAY, "sisko")
                SKDVO = eyaz.eyazdll4.NULD(tbldet, SAY, "skdvo")
                ' SISKTUT is the line's general discount a_gsiskt, taken off as an amount rather
                ' than as a percentage.
                SISKTUT = eyaz.eyazdll4.NULD(tbldet, SAY, "a_gsiskt")
                R = SMIK * SFIYAT
                ' RLT keeps the product before it passes through kurus, so the tax base below
                ' starts from RLT while ARAT and STUTAR start from R.
                RLT = R
                R = kurus(R, 2)
                ARAT = R / 100 * SISKO
                ARAT = kurus(ARAT, 2)
                RKALAN = ((RLT - (ARAT + SISKTUT)) / 100) * SKDVO
                RKALAN = kurus(RKALAN, 2)
                STUTAR = (R + RKALAN) - (ARAT + SISKTUT)
                AskiKdv += RKALAN
                RFIYAT += ARAT
                RTUTAR += STUTAR
                SQLcmd = ""
                ' The new row reuses the order line's sira, stock id and unit price, sets
                ' a_fattur/a_fatid equal to a_tur/a_id, and stores the freshly computed RKALAN,
                ' ARAT and STUTAR instead of the order's stored tax, discount and total.
                SQLcmd = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkcdet"
                SQLcmd &= " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                SQLcmd &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id, a_refsira,a_reftur)"
                SQLcmd &= " Select "
                SQLcmd &= " " & Val(TUR) & " as a_tur,"
                SQLcmd &= " " & Val(F_ID) & " as a_id,"
                SQLcmd &= " " & NULN(tbldet, SAY, "sira") & " as a_sira,"
                ' a_tarih is the current date from TTAR.TARIH passed through TTAR.TR2UK, not any
                ' date held on the order line.
                SQLcmd &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
                SQLcmd &= " " & CariID & " as a_cari_id,"
                SQLcmd &= " " & NULN(tbldet, SAY, "sid") & " as a_stok_id,"
                SQLcmd &= " " & AmbarId & " as a_ambar_id,"
                SQLcmd &= " " & NULD(tbldet, SAY, "smik") & " as a_mik,"
                SQLcmd &= " " & NULD(tbldet, SAY, "sfiyat") & " as a_brmfiy,"
                SQLcmd &= " " & NULD(tbldet, SAY, "skdvo") & " as a_kdv,"
                SQLcmd &= " " & RKALAN & " as a_kdvtut,"
                SQLcmd &= " " & NULD(tbldet, SAY, "sisko") & " as a_isk,"
                SQLcmd &= " 0 as a_isk1,"
                SQLcmd &= " 0 as a_isk2,"
                SQLcmd &= " " & ARAT & " as a_isktut,"
                SQLcmd &= " " & STUTAR & " as a_tutar,"
                ' Single quotes in text values are doubled so the value stays inside its N'...'
                ' literal; in this branch a_ack takes the order line's own note sack.
                SQLcmd &= " N'" & Replace(NULA(tbldet, SAY, "sack"), "'", "''") & "' as a_ack,"
                SQLcmd &= " 0 as a_otv,"
                SQLcmd &= " 0 as a_otvtut,"
                SQLcmd &= " 0 as a_bloke,"
                SQLcmd &= " 0 as a_kesin,"
                SQLcmd &= " 0 as a_perid,"
                SQLcmd &= " " & Val(TUR) & " as a_fattur,"
                SQLcmd &= " " & Val(F_ID) & " as a_fatid,"
                SQLcmd &= " N'" & Replace(NULA(tbldet, SAY, "sabirim"), "'", "''") & "' as a_sbrm,"
                ' The secondary-unit multiplier is written as 1 with the base quantity and price,
                ' so the secondary-unit columns match the base columns whatever sbrmcarp the order
                ' line had.
                SQLcmd &= " " & 1 & " as a_sbrmcrp,"
                SQLcmd &= " " & NULD(tbldet, SAY, "smik") & " as a_sbrmmik,"
                SQLcmd &= " " & NULD(tbldet, SAY, "sfiyat") & " as a_sbrmfiy,"
                SQLcmd &= " " & NULD(tbldet, SAY, "a_gsisko") & " as a_gsisko,"
                SQLcmd &= " " & NULD(tbldet, SAY, "a_gsiskt") & " as a_gsiskt,"
                ' A SubeID of 0 is stored as NULL rather than as 0.
                If SubeID = 0 Then
                    SQLcmd &= " NULL as a_sube_id,"
                Else
                    SQLcmd &= " " & SubeID & " as a_sube_id,"
                End If
                ' MasSira links each copied row back to the caller's master row through a_refsira.
                SQLcmd &= " " & MasSira & " as a_refsira,"
                SQLcmd &= " N'" & Replace(NULA(tbldet, SAY, "a_reftur"), "'", "''") & "' as a_reftur"

                If SQL_KOS(SQLcmd) = True Then

                End If

            Next
        End If


        ' The calculation matches the branch above, but quantity is skalan (ordered minus closed).
        ' A fully closed line is still inserted, with quantity 0.
        If TUR = 43 Or TUR = 17 Then
            For SAY = 0 To tbldet.Rows.Count - 1
                SMIK = eyaz.eyazdll4.NULD(tbldet, SAY, "skalan")
                SFIYAT = eyaz.eyazdll4.NULD(tbldet, SAY, "sfiyat")
                SISKO = eyaz.eyazdll4.NULD(tbldet, SAY, "sisko")
                SKDVO = eyaz.eyazdll4.NULD(tbldet, SAY, "skdvo")
                SISKTUT = eyaz.eyazdll4.NULD(tbldet, SAY, "a_gsiskt")
                R = SMIK * SFIYAT
                RLT = R
                R = kurus(R, 2)
                ARAT = R / 100 * SISKO
                ARAT = kurus(ARAT, 2)
                RKALAN = ((RLT - (ARAT + SISKTUT)) / 100) * SKDVO
                RKALAN = kurus(RKALAN, 2)
                STUTAR = (R + RKALAN) - (ARAT + SISKTUT)
                AskiKdv += RKALAN
                RFIYAT += ARAT
                RTUTAR += STUTAR
                SQLcmd = ""
                ' Rows go to stkgdet rather than stkcdet. a_mik and a_sbrmmik get skalan, and
                ' a_ack takes the stock name sadi instead of the line note.
                SQLcmd = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkgdet"
                SQLcmd &= " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                SQLcmd &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id, a_refsira,a_reftur)"
                SQLcmd &= " Select "
                SQLcmd &= " " & Val(TUR) & " as a_tur,"
                SQLcmd &= " " & Val(F_ID) & " as a_id,"
                SQLcmd &= " " & NULN(tbldet, SAY, "sira") & " as a_sira,"
                SQLcmd &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
                SQLcmd &= " " & CariID & " as a_cari_id,"
                SQLcmd &= " " & NULN(tbldet, SAY, "sid") & " as a_stok_id,"
                SQLcmd &= " " & AmbarId & " as a_ambar_id,"
                SQLcmd &= " " & NULD(tbldet, SAY, "skalan") & " as a_mik,"
                SQLcmd &= " " & NULD(tbldet, SAY, "sfiyat") & " as a_brmfiy,"
                SQLcmd &= " " & NULD(tbldet, SAY, "skdvo") & " as a_kdv,"
                SQLcmd &= " " & RKALAN & " as a_kdvtut,"
                SQLcmd &= " " & NULD(tbldet, SAY, "sisko") & " as a_isk,"
                SQLcmd &= " 0 as a_isk1,"
                SQLcmd &= " 0 as a_isk2,"
                SQLcmd &= " " & ARAT & " as a_isktut,"
                SQLcmd &= " " & STUTAR & " as a_tutar,"
                SQLcmd &= " N'" & Replace(NULA(tbldet, SAY, "sadi"), "'", "''") & "' as a_ack,"
                SQLcmd &= " 0 as a_otv,"
                SQLcmd &= " 0 as a_otvtut,"
                SQLcmd &= " 0 as a_bloke,"
                SQLcmd &= " 0 as a_kesin,"
                SQLcmd &= " 0 as a_perid,"
                SQLcmd &= " " & Val(TUR) & " as a_fattur,"
                SQLcmd &= " " & Val(F_ID) & " as a_fatid,"
                SQLcmd &= " N'" & Replace(NULA(tbldet, SAY, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQLcmd &= " " & 1 & " as a_sbrmcrp,"
                SQLcmd &= " " & NULD(tbldet, SAY, "skalan") & " as a_sbrmmik,"
                SQLcmd &= " " & NULD(tbldet, SAY, "sfiyat") & " as a_sbrmfiy,"
                SQLcmd &= " " & NULD(tbldet, SAY, "a_gsisko") & " as a_gsisko,"
                SQLcmd &= " " & NULD(tbldet, SAY, "a_gsiskt") & " as a_gsiskt,"
                If SubeID = 0 Then
                    SQLcmd &= " NULL as a_sube_id,"
                Else
                    SQLcmd &= " " & SubeID & " as a_sube_id,"
                End If
                SQLcmd &= " " & MasSira & " as a_refsira,"
                SQLcmd &= " N'" & Replace(NULA(tbldet, SAY, "a_reftur"), "'", "''") & "' as a_reftur"
                If SQL_KOS(SQLcmd) = True Then

                End If
            Next


        End If

    End Sub

    ''' <summary>
    ''' Returns False when removing this document's lot entries for the stock item would leave any
    ''' of those lots with more issued than received. Returns True otherwise, including when the
    ''' document carries no lots for it.
    ''' </summary>
    Public Function SeriLotSilKontrol(LOT_Stok_Id As Long, LOT_Fis_Tur As Integer, LOT_Fis_Id As Long) As Boolean
        Dim SQLCmd As String
        Dim tbl As New DataTable
        Dim tbl_Ara As New DataTable
        Dim Say As Integer = 0

        SQLCmd = ""
        ' Received and issued quantities are summed per lot across all documents for LOT_Stok_Id,
        ' limited to lot numbers that appear on document LOT_Fis_Tur/LOT_Fis_Id; the inner lot
        ' list itself is not filtered by stock.
        SQLCmd = "SELECT     SUM(a_giren) AS TGir ,  SUM(a_cikan) AS TCik, a_lotno"
        SQLCmd &= " FROM " & KUL.tfrm & "stokparti"
        SQLCmd &= " WHERE     (a_stok_id = " & LOT_Stok_Id & ") AND (a_lotno IN"
        SQLCmd &= " ((SELECT     a_lotno"
        SQLCmd &= " FROM " & KUL.tfrm & "stokparti AS stokparti"
        SQLCmd &= " WHERE     (a_tur = " & LOT_Fis_Tur & ") AND (a_id = " & LOT_Fis_Id & "))))"
        SQLCmd &= " GROUP BY a_lotno"

        tbl = eyaz.eyazdll4.SQL_TABLO(SQLCmd, "T", False, False, False)
        If tbl.Rows.Count = 0 Then Return True 'Bir şey yapmaya gerek yok

        ' These are the document's own receipts for this stock; each one is matched to its lot's
        ' totals by lot number.
        SQLCmd = "SELECT a_lotno , a_giren"
        SQLCmd &= " FROM " & KUL.tfrm & "stokparti AS stokparti"
        SQLCmd &= " WHERE  (a_tur = " & LOT_Fis_Tur & ") AND (a_id = " & LOT_Fis_Id & ") AND (a_stok_id = " & LOT_Stok_Id & ")"
        tbl_Ara = eyaz.eyazdll4.SQL_TABLO(SQLCmd, "T", False, False, False)


        Dim Net_Miktar As Double
        For StokSay As Integer = 0 To tbl.Rows.Count - 1
            For Say = 0 To tbl_Ara.Rows.Count - 1
                If eyaz.eyazdll4.NULA(tbl, StokSay, "a_lotno") = eyaz.eyazdll4.NULA(tbl_Ara, Say, "a_lotno") Then
                    ' Example: a lot received 10 in all, 6 of them on this document, and issued 7.
                    ' Then 10 - 7 - 6 = -3, so the entries may not be removed. Each matching
                    ' document row is subtracted separately, not as a sum.
                    Net_Miktar = NULD(tbl, StokSay, "TGir") - NULD(tbl, StokSay, "TCik") - NULD(tbl_Ara, Say, "a_giren")
                    If Net_Miktar < 0 Then Return False 'Kullanılmış buradan silmeye müsaade etme
                End If
            Next
        Next
        Return True
    End Function


    ''' <summary>
    ''' Checks whether lot Lot_No of the stock item can lose Miktar from its balance. Returns False
    ''' when total received minus total issued minus Miktar is negative. Returns True otherwise,
    ''' including when Lot_No is not among the document's lots.
    ''' </summary>
    Public Function SeriLotDuzeltKontrol(LOT_Stok_Id As Long, LOT_Fis_Tur As Integer, LOT_Fis_Id As Long, Miktar As Double, Lot_No As String) As Boolean
        Dim SQLCmd As String
        Dim tbl As New DataTable
        Dim tbl_Ara As New DataTable
        Dim Say As Integer = 0

        SQLCmd = ""
        ' This is the same per-lot totals query as in SeriLotSilKontrol. There is no early exit
        ' here: an empty result simply skips the loop and returns True.
        SQLCmd = "SELECT     SUM(a_giren) AS TGir ,  SUM(a_cikan) AS TCik, a_lotno"
        SQLCmd &= " FROM " & KUL.tfrm & "stokparti"
        SQLCmd &= " WHERE     (a_stok_id = " & LOT_Stok_Id & ") AND (a_lotno IN"
        SQLCmd &= " ((SELECT     a_lotno"
        SQLCmd &= " FROM " & KUL.tfrm & "stokparti AS stokparti"
        SQLCmd &= " WHERE     (a_tur = " & LOT_Fis_Tur & ") AND (a_id = " & LOT_Fis_Id & "))))"
        SQLCmd &= " GROUP BY a_lotno"

        tbl = eyaz.eyazdll4.SQL_TABLO(SQLCmd, "T", False, False, False)

        Dim Net_Miktar As Double
        For StokSay As Integer = 0 To tbl.Rows.Count - 1
            If eyaz.eyazdll4.NULA(tbl, StokSay, "a_lotno") = Lot_No Then
                ' Example: a lot received 10 and issued 4. With Miktar 8, 10 - 4 - 8 = -2 and the
                ' check fails. With Miktar 6 the result is 0 and it passes.
                Net_Miktar = NULD(tbl, StokSay, "TGir") - NULD(tbl, StokSay, "TCik") - Miktar
                If Net_Miktar < 0 Then Return False 'Kullanılmış buradan silmeye müsaade etme
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Expands row sira of invoice tur/id into the components of assortment As_Id. It adds one row
    ''' per component linked back to sira, sets the parent row's quantity to the sum of component
    ''' quantities, then recalculates and saves the invoice. It returns without changes if the
    ''' invoice is not found.
    ''' </summary>
    Public Sub asorti_ekle(ByVal As_Id As Long, ByVal tur As Long, ByVal id As Long, ByVal sira As Long, ByVal Ihracat As Boolean)
        Dim SQLCmd As String = ""
        Dim tbl_asorti As New DataTable
        Dim Say As Long = 0
        Dim AsortiSatirNo As Long = 0
        Dim Fis As New X_Fatura
        Dim Satir_Veri As New X_Fatura.Veri_Detay
        Dim Miktar As Double = 0

        If Fis.Fatura_Bul(tur, id) = False Then Return

        ' Finds the list index of the row whose Satir_Sirasi equals sira. If no row matches,
        ' AsortiSatirNo stays 0 and the first row is treated as the parent.
        For Say = 0 To Fis.Fatura_Satirlari.Count - 1
            If Fis.Fatura_Satirlari.Item(Say).Satir_Sirasi = sira Then
                AsortiSatirNo = Say
                Exit For
            End If
        Next


        SQLCmd = ""
        ' The INNER JOIN drops components whose stock record is missing, so they neither get a row
        ' nor add to the parent's quantity.
        SQLCmd = "SELECT  stok_asortidet.a_mas_id, stok_asortidet.a_stok_id, stok_asortidet.a_miktar, stok.a_kod, stok.a_adi, stok.a_birim, stok.a_alkdvor, stok.a_sakdvor, stok.a_aisk, stok.a_sisk, stok.a_afiyat, stok.a_sfiyat"
        SQLCmd &= " FROM "
        SQLCmd &= " " & KUL.tfrm & "stok_asortidet AS stok_asortidet INNER JOIN"
        SQLCmd &= " " & KUL.tfrm & "stok AS stok ON stok_asortidet.a_stok_id = stok.a_id"
        SQLCmd &= " WHERE (stok_asortidet.a_mas_id = " & As_Id & ")"

        tbl_asorti = eyaz.eyazdll4.SQL_TABLO(SQLCmd, "T", False, False, False)

        For Say = 0 To tbl_asorti.Rows.Count - 1
            ' Each component row copies price, discount rates, unit and tax rate from the parent
            ' row. Only stock id, description and quantity come from the component, and currency
            ' is fixed to id 0 at rate 1.
            Satir_Veri = New X_Fatura.Veri_Detay
            Satir_Veri.Depo_Id = Fis.Fatura_Baslik.Depo_Id
            Satir_Veri.Fatura_Cikti = "E"
            Satir_Veri.Fatura_Fiyat = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Fatura_Fiyat
            Satir_Veri.Masref_Merkezi = 0
            Satir_Veri.Masref_Yeri = 0
            Satir_Veri.Satir_Aciklamasi = eyaz.eyazdll4.NULA(tbl_asorti, Say, "a_adi")
            Satir_Veri.Satir_Doviz_Id = 0
            Satir_Veri.Satir_Doviz_Kuru = 1
            Satir_Veri.Satir_Durum_Tarihi = eyaz.eyazdll4.TTAR.TARIH()
            Satir_Veri.Satir_Durumu = ""
            Satir_Veri.Satir_Genel_İskonto_Orani = 0
            Satir_Veri.Satir_Genel_İskonto_Tutari = 0
            Satir_Veri.Satir_Iskonto_1_Oran = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Iskonto_1_Oran
            Satir_Veri.Satir_Iskonto_2_Oran = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Iskonto_2_Oran
            Satir_Veri.Satir_Iskonto_3_Oran = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Iskonto_3_Oran
            Satir_Veri.Satir_Iskonto_4_Oran = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Iskonto_4_Oran
            Satir_Veri.Satir_Iskonto_5_Oran = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Iskonto_5_Oran
            Satir_Veri.Satir_Iskonto_6_Oran = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Iskonto_6_Oran
            Satir_Veri.Satir_Islem_Birim_Fiyati = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Islem_Birim_Fiyati
            Satir_Veri.Satir_Islem_Birim_Miktari = eyaz.eyazdll4.NULD(tbl_asorti, Say, "a_miktar")
            Satir_Veri.Satir_Islem_Birimi = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Islem_Birimi
            ' For export (Ihracat) the component rows get a tax rate of 0; the parent row's own
            ' rate is not changed here.
            If Ihracat = True Then
                Satir_Veri.Satir_Kdv_Orani = 0
            Else
                Satir_Veri.Satir_Kdv_Orani = Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Kdv_Orani
            End If
            Satir_Veri.Satir_Ozel_Iletisim_Vergi_Orani = 0
            Satir_Veri.Satir_Ozel_Tuketim_Vergisi_Orani = 0
            Satir_Veri.Satir_Personel_Id = 1
            Satir_Veri.Stok_Id = eyaz.eyazdll4.NULN(tbl_asorti, Say, "a_stok_id")
            ' Satir_Asorti_Id together with Satir_Bagli_Satir_Id = sira marks the row as a
            ' component belonging to the parent row.
            Satir_Veri.Satir_Asorti_Id = As_Id
            Satir_Veri.Satir_Asorti_Miktari = 1
            Satir_Veri.Satir_Bagli_Satir_Id = sira
            Satir_Veri.Siparis_Turu = 0
            Satir_Veri.Siparis_Id = 0
            Satir_Veri.Siparis_Sira = 0
            Fis.Fatura_Satir_Ekle(Satir_Veri)
            ' Example: components with quantities 2, 3 and 5 give Miktar = 10, which becomes the
            ' parent's quantity; with no components it becomes 0.
            Miktar += eyaz.eyazdll4.NULD(tbl_asorti, Say, "a_miktar")
        Next

        Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Islem_Birim_Miktari = Miktar
        Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Asorti_Id = As_Id
        Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Asorti_Miktari = 1
        ' The parent carries the assortment id but a link of 0, which separates it from its
        ' components that point at sira.
        Fis.Fatura_Satirlari.Item(AsortiSatirNo).Satir_Bagli_Satir_Id = 0
        ' The parent is recalculated with its new quantity before Fatura_Guncelle saves the
        ' invoice, so the saved totals include the expansion.
        Fis.Fatura_Satir_Hesapla(AsortiSatirNo)
        Fis.Fatura_Guncelle()

    End Sub

End Module
