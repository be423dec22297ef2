' Builds and drives the line grid XGrid1 of the revision screen, and holds the list screen's small
' pickers and shortcuts. The form's Load calls Grid1_Yukle to define the grid's columns, so they
' already exist when belge_duzelt calls stok_fisi to bind a revision's lines. stok_fisi aliases
' its columns to the grid's field names. Focus and scroll events on the grid go to
' Sati_Sutun_Degisti, which fills DG5 with the focused line's properties while the TEKDET panel is
' visible. The pickers store a record id in Tag and a readable code in Text, and Button2_Click
' reads those when it builds the list filter. Button16 reruns the last list query kept in V_SQL to
' feed a report.
Imports eyaz

Partial Public Class TEKLIFLER_R
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        eyazdll4.YARDIM_CAGIR("TEKALVER.html")
    End Sub

    ''' <summary>
    ''' TextBox3 holds the delivery date: Load sets it to today and belge_duzelt fills it from
    ''' a_teslim. Whatever tarih_mi returns for the box replaces its text each time focus leaves.
    ''' </summary>
    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        TextBox3.Text = eyazdll4.tarih_mi(TextBox3)
    End Sub

    ''' <summary>
    ''' Stock picker for the list's item filter. The three fields change only when a code comes
    ''' back, so cancelling the picker keeps the previous selection and its Tag id.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim CRI As New STOK_Y
        CRI.ShowDialog()

        If CRI.KOD <> "" Then
            TextBox6.Tag = CRI.ID
            TextBox6.Text = CRI.KOD
            Label24.Text = CRI.ADI
        End If
        CRI.Dispose()
        ' When focus later leaves TextBox6, its LostFocus handler runs the lookup by code again.
        ' Tag and Label24 then follow whatever code the box holds.
        Me.TextBox6.Focus()
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        ' Key code 114 opens the same picker as Button15. Focus goes back to the box afterwards,
        ' so the user can keep typing.
        If e.KeyCode = 114 Then
            Button15_Click(sender, e)
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Enter moves on to the quote type combo. Marking the key handled stops it from reaching
        ' the text box.
        If e.KeyChar = Chr(13) Then
            Me.ComboBox1.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged

    End Sub

    ''' <summary>
    ''' Typed codes are resolved here as well as through the picker. Button2_Click reads
    ''' Val(TextBox6.Tag), so a lookup that gives no number turns the item filter off (Val returns
    ''' 0). An empty box does the same.
    ''' </summary>
    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        TextBox6.Tag = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm + "stok", "a_kod", "a_id", TextBox6.Text)
        Label24.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm + "stok", "a_kod", "a_adi", TextBox6.Text)
    End Sub


    ''' <summary>
    ''' Button2_Click stores each list query it runs in V_SQL. Until the list has been run once,
    ''' this button does nothing.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim kodd As String
        Dim AL_D As New DataTable

        If V_SQL.Text = "" Then Exit Sub

        kodd = V_SQL.Text
        ' The query runs again at this moment. Records changed since the list was shown therefore
        ' appear with their current values in the report.
        AL_D = eyazdll4.SQL_TABLO(kodd, "VERI", True, True, True)

        ' The report viewer is given the data table and the r_tekdokum.frx template. It opens as a
        ' child of the main window and is not modal, so the list stays usable.
        Dim m As New FR_Goster
        m.R_TUR = "DATA"
        m.R_DOSYA = "r_tekdokum.frx"
        m.R_VERI = AL_D
        m.R_SQL = ""
        m.MdiParent = F_ANA
        m.Show()
        eyazdll4.FARE(Me, 0)
        TextBox1.Focus()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The quote type comes from FTUR.Tag and the id from K_ID.Text, both set by belge_duzelt.
        ' If no revision has been opened, Val turns empty values into 0.
        eyazdll4.INFO_GORSER(eyazdll4.KUL.tfrm + "TeklifRmas", "H", Val(FTUR.Tag), Val(K_ID.Text))
    End Sub

    ''' <summary>
    ''' Hiding TEKDET also stops Sati_Sutun_Degisti from reloading DG5 on later grid moves.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        TEKDET.Visible = False
        TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Runs only when the open revision has a customer code, which belge_duzelt puts in TextBox19.
    ''' </summary>
    Private Sub Label29_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Label29.LinkClicked
        If TextBox19.Text <> "" Then
            TextBox9.Focus()
            Dim CARI As New CARI
            ' The order matters: Load first fills the customer form. S_Ekle_Click then runs, the
            ' code is placed in the form's search box, and B_BUL_Click searches for it before the
            ' dialog is shown.
            CARI.CARI_Load(sender, e)
            CARI.S_Ekle_Click(sender, e)
            CARI.TextBox1.Text = TextBox19.Text
            CARI.B_BUL_Click(sender, e)
            CARI.TextBox1.Focus()
            CARI.Tag = "YAPMA"
            CARI.ShowDialog()
            CARI.Dispose()
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBox15_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        ' Enter in TextBox15 jumps into the line grid at its first row, on the stock code column.
        ' Any failure while moving focus is ignored, and the key is still marked handled.
        If e.KeyChar = Chr(13) Then
            Try
                XGrid1.Focus()
                XGrid1.GridView1.Focus()
                XGrid1.GridView1.FocusedRowHandle = 0
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
            Catch ex As Exception
            End Try
            e.Handled = True
        End If
    End Sub

    Sub Size_Degisti()
        Try
        Catch ex As Exception
            Dim HATA As Exception = ex
        End Try
    End Sub

    Private Sub TEKLIFLER_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Size_Degisti()
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        GroupBox5.Visible = False
    End Sub

    ''' <summary>
    ''' GroupBox5 opens at a fixed size and position, whatever the form's current size. Button33
    ''' hides it again.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        GroupBox5.Size = New Size(464, 179)
        GroupBox5.Location = New Point(3, 44)
        GroupBox5.Visible = True
    End Sub

    ''' <summary>
    ''' Defines the 44 columns (indexes 0 to 43) of the line grid. Each field name matches an alias
    ''' in stok_fisi's query, so renaming one side alone breaks the binding. Load calls this once,
    ''' before any lines are bound.
    ''' </summary>
    Public Sub Grid1_Yukle()
        Dim GENEL_TABLO As New DataTable
        Dim ARA_TABLO As New DataTable
        Dim SQL As String = ""
        Dim PER_TABLO As New DataTable

        ' Only active staff are offered in the staff combo column perid. A line saved with an
        ' inactive person's id has no matching entry in this table.
        SQL = "SELECT a_id, a_adi "
        SQL = SQL + " FROM " + eyazdll4.KUL.tfrm + "personel"
        SQL = SQL + " WHERE a_statu = N'" + eyazdll4.XL_Aktif + "'"
        PER_TABLO = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)


        Dim DOV_TABLO As New DataTable
        ' a_kod is aliased sdovadi here, which is the field name of the currency combo column 33.
        ' stok_fisi fills that same name from tbl_doviz.a_kod.
        SQL = "SELECT a_id, a_kod as sdovadi"
        SQL += " FROM tbl_doviz"
        DOV_TABLO = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

        Dim ayazfont As New Font("Arial", 8, FontStyle.Bold)

        XGrid1.X_Kolon_Ekle("T", 0, "Ref.Id", "a_ref_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 1, "Ref.Mas.Id", "a_ref_mas", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 2, " ", "bos", 5, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 3, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 4, "Stok_Id", "sid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Kodu", "skod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 6, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Miktar", "sbrmmik", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 8, "İ.Birim", "sabirim", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 9, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 10, "Kdv", "skdvo", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 11, "İsk", "sisko", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 12, "Tutar", "stutar", 150, 10, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 13, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 14, "İskonto Tutarı_", "sisktut", 150, 10, "0", "##,###.#0", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 15, "Kdv Tutarı_", "skdvtut", 150, 10, "0", "##,###.#0", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)

        ' Columns 16 to 18 read the same source fields as 15, 14 and 12 (a_kdvtut, a_isktut,
        ' a_tutar) under other aliases. Changing a source field in stok_fisi means changing both
        ' aliases.
        XGrid1.X_Kolon_Ekle("T", 16, "Kdv Tutarı", "tut_kdv", 140, 10, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 17, "İskonto Tutarı", "tut_isk", 140, 10, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 18, "Satır Tutarı", "tut_top", 140, 10, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 19, "Stok_Id_Yeni", "sidnew", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 20, "Satır Açıklama", "sack", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 21, "Ana Miktar", "smik", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 22, "Ana Birim", "sbrm", 50, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 23, "Ana Br.Fiyat", "sfiyat", 100, 10, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 24, "Çarpan", "sbrmcarp", 60, 10, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 25, "Satır İndirimi", "a_indirim", 100, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 26, "G.İsk%", "a_gsisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 27, "G.İsk Tut", "a_gsiskt", 100, 10, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)


        XGrid1.X_Kolon_Ekle("T", 28, "Stok Tipi", "a_reftip", 50, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 29, "Tur", "a_tur", 80, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 30, "Id", "a_id", 80, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 31, "Kapanan", "skar", 80, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 32, "Kalan", "skalan", 80, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)

        ' CBRO and CBROO columns take a lookup table as their extra argument. Here that is the
        ' currency list and the staff list loaded above.
        XGrid1.X_Kolon_Ekle("CBRO", DOV_TABLO, 33, "Döviz Türü", "sdovadi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 34, "Doviz Id", "sdovtur", 80, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 35, "Döviz Kur", "sdovkur", 80, 10, "", "##,##0.#0######", 4, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 36, "Döviz Tutar", "sdovtut", 80, 10, "", "##,###.#0", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)

        XGrid1.X_Kolon_Ekle("T", 37, "Teklif Grup ID", "tekgrupid", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ayazfont)

        XGrid1.X_Kolon_Ekle("T", 38, "Poz Kodu", "pozkod", 70, 20, "", "##,###", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)

        XGrid1.X_Kolon_Ekle("T", 39, "Teklif Grup", "tekgrupadi", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ayazfont)

        XGrid1.X_Kolon_Ekle("T", 40, "Kdvsiz Tutar", "a_kdvsiztut", 140, 10, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)

        XGrid1.X_Kolon_Ekle("CBROO", PER_TABLO, 41, "Personel Adı", "perid", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 42, "Döv.Brm.Fiyatı", "sdovtutharic", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)
        XGrid1.X_Kolon_Ekle("T", 43, "Kapsam", "a_kapsam", 150, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, ayazfont)

        ' The saved layout is loaded only after every column has been added, so that it can apply
        ' to all of them.
        XGrid1.X_Tasarim_Yukle()

        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' Cell-mode multi-select lets the user mark a block of cells instead of whole rows.
        ' Selected rows show in light green.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True

        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()

        XGrid1.GridControl1.LookAndFeel.SkinName = "Blue"


    End Sub

    ''' <summary>
    ''' Double-click and Enter on the list do the same as Button9, which opens the current row
    ''' through belge_duzelt.
    ''' </summary>
    Private Sub DGV1_XGrid_DoubleClick(sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        Button9.PerformClick()
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking Enter handled stops the grid from moving to the next row before the row is
            ' opened. Otherwise a different quote could be opened.
            e.Handled = True
            Button9.PerformClick()
        End If
    End Sub

    Private Sub BIRIMLER_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click

    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged

    End Sub

    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown

    End Sub

    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown

    End Sub

    ''' <summary>
    ''' Focused-column, focused-row, horizontal scroll and top-row changes all send the grid here.
    ''' DG5 then follows the line in focus.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Sati_Sutun_Degisti()
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Sati_Sutun_Degisti()
    End Sub

    Private Sub XGrid1_XGrid_LeftCoordChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_LeftCoordChanged
        Sati_Sutun_Degisti()
    End Sub

    Private Sub XGrid1_XGrid_TopRowChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_TopRowChanged
        Sati_Sutun_Degisti()
    End Sub
    ''' <summary>
    ''' Works only while TEKDET is visible. The focused line's description becomes DG5's caption,
    ''' and its a_ref_id is passed to dg5_yukle, which lists the TeklifRdetoz rows whose a_ref_mas
    ''' equals it. Any failure, such as no current cell, is caught and DG5 is left as it was.
    ''' </summary>
    Private Sub Sati_Sutun_Degisti()
        Dim X_Word As String = ""
        Dim X_Word1 As String = ""
        Dim DT_STK As New DataTable
        Try
            If TEKDET.Visible Then
                DG5.CaptionText = eyazdll4.NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "sack")
                dg5_yukle(eyazdll4.NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "a_ref_id"))
            End If

        Catch ex As Exception
            Dim HATA As Exception = ex
        End Try

    End Sub

    Private Sub XGrid1_XGrid_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
    End Sub

    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle

    End Sub

    Private Sub XGrid1_Resize(sender As Object, e As EventArgs) Handles XGrid1.Resize

    End Sub

    Private Sub XGrid1_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid1.XGrid_MouseDown

    End Sub

    ''' <summary>
    ''' A single click opens the cell editor straight away. Whether editing is possible depends on
    ''' the Editable setting that belge_duzelt applies from a_kesin.
    ''' </summary>
    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        XGrid1.GridView1.ShowEditor()
        XGrid1.GridView1.ShowEditor()
    End Sub
    ''' <summary>
    ''' Loads the lines of one revision into XGrid1. REFID is the TeklifRmas.a_ref_id that
    ''' belge_duzelt has just opened, matched against TeklifRdet.a_ref_mas.
    ''' </summary>
    Public Sub stok_fisi(ByVal REFID As Long)
        Dim sABC As String = ""
        Dim GENEL_TABLO As New DataTable
        Dim SAYAC, SAY99 As Long

        sABC = ""

        sABC = "SELECT "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_ref_id, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_ref_mas, "
        sABC = sABC + " '' As bos , "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_tur, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_id, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_sira as sira, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_stok_id as sid, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_mik as smik, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_kapamik as skar, "
        ' Remaining quantity is the quantity less what has been closed. For example, a_mik 10 and
        ' a_kapamik 4 give skalan 6.
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_mik - " + eyazdll4.KUL.tfrm + "TeklifRdet.a_kapamik as skalan, "

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_brmfiy as sfiyat, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_kdv as skdvo, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_kdvtut as skdvtut, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_isk as sisko, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_isktut as sisktut, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_tutar as stutar, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_kdvtut as tut_kdv, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_isktut as tut_isk, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_tutar as tut_top, "
        ' Amount without VAT is the line amount less its VAT. For example, a_tutar 118 and
        ' a_kdvtut 18 give 100.
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_tutar  - " + eyazdll4.KUL.tfrm + "TeklifRdet.a_kdvtut as a_kdvsiztut, "
        ' The constant columns sidnew, S and bos exist only to fill grid columns of those names.
        ' They are not read from the line table.
        sABC = sABC + " 0 As sidnew , "
        sABC = sABC + " '' As S , "
        sABC = sABC + " '' As bos , "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_ack as sack, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "stok.a_kod as skod, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "stok.a_adi as sadi, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "stok.a_birim as sbrm, "

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_sbrm as sabirim, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_sbrmcrp as sbrmcarp, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_sbrmmik as sbrmmik, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_sbrmfiy as sbrmfiy, "

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_indirim, "

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_gsisko, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_gsiskt, "

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_did as sdovtur, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_dkur as sdovkur, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_dtut as sdovtut, "

        sABC = sABC + "   tbl_doviz.a_kod as sdovadi , "

        ' Unit price in the line's currency is the local unit price divided by the line's rate.
        ' For example, a_brmfiy 300 at a_dkur 30 gives 10.
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_brmfiy / " + eyazdll4.KUL.tfrm + "TeklifRdet.a_dkur as sdovtutharic,"

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_grpid as tekgrupid, "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "teklifgrup.a_adi as tekgrupadi,"
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_pozno as pozkod,"

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_perid as perid , "

        sABC = sABC + " " + eyazdll4.KUL.tfrm + "stok.a_reftip,  "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_kapsam "

        ' The inner join to stok keeps only lines whose stock id has a stock record. The outer
        ' joins keep lines that have no currency or no quote group, and those columns are then
        ' empty.
        sABC = sABC + " FROM " + eyazdll4.KUL.tfrm + "TeklifRdet INNER JOIN"
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "stok ON " + eyazdll4.KUL.tfrm + "TeklifRdet.a_stok_id = " + eyazdll4.KUL.tfrm + "stok.a_id LEFT OUTER JOIN"
        sABC = sABC + " tbl_doviz ON " + eyazdll4.KUL.tfrm + "TeklifRdet.a_did = tbl_doviz.a_id LEFT OUTER JOIN"
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "teklifgrup  ON " + eyazdll4.KUL.tfrm + "TeklifRdet.a_grpid =" + eyazdll4.KUL.tfrm + "teklifgrup.a_id"

        sABC = sABC + " WHERE "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_ref_mas = " + CStr(REFID) + " AND "
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_stok_id = " + eyazdll4.KUL.tfrm + "stok.a_id AND "
        ' Only lines with a null a_refsira are loaded. Lines that carry a value there stay out of
        ' the grid.
        sABC = sABC + " " + eyazdll4.KUL.tfrm + "TeklifRdet.a_refsira IS NULL "

        eyazdll4.FARE(Me, 1)
        GENEL_TABLO = eyazdll4.SQL_TABLO(sABC, "T", True, True, True)
        ' The new table replaces the previous revision's lines at once. Opening another revision
        ' never mixes lines from the two.
        XGrid1.DataSource = GENEL_TABLO
        eyazdll4.FARE(Me, 0)
        SAY99 = XGrid1.Rows.Count - 1
        SAYAC = 0
        While SAYAC <= SAY99
            SW = True

            SW = False

            SAYAC = SAYAC + 1
        End While
        ' toplam_bul recomputes Label32 from the rows of the list grid DGV1, not from these lines.
        toplam_bul()
    End Sub


End Class
