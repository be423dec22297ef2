Imports eyaz.eyazdll4

''' <summary>
''' A LISTE_RAPOR that may be narrowed to one card (the cash box, bank, account, status or cost
''' centre that its SECIM_SQL lists as a_id, a_adi; "(Tümü)" for all) and whose rows Yazdır hands
''' to FR_Goster with its report file. The cash, cheque, bank, book-keeping and expense reports
''' of the main menu are such reports.
''' </summary>
Public Class SECIMLI_RAPOR
    Inherits LISTE_RAPOR

    Protected RAPOR_DOSYA As String = ""
    Protected SECIM_SQL As String = ""
    Protected SECIM_BASLIK As String = ""

    Protected WithEvents ComboBox1 As New System.Windows.Forms.ComboBox
    Protected Label3 As New System.Windows.Forms.Label
    Protected WithEvents B_YAZDIR As New DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        MyBase.New()
        Label3.Location = New Point(300, 38) : Label3.Size = New Size(90, 20)
        ComboBox1.Location = New Point(390, 35) : ComboBox1.Size = New Size(190, 23)
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        B_YAZDIR.Location = New Point(684, 2) : B_YAZDIR.Size = New Size(90, 27) : B_YAZDIR.Text = "Yazdır"
        Panel1.Controls.AddRange({Label3, ComboBox1, B_YAZDIR})
    End Sub

    Private Sub SECIMLI_RAPOR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label3.Text = SECIM_BASLIK
        Label3.Visible = SECIM_SQL <> ""
        ComboBox1.Visible = SECIM_SQL <> ""
        If SECIM_SQL = "" Then Exit Sub
        Dim DT As DataTable = SQL_TABLO(SECIM_SQL, "T", False, False, False)
        Dim Hepsi As DataRow = DT.NewRow
        Hepsi("a_id") = 0 : Hepsi("a_adi") = "(Tümü)"
        DT.Rows.InsertAt(Hepsi, 0)
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = DT
    End Sub

    ''' <summary>The id of the chosen card, 0 for all.</summary>
    Protected Function Secim() As Long
        Return CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
    End Function

    Private Sub B_YAZDIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YAZDIR.Click
        Dim DT As DataTable = Listele()
        If DT.Columns.Count = 0 Then Exit Sub
        DT.TableName = "DT"
        Dim RaporGoster As New FR_Goster
        RaporGoster.R_TUR = "DATA1"
        RaporGoster.R_DOSYA = RAPOR_DOSYA
        RaporGoster.R_VERI = DT
        RaporGoster.R_SQL = ""
        If Me.Modal Then
            RaporGoster.ShowDialog()
        Else
            RaporGoster.MdiParent = F_ANA
            RaporGoster.Show()
        End If
    End Sub
End Class
