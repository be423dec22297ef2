' Loads a saved document layout for editing and prepares the grids that edit it. belge_oku takes
' the record id from the current row of DGV1 and the document type from DGV0. It reads the header
' settings and the five sections A to E from the fisdizdet table into TGrid_A to TGrid_E, then
' passes the decoded query to alan_oku. alan_oku fills five combo boxes with the column names that
' query returns. TGrid_A_Yukle and TGrid_B_Yukle build the editable columns whose mapping names
' match the columns belge_oku selects, tus_al and DateKeyPress are keyboard handlers, and
' Grid_Hazirla styles a DataGrid with the same six fields.
Option Explicit On
Imports System.Windows.Forms
Imports eyaz.eyazdll4

Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a current cell in both DGV1 and DGV0, because every later read uses
    ''' CurrentCell.RowIndex.
    ''' </summary>
    Sub belge_oku()
        Dim SQL_STR As String = ""
        Dim DT As New DataTable
        Dim DTM As New DataTable
        Dim EXPR As Int64 = 0
        Try
            ' If DGV1 has no current cell, reading RowIndex throws, and the Catch turns that into
            ' the "no record selected" warning instead of a crash.
            EXPR = Val(Trim(DGV1.Item("a_kid", DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try
        ' Val returns 0 for empty or non-numeric text, so a blank a_kid cell counts as no
        ' selection and gets the same warning as the exception path.
        If EXPR = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        TextBox6.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_aciklama")
        ' TextBox6.Tag keeps the record id, and every fisdizdet query below reads it back with
        ' Val(TextBox6.Tag), so it must be set before those queries run.
        TextBox6.Tag = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_kid")
        Try
            ' A value ComboBox17 will not accept is ignored, so loading carries on with the rest
            ' of the record.
            ComboBox17.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_ondeger")
        Catch ex As Exception
        End Try
        TextBox8.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_yazdosya")
        ' a_sql holds the document query in hex form; it is turned back into text here, and the
        ' last line of this method hands TextBox7.Text to alan_oku.
        TextBox7.Text = Hexd2String(NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_sql"))
        ' The document type comes from DGV0's current row, not DGV1's; FTUR.Tag is later put in
        ' place of the fisturu placeholder.
        FTUR.Text = NULA(DGV0, DGV0.CurrentCell.RowIndex, "a_adi")
        FTUR.Tag = NULN(DGV0, DGV0.CurrentCell.RowIndex, "a_id")
        SQL_STR = ""
        SQL_STR = "SELECT " & _
                    " a_kid, a_id, a_eboy, a_egen, a_efont, a_sifir," & _
                    " a_kurus, a_ssonu"
        ' KUL.tfrm is a prefix on the table name, so the same code reads fisdizdet under whatever
        ' prefix KUL holds.
        SQL_STR = SQL_STR & " FROM " & KUL.tfrm & "fisdizdet"
        SQL_STR += " WHERE(a_kid = " & Val(TextBox6.Tag) & ")"
        DT = SQL_TABLO(SQL_STR, "T")
        ' Only the first matching row supplies header settings. With no row, the fields fall back
        ' to blank sizes, "0" in TextBox5, "2" in Tsayi1 and the first ComboBox10 item.
        If DT.Rows.Count <> 0 Then
            TextBox1.Text = NULN(DT, 0, "a_eboy")
            TextBox2.Text = NULN(DT, 0, "a_egen")
            TextBox3.Text = NULN(DT, 0, "a_efont")
            TextBox5.Text = Trim(NULA(DT, 0, "a_sifir"))
            Tsayi1.TextBox1.Text = NULN(DT, 0, "a_kurus")
            ' a_ssonu is used directly as an index, so a stored value outside ComboBox10's item
            ' range would make this assignment fail.
            ComboBox10.SelectedIndex = NULN(DT, 0, "a_ssonu")
        Else
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox5.Text = "0"
            Tsayi1.TextBox1.Text = "2"
            ComboBox10.SelectedIndex = 0
        End If
        ' The five section loads differ only in the a_bolum letter A to E. Ordering by row, column
        ' and length makes each grid list fields in print layout order.
        tabloA.Clear()
        SQL_STR = "SELECT a_satir , a_sutun , a_uzunluk , a_yasla , a_tip , a_alan "
        SQL_STR = SQL_STR & " FROM " & KUL.tfrm & "fisdizdet"
        SQL_STR = SQL_STR & " WHERE (a_kid = " & Val(TextBox6.Tag) & ") AND (a_bolum = N'A')"
        SQL_STR = SQL_STR & " ORDER BY a_satir, a_sutun, a_uzunluk"
        tabloA = SQL_TABLO(SQL_STR, "e_yaz", True, True, True)
        TGrid_A.Yukle(tabloA)
        tabloB.Clear()
        SQL_STR = "SELECT a_satir , a_sutun , a_uzunluk , a_yasla , a_tip , a_alan "
        SQL_STR = SQL_STR & " FROM " & KUL.tfrm & "fisdizdet"
        SQL_STR = SQL_STR & " WHERE (a_kid = " & Val(TextBox6.Tag) & ") AND (a_bolum = N'B')"
        SQL_STR = SQL_STR & " ORDER BY a_satir, a_sutun, a_uzunluk"
        tabloB = SQL_TABLO(SQL_STR, "e_yaz", True, True, True)
        TGrid_B.Yukle(tabloB)
        tabloC.Clear()
        SQL_STR = "SELECT a_satir , a_sutun , a_uzunluk , a_yasla , a_tip , a_alan "
        SQL_STR = SQL_STR & " FROM " & KUL.tfrm & "fisdizdet"
        SQL_STR = SQL_STR & " WHERE (a_kid = " & Val(TextBox6.Tag) & ") AND (a_bolum = N'C')"
        SQL_STR = SQL_STR & " ORDER BY a_satir, a_sutun, a_uzunluk"
        tabloC = SQL_TABLO(SQL_STR, "e_yaz", True, True, True)
        TGrid_C.Yukle(tabloC)
        tabloD.Clear()
        SQL_STR = "SELECT a_satir , a_sutun , a_uzunluk , a_yasla , a_tip , a_alan "
        SQL_STR = SQL_STR & " FROM " & KUL.tfrm & "fisdizdet"
        SQL_STR = SQL_STR & " WHERE (a_kid = " & Val(TextBox6.Tag) & ") AND (a_bolum = N'D')"
        SQL_STR = SQL_STR & " ORDER BY a_satir, a_sutun, a_uzunluk"
        tabloD = SQL_TABLO(SQL_STR, "e_yaz", True, True, True)
        TGrid_D.Yukle(tabloD)
        tabloE.Clear()
        SQL_STR = "SELECT a_satir , a_sutun , a_uzunluk , a_yasla , a_tip , a_alan "
        SQL_STR = SQL_STR & " FROM " & KUL.tfrm & "fisdizdet"
        SQL_STR = SQL_STR & " WHERE (a_kid = " & Val(TextBox6.Tag) & ") AND (a_bolum = N'E')"
        SQL_STR = SQL_STR & " ORDER BY a_satir, a_sutun, a_uzunluk"
        tabloE = SQL_TABLO(SQL_STR, "e_yaz", True, True, True)
        TGrid_E.Yukle(tabloE)

        ' A section with no saved rows still gets one empty row, so the user has a line to start
        ' typing in.
        If TGrid_A.DGV.RowCount = 0 Then
            TGrid_A.DGV.RowCount = 1
        End If
        If TGrid_B.DGV.RowCount = 0 Then
            TGrid_B.DGV.RowCount = 1
        End If
        If TGrid_C.DGV.RowCount = 0 Then
            TGrid_C.DGV.RowCount = 1
        End If
        If TGrid_D.DGV.RowCount = 0 Then
            TGrid_D.DGV.RowCount = 1
        End If
        If TGrid_E.DGV.RowCount = 0 Then
            TGrid_E.DGV.RowCount = 1
        End If
        ' Runs after the grids are filled. If TextBox7 is blank, alan_oku shows its error and the
        ' field combo boxes keep their old items.
        alan_oku(TextBox7.Text)
    End Sub
    ''' <summary>
    ''' Moves focus to the next tab-stop control, searching nested controls and wrapping at the end
    ''' of the tab order.
    ''' </summary>
    Sub tus_al(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub
    Sub tus_al(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Marking Enter as handled keeps the key from reaching the control and makes it move focus
        ' forward like Tab.
        If e.KeyChar = ChrW(13) Then e.Handled = True : Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Runs the document query once, with its placeholders filled in, to learn the names of the
    ''' columns it returns. The rows themselves are not used.
    ''' </summary>
    Sub alan_oku(ByVal XSQL As String)
        Dim tablo As New DataTable
        Dim SQL_STR As String = ""
        Dim desen As String = ""
        If Trim(XSQL) = "" Then
            SORU("Hata", "Belge SQL Verisi Boş.", "T") : Exit Sub
        End If
        SQL_STR = XSQL
        ' The longer prefix must be replaced first. Otherwise "tbl_001_01_x" would match
        ' "tbl_001_" and become KUL.tfrm & "01_x", and the KUL.tper prefix would never be applied.
        SQL_STR = SQL_STR.Replace("tbl_001_01_", KUL.tper)
        SQL_STR = SQL_STR.Replace("tbl_001_", KUL.tfrm)
        SQL_STR = SQL_STR.Replace("<#01fisturu#>", Trim(FTUR.Tag))
        ' The document number is fixed to "1", since only the shape of the result matters here.
        SQL_STR = SQL_STR.Replace("<#02fisnosu#>", "1")
        SQL_STR = SQL_STR.Replace("<#03user#>", KUL.KOD)
        tablo = SQL_TABLO(SQL_STR, "T")
        ComboBox3.Items.Clear()
        ComboBox6.Items.Clear()
        ComboBox9.Items.Clear()
        ComboBox13.Items.Clear()
        ComboBox16.Items.Clear()
        ' Each of the five combo boxes starts with "@" and then lists every result column name,
        ' trimmed, in query order, so all five hold the same list.
        ComboBox3.Items.Add("@")
        ComboBox6.Items.Add("@")
        ComboBox9.Items.Add("@")
        ComboBox13.Items.Add("@")
        ComboBox16.Items.Add("@")
        Dim b As Int32
        For b = 0 To tablo.Columns.Count - 1
            ComboBox3.Items.Add(Trim(tablo.Columns(b).ColumnName))
            ComboBox6.Items.Add(Trim(tablo.Columns(b).ColumnName))
            ComboBox9.Items.Add(Trim(tablo.Columns(b).ColumnName))
            ComboBox13.Items.Add(Trim(tablo.Columns(b).ColumnName))
            ComboBox16.Items.Add(Trim(tablo.Columns(b).ColumnName))
        Next
    End Sub

    ''' <summary>
    ''' Allows only Backspace (8), minus (45) and the digits 0 to 9 (48 to 57); Enter and every
    ''' other key are swallowed. For example, "-12" can be typed but "1a" keeps only the "1".
    ''' </summary>
    Private Sub DateKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True
            Case 8
            Case 45
            Case 48 To 57
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Builds one DataGridTableStyle with six text columns and attaches it to dg. The style's
    ''' MappingName is T_TABLO, which the DataGrid matches against the bound table's name, so
    ''' T_TABLO must equal tbl.TableName for the style to apply.
    ''' </summary>
    Public Sub Grid_Hazirla(ByVal dg As DataGrid, ByRef tbl As DataTable, ByVal T_TABLO As String)
        ' The array has seven slots (0 to 6), but only indexes 0 to 5 are filled.
        Dim c(6) As DataGridTextBoxColumn ' new column instances to add
        dg.ReadOnly = False
        Dim Tabloo As New DataGridTableStyle
        With Tabloo
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .AllowSorting = False
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            .MappingName = T_TABLO
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 22
        End With
        c(0) = New DataGridTextBoxColumn()
        c(0).MappingName = "a_satir"
        c(0).HeaderText = "Satır"
        c(0).Width = 60
        c(0).NullText = ""
        Tabloo.GridColumnStyles.Add(c(0))
        c(1) = New DataGridTextBoxColumn()
        c(1).MappingName = "a_sutun"
        c(1).HeaderText = "Sütün"
        c(1).Width = 60
        c(1).NullText = ""
        Tabloo.GridColumnStyles.Add(c(1))
        c(2) = New DataGridTextBoxColumn()
        c(2).MappingName = "a_uzunluk"
        c(2).HeaderText = "Uzunluk"
        c(2).Width = 60
        c(2).NullText = ""
        Tabloo.GridColumnStyles.Add(c(2))
        c(3) = New DataGridTextBoxColumn()
        c(3).HeaderText = "Hiza"
        c(3).MappingName = "a_yasla"
        c(3).Width = 60
        c(3).NullText = ""
        ' Hiza, Tip and Alan adı are read-only in this grid. Only row, column and length can be
        ' edited, and those only with the digits DateKeyPress lets through.
        c(3).ReadOnly = True
        Tabloo.GridColumnStyles.Add(c(3))
        c(4) = New DataGridTextBoxColumn()
        c(4).HeaderText = "Tip"
        c(4).MappingName = "a_tip"
        c(4).Width = 60
        c(4).NullText = ""
        c(4).ReadOnly = True
        Tabloo.GridColumnStyles.Add(c(4))
        c(5) = New DataGridTextBoxColumn()
        c(5).HeaderText = "Alan adı"
        c(5).MappingName = "a_alan"
        c(5).Width = 250
        c(5).NullText = ""
        c(5).ReadOnly = True
        Tabloo.GridColumnStyles.Add(c(5))
        Dim textcol0, textcol1, textcol2 As DataGridTextBoxColumn
        ' GridColumnStyles keeps the order the columns were added in, so indexes 0 to 2 are the
        ' row, column and length columns that get the numeric key filter.
        textcol0 = Tabloo.GridColumnStyles(0)
        AddHandler textcol0.TextBox.KeyPress, AddressOf Me.DateKeyPress
        textcol1 = Tabloo.GridColumnStyles(1)
        AddHandler textcol1.TextBox.KeyPress, AddressOf Me.DateKeyPress
        textcol2 = Tabloo.GridColumnStyles(2)
        AddHandler textcol2.TextBox.KeyPress, AddressOf Me.DateKeyPress
        ' The style is added before DataSource is set, so the grid can apply it as soon as it
        ' binds to tbl.
        dg.TableStyles.Add(Tabloo)
        dg.DataSource = tbl
    End Sub

    ''' <summary>
    ''' Sets B_CIK.Tag to "1" and then disposes the form, closing it.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Rebuilds TGrid_A's columns from scratch. Clearing rows and columns first lets the method run
    ''' again without adding a second set of columns, and any error from clearing is ignored.
    ''' </summary>
    Public Sub TGrid_A_Yukle()
        '1. tur kolon ekleme - tam mapping 

        Dim tablo As New DataTable
        Dim tb_kolon As New DataTable
        Dim rowB As DataRow
        Dim w As Integer = 0
        Try
            TGrid_A.DGV.Rows.Clear()
            TGrid_A.DGV.Columns.Clear()
        Catch ex As Exception
        End Try
        ' Alignment choices SOL, SAG and ORT, with the stored id equal to the shown text, so the
        ' value saved in a_yasla is exactly what the user picks.
        tablo.Columns.Add("a_id", GetType(String))
        tablo.Columns.Add("a_adi", GetType(String))
        rowB = tablo.NewRow()
        rowB("a_id") = "SOL"
        rowB("a_adi") = "SOL"
        tablo.Rows.Add(rowB)
        rowB = tablo.NewRow()
        rowB("a_id") = "SAG"
        rowB("a_adi") = "SAG"
        tablo.Rows.Add(rowB)
        rowB = tablo.NewRow()
        rowB("a_id") = "ORT"
        rowB("a_adi") = "ORT"
        tablo.Rows.Add(rowB)
        ' Field type choices for the Tip column. As with alignment, id and display text are the
        ' same, so a_tip stores the shown word.
        tb_kolon.Columns.Add("a_id", GetType(String))
        tb_kolon.Columns.Add("a_adi", GetType(String))

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Text"
        rowB("a_adi") = "Text"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para"
        rowB("a_adi") = "Para"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Yazıyla"
        rowB("a_adi") = "Yazıyla"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "YazıylaEN"
        rowB("a_adi") = "YazıylaEN"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Tarih"
        rowB("a_adi") = "Tarih"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Saat"
        rowB("a_adi") = "Saat"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Sayı"
        rowB("a_adi") = "Sayı"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para2"
        rowB("a_adi") = "Para2"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para3"
        rowB("a_adi") = "Para3"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para4"
        rowB("a_adi") = "Para4"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para5"
        rowB("a_adi") = "Para5"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Sayfa"
        rowB("a_adi") = "Sayfa"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "SayfaNo"
        rowB("a_adi") = "SayfaNo"
        tb_kolon.Rows.Add(rowB)
        ' Prepares the grid under the name "TGrid_A"; KOLON_OKU below is given the same name
        ' string.
        TGrid_A.eyaz_Yukle(Me, False, False, False, True, True, "TGrid_A")
        ' Column indexes 0 to 7: a spacer column, three "R" columns for a_satir, a_sutun and
        ' a_uzunluk, the alignment and type lookup columns, the a_alan text column, and an "S"
        ' column in red. The mapping names match the columns belge_oku selects for each section.
        TGrid_A.eyaz_Kolon_Ekle2("T0", 0, " ", "bos", 5, 5, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_A.eyaz_Kolon_Ekle2("R", 1, "Satır", "a_satir", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_A.eyaz_Kolon_Ekle2("R", 2, "Sütün", "a_sutun", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_A.eyaz_Kolon_Ekle2("R", 3, "Uzunluk", "a_uzunluk", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        ' Both lookup columns show a_adi from their tables; with id equal to name in both, the
        ' saved a_yasla and a_tip values match the text shown.
        TGrid_A.eyaz_Kolon_Ekle_VT("a_adi", tablo, "C", 4, "Hiza", "a_yasla", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_A.eyaz_Kolon_Ekle_VT("a_adi", tb_kolon, "C", 5, "Tip", "a_tip", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_A.eyaz_Kolon_Ekle2("T", 6, "Alan adı", "a_alan", 100, 512, "", "", 0, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_A.eyaz_Kolon_Ekle2("T0", 7, "S", "S", 40, 40, "", "", 0, False, True, False, Color.Red, Color.White)
        ' Starts with one empty row, so the grid can be edited before any record is loaded.
        TGrid_A.DGV.RowCount = 1
        ' Called only after all eight columns exist, with the grid's name and its DataGridView.
        KOLON_OKU("TGrid_A", TGrid_A.DGV, Me)
    End Sub

    ''' <summary>
    ''' Same layout as TGrid_A_Yukle but for TGrid_B and the name "TGrid_B". A column change made in
    ''' one method needs the same change in the other, or section B will not match section A.
    ''' </summary>
    Public Sub TGrid_B_Yukle()
        '1. tur kolon ekleme - tam mapping 

        Dim tablo As New DataTable
        Dim tb_kolon As New DataTable
        Dim rowB As DataRow
        Dim w As Integer = 0
        Try
            TGrid_B.DGV.Rows.Clear()
            TGrid_B.DGV.Columns.Clear()
        Catch ex As Exception
        End Try
        tablo.Columns.Add("a_id", GetType(String))
        tablo.Columns.Add("a_adi", GetType(String))
        rowB = tablo.NewRow()
        rowB("a_id") = "SOL"
        rowB("a_adi") = "SOL"
        tablo.Rows.Add(rowB)
        rowB = tablo.NewRow()
        rowB("a_id") = "SAG"
        rowB("a_adi") = "SAG"
        tablo.Rows.Add(rowB)
        rowB = tablo.NewRow()
        rowB("a_id") = "ORT"
        rowB("a_adi") = "ORT"
        tablo.Rows.Add(rowB)
        tb_kolon.Columns.Add("a_id", GetType(String))
        tb_kolon.Columns.Add("a_adi", GetType(String))

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Text"
        rowB("a_adi") = "Text"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para"
        rowB("a_adi") = "Para"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Yazıyla"
        rowB("a_adi") = "Yazıyla"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "YazıylaEN"
        rowB("a_adi") = "YazıylaEN"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Tarih"
        rowB("a_adi") = "Tarih"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Saat"
        rowB("a_adi") = "Saat"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Sayı"
        rowB("a_adi") = "Sayı"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para2"
        rowB("a_adi") = "Para2"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para3"
        rowB("a_adi") = "Para3"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para4"
        rowB("a_adi") = "Para4"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Para5"
        rowB("a_adi") = "Para5"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "Sayfa"
        rowB("a_adi") = "Sayfa"
        tb_kolon.Rows.Add(rowB)

        rowB = tb_kolon.NewRow()
        rowB("a_id") = "SayfaNo"
        rowB("a_adi") = "SayfaNo"
        tb_kolon.Rows.Add(rowB)
        ' The name "TGrid_B" given here must match the one passed to KOLON_OKU at the end of this
        ' method.
        TGrid_B.eyaz_Yukle(Me, False, False, False, True, True, "TGrid_B")
        TGrid_B.eyaz_Kolon_Ekle2("T0", 0, " ", "bos", 5, 5, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_B.eyaz_Kolon_Ekle2("R", 1, "Satır", "a_satir", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_B.eyaz_Kolon_Ekle2("R", 2, "Sütün", "a_sutun", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_B.eyaz_Kolon_Ekle2("R", 3, "Uzunluk", "a_uzunluk", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_B.eyaz_Kolon_Ekle_VT("a_adi", tablo, "C", 4, "Hiza", "a_yasla", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_B.eyaz_Kolon_Ekle_VT("a_adi", tb_kolon, "C", 5, "Tip", "a_tip", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_B.eyaz_Kolon_Ekle2("T", 6, "Alan adı", "a_alan", 100, 512, "", "", 0, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_B.eyaz_Kolon_Ekle2("T0", 7, "S", "S", 40, 40, "", "", 0, False, True, False, Color.Red, Color.White)
        ' One empty starting row, as for grid A, so section B can take input right away.
        TGrid_B.DGV.RowCount = 1
        KOLON_OKU("TGrid_B", TGrid_B.DGV, Me)
    End Sub

End Class
