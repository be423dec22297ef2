Imports eyaz.eyazdll4

''' <summary>
''' The links of a document to orders and offers. Opened from a waybill or invoice (GelenYer
''' "IRSALIYE") it lists the orders (sipbag) and offers (teklifbag) the document's lines came
''' from. Opened from an order (GelenYer "SIPARIS") with one of its lines (GelenSira, counted
''' from 1) it lists the documents made from that line and the offers the line came from.
''' </summary>
Public Class SipTek_Baglanti
    Public GelenYer As String = ""
    Public GelenIDD As Long = 0
    Public GelenTUR As Long = 0
    Public GelenSira As Long = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub SipTek_Baglanti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "Bağlantı", "baglanti", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Türü", "tur_adi", 140, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 80, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Evrak Sıra", "bag_sira", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Bu Belge Sıra", "kendi_sira", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
        L_STOK.Visible = (GelenYer = "SIPARIS")
        Lbl_Stok.Visible = L_STOK.Visible
        Listele()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Listele()
        Dim SQL As String = ""
        Dim DT As DataTable
        Dim Ek As DataTable
        Dim Teklif As String = ""
        ' The offers that the lines came from: teklifbag names this document (or order) as the fis.
        Teklif = "SELECT N'Teklif' AS baglanti, CAST(BAG.a_tektur AS int) AS a_tur, BAG.a_tekid AS a_id, N'Teklif' AS tur_adi, MAS.a_kod, MAS.a_bno, MAS.a_tarih,"
        Teklif &= " BAG.a_teksira AS bag_sira, BAG.a_fissira AS kendi_sira"
        Teklif &= " FROM " & KUL.tfrm & "teklifbag AS BAG LEFT OUTER JOIN " & KUL.tfrm & "teklifmas AS MAS ON BAG.a_tektur = MAS.a_tur AND BAG.a_tekid = MAS.a_id"
        Teklif &= " WHERE BAG.a_fistur = @TUR AND BAG.a_fisid = @ID"
        If GelenYer = "SIPARIS" Then
            ' The documents (waybills, invoices) made from this order line.
            SQL = "SELECT N'Evrak' AS baglanti, CAST(BAG.a_fistur AS int) AS a_tur, BAG.a_fisid AS a_id, MX.a_adi AS tur_adi, MAS.a_kod, MAS.a_bno, MAS.a_tarih,"
            SQL &= " BAG.a_fissira AS bag_sira, BAG.a_sipsira AS kendi_sira"
            SQL &= " FROM " & KUL.tper & "sipbag AS BAG LEFT OUTER JOIN " & KUL.tper & "stkhmas AS MAS ON BAG.a_fistur = MAS.a_tur AND BAG.a_fisid = MAS.a_id"
            SQL &= " LEFT OUTER JOIN " & KUL.tper & "maxid AS MX ON BAG.a_fistur = MX.a_id"
            SQL &= " WHERE BAG.a_siptur = @TUR AND BAG.a_sipid = @ID"
            If GelenSira > 0 Then SQL &= " AND BAG.a_sipsira = @SIRA" : Teklif &= " AND BAG.a_fissira = @SIRA"
        Else
            ' The orders that this document's lines came from.
            SQL = "SELECT N'Sipariş' AS baglanti, CAST(BAG.a_siptur AS int) AS a_tur, BAG.a_sipid AS a_id, MX.a_adi AS tur_adi, MAS.a_kod, MAS.a_bno, MAS.a_tarih,"
            SQL &= " BAG.a_sipsira AS bag_sira, BAG.a_fissira AS kendi_sira"
            SQL &= " FROM " & KUL.tper & "sipbag AS BAG LEFT OUTER JOIN " & KUL.tper & "sipmas AS MAS ON BAG.a_siptur = MAS.a_tur AND BAG.a_sipid = MAS.a_id"
            SQL &= " LEFT OUTER JOIN " & KUL.tper & "maxid AS MX ON BAG.a_siptur = MX.a_id"
            SQL &= " WHERE BAG.a_fistur = @TUR AND BAG.a_fisid = @ID"
        End If
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY bag_sira", "@TUR", GelenTUR, "@ID", GelenIDD, "@SIRA", GelenSira)
            Ek = Global.SqlServer.Veritabani.Tablo(B_SQL, Teklif & " ORDER BY bag_sira", "@TUR", GelenTUR, "@ID", GelenIDD, "@SIRA", GelenSira)
            DT.Merge(Ek, False, MissingSchemaAction.Add)
            DGV1.DataSource = DT
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    Private Sub SipTek_Baglanti_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
