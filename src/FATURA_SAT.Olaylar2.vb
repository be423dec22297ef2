Imports eyaz
Imports eyaz.eyazdll4

' Buttons, menu items and boxes of the sales invoice that no piece joined, written after the
' same controls of its twin, the sales waybill (IRSALIYE_SAT), on the invoice's own fields.
Partial Public Class FATURA_SAT

    ''' <summary>
    ''' Copies Deger into one column of row Satir and of every row below it (IRSALIYE_SAT.Degeri_Yay):
    ''' Yer 1 to 5 selects quantity, unit price, VAT, discount or description; package lines are skipped.
    ''' </summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal Yer As Integer)
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then MKUTU("Onaylanmış Belge Değiştirilemez. ", "T", "Uyarı") : Exit Sub
        Dim Sutun As String = Choose(Yer, "sbrmmik", "sbrmfiy", "skdvo", "sisko", "sack")
        If Sutun = "" Then Exit Sub
        Dim Sor As Boolean = False
        For X As Integer = Satir To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(X, "a_reftur") = "SPK" Or XGrid1.X_NULA(X, "a_reftur") = "DPK" Or XGrid1.X_NULA(X, "a_reftur") = "RBK" Then
                Sor = True
                Continue For
            End If
            If Yer = 5 Then
                XGrid1.GridView1.SetRowCellValue(X, Sutun, CStr(Deger))
            Else
                XGrid1.GridView1.SetRowCellValue(X, Sutun, CDbl(Deger))
            End If
        Next X
        XGrid1.GridView1.FocusedRowHandle = Satir
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Sutun)
        If Sor = True Then MKUTU("Paket stok kalemlerinde işlem yapılmadı.", "T", "Uyarı")
    End Sub

    Private Sub Miktar_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Miktar_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmmik"), Val(Miktar_Yay.Tag))
    End Sub

    Private Sub BrmFiyat_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrmFiyat_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmfiy"), Val(BrmFiyat_Yay.Tag))
    End Sub

    Private Sub Kdv_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Kdv_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "skdvo"), Val(Kdv_Yay.Tag))
    End Sub

    Private Sub Iskonto_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Iskonto_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sisko"), Val(Iskonto_Yay.Tag))
    End Sub

    Private Sub Aciklama_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Aciklama_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sack"), Val(Aciklama_Yay.Tag))
    End Sub

    ''' <summary>The list's menu items do what the list's buttons do: Ekle, Düzelt, İncele.</summary>
    Private Sub MenuItem33_Click(sender As Object, e As EventArgs) Handles MenuItem33.Click
        Button3.PerformClick()
    End Sub

    Private Sub MenuItem34_Click(sender As Object, e As EventArgs) Handles MenuItem34.Click
        Button4.PerformClick()
    End Sub

    Private Sub MenuItem35_Click(sender As Object, e As EventArgs) Handles MenuItem35.Click
        Button9.PerformClick()
    End Sub

    ''' <summary>Belgeyi Yedekle: the invoice shown is copied to the backup period, as the list's Belgeleri Yedekle does for the selected ones.</summary>
    Private Sub MenuItem17_Click(sender As Object, e As EventArgs) Handles MenuItem17.Click
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge yedeklenemez.", "T") : Exit Sub
        SORU("Bilgi", XBelgeYedekle.X_SATFAT_Belge_Yedekle(Val(K_ID.Text), Val(FTUR.Tag)), "T")
    End Sub

    ''' <summary>The VAT total opens the VAT withholding panel (KDV Tevkifatı Uygula).</summary>
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        MenuItem15.PerformClick()
    End Sub

    ''' <summary>Price list of the customer: FListe_Y picks one (Tag "1") or clears it (Tag "-1").</summary>
    Private Sub B_FLST_Click(sender As Object, e As EventArgs) Handles B_FLST.Click
        If Val(TextBox19.Tag) = 0 Then MKUTU("Cari Hesap Seçilmeden Fiyat Listesi Seçilemez.", "T", "Uyarı") : Exit Sub
        Dim F_B As New FListe_Y
        F_B.Cari_Id = Val(TextBox19.Tag)
        F_B.ShowDialog()
        If F_B.Tag = "1" Then L_FLISTE.Text = F_B.DGV1.X_NULA(F_B.DGV1.X_Secili_Satir(), "a_adi") : L_FLISTE.Tag = F_B.DGV1.X_NULN(F_B.DGV1.X_Secili_Satir(), "a_id")
        If F_B.Tag = "-1" Then L_FLISTE.Text = "" : L_FLISTE.Tag = 0
        F_B.Dispose()
    End Sub

    ''' <summary>The "..." beside the shipping address: a new address of the customer, then chosen.</summary>
    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        If Val(TextBox19.Tag) = 0 Then Exit Sub
        Dim YENIK As New CARI_ADRES_Y
        YENIK.Label1.Text = TextBox19.Text
        YENIK.Label1.Tag = TextBox19.Tag
        YENIK.Label2.Text = Label27.Text
        YENIK.ShowDialog()
        If YENIK.ID <> 0 Then
            ADRES_SEVK.Tag = YENIK.ID
            Cari_Adres(Val(TextBox19.Tag))
            Try
                ADRES_SEVK.SelectedValue = Val(ADRES_SEVK.Tag)
            Catch ex As Exception
            End Try
        End If
        YENIK.Dispose()
    End Sub

    Private Sub ADRES_SEVK_KeyDown(sender As Object, e As KeyEventArgs) Handles ADRES_SEVK.KeyDown
        If e.KeyCode = Keys.F3 Then Button44.PerformClick()
    End Sub

    ''' <summary>The list's address filter: one of the filter customer's addresses (Label87), or none.</summary>
    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click
        Label87.Tag = 0 : Label87.Text = ""
        If Val(TextBox14.Tag) <> 0 Then
            Dim F As New CARI_ADRES_Y
            F.Label1.Text = TextBox14.Text
            F.Label1.Tag = TextBox14.Tag
            F.Label2.Text = Label9.Text
            F.ShowDialog()
            If F.ID <> 0 Then Label87.Tag = F.ID : Label87.Text = F.ADI
            F.Dispose()
        End If
        TextBox14.Focus()
    End Sub

    ''' <summary>The invoice's customer fields (name, address lines, tax number and office) from a customer card.</summary>
    Private Sub Fatura_Cari_Yaz(ByVal KOD As String)
        Dim TT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi, a_fadres1, a_fadres2, a_vd, a_vn FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD)
        If TT.Rows.Count = 0 Then Exit Sub
        TextBox15.Text = Mid(NULA(TT, 0, "a_adi"), 1, 100)
        TextBox16.Text = Mid(NULA(TT, 0, "a_fadres1"), 1, 100)
        TextBox17.Text = Mid(NULA(TT, 0, "a_fadres2"), 1, 100)
        TextBox18.Text = Mid(NULA(TT, 0, "a_vn"), 1, 50)
        TextBox21.Text = Mid(NULA(TT, 0, "a_vd"), 1, 50)
    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim F As New CARI_Y
        F.ShowDialog()
        If F.KOD <> "" Then Fatura_Cari_Yaz(F.KOD)
        F.Dispose()
    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        TextBox15.Text = "" : TextBox16.Text = "" : TextBox17.Text = "" : TextBox18.Text = "" : TextBox21.Text = ""
    End Sub

    ''' <summary>Faturadan Al: the fields from the invoice's own customer.</summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        Fatura_Cari_Yaz(TextBox19.Text)
    End Sub

    ''' <summary>Kopyala: the invoice chosen in the list is copied into a new document (Evrak_Kopyala).</summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        If DGV1.X_RowCount = 0 Then SORU("Uyarı", "Kopyalanmak istenilen kayıt seçilmemiş", "T") : Exit Sub
        Dim frm As New Evrak_Kopyala
        frm.XTUR = NULN(DGV1, DGV1.X_Secili_Satir, "a_tur")
        frm.XID = NULN(DGV1, DGV1.X_Secili_Satir, "a_id")
        frm.WindowState = FormWindowState.Normal
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
    End Sub

    ''' <summary>Stok Hareketleri: the movements of the line's stock for this customer.</summary>
    Private Sub MenuItem12_Click(sender As Object, e As EventArgs) Handles MenuItem12.Click
        genel.F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
        genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        genel.F_STOKHRK.Cari_ID = Val(TextBox19.Tag)
        genel.F_STOKHRK.FTUR = Val(FTUR.Tag)
        genel.F_STOKHRK.Tarih = TextBox5.Text
        genel.F_STOKHRK.Visible = True
        genel.F_STOKHRK.HareketBulGetir()
    End Sub

    ''' <summary>Sorulan Ürünler: the enquiries about the line's stock.</summary>
    Private Sub MenuItem27_Click(sender As Object, e As EventArgs) Handles MenuItem27.Click
        genel.F_STOKSORULAN.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
        genel.F_STOKSORULAN.Stok_Kodu = NULA(XGrid1, XGrid1.X_Secili_Satir, "skod")
        genel.F_STOKSORULAN.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        genel.F_STOKSORULAN.Cari_ID = Val(TextBox19.Tag)
        genel.F_STOKSORULAN.FTUR = Val(FTUR.Tag)
        genel.F_STOKSORULAN.Tarih = TextBox5.Text
        genel.F_STOKSORULAN.Visible = True
        genel.F_STOKSORULAN.HareketBulGetir()
    End Sub

    ''' <summary>Seçilenlere Personel Ata: the person in ComboBox14 goes on every selected line, each line saved.</summary>
    Private Sub MenuItem26_Click(sender As Object, e As EventArgs) Handles MenuItem26.Click
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        For X As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(X).Selected = False OrElse NULA(XGrid1, X, "skod") = "" Then Continue For
            SW = True
            XGrid1.GridView1.SetRowCellValue(X, "per_id", Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))))
            XGrid1.GridView1.SetRowCellValue(X, "per_ad", Trim(Mid(ComboBox14.Text, 1, 200)))
            T_kalem_duzelt(X, 0, NULA(XGrid1, X, "skod"))
            SW = False
        Next
    End Sub

    ''' <summary>Fiyatları % Arttır / Eksilt: the selected lines' unit prices up or down by the rate asked, as MenuItem30 takes an increase back.</summary>
    Private Sub Fiyat_Yuzde(ByVal Yon As Integer)
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : TextBox9.Focus() : Exit Sub
        Dim FT_ As Double = Val(InputBox("Fiyatlar % kaç " & If(Yon > 0, "ARTIRILSIN", "EKSİLTİLSİN"), "Fiyat %"))
        If FT_ = 0 Then Exit Sub
        For X As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(X).Selected = False OrElse NULA(XGrid1, X, "skod") = "" Then Continue For
            SW = True : XGrid1.GridView1.SetRowCellValue(X, "sbrmfiy", NULD(XGrid1, X, "sbrmfiy") * (1 + Yon * FT_ / 100)) : SW = False
            SW = True : T_kalem_duzelt(X, 0, NULA(XGrid1, X, "skod")) : SW = False
        Next
        T_TOPLAM_HESAPLA()
    End Sub

    Private Sub MenuItem28_Click(sender As Object, e As EventArgs) Handles MenuItem28.Click
        Fiyat_Yuzde(1)
    End Sub

    Private Sub MenuItem29_Click(sender As Object, e As EventArgs) Handles MenuItem29.Click
        Fiyat_Yuzde(-1)
    End Sub

    ''' <summary>Currency of the invoice: its rate of the invoice date (1 for the local currency).</summary>
    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox23.SelectedIndexChanged
        Dim DOVIZ_ID As Long = CLng(Val(ComboBox23.SelectedValue & ""))
        If DOVIZ_ID = 0 Then
            Tsayi1.TextBox1.Text = "1"
        Else
            Tsayi1.TextBox1.Text = Kur_Getir(DOVIZ_ID, TextBox5.Text, "S")
        End If
        If Tsayi1.D_Deger = 0 Then Tsayi1.TextBox1.Text = "1"
    End Sub

    ''' <summary>The offers panel lists again when its kind (received/given) or its basis (stock/customer) changes.</summary>
    Private Sub Teklif_Secimi_Degisti(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox24.SelectedIndexChanged
        If GroupBox9.Visible AndAlso XGrid1.CurrentCell IsNot Nothing Then TEKLIF_BUL()
    End Sub

    ''' <summary>The orders panel lists again when its kind changes, or on Enter in its barcode box.</summary>
    Private Sub ComboBox21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox21.SelectedIndexChanged
        If GroupBox4.Visible AndAlso XGrid1.CurrentCell IsNot Nothing Then SIP_BUL()
    End Sub

    Private Sub TextBox31_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox31.KeyDown
        If e.KeyCode = Keys.Enter AndAlso XGrid1.CurrentCell IsNot Nothing Then SIP_BUL()
    End Sub

    ''' <summary>F3 on the list's dates opens the saved date filter of this form.</summary>
    Private Sub TbTarih_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TbTarih1.xEYAZ_KeyDown, TbTarih2.xEYAZ_KeyDown
        If e.KeyCode <> Keys.F3 Then Exit Sub
        Dim D As New A_FTARIH
        D.Form_Adi = Me.Name
        D.ShowDialog()
    End Sub

    ''' <summary>The customer code's link opens the customer's card.</summary>
    Private Sub Label29_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Label29.LinkClicked
        If TextBox19.Text = "" Then Exit Sub
        Dim C As New CARI
        C.CARI_Load(sender, e)
        C.S_Ekle_Click(sender, e)
        C.TextBox1.Text = TextBox19.Text
        C.B_BUL_Click(sender, e)
        C.Tag = "YAPMA"
        C.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        GroupBox7.Visible = False
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        GRP_DOku.Visible = False
    End Sub

    ''' <summary>Seri Lot Çıkışı: the lots the saved line's quantity goes out of (STOK_LOT_CIK), as on the sales waybill.</summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If NULN(XGrid1, XGrid1.Sec_Sat, "sid") = 0 Then Exit Sub
        Dim F_Lot_Giris As New STOK_LOT_CIK
        F_Lot_Giris.WindowState = FormWindowState.Normal
        F_Lot_Giris.StartPosition = FormStartPosition.CenterScreen
        F_Lot_Giris.L_Depo.Text = XGrid1.X_NULA(XGrid1.Sec_Sat, "a_ambar_adi")
        F_Lot_Giris.LOT_Depo_Cik = XGrid1.X_NULN(XGrid1.Sec_Sat, "a_ambar_id")
        F_Lot_Giris.LOT_Fis_Tur = Val(FTUR.Tag)
        F_Lot_Giris.LOT_Fis_Id = Val(K_ID.Text)
        F_Lot_Giris.LOT_Fis_Sira = XGrid1.X_NULN(XGrid1.Sec_Sat, "sira")
        F_Lot_Giris.LOT_Stok_Id = XGrid1.X_NULN(XGrid1.Sec_Sat, "sid")
        F_Lot_Giris.LOT_Stok_Kodu = XGrid1.X_NULA(XGrid1.Sec_Sat, "skod")
        F_Lot_Giris.LOT_Stok_Adi = XGrid1.X_NULA(XGrid1.Sec_Sat, "sadi")
        F_Lot_Giris.LOT_Stok_Miktar = XGrid1.X_NULD(XGrid1.Sec_Sat, "smik")
        F_Lot_Giris.DGV2.Focus()
        F_Lot_Giris.ShowDialog()
        XGrid1.Focus()
    End Sub

    ''' <summary>Fatura Kapat: the payments that close the saved invoice (FATURA_KAPAT), as the order's Tahsilat İşlemleri opens them.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge kapatılamaz.", "T") : TextBox7.Focus() : Exit Sub
        Dim K As New FATURA_KAPAT
        K.Fatura_Turu = Val(FTUR.Tag)
        K.Fatura_ID = Val(K_ID.Text)
        K.Fatura_CariId = Val(TextBox19.Tag)
        K.Fatura_SubeId = Val(CB_IS_SUBE.SelectedValue)
        K.Fatura_Tarihi = TextBox5.Text
        K.Fatura_Tutari = Val(V_SIL(Label5.Text))
        K.Yukle()
        K.ShowDialog()
    End Sub

    ''' <summary>Fiş İçerisinde Arama: the next line whose stock code or name holds the text asked is focused.</summary>
    Private Sub MenuItem16_Click(sender As Object, e As EventArgs) Handles MenuItem16.Click
        Dim TR As New Globalization.CultureInfo("tr-TR")
        Dim ARA As String = Trim(InputBox(Sozlukde_Bul("Aranacak stok kodu veya adı", L_LISAN), Sozlukde_Bul("Fiş İçerisinde Arama", L_LISAN))).ToUpper(TR)
        If ARA = "" OrElse XGrid1.Rows.Count = 0 Then Exit Sub
        Dim N As Integer = XGrid1.Rows.Count
        For K As Integer = 1 To N
            Dim X As Integer = (XGrid1.X_Secili_Satir + K) Mod N
            If (XGrid1.X_NULA(X, "skod") & " " & XGrid1.X_NULA(X, "sadi")).ToUpper(TR).Contains(ARA) Then
                XGrid1.GridView1.FocusedRowHandle = X
                XGrid1.Focus()
                Exit Sub
            End If
        Next
        SORU("Bilgi", Sozlukde_Bul("Aranan stok belgede yok.", L_LISAN), "T")
    End Sub

    ''' <summary>Enter on the list's find button goes to the list.</summary>
    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = ChrW(13) Then DGV1.Focus() : e.Handled = True
    End Sub

End Class
