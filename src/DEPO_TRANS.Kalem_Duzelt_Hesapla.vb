' Edits one line of a warehouse transfer document and keeps the stored records and warehouse
' quantities in step with the grid. T_kalem_duzelt first refreshes the row if the stock code now
' points to a different card. It then reverses the quantities of the line's two stored records
' (type 49 and type 50), rewrites both records from the grid, and reapplies the quantities.
' Finally it recalculates header totals and calls stok_fisi. T_KALEM_HESAPLA derives a row's base
' quantity, price, discount and total from its unit fields, and T_TOPLAM_HESAPLA sums every grid
' row into the header record.
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz.eyazdll4

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    Private Sub T_kalem_duzelt(ByVal Satir As Int64, ByVal Stok_Kod As String, ByVal Kolon As String)

        Dim sqlcumlem As String
        Dim myTable As New DataTable
        Dim Derec As Int64 = 0
        Dim KDerec As Int64 = 0
        Dim SBRM_MIK As Double = 0
        Dim S_ID As Int64 = 0
        Dim Birim_Fiyat As Double = 0
        ' S_ID is read before any cell is rewritten, so it holds the row's previous stock id;
        ' comparing it with the looked-up card's id later tells whether the stock changed.
        S_ID = XDG2.X_NULN(Satir, "sid")

        Dim DURUM As Boolean

        DURUM = ST_KART.BUL(Stok_Kod)


        ' When the code matches no card, the code cell is reset to the code of the row's existing
        ' stock id and nothing is saved. Cell writes here and below target XDG2.CurrentCell's row,
        ' not Satir.
        If DURUM = False Then
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "skod", VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", S_ID))

            Exit Sub

        End If

        ' A different card resets the row: quantity 1, no discount, and a price chosen by how the
        ' code was matched.
        If S_ID <> Val(ST_KART.SKART.S00_id) Then


            ' The price list index is the combo index minus one, so the first combo entry passes
            ' "-1"; Trim drops the leading space Str puts on non-negative numbers.
            Birim_Fiyat = FIYAT_BUL_X(Trim(Str(ComboBox4.SelectedIndex - 1)),
            ST_KART.SKART.S01_kod, "", TextBox5.Text, -1)


            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sid", ST_KART.SKART.S00_id)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "smik", 1)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sack", ST_KART.SKART.S02_adi)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sisko", 0)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sist", 0)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "skod", ST_KART.SKART.S01_kod)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sadi", ST_KART.SKART.S02_adi)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sdgmik", 0)
            XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sdcmik", 0)


            Select Case ST_KART.SKART.S99_Nerede_Buldun
                ' When the code matched the first alternate unit, the base price is scaled by that
                ' unit's multiplier. For example, a base price of 2.5 with multiplier 12 gives a
                ' unit price and total of 30 for one unit.
                Case Is = "a_1brmbar"

                    Birim_Fiyat = Birim_Fiyat * ST_KART.SKART.S25_a_1brmcar
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmmik", 1)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sabirim", ST_KART.SKART.S24_a_1birim)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmfiy", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sfiy", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "stut", 1D * Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)
                Case Is = "a_2brmbar"

                    Birim_Fiyat = Birim_Fiyat * ST_KART.SKART.S30_a_2brmcar
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmmik", 1)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sabirim", ST_KART.SKART.S29_a_2birim)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmfiy", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sfiy", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "stut", 1D * Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)
                Case Is = "a_lotadi"

                    ' For a lot match the base price is the lot price divided by its multiplier,
                    ' for example 120 / 10 = 12, while sbrmfiy keeps the full lot price of 120.
                    Birim_Fiyat = ST_KART.SKART.S47_a_EK_brmfiy / ST_KART.SKART.S45_a_EK_brmcar
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmmik", 1)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sabirim", ST_KART.SKART.S44_a_EK_birim)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sfiyat", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sfiy", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "stut", 1D * Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmfiy", ST_KART.SKART.S47_a_EK_brmfiy)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmcarp", ST_KART.SKART.S45_a_EK_brmcar)
                ' Any other match uses the base unit with multiplier 1, so the unit price and the
                ' base price are equal.
                Case Else
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmmik", 1)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sabirim", ST_KART.SKART.S03_birim)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmfiy", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sfiy", Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "stut", 1D * Birim_Fiyat)
                    XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "sbrmcarp", 1)
            End Select

        End If

        sqlcumlem = ""

        ' Reads both stored records of this line. Ordering by a_tur puts type 49 in row 0 and type
        ' 50 in row 1, which the reversal calls below rely on. a_mik here is the total base
        ' quantity, unit quantity times multiplier.
        sqlcumlem = "SELECT  a_stok_id, a_ambar_id, a_sbrmmik * a_sbrmcrp AS a_mik , a_reftur"
        sqlcumlem = sqlcumlem & " FROM " & KUL.tper & "stkhdet"
        sqlcumlem = sqlcumlem & " WHERE"
        sqlcumlem = sqlcumlem & " a_tur IN (49,50) AND "
        sqlcumlem = sqlcumlem & " a_id  =" & Val(K_ID.Text) & " AND"
        sqlcumlem = sqlcumlem & " a_sira =" & NULN(XDG2, CInt(Satir), "sira")
        sqlcumlem = sqlcumlem & " ORDER BY  a_tur "


        myTable = SQL_TABLO(sqlcumlem, "T", False)


        ' The old base quantity is kept because the grid value may differ, and the two post-update
        ' checks compare against it.
        SBRM_MIK = NULD(myTable, 0, "a_mik")

        ' Reversal is skipped only when both the quantity and the stock are unchanged; otherwise
        ' the old amounts are withdrawn before the records are rewritten.
        If NULD(myTable, 0, "a_mik") = NULD(XDG2, CInt(Satir), "smik") And
        S_ID = Val(ST_KART.SKART.S00_id) Then
        Else

            ' Records whose a_reftur is "RBK" are left out of the reversal. Row 0 (type 49) is
            ' passed with "C-" and row 1 (type 50) with "G-".
            If NULA(myTable, 0, "a_reftur") <> "RBK" Then
                BG.depo_stok_miktar(NULN(myTable, 0, "a_ambar_id"), NULN(myTable, 0, "a_stok_id"), NULD(myTable, 0, "a_mik"), "C-")
                BG.depo_stok_miktar(NULN(myTable, 1, "a_ambar_id"), NULN(myTable, 1, "a_stok_id"), NULD(myTable, 1, "a_mik"), "G-")

            End If

        End If

        ' Derec comes from CDEPO and is written to the type 49 record; KDerec comes from GDEPO and
        ' is written to the type 50 record.
        Derec = Val(Trim(CDEPO.SelectedValue.ToString))

        KDerec = Val(Trim(GDEPO.SelectedValue.ToString))

        sqlcumlem = ""

        sqlcumlem = "UPDATE " & KUL.tper & "stkhdet"
        sqlcumlem = sqlcumlem & " SET "

        ' Text values have single quotes doubled before being embedded; numeric values are
        ' concatenated as returned by NULD.
        sqlcumlem = sqlcumlem & " a_sbrmmik    =   " & NULD(XDG2, CInt(Satir), "sbrmmik") & ", "
        sqlcumlem = sqlcumlem & " a_sbrm       = N'" & Replace(NULA(XDG2, CInt(Satir), "sabirim"), "'", "''") & "', "
        sqlcumlem = sqlcumlem & " a_sbrmcrp    =   " & NULD(XDG2, CInt(Satir), "sbrmcarp") & ", "
        sqlcumlem = sqlcumlem & " a_sbrmfiy    =   " & NULD(XDG2, CInt(Satir), "sbrmfiy") & ", "
        sqlcumlem = sqlcumlem & " a_tarih      = N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' ,"
        sqlcumlem = sqlcumlem & " a_cari_id    = 0 ,"
        sqlcumlem = sqlcumlem & " a_stok_id    =   " & NULD(XDG2, CInt(Satir), "sid") & ","
        sqlcumlem = sqlcumlem & " a_ambar_id   =   " & KDerec & " ,"
        sqlcumlem = sqlcumlem & " a_mik        =   " & NULD(XDG2, CInt(Satir), "smik") & ","
        sqlcumlem = sqlcumlem & " a_brmfiy     =   " & NULD(XDG2, CInt(Satir), "sfiy") & ","
        sqlcumlem = sqlcumlem & " a_isk        =   " & NULD(XDG2, CInt(Satir), "sisko") & "  ,"
        sqlcumlem = sqlcumlem & " a_isktut     =   " & NULD(XDG2, CInt(Satir), "sist") & " ,"
        sqlcumlem = sqlcumlem & " a_tutar      =   " & NULD(XDG2, CInt(Satir), "stut") & ","
        sqlcumlem = sqlcumlem & " a_ack        = N'" & Replace(NULA(XDG2, CInt(Satir), "sack"), "'", "''") & "',"

        ' A branch value of 0 stores NULL instead of a zero id.
        If Val(CB_IS_GSUBE.SelectedValue) <> 0 Then
            sqlcumlem = sqlcumlem & " a_sube_id     =   " & Val(CB_IS_GSUBE.SelectedValue)
        Else
            sqlcumlem = sqlcumlem & " a_sube_id     = NULL"
        End If

        sqlcumlem = sqlcumlem & " WHERE"
        sqlcumlem = sqlcumlem & " a_tur =" & 50 & " AND "
        sqlcumlem = sqlcumlem & " a_id  =" & Val(K_ID.Text) & " AND"
        sqlcumlem = sqlcumlem & " a_sira =" & NULN(XDG2, CInt(Satir), "sira")

        ' The quantity is reapplied only if the update succeeded. It uses the same unchanged test
        ' as the reversal, so a line whose quantity and stock stay the same is neither withdrawn
        ' nor added again.
        If SQL_KOS(sqlcumlem, True) Then


            If SBRM_MIK = NULD(XDG2, CInt(Satir), "smik") And
            S_ID = Val(ST_KART.SKART.S00_id) Then
            Else

                ' Cards whose reference type is "A" get no quantity posting. The amount posted is
                ' the unit quantity times the multiplier, matching the a_mik formula used in the
                ' reversal.
                If ST_KART.SKART.S43_a_reftip <> "A" Then
                    BG.depo_stok_miktar(KDerec, Val(ST_KART.SKART.S00_id), NULD(XDG2, CInt(Satir), "sbrmmik") * NULD(XDG2, CInt(Satir), "sbrmcarp"), "G+")
                End If
            End If

        End If


        sqlcumlem = ""

        ' Same update as above but for the type 49 record, with the CDEPO warehouse and the CSUBE
        ' branch.
        sqlcumlem = "UPDATE " & KUL.tper & "stkhdet"
        sqlcumlem = sqlcumlem & " SET "

        sqlcumlem = sqlcumlem & " a_sbrmmik    =   " & NULD(XDG2, CInt(Satir), "sbrmmik") & ", "
        sqlcumlem = sqlcumlem & " a_sbrm       = N'" & Replace(NULA(XDG2, CInt(Satir), "sabirim"), "'", "''") & "', "
        sqlcumlem = sqlcumlem & " a_sbrmcrp    =   " & NULD(XDG2, CInt(Satir), "sbrmcarp") & ", "
        sqlcumlem = sqlcumlem & " a_sbrmfiy    =   " & NULD(XDG2, CInt(Satir), "sbrmfiy") & ", "
        sqlcumlem = sqlcumlem & " a_tarih      = N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' ,"
        sqlcumlem = sqlcumlem & " a_cari_id    = 0 ,"
        sqlcumlem = sqlcumlem & " a_stok_id    =   " & NULD(XDG2, CInt(Satir), "sid") & ","
        sqlcumlem = sqlcumlem & " a_ambar_id   =   " & Derec & " ,"
        sqlcumlem = sqlcumlem & " a_mik        =   " & NULD(XDG2, CInt(Satir), "smik") & ","
        sqlcumlem = sqlcumlem & " a_brmfiy     =   " & NULD(XDG2, CInt(Satir), "sfiy") & ","
        sqlcumlem = sqlcumlem & " a_isk        =   " & NULD(XDG2, CInt(Satir), "sisko") & "  ,"
        sqlcumlem = sqlcumlem & " a_isktut     =   " & NULD(XDG2, CInt(Satir), "sist") & " ,"
        sqlcumlem = sqlcumlem & " a_tutar      =   " & NULD(XDG2, CInt(Satir), "stut") & ","
        sqlcumlem = sqlcumlem & " a_ack        = N'" & Replace(NULA(XDG2, CInt(Satir), "sack"), "'", "''") & "',"


        If Val(CB_IS_CSUBE.SelectedValue) <> 0 Then
            sqlcumlem = sqlcumlem & " a_sube_id     =   " & Val(CB_IS_CSUBE.SelectedValue)
        Else
            sqlcumlem = sqlcumlem & " a_sube_id     = NULL"
        End If


        sqlcumlem = sqlcumlem & " WHERE"
        sqlcumlem = sqlcumlem & " a_tur =" & 49 & " AND "
        sqlcumlem = sqlcumlem & " a_id  =" & Val(K_ID.Text) & " AND"
        sqlcumlem = sqlcumlem & " a_sira =" & NULN(XDG2, CInt(Satir), "sira")


        If SQL_KOS(sqlcumlem, True) Then

            If SBRM_MIK = NULD(XDG2, CInt(Satir), "smik") And
            S_ID = Val(ST_KART.SKART.S00_id) Then
            Else

                If ST_KART.SKART.S43_a_reftip <> "A" Then
                    ' The type 49 side is posted with "C+" against Derec, mirroring the "C-"
                    ' reversal of row 0.
                    BG.depo_stok_miktar(Derec, Val(ST_KART.SKART.S00_id), NULD(XDG2, CInt(Satir), "sbrmmik") * NULD(XDG2, CInt(Satir), "sbrmcarp"), "C+")
                End If
            End If

            ' Header totals are refreshed only after the second update succeeds.
            T_TOPLAM_HESAPLA()

        End If


        ' stok_fisi runs whether or not either update succeeded.
        stok_fisi(Val(ComboBox2.SelectedValue.ToString), Val(K_ID.Text), Satir, Kolon)

    End Sub

    ''' <summary>
    ''' Works on the grid only. The base quantity is the unit quantity times the multiplier, and the
    ''' base price is the unit price divided by the multiplier. The discount is a percentage of the
    ''' unit quantity times the unit price, and the total is that amount less the discount. Example:
    ''' multiplier 12, 3 units at 30, 10% gives smik 36, sfiy 2.5, sist 9 and stut 81.
    ''' </summary>
    Private Sub T_KALEM_HESAPLA(ByVal Satir As Int64)
        Dim BRMOND As Double = 0
        Dim BRMFIY As Double = 0
        Dim KALEM_TUT As Double = 0
        Dim BRMMIK As Double = 0
        Dim KALEM_IND As Double = 0
        Dim ISTUT As Double = 0
        Dim BRMCARP As Double = 0
        BRMCARP = NULD(XDG2, CInt(Satir), "sbrmcarp")

        ' A missing or zero multiplier is treated as 1, so the division below cannot be by zero.
        If BRMCARP = 0 Then BRMCARP = 1

        BRMMIK = NULD(XDG2, CInt(Satir), "sbrmmik")
        XDG2.GridView1.SetRowCellValue(CInt(Satir), "smik", BRMMIK * BRMCARP)
        BRMOND = NULD(XDG2, CInt(Satir), "sbrmfiy")
        XDG2.GridView1.SetRowCellValue(CInt(Satir), "sfiy", BRMOND / BRMCARP)
        KALEM_IND = NULD(XDG2, CInt(Satir), "sisko")
        KALEM_TUT = NULD(XDG2, CInt(Satir), "sbrmmik") * BRMOND
        ISTUT = (KALEM_TUT / 100) * KALEM_IND
        XDG2.GridView1.SetRowCellValue(CInt(Satir), "sist", ISTUT)
        BRMFIY = KALEM_TUT - ISTUT
        XDG2.GridView1.SetRowCellValue(CInt(Satir), "stut", BRMFIY)
    End Sub

    ''' <summary>
    ''' Sums stut and sist over every grid row, shows the total, and writes both sums to the header
    ''' matched by a_gc 'C', the document type from ComboBox2, and K_ID.
    ''' </summary>
    Private Sub T_TOPLAM_HESAPLA()
        Dim sqlcumlem As String = ""
        Dim TOPLAM As Double = 0
        Dim ISKTOP As Double = 0
        Dim TOPIND As Int64

        For TOPIND = 0 To XDG2.RowCount - 1
            TOPLAM = TOPLAM + XDG2.X_NULD(CInt(TOPIND), "stut")
            ISKTOP = ISKTOP + XDG2.X_NULD(CInt(TOPIND), "sist")
        Next

        ' The "###,###.00" format has no required integer digit, so a total of 0 is displayed as
        ' ".00".
        Label29.Text = Format(TOPLAM, "###,###.00")

        sqlcumlem = ""
        sqlcumlem = "Update " & KUL.tper & "stkhmas"
        sqlcumlem = sqlcumlem & " SET  a_isktop =  " & ISKTOP & ", a_tuttop = " & TOPLAM & ""
        sqlcumlem = sqlcumlem & " WHERE  (a_gc = N'C') AND (a_tur = " & Val(ComboBox2.SelectedValue) & ") AND (a_id = " & Val(K_ID.Text) & ")"

        SQL_KOS(sqlcumlem, False)
    End Sub


End Class
