Imports eyaz.eyazdll4

''' <summary>
''' Tek Ürün Satış Faturası: a sales invoice of one stock. The invoice type (maxid entries of
''' BELGE_GRUBU), the date, the account, the warehouse, the stock (code or barcode) with its
''' amount, unit price and VAT are filled in; Kaydet writes the invoice with its line
''' (X_Fatura, stkcmas/stkcdet) and approves it (Fatura_Onayla): the amount goes out of the stock
''' and of the warehouse, and an invoice is booked to the account. IRSALIYE_TEK is the same window
''' for a sales waybill.
''' </summary>
Public Class FATURA_TEK
    ''' <summary>The maxid group of the document types offered: SCFAT sales invoices, SCIRS sales waybills.</summary>
    Protected BELGE_GRUBU As String = "SCFAT"
    Protected BASLIK As String = "Tek Ürün Satış Faturası"

    Private Sub FATURA_TEK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each window keeps its captions under its own name.
        Me.Name = Me.GetType.Name
        Me.Text = " " & BASLIK
        Try
            LCD_doldur(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = @GRUP ORDER BY a_adi", "@GRUP", BELGE_GRUBU), "a_id", "a_adi", ComboBox1)
            LCD_doldur(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_kod"), "a_id", "a_adi", ComboBox2)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        If KUL.ID_DEPO <> 0 Then ComboBox2.SelectedValue = CInt(KUL.ID_DEPO)
        TbTarih1.Deger_Ata(Now.Date)
        Temizle()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Temizle()
        TextBox3.Text = "" : TextBox3.Tag = 0 : L_STOK.Text = "" : L_STOK.Tag = ""
        TextBox4.Text = "1" : TextBox5.Text = "0" : TextBox6.Text = "0"
        Hesapla()
    End Sub

    Private Shared Function Sayi(ByVal T As TextBox) As Double
        Return Val(Replace(Trim(T.Text), ",", "."))
    End Function

    ''' <summary>The line total with VAT.</summary>
    Public Function Hesapla() As Double
        Dim Tutar As Double = Math.Round(Sayi(TextBox4) * Sayi(TextBox5), 2)
        Tutar += Math.Round(Tutar * Sayi(TextBox6) / 100, 2)
        L_TOPLAM.Text = Format(Tutar, "##,##0.00")
        Return Tutar
    End Function

    Private Sub Tutar_Degisti(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged
        Hesapla()
    End Sub

    ''' <summary>Finds the account with the code typed; False when there is none.</summary>
    Public Function Cari_Bul() As Boolean
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TextBox2.Text))
        TextBox2.Tag = If(DT.Rows.Count = 0, 0, CLng(NULN(DT, 0, "a_id")))
        L_CARI.Text = If(DT.Rows.Count = 0, "", NULA(DT, 0, "a_adi"))
        Return DT.Rows.Count > 0
    End Function

    ''' <summary>Finds the stock with the code or barcode typed and takes its unit, sale price and VAT; False when there is none.</summary>
    Public Function Stok_Bul() As Boolean
        Dim SB As New STOK_BILGI
        If Not SB.BUL(Trim(TextBox3.Text)) Then
            TextBox3.Tag = 0 : L_STOK.Text = ""
            Return False
        End If
        TextBox3.Tag = SB.SKART.S00_id
        L_STOK.Text = SB.SKART.S02_adi
        L_STOK.Tag = SB.SKART.S03_birim
        TextBox5.Text = SB.SKART.S06_sfiyat.ToString(Globalization.CultureInfo.InvariantCulture)
        TextBox6.Text = SB.SKART.S08_sakdvor.ToString(Globalization.CultureInfo.InvariantCulture)
        Hesapla()
        Return True
    End Function

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        e.Handled = True
        If Cari_Bul() Then TextBox3.Focus() Else B_CARI_Click(sender, e)
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If Asc(e.KeyChar) <> 13 Then Exit Sub
        e.Handled = True
        If Stok_Bul() Then TextBox4.Focus() Else B_STOK_Click(sender, e)
    End Sub

    Private Sub B_CARI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_CARI.Click
        Dim F As New CARI_Y
        F.ShowDialog()
        If F.KOD <> "" Then
            TextBox2.Text = F.KOD
            Cari_Bul()
        End If
        F.Dispose()
        TextBox2.Focus()
    End Sub

    Private Sub B_STOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_STOK.Click
        Dim F As New STOK_Y
        F.ShowDialog()
        If F.KOD <> "" Then
            TextBox3.Text = F.KOD
            Stok_Bul()
        End If
        F.Dispose()
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Writes the document of the filled fields: its header and one line, approved: the amount
    ''' taken out of the stock and the warehouse, an invoice booked to the account. Returns its id,
    ''' or 0 with the reason shown.
    ''' </summary>
    Public Function Kaydet() As Long
        Dim Tur As Long = CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
        Dim Depo As Long = CLng(Val(If(ComboBox2.SelectedValue, 0).ToString))
        Dim Stok As Long = CLng(Val(If(TextBox3.Tag, 0).ToString))
        Dim Cari As Long = CLng(Val(If(TextBox2.Tag, 0).ToString))
        Dim Miktar As Double = Sayi(TextBox4)
        If Tur = 0 Then SORU("Uyarı", "Belge türü seçilmemiş.", "T") : Return 0
        If Cari = 0 Then SORU("Uyarı", "Cari kart bulunamadı.", "T") : TextBox2.Focus() : Return 0
        If Stok = 0 Then SORU("Uyarı", "Stok kartı bulunamadı.", "T") : TextBox3.Focus() : Return 0
        If Miktar <= 0 Then SORU("Uyarı", "Miktar sıfır olamaz.", "T") : TextBox4.Focus() : Return 0
        If TbTarih1.TarihTr = "" Then SORU("Uyarı", "Tarih hatalı.", "T") : Return 0

        Dim FAT As New X_Fatura
        With FAT.Fatura_Baslik
            .Fatura_Turu = Tur
            .Evrak_Turu = Tur
            .Tarihi = TbTarih1.TarihTr
            .Vade_Tarihi = TbTarih1.TarihTr
            .Belge_Nosu = Trim(TextBox1.Text)
            .Cari_Id = Cari
            .Depo_Id = Depo
            .Sube_Id = KUL.ID_SUBE
            .Aciklaması = BASLIK
        End With
        Dim Satir As New X_Fatura.Veri_Detay With {.Stok_Id = Stok, .Depo_Id = Depo, .Satir_Islem_Birim_Miktari = Miktar,
                                                    .Satir_Islem_Birim_Fiyati = Sayi(TextBox5), .Satir_Kdv_Orani = Sayi(TextBox6),
                                                    .Satir_Islem_Birimi = If(L_STOK.Tag, "").ToString, .Satir_Birim_Carpani = 1}
        FAT.Fatura_Satir_Ekle(Satir)
        Dim ID As Long = FAT.Fatura_Ekle()
        If ID = 0 Then MKUTU(FAT.Hata_text, "T", "Hata") : Return 0
        If Not FAT.Fatura_Onayla() Then MKUTU(FAT.Hata_text, "T", "Hata")
        Return ID
    End Function

    Private Sub B_KAYIT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_KAYIT.Click
        Dim ID As Long = Kaydet()
        If ID = 0 Then Exit Sub
        SORU("Bilgi", Sozlukde_Bul("Kayıt Tamamlandı", L_LISAN) & " : " & ID, "T")
        TextBox1.Text = ""
        Temizle()
        TextBox3.Focus()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>The main menu counted the window as open (U_YONET.EKLE) under its title.</summary>
    Private Sub FATURA_TEK_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART(BASLIK)
    End Sub
End Class
