' Oku rebuilds KBDT from scratch on every press, decodes each non-blank line of the box into rows
' and fills in stock ids and names by code. Aktar works only from KBDT: it finds which detail
' table holds the document by probing the master tables, then appends each found line after the
' document's highest line number, computing discount, amount and VAT here. Rows whose code was not
' found are shown but skipped by Aktar.
Imports eyaz.eyazdll4

''' <summary>
''' Reads the square (QR) barcodes that a document prints of its lines (genel.KareBarkodOlustur:
''' code, quantity, unit price and discount of up to ten lines a code) into a saved document:
''' the scanner types each code into the box, one a line; Oku lists what they hold, Aktar adds
''' them as new lines of the document that the caller names (F_TUR, F_ID, F_Tarih, F_CARI,
''' F_Ambar). The caller reloads its lines and totals when the dialog closes.
''' </summary>
Public Class KareBarkodOku
    ''' <summary>
    ''' Nothing until Oku runs; Aktar refuses a missing or empty table.
    ''' </summary>
    Private KBDT As DataTable

    Private Sub KareBarkodOku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "Stok Id", "sid", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Stok Kodu", "skod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Stok Adı", "sadi", 220, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Miktar", "smik", 80, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Birim Fiyat", "sfiyat", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "İskonto %", "sisko", 70, 20, "0", "##,##0.##", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
        Label2.Text = F_ID.Text & " / " & F_Tarih.Text
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>Decodes every line of the box and looks each code up among the stock cards.</summary>
    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim DT As DataTable
        ' A new table on each press means a second Oku replaces the first list instead of adding
        ' to it.
        KBDT = New DataTable
        KBDT.Columns.Add("sid", GetType(Long))
        KBDT.Columns.Add("skod", GetType(String))
        KBDT.Columns.Add("sadi", GetType(String))
        KBDT.Columns.Add("smik", GetType(Double))
        KBDT.Columns.Add("sfiyat", GetType(Double))
        KBDT.Columns.Add("sisko", GetType(Double))
        For Each Satir As String In TextBox1.Lines
            ' Blank and whitespace-only lines are skipped; KareBarkodOkuma adds the rows held by
            ' one scanned line.
            If Trim(Satir) <> "" Then KareBarkodOkuma(Satir, KBDT)
        Next
        Try
            For I As Integer = 0 To KBDT.Rows.Count - 1
                DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", NULA(KBDT, I, "skod"))
                If DT.Rows.Count > 0 Then
                    KBDT.Rows(I)("sid") = CLng(NULN(DT, 0, "a_id"))
                    KBDT.Rows(I)("sadi") = NULA(DT, 0, "a_adi")
                Else
                    ' An unfound code gets only the not-found text as its name and keeps its sid
                    ' as decoded, which is what Aktar checks before inserting.
                    KBDT.Rows(I)("sadi") = Sozlukde_Bul("Stok kaydı bulunamadı", L_LISAN)
                End If
            Next
        Catch ex As Exception
            ' An error stops the lookups, but the rows read so far are still bound to the grid.
            MKUTU(ex.Message, "T", "Hata")
        End Try
        DGV1.DataSource = KBDT
    End Sub

    ''' <summary>The period table that holds the lines of the caller's document.</summary>
    Private Function Satir_Tablosu(ByVal Tur As Long, ByVal Id As Long) As String
        ' Order, outgoing and incoming masters are probed in this order by type and id; the first
        ' match's "det" table holds the lines, and with no match the lines go to stkhdet.
        For Each Ad As String In {"sip", "stkc", "stkg"}
            If Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & Ad & "mas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id).Rows.Count > 0 Then Return Ad & "det"
        Next
        Return "stkhdet"
    End Function

    ''' <summary>Adds the lines whose stock was found after the document's last line.</summary>
    Private Sub XKAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XKAYIT.Click
        Dim Tur As Long = CLng(Val(F_TUR.Text))
        Dim Id As Long = CLng(Val(F_ID.Text))
        Dim Tablo As String = ""
        Dim Sira As Long = 0
        Dim Stok As DataTable
        Dim Kdv As Double = 0, Brut As Double = 0, Isk As Double = 0, Tutar As Double = 0
        Dim Alis As Boolean
        Dim SQL As String = ""
        Dim Eklenen As Integer = 0
        If KBDT Is Nothing OrElse KBDT.Rows.Count = 0 Then SORU("Uyarı", "Okunan kare barkod yok.", "T") : TextBox1.Focus() : Exit Sub
        FARE(Me, 1)
        Try
            Tablo = Satir_Tablosu(Tur, Id)
            ' Purchases (waybills in, stock entries, given orders) take the card's purchase VAT rate.
            Alis = (Tablo = "stkgdet" Or Tablo = "stkhdet" Or (Tablo = "sipdet" And Tur = 34))
            ' An empty document has no MAX, and both a missing value and an empty text become 0
            ' through Val, so numbering starts at 1.
            Sira = CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_sira) FROM " & KUL.tper & Tablo & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id), 0).ToString))
            For I As Integer = 0 To KBDT.Rows.Count - 1
                If NULN(KBDT, I, "sid") = 0 Then Continue For
                Stok = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi, a_birim, a_alkdvor, a_sakdvor FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", CLng(NULN(KBDT, I, "sid")))
                Kdv = If(Alis, NULD(Stok, 0, "a_alkdvor"), NULD(Stok, 0, "a_sakdvor"))
                ' Example: 3 at 10.00 with 5% gives gross 30.00, discount 1.50 and amount 28.50;
                ' at 18% VAT the VAT amount rounds to 5.13.
                Brut = NULD(KBDT, I, "smik") * NULD(KBDT, I, "sfiyat")
                Isk = Math.Round(Brut * NULD(KBDT, I, "sisko") / 100, 2)
                Tutar = Brut - Isk
                ' Numbers rise from the document's last line, and skipped rows use no number.
                Sira += 1
                SQL = "INSERT INTO " & KUL.tper & Tablo & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv,"
                SQL &= " a_isk, a_isktut, a_tutar, a_kdvtut, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy"
                ' stkcdet rows also carry the invoice type and id, here the same document's, and
                ' stkhdet rows get a_gc "G".
                If Tablo = "stkcdet" Then SQL &= ", a_fattur, a_fatid"
                If Tablo = "stkhdet" Then SQL &= ", a_gc"
                SQL &= ") VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @CARI, @STOK, @AMBAR, @MIK, @FIYAT, @KDV,"
                ' a_sirano repeats the line number, the unit factor is 1, and the unit quantity
                ' and price equal the main ones.
                SQL &= " @ISK, @ISKTUT, @TUTAR, @KDVTUT, @ACK, 0, 0, @BIRIM, 1, @MIK, @FIYAT"
                If Tablo = "stkcdet" Then SQL &= ", @TUR, @ID"
                If Tablo = "stkhdet" Then SQL &= ", N'G'"
                SQL &= ")"
                Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@TUR", Tur, "@ID", Id, "@SIRA", Sira, "@TARIH", TTAR.TR2UK(F_Tarih.Text),
                    "@CARI", CLng(Val(F_CARI.Text)), "@STOK", CLng(NULN(KBDT, I, "sid")), "@AMBAR", CLng(Val(F_Ambar.Text)),
                    "@MIK", NULD(KBDT, I, "smik"), "@FIYAT", NULD(KBDT, I, "sfiyat"), "@KDV", Kdv, "@ISK", NULD(KBDT, I, "sisko"),
                    "@ISKTUT", Isk, "@TUTAR", Tutar, "@KDVTUT", Math.Round(Tutar * Kdv / 100, 2), "@ACK", NULA(Stok, 0, "a_adi"), "@BIRIM", NULA(Stok, 0, "a_birim"))
                Eklenen += 1
            Next
        Catch ex As Exception
            ' Lines inserted before the failing one are not removed here, and the dialog stays
            ' open.
            FARE(Me, 0)
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        FARE(Me, 0)
        MKUTU(Eklenen & Sozlukde_Bul(" satır belgeye eklendi.", L_LISAN), "T", Sozlukde_Bul("Bilgi", L_LISAN))
        ' Closing only after success lets the caller reload its lines and totals.
        Me.Close()
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub
End Class
