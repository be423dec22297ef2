' Shows a grid with one row per stock item linked to the current user in tbl_gsmik and, for each
' warehouse, editable minimum and maximum quantities plus the remaining quantity, then saves
' edited minimum and maximum values back. On load, the warehouse list ordered by a_id builds both
' the per-warehouse grid columns and the matching zero placeholder columns in the stock query, and
' each cell is then filled from stokdeg. Editing a cell puts "X" in the row's "bos" column, which
' paints the row yellow and selects it for saving. Button3 reads the warehouse list again and
' inserts or updates one stokdeg record per marked row and warehouse.
Imports eyaz.eyazdll4

Public Class Stok_MinMax

    Public KR As String = ""
    ''' <summary>
    ''' Re-entry guard for the cell-value-changed handler, whose own write to "bos" can raise that
    ''' event again.
    ''' </summary>
    Public SW As Boolean = False

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub

    Private Sub Stok_MinMax_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Sor As String = ""
        Dim Tablo As New DataTable
        Dim Tablo2 As New DataTable
        Dim Tablo3 As New DataTable
        Dim I As Integer = 0
        Dim X As Integer = 0

        ' Called with 1 here and with 0 at the end of the method, around all the querying and grid
        ' building.
        FARE(Me, 1)

        Sor = ""
        Sor = "SELECT a_id, a_adi "
        Sor &= " FROM " & KUL.tfrm & "ambar"
        Sor &= " ORDER BY a_id"
        ' Warehouse ids from this list become the suffixes of the min_, max_ and norbevo_ field
        ' names, so the columns and the query aliases built below line up by id.
        Tablo3 = SQL_TABLO(Sor, "T", False, False, False)

        Dim fnt1 As New Font("Arial", 8, FontStyle.Bold)

        XGrid1.X_Kolon_Ekle("T", 0, "X", "bos", 5, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok_Id", "a_id", 20, 5, "0", "", 4, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok Kodu", "a_kod", 70, 20, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        XGrid1.X_Kolon_Ekle("T", 4, "Stok Barkodu", "a_barkod", 70, 20, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        ' Columns 0 to 5 are fixed, and each warehouse adds three more. With two warehouses, the
        ' per-warehouse columns take indexes 6 to 11, author is 12 and publisher is 13.
        X = 5
        For I = 0 To Tablo3.Rows.Count - 1
            X += 1
            XGrid1.X_Kolon_Ekle("HM", X, "MIN-" & NULA(Tablo3, I, "a_adi"), "min_" & NULN(Tablo3, I, "a_id"), 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
            X += 1
            XGrid1.X_Kolon_Ekle("HM", X, "MAX-" & NULA(Tablo3, I, "a_adi"), "max_" & NULN(Tablo3, I, "a_id"), 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
            X += 1
            XGrid1.X_Kolon_Ekle("T", X, "NORBEVO-" & NULA(Tablo3, I, "a_adi"), "norbevo_" & NULN(Tablo3, I, "a_id"), 150, 200, "", "", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        Next I
        X += 1
        XGrid1.X_Kolon_Ekle("T", X, "Yazar Adı", "YAZADI", 150, 200, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)
        X += 1
        XGrid1.X_Kolon_Ekle("T", X, "Yayıncı", "YAYADI", 150, 200, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt1)

        XGrid1.X_Tasarim_Yukle()

        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect


        XGrid1.Renk_Tayfi = True

        Sor = ""
        Sor = "SELECT "
        Sor &= " ' ' As bos "
        Sor &= " , 0 As sira "
        Sor &= " , " & KUL.tfrm & "stok.a_id "
        Sor &= " , " & KUL.tfrm & "stok.a_kod "
        Sor &= " , " & KUL.tfrm & "stok.a_barkod "
        Sor &= " , " & KUL.tfrm & "stok.a_adi "
        ' Placeholder values of 0.00, named min_<id>, max_<id> and norbevo_<id>, give the returned
        ' table one column per grid field. The loop below overwrites them per warehouse.
        For I = 0 To Tablo3.Rows.Count - 1
            Sor &= " , 0.00 As min_" & NULN(Tablo3, I, "a_id")
            Sor &= " , 0.00 As max_" & NULN(Tablo3, I, "a_id")
            Sor &= " , 0.00 As norbevo_" & NULN(Tablo3, I, "a_id")
        Next I
        Sor &= " ," & KUL.tfrm & "yazar.a_adi as YAZADI  "
        Sor &= " ," & KUL.tfrm & "yayinevi.a_adi as YAYADI  "
        Sor &= " FROM " & KUL.tfrm & "stok "
        Sor &= " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id "
        Sor &= " LEFT OUTER JOIN " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
        Sor &= " LEFT OUTER JOIN tbl_user ON " & KUL.tfrm & "stok.a_cuser = tbl_user.a_id "
        ' The inner join on tbl_gsmik, filtered by KUL.KOD, keeps only stock items listed for the
        ' current user.
        Sor &= " LEFT OUTER JOIN tbl_user As Usr ON " & KUL.tfrm & "stok.a_muser = Usr.a_id INNER JOIN"
        Sor &= " tbl_gsmik ON " & KUL.tfrm & "stok.a_id = tbl_gsmik.a_id"
        Sor &= " WHERE tbl_gsmik.a_user=" & KUL.KOD


        Tablo2 = SQL_TABLO(Sor, "T", False, True, False)

        ' Runs one stokdeg query per stock item and warehouse: 100 items and 3 warehouses make 300
        ' queries. Only row 0 of each result is read.
        For I = 0 To Tablo2.Rows.Count - 1
            For X = 0 To Tablo3.Rows.Count - 1
                Sor = ""
                Sor = "SELECT a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan"
                Sor &= " FROM " & KUL.tfrm & "stokdeg"
                Sor &= " WHERE (a_ambid = " & NULN(Tablo3, X, "a_id") & ") AND (a_id = " & NULN(Tablo2, I, "a_id") & ")"
                Tablo = SQL_TABLO(Sor, "T", False, True, False)
                Tablo2.Rows(I).Item("min_" & NULN(Tablo3, X, "a_id")) = NULD(Tablo, 0, "a_minstok")
                Tablo2.Rows(I).Item("max_" & NULN(Tablo3, X, "a_id")) = NULD(Tablo, 0, "a_maxstok")
                ' The norbevo_ column shows a_kalan, the remaining quantity, for that warehouse.
                Tablo2.Rows(I).Item("norbevo_" & NULN(Tablo3, X, "a_id")) = NULD(Tablo, 0, "a_kalan")
            Next
        Next

        ' The grid is bound only after every placeholder has been filled.
        XGrid1.DataSource = Tablo2

        FARE(Me, 0)

    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' Stops the nested call caused by SetRowCellValue below, so the marking runs once per user
        ' edit.
        If SW = True Then Exit Sub
        SW = True

        ' Marks the selected row as changed. Button3 saves only rows carrying this "X".
        XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "bos", "X")
        SW = False
    End Sub

    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        ' Rows marked "X" are drawn yellow on black so the user sees which rows will be saved.
        If XGrid1.X_NULA(e.RowHandle, "bos") = "X" Then
            e.Appearance.BackColor = Color.Yellow
            e.Appearance.ForeColor = Color.Black
            Exit Sub
        Else

        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Sor As String = ""
        Dim R As Integer = 0
        Dim Y As Integer = 0
        Dim X As Integer = 0
        Dim Tablo As New DataTable
        Dim Tablo2 As New DataTable

        FARE(Me, 1)

        Sor = ""
        Sor = "SELECT a_id, a_adi "
        Sor &= " FROM " & KUL.tfrm & "ambar"
        Sor &= " ORDER BY a_id"
        ' The warehouse list is read again in the same a_id order, so its ids rebuild the min_<id>
        ' and max_<id> field names used on load.
        Tablo = SQL_TABLO(Sor, "T", False, False, False)

        For R = 0 To XGrid1.Rows.Count - 1

            ' Rows without a stock code are skipped before the changed-mark check.
            If NULA(XGrid1, R, "a_kod") = "" Then Continue For
            If NULA(XGrid1, R, "bos") = "X" Then
                ' Each marked row is written for every warehouse, including warehouses whose
                ' values were not edited.
                For Y = 0 To Tablo.Rows.Count - 1
                    Sor = ""
                    Sor = "SELECT a_ambid, a_id, a_minstok, a_maxstok"
                    Sor &= " FROM " & KUL.tfrm & "stokdeg"
                    Sor &= " WHERE (a_ambid = " & NULN(Tablo, Y, "a_id") & ") AND (a_id = " & NULN(XGrid1, R, "a_id") & ")"
                    Tablo2 = SQL_TABLO(Sor, "T", False, False, False)
                    ' With no stokdeg record for this warehouse and item, a new one is inserted.
                    ' Its giren, cikan and kalan are 0 and its bloke is 0. The current user is set
                    ' as both creator and modifier, with today's date and date-time.
                    If Tablo2.Rows.Count = 0 Then
                        Sor = "INSERT INTO " & KUL.tfrm & "stokdeg"
                        Sor &= " ("
                        Sor &= " a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, "
                        Sor &= " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke"
                        Sor &= " ) "
                        Sor &= " VALUES "
                        Sor &= " ("
                        Sor &= " " & NULN(Tablo, Y, "a_id") & ", "
                        Sor &= " " & NULN(XGrid1, R, "a_id") & ", "
                        Sor &= " " & NULD(XGrid1, R, "min_" & NULN(Tablo, Y, "a_id")) & ", "
                        Sor &= " " & NULD(XGrid1, R, "max_" & NULN(Tablo, Y, "a_id")) & ", "
                        Sor &= " " & 0 & ", "
                        Sor &= " " & 0 & ", "
                        Sor &= " " & 0 & ", "
                        Sor &= " 'A', "
                        Sor &= " " & Val(KUL.KOD) & ", "
                        Sor &= " '" & TTAR.TR2UK(TTAR.TARIH()) & "', "
                        Sor &= " '" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString & "', "
                        Sor &= " " & Val(KUL.KOD) & ", "
                        Sor &= " '" & TTAR.TR2UK(TTAR.TARIH()) & "', "
                        Sor &= " '" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString & "', "
                        Sor &= " " & 0 & " "
                        Sor &= " )"
                        SQL_KOS(Sor, False)
                        X += 1
                    Else
                        ' An existing record has only its minimum and maximum replaced. The other
                        ' quantities and the audit columns stay as they are.
                        Sor = ""
                        Sor = "Update " & KUL.tfrm & "stokdeg "
                        Sor &= " SET "
                        Sor &= " a_minstok = " & NULD(XGrid1, R, "min_" & NULN(Tablo, Y, "a_id")) & ", "
                        Sor &= " a_maxstok = " & NULD(XGrid1, R, "max_" & NULN(Tablo, Y, "a_id")) & " "
                        Sor &= " WHERE "
                        Sor &= " a_ambid = " & NULN(Tablo, Y, "a_id") & " AND "
                        Sor &= " a_id = " & NULN(XGrid1, R, "a_id") & ""
                        SQL_KOS(Sor, False)
                        ' X counts executed statements, not rows: two marked rows with three
                        ' warehouses give 6.
                        X += 1
                    End If
                Next
            End If

        Next

        FARE(Me, 0)

        ' The success message shows the statement count X, followed by the translated text.
        SORU("Bilgi", X & Sozlukde_Bul(" Adet Kayıt başarıyla güncellendi", L_LISAN), "T")

    End Sub


End Class
