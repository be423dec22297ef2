' Runs the closed-detail order report through a single query whose values all travel as
' parameters, including one parameter per selected branch. It then adds the firm and order-type
' columns in memory and opens the table in FR_Goster. Because the sipbag, stkhdet, stkhmas and
' maxid joins are outer joins, an order line closed by several documents yields one row per
' closing line.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_sip

    ''' <summary>
    ''' Kapanan Detaylı: Tur türündeki (33 alınan, 34 verilen) onaylı siparişlerin TbTarih1 - TbTarih2 arasındaki
    ''' satırları ve onları kapatan belge satırları (sipbag bağıyla stkhmas / stkhdet): sipariş, kapatan belge
    ''' numarası, tarihi ve kapanan miktar; şube süzgeci listedeki gibi.
    ''' </summary>
    Sub Alinan_Detay(ByVal Tur As Long)
        ' CDate reads the date text in the current culture and throws InvalidCastException if the
        ' text is not a date. A date-only text gives midnight, so with both boxes on the same day,
        ' BETWEEN @T1 AND @T2 matches only D.a_tarih values equal to that midnight.
        Dim PRM As New List(Of Object) From {"@TUR", Tur, "@T1", CDate(TbTarih1.TextBox1.Text), "@T2", CDate(TbTarih2.TextBox1.Text)}
        Dim SQL As String = "SELECT M.a_kod AS Islem_No, M.a_bno AS Belge_No, M.a_tarih AS Kay_Tarih, M.a_teslim AS Teslim_Tar," &
            " C.a_kod AS ckod, C.a_adi AS cad, S.a_kod AS skod, S.a_adi AS sad, D.a_sira, D.a_mik, D.a_kapamik, D.a_mik - D.a_kapamik AS kalan, D.a_brmfiy, D.a_tutar," &
            " HM.a_kod AS Kapatan_No, HM.a_tarih AS Kapatan_Tarih, MX.a_adi AS Kapatan_Tur, HD.a_mik AS Kapanan_Mik" &
            " FROM " & KUL.tper & "sipdet AS D INNER JOIN " & KUL.tper & "sipmas AS M ON D.a_tur = M.a_tur AND D.a_id = M.a_id" &
            " INNER JOIN " & KUL.tfrm & "cari AS C ON D.a_cari_id = C.a_id INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id" &
            " LEFT OUTER JOIN " & KUL.tper & "sipbag AS B ON B.a_siptur = D.a_tur AND B.a_sipid = D.a_id AND B.a_sipsira = D.a_sira" &
            " LEFT OUTER JOIN " & KUL.tper & "stkhdet AS HD ON HD.a_tur = B.a_fistur AND HD.a_id = B.a_fisid AND HD.a_sira = B.a_fissira" &
            " LEFT OUTER JOIN " & KUL.tper & "stkhmas AS HM ON HM.a_gc = HD.a_gc AND HM.a_tur = HD.a_tur AND HM.a_id = HD.a_id" &
            " LEFT OUTER JOIN " & KUL.tper & "maxid AS MX ON HD.a_tur = MX.a_id" &
            " WHERE D.a_tur = @TUR AND M.a_kesin = 1 AND D.a_tarih BETWEEN @T1 AND @T2 AND ISNULL(D.a_kapamik, 0) <> 0"
        Dim L As New List(Of String)
        ' Blank pieces are skipped and Val turns every other piece into a number, so a selection
        ' of "3, ,7" yields @S0 = 3 and @S1 = 7; text with no leading digits becomes 0.
        For Each P As String In CbM_Sube.X_Secilenler("ID").Split(","c)
            If Trim(P) = "" Then Continue For
            L.Add("@S" & L.Count) : PRM.AddRange({"@S" & (L.Count - 1), CLng(Val(P))})
        Next
        ' With no branch selected, only lines with no branch are kept; otherwise the selected
        ' branches plus lines with no branch are kept.
        If L.Count = 0 Then SQL &= " AND D.a_sube_id IS NULL" Else SQL &= " AND (D.a_sube_id IN (" & String.Join(", ", L) & ") OR D.a_sube_id IS NULL)"
        ' Ordering by HM.a_tarih last puts the closing documents of one order line in date order.
        SQL &= " ORDER BY M.a_tarih, M.a_id, D.a_sira, HM.a_tarih"
        FARE(Me, 1)
        Dim VERI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray())
        VERI.TableName = "VERI"
        ' firma and siptur are added after the query and filled on every row with KUL.FIRAD and
        ' the current ComboBox4.Text.
        VERI.Columns.Add("firma", GetType(String)) : VERI.Columns.Add("siptur", GetType(String))
        For Each R As DataRow In VERI.Rows
            R("firma") = KUL.FIRAD : R("siptur") = ComboBox4.Text
        Next
        FARE(Me, 0)
        Dim F As New FR_Goster
        F.R_TUR = "DATA" : F.R_DOSYA = "r_sipkapadet.frx" : F.R_VERI = VERI : F.R_SQL = ""
        F.MdiParent = F_ANA
        F.Show()
    End Sub

End Class
