' Builds the line-item grid of the sales waybill form and writes one edited grid line back to its
' stored record. Grid1_Yukle first loads two lookup tables, one of warehouses and one of
' currencies. It then registers 53 columns, indexed 0 to 52, each under a field name, and finally
' applies the view settings. T_kalem_guncelle later reads the cells of a single row by those same
' field names and turns them into an UPDATE statement. The two methods share XGrid1 and its field
' names, so Grid1_Yukle has to run before any row is read back.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    Public Sub Grid1_Yukle()

        ' MTO feeds the warehouse combo column (index 38) and MTO1 feeds the currency combo column
        ' (index 43). Each query aliases its text column to that grid column's field name
        ' (a_ambar_adi, sdovadi), so the alias and the field name are kept identical.
        Dim MTO As New DataTable
        Dim MTO1 As New DataTable

        Dim stxl As String = ""
        stxl = "SELECT a_id, a_adi As a_ambar_adi "
        ' The warehouse table name is KUL.tfrm joined with "ambar", while the currency table is
        ' the fixed name tbl_doviz with no prefix.
        stxl += " FROM " + KUL.tfrm + "ambar"
        MTO = SQL_TABLO(stxl, "T", False, False, False)

        stxl = "SELECT a_id, a_kod AS sdovadi"
        stxl += " FROM tbl_doviz"
        MTO1 = SQL_TABLO(stxl, "T", False, False, False)


        ' gridarkrenk is used only as the back color of columns 45 to 47 (a_tur, a_id, a_reftip).
        Dim gridarkrenk As Color
        gridarkrenk = New Color
        gridarkrenk = Color.LightGray
        Dim fnt As New Font("Arial", 8, FontStyle.Bold)

        ' Every call passes its column index explicitly, and the indexes run 0 to 52 in call
        ' order. The field name, the fourth argument, is the key that other code uses to reach a
        ' cell. For example, T_kalem_guncelle reads "sirano", "sid" and "smik" by name.
        XGrid1.X_Kolon_Ekle("T ", 0, " ", "bos", 5, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt) '0 SNU
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt) '1 SRA
        XGrid1.X_Kolon_Ekle("T", 2, "Sıra No", "sirano", 50, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt) '2 SRA
        XGrid1.X_Kolon_Ekle("T", 3, "Stok_Id", "sid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("BT", 4, "Stok Kodu", "skod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        ' When the price parameter equals XL_Hayir, the unit-price column is added with code "T"
        ' and the first flag True; otherwise it gets "HM" and False. Both branches use index 8 and
        ' field sbrmfiy, so the column set is the same either way and only its settings differ.
        If KUL.PRM_EHa_ifiyat = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        Else
            XGrid1.X_Kolon_Ekle("HM", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        End If
        ' This follows the same pattern as the price column: index 9 and field skdvo stay fixed,
        ' and only the code and the first flag change with the KDV parameter.
        If KUL.PRM_EHa_ikdv = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 9, "Kdv", "skdvo", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        Else
            XGrid1.X_Kolon_Ekle("HM", 9, "Kdv", "skdvo", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        End If
        ' In the XL_Hayir branch the main discount column gets code "T" and all six discount
        ' columns get the first flag True. In the other branch all six get "HM" and False. Indexes
        ' 10 to 15 and the field names match in both branches.
        If KUL.PRM_EHa_iisk = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 10, "İsk", "sisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        Else
            XGrid1.X_Kolon_Ekle("HM", 10, "İsk", "sisko", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
            XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        End If
        XGrid1.X_Kolon_Ekle("T", 16, "Tutar", "stutar", 150, 10, "0", "##,###.#0", 4, False, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 17, "S", "S", 40, 40, "", "", 0, False, True, Color.Red, Color.White, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt) 'SIFIRLA


        ' sisktut and skdvtut are distinct from tut_isk and tut_kdv (indexes 23 and 24).
        ' T_kalem_guncelle stores only tut_kdv, tut_isk and tut_top, so these two fields are not
        ' written by it.
        XGrid1.X_Kolon_Ekle("T", 18, "İskonto Tutarı_", "sisktut", 150, 10, "0", "##,###.#0", 4, False, False, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutarı_", "skdvtut", 150, 10, "0", "##,###.#0", 4, False, False, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        ' The currency id (sdovtur), amount (sdovtut) and rate (sdovkur) are written by the update
        ' as a_did, a_dtut and a_dkur respectively.
        XGrid1.X_Kolon_Ekle("T", 20, "Döviz Id", "sdovtur", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 21, "Döviz Tutarı", "sdovtut", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("HM", 22, "Döviz Kuru", "sdovkur", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("T", 23, "Kdv Tutarı", "tut_kdv", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 24, "İskonto Tutarı", "tut_isk", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 25, "Satır Tutarı", "tut_top", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("HM", 26, "ÖTV%", "otvy", 60, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("HM", 27, "ÖTV Tutarı", "otvt", 140, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("T", 28, "Stok_Id_Yeni", "sidnew", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 29, "Satır Açıklama", "sack", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 30, "Personel Id", "per_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 31, "Personel Adı", "per_ad", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        ' smik, sbrm and sfiyat hold the main-unit quantity, unit and price. The update writes
        ' smik to a_mik and sfiyat to a_brmfiy, while sabirim, sbrmcarp, sbrmmik and sbrmfiy go to
        ' the a_sbrm* fields, so each line stores both unit views.
        XGrid1.X_Kolon_Ekle("T", 32, "Ana Miktar", "smik", 50, 10, "0", "", 4, True, True, Color.Yellow, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 33, "Ana Birim", "sbrm", 50, 100, "", "", 0, True, True, Color.Yellow, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 34, "Ana Br.Fiyat", "sfiyat", 100, 10, "0", "##,##0.#0######", 4, True, True, Color.Yellow, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("T", 35, "Çarpan", "sbrmcarp", 60, 10, "0", "##,###.#0", 4, False, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        ' bos1 and a_sipdur are registered with width 0 and length 1, unlike every other column.
        XGrid1.X_Kolon_Ekle("T", 36, " ", "bos1", 0, 1, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 37, " ", "a_sipdur", 0, 1, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        ' Both branches add the warehouse combo at index 38 bound to MTO. The degdepo parameter
        ' only switches the first flag, False when it is XL_Evet and True otherwise.
        If KUL.PRM_EHa_degdepo = XL_Evet Then
            XGrid1.X_Kolon_Ekle("CBRO", MTO, 38, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        Else
            XGrid1.X_Kolon_Ekle("CBRO", MTO, 38, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        End If


        ' a_ambar_id (index 39) is the value the update writes as the warehouse id, not the combo
        ' text at index 38.
        XGrid1.X_Kolon_Ekle("T", 39, "Depo Id", "a_ambar_id", 10, 10, "", "", 0, True, True, Color.Yellow, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("HM", 40, "Satır İndirimi", "a_indirim", 100, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 41, "G.İsk%", "a_gsisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 42, "G.İsk Tut", "a_gsiskt", 100, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        ' The currency combo takes its list from MTO1, whose sdovadi alias matches this column's
        ' field name.
        XGrid1.X_Kolon_Ekle("CBRO", MTO1, 43, "Döviz Türü", "sdovadi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        ' a_fatfiyat is read back with X_NULN, the same reader used for the id and sira fields,
        ' rather than X_NULD.
        XGrid1.X_Kolon_Ekle("HM", 44, "Sayısal Not", "a_fatfiyat", 100, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt) 'BY + SATIR

        XGrid1.X_Kolon_Ekle("T", 45, "Tur", "a_tur", 80, 10, "", "", 0, True, False, gridarkrenk, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 46, "Id", "a_id", 80, 10, "", "", 0, True, False, gridarkrenk, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)

        XGrid1.X_Kolon_Ekle("T", 47, "Stok Tipi ", "a_reftip", 80, 10, "", "", 0, True, True, gridarkrenk, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 48, "MinMax Seviye", "MMSEV", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 49, "SeriLot", "a_selo", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 50, "Döv.Brm.Fiyatı", "sdovtutharic", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 51, "Ötv Türü", "a_otvturu", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)
        XGrid1.X_Kolon_Ekle("T", 52, "Referans Türü", "a_reftur", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.NotSortable, fnt)


        ' X_Tasarim_Yukle is called once, after the whole column list has been registered, and the
        ' GridView1 settings below are applied after it returns.
        XGrid1.X_Tasarim_Yukle()

        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25

        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen

        ' With MultiSelect on and GridMultiSelectMode.CellSelect, the DevExpress view lets the
        ' user select ranges of individual cells rather than whole rows.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect

        XGrid1.Renk_Tayfi = True

        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()

    End Sub

    Public Sub LANNOLIX_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Public Sub LANNOLIX_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Public Sub LANNOLIX_GotFocus(ByVal Ad As String, ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Public Sub LANNOLIX_LostFocus(ByVal Ad As String, ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Writes grid row Satirx back over its existing record in KUL.tper + "stkcdet". Header values
    ''' come from form controls: the date from TextBox5, the account id from TextBox19.Tag, the type
    ''' from FTUR.Tag and the document id from K_ID.Text. The record is matched on type, document id
    ''' and the row's "sira" cell. If no stored line has that combination, the UPDATE changes zero
    ''' rows.
    ''' </summary>
    Public Sub T_kalem_guncelle(ByVal Satirx As Int32)
        Dim stxl As String

        stxl = ""

        stxl = ""
        stxl = "Update " + KUL.tper + "stkcdet"
        stxl += " SET "
        ' Numeric cells are read through X_NULN or X_NULD with the row index and a field name,
        ' turned into text with CStr and placed unquoted. Text cells come through X_NULA and are
        ' placed inside an N'...' literal.
        stxl += " a_sirano   =  " + CStr(XGrid1.X_NULN(Satirx, "sirano")) + ", "
        ' Replace doubles every apostrophe so that a quote inside the text stays within the
        ' literal; for example, a'b becomes a''b. The date text is passed through TR2UK before
        ' quoting.
        stxl += " a_tarih    =  N'" + Replace(TR2UK(TextBox5.Text), "'", "''") + "', "
        ' Val reads the leading number from the tag's text.
        stxl = stxl + " a_cari_id  =  " & Val(TextBox19.Tag) & ", "
        stxl += " a_stok_id  =  " + CStr(XGrid1.X_NULN(Satirx, "sid")) + ", "
        ' The warehouse id comes from column 39 (a_ambar_id), not from the combo at index 38.
        stxl += " a_ambar_id =  " + CStr(XGrid1.X_NULN(Satirx, "a_ambar_id")) + ", "
        stxl += " a_mik      =  " + CStr(XGrid1.X_NULD(Satirx, "smik")) + ", "
        stxl += " a_brmfiy   =  " + CStr(XGrid1.X_NULD(Satirx, "sfiyat")) + ", "
        stxl += " a_kdv      =  " + CStr(XGrid1.X_NULD(Satirx, "skdvo")) + ", "
        stxl += " a_kdvtut   =  " + CStr(XGrid1.X_NULD(Satirx, "tut_kdv")) + ", "


        stxl += " a_isk      =  " + CStr(XGrid1.X_NULD(Satirx, "sisko")) + ", "
        stxl += " a_isk1     =  " + CStr(XGrid1.X_NULD(Satirx, "sisko1")) + ", "
        stxl += " a_isk2     =  " + CStr(XGrid1.X_NULD(Satirx, "sisko2")) + ", "
        stxl += " a_isk3     =  " + CStr(XGrid1.X_NULD(Satirx, "sisko3")) + ", "
        stxl += " a_isk4     =  " + CStr(XGrid1.X_NULD(Satirx, "sisko4")) + ", "
        stxl += " a_isk5     =  " + CStr(XGrid1.X_NULD(Satirx, "sisko5")) + ", "
        ' a_isktut and a_tutar are taken from tut_isk and tut_top (indexes 24 and 25), not from
        ' sisktut or stutar.
        stxl += " a_isktut   =  " + CStr(XGrid1.X_NULD(Satirx, "tut_isk")) + ", "
        stxl += " a_tutar    =  " + CStr(XGrid1.X_NULD(Satirx, "tut_top")) + ", "

        ' The row note (sack, up to 512 characters as registered) gets the same apostrophe
        ' doubling as the date.
        stxl += " a_ack      =  N'" + Replace(XGrid1.X_NULA(Satirx, "sack"), "'", "''") + "', "
        stxl += " a_perid    =  " + CStr(XGrid1.X_NULN(Satirx, "per_id")) + ", "

        stxl += " a_fatfiyat =  " + CStr(XGrid1.X_NULN(Satirx, "a_fatfiyat")) + ", "
        stxl += " a_indirim  =  " + CStr(XGrid1.X_NULD(Satirx, "a_indirim")) + ", "
        stxl += " a_gsisko   =  " + CStr(XGrid1.X_NULD(Satirx, "a_gsisko")) + ", "
        stxl += " a_gsiskt   =  " + CStr(XGrid1.X_NULD(Satirx, "a_gsiskt")) + ", "

        ' The currency id is read with X_NULD even though the column holds an id.
        stxl += " a_did      =  " + CStr(XGrid1.X_NULD(Satirx, "sdovtur")) + ", "
        stxl += " a_dtut     =  " + CStr(XGrid1.X_NULD(Satirx, "sdovtut")) + ", "
        stxl += " a_dkur     =  " + CStr(XGrid1.X_NULD(Satirx, "sdovkur")) + ", "


        ' The chosen-unit block (unit text, multiplier, quantity and price) is stored beside the
        ' main-unit values written above.
        stxl += " a_sbrm     =  N'" + Replace(XGrid1.X_NULA(Satirx, "sabirim"), "'", "''") + "', "
        stxl += " a_sbrmcrp  =  " + CStr(XGrid1.X_NULD(Satirx, "sbrmcarp")) + ", "
        stxl += " a_sbrmmik  =  " + CStr(XGrid1.X_NULD(Satirx, "sbrmmik")) + ", "
        stxl += " a_sbrmfiy  =  " + CStr(XGrid1.X_NULD(Satirx, "sbrmfiy")) + ", "

        stxl += " a_otv      =  " + CStr(XGrid1.X_NULD(Satirx, "otvy")) + ", "

        stxl += " a_otvtut   =  " + CStr(XGrid1.X_NULD(Satirx, "otvt")) + ", "

        ' a_bloke and a_kesin are set to 0 on every update. a_kesin is the last SET item and the
        ' only one without a trailing comma, so new items must be inserted before it.
        stxl += " a_bloke    =  " + CStr(0) + ", "
        stxl += " a_kesin    =  " + CStr(0) + " "
        ' Val turns non-numeric text into 0; for example, an empty K_ID.Text yields a_id = 0. The
        ' line number is taken from "sira" (index 1), not from the displayed "sirano".
        stxl += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & CStr(XGrid1.X_NULN(Satirx, "sira")) & ""

        ' SQL_KOS executes the assembled statement and returns a Boolean.
        If SQL_KOS(stxl) = True Then

        End If
    End Sub

End Class
