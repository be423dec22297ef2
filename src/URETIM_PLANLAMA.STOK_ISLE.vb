' Records one production run of a recipe as two stock receipts in the stkhmas header and stkhdet
' line tables: a 'C' receipt of type 52 and a 'G' receipt of type 51. Each receipt is written with
' INSERT ... SELECT statements built as text. The recipe header and its component rows are read
' from uagacmas joined to uagacdet, and every component quantity is scaled by Miktar. The summed
' value of the components becomes both receipt totals and the cost of the produced item. The
' recipe's a_isleyis value decides which receipt holds the components and which holds the product.
' Each later step runs only after the previous SQL_KOS call returned True, and the two new receipt
' ids go back to the caller through the ByRef parameters.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraCharts
Imports MySql.Data.MySqlClient
Imports System.Data.Common
Imports eyaz.eyazdll4
Imports eyaz
Imports System.Math
Imports System.Data.SqlClient


Partial Public Class URETIM_PLANLAMA
    Inherits Form

    ''' <summary>
    ''' Recete_Id selects the recipe header, and Miktar multiplies every recipe quantity. G_DEPO and
    ''' C_DEPO are the ambar ids written on the 'G' and 'C' receipts. UG_51 and UC_52 receive the
    ''' reserved type 51 and type 52 ids, and keep the caller's values when the step that sets them
    ''' is not reached.
    ''' </summary>
    Public Sub STOK_ISLE(ByVal Recete_Id As Long, ByVal Tarih As String, ByVal Miktar As Double, ByRef UG_51 As Long, ByRef UC_52 As Long, ByVal G_DEPO As Long, ByVal C_DEPO As Long)

        Dim istr As String = ""
        Dim Tablom As New DataTable
        Dim Tablo1 As New DataTable
        ' Fis_ID holds the id of whichever receipt is being written. It is reassigned between the
        ' two receipts, so each INSERT and UPDATE uses the value current at that point.
        Dim Fis_ID As Long = 0
        Dim n As Integer = 0
        ' Giris_Tutar accumulates the component value. It is later used as the header total and as
        ' the product line total. Divided by the product quantity, it also gives the product unit
        ' price.
        Dim Giris_Tutar As Double = 0
        Dim Fis_Tip As Long = 0
        ' Fis_Tip comes from VT_BILGI with the recipe id and the column names a_id and a_isleyis.
        ' Val turns text with no leading number into 0, so such a value takes the first branch.
        ' Any value other than 0 and 1 writes nothing.
        Fis_Tip = Val(VT_BILGI(KUL.tper & "uagacmas", "a_id", "a_isleyis", Recete_Id))
        istr = ""
        ' Reads the name of the stock item linked through uagacmas.a_cari_id. It is used only
        ' inside the a_ack descriptions of the receipt headers.
        istr = "SELECT "
        istr = istr + " Stok.a_adi AS a_ciktistok"
        istr = istr + " FROM    " & KUL.tper & "uagacmas as uagacmas INNER JOIN"
        istr = istr + " " & KUL.tfrm & "stok as Stok ON uagacmas.a_cari_id = Stok.a_id"
        istr = istr + " WHERE (uagacmas.a_id = " & Recete_Id & ")"
        Tablo1 = SQL_TABLO(istr, "R", False, False, False)
        ' Branch 0 books the components on a 'C' receipt of type 52 at C_DEPO, then the produced
        ' item on a 'G' receipt of type 51 at G_DEPO.
        If Fis_Tip = 0 Then
            ' The type 52 id is reserved before any insert, so the header, its lines and the later
            ' UPDATE all share it. The same value is returned through UC_52.
            UC_52 = TSAY.MAX_FIS_SC(52, 1)
            Fis_ID = UC_52
            istr = ""
            ' The header is inserted with a_tuttop 0 because the component total is known only
            ' after the line loop. The UPDATE after the loop fills it in.
            istr = "INSERT INTO " & KUL.tper & "stkhmas"
            istr = istr + " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            istr = istr + " Select "
            istr = istr + " 'C' as a_gc,"
            istr = istr + " " & 52 & " as a_tur,"
            istr = istr + " " & Fis_ID & " as a_id,"
            istr = istr + " 'UCF-" & Fis_ID & "' as a_kod,"
            istr = istr + " 'UCF-" & Fis_ID & "' as a_bno,"
            ' Single quotes in the item name are doubled so the text stays inside the N'...'
            ' literal. The date text below gets the same Replace.
            istr = istr + " N'" & Replace(NULA(Tablo1, 0, "a_ciktistok"), "'", "''") & " Üretimi İçin Mal Sarfiyatı' as a_ack,"
            istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
            istr = istr + " '' as a_cari_id,"
            istr = istr + " " & C_DEPO & " as a_ambar_id,"
            istr = istr + " 0 as a_isktop,"
            istr = istr + " 0 as a_kdvtop,"
            istr = istr + " 0 as a_tuttop,"
            ' Creator and modifier both take KUL.KOD, and both stamps take the current date and
            ' time, since the row is new.
            istr = istr + " " & KUL.KOD & " as a_cuser,"
            istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            istr = istr + " " & KUL.KOD & " as a_muser,"
            istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            istr = istr + " 0 as a_bloke,"
            istr = istr + " 0 as a_kesin;"
            ' Components are read and written only if the header insert succeeded. A failed header
            ' leaves no lines, no product receipt and UG_51 unchanged.
            If (SQL_KOS(istr)) Then
                istr = ""
                ' Each row of this join repeats the recipe header columns (a_adet, a_cari_id)
                ' beside one component (a_stok_id, a_mik, a_brmfiy). That is why the product line
                ' later reads these header values from row 0.
                istr = "SELECT " & KUL.tper & "uagacmas.a_tur, " & KUL.tper & "uagacmas.a_id, " & KUL.tper & "uagacmas.a_kod, " & KUL.tper & "uagacmas.a_sipadi, " & KUL.tper & "uagacmas.a_adet, " & KUL.tper & "uagacmas.a_cari_id, "
                istr = istr + " " & KUL.tper & "uagacdet.a_stok_id , " & KUL.tper & "uagacdet.a_mik, " & KUL.tper & "uagacdet.a_brmfiy"
                istr = istr + " FROM " & KUL.tper & "uagacmas INNER JOIN"
                istr = istr + " " & KUL.tper & "uagacdet ON " & KUL.tper & "uagacmas.a_tur = " & KUL.tper & "uagacdet.a_tur AND "
                istr = istr + " " & KUL.tper & "uagacmas.a_id = " & KUL.tper & "uagacdet.a_id "
                istr = istr + " WHERE     (" & KUL.tper & "uagacmas.a_id = " & Recete_Id & ")"
                Tablom = SQL_TABLO(istr)
                Giris_Tutar = 0
                ' A query returning no rows skips the loop and leaves Giris_Tutar at 0.
                For n = 0 To Tablom.Rows.Count - 1
                    ' Component value is recipe quantity × Miktar × unit price. Example:
                    ' components with a_mik 2 at price 10 and a_mik 0.5 at price 4, with Miktar 3,
                    ' give 60 + 6, so Giris_Tutar ends at 66. The value is added before the
                    ' insert, so a line whose INSERT fails still counts in the total.
                    Giris_Tutar = Giris_Tutar + NULD(Tablom, n, "a_mik") * Miktar * NULD(Tablom, n, "a_brmfiy")

                    istr = ""
                    istr = "INSERT INTO " & KUL.tper & "stkhdet"
                    istr = istr + " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    istr = istr + " Select "
                    istr = istr + " 'C' as a_gc,"
                    istr = istr + " " & 52 & " as a_tur,"
                    istr = istr + " " & Fis_ID & " as a_id,"
                    istr = istr + " " & 52 & " as a_fattur,"
                    istr = istr + " " & Fis_ID & " as a_fatid,"
                    ' a_sira takes the loop index, so component lines are numbered from 0.
                    istr = istr + " " & n & " as a_sira,"
                    istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
                    istr = istr + " 0 as a_cari_id,"
                    istr = istr + " " & NULN(Tablom, n, "a_stok_id") & " as a_stok_id,"
                    istr = istr + " " & C_DEPO & " as a_ambar_id,"
                    ' Quantity and line total are computed exactly as in the Giris_Tutar sum. When
                    ' every line insert succeeds, the line totals therefore add up to the header
                    ' total.
                    istr = istr + " " & NULD(Tablom, n, "a_mik") * Miktar & " as a_mik,"
                    istr = istr + " " & NULD(Tablom, n, "a_brmfiy") & " as a_brmfiy,"
                    istr = istr + " 0 as a_kdv,"
                    istr = istr + " 0 as a_kdvtut,"
                    istr = istr + " 0 as a_isk,"
                    istr = istr + " 0 as a_isktut,"
                    istr = istr + " " & NULD(Tablom, n, "a_mik") * Miktar * NULD(Tablom, n, "a_brmfiy") & " as a_tutar,"
                    istr = istr + " '' as a_ack,"
                    istr = istr + " 0 as a_bloke,"
                    istr = istr + " 0 as a_kesin;"
                    ' Both BG calls get the same scaled quantity with the flag "C+". They run only
                    ' for a line that was inserted.
                    If (SQL_KOS(istr)) Then
                        BG.stok_miktar(NULN(Tablom, n, "a_stok_id"), NULD(Tablom, n, "a_mik") * Miktar, "C+")
                        BG.depo_stok_miktar(C_DEPO, NULN(Tablom, n, "a_stok_id"), NULD(Tablom, n, "a_mik") * Miktar, "C+")
                    End If
                Next
                ' Writes the accumulated component value into the type 52 header created above.
                ' The empty If lets the product receipt be written whatever the UPDATE returns.
                istr = "UPDATE " & KUL.tper & "stkhmas"
                istr = istr + " SET "
                istr = istr + " a_tuttop = " & Giris_Tutar & " "
                istr = istr + " WHERE "
                istr = istr + " a_tur = 52 AND "
                istr = istr + " a_id  = " & Fis_ID & " "
                If (SQL_KOS(istr)) Then
                End If

                ' The type 51 id is reserved only now, after the component receipt is complete,
                ' and it is returned through UG_51.
                UG_51 = TSAY.MAX_FIS_SG(51, 1)
                Fis_ID = UG_51

                istr = ""
                istr = "INSERT INTO " & KUL.tper & "stkhmas"
                istr = istr + " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                istr = istr + " Select "
                istr = istr + " 'G' as a_gc,"
                istr = istr + " " & 51 & " as a_tur,"
                istr = istr + " " & Fis_ID & " as a_id,"
                istr = istr + " 'UGF-" & Fis_ID & "' as a_kod,"
                istr = istr + " 'UGF-" & Fis_ID & "' as a_bno,"
                istr = istr + " '" & Replace(NULA(Tablo1, 0, "a_ciktistok"), "'", "''") & " Üretimden Giriş' as a_ack,"
                istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
                istr = istr + " '' as a_cari_id,"
                istr = istr + " " & G_DEPO & " as a_ambar_id,"
                istr = istr + " 0 as a_isktop,"
                istr = istr + " 0 as a_kdvtop,"
                ' Unlike the first header, this one is written with its final total directly,
                ' because Giris_Tutar is already known.
                istr = istr + " " & Giris_Tutar & " as a_tuttop,"
                istr = istr + " " & KUL.KOD & " as a_cuser,"
                istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                istr = istr + " " & KUL.KOD & " as a_muser,"
                istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                istr = istr + " 0 as a_bloke,"
                istr = istr + " 0 as a_kesin;"
                If (SQL_KOS(istr)) Then
                    istr = ""
                    istr = "INSERT INTO " & KUL.tper & "stkhdet"
                    istr = istr + " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    istr = istr + " Select "
                    istr = istr + " 'G' as a_gc,"
                    istr = istr + " " & 51 & " as a_tur,"
                    istr = istr + " " & Fis_ID & " as a_id,"
                    istr = istr + " " & 51 & " as a_fattur,"
                    istr = istr + " " & Fis_ID & " as a_fatid,"
                    ' The product is this receipt's single line, numbered 1.
                    istr = istr + " " & 1 & " as a_sira,"
                    istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
                    istr = istr + " 0 as a_cari_id,"
                    ' The produced item id is uagacmas.a_cari_id, read from row 0 of the component
                    ' query rather than from Tablo1.
                    istr = istr + " " & NULN(Tablom, 0, "a_cari_id") & " as a_stok_id," 'a_stok_id
                    istr = istr + " " & G_DEPO & " as a_ambar_id,"
                    ' Product quantity is the recipe's a_adet times Miktar. With a_adet 1 and
                    ' Miktar 3 it is 3.
                    istr = istr + " " & NULD(Tablom, 0, "a_adet") * Miktar & " as a_mik,"
                    ' Unit cost spreads the component value over the produced quantity: 66 / 3
                    ' gives 22, so a_mik × a_brmfiy equals a_tutar.
                    istr = istr + " " & Giris_Tutar / (NULD(Tablom, 0, "a_adet") * Miktar) & " as a_brmfiy,"
                    istr = istr + " 0 as a_kdv,"
                    istr = istr + " 0 as a_kdvtut,"
                    istr = istr + " 0 as a_isk,"
                    istr = istr + " 0 as a_isktut,"
                    istr = istr + " " & Giris_Tutar & " as a_tutar,"
                    istr = istr + " N'" & "' as a_ack,"
                    istr = istr + " 0 as a_bloke,"
                    istr = istr + " 0 as a_kesin;"
                    ' The produced item goes to both BG calls with the flag "G+" and G_DEPO.
                    If (SQL_KOS(istr)) Then
                        BG.stok_miktar(NULN(Tablom, 0, "a_cari_id"), NULD(Tablom, 0, "a_adet") * Miktar, "G+")
                        BG.depo_stok_miktar(G_DEPO, NULN(Tablom, 0, "a_cari_id"), NULD(Tablom, 0, "a_adet") * Miktar, "G+")
                    End If
                End If
            End If
        End If

        ' Branch 1 follows the same steps with the receipt kinds swapped. Components go on a 'G'
        ' receipt of type 51 at G_DEPO first, then the product goes on a 'C' receipt of type 52 at
        ' C_DEPO. Fis_Tip cannot be 0 and 1 at once, so at most one branch runs.
        If Fis_Tip = 1 Then
            ' Here the type 51 id is reserved first, so UG_51 and UC_52 are assigned in the
            ' reverse order of branch 0.
            UG_51 = TSAY.MAX_FIS_SG(51, 1)
            Fis_ID = UG_51

            istr = ""
            istr = "INSERT INTO " & KUL.tper & "stkhmas"
            istr = istr + " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            istr = istr + " Select "
            istr = istr + " 'G' as a_gc,"
            istr = istr + " " & 51 & " as a_tur,"
            istr = istr + " " & Fis_ID & " as a_id,"
            istr = istr + " 'UGF-" & Fis_ID & "' as a_kod,"
            istr = istr + " 'UGF-" & Fis_ID & "' as a_bno,"
            istr = istr + " '" & Replace(NULA(Tablo1, 0, "a_ciktistok"), "'", "''") & " Üretimden Giriş' as a_ack,"
            istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
            istr = istr + " '' as a_cari_id,"
            istr = istr + " " & G_DEPO & " as a_ambar_id,"
            istr = istr + " 0 as a_isktop,"
            istr = istr + " 0 as a_kdvtop,"
            ' The header total starts at 0 and is set by the UPDATE after the component loop.
            istr = istr + " 0 as a_tuttop,"
            istr = istr + " " & KUL.KOD & " as a_cuser,"
            istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            istr = istr + " " & KUL.KOD & " as a_muser,"
            istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            istr = istr + " 0 as a_bloke,"
            istr = istr + " 0 as a_kesin;"
            ' As in branch 0, a failed header insert stops everything after it and leaves UC_52
            ' unchanged.
            If (SQL_KOS(istr)) Then
                istr = ""
                istr = "SELECT " & KUL.tper & "uagacmas.a_tur, " & KUL.tper & "uagacmas.a_id, " & KUL.tper & "uagacmas.a_kod, " & KUL.tper & "uagacmas.a_sipadi, " & KUL.tper & "uagacmas.a_adet, " & KUL.tper & "uagacmas.a_cari_id, "
                istr = istr + " " & KUL.tper & "uagacdet.a_stok_id , " & KUL.tper & "uagacdet.a_mik, " & KUL.tper & "uagacdet.a_brmfiy"
                istr = istr + " FROM " & KUL.tper & "uagacmas INNER JOIN"
                istr = istr + " " & KUL.tper & "uagacdet ON " & KUL.tper & "uagacmas.a_tur = " & KUL.tper & "uagacdet.a_tur AND "
                istr = istr + " " & KUL.tper & "uagacmas.a_id = " & KUL.tper & "uagacdet.a_id"
                istr = istr + " WHERE     (" & KUL.tper & "uagacmas.a_id = " & Recete_Id & ")"
                Tablom = SQL_TABLO(istr)
                Giris_Tutar = 0
                For n = 0 To Tablom.Rows.Count - 1
                    ' Same valuation as branch 0: the 2 × 3 × 10 + 0.5 × 3 × 4 example again gives
                    ' 66.
                    Giris_Tutar = Giris_Tutar + NULD(Tablom, n, "a_mik") * Miktar * NULD(Tablom, n, "a_brmfiy")

                    istr = ""
                    istr = "INSERT INTO " & KUL.tper & "stkhdet"
                    istr = istr + " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    istr = istr + " Select "
                    istr = istr + " 'G' as a_gc,"
                    istr = istr + " " & 51 & " as a_tur,"
                    istr = istr + " " & Fis_ID & " as a_id,"
                    istr = istr + " " & 51 & " as a_fattur,"
                    istr = istr + " " & Fis_ID & " as a_fatid,"
                    istr = istr + " " & n & " as a_sira,"
                    istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
                    istr = istr + " 0 as a_cari_id,"
                    istr = istr + " " & NULN(Tablom, n, "a_stok_id") & " as a_stok_id,"
                    istr = istr + " " & G_DEPO & " as a_ambar_id,"
                    istr = istr + " " & NULD(Tablom, n, "a_mik") * Miktar & " as a_mik,"
                    istr = istr + " " & NULD(Tablom, n, "a_brmfiy") & " as a_brmfiy,"
                    istr = istr + " 0 as a_kdv,"
                    istr = istr + " 0 as a_kdvtut,"
                    istr = istr + " 0 as a_isk,"
                    istr = istr + " 0 as a_isktut,"
                    istr = istr + " " & NULD(Tablom, n, "a_mik") * Miktar * NULD(Tablom, n, "a_brmfiy") & " as a_tutar,"
                    istr = istr + " '' as a_ack,"
                    istr = istr + " 0 as a_bloke,"
                    istr = istr + " 0 as a_kesin;"
                    ' Component lines in this branch pass the flag "G+" and G_DEPO to both BG
                    ' calls.
                    If (SQL_KOS(istr)) Then
                        BG.stok_miktar(NULN(Tablom, n, "a_stok_id"), NULD(Tablom, n, "a_mik") * Miktar, "G+")
                        BG.depo_stok_miktar(G_DEPO, NULN(Tablom, n, "a_stok_id"), NULD(Tablom, n, "a_mik") * Miktar, "G+")
                    End If
                Next
                ' Sets the type 51 header total to the component value, closing the component
                ' receipt before the product receipt starts.
                istr = "UPDATE " & KUL.tper & "stkhmas"
                istr = istr + " SET "
                istr = istr + " a_tuttop = " & Giris_Tutar & " "
                istr = istr + " WHERE "
                istr = istr + " a_tur = 51 AND "
                istr = istr + " a_id  = " & Fis_ID & " "
                If (SQL_KOS(istr)) Then
                End If

                ' The type 52 id for the product receipt is reserved only after the component
                ' receipt is finished.
                UC_52 = TSAY.MAX_FIS_SC(52, 1)
                Fis_ID = UC_52

                istr = ""
                istr = "INSERT INTO " & KUL.tper & "stkhmas"
                istr = istr + " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                istr = istr + " Select "
                istr = istr + " 'C' as a_gc,"
                istr = istr + " " & 52 & " as a_tur,"
                istr = istr + " " & Fis_ID & " as a_id,"
                istr = istr + " 'UCF-" & Fis_ID & "' as a_kod,"
                istr = istr + " 'UCF-" & Fis_ID & "' as a_bno,"
                istr = istr + " '" & Replace(NULA(Tablo1, 0, "a_ciktistok"), "'", "''") & " Üretimi İçin Mal Sarfiyatı' as a_ack,"
                istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
                istr = istr + " '' as a_cari_id,"
                istr = istr + " " & C_DEPO & " as a_ambar_id,"
                istr = istr + " 0 as a_isktop,"
                istr = istr + " 0 as a_kdvtop,"
                ' The product receipt carries the component value as its total, as the type 51
                ' product receipt does in branch 0.
                istr = istr + " " & Giris_Tutar & " as a_tuttop,"
                istr = istr + " " & KUL.KOD & " as a_cuser,"
                istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                istr = istr + " " & KUL.KOD & " as a_muser,"
                istr = istr + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                istr = istr + " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                istr = istr + " 0 as a_bloke,"
                istr = istr + " 0 as a_kesin;"
                If (SQL_KOS(istr)) Then
                    istr = ""
                    istr = "INSERT INTO " & KUL.tper & "stkhdet"
                    istr = istr + " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    istr = istr + " Select "
                    istr = istr + " 'C' as a_gc,"
                    istr = istr + " " & 52 & " as a_tur,"
                    istr = istr + " " & Fis_ID & " as a_id,"
                    istr = istr + " " & 52 & " as a_fattur,"
                    istr = istr + " " & Fis_ID & " as a_fatid,"
                    istr = istr + " " & 1 & " as a_sira,"
                    istr = istr + " N'" & Replace(TTAR.TR2UK(Tarih), "'", "''") & "' as a_tarih,"
                    istr = istr + " 0 as a_cari_id,"
                    istr = istr + " " & NULN(Tablom, 0, "a_cari_id") & " as a_stok_id," 'a_stok_id
                    istr = istr + " " & C_DEPO & " as a_ambar_id,"
                    istr = istr + " " & NULD(Tablom, 0, "a_adet") * Miktar & " as a_mik,"
                    ' Same unit cost rule as branch 0: Giris_Tutar divided by a_adet × Miktar.
                    istr = istr + " " & Giris_Tutar / (NULD(Tablom, 0, "a_adet") * Miktar) & " as a_brmfiy,"
                    istr = istr + " 0 as a_kdv,"
                    istr = istr + " 0 as a_kdvtut,"
                    istr = istr + " 0 as a_isk,"
                    istr = istr + " 0 as a_isktut,"
                    istr = istr + " " & Giris_Tutar & " as a_tutar,"
                    istr = istr + " N'" & "' as a_ack,"
                    istr = istr + " 0 as a_bloke,"
                    istr = istr + " 0 as a_kesin;"
                    If (SQL_KOS(istr)) Then
                        ' The produced item goes to both BG calls with the flag "C+" and C_DEPO.
                        BG.stok_miktar(NULN(Tablom, 0, "a_cari_id"), NULD(Tablom, 0, "a_adet") * Miktar, "C+")
                        BG.depo_stok_miktar(C_DEPO, NULN(Tablom, 0, "a_cari_id"), NULD(Tablom, 0, "a_adet") * Miktar, "C+")
                    End If
                End If
            End If
        End If

    End Sub
End Class
