''' <summary>
''' Manages shift plans: a header row in personelvardiyamas holding code, name, date range, grace
''' minutes and a target (one person, one group or neither), plus one detail row per calendar day in
''' personelvardiyadet. The search tab lists headers through B_BUL_Click, and B_DUZELT_Click or
''' B_ARA_Click load one into the edit tab with IslemEkranDoldur. For a new plan,
''' btnBaslikKaydet_Click inserts the header, creates a day row for each date in the range, and
''' binds them to tarihGrid through TarihGridDoldur. B_KAYIT_Click then saves the header again and
''' writes back only the day rows flagged in the degisim column. vardiyaid ties these steps together
''' (0 means not yet saved), and degisimKontrol stops the cell-change handler from flagging rows
''' while the code itself is binding data or setting flags.
''' </summary>
Public Class PuantajVardiya
    ''' <summary>
    ''' Built in the Load handler as a header-to-person-to-group join; used by B_BUL_Click and by
    ''' the F5 and F7 code helpers.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' The VM, P and G aliases come from the joins in TABLO; PADI and GADI are the field names
    ''' bound by DGV1's Personel and Grup columns.
    ''' </summary>
    Public Const ALANLAR As String = " VM.a_id, VM.a_kod, VM.a_adi, VM.a_bastar,VM.a_bittar, VM.a_gecbasdk, VM.a_erkencikdk, VM.a_mesaibasdk, VM.a_mesaimumkun, VM.a_grupid, VM.a_personelid,P.a_adi as PADI,G.a_adi as GADI"
    ''' <summary>
    ''' 0 means the plan on screen has no database row yet. BaslikKaydet chooses INSERT or UPDATE
    ''' from it, and TarihGridDoldur filters day rows by it.
    ''' </summary>
    Private vardiyaid As Integer = 0
    ''' <summary>
    ''' Kept False while the code binds the grid or writes the degisim flag, so that only user edits
    ''' mark a row as changed.
    ''' </summary>
    Private degisimKontrol As Boolean = False

    Private Sub PuantajVardiya_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        TextBox1.Focus()
    End Sub
    Private Sub PuantajVardiya_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        eyaz.eyazdll4.Ozellik_Yukle("T-SET", Me)
        ' LEFT JOIN keeps headers that have no person or no group; for those, PADI or GADI comes
        ' back NULL instead of the row being dropped.
        TABLO = eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas AS VM LEFT JOIN " & eyaz.eyazdll4.KUL.tfrm & "personel P on P.a_id=VM.a_personelid LEFT JOIN " & eyaz.eyazdll4.KUL.tfrm & "puantajgrup G on G.a_id=VM.a_grupid"

        ComboBox1.Items.Clear()
        ' B_BUL_Click matches the selection by its translated text, so these items must be built
        ' with the same Sozlukde_Bul calls used there.
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Kodu", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Adı", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Text = eyaz.eyazdll4.Sozlukde_Bul("Adı", eyaz.eyazdll4.L_LISAN)

        ComboBox4.Items.Add("")
        ' Each operator is matched by translated text in B_BUL_Click. The default, Benzer, becomes
        ' LIKE with a trailing %.
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Eşit", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Benzer", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Eşit Değil", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Büyük", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Küçük", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Text = eyaz.eyazdll4.Sozlukde_Bul("Benzer", eyaz.eyazdll4.L_LISAN)

        Dim YaziTipi As New Font("Arial", 8, FontStyle.Bold)
        ' The field names must match the columns or aliases produced by ALANLAR, or the column
        ' stays empty.
        DGV1.X_Kolon_Ekle("T", 0, "Mesai ID", "a_id", 100, 80, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 1, "Mesai Kod", "a_kod", 100, 220, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 2, "Mesai Adı", "a_adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 3, "Mesai Başlangıcı", "a_bastar", 100, 220, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 4, "Mesai Sonu", "a_bittar", 100, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 5, "Gecikme Payı (dk)", "a_gecbasdk", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 6, "Erken Çıkma Payı (dk)", "a_erkencikdk", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 7, "Mesai Başlangıcı (dk)", "a_mesaibasdk", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("CHK", 8, "Ücretli Mesai", "a_mesaimumkun", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 8, "Personel", "PADI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Kolon_Ekle("T", 8, "Grup", "GADI", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        DGV1.X_Tasarim_Yukle()


        tarihGrid.X_Kolon_Ekle("T", 0, "Mesai ID", "a_id", 100, 80, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        tarihGrid.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 100, 100, "", "dd.MM.yyyy", 1, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        tarihGrid.X_Kolon_Ekle("T", 2, "Gün", "a_gun", 100, 100, "", "", 1, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        tarihGrid.X_Kolon_Ekle("CHK", 3, "Tatil", "a_tatil", 100, 100, "", "", 1, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        ' The multiplier is shown with two decimals through the .NET format string.
        tarihGrid.X_Kolon_Ekle("T", 4, "Mesai Çarpanı", "a_mesaikatsayi", 100, 100, "1.00", "#,##0.00", 1, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        tarihGrid.X_Kolon_Ekle("SAAT", 5, "Mesai Başlangıcı", "a_bassaat", 100, 100, "", "", 1, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        tarihGrid.X_Kolon_Ekle("SAAT", 6, "Normal Mesai Sonu", "a_bitsaat", 100, 100, "", "", 1, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        ' Binds to the convert(bit,0) column from TarihGridDoldur's SELECT. The CellValueChanged
        ' handler sets it, and B_KAYIT_Click reads it to choose the rows to update.
        tarihGrid.X_Kolon_Ekle("CHK", 7, "Değişti", "degisim", 100, 100, "", "", 1, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTipi)
        tarihGrid.X_Tasarim_Yukle()


        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)

        ' Index 0 is stored as a_mesaimumkun = 1 by BaslikKaydet and read back the same way by
        ' IslemEkranDoldur.
        MesaiUygulaComb.SelectedIndex = 0
        TabControl1.Tag = 0

        PersonelComb.DisplayMember = "a_adi"
        PersonelComb.ValueMember = "a_id"
        ' ValueMember is a_id, so SelectedValue is the person id written to a_personelid. Only
        ' rows with a_statu 'Aktif' are offered.
        PersonelComb.DataSource = eyaz.eyazdll4.SQL_TABLO("select a_id,a_adi from " & eyaz.eyazdll4.KUL.tfrm & "personel where a_statu='Aktif'")
        If PersonelComb.Items.Count > 0 Then PersonelComb.SelectedIndex = 0

        GrupCombo.DisplayMember = "a_adi"
        GrupCombo.ValueMember = "a_id"
        GrupCombo.DataSource = eyaz.eyazdll4.SQL_TABLO("select a_id,a_adi from " & eyaz.eyazdll4.KUL.tfrm & "PuantajGrup")
        If GrupCombo.Items.Count > 0 Then
            GrupCombo.SelectedIndex = 0
        End If

        ' Index 0 targets a person, 1 a group, 2 neither. Setting it raises SelectedIndexChanged,
        ' which shows the matching combo.
        turSecComb.SelectedIndex = 0
        ' In topluTatilGunDuzenle, index 6 maps to (6+1) Mod 7 = 0, which is DayOfWeek.Sunday.
        topluGunSec.SelectedIndex = 6
        Temizle()
        TextBox1.Focus()
    End Sub

    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim komut As String
        Dim DT As New DataTable
        Dim SQL_K As String = ""

        Dim ARANAN_ALAN As String = "" : Dim KRITER As String = "" : Dim ARANAN_DEGER As String = "" : Dim ARANAN_DEGER2 As String = ""

        ' The If fallback gives an empty string when nothing is selected, so neither branch
        ' matches and ARANAN_ALAN stays empty.
        Dim secim As String = ComboBox1.GetItemText(If(ComboBox1.SelectedItem, "")).ToString
        If secim = eyaz.eyazdll4.Sozlukde_Bul("Kodu", eyaz.eyazdll4.L_LISAN) Then
            ARANAN_ALAN = "VM.a_kod"
        ElseIf secim = eyaz.eyazdll4.Sozlukde_Bul("Adı", eyaz.eyazdll4.L_LISAN) Then
            ARANAN_ALAN = "VM.a_adi"
        End If

        Dim sec As String = ComboBox4.GetItemText(If(ComboBox4.SelectedItem, "")).ToString
        If sec = eyaz.eyazdll4.Sozlukde_Bul("Eşit", eyaz.eyazdll4.L_LISAN) Then
            KRITER = "="
            ARANAN_DEGER2 = ""
        ElseIf sec = eyaz.eyazdll4.Sozlukde_Bul("Benzer", eyaz.eyazdll4.L_LISAN) Then
            KRITER = "Like"
            ARANAN_DEGER2 = "%"
        ElseIf sec = eyaz.eyazdll4.Sozlukde_Bul("Eşit Değil", eyaz.eyazdll4.L_LISAN) Then
            KRITER = "<>"
            ARANAN_DEGER2 = ""
        ElseIf sec = eyaz.eyazdll4.Sozlukde_Bul("Büyük", eyaz.eyazdll4.L_LISAN) Then
            KRITER = ">"
            ARANAN_DEGER2 = ""
        ElseIf sec = eyaz.eyazdll4.Sozlukde_Bul("Küçük", eyaz.eyazdll4.L_LISAN) Then
            KRITER = "<"
            ARANAN_DEGER2 = ""
        End If
        ' Example: field Adı, operator Benzer and text Ab'c give Where VM.a_adi Like N'Ab''c%'.
        ' The quote is doubled and the N prefix keeps Unicode text; Benzer only appends %, so it
        ' matches by prefix.
        SQL_K = " Where " & ARANAN_ALAN & " " & KRITER & " N'" & TextBox1.Text.Replace("'", "''") & ARANAN_DEGER2 & "'"

        komut = ""
        komut = "Select " & ALANLAR
        komut = komut & " From " & TABLO
        komut = komut & " " & SQL_K
        DT = eyaz.eyazdll4.SQL_TABLO(komut, "T")
        DGV1.DataSource = DT
    End Sub

    Private Sub B_EKLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_EKLE.Click
        Temizle()
        L_KKON.Tag = ""
        ' Puts the form in new-record state; Temizle has already reset vardiyaid to 0.
        L_KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT
        L_KKON.ForeColor = Color.Green
        ' Tag is set to "1" only around this programmatic tab switch and back to "0" afterwards.
        ' The string "1" is converted to the integer index by VB.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = "1"
        TabControl1.Tag = "0"
    End Sub
    Private Sub Tmetin1_xEYAZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TmKod.xEYAZ_KeyDown
        If e.KeyCode = Keys.Down Then TmAdi.Focus()
        If e.KeyCode = Keys.F5 Then
            ' F5 proposes the current maximum a_id from TABLO plus one as the code.
            TmKod.Metin.Text = eyaz.eyazdll4.VT_BILGI_MAX(TABLO, "a_id") + 1
            TmAdi.Focus()
        End If
        If e.KeyCode = Keys.F6 Then
            ' F6 first clears the screen, asking for confirmation while the label shows new-record
            ' text, then fills an EAN13 barcode as the code.
            B_YENI_Click(sender, e)
            TmKod.Metin.Text = eyaz.eyazdll4.BARKOD_URET("EAN13")
            TmAdi.Focus()
        End If
        If e.KeyCode = Keys.F7 Then
            ' F7 passes the typed code and the table to Kod_URET and puts its result back in the
            ' box.
            TmKod.Metin.Text = eyaz.eyazdll4.Kod_URET(TmKod.Metin.Text, TABLO)
            TmAdi.Focus()
        End If
    End Sub

    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        ' Confirmation is asked only while the label shows new-record text; a loaded record is
        ' cleared without asking.
        If L_KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            If eyaz.eyazdll4.MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = eyaz.eyazdll4.XL_Hayir Then Exit Sub
        End If
        Temizle()
    End Sub
    Private Sub Temizle()
        ' Reset so the next header save inserts instead of updating.
        vardiyaid = 0
        L_KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT
        L_KKON.ForeColor = Color.Green
        L_KKON.Tag = ""
        TnErkenCikPay.TextBox1.Text = 0
        TnGecGirPay.TextBox1.Text = 0
        TnMesaiBasPay.TextBox1.Text = 0
        TmAdi.Metin.Text = ""
        TmKod.Metin.Text = ""

        ' The day grid, bulk-edit box and save button stay disabled until TarihGridDoldur loads
        ' day rows. The date box stays editable only until then, because the range is turned into
        ' rows once.
        tarihGrid.Enabled = False
        tarihGroupbox.Enabled = True
        topluIslemGroupbox.Enabled = False
        tarihGrid.DataSource = Nothing
        B_KAYIT.Enabled = False

        ' Both dates default to today, so saving without changes creates a one-day plan.
        TbTarih1.Deger_Ata(DateTime.Now.ToShortDateString)
        TbTarih2.Deger_Ata(DateTime.Now.ToShortDateString)
        TmKod.Focus()

    End Sub

    Private Sub Tmetin2_xEYAZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TmAdi.xEYAZ_KeyDown

    End Sub

    Private Sub B_DUZELT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_DUZELT.Click
        ' A negative handle means no data row is focused.
        If DGV1.GridView1.FocusedRowHandle < 0 Then Exit Sub
        ' Reloads the full header from the base table by id, so fields not shown in the list, such
        ' as a_personelid and a_grupid, are current.
        Dim DT As DataTable = eyaz.eyazdll4.SQL_TABLO_2005("select * from " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas where a_id=" & DGV1.GridView1.GetFocusedRowCellValue("a_id").ToString)
        If DT.Rows.Count = 0 Then Exit Sub
        ' Temizle clears the fields and sets vardiyaid to 0 before IslemEkranDoldur sets it to the
        ' loaded id.
        Temizle()
        IslemEkranDoldur(DT)
        TabControl1.SelectedIndex = 1
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        B_DUZELT.PerformClick()
    End Sub

    Private Sub B_CIK2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK2.Click
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = "0"
        TabControl1.Tag = "0"

        ' The selected row index is saved, the search is re-run, and the same index is selected
        ' again. Errors are ignored, for example when the list became shorter.
        Dim SIRA As Integer = 0
        Try
            SIRA = DGV1.X_Secili_Satir
        Catch ex As Exception
            SIRA = 0
        End Try

        B_BUL.PerformClick()

        Try
            DGV1.Focus()
            DGV1.GridView1.ClearSelection()
            DGV1.X_Secili_Satir = SIRA
            DGV1.GridView1.SelectRow(SIRA)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        If DGV1.GridView1.FocusedRowHandle < 0 Then Exit Sub
        If eyaz.eyazdll4.MKUTU("Seçili kaydı silmek ister misiniz?", "HE", "SORU") = eyaz.eyazdll4.XL_Evet Then
            ' One batch deletes the header and all of its day rows by the same id.
            eyaz.eyazdll4.SQL_KOS("DELETE from " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas where a_id=" & DGV1.GridView1.GetFocusedRowCellValue("a_id").ToString &
                                  " DELETE FROM " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyadet where a_vardiyaid=" & DGV1.GridView1.GetFocusedRowCellValue("a_id").ToString
                                  )
            B_BUL_Click(Nothing, Nothing)
        End If

    End Sub

    Private Function BaslikKaydet(ByVal uyarma As Boolean) As Boolean
        ' This is the text of the date mask when nothing has been entered.
        If TbTarih1.TText = "__.__.____" Or TbTarih2.TText = "__.__.____" Then
            eyaz.eyazdll4.MKUTU("Mesai başlangıç ve çıkış saatleri doğru değildir.", "T", "UYARI")
            Return False
        End If

        If String.IsNullOrWhiteSpace(TmKod.Metin.Text) Or String.IsNullOrWhiteSpace(TmAdi.Metin.Text) Then
            eyaz.eyazdll4.MKUTU("Vardiya planının kodu ve adı boş olamaz.", "T", "UYARI")
            Return False
        End If

        ' A person or group target needs a nonzero SelectedValue; target index 2 needs neither.
        If (turSecComb.SelectedIndex = 0 And PersonelComb.SelectedValue = 0) Or (turSecComb.SelectedIndex = 1 And GrupCombo.SelectedValue = 0) Then
            eyaz.eyazdll4.MKUTU("Vardiyanın uygulanacağı grubu ve ya personeli seçiniz.", "T", "UYARI") : Return False
        End If

        ' The code must be unique among other plans. Excluding a_id = vardiyaid lets an edited
        ' plan keep its own code.
        Dim dt_kayit As DataTable = eyaz.eyazdll4.SQL_TABLO("SELECT a_id from [" & eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas] where a_id!=" & vardiyaid.ToString & " AND a_kod='" & TmKod.Metin.Text.Replace("'", "''") & "'")
        If dt_kayit.Rows.Count > 0 Then
            eyaz.eyazdll4.MKUTU("Bu kod başka bir vardiya pilanında kullanılmıştır.", "T", "UYARI")
            Return False
        End If

        ' Deger_Oku returns a quoted literal, so the quotes are removed before parsing. Compare >
        ' 0 rejects a start after the end; equal dates are allowed.
        If DateTime.Compare(Convert.ToDateTime(eyaz.eyazdll4.TTAR.UK2TR(TbTarih1.Deger_Oku.Replace("'", ""))), Convert.ToDateTime(eyaz.eyazdll4.TTAR.UK2TR(TbTarih2.Deger_Oku.Replace("'", "")))) > 0 Then
            eyaz.eyazdll4.MKUTU("Başlangıç tarihi bitiş tarihinden büyük olamaz.", "T", "UYARI")
            Return False
        End If

        Dim KOMUT As String = ""
        ' Both branches end in OUTPUT inserted.a_id, so success is always a single row holding the
        ' plan's id.
        If vardiyaid = 0 Then
            KOMUT = " INSERT INTO [" & eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas]"
            KOMUT &= "           ([a_kod]"
            KOMUT &= "           ,[a_adi]"
            KOMUT &= "           ,[a_bastar]"
            KOMUT &= "           ,[a_bittar]"
            KOMUT &= "           ,[a_gecbasdk]"
            KOMUT &= "           ,[a_erkencikdk]"
            KOMUT &= "           ,[a_mesaibasdk]"
            KOMUT &= "           ,[a_mesaimumkun]"
            KOMUT &= "           ,[a_grupid]"
            KOMUT &= "           ,[a_personelid])"
            KOMUT &= " OUTPUT inserted.a_id  VALUES"

            KOMUT &= "           ('" & TmKod.TText.Trim.Replace("'", "''") & "'"
            KOMUT &= "           ,'" & TmAdi.TText.Trim.Replace("'", "''") & "'"
            ' Deger_Oku is concatenated as-is because it already carries its quotes. The minute
            ' fields below go in as bare numbers.
            KOMUT &= "           ," & TbTarih1.Deger_Oku
            KOMUT &= "           ," & TbTarih2.Deger_Oku
            KOMUT &= "           ," & TnGecGirPay.TextBox1.Text.Trim
            KOMUT &= "           ," & TnErkenCikPay.TextBox1.Text.Trim
            KOMUT &= "           ," & TnMesaiBasPay.TextBox1.Text.Trim
            ' Combo index 0 is written as 1, anything else as 0.
            KOMUT &= "           ," & IIf(MesaiUygulaComb.SelectedIndex = 0, 1, 0).ToString.Trim
            ' Only the id for the chosen target is written and the other column gets NULL; target
            ' index 2 writes NULL to both.
            KOMUT = KOMUT & "           ," & If(turSecComb.SelectedIndex = 1, GrupCombo.SelectedValue.ToString, "NULL")
            KOMUT = KOMUT & "           ," & If(turSecComb.SelectedIndex = 0, PersonelComb.SelectedValue.ToString, "NULL") & ")"
        Else
            KOMUT = "            Update [" & eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas]"
            KOMUT &= "   SET [a_kod] = '" & TmKod.TText.Trim.Replace("'", "''") & "'"
            KOMUT &= "      ,[a_adi] = '" & TmAdi.TText.Trim.Replace("'", "''") & "'"
            KOMUT &= "      ,[a_bastar] = " & TbTarih1.Deger_Oku
            KOMUT &= "      ,[a_bittar] = " & TbTarih2.Deger_Oku
            KOMUT &= "      ,[a_gecbasdk] = " & TnGecGirPay.TextBox1.Text.Trim
            KOMUT &= "      ,[a_erkencikdk] = " & TnErkenCikPay.TextBox1.Text.Trim
            KOMUT &= "      ,[a_mesaibasdk] = " & TnMesaiBasPay.TextBox1.Text.Trim
            KOMUT &= "      ,[a_mesaimumkun] = " & IIf(MesaiUygulaComb.SelectedIndex = 0, 1, 0).ToString.Trim
            KOMUT = KOMUT & "      ,[a_grupid] = " & If(turSecComb.SelectedIndex = 1, GrupCombo.SelectedValue.ToString, "NULL")
            KOMUT = KOMUT & "      ,[a_personelid] = " & If(turSecComb.SelectedIndex = 0, PersonelComb.SelectedValue.ToString, "NULL")
            ' In an UPDATE, inserted holds the row's new values. T-SQL requires OUTPUT before
            ' WHERE.
            KOMUT &= " OUTPUT inserted.a_id WHERE a_id=" & vardiyaid.ToString
        End If

        Dim Sonuc As DataTable = eyaz.eyazdll4.SQL_TABLO_2005(KOMUT)

        ' Exactly one returned row counts as saved. Storing the id makes later saves on this
        ' screen update that row.
        If Sonuc.Rows.Count = 1 Then
            vardiyaid = Sonuc.Rows(0)(0)
            L_KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
            L_KKON.ForeColor = Color.Red
            ' Callers that show their own message or carry on pass True to suppress this one.
            If uyarma = False Then
                eyaz.eyazdll4.MKUTU("Kayıt tamamlandı.", "T", "BİLGİ")
            End If
            Return True
        Else
            eyaz.eyazdll4.MKUTU("Kayıt yapılamadı.", "T", "UYARI")
            Return False
        End If
    End Function
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        ' The header is saved silently first; on failure BaslikKaydet has already warned, and this
        ' adds a second warning.
        If BaslikKaydet(True) = False Then
            eyaz.eyazdll4.MKUTU("Başlık Kaydedilemedi", "T", "Uyarı")
            Exit Sub
        End If

        ' The cast expects the grid to expose a DataView. Reading its underlying table checks
        ' every row, whatever sorting or filtering the grid shows.
        Dim gd As DataView = tarihGrid.GridView1.DataSource
        Dim gdT As DataTable = gd.Table
        Dim degisenler As List(Of DataRow) = gdT.AsEnumerable().Where(Function(x) x("degisim") = True).ToList
        ' One UPDATE is collected per flagged row. With no flagged rows SQ stays empty and the
        ' call below only reloads.
        Dim SQ = ""
        For Each dr As DataRow In degisenler
            SQ &= " UPDATE " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyadet SET "
            ' Times are written as strings in the current culture's short time format; a day with no
            ' time (a new day, a holiday) keeps NULL.
            SQ &= "  a_bassaat=" & If(IsDBNull(dr("a_bassaat")), "NULL", "'" & Convert.ToDateTime(dr("a_bassaat")).ToShortTimeString & "'")
            SQ &= " ,a_bitsaat=" & If(IsDBNull(dr("a_bitsaat")), "NULL", "'" & Convert.ToDateTime(dr("a_bitsaat")).ToShortTimeString & "'")
            ' The tatil cell is Boolean and is written as bit 1 or 0.
            SQ &= " ,a_tatil=" & IIf(dr("a_tatil"), "1", "0")
            SQ &= " ,a_mesaikatsayi=" & dr("a_mesaikatsayi").ToString
            SQ &= " where a_id=" & dr("a_id").ToString
        Next

        ' The updates run in the same batch as the reload SELECT, so the grid comes back with
        ' every degisim flag cleared. A result with no rows counts as failure.
        If TarihGridDoldur(SQ) = False Then
            eyaz.eyazdll4.MKUTU("Detay Kaydedilemedi", "T", "Uyarı")
            Exit Sub
        End If

        eyaz.eyazdll4.MKUTU("Kayıt Tamamlandı", "T", "Bilgi")
    End Sub

    Private Sub Tmetin1_xEYAZ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TmKod.xEYAZ_KeyPress
        ' Enter in the code box moves focus to the search button instead of being typed.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            B_ARA.Focus()
        End If
    End Sub

    Private Sub TbSaat6_xEYAZ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            B_KAYIT.Focus()
        End If
    End Sub

    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        ' An empty code gets MAX(a_id)+1, or 1 for an empty table, as a suggestion; otherwise the
        ' plan with that exact code is loaded.
        If String.IsNullOrWhiteSpace(TmKod.Metin.Text) Then
            TmKod.Metin.Text = eyaz.eyazdll4.NULA(eyaz.eyazdll4.SQL_TABLO_2005("select ISNULL(MAX(a_id),0)+1 as deger from " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas"), 0, "deger")
        Else
            Dim DT As DataTable = eyaz.eyazdll4.SQL_TABLO_2005("select * from " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyamas where a_kod='" & TmKod.Metin.Text.Trim.Replace("'", "''") & "'")
            If DT.Rows.Count = 0 Then Exit Sub
            IslemEkranDoldur(DT)
        End If
    End Sub

    Private Sub IslemEkranDoldur(ByVal DT As DataTable)
        TmKod.Metin.Text = eyaz.eyazdll4.NULA(DT, 0, "a_kod")
        TmAdi.Metin.Text = eyaz.eyazdll4.NULA(DT, 0, "a_adi")
        vardiyaid = eyaz.eyazdll4.NULN(DT, 0, "a_id")
        TnErkenCikPay.TextBox1.Text = eyaz.eyazdll4.NULA(DT, 0, "a_erkencikdk")
        TnGecGirPay.TextBox1.Text = eyaz.eyazdll4.NULA(DT, 0, "a_gecbasdk")
        TnMesaiBasPay.TextBox1.Text = eyaz.eyazdll4.NULA(DT, 0, "a_mesaibasdk")
        ' A true a_mesaimumkun selects index 0, mirroring how BaslikKaydet writes it.
        MesaiUygulaComb.SelectedIndex = IIf(DT.Rows(0)("a_mesaimumkun"), 0, 1)
        TbTarih1.Deger_Ata(eyaz.eyazdll4.NULA(DT, 0, "a_bastar"))
        TbTarih2.Deger_Ata(eyaz.eyazdll4.NULA(DT, 0, "a_bittar"))

        L_KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
        L_KKON.ForeColor = Color.Red

        ' The numeric id is used as a condition, so any nonzero value counts as set. A person wins
        ' over a group, and with both 0 the target becomes index 2.
        If (eyaz.eyazdll4.NULN(DT, 0, "a_personelid")) Then
            turSecComb.SelectedIndex = 0
            PersonelComb.SelectedValue = eyaz.eyazdll4.NULN(DT, 0, "a_personelid")
        ElseIf (eyaz.eyazdll4.NULN(DT, 0, "a_grupid")) Then
            turSecComb.SelectedIndex = 1
            GrupCombo.SelectedValue = eyaz.eyazdll4.NULN(DT, 0, "a_grupid")

        Else
            turSecComb.SelectedIndex = 2
        End If

        ' Loads the day rows for the vardiyaid just set above.
        TarihGridDoldur()
    End Sub

    Private Sub turSecComb_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles turSecComb.SelectedIndexChanged
        ' Only visibility and label text change here; the other combo keeps its selection, and
        ' BaslikKaydet ignores it by index.
        If turSecComb.SelectedIndex = 0 Then
            PersonelComb.Visible = True
            GrupCombo.Visible = False
            lblSecim.Visible = True
            lblSecim.Text = "Personel"
        ElseIf turSecComb.SelectedIndex = 1 Then
            PersonelComb.Visible = False
            GrupCombo.Visible = True
            lblSecim.Visible = True
            lblSecim.Text = "Grup"
        Else
            PersonelComb.Visible = False
            GrupCombo.Visible = False
            lblSecim.Visible = False
        End If
    End Sub

    Private Sub btnBaslikKaydet_Click(sender As System.Object, e As System.EventArgs) Handles btnBaslikKaydet.Click
        ' True only for a plan not yet saved: the success message is suppressed and day rows are
        ' generated. An existing plan gets only its header saved, and its days are not rebuilt.
        Dim uyari = False
        If vardiyaid = 0 Then
            uyari = True
        End If


        If BaslikKaydet(uyari) Then
            If uyari = False Then Exit Sub

            Dim bastar As New DateTime
            bastar = Convert.ToDateTime(eyaz.eyazdll4.TTAR.UK2TR(TbTarih1.Deger_Oku.Replace("'", "")))
            Dim bittar As New DateTime
            bittar = Convert.ToDateTime(eyaz.eyazdll4.TTAR.UK2TR(TbTarih2.Deger_Oku.Replace("'", "")))

            Dim SQL = ""
            ' Do...Loop While runs the body at least once; BaslikKaydet has already rejected a
            ' start after the end. For a three-day range the loop adds three SELECT lines, one per
            ' date.
            Do
                ' Each line selects the plan id and a yyyy-MM-dd date literal, followed by a UNION
                ' ALL that joins it to the next line.
                SQL &= " Select " & vardiyaid.ToString() & ",'" & bastar.ToString("yyyy-MM-dd") & "'  UNION ALL"
                bastar = bastar.AddDays(1)
            Loop While Not DateTime.Compare(bastar, bittar) > 0
            If SQL.Length > 0 Then
                ' Cutting 9 characters removes the final "UNION ALL", leaving a valid INSERT ...
                ' SELECT. TarihGridDoldur then appends its own SELECT to load the new rows.
                Dim SQlast = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyadet (a_vardiyaid,a_tarih) " & SQL.Substring(0, (SQL.Length - 9))
                TarihGridDoldur(SQlast)
            End If
        End If
    End Sub

    Public Function TarihGridDoldur(Optional ByVal SQ As String = "") As Boolean
        ' The SELECT is appended to any batch passed in, so writes and the reload run in one call.
        ' degisim always comes back as bit 0.
        SQ &= " SELECT a_id,a_tarih,a_bassaat,a_bitsaat,a_tatil,a_mesaikatsayi,convert(bit,0) as degisim FROM  " & eyaz.eyazdll4.KUL.tfrm & "personelvardiyadet where a_vardiyaid=" & vardiyaid.ToString
        Dim dtTarih As DataTable
        dtTarih = eyaz.eyazdll4.SQL_TABLO(SQ, "tarihler", False, True)
        ' With no day rows the grid and button states stay as they were. Callers treat False as a
        ' failed save.
        If dtTarih.Rows.Count <= 0 Then
            Return False
        End If
        ' The weekday name is built on the client with "dddd", so it follows the current culture.
        dtTarih.Columns.Add("a_gun", GetType(String))
        Dim i As Integer
        For i = 0 To dtTarih.Rows.Count - 1
            Dim tarih As Date = dtTarih.Rows(i)("a_tarih")
            dtTarih.Rows(i)("a_gun") = tarih.ToString("dddd")
        Next
        ' Binding raises cell-change events, and the False flag stops the handler from marking
        ' rows during it.
        degisimKontrol = False
        tarihGrid.DataSource = dtTarih
        degisimKontrol = True

        ' The reverse of Temizle: the days become editable and the date range is locked.
        tarihGrid.Enabled = True
        tarihGroupbox.Enabled = False
        topluIslemGroupbox.Enabled = True
        B_KAYIT.Enabled = True
        Return True
    End Function

    Private Sub DeğeriYayToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeğeriYayToolStripMenuItem.Click

        DegerYay("a_bassaat")

    End Sub

    Private Sub DeğeriYayToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles DeğeriYayToolStripMenuItem1.Click
        DegerYay("a_bitsaat")
    End Sub
    Private Sub DegerYay(ByVal alanadi As String)
        ' Copies the focused row's value into every row below it; rows above are untouched. Each
        ' write raises CellValueChanged, which flags the row for B_KAYIT_Click.
        Dim secili As Integer = tarihGrid.GridView1.FocusedRowHandle
        If secili < 0 Then Exit Sub

        For i = secili + 1 To tarihGrid.GridView1.RowCount - 1
            tarihGrid.GridView1.SetRowCellValue(i, alanadi, tarihGrid.GridView1.GetFocusedRowCellValue(alanadi))
        Next

    End Sub

    Private Sub tarihGrid_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles tarihGrid.XGrid_CellValueChanged
        ' Skips changes while the code is binding or flagging, and negative handles, which are not
        ' data rows.
        If degisimKontrol = False Or e.RowHandle < 0 Then Exit Sub

        ' Cleared around the flag write because that write raises this event again.
        degisimKontrol = False
        tarihGrid.GridView1.SetRowCellValue(e.RowHandle, "degisim", True)
        degisimKontrol = True

    End Sub

    Private Sub btnTatilEkle_Click(sender As System.Object, e As System.EventArgs) Handles btnTatilEkle.Click
        topluTatilGunDuzenle(True)
    End Sub

    Private Sub btnTatilCikar_Click(sender As System.Object, e As System.EventArgs) Handles btnTatilCikar.Click
        topluTatilGunDuzenle(False)
    End Sub

    Private Sub topluTatilGunDuzenle(ByVal tatil As Boolean)
        Dim i As Integer
        For i = 0 To tarihGrid.GridView1.RowCount - 1

            ' Maps the combo index to .NET DayOfWeek: index 0 gives 1 (Monday), index 6 gives 0
            ' (Sunday). Every row on that weekday is set, and the change event flags it for
            ' saving.
            If Convert.ToDateTime(tarihGrid.GridView1.GetRowCellValue(i, "a_tarih")).DayOfWeek = (topluGunSec.SelectedIndex + 1) Mod 7 Then
                tarihGrid.GridView1.SetRowCellValue(i, "a_tatil", tatil)
            End If

        Next
    End Sub

End Class
