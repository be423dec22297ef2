' Shows, in two grids, how many cash and stock movement rows each maxid entry has within a
' user-chosen date range. Load sets up both grids with identical ID, name and count columns and
' fills both date boxes with the value of TTAR.TARIH(). Button3_Click runs one grouped count query
' per grid, using table names prefixed with KUL.tper and dates passed through TarihMetni.
' Button1_Click disposes the form.
Imports eyaz.eyazdll4
Public Class A_KAYADET
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The Tag is written before Dispose, so it can only be read through a reference to the
        ' button kept after the form is gone.
        Button1.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub A_KAYADET_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub
    Private Sub A_KAYADET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The bound names a_id, a_adi and a_max must match the column aliases of the queries in
        ' Button3_Click.
        Dim A As New IZGARA
        A.Yeni("TABLO", 15)
        A.Kolon_Ekle("ID", "a_id", 60, "", "", 0, False)
        A.Kolon_Ekle("Adı", "a_adi", 270, "", "", 0, True)
        A.Kolon_Ekle("Adet", "a_max", 70, "", "", 0, True)
        A.Yukle(DG1, False, "Nakit Hareket Kayıt Adetleri", True)

        Dim B As New IZGARA
        B.Yeni("TABLO", 15)
        B.Kolon_Ekle("ID", "a_id", 60, "", "", 0, False)
        B.Kolon_Ekle("Adı", "a_adi", 270, "", "", 0, True)
        B.Kolon_Ekle("Adet", "a_max", 70, "", "", 0, True)
        B.Yukle(DG2, False, "Stok Hareket Kayıt Adetleri", True)

        ' Both boxes get the same value, so the first query covers a single date until the user
        ' edits them.
        Ttextbox1.TextBox1.Text = TTAR.TARIH()
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        Call Lisan_Yukle("T-SET", Me)

        DG1.CaptionText = Sozlukde_Bul("Nakit Hareket Kayıt Adetleri", L_LISAN)
        DG2.CaptionText = Sozlukde_Bul("Stok Hareket Kayıt Adetleri", L_LISAN)

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        Dim TBL As New DataTable
        Dim SQL As String = ""


        SQL = ""
        ' The INNER JOIN drops maxid entries with no rows in the range, so a type with zero
        ' movements gets no row instead of a zero count.
        SQL = "SELECT " & KUL.tper & "maxid.a_id AS a_id, " & KUL.tper & "maxid.a_adi AS a_adi, COUNT(" & _
                KUL.tper & "nakitgc.a_id) AS a_max"
        SQL = SQL & " FROM " & KUL.tper & "maxid INNER JOIN"
        SQL = SQL & " " & KUL.tper & "nakitgc ON " & KUL.tper & "maxid.a_id = " & KUL.tper & "nakitgc.a_tur"
        SQL = SQL & " WHERE (" & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & TarihMetni(Ttextbox1.TextBox1.Text) & "' AND N'" & TarihMetni(Ttextbox2.TextBox1.Text) & "')"
        SQL = SQL & " GROUP BY " & KUL.tper & "maxid.a_id, " & KUL.tper & "maxid.a_adi"
        SQL = SQL & " ORDER BY " & KUL.tper & "maxid.a_id"
        TBL = SQL_TABLO(SQL, "TABLO", False, False, False)
        DG1.DataSource = TBL
        SQL = ""
        ' This query has the same shape and aliases as the cash query, so DG2 reuses the column
        ' layout built in Load.
        SQL = "SELECT " & KUL.tper & "maxid.a_id AS a_id, " & KUL.tper & "maxid.a_adi AS a_adi, COUNT(" & _
              KUL.tper & "stkhmas.a_id) AS a_max"
        SQL = SQL & " FROM " & KUL.tper & "maxid INNER JOIN"
        SQL = SQL & " " & KUL.tper & "stkhmas ON " & KUL.tper & "maxid.a_id = " & KUL.tper & "stkhmas.a_tur"
        SQL = SQL & " WHERE (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TarihMetni(Ttextbox1.TextBox1.Text) & "' AND N'" & TarihMetni(Ttextbox2.TextBox1.Text) & "')"
        SQL = SQL & " GROUP BY " & KUL.tper & "maxid.a_id, " & KUL.tper & "maxid.a_adi"
        SQL = SQL & " ORDER BY " & KUL.tper & "maxid.a_id"
        TBL = SQL_TABLO(SQL, "TABLO", False, False, False)
        DG2.DataSource = TBL
        ' The captions are translated again after both grids are rebound.
        DG1.CaptionText = Sozlukde_Bul("Nakit Hareket Kayıt Adetleri", L_LISAN)
        DG2.CaptionText = Sozlukde_Bul("Stok Hareket Kayıt Adetleri", L_LISAN)

    End Sub

    ''' <summary>
    ''' After TTAR.TR2UK converts the date, each single quote is doubled so that it cannot end the
    ''' N'...' literal; for example ab'c becomes ab''c.
    ''' </summary>
    Private Function TarihMetni(ByVal s As String) As String
        Return CStr(TTAR.TR2UK(s)).Replace("'", "''")
    End Function

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
