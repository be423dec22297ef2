' Maintains the header records of the malitablomas table, whose name is prefixed by KUL.tfrm, and
' shows their rows from malitablo. Load sets up the grid columns, fills the type combo boxes and
' prepares the input controls. Button2 lists headers whose name starts with the search text.
' Button3 puts the form into new-record state, and Button7 then inserts or updates the header
' depending on KKON.Tag. KKON is the shared state: its Tag holds the current header id and its
' Text marks a new or existing record, and goster reads both to choose which rows XGrid2 shows.
Imports eyaz.eyazdll4

Partial Public Class rapor_karzar2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a name search over the headers; an empty TextBox1 drops the WHERE clause, so every
    ''' header is listed, sorted by name.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SORGU As String
        Dim TBL As New DataTable
        '********************************************************************************
        SORGU = ""
        SORGU = "SELECT a_id, a_adi,a_btarih,a_starih"
        SORGU &= " FROM " & KUL.tfrm & "malitablomas"
        ' Quotes are doubled and a trailing % makes this a prefix match, so typing Ali's produces
        ' LIKE N'Ali''s%'.
        If TextBox1.Text <> "" Then SORGU &= " WHERE a_adi LIKE N'" & Replace(TextBox1.Text, "'", "''") & "%'"
        SORGU &= " ORDER BY a_adi"

        ' The returned columns must match the field names given to XGrid1 in Load, or those grid
        ' columns stay empty.
        TBL = SQL_TABLO(SORGU, "T", False, False, False)
        XGrid1.DataSource = TBL
    End Sub
    Private Sub rapor_karzar2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim FONTB As Font
        '*****************************************************************************
        FONTB = New Font("Arial", 8, FontStyle.Bold)
        ' Each column is bound by the field name in its fourth argument, so these names must match
        ' the columns returned by the SELECT that fills this grid.
        XGrid1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid1.X_Kolon_Ekle("T", 2, "Adı", "a_adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid1.X_Kolon_Ekle("T", 3, "Başlangıç Tarihi", "a_btarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid1.X_Kolon_Ekle("T", 4, "Bitiş Tarihi", "a_starih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid1.X_Tasarim_Yukle()
        '------------------------------------------------------------------------------------------------
        XGrid2.X_Kolon_Ekle("T", 1, "Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, FONTB)
        XGrid2.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FONTB)
        XGrid2.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 300, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FONTB)
        XGrid2.X_Kolon_Ekle("T", 4, "Önceki Dönem", "a_ondon", 100, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FONTB)
        XGrid2.X_Kolon_Ekle("T", 5, "Mevcut Dönem", "a_caridon", 100, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FONTB)
        XGrid2.X_Kolon_Ekle("T", 6, "Hesap Tur", "a_hestur", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FONTB)
        XGrid2.X_Tasarim_Yukle()
        '------------------------------------------------------------------------------------------------
        XGrid5.X_Kolon_Ekle("T", 1, "Sıra", "a_sira", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid5.X_Kolon_Ekle("T", 2, "Kodu", "a_kod", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid5.X_Kolon_Ekle("T", 3, "Adı", "a_adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid5.X_Kolon_Ekle("T", 4, "Türü", "a_isltur", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTB)
        XGrid5.X_Tasarim_Yukle()
        ' Yeni empties the formula list by selecting all its rows and deleting them.
        XGrid5.GridView1.OptionsSelection.MultiSelect = True
        '------------------------------------------------------------------------------------------------
        CB_Tur.Items.Clear()
        ' Each entry goes through Sozlukde_Bul with L_LISAN, so the shown text follows the current
        ' language, and SelectedIndex 0 makes the first entry the default.
        CB_Tur.Items.Add(Sozlukde_Bul("Grup", L_LISAN))
        CB_Tur.Items.Add(Sozlukde_Bul("Hesap", L_LISAN))
        CB_Tur.Items.Add(Sozlukde_Bul("Formül", L_LISAN))
        CB_Tur.Items.Add(Sozlukde_Bul("Açıklama", L_LISAN))
        CB_Tur.SelectedIndex = 0
        '***************************************************************************************
        CB_HTip.Items.Clear()
        CB_HTip.Items.Add(Sozlukde_Bul("Bakiye", L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Borç", L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Alacak", L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Borç Bakiyesi", L_LISAN))
        CB_HTip.Items.Add(Sozlukde_Bul("Alacak Bakiyesi", L_LISAN))
        CB_HTip.SelectedIndex = 0
        '***************************************************************************************
        TbTarih1.Yukle2("TbTarih1", TbTarih2, TextBox2, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, TTAR.TARIH, Me)
        TbTarih2.Yukle2("TbTarih2", Button7, TbTarih1, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, TTAR.TARIH, Me)
        '***************************************************************************************
        TM_BKod.Yukle2("TM_BKod", TM_BAdi, TM_BKod, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        TM_BAdi.Yukle2("TM_BAdi", CB_Tur, TM_BKod, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
        TM_HKod.Yukle2("TM_hKod", CB_HTip, CB_Tur, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' An empty Tag makes Val(KKON.Tag) return 0, which Button7 takes as the signal to insert
        ' instead of update.
        KKON.Tag = ""
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        TextBox2.Text = ""
        ' Both dates are reset to TTAR.TARIH, the same value Load gives the date boxes.
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH

        ' KKON.Text now equals X_YENI_KAYIT, so goster filters on the fixed id -1453 instead of
        ' the cleared Tag.
        goster()
        ' Deleting every row depends on the MultiSelect setting made in Load, since SelectAll
        ' needs it to select more than one row.
        XGrid5.GridView1.SelectAll()
        XGrid5.GridView1.DeleteSelectedRows()

        ' TAB_IZIN is true only for the moment of this tab switch and is reset right after it.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
    End Sub

    ''' <summary>
    ''' Loads the rows of type 1 for the current header into XGrid2, showing the wait cursor through
    ''' FARE while the query runs.
    ''' </summary>
    Public Sub goster()
        Dim SORGU As String
        Dim DS As New DataSet
        Dim TBL As New DataTable
        '********************************************************************************
        SORGU = ""
        SORGU = "SELECT a_id, a_kod, a_adi, a_ondon, a_caridon, a_hestur"
        SORGU &= " FROM " & KUL.tfrm & "malitablo"
        ' With a saved header, Val(KKON.Tag) supplies a_mid; for example, Tag 12 gives a_mid = 12.
        If KKON.Text = X_YENI_KAYIT Then
            SORGU &= " where a_tur = 1  and a_mid = -1453"
        Else
            SORGU &= " where a_tur = 1  and a_mid = " & Val(KKON.Tag) & ""
        End If
        SORGU &= " ORDER BY a_kod"
        '********************************************************************************
        FARE(Me, 1)
        TBL = SQL_TABLO(SORGU, "S", False, False, False)
        XGrid2.DataSource = TBL
        FARE(Me, 0)
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim SORGU As String
        Dim TBL As New DataTable
        Dim EBID As Int64 = 0
        '****************************************************************************************************
        If TextBox2.Text = "" Then MKUTU("Bilanço Adı Boş Olamaz", "T", "Uyarı") : TextBox2.Focus() : Exit Sub
        ' A date box counts as empty when it shows either of the two blank mask patterns, so both
        ' must be checked.
        If TbTarih1.TextBox1.Text = "__.__.____" Or TbTarih1.TextBox1.Text = "  .  .    " Then MKUTU("Tarih Boş Olamaz", "T", "Uyarı") : TbTarih1.Focus() : Exit Sub
        If TbTarih2.TextBox1.Text = "__.__.____" Or TbTarih2.TextBox1.Text = "  .  .    " Then MKUTU("Tarih Boş Olamaz", "T", "Uyarı") : TbTarih2.Focus() : Exit Sub
        ' A Tag of 0, or an empty one, means the header has not been saved yet.
        If Val(KKON.Tag) = 0 Then

            SORGU = ""
            SORGU = "SELECT MAX(a_id) as EB"
            SORGU &= " FROM " & KUL.tfrm & "malitablomas"
            TBL = SQL_TABLO(SORGU, "T", False, False, False)
            ' The new id is the largest existing id plus one; if the largest a_id is 7, the new
            ' header gets 8.
            EBID = NULN(TBL, 0, "EB") + 1

            SORGU = ""
            SORGU = "INSERT INTO " & KUL.tfrm & "malitablomas"
            SORGU &= " ( a_id,   a_adi, a_btarih, a_starih)"
            ' Both dates are passed through TTAR.TR2UK before quoting, so the dd.MM.yyyy text is
            ' not stored as typed.
            SORGU &= " VALUES (" & EBID & ",  N'" & Replace(TextBox2.Text, "'", "''") & "','" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "','" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "' )"
            ' Only after a successful insert does KKON take the new id and the existing-record
            ' state, so the next click updates this header instead of inserting a second one;
            ' Button12_Click then runs.
            If SQL_KOS(SORGU) Then
                KKON.Tag = EBID
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                Button12_Click(sender, e)
            Else
                MKUTU("Kayıt Eklenemedi", "T", "Uyarı")
            End If
        Else

            ' The same name quoting and date conversion as the insert apply here, targeting the
            ' header whose id is in KKON.Tag.
            SORGU = ""
            SORGU = "UPDATE " & KUL.tfrm & "malitablomas"
            SORGU &= " SET "
            SORGU &= " a_adi    = N'" & Replace(TextBox2.Text, "'", "''") & "',"
            SORGU &= " a_btarih = N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "',"
            SORGU &= " a_starih = N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "' "
            SORGU &= " WHERE a_id=" & Val(KKON.Tag) & ""

            ' A failed update only shows a warning, and KKON keeps its current id and state.
            If SQL_KOS(SORGU, False) = False Then
                MKUTU("Kayıt Güncellenemedi", "T", "Uyarı")
            Else
            End If
        End If
    End Sub
End Class
