' Lists the customers whose code or name matches the search text, with a_bloke shown as a tick
' column, and saves only the rows whose tick changed. Listele rebuilds Cariler and accepts its
' changes, so the user's edits are the only Modified rows. B_KAYIT_Click writes those rows and
' then lists again.
Imports eyaz.eyazdll4

''' <summary>
''' Cari İşlem Kontrol: the firm's customers with their blocked mark (cari.a_bloke), which the
''' documents check (CariIslemKontrol) before they take a customer. Ticking or clearing a row and
''' Kaydet blocks or frees those customers.
''' </summary>
Public Class Cari_Islem_Kontrol
    Private Cariler As DataTable

    Private Sub Cari_Islem_Kontrol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Listele()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Listele()
        Dim DT As DataTable
        Try
            ' The trimmed text is wrapped in %, so an empty box gives '%%', which matches every
            ' non-null code or name.
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi, a_bloke FROM " & KUL.tfrm & "cari WHERE a_kod LIKE @ARA OR a_adi LIKE @ARA ORDER BY a_kod",
                                                   "@ARA", "%" & Trim(TextBox1.Text) & "%")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        Cariler = New DataTable
        Cariler.Columns.Add("a_id", GetType(Long))
        Cariler.Columns.Add("Kod", GetType(String))
        Cariler.Columns.Add("Cari Adı", GetType(String))
        Cariler.Columns.Add("İşlem Yapılamaz", GetType(Boolean))
        For I As Integer = 0 To DT.Rows.Count - 1
            ' Any nonzero a_bloke becomes a tick: 0 shows unticked, while 1 or 2 both show ticked.
            Cariler.Rows.Add(NULN(DT, I, "a_id"), NULA(DT, I, "a_kod"), NULA(DT, I, "a_adi"), NULN(DT, I, "a_bloke") <> 0)
        Next
        ' Marks the loaded rows Unchanged, so the Modified test in B_KAYIT_Click sees only the
        ' user's edits.
        Cariler.AcceptChanges()
        DGV1.DataSource = Cariler
        DGV1.Columns("a_id").Visible = False
        DGV1.Columns("Kod").ReadOnly = True
        DGV1.Columns("Cari Adı").ReadOnly = True
    End Sub

    Private Sub B_LISTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_LISTE.Click
        Listele()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Listele()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        If Cariler Is Nothing Then Exit Sub
        ' Commits a tick still being edited to Cariler; without this, the last click would not
        ' count as Modified.
        DGV1.EndEdit()
        Try
            For Each R As DataRow In Cariler.Rows
                ' A row ticked and then unticked is still Modified, so it rewrites its old value.
                If R.RowState <> DataRowState.Modified Then Continue For
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_bloke = @BLOKE WHERE a_id = @ID",
                                                     "@BLOKE", If(CBool(R("İşlem Yapılamaz")), 1, 0), "@ID", R("a_id"))
            Next
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' If an update fails partway, the rows written before it stay saved; relisting shows the
        ' database state.
        Listele()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
