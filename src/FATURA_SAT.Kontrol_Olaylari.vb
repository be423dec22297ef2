Imports eyaz
Imports eyaz.eyazdll4

' Buttons, menu items and boxes of the sales invoice, working as the
' same controls of its twin, the sales waybill (IRSALIYE_SAT), on the invoice's own fields.
Partial Public Class FATURA_SAT

    ''' <summary>
    ''' Copies Deger into one column of row Satir and of every row below it (IRSALIYE_SAT.Degeri_Yay):
    ''' Yer 1 to 5 selects quantity, unit price, VAT, discount or description; package lines are skipped.
    ''' </summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal Yer As Integer)
        ' an empty grid has no focused line (an invalid handle): nothing to spread
        If Satir < 0 Then Exit Sub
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

    ''' <summary>The orders panel lists again when its kind, its basis (stock/customer) or its state (waiting, closed, all) changes, as on the barcode invoice, or on Enter in its barcode box.</summary>
    Private Sub ComboBox21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox21.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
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

    '---------------------------------------------------------------- the list's report, linked waybills, lines to cards and orders

    ''' <summary>"Rapor" of the list's menu and the list's Rapor button: the report options (GroupBox8) over the list.</summary>
    Private Sub MenuItem36_Click(sender As Object, e As EventArgs) Handles MenuItem36.Click, Button19.Click
        If ComboBox17.SelectedIndex < 0 Then ComboBox17.SelectedIndex = 0
        GroupBox8.BringToFront()
        GroupBox8.Visible = True
        ComboBox17.Focus()
    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        GroupBox8.Visible = False
        DGV1.Focus()
    End Sub

    ''' <summary>
    ''' "Rapor": the invoices listed (DGV1) as a report, in the order chosen in ComboBox17; CheckBox3 leaves the retail
    ''' invoices (10) out; "Sadece Cari Miktar ve Tutarları" gives one line a customer: its invoice count and totals.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Dim DT As DataTable = TryCast(DGV1.DataSource, DataTable)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then SORU("Uyarı", "Raporlanacak fatura listelenmemiş.", "T") : Exit Sub
        Dim DV As New DataView(DT)
        If CheckBox3.Checked Then DV.RowFilter = "a_tur <> 10"
        DV.Sort = Choose(Math.Max(ComboBox17.SelectedIndex, 0) + 1, "a_tuttop DESC", "a_tuttop ASC", "a_bno ASC", "a_bno DESC", "c_kod ASC")
        Dim VERI As DataTable = DV.ToTable
        If ComboBox17.SelectedIndex = 4 Then
            VERI = New DataTable
            VERI.Columns.Add("c_kod", GetType(String)) : VERI.Columns.Add("c_adi", GetType(String))
            VERI.Columns.Add("adet", GetType(Integer)) : VERI.Columns.Add("a_kdvtop", GetType(Double)) : VERI.Columns.Add("a_tuttop", GetType(Double))
            For Each R As DataRowView In DV
                Dim S() As DataRow = VERI.Select("c_kod = '" & Replace(R("c_kod").ToString, "'", "''") & "'")
                Dim Y As DataRow = If(S.Length = 0, VERI.Rows.Add(R("c_kod").ToString, R("c_adi").ToString, 0, 0, 0), S(0))
                Y("adet") = CInt(Y("adet")) + 1
                Y("a_kdvtop") = CDbl(Y("a_kdvtop")) + Val(R("a_kdvtop").ToString)
                Y("a_tuttop") = CDbl(Y("a_tuttop")) + Val(R("a_tuttop").ToString)
            Next
        End If
        Dim F As New FR_Goster
        F.R_TUR = "DATA"
        F.R_DOSYA = "r_faturaliste.frx"
        F.R_VERI = VERI
        F.R_SQL = ""
        F.MdiParent = F_ANA
        F.Show()
        GroupBox8.Visible = False
    End Sub

    ''' <summary>"Bağlı İrsaliyeler": the waybills billed by the invoice chosen in the list (FATURA_IRS), as the invoice's own link shows them.</summary>
    Private Sub MenuItem37_Click(sender As Object, e As EventArgs) Handles MenuItem37.Click
        If DGV1.RowCount = 0 Then Exit Sub
        Dim S As Integer = DGV1.X_Secili_Satir
        Dim IRS As New FATURA_IRS
        IRS.A_ISLEMNO.Text = DGV1.X_NULA(S, "a_kod")
        IRS.A_ISLEMNO.Tag = DGV1.X_NULN(S, "a_id")
        IRS.A_BELGENO.Text = DGV1.X_NULA(S, "a_bno")
        IRS.A_TARIH.Text = DGV1.X_NULA(S, "a_tarih")
        IRS.A_CARIKOD.Text = DGV1.X_NULA(S, "c_kod")
        IRS.A_CARIKOD.Tag = DGV1.X_NULN(S, "c_id")
        IRS.A_CARIADI.Text = DGV1.X_NULA(S, "c_adi")
        IRS.FTUR.Tag = DGV1.X_NULN(S, "a_tur")
        IRS.FTUR.Text = DGV1.X_NULA(S, "Belge_Tur")
        IRS.ShowDialog()
    End Sub

    ''' <summary>"Stok Kart Fiyatlarını Güncelle": the selected lines' unit price becomes their stock card's sales price (the purchase invoice's twin sets the purchase price).</summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        If XGrid1.GridView1.SelectedRowsCount = 0 Then SORU("Uyarı", "Güncellenecek satırlar seçilmemiş.", "T") : Exit Sub
        If SORU("Dikkat", "Seçilen satırların fiyatları stok kartlarının satış fiyatı olacaktır. Devam edilsin mi?", "HE") = XL_Hayir Then Exit Sub
        Dim SAYI As Integer = 0
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sid") <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_sfiyat = @FIY WHERE a_id = @ID", "@FIY", XGrid1.X_NULD(i, "sfiyat"), "@ID", XGrid1.X_NULN(i, "sid"))
                SAYI += 1
            End If
        Next
        SORU("Bilgi", SAYI & " stok kartının satış fiyatı güncellendi.", "T")
    End Sub

    ''' <summary>
    ''' "Verilen Sipariş Oluştur": a given order (34) of the invoice's account with all its lines at their quantities,
    ''' prices, VAT and discounts, written as the purchase invoice's "Verilen Sipariş Oluştur" writes one.
    ''' </summary>
    Private Sub MenuItem42_Click(sender As Object, e As EventArgs) Handles MenuItem42.Click
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeden sipariş oluşturulamaz.", "T") : Exit Sub
        Dim TUR As Integer = 34
        Dim ID As Long = TSAY.MAX_FIS_SIP(TUR, 1, "")
        Dim Bugun As Date = Now.Date
        Dim T_Tutar, T_Kdv As Double
        Dim SIRA As Integer = 0
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipmas (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_kapat, a_cuser, a_cdate, a_ctime, a_bloke, a_kesin)" &
            " VALUES (@TUR, @ID, @KOD, @KOD, @ACK, @TARIH, @TARIH, @CARI, @DEPO, 0, 0, 0, 0, 0, @USER, @TARIH, @SAAT, 0, 0)",
            "@TUR", TUR, "@ID", ID, "@KOD", CStr(ID), "@ACK", FTUR.Text & " " & TextBox7.Text, "@TARIH", Bugun, "@CARI", CLng(Val(TextBox19.Tag)), "@DEPO", CLng(Val(TextBox12.Tag)),
            "@USER", CLng(Val(KUL.KOD)), "@SAAT", Now.ToString("HH:mm"))
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULN(i, "sid") = 0 Then Continue For
            SIRA += 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipdet (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)" &
                " VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @TARIH, @CARI, @STOK, @DEPO, @MIK, 0, @FIY, @KDV, @KDVTUT, @ISK, @ISKTUT, @TUTAR, @ACK, 0, 0, @BRM, @CRP, @BMIK, @BFIY)",
                "@TUR", TUR, "@ID", ID, "@SIRA", SIRA, "@TARIH", Bugun, "@CARI", CLng(Val(TextBox19.Tag)), "@STOK", XGrid1.X_NULN(i, "sid"),
                "@DEPO", XGrid1.X_NULN(i, "a_ambar_id"), "@MIK", XGrid1.X_NULD(i, "smik"), "@FIY", XGrid1.X_NULD(i, "sfiyat"), "@KDV", XGrid1.X_NULD(i, "skdvo"),
                "@KDVTUT", XGrid1.X_NULD(i, "tut_kdv"), "@ISK", XGrid1.X_NULD(i, "sisko"), "@ISKTUT", XGrid1.X_NULD(i, "tut_isk"), "@TUTAR", XGrid1.X_NULD(i, "tut_top"),
                "@ACK", XGrid1.X_NULA(i, "sack"), "@BRM", XGrid1.X_NULA(i, "sabirim"), "@CRP", XGrid1.X_NULD(i, "sbrmcarp"), "@BMIK", XGrid1.X_NULD(i, "sbrmmik"), "@BFIY", XGrid1.X_NULD(i, "sbrmfiy"))
            T_Tutar += XGrid1.X_NULD(i, "tut_top")
            T_Kdv += XGrid1.X_NULD(i, "tut_kdv")
        Next
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipmas SET a_kdvtop = @KDV, a_tuttop = @TUTAR WHERE a_tur = @TUR AND a_id = @ID",
            "@KDV", T_Kdv, "@TUTAR", T_Tutar, "@TUR", TUR, "@ID", ID)
        SORU("Bilgi", Sozlukde_Bul("Sipariş oluşturuldu. Sipariş No: ", L_LISAN) & ID, "T")
    End Sub

    ''' <summary>The right button opens the lines' menu (ContextMenu1) where it is pressed, as on the purchase invoice.</summary>
    Private Sub XGrid1_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        If e.Button = MouseButtons.Right Then ContextMenu1.Show(CType(XGrid1, Control), New Point(e.X, e.Y))
    End Sub

    ''' <summary>Lines tied to an order (a_sipdur 1, set by stok_fisi) are shown in their own colour.</summary>
    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        If Val(XGrid1.X_NULA(e.RowHandle, "a_sipdur")) = 1 Then e.Appearance.BackColor = Color.LightYellow
    End Sub

    '---------------------------------------------------------------- the lines' menu, the list's İncele and the orders panel's Aktar

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        HIZ_DETAYBILGI()
    End Sub

    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        HIZ_IRSALIYEBAGLA()
    End Sub

    ''' <summary>"Sipariş Bağlantıları": the orders and offers the invoice's lines came from, as the sales waybill opens them.</summary>
    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        Dim F As New SipTek_Baglanti
        F.GelenYer = "IRSALIYE"
        F.GelenIDD = Val(K_ID.Text)
        F.GelenTUR = Val(FTUR.Tag)
        F.Lbl_BelgeNo.Text = TextBox8.Text
        F.Lbl_Cari.Text = Label27.Text
        F.Lbl_IslemNo.Text = TextBox7.Text
        F.ShowDialog()
    End Sub

    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles MenuItem6.Click
        HIZ_TAKSITLISATIS()
    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        HIZ_SEC_SIL()
    End Sub

    ''' <summary>"İncele": the invoice chosen in the list opens as Düzelt opens it, read-only, as on the purchase invoice.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        belge_duzelt()
        Button7.Enabled = False
        BFis_Kaydet.Enabled = False
    End Sub

    ''' <summary>
    ''' "Aktar": the selected open order lines of this customer (XGrid2, listed by SIP_BUL) become lines of the invoice, each
    ''' value typed into its cell as a user does (the grid's change handler prices and saves it), and the orders close by what
    ''' was taken (sipbag), as the barcode invoice's Aktar does. The panel is hidden meanwhile, so that moving through the
    ''' cells does not list it again.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then SORU("Uyarı", "Onaylanmış Bir Belgeye Sipariş Aktarılamaz.", "T") : Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        Dim SECILEN As New List(Of Integer)
        For i As Integer = 0 To XGrid2.Rows.Count - 1
            If XGrid2.Rows(i).Selected AndAlso XGrid2.X_NULA(i, "ckod") = TextBox19.Text AndAlso XGrid2.X_NULD(i, "kalan") > 0 Then SECILEN.Add(i)
        Next
        GroupBox4.Visible = False
        For Each i As Integer In SECILEN
            If XGrid1.Rows.Count = 0 OrElse XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") <> 0 Then XGrid1.GridView1.AddNewRow()
            Dim S As Integer = XGrid1.Rows.Count - 1
            Hucreye_Yaz(S, "skod", XGrid2.X_NULA(i, "skod"))
            If XGrid1.X_NULN(S, "sid") = 0 Then Continue For
            Hucreye_Yaz(S, "skdvo", XGrid2.X_NULD(i, "a_kdv"))
            Hucreye_Yaz(S, "sisko", XGrid2.X_NULD(i, "a_isk"))
            ' The order's price is net; a retail invoice (10, 12) reads a typed price with its VAT (T_KALEM_HESAPLA "D").
            Hucreye_Yaz(S, "sbrmfiy", XGrid2.X_NULD(i, "a_brmfiy") * If(Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12, 1 + XGrid2.X_NULD(i, "a_kdv") / 100, 1))
            Hucreye_Yaz(S, "sbrmmik", XGrid2.X_NULD(i, "kalan"))
            genel.Siparis_Satiri_Bagla(XGrid2.X_NULN(i, "a_tur"), XGrid2.X_NULN(i, "a_id"), XGrid2.X_NULN(i, "a_sira"), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(S, "sira"), XGrid2.X_NULD(i, "kalan"))
            SW = True
            XGrid1.GridView1.SetRowCellValue(S, "a_sipdur", "1")
            SW = False
        Next
        GroupBox4.Visible = True
        SIP_BUL()
        XGrid1.Focus()
    End Sub

    Private Sub Hucreye_Yaz(ByVal Satir As Integer, ByVal Sutun As String, ByVal Deger As Object)
        XGrid1.GridView1.FocusedRowHandle = Satir
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Sutun)
        XGrid1.GridView1.SetRowCellValue(Satir, Sutun, Deger)
    End Sub

End Class
