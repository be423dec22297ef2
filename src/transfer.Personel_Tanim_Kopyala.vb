' Copies definition rows from source tables, named with the KUL.tfrm prefix and read through
' XKB_SQL, into target tables named with the KUL.yfrm prefix and written through XHB_SQL. Each
' Kopyala_ method reads one source row and looks in the target for a row with the same a_kod
' (a_adi for stoktur). It then takes a new a_id from a TSAY MAX_ call and inserts every column
' unchanged except a_id. For that MAX_ call, the shared eyazdll4.B_SQL and KUL.tfrm are pointed at
' the target and put back straight after, so the saving and restoring must stay paired.
' SERI_LOT_KOPYALA instead copies several child rows, re-parenting them and remapping stock ids
' through a grid.
Partial Public Class transfer


    ''' <summary>
    ''' Copies every stokparti row with the given a_tur and a_id into the target table. Each copy is
    ''' re-parented to YID and has its stock id remapped through the sid/sidnew columns of KK. It
    ''' returns False when any insert fails, and True otherwise, also when there is no row to copy.
    ''' </summary>
    Public Shared Function SERI_LOT_KOPYALA(ByVal Tur As Int64, ByVal ID As Int64, ByVal YID As Int64, ByRef KK As DataGridView) As Boolean
        Dim T1, T2, Sql As String
        Dim TX As DataTable = New DataTable()
        Dim i As Integer
        Dim Alanlar, Degerler As String
        Alanlar = ""
        Degerler = ""
        Dim sonc, tk As Int64
        Dim sto As String
        Dim Sonuc As Boolean = True
        sonc = 0
        tk = 0
        sto = ""

        ' The same table suffix with two prefixes: rows are read from T1 on XKB_SQL and written to
        ' T2 on XHB_SQL.
        T1 = eyaz.eyazdll4.KUL.tfrm + "stokparti"
        T2 = eyaz.eyazdll4.KUL.yfrm + "stokparti"


        Sql = "Select * "
        Sql = Sql & "  From " & T1
        ' Tur and ID are Int64, so they are concatenated as plain numbers with no quoting.
        Sql = Sql & "  Where a_tur = " & Tur & " and a_id = " & ID
        TX = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Sql, "tablo", False, False, False)
        If TX.Rows.Count = 0 Then

        End If

        ' DG has one slot per selected column, in select order, and is reused for every row. With
        ' zero rows the loop body never runs, so nothing is inserted and Sonuc stays True.
        Dim DG(TX.Columns.Count - 1) As Bilgi_Deger
        For sonc = 0 To TX.Rows.Count - 1
            Call Temizle(DG)
            For i = 0 To TX.Columns.Count - 1
                DG(i).S_1Adi = TX.Columns(i).ColumnName
                DG(i).S_2Tip = TX.Columns(i).DataType.Name
                ' Every column is copied as read, so the insert mirrors the source row apart from
                ' the two overrides below.
                DG(i).S_3Veri = eyaz.eyazdll4.NULA(TX, sonc, TX.Columns(i).ColumnName)
            Next
            ' Points the copy at the new parent YID instead of the source a_id.
            DG(Index_Bul(DG, "a_id")).S_3Veri = YID
            ' sto keeps the original stock id. If no grid row matches, that original id is
            ' inserted unchanged.
            sto = DG(Index_Bul(DG, "a_stok_id")).S_3Veri

            ' Linear scan of KK that stops at the first row whose sid equals sto. For example,
            ' a_stok_id 15 with a grid row sid 15 / sidnew 42 is inserted as 42.
            For tk = 0 To KK.Rows.Count - 1
                If eyaz.eyazdll4.NULA(KK, tk, "sid") = sto Then
                    DG(Index_Bul(DG, "a_stok_id")).S_3Veri = eyaz.eyazdll4.NULA(KK, tk, "sidnew")
                    Exit For
                End If
            Next

            Alanlar = ""
            Degerler = ""
            ' Builds the column list and value list in the same order, so the Nth name pairs with
            ' the Nth value. For example, columns a_id, a_kod give "a_id, a_kod", and the values
            ' are formatted by Tip_Don from each column's .NET type name such as Int64 or String.
            For i = 0 To TX.Columns.Count - 1
                If Alanlar = "" Then
                    Alanlar = DG(i).S_1Adi
                    Degerler = Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
                Else
                    Alanlar = Alanlar & ", " & DG(i).S_1Adi
                    Degerler = Degerler & ", " & Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
                End If
            Next
            Sql = ""
            Sql = "INSERT INTO " & T2 & " ( "
            Sql = Sql & " " & Alanlar
            Sql = Sql & " )"
            Sql = Sql & " Values ( "
            Sql = Sql & " " & Degerler
            Sql = Sql & " )"
            ' A failed insert only clears Sonuc. The loop goes on, so later rows are still
            ' attempted and the earlier rows stay inserted.
            If Not eyaz.eyazdll4.SQL_KOS(XHB_SQL, Sql, True) Then
                Sonuc = False
            End If

        Next

        Return Sonuc
    End Function
    ''' <summary>
    ''' Copies one ozelguntan row by a_id. It returns True only when a new target row was inserted.
    ''' </summary>
    Public Shared Function Kopyala_OzelGun(ByVal Id As Long) As Boolean

        Dim TK1, TH1 As New DataTable
        Dim T1, T2, Sql, T3, Alanlar, Degerler As String
        Dim i As Integer

        Dim sonc, tk As Int64
        Dim S As Boolean
        Dim sto, Tam, Sube, Kodalan, Adalan As String


        Tam = ""
        Kodalan = "a_id"
        Adalan = "a_kod"
        Dim Adi = "a_adi"
        Sube = ""

        T1 = eyaz.eyazdll4.KUL.tfrm + "ozelguntan"
        T2 = eyaz.eyazdll4.KUL.yfrm + "ozelguntan"
        Dim BB1, BB2 As String
        BB1 = ""
        BB2 = ""

        Sql = "Select * "
        Sql = Sql & "  From " & T1
        Sql = Sql & "  Where " & Kodalan & " = " & Id
        TK1 = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Sql, "tablo", False, False, False)
        ' No source row with this a_id means there is nothing to copy.
        If TK1.Rows.Count = 0 Then
            Return False
        End If

        Sql = "Select * "
        Sql = Sql & "  From " & T2
        ' The target is matched on the source a_kod, read as text with single quotes doubled. For
        ' example, A'1 becomes N'A''1'.
        Sql = Sql & "  Where " & Adalan & " = N'" & Replace(eyaz.eyazdll4.NULA(TK1, 0, Adalan), "'", "''") & "'"
        TH1 = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Sql, "tablo", False, False, False)
        ' Any target row with the same a_kod gives False, whatever its a_adi, so an existing code
        ' is never inserted again.
        If TH1.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(TK1, 0, "a_adi") = eyaz.eyazdll4.NULA(TH1, 0, "a_adi") Then
                Return False
            Else
                Return False
            End If
        End If

        ' Saves the shared connection and prefix, then swaps them so MAX_OZELGUN runs against the
        ' target table. Restoring them straight afterwards keeps later reads on the source side.
        BB1 = eyaz.eyazdll4.B_SQL
        BB2 = eyaz.eyazdll4.KUL.tfrm
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        tk = eyaz.eyazdll4.TSAY.MAX_OZELGUN(1)
        eyaz.eyazdll4.B_SQL = BB1
        eyaz.eyazdll4.KUL.tfrm = BB2


        Dim DG(TK1.Columns.Count - 1) As Bilgi_Deger
        Call Temizle(DG)
        For i = 0 To TK1.Columns.Count - 1
            DG(i).S_1Adi = TK1.Columns(i).ColumnName
            DG(i).S_2Tip = TK1.Columns(i).DataType.Name
            DG(i).S_3Veri = eyaz.eyazdll4.NULA(TK1, 0, TK1.Columns(i).ColumnName)
        Next
        ' Only a_id is replaced by tk. a_kod, a_adi and every other column keep their source
        ' values.
        DG(Index_Bul(DG, "a_id")).S_3Veri = tk

        Alanlar = ""
        Degerler = ""
        For i = 0 To TK1.Columns.Count - 1
            If Alanlar = "" Then
                Alanlar = DG(i).S_1Adi
                Degerler = Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            Else
                Alanlar = Alanlar & ", " & DG(i).S_1Adi
                Degerler = Degerler & ", " & Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            End If
        Next
        Sql = ""
        Sql = "INSERT INTO " & T2 & " ( "
        Sql = Sql & " " & Alanlar
        Sql = Sql & " )"
        Sql = Sql & " Values ( "
        Sql = Sql & " " & Degerler
        Sql = Sql & " )"
        ' S is the SQL_KOS result, and both branches return it unchanged.
        S = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Sql, True)
        If S Then
            Return S
        Else
            Return S
        End If

    End Function

    ''' <summary>
    ''' Copies one bolum row by a_id and returns the target a_id to use. That is either an existing
    ''' matching row's a_id or the newly inserted one, and 0 when the source row is missing or the
    ''' insert fails.
    ''' </summary>
    Public Shared Function Kopyala_Bolum(ByVal Id As Long) As Long

        Dim TK1, TH1 As New DataTable
        Dim T1, T2, Sql, T3, Alanlar, Degerler As String
        Dim i As Integer

        Dim sonc, tk As Int64
        Dim S As Boolean
        Dim sto, Tam, Sube, Kodalan, Adalan As String


        Tam = ""
        Kodalan = "a_id"
        Adalan = "a_kod"
        Dim Adi = "a_adi"
        Sube = ""

        T1 = eyaz.eyazdll4.KUL.tfrm + "bolum"
        T2 = eyaz.eyazdll4.KUL.yfrm + "bolum"
        Dim BB1, BB2 As String
        BB1 = ""
        BB2 = ""

        Sql = "Select * "
        Sql = Sql & "  From " & T1
        Sql = Sql & "  Where " & Kodalan & " = " & Id
        TK1 = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Sql, "tablo", False, False, False)
        If TK1.Rows.Count = 0 Then
            ' 0 means "no target id" to the caller.
            Return 0
        End If

        Sql = "Select * "
        Sql = Sql & "  From " & T2
        Sql = Sql & "  Where " & Adalan & " = N'" & Replace(eyaz.eyazdll4.NULA(TK1, 0, Adalan), "'", "''") & "'"
        TH1 = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Sql, "tablo", False, False, False)
        ' A target row with the same a_kod is reused only if its a_adi is equal too, and its a_id
        ' comes back through NULN. If the code matches but the name differs, execution falls
        ' through and a second row with that a_kod is inserted under a new id.
        If TH1.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(TK1, 0, "a_adi") = eyaz.eyazdll4.NULA(TH1, 0, "a_adi") Then
                Return eyaz.eyazdll4.NULN(TH1, 0, Kodalan)
            End If
        End If

        ' Same temporary swap of B_SQL and KUL.tfrm as the other copies, here for MAX_Bolum.
        BB1 = eyaz.eyazdll4.B_SQL
        BB2 = eyaz.eyazdll4.KUL.tfrm
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        tk = eyaz.eyazdll4.TSAY.MAX_Bolum(1)
        eyaz.eyazdll4.B_SQL = BB1
        eyaz.eyazdll4.KUL.tfrm = BB2


        Dim DG(TK1.Columns.Count - 1) As Bilgi_Deger
        Call Temizle(DG)
        For i = 0 To TK1.Columns.Count - 1
            DG(i).S_1Adi = TK1.Columns(i).ColumnName
            DG(i).S_2Tip = TK1.Columns(i).DataType.Name
            DG(i).S_3Veri = eyaz.eyazdll4.NULA(TK1, 0, TK1.Columns(i).ColumnName)
        Next
        ' tk becomes the new row's a_id. It is also the value returned on success, so the caller
        ' can use it as a foreign key.
        DG(Index_Bul(DG, "a_id")).S_3Veri = tk

        Alanlar = ""
        Degerler = ""
        For i = 0 To TK1.Columns.Count - 1
            If Alanlar = "" Then
                Alanlar = DG(i).S_1Adi
                Degerler = Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            Else
                Alanlar = Alanlar & ", " & DG(i).S_1Adi
                Degerler = Degerler & ", " & Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            End If
        Next
        Sql = ""
        Sql = "INSERT INTO " & T2 & " ( "
        Sql = Sql & " " & Alanlar
        Sql = Sql & " )"
        Sql = Sql & " Values ( "
        Sql = Sql & " " & Degerler
        Sql = Sql & " )"
        ' Returns tk only when SQL_KOS reports success. Otherwise it returns 0, even though tk was
        ' already computed.
        S = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Sql, True)
        If S Then
            Return tk
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Same flow as Kopyala_Bolum for the meslek table: the existing a_id on an a_kod plus a_adi
    ''' match, a new a_id after a successful insert, and 0 otherwise.
    ''' </summary>
    Public Shared Function Kopyala_Meslek(ByVal Id As Long) As Long

        Dim TK1, TH1 As New DataTable
        Dim T1, T2, Sql, T3, Alanlar, Degerler As String
        Dim i As Integer

        Dim sonc, tk As Int64
        Dim S As Boolean
        Dim sto, Tam, Sube, Kodalan, Adalan As String


        Tam = ""
        Kodalan = "a_id"
        Adalan = "a_kod"
        Dim Adi = "a_adi"
        Sube = ""

        T1 = eyaz.eyazdll4.KUL.tfrm + "meslek"
        T2 = eyaz.eyazdll4.KUL.yfrm + "meslek"
        Dim BB1, BB2 As String
        BB1 = ""
        BB2 = ""

        Sql = "Select * "
        Sql = Sql & "  From " & T1
        Sql = Sql & "  Where " & Kodalan & " = " & Id
        TK1 = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Sql, "tablo", False, False, False)
        If TK1.Rows.Count = 0 Then
            Return 0
        End If

        Sql = "Select * "
        Sql = Sql & "  From " & T2
        ' Only the first target row is compared, so if several target rows share the a_kod, only
        ' the first one's a_adi decides reuse.
        Sql = Sql & "  Where " & Adalan & " = N'" & Replace(eyaz.eyazdll4.NULA(TK1, 0, Adalan), "'", "''") & "'"
        TH1 = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Sql, "tablo", False, False, False)
        If TH1.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(TK1, 0, "a_adi") = eyaz.eyazdll4.NULA(TH1, 0, "a_adi") Then
                Return eyaz.eyazdll4.NULN(TH1, 0, Kodalan)
            End If
        End If

        BB1 = eyaz.eyazdll4.B_SQL
        BB2 = eyaz.eyazdll4.KUL.tfrm
        ' MAX_Meslek is called while B_SQL and KUL.tfrm point at the target, and both are restored
        ' before the row is built.
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        tk = eyaz.eyazdll4.TSAY.MAX_Meslek(1)
        eyaz.eyazdll4.B_SQL = BB1
        eyaz.eyazdll4.KUL.tfrm = BB2


        Dim DG(TK1.Columns.Count - 1) As Bilgi_Deger
        Call Temizle(DG)
        For i = 0 To TK1.Columns.Count - 1
            DG(i).S_1Adi = TK1.Columns(i).ColumnName
            DG(i).S_2Tip = TK1.Columns(i).DataType.Name
            DG(i).S_3Veri = eyaz.eyazdll4.NULA(TK1, 0, TK1.Columns(i).ColumnName)
        Next
        ' Every other column, including a_kod and a_adi, is copied from the source as read.
        DG(Index_Bul(DG, "a_id")).S_3Veri = tk

        Alanlar = ""
        Degerler = ""
        For i = 0 To TK1.Columns.Count - 1
            If Alanlar = "" Then
                Alanlar = DG(i).S_1Adi
                Degerler = Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            Else
                Alanlar = Alanlar & ", " & DG(i).S_1Adi
                Degerler = Degerler & ", " & Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            End If
        Next
        Sql = ""
        Sql = "INSERT INTO " & T2 & " ( "
        Sql = Sql & " " & Alanlar
        Sql = Sql & " )"
        Sql = Sql & " Values ( "
        Sql = Sql & " " & Degerler
        Sql = Sql & " )"
        ' A failed insert returns 0, the same value as a missing source row, so the caller cannot
        ' tell the two apart.
        S = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Sql, True)
        If S Then
            Return tk
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Same flow for the gorev table, returning the target a_id to use, or 0.
    ''' </summary>
    Public Shared Function Kopyala_Gorev(ByVal Id As Long) As Long

        Dim TK1, TH1 As New DataTable
        Dim T1, T2, Sql, T3, Alanlar, Degerler As String
        Dim i As Integer

        Dim sonc, tk As Int64
        Dim S As Boolean
        Dim sto, Tam, Sube, Kodalan, Adalan As String


        Tam = ""
        Kodalan = "a_id"
        Adalan = "a_kod"
        Dim Adi = "a_adi"
        Sube = ""

        T1 = eyaz.eyazdll4.KUL.tfrm + "gorev"
        T2 = eyaz.eyazdll4.KUL.yfrm + "gorev"
        Dim BB1, BB2 As String
        BB1 = ""
        BB2 = ""

        Sql = "Select * "
        Sql = Sql & "  From " & T1
        Sql = Sql & "  Where " & Kodalan & " = " & Id
        TK1 = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Sql, "tablo", False, False, False)
        If TK1.Rows.Count = 0 Then
            Return 0
        End If

        Sql = "Select * "
        Sql = Sql & "  From " & T2
        Sql = Sql & "  Where " & Adalan & " = N'" & Replace(eyaz.eyazdll4.NULA(TK1, 0, Adalan), "'", "''") & "'"
        ' The duplicate check runs before any id is taken, so a reused row never consumes a
        ' MAX_Gorev value.
        TH1 = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Sql, "tablo", False, False, False)
        If TH1.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(TK1, 0, "a_adi") = eyaz.eyazdll4.NULA(TH1, 0, "a_adi") Then
                Return eyaz.eyazdll4.NULN(TH1, 0, Kodalan)
            End If
        End If

        BB1 = eyaz.eyazdll4.B_SQL
        BB2 = eyaz.eyazdll4.KUL.tfrm
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        ' tk is taken from the target side while the shared settings are swapped.
        tk = eyaz.eyazdll4.TSAY.MAX_Gorev(1)
        eyaz.eyazdll4.B_SQL = BB1
        eyaz.eyazdll4.KUL.tfrm = BB2


        Dim DG(TK1.Columns.Count - 1) As Bilgi_Deger
        Call Temizle(DG)
        For i = 0 To TK1.Columns.Count - 1
            DG(i).S_1Adi = TK1.Columns(i).ColumnName
            DG(i).S_2Tip = TK1.Columns(i).DataType.Name
            DG(i).S_3Veri = eyaz.eyazdll4.NULA(TK1, 0, TK1.Columns(i).ColumnName)
        Next
        ' The source a_id is dropped. Only tk identifies the copy in the target.
        DG(Index_Bul(DG, "a_id")).S_3Veri = tk

        Alanlar = ""
        Degerler = ""
        For i = 0 To TK1.Columns.Count - 1
            If Alanlar = "" Then
                Alanlar = DG(i).S_1Adi
                Degerler = Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            Else
                Alanlar = Alanlar & ", " & DG(i).S_1Adi
                Degerler = Degerler & ", " & Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            End If
        Next
        Sql = ""
        Sql = "INSERT INTO " & T2 & " ( "
        Sql = Sql & " " & Alanlar
        Sql = Sql & " )"
        Sql = Sql & " Values ( "
        Sql = Sql & " " & Degerler
        Sql = Sql & " )"
        ' tk on success and 0 on failure.
        S = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Sql, True)
        If S Then
            Return tk
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Same flow for the psablon table, returning the target a_id to use, or 0.
    ''' </summary>
    Public Shared Function Kopyala_Puantaj(ByVal Id As Long) As Long

        Dim TK1, TH1 As New DataTable
        Dim T1, T2, Sql, T3, Alanlar, Degerler As String
        Dim i As Integer

        Dim sonc, tk As Int64
        Dim S As Boolean
        Dim sto, Tam, Sube, Kodalan, Adalan As String


        Tam = ""
        Kodalan = "a_id"
        Adalan = "a_kod"
        Dim Adi = "a_adi"
        Sube = ""

        T1 = eyaz.eyazdll4.KUL.tfrm + "psablon"
        T2 = eyaz.eyazdll4.KUL.yfrm + "psablon"
        Dim BB1, BB2 As String
        BB1 = ""
        BB2 = ""

        Sql = "Select * "
        Sql = Sql & "  From " & T1
        Sql = Sql & "  Where " & Kodalan & " = " & Id
        TK1 = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Sql, "tablo", False, False, False)
        If TK1.Rows.Count = 0 Then
            Return 0
        End If

        Sql = "Select * "
        Sql = Sql & "  From " & T2
        Sql = Sql & "  Where " & Adalan & " = N'" & Replace(eyaz.eyazdll4.NULA(TK1, 0, Adalan), "'", "''") & "'"
        ' The match uses the source a_kod, so the id returned on reuse can differ from the source
        ' a_id passed in.
        TH1 = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Sql, "tablo", False, False, False)
        If TH1.Rows.Count > 0 Then
            If eyaz.eyazdll4.NULA(TK1, 0, "a_adi") = eyaz.eyazdll4.NULA(TH1, 0, "a_adi") Then
                Return eyaz.eyazdll4.NULN(TH1, 0, Kodalan)
            End If
        End If

        BB1 = eyaz.eyazdll4.B_SQL
        BB2 = eyaz.eyazdll4.KUL.tfrm
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        ' The next id comes from MAX_psablon with the swapped connection and prefix.
        tk = eyaz.eyazdll4.TSAY.MAX_psablon(1)
        eyaz.eyazdll4.B_SQL = BB1
        eyaz.eyazdll4.KUL.tfrm = BB2


        Dim DG(TK1.Columns.Count - 1) As Bilgi_Deger
        Call Temizle(DG)
        For i = 0 To TK1.Columns.Count - 1
            DG(i).S_1Adi = TK1.Columns(i).ColumnName
            DG(i).S_2Tip = TK1.Columns(i).DataType.Name
            DG(i).S_3Veri = eyaz.eyazdll4.NULA(TK1, 0, TK1.Columns(i).ColumnName)
        Next
        ' tk replaces a_id before the column and value lists are built, so the INSERT carries the
        ' new id.
        DG(Index_Bul(DG, "a_id")).S_3Veri = tk

        Alanlar = ""
        Degerler = ""
        For i = 0 To TK1.Columns.Count - 1
            If Alanlar = "" Then
                Alanlar = DG(i).S_1Adi
                Degerler = Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            Else
                Alanlar = Alanlar & ", " & DG(i).S_1Adi
                Degerler = Degerler & ", " & Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            End If
        Next
        Sql = ""
        Sql = "INSERT INTO " & T2 & " ( "
        Sql = Sql & " " & Alanlar
        Sql = Sql & " )"
        Sql = Sql & " Values ( "
        Sql = Sql & " " & Degerler
        Sql = Sql & " )"
        ' Returns tk when the insert succeeds, and 0 otherwise.
        S = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Sql, True)
        If S Then
            Return tk
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Copies a stoktur row found by its a_adi text Grp rather than by id. It returns the target
    ''' a_id: existing, new, or 0.
    ''' </summary>
    Public Shared Function Kopyala_STGrup1(ByVal Grp As String) As Long

        Dim TK1, TH1 As New DataTable
        Dim T1, T2, Sql, T3, Alanlar, Degerler As String
        Dim i As Integer

        Dim sonc, tk As Int64
        Dim S As Boolean
        Dim sto, Tam, Sube, Kodalan, Adalan As String


        Tam = ""
        Kodalan = "a_id"
        Adalan = "a_kod"
        Dim Adi = "a_adi"
        Sube = ""

        T1 = eyaz.eyazdll4.KUL.tfrm + "stoktur"
        T2 = eyaz.eyazdll4.KUL.yfrm + "stoktur"
        Dim BB1, BB2 As String
        BB1 = ""
        BB2 = ""

        Sql = "Select * "
        Sql = Sql & "  From " & T1
        ' Grp is quoted with single quotes doubled. If several source rows share the name, only
        ' the first one read is copied.
        Sql = Sql & "  Where " & Adi & " = N'" & Replace(Grp, "'", "''") & "'"
        TK1 = eyaz.eyazdll4.SQL_TABLO(XKB_SQL, Sql, "tablo", False, False, False)
        If TK1.Rows.Count = 0 Then
            Return 0
        End If

        Sql = "Select * "
        Sql = Sql & "  From " & T2
        ' The target is searched by the same a_adi value, not by a_kod as in the other copies.
        Sql = Sql & "  Where " & Adi & " = N'" & Replace(eyaz.eyazdll4.NULA(TK1, 0, Adi), "'", "''") & "'"
        TH1 = eyaz.eyazdll4.SQL_TABLO(XHB_SQL, Sql, "tablo", False, False, False)
        If TH1.Rows.Count > 0 Then
            ' Compares the a_adi read from both rows. When they are equal, the existing target
            ' a_id is returned and nothing is inserted.
            If eyaz.eyazdll4.NULA(TK1, 0, "a_adi") = eyaz.eyazdll4.NULA(TH1, 0, "a_adi") Then
                Return eyaz.eyazdll4.NULN(TH1, 0, Kodalan)
            End If
        End If

        BB1 = eyaz.eyazdll4.B_SQL
        BB2 = eyaz.eyazdll4.KUL.tfrm
        eyaz.eyazdll4.B_SQL = XHB_SQL
        eyaz.eyazdll4.KUL.tfrm = eyaz.eyazdll4.KUL.yfrm
        ' MAX_stoktur runs against the target while the shared settings are swapped.
        tk = eyaz.eyazdll4.TSAY.MAX_stoktur(1)
        eyaz.eyazdll4.B_SQL = BB1
        eyaz.eyazdll4.KUL.tfrm = BB2


        Dim DG(TK1.Columns.Count - 1) As Bilgi_Deger
        Call Temizle(DG)
        For i = 0 To TK1.Columns.Count - 1
            DG(i).S_1Adi = TK1.Columns(i).ColumnName
            DG(i).S_2Tip = TK1.Columns(i).DataType.Name
            DG(i).S_3Veri = eyaz.eyazdll4.NULA(TK1, 0, TK1.Columns(i).ColumnName)
        Next
        ' The new row keeps the source a_adi, so a later call with the same Grp finds this row in
        ' the target.
        DG(Index_Bul(DG, "a_id")).S_3Veri = tk

        Alanlar = ""
        Degerler = ""
        For i = 0 To TK1.Columns.Count - 1
            If Alanlar = "" Then
                Alanlar = DG(i).S_1Adi
                Degerler = Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            Else
                Alanlar = Alanlar & ", " & DG(i).S_1Adi
                Degerler = Degerler & ", " & Tip_Don(DG(i).S_3Veri, DG(i).S_2Tip)
            End If
        Next
        Sql = ""
        Sql = "INSERT INTO " & T2 & " ( "
        Sql = Sql & " " & Alanlar
        Sql = Sql & " )"
        Sql = Sql & " Values ( "
        Sql = Sql & " " & Degerler
        Sql = Sql & " )"
        ' Returns tk on a successful insert and 0 on failure.
        S = eyaz.eyazdll4.SQL_KOS(XHB_SQL, Sql, True)
        If S Then
            Return tk
        Else
            Return 0
        End If

    End Function

End Class
