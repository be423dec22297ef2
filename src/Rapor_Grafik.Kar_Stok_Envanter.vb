' Builds two stock reports on one form. The first button runs a grouped sales-and-returns query
' for the chosen branches, document ids, stock types and date range, then fills in net quantity,
' cost, net sales, profit and profit percent per row and shows the overall profit ratio in
' Label10. The second button finds the warehouses linked to the selected branches and adds one
' grid column per warehouse after the fixed stock columns. It loads the stock list with zero
' placeholders for those columns, then fills each cell with a separate query per item and
' warehouse. The two grid clicks hand off to detail routines, and the two Load handlers are empty.
Imports System
Imports System.Math
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports eyaz.eyazdll4

Partial Public Class Rapor_Grafik
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim KMT As String = ""
        Dim TBL As New DataTable
        Dim SN As Int32
        Dim S1, S2 As String
        S1 = "" : S2 = ""
        Dim RT As Double = 0
        ' S2 holds the branch ids from CbMs1 and feeds the a_sube_id filter. S1 holds the CbMs2
        ' ids, which join the fixed values 12, 13 and 88 in the a_fattur filter.
        S2 = CbMs1.X_Secilenler("ID")
        S1 = CbMs2.X_Secilenler("ID")
        Dim Fyt As String = ""
        Dim BirFiyatFarkMo As Double = 0
        Dim KK, MK As Double
        KK = 0 : MK = 0
        Dim FyTr As String = ComboBox10.Text
        ' Fyt names the stock column used as the unit cost. It is spliced into the outer SELECT,
        ' the subquery and the GROUP BY, so all three must name the same column.
        Select Case FyTr
            Case XL_Fiyat01
                Fyt = "a_afiyat"
            Case XL_Fiyat28
                Fyt = "a_mailkgilkc"
            Case XL_Fiyat29
                Fyt = "a_masongilkc"
            Case XL_Fiyat30
                Fyt = "a_mayuragort"
            Case XL_Fiyat31
                Fyt = "a_mauretim"
            Case XL_Fiyat32
                Fyt = "a_maagort"
        End Select
        KMT = ""
        KMT = "SELECT StokSatis.a_id, StokSatis.a_kod, StokSatis.a_adi, StokSatis.a_grup1, StokSatis.a_grup2, StokSatis.a_grup3, StokSatis.a_grup4, StokSatis.a_grup5, StokSatis.a_grup6, "
        KMT = KMT & " StokSatis." & Fyt & ", StokSatis.a_kdvdh , StokSatis.a_alkdvor, StokSatis.MALIYET, StokSatis.KAR, StokSatis.NetMiktar, StokSatis.NetSatis, StokSatis.KarYuzde, SUM(StokSatis.STutTop) AS STutTop, "
        KMT = KMT & " SUM(StokSatis.ITutTop) AS ITutTop, SUM(StokSatis.SMikTop) AS SMikTop, SUM(StokSatis.IMikTop) AS IMikTop, StokSatis.a_aadi, StokSatis.a_okod"
        KMT = KMT & " FROM " & KUL.tfrm & "sube RIGHT OUTER JOIN"
        KMT = KMT & "        (SELECT Stok.a_id, Stok.a_kod, Stok.a_adi, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_grup4, Stok.a_grup5, Stok.a_grup6, Stok." & Fyt & " , Stok.a_kdvdh , Stok.a_alkdvor , "
        ' The sign of Maxid.a_deger splits movements: -1 rows become sales (STutTop, SMikTop) and
        ' 1 rows become returns (ITutTop, IMikTop). Any other value gives NULL, which SUM skips.
        ' Amounts are net of VAT (a_tutar - a_kdvtut).
        KMT = KMT & "             CASE Maxid.a_deger WHEN - 1 THEN (Stkhdet.a_tutar - Stkhdet.a_kdvtut) END AS STutTop, "
        KMT = KMT & "             CASE Maxid.a_deger WHEN 1 THEN (Stkhdet.a_tutar - Stkhdet.a_kdvtut) END AS ITutTop, "
        KMT = KMT & "             CASE Maxid.a_deger WHEN - 1 THEN Stkhdet.a_mik END AS SMikTop, CASE Maxid.a_deger WHEN 1 THEN Stkhdet.a_mik END AS IMikTop, "
        ' These 0.00 columns are placeholders that the loop below overwrites. They are constant,
        ' so listing them in the GROUP BY does not split groups.
        KMT = KMT & "             0.00 AS MALIYET, 0.00 AS KAR, 0.00 AS NetMiktar, 0.00 AS NetSatis, 0.00 AS KarYuzde, StkHdet.a_sube_id, Stok.a_aadi, Stok.a_okod"
        KMT = KMT & "        FROM " & KUL.tfrm & "stok AS Stok INNER JOIN"
        KMT = KMT & "             " & KUL.tper & "stkhdet AS StkHdet ON Stok.a_id = StkHdet.a_stok_id INNER JOIN"
        KMT = KMT & "             " & KUL.tper & "maxid AS Maxid ON StkHdet.a_tur = Maxid.a_id"
        KMT = KMT & "        WHERE       (Stok.a_tur IN (" & CBM_StkTur.X_Secilenler("AD") & ")) AND  "
        KMT = KMT & "             (Stkhdet.a_fattur IN (" & S1 & ",12, 13, 88)) AND "
        KMT = KMT & "             (Stkhdet.a_tarih BETWEEN '" & MySqlHelper.EscapeString(Ttextbox1.TarihUk()) & "' AND '" & MySqlHelper.EscapeString(Ttextbox2.TarihUk()) & "') AND"
        KMT = KMT & "             (Stkhdet.a_sube_id IN (" & S2 & ") "
        ' When branch zero is among the selected ids, movements with no branch are also kept. Both
        ' branches of this If close the parenthesis opened above.
        If Sube_Sifir_Secili(S2) Then KMT = KMT & " OR Stkhdet.a_sube_id IS NULL)  " Else KMT = KMT & " )"
        ' Only stock with a_reftip S or T is counted. The RIGHT OUTER JOIN keeps every movement
        ' row even when its branch id has no match in sube.
        KMT = KMT & "             AND (Stok.a_reftip IN ('S','T'))) AS StokSatis ON " & KUL.tfrm & "sube.a_id = StokSatis.a_sube_id"
        KMT = KMT & " GROUP BY StokSatis.a_id, StokSatis.a_kod, StokSatis.a_adi, StokSatis.a_grup1, StokSatis.a_grup2, StokSatis.a_grup3, StokSatis.a_grup4, StokSatis.a_grup5, "
        KMT = KMT & " StokSatis.a_grup6, StokSatis." & Fyt & " , StokSatis.a_kdvdh , StokSatis.a_alkdvor, StokSatis.MALIYET, StokSatis.KAR, StokSatis.NetMiktar, StokSatis.NetSatis, StokSatis.KarYuzde, StokSatis.a_aadi, StokSatis.a_okod"

        TBL = SQL_TABLO(KMT, "T", True, True, True)
        For SN = 0 To TBL.Rows.Count - 1
            ' For a_afiyat prices flagged "D" in a_kdvdh, VAT is removed by dividing by (1 +
            ' rate/100). For example, 118 with a rate of 18 gives RT = 1.18 and a price of 100. A
            ' rate of zero leaves the price as it is. The adjusted price is written back before
            ' the cost is computed.
            If Fyt = "a_afiyat" Then
                If NULA(TBL, SN, "a_kdvdh") = "D" Then
                    RT = NULD(TBL, SN, "a_alkdvor")
                    If RT <> 0 Then
                        RT += 100
                        RT /= 100
                        TBL.Rows(SN).Item("a_afiyat") = NULD(TBL, SN, "a_afiyat") / RT
                    End If
                End If
            End If
            ' Net quantity is sales minus returns: 10 sold and 2 returned gives 8.
            TBL.Rows(SN).Item("NetMiktar") = NULD(TBL, SN, "SMikTop") - NULD(TBL, SN, "IMikTop")
            ' Cost is net quantity times the unit cost column: 8 × 100 = 800.
            TBL.Rows(SN).Item("MALIYET") = (NULD(TBL, SN, "SMikTop") - NULD(TBL, SN, "IMikTop")) * NULD(TBL, SN, Fyt)
            TBL.Rows(SN).Item("NetSatis") = NULD(TBL, SN, "STutTop") - NULD(TBL, SN, "ITutTop")

            ' Profit is net sales minus cost: 1000 - 800 = 200.
            TBL.Rows(SN).Item("KAR") = NULD(TBL, SN, "STutTop") - NULD(TBL, SN, "ITutTop") - NULD(TBL, SN, "MALIYET")

            ' With cost above zero the percentage is 200 × 100 / 800 = 25. With cost zero or
            ' negative, it is 100 when profit is positive and 0 otherwise, so no division by zero
            ' happens.
            If NULD(TBL, SN, "MALIYET") <= 0 Then If NULD(TBL, SN, "Kar") > 0 Then BirFiyatFarkMo = 100 Else BirFiyatFarkMo = 0 Else BirFiyatFarkMo = NULD(TBL, SN, "Kar") * 100 / NULD(TBL, SN, "MALIYET")
            Try : TBL.Rows(SN).Item("KarYuzde") = Val(BirFiyatFarkMo) : Catch ex As Exception : TBL.Rows(SN).Item("KarYuzde") = 0 : End Try
            ' KK and MK collect total profit and total cost for the summary ratio.
            KK += NULD(TBL, SN, "Kar")
            MK += NULD(TBL, SN, "MALIYET")
        Next

        XGrid7.DataSource = TBL

        ' A zero total cost is replaced by 1 to avoid dividing by zero. The label then shows total
        ' profit × 100; in the normal case, totals of 200 and 800 show 25.
        If MK = 0 Then MK = 1
        Label10.Text = Format(KK * 100 / MK, "##,###.#0")
    End Sub
    Private Sub CbMs1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbMs1.Load

    End Sub
    Private Sub XGrid14_XGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid14.XGrid_Click
        tediye_detay_1()
    End Sub

    Private Sub XGrid15_XGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid15.XGrid_Click
        tediye_detay_2()
    End Sub
    ''' <summary>
    ''' Builds a stock-by-warehouse quantity grid. The fixed stock columns come first, followed by
    ''' one column per warehouse of the selected branches.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim SQLKmt$ = ""
        Dim SKmt As String = ""
        Dim i As Int64
        Dim TABLO, TBLX As New DataTable
        Dim j As Int64
        Dim CAP As String = "" : Dim Dfn As String = ""
        ' Clears the grid first so warehouse columns from an earlier run do not stay behind.
        DGV1.GridView1.Columns.Clear()
        DGV1.DataSource = Nothing
        ' FARE(Me, 1) is paired with FARE(Me, 0) on both exit paths, the early exit and the end.
        FARE(Me, 1)
        SKmt = ""
        SKmt = "SELECT DEPO.a_id, DEPO.a_adi"
        SKmt = SKmt & " FROM " & KUL.tfrm & "sube AS SUBE INNER JOIN"
        SKmt = SKmt & " " & KUL.tfrm & "sube_depo AS SUBEDEPO ON SUBE.a_id = SUBEDEPO.a_subeid INNER JOIN"
        SKmt = SKmt & " " & KUL.tfrm & "ambar AS DEPO ON SUBEDEPO.a_depoid = DEPO.a_id"
        SKmt = SKmt & " where (SUBE.a_id in(" & CbMs1.X_Secilenler("ID") & ")"
        ' If the selected id text contains "0", warehouses whose branch id is NULL are also taken.
        If CbMs1.X_Secilenler("ID").IndexOf("0") > -1 Then SKmt = SKmt & " OR SUBE.a_id IS NULL )  " Else SKmt = SKmt & " )"
        SKmt = SKmt & " GROUP BY DEPO.a_id, DEPO.a_adi"
        SKmt = SKmt & " ORDER BY DEPO.a_id"
        TABLO = SQL_TABLO(SKmt, "T", False, False, False)
        Dim SyOnem As Int64 = 0
        If TABLO.Rows.Count = 0 Then FARE(Me, 0) : Exit Sub
        Dim Fnt As New Font("Arial", 8, FontStyle.Bold)

        ' There are thirteen fixed columns. The fill loop below starts at column index 13 on the
        ' basis of this count, so adding or removing a fixed column shifts which columns are
        ' filled.
        DGV1.X_Kolon_Ekle("T", 0, "Stok_Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 1, "Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 2, "Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 3, "Birim", "a_birim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 3, "Açıklama", "a_acik", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 4, "Miktar", "a_kalan", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 5, "Stok Grup 1", "a_grup1", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 6, "Stok Grup 2", "a_grup2", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 7, "Stok Grup 3", "a_grup3", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 8, "Stok Grup 4", "a_grup4", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 9, "Stok Grup 5", "a_grup5", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 10, "Stok Grup 6", "a_grup6", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Fnt)
        DGV1.X_Kolon_Ekle("T", 11, "Stok Tur", "a_tur", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Fnt)


        SyOnem = 0

        For SN As Int64 = 0 To TABLO.Rows.Count - 1
            ' The caption is "id name". The fill loop recovers the warehouse id from the first
            ' space-separated word, so the id must stay first in the caption.
            CAP = NULA(TABLO, SN, "a_id") & " " & NULA(TABLO, SN, "a_adi")
            ' Field names depo0, depo1, … match the placeholder aliases collected in SQLKmt, so
            ' each warehouse column binds to a zero field in the stock query.
            Dfn = "depo" & SN
            DGV1.X_Kolon_Ekle("T", SN + 10, CAP, Dfn, 150, 200, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
            SQLKmt += "0.0 As depo" & SN & ", "
            SyOnem += 1
        Next
        ' Removes the trailing ", " left by the loop. The list is never empty here, because a
        ' table with no rows exits earlier.
        SQLKmt = SQLKmt.TrimEnd(" ").TrimEnd(",")

        SKmt = ""
        SKmt += " SELECT a_id, a_kod, a_adi, a_tur,a_birim,a_acik, a_kalan, a_grup1, a_grup2, a_grup3, a_grup4, a_grup5, a_grup6, " & SQLKmt & ""
        SKmt += " FROM " & KUL.tfrm & "stok"
        SKmt += " WHERE a_tur IN(" & CBM_StkTur.X_Secilenler("AD") & ")"
        TABLO = SQL_TABLO(SKmt, "STOK", False, True, False)


        DGV1.DataSource = TABLO
        Dim St As String() : Dim Amb As Int64 = 0
        Dim ASt As Int64 = 0
        ' One stokdeg query runs per stock row and warehouse column, so 50 items across 4
        ' warehouses make 200 queries.
        For i = 0 To TABLO.Rows.Count - 1
            Amb = 0
            ASt = 0

            For j = 13 To DGV1.GridView1.Columns.Count - 1
                ASt = NULN(DGV1, i, "a_id")
                St = Split(DGV1.GridView1.Columns(j).Caption, " ")
                ' Val reads the leading number of the caption, so the caption "3 Main" gives
                ' warehouse id 3.
                Amb = Val(St(0))


                SKmt = ""
                SKmt = "Select a_kalan"
                SKmt += " FROM " & KUL.tfrm & "stokdeg"
                SKmt += " WHERE (a_ambid = " & Amb & ") AND (a_id = " & ASt & ")"
                TBLX = SQL_TABLO(SKmt, "T", False, False, False)


                ' Writes a_kalan from the first row of the result into the cell, addressed by the
                ' column name.
                DGV1.GridView1.SetRowCellValue(i, DGV1.GridView1.Columns(j).Name, NULD(TBLX, 0, "a_kalan"))

            Next
        Next

        FARE(Me, 0)
    End Sub
    Private Sub XGrid4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid4.Load


    End Sub
End Class
