' Builds stock movement results for the rapor_caristok form from the stock ids listed in XGrid1.
' Both report buttons first rewrite the current user's rows in tbl_gsmik from XGrid1 and then
' query against that table. One button lists stock with no type-49 movement in a date range into
' XGrid5. The other fills in-and-out quantity and amount totals per stock and shows them in
' XGrid6. Because both rewrite the same per-user rows, the last report run decides what tbl_gsmik
' holds; the remaining handlers forward grid focus changes, open a movement detail form and check
' depot choices before a transfer.
Imports eyaz.eyazdll4

Partial Public Class rapor_caristok
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim sql As String = ""
        Dim dt As New DataTable
        Dim i As Long = 0
        sql = ""
        ' The current user's earlier rows are cleared first; otherwise each run would add another
        ' copy of every id and the later joins would return each stock more than once.
        sql = "DELETE "
        sql &= " FROM tbl_gsmik"
        sql &= " WHERE a_user = " & Val(KUL.KOD)
        Call SQL_KOS(sql, False)
        ' With an empty XGrid1 nothing is inserted, and the select below returns no rows.
        For i = 0 To XGrid1.RowCount - 1
            sql = ""
            sql = "INSERT INTO tbl_gsmik (a_user, a_id, a_gir, a_cik, a_girmaliyet, a_cikmaliyet)"
            sql &= " VALUES "
            sql &= " ( "
            sql &= " " & Val(KUL.KOD) & ", "
            sql &= " " & NULN(XGrid1, CInt(i), "a_id") & ", "
            sql &= " " & 0 & ", "
            sql &= " " & 0 & ", "
            sql &= " " & 0 & ", "
            sql &= " " & 0 & " "
            sql &= " ) "
            Call SQL_KOS(sql, False)
        Next
        ' Only the stock id, code, name and the two joined names come from data; the other columns
        ' are fixed literals (0, empty string, 0.00).
        sql = "SELECT  "
        sql &= "   0 As a_tur "
        sql &= " , 0 As a_id "
        sql &= " , '' As a_kod "
        sql &= " , '' As a_bno "
        sql &= " , '' As a_ack "
        sql &= " , '' As a_tarih "
        sql &= " , 0 As a_ambar_id "
        sql &= " , 0 As a_oplan_id "
        sql &= " , 0.00 As a_tuttop "
        sql &= " , tbl_gsmik.a_id As a_stok_id  "
        sql &= " , Stok.a_kod As SKod "
        sql &= " , Stok.a_adi "
        sql &= " , 0.00 As a_mik "
        sql &= " , '' As C_Deop "
        sql &= " , '' As G_Depo "
        sql &= " , YZ.a_adi As Yazar "
        sql &= " , YE.a_adi As Yayinci "
        sql &= " FROM   tbl_gsmik INNER JOIN"
        sql &= "        " & KUL.tfrm & "stok AS Stok ON tbl_gsmik.a_id = Stok.a_id LEFT OUTER JOIN"
        sql &= " " & KUL.tfrm & "yayinevi As YE ON Stok.a_yayinevi = YE.a_id LEFT OUTER JOIN"
        sql &= " " & KUL.tfrm & "yazar As YZ ON Stok.a_yazar = YZ.a_id LEFT OUTER JOIN"
        ' The derived table Olan holds the stock ids that have a type-49 movement in the chosen
        ' dates and filters. It is not made distinct, but that causes no repeated output, because
        ' the IS NULL test below drops every matched row anyway.
        sql &= "       (SELECT  D.a_stok_id"
        sql &= "        FROM  " & KUL.tper & "stkhmas AS M INNER JOIN"
        sql &= "        " & KUL.tper & "stkhdet AS D ON M.a_tur = D.a_tur AND M.a_id = D.a_id"
        sql &= " WHERE (M.a_tur = 49) "
        sql &= " AND (M.a_tarih BETWEEN '" & TbTarih5.TarihUk() & "' AND '" & TbTarih6.TarihUk() & "') "
        ' An empty selection adds no condition, so every ambar and every oplan value counts.
        If CbMs5.X_Secilenler("ID") <> "" Then
            sql &= " AND (M.a_ambar_id IN (" & CbMs5.X_Secilenler("ID") & ")) "
        End If
        If CbMs6.X_Secilenler("ID") <> "" Then
            sql &= " AND (M.a_oplan_id IN (" & CbMs6.X_Secilenler("ID") & ")) "
        End If
        ' Limiting Olan to the current user's ids only narrows the subquery, since the outer join
        ' already matches on the id.
        sql &= " AND    (D.a_stok_id IN"
        sql &= "        (SELECT a_id"
        sql &= "         FROM   tbl_gsmik AS tbl_gsmik_1"
        sql &= "         WHERE (a_user = " & Val(KUL.KOD) & ")))) AS Olan ON tbl_gsmik.a_id = Olan.a_stok_id"
        ' Left join plus IS NULL keeps stock with no matching movement. Example: XGrid1 holds ids
        ' 10, 11 and 12, and only 11 has a qualifying movement, so the grid shows 10 and 12.
        sql &= " WHERE   (tbl_gsmik.a_user = " & Val(KUL.KOD) & ") AND (Olan.a_stok_id IS NULL)"
        dt = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        XGrid5.DataSource = dt
    End Sub


    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim sql As String = ""
        Dim dtm As New DataTable
        Dim dtS1 As New DataTable
        Dim dtS2 As New DataTable
        Dim i As Long = 0
        Dim j As Long = 0
        Dim k As Long = 0
        Dim mal_fiy As Double = 0.0
        Dim secs As String = "" : Dim secd As String = ""
        Dim SecCari As Long = 0
        ' Val turns an empty or non-numeric Tag into 0, which the queries below read as no cari
        ' filter.
        SecCari = CLng(Val(HL_Cari1.T_Kod.Tag))
        sql = ""
        sql = "DELETE "
        sql &= " FROM tbl_gsmik"
        sql &= " WHERE a_user = " & Val(KUL.KOD)
        Call SQL_KOS(sql, False)
        For i = 0 To XGrid1.RowCount - 1
            sql = ""
            sql = "INSERT INTO tbl_gsmik (a_user, a_id, a_gir, a_cik, a_girmaliyet, a_cikmaliyet)"
            sql &= " VALUES "
            sql &= " ( "
            sql &= " " & Val(KUL.KOD) & ", "
            sql &= " " & NULN(XGrid1, CInt(i), "a_id") & ", "
            sql &= " " & 0 & ", "
            sql &= " " & 0 & ", "
            sql &= " " & 0 & ", "
            sql &= " " & 0 & " "
            sql &= " ) "
            Call SQL_KOS(sql, False)
        Next

        sql = ""
        sql = "SELECT a_user, a_id, a_gir, a_cik, a_girmaliyet, a_cikmaliyet"
        sql &= " FROM tbl_gsmik"
        sql &= " WHERE a_user = " & Val(KUL.KOD)
        ' Reading the ids back from tbl_gsmik, not from the grid, makes the loop cover exactly the
        ' rows it will update. If XGrid1 repeats an id, both rows get the same totals.
        dtm = SQL_TABLO(sql, "T", False, False, False)
        For i = 0 To dtm.Rows.Count - 1
            ' The first pair of selections drives the totals written to a_cik and a_cikmaliyet;
            ' the second pair, read at the next block, drives a_gir and a_girmaliyet.
            secs = CbM_Sat.X_Secilenler("ID")
            secd = CbM_Depo.X_Secilenler("ID")
            sql = ""
            sql = "SELECT a_stok_id, SUM(a_mik) AS Adet, SUM(a_tutar) AS Tutar"
            sql &= " FROM " & KUL.tper & "stkhdet"
            sql &= " WHERE   "
            sql &= " ("
            ' With no type selected the predicate becomes 1 = 0, so this side returns no rows
            ' instead of summing every type.
            If secs <> "" Then
                sql &= " a_tur IN (" & secs & ") "
            Else
                sql &= " 1 = 0 "
            End If
            sql &= " ) "
            If secd <> "" Then
                sql &= " AND (a_ambar_id IN(" & secd & "))"
            End If
            ' BETWEEN includes both the start and the end date.
            sql &= " AND (a_tarih BETWEEN N'" & Ttextbox1.TarihUk() & "' and N'" & Ttextbox2.TarihUk() & "')"
            If SecCari = 0 Then
                sql &= " and (a_stok_id = " & NULN(dtm, i, "a_id") & ")"
            Else
                sql &= " and (a_cari_id = " & SecCari & ") AND (a_stok_id = " & NULN(dtm, i, "a_id") & ")"
            End If
            ' The filter names a single stock id, so grouping gives at most one row, which is why
            ' only row 0 is read in the update.
            sql &= " GROUP BY  a_stok_id"
            dtS1 = SQL_TABLO(sql, "T", False, False, False)

            secs = CbMs9.X_Secilenler("ID")
            secd = CbMs10.X_Secilenler("ID")
            sql = ""
            sql = "SELECT a_stok_id, SUM(a_mik) AS Adet, SUM(a_tutar) AS Tutar"
            sql &= " FROM " & KUL.tper & "stkhdet"
            sql &= " WHERE   "
            sql &= " ("
            If secs <> "" Then
                sql &= " a_tur IN (" & secs & ") "
            Else
                sql &= " 1 = 0 "
            End If
            sql &= " ) "
            If secd <> "" Then
                sql &= " AND (a_ambar_id IN(" & secd & "))"
            End If
            sql &= " AND (a_tarih BETWEEN N'" & Ttextbox1.TarihUk() & "' and N'" & Ttextbox2.TarihUk() & "')"
            If SecCari = 0 Then
                sql &= " and (a_stok_id = " & NULN(dtm, i, "a_id") & ")"
            Else
                sql &= " and (a_cari_id = " & SecCari & ") AND (a_stok_id = " & NULN(dtm, i, "a_id") & ")"
            End If
            sql &= " GROUP BY  a_stok_id"
            dtS2 = SQL_TABLO(sql, "T", False, False, False)

            ' Example: for stock 10, the first query finds rows with a_mik 2 and 3 and a_tutar 20
            ' and 30, so a_cik becomes 5 and a_cikmaliyet 50.
            sql = ""
            sql = "UPDATE tbl_gsmik"
            sql &= " SET "
            sql &= "  a_gir        = " & NULD(dtS2, 0, "Adet") & "  "
            sql &= " ,a_girmaliyet = " & NULD(dtS2, 0, "Tutar") & " "
            sql &= " ,a_cik        = " & NULD(dtS1, 0, "Adet") & " "
            sql &= " ,a_cikmaliyet = " & NULD(dtS1, 0, "Tutar") & " "
            ' a_user and a_id both come from the row being processed, so only that one stock row
            ' of this user changes.
            sql &= " WHERE a_user = " & NULN(dtm, i, "a_user") & " AND a_id = " & NULN(dtm, i, "a_id") & ""
            Call SQL_KOS(sql, False)
        Next

        sql = ""
        sql = "SELECT        "
        sql &= " tbl_gsmik.a_id, "
        sql &= " " & KUL.tfrm & "stok.a_kod, "
        sql &= " " & KUL.tfrm & "stok.a_adi, "
        sql &= " tbl_gsmik.a_cik, "
        sql &= " tbl_gsmik.a_cikmaliyet, "
        sql &= " tbl_gsmik.a_gir, "
        sql &= " tbl_gsmik.a_girmaliyet, "
        sql &= " " & KUL.tfrm & "stok.a_grup1, "
        sql &= " " & KUL.tfrm & "stok.a_grup2, "
        sql &= " " & KUL.tfrm & "stok.a_grup3, "
        sql &= " " & KUL.tfrm & "stok.a_grup4, "
        sql &= " " & KUL.tfrm & "stok.a_grup5, "
        sql &= " " & KUL.tfrm & "stok.a_grup6, "
        sql &= " " & KUL.tfrm & "yazar.a_adi AS Yazar, "
        sql &= " " & KUL.tfrm & "yayinevi.a_adi AS Yayinci"
        sql &= " FROM  tbl_gsmik INNER JOIN"
        sql &= " " & KUL.tfrm & "stok ON tbl_gsmik.a_id = " & KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
        sql &= " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        sql &= " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
        sql &= " WHERE(tbl_gsmik.a_user = " & Val(KUL.KOD) & ")"
        ' dtS1 is reused here for the final result. The inner join to stok leaves out any id that
        ' has no stok row, while author and publisher names stay empty when missing.
        dtS1 = SQL_TABLO(sql, "T", False, False, False)
        XGrid6.DataSource = dtS1
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        ' All properties are set before the form is shown and HareketBulGetir runs, so the search
        ' uses the selected row's code and name with zero for the stock id, cari and type.
        F_STOKSORULAN.Stok_ID = 0
        F_STOKSORULAN.Stok_Kodu = NULA(XGrid1, XGrid1.X_Secili_Satir, "Stok_Kod")
        F_STOKSORULAN.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "Stok_Adi") & " Hareket Kayıtları"
        F_STOKSORULAN.Cari_ID = 0
        F_STOKSORULAN.FTUR = 0
        ' The date passed is the one TTAR.TARIH() returns, not the range chosen on this form.
        F_STOKSORULAN.Tarih = TTAR.TARIH()
        F_STOKSORULAN.Visible = True
        F_STOKSORULAN.HareketBulGetir()
    End Sub

    Private Sub XGrid4_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid4.XGrid_FocusedColumnChanged
        ' Cagiran is set before the call, so the grid number is already in place when
        ' Row_Col_Degisti runs; row and column changes on grids 4, 5 and 6 all follow this
        ' pattern.
        Cagiran = 4
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid4_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid4.XGrid_FocusedRowChanged
        Cagiran = 4
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid5_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid5.XGrid_FocusedColumnChanged
        Cagiran = 5
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid5_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid5.XGrid_FocusedRowChanged
        Cagiran = 5
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid6_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid6.XGrid_FocusedColumnChanged
        Cagiran = 6
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid6_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid6.XGrid_FocusedRowChanged
        Cagiran = 6
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid6_Load(sender As Object, e As EventArgs) Handles XGrid6.Load

    End Sub

    Private Sub SU_MenuItem9_Click(sender As Object, e As EventArgs) Handles SU_MenuItem9.Click
        ' The menu item reuses the button's handler, so both take the same path.
        SimpleButton5.PerformClick()
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        ' Only hides Panel4; its controls keep their values.
        Panel4.Visible = False
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        ' The three checks run in order, and each shows a warning and stops. Example: both depots
        ' set to 3 pass the first two checks and fail the third, so DepoTranfer_Ekle is not
        ' called.
        If Val(CB_CDepo.SelectedValue) = 0 Then Call MKUTU("Çıkış Deposu Seçiniz", "T", "Uyarı") : Exit Sub
        If Val(CB_GDepo.SelectedValue) = 0 Then Call MKUTU("Giriş Deposu Seçiniz", "T", "Uyarı") : Exit Sub
        If Val(CB_CDepo.SelectedValue) = Val(CB_GDepo.SelectedValue) Then Call MKUTU("Giriş - Çıkış Deposu Aynı Olamaz", "T", "Uyarı") : Exit Sub
        DepoTranfer_Ekle()
    End Sub
End Class
