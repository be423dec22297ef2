' Searches the stock table and hands the code of a picked row back to a calling form's control.
' Load builds the grid columns and the search options, then runs the first search. After that,
' typing or changing the field, match mode or "anywhere" box runs the search again. Picks made by
' button, double-click or Enter all go through SEC, so the caller must set METINKUTU, and may set
' CAGIRAN, before the user picks.
Imports eyaz.eyazdll4

''' <summary>
''' A stock list that stays open beside a document (an MDI window): it narrows the stock cards
''' as the user types, and each pick writes the stock's code into the caller's box (METINKUTU)
''' and brings the caller (CAGIRAN) back, where Enter adds the line. STU, when set, lists only
''' that stock type; CTUR names the calling document ("FATURAPAR", "SAYIMFISI").
''' </summary>
Public Class STOK_Y_0
    Public CAGIRAN As Form
    Public METINKUTU As Control
    Public CTUR As String = ""
    Public STU As String = ""

    ''' <summary>Writes the current row's code into the caller's box and turns to the caller.</summary>
    Sub SEC()
        Dim KOD As String = ""
        Try
            ' An empty grid or a negative row index returns without a message. A missing current
            ' cell throws instead, and the catch shows the warning.
            If DGV1.Rows.Count = 0 OrElse DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
            KOD = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_kod")
        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub
        End Try
        ' If the caller never set the box, or has closed it, the pick is dropped without a
        ' message.
        If METINKUTU Is Nothing OrElse METINKUTU.IsDisposed Then Exit Sub
        METINKUTU.Text = KOD
        ' The caller is activated before the box takes focus, so the focus lands in a window that
        ' is already in front.
        If CAGIRAN IsNot Nothing AndAlso Not CAGIRAN.IsDisposed Then CAGIRAN.Activate()
        METINKUTU.Focus()
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    Private Sub STOK_Y_0_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        ' The field names given here are the ones XBUL_Click selects and SEC reads (a_kod), so the
        ' grid, the query and SEC must be changed together.
        DGV1.X_Kolon_Ekle("T", 0, "Stok Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 250, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Barkod", "a_barkod", 110, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Birim", "a_birim", 60, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Miktar", "a_kalan", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Satış Fiyatı", "a_sfiyat", 90, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 7, "Türü", "a_tur", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()

        ' The texts must match the Case labels in Alan(); the column is never taken from the user.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Kodu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Adı", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Özel Kodu", L_LISAN))
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ' The search starts on Adı, which Alan maps to a_adi, with the Benzer match mode.
        ComboBox1.SelectedIndex = 1
        ComboBox4.SelectedIndex = 0
        ' Any parameter value other than "1" leaves the anywhere box unchecked.
        If Parametre(-1, "021") = "1" Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        Lisan_Yukle("T-SET", Me)
        ' The form is not yet visible here. The change handlers test Me.Visible, so setting the
        ' boxes above starts no searches and this call runs the only one.
        XBUL_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Any index other than 0, 2 or 3, including -1 when nothing is chosen, falls back to a_adi.
    ''' Only these fixed names are joined into the SQL text.
    ''' </summary>
    Private Function Alan() As String
        Select Case ComboBox1.SelectedIndex
            Case 0 : Return "a_kod"
            Case 2 : Return "a_barkod"
            Case 3 : Return "a_okod"
            Case Else : Return "a_adi"
        End Select
    End Function

    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim Sorgu As String = ""
        Dim Sart As String = ""
        Dim Deger As String = TextBox1.Text
        Dim DT As DataTable
        Sorgu = "SELECT a_id, a_kod, a_adi, a_barkod, a_birim, a_kalan, a_sfiyat, a_tur"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "stok"
        If STU <> "" Then Sart = " WHERE a_tur = @TUR"
        ' Blank or space-only text adds no field condition, so every stock row is listed (or every
        ' row of type STU).
        If Trim(Deger) <> "" Then
            ' Example: STU "X", text "ab", field Kodu, Benzer, box checked gives WHERE a_tur =
            ' @TUR AND a_kod LIKE @DEGER, with @DEGER = "%ab%".
            Sart = Sart & If(Sart = "", " WHERE ", " AND ") & Alan()
            If ComboBox4.SelectedIndex = 1 Then
                Sart = Sart & " = @DEGER"
            Else
                ' Benzer matches from the start; with the box checked, anywhere in the field.
                Sart = Sart & " LIKE @DEGER"
                Deger = Deger & "%"
                If CheckBox1.Checked = True Then Deger = "%" & Deger
            End If
        End If
        Sorgu = Sorgu & Sart & " ORDER BY a_kod"
        ' The button and cursor are restored after the Try block, so a failed query does not leave
        ' them disabled or busy.
        XBUL.Enabled = False
        FARE(Me, 1)
        Try
            ' Both parameters are passed on every call, even when the WHERE clause uses neither of
            ' them.
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, Sorgu, "@DEGER", Deger, "@TUR", STU)
            DGV1.DataSource = DT
            Me.Text = Sozlukde_Bul("Stok Listesi", L_LISAN) & "   ( " & Sozlukde_Bul("Bulunan Kayıt Sayısı", L_LISAN) & " : " & DT.Rows.Count & " ) "
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        FARE(Me, 0)
        XBUL.Enabled = True
    End Sub

    Private Sub XSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSEC.Click
        SEC()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Each keystroke runs a new query once the form is shown.
        If Me.Visible Then XBUL_Click(sender, e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, CheckBox1.CheckedChanged
        ' These changes only matter when there is text to filter on, so an empty box skips the
        ' query.
        If Me.Visible AndAlso Trim(TextBox1.Text) <> "" Then XBUL_Click(sender, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Handling Enter stops the key from reaching the text box. Focus moves to the grid
            ' only when there are rows to pick from.
            If DGV1.Rows.Count <> 0 Then DGV1.Focus() : DGV1.GridView1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
            Case Keys.Down
                If DGV1.Rows.Count <> 0 Then e.Handled = True : DGV1.Focus() : DGV1.GridView1.Focus()
        End Select
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        SEC()
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter picks the current row. Escape returns to the search box, where a second Escape
            ' closes the form.
            e.Handled = True : SEC()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True : TextBox1.Focus()
        End If
    End Sub
End Class
