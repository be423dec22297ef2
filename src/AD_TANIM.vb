Imports eyaz.eyazdll4

''' <summary>
''' A list of names kept in one column (a_adi) of a table: the firm's account types, account
''' groups and stock units, the cities of a country (a_ulke), the departments of a branch and
''' the units of a department. Opened from the menu it adds and deletes names; opened by a
''' caller as a dialog, Seç (or a double click) hands the chosen name back in KOD.
''' </summary>
Public Class AD_TANIM
    Public KOD As String = ""
    Protected TABLO As String = ""
    Protected BASLIK As String = ""
    ''' <summary>True for a list kept per country (a_ulke holds the tbl_ulke id).</summary>
    Protected ULKELI As Boolean = False
    ''' <summary>A list kept under another record: the column that holds its id, the query (a_id, a_adi) that lists those records and their caption.</summary>
    Protected UST_KOLON As String = ""
    Protected UST_SQL As String = ""
    Protected UST_BASLIK As String = ""
    ''' <summary>True when the table numbers its rows in a_id.</summary>
    Protected ID_VAR As Boolean = False

    Private Sub AD_TANIM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ULKELI Then
            UST_KOLON = "a_ulke" : UST_SQL = "SELECT a_id, a_adi FROM tbl_ulke ORDER BY a_adi" : UST_BASLIK = "Ülke"
        End If
        Me.Text = " " & BASLIK
        Label4.Text = BASLIK
        Label1.Text = UST_BASLIK
        Label1.Visible = UST_KOLON <> ""
        ComboBox1.Visible = UST_KOLON <> ""
        If UST_KOLON <> "" Then
            ComboBox1.DisplayMember = "a_adi"
            ComboBox1.ValueMember = "a_id"
            ComboBox1.DataSource = SQL_TABLO(UST_SQL, "T", False, False, False)
        End If
        Liste_Doldur()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Function Ust() As Long
        Return CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
    End Function

    ''' <summary>The WHERE condition of the parent record, with its parameter pair, when the list has one.</summary>
    Private Function Ust_Sart(ByVal Prm As List(Of Object)) As String
        If UST_KOLON = "" Then Return ""
        Prm.Add("@UST") : Prm.Add(Ust())
        Return UST_KOLON & " = @UST"
    End Function

    Private Sub Liste_Doldur()
        Dim Prm As New List(Of Object)
        Dim Sart As String = Ust_Sart(Prm)
        Dim SQL As String = "SELECT a_adi FROM " & TABLO & If(Sart = "", "", " WHERE " & Sart) & " ORDER BY a_adi"
        Dim DT As DataTable
        ListBox1.Items.Clear()
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        For I As Integer = 0 To DT.Rows.Count - 1
            ListBox1.Items.Add(NULA(DT, I, "a_adi"))
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If Me.Visible Then Liste_Doldur()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Adi As String = Trim(TextBox1.Text)
        Dim Prm As New List(Of Object) From {"@ADI", Adi}
        Dim Kolon As String = "a_adi", Deg As String = "@ADI"
        If Adi = "" Then
            SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If ListBox1.Items.Contains(Adi) Then
            SORU("Uyarı", "Kod tekrarı ", "T")
            Exit Sub
        End If
        If UST_KOLON <> "" Then
            Kolon &= ", " & UST_KOLON : Deg &= ", @UST"
            Prm.Add("@UST") : Prm.Add(Ust())
        End If
        Try
            If ID_VAR Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & TABLO & " (a_id, " & Kolon & ") SELECT COALESCE(MAX(a_id), 0) + 1, " & Deg & " FROM " & TABLO, Prm.ToArray)
            Else
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & TABLO & " (" & Kolon & ") VALUES (" & Deg & ")", Prm.ToArray)
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        TextBox1.Text = ""
        Liste_Doldur()
        TextBox1.Focus()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim Prm As New List(Of Object)
        Dim Sart As String
        If ListBox1.SelectedItem Is Nothing Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        End If
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Prm.Add("@ADI") : Prm.Add(ListBox1.SelectedItem.ToString)
        Sart = Ust_Sart(Prm)
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & TABLO & " WHERE a_adi = @ADI" & If(Sart = "", "", " AND " & Sart), Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Liste_Doldur()
    End Sub

    Private Sub B_SEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SEC.Click
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        KOD = ListBox1.SelectedItem.ToString
        Kapat()
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        B_SEC_Click(sender, e)
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Kapat()
    End Sub

    ''' <summary>A dialog hides so the caller can read KOD; a window of the main menu closes.</summary>
    Private Sub Kapat()
        If Me.Modal Then Me.Visible = False Else Me.Close()
    End Sub

    ''' <summary>The main menu counted the window as open (U_YONET.EKLE) under its title.</summary>
    Private Sub AD_TANIM_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART(BASLIK)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            B_KAYIT_Click(sender, e)
        End If
    End Sub
End Class
