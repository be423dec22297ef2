' Lists stock inquiries within a date range with their stock and account details, and shows each
' inquiry's later sales quantity in a grid. Right-clicking the grid opens a menu whose three items
' write a fixed status text to the selected inquiry. The menu handlers read the "xid" column that
' the list query produces, so they act on rows loaded by SimpleButton4_Click.
Imports eyaz.eyazdll4
Partial Public Class STOK_SORULAN
    Inherits System.Windows.Forms.Form

    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim SQLCUMLE As String = ""
        Dim BAKTABLO As New DataTable
        Dim STKTABLO As New DataTable
        Dim I As Integer = 0
        ' FARE is called with 1 before the queries and with 0 after the grid is bound.
        FARE(Me, 1)
        SQLCUMLE = ""
        ' Satis starts as a constant 0 so the column exists and can be filled for each row in the
        ' loop below; xid is the inquiry's own id, while a_id is the joined stock id.
        SQLCUMLE = "SELECT soru.a_id As xid, soru.a_tarih, stok.a_id, soru.a_kod, soru.a_adi, soru.a_adet, soru.a_cid, Cari.a_kod AS C_kod, Cari.a_adi AS C_adi , 0 As Satis, soru.a_durum"
        SQLCUMLE += " , soru.a_kisi, soru.a_telefon, soru.a_yayinevi, soru.a_yazar "
        SQLCUMLE += " FROM "

        SQLCUMLE += " " + KUL.tfrm + "stoksoru AS soru INNER JOIN"
        SQLCUMLE += " " + KUL.tfrm + "stok AS stok ON soru.a_kod = stok.a_kod INNER JOIN"
        SQLCUMLE += " " + KUL.tfrm + "cari AS Cari ON soru.a_cid = Cari.a_id"
        ' Inquiries whose account id is 1 are left out.
        SQLCUMLE += " WHERE(soru.a_cid <> 1)"

        ' Both date texts go through TTAR.TR2UK and have single quotes doubled; Between includes
        ' both end dates.
        SQLCUMLE += " AND (soru.a_tarih Between '" + Replace(TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") + "' and '" + Replace(TTAR.TR2UK(Ttextbox2.TextBox1.Text), "'", "''") + "')"


        SQLCUMLE += " ORDER BY soru.a_tarih DESC"
        BAKTABLO = SQL_TABLO_2005(B_SQL, SQLCUMLE, "T", True, True, True)
        ' One extra query runs per inquiry row, so the cost grows with the row count; an empty
        ' result skips the loop.
        For I = 0 To BAKTABLO.Rows.Count - 1
            SQLCUMLE = ""
            SQLCUMLE = "SELECT  SUM(a_mik) AS Toplam"
            SQLCUMLE += " FROM " + KUL.tper + "stkhdet"
            ' Only movements of type 10 or 11 dated strictly after the inquiry date, for the same
            ' account and stock id, are summed.
            SQLCUMLE += " WHERE (a_tur IN (10, 11)) AND (a_tarih > '" & TTAR.TR2UK(NULA(BAKTABLO, I, "a_tarih")) & "')" & " AND (a_cari_id = " & NULN(BAKTABLO, I, "a_cid") & ")" & " AND (a_stok_id = " & NULN(BAKTABLO, I, "a_id") & ")"
            STKTABLO = SQL_TABLO_2005(B_SQL, SQLCUMLE, "T", True, True, True)
            BAKTABLO.Rows(I)("Satis") = NULN(STKTABLO, 0, "Toplam")
        Next


        ' The grid is bound after the loop so it shows the filled Satis values.
        XGrid3.DataSource = BAKTABLO

        FARE(Me, 0)
    End Sub
    Private Sub XGrid3_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid3.XGrid_RowCellClick
        ' Only the right mouse button opens the menu, at the click position relative to the grid.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim noktabu As New Point(e.X, e.Y)
            ContextMenu1.Show(XGrid3, noktabu)
        End If
    End Sub
    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Dim SQLCUMLE As String = ""
        Dim SA_id As String = ""
        ' If reading the selected row's xid throws, the handler returns without updating anything.
        Try
            SA_id = XGrid3.X_NULA(XGrid3.X_Secili_Satir, "xid")
        Catch ex As Exception
            Exit Sub
        End Try
        SQLCUMLE = ""
        SQLCUMLE = "UPDATE " + KUL.tfrm + "stoksoru"
        SQLCUMLE += " SET a_durum = N'Bilgi Verilecek'"
        SQLCUMLE += " WHERE a_id = N'" + SA_id + "'"
        ' The grid cell changes only when SQL_KOS reports success; the table stores the fixed
        ' text, the grid shows its Sozlukde_Bul lookup for L_LISAN.
        If SQL_KOS(SQLCUMLE) Then
            XGrid3.GridView1.SetRowCellValue(XGrid3.X_Secili_Satir, "a_durum", Sozlukde_Bul("Bilgi Verilecek", L_LISAN))
        End If
    End Sub
    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        Dim SQLCUMLE As String = ""
        Dim SA_id As String = ""
        Try
            SA_id = XGrid3.X_NULA(XGrid3.X_Secili_Satir, "xid")
        Catch ex As Exception
            Exit Sub
        End Try
        SQLCUMLE = ""
        SQLCUMLE = "UPDATE " + KUL.tfrm + "stoksoru"
        ' Same flow as MenuItem3_Click with a different status text.
        SQLCUMLE += " SET a_durum = N'Bilgi İstemiyor'"
        SQLCUMLE += " WHERE a_id = N'" + SA_id + "'"
        If SQL_KOS(SQLCUMLE) Then
            XGrid3.GridView1.SetRowCellValue(XGrid3.X_Secili_Satir, "a_durum", Sozlukde_Bul("Bilgi İstemiyor", L_LISAN))
        End If
    End Sub
    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        Dim SQLCUMLE As String = ""
        Dim SA_id As String = ""
        Try
            SA_id = XGrid3.X_NULA(XGrid3.X_Secili_Satir, "xid")
        Catch ex As Exception
            Exit Sub
        End Try
        SQLCUMLE = ""
        SQLCUMLE = "UPDATE " + KUL.tfrm + "stoksoru"
        ' Same flow again, for the third status text.
        SQLCUMLE += " SET a_durum = N'Bilgi Verildi'"
        SQLCUMLE += " WHERE a_id = N'" + SA_id + "'"
        If SQL_KOS(SQLCUMLE) Then
            XGrid3.GridView1.SetRowCellValue(XGrid3.X_Secili_Satir, "a_durum", Sozlukde_Bul("Bilgi Verildi", L_LISAN))
        End If
    End Sub
    Private Sub XGrid3_Load(sender As Object, e As EventArgs) Handles XGrid3.Load

    End Sub
End Class
