' Shows stock rows, joined with their author and publisher records, in a grid, filtered by keys
' the caller supplies. Load defines sixteen grid columns, loads the saved grid layout, then calls
' Bul. Each column's field name matches an alias in Bul's SELECT. Bul builds the SQL from
' x_STK_YAZ and x_KeyS, runs it and binds the result. Both fields must be set before the form
' loads, and Bul is public so it can be rerun after they change.
Imports eyaz
Imports eyaz.eyazdll4
Public Class Stok_Oneri
    ''' <summary>
    ''' "STK" or "YAZ" picks which WHERE clause Bul appends; any other value leaves the query
    ''' unfiltered.
    ''' </summary>
    Public x_STK_YAZ As String = "STK"
    ''' <summary>
    ''' Pasted verbatim into an SQL IN list, so it must be a non-empty comma-separated list of ids,
    ''' such as "5,7".
    ''' </summary>
    Public x_KeyS As String = ""
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Dispose()
    End Sub

    Private Sub Stok_Oneri_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim S As String = ""
        Dim Ft As New Font("Arial", 8, FontStyle.Bold)

        ' The fourth argument must equal a column name or alias returned by Bul, or the column
        ' stays empty after binding.
        XGrid1.X_Kolon_Ekle("T", 0, "Stok Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 3, "Miktar", "a_kalan", 100, 20, "0", "##,##0.##", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 4, "Grup1", "a_grup1", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 5, "Grup2", "a_grup2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 6, "Grup3", "a_grup3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 7, "Grup4", "a_grup4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 8, "Grup5", "a_grup5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 9, "Grup6", "a_grup6", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 10, "Yazar Id", "a_yazar", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 11, "Yayıncı Id", "a_yayinevi", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 12, "Yazar Kodu", "Yazar_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 13, "Yazar Adı", "Yazar_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 14, "Yayıncı Kodu", "Yayinci_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)
        XGrid1.X_Kolon_Ekle("T", 15, "Yayıncı Adı", "Yayinci_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Ft)


        ' Runs after every column has been added, so the stored layout has columns to apply to.
        XGrid1.X_Tasarim_Yukle()
        Bul()
    End Sub
    Public Sub Bul()
        Dim S As String = ""
        Dim Tablo As New DataTable
        Dim ilk = 0
        Dim Tablo1 = New DataTable
        Dim D365 As String = ""

        ' Holds the date 365 days before TTAR.TARIH(); TTAR.TR2UK converts it when it is placed in
        ' the query.
        D365 = DateAdd(DateInterval.Day, -365, TTAR.TARIH())

        S = "SELECT "
        S = S + " stok.a_id, "
        S = S + " stok.a_kod, "
        S = S + " stok.a_adi, "
        S = S + " stok.a_kalan, "
        S = S + " stok.a_grup1, "
        S = S + " stok.a_grup2, "
        S = S + " stok.a_grup3, "
        S = S + " stok.a_grup4, "
        S = S + " stok.a_grup5, "
        S = S + " stok.a_grup6, "
        S = S + " stok.a_yazar, "
        S = S + " stok.a_yayinevi, "
        S = S + " yazar.a_kod AS Yazar_Kodu, "
        S = S + " yazar.a_adi AS Yazar_Adi, "
        S = S + " yayinevi.a_kod AS Yayinci_Kodu, "
        S = S + " yayinevi.a_adi AS Yayinci_Adi"
        S = S + " FROM "
        ' The tables are prefixed with KUL.tfrm. The LEFT joins keep stock rows that have no
        ' author or publisher, leaving those name columns null.
        S = S + " " + KUL.tfrm + "stok AS stok LEFT OUTER JOIN"
        S = S + " " + KUL.tfrm + "yayinevi AS yayinevi ON stok.a_yayinevi = yayinevi.a_id LEFT OUTER JOIN"
        S = S + " " + KUL.tfrm + "yazar AS yazar ON stok.a_yazar = yazar.a_id"

        ' In this mode the keys are author ids, matched against stok.a_yazar.
        If x_STK_YAZ = "YAZ" Then
            S = S + " WHERE stok.a_yazar IN (" + x_KeyS + ")"
        End If

        ' The inner query finds stkhdet a_id values of type-10 rows for the keyed stocks dated
        ' after D365. The outer query returns every stock with a type-10 row under those a_id
        ' values. If stock 5 shares a_id 42 with stocks 7 and 9, keys "5" yield stocks 5, 7 and 9.
        If x_STK_YAZ = "STK" Then
            S = S + " WHERE stok.a_id IN ("
            S = S + " SELECT  a_stok_id"
            S = S + " FROM   " + KUL.tper + "stkhdet AS stkhdet"
            S = S + " WHERE  (a_tur = 10) AND (a_id IN"
            S = S + " (SELECT a_id"
            S = S + " FROM   " + KUL.tper + "stkhdet AS stkhdet"
            S = S + " WHERE  (a_stok_id IN(" + x_KeyS + ")) AND (a_tarih > '" + TTAR.TR2UK(D365) + "') AND (a_tur = 10)"
            S = S + " GROUP BY a_id))"
            S = S + " GROUP BY a_stok_id"
            S = S + " )"

        End If


        Tablo = SQL_TABLO(S, "T", False, False, False)

        ' Binding fills the predefined columns by field name.
        XGrid1.DataSource = Tablo

    End Sub
End Class
