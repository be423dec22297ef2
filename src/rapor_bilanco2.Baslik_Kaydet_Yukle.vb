' Maintains named balance-sheet headers (a name plus start and end dates) in the malitablomasbil
' table, with a search list on the first tab and an editing tab that shows the header's lines from
' malitablobil. The current header id lives in KKON.Tag: empty or zero means a new record, and any
' other value is the a_id being edited. Button3 (new) and Button4 (edit from the list) set that
' state and switch to the editing tab. Button7 then inserts or updates depending on it, and
' Grid_Yukle reloads the line grids filtered by it. The line editor's type combo and account-code
' box swap panels and resolve chart-of-accounts codes from muhpln.
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns

Imports DevExpress.XtraGrid
Imports DevExpress.Utils


Partial Public Class rapor_bilanco2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the header. Validation stops at the first empty field and focuses it. Val(KKON.Tag) is
    ''' 0 for both "" and 0, so either value takes the insert branch.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Dim SQLC As String
        Dim TMP As New DataTable()
        Dim TMP_ID As Int64 = 0
        If TextBox2.Text = "" Then eyazdll4.MKUTU("Bilanço Adı Boş Olamaz", "T", "Uyarı") : TextBox2.Focus() : Exit Sub
        ' An empty masked date reads as either underscores or spaces depending on the mask's
        ' state, so both spellings count as empty.
        If TbTarih1.TextBox1.Text = "__.__.____" Or TbTarih1.TextBox1.Text = "  .  .    " Then eyazdll4.MKUTU("Tarih Boş Olamaz", "T", "Uyarı") : TbTarih1.Focus() : Exit Sub
        If TbTarih2.TextBox1.Text = "__.__.____" Or TbTarih2.TextBox1.Text = "  .  .    " Then eyazdll4.MKUTU("Tarih Boş Olamaz", "T", "Uyarı") : TbTarih2.Focus() : Exit Sub
        If Val(KKON.Tag) = 0 Then
            SQLC = ""
            ' The new id is the current maximum plus one. For example, with a_id values 3, 5 and 7
            ' the new header gets 8. Two saves running at once could read the same maximum.
            SQLC = "SELECT MAX(a_id) as EB"
            SQLC &= " FROM " & eyazdll4.KUL.tfrm & "malitablomasbil"
            TMP = SQL_TABLO(SQLC, "T")
            TMP_ID = NULN(TMP, 0, "EB") + 1
            SQLC = ""
            SQLC = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablomasbil"
            SQLC &= " ( a_id,   a_adi, a_btarih, a_starih)"
            ' Dates are passed through TTAR.TR2UK before being written. Single quotes in the name
            ' are doubled so the text stays inside its SQL literal.
            SQLC &= " VALUES (" & TMP_ID & ",  '" & Replace(TextBox2.Text, "'", "''") & "','" & eyazdll4.TTAR.TR2UK(TbTarih1.TextBox1.Text) & "','" & eyazdll4.TTAR.TR2UK(TbTarih2.TextBox1.Text) & "' )"
            ' Only after a successful insert does KKON.Tag take the new id, which switches the
            ' form into edit mode. A second press of the button then updates this row instead of
            ' inserting another.
            If SQL_KOS(SQLC) Then
                KKON.Tag = TMP_ID
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                ' Button12_Click runs before Grid_Yukle(4), so the grids are reloaded last,
                ' against the new id.
                Button12_Click(sender, e)
                Grid_Yukle(4)
            Else
                eyazdll4.MKUTU("Kayıt Eklenemedi", "T", "Uyarı")
            End If
        Else
            SQLC = ""
            ' The update branch rewrites all three fields of the row whose a_id is Val(KKON.Tag).
            ' A failed update only shows a warning and leaves the form as it is.
            SQLC = "UPDATE " & eyazdll4.KUL.tfrm & "malitablomasbil"
            SQLC &= " SET "
            SQLC &= " a_adi    = N'" & Replace(TextBox2.Text, "'", "''") & "',"
            SQLC &= " a_btarih = N'" & eyazdll4.TTAR.TR2UK(TbTarih1.TextBox1.Text) & "',"
            SQLC &= " a_starih = N'" & eyazdll4.TTAR.TR2UK(TbTarih2.TextBox1.Text) & "' "
            SQLC &= " WHERE a_id=" & Val(KKON.Tag) & ""
            If Not SQL_KOS(SQLC, False) Then
                eyazdll4.MKUTU("Kayıt Güncellenemedi", "T", "Uyarı")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the header's lines by type: 1 into XGrid2, 2 into XGrid3, 3 into XGrid4. Each is
    ''' filtered by a_mid = Val(KKON.Tag) and ordered by a_kod, so a new record (Tag "") queries
    ''' a_mid = 0. Any other value of Yukle loads nothing.
    ''' </summary>
    Private Sub Grid_Yukle(ByVal Yukle As Integer)
        Dim SQLC As String = ""
        Dim ACK As New DataTable()
        Dim pas As New DataTable()
        Dim akt As New DataTable()


        ' FARE(Me, 1) and FARE(Me, 0) bracket the work. With Yukle = 4 each nested call makes its
        ' own pair of calls before the outer FARE(Me, 0) runs.
        eyazdll4.FARE(Me, 1)
        Select Case Yukle
            Case 1
                SQLC = ""
                SQLC = "SELECT a_id, a_kod, a_adi, a_ondon, a_caridon, a_hestur"
                SQLC &= " FROM " & eyazdll4.KUL.tfrm & "malitablobil"
                SQLC &= " where a_tur = 1  and a_mid = " & Val(KKON.Tag) & ""
                SQLC &= " ORDER BY a_kod"
                akt = SQL_TABLO(SQLC, "aktif")
                XGrid2.DataSource = akt
            Case 2
                SQLC = ""
                SQLC = "SELECT a_id, a_kod, a_adi, a_ondon, a_caridon, a_hestur"
                SQLC &= " FROM " & eyazdll4.KUL.tfrm & "malitablobil"
                SQLC &= " where a_tur = 2  and a_mid = " & Val(KKON.Tag) & ""
                SQLC &= " ORDER BY a_kod"
                pas = SQL_TABLO(SQLC, "pasif")
                XGrid3.DataSource = pas
            Case 3
                SQLC = ""
                SQLC = "SELECT a_mid, a_tur, a_kod, a_adi, a_id"
                SQLC &= " FROM " & eyazdll4.KUL.tfrm & "malitablobil"
                SQLC &= " WHERE (a_mid = " & Val(KKON.Tag) & ") AND (a_tur = 3)"
                SQLC &= " ORDER BY a_kod"
                ACK = SQL_TABLO(SQLC, "ACK")
                XGrid4.DataSource = ACK
            ' Case 4 reloads the three grids through recursive calls in the order 1, 2, 3.
            Case 4
                Grid_Yukle(1)
                Grid_Yukle(2)
                Grid_Yukle(3)
        End Select
        eyazdll4.FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Fills the header list on the first tab. A non-empty TextBox1 restricts it to names starting
    ''' with that text, so "Ak" matches "Aktif 2023" but not "Yeni Aktif". An empty box lists every
    ''' header.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim SQLC As String
        Dim TMP As New DataTable()

        SQLC = ""
        SQLC = "SELECT a_id,a_adi,a_btarih,a_starih"
        SQLC &= " FROM " & eyazdll4.KUL.tfrm & "malitablomasbil"
        If TextBox1.Text <> "" Then SQLC &= " WHERE a_adi LIKE N'" & Replace(TextBox1.Text, "'", "''") & "%'"
        TMP = SQL_TABLO(SQLC, "T")
        XGrid1.DataSource = TMP
    End Sub

    ''' <summary>
    ''' Puts the form into new-record mode. The empty Tag makes the next save insert, and both dates
    ''' default to TTAR.TARIH.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

        KKON.Tag = ""
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        TextBox2.Text = ""
        TbTarih1.TextBox1.Text = eyazdll4.TTAR.TARIH
        TbTarih2.TextBox1.Text = eyazdll4.TTAR.TARIH
        ' Each line grid is emptied by selecting every row and deleting the selection.
        XGrid2.GridView1.SelectAll()
        XGrid2.GridView1.DeleteSelectedRows()
        XGrid3.GridView1.SelectAll()
        XGrid3.GridView1.DeleteSelectedRows()
        XGrid4.GridView1.SelectAll()
        XGrid4.GridView1.DeleteSelectedRows()
        XGrid5.GridView1.SelectAll()
        XGrid5.GridView1.DeleteSelectedRows()
        ' Reloads with the empty Tag, so the grids show whatever lines have a_mid = 0.
        Grid_Yukle(4)
        ' TAB_IZIN is True only while the tab is being changed from code here. It is reset
        ' immediately afterwards, so it is set only for the duration of this programmatic switch.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
        TAB_IZIN = False
    End Sub


    ''' <summary>
    ''' Opens the header selected in XGrid1 for editing. If reading the selected row's a_id throws
    ''' (for example, with no row selected), the handler returns silently.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim SQLC As String = ""
        Dim TMP As New DataTable()
        Dim SAT As Int64 = 0
        Try
            SAT = eyazdll4.NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            SAT = 0
            Exit Sub
        End Try


        ' Re-reads the header from the database rather than trusting the grid row, so a header
        ' deleted since the list was filled produces the not-found warning.
        SQLC = ""
        SQLC = "SELECT a_id,a_adi,a_btarih,a_starih"
        SQLC &= " FROM " & eyazdll4.KUL.tfrm & "malitablomasbil"
        SQLC &= " WHERE a_id=" & SAT
        TMP = SQL_TABLO(SQLC, "T")
        If TMP.Rows.Count = 0 Then
            eyazdll4.MKUTU("Düzeltilmek İstenilen Kayıt Bulunamadı", "T", "Uyarı")
            Exit Sub
        Else
            ' KKON.Tag must be set before Grid_Yukle(4), because the grids filter their lines by
            ' it.
            KKON.Tag = SAT
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red

            TextBox2.Text = eyazdll4.NULA(TMP, 0, "a_adi")
            TbTarih1.TextBox1.Text = eyazdll4.NULA(TMP, 0, "a_btarih")
            TbTarih2.TextBox1.Text = eyazdll4.NULA(TMP, 0, "a_starih")
            Grid_Yukle(4)
            TAB_IZIN = True
            TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
            TAB_IZIN = False
        End If
    End Sub
    ''' <summary>
    ''' Returns to the list tab and refreshes it through Button2, so any header saved in the
    ''' meantime appears. The TAB_IZIN flag covers the PerformClick as well as the tab switch.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(0)
        Button2.PerformClick()
        TAB_IZIN = False
    End Sub

    ''' <summary>
    ''' Defines the columns of the five grids and loads their layouts, then fills the combo boxes
    ''' and prepares the date and code input controls. All grid columns share one bold Arial 8 font.
    ''' </summary>
    Private Sub rapor_bilanco2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Fnt As Font = New Font("Arial", 8, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Kolon_Ekle("T", 2, "Adı", "a_adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Kolon_Ekle("T", 3, "Başlangıç Tarihi", "a_btarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Kolon_Ekle("T", 4, "Bitiş Tarihi", "a_starih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Tasarim_Yukle()

        ' XGrid2 and XGrid3 are given the same eleven columns. Grid_Yukle's query selects a_id
        ' through a_hestur for them.
        XGrid2.X_Kolon_Ekle("T", 1, "Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 300, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 4, "Önceki Dönem", "a_ondon", 100, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 5, "Mevcut Dönem", "a_caridon", 100, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 6, "Hesap Tur", "a_hestur", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 7, "Hesap Tip", "a_hestip", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 8, "Hesap ID", "a_hesid", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 9, "Hesap Adı", "a_hesap", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 10, "İşlem Tur", "a_isltur", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Kolon_Ekle("T", 11, "Formul", "a_formul", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid2.X_Tasarim_Yukle()


        XGrid3.X_Kolon_Ekle("T", 1, "Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 300, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 4, "Önceki Dönem", "a_ondon", 100, 20, "", "##,###.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 5, "Mevcut Dönem", "a_caridon", 100, 20, "", "##,###.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 6, "Hesap Tur", "a_hestur", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 7, "Hesap Tip", "a_hestip", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 8, "Hesap ID", "a_hesid", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 9, "Hesap Adı", "a_hesap", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 10, "İşlem Tur", "a_isltur", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Kolon_Ekle("T", 11, "Formul", "a_formul", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid3.X_Tasarim_Yukle()


        XGrid4.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid4.X_Kolon_Ekle("T", 2, "Kod", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid4.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 300, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid4.X_Tasarim_Yukle()

        XGrid5.X_Kolon_Ekle("T", 1, "Sıra", "a_sira", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid5.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid5.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid5.X_Kolon_Ekle("T", 4, "Türü", "a_isltur", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fnt)
        ' The formula grid XGrid5 gets its own sequence, code, name and operation-type columns.
        XGrid5.X_Tasarim_Yukle()
        ' Yeni and a new line empty the formula list by selecting all its rows and deleting them.
        XGrid5.GridView1.OptionsSelection.MultiSelect = True



        ' CB_Tur items come from Sozlukde_Bul in the current language. CB_Tur_SelectedIndexChanged
        ' compares against the same lookups, so the two lists must stay in step.
        CB_Tur.Items.Clear()
        CB_Tur.Items.Add(Sozlukde_Bul("Grup", eyazdll4.L_LISAN))
        CB_Tur.Items.Add(Sozlukde_Bul("Hesap", eyazdll4.L_LISAN))
        CB_Tur.Items.Add(Sozlukde_Bul("Formül", eyazdll4.L_LISAN))
        CB_Tur.Items.Add(Sozlukde_Bul("Açıklama", eyazdll4.L_LISAN))
        CB_Tur.SelectedIndex = 0

        CB_HTip.Items.Clear()
        CB_HTip.Items.Add(Sozlukde_Bul("Bakiye", eyazdll4.L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Borç", eyazdll4.L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Alacak", eyazdll4.L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Borç Bakiyesi", eyazdll4.L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Alacak Bakiyesi", eyazdll4.L_LISAN))
        CB_HTip.SelectedIndex = 0


        ' The CB_Islem texts are fixed and not looked up in the dictionary.
        CB_Islem.Items.Clear()
        CB_Islem.Items.Add("Eklenecek")
        CB_Islem.Items.Add("Çıkartılacak")
        CB_Islem.SelectedIndex = 0
        ' The date boxes start at TTAR.TARIH and are sized 10. The code and name boxes start empty
        ' and are sized 50 and 100.
        TbTarih1.Yukle2("TbTarih1", TbTarih2, TextBox2, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, eyazdll4.TTAR.TARIH, Me)
        TbTarih2.Yukle2("TbTarih2", Button7, TbTarih1, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, eyazdll4.TTAR.TARIH, Me)
        TM_BKod.Yukle2("TM_BKod", TM_BAdi, TM_BKod, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        TM_BAdi.Yukle2("TM_BAdi", CB_Tur, TM_BKod, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
        TM_HKod.Yukle2("TM_hKod", CB_HTip, CB_Tur, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
    End Sub

    ''' <summary>
    ''' Only hides the line-editing group box; nothing is saved or cleared.
    ''' </summary>
    Private Sub BT_PnKapat_Click(sender As System.Object, e As System.EventArgs) Handles BT_PnKapat.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the panel matching the chosen line type by comparing the displayed text with the
    ''' translated names. Grup and Açıklama hide both panels, and text matching none of the cases
    ''' leaves the panels as they were.
    ''' </summary>
    Private Sub CB_Tur_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Tur.SelectedIndexChanged
        Select Case CB_Tur.Text
            Case Sozlukde_Bul("Grup", eyazdll4.L_LISAN)
                Pnl_Formul.Visible = False
                Pnl_Hesap.Visible = False
            Case Sozlukde_Bul("Hesap", eyazdll4.L_LISAN)
                Pnl_Formul.Visible = False
                Pnl_Hesap.Visible = True
            Case Sozlukde_Bul("Formül", eyazdll4.L_LISAN)
                Pnl_Formul.Visible = True
                Pnl_Hesap.Visible = False
                ' The formula panel is placed at (6, 115) and stretched to fill the group box,
                ' less 15 in width and 156 in height. A 500 by 400 group box, for example, gives a
                ' 485 by 244 panel.
                Pnl_Formul.Location = New Point(6, 115)
                Pnl_Formul.Size = New Point(GroupBox1.Size.Width - 15, GroupBox1.Size.Height - 156)
                ' The formula input and Label10 are cleared before formul_goster loads the
                ' formula. Val turns a non-numeric LBL_TUR or K_ID text into 0.
                Tmetin3.Metin.Text = ""
                Tmetin3.Metin.Tag = ""
                Label10.Text = ""
                formul_goster(Val(LBL_TUR.Text), Val(K_ID.Text))

            Case Sozlukde_Bul("Açıklama", eyazdll4.L_LISAN)
                Pnl_Formul.Visible = False
                Pnl_Hesap.Visible = False

        End Select
    End Sub

    ''' <summary>
    ''' F3 opens the A_YARDIM picker loaded with HPLAN_Y as a modal dialog. Only a non-empty
    ''' returned KOD fills the code, its id in Tag and the account name.
    ''' </summary>
    Private Sub TM_HKod_xEYAZ_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TM_HKod.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim f3 As New A_YARDIM
            f3.YUKLE("HPLAN_Y")
            f3.ShowDialog()
            If f3.KOD <> "" Then
                TM_HKod.Metin.Text = f3.KOD
                TM_HKod.Metin.Tag = f3.ID
                Lbl_hesapAdi.Text = f3.ADI
            End If
            ' The picker is disposed once its values are read, and focus returns to the code box.
            f3.Dispose()
            TM_HKod.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Whenever focus leaves the code box, the typed code is looked up in muhpln by exact a_kod.
    ''' The Tag id and the name label are then replaced from the first matching row, so they follow
    ''' the text even after an F3 pick.
    ''' </summary>
    Private Sub TM_HKod_xEYAZ_LostFocus(sender As Object, e As System.EventArgs) Handles TM_HKod.xEYAZ_LostFocus

        Dim SQLC As String
        Dim Tmp As New DataTable()
        SQLC = ""
        SQLC = "SELECT a_id, a_kod, a_adi"
        SQLC &= " FROM " & eyazdll4.KUL.tfrm & "muhpln"
        SQLC &= " WHERE (a_kod = '" & Replace(TM_HKod.Metin.Text, "'", "''") & "')"
        Tmp = SQL_TABLO(SQLC, "t")
        TM_HKod.Metin.Tag = NULN(Tmp, 0, "a_id")
        Lbl_hesapAdi.Text = NULA(Tmp, 0, "a_adi")

    End Sub

End Class
