Imports eyaz.eyazdll4

Partial Public Class rapor_caristok

    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        Cagiran = 1
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid2_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid2.XGrid_RowCellClick
        Cagiran = 2
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid3_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid3.XGrid_RowCellClick
        Cagiran = 3
        Row_Col_Degisti()
    End Sub

    ''' <summary>The stock ids of the XGrid1 list as "1,2,3" ("0" when it is empty).</summary>
    Private Function Liste_Stoklari() As String
        Dim IDLER As New List(Of String)
        For I As Integer = 0 To XGrid1.RowCount - 1
            IDLER.Add(CStr(NULN(XGrid1, I, "a_id")))
        Next
        If IDLER.Count = 0 Then Return "0"
        Return String.Join(",", IDLER)
    End Function

    ''' <summary>
    ''' "Siparişleri Bul": the order lines of the XGrid1 items between TbTarih3 and TbTarih4, narrowed by
    ''' the warehouse (CbMs3) and order type (CbMs4) selections, in XGrid4 (laid out as XGrid5's lists).
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim sql As String = "SELECT M.a_tur, M.a_id, M.a_kod, M.a_bno, M.a_ack, M.a_tarih, D.a_ambar_id, 0 AS a_oplan_id, M.a_tuttop," &
            " D.a_stok_id, Stok.a_kod AS SKod, Stok.a_adi, D.a_mik, D.a_tutar, DP.a_adi AS C_Deop, '' AS G_Depo, C.a_adi AS Cari" &
            " FROM " & KUL.tper & "sipmas AS M INNER JOIN " & KUL.tper & "sipdet AS D ON M.a_tur = D.a_tur AND M.a_id = D.a_id" &
            " INNER JOIN " & KUL.tfrm & "stok AS Stok ON D.a_stok_id = Stok.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS DP ON D.a_ambar_id = DP.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id" &
            " WHERE M.a_tarih BETWEEN @ILK AND @SON AND D.a_stok_id IN (" & Liste_Stoklari() & ")"
        If CbMs3.X_Secilenler("ID") <> "" Then sql &= " AND D.a_ambar_id IN (" & CbMs3.X_Secilenler("ID") & ")"
        If CbMs4.X_Secilenler("ID") <> "" Then sql &= " AND M.a_tur IN (" & CbMs4.X_Secilenler("ID") & ")"
        sql &= " ORDER BY M.a_tarih, M.a_id"
        Try
            XGrid4.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, sql, "@ILK", TbTarih3.TarihUk(), "@SON", TbTarih4.TarihUk())
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>
    ''' "Giden Transferleri Bul": the warehouse transfers (type 49) of the XGrid1 items between TbTarih5 and
    ''' TbTarih6 from the exit (CbMs5) to the entry (CbMs6) warehouses, in XGrid5 with the columns of
    ''' SimpleButton3's list of items that had none.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim sql As String = "SELECT M.a_tur, M.a_id, M.a_kod, M.a_bno, M.a_ack, M.a_tarih, M.a_ambar_id, M.a_oplan_id, M.a_tuttop," &
            " D.a_stok_id, Stok.a_kod AS SKod, Stok.a_adi, D.a_mik, CD.a_adi AS C_Deop, GD.a_adi AS G_Depo, YZ.a_adi AS Yazar, YE.a_adi AS Yayinci" &
            " FROM " & KUL.tper & "stkhmas AS M INNER JOIN " & KUL.tper & "stkhdet AS D ON M.a_tur = D.a_tur AND M.a_id = D.a_id" &
            " INNER JOIN " & KUL.tfrm & "stok AS Stok ON D.a_stok_id = Stok.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi AS YE ON Stok.a_yayinevi = YE.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "yazar AS YZ ON Stok.a_yazar = YZ.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS CD ON M.a_ambar_id = CD.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS GD ON M.a_oplan_id = GD.a_id" &
            " WHERE M.a_tur = 49 AND M.a_tarih BETWEEN @ILK AND @SON AND D.a_stok_id IN (" & Liste_Stoklari() & ")"
        If CbMs5.X_Secilenler("ID") <> "" Then sql &= " AND M.a_ambar_id IN (" & CbMs5.X_Secilenler("ID") & ")"
        If CbMs6.X_Secilenler("ID") <> "" Then sql &= " AND M.a_oplan_id IN (" & CbMs6.X_Secilenler("ID") & ")"
        sql &= " ORDER BY M.a_tarih, M.a_id"
        Try
            XGrid5.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, sql, "@ILK", TbTarih5.TarihUk(), "@SON", TbTarih6.TarihUk())
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub
End Class
