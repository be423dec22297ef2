' A lookup window that lists the address rows of one account from the cari_adres table, filtered
' by a column, an operator and a search text, and hands the chosen row back through its public
' fields. Load builds the grid columns and the two filter combos. XBUL_Click turns the combo texts
' into a WHERE clause and binds the result to DGV1. SEC copies the current row into KOD, ADI and
' ID and hides the form rather than closing it. The Enter-key handlers chain focus from ComboBox1
' to ComboBox4 to TextBox1, then run the search.
Imports eyaz.eyazdll4
Public Class CARI_ADRES_Y
    ''' <summary>
    ''' KOD is filled from the a_id column, ADI from a_adi and ID from a_sira; they stay empty and
    ''' zero when nothing was chosen.
    ''' </summary>
    Public KOD As String
    Public ADI As String
    Public ID As Int64

    ''' <summary>
    ''' The fields are cleared first, so a failed or cancelled pick never leaves the previous row's
    ''' values behind.
    ''' </summary>
    Sub SEC()
        KOD = ""
        ADI = ""
        ID = 0
        Try
            ' When there is no current cell, CurrentCell is Nothing and this line throws, so
            ' control goes to the Catch below instead of the Exit Sub.
            If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
            KOD = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
            ADI = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_adi")
            ID = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_sira")
        Catch ex As Exception
            ' On failure the form stays visible so the user can pick again.
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub
        End Try
        ' The form is only hidden on success, so the instance and its filled fields stay available
        ' after the pick.
        Me.Visible = False
    End Sub
    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Closing also just sets Visible to False, the same as the exit button.
    ''' </summary>
    Private Sub CARI_ADRES_Y_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Setup runs in Load, so the columns and combo items are already in place before the first
    ''' search binds a DataTable.
    ''' </summary>
    Private Sub CARI_ADRES_Y_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim IPG As New IZGARA2
        ' a_id, a_sira and a_ulke are added with 0 in the fifth argument and False flags, unlike
        ' the text columns, which get 150 or 100 and True.
        DGV1.X_Kolon_Ekle("T", 0, "Cari_Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Adres Sira", "a_sira", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Adres Tanımı", "a_adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Adres 1.Satır", "a_adres1", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Adres 2.Satır", "a_adres2", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Adres 3.Satır", "a_adres3", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Telefon", "a_tel", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 7, "Fax", "a_fax", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 8, "Gsm", "a_gsm", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 9, "Posta Kodu", "a_pkod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 10, "Ülke Id", "a_ulke", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 11, "Şehir", "a_sehir", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 12, "E-Posta", "a_email", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 13, "Web Adresi", "a_web", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 14, "Vergi Dairesi", "a_vdaire", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 15, "Vergi Nosu", "a_vnosu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()

        ' These texts must match the Case labels in XBUL_Click character for character. An item
        ' with no Case, or the empty first item, leaves caa empty.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("")
        ComboBox1.Items.Add("Adres Tanımı")
        ComboBox1.Items.Add("Adres 1.Satır")
        ComboBox1.Items.Add("Adres 2.Satır")
        ComboBox1.Items.Add("Adres 3.Satır")
        ComboBox1.Items.Add("Telefon")
        ComboBox1.Items.Add("Fax")
        ComboBox1.Items.Add("Gsm")
        ComboBox1.Items.Add("Posta Kodu")
        ComboBox1.Items.Add("Şehir")
        ComboBox1.Items.Add("E-Posta")
        ComboBox1.Items.Add("Web Adresi")
        ComboBox1.Items.Add("Vergi Dairesi")
        ComboBox1.Items.Add("Vergi Nosu")

        ' Operator items go through Sozlukde_Bul with the same keys XBUL_Click uses in its Case
        ' values, so the comparison still matches whatever text is returned.
        ComboBox4.Items.Add("")
        ComboBox4.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))

        ' Setting Text to an existing item selects it, and XBUL_Click reads SelectedItem, so these
        ' defaults make a search by address name with "Benzer" work straight away.
        ComboBox1.Text = "Adres Tanımı"
        ComboBox4.Text = Sozlukde_Bul("Benzer", L_LISAN)
    End Sub
    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim Sorgu As String = ""
        Dim Sart As String = ""
        Dim caa As String = ""
        Dim Deger As String = ""
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim DT As New DataTable
        Dim GnSayac As Integer = 0
        Dim DS As New DataSet

        ' A column clause is added only when the column, the operator and a non-blank text are all
        ' given. Otherwise Sart stays empty and the fallback below lists every address of the
        ' account.
        If ComboBox1.GetItemText(If(ComboBox1.SelectedItem, "")).ToString() <> "" Then
            If ComboBox4.GetItemText(If(ComboBox4.SelectedItem, "")).ToString() <> "" Then
                If Trim(TextBox1.Text) <> "" Then
                    Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString()
                        Case "Adres Tanımı"
                            caa = "a_adi"
                        Case "Adres 1.Satır"
                            caa = "a_adres1"
                        Case "Adres 2.Satır"
                            caa = "a_adres2"
                        Case "Adres 3.Satır"
                            caa = "a_adres3"
                        Case "Telefon"
                            caa = "a_tel"
                        Case "Fax"
                            caa = "a_fax"
                        Case "Gsm"
                            caa = "a_gsm"
                        Case "Posta Kodu"
                            caa = "a_pkod"
                        Case "Şehir"
                            caa = "a_sehir"
                        Case "E-Posta"
                            caa = "a_email"
                        Case "Web Adresi"
                            caa = "a_web"
                        Case "Vergi Dairesi"
                            caa = "a_vdaire"
                        Case "Vergi Nosu"
                            caa = "a_vnosu"
                    End Select
                    ' Deger is the SQL operator. s2 is placed before the text and s1 after it, and
                    ' only Like uses them.
                    Select Case ComboBox4.GetItemText(ComboBox4.SelectedItem).ToString()
                        Case Sozlukde_Bul("Eşit", L_LISAN)
                            Deger = "="
                            s1 = ""
                            s2 = ""
                        Case Sozlukde_Bul("Benzer", L_LISAN)
                            Deger = "Like"
                            s1 = "%"
                            ' With "Benzer", the text Ank gives N'Ank%' (starts with) when
                            ' unchecked, and N'%Ank%' (contains) when checked.
                            If CheckBox1.Checked = True Then
                                s2 = "%"
                            Else
                                s2 = ""
                            End If
                        Case Sozlukde_Bul("Eşit Değil", L_LISAN)
                            Deger = "<>"
                            s1 = ""
                            s2 = ""
                        Case Sozlukde_Bul("Büyük", L_LISAN)
                            Deger = ">"
                            s1 = ""
                            s2 = ""
                        Case Sozlukde_Bul("Küçük", L_LISAN)
                            Deger = "<"
                            s1 = ""
                            s2 = ""
                    End Select
                    ' The column name comes only from the fixed Case list, the account id passes
                    ' through Val, and single quotes in the text are doubled, so O'Neil becomes
                    ' N'O''Neil'.
                    Sart = " Where (" & "a_id" & " = " & Val(Label1.Tag) & ") AND (" & caa & " " & Deger & " N'" & s2 & TextBox1.Text.Replace("'", "''") & s1 & "')"
                End If
            End If
        End If

        ' Both branches always filter on the account id taken from Label1.Tag.
        If Sart = "" Then
            Sart = " WHERE(" & "a_id" & " = " & Val(Label1.Tag) & ")"
        End If

        ' The button is disabled while the query runs, which blocks a second click from starting
        ' another search.
        XBUL.Enabled = False
        FARE(Me, 1)
        Sorgu = ""
        ' The selected column names match the DataPropertyName values given to X_Kolon_Ekle in
        ' Load, so the binding fills the prepared columns.
        Sorgu = "SELECT a_id, a_sira, a_adi, a_adres1, a_adres2, a_adres3, a_tel, a_fax, a_gsm, a_pkod, a_ulke, a_sehir, a_email, a_web, a_vdaire, a_vnosu"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "cari_adres"
        Sorgu = Sorgu & " " & Sart & " "
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        DGV1.DataSource = DT
        ' The window title shows how many rows the last search returned.
        Me.Text = "Cari Hesap Sevk Adresleri Yardımı   ( Bulunan Kayıt Sayısı : " & DT.Rows.Count & " ) "
        FARE(Me, 0)
        XBUL.Enabled = True
    End Sub
    Private Sub XSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSEC.Click
        SEC()
    End Sub
    ''' <summary>
    ''' Enter is marked handled so it does not reach the control's default handling, and focus moves
    ''' on to the operator combo.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : ComboBox4.Focus()
    End Sub
    Private Sub ComboBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox1.Focus()
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter in the search box runs the same code as the find button and then moves focus to
        ' the grid for selection.
        If e.KeyChar = Chr(13) Then e.Handled = True : XBUL_Click(sender, e) : DGV1.Focus()
    End Sub

    ''' <summary>
    ''' A double-click on the grid picks the current row, the same as the select button.
    ''' </summary>
    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        SEC()
    End Sub

    ''' <summary>
    ''' In the grid, Enter picks the row and Escape returns focus to the search text for a new
    ''' query.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : SEC()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True : TextBox1.Focus()
        End If
    End Sub
End Class
