Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The handlers of the bank slips: Ekle / Düzelt open the slip panel (GroupBox1) for a new or the
''' chosen movement (Düzelt reads it through Button10, by type and number), Kapat goes back to the
''' list, the bank of the slip is picked by code or from the list (its currency goes to dtur), and
''' the counter account (Label12 names its kind) from its own list.
''' </summary>
Partial Public Class BANKA_ISLEM

    ''' <summary>The designer's constructor: the controls are made here, before Load reads them.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click, ToolStripMenuItem7.Click
        If ComboBox4.Items.Count = 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            Exit Sub
        End If
        Yenile("Button3")
        Ekran_yenile()
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        TabControl1.SelectedIndex = 1
        ComboBox4.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click, ToolStripMenuItem8.Click
        If DGV1.Rows.Count <= 0 Then Exit Sub
        Dim TUR As Long = NULN(DGV1, DGV1.X_Secili_Satir, "a_tur")
        Dim ISLEMNO As String = NULA(DGV1, DGV1.X_Secili_Satir, "a_islemno")
        If TUR = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End If
        ComboBox4.SelectedIndex = ComboBox4.FindStringExact(VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", TUR))
        TextBox7.Text = ISLEMNO
        Button10_Click(sender, e)
        Ekran_yenile_Hesap()
        TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Sil: the chosen slip is taken back as Button9 wrote it (its correction takes the old amount back the same way): the
    ''' bank's balance (unless blocked), the counter account's (cash box, customer, or the other bank of a transfer), the
    ''' counter account's movement and the invoice settlements on it go with the slip. Card sales and commissions (65, 66)
    ''' are written and removed through XBanka_Dekontlari. A movement that another module or another slip wrote is not
    ''' deleted here.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click, ToolStripMenuItem9.Click
        If DGV1.Rows.Count <= 0 Then Exit Sub
        Dim TUR As Long = NULN(DGV1, DGV1.X_Secili_Satir, "a_tur"), ID As Long = NULN(DGV1, DGV1.X_Secili_Satir, "a_id")
        Dim YER As String = "", HATA As String = ""
        If TUR = 0 Then SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T") : Exit Sub
        If Not Kayit_Silebilirmi(Me) Then Exit Sub
        Dim N As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_gc, a_banka_id, a_ref_id, a_mebla, a_bloke, a_yertur, a_yerid FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        If Not YER_KONTROL(TUR, ID, YER) Or (TUR <> 65 And TUR <> 66 And (NULN(N, 0, "a_yertur") <> TUR Or NULN(N, 0, "a_yerid") <> ID)) Then
            SORU("Uyarı", "Bu hareket başka bir işlemin hareketidir, buradan silinemez.", "T") : Exit Sub
        End If
        If genel.MuhasebeKontrol("nakitgc", TUR, ID, HATA, Sozlukde_Bul("Evrak Silinemez", L_LISAN)) Then MKUTU(HATA, "T", "Uyarı") : Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        If TUR = 65 Or TUR = 66 Then
            Dim BD As New XBanka_Dekontlari
            If Not BD.Dekont_Sil(TUR, ID) Then MKUTU(BD.Hata_text, "T", "Hata") : Exit Sub
        Else
            Dim G As Boolean = NULA(N, 0, "a_gc") = "G", TUTAR As Double = NULD(N, 0, "a_mebla"), REF As Long = NULN(N, 0, "a_ref_id")
            Dim ACIK As Boolean = NULN(N, 0, "a_bloke") = 0
            Select Case TUR
                Case 25, 26 : BG.kasa_guncelle(REF, TUTAR, If(G, "A-", "B-"))
                Case 27, 28, 74 : BG.cari_guncelle(REF, TUTAR, If(G, "A-", "B-"))
                Case 67, 68
                    ' a transfer moves both banks only when money goes out (C)
                    If G Then ACIK = False
                    If ACIK Then BG.banka_guncelle(REF, TUTAR, "B-")
            End Select
            If ACIK Then BG.banka_guncelle(NULN(N, 0, "a_banka_id"), TUTAR, If(G, "B-", "A-"))
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nakitgc WHERE a_yer = N'BANKA' AND a_yertur = @TUR AND a_yerid = @ID", "@TUR", TUR, "@ID", ID)
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "faturakapat WHERE a_etur = @TUR AND a_eid = @ID", "@TUR", TUR, "@ID", ID)
        End If
        HIZLI_BUL(0, 0)
    End Sub

    ''' <summary>
    ''' Ekran_yenile empties the counter account; an opened movement reads it again from its row, with the card sale's
    ''' group number (a_kkt_mas, which an edit deletes before it saves) and its collection state (Label28, as a save sets it).
    ''' </summary>
    Private Sub Ekran_yenile_Hesap()
        If KKON.Text <> X_ESKI_KAYIT Then Exit Sub
        Dim KOD As String = TextBox6.Text, ADI As String = Label13.Text
        Ekran_yenile()
        TextBox6.Text = KOD
        Label13.Text = ADI
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kkt_mas, a_bloke FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_id = @ID",
            "@TUR", Val(ComboBox4.SelectedValue & ""), "@ID", Val(K_ID.Text))
        a_kkt_mas.Text = NULN(DT, 0, "a_kkt_mas")
        Label28.Tag = NULN(DT, 0, "a_bloke")
        Label28.Text = If(NULN(DT, 0, "a_bloke") = 0, "Tahsil Edilmiş", "Tahsil Edilmemiş")
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        TabControl1.SelectedIndex = 0
        HIZLI_BUL(0, 0)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        Button4_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter : Button4_Click(sender, e)
            Case Keys.Insert : Button3_Click(sender, e)
        End Select
    End Sub

    '---------------------------------------------------------------- the bank of the slip
    ''' <summary>The bank with the code: its id in Txt_BnkKod.Tag, its name and its currency (dtur); an unknown code empties them.</summary>
    Private Sub Banka_Oku(ByVal KOD As String)
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT b.a_id, b.a_kod, b.a_adi, b.a_isldov, d.a_kod AS dov_kod FROM " & KUL.tfrm & "banka b" &
            " LEFT OUTER JOIN tbl_doviz d ON d.a_id = b.a_isldov WHERE b.a_kod = @KOD", "@KOD", KOD)
        If DT.Rows.Count = 0 Then
            Txt_BnkKod.Tag = ""
            Lbl_BnkAdi.Text = ""
            dtur.Tag = ""
            dtur.Text = ""
            Exit Sub
        End If
        Txt_BnkKod.Text = NULA(DT, 0, "a_kod")
        Txt_BnkKod.Tag = NULN(DT, 0, "a_id")
        Lbl_BnkAdi.Text = NULA(DT, 0, "a_adi")
        dtur.Tag = Val(NULA(DT, 0, "a_isldov"))
        dtur.Text = NULA(DT, 0, "dov_kod")
    End Sub

    Private Sub Btn_BnkY_Click(sender As Object, e As EventArgs) Handles Btn_BnkY.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("BANKA_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then Banka_Oku(FRM.KOD)
        FRM.Dispose()
        Txt_BnkKod.Focus()
    End Sub

    Private Sub Txt_BnkKod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txt_BnkKod.KeyDown
        If e.KeyCode = Keys.F3 Then Btn_BnkY_Click(sender, e)
        If e.KeyCode = Keys.Enter Then TbTarih5.Focus()
    End Sub

    Private Sub Txt_BnkKod_LostFocus(sender As Object, e As EventArgs) Handles Txt_BnkKod.LostFocus
        If Txt_BnkKod.Enabled Then Banka_Oku(Trim(Txt_BnkKod.Text))
    End Sub

    '---------------------------------------------------------------- the counter account
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim KOD As String = "", ADI As String = ""
        If Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
            Dim FRM As New CARI_Y
            FRM.ShowDialog()
            KOD = FRM.KOD : ADI = FRM.ADI
            FRM.Dispose()
        ElseIf Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Or Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
            Dim FRM As New A_YARDIM
            FRM.YUKLE(If(Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN), "KASA_Y", "BANKA_Y"))
            FRM.ShowDialog()
            KOD = FRM.KOD : ADI = FRM.ADI
            FRM.Dispose()
        End If
        If KOD <> "" Then
            TextBox6.Text = KOD
            Label13.Text = ADI
        End If
        TextBox6.Focus()
    End Sub

    ''' <summary>Single card payments and other bank cards take no instalments.</summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim TAKSITLI As Boolean = Not (ComboBox5.SelectedIndex = 0 Or ComboBox5.SelectedIndex = 2)
        Label25.Visible = TAKSITLI And ComboBox5.Visible
        ComboBox6.Visible = TAKSITLI And ComboBox5.Visible
    End Sub

    '---------------------------------------------------------------- the account of types 90 / 91
    ''' <summary>The accounting account of a bank money in / out slip: its id in TextBox12.Tag, its name in Label37.</summary>
    Private Sub Hesap_Oku(ByVal KOD As String)
        Dim HP As New sinifmuh
        If HP.F_HP_BUL(KOD) Then TextBox12.Text = HP.BILGI.a_02_kod
        TextBox12.Tag = HP.BILGI.a_01_id
        Label37.Text = HP.BILGI.a_03_adi
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim HPL As New A_YARDIM
        HPL.YUKLE("HPLAN_Y")
        HPL.ShowDialog()
        If HPL.KOD <> "" Then Hesap_Oku(HPL.KOD)
        HPL.Dispose()
        TextBox12.Focus()
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        Hesap_Oku(Trim(TextBox12.Text))
    End Sub

    '---------------------------------------------------------------- the list's menu: due date
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        If e.Button = MouseButtons.Right Then CMS3.Show(DGV1, New Point(e.X, e.Y))
    End Sub

    ''' <summary>Vade Tarihi Güncelle: the panel takes the new due date of the chosen movements (Güncelle writes it, Vazgeç closes).</summary>
    Private Sub VadeTarihiGüncelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VadeTarihiGüncelleToolStripMenuItem.Click
        If DGV1.Rows.Count = 0 Then Exit Sub
        TbTarih1.TextBox1.Text = TTAR.KTAR(NULA(DGV1, DGV1.X_Secili_Satir, "a_vtarih"))
        Panel6.Visible = True
        Panel6.BringToFront()
        TbTarih1.Focus()
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        For i As Integer = 0 To DGV1.Rows.Count - 1
            If DGV1.GridView1.IsRowSelected(i) Then
                SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "nakitgc SET a_vtarih = @VTAR WHERE a_tur = @TUR AND a_id = @ID",
                                              "@VTAR", CDate(TbTarih1.TextBox1.Text), "@TUR", NULN(DGV1, i, "a_tur"), "@ID", NULN(DGV1, i, "a_id"))
            End If
        Next
        Panel6.Visible = False
        HIZLI_BUL(0, 0)
    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        Panel6.Visible = False
    End Sub

    '---------------------------------------------------------------- list, prints and integration
    ''' <summary>Filtre Genişlet, + ve -: liste süzgeci paneli hareket özel kodlarını (CB_OHK1-6) da gösterecek kadar açılır ya da kapanır.</summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        Panel2.Height = If(CheckBox3.Checked, CB_OHK3.Bottom + 6, 153)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        CheckBox3.Checked = True
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        CheckBox3.Checked = False
    End Sub

    ''' <summary>Kullanıcı bir özel kod ya da masraf merkezi süzgecini değiştirince liste yenilenir (Bul gibi).</summary>
    Private Sub CB_OHK_Degisti(sender As Object, e As EventArgs) Handles CB_OHK1.SelectedValueChanged, CB_OHK2.SelectedIndexChanged, CB_OHK3.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, _
            CB_OHK4.SelectedIndexChanged, CB_OHK5.SelectedIndexChanged, CB_OHK6.SelectedIndexChanged
        If DirectCast(sender, ComboBox).Focused Then HIZLI_BUL(0, 0)
    End Sub

    ''' <summary>Listede seçili satırlar (a_tur, a_id).</summary>
    Private Function Secili_Hareketler() As List(Of Long())
        Dim L As New List(Of Long())
        For i As Integer = 0 To DGV1.X_RowCount - 1
            If DGV1.GridView1.IsRowSelected(i) Then L.Add({NULN(DGV1, i, "a_tur"), NULN(DGV1, i, "a_id")})
        Next
        Return L
    End Function

    ''' <summary>Seçilenlerin Tahsil Durumunu Değiştir: tahsil edilmiş hareket tahsil edilmemişe, edilmemiş edilmişe döner (a_bloke).</summary>
    Private Sub B_BLOKE_Click(sender As Object, e As EventArgs) Handles B_BLOKE.Click
        Dim L As List(Of Long()) = Secili_Hareketler()
        If L.Count = 0 Then Exit Sub
        If MKUTU("Seçilen Hareketlerin Tahsil Durumu Değiştirilecektir. Devam Etmek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        For Each H As Long() In L
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "nakitgc SET a_bloke = CASE WHEN ISNULL(a_bloke, 0) = 0 THEN 1 ELSE 0 END WHERE a_tur = @TUR AND a_id = @ID", "@TUR", H(0), "@ID", H(1))
        Next
        HIZLI_BUL(0, 0)
    End Sub

    ''' <summary>Yedekle: seçili hareketler yedek veritabanına kopyalanır (Fisi_Yedekle); her birinin sonucu bildirilir.</summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim L As List(Of Long()) = Secili_Hareketler()
        If L.Count = 0 Then Exit Sub
        Dim SONUC As New List(Of String)
        For Each H As Long() In L
            SONUC.Add(H(0) & "/" & H(1) & " : " & Fisi_Yedekle(H(0), H(1)))
        Next
        MKUTU(String.Join(vbCrLf, SONUC), "T", "Bilgi")
        HIZLI_BUL(0, 0)
    End Sub

    ''' <summary>Makbuz ve Muhasebe Fişi Yazdır: yazdırma şekli menüsü (nokta vuruşlu / grafik) düğmenin altında.</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        CMS1.Show(SimpleButton3, New Point(0, SimpleButton3.Height))
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        CMS2.Show(SimpleButton6, New Point(0, SimpleButton6.Height))
    End Sub

    ''' <summary>Açık banka fişinin türü ve numarası; kaydedilmemişse 0.</summary>
    Private Function Fis_Tur() As Long
        Return Val(ComboBox4.SelectedValue & "")
    End Function

    ''' <summary>Makbuz, nokta vuruşlu: fişin matbu formu.</summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        If KKON.Text <> X_ESKI_KAYIT Then MKUTU("Henüz Kaydedilmemiş Kayıt Yazdırılamaz.", "T", "Uyarı") : Exit Sub
        Dim MT As New sinifmatbu
        MT.YAZDIR(Fis_Tur(), Val(K_ID.Text), "yaz.bat")
    End Sub

    ''' <summary>Makbuz, grafik: fişin satırı rapor görüntüleyicide.</summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        If KKON.Text <> X_ESKI_KAYIT Then MKUTU("Henüz Kaydedilmemiş Kayıt Yazdırılamaz.", "T", "Uyarı") : Exit Sub
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT N.a_tur, N.a_id, N.a_islemno, N.a_belgeno, N.a_tarih, N.a_vtarih, N.a_ack, N.a_gc, N.a_mebla, B.a_kod AS banka_kod, B.a_adi AS banka_adi," &
            " C.a_kod AS cari_kod, C.a_adi AS cari_adi FROM " & KUL.tper & "nakitgc AS N LEFT OUTER JOIN " & KUL.tfrm & "banka AS B ON N.a_banka_id = B.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON N.a_cari_id = C.a_id WHERE N.a_tur = @TUR AND N.a_id = @ID", "@TUR", Fis_Tur(), "@ID", Val(K_ID.Text))
        Rapor_Goster("r_bankamakbuz.frx", DT)
    End Sub

    Private Sub Rapor_Goster(ByVal DOSYA As String, ByVal VERI As DataTable)
        VERI.TableName = "VERI"
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = DOSYA
        FR.R_VERI = VERI
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()
    End Sub

    ''' <summary>Fişin entegrasyonla yazılan muhasebe fişi (mf_tur / mf_id); yoksa uyarılır ve boş tablo döner.</summary>
    Private Function Muhasebe_Fisi() As DataTable
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT mf_tur, mf_id FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_id = @ID AND mf_tur <> 0 AND mf_id <> 0", "@TUR", Fis_Tur(), "@ID", Val(K_ID.Text))
        If DT.Rows.Count = 0 Then MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı")
        Return DT
    End Function

    ''' <summary>Muhasebe fişi, nokta vuruşlu.</summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Dim DT As DataTable = Muhasebe_Fisi()
        If DT.Rows.Count = 0 Then Exit Sub
        Dim MT As New sinifmatbu
        MT.YAZDIR(NULN(DT, 0, "mf_tur"), NULN(DT, 0, "mf_id"), "yaz.bat")
    End Sub

    ''' <summary>Muhasebe fişi, grafik: fişin satırları hesaplarıyla rapor görüntüleyicide (MUHFIS'in Grafik Yazdır'ı gibi).</summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Dim DT As DataTable = Muhasebe_Fisi()
        If DT.Rows.Count = 0 Then Exit Sub
        Rapor_Goster("r_muhfis.frx", SqlServer.Veritabani.Tablo(B_SQL, "SELECT d.a_tur, d.a_id, d.a_sirano AS sirano, h.a_kod AS skod, h.a_adi AS sadi, d.a_ack AS sack, d.a_bno AS sbno," &
            " d.a_btarih AS starih, d.a_borc AS sborc, d.a_alacak AS salacak FROM " & KUL.tper & "muhdet d LEFT OUTER JOIN " & KUL.tfrm & "muhpln h ON d.a_kod = h.a_id" &
            " WHERE d.a_tur = @TUR AND d.a_id = @ID ORDER BY d.a_sirano", "@TUR", NULN(DT, 0, "mf_tur"), "@ID", NULN(DT, 0, "mf_id")))
    End Sub

    ''' <summary>Muhasebeleştir: entegrasyon ekranı banka işlemleri listelenmiş olarak açılır (CEKSENBOMAS'ın Muhasebeleştir'i gibi).</summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        If KKON.Text <> X_ESKI_KAYIT Then MKUTU("Henüz Kaydedilmemiş Kayıt Muhasebeleştirilemez.", "T", "Uyarı") : Exit Sub
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_id = @ID AND mf_id <> 0", "@TUR", Fis_Tur(), "@ID", Val(K_ID.Text)).Rows.Count <> 0 Then
            MKUTU("Evrak Zaten Muhasebeleştirilmiştir..", "T", "Uyarı") : Exit Sub
        End If
        Dim FRMN As New MUH_ENTEGRE
        FRMN.GELEN_YER = "BANKA"
        FRMN.GELEN_TUR = CInt(Fis_Tur())
        FRMN.GELEN_IDD = CLng(Val(K_ID.Text))
        FRMN.MdiParent = F_ANA
        FRMN.Show()
        FRMN.ComboBox6.Text = Sozlukde_Bul("Banka İşlemleri", L_LISAN)
        FRMN.SimpleButton1.PerformClick()
    End Sub

    ''' <summary>Link: hareket özel kodlarının tanımları.</summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim F As New A_HKODLARI
        F.MdiParent = F_ANA
        F.Show()
    End Sub

    '---------------------------------------------------------------- the voucher's boxes
    ''' <summary>Tutar ve işlem tarihi: Enter sıradaki kutuya geçer; tutar yalnız sayı alır.</summary>
    Private Sub TNsayi1_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TNsayi1.xEYAZ_KeyDown, TbTarih5.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
    End Sub

    Private Sub TNsayi1_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TNsayi1.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then Exit Sub
        If filtre_s(TNsayi1.TextBox1, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>Kart tahsilatında işlem tarihi değişince tahsil tarihi bankanın hesaba geçirme gününe göre denetlenir.</summary>
    Private Sub TbTarih5_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TbTarih5.xEYAZ_LostFocus
        If TbTarih2.Visible Then TbTarih2.TextBox1.Text = Vade_Tahsil_TarihiKontrol(TbTarih2.TextBox1.Text)
    End Sub

    ''' <summary>Banka kodu elle değişince önceki bankanın kimliği ve adı bırakılır; kutudan çıkınca yeniden okunur.</summary>
    Private Sub Txt_BnkKod_TextChanged(sender As Object, e As EventArgs) Handles Txt_BnkKod.TextChanged
        If Not Txt_BnkKod.Focused Then Exit Sub
        Txt_BnkKod.Tag = ""
        Lbl_BnkAdi.Text = ""
    End Sub
End Class
