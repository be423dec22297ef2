' Edits the stored filter criteria of one report, held as rows of TBL_FR_RAPKR keyed by a_id =
' RAPOR_ID and ordered by a_sira. On load the form builds the report's query, and SQL_Parse pulls
' likely table names from its FROM section and probes each one to list its qualified columns and
' their .NET type names. Those columns feed ComboBox4, used when adding a row, and CB1, used in
' the GroupBox1 editor. Criteria are added with Button3, edited after a double click and saved
' with SimpleButton1, and deleted with Button5. YERLESIM and SEKIL show the value inputs that
' match the chosen type and operator. RAPOR_ID must be set before the form loads, because Load and
' every insert, update and delete filter on it.
Imports eyaz
Imports eyaz.eyazdll4
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Public Class Fr_Kriter
    ''' <summary>
    ''' Report key stored in a_id; every query here filters on it, so it has to be assigned before
    ''' Load runs.
    ''' </summary>
    Public RAPOR_ID As Long
    Public SWS As Boolean = False

    ''' <summary>
    ''' Fills ComboBox1 with the distinct tokens of the FROM section that survive the filters below,
    ''' then runs SELECT TOP 1 * against each one and fills ComboBox4 and CB1 with "table.column"
    ''' names whose value is the column's .NET type name. Example: "SELECT a FROM T1 INNER JOIN T2
    ''' ON T1.x = T2.y WHERE z=1" is reduced to "T1 INNER JOIN T2 ON T1.x = T2.y". The keywords and
    ''' dotted or '=' tokens are dropped, which leaves T1 and T2.
    ''' </summary>
    Public Sub SQL_Parse(SQL As String)

        Dim L_SQL As String = ""
        Dim S_SQL As String = ""
        Dim K_SQL As String = ""
        Dim A As String = ""
        Dim Sw As Boolean = False
        Dim Sw1 As Boolean = False
        Dim EB As Integer = 0
        Dim EF As Integer = 0
        Dim EF1 As Integer = 0
        Dim EF2 As Integer = 0
        Dim EF3 As Integer = 0
        Dim EF4 As Integer = 0
        Dim EF5 As Integer = 0
        Dim ES As Integer = 0
        Dim ESTR As String = ""
        Dim DT As New DataTable
        Dim DTC As New DataTable
        Dim DTCT As New DataTable

        ' Cleared so repeated calls do not carry over table names from an earlier parse.
        ComboBox1.Items.Clear()

        L_SQL = SQL
        S_SQL = L_SQL
        ' Keyword positions are searched in the lowercased copy but cut from K_SQL, which keeps
        ' the original casing. LCase leaves the length unchanged, so the positions still line up.
        L_SQL = LCase(L_SQL)

        ' InStr returns the first occurrence, so a keyword that appears inside an identifier or a
        ' subquery is matched there too. A result of 0 means the keyword is absent and that cut is
        ' skipped.
        EB = InStr(L_SQL, "from")
        EF1 = InStr(L_SQL, "where")
        EF2 = InStr(L_SQL, "group by")
        EF3 = InStr(L_SQL, "having")
        EF4 = InStr(L_SQL, "order by")
        K_SQL = S_SQL

        ' The cuts run from the last clause to the first, and each keeps only the text before the
        ' keyword. If a keyword lies beyond the text already kept, Mid simply returns the whole
        ' string, so the net result is everything before the earliest of WHERE, GROUP BY, HAVING
        ' or ORDER BY.
        If EF4 <> 0 Then K_SQL = Trim(Mid(K_SQL, 1, EF4 - 1))
        If EF3 <> 0 Then K_SQL = Trim(Mid(K_SQL, 1, EF3 - 1))
        If EF2 <> 0 Then K_SQL = Trim(Mid(K_SQL, 1, EF2 - 1))
        If EF1 <> 0 Then K_SQL = Trim(Mid(K_SQL, 1, EF1 - 1))
        ' Skips the four letters of "from" and keeps the rest, leaving only the table and join
        ' list.
        If EB <> 0 Then K_SQL = Trim(Mid(K_SQL, EB + 4, Len(K_SQL)))

        A = ""

        ' Line breaks and tabs are turned into spaces, so the scan below only has to split on a
        ' single space character.
        K_SQL = K_SQL.Replace(Chr(13), " ").Replace(Chr(10), " ").Replace(Chr(9), " ")

        ' Builds one token at a time and evaluates it each time a space is reached. Runs of spaces
        ' produce empty tokens, which are rejected by the A = "" test.
        For ES = 1 To Len(K_SQL)

            If Mid(K_SQL, ES, 1) <> " " Then
                A = A & Mid(K_SQL, ES, 1)
            Else
                A = Trim(A)
                A = A.Replace(Chr(10), "")
                A = A.Replace(Chr(13), "")
                A = A.Replace(Chr(9), " ")

                ' Rejects tokens that cannot be a bare table name: column references with a dot,
                ' comparisons, separators, quoted text and anything with parentheses such as
                ' subqueries or function calls.
                If A = "" Then Sw = True
                If InStr(A, ".") <> 0 Then Sw = True
                If InStr(A, "=") <> 0 Then Sw = True
                If InStr(A, ",") <> 0 Then Sw = True
                If InStr(A, ";") <> 0 Then Sw = True
                If InStr(A, "&") <> 0 Then Sw = True
                If InStr(A, "%") <> 0 Then Sw = True
                If InStr(A, "'") <> 0 Then Sw = True
                If InStr(A, "(") <> 0 Then Sw = True
                If InStr(A, ")") <> 0 Then Sw = True

                ' Join and clause keywords are compared case-insensitively through UCase. Aliases
                ' are not recognised, so they pass as table names and are probed like tables.
                If UCase(A) = "SELECT" Then Sw = True
                If UCase(A) = "FROM" Then Sw = True
                If UCase(A) = "WHERE" Then Sw = True
                If UCase(A) = "GROUP" Then Sw = True
                If UCase(A) = "HAVING" Then Sw = True
                If UCase(A) = "AND" Then Sw = True
                If UCase(A) = "AS" Then Sw = True
                If UCase(A) = "OR" Then Sw = True
                If UCase(A) = "ON" Then Sw = True
                If UCase(A) = "BY" Then Sw = True

                If UCase(A) = "LEFT" Then Sw = True
                If UCase(A) = "OUTER" Then Sw = True
                If UCase(A) = "RIGHT" Then Sw = True
                If UCase(A) = "CROSS" Then Sw = True
                If UCase(A) = "JOIN" Then Sw = True
                If UCase(A) = "INNER" Then Sw = True

                If Sw = False Then
                    Sw1 = False
                    Try
                        ' Checks for duplicates by selecting each existing item and comparing its
                        ' Text. The comparison is case-sensitive, so "T1" and "t1" both get added.
                        For EF5 = 0 To ComboBox1.Items.Count - 1
                            ComboBox1.SelectedIndex = EF5
                            If ComboBox1.Text = A Then Sw1 = True

                        Next
                    Catch ex As Exception

                    End Try

                    If Sw1 = False Then ComboBox1.Items.Add(A)

                End If

                ' The reject flag and the token buffer are reset after every space, so each token
                ' is judged on its own.
                Sw = False
                A = ""

            End If

        Next ES

        ' The last token has no trailing space to trigger the check inside the loop, so it is
        ' evaluated here with the same rules.
        A = Trim(A)
        A = A.Replace(Chr(10), "")
        A = A.Replace(Chr(13), "")
        A = A.Replace(Chr(9), " ")
        If A <> "" Then
            If A = "" Then Sw = True
            If InStr(A, ".") <> 0 Then Sw = True
            If InStr(A, "=") <> 0 Then Sw = True
            If InStr(A, ",") <> 0 Then Sw = True
            If InStr(A, ";") <> 0 Then Sw = True
            If InStr(A, "&") <> 0 Then Sw = True
            If InStr(A, "%") <> 0 Then Sw = True
            If InStr(A, "'") <> 0 Then Sw = True
            If InStr(A, "(") <> 0 Then Sw = True
            If InStr(A, ")") <> 0 Then Sw = True

            If UCase(A) = "SELECT" Then Sw = True
            If UCase(A) = "FROM" Then Sw = True
            If UCase(A) = "WHERE" Then Sw = True
            If UCase(A) = "GROUP" Then Sw = True
            If UCase(A) = "HAVING" Then Sw = True
            If UCase(A) = "AND" Then Sw = True
            If UCase(A) = "AS" Then Sw = True
            If UCase(A) = "OR" Then Sw = True
            If UCase(A) = "ON" Then Sw = True
            If UCase(A) = "BY" Then Sw = True

            If UCase(A) = "LEFT" Then Sw = True
            If UCase(A) = "OUTER" Then Sw = True
            If UCase(A) = "RIGHT" Then Sw = True
            If UCase(A) = "CROSS" Then Sw = True
            If UCase(A) = "JOIN" Then Sw = True
            If UCase(A) = "INNER" Then Sw = True

            If Sw = False Then
                Sw1 = False
                Try
                    For EF5 = 0 To ComboBox1.Items.Count - 1
                        ComboBox1.SelectedIndex = EF5
                        If ComboBox1.Text = A Then Sw1 = True

                    Next
                Catch ex As Exception

                End Try

                If Sw1 = False Then ComboBox1.Items.Add(A)

            End If
        End If
        ' DTC and DTCT hold identical rows, and each one is bound to a different combo. Separate
        ' tables keep ComboBox4 and CB1 from sharing one currency position, which would make
        ' selecting in one move the other.
        DTC.Columns.Add("a_adi", GetType(System.String))
        DTC.Columns.Add("a_tur", GetType(System.String))

        DTCT.Columns.Add("a_adi", GetType(System.String))
        DTCT.Columns.Add("a_tur", GetType(System.String))

        ' A token that is not a queryable table, such as an alias, makes SQL_TABLO fail. The empty
        ' Catch then skips it, so it contributes no columns.
        For ES = 0 To ComboBox1.Items.Count - 1
            ComboBox1.SelectedIndex = ES
            Try
                ESTR = ""
                ESTR = "SELECT TOP 1 * "
                ESTR = ESTR & " FROM " & ComboBox1.Text
                DT = SQL_TABLO(ESTR, "T", False, False, False)
                For EF = 0 To DT.Columns.Count - 1
                    ' Stores the type as Type.ToString, for example "System.Int32". This is the
                    ' exact text that YERLESIM, SEKIL and the save code compare against.
                    DTC.Rows.Add(ComboBox1.Text & "." & DT.Columns(EF).ColumnName, DT.Columns(EF).DataType.ToString)
                    DTCT.Rows.Add(ComboBox1.Text & "." & DT.Columns(EF).ColumnName, DT.Columns(EF).DataType.ToString)
                Next
            Catch ex As Exception

            End Try

        Next

        ' ValueMember is the type name, so ComboBox4.SelectedValue gives YERLESIM the type of the
        ' chosen column.
        ComboBox4.DisplayMember = "a_adi"
        ComboBox4.ValueMember = "a_tur"
        ComboBox4.DataSource = DTC

        CB1.DisplayMember = "a_adi"
        CB1.ValueMember = "a_tur"
        CB1.DataSource = DTCT

        ' Selecting index 0 throws when no columns were found. The Try leaves the combo empty in
        ' that case.
        Try
            ComboBox4.SelectedIndex = 0
        Catch ex As Exception

        End Try
        Try
            CB1.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Load runs the steps in a fixed order. It parses the report query to get the columns, fills
    ''' the operator and connector lists, defines the grid columns, and only then reads the saved
    ''' criteria into the grid.
    ''' </summary>
    Private Sub Fr_Kriter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim DT As New DataTable
        Dim DT1 As New DataTable
        Dim DTF As New DataTable
        Dim SQL As String = ""
        Dim L_SQL As String = ""

        ' Only a user whose KUL.KOD is 1 sees Panel2 and the delete button Button5. The same test
        ' later decides who may change a criterion's definition in the editor.
        If Val(KUL.KOD) = 1 Then
            Panel2.Visible = True
            Button5.Visible = True
        Else
            Panel2.Visible = False
            Button5.Visible = False
        End If

        ' The report's query is obtained and converted before parsing. SQL_Parse therefore sees
        ' the converted text, not the raw output of Kosul_Uret.
        SQL = Kosul_Uret(RAPOR_ID, 0)
        SQL = SQL_Donusum(SQL)
        ComboBox4.Items.Clear()
        ComboBox1.Items.Clear()
        SQL_Parse(SQL)

        ' ComboBox2 and CB3 receive the same operators in the same order. "Aralık" is added
        ' untranslated, which keeps the literal "Aralık" checks in YERLESIM and SEKIL working in
        ' every language.
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ComboBox2.Items.Add("Aralık")
        ComboBox2.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        ComboBox2.Items.Add("Büyük Eşit")
        ComboBox2.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))
        ComboBox2.Items.Add("Küçük Eşit")
        ComboBox2.Items.Add("Boş")
        ComboBox2.Items.Add("Boş Değil")
        ComboBox2.Items.Add(XL_Pasif)
        ComboBox2.SelectedIndex = 0

        CB3.Items.Clear()
        CB3.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        CB3.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        CB3.Items.Add("Aralık")
        CB3.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))
        CB3.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        CB3.Items.Add("Büyük Eşit")
        CB3.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))
        CB3.Items.Add("Küçük Eşit")
        CB3.Items.Add("Boş")
        CB3.Items.Add("Boş Değil")
        CB3.Items.Add(XL_Pasif)
        CB3.SelectedIndex = 0

        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("Ve")
        ComboBox3.Items.Add("Veya")
        ComboBox3.SelectedIndex = 0

        CB2.Items.Clear()
        CB2.Items.Add("Ve")
        CB2.Items.Add("Veya")
        CB2.SelectedIndex = 0

        ' Lookup lists bound to ilk_CB and son_CB show a_adi and return a_kod. A criterion's
        ' lookup query in a_bsql therefore needs to return columns with those names.
        ilk_CB.ValueMember = "a_kod"
        ilk_CB.DisplayMember = "a_adi"
        son_CB.ValueMember = "a_kod"
        son_CB.DisplayMember = "a_adi"

        Dim IZ As System.Drawing.Font
        Dim IZG2 As IZGARA2

        IZ = New System.Drawing.Font("Arial", 8, FontStyle.Bold)

        IZG2 = New IZGARA2
        ' Defines the nine grid columns. Their DataPropertyName-style names match the TBL_FR_RAPKR
        ' columns selected below, so DGV_Data_Yukle can fill them by name.
        IZG2.Kolon_Ekle(DGV1, "T", 0, "Sıra", "a_sira", 50, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 1, "Türü", "a_tur", 50, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 2, "Takma Adı", "a_sanal", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 3, "Alan Adı", "a_adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 4, "Koşul", "a_kos", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 5, "Değer (1)", "a_deg1", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 6, "Değer (2)", "a_deg2", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 7, "Bağlaç", "a_bag", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, IZ)
        IZG2.Kolon_Ekle(DGV1, "T", 8, "SQL", "a_bsql", 400, 1024, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, IZ)

        ' Saved column settings are applied after the columns exist and before data is loaded.
        KOLON_OKU("DGV1", DGV1, Me)

        SQL = ""
        SQL = "SELECT a_sira, a_tur, a_sanal, a_adi, a_kos, a_deg1, a_deg2, a_bag, a_bsql"
        SQL = SQL & " FROM TBL_FR_RAPKR "
        SQL = SQL & " WHERE a_id = " & RAPOR_ID & ""
        SQL = SQL & " ORDER BY a_sira"

        ' Rows come back ordered by a_sira, so grid order follows the stored sequence.
        DT = SQL_TABLO(SQL, "T", True, True, True)
        DGV_Data_Yukle(DGV1, DT)

        Dim EAT As String = ""

        ' Stored names contain the placeholders @tper@ and @tfrm@. They are replaced with the
        ' current user's KUL.tper and KUL.tfrm for display, and Button3 converts them back before
        ' inserting.
        For R As Integer = 0 To DGV1.Rows.Count - 1
            EAT = NULA(DGV1, R, "a_adi")
            EAT = EAT.Replace("@tper@", KUL.tper)
            EAT = EAT.Replace("@tfrm@", KUL.tfrm)
            DGV1.Item("a_adi", R).Value = EAT
        Next

        Lisan_Yukle("T-SET", Me)

    End Sub

    ''' <summary>
    ''' Closes the form by disposing it. Nothing unsaved is written, since each add, edit and delete
    ''' goes to the database at once.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves DGV1's current column layout under the key "DGV1".
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Tablo_Kolon_Kaydet("DGV1", DGV1, Me)
        MKUTU("Tablo Kolon Ayarları Kaydedildi", "T", "Bilgi")

    End Sub

    ''' <summary>
    ''' A right click on the same button removes the saved layout, but only after the Yes/No prompt
    ''' returns XL_Evet.
    ''' </summary>
    Private Sub Button4_MouseDown(sender As Object, e As MouseEventArgs) Handles Button4.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If MKUTU("Tablo Kolon Ayarları Silinsin mi", "EH", "Uyarı") = XL_Evet Then
                Tablo_Kolon_Sil("DGV1", DGV1, Me)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any change of column or operator re-runs YERLESIM so the visible inputs match the new type
    ''' and operator.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        YERLESIM()

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        YERLESIM()
    End Sub

    ''' <summary>
    ''' Shows the value inputs that fit the type of the column selected in ComboBox4. Text, numeric
    ''' and date inputs share positions (335,29) and (440,29), and the two hidden sets are always
    ''' turned off. The range operator "Aralık" shows two inputs 100 wide; any other operator shows
    ''' one input 200 wide.
    ''' </summary>
    Public Sub YERLESIM()
        Dim A As String = ""

        ' SelectedValue is the type name from DTC, for example "System.Decimal".
        A = ComboBox4.SelectedValue

        If A = "System.String" Then

            Tmetin1.Location = New Point(335, 29)
            Tmetin2.Location = New Point(440, 29)
            Tmetin1.Visible = True
            Tmetin2.Visible = True
            TNsayi1.Visible = False
            TNsayi2.Visible = False
            TbTarih1.Visible = False
            TbTarih2.Visible = False

            ' Only "Aralık" needs a second bound, so the second input and Label6 appear only in
            ' that case.
            If ComboBox2.Text <> "Aralık" Then
                Label5.Visible = True
                Label5.Width = 200
                Label6.Visible = False
                Tmetin1.Width = 200
                Tmetin2.Visible = False
            Else
                Label5.Visible = True
                Label5.Width = 100
                Label6.Visible = True
                Tmetin1.Width = 100
                Tmetin2.Visible = True
            End If

        ElseIf A = "System.Int32" Or A = "System.Int64" Or A = "System.Double" Or A = "System.Decimal" Or A = "System.Int16" Or A = "System.Boolean" Then
            ' Boolean columns are grouped with the numeric types and use the numeric inputs
            ' TNsayi1/TNsayi2.
            TNsayi1.Location = New Point(335, 29)
            TNsayi2.Location = New Point(440, 29)
            TNsayi1.Visible = True
            TNsayi2.Visible = True
            Tmetin1.Visible = False
            Tmetin2.Visible = False
            TbTarih1.Visible = False
            TbTarih2.Visible = False

            If ComboBox2.Text <> "Aralık" Then
                Label5.Visible = True
                Label5.Width = 200
                Label6.Visible = False
                TNsayi1.Width = 200
                TNsayi2.Visible = False
            Else
                Label5.Visible = True
                Label5.Width = 100
                Label6.Visible = True
                TNsayi1.Width = 100
                TNsayi2.Visible = True
            End If

        ElseIf A = "System.DateTime" Then
            ' Dates use the TbTarih pair at the same two positions.
            TbTarih1.Location = New Point(335, 29)
            TbTarih2.Location = New Point(440, 29)
            TbTarih1.Visible = True
            TbTarih2.Visible = True
            TNsayi1.Visible = False
            TNsayi2.Visible = False
            Tmetin1.Visible = False
            Tmetin2.Visible = False

            If ComboBox2.Text <> "Aralık" Then
                Label5.Visible = True
                Label5.Width = 200
                Label6.Visible = False
                TbTarih1.Width = 200
                TbTarih2.Visible = False
            Else
                Label5.Visible = True
                Label5.Width = 100
                Label6.Visible = True
                TbTarih1.Width = 100
                TbTarih2.Visible = True
            End If
        Else
            ' For a type outside the handled set, no input is changed and the type name is shown
            ' in a message box.
            MsgBox(A)
        End If

    End Sub

    ''' <summary>
    ''' Adds a criterion to both the grid and the database, using the next a_sira after the largest
    ''' one stored for this report.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim MAX As Long = 0
        Dim SI As Integer = 0
        Dim SQLF As String = ""

        SQL = ""
        ' The maximum is read from the table, not from the grid, so the new sequence number is
        ' based on what is saved for RAPOR_ID.
        SQL = "SELECT MAX(a_sira) As Eb "
        SQL = SQL & " FROM TBL_FR_RAPKR"
        SQL = SQL & " WHERE a_id = " & RAPOR_ID & ""

        DT = SQL_TABLO(SQL, "T", False, False, False)
        MAX = NULN(DT, 0, "Eb") + 1

        ' The new row is always the last one, so Rows.Count - 1 addresses it throughout the
        ' method.
        DGV1.Rows.Add()
        DGV1.Item("a_sira", DGV1.Rows.Count - 1).Value = MAX
        DGV1.Item("a_tur", DGV1.Rows.Count - 1).Value = ComboBox4.SelectedValue
        DGV1.Item("a_sanal", DGV1.Rows.Count - 1).Value = ""
        DGV1.Item("a_adi", DGV1.Rows.Count - 1).Value = ComboBox4.Text
        DGV1.Item("a_kos", DGV1.Rows.Count - 1).Value = ComboBox2.Text
        DGV1.Item("a_bag", DGV1.Rows.Count - 1).Value = ComboBox3.Text

        ' Values are copied only from the inputs YERLESIM left visible. A non-range operator hides
        ' the second input, so a_deg2 is not set from it.
        If Tmetin1.Visible = True Then DGV1.Item("a_deg1", DGV1.Rows.Count - 1).Value = Tmetin1.Metin.Text
        If Tmetin2.Visible = True Then DGV1.Item("a_deg2", DGV1.Rows.Count - 1).Value = Tmetin2.Metin.Text
        If TNsayi1.Visible = True Then DGV1.Item("a_deg1", DGV1.Rows.Count - 1).Value = TNsayi1.D_Deger
        If TNsayi2.Visible = True Then DGV1.Item("a_deg2", DGV1.Rows.Count - 1).Value = TNsayi2.D_Deger
        If TbTarih1.Visible = True Then DGV1.Item("a_deg1", DGV1.Rows.Count - 1).Value = TbTarih1.TextBox1.Text
        If TbTarih2.Visible = True Then DGV1.Item("a_deg2", DGV1.Rows.Count - 1).Value = TbTarih2.TextBox1.Text

        SI = DGV1.Rows.Count - 1
        ' The INSERT reads back from the grid row just filled, and every text value goes through
        ' SQL_Tirnak to double its quotes.
        SQL = "INSERT INTO TBL_FR_RAPKR (a_id, a_sira, a_tur, a_sanal, a_adi, a_kos, a_deg1, a_deg2, a_bag, a_bsql)"
        SQL = SQL & " VALUES "
        SQL = SQL & " ( "
        SQL = SQL & " " & RAPOR_ID & " , "
        SQL = SQL & " " & NULN(DGV1, SI, "a_sira") & " , "
        SQL = SQL & " N'" & SQL_Tirnak(NULA(DGV1, SI, "a_tur")) & "' , "
        SQL = SQL & " N'" & SQL_Tirnak(NULA(DGV1, SI, "a_sanal")) & "' , "
        SQLF = NULA(DGV1, SI, "a_adi")
        ' The user-specific KUL.tper and KUL.tfrm are turned back into their placeholders. The
        ' stored name can then be expanded again for whoever opens the form next, as Load does.
        SQLF = SQLF.Replace(KUL.tper, "@tper@")
        SQLF = SQLF.Replace(KUL.tfrm, "@tfrm@")
        SQL = SQL & " N'" & SQL_Tirnak(SQLF) & "' , "
        SQL = SQL & " N'" & SQL_Tirnak(NULA(DGV1, SI, "a_kos")) & "' , "
        SQL = SQL & " N'" & SQL_Tirnak(NULA(DGV1, SI, "a_deg1")) & "' , "
        SQL = SQL & " N'" & SQL_Tirnak(NULA(DGV1, SI, "a_deg2")) & "' , "
        SQL = SQL & " N'" & SQL_Tirnak(NULA(DGV1, SI, "a_bag")) & "' , "
        SQL = SQL & " N'" & SQL_Tirnak(NULA(DGV1, SI, "a_bsql")) & "'  "
        SQL = SQL & " )"

        ' Executes the statement on B_SQL.
        SQL_KOS(B_SQL, SQL, False)

    End Sub

    ''' <summary>
    ''' Deletes every selected criterion, first from the database by a_id and a_sira and then from
    ''' the grid.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Dim SQL As String = ""
        Dim DT As New DataTable

        ' The database deletes are issued while the rows are still in the grid, because the loop
        ' reads each row's a_sira by index.
        For R As Integer = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(R).Selected = True Then

                SQL = "DELETE "
                SQL = SQL & " FROM TBL_FR_RAPKR "
                SQL = SQL & " WHERE a_id = " & RAPOR_ID & ""
                SQL = SQL & " and a_sira = " & NULN(DGV1, R, "a_sira") & ""

                SQL_KOS(B_SQL, SQL, False)

            End If
        Next

        ' Rows are removed through SelectedRows after the database work, so removing them does not
        ' shift the indexes the first loop used.
        Try
            For Each ROW As DataGridViewRow In DGV1.SelectedRows
                DGV1.Rows.Remove(ROW)
            Next

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' F3 moves focus to the grid. The Delete key is caught but does nothing.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Delete Then
        End If
        If e.KeyCode = Keys.F3 Then
            DGV1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the type name of the column chosen in CB1 into L_TUR, which SEKIL and the save code
    ''' read. It then re-lays out the editor. Errors while the binding is being set up are ignored.
    ''' </summary>
    Private Sub CB1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB1.SelectedIndexChanged
        Try
            L_TUR.Text = CB1.SelectedValue
            SEKIL(L_TUR.Text)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A change of operator can switch between one and two value inputs, so the layout is redone
    ''' for the current type.
    ''' </summary>
    Private Sub CB3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB3.SelectedIndexChanged
        SEKIL(L_TUR.Text)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)
        Me.Dispose()
    End Sub

    Private Sub TB1_Load(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Cancels the editor. It re-enables the panels and grid that the double click disabled and
    ''' hides GroupBox1 without saving.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Panel2.Enabled = True
        Panel3.Enabled = True
        DGV1.Enabled = True
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the criterion open in GroupBox1 to the database and then to its grid row, and closes
    ''' the editor.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click

        Dim SQL As String = ""
        Dim S As Integer = 0

        ' L_SIRA.Tag holds the grid row index and L_SIRA.Text holds the row's a_sira. The index
        ' locates the grid row and the sequence number locates the database row.
        S = Val(L_SIRA.Tag())

        SQL = ""
        SQL = "UPDATE "
        SQL = SQL & " TBL_FR_RAPKR"
        SQL = SQL & " SET "
        SQL = SQL & " a_tur   = N'" & SQL_Tirnak(L_TUR.Text) & "' , "
        SQL = SQL & " a_sanal = N'" & SQL_Tirnak(TextBox2.Text) & "' , "
        SQL = SQL & " a_adi   = N'" & SQL_Tirnak(CB1.Text) & "' , "
        SQL = SQL & " a_kos   = N'" & SQL_Tirnak(CB3.Text) & "' , "

        ' When the criterion has a lookup query in TextBox1, its values are the a_kod keys
        ' selected in ilk_CB and son_CB. Otherwise they come from the typed inputs that match the
        ' type.
        If TextBox1.Text <> "" Then
            SQL = SQL & " a_deg1  = N'" & SQL_Tirnak(ilk_CB.SelectedValue) & "' , "
            SQL = SQL & " a_deg2  = N'" & SQL_Tirnak(son_CB.SelectedValue) & "' , "
        Else

            ' A type not listed here adds no a_deg1/a_deg2 to the SET clause, so the stored values
            ' stay unchanged.
            Select Case L_TUR.Text
                Case "System.String"
                    SQL = SQL & " a_deg1  = N'" & SQL_Tirnak(ilk_text.Text) & "' , "
                    SQL = SQL & " a_deg2  = N'" & SQL_Tirnak(son_text.Text) & "' , "
                Case "System.Int32", "System.Int64"
                    SQL = SQL & " a_deg1  = N'" & SQL_Tirnak(ilk_say.TextBox1.Text) & "' , "
                    SQL = SQL & " a_deg2  = N'" & SQL_Tirnak(son_say.TextBox1.Text) & "' , "
                Case "System.Double"
                    SQL = SQL & " a_deg1  = N'" & SQL_Tirnak(ilk_say.TextBox1.Text) & "' , "
                    SQL = SQL & " a_deg2  = N'" & SQL_Tirnak(son_say.TextBox1.Text) & "' , "
                Case "System.DateTime"
                    SQL = SQL & " a_deg1  = N'" & SQL_Tirnak(ilk_tar.TextBox1.Text) & "' , "
                    SQL = SQL & " a_deg2  = N'" & SQL_Tirnak(son_tar.TextBox1.Text) & "' , "
                Case Else

            End Select
        End If

        ' The statement ends with a_bsql without a trailing comma, so it must remain the last
        ' assignment before WHERE.
        SQL = SQL & " a_bag   = N'" & SQL_Tirnak(CB2.Text) & "' , "
        SQL = SQL & " a_bsql  = N'" & SQL_Tirnak(TextBox1.Text) & "'  "
        SQL = SQL & " WHERE a_id = " & RAPOR_ID & " AND a_sira = " & Val(L_SIRA.Text) & ""
        SQL_KOS(B_SQL, SQL, False)

        ' The grid is updated with the same values to match the database without reloading.
        DGV1.Item("a_tur", S).Value = L_TUR.Text
        DGV1.Item("a_sanal", S).Value = TextBox2.Text
        DGV1.Item("a_adi", S).Value = CB1.Text
        DGV1.Item("a_kos", S).Value = CB3.Text
        DGV1.Item("a_bag", S).Value = CB2.Text
        DGV1.Item("a_bsql", S).Value = TextBox1.Text
        ' The typed values are written first. When a lookup query exists, the block below
        ' overwrites them with the combo keys, so the grid matches what the UPDATE stored.
        Select Case L_TUR.Text
            Case "System.String"
                DGV1.Item("a_deg1", S).Value = ilk_text.Text
                DGV1.Item("a_deg2", S).Value = son_text.Text
            Case "System.Int32", "System.Int64"
                DGV1.Item("a_deg1", S).Value = ilk_say.TextBox1.Text
                DGV1.Item("a_deg2", S).Value = son_say.TextBox1.Text
            Case "System.Double"
                DGV1.Item("a_deg1", S).Value = ilk_say.TextBox1.Text
                DGV1.Item("a_deg2", S).Value = son_say.TextBox1.Text
            Case "System.DateTime"
                DGV1.Item("a_deg1", S).Value = ilk_tar.TextBox1.Text
                DGV1.Item("a_deg2", S).Value = son_tar.TextBox1.Text
            Case Else

        End Select

        ' For numeric types the lookup key is passed through Val before it goes into the grid. For
        ' example, a key of "12" becomes the number 12.
        If TextBox1.Text <> "" Then
            Select Case L_TUR.Text
                Case "System.String"
                    DGV1.Item("a_deg1", S).Value = ilk_CB.SelectedValue
                    DGV1.Item("a_deg2", S).Value = son_CB.SelectedValue
                Case "System.Int32", "System.Int64"
                    DGV1.Item("a_deg1", S).Value = Val(ilk_CB.SelectedValue)
                    DGV1.Item("a_deg2", S).Value = Val(son_CB.SelectedValue)
                Case "System.Double"
                    DGV1.Item("a_deg1", S).Value = Val(ilk_CB.SelectedValue)
                    DGV1.Item("a_deg2", S).Value = Val(son_CB.SelectedValue)
                Case "System.DateTime"
                    DGV1.Item("a_deg1", S).Value = ilk_CB.SelectedValue
                    DGV1.Item("a_deg2", S).Value = son_CB.SelectedValue
                Case Else

            End Select

        End If

        ' Leaves edit mode the same way as the cancel button.
        Panel2.Enabled = True
        Panel3.Enabled = True
        DGV1.Enabled = True
        GroupBox1.Visible = False

    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the GroupBox1 editor for the clicked row. It loads the row's fields, fills the lookup
    ''' combos when the row has a query, and locks the rest of the form until save or cancel.
    ''' </summary>
    Private Sub DGV1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Dim A As String = ""
        Dim DT As New DataTable
        Dim DT1 As New DataTable

        ' Clicks on the header row have index -1 and are ignored.
        If e.RowIndex < 0 OrElse DGV1.CurrentCell Is Nothing Then Exit Sub

        GroupBox1.Visible = True
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        CB1.Enabled = True
        CB2.Enabled = True
        CB3.Enabled = True

        CB1.Visible = True
        CB2.Visible = True
        CB3.Visible = True

        ' The row index is stored in Tag for SimpleButton1, because the grid selection cannot
        ' change while DGV1 is disabled.
        L_SIRA.Tag = DGV1.CurrentCell.RowIndex

        ' These assignments change CB1, CB2 and CB3, and CB1/CB3 change events call SEKIL. That is
        ' harmless, because SEKIL is called again below once TextBox1 and L_TUR are set.
        L_SIRA.Text = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_sira")
        L_TUR.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
        TextBox2.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_sanal")
        CB1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_adi")
        CB3.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kos")
        CB2.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bag")
        TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bsql")

        ' All value inputs start hidden so that none from a previously edited row stays visible.
        ' SEKIL then shows the right ones.
        ilk_text.Visible = False
        son_text.Visible = False
        ilk_say.Visible = False
        son_say.Visible = False
        ilk_tar.Visible = False
        son_tar.Visible = False
        ilk_CB.Visible = False
        son_CB.Visible = False

        ' The lookup query runs twice to produce two separate tables. This gives ilk_CB and son_CB
        ' their own bindings, so choosing a start value does not also move the end value.
        If TextBox1.Text <> "" Then
            A = TextBox1.Text
            DT = SQL_TABLO(A, "T", False, False, False)

            A = TextBox1.Text
            DT1 = SQL_TABLO(A, "T", False, False, False)
            ' The lookup result is bound using the a_kod/a_adi members set in Load.
            ilk_CB.DataSource = DT
            son_CB.DataSource = DT1
        End If

        SEKIL(L_TUR.Text)

        ' Saved values are loaded into the inputs for the type. When a lookup exists, the combos
        ' are also positioned on the stored keys. A key missing from the lookup result is ignored.
        Select Case L_TUR.Text
            Case "System.String"
                ilk_text.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg1")
                son_text.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg2")
                If TextBox1.Text <> "" Then
                    Try
                        ilk_CB.SelectedValue = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg1")
                        son_CB.SelectedValue = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg2")
                    Catch ex As Exception

                    End Try
                End If

            Case "System.Int32", "System.Int64"
                ilk_say.TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg1")
                son_say.TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg2")
                If TextBox1.Text <> "" Then
                    Try
                        ilk_CB.SelectedValue = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg1")
                        son_CB.SelectedValue = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg2")
                    Catch ex As Exception

                    End Try
                End If

            Case "System.Double"
                ilk_say.TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg1")
                son_say.TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg2")
                If TextBox1.Text <> "" Then
                    Try
                        ilk_CB.SelectedValue = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg1")
                        son_CB.SelectedValue = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg2")
                    Catch ex As Exception

                    End Try
                End If

            Case "System.DateTime"
                ilk_tar.TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg1")
                son_tar.TextBox1.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_deg2")
            Case Else

        End Select

        ' Only a user whose KUL.KOD is 1 may change the column, operator, connector, alias or
        ' lookup query. Everyone else can change only the values.
        If Val(KUL.KOD) = 1 Then
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            CB1.Enabled = True
            CB2.Enabled = True
            CB3.Enabled = True
        Else
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            CB1.Enabled = False
            CB2.Enabled = False
            CB3.Enabled = False
        End If

        ' Disabling the rest of the form keeps L_SIRA.Tag pointing at the row being edited until
        ' save or cancel.
        Panel2.Enabled = False
        Panel3.Enabled = False
        DGV1.Enabled = False

    End Sub

    ''' <summary>
    ''' Lays out the editor's value inputs. With a lookup query it shows combos, otherwise inputs
    ''' that match TUR. The range operator "Aralık" shows two 268-wide inputs at x 6 and 280, which
    ''' ends at x 548. Any other operator shows one 542-wide input at x 6, which ends at x 548 as
    ''' well.
    ''' </summary>
    Public Sub SEKIL(TUR As String)
        ilk_text.Visible = False
        son_text.Visible = False
        ilk_say.Visible = False
        son_say.Visible = False
        ilk_tar.Visible = False
        son_tar.Visible = False
        ilk_CB.Visible = False
        son_CB.Visible = False

        ' The lookup query takes precedence over the type. Any criterion with text in TextBox1
        ' gets combos whatever its type.
        If TextBox1.Text <> "" Then
            If CB3.Text = "Aralık" Then
                ilk_CB.Location = New Point(6, 151)
                son_CB.Location = New Point(280, 151)
                ilk_CB.Size = New Size(268, 24)
                son_CB.Size = New Size(268, 24)
                ilk_CB.Visible = True
                son_CB.Visible = True
            Else
                ilk_CB.Location = New Point(6, 151)
                ilk_CB.Size = New Size(542, 24)
                ilk_CB.Visible = True
            End If
        Else
            ' Int32, Int64 and Double share the numeric inputs. Types not listed, such as Boolean
            ' or Decimal, leave every value input hidden.
            Select Case TUR
                Case "System.String"
                    If CB3.Text = "Aralık" Then
                        ilk_text.Location = New Point(6, 151)
                        son_text.Location = New Point(280, 151)
                        ilk_text.Size = New Size(268, 22)
                        son_text.Size = New Size(268, 22)
                        ilk_text.Visible = True
                        son_text.Visible = True

                    Else
                        ilk_text.Location = New Point(6, 151)
                        ilk_text.Size = New Size(542, 22)
                        ilk_text.Visible = True
                    End If
                Case "System.Int32", "System.Int64"
                    If CB3.Text = "Aralık" Then
                        ilk_say.Location = New Point(6, 151)
                        son_say.Location = New Point(280, 151)
                        ilk_say.Size = New Size(268, 24)
                        son_say.Size = New Size(268, 24)
                        ilk_say.Visible = True
                        son_say.Visible = True
                    Else
                        ilk_say.Location = New Point(6, 151)
                        ilk_say.Size = New Size(542, 24)
                        ilk_say.Visible = True
                    End If
                Case "System.Double"
                    If CB3.Text = "Aralık" Then
                        ilk_say.Location = New Point(6, 151)
                        son_say.Location = New Point(280, 151)
                        ilk_say.Size = New Size(268, 24)
                        son_say.Size = New Size(268, 24)
                        ilk_say.Visible = True
                        son_say.Visible = True
                    Else
                        ilk_say.Location = New Point(6, 151)
                        ilk_say.Size = New Size(542, 24)
                        ilk_say.Visible = True
                    End If
                Case "System.DateTime"
                    If CB3.Text = "Aralık" Then
                        ilk_tar.Location = New Point(6, 151)
                        son_tar.Location = New Point(280, 151)
                        ilk_tar.Size = New Size(268, 23)
                        son_tar.Size = New Size(268, 23)
                        ilk_tar.Visible = True
                        son_tar.Visible = True
                    Else
                        ilk_tar.Location = New Point(6, 151)
                        ilk_tar.Size = New Size(542, 23)
                        ilk_tar.Visible = True
                    End If
                Case Else

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Closes the form by disposing it.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Makes a value safe to embed between single quotes by doubling each quote, so O'Neil becomes
    ''' O''Neil. Convert.ToString turns Nothing into an empty string, so null cells are saved as ''.
    ''' </summary>
    Private Function SQL_Tirnak(ByVal Deger As Object) As String
        Return Convert.ToString(Deger).Replace("'", "''")
    End Function
End Class
