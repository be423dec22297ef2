' Copies a transfer voucher and opens or prints its accounting voucher. Copying takes the id of
' the row selected in the list and asks for confirmation. It then inserts a copy of the header and
' reads back its identity. Only then does it copy the detail lines under that new id. Both menu
' items read the accounting link of the voucher whose id is in KKON.Tag, so they act on the
' voucher open on the edit tab, not on the list selection.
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
        ' The new code is one more than the highest a_id, not the highest a_kod. Example: a
        ' highest id of 41 gives the code "42" whatever codes exist.
        Dim KOD As String = (NULN(SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS EB FROM " & MAS), 0, "EB") + 1).ToString
        ' The same batch returns SCOPE_IDENTITY, so the new header id comes back in the result
        ' table. The creator and modifier fields both take the current user and the same
        ' timestamp.
        Dim YENI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & MAS & " (a_kod, a_adi, a_tarih, a_borc, a_alacak, a_did, a_dkur, a_dtut, a_dtuta, a_onay, a_muhtur, a_muhid, a_key, a_cuser, a_cdate, a_muser, a_mdate)" &
            " SELECT @KOD, a_adi, a_tarih, a_borc, a_alacak, a_did, a_dkur, a_dtut, a_dtuta, 0, 0, 0, N'', @USER, @TARIH, @USER, @TARIH FROM " & MAS & " WHERE a_id = @ID" &
            " SELECT SCOPE_IDENTITY() AS DEGER", "@KOD", KOD, "@USER", Val(KUL.KOD), "@TARIH", Now, "@ID", ID)
        Dim YENI_ID As Long = NULN(YENI, 0, "DEGER")
        ' A zero id means the insert returned no row. The lines are then not copied.
        If YENI_ID = 0 Then MKUTU("Kayıt Çoğaltılamadı.", "T", "Hata") : Exit Sub
        ' Each line keeps its own a_key, date and references, and only a_masid is moved to the new
        ' header.
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & DET & " (a_masid, a_kod, a_adi, a_aciklama, a_borc, a_alacak, a_tarih, a_vtarih, a_ref_tur, a_ref_id, a_masmer, a_masyer, a_key)" &
            " SELECT @YENI, a_kod, a_adi, a_aciklama, a_borc, a_alacak, a_tarih, a_vtarih, a_ref_tur, a_ref_id, a_masmer, a_masyer, a_key FROM " & DET & " WHERE a_masid = @ID ORDER BY a_id",
            "@YENI", YENI_ID, "@ID", ID)
        MKUTU(KOD & " Kodu ile Fiş Çoğaltıldı.", "T", "Bilgi")
        B_BUL.PerformClick()
    End Sub

    ''' <summary>Sağ tık: satır menüsü (Muhasebe Fişi / Muhasebe Fişini Yazdır), CEKSENBOMAS'ın ızgarası gibi.</summary>
    Private Sub XGrid2_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid2.XGrid_RowCellClick
        ' The menu opens at the click point, taken relative to XGrid2.
        If e.Button = MouseButtons.Right Then ContextMenuStrip1.Show(XGrid2, New Point(e.X, e.Y))
    End Sub

    ''' <summary>Fişin muhasebe fişi (a_muhtur / a_muhid); entegre edilmemişse boş tablo.</summary>
    Private Function Muhasebe_Fisi() As DataTable
        ' Both fields must be non-zero. A voucher with only one of them set gives an empty table,
        ' just like an unposted one.
        Return SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_muhtur, a_muhid FROM " & KUL.tfrm & "cvirmanmas WHERE a_id = @ID AND a_muhtur <> 0 AND a_muhid <> 0", "@ID", Val(KKON.Tag))
    End Function

    ''' <summary>Muhasebe Fişi: fişin entegrasyonla yazılan muhasebe fişi açılır (FATURA_SAT'ın MenuItem19'u gibi).</summary>
    Private Sub MuhasebeFişiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MuhasebeFişiToolStripMenuItem.Click
        Dim DT As DataTable = Muhasebe_Fisi()
        If DT.Rows.Count = 0 Then MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı") : Exit Sub
        Dim MHF As New MUHFIS
        MHF.MdiParent = F_ANA
        MHF.Show()
        MHF.MuhFis_Hizli_Bul(NULN(DT, 0, "a_muhid"), CInt(NULN(DT, 0, "a_muhtur")))
    End Sub

    ''' <summary>Muhasebe Fişini Yazdır: o muhasebe fişi matbu formuyla yazdırılır.</summary>
    Private Sub MuhasebeFişiniYazdırToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MuhasebeFişiniYazdırToolStripMenuItem.Click
        Dim DT As DataTable = Muhasebe_Fisi()
        If DT.Rows.Count = 0 Then MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı") : Exit Sub
        Dim MT As New sinifmatbu
        MT.YAZDIR(NULN(DT, 0, "a_muhtur"), NULN(DT, 0, "a_muhid"), "yaz.bat")
    End Sub
End Class
