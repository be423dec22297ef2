' Lists and edits neighbourhood rows under four keys picked in cascading combo boxes: country,
' then province, then district, plus branch. Doldur binds a combo while Yukleniyor is raised, so
' the SelectedIndexChanged events fired by binding do not start a second reload. Each refill step
' calls the next one itself, down to Liste_Doldur. Sart supplies the four-key condition and
' parameters shared by the list, the duplicate check and the insert.
Imports eyaz.eyazdll4

''' <summary>
''' Mahalle Tanımları: the neighbourhoods (tbl_mahalle) of a district (tbl_ilce, a_bid the province)
''' of a province (tbl_il) of a country (tbl_ulke), kept per branch (the firm's sube), the same four
''' keys that CARI_ADRES2 lists a customer's neighbourhood by. Kaydet adds the name typed under the
''' chosen keys, Sil deletes the chosen one.
''' </summary>
Public Class mahalle
    ''' <summary>
    ''' True only while Doldur rebinds a combo; the change handlers check it to skip reloads that
    ''' binding itself triggers.
    ''' </summary>
    Private Yukleniyor As Boolean = False

    ''' <summary>
    ''' The combo's a_id as a number, or 0 when nothing is selected or the value is not numeric; a
    ''' selected value of 34 gives 34.
    ''' </summary>
    Private Shared Function Secilen(ByVal C As ComboBox) As Long
        Return CLng(Val(If(C.SelectedValue, 0).ToString))
    End Function

    ''' <summary>
    ''' Display and value members are set before DataSource so the first selected value is already
    ''' an a_id. Prm is passed on as name/value pairs. If the query fails, the message is shown and
    ''' the old list stays; the flag is cleared either way.
    ''' </summary>
    Private Sub Doldur(ByVal C As ComboBox, ByVal SQL As String, ParamArray Prm() As Object)
        Yukleniyor = True
        C.DisplayMember = "a_adi"
        C.ValueMember = "a_id"
        Try
            C.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Yukleniyor = False
    End Sub

    Private Sub mahalle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Doldur(ComboBox5, "SELECT a_id, a_adi FROM tbl_ulke ORDER BY a_adi")
        Doldur(ComboBox1, "SELECT a_id, a_adi FROM " & KUL.tfrm & "sube ORDER BY a_adi")
        Il_Doldur()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Il_Doldur()
        ' Provinces of the chosen country, with key 0 when none is chosen; the districts and the
        ' list follow, so every level below is refreshed.
        Doldur(ComboBox2, "SELECT a_id, a_adi FROM tbl_il WHERE a_ulkeid = @UST ORDER BY a_adi", "@UST", Secilen(ComboBox5))
        Ilce_Doldur()
    End Sub

    Private Sub Ilce_Doldur()
        Doldur(ComboBox6, "SELECT a_id, a_adi FROM tbl_ilce WHERE a_bid = @UST ORDER BY a_adi", "@UST", Secilen(ComboBox2))
        Liste_Doldur()
    End Sub

    Private Function Sart(ByVal Prm As List(Of Object)) As String
        ' Appends the four name/value pairs after any pairs already in the caller's list, such as
        ' @ADI, and returns the matching condition; an unselected key takes part as 0.
        Prm.AddRange({"@ULKE", Secilen(ComboBox5), "@IL", Secilen(ComboBox2), "@ILCE", Secilen(ComboBox6), "@SUBE", Secilen(ComboBox1)})
        Return "a_ulkeid = @ULKE AND a_ilid = @IL AND a_ilceid = @ILCE AND a_subeid = @SUBE"
    End Function

    Private Sub Liste_Doldur()
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT a_id, a_adi FROM tbl_mahalle WHERE " & Sart(Prm) & " ORDER BY a_adi"
        ListBox1.DisplayMember = "a_adi"
        ListBox1.ValueMember = "a_id"
        Try
            ListBox1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        If Not Yukleniyor Then Il_Doldur()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Not Yukleniyor Then Ilce_Doldur()
    End Sub

    ''' <summary>
    ''' A branch change only refreshes the list, because the branch does not narrow the provinces or
    ''' districts.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged, ComboBox1.SelectedIndexChanged
        If Not Yukleniyor Then Liste_Doldur()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Adi As String = Trim(TextBox1.Text)
        If Adi = "" Then
            SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If Secilen(ComboBox6) = 0 Then
            SORU("Uyarı", "İlçe seçiniz.", "T")
            Exit Sub
        End If
        Dim Prm As New List(Of Object) From {"@ADI", Adi}
        ' A duplicate is the same name under the same four keys; the same name under other keys is
        ' allowed.
        Dim Var As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM tbl_mahalle WHERE a_adi = @ADI AND " & Sart(Prm), Prm.ToArray)
        If Var.Rows.Count > 0 Then
            SORU("Uyarı", "Kod tekrarı ", "T")
            Exit Sub
        End If
        Try
            ' The new a_id is one above the largest in the whole table, not per district, and 1
            ' when the table is empty (COALESCE); a_sira is 0.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_mahalle (a_id, a_sira, a_adi, a_ulkeid, a_ilid, a_ilceid, a_subeid)" &
                " SELECT COALESCE(MAX(a_id), 0) + 1, 0, @ADI, @ULKE, @IL, @ILCE, @SUBE FROM tbl_mahalle", Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        TextBox1.Text = ""
        Liste_Doldur()
        TextBox1.Focus()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        If ListBox1.SelectedValue Is Nothing Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        End If
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            ' Deletes by a_id alone, the value member bound in Liste_Doldur.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_mahalle WHERE a_id = @ID", "@ID", ListBox1.SelectedValue)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Liste_Doldur()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter (code 13) saves; Handled keeps the key out of the box.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            B_KAYIT_Click(sender, e)
        End If
    End Sub
End Class
