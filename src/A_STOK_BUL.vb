' A settings form for the STOK headings in tbl_arasira. It shows those rows in DGV1, saves the
' edited grid back, and can load a standard set of sixteen headings. Saving deletes every STOK row
' and inserts again each row still in the grid's DataTable. Each action ends by calling Bul, so
' the grid is refreshed from the table.
Imports eyaz.eyazdll4
Public Class A_STOK_BUL
    ''' <summary>
    ''' Reads only the STOK rows, sorted by a_sira, and binds the result to DGV1. It is called on
    ''' load, after saving and after loading the standard set.
    ''' </summary>
    Public Sub Bul()
        Dim SQL As String = ""
        Dim DT As New DataTable

        SQL = ""

        SQL = "SELECT a_modul, a_baslik, a_sira"
        SQL += " FROM tbl_arasira"
        SQL += " WHERE (a_modul = N'STOK')"

        SQL += " ORDER BY a_sira"

        DT = eyaz.eyazdll4.SQL_TABLO(SQL, "veri", False, True, False)

        DGV1.DataSource = DT
    End Sub

    Private Sub A_STOK_BUL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FontB As New System.Drawing.Font("Arial", 8, FontStyle.Bold)

        ' Columns are bound by field name, so these names must match the columns selected in Bul.
        DGV1.X_Kolon_Ekle("T", 1, "Modül", "a_modul", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FontB)
        DGV1.X_Kolon_Ekle("T", 2, "Başlık", "a_baslik", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontB)
        DGV1.X_Kolon_Ekle("T", 3, "Sıra", "a_sira", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FontB)

        DGV1.X_Tasarim_Yukle()

        Bul()

        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim SQL As String = ""

        Dim DELETE_SQL As String = ""

        Dim A_SQL As String = ""

        Dim DT As New DataTable

        Dim I As Long = 0

        ' This is the DataTable that Bul bound, so edits made in the grid, including added and
        ' removed rows, are already in it.
        DT = CType(DGV1.DataSource, DataTable)

        ' Saving replaces the whole module. All STOK rows are deleted first, so a row removed in
        ' the grid is simply not inserted again.
        DELETE_SQL = "Delete From tbl_arasira Where a_modul = N'STOK'"
        eyaz.eyazdll4.SQL_KOS(DELETE_SQL, False)

        A_SQL = "INSERT INTO tbl_arasira (a_modul, a_baslik, a_sira) VALUES ('STOK', "

        For I = 0 To DT.Rows.Count - 1
            ' Rows marked Deleted are skipped, because reading fields of a deleted DataRow throws.
            If DT.Rows(CInt(I)).RowState = DataRowState.Deleted Then Continue For

            DELETE_SQL = ""

            ' Single quotes in the heading are doubled so it stays one SQL literal. The module is
            ' always written as 'STOK', and a_sira is added unquoted as a number.
            DELETE_SQL = A_SQL & "'" & Replace(NULA(DT, I, "a_baslik"), "'", "''") & "', "
            DELETE_SQL = DELETE_SQL & " " & NULN(DT, I, "a_sira") & " "

            DELETE_SQL += " )"

            eyaz.eyazdll4.SQL_KOS(DELETE_SQL, False)
        Next

        eyaz.eyazdll4.SORU("Bilgi", "Kayıt Tamamlandı", "T")

        Bul()

        TabControl1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL As String = ""

        Dim DELETE_SQL As String = ""

        Dim A_SQL As String = ""
        ' Closes the single VALUES row into the derived table X. The insert runs only if no row
        ' has the same module and heading, so an existing 'Barkod' with a different sira is left
        ' as it is.
        Dim KOSUL_SQL As String = ") AS X (a_modul, a_baslik, a_sira) WHERE NOT EXISTS (SELECT a_baslik FROM tbl_arasira AS A WHERE A.a_modul = X.a_modul AND A.a_baslik = X.a_baslik)"

        ' With "Tümünü" chosen, the standard set replaces all STOK entries; otherwise existing
        ' rows stay, and a heading already present is not added again.
        If RadioButton2.Checked = True Then
            DELETE_SQL = "Delete From tbl_arasira Where a_modul = N'STOK'"
            eyaz.eyazdll4.SQL_KOS(DELETE_SQL, False)
        End If

        A_SQL = "INSERT INTO tbl_arasira (a_modul, a_baslik, a_sira) SELECT a_modul, a_baslik, a_sira FROM (VALUES ('STOK', "

        ' Each standard heading gets a fixed sira from 1 to 16 in the order listed here.
        SQL = A_SQL & "'Adı', 1)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Kodu', 2)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Yazar', 3)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Yayın Evi', 4)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Alternatif Adı', 5)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Türü', 6)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Barkod', 7)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Özel Kod', 8)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Grup1', 9)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Grup2', 10)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Grup3', 11)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Grup4', 12)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Grup5', 13)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Grup6', 14)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Raf Yeri', 15)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        SQL = A_SQL & "'Kombine', 16)" & KOSUL_SQL
        eyaz.eyazdll4.SQL_KOS(SQL, False)


        ' The message is shown before Bul reloads the grid with the resulting rows.
        eyaz.eyazdll4.SORU("Bilgi", "Standart Ayarlar Yüklendi", "T")
        Bul()

        TabControl1.Focus()
    End Sub
End Class
