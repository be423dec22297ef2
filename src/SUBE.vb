' Keeps the branch records of the sube table, whose name is prefixed with KUL.tfrm. The grid lists
' id, code and name, and a double-click or Enter loads the full row into the boxes through Goster.
' Saving inserts or updates depending on SUBE_ID, and deleting removes that row; both then reload
' the list and clear the form. SUBE_ID is the shared state: 0 means a new record, and any other
' value is the loaded row's id. The linked account is kept in three places that the F3 lookup and
' leaving TextBox9 keep in step: TextBox9.Tag holds the saved cari id, TextBox9.Text its code and
' Label1 its name.
Imports eyaz.eyazdll4

''' <summary>
''' The firm's branches (sube): code, name, address, phone, tax office and number, and the
''' account (cari) that stands for the branch. The list on the left picks the branch to edit.
''' </summary>
Public Class SUBE
    ''' <summary>
    ''' Set only by Goster after the row is found, and reset to 0 by Temizle, so a save after
    ''' clearing inserts.
    ''' </summary>
    Private SUBE_ID As Long = 0

    Private Sub SUBE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        ' Width 0 keeps a_id hidden but bound, so the double-click can read it back by name.
        DGV1.X_Kolon_Ekle("T", 0, "Şube Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Şube Kodu", "a_kod", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Şube Adı", "a_adi", 190, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
        ' The list is filled before the boxes are cleared, so the form opens in new-record state.
        Liste_Doldur()
        Temizle()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Liste_Doldur()
        Try
            ' Only the columns the grid shows are fetched; Goster reads the full row by id when
            ' one is picked.
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "sube ORDER BY a_kod")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub Temizle()
        SUBE_ID = 0
        ' Clearing the text does not touch Tag, so TextBox9.Tag is reset on its own below.
        For Each K As TextBox In {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9}
            K.Text = ""
        Next
        ' A Tag of 0 means no linked account, and it is saved as @CARI 0.
        TextBox9.Tag = 0
        Label1.Text = ""
        TextBox1.Focus()
    End Sub

    ''' <summary>Shows the branch with the given id in the boxes.</summary>
    Private Sub Goster(ByVal Id As Long)
        Dim DT As DataTable
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi, a_adres1, a_adres2, a_adres3, a_telefon, a_vda, a_vno, a_cari_id FROM " & KUL.tfrm & "sube WHERE a_id = @ID", "@ID", Id)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        ' A row deleted since the list was loaded leaves the boxes and SUBE_ID as they were.
        If DT.Rows.Count = 0 Then Exit Sub
        SUBE_ID = Id
        TextBox1.Text = NULA(DT, 0, "a_kod")
        TextBox2.Text = NULA(DT, 0, "a_adi")
        TextBox3.Text = NULA(DT, 0, "a_adres1")
        TextBox4.Text = NULA(DT, 0, "a_adres2")
        TextBox5.Text = NULA(DT, 0, "a_adres3")
        TextBox6.Text = NULA(DT, 0, "a_telefon")
        TextBox7.Text = NULA(DT, 0, "a_vda")
        TextBox8.Text = NULA(DT, 0, "a_vno")
        ' The code and name below are looked up from cari by this id rather than stored in sube.
        TextBox9.Tag = CLng(NULN(DT, 0, "a_cari_id"))
        TextBox9.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", TextBox9.Tag)
        Label1.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", TextBox9.Tag)
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DGV1.XGrid_DoubleClick
        If DGV1.Rows.Count = 0 OrElse DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
        Goster(CLng(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")))
    End Sub

    Private Sub DGV1_XGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        ' Marking Enter handled stops the grid from also acting on the key before the row is
        ' shown.
        If e.KeyCode = Keys.Enter Then e.Handled = True : DGV1_XGrid_DoubleClick(sender, e)
    End Sub

    Private Sub XYENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XYENI.Click
        Temizle()
    End Sub

    Private Sub XKAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XKAYIT.Click
        Dim DT As DataTable
        Dim SQL As String = ""
        ' The trimmed code is written back, so the duplicate check and the save both use it. The
        ' name is trimmed only in the check and the parameter.
        TextBox1.Text = Trim(TextBox1.Text)
        If TextBox1.Text = "" Then SORU("Uyarı", "Şube Kodu Boş Geçilemez", "T") : TextBox1.Focus() : Exit Sub
        If Trim(TextBox2.Text) = "" Then SORU("Uyarı", "Şube Adı Boş Geçilemez", "T") : TextBox2.Focus() : Exit Sub
        Try
            ' Excluding the record's own id lets an edited branch keep its code. For example, when
            ' branch 5 is saved with its code unchanged, row 5 is skipped and no warning appears.
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "sube WHERE a_kod = @KOD AND a_id <> @ID", "@KOD", TextBox1.Text, "@ID", SUBE_ID)
            If DT.Rows.Count > 0 Then SORU("Uyarı", "Kod tekrarı ", "T") : TextBox1.Focus() : Exit Sub
            If SUBE_ID = 0 Then
                SQL = "INSERT INTO " & KUL.tfrm & "sube (a_kod, a_adi, a_adres1, a_adres2, a_adres3, a_telefon, a_vda, a_vno, a_cari_id)"
                SQL &= " VALUES (@KOD, @ADI, @ADRES1, @ADRES2, @ADRES3, @TEL, @VDA, @VNO, @CARI)"
            Else
                SQL = "UPDATE " & KUL.tfrm & "sube SET a_kod = @KOD, a_adi = @ADI, a_adres1 = @ADRES1, a_adres2 = @ADRES2, a_adres3 = @ADRES3,"
                SQL &= " a_telefon = @TEL, a_vda = @VDA, a_vno = @VNO, a_cari_id = @CARI WHERE a_id = @ID"
            End If
            ' One parameter list serves both statements; only the UPDATE text uses @ID. Val turns
            ' the Tag into a number, so a Tag of 0 stores 0.
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@KOD", TextBox1.Text, "@ADI", Trim(TextBox2.Text),
                "@ADRES1", TextBox3.Text, "@ADRES2", TextBox4.Text, "@ADRES3", TextBox5.Text, "@TEL", TextBox6.Text,
                "@VDA", TextBox7.Text, "@VNO", TextBox8.Text, "@CARI", CLng(Val(TextBox9.Tag)), "@ID", SUBE_ID)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        ' Clearing after the reload sets SUBE_ID back to 0, so the next save inserts a new row.
        Liste_Doldur()
        Temizle()
    End Sub

    Private Sub XSIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSIL.Click
        If SUBE_ID = 0 Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : Exit Sub
        ' Any answer other than XL_Evet cancels the delete.
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "sube WHERE a_id = @ID", "@ID", SUBE_ID)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        Liste_Doldur()
        Temizle()
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    ''' <summary>F3 in the account box opens the account lookup.</summary>
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode <> Keys.F3 Then Exit Sub
        Dim FRM As New CARI_Y
        FRM.ShowDialog()
        ' An empty KOD is read as a cancelled lookup, and the current account is left unchanged.
        If FRM.KOD <> "" Then
            TextBox9.Text = FRM.KOD
            TextBox9.Tag = FRM.ID
            Label1.Text = FRM.ADI
        End If
        ' The dialog's values are read before it is disposed.
        FRM.Dispose()
        TextBox9.Focus()
    End Sub

    Private Sub TextBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus
        ' Typed text is resolved back to an id. When the lookup yields nothing numeric, Val gives
        ' 0.
        TextBox9.Tag = CLng(Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox9.Text)))
        Label1.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox9.Text)
        ' An unknown code blanks the text, so the box never shows a code without an id behind it.
        If CLng(TextBox9.Tag) = 0 Then TextBox9.Text = ""
    End Sub
End Class
