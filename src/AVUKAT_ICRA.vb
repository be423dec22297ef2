' Picking a lawyer from ComboBox1 and a customer by code (typed, or chosen through the CARI_Y
' search) lets Kaydet write one icra row for that customer, and Liste_Doldur shows all rows in
' DGV1. Cari_Bul turns the code in T_CARI into the customer id held in Cari_ID, which saving
' reads. Sil reads the customer id from the selected grid row. After each save or delete the grid
' is reloaded.
Imports eyaz.eyazdll4

''' <summary>
''' İcraya Verilen Cariler: which lawyer (avukat) follows which customer's enforcement (icra:
''' a_cari, a_avukat holding the lawyer's code), as the instalment report reads it. Kaydet hands
''' the customer to the chosen lawyer, Sil takes the customer off the list.
''' </summary>
Public Class AVUKAT_ICRA
    ''' <summary>
    ''' Set only by Cari_Bul; any value other than 0 is what allows a save.
    ''' </summary>
    Private Cari_ID As Long = 0

    Private Sub AVUKAT_ICRA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.DisplayMember = "a_adi"
        ' The lawyer's code, not an id, is what gets saved in icra.a_avukat, matching the A.a_kod
        ' join in Liste_Doldur.
        ComboBox1.ValueMember = "a_kod"
        ComboBox1.DataSource = SQL_TABLO("SELECT a_kod, a_adi FROM " & KUL.tfrm & "avukat ORDER BY a_adi", "T", False, False, False)
        Liste_Doldur()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Liste_Doldur()
        Dim SQL As String
        SQL = "SELECT C.a_id, C.a_kod, C.a_adi, I.a_avukat, A.a_adi AS avukat_adi"
        ' The inner join drops icra rows whose a_cari has no customer card; the left join below
        ' keeps rows whose lawyer code is no longer defined, with an empty avukat_adi.
        SQL &= " FROM " & KUL.tfrm & "icra AS I INNER JOIN " & KUL.tfrm & "cari AS C ON I.a_cari = C.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "avukat AS A ON I.a_avukat = A.a_kod"
        SQL &= " ORDER BY C.a_kod"
        Try
            ' C.a_id is part of the result because B_SIL_Click reads it from the selected row as
            ' the customer id.
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>Finds the customer whose code is in T_CARI.</summary>
    Private Sub Cari_Bul()
        ' The code is trimmed and passed as a parameter, so spaces typed around it don't stop the
        ' match.
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(T_CARI.Text))
        Cari_ID = NULN(DT, 0, "a_id")
        L_CARI.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub T_CARI_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles T_CARI.KeyDown
        If e.KeyCode = Keys.Enter Then Cari_Bul()
        If e.KeyCode = Keys.F3 Then B_ARA.PerformClick()
    End Sub

    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("CARI_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            T_CARI.Text = FRM.KOD
            Cari_Bul()
        End If
        FRM.Dispose()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        ' The lookup is repeated here, so a code edited after the last Enter is what gets saved.
        Cari_Bul()
        If Cari_ID = 0 Then SORU("Uyarı", "Cari hesap bulunamadı.", "T") : T_CARI.Focus() : Exit Sub
        If ComboBox1.SelectedValue Is Nothing Then SORU("Uyarı", "Avukat seçilmemiş.", "T") : Exit Sub
        Try
            ' The delete before the insert keeps at most one row per customer; saving an existing
            ' customer moves it to the newly chosen lawyer.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "icra WHERE a_cari = @CARI", "@CARI", Cari_ID)
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "icra (a_cari, a_avukat) VALUES (@CARI, @AVUKAT)", "@CARI", Cari_ID, "@AVUKAT", ComboBox1.SelectedValue.ToString)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Liste_Doldur()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        ' The grid's a_id is the customer id, the same value icra.a_cari holds; an empty cell
        ' reads as 0 through Val.
        Dim Secili As Long = CLng(Val(DGV1.X_NULA(DGV1.X_Secili_Satir, "a_id")))
        If Secili = 0 Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "icra WHERE a_cari = @CARI", "@CARI", Secili)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Liste_Doldur()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
