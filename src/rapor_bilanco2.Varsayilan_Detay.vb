' Fills an empty balance sheet with a default set of rows in one pass. It first checks that no
' asset or liability rows exist, then asks for confirmation. Next it inserts each encoded entry as
' a Grup header or a Hesap row with its own new id. Finally it reloads the grid.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_bilanco2

    ''' <summary>
    ''' Varsayılan: satırı olmayan bilanço tablosuna tekdüzen hesap planının bilanço gruplarını yazar (aktif
    ''' a_tur 1, pasif a_tur 2): ana bölümler "Grup", her hesap grubu kendi kodunun bakiyesini alan "Hesap"
    ''' satırı (rapor_karzar2'nin varsayılan gelir tablosu gibi); hesap satırları grubuna eklenir, "(-)" olanlar çıkartılır.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button12.Click
        If Val(KKON.Tag) = 0 Then Exit Sub
        ' Only a_tur 1 and 2 rows block this, so a sheet that has only description rows (type 3)
        ' can still be filled.
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "malitablobil WHERE a_mid = @MID AND a_tur IN (1, 2)", "@MID", Val(KKON.Tag)).Rows.Count <> 0 Then
            MKUTU("Detay Kayıtları Olan Bilançoda " & vbCrLf & "Varsayılan Kayıtlar Oluşturulamaz", "T", "Uyarı")
            Exit Sub
        End If
        If MKUTU("Varsayılan Bilanço Detay Kayıtları Açılsın mı?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' tür, kod, ad, hesap grubu kodu ("" = grup başlığı)
        Dim S As String() = {
            "1|01|I. DÖNEN VARLIKLAR|", "1|01.1|A. Hazır Değerler|10", "1|01.2|B. Menkul Kıymetler|11", "1|01.3|C. Ticari Alacaklar|12",
            "1|01.4|D. Diğer Alacaklar|13", "1|01.5|E. Stoklar|15", "1|01.6|F. Yıllara Yaygın İnşaat ve Onarım Maliyetleri|17",
            "1|01.7|G. Gelecek Aylara Ait Giderler ve Gelir Tahakkukları|18", "1|01.8|H. Diğer Dönen Varlıklar|19",
            "1|02|II. DURAN VARLIKLAR|", "1|02.1|A. Ticari Alacaklar|22", "1|02.2|B. Diğer Alacaklar|23", "1|02.3|C. Mali Duran Varlıklar|24",
            "1|02.4|D. Maddi Duran Varlıklar|25", "1|02.5|E. Maddi Olmayan Duran Varlıklar|26", "1|02.6|F. Özel Tükenmeye Tabi Varlıklar|27",
            "1|02.7|G. Gelecek Yıllara Ait Giderler ve Gelir Tahakkukları|28", "1|02.8|H. Diğer Duran Varlıklar|29",
            "2|03|III. KISA VADELİ YABANCI KAYNAKLAR|", "2|03.1|A. Mali Borçlar|30", "2|03.2|B. Ticari Borçlar|32", "2|03.3|C. Diğer Borçlar|33",
            "2|03.4|D. Alınan Avanslar|34", "2|03.5|E. Yıllara Yaygın İnşaat ve Onarım Hakedişleri|35", "2|03.6|F. Ödenecek Vergi ve Diğer Yükümlülükler|36",
            "2|03.7|G. Borç ve Gider Karşılıkları|37", "2|03.8|H. Gelecek Aylara Ait Gelirler ve Gider Tahakkukları|38", "2|03.9|I. Diğer Kısa Vadeli Yabancı Kaynaklar|39",
            "2|04|IV. UZUN VADELİ YABANCI KAYNAKLAR|", "2|04.1|A. Mali Borçlar|40", "2|04.2|B. Ticari Borçlar|42", "2|04.3|C. Diğer Borçlar|43",
            "2|04.4|D. Alınan Avanslar|44", "2|04.5|E. Borç ve Gider Karşılıkları|47", "2|04.6|F. Gelecek Yıllara Ait Gelirler ve Gider Tahakkukları|48",
            "2|04.7|G. Diğer Uzun Vadeli Yabancı Kaynaklar|49",
            "2|05|V. ÖZKAYNAKLAR|", "2|05.1|A. Ödenmiş Sermaye|50", "2|05.2|B. Sermaye Yedekleri|52", "2|05.3|C. Kâr Yedekleri|54",
            "2|05.4|D. Geçmiş Yıllar Kârları|57", "2|05.5|E. Geçmiş Yıllar Zararları (-)|58", "2|05.6|F. Dönem Net Kârı (Zararı)|59"}
        FARE(Me, 1)
        For Each Satir As String In S
            ' Each entry splits into four parts. Header entries end with "|", which yields an
            ' empty fourth part.
            Dim P() As String = Satir.Split("|"c)
            ' "1|01.1|A. Hazır Değerler|10" gives type 1, a Hesap row, a_hesid "10" and a_isltur
            ' 1. "1|01|I. DÖNEN VARLIKLAR|" gives a Grup row, a_hesid " " and a_isltur 0.
            ' "2|05.5|...(-)|58" ends in "(-)", so it gets a_isltur -1. Amounts start at zero, the
            ' formula is one space, and each row takes its id from TSAY.MAX_malitablobil(1).
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "malitablobil (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur)" &
                " VALUES (@MID, @ID, @TUR, @KOD, @ADI, 0, 0, @HTUR, @HTIP, @HESID, N' ', @ISL)",
                "@MID", Val(KKON.Tag), "@ID", TSAY.MAX_malitablobil(1), "@TUR", CInt(P(0)), "@KOD", P(1), "@ADI", P(2),
                "@HTUR", If(P(3) = "", "Grup", "Hesap"), "@HTIP", "Bakiye", "@HESID", If(P(3) = "", " ", P(3)), "@ISL", If(P(3) = "", 0, If(P(2).EndsWith("(-)"), -1, 1)))
        Next
        FARE(Me, 0)
        Grid_Yukle(4)
    End Sub

End Class
