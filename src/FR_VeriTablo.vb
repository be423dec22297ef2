' Builds six grids from six caller-supplied DataTables and stores, per user, each grid's layout
' and column captions in database tables. The caller fills R_DOSYA and R_VERI through R_VERI5,
' then calls YUKLE. YUKLE creates columns from each table's column types, restores any saved
' layout XML, binds the data and finally applies saved captions. Every stored record is keyed by
' fixed project and form values, the user code, and R_DOSYA followed by the grid number 1 to 6.
' The save button writes captions through Colon_Save and layouts through a shared Layout.xml file,
' while the other button opens FR_VERI_Kolon for the grid on the selected tab.
Imports eyaz.eyazdll4


Public Class FR_VeriTablo
    ''' <summary>
    ''' Key prefix for every stored setting: grid n is saved and loaded under R_DOSYA &amp; "-n", so
    ''' with R_DOSYA "SATIS" the third grid uses "SATIS-3". It must be set before YUKLE or either
    ''' save path runs.
    ''' </summary>
    Public R_DOSYA As String = ""
    ''' <summary>
    ''' R_VERI feeds XGrid1, and each R_VERIn after it feeds XGrid(n+1), so R_VERI5 feeds XGrid6.
    ''' The same pairing is used for column building, binding and the column dialog.
    ''' </summary>
    Public R_VERI As DataTable
    Public R_VERI1 As DataTable
    Public R_VERI2 As DataTable
    Public R_VERI3 As DataTable
    Public R_VERI4 As DataTable
    Public R_VERI5 As DataTable
    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a single-quoted SQL literal without
    ''' ending it early, e.g. a'b becomes a''b. String values in this form's SQL pass through it,
    ''' while the user code is built with Val instead.
    ''' </summary>
    Private Function SQL_TIRNAK(ByVal DEG As String) As String
        Return Replace(DEG, "'", "''")
    End Function
    ''' <summary>
    ''' Adds one grid column per DataTable column, in column order, using the column name as both of
    ''' the name arguments. Only the type-dependent arguments differ between the branches.
    ''' </summary>
    Public Sub Kolon_Yukle(ByRef G As eyaz.XGrid, ByVal CDt As DataTable)
        Dim S, SO As Integer
        Dim Caption As String
        Dim STY As Font
        S = 0
        ' One bold 8-point Arial font object is shared by every column added in this call.
        STY = New Font("Arial", 8, FontStyle.Bold)
        ' If CDt is Nothing or any add fails, the exception is swallowed and the loop stops,
        ' leaving the grid with only the columns added before the failure.
        Try
            For S = 0 To CDt.Columns.Count - 1
                ' Types are compared by reference against Type.GetType results, so a branch is
                ' taken only on an exact type match.
                If CDt.Columns(S).DataType Is Type.GetType("System.String") Then
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                ElseIf CDt.Columns(S).DataType Is Type.GetType("System.DateTime") Then
                    ' Date columns differ from string columns only by the dd.MM.yyyy format
                    ' argument.
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                ElseIf CDt.Columns(S).DataType Is Type.GetType("System.Decimal") Then
                    ' Decimal and Double share the thousands-grouped pattern ##,###.#0 together
                    ' with the "0" and 4 arguments that every numeric branch uses.
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                ElseIf CDt.Columns(S).DataType Is Type.GetType("System.Double") Then
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                ElseIf CDt.Columns(S).DataType Is Type.GetType("System.Int16") OrElse CDt.Columns(S).DataType Is Type.GetType("System.Int32") OrElse CDt.Columns(S).DataType Is Type.GetType("System.Int64") Then
                    ' Signed integers, unsigned integers and Single all take the numeric "0" and 4
                    ' arguments, but with no format string.
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                ElseIf CDt.Columns(S).DataType Is Type.GetType("System.UInt16") OrElse CDt.Columns(S).DataType Is Type.GetType("System.UInt32") OrElse CDt.Columns(S).DataType Is Type.GetType("System.UInt64") Then
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                ElseIf CDt.Columns(S).DataType Is Type.GetType("System.Single") Then
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                Else
                    ' Any type not listed above, such as Boolean or Guid, gets the same arguments
                    ' as String.
                    G.X_Kolon_Ekle("T", S, CDt.Columns(S).ColumnName, CDt.Columns(S).ColumnName, 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, STY)
                End If

            Next S
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills all six grids. The order of the four phases below matters, because each later phase
    ''' can overwrite what an earlier one set.
    ''' </summary>
    Public Sub YUKLE()
        Dim SQLCUM As String = ""
        Dim D_TP As DataTable = New DataTable
        Dim DTCKUL, KutuDont As DataTable
        Dim DEG As String = ""
        Dim R, K, SI As Integer

        ' Columns are created first so the layout restore and the caption phase have columns to
        ' act on.
        Kolon_Yukle(Me.XGrid1, R_VERI)
        Kolon_Yukle(Me.XGrid2, R_VERI1)
        Kolon_Yukle(Me.XGrid3, R_VERI2)
        Kolon_Yukle(Me.XGrid4, R_VERI3)
        Kolon_Yukle(Me.XGrid5, R_VERI4)
        Kolon_Yukle(Me.XGrid6, R_VERI5)

        SQLCUM = ""
        ' Reads the stored layout XML for grid 1. The five blocks below repeat this with suffixes
        ' -2 to -6 for the matching grid.
        SQLCUM = "SELECT a_proje, a_form, a_dgvname, a_userid, a_veri"
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        ' Only R_DOSYA goes through SQL_TIRNAK. The -1 suffix is fixed text appended inside the
        ' same literal.
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-1' AND "
        ' Val keeps the leading numeric part of the user code, so "12" and "12x" both give 12 and
        ' a non-numeric code gives 0. The value is inserted unquoted as a number.
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        D_TP = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        ' If there is no row or a_veri is empty, the grid keeps the columns built by Kolon_Yukle.
        ' Only the first row is read if several match.
        If D_TP.Rows.Count <> 0 Then
            DEG = NULA(D_TP, 0, "a_veri")
            If DEG <> "" Then
                ' The XML is written to Layout.xml in the current directory and restored from it
                ' straight away. Every grid reuses this one file, so each write replaces the
                ' previous grid's layout before it is read.
                System.IO.File.WriteAllText("Layout.xml", DEG)
                Me.XGrid1.GridView1.RestoreLayoutFromXml("Layout.xml")
            End If
        End If

        SQLCUM = ""
        SQLCUM = "SELECT a_proje, a_form, a_dgvname, a_userid, a_veri"
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-2' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        D_TP = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        If D_TP.Rows.Count <> 0 Then
            DEG = NULA(D_TP, 0, "a_veri")
            If DEG <> "" Then
                System.IO.File.WriteAllText("Layout.xml", DEG)
                Me.XGrid2.GridView1.RestoreLayoutFromXml("Layout.xml")
            End If
        End If

        SQLCUM = ""
        SQLCUM = "SELECT a_proje, a_form, a_dgvname, a_userid, a_veri"
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-3' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        D_TP = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        If D_TP.Rows.Count <> 0 Then
            DEG = NULA(D_TP, 0, "a_veri")
            If DEG <> "" Then
                System.IO.File.WriteAllText("Layout.xml", DEG)
                Me.XGrid3.GridView1.RestoreLayoutFromXml("Layout.xml")
            End If
        End If

        SQLCUM = ""
        SQLCUM = "SELECT a_proje, a_form, a_dgvname, a_userid, a_veri"
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-4' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        D_TP = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        If D_TP.Rows.Count <> 0 Then
            DEG = NULA(D_TP, 0, "a_veri")
            If DEG <> "" Then
                System.IO.File.WriteAllText("Layout.xml", DEG)
                Me.XGrid4.GridView1.RestoreLayoutFromXml("Layout.xml")
            End If
        End If

        SQLCUM = ""
        SQLCUM = "SELECT a_proje, a_form, a_dgvname, a_userid, a_veri"
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-5' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        D_TP = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        If D_TP.Rows.Count <> 0 Then
            DEG = NULA(D_TP, 0, "a_veri")
            If DEG <> "" Then
                System.IO.File.WriteAllText("Layout.xml", DEG)
                Me.XGrid5.GridView1.RestoreLayoutFromXml("Layout.xml")
            End If
        End If

        SQLCUM = ""
        SQLCUM = "SELECT a_proje, a_form, a_dgvname, a_userid, a_veri"
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-6' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        D_TP = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        If D_TP.Rows.Count <> 0 Then
            DEG = NULA(D_TP, 0, "a_veri")
            If DEG <> "" Then
                System.IO.File.WriteAllText("Layout.xml", DEG)
                Me.XGrid6.GridView1.RestoreLayoutFromXml("Layout.xml")
            End If
        End If

        ' Binding happens after the layouts are restored and before the captions are applied.
        Me.XGrid1.DataSource = R_VERI
        Me.XGrid2.DataSource = R_VERI1
        Me.XGrid3.DataSource = R_VERI2
        Me.XGrid4.DataSource = R_VERI3
        Me.XGrid5.DataSource = R_VERI4
        Me.XGrid6.DataSource = R_VERI5

        ' Captions from tbl_XGRID_COL_SET_DET are applied last, so they replace any caption set by
        ' the column builder or by the restored layout.
        Colon_Read(Me.XGrid1, "1")
        Colon_Read(Me.XGrid2, "2")
        Colon_Read(Me.XGrid3, "3")
        Colon_Read(Me.XGrid4, "4")
        Colon_Read(Me.XGrid5, "5")
        Colon_Read(Me.XGrid6, "6")
    End Sub
    ''' <summary>
    ''' Disposing the form closes it without saving, so any layout or caption changes not yet saved
    ''' through SimpleButton1 are lost.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        MyBase.Dispose()
    End Sub

    Private Sub FR_VeriTablo_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Applies saved captions to one grid. It finds the master row for key R_DOSYA-SN and this
    ''' user, then sets the caption of each listed field. SN is the grid number as text, "1" to "6".
    ''' </summary>
    Public Sub Colon_Read(ByRef XG As eyaz.XGrid, ByVal SN As String)
        Dim SQLCUM As String = ""
        Dim CDT1 As DataTable = New DataTable
        Dim SDT As DataTable
        Dim T As DataTable = New DataTable
        Dim X, SS As Integer

        Dim MASID As Int64
        X = 0
        SS = 0
        MASID = 0

        SQLCUM = ""
        SQLCUM = "SELECT a_id, a_proje, a_form, a_dgvname, a_userid"
        SQLCUM += " FROM tbl_XGRID_COL_SET_MAS"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-" & SQL_TIRNAK(SN) & "' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        CDT1 = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        ' The a_id of the first row is converted to Int64. A result of 0 is treated as meaning no
        ' captions are saved for this grid.
        MASID = CLng(NULD(CDT1, 0, "a_id"))

        If MASID = 0 Then Exit Sub

        ' Detail rows map a field name (a_data) to a caption (a_caption) and belong to the master
        ' row through a_masid.
        SQLCUM = "SELECT a_id, a_masid, a_data, a_caption"
        SQLCUM += " FROM tbl_XGRID_COL_SET_DET"
        SQLCUM += " WHERE(a_masid = " & MASID & ")"

        CDT1 = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)

        For X = 0 To CDT1.Rows.Count - 1
            Try
                ' Columns are looked up by field name, not by position. If a row's field has no
                ' matching column or the assignment fails, the error is swallowed and the
                ' remaining rows still apply.
                XG.GridView1.Columns(NULA(CDT1, X, "a_data")).Caption = NULA(CDT1, X, "a_caption")
            Catch ex As Exception

            End Try

        Next

    End Sub
    ''' <summary>
    ''' Stores the current caption of every column of one grid. It reuses the master row for key
    ''' R_DOSYA-SN and this user, or creates one, then replaces all its detail rows. After a run,
    ''' the stored set matches the grid's columns at that moment.
    ''' </summary>
    Public Sub Colon_Save(ByRef XG As eyaz.XGrid, ByVal SN As String)
        Dim SQLCUM As String = ""
        Dim MDT, DDT, SDT As DataTable
        Dim X As Integer
        Dim MASID As Int64
        Dim DATA1 As String = ""
        Dim DATA2 As String = ""

        SQLCUM = ""
        SQLCUM = "SELECT a_id, a_proje, a_form, a_dgvname, a_userid"
        SQLCUM += " FROM tbl_XGRID_COL_SET_MAS"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-" & SQL_TIRNAK(SN) & "' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "

        MDT = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
        ' When no master row exists yet, one is inserted and its new identity is read back in the
        ' same batch.
        If MDT.Rows.Count = 0 Then
            SQLCUM = "INSERT INTO tbl_XGRID_COL_SET_MAS (a_proje, a_form, a_dgvname, a_userid)"
            SQLCUM += " VALUES "
            SQLCUM += " ( "
            SQLCUM += " 'GALBEREX'"
            SQLCUM += " ,'#RAP_KOL'"
            SQLCUM += " ,'" & SQL_TIRNAK(R_DOSYA) & "-" & SQL_TIRNAK(SN) & "'"
            SQLCUM += " ," & Val(KUL.KOD) & ""
            SQLCUM += " ) "
            ' SCOPE_IDENTITY returns the identity created by the INSERT in this same batch and
            ' scope. That is why both statements are sent as one command and read back as a result
            ' table.
            SQLCUM += " SELECT SCOPE_IDENTITY() AS DEGER "

            SDT = SQL_TABLO_2005(B_SQL, SQLCUM, "T", False, False, False, False)
            MASID = NULN(SDT, 0, "DEGER")
        Else
            ' With an existing master row only its id is needed. If several rows match, the first
            ' row's id is used.
            MASID = NULN(MDT, 0, "a_id")
        End If


        SQLCUM = ""
        ' All old detail rows are deleted before the new ones are inserted. A column removed from
        ' the grid therefore loses its stored caption, and saving again never duplicates rows.
        SQLCUM = "DELETE "
        SQLCUM += " FROM tbl_XGRID_COL_SET_DET"
        SQLCUM += " WHERE a_masid = " & MASID & ""
        SQL_KOS_2005(B_SQL, SQLCUM, False)


        ' Inserts one detail row per column index, storing the field name and the current caption.
        ' The N prefix marks both as Unicode literals.
        For X = 0 To XG.ColumnCount - 1
            DATA1 = XG.GridView1.Columns(X).FieldName
            DATA2 = XG.GridView1.Columns(X).Caption

            SQLCUM = "INSERT INTO tbl_XGRID_COL_SET_DET (a_masid, a_data, a_caption)"
            SQLCUM += " VALUES "
            SQLCUM += " ( "
            SQLCUM += " " & MASID & " "
            SQLCUM += " , N'" & SQL_TIRNAK(DATA1) & "' "
            SQLCUM += " , N'" & SQL_TIRNAK(DATA2) & "' "
            SQLCUM += " ) "

            SQL_KOS_2005(B_SQL, SQLCUM, False)

        Next

    End Sub
    ''' <summary>
    ''' Saves everything for all six grids: captions first through Colon_Save, then each grid's
    ''' layout XML into tbl_XGRID_COL_SET.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim SQLCUM As String = ""
        Dim DEG As String = ""


        Colon_Save(Me.XGrid1, "1")
        Colon_Save(Me.XGrid2, "2")
        Colon_Save(Me.XGrid3, "3")
        Colon_Save(Me.XGrid4, "4")
        Colon_Save(Me.XGrid5, "5")
        Colon_Save(Me.XGrid6, "6")

        ' The layout passes through Layout.xml: the grid writes its XML there and the text is read
        ' back into DEG, overwriting the file each time. The next five blocks do the same for
        ' grids 2 to 6.
        Me.XGrid1.GridView1.SaveLayoutToXml("Layout.xml")
        DEG = System.IO.File.ReadAllText("Layout.xml")

        SQLCUM = ""
        ' Deleting before inserting leaves a single layout row per project, form, key and user
        ' after each save, which fits YUKLE reading only the first row.
        SQLCUM = "DELETE "
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-1' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "
        SQL_KOS_2005(B_SQL, SQLCUM, False)

        SQLCUM = ""
        SQLCUM = "INSERT INTO tbl_XGRID_COL_SET (a_proje, a_form, a_dgvname, a_userid, a_veri)"
        SQLCUM += " VALUES "
        SQLCUM += " ( "
        SQLCUM += " 'GALBEREX', "
        SQLCUM += " '#RAP_KOL', "
        SQLCUM += " '" & SQL_TIRNAK(R_DOSYA) & "-1', "
        SQLCUM += "  " & Val(KUL.KOD) & ", "
        ' The whole XML text is embedded as a Unicode literal with its single quotes doubled.
        SQLCUM += " N'" & SQL_TIRNAK(DEG) & "' "
        SQLCUM += " ) "

        SQL_KOS_2005(B_SQL, SQLCUM, False)

        Me.XGrid2.GridView1.SaveLayoutToXml("Layout.xml")
        DEG = System.IO.File.ReadAllText("Layout.xml")

        SQLCUM = ""
        SQLCUM = "DELETE "
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-2' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "
        SQL_KOS_2005(B_SQL, SQLCUM, False)

        SQLCUM = ""
        SQLCUM = "INSERT INTO tbl_XGRID_COL_SET (a_proje, a_form, a_dgvname, a_userid, a_veri)"
        SQLCUM += " VALUES "
        SQLCUM += " ( "
        SQLCUM += " 'GALBEREX', "
        SQLCUM += " '#RAP_KOL', "
        SQLCUM += " '" & SQL_TIRNAK(R_DOSYA) & "-2', "
        SQLCUM += "  " & Val(KUL.KOD) & ", "
        SQLCUM += " N'" & SQL_TIRNAK(DEG) & "' "
        SQLCUM += " ) "

        SQL_KOS_2005(B_SQL, SQLCUM, False)

        Me.XGrid3.GridView1.SaveLayoutToXml("Layout.xml")
        DEG = System.IO.File.ReadAllText("Layout.xml")

        SQLCUM = ""
        SQLCUM = "DELETE "
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-3' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "
        SQL_KOS_2005(B_SQL, SQLCUM, False)

        SQLCUM = ""
        SQLCUM = "INSERT INTO tbl_XGRID_COL_SET (a_proje, a_form, a_dgvname, a_userid, a_veri)"
        SQLCUM += " VALUES "
        SQLCUM += " ( "
        SQLCUM += " 'GALBEREX', "
        SQLCUM += " '#RAP_KOL', "
        SQLCUM += " '" & SQL_TIRNAK(R_DOSYA) & "-3', "
        SQLCUM += "  " & Val(KUL.KOD) & ", "
        SQLCUM += " N'" & SQL_TIRNAK(DEG) & "' "
        SQLCUM += " ) "

        SQL_KOS_2005(B_SQL, SQLCUM, False)

        Me.XGrid4.GridView1.SaveLayoutToXml("Layout.xml")
        DEG = System.IO.File.ReadAllText("Layout.xml")

        SQLCUM = ""
        SQLCUM = "DELETE "
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-4' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "
        SQL_KOS_2005(B_SQL, SQLCUM, False)

        SQLCUM = ""
        SQLCUM = "INSERT INTO tbl_XGRID_COL_SET (a_proje, a_form, a_dgvname, a_userid, a_veri)"
        SQLCUM += " VALUES "
        SQLCUM += " ( "
        SQLCUM += " 'GALBEREX', "
        SQLCUM += " '#RAP_KOL', "
        SQLCUM += " '" & SQL_TIRNAK(R_DOSYA) & "-4', "
        SQLCUM += "  " & Val(KUL.KOD) & ", "
        SQLCUM += " N'" & SQL_TIRNAK(DEG) & "' "
        SQLCUM += " ) "

        SQL_KOS_2005(B_SQL, SQLCUM, False)

        Me.XGrid5.GridView1.SaveLayoutToXml("Layout.xml")
        DEG = System.IO.File.ReadAllText("Layout.xml")

        SQLCUM = ""
        SQLCUM = "DELETE "
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-5' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "
        SQL_KOS_2005(B_SQL, SQLCUM, False)

        SQLCUM = ""
        SQLCUM = "INSERT INTO tbl_XGRID_COL_SET (a_proje, a_form, a_dgvname, a_userid, a_veri)"
        SQLCUM += " VALUES "
        SQLCUM += " ( "
        SQLCUM += " 'GALBEREX', "
        SQLCUM += " '#RAP_KOL', "
        SQLCUM += " '" & SQL_TIRNAK(R_DOSYA) & "-5', "
        SQLCUM += "  " & Val(KUL.KOD) & ", "
        SQLCUM += " N'" & SQL_TIRNAK(DEG) & "' "
        SQLCUM += " ) "

        SQL_KOS_2005(B_SQL, SQLCUM, False)

        Me.XGrid6.GridView1.SaveLayoutToXml("Layout.xml")
        DEG = System.IO.File.ReadAllText("Layout.xml")

        SQLCUM = ""
        SQLCUM = "DELETE "
        SQLCUM += " FROM tbl_XGRID_COL_SET"
        SQLCUM += " WHERE "
        SQLCUM += " a_proje   = 'GALBEREX' AND "
        SQLCUM += " a_form    = '#RAP_KOL' AND "
        SQLCUM += " a_dgvname = '" & SQL_TIRNAK(R_DOSYA) & "-6' AND "
        SQLCUM += " a_userid  =  " & Val(KUL.KOD) & " "
        SQL_KOS_2005(B_SQL, SQLCUM, False)

        SQLCUM = ""
        SQLCUM = "INSERT INTO tbl_XGRID_COL_SET (a_proje, a_form, a_dgvname, a_userid, a_veri)"
        SQLCUM += " VALUES "
        SQLCUM += " ( "
        SQLCUM += " 'GALBEREX', "
        SQLCUM += " '#RAP_KOL', "
        SQLCUM += " '" & SQL_TIRNAK(R_DOSYA) & "-6', "
        SQLCUM += "  " & Val(KUL.KOD) & ", "
        SQLCUM += " N'" & SQL_TIRNAK(DEG) & "' "
        SQLCUM += " ) "

        SQL_KOS_2005(B_SQL, SQLCUM, False)

        ' The confirmation is reached only after all six caption saves and six layout writes have
        ' been issued.
        MKUTU("Tablo Kolon Ayarları Kaydedildi.", "T", "Bilgi")

    End Sub

    ''' <summary>
    ''' Opens FR_VERI_Kolon for the grid and table on the selected tab, using the same pairing as in
    ''' YUKLE.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim BS As String = ""
        Dim BF As FR_VERI_Kolon
        BF = New FR_VERI_Kolon

        ' The tab page's Name, not its text, picks the pair. A name outside TabPage1 to TabPage6
        ' leaves XG and DT unset on the dialog.
        BS = Me.TabControl1.SelectedTab.Name

        Select Case BS
            Case "TabPage1"
                BF.XG = Me.XGrid1
                BF.DT = R_VERI
            Case "TabPage2"
                BF.XG = Me.XGrid2
                BF.DT = R_VERI1
            Case "TabPage3"
                BF.XG = Me.XGrid3
                BF.DT = R_VERI2
            Case "TabPage4"
                BF.XG = Me.XGrid4
                BF.DT = R_VERI3
            Case "TabPage5"
                BF.XG = Me.XGrid5
                BF.DT = R_VERI4
            Case "TabPage6"
                BF.XG = Me.XGrid6
                BF.DT = R_VERI5
        End Select

        ' The dialog is shown modally, so this handler waits until it closes and then disposes it.
        BF.ShowDialog()
        BF.Dispose()
    End Sub
End Class
