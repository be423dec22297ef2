' Lists the stoksoru rows for one stock code, either all of them or only those dated up to a given
' day. The caller sets Stok_Kodu and Tarih and then calls HareketBulGetir. That method builds a
' parameterised query from these two fields and binds the result to XGrid2. Load only defines the
' grid columns. Closing by the user, like Button31, just hides the form, so the same instance and
' its grid are reused.
Imports System.Globalization
Imports eyaz.eyazdll4

''' <summary>
''' The customer requests (stoksoru, kept by STOK_SORULAN) for one stock code up to a date: the
''' shared window genel.F_STOKSORULAN that the document forms point at the selected line's stock.
''' </summary>
Public Class Sorulan_Urun
    Public Stok_ID As Long
    ''' <summary>
    ''' Matched exactly against a_kod.
    ''' </summary>
    Public Stok_Kodu As String = ""
    Public Cari_ID As Long
    ''' <summary>
    ''' Read with Turkish culture, so the text is taken as day first.
    ''' </summary>
    Public Tarih As String = ""
    Public FTUR As Long

    Private Sub Sorulan_Urun_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim G2_Font As New Font("Arial", 8, FontStyle.Bold)
        ' Width 0 and not visible, so the id is carried but never shown.
        XGrid2.X_Kolon_Ekle("T", 0, "Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 2, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 3, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 4, "Kişi", "a_kisi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 5, "Telefon", "a_tel", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 6, "Durum", "a_durum", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Kolon_Ekle("T", 7, "Not", "a_not", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G2_Font)
        XGrid2.X_Tasarim_Yukle()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>Lists the requests for Stok_Kodu dated up to Tarih (no bound when Tarih is not a date).</summary>
    Public Sub HareketBulGetir()
        Dim SQL As String = ""
        ' Holds name and value pairs in turn, passed to Tablo as one flat array.
        Dim Prm As New List(Of Object)
        Dim Son As Date
        SQL = "SELECT a_id, a_tarih, a_kod, a_adi, a_kisi, a_tel, a_durum, a_not"
        SQL &= " FROM " & KUL.tfrm & "stoksoru"
        SQL &= " WHERE (a_kod = @KOD)"
        Prm.Add("@KOD") : Prm.Add(Stok_Kodu)
        ' Empty or unparseable text adds no date bound, so every request for the code is listed.
        If Date.TryParse(Tarih, New CultureInfo("tr-TR"), DateTimeStyles.None, Son) Then
            SQL &= " AND (a_tarih <= @TARIH)"
            ' Dropping the time makes the bound midnight of the parsed day.
            Prm.Add("@TARIH") : Prm.Add(Son.Date)
        End If
        ' Oldest request first.
        SQL &= " ORDER BY a_tarih"
        Try
            XGrid2.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>The window is shared through genel, so closing only hides it.</summary>
    Private Sub Sorulan_Urun_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user is turned into a hide; any other close reason lets the
        ' form close.
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Visible = False
            e.Cancel = True
        End If
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Me.Visible = False
    End Sub
End Class
