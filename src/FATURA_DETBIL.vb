' Lets the user review the detail lines of one stock document and edit them: personnel,
' description, status, date, cost center and place, unit price and the a_fateh flag. K_GC.Text
' picks the stkc or stkg table pair. On load, dg1_init builds the schema of the shared table tablo
' and the grid style, and doldur fills tablo from the database. Combo boxes hosted inside grid
' cells and the cost-center panel edit tablo in memory only. Button7 writes every row back with
' one UPDATE per row, and IME_KONTROL can first list other documents that reuse a description.
Imports System.Data.SqlClient
Imports System.Math
Imports eyaz.eyazdll4

Public Class FATURA_DETBIL

    ''' <summary>
    ''' In-memory rows bound to DG1. Each row keeps the detail key (a_ftur, a_fid, a_fsira) that the
    ''' save and price-reload handlers use in their WHERE clauses. Its columns exist only after
    ''' dg1_init has run.
    ''' </summary>
    Public tablo As New DataTable

#Region "INITS"
    ''' <summary>
    ''' Finds descriptions that already appear in other documents of the same direction GC. A row is
    ''' checked only when its description is non-empty and differs from its stock name. Each reused
    ''' description becomes one OR term, and all matches are then shown in DataGrid1 inside
    ''' GroupBox1. The GroupBox1 panel stays hidden when nothing matches.
    ''' </summary>
    Public Function IME_KONTROL(ByVal GC As String) As Boolean
        Dim sonuc As Boolean = False
        GroupBox1.Visible = False
        Dim b As Long
        Dim TB As New DataTable
        Dim AT As String = ""
        Dim U_ACK As String = ""

        For b = 0 To tablo.Rows.Count - 1
            If NULA(tablo, b, "a_adi") <> NULA(tablo, b, "a_ack") Then
                If NULA(tablo, b, "a_ack") <> "" Then
                    AT = ""
                    AT = "SELECT a_gc, a_tur, a_id, a_sira, a_stok_id, a_cari_id, a_ack"
                    AT &= " FROM " & KUL.tper & "stkhdet"
                    ' The current document is excluded by a_id <> K_ID. Single quotes are doubled
                    ' so the description stays inside the N'...' literal.
                    AT &= " WHERE (a_gc = N'" & GC & "') AND (a_id <> " & Val(K_ID.Text) & ") AND (a_ack = N'" & Replace(NULA(tablo, b, "a_ack"), "'", "''") & "')"
                    TB = SQL_TABLO(AT, "T")
                    ' Only the first returned row is compared. Any match adds the description once
                    ' per tablo row, so two rows with the same text add the same term twice, which
                    ' the OR makes harmless.
                    If NULA(TB, 0, "a_ack") = NULA(tablo, b, "a_ack") Then
                        U_ACK &= KUL.tper & "stkhdet.a_ack = N'" & Replace(NULA(tablo, b, "a_ack"), "'", "''") & "' or "
                    End If
                End If
            End If
        Next b
        If U_ACK <> "" Then
            ' Drops the trailing " or " (4 characters). For example "x = N'A' or x = N'B' or "
            ' becomes "x = N'A' or x = N'B'".
            U_ACK = Mid(U_ACK, 1, Len(U_ACK) - 4)

            AT = ""
            AT = "SELECT " & KUL.tper & "stkhdet.a_ack AS Urun_Aciklama, " & KUL.tfrm & "cari.a_kod AS Cari_Kod, " & KUL.tfrm & "cari.a_adi AS Cari_Adi, "
            AT &= " " & KUL.tper & "stkhmas.a_tarih AS Evrak_Tarihi, " & KUL.tper & "maxid.a_adi AS Evrak_Adi, " & KUL.tper & "stkhmas.a_kod AS Islem_No, "
            AT &= " " & KUL.tper & "stkhmas.a_bno AS Belge_No"
            AT &= " FROM  " & KUL.tper & "stkhdet INNER JOIN"
            AT &= " " & KUL.tper & "stkhmas ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkhdet.a_id = " & KUL.tper & "stkhmas.a_id INNER JOIN"
            AT &= " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhdet.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
            AT &= " " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id"
            ' The OR list is wrapped in parentheses below so it binds only against the a_ack terms
            ' and not against these a_gc / a_id filters.
            AT &= " WHERE (" & KUL.tper & "stkhdet.a_gc = N'" & GC & "') AND (" & KUL.tper & "stkhdet.a_id <> " & Val(K_ID.Text) & ")"
            AT &= " AND ("
            AT &= " " & U_ACK
            AT &= " )"

            TB = SQL_TABLO(AT, "T")
            DataGrid1.DataSource = TB
            GroupBox1.Visible = True
        End If

        Return sonuc
    End Function
    ''' <summary>
    ''' Fills a personnel combo with active staff (a_statu = XL_Aktif) sorted by name, then adds an
    ''' entry with an empty name and id "0" so a row can be left without personnel.
    ''' </summary>
    Public Sub per_doldur(ByRef cb As ComboBox)

        Dim AT As String
        Dim DR As DataRow
        Dim DT As New DataTable
        Dim TB As New DataTable

        AT = "SELECT a_id, a_adi"
        AT &= " FROM " & KUL.tfrm & "personel"
        AT &= " WHERE a_statu = N'" & XL_Aktif & "'"
        AT &= " ORDER BY a_adi"
        TB = SQL_TABLO(AT, "T")

        LCD_doldur(TB, "a_id", "a_adi", cb)

        '-- ilk satırı boş oluşturalım --
        DT = cb.DataSource
        ' The cast requires LCD_doldur to have bound cb to a DataTable. The blank row is appended
        ' after the sorted names, so it appears at the end of the list.
        DR = DT.NewRow
        DR("a_adi") = ""
        DR("a_id") = "0"
        DT.Rows.Add(DR)

    End Sub
    ''' <summary>
    ''' Rebuilds tablo for the document identified by FTUR.Tag (type) and K_ID (id). The header
    ''' query fills the personnel code, id and name controls. The detail query picks the lines whose
    ''' a_fattur/a_fatid point at this document. A K_GC value other than "C" or "G" leaves tablo
    ''' empty.
    ''' </summary>
    Public Sub doldur()

        Dim AT As String
        Dim DT As New DataTable
        Dim TB As New DataTable
        Dim i As Long

        ' Clearing first keeps a repeated call from stacking duplicate rows.
        tablo.Clear()

        Dim DR As DataRow
        If K_GC.Text = "C" Then
            AT = ""
            AT = "SELECT " & KUL.tper & "stkcmas.a_tur, " & KUL.tper & "stkcmas.a_id, " & KUL.tper & "stkcmas.a_personel, " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi"
            AT &= " FROM " & KUL.tper & "stkcmas LEFT OUTER JOIN"
            AT &= " " & KUL.tfrm & "personel ON " & KUL.tper & "stkcmas.a_personel = " & KUL.tfrm & "personel.a_id"
            ' Val turns empty or non-numeric text into 0, so a missing id yields no header row
            ' instead of a syntax error.
            AT &= " WHERE(" & KUL.tper & "stkcmas.a_tur = " & Val(FTUR.Tag) & ") AND (" & KUL.tper & "stkcmas.a_id = " & Val(K_ID.Text) & ")"
            DT = SQL_TABLO(AT)

            TextBox19.Text = NULA(DT, 0, "a_kod")
            TextBox19.Tag = NULN(DT, 0, "a_personel")
            Label27.Text = NULA(DT, 0, "a_adi")


            ' The detail tables are aliased to their bare names so the column list works whatever
            ' prefix KUL.tper adds.
            AT = "SELECT stkcdet.a_tur, stkcdet.a_id, stkcdet.a_sira, stkcdet.a_stok_id, stok.a_kod, stok.a_adi, stkcdet.a_ack, stkcdet.a_durum, stkcdet.a_atar, stkcdet.a_perid, "
            AT &= " stkcdet.a_masmer, stkcdet.a_masyer, stkcdet.a_fatfiyat, stkcdet.a_fateh, stkcdet.a_mik, stkcdet.a_fattur, stkcdet.a_fatid"
            AT &= " FROM "
            AT &= " " & KUL.tper & "stkcdet AS stkcdet INNER JOIN"
            AT &= " " & KUL.tfrm & "stok AS stok ON stkcdet.a_stok_id = stok.a_id"
            AT &= " WHERE (stkcdet.a_fattur = " & Val(FTUR.Tag) & ") AND (stkcdet.a_fatid = " & Val(K_ID.Text) & ")"
            DT = SQL_TABLO(AT)

            ' For each detail line the detail's own a_tur/a_id/a_sira are stored as
            ' a_ftur/a_fid/a_fsira. Button7 and Button6 later locate the row by this key, not by
            ' the document id.
            For i = 0 To DT.Rows.Count - 1
                DR = Me.tablo.NewRow
                DR("a_ftur") = NULN(DT, i, "a_tur")
                DR("a_fid") = NULN(DT, i, "a_id")
                DR("a_fsira") = NULN(DT, i, "a_sira")
                DR("a_id") = NULN(DT, i, "a_stok_id")
                DR("a_kod") = NULA(DT, i, "a_kod")
                DR("a_adi") = NULA(DT, i, "a_adi")
                DR("a_ack") = NULA(DT, i, "a_ack")
                DR("a_durum") = NULA(DT, i, "a_durum")
                DR("a_perid") = NULN(DT, i, "a_perid")
                ' Display names for personnel and cost center are looked up one row at a time by
                ' id.
                DR("a_perad") = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(DT, i, "a_perid"))
                DR("a_masmerid") = NULA(DT, i, "a_masmer")
                DR("a_masmeradi") = VT_BILGI(KUL.tfrm & "masmer", "a_id", "a_adi", NULN(DT, i, "a_masmer"))
                DR("a_fatfiyat") = NULD(DT, i, "a_fatfiyat")
                DR("a_mik") = NULD(DT, i, "a_mik")
                DR("a_fateh") = NULA(DT, i, "a_fateh")

                AT = ""
                AT = "SELECT a_merid, a_id, a_adi"
                AT &= " FROM " & KUL.tfrm & "masyer"
                ' A place is looked up by both its center and its own id, so a place id paired
                ' with a different center yields no name.
                AT &= " WHERE  a_merid = " & NULN(DT, i, "a_masmer") & " AND a_id = " & NULN(DT, i, "a_masyer")
                AT &= " ORDER BY a_adi"
                TB = SQL_TABLO(AT, "T")

                DR("a_masyerid") = NULA(DT, i, "a_masyer")
                DR("a_masyeradi") = NULA(TB, 0, "a_adi")

                ' A stored date that IsDate rejects falls back to the document date in K_TAR, so
                ' every row gets a value for the Date-typed a_atar column.
                If IsDate(NULA(DT, i, "a_atar")) Then
                    DR("a_atar") = NULA(DT, i, "a_atar")
                Else
                    DR("a_atar") = K_TAR.Text
                End If
                tablo.Rows.Add(DR)
            Next
        End If


        ' Same steps as the "C" branch, run against the stkg header and detail tables.
        If K_GC.Text = "G" Then
            AT = ""
            AT = "SELECT " & KUL.tper & "stkgmas.a_tur, " & KUL.tper & "stkgmas.a_id, " & KUL.tper & "stkgmas.a_personel, " & KUL.tfrm & "personel.a_kod, " & KUL.tfrm & "personel.a_adi"
            AT &= " FROM " & KUL.tper & "stkgmas LEFT OUTER JOIN"
            AT &= " " & KUL.tfrm & "personel ON " & KUL.tper & "stkgmas.a_personel = " & KUL.tfrm & "personel.a_id"
            AT &= " WHERE(" & KUL.tper & "stkgmas.a_tur = " & Val(FTUR.Tag) & ") AND (" & KUL.tper & "stkgmas.a_id = " & Val(K_ID.Text) & ")"
            DT = SQL_TABLO(AT)

            TextBox19.Text = NULA(DT, 0, "a_kod")
            TextBox19.Tag = NULN(DT, 0, "a_personel")
            Label27.Text = NULA(DT, 0, "a_adi")

            AT = ""
            AT = "SELECT stkgdet.a_tur, stkgdet.a_id, stkgdet.a_sira, stkgdet.a_stok_id, stok.a_kod, stok.a_adi, stkgdet.a_ack, stkgdet.a_durum, stkgdet.a_atar, stkgdet.a_perid, "
            AT &= " stkgdet.a_masmer, stkgdet.a_masyer, stkgdet.a_fatfiyat, stkgdet.a_fateh, stkgdet.a_mik, stkgdet.a_fattur, stkgdet.a_fatid"
            AT &= " FROM "
            AT &= " " & KUL.tper & "stkgdet AS stkgdet INNER JOIN"
            AT &= " " & KUL.tfrm & "stok AS stok ON stkgdet.a_stok_id = stok.a_id"
            AT &= " WHERE (stkgdet.a_fattur = " & Val(FTUR.Tag) & ") AND (stkgdet.a_fatid = " & Val(K_ID.Text) & ")"
            DT = SQL_TABLO(AT)

            For i = 0 To DT.Rows.Count - 1
                DR = Me.tablo.NewRow
                DR("a_ftur") = NULN(DT, i, "a_tur")
                DR("a_fid") = NULN(DT, i, "a_id")
                DR("a_fsira") = NULN(DT, i, "a_sira")
                DR("a_id") = NULN(DT, i, "a_stok_id")
                DR("a_kod") = NULA(DT, i, "a_kod")
                DR("a_adi") = NULA(DT, i, "a_adi")
                DR("a_ack") = NULA(DT, i, "a_ack")
                DR("a_durum") = NULA(DT, i, "a_durum")
                DR("a_perid") = NULN(DT, i, "a_perid")
                DR("a_perad") = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(DT, i, "a_perid"))
                DR("a_masmerid") = NULA(DT, i, "a_masmer")
                DR("a_masmeradi") = VT_BILGI(KUL.tfrm & "masmer", "a_id", "a_adi", NULN(DT, i, "a_masmer"))
                DR("a_fatfiyat") = NULD(DT, i, "a_fatfiyat")
                DR("a_mik") = NULD(DT, i, "a_mik")
                DR("a_fateh") = NULA(DT, i, "a_fateh")

                AT = ""
                AT = "SELECT a_merid, a_id, a_adi"
                AT &= " FROM " & KUL.tfrm & "masyer"
                AT &= " WHERE  a_merid = " & NULN(DT, i, "a_masmer") & " AND a_id = " & NULN(DT, i, "a_masyer")
                AT &= " ORDER BY a_adi"
                TB = SQL_TABLO(AT, "T")

                DR("a_masyerid") = NULA(DT, i, "a_masyer")
                DR("a_masyeradi") = NULA(TB, 0, "a_adi")

                If IsDate(NULA(DT, i, "a_atar")) Then
                    DR("a_atar") = NULA(DT, i, "a_atar")
                Else
                    DR("a_atar") = K_TAR.Text
                End If
                tablo.Rows.Add(DR)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Key filter attached to the date and unit-price cells. Enter is swallowed. Backspace, digits
    ''' and '.' pass through. A comma is swallowed and re-sent as '.', so typing "12,5" enters
    ''' "12.5". Every other key is discarded.
    ''' </summary>
    Private Sub DateKeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        Dim t As Integer = DG1.CurrentCell.ColumnNumber

        Select Case Asc(e.KeyChar)
            Case 13
                e.Handled = True

            Case 8, 48 To 57, 46
            Case 44
                e.Handled = True
                SendKeys.Send(".")

            Case Else
                e.Handled = True
        End Select

    End Sub

    ''' <summary>
    ''' Builds the tablo schema and the DG1 column styles. It must run once, before doldur: doldur
    ''' writes into these columns, and a second call would try to add existing column names again.
    ''' The column style order fixes the column numbers other handlers use: 7 status, 8 date, 9
    ''' personnel name, 10 personnel id, 15 unit price.
    ''' </summary>
    Public Sub dg1_init()

        tablo.Columns.Add("a_ftur", GetType(String))
        tablo.Columns.Add("a_fid", GetType(String))
        tablo.Columns.Add("a_fsira", GetType(String))

        tablo.Columns.Add("a_id", GetType(String))
        tablo.Columns.Add("a_kod", GetType(String))
        tablo.Columns.Add("a_adi", GetType(String))
        tablo.Columns.Add("a_ack", GetType(String))
        tablo.Columns.Add("a_durum", GetType(String))
        ' a_atar is Date and the price and quantity are Double. The rest are strings, so ids are
        ' stored as text.
        tablo.Columns.Add("a_atar", GetType(Date))

        tablo.Columns.Add("a_perad", GetType(String))
        tablo.Columns.Add("a_perid", GetType(String))
        tablo.Columns.Add("a_masmerid", GetType(String))
        tablo.Columns.Add("a_masmeradi", GetType(String))
        tablo.Columns.Add("a_masyerid", GetType(String))
        tablo.Columns.Add("a_masyeradi", GetType(String))
        tablo.Columns.Add("a_fatfiyat", GetType(Double))
        tablo.Columns.Add("a_mik", GetType(Double))
        tablo.Columns.Add("a_fateh", GetType(String))

        Dim csArr(19) As DataGridTextBoxColumn
        Dim mygrid As DataGridTableStyle = New DataGridTableStyle
        With mygrid
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .AllowSorting = False
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            ' An empty mapping name matches tablo, which is created without a table name, so this
            ' style applies to it.
            .MappingName = ""
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 16
        End With

        csArr(0) = New DataGridTextBoxColumn
        With csArr(0)
            .HeaderText = "Fis Türü"
            .MappingName = "a_ftur"
            ' Width 0 hides the key and id columns while keeping them bound, so the handlers can
            ' still read and write them by column number.
            .Width = 0
            .NullText = ""
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(1) = New DataGridTextBoxColumn
        With csArr(1)
            .HeaderText = "Fis ID"
            .MappingName = "a_fid"
            .Width = 0
            .NullText = ""
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(2) = New DataGridTextBoxColumn
        With csArr(2)
            .HeaderText = "Fis Sira"
            .MappingName = "a_fsira"
            .Width = 0
            .NullText = ""
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(3) = New DataGridTextBoxColumn
        With csArr(3)
            .HeaderText = "Stok ID"
            .MappingName = "a_id"
            .Width = 0
            .NullText = ""
            .ReadOnly = True
            .TextBox.ForeColor = Color.White
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        csArr(4) = New DataGridTextBoxColumn
        With csArr(4)
            .HeaderText = "Stok Kodu"
            .MappingName = "a_kod"
            .Width = 100
            .NullText = ""
            .ReadOnly = True
            .TextBox.ForeColor = Color.White
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        csArr(5) = New DataGridTextBoxColumn
        With csArr(5)
            .HeaderText = "Stok Adı"
            .MappingName = "a_adi"
            .Width = 180
            .NullText = ""
            .ReadOnly = True
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        csArr(6) = New DataGridTextBoxColumn
        With csArr(6)
            .HeaderText = "Açıklama"
            .MappingName = "a_ack"
            .Width = 170
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.MaxLength = 100
            .TextBox.Enabled = True
        End With

        csArr(7) = New DataGridTextBoxColumn
        With csArr(7)
            .HeaderText = "Durum"
            .MappingName = "a_durum"
            .Width = 90
            .NullText = ""
            .ReadOnly = True
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.MaxLength = 30
            ' The status cell is read-only. Its value changes through ComboBox1, which is hosted
            ' inside the cell's editing textbox.
            .TextBox.Controls.Add(ComboBox1)
            .TextBox.Enabled = True
        End With

        csArr(8) = New DataGridTextBoxColumn
        With csArr(8)
            .HeaderText = "Tarih"
            .MappingName = "a_atar"
            .Width = 70
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            .TextBox.MaxLength = 10
            .TextBox.Enabled = True
        End With

        csArr(9) = New DataGridTextBoxColumn
        With csArr(9)
            .HeaderText = "Personel Adı"
            .MappingName = "a_perad"
            .Width = 110
            .NullText = ""
            .ReadOnly = False
            .TextBox.BackColor = Color.White
            .TextBox.ForeColor = Color.DimGray
            ' ComboBox2 is hosted in the personnel-name cell. Its selection handler also writes
            ' the hidden id in column 10.
            .TextBox.Controls.Add(ComboBox2)
            .TextBox.Enabled = True
        End With

        csArr(10) = New DataGridTextBoxColumn
        With csArr(10)
            .HeaderText = ""
            .MappingName = "a_perid"
            .Width = 0
            ' A hidden id cell with no value shows "0", the same id per_doldur uses for the blank
            ' personnel entry.
            .NullText = "0"
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(11) = New DataGridTextBoxColumn
        With csArr(11)
            .HeaderText = ""
            .MappingName = "a_masmerid"
            .Width = 0
            .NullText = "0"
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(12) = New DataGridTextBoxColumn
        With csArr(12)
            .HeaderText = "Masraf Merkezi"
            .MappingName = "a_masmeradi"
            .Width = 200
            .NullText = ""
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(13) = New DataGridTextBoxColumn
        With csArr(13)
            .HeaderText = ""
            .MappingName = "a_masyerid"
            .Width = 0
            .NullText = "0"
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(14) = New DataGridTextBoxColumn
        With csArr(14)
            .HeaderText = "Masraf Yeri"
            .MappingName = "a_masyeradi"
            .Width = 200
            .NullText = ""
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(15) = New DataGridTextBoxColumn
        With csArr(15)
            .HeaderText = "Birim Fiyatı"
            .MappingName = "a_fatfiyat"
            .Width = 100
            .NullText = ""
            .ReadOnly = False
            .TextBox.Enabled = True
        End With

        csArr(16) = New DataGridTextBoxColumn
        With csArr(16)
            .HeaderText = "Miktar"
            .MappingName = "a_mik"
            .Width = 80
            .NullText = ""
            .ReadOnly = True
            .TextBox.Enabled = False
        End With

        csArr(17) = New DataGridTextBoxColumn
        With csArr(17)
            .HeaderText = LX_YAZDIR
            .MappingName = "a_fateh"
            .Width = 60
            .NullText = ""
            .ReadOnly = False
            .TextBox.Enabled = True
        End With

        mygrid.GridColumnStyles.Add(csArr(0))
        mygrid.GridColumnStyles.Add(csArr(1))
        mygrid.GridColumnStyles.Add(csArr(2))
        mygrid.GridColumnStyles.Add(csArr(3))
        mygrid.GridColumnStyles.Add(csArr(4))
        mygrid.GridColumnStyles.Add(csArr(5))
        mygrid.GridColumnStyles.Add(csArr(6))
        mygrid.GridColumnStyles.Add(csArr(7))
        mygrid.GridColumnStyles.Add(csArr(8))
        mygrid.GridColumnStyles.Add(csArr(9))
        mygrid.GridColumnStyles.Add(csArr(10))
        mygrid.GridColumnStyles.Add(csArr(11))
        mygrid.GridColumnStyles.Add(csArr(12))
        mygrid.GridColumnStyles.Add(csArr(13))
        mygrid.GridColumnStyles.Add(csArr(14))
        mygrid.GridColumnStyles.Add(csArr(15))
        mygrid.GridColumnStyles.Add(csArr(16))
        mygrid.GridColumnStyles.Add(csArr(17))

        ' Index 8 is the a_atar column style. The key filter allows only digits and '.' into dates
        ' typed in the grid.
        Dim tc As DataGridTextBoxColumn = mygrid.GridColumnStyles(8)
        AddHandler tc.TextBox.KeyPress, New KeyPressEventHandler(AddressOf DateKeyPress)

        ' Index 15 is the unit-price column style, so prices accept a comma as the decimal
        ' separator too.
        Dim tc2 As DataGridTextBoxColumn = mygrid.GridColumnStyles(15)
        AddHandler tc2.TextBox.KeyPress, New KeyPressEventHandler(AddressOf DateKeyPress)

        DG1.TableStyles.Add(mygrid)


        ' Binding comes after the table style is added so the grid shows the styled columns.
        DG1.DataSource = tablo

    End Sub

    ''' <summary>
    ''' Closes the form without saving. Edits in tablo reach the database only through Button7.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog in its personnel mode. Text, Tag and label change only when the
    ''' dialog returns a non-empty code, so cancelling keeps the current personnel.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim d As New A_YARDIM
        d.YUKLE("PERSONEL_Y")
        d.ShowDialog()
        If d.KOD <> "" Then
            TextBox19.Text = d.KOD
            TextBox19.Tag = d.ID
            Label27.Text = d.ADI
        End If
        d.Dispose()
        TextBox19.Focus()
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged

    End Sub

    ''' <summary>
    ''' F3 in the personnel code box opens the same lookup as Button14.
    ''' </summary>
    Private Sub TextBox19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox19.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                Button14_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Resolves the typed code to an id and name whenever the box loses focus, so hand-typed codes
    ''' override whatever the lookup set.
    ''' </summary>
    Private Sub TextBox19_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox19.LostFocus
        TextBox19.Tag = VT_BILGI(KUL.tfrm & "personel", "a_kod", "a_id", TextBox19.Text)
        Label27.Text = VT_BILGI(KUL.tfrm & "personel", "a_kod", "a_adi", TextBox19.Text)
    End Sub
    ''' <summary>
    ''' Fills the status combo with movement-type names after a leading blank item. Only the names
    ''' are loaded, so a_durum is saved as text, not as an id.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim AT As String
        Dim DT As New DataTable
        AT = "SELECT a_id, a_adi"
        AT &= " FROM " & KUL.tfrm & "harekettur"
        AT &= " ORDER BY a_adi"
        DT = SQL_TABLO(AT)

        cb.Items.Clear()
        cb.Items.Add("")
        For i As Long = 0 To DT.Rows.Count - 1
            cb.Items.Add(NULA(DT, i, "a_adi"))
        Next i
    End Sub
#End Region

    ''' <summary>
    ''' Order matters here. dg1_init must run before doldur, and the first row's status and
    ''' personnel name are read before the combos are filled. Assigning the combo text afterward
    ''' selects the matching entry. The selection handlers then write it into the current grid row.
    ''' </summary>
    Private Sub FATURA_DETBIL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim D_DURUM As String
        Dim D_PERSONEL As String

        Dim AT As String = ""
        Dim TB As New DataTable
        Dim i As Integer = 0

        dg1_init()
        doldur()

        D_DURUM = NULA(tablo, 0, "a_durum")
        D_PERSONEL = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(tablo, 0, "a_perid"))

        tur_doldur(ComboBox1)
        per_doldur(ComboBox2)

        ComboBox1.Text = D_DURUM
        ComboBox2.Text = D_PERSONEL

        ' Positions and hides the duplicate-description panel that IME_KONTROL shows.
        GroupBox1.Size = New Size(624, 216)
        GroupBox1.Location = New Point(140, 140)
        GroupBox1.Visible = False

        '-- masraf merkezi --
        AT = ""
        AT = "SELECT a_id, a_kod, a_adi"
        AT &= " FROM " & KUL.tfrm & "masmer"
        AT &= " ORDER BY a_adi"

        TB = SQL_TABLO(AT, "T")
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("")
        For i = 0 To TB.Rows.Count - 1
            ' Each entry is the name from Yasla with a 101 width, then a space and the id.
            ' ComboBox3_SelectedIndexChanged and Button4_Click read the id back from position 101
            ' onward and the name from the first 100 characters, so the two must stay in step with
            ' this format.
            ComboBox3.Items.Add((Yasla(NULA(TB, i, "a_adi"), 101, "SOL")) & " " & NULN(TB, i, "a_id"))
        Next
        ' Selecting the blank entry fires ComboBox3_SelectedIndexChanged. Val("") gives center 0,
        ' and ComboBox4 is loaded for that id.
        ComboBox3.SelectedIndex = 0

        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Saves the form. It first re-resolves the personnel from the typed code, in case it was
    ''' changed without leaving the box. It then updates the header personnel and each detail row of
    ''' the stkc or stkg pair. Last, it writes the same values to stkhmas/stkhdet. Those two updates
    ''' run for any K_GC value, using the same a_ftur/a_fid/a_fsira key.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        '-- personel kodunun piyasaya olusturulmasi icin --
        TextBox19.Tag = VT_BILGI(KUL.tfrm & "personel", "a_kod", "a_id", TextBox19.Text)
        Label27.Text = VT_BILGI(KUL.tfrm & "personel", "a_kod", "a_adi", TextBox19.Text)

        Dim AT As String
        Dim i As Long

        If K_GC.Text = "C" Then

            ' The duplicate-description check runs only when Parametre(-1, "018") equals XL_Evet.
            ' Its result panel does not stop the save.
            If Parametre(-1, "018") = XL_Evet Then
                IME_KONTROL("C")
            End If

            If GroupBox1.Visible = True Then

            End If

            AT = ""
            ' Val(TextBox19.Tag) gives 0 when no personnel was resolved, which stores personnel 0.
            AT = "Update " & KUL.tper & "stkcmas "
            AT &= " SET a_personel = " & Val(TextBox19.Tag) & ""
            AT &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(AT)

            ' One UPDATE per tablo row. Text fields have their quotes doubled, and numeric ids and
            ' the price are concatenated unquoted.
            For i = 0 To tablo.Rows.Count - 1
                AT = ""
                AT = "Update " & KUL.tper & "stkcdet"
                AT &= " SET "
                AT &= " a_ack = N'" & Replace(NULA(tablo, i, "a_ack"), "'", "''") & "',"
                AT &= " a_durum = N'" & Replace(NULA(tablo, i, "a_durum"), "'", "''") & "',"
                AT &= " a_perid = " & NULN(tablo, i, "a_perid") & ","
                AT &= " a_masmer = " & NULN(tablo, i, "a_masmerid") & ","
                AT &= " a_masyer = " & NULN(tablo, i, "a_masyerid") & ","
                AT &= " a_fatfiyat = " & NULD(tablo, i, "a_fatfiyat") & ","
                AT &= " a_fateh    = N'" & Replace(NULA(tablo, i, "a_fateh"), "'", "''") & "' ,"
                ' The Date value is read back as text and converted with TTAR.TR2UK before being
                ' quoted.
                AT &= " a_atar = N'" & TTAR.TR2UK(NULA(tablo, i, "a_atar")) & "'"
                ' Matches by the row's own detail key, so a row is only updated if that key still
                ' exists. Otherwise the statement changes nothing.
                AT &= " WHERE (a_tur = " & NULN(tablo, i, "a_ftur") & ") AND (a_id = " & NULN(tablo, i, "a_fid") & ") AND (a_sira = " & NULN(tablo, i, "a_fsira") & ")"
                SQL_KOS(AT)
            Next i

        End If

        ' Same header and per-row updates for the stkg pair.
        If K_GC.Text = "G" Then

            If Parametre(-1, "018") = XL_Evet Then
                IME_KONTROL("G")
            End If

            If GroupBox1.Visible = True Then

            End If

            AT = ""
            AT = "Update " & KUL.tper & "stkgmas "
            AT &= " SET a_personel = " & Val(TextBox19.Tag) & ""
            AT &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(AT)

            For i = 0 To tablo.Rows.Count - 1
                AT = ""
                AT = "Update " & KUL.tper & "stkgdet"
                AT &= " SET "
                AT &= " a_ack = N'" & Replace(NULA(tablo, i, "a_ack"), "'", "''") & "',"
                AT &= " a_durum = N'" & Replace(NULA(tablo, i, "a_durum"), "'", "''") & "',"
                AT &= " a_perid = " & NULN(tablo, i, "a_perid") & ","
                AT &= " a_masmer = " & NULN(tablo, i, "a_masmerid") & ","
                AT &= " a_masyer = " & NULN(tablo, i, "a_masyerid") & ","
                AT &= " a_fatfiyat = " & NULD(tablo, i, "a_fatfiyat") & ","
                AT &= " a_fateh    = N'" & Replace(NULA(tablo, i, "a_fateh"), "'", "''") & "' ,"
                AT &= " a_atar = N'" & TTAR.TR2UK(NULA(tablo, i, "a_atar")) & "'"
                AT &= " WHERE (a_tur = " & NULN(tablo, i, "a_ftur") & ") AND (a_id = " & NULN(tablo, i, "a_fid") & ") AND (a_sira = " & NULN(tablo, i, "a_fsira") & ")"
                SQL_KOS(AT)
            Next i
        End If

        ' Applies the header personnel to stkhmas for the same type and id, whatever K_GC is.
        AT = ""
        AT = "Update " & KUL.tper & "stkhmas "
        AT &= " SET a_personel = " & Val(TextBox19.Tag) & ""
        AT &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        SQL_KOS(AT)

        ' Mirrors each grid row into stkhdet by the same detail key.
        For i = 0 To tablo.Rows.Count - 1
            AT = ""
            AT = "Update " & KUL.tper & "stkhdet"
            AT &= " SET "
            AT &= " a_ack = N'" & Replace(NULA(tablo, i, "a_ack"), "'", "''") & "',"
            AT &= " a_durum = N'" & Replace(NULA(tablo, i, "a_durum"), "'", "''") & "',"
            AT &= " a_perid = " & NULN(tablo, i, "a_perid") & ","
            AT &= " a_masmer = " & NULN(tablo, i, "a_masmerid") & ","
            AT &= " a_masyer = " & NULN(tablo, i, "a_masyerid") & ","
            AT &= " a_fatfiyat = " & NULD(tablo, i, "a_fatfiyat") & ","
            AT &= " a_fateh    = N'" & Replace(NULA(tablo, i, "a_fateh"), "'", "''") & "' ,"
            AT &= " a_atar = N'" & TTAR.TR2UK(NULA(tablo, i, "a_atar")) & "'"
            AT &= " WHERE (a_tur = " & NULN(tablo, i, "a_ftur") & ") AND (a_id = " & NULN(tablo, i, "a_fid") & ") AND (a_sira = " & NULN(tablo, i, "a_fsira") & ")"
            SQL_KOS(AT)
        Next i

        ' The confirmation is shown after every statement has been sent, whether or not any row
        ' matched.
        SORU("Bilgi", "Kayıt Saklandı", "T")


    End Sub

    ''' <summary>
    ''' Enter in the personnel code box is swallowed and moves focus to the grid.
    ''' </summary>
    Private Sub TextBox19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            DG1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When the cursor enters the status (7) or personnel (9) column, the hosted combo is set to
    ''' that cell's value so it opens on the current entry.
    ''' </summary>
    Private Sub DG1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG1.CurrentCellChanged

        If DG1.CurrentCell.ColumnNumber = 7 Then
            Try
                ' Any exception from reading or converting the cell is ignored, and the combo
                ' keeps its previous text.
                ComboBox1.Text = DG1.Item(DG1.CurrentRowIndex, 7)
            Catch ex As Exception
            End Try
        End If

        If DG1.CurrentCell.ColumnNumber = 9 Then
            Try
                ComboBox2.Text = DG1.Item(DG1.CurrentRowIndex, 9)
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The Right arrow commits the combo text to the status cell and returns focus to the grid.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Right
                DG1.Item(DG1.CurrentRowIndex, 7) = ComboBox1.Text
                DG1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Each selection is written straight into the current row's status cell. Errors, for example
    ''' with no current row, are ignored.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            DG1.Item(DG1.CurrentRowIndex, 7) = ComboBox1.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DG1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DG1.Navigate

    End Sub

    ''' <summary>
    ''' The guard skips the write when the grid has no current row.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If DG1.CurrentRowIndex > -1 Then
            DG1.Item(DG1.CurrentRowIndex, 9) = ComboBox2.Text
            ' The hidden column 10 (a_perid) gets the selected value, which is what Button7 saves.
            ' Column 9 only holds the displayed name.
            DG1.Item(DG1.CurrentRowIndex, 10) = Trim(ComboBox2.SelectedValue.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Closes the duplicate-description list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the cost-center panel at a fixed size and position, in front of the grid.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox2.Size = New Size(460, 132)
        GroupBox2.Location = New Point(184, 176)
        GroupBox2.BringToFront()
        GroupBox2.Visible = True
    End Sub

    ''' <summary>
    ''' Closes the cost-center panel without applying anything.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        GroupBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the place combo with the places of the center chosen in ComboBox3, in the same
    ''' padded name-plus-id format, and selects its blank first entry.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

        Dim AT As String = ""
        Dim TB As New DataTable
        Dim i As Integer = 0
        Dim MMERKEZ As Integer = 0

        ' The id is read from position 101 to the end of the text, then trimmed. With the blank
        ' entry Val gives 0.
        MMERKEZ = Val(Trim(Mid(ComboBox3.Text, 101, Len(ComboBox3.Text))))

        AT = ""
        AT = "SELECT a_merid, a_id, a_kod, a_adi"
        AT &= " FROM " & KUL.tfrm & "masyer"
        AT &= " WHERE  a_merid = " & MMERKEZ & ""
        AT &= " ORDER BY a_adi"

        TB = SQL_TABLO(AT, "T")
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("")
        For i = 0 To TB.Rows.Count - 1
            ComboBox4.Items.Add((Yasla(NULA(TB, i, "a_adi"), 101, "SOL")) & " " & NULN(TB, i, "a_id"))
        Next
        ComboBox4.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Copies the chosen center and place into tablo, on all rows or on the selected rows only. The
    ''' database is not touched until Button7 runs. A blank choice gives id 0 and an empty name,
    ''' which clears the assignment.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim i As Integer = 0
        Dim MMERKEZ_ID As String = ""
        Dim MMERKEZ_A As String = ""
        Dim MYERI_ID As String = ""
        Dim MYERI_A As String = ""

        ' The ids are parsed the same way as in ComboBox3_SelectedIndexChanged and kept as text
        ' because the tablo id columns are strings.
        MMERKEZ_ID = Val(Trim(Mid(ComboBox3.Text, 101, Len(ComboBox3.Text))))
        MMERKEZ_A = Trim(Mid(ComboBox3.Text, 1, 100))

        MYERI_ID = Val(Trim(Mid(ComboBox4.Text, 101, Len(ComboBox4.Text))))
        MYERI_A = Trim(Mid(ComboBox4.Text, 1, 100))

        ' RadioButton1 applies the values to every row.
        If RadioButton1.Checked = True Then
            For i = 0 To tablo.Rows.Count - 1
                tablo.Rows(i).Item("a_masmerid") = MMERKEZ_ID
                tablo.Rows(i).Item("a_masmeradi") = MMERKEZ_A
                tablo.Rows(i).Item("a_masyerid") = MYERI_ID
                tablo.Rows(i).Item("a_masyeradi") = MYERI_A
            Next
        End If

        ' RadioButton2 limits the change to rows selected in DG1. If neither radio is checked,
        ' nothing changes and the panel still closes.
        If RadioButton2.Checked = True Then
            For i = 0 To tablo.Rows.Count - 1
                ' The tablo index is used as the grid row index, so this relies on the grid
                ' showing tablo unsorted. Sorting is turned off in dg1_init.
                If DG1.IsSelected(i) = True Then
                    tablo.Rows(i).Item("a_masmerid") = MMERKEZ_ID
                    tablo.Rows(i).Item("a_masmeradi") = MMERKEZ_A
                    tablo.Rows(i).Item("a_masyerid") = MYERI_ID
                    tablo.Rows(i).Item("a_masyeradi") = MYERI_A
                End If
            Next
        End If

        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Resets each row's unit price to the a_brmfiy stored on its detail line. The line is matched
    ''' by the detail key and the stock id. Only tablo changes, so Button7 must run to store the
    ''' result.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'Stkcdet.a_fatfiyat
        Dim i As Integer = 0
        Dim AT As String = ""
        Dim TB As New DataTable

        If K_GC.Text = "C" Then
            For i = 0 To tablo.Rows.Count - 1
                AT = ""
                AT = "SELECT a_tur, a_id, a_sira, a_stok_id, a_brmfiy"
                AT &= " FROM " & KUL.tper & "stkcdet"
                AT &= " WHERE "
                AT &= " (a_tur = " & NULN(tablo, i, "a_ftur") & ") "
                AT &= " AND (a_id = " & NULN(tablo, i, "a_fid") & ") "
                AT &= " AND (a_sira = " & NULN(tablo, i, "a_fsira") & ") "
                AT &= " AND (a_stok_id = " & NULN(tablo, i, "a_id") & ")"
                TB = SQL_TABLO(AT, "VERI")
                ' Each row takes the a_brmfiy of the first returned line.
                tablo.Rows(i).Item("a_fatfiyat") = NULD(TB, 0, "a_brmfiy")
            Next
        End If

        ' Same price reload for the stkg detail table.
        If K_GC.Text = "G" Then
            For i = 0 To tablo.Rows.Count - 1
                AT = ""
                AT = "SELECT a_tur, a_id, a_sira, a_stok_id, a_brmfiy"
                AT &= " FROM " & KUL.tper & "stkgdet"
                AT &= " WHERE "
                AT &= " (a_tur = " & NULN(tablo, i, "a_ftur") & ") "
                AT &= " AND (a_id = " & NULN(tablo, i, "a_fid") & ") "
                AT &= " AND (a_sira = " & NULN(tablo, i, "a_fsira") & ") "
                AT &= " AND (a_stok_id = " & NULN(tablo, i, "a_id") & ")"
                TB = SQL_TABLO(AT, "VERI")
                tablo.Rows(i).Item("a_fatfiyat") = NULD(TB, 0, "a_brmfiy")
            Next
        End If


        '-- tabloyu yenileyelim --
        DG1.Refresh()
    End Sub
End Class
