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

End Class
