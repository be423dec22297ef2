Imports eyaz.eyazdll4

' Members of the asked-products form that its other pieces call: the start
' of the form (the grids' columns from Xgrid1_yukle, Xgrid2_yukle, Xgrid3_yukle, the date range and
' the search kinds), the list of asked products (stoksoru) and FATURA_BUL, which keeps the stock
' movements window of SimpleButton1 on the focused row.
Partial Public Class STOK_SORULAN

    Private Sub STOK_SORULAN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Xgrid1_yukle()
        Xgrid2_yukle()
        Xgrid3_yukle()
        Ttextbox1.TextBox1.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        ' Button9 and TextBox6's F3 open a picker for the two code kinds.
        ara.Items.Clear()
        ara.Items.Add(Sozlukde_Bul("Stok Kodu", L_LISAN))
        ara.Items.Add(Sozlukde_Bul("Stok Adı", L_LISAN))
        ara.Items.Add(Sozlukde_Bul("Cari Kodu", L_LISAN))
        ara.Items.Add(Sozlukde_Bul("Soran Kişi", L_LISAN))
        ara.Items.Add(Sozlukde_Bul("Telefon", L_LISAN))
        ara.SelectedIndex = 0
        Button1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Lists the asked products dated in the range into XGrid1 (TABLO, which Button5 writes back),
    ''' narrowed by the search kind in ara and the text in TextBox6 when one is given.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SQL As String
        Dim PRM As New List(Of Object)
        SQL = "SELECT SORU.a_id, SORU.a_tarih, SORU.a_kod, SORU.a_adi, SORU.a_kisi, SORU.a_telefon, SORU.a_not, SORU.a_yayinevi,"
        SQL &= " SORU.a_durum, SORU.a_depo_id, DEPO.a_adi AS Depo_Adi, SORU.a_yazar, SORU.a_sip_id, SORU.a_adet, SORU.a_idep_id,"
        SQL &= " SORU.a_iadet, ISTEK.a_adi AS a_ambar_adi, SORU.a_istek_id"
        SQL &= " FROM " & KUL.tfrm & "stoksoru AS SORU"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS DEPO ON SORU.a_depo_id = DEPO.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS ISTEK ON SORU.a_idep_id = ISTEK.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS CARI ON SORU.a_cid = CARI.a_id"
        SQL &= " WHERE SORU.a_tarih >= @T1 AND SORU.a_tarih <= @T2"
        PRM.AddRange({"@T1", TTAR.TR2UK(Ttextbox1.TextBox1.Text), "@T2", TTAR.TR2UK(Ttextbox2.TextBox1.Text)})
        If Trim(TextBox6.Text) <> "" Then
            Select Case ara.Text
                Case Sozlukde_Bul("Stok Kodu", L_LISAN) : SQL &= " AND SORU.a_kod = @ARA"
                Case Sozlukde_Bul("Stok Adı", L_LISAN) : SQL &= " AND SORU.a_adi LIKE @ARA"
                Case Sozlukde_Bul("Cari Kodu", L_LISAN) : SQL &= " AND CARI.a_kod = @ARA"
                Case Sozlukde_Bul("Soran Kişi", L_LISAN) : SQL &= " AND SORU.a_kisi LIKE @ARA"
                Case Sozlukde_Bul("Telefon", L_LISAN) : SQL &= " AND SORU.a_telefon LIKE @ARA"
            End Select
            PRM.AddRange({"@ARA", If(ara.SelectedIndex = 0 OrElse ara.SelectedIndex = 2, Trim(TextBox6.Text), "%" & Trim(TextBox6.Text) & "%")})
        End If
        SQL &= " ORDER BY SORU.a_tarih DESC, SORU.a_id DESC"
        TABLO = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray)
        SW = True
        XGrid1.DataSource = TABLO
        SW = False
    End Sub

    ''' <summary>
    ''' Keeps the stock movements window that SimpleButton1 opens on the item of the focused row
    ''' (KOD), while that window is open.
    ''' </summary>
    Private Sub FATURA_BUL(ByVal KOD As String)
        If Not F_STOKHRK.Visible OrElse Trim(KOD) = "" Then Exit Sub
        F_STOKHRK.Stok_ID = CLng(Val(VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", KOD)))
        F_STOKHRK.Lbl_Stok.Text = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_adi", KOD)
        F_STOKHRK.HareketBulGetir()
    End Sub

    ''' <summary>Yeni: the entry boxes of an asked product are emptied for the next one.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBox2.Text = "" : TextBox5.Text = "" : TNsayi1.TextBox1.Text = "" : TextBox4.Text = ""
        TextBox7.Text = "" : TextBox7.Tag = "" : TextBox3.Text = "" : TTel1.TextBox1.Text = ""
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Kaydet (Enter on the customer code comes here): the asked product is written to stoksoru, dated today
    ''' in the user's depot: stock code TextBox2, name TextBox5, quantity TNsayi1, note TextBox4, the customer
    ''' (TextBox7, its name TextBox3 as the person who asked) and the phone; the list is read again.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Trim(TextBox2.Text) = "" And Trim(TextBox5.Text) = "" Then SORU("Uyarı", "Sorulan ürün girilmemiş.", "T") : TextBox2.Focus() : Exit Sub
        Dim ID As Long = Val(NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS a_id FROM " & KUL.tfrm & "stoksoru"), 0, "a_id")) + 1
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stoksoru (a_id, a_tarih, a_kod, a_adi, a_adet, a_not, a_cid, a_kisi, a_telefon, a_depo_id, a_durum)" &
            " VALUES (@ID, @TAR, @KOD, @ADI, @ADET, @NOT, @CID, @KISI, @TEL, @DEPO, N'')",
            "@ID", ID, "@TAR", Date.Today, "@KOD", Trim(TextBox2.Text), "@ADI", Trim(TextBox5.Text), "@ADET", TNsayi1.D_Deger, "@NOT", TextBox4.Text,
            "@CID", CLng(Val(TextBox7.Tag & "")), "@KISI", TextBox3.Text, "@TEL", TTel1.TextBox1.Text, "@DEPO", CLng(Val(KUL.ID_DEPO)))
        Button1_Click(sender, e)
        Button2_Click(sender, e)
    End Sub

End Class
