' Edits ondeger, a table kept to a single row. On load, both combo boxes are filled with the a_adi
' names from cariht and carihg, and then their text is set to the stored a_chtur and a_chgrp.
' Saving replaces the whole table with one row built from the trimmed combo texts.
Imports eyaz.eyazdll4

''' <summary>
''' The firm's default values (ondeger, one row): the account type (a_chtur, from cariht) and
''' group (a_chgrp, from carihg) that a new account card starts with (CARI reads them).
''' </summary>
Public Class ONDEGER
    Private Sub ONDEGER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DT As DataTable
        ' Each pair holds a combo box and the table whose a_adi names fill it, so both lists share
        ' one loop and come out sorted by name.
        For Each Liste As Object() In New Object() {New Object() {ComboBox1, "cariht"}, New Object() {ComboBox2, "carihg"}}
            Dim CB As ComboBox = CType(Liste(0), ComboBox)
            DT = SQL_TABLO("SELECT a_adi FROM " & KUL.tfrm & Liste(1).ToString & " ORDER BY a_adi", "T", False, False, False)
            CB.Items.Clear()
            For I As Integer = 0 To DT.Rows.Count - 1
                CB.Items.Add(NULA(DT, I, "a_adi"))
            Next
        Next
        ' Read after the lists are filled, and assigned through Text rather than SelectedItem, so
        ' a stored value shows even if that name is no longer in the list.
        DT = SQL_TABLO("SELECT a_chtur, a_chgrp FROM " & KUL.tfrm & "ondeger", "T", False, False, False)
        ComboBox1.Text = NULA(DT, 0, "a_chtur")
        ComboBox2.Text = NULA(DT, 0, "a_chgrp")
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Try
            ' Delete first and then insert, so ondeger never holds more than the one row just
            ' written. A failure in either step shows the error and skips the success message.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "ondeger")
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "ondeger (a_chtur, a_chgrp) VALUES (@TUR, @GRP)",
                                                 "@TUR", Trim(ComboBox1.Text), "@GRP", Trim(ComboBox2.Text))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        MKUTU("Kayıt Tamamlandı", "T", "Bilgi")
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    Private Sub ONDEGER_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART("Öndeğer Tanımları")
    End Sub
End Class
