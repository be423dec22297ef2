' Loan entry screen. Listele fills DGV1 with the saved loans joined to their bank names. B_HESAPLA
' fills the in-memory Taksitler table that DGV2 shows and lets the user edit. B_KAYIT reads that
' table back to write the loan header, a cash movement, one detail row per instalment and the bank
' balance change. B_SIL undoes those writes using the bank id, amount and movement number stored
' on the header. Taksitler is the only state shared between calculating and saving, so Hesapla
' must run before Kaydet, and a successful save empties it.
Imports eyaz.eyazdll4

''' <summary>
''' Banka Kredi Kayıtları: a loan taken from a bank (bnk_kredimas) with its repayment plan
''' (bnk_kredidet, instalments a_sira 0, 1, ... with a_ba B), which the loan repayment screen
''' pays against (a_ba A, a_sira below 0) and the bank loan report reads. Hesapla lays out the
''' equal instalments (Kredi_Taksit's annuity with KKDF and BSMV), which may be changed before
''' Kaydet; the loan is credited to the bank's balance. Sil removes a loan with no repayment.
''' </summary>
Public Class Kredi
    ''' <summary>
    ''' Its columns are added once in Kredi_Load. Hesapla refills its rows, and Kaydet reads them
    ''' back, including any amounts the user changed in DGV2.
    ''' </summary>
    Private Taksitler As New DataTable

    Private Sub Kredi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "banka ORDER BY a_kod", "T", False, False, False)
        TbTarih1.TextBox1.Text = TTAR.TARIH
        ' The defaults are 12 instalments, with TextBox7 and TextBox8 passed to
        ' Kredi_Taksit_Hesapla after the rate and the count.
        TextBox6.Text = "12" : TextBox7.Text = "15" : TextBox8.Text = "5"
        Taksitler.Columns.Add("Sıra", GetType(Integer))
        Taksitler.Columns.Add("Vade Tarihi", GetType(Date))
        Taksitler.Columns.Add("Tutar", GetType(Double))
        DGV2.DataSource = Taksitler
        Listele()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Listele()
        Try
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT M.a_id, B.a_adi AS banka, M.a_tarih, M.a_islno, M.a_belno, M.a_aciklama, M.a_kreditutari, M.a_tutar" &
                " FROM " & KUL.tfrm & "bnk_kredimas AS M LEFT OUTER JOIN " & KUL.tfrm & "banka AS B ON M.a_bid = B.a_id ORDER BY M.a_tarih DESC, M.a_id DESC")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>Equal monthly instalments from the loan date on.</summary>
    Private Sub B_HESAPLA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_HESAPLA.Click
        Dim Ana As Double = Val(V_SIL(TextBox4.Text)), Faiz As Double = Val(V_SIL(TextBox5.Text))
        Dim Sayi As Integer = CInt(Val(TextBox6.Text))
        ' Val turns non-numeric text into 0, so a mistyped amount or count is refused here
        ' together with an empty date.
        If Ana <= 0 Or Sayi <= 0 Or TbTarih1.TarihTr = "" Then SORU("Uyarı", "Kredi tutarı, taksit sayısı ve tarih giriniz.", "T") : Exit Sub
        Dim Taksit As Double
        ' With zero interest the instalment is a plain division: 12000 over 12 gives 1000, and
        ' Kredi_Taksit is not used.
        If Faiz = 0 Then
            Taksit = Ana / Sayi
        Else
            Dim KT As New Kredi_Taksit
            Taksit = KT.Kredi_Taksit_Hesapla(Ana, Faiz, Sayi, Val(V_SIL(TextBox7.Text)), Val(V_SIL(TextBox8.Text)))
            KT.Dispose()
        End If
        Taksitler.Rows.Clear()
        For I As Integer = 0 To Sayi - 1
            Taksitler.Rows.Add(I, Date.ParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture).AddMonths(I + 1), kurus(Taksit, 2))
        Next
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        ' An empty combo gives SelectedValue Nothing, which falls back to 0 and is refused below.
        Dim Banka As Long = CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
        Dim Ana As Double = Val(V_SIL(TextBox4.Text))
        Dim Toplam As Double = 0, Id As Long
        ' Commits a cell still being edited in DGV2 so its amount is counted in Toplam.
        DGV2.EndEdit()
        If Banka = 0 Then SORU("Uyarı", "Banka seçilmemiş.", "T") : Exit Sub
        If Ana <= 0 Then SORU("Uyarı", "Kredi tutarı girilmemiş.", "T") : TextBox4.Focus() : Exit Sub
        If Taksitler.Rows.Count = 0 Then SORU("Uyarı", "Geri ödeme tablosu boş; önce Hesapla.", "T") : Exit Sub
        ' Toplam sums the plan as shown, edits included. It is stored as a_tutar, and Toplam minus
        ' Ana as the interest amount: 12 instalments of 1050 on 12000 give 600.
        For Each R As DataRow In Taksitler.Rows
            Toplam += CDbl(R("Tutar"))
        Next
        Try
            ' The new id is one above the largest; an empty table yields 0 here and so id 1.
            Id = CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_id) FROM " & KUL.tfrm & "bnk_kredimas"), 0).ToString)) + 1
            Dim Tarih As Date = Date.ParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
            ' This number becomes both the nakitgc a_id and bnk_kredimas.a_bnkid, which is how
            ' B_SIL finds the movement to delete.
            Dim Hareket As Long = TSAY.MAX_FIS_BANKA(85, 1)
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "bnk_kredimas (a_id, a_bid, a_tarih, a_islno, a_belno, a_aciklama, a_kreditutari, a_tutar, a_faizorani, a_faiztutari, a_vadeay, a_bnktur, a_bnkid)" &
                " VALUES (@ID, @BANKA, @TARIH, @ISLNO, @BELNO, @ACK, @KREDI, @TUTAR, @FAIZ, @FAIZTUT, @VADEAY, 85, @HAREKET)",
                "@ID", Id, "@BANKA", Banka, "@TARIH", Tarih, "@ISLNO", Trim(TextBox1.Text), "@BELNO", Trim(TextBox2.Text), "@ACK", TextBox3.Text,
                "@KREDI", Ana, "@TUTAR", Toplam, "@FAIZ", Val(V_SIL(TextBox5.Text)), "@FAIZTUT", Toplam - Ana, "@VADEAY", Taksitler.Rows.Count, "@HAREKET", Hareket)
            ' the loan comes into the bank as its movement 85 (Banka Kredi Kullanımı), as the repayments go out as 86
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid)" &
                " VALUES (85, @HAREKET, N'G', @BANKA, @ISLNO, @BELNO, 0, @TARIH, @ACK, @KREDI, N'BNKKRD', 85, @HAREKET)",
                "@HAREKET", Hareket, "@BANKA", Banka, "@ISLNO", Trim(TextBox1.Text), "@BELNO", Trim(TextBox2.Text), "@TARIH", Tarih, "@ACK", TextBox3.Text, "@KREDI", Ana)
            For Each R As DataRow In Taksitler.Rows
                ' Sıra is 0-based in a_sira but 1-based in the description: Sıra 0 is written as
                ' "1. Taksit".
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "bnk_kredidet (a_id, a_sira, a_ba, a_vtarih, a_aciklama, a_tutar) VALUES (@ID, @SIRA, N'B', @VADE, @ACK, @TUTAR)",
                    "@ID", Id, "@SIRA", R("Sıra"), "@VADE", R("Vade Tarihi"), "@ACK", (CInt(R("Sıra")) + 1) & ". Taksit", "@TUTAR", R("Tutar"))
            Next
            ' The balance rises by the principal only, as the movement's a_mebla does, not by the
            ' repayment total. B_SIL lowers it by the same a_kreditutari.
            BG.banka_guncelle(Banka, Ana, "B+")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            ' Leaving here keeps the inputs and the plan on screen; they are cleared only after
            ' every write has run.
            Exit Sub
        End Try
        Taksitler.Rows.Clear()
        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
        Listele()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim S As Integer = DGV1.X_Secili_Satir
        ' X_Secili_Satir below 0 means no row is selected.
        If S < 0 Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : Exit Sub
        Dim Id As Long = CLng(Val(DGV1.X_NULA(S, "a_id")))
        ' This check runs before the confirmation, so a repaid loan is refused without a prompt.
        If CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT COUNT(*) FROM " & KUL.tfrm & "bnk_kredidet WHERE a_id = @ID AND a_ba = N'A'", "@ID", Id), 0).ToString)) > 0 Then
            SORU("Uyarı", "Geri ödemesi yapılmış kredi silinemez.", "T") : Exit Sub
        End If
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            ' The header is read before anything is deleted, because its bank, principal and
            ' movement number are needed to undo the save.
            Dim M As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_bid, a_kreditutari, a_bnkid FROM " & KUL.tfrm & "bnk_kredimas WHERE a_id = @ID", "@ID", Id)
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nakitgc WHERE a_tur = 85 AND a_id = @HAREKET", "@HAREKET", NULN(M, 0, "a_bnkid"))
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "bnk_kredidet WHERE a_id = @ID", "@ID", Id)
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "bnk_kredimas WHERE a_id = @ID", "@ID", Id)
            BG.banka_guncelle(NULN(M, 0, "a_bid"), NULD(M, 0, "a_kreditutari"), "B-")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' Runs even after an error, so the grid shows whatever remains.
        Listele()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
