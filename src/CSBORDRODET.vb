Imports eyaz.eyazdll4

''' <summary>
''' Bordro Çek Satırı: a cheque received on slip M_ID of type ISLTUR from customer C_ID. Kaydet
''' writes the line into the portfolio (bordrodetay, a_tipi Portföy, a_durum Portföyde) under the
''' next number of its type, credits the customer (nakitgc 23, linked back through a_yertur /
''' a_yerid), adds it to the slip total and starts the item's history; the window stays open
''' for the next item.
''' </summary>
Public Class CSBORDRODET
    Public ISLTUR As String = ""
    Public M_ID As Long = 0
    Public M_KOD As String = ""
    Public C_ID As Long = 0
    ''' <summary>What the account entry is written under (ÇEK GİRİŞİ / SENET GİRİŞİ).</summary>
    Public YER As String = ""
    ''' <summary>True for a note: the guarantor stands where a cheque has its bank, and there is no branch or account.</summary>
    Protected SENET As Boolean = False

    Private Sub CSBORDRODET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SENET Then
            Label4.Text = "Bordro Senet Satırı" : Me.Text = " " & Label4.Text
            Label5.Text = "Kefil"
            Label6.Visible = False : TextBox5.Visible = False
            Label7.Visible = False : TextBox6.Visible = False
        End If
        Temizle()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Temizle()
        For Each T As TextBox In {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8}
            T.Text = ""
        Next
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH
        TextBox1.Focus()
    End Sub

    Private Sub B_ODEYER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ODEYER.Click
        Dim FS As New ODEME_YERI
        FS.KOD = ""
        FS.ShowDialog()
        If FS.KOD <> "" Then TextBox7.Text = FS.KOD
        FS.Dispose()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Tutar As Double = Val(V_SIL(TextBox8.Text))
        Dim Id As Long
        If Trim(TextBox1.Text) = "" Then SORU("Uyarı", "Portföy no boş olamaz.", "T") : TextBox1.Focus() : Exit Sub
        If TbTarih1.TarihTr = "" Then SORU("Uyarı", "Vade tarihi hatalı.", "T") : TbTarih1.Focus() : Exit Sub
        If Tutar = 0 Then SORU("Uyarı", "Tutar girilmemiş.", "T") : TextBox8.Focus() : Exit Sub
        Try
            Id = CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_id) FROM " & KUL.tfrm & "bordrodetay WHERE a_tur = @TUR", "@TUR", ISLTUR), 0).ToString)) + 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "bordrodetay (a_tur, a_masterid, a_id, a_portno, a_serino, a_borclu, " & If(SENET, "a_kefil", "a_banka, a_sube, a_hesap") &
                ", a_odyeri, a_vadetar, a_tanzimtar, a_tutar, a_tipi, a_durum, a_kilit, a_cuser, a_cdate, a_ctime)" &
                " VALUES (@TUR, @MAS, @ID, @PNO, @SERI, @BORCLU, " & If(SENET, "@BANKA", "@BANKA, @SUBE, @HESAP") & ", @ODEYER, @VADE, @TANZIM, @TUTAR, N'Portföy', N'Portföyde', 0, @USER, @GUN, @SAAT)",
                "@TUR", ISLTUR, "@MAS", M_ID, "@ID", Id, "@PNO", Trim(TextBox1.Text), "@SERI", Trim(TextBox2.Text), "@BORCLU", Trim(TextBox3.Text),
                "@BANKA", Trim(TextBox4.Text), "@SUBE", Trim(TextBox5.Text), "@HESAP", Trim(TextBox6.Text), "@ODEYER", Trim(TextBox7.Text),
                "@VADE", Date.ParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture), "@TANZIM", If(TbTarih2.TarihTr = "", CObj(DBNull.Value), Date.ParseExact(TbTarih2.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)), "@TUTAR", Tutar,
                "@USER", CLng(Val(KUL.KOD)), "@GUN", Date.Today, "@SAAT", Now.ToShortTimeString)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        Dim TERS As New TERS_ISLEM
        TERS.T03_T_ID = C_ID
        TERS.T05_BELGE_NO = Trim(TextBox1.Text)
        TERS.T06_REF_ID = C_ID
        TERS.T07_TARIH = TTAR.TARIH
        TERS.T08_ACK = Trim(TextBox1.Text) & " Portföy Nolu " & M_KOD & " Bordro Nolu " & If(SENET, "Senet", "Çek") & " Girişi"
        TERS.T09_MEBLA = Tutar
        TERS.T10_YER = YER
        TERS.T14_VTARIH = TbTarih1.TarihTr
        If TERS.CARI_EKLE(23) Then
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "bordrodetay SET a_yertur = 23, a_yerid = @YERID WHERE a_tur = @TUR AND a_masterid = @MAS AND a_id = @ID",
                "@YERID", TERS.T00_TERS_ID, "@TUR", ISLTUR, "@MAS", M_ID, "@ID", Id)
            BG.cari_guncelle(C_ID, Tutar, "A+")
            BG.bordro_guncelle(ISLTUR, M_ID, Tutar, "+")
        End If
        Dim CEK_S As New Cek_Seyir
        CEK_S.C_TUR = ISLTUR : CEK_S.C_MASTERID = M_ID : CEK_S.C_ID = Id
        CEK_S.C_DURUM = "Portföyde" : CEK_S.C_TARIH = TTAR.TARIH
        CEK_S.C_ACIKLAMA = TERS.T08_ACK
        CEK_S.EKLE_cek_seyir()
        Temizle()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
