Imports eyaz
Imports eyaz.eyazdll4

' Menu items of the order form's line menu (Kisa_Menu) and its resize,
' as the same jobs on the sales invoice and waybill (FATURA_SAT, IRSALIYE_SAT, Belge_Yedekle).
Partial Public Class SIPARIS

    ''' <summary>A panel shown over the lines (orders, invoices, offers) keeps filling Panel6 when the form is resized.</summary>
    Private Sub SIPARIS_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        For Each G As GroupBox In {GroupBox3, GroupBox4, GroupBox7}
            If G.Visible Then G.Size = New Size(Panel6.Width, Panel6.Height)
        Next
    End Sub

    ''' <summary>The lines menu (Kisa_Menu) opens on a right click in the lines, as the invoice's and the offer's do.</summary>
    Private Sub XGrid1_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        If e.Button = MouseButtons.Right Then Kisa_Menu.Show(CType(XGrid1, Control), New Point(e.X, e.Y))
    End Sub

    ''' <summary>The stock quantities of the line's stock.</summary>
    Private Sub StokMiktarListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StokMiktarListesiToolStripMenuItem.Click
        Stok_Miktarlari()
    End Sub

    ''' <summary>Profit of the order's lines against the stock cards' purchase prices (FAT_KAR on sipdet).</summary>
    Private Sub SiparişKarlılıkDurumuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SiparişKarlılıkDurumuToolStripMenuItem.Click
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgenin karlılığı gösterilemez.", "T") : Exit Sub
        Dim F As New FAT_KAR()
        F.F_ID = Val(K_ID.Text)
        F.F_TUR = Val(FTUR.Tag)
        F.TABLO = KUL.tper & "sipdet"
        F.TUR = "SIPARIS"
        F.ShowDialog()
    End Sub

    ''' <summary>
    ''' Belgeyi Yedekle: the order shown is copied to the backup period (KUL.Y_SQL) with its depot,
    ''' customer and lines' stocks first, as Belge_Yedekle copies a sales document.
    ''' </summary>
    Private Sub BelgeyiYedekleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BelgeyiYedekleToolStripMenuItem.Click
        If KUL.Y_SQL = "" Then SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T") : Exit Sub
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge yedeklenemez.", "T") : Exit Sub
        Dim TUR As Long = Val(FTUR.Tag), ID As Long = Val(K_ID.Text)
        Dim MAS As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_cari_id, a_ambar_id FROM " & KUL.tper & "sipmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        If MAS.Rows.Count = 0 Then SORU("Uyarı", "Belge bulunamadı.", "T") : Exit Sub
        Dim KD As New transfer.Depo_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KD.Init() : KD.Kopyala_Depo(NULN(MAS, 0, "a_ambar_id"))
        If KD.zet_Islem = False AndAlso KD.zet_Sonuc <> 1 Then SORU("Uyarı", Sozlukde_Bul("Depo ", L_LISAN) & KD.zet_Bilgi, "T") : Exit Sub
        Dim KC As New transfer.Cari_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KC.Init() : KC.Kopyala_Cari(NULN(MAS, 0, "a_cari_id"))
        If KC.zet_Islem = False AndAlso KC.zet_Sonuc <> 1 Then SORU("Uyarı", Sozlukde_Bul("Cari ", L_LISAN) & KC.zet_Bilgi, "T") : Exit Sub
        Dim KK As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT DISTINCT a_stok_id AS sid, 0 AS sidnew FROM " & KUL.tper & "sipdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Dim KST As New transfer.Stok_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KST.Init()
        For Each R As DataRow In KK.Rows
            If Val(R("sid") & "") = 0 Then Continue For
            KST.Kopyala_Stok(CLng(Val(R("sid") & "")))
            If KST.zet_Islem = False AndAlso KST.zet_Sonuc <> 1 Then SORU("Uyarı", Sozlukde_Bul("Stok ", L_LISAN) & KST.zet_Bilgi, "T") : Exit Sub
            R("sidnew") = KST.Yeni_ID
        Next
        Dim KS As New transfer.Sip_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
        KS.Init()
        KS.Kopyala_Sip(TUR, ID, KC.Yeni_ID, KD.Yeni_ID, KK)
        SORU("Bilgi", If(KS.zet_Islem, Sozlukde_Bul("Yedekleme Başarılı", L_LISAN), KS.zet_Bilgi), "T")
    End Sub

End Class
