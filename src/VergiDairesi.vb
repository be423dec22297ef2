''' <summary>
''' Loads the records of VDKodlar.xml, read from the application's startup folder, into XG and lets
''' the user pick one. Button3 or a double-click sets Tamam to True and only hides the form. A close
''' request is also turned into a hide, so the instance and its loaded data remain for the caller to
''' read afterwards. Only BtKapat disposes the form.
''' </summary>
Public Class VergiDairesi
    Public Tamam As Boolean = False
    Private Sub BtKapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtKapat.Click
        ' Tamam is left at whatever value it already had.
        Me.Dispose()
    End Sub

    Private Sub VergiDairesi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fontm As New Font("Arial", 8, FontStyle.Regular)
        Dim DS As New DataSet
        Dim DosyaYol As String = System.Windows.Forms.Application.StartupPath & "\VDKodlar.xml"
        XG.GridView1.OptionsView.ShowAutoFilterRow = True
        XG.GridView1.OptionsSelection.MultiSelect = False
        XG.X_Kolon_Ekle("T", 1, "Kodu", "vdkod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fontm)
        XG.X_Kolon_Ekle("T", 1, "Adı", "vdad", 400, 400, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fontm)
        XG.X_Kolon_Ekle("T", 1, "İli", "vdil", 250, 250, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, fontm)
        Try
            ' If the read fails, the exception text is shown and loading stops before XG gets any
            ' data source.
            DS.ReadXml(DosyaYol)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try
        ' Binds the second table that ReadXml built from the file.
        XG.DataSource = DS.Tables(1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Tamam = True
        Me.Visible = False
    End Sub

    Private Sub VergiDairesi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the form alive, so it can be shown again without reloading.
        e.Cancel = True
        Me.Visible = False
    End Sub

    Private Sub XG_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles XG.XGrid_DoubleClick
        Tamam = True
        Me.Visible = False
    End Sub

End Class
