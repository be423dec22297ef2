' Maintains the rows of a financial-table definition: rows live in KUL.tfrm & "malitablo" with
' a_tur = 1, and every query is narrowed to the master id MID. DG1 lists the rows, and the edit
' fields load one row by code through B_BUL. B_KAYIT inserts or updates that row, depending on the
' state text held in KKON. For a saved row, the GroupBox1 panel adds '+' or '-' lines to KUL.tfrm
' & "maliformul", keyed by the row's a_id, and DG2 shows them. The GroupBox2 panel switches MID to
' another master read from malitablomas and then reloads DG1.
Imports System.Data.SqlClient
Imports System.Data.DataColumn
Imports eyaz.eyazdll4
Partial Public Class rapor_karzar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the row table, set on Load before form_ilkle reads it as the MappingName of both
    ''' grid styles.
    ''' </summary>
    Public TABLO As String
    ''' <summary>
    ''' Master id that scopes every select, insert, update and formula line. It stays 0 unless set
    ''' from outside the form or through Button13.
    ''' </summary>
    Public MID As Integer
    ''' <summary>
    ''' Display name of the master chosen in Button13.
    ''' </summary>
    Public MAD As String

    ''' <summary>
    ''' Lists the rows of the current master and is filled by goster.
    ''' </summary>
    Friend WithEvents DG1 As System.Windows.Forms.DataGrid
    ''' <summary>
    ''' Its Text holds the a_id of the loaded row, or "" when the row is not yet saved. Button2,
    ''' Button6 and Button7 refuse to run while it is empty.
    ''' </summary>
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Its Text is the mode flag: X_YENI_KAYIT makes B_KAYIT insert, X_ESKI_KAYIT makes it update,
    ''' and any other text makes B_KAYIT do nothing.
    ''' </summary>
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows the formula lines of the loaded row and is filled by for_goster.
    ''' </summary>
    Friend WithEvents DG2 As System.Windows.Forms.DataGrid
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Fills the combo with every master from malitablomas, sorted by name, passing a_id and a_adi
    ''' as the two columns. Button13 later reads SelectedValue as the new MID.
    ''' </summary>
    Sub mas_getir(ByRef cb As ComboBox)

        Dim SQL As String
        Dim TB As New DataTable
        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL = SQL & " FROM " & KUL.tfrm & "malitablomas"
        SQL = SQL & " ORDER BY a_adi"
        TB = SQL_TABLO(SQL, "T")
        LCD_doldur(TB, "a_id", "a_adi", cb)

    End Sub

    ''' <summary>
    ''' Loads the formula lines of the row in K_ID for the current MID. The inner join keeps a line
    ''' only when malitablo has a row with the same a_tur, a_mid and a code equal to a_islid, and
    ''' that row supplies the code and name shown.
    ''' </summary>
    Sub for_goster()

        Dim SQL As String
        Dim ds As New DataSet
        Dim TB As New DataTable

        SQL = ""
        SQL = "SELECT " & KUL.tfrm & "malitablo.a_kod, " & KUL.tfrm & "maliformul.a_isltur, " & KUL.tfrm & "maliformul.a_sira, " & KUL.tfrm & "malitablo.a_adi"
        SQL = SQL & " FROM " & KUL.tfrm & "maliformul INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "malitablo ON " & KUL.tfrm & "maliformul.a_tur = " & KUL.tfrm & "malitablo.a_tur AND " & KUL.tfrm & "maliformul.a_islid = " & KUL.tfrm & "malitablo.a_kod AND "
        SQL = SQL & " " & KUL.tfrm & "maliformul.a_mid = " & KUL.tfrm & "malitablo.a_mid"
        ' K_ID.Text is put into the query unquoted, so callers run this only after checking that a
        ' saved row is loaded.
        SQL = SQL & " WHERE " & KUL.tfrm & "maliformul.a_tur = 1 AND " & KUL.tfrm & "maliformul.a_id = " & K_ID.Text & " and " & KUL.tfrm & "maliformul.a_mid = " & CStr(MID) & ""

        FARE(Me, 1)

        ' Passing TABLO as the table name lets DG2's style, whose MappingName is TABLO, match the
        ' result.
        TB = SQL_TABLO(SQL, TABLO)
        DG2.DataSource = TB

        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Reloads DG1 with all a_tur = 1 rows of the current MID, ordered by code. It runs on Load,
    ''' after every save and after a master change.
    ''' </summary>
    Public Sub goster()
        Dim SQL As String
        Dim ds As New DataSet
        Dim TB As New DataTable

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_ondon, a_caridon, a_hestur"
        SQL = SQL & " FROM " & KUL.tfrm & "malitablo"
        SQL = SQL & " where a_tur = 1  and a_mid = " & CStr(MID) & ""
        SQL = SQL & " ORDER BY a_kod"

        FARE(Me, 1)

        TB = SQL_TABLO(SQL, TABLO)
        DG1.DataSource = TB

        FARE(Me, 0)

    End Sub

    Private Sub rapor_karzar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must be set before form_ilkle, because both table styles copy TABLO into their
        ' MappingName when they are built.
        TABLO = KUL.tfrm & "malitablo"

        form_ilkle()
        goster()

        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)

    End Sub

    ''' <summary>
    ''' Fills the two type combos and builds the column styles of both grids. The combo strings must
    ''' match, letter for letter, the texts tested in ComboBox1_SelectedIndexChanged and the values
    ''' stored in a_hestur and a_hestip.
    ''' </summary>
    Sub form_ilkle()

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Grup")
        ComboBox1.Items.Add("Hesap")
        ComboBox1.Items.Add("Formül")
        ComboBox1.Items.Add("Açıklama")
        ComboBox1.Text = "Grup"

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Bakiye")
        ComboBox2.Items.Add("Borç")
        ComboBox2.Items.Add("Alacak")
        ComboBox2.Items.Add("Borç Bakiyesi")
        ComboBox2.Items.Add("Alacak Bakiyesi")
        ComboBox2.Text = "Bakiye"

        Dim myTableStyle As DataGridTableStyle

        myTableStyle = New DataGridTableStyle() With {
            .AlternatingBackColor = Color.LightSteelBlue,
            .BackColor = Color.White,
            .ForeColor = Color.DimGray,
            .GridLineColor = Color.DimGray,
            .HeaderBackColor = Color.DimGray,
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold),
            .HeaderForeColor = Color.Lavender,
            .SelectionBackColor = Color.DimGray,
            .SelectionForeColor = Color.White,
            .MappingName = TABLO,
            .PreferredColumnWidth = 125,
            .PreferredRowHeight = 15
        }

        Dim LhID As New DataGridTextBoxColumn
        With LhID
            .HeaderText = "id"
            .MappingName = "a_id"
            ' A width of 0 keeps the id column in the style but leaves no visible space for it.
            .Width = 0
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim LhKodu As New DataGridTextBoxColumn
        With LhKodu
            .HeaderText = "Kodu"
            .MappingName = "a_kod"
            .Width = 50
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim LhAdi As New DataGridTextBoxColumn
        With LhAdi
            .HeaderText = "Adı"
            .MappingName = "a_adi"
            .Width = 400
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim LhDn1 As New DataGridTextBoxColumn
        With LhDn1
            .HeaderText = "Önceki Donem"
            .MappingName = "a_ondon"
            .Width = 100
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.ForeColor = Color.White
        End With

        Dim LhDn2 As New DataGridTextBoxColumn
        With LhDn2
            .HeaderText = "Cari Dönem"
            .MappingName = "a_caridon"
            .Width = 100
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.ForeColor = Color.White
        End With

        Dim LhAck As New DataGridTextBoxColumn
        With LhAck
            .HeaderText = "Açıklama"
            .MappingName = "a_hestur"
            ' Also given width 0, so a_hestur is bound but not visible in DG1.
            .Width = 0
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.ForeColor = Color.White
        End With

        myTableStyle.GridColumnStyles.AddRange(New DataGridColumnStyle() {
                                               LhID, LhKodu, LhAdi, LhDn1, LhDn2, LhAck})

        DG1.TableStyles.Add(myTableStyle)

        Dim myTableStyl As DataGridTableStyle

        myTableStyl = New DataGridTableStyle() With {
            .AlternatingBackColor = Color.LightSteelBlue,
            .BackColor = Color.White,
            .ForeColor = Color.DimGray,
            .GridLineColor = Color.DimGray,
            .HeaderBackColor = Color.DimGray,
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold),
            .HeaderForeColor = Color.Lavender,
            .SelectionBackColor = Color.DimGray,
            .SelectionForeColor = Color.White,
            .MappingName = TABLO,
            .PreferredColumnWidth = 125,
            .PreferredRowHeight = 15
        }

        Dim LhID1 As New DataGridTextBoxColumn
        With LhID1
            .HeaderText = "sira"
            .MappingName = "a_sira"
            ' a_sira is loaded for DG2 but is hidden the same way.
            .Width = 0
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim LhKodu1 As New DataGridTextBoxColumn
        With LhKodu1
            .HeaderText = "Kodu"
            .MappingName = "a_kod"
            .Width = 50
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim LhAdi1 As New DataGridTextBoxColumn
        With LhAdi1
            .HeaderText = "Adı"
            .MappingName = "a_adi"
            .Width = 100
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim LhAck1 As New DataGridTextBoxColumn
        With LhAck1
            .HeaderText = "Türü"
            .MappingName = "a_isltur"
            .Width = 50
            .NullText = ""
            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        myTableStyl.GridColumnStyles.AddRange(New DataGridColumnStyle() {
                                               LhID1, LhKodu1, LhAdi1, LhAck1})

        DG2.TableStyles.Add(myTableStyl)

    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Opens the A_YARDIM picker loaded with "HPLAN_Y". When a code comes back, it fills TextBox3
    ''' with the code, its Tag with the id and Label5 with the name. Closing the picker without a
    ''' choice leaves the fields as they were.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim yardim As New A_YARDIM

        yardim.YUKLE("HPLAN_Y")

        yardim.ShowDialog()

        If yardim.KOD <> "" Then
            TextBox3.Text = yardim.KOD
            TextBox3.Tag = yardim.ID
            Label5.Text = yardim.ADI
        End If

        yardim.Dispose()
        TextBox3.Focus()


    End Sub

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                Button1_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Checks the typed code against muhpln. Tag gets the matching a_id through Val and Label5 gets
    ''' the name. A lookup that yields nothing numeric makes Val return 0, which raises the warning
    ''' and puts focus back in the box.
    ''' </summary>
    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus

        If TextBox3.Text = "" Then Exit Sub
        TextBox3.Tag = Val(VT_BILGI(KUL.tfrm & "muhpln", "a_kod", "a_id", TextBox3.Text))

        Label5.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox3.Text)

        If TextBox3.Tag = 0 Or TextBox3.Text = "" Then
            SORU("Dikkat", "Tanımsız Hesap Kodu", "T")
            TextBox3.Focus()
            Exit Sub
        Else

        End If

    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.F5 Then
            B_BUL_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Looks up the code in TextBox1 within the current MID. A blank code gets a new number from
    ''' TSAY.MAX_malitablo(0) and new mode. A found row loads into the fields in edit mode, shown in
    ''' red. A missing code switches to new mode, shown in green, and clears the fields.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = ""
        Dim TB As New DataTable

        K_ID.Tag = ""

        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = TSAY.MAX_malitablo(0)
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            K_ID.Text = ""
        Else

            SQL = ""
            SQL = "Select a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul"
            SQL = SQL & " From " & TABLO
            ' Doubling single quotes keeps the code inside the N'...' literal; for example O'K
            ' becomes O''K.
            SQL = SQL & " Where a_tur = 1 and a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "' and a_mid = " & CStr(MID) & ""
            TB = SQL_TABLO(SQL, "T")

            If TB.Rows.Count <> 0 Then

                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                K_ID.Text = NULN(TB, 0, "a_id")
                TextBox2.Text = NULA(TB, 0, "a_adi")
                ComboBox1.Text = NULA(TB, 0, "a_hestur")
                ComboBox2.Text = NULA(TB, 0, "a_hestip")
                TextBox3.Text = NULA(TB, 0, "a_hesid")
                ' Tag receives the stored a_hesid text itself, not an id looked up from muhpln as
                ' TextBox3_LostFocus does.
                TextBox3.Tag = NULA(TB, 0, "a_hesid")
                Label5.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox3.Text)

            Else

                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                K_ID.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                TextBox3.Tag = ""
                Label5.Text = ""

            End If

            TextBox2.Focus()

        End If


    End Sub

    ''' <summary>
    ''' Turns on only the inputs that match the row type: "Hesap" enables the account picker and the
    ''' balance type, "Formül" enables the formula panel, and "Grup" or "Açıklama" disable all of
    ''' them.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = "Hesap" Then
            TextBox3.Enabled = True
            Button1.Enabled = True
            ComboBox2.Enabled = True
            TextBox4.Enabled = False
            Button2.Enabled = False
        End If
        If ComboBox1.Text = "Formül" Then
            TextBox4.Enabled = True
            Button2.Enabled = True
            TextBox3.Enabled = False
            Button1.Enabled = False
            ComboBox2.Enabled = False
        End If
        If ComboBox1.Text = "Grup" Or ComboBox1.Text = "Açıklama" Then
            TextBox4.Enabled = False
            Button2.Enabled = False
            TextBox3.Enabled = False
            Button1.Enabled = False
            ComboBox2.Enabled = False
        End If

    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                Button5_Click(sender, e)
        End Select
    End Sub


    ''' <summary>
    ''' Opens the rapor_karzar_Y picker and copies the chosen code, id and name into the formula
    ''' panel. Closing it without a choice changes nothing.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Dim yardim As New rapor_karzar_Y

        yardim.ShowDialog()

        If yardim.KOD <> "" Then
            TextBox5.Text = yardim.KOD
            TextBox5.Tag = yardim.ID
            Label10.Text = yardim.ADI
        End If

        yardim.Dispose()
        TextBox5.Focus()
    End Sub

    ''' <summary>
    ''' Opens the formula panel for the loaded row. The row must be saved first, because its a_id
    ''' becomes the a_id of every formula line.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        If K_ID.Text = "" Then
            SORU("Dikkat", "Lütfen Önce Kaydı Kaydediniz...!!!", "T")
            Exit Sub
        End If

        GroupBox1.Visible = True

        Label8.Text = TextBox2.Text
        TextBox5.Text = ""
        Label10.Text = ""

        TextBox5.Focus()
        for_goster()

    End Sub

    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown

        Select Case e.KeyCode
            Case Keys.F3
                Button2_Click(sender, e)
        End Select

    End Sub

    ''' <summary>
    ''' Saves the edit fields. Both branches first reject an empty code or name and then refuse a
    ''' code already used by another a_tur = 1 row of the same MID.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click

        Dim SQL As String = ""
        Dim TB As New DataTable
        Dim myID As Double = 0

        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "İsim boş bırakamazssınız.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        If KKON.Text = X_YENI_KAYIT Then

            SQL = ""
            SQL = "SELECT a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul"
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_tur = 1 and a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "' and a_mid = " & CStr(MID) & ""
            TB = SQL_TABLO(SQL, "T")

            ' Any existing row with this code blocks the insert, because the new row has no id yet
            ' to exclude.
            If TB.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            End If

            ' The new a_id comes from TSAY.MAX_malitablo(1), while B_BUL calls it with 0 to
            ' suggest a code.
            myID = TSAY.MAX_malitablo(1)

            SQL = ""
            SQL = "INSERT INTO " & TABLO & "(a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            SQL = SQL & " Select " & CStr(MID) & " as a_mid,"
            SQL = SQL & " " & myID & " as a_id,"
            SQL = SQL & " 1 as a_tur,"
            SQL = SQL & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
            SQL = SQL & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
            ' The two period amounts start at 0 and a_formul at a single space. The update branch
            ' never changes these three columns.
            SQL = SQL & " 0 as a_ondon,"
            SQL = SQL & " 0 as a_caridon,"
            SQL = SQL & " N'" & Replace(ComboBox1.Text, "'", "''") & "' as a_hestur,"
            SQL = SQL & " N'" & Replace(ComboBox2.Text, "'", "''") & "' as a_hestip,"
            SQL = SQL & " N'" & Replace(TextBox3.Text, "'", "''") & "' as a_hesid,"
            SQL = SQL & " ' ' as a_formul "

            SQL_KOS(SQL)

            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            K_ID.Text = ""
            Label5.Text = ""
            goster()
            TextBox1.Focus()

        ElseIf KKON.Text = X_ESKI_KAYIT Then

            SQL = "SELECT a_id, a_kod "
            SQL = SQL & " FROM " & TABLO
            ' Excluding the row's own a_id lets a row keep its code unchanged while still catching
            ' a clash with a different row.
            SQL = SQL & " WHERE a_tur = 1 and a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "' and a_mid = " & CStr(MID) & ""
            TB = SQL_TABLO(SQL, "T")

            If TB.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            End If

            SQL = ""
            SQL = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
            SQL = SQL & "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"
            SQL = SQL & "  a_hestur = N'" & Replace(ComboBox1.Text, "'", "''") & "',"
            SQL = SQL & "  a_hestip = N'" & Replace(ComboBox2.Text, "'", "''") & "',"
            SQL = SQL & "  a_hesid = N'" & Replace(TextBox3.Text, "'", "''") & "'"
            SQL = SQL & " WHERE a_id=" & K_ID.Text & " and a_tur = 1  and a_mid = " & CStr(MID) & ""

            SQL_KOS(SQL)

            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            K_ID.Text = ""
            Label5.Text = ""
            ' After an update the form goes back to new mode. The insert branch keeps new mode as
            ' it is.
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            TextBox1.Focus()
            goster()

        Else

        End If


    End Sub

    ''' <summary>
    ''' Adds a '+' line linking the loaded row to the code in TextBox5. A code already linked to
    ''' this row is refused whatever its sign, so a code can sit in one formula only once.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Dim myID As Double = 0
        Dim SQL As String = ""
        Dim TB As New DataTable

        If K_ID.Text = "" Then
            SORU("Dikkat", "Lütfen Önce Kaydı Kaydediniz...!!!", "T")
            Exit Sub
        End If

        If TextBox5.Text = "" Then
            SORU("Dikkat", "Lütfen Kar / Zarar Kodunu Giriniz...!!!", "T")
            TextBox5.Focus()
            Exit Sub
        End If

        SQL = ""
        SQL = "SELECT a_id, a_tur, a_islid"
        SQL = SQL & " FROM " & KUL.tfrm & "maliformul"
        SQL = SQL & " WHERE a_id = " & K_ID.Text & " AND a_tur = 1 AND a_islid = N'" & Replace(TextBox5.Text, "'", "''") & "' and a_mid = " & MID & ""

        TB = SQL_TABLO(SQL, "T")

        If TB.Rows.Count <> 0 Then
            SORU("Dikkat", "Kar / Zarar Kodu Girilmiş", "T")
            TextBox5.Focus()
            Exit Sub
        End If

        ' The line's a_sira comes from TSAY.MAX_malitablo_for(1), apart from the ids of malitablo.
        myID = TSAY.MAX_malitablo_for(1)

        SQL = ""
        SQL = "INSERT INTO " & KUL.tfrm & "maliformul"
        SQL = SQL & " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        SQL = SQL & " VALUES (" & myID & "," & MID & ", " & K_ID.Text & " , 1, N'" & Replace(TextBox5.Text, "'", "''") & "', '+')"

        SQL_KOS(SQL)
        for_goster()
        TextBox5.Text = ""
        Label10.Text = ""
        TextBox5.Focus()


    End Sub

    ''' <summary>
    ''' Same as Button6, but stores the line with sign '-'. The duplicate check also matches a line
    ''' already stored as '+'.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Dim myID As Double = 0
        Dim SQL As String = ""
        Dim TB As New DataTable

        If K_ID.Text = "" Then
            SORU("Dikkat", "Lütfen Önce Kaydı Kaydediniz...!!!", "T")
            Exit Sub
        End If

        If TextBox5.Text = "" Then
            SORU("Dikkat", "Lütfen Kar  / Zarar Kodunu Giriniz...!!!", "T")
            TextBox5.Focus()
            Exit Sub
        End If

        SQL = ""
        SQL = "SELECT a_id, a_tur, a_islid"
        SQL = SQL & " FROM " & KUL.tfrm & "maliformul"
        SQL = SQL & " WHERE a_id = " & K_ID.Text & " AND a_tur = 1 AND a_islid = N'" & Replace(TextBox5.Text, "'", "''") & "' and a_mid = " & MID & ""

        TB = SQL_TABLO(SQL, "T")

        If TB.Rows.Count <> 0 Then
            SORU("Dikkat", "Kar / Zarar Kodu Girilmiş", "T")
            TextBox5.Focus()
            Exit Sub
        End If
        myID = TSAY.MAX_malitablo_for(1)

        SQL = ""
        SQL = "INSERT INTO " & KUL.tfrm & "maliformul"
        SQL = SQL & " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        SQL = SQL & " VALUES (" & myID & "," & MID & ", " & K_ID.Text & " , 1, N'" & Replace(TextBox5.Text, "'", "''") & "', '-')"

        SQL_KOS(SQL)

        for_goster()

        TextBox5.Text = ""
        Label10.Text = ""
        TextBox5.Focus()

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        GroupBox1.Visible = False

    End Sub

    ''' <summary>
    ''' Checks the formula code against malitablo by a_kod and fills the Tag with its a_id and
    ''' Label10 with its name. A result of 0 from Val raises the warning and keeps focus in the box.
    ''' </summary>
    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus

        If TextBox5.Text = "" Then Exit Sub
        TextBox5.Tag = Val(VT_BILGI(KUL.tfrm & "malitablo", "a_kod", "a_id", TextBox5.Text))

        Label10.Text = VT_BILGI(KUL.tfrm & "malitablo", "a_kod", "a_adi", TextBox5.Text)

        If TextBox5.Tag = 0 Or TextBox5.Text = "" Then
            SORU("Dikkat", "Tanımsız Gelir / Gider  Kodu", "T")
            TextBox5.Focus()
            Exit Sub
        Else

        End If

    End Sub

    ''' <summary>
    ''' Resets the code, name, account and id fields and switches to new mode. The combos and Label5
    ''' keep their values.
    ''' </summary>
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click

        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        K_ID.Text = ""
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Moves focus to the next tab stop, including controls nested in containers, and wraps
        ' from the last control back to the first.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    ''' <summary>
    ''' Closes the master panel without changing MID and enables again the buttons that Button11
    ''' disabled.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        GroupBox2.Visible = False
        B_KAYIT.Enabled = True
        B_YENI.Enabled = True
        Button10.Enabled = True
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the master panel at a fixed spot and disables save, new, Button10 and Button3 until
    ''' Button13 or Button14 enables them again. It refills ComboBox3 on each opening.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        GroupBox2.Top = 64
        GroupBox2.Left = 364

        GroupBox2.Visible = True
        B_KAYIT.Enabled = False
        B_YENI.Enabled = False
        Button10.Enabled = False
        Button3.Enabled = False
        mas_getir(ComboBox3)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If ComboBox3.Text = "" Then
            SORU("Dikkat", "Lütfen Seçim Yapınız ", "T")
            ComboBox3.Focus()
        Else
            ' SelectedValue holds the a_id bound by mas_getir; for example a value of 7 gives "7",
            ' and Val turns that into MID = 7.
            MID = Val(Trim(ComboBox3.SelectedValue.ToString))
            MAD = Trim(ComboBox3.Text)
            ' Reloads DG1 so that the grid and every later save or lookup use the new master.
            goster()

            GroupBox2.Visible() = False
            B_KAYIT.Enabled = True
            B_YENI.Enabled = True
            Button10.Enabled = True
            Button3.Enabled = True
        End If
    End Sub

End Class
