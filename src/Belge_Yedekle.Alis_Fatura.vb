' Copies one approved purchase document from the working database (B_SQL) into the backup database
' (KUL.Y_SQL), together with the branch, warehouse, account and line stocks it references, and
' returns a message string. The branch is copied only when one is set. The new ids of these
' records are then passed to AIRS_Kopyala, so the copied document points at backup rows. The first
' failing step ends the method and returns its message.
Imports eyaz.eyazdll4

Partial Public Class Belge_Yedekle

    ''' <summary>
    ''' Kayıtlı bir alış belgesini (stkgmas / stkgdet) yedek döneme (KUL.Y_SQL) kopyalar, satış belgesinin
    ''' yedeklemesiyle (X_SATFAT_Belge_Yedekle) aynı sırayla, alış irsaliyesinin kopyasıyla (AIRS_Kopyala).
    ''' </summary>
    Public Function X_ALFAT_Belge_Yedekle(ByVal Id As Long, ByVal Tur As Long) As String
        Dim MAS As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_cari_id, a_ambar_id, a_sube_id, a_kesin FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id)
        If MAS.Rows.Count = 0 Then Return Sozlukde_Bul(" Belge bulunamadı.", L_LISAN)
        ' A document whose a_kesin is 0 is refused before anything is copied.
        If NULN(MAS, 0, "a_kesin") = 0 Then Return Sozlukde_Bul(" Onaylanmamış belge yedeklenemez.", L_LISAN)
        Dim S_Sube As Long = 0
        If NULN(MAS, 0, "a_sube_id") <> 0 Then
            Dim KS As New transfer.Sube_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
            KS.Init() : KS.Kopyala_Sube(NULN(MAS, 0, "a_sube_id"))
            ' A copier counts as failed only when zet_Islem is False and zet_Sonuc is not 1. When
            ' zet_Sonuc is 1 the step is accepted and its Yeni_ID is used.
            If KS.zet_Islem = False AndAlso KS.zet_Sonuc <> 1 Then Return " " & Sozlukde_Bul("Şube ", L_LISAN) & KS.zet_Bilgi
            S_Sube = KS.Yeni_ID
        End If
        Dim KD As New transfer.Depo_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KD.Init() : KD.Kopyala_Depo(NULN(MAS, 0, "a_ambar_id"))
        If KD.zet_Islem = False AndAlso KD.zet_Sonuc <> 1 Then Return " " & Sozlukde_Bul("Depo ", L_LISAN) & KD.zet_Bilgi
        Dim KC As New transfer.Cari_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KC.Init() : KC.Kopyala_Cari(NULN(MAS, 0, "a_cari_id"))
        If KC.zet_Islem = False AndAlso KC.zet_Sonuc <> 1 Then Return " " & Sozlukde_Bul("Cari ", L_LISAN) & KC.zet_Bilgi
        ' Satırların stok eşlemesi: sid belgedeki, sidnew yedekteki stok.
        Dim KK As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT DISTINCT a_stok_id AS sid, 0 AS sidnew FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id)
        Dim KST As New transfer.Stok_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KST.Init()
        For Each R As DataRow In KK.Rows
            ' Appending "" makes a NULL a_stok_id give Val 0, so both NULL and 0 stock ids are
            ' skipped and keep sidnew 0. For example, lines on stocks 7, 7, 9 and NULL give KK
            ' rows 7, 9 and NULL, and only 7 and 9 are copied.
            If Val(R("sid") & "") = 0 Then Continue For
            KST.Kopyala_Stok(CLng(Val(R("sid") & "")))
            If KST.zet_Islem = False AndAlso KST.zet_Sonuc <> 1 Then Return " " & Sozlukde_Bul("Stok ", L_LISAN) & KST.zet_Bilgi
            R("sidnew") = KST.Yeni_ID
        Next
        Dim KB As New transfer.AIRS_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KB.Init()
        KB.Kopyala_AIRS(Tur, Id, KC.Yeni_ID, KD.Yeni_ID, KK, True, S_Sube)
        ' Unlike the earlier steps, any False zet_Islem here is returned, whatever zet_Sonuc
        ' holds.
        If KB.zet_Islem = False Then Return " " & KB.zet_Bilgi
        Return Sozlukde_Bul("Yedekleme Başarılı", L_LISAN)
    End Function

End Class
