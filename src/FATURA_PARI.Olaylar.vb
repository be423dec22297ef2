Imports eyaz
Imports eyaz.eyazdll4

' The quick sales return invoice's load, numbering, save and approval, as on
' its twin the quick purchase invoice (FATURA_ALISB: STOK_ISLEM_Load, Button10, Button7,
' BFis_Kaydet) on this form's stkcmas/stkcdet pieces and its type 12 (FTUR.Tag).
Partial Public Class FATURA_PARI

    Private Sub FATURA_PARI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        TextBox5.Text = TTAR.KTAR(Now.Date.ToShortDateString)
        Grid2_Olustur()
        ComboBox1.Items.Add(Sozlukde_Bul("Stok Kodu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
        ComboBox1.Text = Sozlukde_Bul("Barkod", L_LISAN)
        CARI = 1
        bilgi_yaz()
        tablo.Clear()
        eb_sira = 1
        SATIR_EKLE(1)
        yeni_belge()
        Button10_Click(sender, e)
        Personel_doldur()
        TextBox1.Focus()
        Me.Location = New Point(0, 0)
        ' The date can be changed only with the date-change permission.
        TextBox5.ReadOnly = KUL.PRM_EHa_degtari <> XL_Evet
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub FATURA_PARI_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Hızlı Satış İade Faturası")
    End Sub

    ''' <summary>A blank number takes the next one of the type; a typed one reads that document.</summary>
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        If Trim(TextBox7.Text) = "" Then
            GIZLE(True)
            TextBox7.Text = TSAY.MAX_FIS_SCFAT(Val(FTUR.Tag), 0)
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
            TextBox7.Text = KUL.KOD & "-" & TextBox7.Text
            TextBox13.Visible = False
            TextBox14.Focus()
        Else
            belge_oku()
            TextBox13.Visible = False
            TextBox14.Focus()
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        belge_kaydet(0)
        TextBox7.Focus()
    End Sub

    ''' <summary>Approves the saved return (the customer is credited, the stock comes back) or withdraws the approval.</summary>
    Private Sub BFis_Kaydet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BFis_Kaydet.Click
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        If tablo.Rows.Count = 0 OrElse (tablo.Rows.Count = 1 AndAlso Val(tablo.Rows(0)("sid") & "") = 0) Then
            SORU("Uyarı", "Boş belge kaydedilemez ve onaylanamaz.", "T")
            Exit Sub
        End If
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T") : Exit Sub
        If Button7.Enabled = False Then
            If Onay_Silebilirmi(Me) = False Then Exit Sub
            belge_kaydet(0)
            belge_yansit(0)
            stok_yansit(0)
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True
            GIZLE(True)
        Else
            If KUL.PRM_BelgeOnay = XL_Hayir Then SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T") : Exit Sub
            If MaliDonemKontrolPrm = 1 AndAlso MaliDonemKontrol(TextBox5.Text) = False Then Exit Sub
            belge_kaydet(1)
            belge_yansit(1)
            stok_yansit(1)
            Button7.Enabled = False
            BFis_Kaydet.Text = XL_ONAYIPTAL
            GIZLE(False)
        End If
        TextBox1.Focus()
    End Sub

    ''' <summary>The "..." beside the customer code, which GIZLE enables with it: the customer picker.</summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim CAR As New CARI_Y
        CAR.ShowDialog()
        If CAR.KOD <> "" Then
            TextBox14.Text = CAR.KOD
            TextBox14_LostFocus(sender, e)
        End If
        CAR.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F3 Then Button2_Click(sender, e)
    End Sub

    Private Sub Kutu_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox14.GotFocus, TextBox14.Click, TextBox1.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>F3 in the barcode box picks a stock from the stock list and adds it by its code.</summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode <> Keys.F3 Then Exit Sub
        F_STOK.ShowDialog()
        If F_STOK.KOD = "" Then Exit Sub
        ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
        TextBox1.Text = F_STOK.KOD
        TextBox1_KeyPress(sender, New KeyPressEventArgs(ChrW(13)))
    End Sub

    '---------------------------------------------------------------- the lines grid's menu and the boxes beside the barcode

    ''' <summary>"Seçilenleri Sil": the selected lines leave the return, as the quick purchase invoice deletes them (kalem_sil), then the lines are read again.</summary>
    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem1.Click
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        For sy As Integer = 0 To tablo.Rows.Count - 1
            If DG2.IsSelected(sy) Then kalem_sil(sy)
        Next
        tablo.Clear()
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        TOPLAM_HESAPLA()
        belge_toplam()
        TextBox1.Focus()
    End Sub

    ''' <summary>"Belgeyi Yedekle": the invoice shown is copied to the backup period, as the sales invoice's item does.</summary>
    Private Sub MenuItem18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem18.Click
        If KUL.Y_SQL = "" Then SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T") : Exit Sub
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge yedeklenemez.", "T") : Exit Sub
        SORU("Bilgi", New Belge_Yedekle().X_SATFAT_Belge_Yedekle(Val(K_ID.Text), Val(FTUR.Tag)), "T")
    End Sub

    ''' <summary>"Stok Kart Fiyatlarını Güncelle": the selected lines' unit price becomes their stock card's sales price.</summary>
    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem2.Click
        Dim SAYI As Integer = 0
        For i As Integer = 0 To tablo.Rows.Count - 1
            If DG2.IsSelected(i) AndAlso Val(tablo.Rows(i)("sid") & "") <> 0 Then
                SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_sfiyat = @FIY WHERE a_id = @ID", "@FIY", Val(tablo.Rows(i)("sfiyat") & ""), "@ID", CLng(Val(tablo.Rows(i)("sid") & "")))
                SAYI += 1
            End If
        Next
        SORU("Bilgi", SAYI & " stok kartının satış fiyatı güncellendi.", "T")
    End Sub

    ''' <summary>"Detay Bilgi": the invoice's detail information (FATURA_DETBIL), an outgoing document.</summary>
    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem3.Click
        Dim F As New FATURA_DETBIL
        F.K_ID.Text = K_ID.Text
        F.FTUR.Text = FTUR.Text
        F.FTUR.Tag = FTUR.Tag
        F.K_TAR.Text = TextBox5.Text
        F.K_GC.Text = "C"
        F.ShowDialog()
        TextBox1.Focus()
    End Sub

    ''' <summary>"İrsaliye Bağlantıları": the waybills linked to the invoice (FATURA_IRS), as the invoices list them.</summary>
    Private Sub MenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem4.Click
        Dim F As New FATURA_IRS
        F.A_ISLEMNO.Text = TextBox7.Text
        F.A_ISLEMNO.Tag = K_ID.Text
        F.A_BELGENO.Text = TextBox8.Text
        F.A_TARIH.Text = TextBox5.Text
        F.A_CARIKOD.Text = TextBox14.Text
        F.A_CARIKOD.Tag = TextBox14.Tag
        F.A_CARIADI.Text = Label10.Text
        F.FTUR.Tag = FTUR.Tag
        F.FTUR.Text = FTUR.Text
        F.ShowDialog()
        TextBox1.Focus()
    End Sub

    ''' <summary>"Sipariş Bağlantıları": the orders and offers the invoice's lines came from.</summary>
    Private Sub MenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItem5.Click
        Dim F As New SipTek_Baglanti
        F.GelenYer = "IRSALIYE"
        F.GelenIDD = Val(K_ID.Text)
        F.GelenTUR = Val(FTUR.Tag)
        F.Lbl_BelgeNo.Text = TextBox8.Text
        F.Lbl_Cari.Text = Label10.Text
        F.Lbl_IslemNo.Text = TextBox7.Text
        F.ShowDialog()
    End Sub

    ''' <summary>The "..." beside the barcode box: the stock picker that F3 in the box opens.</summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        TextBox1_KeyDown(TextBox1, New KeyEventArgs(Keys.F3))
    End Sub

    ''' <summary>"Fatura Cari": the invoice's name and address panel (GroupBox3); its Button16 closes it.</summary>
    Private Sub Button17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button17.Click
        GroupBox3.BringToFront()
        GroupBox3.Visible = True
        TextBox15.Focus()
    End Sub

    Private Sub Button16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button16.Click
        GroupBox3.Visible = False
        TextBox1.Focus()
    End Sub

    ''' <summary>The amount handed over: Enter shows in TextBox11 what it exceeds the total by (never below 0), as on the barcode sales invoice.</summary>
    Private Sub TextBox4_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox4.GotFocus
        TextBox4.Text = Val(V_SIL(TextBox4.Text))
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            TextBox11.Text = Val(V_SIL(TextBox4.Text)) - Val(V_SIL(Label5.Text))
            If Val(TextBox11.Text) <= 0 Then TextBox11.Text = "0"
        End If
        If filtre_s(TextBox4, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>Button6 closes the form, as its twin's Button6 closes the quick purchase invoice.</summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        U_YONET.CIKART("Hızlı Satış İade Faturası")
        Dispose()
    End Sub

End Class
