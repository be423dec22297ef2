' Sets up and runs a Windows Forms editor for the lines of a balance-sheet layout table (the
' malitablobil table, prefixed with KUL.tfrm). On load, the TABLO field is set, the combo boxes
' and grid styles are built, and goster fills three grids with the a_tur 1, 2 and 3 lines of the
' current MID. B_BUL_Click looks up one line by code in the chosen section and fills the edit
' fields; it also sets TUR and K_ID. Button2_Click then relies on both of those, and for_goster
' uses them to list that line's formula parts from maliformulbil in DG2. Lookup dialogs fill the
' account and formula-part boxes through F3 or their buttons.
Imports eyaz.eyazdll4
Partial Public Class rapor_bilanco
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the given combo from malitablomasbil, with a_id as the value column and a_adi as the
    ''' display column, sorted by name so the list reads alphabetically.
    ''' </summary>
    Sub mas_getir(ByRef cb As ComboBox)
        Dim sor_ As String = ""
        Dim DT As New DataTable
        sor_ = ""
        sor_ = "SELECT a_id, a_adi"
        sor_ = sor_ & " FROM " & KUL.tfrm & "malitablomasbil"
        sor_ = sor_ & " ORDER BY a_adi"
        DT = SQL_TABLO(sor_, "T", False, False, False)
        LCD_doldur(DT, "a_id", "a_adi", cb)

    End Sub

    Sub for_goster()
        Dim sor_ As String = ""
        Dim DT As New DataTable

        sor_ = ""
        ' Lists the formula parts of one line: code, operation type, order and name. The join on
        ' a_tur, a_islid = a_kod and a_mid keeps only parts that point to a line of the same
        ' section and the same MID.
        sor_ = "SELECT " & KUL.tfrm & "malitablobil.a_kod, " & KUL.tfrm & "maliformulbil.a_isltur, " & KUL.tfrm & "maliformulbil.a_sira, " & KUL.tfrm & "malitablobil.a_adi"
        sor_ = sor_ & " FROM " & KUL.tfrm & "maliformulbil INNER JOIN"
        sor_ = sor_ & " " & KUL.tfrm & "malitablobil ON " & KUL.tfrm & "maliformulbil.a_tur = " & KUL.tfrm & "malitablobil.a_tur AND " & KUL.tfrm & "maliformulbil.a_islid = " & KUL.tfrm & "malitablobil.a_kod AND "
        sor_ = sor_ & " " & KUL.tfrm & "maliformulbil.a_mid = " & KUL.tfrm & "malitablobil.a_mid"
        ' K_ID.Text goes into the SQL through Val, so an empty id becomes 0 and matches no
        ' formula part until B_BUL_Click sets the numeric a_id.
        sor_ = sor_ & " WHERE " & KUL.tfrm & "maliformulbil.a_tur = " & TUR & " AND " & KUL.tfrm & "maliformulbil.a_id = " & Val(K_ID.Text) & " and " & KUL.tfrm & "maliformulbil.a_mid = " & MID & ""
        FARE(Me, 1)
        ' TABLO is also the MappingName of Ts5, so passing it here lets DG2 pick up the four
        ' formula columns built in form_ilkle.
        DT = SQL_TABLO(sor_, TABLO, False, False, False)
        DG2.DataSource = DT
        FARE(Me, 0)

    End Sub
    Sub goster()

        Dim sor_ As String = ""
        Dim DT As New DataTable
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable
        sor_ = ""
        ' Loads the a_tur = 1 lines for DG1, ordered by code so the grid follows the layout's
        ' numbering.
        sor_ = "SELECT a_id, a_kod, a_adi, a_ondon, a_caridon, a_hestur"
        sor_ = sor_ & " FROM " & KUL.tfrm & "malitablobil"
        sor_ = sor_ & " where a_tur = 1  and a_mid = " & MID & ""
        sor_ = sor_ & " ORDER BY a_kod"
        FARE(Me, 1)
        DT1.Clear()
        DT1 = SQL_TABLO(sor_, "aktif", False, False, False)
        ' Binding an empty table first drops the old binding before the new rows arrive, so a
        ' repeated call starts from a fresh grid.
        DG1.DataSource = New DataTable
        DG1.DataSource = DT1
        ' The grid stays editable; the column styles from form_ilkle decide which cells can
        ' actually change.
        DG1.ReadOnly = False
        FARE(Me, 0)
        sor_ = ""
        ' Same query as above for a_tur = 2, shown in DG3.
        sor_ = "SELECT a_id, a_kod, a_adi, a_ondon, a_caridon, a_hestur"
        sor_ = sor_ & " FROM " & KUL.tfrm & "malitablobil"
        sor_ = sor_ & " where a_tur = 2  and a_mid = " & MID & ""
        sor_ = sor_ & " ORDER BY a_kod"
        FARE(Me, 1)
        ' A failure in this query is reported in a message box and goster carries on, so the a_tur
        ' = 3 lines below still load. Because the exception comes from SQL_TABLO, DG3 keeps
        ' whatever source it had before.
        Try
            DT2.Clear()

            DT2 = SQL_TABLO(sor_, "pasif", False, False, False)
            DG3.DataSource = New DataTable
            DG3.DataSource = DT2
            DG3.ReadOnly = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        FARE(Me, 0)

        sor_ = ""
        ' The a_tur = 3 lines hold explanations only, so no amount columns are selected for DG4.
        sor_ = "SELECT a_mid, a_tur, a_kod, a_adi, a_id"
        sor_ = sor_ & " FROM " & KUL.tfrm & "malitablobil"
        sor_ = sor_ & " WHERE (a_mid = " & MID & ") AND (a_tur = 3)"
        sor_ = sor_ & " ORDER BY a_kod"
        FARE(Me, 1)
        DT.Clear()
        DG4.DataSource = New DataTable
        DT = SQL_TABLO(sor_, TABLO, False, False, False)
        DG4.DataSource = DT
        FARE(Me, 0)

    End Sub
    Private Sub rapor_bilanco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TABLO must be set before form_ilkle, because the Ts5 and TsA styles take their
        ' MappingName from it.
        TABLO = KUL.tfrm & "malitablobil"
        ' Styles are added before goster binds data, so the grids show the styled columns from the
        ' first load.
        form_ilkle()
        goster()

        Me.Location = New Point(0, 0)

        Lisan_Yukle("T-SET", Me)
    End Sub

    Public Sub form_ilkle()
        ' The item texts below are compared as literal strings in B_BUL_Click, Button5_Click and
        ' ComboBox1_SelectedIndexChanged. Renaming an item means changing those comparisons too.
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

        ' Eklenecek and Çıkartılacak correspond to a_isltur values 1 and -1 when B_BUL_Click reads
        ' a line.
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("Eklenecek")
        ComboBox4.Items.Add("Çıkartılacak")
        ComboBox4.Text = "Eklenecek"

        ComboBox5.Items.Clear()
        ComboBox5.Items.Add("Aktifler")
        ComboBox5.Items.Add("Pasifler")
        ComboBox5.Items.Add("Açıklama")
        ComboBox5.Text = "Aktifler"

        ' xx holds six columns, indexes 0 to 5, one for each field of the DG1 query in goster.
        Dim xx(5) As DataGridTextBoxColumn
        ' TUR starts at 1 to match the default Aktifler choice in ComboBox5.
        TUR = 1

        Dim Ts As New DataGridTableStyle
        With Ts
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            ' A DataGrid applies a table style only when its MappingName matches the name of the
            ' bound table. Otherwise DG1 falls back to default columns.
            .MappingName = XL_Aktif
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With

        xx(0) = New DataGridTextBoxColumn
        xx(0).HeaderText = "id"
        xx(0).MappingName = "a_id"
        ' A width of 0 hides a_id but keeps it in the bound row, so the id is still there for code
        ' that reads the row.
        xx(0).Width = 0
        xx(0).NullText = ""
        xx(0).ReadOnly = True
        xx(0).TextBox.ForeColor = Color.White
        xx(0).TextBox.BackColor = Color.DimGray
        xx(0).TextBox.Enabled = False
        Ts.GridColumnStyles.Add(xx(0))

        xx(1) = New DataGridTextBoxColumn
        xx(1).HeaderText = "Kodu"
        xx(1).MappingName = "a_kod"
        xx(1).Width = 45
        xx(1).NullText = ""
        ' Code and name are read-only in DG1; only the two amount columns and the hidden a_hestur
        ' column accept edits.
        xx(1).ReadOnly = True
        xx(1).TextBox.ForeColor = Color.White
        xx(1).TextBox.BackColor = Color.DimGray
        xx(1).TextBox.Enabled = False
        Ts.GridColumnStyles.Add(xx(1))

        xx(2) = New DataGridTextBoxColumn
        xx(2).HeaderText = "Adı"
        xx(2).MappingName = "a_adi"
        xx(2).Width = 300
        xx(2).NullText = ""
        xx(2).ReadOnly = True

        xx(2).TextBox.BackColor = Color.White
        xx(2).TextBox.ForeColor = Color.DimGray
        xx(2).TextBox.Enabled = False
        Ts.GridColumnStyles.Add(xx(2))

        xx(3) = New DataGridTextBoxColumn
        xx(3).HeaderText = "Önceki Donem"
        xx(3).MappingName = "a_ondon"
        xx(3).Width = 60
        ' NullText "0" shows a DBNull amount as 0 in this grid. The DG3 amount columns below use
        ' "" and show blank instead.
        xx(3).NullText = "0"
        ' The # placeholders drop leading zeros. In a culture with comma grouping, 1234.5 shows as
        ' 1,234.50 and 0.5 shows as .50.
        xx(3).Format = "###,###.00"
        xx(3).ReadOnly = False

        xx(3).TextBox.BackColor = Color.White
        xx(3).TextBox.ForeColor = Color.DimGray
        xx(3).Alignment = HorizontalAlignment.Right
        xx(3).TextBox.TextAlign = HorizontalAlignment.Right
        xx(3).TextBox.MaxLength = 20
        xx(3).TextBox.Enabled = True
        Ts.GridColumnStyles.Add(xx(3))

        xx(4) = New DataGridTextBoxColumn
        xx(4).HeaderText = "Cari Dönem"
        xx(4).MappingName = "a_caridon"
        xx(4).Width = 60
        xx(4).NullText = "0"
        xx(4).Format = "###,###.00"
        xx(4).ReadOnly = False

        xx(4).TextBox.BackColor = Color.White
        xx(4).TextBox.ForeColor = Color.DimGray
        xx(4).Alignment = HorizontalAlignment.Right
        xx(4).TextBox.TextAlign = HorizontalAlignment.Right
        xx(4).TextBox.MaxLength = 20
        xx(4).TextBox.Enabled = True
        Ts.GridColumnStyles.Add(xx(4))


        xx(5) = New DataGridTextBoxColumn
        xx(5).HeaderText = "Açıklama"
        xx(5).MappingName = "a_hestur"
        ' Hidden like a_id. MaxLength 10 still limits what can be typed into it.
        xx(5).Width = 0
        xx(5).NullText = ""
        xx(5).ReadOnly = False

        xx(5).TextBox.BackColor = Color.White
        xx(5).TextBox.ForeColor = Color.DimGray
        xx(5).TextBox.MaxLength = 10
        xx(5).TextBox.Enabled = True
        Ts.GridColumnStyles.Add(xx(5))
        DG1.TableStyles.Add(Ts)


        Dim Ts1 As New DataGridTableStyle
        With Ts1
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            .MappingName = XL_Pasif
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With

        ' The DG3 columns mirror DG1 column by column, but they are built with With blocks and
        ' added in one AddRange call. Their order in the array is their order on screen.
        Dim P_ID As New DataGridTextBoxColumn
        With P_ID
            .HeaderText = "id"
            .MappingName = "a_id"
            .Width = 0
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        Dim P_kod As New DataGridTextBoxColumn
        With P_kod
            .HeaderText = "Kodu"
            .MappingName = "a_kod"
            .Width = 45
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        Dim P_ADI As New DataGridTextBoxColumn
        With P_ADI
            .HeaderText = "Adı"
            .MappingName = "a_adi"
            .Width = 300
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim P_N_1 As New DataGridTextBoxColumn
        With P_N_1
            .HeaderText = "Önceki Donem"
            .MappingName = "a_ondon"
            .Width = 60
            ' Unlike DG1, these columns set no ReadOnly, so editability here depends on the grid
            ' and TextBox settings alone.
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.ForeColor = Color.White
            .Format = "###,###.00"
            .Alignment = HorizontalAlignment.Right
            .TextBox.TextAlign = HorizontalAlignment.Right
            .TextBox.MaxLength = 20
            .TextBox.Enabled = True
        End With
        Dim P_N_2 As New DataGridTextBoxColumn
        With P_N_2
            .HeaderText = "Cari Dönem"
            .MappingName = "a_caridon"
            .Width = 60
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.ForeColor = Color.White
            .Format = "###,###.00"
            .Alignment = HorizontalAlignment.Right
            .TextBox.TextAlign = HorizontalAlignment.Right
            .TextBox.MaxLength = 20
            .TextBox.Enabled = True
        End With

        Dim P_ACK As New DataGridTextBoxColumn
        With P_ACK
            .HeaderText = "Açıklama"
            .MappingName = "a_hestur"
            .Width = 0
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.ForeColor = Color.White
        End With
        Ts1.GridColumnStyles.AddRange(New DataGridColumnStyle() {P_ID, P_kod, P_ADI, P_N_1, P_N_2, P_ACK})

        DG3.TableStyles.Add(Ts1)

        'satırlar
        Dim Ts5 As New DataGridTableStyle
        With Ts5
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            .MappingName = TABLO
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With

        Dim F_id As New DataGridTextBoxColumn
        With F_id
            .HeaderText = "sira"
            .MappingName = "a_sira"
            ' a_sira is loaded but hidden. for_goster returns the parts in database order, since
            ' its query has no ORDER BY.
            .Width = 0
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Dim F_kod As New DataGridTextBoxColumn
        With F_kod
            .HeaderText = "Kodu"
            .MappingName = "a_kod"
            .Width = 50
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        Dim F_adi As New DataGridTextBoxColumn
        With F_adi
            .HeaderText = "Adı"
            .MappingName = "a_adi"
            .Width = 100
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        Dim F_tur As New DataGridTextBoxColumn
        With F_tur
            .HeaderText = "Türü"
            ' a_isltur shows the raw stored operation value, not the Eklenecek or Çıkartılacak
            ' text.
            .MappingName = "a_isltur"
            .Width = 50
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        Ts5.GridColumnStyles.AddRange(New DataGridColumnStyle() {F_id, F_kod, F_adi, F_tur})

        DG2.TableStyles.Add(Ts5)

        'açıklama
        Dim TsA As New DataGridTableStyle
        With TsA
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            ' Shares TABLO as its MappingName with Ts5. The two styles sit on different grids, DG2
            ' and DG4, so they do not collide.
            .MappingName = TABLO
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With

        Dim Aid As New DataGridTextBoxColumn
        With Aid
            .HeaderText = "id"
            .MappingName = "a_id"
            .Width = 0
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        Dim Akod As New DataGridTextBoxColumn
        With Akod
            .HeaderText = "Kodu"
            .MappingName = "a_kod"
            .Width = 100
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With
        Dim Aadi As New DataGridTextBoxColumn
        With Aadi
            .HeaderText = "Adı"
            .MappingName = "a_adi"
            ' The wide name column leaves room for long explanation text, since DG4 has no amount
            ' columns.
            .Width = 600
            .NullText = ""

            .TextBox.BackColor = Color.DimGray
            .TextBox.Enabled = False
        End With

        TsA.GridColumnStyles.AddRange(New DataGridColumnStyle() {Aid, Akod, Aadi})

        DG4.TableStyles.Add(TsA)


    End Sub
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it. Any unsaved grid edits are lost.
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the account-plan lookup. The returned KOD, ID and ADI are read before Dispose,
        ' because the dialog object is no longer used after that.
        Dim FR As New A_YARDIM
        FR.YUKLE("HPLAN_Y")
        FR.ShowDialog()
        ' An empty KOD means nothing was picked, so the current account fields are left as they
        ' were.
        If FR.KOD <> "" Then
            TextBox3.Text = FR.KOD
            TextBox3.Tag = FR.ID
            Label5.Text = FR.ADI
        End If
        FR.Dispose()
        TextBox3.Focus()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 in the account box opens the same lookup as Button1.
                Button1_Click(sender, e)
        End Select
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus

        If TextBox3.Text <> "" Then
            ' Val turns the lookup result into a number. An unknown code, with no matching a_kod
            ' in muhpln, therefore leaves Tag at 0, which triggers the warning below.
            TextBox3.Tag = Val(VT_BILGI(KUL.tfrm & "muhpln", "a_kod", "a_id", TextBox3.Text))
            Label5.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox3.Text)
            If TextBox3.Tag = 0 Or TextBox3.Text = "" Then
                SORU("Dikkat", "Tanımsız Hesap Kodu", "T")
                ' Focus goes back to the box so the user has to correct the code before moving on.
                TextBox3.Focus()
            Else
            End If
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F5 Then
            ' F5 in the code box runs the same search as B_BUL.
            B_BUL_Click(sender, e)
        End If

    End Sub
    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim sor As String = ""
        Dim DT As New DataTable
        ' Choosing a section here sets the form's TUR field, which Button2_Click uses to place
        ' GroupBox1.

        K_ID.Tag = ""
        If Trim(TextBox1.Text) = "" Then
           ' An empty code is not looked up. The box is filled with TSAY.MAX_malitablo(0) and the
           ' form is set to the new-record state.
           KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
           ' The result of TSAY.MAX_malitablo(0) is written into TextBox1 as the code for the new
           ' record.
           TextBox1.Text = TSAY.MAX_malitablo(0)
           Exit Sub
        End If

        ' TUR stays 0 if ComboBox5 holds text that matches none of the three items, and then no
        ' line matches the a_tur filter.
        TUR = 0
        If ComboBox5.Text = "Aktifler" Then TUR = 1
        If ComboBox5.Text = "Pasifler" Then TUR = 2
        If ComboBox5.Text = "Açıklama" Then TUR = 3

        sor = ""
        sor = "Select a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur"
        sor = sor & " From " & TABLO
        ' The code is sent as a Unicode N'' literal with single quotes doubled. For example, 1'A
        ' becomes N'1''A', so a quote in the code cannot end the string early.
        sor = sor & " Where a_tur = " & TUR & " and a_kod = N'" & TextBox1.Text.Replace("'", "''") & "' and a_mid = " & MID & ""
        DT = SQL_TABLO(sor, "T", False, False, False)
        ' When no line matches, the edit fields are cleared below for a new record.
        If DT.Rows.Count <> 0 Then
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            ' K_ID receives the numeric a_id. for_goster later reads it through Val to find this
            ' line's formula parts.
            K_ID.Text = NULN(DT, 0, "a_id")
            TextBox2.Text = NULA(DT, 0, "a_adi")
            ' a_hestur and a_hestip are stored as the combo item texts, so they restore the
            ' Grup/Hesap/Formül/Açıklama and Bakiye/Borç choices directly.
            ComboBox1.Text = NULA(DT, 0, "a_hestur")
            ComboBox2.Text = NULA(DT, 0, "a_hestip")
            TextBox3.Text = NULA(DT, 0, "a_hesid")
            TextBox3.Tag = CStr(NULA(DT, 0, "a_hesid"))
            Label5.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox3.Text)
            ' Only 1 and -1 are mapped. Any other a_isltur value leaves ComboBox4 showing its
            ' previous choice.
            If NULN(DT, 0, "a_isltur") = 1 Then ComboBox4.Text = "Eklenecek"
            If NULN(DT, 0, "a_isltur") = -1 Then ComboBox4.Text = "Çıkartılacak"

        Else
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox3.Tag = ""
            Label5.Text = ""
        End If
        ' Focus moves to the name box in both cases, ready for editing.
        TextBox2.Focus()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Hesap enables the account lookup and the balance-type combo and disables formula entry.
        ' Formül does the reverse. Grup and Açıklama disable both. Any other text leaves the
        ' controls as they were.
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
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 in the formula-part box opens the same picker as Button5.
                Button5_Click(sender, e)
        End Select

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The picker receives TUR 1 for Aktifler and 2 for Pasifler. For Açıklama no TUR is
        ' passed, and the dialog keeps its own default.
        Dim FR As New rapor_bilanco_Y
        If ComboBox5.Text = "Aktifler" Then FR.TUR = 1
        If ComboBox5.Text = "Pasifler" Then FR.TUR = 2
        FR.ShowDialog()

        ' As with the account lookup, an empty KOD leaves the part fields unchanged.
        If FR.KOD <> "" Then
            TextBox5.Text = FR.KOD
            TextBox5.Tag = FR.ID
            Label10.Text = FR.ADI
        End If
        FR.Dispose()
        TextBox5.Focus()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The panel's position follows the section set in B_BUL_Click. For example, TUR = 1 puts
        ' it at 496,194 and TUR = 2 at 30,194. For any other TUR value it keeps its previous
        ' position.
        If TUR = 1 Then
            GroupBox1.Left = 496
            GroupBox1.Top = 194
        End If
        If TUR = 2 Then
            GroupBox1.Left = 30
            GroupBox1.Top = 194
        End If
        GroupBox1.Visible = True
        ' Shows the current line's name as the panel title and clears the part selection, so the
        ' next F3 pick starts empty.
        Label8.Text = TextBox2.Text
        TextBox5.Text = ""
        Label10.Text = ""
        TextBox5.Focus()
        ' Lists the formula parts of the line in K_ID. Until B_BUL_Click has found a line, the
        ' list is empty.
        for_goster()
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 in the formula box opens the formula panel, the same as Button2.
                Button2_Click(sender, e)
        End Select
    End Sub
End Class
