' Load collects the main menu's leaf items into Ogeler, fills the user combo and draws the check
' list, whose rows follow Ogeler's order. Save depends on that order, because it pairs each item
' with its tick by index. Changing the user redraws the ticks from Kullanici_Yetkileri. The
' select-all and clear buttons only change ticks on screen; nothing reaches tbl_yetki until Save
' deletes the user's rows and inserts one row per item.
Imports eyaz.eyazdll4

''' <summary>
''' The administrator's menu rights editor: for the chosen user every job item of the main menu
''' is listed and ticked when the user may open it; Kaydet rewrites the user's tbl_yetki rows
''' ("E" or "H" an item), which Ana.X_yetki_getir reads.
''' </summary>
Public Class A_YETKI
    Private Ogeler As New List(Of ToolStripMenuItem)

    Private Sub A_YETKI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each M As ToolStripMenuItem In genel.F_ANA.Menu_Ogeleri(genel.F_ANA.Ana_Menu.Items)
            ' Only items without sub-items are kept, so parent menus get no right of their own.
            If M.DropDownItems.Count = 0 Then Ogeler.Add(M)
        Next
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM tbl_user ORDER BY a_adi", "T", False, False, False)
        Lisan_Yukle("T-SET", Me)
        Yetkileri_Goster()
    End Sub

    Private Function Kullanici() As Long
        ' With no selection SelectedValue is Nothing and this returns 0, which B_KAYIT_Click
        ' treats as "no user".
        Return CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
    End Function

    Private Sub Yetkileri_Goster()
        Dim DT As DataTable = Kullanici_Yetkileri(Kullanici())
        CheckedListBox1.Items.Clear()
        For Each M As ToolStripMenuItem In Ogeler
            ' Quotes are doubled for the DataTable filter, e.g. a name O'x becomes 'O''x'. An item
            ' is ticked only when a row for its name holds "E"; a missing row leaves it unticked.
            Dim Var As Boolean = DT.Select("a_name = '" & M.Name.Replace("'", "''") & "' AND a_yetki = 'E'").Length > 0
            ' Removing "&" drops the menu's mnemonic marker from the shown caption.
            CheckedListBox1.Items.Add(M.Name & "  " & M.Text.Replace("&", ""), Var)
        Next
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Binding the combo in Load can raise this before the form is shown; Load draws the list
        ' itself once binding is done.
        If Me.Visible Then Yetkileri_Goster()
    End Sub

    Private Sub B_TUMU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_TUMU.Click
        For I As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(I, True)
        Next
    End Sub

    Private Sub B_HIC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_HIC.Click
        For I As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(I, False)
        Next
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim Kul As Long = Kullanici()
        If Kul = 0 Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_yetki WHERE a_userid = @USER", "@USER", Kul)
            For I As Integer = 0 To Ogeler.Count - 1
                ' Both a_name and a_menukod take the item's Name, and the tick at the same index
                ' gives "E" or "H".
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_yetki (a_userid, a_name, a_menukod, a_menuadi, a_yetki) VALUES (@USER, @AD, @KOD, @MENU, @YETKI)",
                    "@USER", Kul, "@AD", Ogeler(I).Name, "@KOD", Ogeler(I).Name, "@MENU", Ogeler(I).Text.Replace("&", ""),
                    "@YETKI", If(CheckedListBox1.GetItemChecked(I), "E", "H"))
            Next
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        MKUTU("Menü Yetkileri Kaydedildi", "T", "Bilgi")
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
