Imports eyaz.eyazdll4

''' <summary>
''' Karşılıksız / İade / Protestolu Çek-Senet Tahsilatı: cash collected for a cheque or note card
''' (CS_Kart_Id) whose last transaction (CS_Islem_Id, on a slip of type CS_Mas_Tur) left it
''' bounced, returned or protested. Kaydet writes a cash collection voucher (29) of the chosen
''' box against the card's customer, posts both balances and records it on the card's history
''' (csislem, a_ngc_tur / a_ngc_id naming the voucher); the list shows what is collected so far.
''' </summary>
Public Class CEKSENTAH
    Public CS_Kart_Id As Long = 0
    Public CS_Islem_Id As Long = 0
    Public CS_Mas_Tur As Long = 0
    Private Cari_ID As Long = 0, Kart_Tutar As Double = 0

    Private Sub CEKSENTAH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim K As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT K.a_portno, K.a_borclu, K.a_vadetar, K.a_tutar, K.a_cid, C.a_kod, C.a_adi FROM " & KUL.tper & "cskart AS K" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON K.a_cid = C.a_id WHERE K.a_id = @ID", "@ID", CS_Kart_Id)
        Cari_ID = NULN(K, 0, "a_cid")
        Kart_Tutar = NULD(K, 0, "a_tutar")
        Label1.Text = "Portföy No : " & NULA(K, 0, "a_portno") & "   Borçlu : " & NULA(K, 0, "a_borclu") & "   Vade : " & NULA(K, 0, "a_vadetar")
        Label2.Text = "Cari : " & NULA(K, 0, "a_kod") & " " & NULA(K, 0, "a_adi") & "   Tutar : " & Format(Kart_Tutar, "##,##0.00")
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "kasa ORDER BY a_kod", "T", False, False, False)
        TbTarih1.TextBox1.Text = TTAR.TARIH
        Listele()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>The collections of the card so far; the rest to collect goes into the amount box.</summary>
    Private Sub Listele()
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT N.a_tarih, N.a_islemno, N.a_mebla, N.a_ack FROM " & KUL.tper & "csislem AS I" &
            " INNER JOIN " & KUL.tper & "nakitgc AS N ON N.a_tur = I.a_ngc_tur AND N.a_id = I.a_ngc_id WHERE I.a_kartid = @KART AND I.a_ngc_tur = 29 ORDER BY N.a_tarih",
            "@KART", CS_Kart_Id)
        Dim Tahsil As Double = 0
        For I As Integer = 0 To DT.Rows.Count - 1
            Tahsil += NULD(DT, I, "a_mebla")
        Next
        DGV1.DataSource = DT
        Label3.Text = "Tahsil Edilen : " & Format(Tahsil, "##,##0.00") & "   Kalan : " & Format(Kart_Tutar - Tahsil, "##,##0.00")
        TextBox1.Text = Format(Math.Max(Kart_Tutar - Tahsil, 0), "0.00")
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Tutar As Double = Val(V_SIL(TextBox1.Text))
        Dim Kasa As Long = CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
        If Cari_ID = 0 Then SORU("Uyarı", "Evrakın carisi bulunamadı.", "T") : Exit Sub
        If Kasa = 0 Then SORU("Uyarı", "Kasa seçilmemiş.", "T") : ComboBox1.Focus() : Exit Sub
        If Tutar <= 0 Then SORU("Uyarı", "Tutar girilmemiş.", "T") : TextBox1.Focus() : Exit Sub
        If TbTarih1.TarihTr = "" Then SORU("Uyarı", "Tarih hatalı.", "T") : TbTarih1.Focus() : Exit Sub
        Dim D As New XKasa_Dekontlari
        D.V01_Kasa_Id = Kasa
        D.V01_Cari_Id = Cari_ID
        D.V05_Tarihi = TbTarih1.TarihTr
        D.V06_Aciklama = If(Trim(TextBox2.Text) = "", "Çek / Senet Tahsilatı", TextBox2.Text)
        D.V07_Tutar = Tutar
        D.V08_IslemYeri = "CEKSENTAH"
        D.V09_YerTur = CS_Mas_Tur
        D.V10_YerId = CS_Kart_Id
        Dim Id As Long = D.Dekont_Ekle(29)
        If Id = 0 Then MKUTU(D.Hata_text, "T", "Hata") : Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "csislem (a_key, a_masid, a_bdetid, a_kartid, a_isturid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_ack, a_ngc_tur, a_ngc_id)" &
                " SELECT N'', a_masid, a_bdetid, a_kartid, a_isturid, a_durum, a_vadetar, a_tanzimtar, @USER, @TARIH, @ACK, 29, @NGC FROM " & KUL.tper & "csislem WHERE a_id = @ISLEM",
                "@USER", CLng(Val(KUL.KOD)), "@TARIH", Date.Now, "@ACK", D.V06_Aciklama, "@NGC", Id, "@ISLEM", CS_Islem_Id)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        TextBox2.Text = ""
        Listele()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
