' Choosing a firm in ComboBox1 makes Goster load that firm's a_tur 1 row into the five boxes and
' the check box. Each box's Tag holds its column name, so one list from Kutular drives both
' reading and saving. Kaydet replaces the row, Sil removes it, and Goster runs again after a firm
' change or delete.
Imports eyaz.eyazdll4

''' <summary>
''' Aktarım Bağlantısı: the transfer target of a firm, its row of tbl_firmaaktar (a_tur 1, a_id the
''' firm): the connection's name and text (a_hadi, a_hsql), the target firm's number, name and period
''' (a_hfno, a_hfadi, a_hfdon) and a_aktif. FIRMA_DEG reads the active row into KUL.yfrm, KUL.yper and
''' KUL.Y_SQL when the firm is opened; A_DEVIR lists the connections kept here.
''' </summary>
Public Class A_BAGSEC

    ''' <summary>
    ''' Each Tag must equal one of the five column names, because Goster selects by it and Kaydet
    ''' builds the parameter @ plus the Tag that the INSERT expects.
    ''' </summary>
    Private Function Kutular() As TextBox()
        Return {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5}
    End Function

    Private Function Firma() As Long
        ' With no firm selected this gives 0, which Kaydet and Sil treat as nothing to do.
        Return CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
    End Function

    Private Sub A_BAGSEC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM tbl_firma ORDER BY a_id", "T", False, False, False)
        Try
            ' Any error from setting the user's firm is swallowed so the load still goes on to
            ' Goster.
            ComboBox1.SelectedValue = CInt(Val(KUL.FIRMA))
        Catch ex As Exception
        End Try
        Goster()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Goster()
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_hadi, a_hsql, a_hfno, a_hfadi, a_hfdon, a_aktif FROM tbl_firmaaktar WHERE a_tur = 1 AND a_id = @ID", "@ID", Firma())
        For Each T As TextBox In Kutular()
            T.Text = NULA(DT, 0, CStr(T.Tag))
        Next
        ' Any a_aktif other than 0 shows as active.
        CheckBox1.Checked = NULN(DT, 0, "a_aktif") <> 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The guard skips the changes raised while Load binds and preselects the list; Load calls
        ' Goster itself once the firm is set.
        If Me.Visible Then Goster()
    End Sub

    Private Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        If Firma() = 0 Then Exit Sub
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "Bağlantı adı ve bağlantı metni boş bırakılamaz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        ' The check box is stored as 1 or 0 in a_aktif.
        Dim Prm As New List(Of Object) From {"@ID", Firma(), "@AKTIF", If(CheckBox1.Checked, 1, 0)}
        For Each T As TextBox In Kutular()
            Prm.Add("@" & CStr(T.Tag)) : Prm.Add(Trim(T.Text))
        Next
        Try
            ' Deleting then inserting acts as an update, keeping one a_tur 1 row per firm.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_firmaaktar WHERE a_tur = 1 AND a_id = @ID", "@ID", Firma())
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_firmaaktar (a_tur, a_id, a_aktif, a_hadi, a_hsql, a_hfno, a_hfadi, a_hfdon)" &
                " VALUES (1, @ID, @AKTIF, @a_hadi, @a_hsql, @a_hfno, @a_hfadi, @a_hfdon)", Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        ' Reached only when both statements succeed, since an error exits above.
        SORU("Bilgi", "Kaydedildi.", "T")
    End Sub

    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        If Firma() = 0 Then Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_firmaaktar WHERE a_tur = 1 AND a_id = @ID", "@ID", Firma())
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Goster()
    End Sub

    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Me.Close()
    End Sub
End Class
