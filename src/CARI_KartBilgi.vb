' Shows one account card's details as a two-column label/value grid. On load it defines the grid
' columns, looks up the record by Cari_Id, copies selected fields into a DataTable through
' Satir_Ekle, and binds that table to the grid.
Imports System.Drawing.Imaging
''' <summary>
''' Cari Hesap Formu Kart Bilgileri Alanından Seçilen Kart Bilgilerinin Gösterildiği Form
''' </summary>
Public Class CARI_KartBilgi


    ''' <summary>
    ''' Must be set before the form is shown, because Load reads it only once.
    ''' </summary>
    Public Cari_Id As Long = 0
    Private Sub CARI_KartBilgi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        Dim B0 As New Font("Arial", 8, FontStyle.Bold)


        ' The fourth argument, a_baslik here and a_deger below, matches the DataTable column names
        ' created further down.
        XGrid1.X_Kolon_Ekle("T", 0, "Başlık", "a_baslik", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, B0)
        XGrid1.X_Kolon_Ekle("T", 1, "Değer", "a_deger", 400, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, B0)

        XGrid1.X_Tasarim_Yukle()

        Dim CR As New eyaz.XCari.Cari_Kartlar

        CR.Kayit_Bul_ID(Cari_Id)

        Dim DT3 As New DataTable
        DT3.Columns.Add("a_baslik", GetType(String))
        DT3.Columns.Add("a_deger", GetType(String))

        ' Rows are added in this fixed order, one per field.
        Satir_Ekle(DT3, "Hesap Kodu", CR.Cari_Hesap_Kodu)
        Satir_Ekle(DT3, "Hesap Adi", CR.Cari_Hesap_Adi)
        Satir_Ekle(DT3, "Hesap Unvan", CR.Firma_Unvani_1)

        Satir_Ekle(DT3, "Adres Satır (1)", CR.Fatura_Adres_1Satiri)
        Satir_Ekle(DT3, "Adres Satır (2)", CR.Fatura_Adres_2Satiri)
        Satir_Ekle(DT3, "Adres Satır (3)", CR.Fatura_Adres_3Satiri)

        Satir_Ekle(DT3, "Şehir", CR.Fatura_Adresi_Sehir)

        Satir_Ekle(DT3, "Telefon", CR.Fatura_Adresi_Telefonu)
        Satir_Ekle(DT3, "Fax", CR.Fatura_Adresi_Fax)
        Satir_Ekle(DT3, "Gsm", CR.Fatura_Adresi_Gsm)


        XGrid1.DataSource = DT3

    End Sub
    ''' <summary>
    ''' The table must already have a_baslik and a_deger columns, or the name lookups throw.
    ''' </summary>
    Public Sub Satir_Ekle(ByRef DT As DataTable, ByVal Baslik As String, ByVal Deger As String)
        Dim dr As DataRow = DT.NewRow
        dr("a_baslik") = Baslik
        dr("a_deger") = Deger
        DT.Rows.Add(dr)
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Dispose closes the form and releases its resources.
        Me.Dispose()
    End Sub
End Class
