' Builds the column layout of the XGrid1 item-line grid on the SIPARIS form and sets its display
' options. Grid1_Yukle first runs four lookup queries against tbl_doviz and the KUL.tfrm-prefixed
' HAREKETTUR, ambar and personel tables. It then registers 61 columns, indexes 0 through 60,
' through XGrid1.X_Kolon_Ekle, and passes the lookup results to the four columns of kind CBRO or
' CBROO. Three KUL parameter checks switch the price, VAT and discount columns between kind T and
' HM without changing their indexes or field names. After every column is registered it calls
' X_Tasarim_Yukle and then adjusts GridView1; the EYAZ_ handlers at the end have empty bodies.
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz
Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    Public Sub Grid1_Yukle()
        Dim DTS1 As New DataTable
        Dim DTS2 As New DataTable
        Dim G1 As String = ""
        Dim pers As New DataTable
        Dim dovti As New DataTable

        ' G1 is reassigned with = before each query, so no text from the previous query carries
        ' over. All four queries run before any column is added because their tables are handed to
        ' lookup columns further down. Here a_kod is aliased as sdovadi, the same field name given
        ' to column 46, which receives dovti.
        G1 = "SELECT a_id, a_kod as sdovadi"
        G1 &= " FROM tbl_doviz"
        ' dovti comes from the three-argument SQL_TABLO call, with "T" and False, while DTS2 below
        ' uses the single-argument form of the same method.
        dovti = SQL_TABLO(G1, "T", False)

        ' a_adi is aliased as a_durum to match the field name of column 47, which receives DTS2.
        G1 = "SELECT a_id, a_adi AS a_durum "
        ' The table name is KUL.tfrm followed by HAREKETTUR; ambar and personel get the same
        ' prefix, but tbl_doviz above is queried without it.
        G1 &= " FROM " & KUL.tfrm & "HAREKETTUR"
        DTS2 = SQL_TABLO(G1)

        ' a_id is aliased as depoid, the field name of column 59, which receives DTS1.
        G1 = "SELECT a_id as depoid, a_adi as a_ambar_adi"
        G1 &= " FROM " & KUL.tfrm & "ambar"
        ' DTS1 and pers are loaded through eyazdll4.SQL_TABLO rather than the SQL_TABLO used for
        ' dovti and DTS2.
        DTS1 = eyazdll4.SQL_TABLO(G1)

        G1 = "SELECT a_id, a_adi "
        G1 &= " FROM " & KUL.tfrm & "personel"
        ' Only personnel rows whose a_statu equals XL_Aktif are returned; the value is placed
        ' inside N'…' quotes as a literal. Unlike the other lookups, this query keeps a_id and
        ' a_adi unaliased, and its table goes to column 48, whose field name is perid.
        G1 &= " WHERE a_statu = N'" & XL_Aktif & "'"
        pers = eyazdll4.SQL_TABLO(G1)

        ' A single Font1 instance is passed to every column below rather than a new font per
        ' column.
        Dim Font1 = New Font("Arial", 8, FontStyle.Bold)
        ' Every call passes Font1 last and a DataGridViewColumnSortMode just before it, and the
        ' index argument runs 0 to 60 in call order with each index used once. Column 0 has the
        ' caption " " and field name bos.
        XGrid1.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 20, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 2, "Sıra No", "sirano", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok_Id", "sid", 20, 5, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' First of the two BT columns; the other is rkod at index 50. Columns 3 to 5 (sid, skod,
        ' sadi) follow the same id, code, name pattern as columns 49 to 51 (rid, rkod, radi).
        XGrid1.X_Kolon_Ekle("BT", 4, "Stok Kodu", "skod", 70, 30, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Every HM column in this method passes False as its first Boolean argument, and most T
        ' columns pass True; columns 0, 2 and 26 are the T exceptions.
        XGrid1.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)

        ' When PRM_EHa_ffiyat equals XL_Hayir, column 8 is added as kind T with True; otherwise it
        ' is added as HM with False. Index 8, field sbrmfiy and the "##,##0.#0######" format are
        ' identical in both branches, so the column set stays the same whichever branch runs.
        If KUL.PRM_EHa_ffiyat = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 20, "0", "##,##0.#0######", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        Else
            XGrid1.X_Kolon_Ekle("HM", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 20, "0", "##,##0.#0######", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        End If

        ' The same T/HM switch as the price column, driven by PRM_EHa_fkdv, applies to column 9
        ' (skdvo).
        If KUL.PRM_EHa_fkdv = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 9, "Kdv", "skdvo", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        Else
            XGrid1.X_Kolon_Ekle("HM", 9, "Kdv", "skdvo", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        End If

        ' PRM_EHa_fisk decides the kind of all six discount columns 10 to 15 (sisko through
        ' sisko5) together. In the XL_Hayir branch every caption is "İsk"; in the HM branch the
        ' captions are numbered İsk1 to İsk5 after the first.
        If KUL.PRM_EHa_fisk = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 10, "İsk", "sisko", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("T", 11, "İsk", "sisko1", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("T", 12, "İsk", "sisko2", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("T", 13, "İsk", "sisko3", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("T", 14, "İsk", "sisko4", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("T", 15, "İsk", "sisko5", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        Else
            XGrid1.X_Kolon_Ekle("HM", 10, "İsk", "sisko", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
            XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        End If

        ' Column 16 (stutar) is the first of the amount columns that pass Color.Turquoise and a
        ' "##,###.#0" format.
        XGrid1.X_Kolon_Ekle("T", 16, "Tutar", "stutar", 150, 20, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Column 17 is the only column given Color.Red with Color.White; its caption and field
        ' name are both S.
        XGrid1.X_Kolon_Ekle("T", 17, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Columns 18 and 19 (sisktut, skdvtut) have captions ending in "_" and pass False as the
        ' second Boolean. Columns 22 and 23 (tut_kdv, tut_isk) have the same captions without the
        ' underscore and pass True.
        XGrid1.X_Kolon_Ekle("T", 18, "İskonto Tutarı_", "sisktut", 150, 20, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutarı_", "skdvtut", 150, 20, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 20, "Sip.Tür", "itur", 20, 5, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 21, "Sip.Id", "ino", 20, 5, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 22, "Kdv Tutarı", "tut_kdv", 140, 10, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 23, "İskonto Tutarı", "tut_isk", 140, 10, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 24, "Satır Tutarı", "tut_top", 140, 10, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 25, "Stok_Id_Yeni", "sidnew", 20, 20, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 26, "Satır Açıklama", "sack", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 27, "İndirim", "indirim", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 28, "Masraf", "masraf", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Columns 29 to 31 and 56 to 58 are the only ones given Color.Yellow.
        XGrid1.X_Kolon_Ekle("T", 29, "Ana Miktar", "smik", 50, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 30, "Ana Birim", "sbrm", 50, 100, "", "", 0, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 31, "Ana Br.Fiyat", "sfiyat", 100, 10, "0", "##,##0.#0######", DataGridViewContentAlignment.TopRight, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 32, "Çarpan", "sbrmcarp", 60, 10, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Column 33 (a_indirim) is added as HM unconditionally, unlike the parameter-driven
        ' columns 8 to 15.
        XGrid1.X_Kolon_Ekle("HM", 33, "Satır İndirimi", "a_indirim", 100, 10, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 34, "G.İsk%", "a_gsisko", 50, 10, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 35, "G.İsk Tut", "a_gsiskt", 100, 10, "0", "##,###.#0", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 36, "Stok Tipi", "a_reftip", 50, 10, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 37, "Tur", "a_tur", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 38, "Id", "a_id", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 39, "Kapanan", "skar", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 40, "Kalan", "skalan", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 41, "Telefon", "stel", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Column 42 is the only one with a date pattern, dd.MM.yyyy, in the format argument, where
        ' the others use numeric patterns or "".
        XGrid1.X_Kolon_Ekle("T", 42, "İşlem Tarihi", "a_atar", 80, 10, "", "dd.MM.yyyy", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 43, "Döviz Id", "sdovtur", 50, 10, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 44, "Döviz Tutarı", "sdovtut", 50, 10, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("HM", 45, "Döviz Kuru", "sdovkur", 50, 10, "0", "", DataGridViewContentAlignment.TopRight, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' The CBRO form of X_Kolon_Ekle takes the DataTable as its second argument, which moves
        ' the index to third place. Columns 46 and 47 pass " " in the argument where most columns
        ' pass "0" or "".
        XGrid1.X_Kolon_Ekle("CBRO", dovti, 46, "Döviz Türü", "sdovadi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Font1)

        XGrid1.X_Kolon_Ekle("CBRO", DTS2, 47, "İşlem Durumu", "a_durum", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Columns 48 (perid) and 59 (depoid) are the two CBROO columns and the only ones with
        ' DataGridViewColumnSortMode.Automatic; all others are NotSortable.
        XGrid1.X_Kolon_Ekle("CBROO", pers, 48, "Personel Adı", "perid", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 49, "Recete_Id", "rid", 20, 5, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("BT", 50, "Reçete Kodu", "rkod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 51, "Reçete Adı", "radi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 52, "Teklif", "tekdur", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 53, "Döv.Brm.Fiyatı", "sdovtutharic", 50, 10, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' Columns 54 and 55 (Yay_Ev, Yazar) share the 512 value with column 26 (sack), the largest
        ' value passed in that position.
        XGrid1.X_Kolon_Ekle("T", 54, "Yayın Evi", "Yay_Ev", 150, 512, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 55, "Yazar", "Yazar", 150, 512, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)

        XGrid1.X_Kolon_Ekle("T", 56, "Top.Sip.Mik.", "siptopmik", 80, 10, "", "", 0, True, False, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 57, "Top.Sip.Kap.", "siptopkap", 80, 10, "", "", 0, True, False, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        XGrid1.X_Kolon_Ekle("T", 58, "Top.Sip.Kal.", "siptopkal", 80, 10, "", "", 0, True, False, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)
        ' DTS1, loaded from the ambar table with a_id aliased to depoid, feeds this column, so its
        ' field name and the alias must stay the same.
        XGrid1.X_Kolon_Ekle("CBROO", DTS1, 59, "Depo Adı", "depoid", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 60, "Referans Türü", "a_reftur", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Font1)

        ' X_Tasarim_Yukle runs only after all 61 columns are registered. The GridView1 settings
        ' that follow are applied after it, so any values it sets for these same properties are
        ' overwritten.
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' With MultiSelectMode set to CellSelect, the user can select individual cells and blocks
        ' of cells instead of only whole rows. Selected rows are drawn with Color.LightGreen as
        ' set above.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
        ' MenuItem28 of XGrid1 is disabled, and Filtre_Kapat is the last call, made after every
        ' other grid setting.
        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()
    End Sub

#Region "EYAZ_CONTROL_"

    ''' <summary>
    ''' Every handler in this region has an empty body, so a call to any of them returns without
    ''' touching the form or the grid. The parameter lists still have to match whatever invokes
    ''' them.
    ''' </summary>
    Public Sub EYAZ_KeyPress(Ad As String, Sender As Object, e As KeyPressEventArgs)
    End Sub

    Public Sub EYAZ_KeyDown(Ad As String, Sender As Object, e As KeyEventArgs)
    End Sub

    Public Sub EYAZ_GotFocus(Ad As String, sender As Object, e As EventArgs)
    End Sub

    Public Sub EYAZ_LostFocus(Ad As String, sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The grid handlers receive the DataGridViewCell H, while the non-grid handlers receive a name
    ''' string Ad with the sender and event arguments.
    ''' </summary>
    Public Sub EYAZ_GridTusBas(e As KeyEventArgs, H As DataGridViewCell)
    End Sub

    Public Sub EYAZ_GridKirilim(H As DataGridViewCell)
    End Sub

    Public Sub EYAZ_GridHucreClick(H As DataGridViewCell)
    End Sub

    Public Sub EYAZ_GridEnter(H As DataGridViewCell)
    End Sub

    Public Sub EYAZ_Click(Ad As String, sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' Unlike EYAZ_GridTusBas, which takes KeyEventArgs, this handler receives a plain Keys value
    ''' together with the cell.
    ''' </summary>
    Public Sub EYAZ_GridTus(e As Keys, H As DataGridViewCell)
    End Sub

    Public Sub EYAZ_GridHucreYeri(H As DataGridViewCell)
    End Sub

#End Region

End Class
