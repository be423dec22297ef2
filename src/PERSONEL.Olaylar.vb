' Drives the personnel card. The lookup lists fill the combo boxes, a code typed or picked in
' TextBox1 loads its personel row into the boxes listed below, and saving inserts or updates that
' row and moves the department link in dep_per. BOSALT resets the card to a new-card state and
' runs before every load, so a code with no row leaves a blank card ready for entry. K_ID carries
' the loaded a_id and KKON shows new or existing; saving and deleting key on both. TextBox14 holds
' a user code, with its tbl_user a_id in Tag and its name in Label51.
Imports eyaz.eyazdll4

Partial Public Class PERSONEL
    Inherits System.Windows.Forms.Form

    ' Kartın kutuları (tbl_FFF_personel):
    '   TextBox1 a_kod, TextBox2 a_adi, CB_IS_SUBE a_subeid (işlem şubesi)
    '   Genel: TextBox14 kullanıcı kodu (Tag a_userid, adı Label51), TextBox34 a_pdks (PDKS kart no),
    '          ComboBox6 departman (dep_per), ComboBox5 a_gorevid, ComboBox4 a_meslekid, ComboBox3 a_bolumid,
    '          TextBox9 a_tel, TextBox8 a_gsm, TextBox7 a_eposta, TextBox6/5/4 a_adres1/2/3, ComboBox1 a_statu
    '   Ücret: RadioButton1 aylık (a_saathesapyontem 1), RadioButton2 saatlik (2), TextBox30 a_maas, TbTarih1 a_igtar,
    '          TbTarih2 a_cikistar, txtEkUcret a_ekucret, txtSaatUcret a_saatucret, txtGunlukMesaiSaat a_gunlukmesaisaat,
    '          txtFazlaMesaiUcret a_fazlamesaiucret

    Private Sub PERSONEL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The lists are bound before BOSALT, because BOSALT selects their blank first row.
        Liste_Doldur(CB_IS_SUBE, "sube")
        Liste_Doldur(ComboBox6, "departman")
        Liste_Doldur(ComboBox5, "gorev")
        Liste_Doldur(ComboBox4, "meslek")
        Liste_Doldur(ComboBox3, "bolum")
        ' Status offers only the two language texts; both load and save compare a_statu against
        ' XL_Pasif.
        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(New Object() {XL_Aktif, XL_Pasif})
        Stok_Grup_Doldur()
        Call Lisan_Yukle("T-SET", Me)
        ' Opens on an empty new card.
        BOSALT()
        TextBox1.Focus()
    End Sub

    ''' <summary>Firmanın a_id / a_adi tablosu, başta boş satırla (seçilmedi = 0).</summary>
    Private Sub Liste_Doldur(ByVal cb As ComboBox, ByVal Tablo As String)
        ' Every table passed in must have a_id and a_adi columns, and the names come out sorted.
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & Tablo & " ORDER BY a_adi")
        Dim R As DataRow = DT.NewRow
        ' The blank row carries id 0, so an id of 0 shows as no choice, and saving an unpicked
        ' list writes 0.
        R("a_id") = 0 : R("a_adi") = ""
        DT.Rows.InsertAt(R, 0)
        cb.DisplayMember = "a_adi"
        cb.ValueMember = "a_id"
        ' DataSource is set last, so the display and value members are already in place when
        ' binding happens.
        cb.DataSource = DT
    End Sub

    Private Sub Liste_Sec(ByVal cb As ComboBox, ByVal Id As Long)
        ' An id that is not in the list leaves no selection, and the blank row 0 is picked
        ' instead. For example, a stored department id missing from departman shows as blank.
        cb.SelectedValue = CInt(Id)
        If cb.SelectedIndex < 0 And cb.Items.Count > 0 Then cb.SelectedIndex = 0
    End Sub

    ''' <summary>Ekranı yeni kayıt için boşaltır (kod kutusu kalır).</summary>
    Private Sub BOSALT()
        ' B_SIL checks this KKON text to refuse deleting a card that was never saved.
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        ' An empty K_ID reads as 0 in B_KAYIT, which sends the save down the insert path.
        K_ID.Text = "" : K_ID.Tag = ""
        ' TextBox1 is left out, so the code survives the reset; B_BUL and B_SIL set it themselves.
        For Each T As TextBox In {TextBox2, TextBox14, TextBox34, TextBox9, TextBox8, TextBox7, TextBox6, TextBox5, TextBox4,
                                  TextBox30, txtEkUcret, txtSaatUcret, txtGunlukMesaiSaat, txtFazlaMesaiUcret}
            T.Text = ""
        Next
        ' Saving reads the user from Tag, not from the text, so Tag 0 means no user.
        TextBox14.Tag = 0 : Label51.Text = ""
        For Each C As ComboBox In {CB_IS_SUBE, ComboBox6, ComboBox5, ComboBox4, ComboBox3}
            Liste_Sec(C, 0)
        Next
        ' ComboBox6.Tag holds the department the card was loaded with; B_KAYIT compares it with
        ' the current pick, so 0 means there is no old link to remove.
        ComboBox6.Tag = 0
        ComboBox1.SelectedItem = XL_Aktif
        RadioButton1.Checked = True
        ' A new card defaults to today as the hire date and no exit date.
        TbTarih1.Deger_Ata(Now.Date)
        TbTarih2.Deger_Ata("")
        XGrid2.DataSource = Nothing
    End Sub

    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim KOD As String = Trim(TextBox1.Text)
        ' With an empty code, the next free a_id is offered as the code; for example, if the
        ' highest a_id is 41, the box shows 42. Code and id are separate columns.
        If KOD = "" Then
            BOSALT()
            TextBox1.Text = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT ISNULL(MAX(a_id), 0) + 1 AS YENI FROM " & KUL.tfrm & "personel"), 0, "YENI")
            TextBox2.Focus() : Exit Sub
        End If
        Dim TBL As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "personel WHERE a_kod = @KOD", "@KOD", KOD)
        ' The reset runs after the query but before filling, so a code with no row leaves an empty
        ' new card with the typed code kept.
        BOSALT()
        TextBox1.Text = KOD
        If TBL.Rows.Count = 0 Then TextBox2.Focus() : Exit Sub
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        ' From here on the card counts as existing: K_ID is non-zero and KKON shows the
        ' existing-record text.
        K_ID.Text = NULN(TBL, 0, "a_id") : K_ID.Tag = K_ID.Text
        TextBox2.Text = NULA(TBL, 0, "a_adi")
        Liste_Sec(CB_IS_SUBE, NULN(TBL, 0, "a_subeid"))
        TextBox14.Tag = NULN(TBL, 0, "a_userid")
        ' tbl_user is read without the KUL.tfrm prefix, unlike the personnel tables.
        TextBox14.Text = VT_BILGI("tbl_user", "a_id", "a_kod", Val(TextBox14.Tag))
        Label51.Text = VT_BILGI("tbl_user", "a_id", "a_adi", Val(TextBox14.Tag))
        TextBox34.Text = NULA(TBL, 0, "a_pdks")
        ' Only one department is shown. If the person is linked to several, MIN picks the lowest
        ' a_depid, and that value becomes the old link that B_KAYIT may replace.
        ComboBox6.Tag = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MIN(a_depid) AS DEP FROM " & KUL.tfrm & "dep_per WHERE a_perid = @ID", "@ID", CLng(Val(K_ID.Text))), 0, "DEP")
        Liste_Sec(ComboBox6, Val(ComboBox6.Tag))
        Liste_Sec(ComboBox5, NULN(TBL, 0, "a_gorevid"))
        Liste_Sec(ComboBox4, NULN(TBL, 0, "a_meslekid"))
        Liste_Sec(ComboBox3, NULN(TBL, 0, "a_bolumid"))
        TextBox9.Text = NULA(TBL, 0, "a_tel")
        TextBox8.Text = NULA(TBL, 0, "a_gsm")
        TextBox7.Text = NULA(TBL, 0, "a_eposta")
        TextBox6.Text = NULA(TBL, 0, "a_adres1")
        TextBox5.Text = NULA(TBL, 0, "a_adres2")
        TextBox4.Text = NULA(TBL, 0, "a_adres3")
        ' Any a_statu other than the passive text shows as active.
        ComboBox1.SelectedItem = If(NULA(TBL, 0, "a_statu") = XL_Pasif, XL_Pasif, XL_Aktif)
        ' Only 2 selects hourly; anything else, empty included, shows monthly. B_KAYIT writes the
        ' same 2 or 1 back.
        If Val(NULA(TBL, 0, "a_saathesapyontem")) = 2 Then RadioButton2.Checked = True Else RadioButton1.Checked = True
        TextBox30.Text = NULA(TBL, 0, "a_maas")
        ' The dates are passed to Deger_Ata as raw column values, without conversion.
        TbTarih1.Deger_Ata(TBL.Rows(0)("a_igtar"))
        TbTarih2.Deger_Ata(TBL.Rows(0)("a_cikistar"))
        txtEkUcret.Text = NULD(TBL, 0, "a_ekucret")
        txtSaatUcret.Text = NULD(TBL, 0, "a_saatucret")
        txtGunlukMesaiSaat.Text = NULD(TBL, 0, "a_gunlukmesaisaat")
        txtFazlaMesaiUcret.Text = NULD(TBL, 0, "a_fazlamesaiucret")
        Per_Yuzde_Doldur(Val(K_ID.Text))
        TextBox2.Focus()
    End Sub

    ''' <summary>Ücret kutusundaki sayı (virgül de ondalık ayırıcı).</summary>
    Private Function Sayi_Oku(ByVal T As TextBox) As Double
        ' Val reads up to the first character it cannot use and takes "." as the decimal point.
        ' For example, "12,5" gives 12.5, while "1.250,75" becomes "1.250.75" and gives 1.25.
        Return Val(Replace(Trim(T.Text), ",", "."))
    End Function

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' Clearing the code sends B_BUL down its new-card path, which proposes the next number.
        TextBox1.Text = ""
        B_BUL_Click(sender, e)
    End Sub

    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("PERSONEL_Y")
        YARDIM.ShowDialog()
        ' Only a non-empty pick loads a card; the help window is disposed either way.
        If YARDIM.KOD <> "" Then
            TextBox1.Text = YARDIM.KOD
            B_BUL_Click(sender, e)
        End If
        YARDIM.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter in the code box acts like the Find button.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True : B_BUL_Click(sender, e)
    End Sub

    ''' <summary>Kartı yazar: yeni kodda a_id sıradaki numara, eski kayıtta K_ID'deki kart güncellenir.</summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim KOD As String = Trim(TextBox1.Text)
        If KOD = "" Then SORU("Uyarı", "Personel kodu boş olamaz.", "T") : TextBox1.Focus() : Exit Sub
        If Trim(TextBox2.Text) = "" Then SORU("Uyarı", "Personel adı boş olamaz.", "T") : TextBox2.Focus() : Exit Sub
        Dim ID As Long = Val(K_ID.Text)
        ' The card's own id is excluded, so re-saving a loaded card passes. For a new card ID is
        ' 0, so every row with this code counts as a clash.
        Dim Var As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "personel WHERE a_kod = @KOD AND a_id <> @ID", "@KOD", KOD, "@ID", ID)
        If Var.Rows.Count > 0 Then SORU("Uyarı", "Bu personel kodu başka bir kartta kullanılıyor.", "T") : TextBox1.Focus() : Exit Sub
        ' An empty date box writes NULL; a filled one must be in dd.MM.yyyy form.
        Dim Igtar As Object = DBNull.Value, Cktar As Object = DBNull.Value
        If TbTarih1.TarihTr <> "" Then Igtar = Date.ParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        If TbTarih2.TarihTr <> "" Then Cktar = Date.ParseExact(TbTarih2.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture)
        ' a_maas is passed as the raw text, while the four extra pay fields go through Sayi_Oku. A
        ' blank lookup pick becomes 0 through Val.
        Dim PRM As Object() = {"@KOD", KOD, "@ADI", Trim(TextBox2.Text), "@SUBE", CLng(Val(CB_IS_SUBE.SelectedValue)),
            "@USER", CLng(Val(TextBox14.Tag)), "@PDKS", Trim(TextBox34.Text), "@GOREV", CLng(Val(ComboBox5.SelectedValue)),
            "@MESLEK", CLng(Val(ComboBox4.SelectedValue)), "@BOLUM", CLng(Val(ComboBox3.SelectedValue)), "@TEL", TextBox9.Text,
            "@GSM", TextBox8.Text, "@EPOSTA", TextBox7.Text, "@ADR1", TextBox6.Text, "@ADR2", TextBox5.Text, "@ADR3", TextBox4.Text,
            "@STATU", If(ComboBox1.Text = XL_Pasif, XL_Pasif, XL_Aktif), "@YONTEM", If(RadioButton2.Checked, "2", "1"),
            "@MAAS", TextBox30.Text, "@IGTAR", Igtar, "@CKTAR", Cktar, "@EKUCRET", Sayi_Oku(txtEkUcret),
            "@SAATUCRET", Sayi_Oku(txtSaatUcret), "@GUNMESAI", Sayi_Oku(txtGunlukMesaiSaat), "@FAZLAMESAI", Sayi_Oku(txtFazlaMesaiUcret)}
        Dim SQ As String
        ' ID 0 means no card was loaded, so a_id is taken as one above the current highest a_id.
        If ID = 0 Then
            ID = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT ISNULL(MAX(a_id), 0) + 1 AS YENI FROM " & KUL.tfrm & "personel"), 0, "YENI")
            SQ = "INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_subeid, a_userid, a_pdks, a_gorevid, a_meslekid, a_bolumid, a_tel, a_gsm, a_eposta,"
            SQ &= " a_adres1, a_adres2, a_adres3, a_statu, a_saathesapyontem, a_maas, a_igtar, a_cikistar, a_ekucret, a_saatucret, a_gunlukmesaisaat, a_fazlamesaiucret)"
            SQ &= " VALUES (@ID, @KOD, @ADI, @SUBE, @USER, @PDKS, @GOREV, @MESLEK, @BOLUM, @TEL, @GSM, @EPOSTA,"
            SQ &= " @ADR1, @ADR2, @ADR3, @STATU, @YONTEM, @MAAS, @IGTAR, @CKTAR, @EKUCRET, @SAATUCRET, @GUNMESAI, @FAZLAMESAI)"
        Else
            SQ = "UPDATE " & KUL.tfrm & "personel SET a_kod = @KOD, a_adi = @ADI, a_subeid = @SUBE, a_userid = @USER, a_pdks = @PDKS,"
            SQ &= " a_gorevid = @GOREV, a_meslekid = @MESLEK, a_bolumid = @BOLUM, a_tel = @TEL, a_gsm = @GSM, a_eposta = @EPOSTA,"
            SQ &= " a_adres1 = @ADR1, a_adres2 = @ADR2, a_adres3 = @ADR3, a_statu = @STATU, a_saathesapyontem = @YONTEM, a_maas = @MAAS,"
            SQ &= " a_igtar = @IGTAR, a_cikistar = @CKTAR, a_ekucret = @EKUCRET, a_saatucret = @SAATUCRET, a_gunlukmesaisaat = @GUNMESAI,"
            SQ &= " a_fazlamesaiucret = @FAZLAMESAI WHERE a_id = @ID"
        End If
        ' @ID is added last, so the insert and the update share the PRM list; on insert it is the
        ' newly computed a_id.
        Global.SqlServer.Veritabani.Calistir(B_SQL, SQ, PRM.Concat(New Object() {"@ID", ID}).ToArray)
        ' Kartta gösterilen departman bağı (Depar_Personel'in listesi) seçilen departmana taşınır.
        Dim Eski As Long = Val(ComboBox6.Tag), Yeni As Long = Val(ComboBox6.SelectedValue)
        ' For example, a card loaded with department 3 and saved with 5 loses its 3 link. Any 5
        ' link is deleted and then re-added, so exactly one 5 row remains. Picking blank (0) only
        ' removes the old link.
        If Eski <> Yeni Then
            If Eski <> 0 Then Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "dep_per WHERE a_depid = @DEP AND a_perid = @ID", "@DEP", Eski, "@ID", ID)
            If Yeni <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "dep_per WHERE a_depid = @DEP AND a_perid = @ID", "@DEP", Yeni, "@ID", ID)
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "dep_per (a_depid, a_perid) VALUES (@DEP, @ID)", "@DEP", Yeni, "@ID", ID)
            End If
        End If
        MKUTU("Kayıt Tamamlandı", "T", "Bilgi")
        ' Reloading by code refreshes K_ID, KKON and ComboBox6.Tag from the saved row, so a second
        ' save updates the same card instead of inserting it again.
        B_BUL_Click(sender, e)
    End Sub

    ''' <summary>Kartı, izin / giriş-çıkış / prim yüzdesi satırları ve departman bağlarıyla siler.</summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim ID As Long = Val(K_ID.Text)
        ' Both checks are needed: KKON marks a card that is still new, and ID 0 covers a card with
        ' no loaded id.
        If KKON.Text = X_YENI_KAYIT Or ID = 0 Then
            SORU("Uyarı", "Kaydedilmemiş kayıt silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If Not Kayit_Silebilirmi(Me) Then TextBox1.Focus() : Exit Sub
        If SORU("Uyarı", "Kayıt silinsin mi ?", "EH") <> XL_Evet Then TextBox1.Focus() : Exit Sub
        ' Each entry is a table|column pair matched against the card's id, with the child tables
        ' first and personel last. personelgiriscikis uses a_userid, which holds the personnel
        ' a_id, as the manual insert writes P.a_id there.
        For Each T As String In {"dep_per|a_perid", "personelizinleri|a_perid", "personelgiriscikis|a_userid", "personel_stokgrup|a_personel_id", "personel|a_id"}
            Dim P() As String = T.Split("|"c)
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & P(0) & " WHERE " & P(1) & " = @ID", "@ID", ID)
        Next
        ' The code is cleared before BOSALT, so the form returns to a completely empty card.
        TextBox1.Text = ""
        BOSALT()
        TextBox1.Focus()
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

#Region "Kullanıcı (TextBox14: tbl_user kodu, Tag a_id, Label51 adı)"
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Picking from the user help fills the code box and resolves it at once through
        ' Kullanici_Oku.
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("KULLANICI_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            TextBox14.Text = YARDIM.KOD
            Kullanici_Oku()
        End If
        YARDIM.Dispose()
        TextBox14.Focus()
    End Sub

    Private Sub Kullanici_Oku()
        ' An empty code clears the link, so Tag goes to 0 and the name label is blanked.
        If Trim(TextBox14.Text) = "" Then TextBox14.Tag = 0 : Label51.Text = "" : Exit Sub
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM tbl_user WHERE a_kod = @KOD", "@KOD", Trim(TextBox14.Text))
        TextBox14.Tag = NULN(DT, 0, "a_id")
        Label51.Text = NULA(DT, 0, "a_adi")
        ' An unknown code is wiped from the box, so the user sees it was not accepted.
        If DT.Rows.Count = 0 Then TextBox14.Text = ""
    End Sub

    Private Sub TextBox14_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox14.KeyDown
        ' F4 opens the same user help as SimpleButton1.
        If e.KeyCode = Keys.F4 Then e.Handled = True : SimpleButton1_Click(sender, e)
    End Sub

    Private Sub TextBox14_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox14.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Kullanici_Oku()
            ' Enter resolves the user and then moves on to the PDKS number box.
            TextBox34.Focus()
        End If
    End Sub

    Private Sub TextBox14_LostFocus(sender As Object, e As EventArgs) Handles TextBox14.LostFocus
        ' The code is resolved again on leaving the box, so a code typed without Enter still sets
        ' Tag, which is what B_KAYIT saves.
        Kullanici_Oku()
    End Sub
#End Region

End Class
