' Edits the rows and formula terms of one income-statement header, then calculates them. Every row
' and term carries the header id from KKON.Tag as a_mid. The list tab opens or deletes a header.
' GroupBox1 edits one row, holding its id in K_ID and its type in LBL_TUR. Terms are attached to a
' saved row and shown in XGrid5. Saving, editing, adding or deleting rows, printing and
' calculating all exit while Val(KKON.Tag) is 0, so the header must be saved or opened first.
' Calculation fills a_caridon in three passes: account rows from ledger detail, then group rows
' from account rows, then formula rows from their terms.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_karzar2

    ''' <summary>Listede seçili gelir tablosunu açar ("Düzelt"), rapor_bilanco2'nin Button4'ü gibi.</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' SAT is the a_id of the selected list row. It is passed as a parameter rather than
        ' concatenated into the SQL.
        Dim SAT As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        Dim TMP As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_btarih, a_starih FROM " & KUL.tfrm & "malitablomas WHERE a_id = @ID", "@ID", SAT)
        ' The header is read back first, so a missing row stops the method before KKON or the
        ' boxes are touched.
        If TMP.Rows.Count = 0 Then MKUTU("Düzeltilmek İstenilen Kayıt Bulunamadı", "T", "Uyarı") : Exit Sub
        ' Tag must be set before goster runs, because goster takes a_mid from Tag and checks Text
        ' to choose the saved-record branch.
        KKON.Tag = SAT
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        TextBox2.Text = NULA(TMP, 0, "a_adi")
        TbTarih1.TextBox1.Text = NULA(TMP, 0, "a_btarih")
        TbTarih2.TextBox1.Text = NULA(TMP, 0, "a_starih")
        goster()
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
    End Sub

    ''' <summary>Listede seçili gelir tablosunu satırları ve formülleriyle siler ("Sil").</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' SAT is 0 when no row is selected, and nothing is deleted.
        Dim SAT As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        If SAT = 0 Then Exit Sub
        If MKUTU("Seçilen Gelir Tablosu Silinecektir. Devam Etmek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' Terms and rows are removed for the whole header by a_mid, and only then the header
        ' itself.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "maliformul WHERE a_mid = @MID", "@MID", SAT)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "malitablo WHERE a_mid = @MID", "@MID", SAT)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "malitablomas WHERE a_id = @MID", "@MID", SAT)
        ' The search is run again with the current text, so the deleted header drops out of
        ' XGrid1.
        Button2.PerformClick()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    ''' <summary>"Geri Dön": listeye döner ve aramayı yeniler.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Unlike the other tab switches, TAB_IZIN stays True through the refresh as well.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        Button2.PerformClick()
        TAB_IZIN = False
    End Sub

    Private Sub BT_PnKapat_Click(sender As Object, e As EventArgs) Handles BT_PnKapat.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>Satır türüne göre hesap ya da formül paneli (rapor_bilanco2 gibi).</summary>
    Private Sub CB_Tur_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Tur.SelectedIndexChanged
        ' Following the order filled in Load, index 1 is Hesap and index 2 is Formül. Grup and
        ' Açıklama show neither panel.
        Pnl_Hesap.Visible = (CB_Tur.SelectedIndex = 1)
        Pnl_Formul.Visible = (CB_Tur.SelectedIndex = 2)
        If CB_Tur.SelectedIndex = 2 Then
            Pnl_Formul.Location = New Point(6, 115)
            ' The panel fills the box below y=115. For example, a 600x500 box gives a 585x344
            ' panel.
            Pnl_Formul.Size = New Size(GroupBox1.Size.Width - 15, GroupBox1.Size.Height - 156)
            Tmetin3.Metin.Text = "" : Tmetin3.Metin.Tag = "" : Label10.Text = ""
            ' An empty K_ID gives Val 0, so an unsaved row shows no terms.
            formul_goster(Val(LBL_TUR.Text), Val(K_ID.Text))
        End If
    End Sub

    ''' <summary>Formül satırının terimleri (maliformul, a_islid satır kodu) XGrid5'e.</summary>
    Sub formul_goster(ByVal TUR As Integer, ByVal IDD As Long)
        ' The inner join matches each term's a_islid to the row with that a_kod in the same header
        ' and type, which supplies the shown code and name. A term with no matching row is not
        ' listed.
        XGrid5.DataSource = SqlServer.Veritabani.Tablo(B_SQL,
            "SELECT T.a_kod, F.a_isltur, F.a_sira, T.a_adi FROM " & KUL.tfrm & "maliformul AS F INNER JOIN " & KUL.tfrm & "malitablo AS T" &
            " ON F.a_tur = T.a_tur AND F.a_islid = T.a_kod AND F.a_mid = T.a_mid WHERE F.a_tur = @TUR AND F.a_id = @ID AND F.a_mid = @MID ORDER BY F.a_sira",
            "@TUR", TUR, "@ID", IDD, "@MID", Val(KKON.Tag))
    End Sub

    ''' <summary>Kutudaki satırı kaydeder: üst kodu (01.1 için 01) olmalı, kod tekrarlanamaz; yeni satır ya da düzeltme.</summary>
    Private Sub BT_DetKaydet_Click(sender As Object, e As EventArgs) Handles BT_DetKaydet.Click
        ' MID is the header, TUR the row type and KOD the trimmed row code.
        Dim MID As Long = Val(KKON.Tag), TUR As Integer = Val(LBL_TUR.Text), KOD As String = Trim(TM_BKod.Metin.Text)
        If MID = 0 Then Exit Sub
        If KOD = "" Then SORU("Uyarı", "Kod hanesini boş bırakamazsınız.", "T") : TM_BKod.Focus() : Exit Sub
        If Trim(TM_BAdi.Metin.Text) = "" Then SORU("Uyarı", "İsim boş bırakamazsınız.", "T") : TM_BAdi.Focus() : Exit Sub
        Dim SQL_SEC As String = "SELECT a_id FROM " & KUL.tfrm & "malitablo WHERE a_tur = @TUR AND a_mid = @MID AND a_kod = @KOD"
        If KOD.Contains(".") Then
            ' The parent code is everything before the last dot. For example, "01.1.3" needs
            ' "01.1" to exist in the same header and type. Codes without a dot skip this check.
            Dim UST As String = KOD.Substring(0, KOD.LastIndexOf("."c))
            If SqlServer.Veritabani.Tablo(B_SQL, SQL_SEC, "@TUR", TUR, "@MID", MID, "@KOD", UST).Rows.Count = 0 Then MKUTU("Üst Hesap Bulunamadı", "T", "Uyarı") : Exit Sub
        End If
        ' The row's own id is excluded, so re-saving an unchanged code passes. For a new row K_ID
        ' is empty, and Val gives 0.
        If SqlServer.Veritabani.Tablo(B_SQL, SQL_SEC & " AND a_id <> @ID", "@TUR", TUR, "@MID", MID, "@KOD", KOD, "@ID", Val(K_ID.Text)).Rows.Count <> 0 Then
            SORU("Uyarı", "Kod tekrarı ", "T") : TM_BKod.Focus() : Exit Sub
        End If
        ' Açıklama stores a single space as both type and tip. Other types store the combo text,
        ' which comes from Sozlukde_Bul. The calculation filters on the literal texts Hesap, Grup
        ' and Formül.
        Dim HESTUR As String = If(CB_Tur.SelectedIndex = 3, " ", CB_Tur.Text)
        Dim HESTIP As String = If(CB_Tur.SelectedIndex = 3, " ", CB_HTip.Text)
        ' Val reads the typed account code as a number. "600.01" gives 600.01, which CLng rounds
        ' to 600. A hidden account panel stores 0.
        Dim HESID As Long = If(Pnl_Hesap.Visible, CLng(Val(TM_HKod.Metin.Text)), 0)
        Dim SONUC As Integer
        If Val(K_ID.Text) = 0 Then
            ' A new row starts with both totals at 0 and a_formul as a single space. Its id comes
            ' from TSAY.MAX_malitablo(1).
            SONUC = SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "malitablo (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)" &
                " VALUES (@MID, @ID, @TUR, @KOD, @ADI, 0, 0, @HTUR, @HTIP, @HESID, N' ')",
                "@MID", MID, "@ID", TSAY.MAX_malitablo(1), "@TUR", TUR, "@KOD", KOD, "@ADI", TM_BAdi.Metin.Text, "@HTUR", HESTUR, "@HTIP", HESTIP, "@HESID", HESID)
        Else
            ' The update is keyed on id, header and type together, and it leaves a_ondon and
            ' a_caridon untouched.
            SONUC = SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "malitablo SET a_kod = @KOD, a_adi = @ADI, a_hestur = @HTUR, a_hestip = @HTIP, a_hesid = @HESID" &
                " WHERE a_id = @ID AND a_mid = @MID AND a_tur = @TUR",
                "@KOD", KOD, "@ADI", TM_BAdi.Metin.Text, "@HTUR", HESTUR, "@HTIP", HESTIP, "@HESID", HESID, "@ID", Val(K_ID.Text), "@MID", MID, "@TUR", TUR)
        End If
        ' SONUC is the affected-row count, so an update that matched nothing also reports failure.
        If SONUC > 0 Then
            goster()
            GroupBox1.Visible = False
        Else
            MKUTU("Kayıt Eklenemedi", "T", "Uyarı")
        End If
    End Sub

    ''' <summary>Satırı düzeltmek için kutuya getirir (rapor_bilanco2'nin XGrid2 çift tıkı gibi).</summary>
    Private Sub XGrid2_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid2.XGrid_DoubleClick
        If Val(KKON.Tag) = 0 Then Exit Sub
        ' Only type 1 rows of the open header are loaded.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_tur, a_kod, a_adi, a_hestur, a_hestip, a_hesid FROM " & KUL.tfrm & "malitablo WHERE a_tur = 1 AND a_id = @ID AND a_mid = @MID",
            "@ID", NULN(XGrid2, XGrid2.X_Secili_Satir, "a_id"), "@MID", Val(KKON.Tag))
        ' The grid is reloaded so the row that could not be found disappears from it.
        If DT.Rows.Count = 0 Then MKUTU("Düzeltimek İstenilen Kayıt Bulunamadı", "T", "Uyarı") : goster() : Exit Sub
        ' The box is cleared first so the previous row's account and formula fields do not carry
        ' over.
        Detay_Temizle()
        K_ID.Text = NULN(DT, 0, "a_id")
        LBL_TUR.Text = NULN(DT, 0, "a_tur")
        TM_BKod.Metin.Text = NULA(DT, 0, "a_kod")
        TM_BAdi.Metin.Text = NULA(DT, 0, "a_adi")
        ' A stored type not in the list, such as the single space saved for Açıklama, gives -1 and
        ' selects index 3. Setting the index fires CB_Tur_SelectedIndexChanged, which reads
        ' LBL_TUR and K_ID, so those must already be filled.
        Dim I As Integer = CB_Tur.FindStringExact(NULA(DT, 0, "a_hestur"))
        CB_Tur.SelectedIndex = If(I < 0, 3, I)
        I = CB_HTip.FindStringExact(NULA(DT, 0, "a_hestip"))
        ' An unmatched tip leaves the previous CB_HTip selection in place.
        If I >= 0 Then CB_HTip.SelectedIndex = I
        If NULN(DT, 0, "a_hesid") <> 0 Then
            ' a_hesid is looked up by its text form in muhpln.a_kod. For example, 600 is looked up
            ' as "600".
            Dim HES As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", CStr(NULN(DT, 0, "a_hesid")))
            TM_HKod.Metin.Text = NULA(HES, 0, "a_kod")
            TM_HKod.Metin.Tag = NULN(HES, 0, "a_id")
            Lbl_hesapAdi.Text = NULA(HES, 0, "a_adi")
        End If
        GroupBox1.Visible = True
    End Sub

    ''' <summary>Satır kutusunu yeni satır için boşaltır.</summary>
    Private Sub Detay_Temizle()
        ' LBL_TUR "1" makes new rows type 1, matching the a_tur = 1 filters in goster and the
        ' calculation.
        K_ID.Text = "" : LBL_TUR.Text = "1"
        TM_BKod.Metin.Text = "" : TM_BAdi.Metin.Text = ""
        TM_HKod.Metin.Text = "" : TM_HKod.Metin.Tag = "" : Lbl_hesapAdi.Text = ""
        Tmetin3.Metin.Text = "" : Tmetin3.Metin.Tag = "" : Label10.Text = ""
        XGrid5.DataSource = Nothing
        ' This fires the selection handler with index 0, which hides both panels and loads no
        ' terms.
        CB_Tur.SelectedIndex = 0
    End Sub

    Private Sub EkleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EkleToolStripMenuItem.Click
        If Val(KKON.Tag) = 0 Then Exit Sub
        Detay_Temizle()
        GroupBox1.Visible = True
        TM_BKod.Focus()
    End Sub

    Private Sub DüzeltToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DüzeltToolStripMenuItem.Click
        ' XGrid2 is passed as the sender to reuse the double-click path.
        XGrid2_XGrid_DoubleClick(XGrid2, e)
    End Sub

    ''' <summary>Seçili satırı formülleriyle siler; alt satırı (kodu "KOD." ile başlayan) olan satır silinmez.</summary>
    Private Sub SilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SilToolStripMenuItem.Click
        Dim MID As Long = Val(KKON.Tag)
        Dim ID As Long = NULN(XGrid2, XGrid2.X_Secili_Satir, "a_id"), KOD As String = NULA(XGrid2, XGrid2.X_Secili_Satir, "a_kod")
        If MID = 0 Or ID = 0 Then Exit Sub
        If MKUTU("Seçilen Hesap Satırını Silmek İstiyormusunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' The pattern is the code plus ".%", so "01" finds "01.1" but not "010".
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "malitablo WHERE a_mid = @MID AND a_kod LIKE @KOD", "@MID", MID, "@KOD", KOD & ".%").Rows.Count <> 0 Then
            MKUTU("Detay Satırları Olan Hesap Bilgisi Silinemez", "T", "Uyarı") : Exit Sub
        End If
        ' The row is deleted first, then the terms it owns as a formula, matched by a_id.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "malitablo WHERE a_id = @ID AND a_mid = @MID", "@ID", ID, "@MID", MID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "maliformul WHERE a_id = @ID AND a_mid = @MID", "@ID", ID, "@MID", MID)
        goster()
    End Sub

    Private Sub YazdırToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YazdırToolStripMenuItem.Click
        Btn_Yazdir.PerformClick()
    End Sub

    ''' <summary>"Yazdır": gelir tablosu r_karzar.frx ile (rapor_karzar'ın baskısı gibi).</summary>
    Private Sub Btn_Yazdir_Click(sender As Object, e As EventArgs) Handles Btn_Yazdir.Click
        If Val(KKON.Tag) = 0 Then Exit Sub
        Dim T1 As DataTable = SqlServer.Veritabani.Tablo(B_SQL,
            "SELECT a_kod, a_adi, a_ondon, a_caridon, a_hestur, @FIRMA AS firma, SUBSTRING(a_kod, 1, 2) AS GRP, a_bastar AS itar, a_bittar AS star" &
            " FROM " & KUL.tfrm & "malitablo WHERE a_tur = 1 AND a_mid = @MID ORDER BY a_kod", "@FIRMA", KUL.FIRAD, "@MID", Val(KKON.Tag))
        ' The table is named VERI for the report's data source.
        T1.TableName = "VERI"
        Dim D_RAPOR As New FR_Goster
        D_RAPOR.R_TUR = "DATA" : D_RAPOR.R_DOSYA = "r_karzar.frx" : D_RAPOR.R_VERI = T1
        ' The report opens as a non-modal MDI child.
        D_RAPOR.R_SQL = "" : D_RAPOR.MdiParent = genel.F_ANA : D_RAPOR.Show()
    End Sub

    ''' <summary>Hesap planı yardımı (A_YARDIM HPLAN_Y) ile hesap kodu.</summary>
    Private Sub Btn_HKod_Click(sender As Object, e As EventArgs) Handles Btn_HKod.Click
        Dim f3 As New A_YARDIM
        f3.YUKLE("HPLAN_Y")
        f3.ShowDialog()
        ' An empty KOD leaves the current account code and name unchanged.
        If f3.KOD <> "" Then
            TM_HKod.Metin.Text = f3.KOD
            TM_HKod.Metin.Tag = f3.ID
            Lbl_hesapAdi.Text = f3.ADI
        End If
        f3.Dispose()
        TM_HKod.Focus()
    End Sub

    ''' <summary>Formüle girecek satırın seçimi (rapor_karzar_Y).</summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim yardim As New rapor_karzar_Y
        yardim.ShowDialog()
        If yardim.KOD <> "" Then
            Tmetin3.Metin.Text = yardim.KOD
            Tmetin3.Metin.Tag = yardim.ID
            Label10.Text = yardim.ADI
        End If
        yardim.Dispose()
        Tmetin3.Focus()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' "+" is stored in a_isltur. The calculation adds the term.
        Formul_Ekle("+")
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' "-" is stored in a_isltur. The calculation subtracts the term's value.
        Formul_Ekle("-")
    End Sub

    ''' <summary>Formüle Tmetin3'teki satırı İşlem (+ / -) ile ekler; aynı satır ikinci kez eklenmez.</summary>
    Private Sub Formul_Ekle(ByVal Islem As String)
        ' Terms are keyed on the row's a_id, so the row must be saved first.
        If Val(K_ID.Text) = 0 Then MKUTU("Hesap Kaydedilmeden Formul Girilemez", "T", "Uyarı") : Exit Sub
        If Trim(Tmetin3.Metin.Text) = "" Then Exit Sub
        ' A code may appear only once per header, type and row.
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_sira FROM " & KUL.tfrm & "maliformul WHERE a_mid = @MID AND a_tur = @TUR AND a_id = @ID AND a_islid = @KOD",
            "@MID", Val(KKON.Tag), "@TUR", Val(LBL_TUR.Text), "@ID", Val(K_ID.Text), "@KOD", Tmetin3.Metin.Text).Rows.Count <> 0 Then
            MKUTU("Hesap Zaten Eklidir", "T", "Uyarı") : Exit Sub
        End If
        ' a_sira comes from TSAY.MAX_malitablo_for(1). Button20 deletes by a_sira alone, so it
        ' serves as the term's key.
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "maliformul (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur) VALUES (@SIRA, @MID, @ID, @TUR, @KOD, @ISL)",
            "@SIRA", TSAY.MAX_malitablo_for(1), "@MID", Val(KKON.Tag), "@ID", Val(K_ID.Text), "@TUR", Val(LBL_TUR.Text), "@KOD", Tmetin3.Metin.Text, "@ISL", Islem)
        Tmetin3.Metin.Text = "" : Tmetin3.Metin.Tag = "" : Label10.Text = ""
        formul_goster(Val(LBL_TUR.Text), Val(K_ID.Text))
    End Sub

    ''' <summary>"S.Sil": formülün seçili terimini siler.</summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' SIRA is 0 when no term is selected.
        Dim SIRA As Long = NULN(XGrid5, XGrid5.X_Secili_Satir, "a_sira")
        If SIRA = 0 Then Exit Sub
        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") <> XL_Evet Then Exit Sub
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "maliformul WHERE a_sira = @SIRA", "@SIRA", SIRA)
        formul_goster(Val(LBL_TUR.Text), Val(K_ID.Text))
    End Sub

    ''' <summary>Sağ tık: satır menüsü (Ekle / Düzelt / Sil / Yazdır), CEKSENBOMAS'ın ızgarası gibi.</summary>
    Private Sub XGrid2_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid2.XGrid_RowCellClick
        ' The menu opens at the click point, relative to the grid.
        If e.Button = MouseButtons.Right Then CMS_Detay.Show(XGrid2, New Point(e.X, e.Y))
    End Sub

    ''' <summary>
    ''' Hesapla: tablonun tarih aralığında (TbTarih1 - TbTarih2) hesap satırları mizandan (mizdet, kodu a_hesid ile
    ''' başlayan hesaplar) hesap tipine göre, grup satırları alt hesap satırlarının toplamı, formül satırları terimlerinin
    ''' (maliformul) artı/eksi toplamı olarak a_caridon'a yazılır (rapor_karzar'ın Hesapla'sı gibi).
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim MID As Long = Val(KKON.Tag)
        If MID = 0 Then Exit Sub
        Dim T As String = KUL.tfrm & "malitablo", P As String = KUL.tper
        ' Pass one sets a_hesap to 1 on account rows, which is how an earlier run is detected.
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & T & " WHERE a_mid = @MID AND a_tur = 1 AND a_hesap = 1", "@MID", MID).Rows.Count <> 0 Then
            If SORU("Dikkat!!", "Hesaplama İşlemi Daha Önce Yapılmış!!Tekrar Hesaplamak İstiyormusunuz?", "HE") = XL_Hayir Then Exit Sub
        End If
        FARE(Me, 1)
        ' Both dates go through TTAR.TR2UK before being used as query parameters.
        Dim BT As String = TTAR.TR2UK(TbTarih1.TextBox1.Text), ST As String = TTAR.TR2UK(TbTarih2.TextBox1.Text)
        Dim HES As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_hesid, a_hestip FROM " & T & " WHERE a_mid = @MID AND a_tur = 1 AND a_hestur = N'Hesap'", "@MID", MID)
        For i As Integer = 0 To HES.Rows.Count - 1
            ' Ledger lines link to the account plan by id, and the plan code is prefix-matched.
            ' For example, a_hesid 600 matches "600%", so "600", "6001" and "600.01" are all
            ' summed. BETWEEN includes both end dates.
            Dim M As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(d.a_borc) AS a_borc, SUM(d.a_alacak) AS a_alacak FROM " & P & "mizdet d INNER JOIN " & KUL.tfrm & "muhpln h ON d.a_kod = h.a_id" &
                " WHERE d.a_tarih BETWEEN @BT AND @ST AND h.a_kod LIKE @KOD", "@BT", BT, "@ST", ST, "@KOD", NULN(HES, i, "a_hesid") & "%")
            Dim B As Double = NULD(M, 0, "a_borc"), A As Double = NULD(M, 0, "a_alacak"), S As Double
            ' Worked example with B=1500 and A=400: Borç gives 1500, Alacak gives 400, Borç
            ' Bakiyesi gives 1100, Alacak Bakiyesi gives -700 and any other text gives 1100. A
            ' stored tip that matches none of these literals is treated as the absolute balance.
            Select Case NULA(HES, i, "a_hestip")
                Case "Borç" : S = B
                Case "Alacak" : S = A
                Case "Borç Bakiyesi" : S = B - A
                Case "Alacak Bakiyesi" : S = A - B
                Case Else : S = Math.Abs(B - A)
            End Select
            ' The flag is set only here, on account rows.
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & T & " SET a_caridon = @S, a_hesap = 1 WHERE a_mid = @MID AND a_tur = 1 AND a_id = @ID", "@S", kurus(S, 2), "@MID", MID, "@ID", NULN(HES, i, "a_id"))
        Next
        Dim GRP As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod FROM " & T & " WHERE a_mid = @MID AND a_tur = 1 AND a_hestur = N'Grup'", "@MID", MID)
        For i As Integer = 0 To GRP.Rows.Count - 1
            ' A group totals only Hesap rows whose codes start with its code and a dot, at any
            ' depth. For example, "01" sums "01.1" and "01.1.2" but not other group rows.
            Dim TOP As Double = NULD(SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(a_caridon) AS toplam FROM " & T & " WHERE a_mid = @MID AND a_tur = 1 AND a_hestur = N'Hesap' AND a_kod LIKE @KOD",
                "@MID", MID, "@KOD", Trim(NULA(GRP, i, "a_kod")) & ".%"), 0, "toplam")
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & T & " SET a_caridon = @S WHERE a_mid = @MID AND a_tur = 1 AND a_id = @ID", "@S", kurus(TOP, 2), "@MID", MID, "@ID", NULN(GRP, i, "a_id"))
        Next
        ' Formulas run after both earlier passes and in a_kod order. A term pointing at another
        ' formula therefore reads that row's value as it stands at that moment.
        Dim FRM As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & T & " WHERE a_mid = @MID AND a_tur = 1 AND a_hestur = N'Formül' ORDER BY a_kod", "@MID", MID)
        For i As Integer = 0 To FRM.Rows.Count - 1
            Dim TER As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT F.a_isltur, T.a_caridon FROM " & KUL.tfrm & "maliformul AS F INNER JOIN " & T & " AS T ON F.a_tur = T.a_tur AND F.a_islid = T.a_kod AND F.a_mid = T.a_mid" &
                " WHERE F.a_tur = 1 AND F.a_id = @ID AND F.a_mid = @MID", "@ID", NULN(FRM, i, "a_id"), "@MID", MID)
            Dim S As Double = 0
            For k As Integer = 0 To TER.Rows.Count - 1
                ' A "-" term is subtracted and any other sign adds. For example, +1000 and -300
                ' give 700.
                S += If(Trim(NULA(TER, k, "a_isltur")) = "-", -1, 1) * NULD(TER, k, "a_caridon")
            Next
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & T & " SET a_caridon = @S WHERE a_mid = @MID AND a_tur = 1 AND a_id = @ID", "@S", kurus(S, 2), "@MID", MID, "@ID", NULN(FRM, i, "a_id"))
        Next
        FARE(Me, 0)
        ' The grid is reloaded so it shows the new a_caridon values.
        goster()
        SORU("Dikkat!!!", "Hesaplama İşlemi Tamamlandı!!!!", "T")
    End Sub
End Class
