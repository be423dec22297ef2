' Lets the user filter the log table (named with the KUL.tfrm prefix) by date range, operation,
' module and user, and shows the matching rows in XGrid1. The Load handler fills the filter lists
' and defines the grid columns, and the module and user lists must be ready before Button1 runs
' its query. Button1 builds the SQL from the current filter values and rebinds the grid. Focus
' changes in the grid call Detay_Ver, which copies the focused row's a_notlar text into TextBox1.
Imports eyaz

Public Class A_KAYLOG
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The Tag is set to "1" before Dispose, while the control still exists.
        Button2.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub A_KAYLOG_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    Private Sub A_KAYLOG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Chains the controls through ENT_GIT: the first date box points to the second, and the
        ' second points to Button1.
        Ttextbox1.ENT_GIT = Ttextbox2
        Ttextbox2.ENT_GIT = Button1

        ' The default range is the whole current year, written as day.month.year text that Button1
        ' converts with TTAR.TR2UK.
        Ttextbox1.TextBox1.Text = "01.01." & Now.Year
        Ttextbox2.TextBox1.Text = "31.12." & Now.Year

        ' XL_Tumu goes first as index 0 because Button1 skips this filter when the text equals it.
        ' Every other item is compared literally with a_islem, so it must match the stored text
        ' exactly.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(XL_Tumu)
        ComboBox1.Items.Add("Silindi")
        ComboBox1.Items.Add(XL_ONAYIPTAL)
        ComboBox1.SelectedIndex = 0

        ' These items are matched literally against a_sistem, so adding or renaming one only
        ' filters correctly if the stored module text is the same.
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(XL_Tumu)
        ComboBox2.Items.Add("Cari Kartı")
        ComboBox2.Items.Add("Stok Kartı")
        ComboBox2.Items.Add("Kasa Kartı")
        ComboBox2.Items.Add("Banka Kartı")
        ComboBox2.Items.Add("Personel Kartı")
        ComboBox2.Items.Add("Kullanıcı Kartı")
        ComboBox2.Items.Add("Çek/Senet Kartı")
        ComboBox2.Items.Add("ÇS Bordro")
        ComboBox2.Items.Add("Sipariş Fişleri")
        ComboBox2.Items.Add("Satış İrsaliyesi")
        ComboBox2.Items.Add("Alış İrsaliyesi")
        ComboBox2.Items.Add("Satış Faturası")
        ComboBox2.Items.Add("Alış Faturası")
        ComboBox2.Items.Add("Cari İşlem")
        ComboBox2.Items.Add("Kasa İşlem")
        ComboBox2.Items.Add("Banka İşlem")
        ComboBox2.Items.Add("Personel İşlem")
        ComboBox2.Items.Add("Firma Kartı")
        ComboBox2.SelectedIndex = 0

        Dim XTFNT As New Font("Arial", 8, FontStyle.Bold)
        ' Each column is bound to a field name that Button1's query returns under the same name,
        ' so the ukod and uadi aliases there must stay in step with these calls.
        XGrid1.X_Kolon_Ekle("T", 0, "a_userid", "a_userid", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, XTFNT)

        XGrid1.X_Kolon_Ekle("T", 1, "Tarih", "a_starih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 2, "Saat", "a_ssaat", 100, 20, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 3, "Prog.Modül", "a_sistem", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 4, "Log.İşlem", "a_islem", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)

        XGrid1.X_Kolon_Ekle("T", 5, "Kul.Kodu", "ukod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 6, "Kul.Adı", "uadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)

        XGrid1.X_Kolon_Ekle("T", 7, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 8, "Belge No", "a_belge", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 9, "Belge Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 10, "Belge Tur", "a_tur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 11, "Belge Id", "a_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)
        XGrid1.X_Kolon_Ekle("T", 12, "Belge İçerik", "a_notlar", 300, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XTFNT)

        ' Called only after every column has been added.
        XGrid1.X_Tasarim_Yukle()

        Dim XSQL As String
        Dim XTABLO As New DataTable
        XSQL = ""
        ' Loads every user ordered by name to fill the user filter.
        XSQL = "SELECT a_id, a_adi"
        XSQL = XSQL & " FROM tbl_user"
        XSQL = XSQL & " ORDER BY a_adi"
        XTABLO = SQL_TABLO(XSQL, "T", False, False, False)

        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu)

        Dim SNO As Long
        For SNO = 0 To XTABLO.Rows.Count - 1
            ' Each item is the name passed through Yasla with 200 and "SOL", followed by the id.
            ' Button1 reads the id back with Mid(text, 200, 10). If the padded name fills 200
            ' characters ending in spaces, an id of 17 comes back as " 17", which Trim and Val
            ' turn into 17.
            ComboBox3.Items.Add(Yasla(NULA(XTABLO, SNO, "a_adi"), 200, "SOL") & NULN(XTABLO, SNO, "a_id"))
        Next

        ComboBox3.SelectedIndex = 0

        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim XSQL As String = ""
        Dim XTABLO As New DataTable

        XSQL = ""
        ' The INNER JOIN on a_userid = tbl_user.a_id leaves out any log row whose user has no
        ' match in tbl_user.
        XSQL = "SELECT " & KUL.tfrm & "kaylog.a_userid, " & KUL.tfrm & "kaylog.a_starih, " & KUL.tfrm & "kaylog.a_ssaat, " & KUL.tfrm & "kaylog.a_sistem, " & KUL.tfrm & "kaylog.a_islem, " & KUL.tfrm & "kaylog.a_tur, "
        XSQL = XSQL & " " & KUL.tfrm & "kaylog.a_id, " & KUL.tfrm & "kaylog.a_kod, " & KUL.tfrm & "kaylog.a_belge, " & KUL.tfrm & "kaylog.a_adi, " & KUL.tfrm & "kaylog.a_notlar, tbl_user.a_kod AS ukod, "
        XSQL = XSQL & " tbl_user.a_adi AS uadi"
        XSQL = XSQL & " FROM " & KUL.tfrm & "kaylog INNER JOIN"
        XSQL = XSQL & " tbl_user ON " & KUL.tfrm & "kaylog.a_userid = tbl_user.a_id"
        XSQL = XSQL & " WHERE "
        ' Both dates are converted and have their single quotes doubled. BETWEEN includes both end
        ' dates.
        XSQL = XSQL & " (" & KUL.tfrm & "kaylog.a_starih BETWEEN N'" & Replace(TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(Ttextbox2.TextBox1.Text), "'", "''") & "') "
        ' Each optional filter is added only when its list shows something other than XL_Tumu.
        If ComboBox1.Text <> XL_Tumu Then XSQL = XSQL & " AND (" & KUL.tfrm & "kaylog.a_islem = N'" & Replace(ComboBox1.Text, "'", "''") & "')"
        If ComboBox2.Text <> XL_Tumu Then XSQL = XSQL & " AND (" & KUL.tfrm & "kaylog.a_sistem = N'" & Replace(ComboBox2.Text, "'", "''") & "') "
        ' The id goes in unquoted as a number. Val returns 0 for text that is not numeric.
        If ComboBox3.Text <> XL_Tumu Then XSQL = XSQL & " AND (" & KUL.tfrm & "kaylog.a_userid = " & Val(Trim(Mid(ComboBox3.Text, 200, 10))) & ") "

        XTABLO = SQL_TABLO(XSQL, "TABLO", False, False, False)

        ' Every search replaces the previous DataSource with a new table.
        XGrid1.DataSource = XTABLO
    End Sub

    Public Sub Detay_Ver()
        ' Any exception while reading the focused row clears TextBox1 instead of leaving stale
        ' text.
        Try
            TextBox1.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_notlar")
        Catch ex As Exception
            TextBox1.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Both a column change and a row change refresh the detail box, so it always follows the
    ''' focused cell.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Detay_Ver()
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Detay_Ver()
    End Sub
End Class
