' Sets up the line-item grid of the IRSALIYE_AL form and writes one edited grid row back to the
' database. Grid1_Yukle loads two lookup tables, defines 47 columns in a fixed order and then
' applies the view options. T_kalem_guncelle reads a row by the field names defined here and sends
' a single UPDATE for it to the stkgdet table. Those field names are the only link between the two
' methods, so a renamed column field must be renamed in both places.
Imports eyaz
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

#Region "İRSALİYE İŞLEMLERİ"

    ''' <summary>
    ''' Builds the grid's columns. Some columns change between two variants according to
    ''' KUL.PRM_EHa_* parameters, and the two combo columns are filled from the lookups loaded
    ''' first.
    ''' </summary>
    Public Sub Grid1_Yukle()
        Dim HP_AMBAR As New DataTable
        Dim HP_DOVIZ As New DataTable
        Dim SATIR As String = "" : SATIR = ""
        ' The store name is aliased to a_ambar_adi so that it matches the field name of the "Depo
        ' Adı" combo column (35) that shows this table.
        SATIR = "SELECT a_id, a_adi As a_ambar_adi "
        SATIR += " FROM " & KUL.tfrm & "ambar"
        HP_AMBAR = SQL_TABLO(SATIR, "T", False, False, False)
        ' a_kod is aliased to sdovadi to match the field of the "Döviz Türü" combo column (40).
        ' Unlike the ambar query, tbl_doviz takes no KUL prefix, so the same table is read
        ' whatever KUL holds.
        SATIR = "SELECT a_id, a_kod AS sdovadi"
        SATIR += " FROM tbl_doviz"
        HP_DOVIZ = SQL_TABLO(SATIR, "T", False, False, False)

        ' Columns given XRENK get a turquoise back colour. Columns passed Color.WhiteSmoke instead
        ' stand apart from them visually.
        Dim XRENK As New Color : XRENK = Nothing : XRENK = Color.Turquoise
        Dim kolfont = New Font("Arial", 8, FontStyle.Bold)

        ' The fourth argument of each call is the field name that T_kalem_guncelle passes to
        ' X_NULN/X_NULD/X_NULA. Here sid becomes a_stok_id, and sira becomes the a_sira key in the
        ' WHERE clause.
        XGrid1.X_Kolon_Ekle("T", 1, "Stok Id", "sid", 80, 10, "", "", 0, True, False, XRENK, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 2, "Sira", "sira", 80, 10, "", "", 0, True, False, XRENK, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        ' sirano is a separate column from sira. Only sira is used to find the database row.
        XGrid1.X_Kolon_Ekle("T", 3, "Sira No", "sirano", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("BT", 4, "Stok Kodu", "skod", 100, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        ' The İ.* columns (sbrmmik, sabirim, sbrmfiy) are saved as a_sbrmmik, a_sbrm and
        ' a_sbrmfiy. The "Ana" columns further down (smik, sfiyat) go to a_mik and a_brmfiy.
        XGrid1.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 100, 20, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        ' When the parameter equals XL_Hayir the column is added with kind "T" and its first flag
        ' True. Any other value gives kind "HM" with that flag False. The number, field and format
        ' stay the same in both branches.
        If KUL.PRM_EHa_ifiyat = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        Else
            XGrid1.X_Kolon_Ekle("HM", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 20, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        End If
        ' The KDV rate column follows the same two-way pattern, driven by PRM_EHa_ikdv.
        If KUL.PRM_EHa_ikdv = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 9, "Kdv", "skdvo", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        Else
            XGrid1.X_Kolon_Ekle("HM", 9, "Kdv", "skdvo", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        End If
        ' All six discount columns (sisko to sisko5) switch together on one parameter. They are
        ' never split between the two variants.
        If KUL.PRM_EHa_iisk = XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 10, "İsk", "sisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("T", 11, "İsk1", "sisko1", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("T", 12, "İsk2", "sisko2", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("T", 13, "İsk3", "sisko3", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("T", 14, "İsk4", "sisko4", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("T", 15, "İsk5", "sisko5", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        Else
            XGrid1.X_Kolon_Ekle("HM", 10, "İsk", "sisko", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
            XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        End If
        ' The "S" column is the only one in red with white text. T_kalem_guncelle does not write
        ' it.
        XGrid1.X_Kolon_Ekle("T", 16, "S", "S", 40, 40, "", "", 0, False, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 17, "Tutar", "stutar", 100, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        ' These two underscored columns are not written to the database. The update takes KDV and
        ' discount amounts from tut_kdv and tut_isk (23 and 24) instead.
        XGrid1.X_Kolon_Ekle("T", 18, "İskonto Tutarı_", "sisktut", 100, 20, "0", "##,###.#0", 4, True, False, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutarı_", "skdvtut", 100, 20, "0", "##,###.#0", 4, True, False, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        XGrid1.X_Kolon_Ekle("T", 20, "Döviz Id", "sdovtur", 50, 10, "0", "", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 21, "Döviz Tutarı", "sdovtut", 50, 10, "0", "", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("HM", 22, "Döviz Kuru", "sdovkur", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        XGrid1.X_Kolon_Ekle("T", 23, "Kdv Tutarı", "tut_kdv", 140, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 24, "İskonto Tutarı", "tut_isk", 140, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 25, "Satır Tutarı", "tut_top", 140, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("HM", 26, "ÖTV%", "otvy", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("HM", 27, "ÖTV Tutarı", "otvt", 140, 20, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 28, "Stok_Id_Yeni", "sidnew", 140, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        XGrid1.X_Kolon_Ekle("T", 29, "Satır Açıklama", "sack", 100, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 30, "Ana Miktar", "smik", 50, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 31, "Ana Birim", "sbrm", 50, 20, "", "", 0, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 32, "Ana Br.Fiyat", "sfiyat", 50, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 33, "Çarpan", "sbrmcarp", 50, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 34, "Sip.Dur", "a_sipdur", 50, 20, "", "", 0, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        ' This test is against XL_Evet, while the earlier ones test XL_Hayir. Any value other than
        ' XL_Evet, including an empty one, gives the first branch with the flag True.
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            ' The combo shows a_ambar_adi from HP_AMBAR. The store id that is saved comes from the
            ' separate a_ambar_id column (36), not from this combo.
            XGrid1.X_Kolon_Ekle("CBRO", HP_AMBAR, 35, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        Else
            XGrid1.X_Kolon_Ekle("CBRO", HP_AMBAR, 35, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        End If
        XGrid1.X_Kolon_Ekle("T", 36, "Depo Id", "a_ambar_id", 50, 20, "", "", 0, True, False, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("HM", 37, "Satır İndirimi", "a_indirim", 50, 20, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        XGrid1.X_Kolon_Ekle("T", 38, "G.İsk%", "a_gsisko", 50, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        XGrid1.X_Kolon_Ekle("T", 39, "G.İsk Tut", "a_gsiskt", 50, 20, "0", "##,###.#0", 4, True, True, XRENK, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        ' The currency combo shows sdovadi. The saved currency id is read from sdovtur (column 20)
        ' and written as a_did.
        XGrid1.X_Kolon_Ekle("CBRO", HP_DOVIZ, 40, "Döviz Türü", "sdovadi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, kolfont)

        XGrid1.X_Kolon_Ekle("T", 41, "Tur", "a_tur", 80, 10, "", "", 0, True, False, XRENK, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 42, "Id", "a_id", 80, 10, "", "", 0, True, False, XRENK, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)

        XGrid1.X_Kolon_Ekle("T", 43, "Stok Tipi ", "a_reftip", 80, 10, "", "", 0, True, True, XRENK, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 44, "MinMax Seviye", "MMSEV", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 45, "SeriLot", "a_selo", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 46, "Döv.Brm.Fiyatı", "sdovtutharic", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)
        XGrid1.X_Kolon_Ekle("T", 47, "Referans Türü", "a_reftur", 50, 10, "0", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, kolfont)

        ' X_Tasarim_Yukle runs after every X_Kolon_Ekle call, and the view settings below come
        ' after it.
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen

        ' In CellSelect mode users select blocks of cells instead of whole rows.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
        ' Clears any column filter so that every row is visible once the grid is loaded.
        XGrid1.GridView1.ClearColumnsFilter()
    End Sub

    Public Sub EYAZ_KeyPress(Ad As String, Sender As Object, e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Public Sub EYAZ_KeyDown(Ad As String, Sender As Object, e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Public Sub EYAZ_GotFocus(Ad As String, sender As Object, e As System.EventArgs)

    End Sub

    Public Sub EYAZ_LostFocus(Ad As String, sender As Object, e As System.EventArgs)

    End Sub
#End Region

    ''' <summary>
    ''' Writes grid row Satirx to stkgdet. The target row is matched on three keys: a_tur from
    ''' FTUR.Tag, a_id from K_ID, and a_sira from the row's sira cell. If no stored row matches
    ''' those keys, nothing is updated.
    ''' </summary>
    Public Sub T_kalem_guncelle(Satirx As Integer)

        Dim SQL_Sent As String = "" : SQL_Sent = ""
        SQL_Sent = ""
        ' The table name is KUL.tper followed by "stkgdet". This prefix is different from the
        ' KUL.tfrm prefix used for the ambar lookup.
        SQL_Sent = "Update " & KUL.tper & "" & "stkgdet"
        SQL_Sent += " SET "
        ' The date comes from TextBox5 after conversion by TR2UK. It is sent as a Unicode string
        ' literal.
        SQL_Sent += " a_tarih    =  N'" & eyaz.eyazdll4.TTAR.TR2UK(Me.TextBox5.Text) & "', "
        ' TextBox19.Tag must already hold the account id. It is concatenated with no quotes and no
        ' conversion.
        SQL_Sent += " a_cari_id  =  " & Me.TextBox19.Tag & ", "
        SQL_Sent += " a_stok_id  =  " & XGrid1.X_NULN(Satirx, "sid") & ", "
        SQL_Sent += " a_ambar_id =  " & XGrid1.X_NULN(Satirx, "a_ambar_id") & ", "
        ' Values from X_NULN and X_NULD are placed in the SQL unquoted, as numbers. Only the text
        ' fields a_ack and a_sbrm are quoted.
        SQL_Sent += " a_mik      =  " & XGrid1.X_NULD(Satirx, "smik") & ", "
        SQL_Sent += " a_brmfiy   =  " & XGrid1.X_NULD(Satirx, "sfiyat") & ", "
        SQL_Sent += " a_kdv      =  " & XGrid1.X_NULD(Satirx, "skdvo") & ", "
        SQL_Sent += " a_kdvtut   =  " & XGrid1.X_NULD(Satirx, "tut_kdv") & ", "
        SQL_Sent += " a_isk      =  " & XGrid1.X_NULD(Satirx, "sisko") & ", "
        SQL_Sent += " a_isk1     =  " & XGrid1.X_NULD(Satirx, "sisko1") & ", "
        SQL_Sent += " a_isk2     =  " & XGrid1.X_NULD(Satirx, "sisko2") & ", "
        SQL_Sent += " a_isk3     =  " & XGrid1.X_NULD(Satirx, "sisko3") & ", "
        SQL_Sent += " a_isk4     =  " & XGrid1.X_NULD(Satirx, "sisko4") & ", "
        SQL_Sent += " a_isk5     =  " & XGrid1.X_NULD(Satirx, "sisko5") & ", "
        SQL_Sent += " a_isktut   =  " & XGrid1.X_NULD(Satirx, "tut_isk") & ", "
        SQL_Sent += " a_tutar    =  " & XGrid1.X_NULD(Satirx, "tut_top") & ", "
        ' Each single quote in the row note is doubled so that the literal stays closed. For
        ' example, a note of O'K is sent as N'O''K'.
        SQL_Sent += " a_ack      =  N'" & Replace(XGrid1.X_NULA(Satirx, "sack"), "'", "''") & "', "
        SQL_Sent += " a_indirim  =  " & XGrid1.X_NULD(Satirx, "a_indirim") & ", "
        SQL_Sent += " a_gsisko   =  " & XGrid1.X_NULD(Satirx, "a_gsisko") & ", "
        SQL_Sent += " a_gsiskt   =  " & XGrid1.X_NULD(Satirx, "a_gsiskt") & ", "
        SQL_Sent += " a_did      =  " & XGrid1.X_NULD(Satirx, "sdovtur") & ", "
        SQL_Sent += " a_dtut     =  " & XGrid1.X_NULD(Satirx, "sdovtut") & ", "
        SQL_Sent += " a_dkur     =  " & XGrid1.X_NULD(Satirx, "sdovkur") & ", "
        ' The unit text comes from sabirim (the İ.Birim column), not from sbrm. The same quote
        ' doubling applies.
        SQL_Sent += " a_sbrm     =  N'" & Replace(XGrid1.X_NULA(Satirx, "sabirim"), "'", "''") & "', "
        SQL_Sent += " a_sbrmcrp  =  " & XGrid1.X_NULD(Satirx, "sbrmcarp") & ", "
        SQL_Sent += " a_sbrmmik  =  " & XGrid1.X_NULD(Satirx, "sbrmmik") & ", "
        SQL_Sent += " a_sbrmfiy  =  " & XGrid1.X_NULD(Satirx, "sbrmfiy") & ", "
        SQL_Sent += " a_otv      =  " & XGrid1.X_NULD(Satirx, "otvy") & ", "
        SQL_Sent += " a_otvtut   =  " & XGrid1.X_NULD(Satirx, "otvt") & ", "
        ' Every update writes a_bloke and a_kesin as 0, whatever values they held before.
        SQL_Sent += " a_bloke    =  " & 0 & ", "
        SQL_Sent += " a_kesin    =  " & 0 & " "

        ' Val turns the key text into numbers. Val("") gives 0 and Val("12x") gives 12, so an
        ' empty K_ID matches a_id = 0.
        SQL_Sent += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(Me.K_ID.Text) & " AND a_sira = " & XGrid1.X_NULN(Satirx, "sira") & ""


        ' The result of SQL_KOS is tested, but no branch acts on it. This method neither reports
        ' nor retries the outcome of the update.
        If eyaz.eyazdll4.SQL_KOS(SQL_Sent) = True Then

        End If

    End Sub

End Class
