' Lists every report in the grid; selecting a row reloads that record into the text boxes and
' keeps its id in SECILI_ID. SECILI_ID is the shared state: 0 means a new, unsaved report, so
' saving inserts, while any other value updates or deletes that row. The criteria, show and delete
' buttons do nothing until a saved report is selected, and the designer needs only a file name.
Imports eyaz
Imports eyaz.eyazdll4
Imports SqlServer

''' <summary>
''' The user-defined reports (TBL_FR_RAP): each with its class (the document type plus 1000 for the
''' reports that the document forms offer under "Kullanıcı Tanımlı"), name, .frx file and query. Opens
''' the criteria (Fr_Kriter), the designer (FR_Tasarla) and the report itself.
''' </summary>
Public Class Fr_Rapor
    Private SECILI_ID As Long = 0

    Private Sub Fr_Rapor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
        Listele()
    End Sub

    Private Sub Listele()
        DGV1.DataSource = Veritabani.Tablo(B_SQL, "SELECT a_id, a_sinif, a_adi, a_dosya FROM TBL_FR_RAP ORDER BY a_sinif, a_adi")
    End Sub

    Private Sub DGV1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.SelectionChanged
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' The id comes from the grid, and the full record, query included, is fetched again from
        ' the table because the grid lists no a_sql.
        SECILI_ID = Val(NULA(DGV1, DGV1.CurrentRow.Index, "a_id"))
        Dim DT As DataTable = Veritabani.Tablo(B_SQL, "SELECT a_sinif, a_adi, a_dosya, a_sql FROM TBL_FR_RAP WHERE a_id = @ID", "@ID", SECILI_ID)
        TB_SINIF.Text = NULA(DT, 0, "a_sinif")
        TB_ADI.Text = NULA(DT, 0, "a_adi")
        TB_DOSYA.Text = NULA(DT, 0, "a_dosya")
        TB_SQL.Text = NULA(DT, 0, "a_sql")
    End Sub

    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        ' Clearing the id makes the next save an insert.
        SECILI_ID = 0
        TB_SINIF.Text = ""
        TB_ADI.Text = ""
        TB_DOSYA.Text = ""
        TB_SQL.Text = ""
        TB_ADI.Focus()
    End Sub

    Private Sub B_KAYDET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYDET.Click
        Try
            If SECILI_ID = 0 Then
                ' Val turns the class text into a number, so "1005x" saves 1005 and non-numeric
                ' text saves 0.
                Veritabani.Calistir(B_SQL, "INSERT INTO TBL_FR_RAP (a_sinif, a_adi, a_dosya, a_sql) VALUES (@SINIF, @ADI, @DOSYA, @SQL)",
                                    "@SINIF", CLng(Val(TB_SINIF.Text)), "@ADI", TB_ADI.Text, "@DOSYA", TB_DOSYA.Text, "@SQL", TB_SQL.Text)
            Else
                Veritabani.Calistir(B_SQL, "UPDATE TBL_FR_RAP SET a_sinif = @SINIF, a_adi = @ADI, a_dosya = @DOSYA, a_sql = @SQL WHERE a_id = @ID",
                                    "@SINIF", CLng(Val(TB_SINIF.Text)), "@ADI", TB_ADI.Text, "@DOSYA", TB_DOSYA.Text, "@SQL", TB_SQL.Text, "@ID", SECILI_ID)
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' The list is refreshed even when the save failed.
        Listele()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        If SECILI_ID = 0 Then Exit Sub
        If MKUTU("Rapor silinsin mi", "EH", "Uyarı") <> XL_Evet Then Exit Sub
        ' Criteria rows go first, so no TBL_FR_RAPKR row is left for a deleted report.
        Veritabani.Calistir(B_SQL, "DELETE FROM TBL_FR_RAPKR WHERE a_id = @ID", "@ID", SECILI_ID)
        Veritabani.Calistir(B_SQL, "DELETE FROM TBL_FR_RAP WHERE a_id = @ID", "@ID", SECILI_ID)
        SECILI_ID = 0
        Listele()
    End Sub

    Private Sub B_KRITER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KRITER.Click
        If SECILI_ID = 0 Then Exit Sub
        Dim FRM As New Fr_Kriter
        FRM.RAPOR_ID = SECILI_ID
        FRM.ShowDialog()
    End Sub

    Private Sub B_TASARLA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_TASARLA.Click
        ' The designer opens the file named in the text box, even when that name is not saved yet.
        If TB_DOSYA.Text = "" Then Exit Sub
        Dim FRM As New FR_Tasarla
        FRM.R_DOSYA = TB_DOSYA.Text
        FRM.MdiParent = genel.F_ANA
        FRM.Show()
    End Sub

    Private Sub B_GOSTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_GOSTER.Click
        If SECILI_ID = 0 Then Exit Sub
        ' Zeros for document type, id and customer run the report for no document.
        Rapor_Calistir(SECILI_ID, 0, 0, 0)
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
