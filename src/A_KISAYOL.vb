' Lets the signed-in user put a menu item on one of 15 shortcut slots, stored per user in
' tbl_kisayol. On load, slot numbers 1 to 15 fill ComboBox1, and the menu items come from Ana's
' menu into Ogeler and ComboBox2 in the same order. Saving a slot replaces that slot's row, lists
' the slots again and calls genel.F_ANA.kisayol_getir with the user code.
Imports eyaz.eyazdll4

''' <summary>
''' The signed-in user's shortcut buttons: each of Ana's 15 buttons (tbl_kisayol.a_sira) runs one
''' menu item (a_menuno, the item's Tag that Menuye_Tikla looks for; a_menuadi its caption).
''' </summary>
Public Class A_KISAYOL
    ''' <summary>
    ''' Kept index-aligned with ComboBox2, because B_KAYIT_Click picks the item as
    ''' Ogeler(ComboBox2.SelectedIndex).
    ''' </summary>
    Private Ogeler As New List(Of ToolStripMenuItem)

    Private Sub A_KISAYOL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        For I As Integer = 1 To 15
            ComboBox1.Items.Add(I)
        Next
        ComboBox1.SelectedIndex = 0
        For Each M As ToolStripMenuItem In genel.F_ANA.Menu_Ogeleri(genel.F_ANA.Ana_Menu.Items)
            ' Only items with no sub-items and a non-Nothing Tag are offered, since the Tag is
            ' what gets stored as a_menuno.
            If M.DropDownItems.Count = 0 AndAlso M.Tag IsNot Nothing Then
                Ogeler.Add(M)
                ComboBox2.Items.Add(M.Text.Replace("&", ""))
            End If
        Next
        Lisan_Yukle("T-SET", Me)
        Listele()
    End Sub

    Private Sub Listele()
        Dim DT As DataTable
        ListBox1.Items.Clear()
        Try
            ' A non-numeric KUL.KOD becomes 0 through Val.
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_sira, a_menuadi FROM tbl_kisayol WHERE a_user = @USER ORDER BY a_sira", "@USER", CLng(Val(KUL.KOD)))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        For I As Integer = 0 To DT.Rows.Count - 1
            ListBox1.Items.Add(NULA(DT, I, "a_sira") & " - " & NULA(DT, I, "a_menuadi"))
        Next
    End Sub

    Private Sub Sil(ByVal Sira As Integer)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_kisayol WHERE a_user = @USER AND a_sira = @SIRA", "@USER", CLng(Val(KUL.KOD)), "@SIRA", Sira)
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        If ComboBox2.SelectedIndex < 0 Then ComboBox2.Focus() : Exit Sub
        Dim M As ToolStripMenuItem = Ogeler(ComboBox2.SelectedIndex)
        Try
            ' Deleting first leaves one row per user and slot from this form; choosing slot 3
            ' again replaces its earlier item.
            Sil(CInt(ComboBox1.SelectedItem))
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_kisayol (a_user, a_sira, a_menuno, a_menuadi) VALUES (@USER, @SIRA, @NO, @ADI)",
                                                 "@USER", CLng(Val(KUL.KOD)), "@SIRA", CInt(ComboBox1.SelectedItem), "@NO", M.Tag.ToString, "@ADI", M.Text.Replace("&", ""))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' Runs even after a failed save, so the list shows what the table holds.
        Listele()
        genel.F_ANA.kisayol_getir(CLng(Val(KUL.KOD)))
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Try
            Sil(CInt(ComboBox1.SelectedItem))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Listele()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
