' Lists user sessions from tbl_kul_io, joined to their user and firm, for the single entry date
' typed in Ttextbox1. Loading the form defines the grid columns, puts the date and the three
' filter choices in place, then clicks Button11 so the grid is filled once. Button11_Click builds
' the SQL from the date text and the combo index, runs it through SQL_TABLO and binds the
' resulting table to DGV1.
Imports eyaz.eyazdll4

Public Class A_TINFO
    Private Sub A_TINFO_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub A_TINFO_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Dim fnt As New System.Drawing.Font("Arial", 8, FontStyle.Bold)

        ' The fourth argument of each column call matches a column name or alias returned by the
        ' query in Button11_Click (u_kod is the alias of tbl_user.a_kod), so the two lists have to
        ' be kept in step.
        DGV1.X_Kolon_Ekle("T", 1, "G.Tarih", "a_gtarih", 100, 100, "", "dd.MM.yyyy", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 2, "G.Saati", "a_gsaat", 100, 100, "", "HH:mm:ss", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 3, "Tanım Kodu", "a_pid", 100, 100, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)

        DGV1.X_Kolon_Ekle("T", 4, "Ç.Tarih", "a_ctarih", 100, 100, "", "dd.MM.yyyy", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 5, "Ç.Saati", "a_csaat", 100, 100, "", "HH:mm:ss", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)

        DGV1.X_Kolon_Ekle("T", 6, "Bilgisayar Adı", "a_bilgisayar", 100, 100, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 7, "IP Adresi", "a_ip", 100, 100, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)

        DGV1.X_Kolon_Ekle("T", 8, "Kul.Kodu", "u_kod", 100, 100, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 9, "Kul.Adı", "u_adi", 100, 100, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)

        DGV1.X_Kolon_Ekle("T", 10, "Fir.Kodu", "f_kod", 100, 100, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        DGV1.X_Kolon_Ekle("T", 11, "Fir.Adı", "f_adi", 100, 100, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)

        DGV1.X_Tasarim_Yukle()

        ' Button11_Click reads this text as the entry-date filter, so the first list uses
        ' TTAR.TARIH.
        Ttextbox1.TextBox1.Text = TTAR.TARIH

        ComboBox1.Items.Clear()
        ' Item order carries the meaning: Button11_Click treats index 0 as all rows, 1 as sessions
        ' still open and 2 as closed ones. Sozlukde_Bul only changes the label text, not the
        ' index.
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Tüm Kayıtlar.", L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Hala Bağlı Olanlar.", L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Bağlantıyı Kesmiş Olanlar.", L_LISAN))
        ' Selected before the click below, so the first query lists only open sessions.
        ComboBox1.SelectedIndex = 1

        ' Runs Button11_Click directly, so the grid is filled before the form is shown.
        Button11.PerformClick()

        Me.Location = New Point(0, 0)

        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me) ' lisan kontrolü ------------------
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As System.EventArgs) Handles B_CIK.Click

        B_CIK.Tag = "1"
        Me.Dispose()

    End Sub

    Private Sub Button11_Click(sender As Object, e As System.EventArgs) Handles Button11.Click


        Dim Qsorgu As String = ""
        Dim dttablo As New DataTable

        Qsorgu = ""
        Qsorgu = "SELECT tbl_kul_io.a_gtarih, tbl_kul_io.a_gsaat, tbl_kul_io.a_pid, tbl_kul_io.a_ctarih, tbl_kul_io.a_csaat, tbl_kul_io.a_bilgisayar, tbl_kul_io.a_ip, "
        Qsorgu += " tbl_user.a_kod AS u_kod, tbl_user.a_adi AS u_adi, tbl_firma.a_kod AS f_kod, tbl_firma.a_adi AS f_adi"
        Qsorgu += " FROM tbl_kul_io INNER JOIN"
        Qsorgu += " tbl_user ON tbl_kul_io.a_user = tbl_user.a_id INNER JOIN"
        Qsorgu += " tbl_firma ON tbl_kul_io.a_firma = tbl_firma.a_id"
        ' The text goes through TTAR.TR2UK, and every single quote is doubled before it sits
        ' inside the N'' literal, so a quote stays part of the string. Only rows whose a_gtarih
        ' equals that value exactly are returned.
        Qsorgu += " Where tbl_kul_io.a_gtarih = N'" & Replace(eyaz.eyazdll4.TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") & "'"
        ' Index 0 adds no condition, so every session of that date is listed.
        If ComboBox1.SelectedIndex = 0 Then
        End If
        If ComboBox1.SelectedIndex = 1 Then
            ' Both exit fields must be NULL here, and both non-NULL under index 2. A row with
            ' a_ctarih set but a_csaat NULL therefore appears only under index 0.
            Qsorgu += " And tbl_kul_io.a_ctarih IS NULL AND tbl_kul_io.a_csaat IS NULL"
        End If

        If ComboBox1.SelectedIndex = 2 Then
            Qsorgu += " And NOT(tbl_kul_io.a_ctarih IS NULL) AND NOT (tbl_kul_io.a_csaat IS NULL)"
        End If

        dttablo = eyaz.eyazdll4.SQL_TABLO(Qsorgu, "BILGI", False, False, True)

        ' Any exception raised while binding is caught and dropped, so the grid keeps its previous
        ' contents.
        Try
            DGV1.DataSource = dttablo
        Catch ex As Exception

        End Try

    End Sub


End Class
