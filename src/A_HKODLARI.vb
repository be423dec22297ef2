' Maintains lists of named codes for each entry. DGV1 lists the entries from the maxid table whose
' a_kod is not null, and the a_id of the focused entry is the a_tur key for every other table the
' form reads or writes. VERI_YUKLE runs on each focus change in DGV1. It fills TextBox1–TextBox5
' from hk_adlar, binds DataGridView1–DataGridView5 to hk_ad1–hk_ad5, and binds DataGridView6 to
' hk_ad6, which is also filtered by the a_cid held in HL_LISTE1.T_Kod.Tag. Button2–Button7 save
' grids 1–6 row by row, and Button8–Button13 run the matching save first, then delete the selected
' rows and reload that grid. Every table name gets the KUL.tfrm prefix (KUL.tper for maxid), and
' each statement is built as text with the values concatenated in.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz.eyazdll4

Public Class A_HKODLARI
    ''' <summary>
    ''' Set by the save handlers (Button2–Button7) when any row fails, and cleared at the start of
    ''' each save. The delete handlers read it right after triggering a save, so a failed save stops
    ''' the delete; it only reflects the most recent save run.
    ''' </summary>
    Private _KayitHatasi As Boolean = False
    ''' <summary>
    ''' Reloads the whole editing area for the entry focused in DGV1. The header texts come from
    ''' hk_adlar, and each detail grid is rebound to a fresh DataTable with a blank row appended.
    ''' Any unsaved edits in the six grids or the five text boxes are replaced.
    ''' </summary>
    Sub VERI_YUKLE()
        Dim Sorgu As String = ""
        Dim TAB_HKA1 As DataTable = New DataTable
        Dim TAB_HKA2 As DataTable = New DataTable
        Dim TAB_HKA3 As DataTable = New DataTable
        Dim TAB_HKA4 As DataTable = New DataTable
        Dim TAB_HKA5 As DataTable = New DataTable
        Dim TAB_HKA6 As DataTable = New DataTable
        Dim TAB_HKA7 As DataTable = New DataTable

        ' A row index below zero means no entry is focused. The Else branch then clears the texts
        ' and binds every grid to an empty result that still has the expected columns.
        If DGV1.CurrentCell.RowIndex >= 0 Then
            ' hk_adlar holds at most one row per a_tur, because B_KAYIT deletes before it inserts.
            ' Row 0 is the only row read here.
            Sorgu = "SELECT a_tur, a_ad1, a_ad2, a_ad3, a_ad4, a_ad5"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_adlar"
            Sorgu = Sorgu & " WHERE(a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ")"
            TAB_HKA1 = SQL_TABLO(Sorgu)
            ' Each NULA call reads row 0 of the result for the named column, so an entry with no
            ' hk_adlar row gets whatever NULA yields for a missing row.
            TextBox1.Text = NULA(TAB_HKA1, 0, "a_ad1")
            TextBox2.Text = NULA(TAB_HKA1, 0, "a_ad2")
            TextBox3.Text = NULA(TAB_HKA1, 0, "a_ad3")
            TextBox4.Text = NULA(TAB_HKA1, 0, "a_ad4")
            TextBox5.Text = NULA(TAB_HKA1, 0, "a_ad5")
            ' The labels mirror the five names as they were loaded. They keep those texts until
            ' VERI_YUKLE runs again, even after B_KAYIT saves new names.
            Label6.Text = TextBox1.Text
            Label7.Text = TextBox2.Text
            Label8.Text = TextBox3.Text
            Label9.Text = TextBox4.Text
            Label10.Text = TextBox5.Text

            Sorgu = ""
            ' The selected columns a_tur, a_sira and a_deger must match the field names bound in
            ' A_HKODLARI_Load and the names the save and delete handlers read cells by. Renaming
            ' one side breaks the binding or the cell lookups.
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad1"
            Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
            TAB_HKA1 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView1.DataSource = TAB_HKA1
            ' The appended blank row has no a_tur value, and that empty a_tur is what makes
            ' Button2 treat the row as new and INSERT it instead of updating it.
            DataGridView1.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad2"
            Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
            TAB_HKA2 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView2.DataSource = TAB_HKA2
            DataGridView2.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad3"
            Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
            TAB_HKA3 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView3.DataSource = TAB_HKA3
            DataGridView3.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad4"
            Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
            TAB_HKA4 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView4.DataSource = TAB_HKA4
            DataGridView4.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad5"
            Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
            TAB_HKA5 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView5.DataSource = TAB_HKA5
            DataGridView5.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            ' hk_ad6 adds a_cid to the key, so its rows are per entry and per the account chosen
            ' in HL_LISTE1. A Tag of 0 or blank goes through Val as 0 and loads the rows stored
            ' under a_cid 0.
            Sorgu = "SELECT a_tur, a_cid, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad6"
            Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
            Sorgu = Sorgu & " AND   a_cid = " & Val(HL_LISTE1.T_Kod.Tag) & ""
            TAB_HKA6 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView6.DataSource = TAB_HKA6
            DataGridView6.GridView1.AddNewRow()

        Else
            ' With no entry focused, the texts and labels are cleared so nothing from the last
            ' entry stays on screen for editing.
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            Label6.Text = ""
            Label7.Text = ""
            Label8.Text = ""
            Label9.Text = ""
            Label10.Text = ""

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad1"
            ' The value -1 is used as the key in place of a focused entry's a_id. The grids still
            ' receive a table with the right columns, so the later column lookups by name keep
            ' working.
            Sorgu = Sorgu & " WHERE a_tur = " & -1 & ""
            TAB_HKA1 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView1.DataSource = TAB_HKA1
            DataGridView1.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad2"
            Sorgu = Sorgu & " WHERE a_tur = " & -1 & ""
            TAB_HKA2 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView2.DataSource = TAB_HKA2
            DataGridView2.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad3"
            Sorgu = Sorgu & " WHERE a_tur = " & -1 & ""
            TAB_HKA3 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView3.DataSource = TAB_HKA3
            DataGridView3.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad4"
            Sorgu = Sorgu & " WHERE a_tur = " & -1 & ""
            TAB_HKA4 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView4.DataSource = TAB_HKA4
            DataGridView4.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad5"
            Sorgu = Sorgu & " WHERE a_tur = " & -1 & ""
            TAB_HKA5 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView5.DataSource = TAB_HKA5
            DataGridView5.GridView1.AddNewRow()

            '***********************************************************************************************

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_cid, a_sira, a_deger"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad6"
            Sorgu = Sorgu & " WHERE a_tur = " & -1 & ""
            ' Both parts of the hk_ad6 key are set to -1 here, matching the two-part filter used
            ' when an entry is focused.
            Sorgu = Sorgu & " AND   a_cid = " & -1 & ""
            TAB_HKA6 = SQL_TABLO(Sorgu, "T", True, True, True)
            DataGridView6.DataSource = TAB_HKA6
            DataGridView6.GridView1.AddNewRow()
        End If
    End Sub
    ''' <summary>
    ''' Sets up the six detail grids and DGV1, then loads the entry list. Column setup runs before
    ''' any DataSource is assigned, so the first VERI_YUKLE triggered by binding DGV1 finds columns
    ''' named a_tur, a_sira, a_cid and a_deger.
    ''' </summary>
    Private Sub A_HKODLARI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'GRID KOLON AYARLARINI YAPIYORUM
        Dim Sorgu As String
        Dim DGV_AYAR As DataTable = New DataTable
        ' One bold font instance is shared by every column defined below.
        Dim F1 As New Font("Arial", 8, FontStyle.Bold)

        ' The field names passed here (a_tur, a_sira, a_deger) tie each column to the columns
        ' returned by the SELECTs in VERI_YUKLE and the delete handlers.
        DataGridView1.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView1.X_Kolon_Ekle("T", 1, "Id Nosu", "a_sira", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView1.X_Kolon_Ekle("T", 2, "Adı", "a_deger", 400, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        ' X_Tasarim_Yukle is called once per grid, after all of that grid's X_Kolon_Ekle calls.
        DataGridView1.X_Tasarim_Yukle()

        DataGridView2.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView2.X_Kolon_Ekle("T", 1, "Id Nosu", "a_sira", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView2.X_Kolon_Ekle("T", 2, "Adı", "a_deger", 400, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView2.X_Tasarim_Yukle()

        DataGridView3.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView3.X_Kolon_Ekle("T", 1, "Id Nosu", "a_sira", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView3.X_Kolon_Ekle("T", 2, "Adı", "a_deger", 400, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView3.X_Tasarim_Yukle()

        DataGridView4.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView4.X_Kolon_Ekle("T", 1, "Id Nosu", "a_sira", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView4.X_Kolon_Ekle("T", 2, "Adı", "a_deger", 400, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView4.X_Tasarim_Yukle()

        DataGridView5.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView5.X_Kolon_Ekle("T", 1, "Id Nosu", "a_sira", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView5.X_Kolon_Ekle("T", 2, "Adı", "a_deger", 400, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView5.X_Tasarim_Yukle()

        ' DataGridView6 gets an extra a_cid column because hk_ad6 is keyed by a_tur, a_cid and
        ' a_sira. Button7 and Button13 read and write that column by name.
        DataGridView6.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView6.X_Kolon_Ekle("T", 1, "Cari Id Nosu", "a_cid", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView6.X_Kolon_Ekle("T", 2, "Id Nosu", "a_sira", 50, 10, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView6.X_Kolon_Ekle("T", 3, "Adı", "a_deger", 400, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DataGridView6.X_Tasarim_Yukle()

        ' Only maxid rows with a non-null a_kod are listed, ordered by a_adi. The a_id column of
        ' this result is the a_tur key used everywhere else in the form.
        Sorgu = "Select a_gc, a_id, a_tur, a_kod, a_adi"
        Sorgu = Sorgu & " From " & KUL.tper & "maxid"
        Sorgu = Sorgu & " Where (NOT (a_kod IS NULL))"
        Sorgu = Sorgu & " Order By a_adi"
        DGV_AYAR = eyaz.eyazdll4.SQL_TABLO(Sorgu)

        ' Column order is a_gc, a_id, a_tur, a_kod, a_adi. Other handlers read the key by the name
        ' "a_id", not by position, so reordering these columns is safe for them.
        DGV1.X_Kolon_Ekle("T", 0, "G/C", "a_gc", 50, 50, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DGV1.X_Kolon_Ekle("T", 1, "Id Nosu", "a_id", 50, 50, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DGV1.X_Kolon_Ekle("T", 2, "Türü", "a_tur", 70, 70, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DGV1.X_Kolon_Ekle("T", 3, "Kodu", "a_kod", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DGV1.X_Kolon_Ekle("T", 4, "Adı", "a_adi", 250, 250, "0", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F1)
        DGV1.X_Tasarim_Yukle()

        ' Binding the list here can move focus in DGV1, which runs VERI_YUKLE through the
        ' focus-changed handlers. That is why the detail grids are configured above this line.
        DGV1.DataSource = DGV_AYAR

        ' The lookup's header text comes from Sozlukde_Bul, using the current L_LISAN setting.
        HL_LISTE1.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Cari Kodu", eyaz.eyazdll4.L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "CARI_Y"
        ' Button14 is handed to the lookup as T_ENT_GIT. Button14_Click is the handler that
        ' reloads DataGridView6 for the chosen a_cid.
        HL_LISTE1.T_ENT_GIT = Button14

        ' The form is placed at the top-left corner, and Lisan_Yukle is applied to the form after
        ' all controls are set up.
        Me.Location = New Point(0, 0)
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Replaces the hk_adlar row for the focused entry by deleting any existing row and inserting
    ''' one with the five trimmed names. This keeps at most one row per a_tur. If the INSERT fails
    ''' after the DELETE, the entry is left with no row.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim Sorgu As String = ""

        Sorgu = ""
        Sorgu = "DELETE "
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_adlar"
        ' Unlike the grid handlers, this one has no RowIndex check. It uses the focused DGV1 row's
        ' a_id directly.
        Sorgu = Sorgu & " WHERE(a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ")"
        SQL_KOS(Sorgu)
        Sorgu = "INSERT INTO " & KUL.tfrm & "hk_adlar (a_tur, a_ad1, a_ad2, a_ad3, a_ad4, a_ad5)"
        Sorgu = Sorgu & " VALUES "
        Sorgu = Sorgu & " ( "
        Sorgu = Sorgu & " " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ", "
        ' Each name is passed through TIRNAK and Trim, then placed inside an N'…' literal so the
        ' Unicode text is kept.
        Sorgu = Sorgu & " N'" & Trim(TIRNAK(TextBox1.Text)) & "', "
        Sorgu = Sorgu & " N'" & Trim(TIRNAK(TextBox2.Text)) & "', "
        Sorgu = Sorgu & " N'" & Trim(TIRNAK(TextBox3.Text)) & "', "
        Sorgu = Sorgu & " N'" & Trim(TIRNAK(TextBox4.Text)) & "', "
        Sorgu = Sorgu & " N'" & Trim(TIRNAK(TextBox5.Text)) & "' "
        Sorgu = Sorgu & " ) "
        SQL_KOS(Sorgu)
        ' The confirmation is shown after both statements have been sent; no result from SQL_KOS
        ' is checked.
        SORU("Bilgi", "Kayıt Tamamlandı")
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closes the editor by disposing the form, so any unsaved grid edits are dropped.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Reloads DataGridView6 for the focused entry and the a_cid in HL_LISTE1.T_Kod.Tag. It refuses
    ''' when Val of the Tag is 0, so a blank or non-numeric Tag counts as no account chosen.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim Sorgu As String = ""
        Dim DGV_CARIHAR As DataTable = New DataTable

        If DGV1.CurrentCell.RowIndex >= 0 Then
            If Val(HL_LISTE1.T_Kod.Tag) = 0 Then
                SORU("Uyarı", "Cari Hesap Seçilmeden Hareket Özel Kodları Listelenemez.")
                HL_LISTE1.Focus()
                ' Exit Sub also skips the Enabled = True line below, so the grid's enabled state
                ' is left as it was.
                Exit Sub
            Else
                Sorgu = ""
                Sorgu = "SELECT a_tur, a_cid, a_sira, a_deger"
                Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad6"
                Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
                Sorgu = Sorgu & " AND   a_cid = " & Val(HL_LISTE1.T_Kod.Tag) & ""
                ' Unlike VERI_YUKLE and Button13, this reload does not append a blank row; the
                ' user adds one with the Insert key.
                DGV_CARIHAR = SQL_TABLO(Sorgu, "T", True, True, True)
                DataGridView6.DataSource = DGV_CARIHAR
            End If
        End If
        ' This runs both after a reload and when no entry is focused.
        DataGridView6.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves DataGridView6 into hk_ad6, in the same way as Button2. The differences are that new
    ''' rows take the next a_sira within both a_tur and a_cid, and the UPDATE matches on all three
    ''' key columns.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim i As Integer = 0
        Dim Sorgu As String = ""
        Dim DGV_SIRANO As DataTable = New DataTable
        Dim _Sira As Long = 0

        _KayitHatasi = False
        ' Stops before touching the database when no entry is focused, leaving _KayitHatasi False
        ' so the delete step of Button13 still runs.
        If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
        For i = 0 To DataGridView6.Rows.Count - 1
            Try
                ' Rows added with AddNewRow have a DBNull a_tur, and DBNull.ToString() returns an
                ' empty string, so those rows take the insert path.
                If (DataGridView6.Item("a_tur", i).Value).ToString = "" Then
                    Sorgu = ""
                    ' The next number is computed per key. For example, stored a_sira values 1, 2
                    ' and 5 for this a_tur and a_cid give MAX 5, so the new row gets 6. Each new
                    ' row queries again after the previous INSERT, so two new rows after MAX 5 get
                    ' 6 and 7.
                    Sorgu = "SELECT MAX(a_sira) AS EBSIRA"
                    Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad6"
                    Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
                    Sorgu = Sorgu & " AND   a_cid = " & Val(HL_LISTE1.T_Kod.Tag) & ""
                    DGV_SIRANO = SQL_TABLO(Sorgu)
                    ' If the key has no rows, MAX returns NULL. The first row then gets 1 when
                    ' NULN yields 0 for that null.
                    _Sira = NULN(DGV_SIRANO, 0, "EBSIRA") + 1

                    Sorgu = ""
                    Sorgu = "INSERT INTO " & KUL.tfrm & "hk_ad6 (a_tur, a_cid, a_sira, a_deger)"
                    Sorgu = Sorgu & " VALUES "
                    Sorgu = Sorgu & " ( "
                    Sorgu = Sorgu & " " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ", "
                    Sorgu = Sorgu & " " & Val(HL_LISTE1.T_Kod.Tag) & ", "
                    Sorgu = Sorgu & " " & _Sira & ", "
                    Sorgu = Sorgu & " N'" & TIRNAK("" & DataGridView6.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " ) "
                    SQL_KOS(Sorgu)

                    ' The keys are written back into the grid row so that a second save of the
                    ' same row takes the UPDATE path instead of inserting it again.
                    DataGridView6.GridView1.SetRowCellValue(i, "a_tur", Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
                    DataGridView6.GridView1.SetRowCellValue(i, "a_cid", Val(HL_LISTE1.T_Kod.Tag))
                    DataGridView6.GridView1.SetRowCellValue(i, "a_sira", _Sira)
                Else
                    ' Only a_deger changes for existing rows. The key columns come from the grid
                    ' cells, not from DGV1, so a row keeps the keys it was loaded with.
                    Sorgu = "UPDATE " & KUL.tfrm & "hk_ad6"
                    Sorgu = Sorgu & " SET "
                    Sorgu = Sorgu & " a_deger = N'" & TIRNAK("" & DataGridView6.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " WHERE "
                    Sorgu = Sorgu & " a_tur  = " & Val(DataGridView6.Item("a_tur", i).Value) & " AND "
                    Sorgu = Sorgu & " a_cid  = " & Val(DataGridView6.Item("a_cid", i).Value) & " AND "
                    Sorgu = Sorgu & " a_sira = " & Val(DataGridView6.Item("a_sira", i).Value) & " "
                    SQL_KOS(Sorgu)
                End If
            Catch ex As Exception
                ' Only the first failure in a save run shows a message. Later rows are still
                ' tried, their errors are not shown, and the flag stays True for the caller.
                If Not _KayitHatasi Then SORU("Uyarı", "Kayıt Sırasında Hata: " & ex.Message)
                _KayitHatasi = True
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Deletes the selected rows of DataGridView1 from hk_ad1. It saves first through Button2, so
    ''' pending edits and new rows are stored before the reload below replaces the grid's data.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim Sorgu As String = ""
        Dim TAB_HKA1 As DataTable = New DataTable
        Dim _Satir As Integer = 0

        Button2.PerformClick()
        ' If any row failed to save, nothing is deleted. This relies on PerformClick running
        ' Button2_Click synchronously, so the flag is already set.
        If _KayitHatasi Then Exit Sub
        For _Satir = 0 To DataGridView1.Rows.Count - 1
            ' Only rows marked Selected are deleted. The cursor row alone does not count unless it
            ' is also selected.
            If DataGridView1.Rows(_Satir).Selected = True Then
                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad1"
                Sorgu = Sorgu & " WHERE "
                ' The key is read from the grid row with NULN. A row saved just above already has
                ' its a_tur and a_sira written back, so it can be deleted in the same click.
                Sorgu = Sorgu & " a_tur  = " & NULN(DataGridView1, _Satir, "a_tur") & " and "
                Sorgu = Sorgu & " a_sira = " & NULN(DataGridView1, _Satir, "a_sira") & " "
                SQL_KOS(Sorgu)
            End If
        Next
        ' The grid is rebuilt from the database instead of removing rows locally, so it shows
        ' exactly what remains, plus a fresh blank row.
        Sorgu = ""
        Sorgu = "SELECT a_tur, a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad1"
        Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        TAB_HKA1 = SQL_TABLO(Sorgu, "T", True, True, True)
        DataGridView1.DataSource = TAB_HKA1
        DataGridView1.GridView1.AddNewRow()
    End Sub

    ''' <summary>
    ''' The same save-then-delete sequence as Button8, applied to DataGridView2, hk_ad2 and Button3.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim Sorgu As String = ""
        Dim TAB_HKA2 As DataTable = New DataTable
        Dim _Satir As Integer = 0

        ' Button3 is the save handler for DataGridView2; its error flag decides whether the delete
        ' below runs.
        Button3.PerformClick()
        If _KayitHatasi Then Exit Sub
        For _Satir = 0 To DataGridView2.Rows.Count - 1
            If DataGridView2.Rows(_Satir).Selected = True Then
                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad2"
                Sorgu = Sorgu & " WHERE "
                Sorgu = Sorgu & " a_tur  = " & NULN(DataGridView2, _Satir, "a_tur") & " and "
                Sorgu = Sorgu & " a_sira = " & NULN(DataGridView2, _Satir, "a_sira") & " "
                SQL_KOS(Sorgu)
            End If
        Next
        Sorgu = ""
        Sorgu = "SELECT a_tur, a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad2"
        Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        TAB_HKA2 = SQL_TABLO(Sorgu, "T", True, True, True)
        DataGridView2.DataSource = TAB_HKA2
        DataGridView2.GridView1.AddNewRow()
    End Sub

    ''' <summary>
    ''' The same save-then-delete sequence as Button8, applied to DataGridView3, hk_ad3 and Button4.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim Sorgu As String = ""
        Dim TAB_HKA3 As DataTable = New DataTable
        Dim _Satir As Integer = 0

        Button4.PerformClick()
        If _KayitHatasi Then Exit Sub
        For _Satir = 0 To DataGridView3.Rows.Count - 1
            If DataGridView3.Rows(_Satir).Selected = True Then
                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad3"
                Sorgu = Sorgu & " WHERE "
                Sorgu = Sorgu & " a_tur  = " & NULN(DataGridView3, _Satir, "a_tur") & " and "
                Sorgu = Sorgu & " a_sira = " & NULN(DataGridView3, _Satir, "a_sira") & " "
                SQL_KOS(Sorgu)
            End If
        Next
        Sorgu = ""
        Sorgu = "SELECT a_tur, a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad3"
        Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        TAB_HKA3 = SQL_TABLO(Sorgu, "T", True, True, True)
        DataGridView3.DataSource = TAB_HKA3
        DataGridView3.GridView1.AddNewRow()
    End Sub

    ''' <summary>
    ''' The same save-then-delete sequence as Button8, applied to DataGridView4, hk_ad4 and Button5.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim Sorgu As String = ""
        Dim TAB_HKA4 As DataTable = New DataTable
        Dim _Satir As Integer = 0

        Button5.PerformClick()
        If _KayitHatasi Then Exit Sub
        For _Satir = 0 To DataGridView4.Rows.Count - 1
            If DataGridView4.Rows(_Satir).Selected = True Then
                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad4"
                Sorgu = Sorgu & " WHERE "
                Sorgu = Sorgu & " a_tur  = " & NULN(DataGridView4, _Satir, "a_tur") & " and "
                Sorgu = Sorgu & " a_sira = " & NULN(DataGridView4, _Satir, "a_sira") & " "
                SQL_KOS(Sorgu)
            End If
        Next
        Sorgu = ""
        Sorgu = "SELECT a_tur, a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad4"
        Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        TAB_HKA4 = SQL_TABLO(Sorgu, "T", True, True, True)
        DataGridView4.DataSource = TAB_HKA4
        DataGridView4.GridView1.AddNewRow()
    End Sub

    ''' <summary>
    ''' The same save-then-delete sequence as Button8, applied to DataGridView5, hk_ad5 and Button6.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim Sorgu As String = ""
        Dim TAB_HKA5 As DataTable = New DataTable
        Dim _Satir As Integer = 0

        Button6.PerformClick()
        If _KayitHatasi Then Exit Sub
        For _Satir = 0 To DataGridView5.Rows.Count - 1
            If DataGridView5.Rows(_Satir).Selected = True Then
                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad5"
                Sorgu = Sorgu & " WHERE "
                Sorgu = Sorgu & " a_tur  = " & NULN(DataGridView5, _Satir, "a_tur") & " and "
                Sorgu = Sorgu & " a_sira = " & NULN(DataGridView5, _Satir, "a_sira") & " "
                SQL_KOS(Sorgu)
            End If
        Next
        Sorgu = ""
        Sorgu = "SELECT a_tur, a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad5"
        Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        TAB_HKA5 = SQL_TABLO(Sorgu, "T", True, True, True)
        DataGridView5.DataSource = TAB_HKA5
        DataGridView5.GridView1.AddNewRow()
    End Sub

    ''' <summary>
    ''' Deletes the selected rows of DataGridView6 from hk_ad6, after saving through Button7. The
    ''' reload keeps the a_cid filter from HL_LISTE1.T_Kod.Tag.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim Sorgu As String = ""
        Dim TAB_HKA6 As DataTable = New DataTable
        Dim _Satir As Integer = 0

        Button7.PerformClick()
        If _KayitHatasi Then Exit Sub
        For _Satir = 0 To DataGridView6.Rows.Count - 1
            If DataGridView6.Rows(_Satir).Selected = True Then
                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad6"
                Sorgu = Sorgu & " WHERE "
                Sorgu = Sorgu & " a_tur  = " & NULN(DataGridView6, _Satir, "a_tur") & " and "
                ' The hk_ad6 key includes a_cid, so the delete matches all three key columns. With
                ' only a_tur and a_sira it would remove the same numbers under other accounts.
                Sorgu = Sorgu & " a_cid  = " & NULN(DataGridView6, _Satir, "a_cid") & " and "
                Sorgu = Sorgu & " a_sira = " & NULN(DataGridView6, _Satir, "a_sira") & " "
                SQL_KOS(Sorgu)
            End If
        Next
        ' The grid is reloaded for the current T_Kod.Tag. If the lookup changed since the grid was
        ' loaded, the grid now shows the rows of the new a_cid.
        Sorgu = ""
        Sorgu = "SELECT a_tur, a_cid, a_sira, a_deger"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad6"
        Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
        Sorgu = Sorgu & " AND   a_cid = " & Val(HL_LISTE1.T_Kod.Tag) & ""
        TAB_HKA6 = SQL_TABLO(Sorgu, "T", True, True, True)
        DataGridView6.DataSource = TAB_HKA6
        DataGridView6.GridView1.AddNewRow()
    End Sub
    ''' <summary>
    ''' Saves DataGridView1 into hk_ad1 one row at a time. Rows with an empty a_tur are inserted
    ''' under the focused entry with the next free a_sira, and other rows update a_deger by a_tur
    ''' and a_sira. Each row is in its own Try, so one failure does not stop the rest.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim i As Integer = 0
        Dim Sorgu As String = ""
        Dim DGV_SIRANO As DataTable = New DataTable
        Dim _Sira As Long = 0

        ' The flag is cleared here so each save run starts clean. Button8 reads it right after
        ' this handler returns.
        _KayitHatasi = False
        If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
        For i = 0 To DataGridView1.Rows.Count - 1
            Try
                ' This empty-a_tur test is the only thing that separates new rows from stored
                ' ones. Stored rows always come back from the SELECT with a_tur filled.
                If (DataGridView1.Item("a_tur", i).Value).ToString = "" Then
                    Sorgu = ""
                    ' MAX(a_sira) is taken within the focused a_tur only, so each entry numbers
                    ' its own rows. For example, an entry with rows 1 to 3 gets 4 for its next new
                    ' row.
                    Sorgu = "SELECT MAX(a_sira) AS EBSIRA"
                    Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad1"
                    Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
                    DGV_SIRANO = SQL_TABLO(Sorgu)
                    ' When the entry has no rows yet, MAX returns NULL; if NULN gives 0 for that,
                    ' the first row is numbered 1.
                    _Sira = NULN(DGV_SIRANO, 0, "EBSIRA") + 1

                    Sorgu = ""
                    Sorgu = "INSERT INTO " & KUL.tfrm & "hk_ad1 (a_tur, a_sira, a_deger)"
                    Sorgu = Sorgu & " VALUES "
                    Sorgu = Sorgu & " ( "
                    Sorgu = Sorgu & " " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ", "
                    Sorgu = Sorgu & " " & _Sira & ", "
                    Sorgu = Sorgu & " N'" & TIRNAK("" & DataGridView1.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " ) "
                    SQL_KOS(Sorgu)

                    ' The a_tur and a_sira written back make this row match a stored row. A
                    ' repeated save then updates it, and Button8 can build its delete key from
                    ' these cells.
                    DataGridView1.GridView1.SetRowCellValue(i, "a_tur", Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
                    DataGridView1.GridView1.SetRowCellValue(i, "a_sira", _Sira)
                Else
                    ' The WHERE clause uses the row's own a_tur and a_sira. If the row no longer
                    ' exists in the table, the UPDATE changes nothing and raises no error here.
                    Sorgu = "UPDATE " & KUL.tfrm & "hk_ad1"
                    Sorgu = Sorgu & " SET "
                    Sorgu = Sorgu & " a_deger = N'" & TIRNAK("" & DataGridView1.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " WHERE "
                    Sorgu = Sorgu & " a_tur  = " & Val(DataGridView1.Item("a_tur", i).Value) & " AND "
                    Sorgu = Sorgu & " a_sira = " & Val(DataGridView1.Item("a_sira", i).Value) & " "
                    SQL_KOS(Sorgu)
                End If
            Catch ex As Exception
                ' The first failure of the run shows the message. Every failure sets the flag that
                ' tells Button8 to skip the delete.
                If Not _KayitHatasi Then SORU("Uyarı", "Kayıt Sırasında Hata: " & ex.Message)
                _KayitHatasi = True
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The same save logic as Button2, applied to DataGridView2 and hk_ad2. Button9 relies on it in
    ''' the same way.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Integer = 0
        Dim Sorgu As String = ""
        Dim DGV_SIRANO As DataTable = New DataTable
        Dim _Sira As Long = 0

        _KayitHatasi = False
        If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
        For i = 0 To DataGridView2.Rows.Count - 1
            Try
                If (DataGridView2.Item("a_tur", i).Value).ToString = "" Then
                    Sorgu = ""
                    Sorgu = "SELECT MAX(a_sira) AS EBSIRA"
                    Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad2"
                    Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
                    DGV_SIRANO = SQL_TABLO(Sorgu)
                    _Sira = NULN(DGV_SIRANO, 0, "EBSIRA") + 1

                    Sorgu = ""
                    Sorgu = "INSERT INTO " & KUL.tfrm & "hk_ad2 (a_tur, a_sira, a_deger)"
                    Sorgu = Sorgu & " VALUES "
                    Sorgu = Sorgu & " ( "
                    Sorgu = Sorgu & " " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ", "
                    Sorgu = Sorgu & " " & _Sira & ", "
                    Sorgu = Sorgu & " N'" & TIRNAK("" & DataGridView2.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " ) "
                    SQL_KOS(Sorgu)

                    DataGridView2.GridView1.SetRowCellValue(i, "a_tur", Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
                    DataGridView2.GridView1.SetRowCellValue(i, "a_sira", _Sira)
                Else
                    Sorgu = "UPDATE " & KUL.tfrm & "hk_ad2"
                    Sorgu = Sorgu & " SET "
                    Sorgu = Sorgu & " a_deger = N'" & TIRNAK("" & DataGridView2.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " WHERE "
                    Sorgu = Sorgu & " a_tur  = " & Val(DataGridView2.Item("a_tur", i).Value) & " AND "
                    Sorgu = Sorgu & " a_sira = " & Val(DataGridView2.Item("a_sira", i).Value) & " "
                    SQL_KOS(Sorgu)
                End If
            Catch ex As Exception
                If Not _KayitHatasi Then SORU("Uyarı", "Kayıt Sırasında Hata: " & ex.Message)
                _KayitHatasi = True
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The same save logic as Button2, applied to DataGridView3 and hk_ad3. Button10 relies on it
    ''' in the same way.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim i As Integer = 0
        Dim Sorgu As String = ""
        Dim DGV_SIRANO As DataTable = New DataTable
        Dim _Sira As Long = 0

        _KayitHatasi = False
        If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
        For i = 0 To DataGridView3.Rows.Count - 1
            Try
                If (DataGridView3.Item("a_tur", i).Value).ToString = "" Then
                    Sorgu = ""
                    Sorgu = "SELECT MAX(a_sira) AS EBSIRA"
                    Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad3"
                    Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
                    DGV_SIRANO = SQL_TABLO(Sorgu)
                    _Sira = NULN(DGV_SIRANO, 0, "EBSIRA") + 1

                    Sorgu = ""
                    Sorgu = "INSERT INTO " & KUL.tfrm & "hk_ad3 (a_tur, a_sira, a_deger)"
                    Sorgu = Sorgu & " VALUES "
                    Sorgu = Sorgu & " ( "
                    Sorgu = Sorgu & " " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ", "
                    Sorgu = Sorgu & " " & _Sira & ", "
                    Sorgu = Sorgu & " N'" & TIRNAK("" & DataGridView3.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " ) "
                    SQL_KOS(Sorgu)

                    DataGridView3.GridView1.SetRowCellValue(i, "a_tur", Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
                    DataGridView3.GridView1.SetRowCellValue(i, "a_sira", _Sira)
                Else
                    Sorgu = "UPDATE " & KUL.tfrm & "hk_ad3"
                    Sorgu = Sorgu & " SET "
                    Sorgu = Sorgu & " a_deger = N'" & TIRNAK("" & DataGridView3.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " WHERE "
                    Sorgu = Sorgu & " a_tur  = " & Val(DataGridView3.Item("a_tur", i).Value) & " AND "
                    Sorgu = Sorgu & " a_sira = " & Val(DataGridView3.Item("a_sira", i).Value) & " "
                    SQL_KOS(Sorgu)
                End If
            Catch ex As Exception
                If Not _KayitHatasi Then SORU("Uyarı", "Kayıt Sırasında Hata: " & ex.Message)
                _KayitHatasi = True
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The same save logic as Button2, applied to DataGridView4 and hk_ad4. Button11 relies on it
    ''' in the same way.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim i As Integer = 0
        Dim Sorgu As String = ""
        Dim DGV_SIRANO As DataTable = New DataTable
        Dim _Sira As Long = 0

        _KayitHatasi = False
        If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
        For i = 0 To DataGridView4.Rows.Count - 1
            Try
                If (DataGridView4.Item("a_tur", i).Value).ToString = "" Then
                    Sorgu = ""
                    Sorgu = "SELECT MAX(a_sira) AS EBSIRA"
                    Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad4"
                    Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
                    DGV_SIRANO = SQL_TABLO(Sorgu)
                    _Sira = NULN(DGV_SIRANO, 0, "EBSIRA") + 1

                    Sorgu = ""
                    Sorgu = "INSERT INTO " & KUL.tfrm & "hk_ad4 (a_tur, a_sira, a_deger)"
                    Sorgu = Sorgu & " VALUES "
                    Sorgu = Sorgu & " ( "
                    Sorgu = Sorgu & " " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ", "
                    Sorgu = Sorgu & " " & _Sira & ", "
                    Sorgu = Sorgu & " N'" & TIRNAK("" & DataGridView4.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " ) "
                    SQL_KOS(Sorgu)

                    DataGridView4.GridView1.SetRowCellValue(i, "a_tur", Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
                    DataGridView4.GridView1.SetRowCellValue(i, "a_sira", _Sira)
                Else
                    Sorgu = "UPDATE " & KUL.tfrm & "hk_ad4"
                    Sorgu = Sorgu & " SET "
                    Sorgu = Sorgu & " a_deger = N'" & TIRNAK("" & DataGridView4.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " WHERE "
                    Sorgu = Sorgu & " a_tur  = " & Val(DataGridView4.Item("a_tur", i).Value) & " AND "
                    Sorgu = Sorgu & " a_sira = " & Val(DataGridView4.Item("a_sira", i).Value) & " "
                    SQL_KOS(Sorgu)
                End If
            Catch ex As Exception
                If Not _KayitHatasi Then SORU("Uyarı", "Kayıt Sırasında Hata: " & ex.Message)
                _KayitHatasi = True
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The same save logic as Button2, applied to DataGridView5 and hk_ad5. Button12 relies on it
    ''' in the same way.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim i As Integer = 0
        Dim Sorgu As String = ""
        Dim DGV_SIRANO As DataTable = New DataTable
        Dim _Sira As Long = 0

        _KayitHatasi = False
        If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
        For i = 0 To DataGridView5.Rows.Count - 1
            Try
                If (DataGridView5.Item("a_tur", i).Value).ToString = "" Then
                    Sorgu = ""
                    Sorgu = "SELECT MAX(a_sira) AS EBSIRA"
                    Sorgu = Sorgu & " FROM " & KUL.tfrm & "hk_ad5"
                    Sorgu = Sorgu & " WHERE a_tur = " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ""
                    DGV_SIRANO = SQL_TABLO(Sorgu)
                    _Sira = NULN(DGV_SIRANO, 0, "EBSIRA") + 1

                    Sorgu = ""
                    Sorgu = "INSERT INTO " & KUL.tfrm & "hk_ad5 (a_tur, a_sira, a_deger)"
                    Sorgu = Sorgu & " VALUES "
                    Sorgu = Sorgu & " ( "
                    Sorgu = Sorgu & " " & Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value) & ", "
                    Sorgu = Sorgu & " " & _Sira & ", "
                    Sorgu = Sorgu & " N'" & TIRNAK("" & DataGridView5.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " ) "
                    SQL_KOS(Sorgu)

                    DataGridView5.GridView1.SetRowCellValue(i, "a_tur", Val(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
                    DataGridView5.GridView1.SetRowCellValue(i, "a_sira", _Sira)
                Else
                    Sorgu = "UPDATE " & KUL.tfrm & "hk_ad5"
                    Sorgu = Sorgu & " SET "
                    Sorgu = Sorgu & " a_deger = N'" & TIRNAK("" & DataGridView5.Item("a_deger", i).Value) & "' "
                    Sorgu = Sorgu & " WHERE "
                    Sorgu = Sorgu & " a_tur  = " & Val(DataGridView5.Item("a_tur", i).Value) & " AND "
                    Sorgu = Sorgu & " a_sira = " & Val(DataGridView5.Item("a_sira", i).Value) & " "
                    SQL_KOS(Sorgu)
                End If
            Catch ex As Exception
                If Not _KayitHatasi Then SORU("Uyarı", "Kayıt Sırasında Hata: " & ex.Message)
                _KayitHatasi = True
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Moving to another column of the same row also reloads everything, which drops unsaved edits
    ''' in the detail grids and text boxes.
    ''' </summary>
    Private Sub DGV1_XGrid_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles DGV1.XGrid_FocusedColumnChanged
        VERI_YUKLE()
    End Sub

    ''' <summary>
    ''' Each change of focused entry rebuilds the texts and all six grids for the new a_id.
    ''' </summary>
    Private Sub DGV1_XGrid_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles DGV1.XGrid_FocusedRowChanged
        VERI_YUKLE()
    End Sub

    ''' <summary>
    ''' Left empty; nothing is done when DGV1 loads.
    ''' </summary>
    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load
    End Sub

    ''' <summary>
    ''' Left empty; nothing is done when DataGridView1 loads.
    ''' </summary>
    Private Sub DataGridView1_Load(sender As Object, e As EventArgs) Handles DataGridView1.Load
    End Sub

    ''' <summary>
    ''' Pressing Insert in the grid appends a blank row. That row has an empty a_tur, so the next
    ''' save inserts it.
    ''' </summary>
    Private Sub DataGridView1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.XGrid_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView1.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView2, as in the DataGridView1 handler.
    ''' </summary>
    Private Sub DataGridView2_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView2.XGrid_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView2.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView3, as in the DataGridView1 handler.
    ''' </summary>
    Private Sub DataGridView3_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView3.XGrid_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView3.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView4, as in the DataGridView1 handler.
    ''' </summary>
    Private Sub DataGridView4_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView4.XGrid_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView4.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView5, as in the DataGridView1 handler.
    ''' </summary>
    Private Sub DataGridView5_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView5.XGrid_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView5.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView6. Button7 fills in its a_cid from the lookup
    ''' when the row is saved.
    ''' </summary>
    Private Sub DataGridView6_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView6.XGrid_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView6.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The same Insert handling as the grid-level handler, but for the XGrid_Text_KeyDown event, so
    ''' the key also works while a cell is being edited.
    ''' </summary>
    Private Sub DataGridView1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.XGrid_Text_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView1.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView2 during cell editing too.
    ''' </summary>
    Private Sub DataGridView2_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView2.XGrid_Text_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView2.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView3 during cell editing too.
    ''' </summary>
    Private Sub DataGridView3_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView3.XGrid_Text_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView3.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView4 during cell editing too.
    ''' </summary>
    Private Sub DataGridView4_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView4.XGrid_Text_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView4.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView5 during cell editing too.
    ''' </summary>
    Private Sub DataGridView5_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView5.XGrid_Text_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView5.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' The Insert key adds a blank row to DataGridView6 during cell editing too.
    ''' </summary>
    Private Sub DataGridView6_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView6.XGrid_Text_KeyDown
        If e.KeyCode = Keys.Insert Then
            DataGridView6.GridView1.AddNewRow()
        End If
    End Sub
End Class
