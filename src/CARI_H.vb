' A quick dialog for opening a customer card. The caller may fill TextBox1 with a code, shows the
' dialog modally and reads SONUC after it closes. XKAYIT checks the code and the name, refuses a
' code that already exists and takes the next id from TSAY.MAX_Cari. It then inserts a record with
' zero balance and active status. Any database error is shown, and the dialog stays open with
' SONUC at 0.
Imports eyaz.eyazdll4

''' <summary>
''' Quick opening of an account card: a document that does not find a typed account code opens
''' it with the code filled in. SONUC hands back the new account's id, or 0 when nothing was
''' saved.
''' </summary>
Public Class CARI_H
    ''' <summary>
    ''' SONUC is 0 unless an insert succeeded; Load resets it, so a reused instance starts clean.
    ''' </summary>
    Public SONUC As Int64 = 0

    Private Sub CARI_H_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SONUC = 0
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub CARI_H_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When a code is already given, focus starts at the name box.
        If TextBox1.Text = "" Then TextBox1.Focus() Else TextBox2.Focus()
    End Sub

    Private Sub XKAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XKAYIT.Click
        Dim MXID As Long = 0
        Dim SQL As String = ""
        Dim DT As DataTable
        TextBox1.Text = Trim(TextBox1.Text)
        ' The code is trimmed in place, so the code that is checked for duplicates is the same
        ' code that is stored. For example, " C01 " becomes "C01".
        If TextBox1.Text = "" Then SORU("Uyarı", "Cari Kodu Boş Geçilemez", "T") : TextBox1.Focus() : Exit Sub
        If Trim(TextBox2.Text) = "" Then SORU("Uyarı", "Cari Adı Boş Geçilemez", "T") : TextBox2.Focus() : Exit Sub
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", TextBox1.Text)
            If DT.Rows.Count > 0 Then SORU("Uyarı", "Kod tekrarı ", "T") : TextBox1.Focus() : Exit Sub
            ' The id is taken before the insert. If the insert fails, the Catch leaves without
            ' setting SONUC.
            MXID = TSAY.MAX_Cari(1)
            SQL = "INSERT INTO " & KUL.tfrm & "cari (a_id, a_kod, a_adi, a_ftel, a_fgsm, a_fadres1, a_fsehir, a_vd, a_vn,"
            SQL &= " a_bakiye, a_bakiyetur, a_akpas, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            SQL &= " VALUES (@ID, @KOD, @ADI, @TEL, @GSM, @ADRES, @SEHIR, @VD, @VN,"
            ' The creating and modifying user, date and time get the same values.
            SQL &= " 0, N'', @AKPAS, @KUL, @TARIH, @SAAT, @KUL, @TARIH, @SAAT)"
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@ID", MXID, "@KOD", TextBox1.Text, "@ADI", Trim(TextBox2.Text),
                "@TEL", Trim(TextBox3.Text), "@GSM", Trim(TextBox4.Text), "@ADRES", Trim(TextBox5.Text), "@SEHIR", Trim(TextBox6.Text),
                "@VD", Trim(TextBox7.Text), "@VN", Trim(TextBox8.Text), "@AKPAS", XL_Aktif,
                "@KUL", CLng(Val(KUL.KOD)), "@TARIH", Date.Now.Date, "@SAAT", Date.Now.ToShortTimeString)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        SONUC = MXID
        Me.Close()
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        SONUC = 0
        Me.Close()
    End Sub

    ''' <summary>Enter walks to the next box; on the last it saves.</summary>
    Private Sub Kutu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter in TextBox8 saves the record. TextBox5 is not in the Handles list, so Enter
            ' there keeps the box's own behaviour.
            If sender Is TextBox8 Then XKAYIT_Click(sender, e) Else Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
End Class
