' Message template lookup. The load handler builds the grid and search options, then runs XBUL
' once. XBUL rebuilds its query each time from the chosen field (Alan), the match mode and the
' leading-wildcard checkbox. Typing and option changes rerun it once the window is visible. SEC
' copies the current row into KOD, ADI and ID and hides the window rather than closing it, so the
' caller reads those fields afterwards. XCIK and Escape hide it with the fields emptied.
Imports eyaz.eyazdll4

''' <summary>
''' Message template (mesajsablon) lookup: lists the firm's templates with their type, narrows
''' them as the user types, and hands the picked template's code back in KOD.
''' </summary>
Public Class MESAJSABLON_Y
    ''' <summary>
    ''' SEC fills these fields, and both SEC and XCIK reset them to empty and 0; an empty KOD after
    ''' hiding means nothing was picked.
    ''' </summary>
    Public KOD As String = ""
    Public ADI As String = ""
    Public ID As Int64 = 0

    Sub SEC()
        ' Cleared first, so an empty grid or a failed read returns nothing.
        KOD = ""
        ADI = ""
        ID = 0
        Try
            ' With no rows the window simply stays open. A missing CurrentCell throws and is
            ' caught below as a warning.
            If DGV1.Rows.Count = 0 OrElse DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
            KOD = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_kod")
            ADI = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_adi")
            ID = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub
        End Try
        ' Hiding keeps the form object alive, so the caller can still read the picked values.
        Me.Visible = False
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        KOD = ""
        ADI = ""
        ID = 0
        Me.Visible = False
    End Sub

    Private Sub MESAJSABLON_Y_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        ' The id column has width 0 so it is not seen, yet SEC still reads a_id from it.
        DGV1.X_Kolon_Ekle("T", 0, "Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Şablon Kodu", "a_kod", 110, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Şablon Adı", "a_adi", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Mesaj Tipi", "tip_adi", 110, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Mesaj", "a_mesaj", 300, 500, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Kodu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Adı", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Mesaj", L_LISAN))
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ' Setting these indexes fires the change handler, but the window is not yet visible, so no
        ' search runs from it.
        ComboBox1.SelectedIndex = 1
        ComboBox4.SelectedIndex = 0
        ' Parameter 021 decides whether the LIKE pattern also gets a leading %.
        If Parametre(-1, "021") = "1" Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        Lisan_Yukle("T-SET", Me)
        ' The first search runs with an empty box, so it lists every template ordered by code.
        XBUL_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Index 1 and any other value, such as -1 with nothing selected, fall back to the name column.
    ''' </summary>
    Private Function Alan() As String
        Select Case ComboBox1.SelectedIndex
            Case 0 : Return "SAB.a_kod"
            Case 2 : Return "SAB.a_mesaj"
            Case Else : Return "SAB.a_adi"
        End Select
    End Function

    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim Sorgu As String = ""
        Dim Deger As String = TextBox1.Text
        Dim DT As DataTable
        Sorgu = "SELECT SAB.a_id, SAB.a_kod, SAB.a_adi, TIP.a_adi AS tip_adi, SAB.a_mesaj"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "mesajsablon AS SAB LEFT OUTER JOIN " & KUL.tfrm & "mesajtip AS TIP ON SAB.a_tip = TIP.a_id"
        ' Whitespace-only text adds no WHERE clause; @DEGER is still passed but not used.
        If Trim(Deger) <> "" Then
            If ComboBox4.SelectedIndex = 1 Then
                ' Eşit compares the text exactly as typed, without trimming.
                Sorgu = Sorgu & " WHERE " & Alan() & " = @DEGER"
            Else
                ' For "ABC" the pattern is "ABC%" (starts with), or "%ABC%" (contains) when
                ' CheckBox1 is checked.
                Sorgu = Sorgu & " WHERE " & Alan() & " LIKE @DEGER"
                Deger = Deger & "%"
                If CheckBox1.Checked = True Then Deger = "%" & Deger
            End If
        End If
        Sorgu = Sorgu & " ORDER BY SAB.a_kod"
        ' Both the button and FARE are restored after the Try, so a failed query does not leave
        ' them changed.
        XBUL.Enabled = False
        FARE(Me, 1)
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, Sorgu, "@DEGER", Deger)
            DGV1.DataSource = DT
            Me.Text = Sozlukde_Bul("Mesaj Şablonları Yardımı", L_LISAN) & "   ( " & Sozlukde_Bul("Bulunan Kayıt Sayısı", L_LISAN) & " : " & DT.Rows.Count & " ) "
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
        ' Each keystroke searches again; the Visible check skips changes made during loading.
        If Me.Visible Then XBUL_Click(sender, e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, CheckBox1.CheckedChanged
        ' Without search text these options do not change the query, so no search runs.
        If Me.Visible AndAlso Trim(TextBox1.Text) <> "" Then XBUL_Click(sender, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter moves into the grid, where a second Enter picks the row.
            If DGV1.Rows.Count <> 0 Then DGV1.Focus() : DGV1.GridView1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Escape Then XCIK_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        SEC()
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : SEC()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape in the grid returns to the search box, and Escape there cancels the lookup.
            e.Handled = True : TextBox1.Focus()
        End If
    End Sub
End Class
