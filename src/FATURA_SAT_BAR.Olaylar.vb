Imports eyaz
Imports eyaz.eyazdll4

' The start of the barcode sales invoice, which no piece held: the form's load and its new-document
' set-up, written after the sales invoice it copies (FATURA_SAT: STOK_ISLEM_Load, yeni_belge) with
' this form's own defaults: a retail sales invoice (type 10 of maxid SCFAT), the user's warehouse
' (KUL.ID_DEPO, which EVRAK_EKLE writes) and the barcode box as the place of entry.
Partial Public Class FATURA_SAT_BAR

    Private Sub FATURA_SAT_BAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        If Parametre(-1, "059") = "" Then BASAMAK = 14 Else BASAMAK = Val(Parametre(-1, "059"))
        Grid1_Yukle()
        Grid2_Olustur()
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Stok Kodu", L_LISAN))
        ComboBox1.SelectedIndex = 0
        dov_doldur(ComboBox23)
        FTUR.Tag = 10
        FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", 10)
        Lisan_Yukle("T-SET", Me)
        yeni_belge()
    End Sub

    ''' <summary>Empties the screen for a new invoice: today's date, the next process number, no customer and no lines.</summary>
    Sub yeni_belge()
        If KKON.Text <> X_YENI_KAYIT Then Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        K_ID.Tag = ""
        TextBox5.Text = DateTime.Now.ToShortDateString
        TextBox7.Text = ""
        TextBox7.Tag = ""
        TextBox9.Text = ""
        TextBox19.Text = ""
        TextBox19.Tag = ""
        Label27.Text = ""
        TextBox15.Text = "" : TextBox16.Text = "" : TextBox17.Text = "" : TextBox18.Text = "" : TextBox21.Text = ""
        Label5.Text = "" : Label12.Text = "" : Label17.Text = "" : Label34.Text = "" : Label51.Text = "" : Label76.Text = ""
        Label92.Text = "" : Label94.Text = "" : Label97.Text = ""
        KDVT_YUV.Text = "" : KDVT_OR.Text = "" : KDVT_TUT.Text = ""
        TextBox20.Text = ""
        TextBox20.Enabled = True
        TextBox19.Enabled = True
        TextBox7.ReadOnly = False
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        tablo.Rows.Clear()
        eb_sira = 1
        L_SATSAY.Text = Str(tablo.Rows.Count)
        ComboBox23.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", 0)
        Tsayi1.TextBox1.Text = "1"
        TextBox2.Text = "1"
        XGrid1.GridView1.OptionsBehavior.Editable = True
        stok_fisi(-1, -1)
        IslemNoGetir(0)
        T_TOPLAM_HESAPLA()
        TextBox1.Focus()
    End Sub

    '---------------------------------------------------------------- buttons

    ''' <summary>Yeni: a fresh invoice; an open one that was saved but not confirmed is asked about first.</summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True Then
            If SORU("Dikkat", "Belgeyi onaylamadınız. Ekranı temizlemek istiyormusunuz?", "HE") = XL_Hayir Then TextBox1.Focus() : Exit Sub
        End If
        yeni_belge()
    End Sub

    ''' <summary>F5 beside the process number: the next free number, when the box is empty.</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        If Trim(TextBox7.Text) = "" Then IslemNoGetir(0)
        TextBox1.Focus()
    End Sub

    ''' <summary>The "..." beside the customer code: the customer list, as F3 on the code box.</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        TextBox19.Focus()
        TextBox19_KeyDown(TextBox19, New KeyEventArgs(Keys.F3))
    End Sub

    ''' <summary>Kapat: the form has no list behind it, so closing it ends the sale screen (FormClosing sends its close here).</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True And Val(Parametre(-1, "088")) = 0 Then
            If SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox1.Focus() : Exit Sub
        End If
        Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
        genel.U_YONET.CIKART("Satış Faturası")
        Me.Dispose()
    End Sub

    '---------------------------------------------------------------- stock group update of the chosen lines

    ''' <summary>"Seçilenlerin Gruplarını Güncelle": the group 5 and 6 lists (an empty first choice), as the depot transfer fills them.</summary>
    Private Sub MenuItem43_Click(sender As Object, e As EventArgs) Handles MenuItem43.Click
        For Each G As KeyValuePair(Of ComboBox, String) In {New KeyValuePair(Of ComboBox, String)(C_grup5, "stokgrup5"), New KeyValuePair(Of ComboBox, String)(C_grup6, "stokgrup6")}
            Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM " & KUL.tfrm & G.Value & " ORDER BY a_adi")
            G.Key.Items.Clear()
            G.Key.Items.Add("")
            For i As Integer = 0 To DT.Rows.Count - 1
                G.Key.Items.Add(NULA(DT, i, "a_adi"))
            Next
            G.Key.SelectedIndex = 0
        Next
        S_GRP_GUN.Visible = True
        S_GRP_GUN.BringToFront()
    End Sub

    Private Sub B_grup_Kapat_Click(sender As Object, e As EventArgs) Handles B_grup_Kapat.Click
        S_GRP_GUN.Visible = False
    End Sub

    Private Sub B_grup5_Click(sender As Object, e As EventArgs) Handles B_grup5.Click
        Grup_Guncelle("a_grup5", C_grup5)
    End Sub

    Private Sub B_grup6_Click(sender As Object, e As EventArgs) Handles B_grup6.Click
        Grup_Guncelle("a_grup6", C_grup6)
    End Sub

    ''' <summary>Writes the chosen group into the stock cards of the selected lines.</summary>
    Private Sub Grup_Guncelle(ByVal Alan As String, ByVal CB As ComboBox)
        For Sat As Integer = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(Sat).Selected AndAlso XGrid1.X_NULN(Sat, "sid") <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & Alan & " = @GRUP WHERE a_id = @ID", "@GRUP", CB.Text, "@ID", XGrid1.X_NULN(Sat, "sid"))
            End If
        Next
        SORU("Bilgi", If(Alan = "a_grup5", "Grup 5", "Grup 6") & " Güncellemesi tamamlandı", "T")
        CB.Focus()
    End Sub

End Class
