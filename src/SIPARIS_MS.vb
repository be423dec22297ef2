' Builds a purchase order from stocks that have dropped below their minimum level. The LISTE_RAPOR
' base is given the columns (Kolonlar) and the SQL (Sorgu). The constructor sets the base's title
' and flags and adds the Sipariş Oluştur button to its panel. The button takes the rows from
' Listele and asks for a supplier through CARI_Y. It passes both to Siparis_Olustur, which writes
' the header, one line per row and then the header totals.
Imports eyaz.eyazdll4

''' <summary>
''' Min Stok Sipariş Oluştur: the stocks whose amount left has fallen below the minimum level of
''' their warehouses (stokdeg), with the amount that brings them up to the maximum level (or to
''' the minimum when no maximum is set); Sipariş Oluştur gives one order (TUR 34) to the chosen
''' supplier for them, at their purchase price.
''' </summary>
Public Class SIPARIS_MS
    Inherits LISTE_RAPOR

    Friend WithEvents B_SIPARIS As New DevExpress.XtraEditors.SimpleButton With {.Text = "Sipariş Oluştur", .Location = New Point(472, 33), .Size = New Size(110, 27), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Public Sub New()
        MyBase.New()
        BASLIK = "Min Stok Sipariş Oluştur"
        TARIHLI = False
        ACILISTA_LISTELE = True
        Panel1.Controls.Add(B_SIPARIS)
    End Sub

    ''' <summary>
    ''' The field names match the aliases in Sorgu, such as skod, minstok and miktar.
    ''' </summary>
    Protected Overrides Sub Kolonlar()
        Kolon(0, "Stok Kodu", "skod", 100)
        Kolon(1, "Stok Adı", "sadi", 200)
        Kolon(2, "Birim", "a_birim", 60)
        Kolon(3, "Kalan", "a_kalan", 80, "##,##0.###")
        Kolon(4, "Min.Stok", "minstok", 80, "##,##0.###")
        Kolon(5, "Max.Stok", "maxstok", 80, "##,##0.###")
        Kolon(6, "Sipariş Miktarı", "miktar", 90, "##,##0.###")
        Kolon(7, "Alış Fiyatı", "a_afiyat", 90, "##,##0.00##")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT S.a_id, S.a_kod AS skod, S.a_adi AS sadi, S.a_birim, ISNULL(S.a_kalan, 0) AS a_kalan, D.minstok, D.maxstok,"
        ' The target is the maximum when it is above the minimum, otherwise the minimum. Example:
        ' minimum 10, maximum 50 and amount left 4 give 46; with maximum 0 they give 6.
        SQL &= " CASE WHEN D.maxstok > D.minstok THEN D.maxstok ELSE D.minstok END - ISNULL(S.a_kalan, 0) AS miktar,"
        SQL &= " ISNULL(S.a_afiyat, 0) AS a_afiyat, ISNULL(S.a_alkdvor, 0) AS a_alkdvor"
        SQL &= " FROM " & KUL.tfrm & "stok AS S INNER JOIN"
        ' Levels are summed over all stokdeg rows of a stock, with NULL counted as 0, so they are
        ' totals over those rows.
        SQL &= " (SELECT a_id, SUM(ISNULL(a_minstok, 0)) AS minstok, SUM(ISNULL(a_maxstok, 0)) AS maxstok FROM " & KUL.tfrm & "stokdeg GROUP BY a_id) AS D ON S.a_id = D.a_id"
        ' The amount left is below the minimum, and the target is at least the minimum, so every
        ' listed miktar is positive.
        SQL &= " WHERE D.minstok > 0 AND ISNULL(S.a_kalan, 0) < D.minstok"
        SQL &= " ORDER BY S.a_kod"
        Return SQL
    End Function

    ''' <summary>
    ''' Writes one given order (TUR 34) of the supplier for the listed stocks, its lines at their
    ''' purchase price with VAT, and its totals; returns the order's id (0 when nothing is listed).
    ''' </summary>
    Public Function Siparis_Olustur(ByVal Cari_ID As Long, ByVal DT As DataTable) As Long
        Const M_TUR As Integer = 34
        Dim M_ID As Long
        Dim Tutar, Kdv, T_Tutar, T_Kdv As Double
        Dim Bugun As Date = Now.Date
        If DT.Rows.Count = 0 Then Return 0
        M_ID = TSAY.MAX_FIS_SIP(M_TUR, 1, "")
        ' The header starts with zero totals and is updated after the lines are written. The id is
        ' also written as a_kod and a_bno, and today's date as the order, delivery and creation
        ' date.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipmas (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_kapat, a_cuser, a_cdate, a_ctime, a_bloke, a_kesin)" &
                                             " VALUES (@TUR, @ID, @KOD, @KOD, @ACK, @TARIH, @TARIH, @CARI, @DEPO, 0, 0, 0, 0, 0, @USER, @TARIH, @SAAT, 0, 0)",
                                             "@TUR", M_TUR, "@ID", M_ID, "@KOD", CStr(M_ID), "@ACK", "Min Stok Siparişi", "@TARIH", Bugun, "@CARI", Cari_ID,
                                             "@DEPO", KUL.ID_DEPO, "@USER", CLng(Val(KUL.KOD)), "@SAAT", Now.ToString("HH:mm"))
        For I As Integer = 0 To DT.Rows.Count - 1
            ' Rows without a positive amount are skipped; the line number still uses I + 1, so a
            ' skipped row leaves its number unused.
            If NULD(DT, I, "miktar") <= 0 Then Continue For
            ' Example: 46 units at 2.50 give 115; a VAT rate of 18 adds 20.70, so the line total
            ' a_tutar is 135.70, VAT included.
            Tutar = NULD(DT, I, "miktar") * NULD(DT, I, "a_afiyat")
            Kdv = Tutar * NULD(DT, I, "a_alkdvor") / 100
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipdet (a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)" &
                                                 " VALUES (@TUR, @ID, @SIRA, @TARIH, @TARIH, @CARI, @STOK, @DEPO, @MIK, 0, @FIY, @KDV, @KDVTUT, 0, 0, @TUTAR, @ACK, 0, 0, @BRM, 1, @MIK, @FIY)",
                                                 "@TUR", M_TUR, "@ID", M_ID, "@SIRA", I + 1, "@TARIH", Bugun, "@CARI", Cari_ID, "@STOK", CLng(NULN(DT, I, "a_id")),
                                                 "@DEPO", KUL.ID_DEPO, "@MIK", NULD(DT, I, "miktar"), "@FIY", NULD(DT, I, "a_afiyat"), "@KDV", NULD(DT, I, "a_alkdvor"),
                                                 "@KDVTUT", Kdv, "@TUTAR", Tutar + Kdv, "@ACK", "Min Stok Siparişi", "@BRM", NULA(DT, I, "a_birim"))
            ' The header's a_tuttop therefore also includes VAT.
            T_Tutar += Tutar + Kdv
            T_Kdv += Kdv
        Next
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipmas SET a_kdvtop = @KDV, a_tuttop = @TUTAR WHERE a_tur = @TUR AND a_id = @ID",
                                             "@KDV", T_Kdv, "@TUTAR", T_Tutar, "@TUR", M_TUR, "@ID", M_ID)
        Return M_ID
    End Function

    Private Sub B_SIPARIS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SIPARIS.Click
        Dim DT As DataTable = Listele()
        Dim M_ID As Long
        If DT.Rows.Count = 0 Then SORU("Uyarı", "Sipariş verilecek stok bulunamadı.", "T") : Exit Sub
        Dim Cari As New CARI_Y
        Cari.ShowDialog()
        ' Cancelling the supplier lookup writes nothing.
        If Cari.KOD = "" Then Cari.Dispose() : Exit Sub
        Try
            M_ID = Siparis_Olustur(Cari.ID, DT)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        Finally
            ' Finally disposes the lookup whether or not the order was written.
            Cari.Dispose()
        End Try
        SORU("Bilgi", Sozlukde_Bul("Sipariş oluşturuldu. Sipariş No: ", L_LISAN) & M_ID, "T")
    End Sub
End Class
