' Copies stock definition data from a source database into a target database. Reads go through the
' shared XKB_SQL value with KUL.tfrm table prefixes, and lookups and writes go through XHB_SQL
' with KUL.yfrm prefixes. Kopyala_STGrups resolves a four-level group path by name and creates
' missing levels. The single-row copy functions read one source row by id and reuse a target row
' that has the same code and name, or insert a copy under a new target id. Banka_Kopyala.Init
' fills XKB_SQL and XHB_SQL, so it has to run before any of these functions.
Imports eyaz.eyazdll4


Imports System.Data.OleDb

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class transfer


    ''' <summary>
    ''' Walks the group path G1 &gt; G2 &gt; G3 &gt; G4 in the target, matching each level by name
    ''' under its parent ids. Levels 2 to 4 are inserted when they are not found, while level 1 is
    ''' only looked up. Returns the level-4 id, which keeps the lookup result when the final insert
    ''' does not succeed.
    ''' </summary>
    Public Shared Function Kopyala_STGrups(ByVal G1 As String, ByVal G2 As String, ByVal G3 As String, ByVal G4 As String) As Long
        Dim XT_tablo As New DataTable
        Dim XT_Sql As String = ""

        Dim ID As Long = 0
        Dim G1_ID As Long = 0
        Dim G2_ID As Long = 0
        Dim G3_ID As Long = 0
        Dim G4_ID As Long = 0

        XT_Sql = "Select * "
        XT_Sql &= "  From " & KUL.yfrm & "stoktur"
        ' Single quotes are doubled so a name such as O'Neil stays inside the N'...' Unicode
        ' literal. The same escaping is used for every name in this file.
        XT_Sql &= "  Where a_adi = N'" & Replace(G1, "'", "''") & "'"

        XT_tablo = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, XT_Sql)

        ' G1_ID is the parent key for every later lookup, MAX query and insert, at all three
        ' deeper levels.
        G1_ID = eyaz.eyazdll4.NULN(XT_tablo, 0, "a_id")
        XT_Sql = "Select * "
        XT_Sql &= "  From " & KUL.yfrm & "stoktur1"
        ' Level 2 matches by name only within its level-1 parent, so the same name under another
        ' level-1 group is a separate row.
        XT_Sql &= "  Where a_adi = N'" & Replace(G2, "'", "''") & "' and a_gid = " & G1_ID & ""

        XT_tablo = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, XT_Sql)
        G2_ID = eyaz.eyazdll4.NULN(XT_tablo, 0, "a_id")
        ' When the name is missing, the new id is one above the highest id under the same parent.
        ' For example, existing ids 1, 2 and 5 under a_gid 3 give 6, so ids are numbered per
        ' parent and not across the whole table.
        If G2_ID = 0 Then


            XT_Sql = ""
            XT_Sql = "SELECT MAX(a_id) AS EB"
            XT_Sql &= " FROM " & KUL.yfrm & "stoktur1"
            XT_Sql &= " WHERE(a_gid = " & G1_ID & ")"
            XT_tablo = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, XT_Sql)
            ID = eyaz.eyazdll4.NULN(XT_tablo, 0, "EB") + 1


            XT_Sql = ""
            XT_Sql = "INSERT INTO " & KUL.yfrm & "stoktur1(a_gid, a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            XT_Sql &= " Select " & G1_ID & " as a_gid,"
            XT_Sql &= " " & ID & " as a_id,"
            ' a_kod is the new id written as text, so a new row's code mirrors its id: id 6 gets
            ' code '6'.
            XT_Sql &= " N'" & ID & "' as a_kod,"
            XT_Sql &= " N'" & Replace(G2, "'", "''") & "' as a_adi,"
            XT_Sql &= " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_cuser,"
            ' Creation and modification stamps both get the current user code and the current date
            ' and time. The date is passed through TTAR.TR2UK before being embedded.
            XT_Sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            XT_Sql &= " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            XT_Sql &= " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_muser,"
            XT_Sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            XT_Sql &= " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            ' G2_ID is only replaced when SQL_KOS reports success. Otherwise it keeps the lookup
            ' result, and the level-3 queries below run with that value.
            If eyaz.eyazdll4.SQL_KOS(XHB_SQL, XT_Sql) Then
                G2_ID = ID
            End If

        End If


        XT_Sql = "Select * "
        XT_Sql &= "  From " & KUL.yfrm & "stoktur2"
        ' Level 3 is keyed by both ancestors, so the name must match under the exact G1_ID and
        ' G2_ID pair.
        XT_Sql &= "  Where a_adi = N'" & Replace(G3, "'", "''") & "' and a_gid = " & G1_ID & " AND a_gid1 = " & G2_ID & ""

        XT_tablo = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, XT_Sql)
        G3_ID = eyaz.eyazdll4.NULN(XT_tablo, 0, "a_id")
        If G3_ID = 0 Then


            XT_Sql = ""
            XT_Sql = "SELECT MAX(a_id) AS EB"
            XT_Sql &= " FROM " & KUL.yfrm & "stoktur2"
            ' The next id is numbered per (a_gid, a_gid1) pair, the same way as level 2 is
            ' numbered per a_gid.
            XT_Sql &= " WHERE(a_gid = " & G1_ID & " AND a_gid1 = " & G2_ID & ")"
            XT_tablo = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, XT_Sql)
            ID = eyaz.eyazdll4.NULN(XT_tablo, 0, "EB") + 1


            XT_Sql = ""
            XT_Sql = "INSERT INTO " & KUL.yfrm & "stoktur2(a_gid, a_gid1, a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            XT_Sql &= " Select " & G1_ID & " as a_gid,"
            XT_Sql &= " " & G2_ID & " as a_gid1,"
            XT_Sql &= " " & ID & " as a_id,"
            XT_Sql &= " N'" & ID & "' as a_kod,"
            XT_Sql &= " N'" & Replace(G3, "'", "''") & "' as a_adi,"
            XT_Sql &= " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_cuser,"
            XT_Sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            XT_Sql &= " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            XT_Sql &= " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_muser,"
            XT_Sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            XT_Sql &= " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            If eyaz.eyazdll4.SQL_KOS(XHB_SQL, XT_Sql) Then
                G3_ID = ID
            End If


        End If

        XT_Sql = "Select * "
        XT_Sql &= "  From " & KUL.yfrm & "stoktur3"
        ' Level 4 matches on the full ancestor triple. The returned id is therefore only
        ' meaningful together with G1_ID, G2_ID and G3_ID.
        XT_Sql &= "  Where a_adi = N'" & Replace(G4, "'", "''") & "' and a_gid = " & G1_ID & " AND a_gid1 = " & G2_ID & " AND a_gid2 = " & G3_ID & ""

        XT_tablo = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, XT_Sql)
        G4_ID = eyaz.eyazdll4.NULN(XT_tablo, 0, "a_id")
        If G4_ID = 0 Then


            XT_Sql = ""
            XT_Sql = "SELECT MAX(a_id) AS EB"
            XT_Sql &= " FROM " & KUL.yfrm & "stoktur3"
            XT_Sql &= " WHERE(a_gid = " & G1_ID & " AND a_gid1 = " & G2_ID & " AND a_gid2 = " & G3_ID & ")"
            XT_tablo = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, XT_Sql)
            ' The new level-4 id is one above the highest under the same three parents. For
            ' example, if no row exists under (1, 2, 4), the query gives whatever NULN yields for
            ' the empty maximum, plus one.
            ID = eyaz.eyazdll4.NULN(XT_tablo, 0, "EB") + 1


            XT_Sql = ""
            XT_Sql = "INSERT INTO " & KUL.yfrm & "stoktur3(a_gid, a_gid1, a_gid2, a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            XT_Sql &= " Select " & G1_ID & " as a_gid,"
            XT_Sql &= " " & G2_ID & " as a_gid1,"
            XT_Sql &= " " & G3_ID & " as a_gid2,"
            XT_Sql &= " " & ID & " as a_id,"
            XT_Sql &= " N'" & ID & "' as a_kod,"
            XT_Sql &= " N'" & Replace(G4, "'", "''") & "' as a_adi,"
            XT_Sql &= " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_cuser,"
            XT_Sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            XT_Sql &= " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            XT_Sql &= " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_muser,"
            XT_Sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            XT_Sql &= " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            If eyaz.eyazdll4.SQL_KOS(XHB_SQL, XT_Sql) Then
                G4_ID = ID
            End If

        End If

        ' The caller gets only the leaf id. Ancestor ids are not returned, even when this call
        ' created them.
        Return G4_ID

    End Function

    ''' <summary>
    ''' Inserts the brand name into marka and then a model row that refers to the brand by its name
    ''' text. Existing rows are not checked, and the SQL_KOS results are not inspected. With no
    ''' Return statement, Visual Basic gives the Long default of 0.
    ''' </summary>
    Public Shared Function Kopyala_STMarMod(ByVal Ma As String, ByVal Mo As String) As Long

        Dim XT_Sql As String = ""
        XT_Sql = ""
        XT_Sql = "INSERT INTO " & KUL.yfrm & "marka (a_adi)"
        XT_Sql &= " VALUES (N'" & Replace(Ma, "'", "''") & "')"
        eyaz.eyazdll4.SQL_KOS(XHB_SQL, XT_Sql)

        XT_Sql = ""
        XT_Sql = "INSERT INTO " & KUL.yfrm & "model (a_marka, a_adi)"
        XT_Sql &= " VALUES (N'" & Replace(Ma, "'", "''") & "', N'" & Replace(Mo, "'", "''") & "')"
        eyaz.eyazdll4.SQL_KOS(XHB_SQL, XT_Sql)

    End Function

    ''' <summary>
    ''' Copies one author row by source id. Returns the matching target id when a row with the same
    ''' code and name already exists, or the newly assigned id after a successful insert. Returns 0
    ''' when the source row is missing or the insert fails.
    ''' </summary>
    Public Shared Function KopyalaST_Yazar(ByVal Id As Long) As Long

        Dim Xtab As New DataTable
        Dim Xtabyn As New DataTable

        Dim Xsql As String = ""
        Dim Xk As String = ""
        Dim Xt As String = ""
        Dim XC As Integer = 0
        Dim XidCount As Long = 0
        Dim XidYeni As Long = 0
        Dim XsilmeId As Long = 0

        Dim sonuc As Boolean
        Dim XtWhere As String = ""
        Dim Xid As String = ""
        Dim Xkod As String = ""
        Dim Xadi As String = ""
        Dim Xtfrm As String = ""
        Dim Xyfrm As String = ""

        Xid = "a_id"
        Xkod = "a_kod"
        Xadi = "a_adi"
        XtWhere = ""

        Xtfrm = KUL.tfrm & "yazar"
        Xyfrm = KUL.yfrm & "yazar"

        '------------------HEDEFTE VARMI BAKILIR--------------------
        Dim Xb As String = ""
        Dim Xbk As String = ""

        Xsql = "Select * "
        Xsql &= "  From " & Xtfrm
        Xsql &= "  Where " & Xid & " = " & Id

        ' The source row is read through XKB_SQL from the tfrm-prefixed table. The duplicate check
        ' below reads the target through XHB_SQL and the yfrm-prefixed table.
        Xtab = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Xsql)


        If Xtab.Rows.Count = 0 Then
            Return 0
        End If

        Xsql = "Select * "
        Xsql &= "  From " & Xyfrm
        ' The target is searched by the source row's a_kod. Only the first returned row is
        ' compared below.
        Xsql &= "  Where " & Xkod & " = N'" & Replace(eyaz.eyazdll4.NULA(Xtab, 0, Xkod), "'", "''") & "'"

        Xtabyn = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Xsql)

        If Xtabyn.Rows.Count > 0 Then
            ' Reuse requires the names to be equal as well. If source code 'A1' has name 'X' and
            ' target 'A1' has name 'Y', the code falls through and inserts a second row with the
            ' same code under a new id.
            If eyaz.eyazdll4.NULA(Xtab, 0, Xadi) = eyaz.eyazdll4.NULA(Xtabyn, 0, Xadi) Then
                Return eyaz.eyazdll4.NULN(Xtabyn, 0, Xid)
            End If
        End If

        '-----------------------------------------------------------
        Dim B_SQL As String = eyaz.eyazdll4.B_SQL
        Dim T_FRM As String = eyaz.eyazdll4.KUL.tfrm
        ' MAX_YAZAR reads the shared eyazdll4.B_SQL and KUL.tfrm values. They are pointed at the
        ' target connection and prefix for this call only, so the new id comes from the target's
        ' numbering, and they are then restored.
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        XsilmeId = eyaz.eyazdll4.TSAY.MAX_YAZAR(1)

        ' Restoring right after the counter call keeps later shared-state readers on their
        ' previous connection and prefix.
        eyaz.eyazdll4.B_SQL = B_SQL
        eyaz.eyazdll4.KUL.tfrm = T_FRM

        ' Sabit holds one entry per source column: the column name, the .NET type name (for
        ' example Int64 or String) and the value as read by NULA.
        Dim Sabit(0 To Xtab.Columns.Count - 1) As Bilgi_Deger
        Temizle(Sabit)

        For XC = 0 To Xtab.Columns.Count - 1
            Sabit(XC).S_1Adi = Xtab.Columns(XC).ColumnName
            Sabit(XC).S_2Tip = Xtab.Columns(XC).DataType.Name
            Sabit(XC).S_3Veri = eyaz.eyazdll4.NULA(Xtab, 0, Xtab.Columns(XC).ColumnName)
        Next

        ' Only the a_id entry gets the new id. Every other column, a_kod included, is copied
        ' unchanged from the source row.
        Sabit(Index_Bul(Sabit, "a_id")).S_3Veri = XsilmeId

        ' Builds the column list Xk and the value list Xt in the same column order. Testing for an
        ' empty Xk puts the first item in without a leading comma. Tip_Don renders each value
        ' according to its type name.
        For XC = 0 To Xtab.Columns.Count - 1
            If Xk = "" Then
                Xk = Sabit(XC).S_1Adi
                Xt = Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            Else
                Xk = Xk & ", " & Sabit(XC).S_1Adi
                Xt = Xt & ", " & Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            End If
        Next

        Xsql = ""
        ' The insert names every column of the source SELECT *, so it relies on the target table
        ' having the same column names.
        Xsql = "INSERT INTO " & Xyfrm & " ( "
        Xsql &= " " & Xk
        Xsql &= " )"
        Xsql &= " Values ( "
        Xsql &= " " & Xt
        Xsql &= " )"

        sonuc = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Xsql, True)

        ' The caller receives the id assigned in the target. On failure it receives 0, the same
        ' value as for a missing source row.
        If sonuc Then
            Return XsilmeId
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Publisher copy, following the same steps as the author copy: a missing source gives 0, an
    ''' equal code and name gives the existing target id, and otherwise the row is inserted with the
    ''' next id.
    ''' </summary>
    Public Shared Function KopyalaST_Yayin(ByVal Id As Long) As Long

        Dim Xtab As New DataTable
        Dim Xtabyn As New DataTable

        Dim Xsql As String = ""
        Dim Xk As String = ""
        Dim Xt As String = ""
        Dim XC As Integer = 0
        Dim XidCount As Long = 0
        Dim XidYeni As Long = 0
        Dim XsilmeId As Long = 0

        Dim sonuc As Boolean
        Dim XtWhere As String = ""
        Dim Xid As String = ""
        Dim Xkod As String = ""
        Dim Xadi As String = ""
        Dim Xtfrm As String = ""
        Dim Xyfrm As String = ""

        Xid = "a_id"
        Xkod = "a_kod"
        Xadi = "a_adi"
        XtWhere = ""

        Xtfrm = KUL.tfrm & "yayinevi"
        Xyfrm = KUL.yfrm & "yayinevi"

        '------------------HEDEFTE VARMI BAKILIR--------------------
        Dim Xb As String = ""
        Dim Xbk As String = ""

        Xsql = "Select * "
        Xsql &= "  From " & Xtfrm
        Xsql &= "  Where " & Xid & " = " & Id

        Xtab = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Xsql)


        If Xtab.Rows.Count = 0 Then
            Return 0
        End If


        Xsql = "Select * "
        Xsql &= "  From " & Xyfrm
        ' The duplicate check is by code and then by name, exactly as in the author copy.
        Xsql &= "  Where " & Xkod & " = N'" & Replace(eyaz.eyazdll4.NULA(Xtab, 0, Xkod), "'", "''") & "'"

        Xtabyn = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Xsql)

        If Xtabyn.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(Xtab, 0, Xadi) = eyaz.eyazdll4.NULA(Xtabyn, 0, Xadi) Then
                Return eyaz.eyazdll4.NULN(Xtabyn, 0, Xid)
            End If
        End If

        '-----------------------------------------------------------

        Dim B_SQL As String = eyaz.eyazdll4.B_SQL
        Dim T_FRM As String = eyaz.eyazdll4.KUL.tfrm
        ' The shared connection and prefix are swapped so MAX_YAYIN_EVI numbers against the
        ' target, then restored right after the call.
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        XsilmeId = eyaz.eyazdll4.TSAY.MAX_YAYIN_EVI(1)

        eyaz.eyazdll4.B_SQL = B_SQL
        eyaz.eyazdll4.KUL.tfrm = T_FRM


        Dim Sabit(0 To Xtab.Columns.Count - 1) As Bilgi_Deger
        Temizle(Sabit)

        For XC = 0 To Xtab.Columns.Count - 1
            Sabit(XC).S_1Adi = Xtab.Columns(XC).ColumnName
            Sabit(XC).S_2Tip = Xtab.Columns(XC).DataType.Name
            Sabit(XC).S_3Veri = eyaz.eyazdll4.NULA(Xtab, 0, Xtab.Columns(XC).ColumnName)
        Next

        ' The source a_id is overwritten with the target id, so the source numbering is never
        ' carried across.
        Sabit(Index_Bul(Sabit, "a_id")).S_3Veri = XsilmeId

        For XC = 0 To Xtab.Columns.Count - 1
            If Xk = "" Then
                Xk = Sabit(XC).S_1Adi
                Xt = Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            Else
                Xk = Xk & ", " & Sabit(XC).S_1Adi
                Xt = Xt & ", " & Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            End If
        Next

        Xsql = ""
        Xsql = "INSERT INTO " & Xyfrm & " ( "
        Xsql &= " " & Xk
        Xsql &= " )"
        Xsql &= " Values ( "
        Xsql &= " " & Xt
        Xsql &= " )"

        sonuc = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Xsql, True)


        If sonuc Then
            Return XsilmeId
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Tax table copy using the same steps, with one difference: a missing source row returns the
    ''' passed Id instead of 0.
    ''' </summary>
    Public Shared Function KopyalaST_OTV(ByVal Id As Long) As Long

        Dim Xtab As New DataTable
        Dim Xtabyn As New DataTable

        Dim Xsql As String = ""
        Dim Xk As String = ""
        Dim Xt As String = ""
        Dim XC As Integer = 0
        Dim XidCount As Long = 0
        Dim XidYeni As Long = 0
        Dim XsilmeId As Long = 0

        Dim sonuc As Boolean
        Dim XtWhere As String = ""
        Dim Xid As String = ""
        Dim Xkod As String = ""
        Dim Xadi As String = ""
        Dim Xtfrm As String = ""
        Dim Xyfrm As String = ""

        Xid = "a_id"
        Xkod = "a_kod"
        Xadi = "a_adi"
        XtWhere = ""

        Xtfrm = KUL.tfrm & "otv"
        Xyfrm = KUL.yfrm & "otv"

        '------------------HEDEFTE VARMI BAKILIR--------------------
        Dim Xb As String = ""
        Dim Xbk As String = ""

        Xsql = "Select * "
        Xsql &= "  From " & Xtfrm
        Xsql &= "  Where " & Xid & " = " & Id

        Xtab = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Xsql)

        ' Returning Id here means the caller gets the source id back unchanged when there is
        ' nothing to copy. Callers cannot tell this result apart from a real target id.
        If Xtab.Rows.Count = 0 Then
            Return Id
        End If

        Xsql = "Select * "
        Xsql &= "  From " & Xyfrm
        Xsql &= "  Where " & Xkod & " = N'" & Replace(eyaz.eyazdll4.NULA(Xtab, 0, Xkod), "'", "''") & "'"

        Xtabyn = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Xsql)

        If Xtabyn.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(Xtab, 0, Xadi) = eyaz.eyazdll4.NULA(Xtabyn, 0, Xadi) Then
                Return eyaz.eyazdll4.NULN(Xtabyn, 0, Xid)
            End If
        End If

        '-----------------------------------------------------------
        Dim B_SQL As String = eyaz.eyazdll4.B_SQL
        Dim T_FRM As String = eyaz.eyazdll4.KUL.tfrm
        ' MAX_OTV reads the shared connection and prefix, so they point at the target for this
        ' call only and are restored right after.
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        XsilmeId = eyaz.eyazdll4.TSAY.MAX_OTV(1)

        eyaz.eyazdll4.B_SQL = B_SQL
        eyaz.eyazdll4.KUL.tfrm = T_FRM

        Dim Sabit(0 To Xtab.Columns.Count - 1) As Bilgi_Deger
        Temizle(Sabit)

        For XC = 0 To Xtab.Columns.Count - 1
            Sabit(XC).S_1Adi = Xtab.Columns(XC).ColumnName
            Sabit(XC).S_2Tip = Xtab.Columns(XC).DataType.Name
            Sabit(XC).S_3Veri = eyaz.eyazdll4.NULA(Xtab, 0, Xtab.Columns(XC).ColumnName)
        Next

        ' a_id is the only column replaced before the insert.
        Sabit(Index_Bul(Sabit, "a_id")).S_3Veri = XsilmeId

        For XC = 0 To Xtab.Columns.Count - 1
            If Xk = "" Then
                Xk = Sabit(XC).S_1Adi
                Xt = Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            Else
                Xk = Xk & ", " & Sabit(XC).S_1Adi
                Xt = Xt & ", " & Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            End If
        Next

        Xsql = ""
        Xsql = "INSERT INTO " & Xyfrm & " ( "
        Xsql &= " " & Xk
        Xsql &= " )"
        Xsql &= " Values ( "
        Xsql &= " " & Xt
        Xsql &= " )"

        sonuc = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Xsql, True)

        If sonuc Then
            Return XsilmeId
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Currency row copy. The table name tbl_doviz has no prefix on either side, so the source and
    ''' target tables differ only by connection, XKB_SQL versus XHB_SQL.
    ''' </summary>
    Public Shared Function Kopyala_ST_Dkur(ByVal Id As Long) As Long

        Dim Xtab As New DataTable
        Dim Xtabyn As New DataTable

        Dim Xsql As String = ""
        Dim Xk As String = ""
        Dim Xt As String = ""
        Dim XC As Integer = 0
        Dim XidCount As Long = 0
        Dim XidYeni As Long = 0
        Dim XsilmeId As Long = 0

        Dim sonuc As Boolean
        Dim XtWhere As String = ""
        Dim Xid As String = ""
        Dim Xkod As String = ""
        Dim Xadi As String = ""
        Dim Xtfrm As String = ""
        Dim Xyfrm As String = ""

        Xid = "a_id"
        Xkod = "a_kod"
        Xadi = "a_adi"
        XtWhere = ""

        Xtfrm = "tbl_doviz"
        Xyfrm = "tbl_doviz"

        '------------------HEDEFTE VARMI BAKILIR--------------------
        Dim Xb As String = ""
        Dim Xbk As String = ""

        Xsql = "Select * "
        Xsql &= "  From " & Xtfrm
        Xsql &= "  Where " & Xid & " = " & Id

        Xtab = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Xsql)

        If Xtab.Rows.Count = 0 Then
            Return 0
        End If


        Xsql = "Select * "
        Xsql &= "  From " & Xyfrm
        ' The target is matched by code and then by name, like the other single-row copies.
        Xsql &= "  Where " & Xkod & " = N'" & Replace(eyaz.eyazdll4.NULA(Xtab, 0, Xkod), "'", "''") & "'"

        Xtabyn = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Xsql)

        If Xtabyn.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(Xtab, 0, Xadi) = eyaz.eyazdll4.NULA(Xtabyn, 0, Xadi) Then
                Return eyaz.eyazdll4.NULN(Xtabyn, 0, Xid)
            End If
        End If

        '-----------------------------------------------------------
        Dim B_SQL As String = eyaz.eyazdll4.B_SQL
        Dim T_FRM As String = eyaz.eyazdll4.KUL.tfrm
        eyaz.eyazdll4.B_SQL = XHB_SQL
        ' The prefix is still swapped, even though the table names here do not use it, because
        ' MAX_doviz reads the shared values.
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        XsilmeId = eyaz.eyazdll4.TSAY.MAX_doviz(1)

        eyaz.eyazdll4.B_SQL = B_SQL
        eyaz.eyazdll4.KUL.tfrm = T_FRM

        Dim Sabit(0 To Xtab.Columns.Count - 1) As Bilgi_Deger
        Temizle(Sabit)

        For XC = 0 To Xtab.Columns.Count - 1
            Sabit(XC).S_1Adi = Xtab.Columns(XC).ColumnName
            Sabit(XC).S_2Tip = Xtab.Columns(XC).DataType.Name
            Sabit(XC).S_3Veri = eyaz.eyazdll4.NULA(Xtab, 0, Xtab.Columns(XC).ColumnName)
        Next

        ' The new currency id from the target counter replaces the source a_id.
        Sabit(Index_Bul(Sabit, "a_id")).S_3Veri = XsilmeId


        For XC = 0 To Xtab.Columns.Count - 1
            If Xk = "" Then
                Xk = Sabit(XC).S_1Adi
                Xt = Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            Else
                Xk = Xk & ", " & Sabit(XC).S_1Adi
                Xt = Xt & ", " & Tip_Don(Sabit(XC).S_3Veri, Sabit(XC).S_2Tip)
            End If
        Next

        Xsql = ""
        Xsql = "INSERT INTO " & Xyfrm & " ( "
        Xsql &= " " & Xk
        Xsql &= " )"
        Xsql &= " Values ( "
        Xsql &= " " & Xt
        Xsql &= " )"


        ' The insert goes through XHB_SQL into the target tbl_doviz.
        sonuc = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Xsql, True)


        If sonuc Then
            Return XsilmeId
        Else
            Return 0
        End If

    End Function

    Partial Public Class Banka_Kopyala  'BANKA
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        Public Yeni_ID As Long = 0
        ''' <summary>
        ''' Source value that Init copies into the shared XKB_SQL, which every source read in this
        ''' file passes to SQL_TABLO.
        ''' </summary>
        Public KB_SQL As String = ""
        ''' <summary>
        ''' Target value that Init copies into the shared XHB_SQL, which is used for every lookup,
        ''' MAX query and insert.
        ''' </summary>
        Public HB_SQL As String = ""


        ''' <summary>
        ''' Must run before any copy function, because those functions read only the shared XKB_SQL
        ''' and XHB_SQL. The strings are assigned at call time, so changing KB_SQL or HB_SQL
        ''' afterwards needs another Init.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

    End Class

End Class
