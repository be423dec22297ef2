Imports eyaz.eyazdll4

Partial Public Class CARI_BIRLES

    ''' <summary>
    ''' Carinin kart toplamlarını hareketlerinden yeniden yazar (A_BAKIM_H'daki cari bakiye hesabı gibi): borç
    ''' tür 24, alacak tür 23 hareketlerinin toplamı; bakiye farkın mutlak değeri, türü "B" / "A" / "".
    ''' </summary>
    Sub CARI_KART_TOPLAM(ByVal Cari_Id As Long)
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(CASE WHEN a_tur = 24 THEN a_mebla ELSE 0 END) AS B," &
            " SUM(CASE WHEN a_tur = 23 THEN a_mebla ELSE 0 END) AS A FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID", "@ID", Cari_Id)
        Dim BORC As Double = NULD(DT, 0, "B"), ALACAK As Double = NULD(DT, 0, "A")
        Dim BAKIYE As Double = BORC - ALACAK
        Dim TUR As String = If(BAKIYE > 0, "B", If(BAKIYE < 0, "A", ""))
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_bbakiye = @B, a_abakiye = @A, a_bakiye = @BAK, a_bakiyetur = @TUR WHERE a_id = @ID",
                                      "@B", BORC, "@A", ALACAK, "@BAK", Math.Abs(BAKIYE), "@TUR", TUR, "@ID", Cari_Id)
    End Sub

End Class
