' Records one self-employment receipt for a customer from the amount, the VAT rate and the
' withholding rate entered. Cari_Bul turns the typed code into Cari_ID and fills the name label.
' Hesapla works out VAT, withholding and the amount to be paid, both for the label and for saving.
' B_KAYIT_Click checks the account, document number, amount, financial period and account rules,
' then inserts the smm row. It posts the payable amount through TERS_ISLEM and updates the balance
' only when that posting succeeds.
Imports eyaz.eyazdll4

''' <summary>
''' Serbest Meslek Makbuzu: one self-employment receipt for a customer, written as the batch
''' receipt screen (SMM_TOP) writes each of its receipts: the smm row (type 61) with its VAT and
''' income-tax withholding, the customer ledger entry (TERS_ISLEM) and the customer's balance.
''' </summary>
Public Class SMMB
    Private Const SMM_TUR As Long = 61
    ''' <summary>
    ''' 0 means no account was found; Cari_Bul sets it, and it is reset after each save.
    ''' </summary>
    Private Cari_ID As Long = 0

    Private Sub SMMB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TbTarih1.TextBox1.Text = TTAR.TARIH
        ' The default VAT rate is 18 and the withholding rate is 20; both can be edited.
        TextBox3.Text = "18"
        TextBox4.Text = "20"
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Cari_Bul()
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(T_CARI.Text))
        Cari_ID = NULN(DT, 0, "a_id")
        L_CARI.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub T_CARI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T_CARI.KeyDown
        If e.KeyCode = Keys.Enter Then Cari_Bul()
        If e.KeyCode = Keys.F3 Then B_ARA.PerformClick()
    End Sub

    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("CARI_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            T_CARI.Text = FRM.KOD
            Cari_Bul()
        End If
        FRM.Dispose()
    End Sub

    ''' <summary>Gross amount, VAT and withholding as the batch screen works them out; Label2 shows the net to be paid.</summary>
    Private Sub Hesapla(ByRef Mebla As Double, ByRef Kdv As Double, ByRef Gvs As Double)
        Mebla = Val(V_SIL(TextBox2.Text))
        ' Each amount is rounded to 2 decimals through kurus. Example: 1000 at 18 and 20 gives VAT
        ' 180, withholding 200 and 980 to be paid.
        Kdv = kurus(Mebla / 100 * Val(TextBox3.Text), 2)
        Gvs = kurus(Mebla / 100 * Val(TextBox4.Text), 2)
        Label2.Text = "KDV : " & Format(Kdv, "##,##0.00") & "   Stopaj : " & Format(Gvs, "##,##0.00") & "   Ödenecek : " & Format(Mebla - Gvs + Kdv, "##,##0.00")
    End Sub

    Private Sub Tutar_Degisti(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged
        ' Only the label is wanted here; the ByRef results go into temporary values.
        Hesapla(0, 0, 0)
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Mebla, Kdv, Gvs As Double
        Dim Id As Long
        Dim IslemNo As String
        ' The account is looked up again so Cari_ID matches the code now typed, even if Enter was
        ' never pressed.
        Cari_Bul()
        If Cari_ID = 0 Then SORU("Uyarı", "Cari hesap bulunamadı.", "T") : T_CARI.Focus() : Exit Sub
        If Trim(TextBox1.Text) = "" Then SORU("Uyarı", "Belge nosu boş olamaz.", "T") : TextBox1.Focus() : Exit Sub
        Hesapla(Mebla, Kdv, Gvs)
        If Mebla = 0 Then SORU("Uyarı", "Tutar girilmemiş.", "T") : TextBox2.Focus() : Exit Sub
        ' Each document number is checked against every smm row.
        If Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & "smm WHERE a_belgeno = @BNO", "@BNO", Trim(TextBox1.Text)).Rows.Count <> 0 Then
            SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If MaliDonemKontrolPrm = 1 Then
            If MaliDonemKontrol(TbTarih1.TextBox1.Text) = False Then Exit Sub
        End If
        If CariIslemKontrol(Cari_ID, SMM_TUR) = False Then Exit Sub
        Dim Yekun As Double = Mebla - Gvs + Kdv
        Id = TSAY.MAX_FIS_SMM(SMM_TUR, 1)
        ' Example: id 42 gives the transaction number 0000000042.
        IslemNo = Id.ToString.PadLeft(10, "0"c)
        Try
            ' For 1000 at 18 and 20: a_toplam is 1180 (amount plus VAT), a_net is 800 (amount less
            ' withholding) and a_yekun is 980.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "smm (a_id, a_tur, a_islemno, a_belgeno, a_cid, a_tarih, a_ack, a_mebla, a_ykdv, a_ygvs, a_kdv, a_toplam, a_gvs, a_yekun, a_net, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)" &
                " VALUES (@ID, @TUR, @ISLNO, @BNO, @CARI, @TARIH, @ACK, @MEBLA, @YKDV, @YGVS, @KDV, @TOPLAM, @GVS, @YEKUN, @NET, @USER, @GUN, @SAAT, @USER, @GUN, @SAAT)",
                "@ID", Id, "@TUR", SMM_TUR, "@ISLNO", IslemNo, "@BNO", Trim(TextBox1.Text), "@CARI", Cari_ID, "@TARIH", Date.ParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture), "@ACK", TextBox5.Text,
                "@MEBLA", Mebla, "@YKDV", Val(TextBox3.Text), "@YGVS", Val(TextBox4.Text), "@KDV", Kdv, "@TOPLAM", Mebla + Kdv, "@GVS", Gvs, "@YEKUN", Yekun, "@NET", Mebla - Gvs,
                "@USER", CLng(Val(KUL.KOD)), "@GUN", Date.Today, "@SAAT", Now.ToShortTimeString)
        Catch ex As Exception
            ' When the insert fails, nothing is posted to the ledger.
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        Dim TERS As New TERS_ISLEM
        TERS.T03_T_ID = Cari_ID
        TERS.T04_ISLEM_NO = IslemNo
        TERS.T05_BELGE_NO = Trim(TextBox1.Text)
        TERS.T06_REF_ID = Cari_ID
        TERS.T07_TARIH = TbTarih1.TextBox1.Text
        TERS.T09_MEBLA = Yekun
        TERS.T10_YER = "SMM"
        TERS.T11_YER_ID = Id.ToString
        TERS.T12_YER_TUR = SMM_TUR
        ' The ledger entry carries the payable amount; the balance changes only when EKLE returns
        ' True.
        If TERS.EKLE(SMM_TUR) = True Then BG.cari_guncelle(Cari_ID, Yekun, "B" + "+")
        SORU("Bilgi", "Serbest meslek makbuzu kaydedildi.", "T")
        ' The rates and the date stay set for the next receipt.
        T_CARI.Text = "" : L_CARI.Text = "" : TextBox1.Text = "" : TextBox2.Text = "" : TextBox5.Text = ""
        Cari_ID = 0
        T_CARI.Focus()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>The main menu counted the window as open (U_YONET.EKLE) under its title.</summary>
    Private Sub SMMB_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART("Serbest Meslek Makbuzu")
    End Sub
End Class
