Imports eyaz.eyazdll4

''' <summary>
''' Account (cari) lookup: lists the firm's accounts, narrows them as the user types in the
''' chosen field, and hands the picked account back in KOD, ADI and ID. A caller that opens it
''' with F3 and Ctrl (Bul_Sira 1) or Shift (Bul_Sira 2) starts it searching Bul_Deger by code
''' or by name. Several rows may be selected; callers that want them all read DGV1.
''' </summary>
Public Class CARI_Y
    Public KOD As String = ""
    Public ADI As String = ""
    Public ID As Int64 = 0
    Public Bul_Deger As String = ""
    Public Bul_Sira As Integer = 1

    ''' <summary>Fills KOD, ADI and ID from the current row and hides the dialog.</summary>
    Sub SEC()
        KOD = ""
        ADI = ""
        ID = 0
        Try
            If DGV1.Rows.Count = 0 OrElse DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
            KOD = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_kod")
            ADI = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_adi")
            ID = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub
        End Try
        ' Hiding keeps this instance, so the caller can still read KOD, ADI, ID and DGV1.
        Me.Visible = False
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        KOD = ""
        ADI = ""
        ID = 0
        Me.Visible = False
    End Sub

    Private Sub CARI_Y_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "Cari Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Cari Kodu", "a_kod", 120, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Cari Adı", "a_adi", 250, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Hesap Türü", "a_htur", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Hesap Grubu", "a_hgrp", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Şehir", "a_fsehir", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Telefon", "a_ftel", 90, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 7, "Gsm", "a_fgsm", 90, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 8, "Vergi Dairesi", "a_vd", 90, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 9, "Vergi No", "a_vn", 90, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 10, "Özel Kodu", "a_barkod", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 11, "A/P", "a_akpas", 40, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
        ' Several accounts may be picked at once (AdresBaski reads every selected row of DGV1).
        DGV1.GridView1.OptionsSelection.MultiSelect = True

        ' The texts must match the Case labels in Alan(); the column is never taken from the user.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Kodu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Adı", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Şehir", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Telefon", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Vergi No", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Özel Kodu", L_LISAN))
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ComboBox1.SelectedIndex = 1
        ComboBox4.SelectedIndex = 0
        If Parametre(-1, "021") = "1" Then CheckBox1.Checked = True Else CheckBox1.Checked = False

        ' F3 with Ctrl searches the code typed in the caller's box, with Shift its name.
        If Bul_Deger <> "" Then
            If Bul_Sira = 2 Then ComboBox1.SelectedIndex = 1 Else ComboBox1.SelectedIndex = 0
            TextBox1.Text = Bul_Deger
        End If
        Lisan_Yukle("T-SET", Me)
        XBUL_Click(sender, e)
    End Sub

    Private Sub CARI_Y_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Bul_Deger <> "" AndAlso DGV1.Rows.Count > 0 Then
            DGV1.Focus()
        Else
            TextBox1.Focus()
            TextBox1.SelectAll()
        End If
    End Sub

    ''' <summary>The column that the chosen search field names.</summary>
    Private Function Alan() As String
        Select Case ComboBox1.SelectedIndex
            Case 0 : Return "a_kod"
            Case 2 : Return "a_fsehir"
            Case 3 : Return "a_ftel"
            Case 4 : Return "a_vn"
            Case 5 : Return "a_barkod"
            Case Else : Return "a_adi"
        End Select
    End Function

    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim Sorgu As String = ""
        Dim Deger As String = TextBox1.Text
        Dim DT As DataTable
        Sorgu = "SELECT a_id, a_kod, a_adi, a_htur, a_hgrp, a_fsehir, a_ftel, a_fgsm, a_vd, a_vn, a_barkod, a_akpas"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "cari"
        If Trim(Deger) <> "" Then
            If ComboBox4.SelectedIndex = 1 Then
                Sorgu = Sorgu & " WHERE " & Alan() & " = @DEGER"
            Else
                ' Benzer matches from the start; with the box checked, anywhere in the field.
                Sorgu = Sorgu & " WHERE " & Alan() & " LIKE @DEGER"
                Deger = Deger & "%"
                If CheckBox1.Checked = True Then Deger = "%" & Deger
            End If
        End If
        Sorgu = Sorgu & " ORDER BY a_kod"
        XBUL.Enabled = False
        FARE(Me, 1)
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, Sorgu, "@DEGER", Deger)
            DGV1.DataSource = DT
            Me.Text = Sozlukde_Bul("Cari Hesap Yardımı", L_LISAN) & "   ( " & Sozlukde_Bul("Bulunan Kayıt Sayısı", L_LISAN) & " : " & DT.Rows.Count & " ) "
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        FARE(Me, 0)
        XBUL.Enabled = True
    End Sub

    Private Sub XSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSEC.Click
        SEC()
    End Sub

    ''' <summary>The list follows what is typed.</summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Me.Visible Then XBUL_Click(sender, e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, CheckBox1.CheckedChanged
        If Me.Visible AndAlso Trim(TextBox1.Text) <> "" Then XBUL_Click(sender, e)
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : ComboBox4.Focus()
    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves to the list to pick a row.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If DGV1.Rows.Count <> 0 Then DGV1.Focus() : DGV1.GridView1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                XCIK_Click(sender, e)
            Case Keys.Down
                If DGV1.Rows.Count <> 0 Then e.Handled = True : DGV1.Focus() : DGV1.GridView1.Focus()
        End Select
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        SEC()
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        ' In the list, Enter picks the current row and Escape goes back to the search text.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True : SEC()
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True : TextBox1.Focus()
        End If
    End Sub
End Class
