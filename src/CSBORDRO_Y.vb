' A lookup form for cheque and note bordros: it queries the bordro table joined to its account and
' type rows, shows the rows in a grid, and hands the chosen row back through four public fields.
' Load sets the table name, fills the combo boxes and defines the grid columns. XBUL_Click builds
' and runs the query. SECX copies the chosen row into the fields and hides the form; XCIK_Click
' empties them and hides it. The form hides rather than closes, so the caller can read the fields
' afterwards.
Imports eyaz.eyazdll4
Imports eyaz

Public Class CSBORDRO_Y
    ''' <summary>
    ''' Set in Load to the prefixed bordro table name and passed with every query.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' BORDRONO, TURU, ID and ISLTUR are the form's result: SECX fills them from the chosen row and
    ''' XCIK_Click sets them to empty strings.
    ''' </summary>
    Public BORDRONO As String
    Public TURU As String
    Public ID As String
    Public ISLTUR As String

    ''' <summary>
    ''' Only ComboBox1 is cleared first, so each further call adds another copy of the ComboBox2 and
    ''' ComboBox4 items.
    ''' </summary>
    Public Sub form_ilkle()
        ComboBox1.Items.Clear()

        ' The blank first entry lets the user pick no field, which turns off the text filter in
        ' XBUL_Click.
        ComboBox1.Items.Add("")
        ComboBox1.Items.Add("Cari Adı")
        ComboBox1.Items.Add("Cari Kodu")
        ComboBox1.Items.Add("Bordro No")
        ComboBox1.Items.Add("Türü")

        ComboBox2.Items.Add("Tümü")
        ComboBox2.Items.Add("Çek girişi")
        ComboBox2.Items.Add("Çek çıkış (Cari Hesaba)")
        ComboBox2.Items.Add("Senet girişi")
        ComboBox2.Items.Add("Senet çıkış  (Cari Hesaba)")
        ' Index 0 is "Tümü", which adds no type filter.
        ComboBox2.SelectedIndex = 0

        ComboBox4.Items.Add("")
        ComboBox4.Items.Add("Eşit")
        ComboBox4.Items.Add("Benzer")
        ComboBox4.Items.Add("Eşit Değil")
        ComboBox4.Items.Add("Büyük")
        ComboBox4.Items.Add("Küçük")

        ' With these defaults, typed text searches account names with a trailing-wildcard Like.
        ComboBox1.Text = "Cari Adı"
        ComboBox4.Text = "Benzer"

    End Sub

    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim SQL As String = ""
        Dim FILTRE1 As String = ""
        Dim FILTRE2 As String = ""
        Dim ALAN1 As String = ""
        Dim ifTXT1 As String = ""
        Dim ifTXT2 As String = ""
        Dim TBL1 As New DataTable

        ' The text filter is built only when a field, an operator and non-blank text are all
        ' given. The check uses SelectedItem, but the Select Case below uses Text.
        If ComboBox1.GetItemText(If(ComboBox1.SelectedItem, "")).ToString <> "" Then
            If ComboBox4.GetItemText(If(ComboBox4.SelectedItem, "")).ToString <> "" Then
                If Trim(TextBox1.Text) <> "" Then
                    Select Case ComboBox1.Text
                        Case "Bordro No"
                            ALAN1 = "a_bordrono"
                        Case "Türü"
                            ALAN1 = KUL.tfrm & "maxid.a_adi"
                        Case "Cari Adı"
                            ALAN1 = KUL.tfrm & "cari.a_adi"
                        Case "Cari Kodu"
                            ALAN1 = KUL.tfrm & "cari.a_kod"
                    End Select
                    Select Case ComboBox4.Text
                        Case "Eşit"
                            ifTXT1 = "="
                            ifTXT2 = ""
                        Case "Benzer"
                            ifTXT1 = "Like"
                            ifTXT2 = "%"
                        Case "Eşit Değil"
                            ifTXT1 = "<>"
                            ifTXT2 = ""
                        Case "Büyük"
                            ifTXT1 = ">"
                            ifTXT2 = ""
                        Case "Küçük"
                            ifTXT1 = "<"
                            ifTXT2 = ""
                    End Select
                    ' Example: field "Cari Adı", operator "Benzer", text O'Ne gives " AND " &
                    ' KUL.tfrm & "cari.a_adi Like 'O''Ne%'". Single quotes are doubled, and the
                    ' untrimmed text is used.
                    FILTRE2 = " AND " & ALAN1 & " " & ifTXT1 & " '" & TextBox1.Text.Replace("'", "''") & ifTXT2 & "'"
                End If
            End If
        End If

        ' Each type choice adds a match on maxid.a_kod. "Tümü", or text that matches no case,
        ' leaves FILTRE1 empty. The double space in the last case matches the item added in
        ' form_ilkle.
        Select Case ComboBox2.Text
            Case "Tümü"
                FILTRE1 = ""
            Case "Çek girişi"
                FILTRE1 = " AND " & KUL.tfrm & "maxid.a_kod = '" & "ÇG" & "'"
            Case "Çek çıkış (Cari Hesaba)"
                FILTRE1 = " AND " & KUL.tfrm & "maxid.a_kod = '" & "ÇÇC" & "'"
            Case "Senet girişi"
                FILTRE1 = " AND " & KUL.tfrm & "maxid.a_kod = '" & "SG" & "'"
            Case "Senet çıkış  (Cari Hesaba)"
                FILTRE1 = " AND " & KUL.tfrm & "maxid.a_kod = '" & "SÇC" & "'"
        End Select
        SQL = ""
        ' The aliases turu, a_turx, id and isltur must match the column field names set in Load
        ' and the names SECX reads.
        SQL = "SELECT " & KUL.tfrm & "maxid.a_adi AS turu, " & KUL.tfrm & "bordro.a_tur as a_turx, a_bordrono, a_bordrotar, " & KUL.tfrm & "cari.a_adi, a_aciklama, " & KUL.tfrm & "bordro.a_id as id, a_toplam, " & KUL.tfrm & "maxid.a_kod AS isltur"
        SQL = SQL & " FROM " & KUL.tfrm & "bordro, " & KUL.tfrm & "cari, " & KUL.tfrm & "maxid "
        ' The WHERE clause joins bordro to cari on a_cariid and to maxid on a_tur, so a bordro
        ' with no matching row in either table is left out. Both filters begin with " AND ", so
        ' they can be appended in either order or left empty.
        SQL = SQL & " WHERE a_cariid=[" & KUL.tfrm & "cari].[a_id] AND " & KUL.tfrm & "bordro.a_tur=[" & KUL.tfrm & "maxid].[a_kod] " & FILTRE2 & " " & FILTRE1
        ' FARE is called with 1 before the query and 0 after it.
        FARE((Me), 1)
        TBL1 = SQL_TABLO(SQL, TABLO, False, False, False)
        DGV1.DataSource = TBL1
        ' The title shows how many rows the search returned.
        Me.Text = "Çek/Senet Bordro Yardımı" & " ( " & TBL1.Rows.Count & " )"
        FARE((Me), 0)

    End Sub

    ''' <summary>
    ''' Empties the result fields before hiding, so a caller that reads them sees that nothing was
    ''' chosen.
    ''' </summary>
    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        BORDRONO = ""
        TURU = ""
        ID = ""
        ISLTUR = ""

        TextBox1.Focus()
        Me.Visible = False

    End Sub

    Private Sub CSBORDRO_Y_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' TABLO must be set here, before any search can run.
        TABLO = KUL.tfrm & "bordro"
        form_ilkle()

        'Creating DataGridView Columns.
        Dim BASLIKFONT As New Font("Arial", 9, FontStyle.Bold)
        ' The field names here must match the query aliases. Columns 5, 6 and 8 have width 10 and
        ' differ from the rest in the eleventh argument; they hold a_turx, id and isltur.
        DGV1.X_Kolon_Ekle("T", 0, "Türü", "turu", 160, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Kolon_Ekle("T", 1, "Bordro No", "a_bordrono", 90, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Kolon_Ekle("T", 2, "Bordro Tarihi", "a_bordrotar", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Kolon_Ekle("T", 3, "Cari Hesabı", "a_adi", 270, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Kolon_Ekle("T", 4, "Açıklama", "a_aciklama", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Kolon_Ekle("T", 5, "Türü", "a_turx", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Kolon_Ekle("T", 6, "id", "id", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        ' The only numeric column: it has its own format string, so 1234.5 is shown as 1,234.50.
        DGV1.X_Kolon_Ekle("T", 7, "Tutarı", "a_toplam", 80, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Kolon_Ekle("T", 8, "kod", "isltur", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIKFONT)
        DGV1.X_Tasarim_Yukle()
        Lisan_Yukle("T-SET", (Me))
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' The first Try leaves quietly when there is no current cell, or when the row has an empty
    ''' type or bordro number.
    ''' </summary>
    Sub SECX()
        Try
            If NULA(DGV1, DGV1.CurrentCell.RowIndex, "turu") = "" Then Exit Sub
            If NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bordrono") = "" Then Exit Sub
        Catch ex As Exception
            Exit Sub
        End Try

        ' The fields are emptied first so that values from an earlier choice cannot remain.
        BORDRONO = ""
        TURU = ""
        ID = ""
        ISLTUR = ""
        Try
            BORDRONO = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bordrono")
            TURU = NULA(DGV1, DGV1.CurrentCell.RowIndex, "turu")
            ID = NULA(DGV1, DGV1.CurrentCell.RowIndex, "id")
            ISLTUR = NULA(DGV1, DGV1.CurrentCell.RowIndex, "isltur")
        Catch ex As Exception
            ' Reached if reading any of the four columns throws.
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub
        End Try
        ' The form is hidden, not closed, so the caller can still read the filled fields.
        Me.Visible = False

    End Sub

    Private Sub XSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSEC.Click
        SECX()
    End Sub

    ''' <summary>
    ''' Enter runs the search and moves focus to the grid, where a second Enter selects the current
    ''' row.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            XBUL_Click(sender, e)
            DGV1.Focus()
            DGV1.GridView1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Escape in the text box cancels the lookup through XCIK_Click.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                XCIK_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Enter moves focus from ComboBox1 to ComboBox4, then to TextBox1, where Enter runs the
    ''' search.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            ComboBox4.Focus()
        End If
    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A double-click selects the row, the same as the select button.
    ''' </summary>
    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        XSEC_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Escape in the grid goes back to the text box without cancelling; Enter selects the current
    ''' row.
    ''' </summary>
    Private Sub DGV1_XGrid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                TextBox1.Focus()
            Case Keys.Enter
                e.Handled = True
                XSEC_Click(sender, e)
        End Select

    End Sub

End Class
