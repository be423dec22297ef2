Imports eyaz.eyazdll4

''' <summary>
''' Quick opening of a stock card: code, barcode, name, type, unit, prices and VAT rates. A
''' document that does not find a typed code or barcode opens it with both boxes filled and looks
''' the code up again once it closes. Opened from the menu (LKAPAT "1") it stays open after each
''' card for the next one; opened from a document it closes once the card is saved.
''' </summary>
Public Class STOK_A

    Private Sub STOK_A_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As DataTable
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(XL_MALZEME)
        ComboBox1.Items.Add(XL_MAMUL)
        ComboBox1.Items.Add(XL_Y_MAMUL)
        ComboBox1.Items.Add(XL_HAMMADDE)
        ComboBox1.Items.Add(XL_HIZMET)
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Clear()
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM " & KUL.tfrm & "stokbrm ORDER BY a_adi")
            For I As Integer = 0 To DT.Rows.Count - 1
                ComboBox2.Items.Add(NULA(DT, I, "a_adi"))
            Next
        Catch ex As Exception
        End Try
        If ComboBox2.Items.Count > 0 Then ComboBox2.SelectedIndex = 0
        TextBox4.Text = "0" : TextBox5.Text = "0"
        TextBox6.Text = "0" : TextBox7.Text = "0"
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub STOK_A_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If TextBox1.Text = "" Then TextBox1.Focus() Else TextBox3.Focus()
    End Sub

    ''' <summary>True when a stock card already holds the value in the column.</summary>
    Private Function Var_Mi(ByVal Kolon As String, ByVal Deger As String) As Boolean
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "stok WHERE " & Kolon & " = @DEGER", "@DEGER", Deger)
        Return DT.Rows.Count > 0
    End Function

    Private Sub XKAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XKAYIT.Click
        Dim MXID As Long = 0
        Dim SQL As String = ""
        TextBox1.Text = Trim(TextBox1.Text)
        TextBox2.Text = Trim(TextBox2.Text)
        If TextBox1.Text = "" Then SORU("Uyarı", "Stok Kodu Boş Geçilemez", "T") : TextBox1.Focus() : Exit Sub
        If Trim(TextBox3.Text) = "" Then SORU("Uyarı", "Stok Adı Boş Geçilemez", "T") : TextBox3.Focus() : Exit Sub
        If VT_BILGI("tbl_user", "a_id", "a_sekler", Val(KUL.KOD)) <> XL_Evet Then SORU("Uyarı", "Stok kartı ekleme yetkiniz yok.", "T") : Exit Sub
        Try
            If Var_Mi("a_kod", TextBox1.Text) Then SORU("Uyarı", "Kod tekrarı ", "T") : TextBox1.Focus() : Exit Sub
            If TextBox2.Text <> "" AndAlso Var_Mi("a_barkod", TextBox2.Text) Then SORU("Uyarı", "Barkod tekrarı ", "T") : TextBox2.Focus() : Exit Sub
            MXID = TSAY.MAX_Stok(1)
            SQL = "INSERT INTO " & KUL.tfrm & "stok (a_id, a_kod, a_adi, a_barkod, a_tur, a_birim, a_afiyat, a_sfiyat, a_alkdvor, a_sakdvor, a_reftip,"
            SQL &= " a_giren, a_cikan, a_kalan, a_akpas, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            SQL &= " VALUES (@ID, @KOD, @ADI, @BARKOD, @TUR, @BIRIM, @AFIYAT, @SFIYAT, @AKDV, @SKDV, @REFTIP,"
            SQL &= " 0, 0, 0, @AKPAS, @KUL, @TARIH, @SAAT, @KUL, @TARIH, @SAAT)"
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@ID", MXID, "@KOD", TextBox1.Text, "@ADI", Trim(TextBox3.Text),
                "@BARKOD", TextBox2.Text, "@TUR", ComboBox1.Text, "@BIRIM", Trim(ComboBox2.Text),
                "@AFIYAT", Val(V_SIL(TextBox4.Text)), "@SFIYAT", Val(V_SIL(TextBox5.Text)),
                "@AKDV", Val(V_SIL(TextBox6.Text)), "@SKDV", Val(V_SIL(TextBox7.Text)), "@REFTIP", "S", "@AKPAS", XL_Aktif,
                "@KUL", CLng(Val(KUL.KOD)), "@TARIH", Date.Now.Date, "@SAAT", Date.Now.ToShortTimeString)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        If LKAPAT.Text = "1" Then
            TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = ""
            TextBox4.Text = "0" : TextBox5.Text = "0"
            TextBox1.Focus()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    ''' <summary>Enter walks to the next box; on the last it saves.</summary>
    Private Sub Kutu_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, ComboBox1.KeyPress, ComboBox2.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If sender Is TextBox7 Then XKAYIT_Click(sender, e) Else Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
End Class
