' Applies per-user permission flags from KUL to a form's controls and builds the column layout of
' its line-item grid. KULLANICI_DE_YETKI sets read-only and enabled states on header controls.
' Grid1_Yukle first reads the depot and currency lists from the database, then adds columns in
' index order, choosing the kind of some columns from the same flags. Both methods read KUL only
' when they run, so later flag changes are not reflected until they run again. The LANNOLIX_
' handlers have empty bodies.
Imports DevExpress.XtraEditors.Repository
Imports eyaz
Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each test locks its control unless the flag equals XL_Evet exactly, so any other value, not
    ''' only XL_Hayir, counts as no permission.
    ''' </summary>
    Public Sub KULLANICI_DE_YETKI()

        If KUL.PRM_EHa_degtari <> XL_Evet Then
            TextBox5.ReadOnly = True
        Else
            TextBox5.ReadOnly = False
        End If

        ' TextBox12 and Button12 follow the depot flag together, so one is never editable while
        ' the other is locked.
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            TextBox12.ReadOnly = True
            Button12.Enabled = False
        Else
            TextBox12.ReadOnly = False
            Button12.Enabled = True
        End If

        ' Repeats the depot test from above. In the locked case the combo is first set to the
        ' user's own depot, KUL.ID_DEPO, and only then disabled, so it keeps that depot and cannot
        ' be changed. When the flag allows changes, the current selection is left as it is.
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            D_Combo.SelectedValue = KUL.ID_DEPO
            D_Combo.Enabled = False
        Else
            D_Combo.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Both lookups run before any column is added because the combo columns at indexes 45 and 50
    ''' take these tables as their item source. The aliases a_ambar_adi and sdovadi match those
    ''' columns' field names.
    ''' </summary>
    Public Sub Grid1_Yukle()
        Dim dt As New DataTable : Dim dt2 As New DataTable
        Dim sgos As String = ""

        sgos = "SELECT a_id, a_adi as a_ambar_adi"
        ' The depot table name is built from the KUL.tfrm prefix, so the table queried depends on
        ' that prefix, while the currency table name is fixed.
        sgos = sgos & " FROM " & KUL.tfrm & "ambar"
        dt = SQL_TABLO(sgos, "T", False, False, False)

        sgos = "SELECT a_id, a_kod as sdovadi"
        sgos = sgos & " FROM tbl_doviz"
        dt2 = SQL_TABLO(sgos, "T", False, False, False)

        ' One Font instance is passed to every column, so all columns share the same Arial 8 bold
        ' setting.
        Dim Font As New Font("Arial", 8, FontStyle.Bold)

        ' Columns are added with explicit indexes counting up from 0. Each call starts with a kind
        ' code, the index, a caption and a field name. The later arguments vary per column, such
        ' as the format strings and the back and fore colours.
        XGrid1.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 2, "Sıra No", "sirano", 50, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok_Id", "sid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("BT", 4, "Stok Kodu", "skod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)


        ' This test compares against XL_Hayir, unlike the form's other tests against XL_Evet, so a
        ' flag holding any third value falls into the Else branch and gets the HM kind. Both
        ' branches keep index 8 and field sbrmfiy; only the kind code and the tenth argument (True
        ' or False) differ.
        If KUL.PRM_EHa_ffiyat = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        Else
            XGrid1.X_Kolon_Ekle("HM", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        End If

        ' Same pattern for the Kdv column at index 9, driven by PRM_EHa_fkdv.
        If KUL.PRM_EHa_fkdv = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 9, "Kdv", "skdvo", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        Else
            XGrid1.X_Kolon_Ekle("HM", 9, "Kdv", "skdvo", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        End If

        ' The six columns sisko through sisko5, at indexes 10 to 15, switch together on one flag,
        ' so they always share one kind code and one tenth argument.
        If KUL.PRM_EHa_fisk = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 10, "İsk", "sisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("T", 11, "İsk1", "sisko1", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("T", 12, "İsk2", "sisko2", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("T", 13, "İsk3", "sisko3", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("T", 14, "İsk4", "sisko4", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("T", 15, "İsk5", "sisko5", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        Else
            XGrid1.X_Kolon_Ekle("HM", 10, "İsk", "sisko", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
            XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        End If

        ' From here on, the column set no longer depends on permissions, except for the depot
        ' combo at index 45.
        XGrid1.X_Kolon_Ekle("T", 16, "Tutar", "stutar", 150, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 17, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 18, "İskonto Tutarı_", "sisktut", 150, 10, "0", "##,###.#0", 4, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutarı_", "skdvtut", 150, 10, "0", "##,###.#0", 4, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 20, "Döviz Id", "sdovtur", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 21, "Döviz Tutarı", "sdovtut", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("HM", 21, "Döviz Kuru", "sdovkur", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 23, "İrsaliye Türü", "itur", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 24, "İrsaliye Nosu", "ino", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 25, "Kdv Tutarı", "tut_kdv", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 26, "İskonto Tutarı", "tut_isk", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 27, "Satır Tutarı", "tut_top", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("HM", 28, "ÖTV%", "otvy", 60, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("HM", 29, "ÖTV Tutarı", "otvt", 140, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 30, "Stok_Id_Yeni", "sidnew", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 31, "Satır Açıklama", "sack", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 32, "Personel Id", "per_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 33, "Personel Adı", "per_ad", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 34, "İndirim", "indirim", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 35, "Masraf", "masraf", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 36, "Stok Türü", "sstur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 37, "Ana Miktar", "smik", 50, 10, "0", "", 4, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 38, "Ana Birim", "sbrm", 50, 100, "", "", 0, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 39, "Ana Br.Fiyat", "sfiyat", 100, 10, "0", "##,##0.#0######", 4, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 40, "Çarpan", "sbrmcarp", 60, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("HM", 41, "ÖİV%", "oivy", 60, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 42, "ÖİV Tutarı", "oivt", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        ' These two columns get a first size argument of 0, unlike every other column.
        XGrid1.X_Kolon_Ekle("T", 43, " ", "bos1", 0, 1, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 44, " ", "a_sipdur", 0, 1, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        ' Uses the same depot flag as KULLANICI_DE_YETKI, so the tenth argument is True exactly
        ' when the header depot controls are locked. dt supplies the depot names.
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            XGrid1.X_Kolon_Ekle("CBRO", dt, 45, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Font)
        Else
            XGrid1.X_Kolon_Ekle("CBRO", dt, 45, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Font)
        End If
        XGrid1.X_Kolon_Ekle("T", 46, "Depo Id", "a_ambar_id", 10, 10, "", "", 0, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("HM", 47, "Satır İndirimi", "a_indirim", 100, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 48, "G.İsk%", "a_gsisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 49, "G.İsk Tut", "a_gsiskt", 100, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        ' The currency combo always gets False as its tenth argument, whatever the permissions.
        ' dt2 supplies its items.
        XGrid1.X_Kolon_Ekle("CBRO", dt2, 50, "Döviz Türü", "sdovadi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 51, "Döv.Brm.Fiyatı", "sdovtutharic", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 52, "Stok Tipi", "a_reftip", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 53, "Tur", "a_tur", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 54, "Id", "a_id", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 55, "MinMax Seviye", "MMSEV", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 56, "SeriLot", "a_selo", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 57, "Opsiyon Gun", "sopsgun", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)
        XGrid1.X_Kolon_Ekle("T", 58, "Brm Fiy Kdvli", "sbrmfykdv", 80, 10, "", "##,###.#0", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        XGrid1.X_Kolon_Ekle("T", 59, "Referans Türü", "a_reftur", 80, 10, "", "##.###,#0", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font)

        ' X_Tasarim_Yukle runs after every column has been added and before the view options
        ' below, so those options are set on top of whatever it loads.
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' Multi-select in CellSelect mode lets a selection cover individual cells rather than
        ' whole rows. Selected rows are painted light green per the line above.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

        XGrid1.Renk_Tayfi = True

        ' MenuItem28 on the grid is disabled for this form.
        XGrid1.MenuItem28.Enabled = False

        ' Filtre_Kapat is the last call, after all layout and view settings.
        XGrid1.Filtre_Kapat()

    End Sub

    ''' <summary>
    ''' The LANNOLIX_ handlers take the control name Ad plus the usual sender and event arguments,
    ''' but their bodies are empty, so key and focus events passed here change nothing.
    ''' </summary>
    Public Sub LANNOLIX_KeyPress(ByVal Ad As String, ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    Public Sub LANNOLIX_KeyDown(ByVal Ad As String, ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
    Public Sub LANNOLIX_GotFocus(ByVal Ad As String, ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Public Sub LANNOLIX_LostFocus(ByVal Ad As String, ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    ''' <summary>
    ''' The grid hooks receive a DataGridViewCell H and likewise do nothing.
    ''' </summary>
    Public Sub LANNOLIX_GridTusBas(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal H As System.Windows.Forms.DataGridViewCell)

    End Sub
    Public Sub LANNOLIX_GridKirilim(ByVal H As System.Windows.Forms.DataGridViewCell)

    End Sub
    Public Sub LANNOLIX_GridHucreClick(ByVal H As System.Windows.Forms.DataGridViewCell)

    End Sub

End Class
