' Lists stock movement lines for a stock, an account or both, up to a date. A caller sets Stok_ID,
' Cari_ID and Tarih, then calls HareketBulGetir. ComboBox5 picks which of the ids filter the
' query, and changing it reruns the query while the window is visible. A user close or Button31
' only hides the form, so the fields and grid keep their contents for the next call.
Imports System.Globalization
Imports eyaz.eyazdll4

''' <summary>
''' The movement lines (stkhdet) of one stock, one account or both up to a date: the shared
''' window genel.F_STOKHRK that the document forms point at the selected line's stock.
''' </summary>
Public Class STOK_HRKT
    ''' <summary>
    ''' Filter applied whenever ComboBox5 is at index 0 or 2.
    ''' </summary>
    Public Stok_ID As Long
    ''' <summary>
    ''' Filter applied whenever ComboBox5 is at index 1 or 2.
    ''' </summary>
    Public Cari_ID As Long
    ''' <summary>
    ''' Upper date bound as text, parsed with Turkish culture in HareketBulGetir; empty text leaves
    ''' the list unbounded.
    ''' </summary>
    Public Tarih As String = ""
    Public FTUR As Long

    Private Sub STOK_HRKT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim G2_Font As New Font("Arial", 8, FontStyle.Bold)
        ' Type and id columns are added with zero width, unlike the columns that follow.
        XGrid2.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 1, "Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 2, "Tarih", "tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 3, "İşlem Nosu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 4, "Belge Nosu", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 5, "Stok Kodu", "skod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 6, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 7, "G/Ç", "a_gc", 40, 5, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 8, "Miktar", "miktar", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 9, "Fiyat", "a_brmfiy", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 10, "Tutar", "a_tutar", 100, 20, "0", "", 2, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 11, "Cari Kodu", "ckod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 12, "Cari Adı", "cadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 13, "Depo Adı", "a_ambar_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Tasarim_Yukle()

        ' Item order matters: HareketBulGetir reads index 0 as stock only, 1 as account only and 2
        ' as both.
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
        ComboBox5.SelectedIndex = 0
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Lists the lines dated up to Tarih, for Stok_ID, Cari_ID or both as ComboBox5 says. A Tarih
    ''' that is not a date sets no bound.
    ''' </summary>
    Public Sub HareketBulGetir()
        Dim SQL As String = ""
        Dim Prm As New List(Of Object)
        Dim Son As Date
        ' Inner joins drop lines that lack a header in stkhmas or a stock card; left joins keep
        ' lines without an account or warehouse, giving null names.
        SQL = "SELECT D.a_tur, D.a_id, D.a_tarih AS tarih, M.a_kod, M.a_bno, S.a_kod AS skod, S.a_adi AS sadi,"
        SQL &= " D.a_gc, D.a_mik AS miktar, D.a_brmfiy, D.a_tutar, C.a_kod AS ckod, C.a_adi AS cadi, A.a_adi AS a_ambar_adi"
        ' Movement tables take the KUL.tper prefix, card tables the KUL.tfrm prefix.
        SQL &= " FROM " & KUL.tper & "stkhdet AS D INNER JOIN"
        SQL &= " " & KUL.tper & "stkhmas AS M ON D.a_tur = M.a_tur AND D.a_id = M.a_id INNER JOIN"
        SQL &= " " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id LEFT OUTER JOIN"
        SQL &= " " & KUL.tfrm & "cari AS C ON D.a_cari_id = C.a_id LEFT OUTER JOIN"
        SQL &= " " & KUL.tfrm & "ambar AS A ON D.a_ambar_id = A.a_id"
        ' The always-true seed lets each optional filter be appended with AND, whichever
        ' combination applies.
        SQL &= " WHERE (1 = 1)"
        If Date.TryParse(Tarih, New CultureInfo("tr-TR"), DateTimeStyles.None, Son) Then
            SQL &= " AND (D.a_tarih <= @TARIH)"
            ' Prm alternates parameter name and value; Son.Date drops any time part before
            ' binding.
            Prm.Add("@TARIH") : Prm.Add(Son.Date)
        End If
        ' Trace: index 2 passes both checks and adds stock and account filters; index 1 skips this
        ' one, and index 0 skips the next.
        If ComboBox5.SelectedIndex <> 1 Then
            SQL &= " AND (D.a_stok_id = @STOK)"
            Prm.Add("@STOK") : Prm.Add(Stok_ID)
        End If
        If ComboBox5.SelectedIndex <> 0 Then
            SQL &= " AND (D.a_cari_id = @CARI)"
            Prm.Add("@CARI") : Prm.Add(Cari_ID)
        End If
        ' Lines with the same date fall back to a_sira order.
        SQL &= " ORDER BY D.a_tarih, D.a_sira"
        Try
            ' On failure the message is shown and the grid keeps its previous data.
            XGrid2.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' The Visible check keeps index changes made while hidden from running a query.
        If Me.Visible Then HareketBulGetir()
    End Sub

    ''' <summary>The window is shared through genel, so closing only hides it.</summary>
    Private Sub STOK_HRKT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user close is turned into a hide; other close reasons, such as application exit,
        ' let the form close.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Visible = False
            e.Cancel = True
        End If
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        ' Hides without reloading, leaving the fields and grid as they are.
        Me.Visible = False
    End Sub
End Class
