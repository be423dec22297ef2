Imports eyaz.eyazdll4

''' <summary>
''' Fişi Çoğalt: the chosen transfer voucher is copied under the next free code, unapproved and not
''' posted, with its lines; the list is read again.
''' </summary>
Partial Public Class VIRMAN_GENEL

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim ID As Long = 0
        Try
            ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ID = 0
        End Try
        If ID = 0 Then MKUTU("Çoğaltılacak kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        If MKUTU("Seçilen Fiş Çoğaltılacaktır. Devam Etmek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        Dim MAS As String = KUL.tfrm & "cvirmanmas", DET As String = KUL.tfrm & "cvirmandet"
        Dim KOD As String = (NULN(SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS EB FROM " & MAS), 0, "EB") + 1).ToString
        Dim YENI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & MAS & " (a_kod, a_adi, a_tarih, a_borc, a_alacak, a_did, a_dkur, a_dtut, a_dtuta, a_onay, a_muhtur, a_muhid, a_key, a_cuser, a_cdate, a_muser, a_mdate)" &
            " SELECT @KOD, a_adi, a_tarih, a_borc, a_alacak, a_did, a_dkur, a_dtut, a_dtuta, 0, 0, 0, N'', @USER, @TARIH, @USER, @TARIH FROM " & MAS & " WHERE a_id = @ID" &
            " SELECT SCOPE_IDENTITY() AS DEGER", "@KOD", KOD, "@USER", Val(KUL.KOD), "@TARIH", Now, "@ID", ID)
        Dim YENI_ID As Long = NULN(YENI, 0, "DEGER")
        If YENI_ID = 0 Then MKUTU("Kayıt Çoğaltılamadı.", "T", "Hata") : Exit Sub
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & DET & " (a_masid, a_kod, a_adi, a_aciklama, a_borc, a_alacak, a_tarih, a_vtarih, a_ref_tur, a_ref_id, a_masmer, a_masyer, a_key)" &
            " SELECT @YENI, a_kod, a_adi, a_aciklama, a_borc, a_alacak, a_tarih, a_vtarih, a_ref_tur, a_ref_id, a_masmer, a_masyer, a_key FROM " & DET & " WHERE a_masid = @ID ORDER BY a_id",
            "@YENI", YENI_ID, "@ID", ID)
        MKUTU(KOD & " Kodu ile Fiş Çoğaltıldı.", "T", "Bilgi")
        B_BUL.PerformClick()
    End Sub

End Class
