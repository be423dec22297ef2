' Edits one user's settings on a tabbed form: picking a firm by code, loading the branch,
' shortcut, permission and mail tabs, saving each of them, and showing menu permissions in a tree.
' Each tab's data is loaded only the first time that tab is opened, tracked in YukKontrol, and
' only when K_ID holds a nonzero user ID. Permission saving walks the TreeList recursively:
' SetUserPerms matches each child node to a row of a lookup table and uses SetDbToUserPerms to
' build one INSERT per matched node. InitTreeBySeparator derives each row's parent key by cutting
' the last segment off its key, so that TV1 can build the hierarchy itself.
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList.Nodes
Imports eyaz.eyazdll4
Partial Public Class KULLANICI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One load flag per tab: 0 means not loaded yet, 1 means loaded. Indices 0 to 3 are used for
    ''' TabPage5 to TabPage8. Nothing here resets them, so each tab loads at most once per form
    ''' instance.
    ''' </summary>
    Private YukKontrol(5) As Integer

    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage7 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPage8 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents L_Gs As System.Windows.Forms.Label
    Friend WithEvents T_Gs As System.Windows.Forms.TextBox
    Friend WithEvents TV1 As DevExpress.XtraTreeList.TreeList

    Private Sub T_Gs_LostFocus(sender As Object, e As System.EventArgs) Handles T_Gs.LostFocus
        ' The order matters: Tag is looked up from the code as typed, then Text is replaced by the
        ' stored a_kod, and the name label is looked up from that replaced text. Val gives 0 when
        ' the lookup returns nothing numeric.
        Me.T_Gs.Tag = Val(VT_BILGI("tbl_firma", "a_kod", "a_id", Me.T_Gs.Text))
        Me.T_Gs.Text = VT_BILGI("tbl_firma", "a_kod", "a_kod", Me.T_Gs.Text)
        Me.L_Gs.Text = VT_BILGI("tbl_firma", "a_kod", "a_adi", Me.T_Gs.Text)
    End Sub

    Private Sub T_Gs_TextChanged(sender As Object, e As System.EventArgs) Handles T_Gs.TextChanged
    End Sub
    ''' <summary>
    ''' Opens the A_YARDIM picker for firms and, if a code was chosen, runs the same three lookups
    ''' as T_Gs_LostFocus.
    ''' </summary>
    Private Sub B_Gs_Click(sender As System.Object, e As System.EventArgs) Handles B_Gs.Click
        Dim A As New A_YARDIM
        A.YUKLE("FIRMA_Y")
        A.ShowDialog()
        If A.KOD <> "" Then
            Me.T_Gs.Text = A.KOD
            Me.T_Gs.Tag = Val(VT_BILGI("tbl_firma", "a_kod", "a_id", Me.T_Gs.Text))
            Me.T_Gs.Text = VT_BILGI("tbl_firma", "a_kod", "a_kod", Me.T_Gs.Text)
            Me.L_Gs.Text = VT_BILGI("tbl_firma", "a_kod", "a_adi", Me.T_Gs.Text)
        End If
        A.Dispose()
        T_Gs.Focus()
    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedPageChanged
        ' Val of an empty or non-numeric ID is 0, so nothing loads for a user with no ID. The
        ' flags stay 0, so the tab still loads later once an ID is present.
        If Val(Me.K_ID.Text) = 0 Then Exit Sub

        FARE(Me, 1)
        ' Pages are matched by their Name string, so renaming a tab page in the designer stops its
        ' data from loading.
        Select Case TabControl1.SelectedTabPage.Name
            Case "TabPage5"
                '"* SUBE OLAN SEKME
                If YukKontrol(0) = 0 Then
                    Sube_Yetki()
                    YukKontrol(0) = 1
                End If
            Case "TabPage6"
                '"* KISAYOL OLAN SEKME
                If YukKontrol(1) = 0 Then
                    Kisayol_Getir(Val(Me.K_ID.Text))
                    YukKontrol(1) = 1
                End If
            Case "TabPage7"
                '"* YETKİ OLAN SEKME
                If YukKontrol(2) = 0 Then
                    yetki_yukle(Val(Me.K_ID.Text), "", "")
                    YukKontrol(2) = 1
                End If
            Case "TabPage8"
                '"* MAİL OLAN SEKME
                If YukKontrol(3) = 0 Then
                    mail_yukle(Val(Me.K_ID.Text))
                    YukKontrol(3) = 1
                End If
        End Select
        FARE(Me, 0)
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        '"* ŞUBE YETKİ KAYDET
        If Val(Me.K_ID.Text) = 0 Then Exit Sub
        Sube_Yetki_Kayit()
        MKUTU("Şube Bilgisi Kaydedildi", "T", "Bilgi")
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        '"* KISA YOL KAYDET
        If Val(Me.K_ID.Text) = 0 Then Exit Sub
        Kisa_Yol_Kaydet(Val(Me.K_ID.Text))
        MKUTU("Kısayol Tuş Bilgisi Kaydedildi", "T", "Bilgi")
    End Sub

    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton7.Click
        '"* YETKİ KAYDET
        If Val(Me.K_ID.Text) = 0 Then Exit Sub
        Yetki_Kaydet(Val(Me.K_ID.Text))
        ' When the edited user is the signed-in user, the main form's menu permissions are rebuilt
        ' at once: a new menu_yetki is made from paket_mod, then cleared, then refilled for
        ' KUL.KOD.
        If Val(Me.K_ID.Text) = KUL.KOD Then
            F_ANA.YETxxx = New menu_yetki(Val(Trim(paket_mod)))
            F_ANA.X_yetki_sifirla()
            F_ANA.X_yetki_getir(KUL.KOD)
        End If
        MKUTU("Menü Yetkileri Kaydedildi", "T", "Bilgi")
    End Sub
    Private Sub SimpleButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton13.Click
        '"* MAIL KAYDI

        If Val(Me.K_ID.Text) = 0 Then Exit Sub

        Dim SqlCMD As String = ""

        ' Deletes all existing mail rows for the user, then inserts one new row built from the six
        ' text boxes.
        SqlCMD = "DELETE FROM tbl_user_mail"
        SqlCMD = SqlCMD & " WHERE a_userid = " & Val(Me.K_ID.Text) & ""
        SQL_KOS(SqlCMD, False)

        SqlCMD = ""
        SqlCMD = "INSERT INTO tbl_user_mail (a_userid, a_eposta, a_username, a_userpass, a_smtpuri, a_smtpprt, a_caption)"
        SqlCMD += " VALUES "
        SqlCMD += " ( "
        SqlCMD = SqlCMD & " " & Val(Me.K_ID.Text) & " "
        ' Single quotes are doubled so the text fits inside the N'...' literal. TextBox21 to
        ' TextBox26 fill a_eposta, a_username, a_userpass, a_smtpuri, a_smtpprt and a_caption, in
        ' that order, and the port is also stored as text.
        SqlCMD = SqlCMD & " ,N'" & Replace(Me.TextBox21.Text, "'", "''") & "' "
        SqlCMD = SqlCMD & " ,N'" & Replace(Me.TextBox22.Text, "'", "''") & "' "
        SqlCMD = SqlCMD & " ,N'" & Replace(Me.TextBox23.Text, "'", "''") & "' "
        SqlCMD = SqlCMD & " ,N'" & Replace(Me.TextBox24.Text, "'", "''") & "' "
        SqlCMD = SqlCMD & " ,N'" & Replace(Me.TextBox25.Text, "'", "''") & "' "
        SqlCMD = SqlCMD & " ,N'" & Replace(Me.TextBox26.Text, "'", "''") & "' "
        SqlCMD += " ) "
        SQL_KOS(SqlCMD, False)

        MKUTU("Mail Bilgisi Kaydedildi", "T", "Bilgi")
    End Sub
    ''' <summary>
    ''' These overloads are true when a node or collection has at least one child, and they guard
    ''' the recursive walks below.
    ''' </summary>
    Public Function CheckNodesAvailable(collection As TreeNode) As Boolean
        Return collection.Nodes.Count > 0
    End Function
    Public Function CheckNodesAvailable(collection As TreeListNode) As Boolean
        Return collection.Nodes.Count > 0
    End Function
    Public Function CheckNodesAvailable(collection As TreeListNodes) As Boolean
        Return collection.Count > 0
    End Function

    ''' <summary>
    ''' Only builds the statement text and does not run it; the result ends with a newline so that
    ''' statements can be concatenated. A Yetki equal to the localized "Evet" is stored as 'E', and
    ''' any other value as 'H'. For example, a menu code A'1 becomes N'A''1'.
    ''' </summary>
    Public Function SetDbToUserPerms(nodeName As String, Yetki As String, menuCode As String, menuName As String, userId As Long) As String
        Dim SqlCMD As String = String.Empty
        SqlCMD = ""
        SqlCMD = "INSERT INTO tbl_yetki (a_userid, a_name, a_menukod, a_menuadi, a_yetki)"
        SqlCMD = String.Format("{0} VALUES ( {1} , N'{2}' , N'{3}' , N'{4}' , N'{5}') {6}",
                               SqlCMD, userId, Replace(nodeName, "'", "''"), Replace(menuCode, "'", "''"), Replace(menuName, "'", "''"), IIf(Yetki = Sozlukde_Bul("Evet", L_LISAN), "E", "H"), Environment.NewLine)
        Return SqlCMD
    End Function
    ''' <summary>
    ''' Builds INSERT text for the descendants of node but not for node itself. If a child's Name
    ''' has no row in yTable, that child and its whole subtree are skipped.
    ''' </summary>
    Public Function SetUserPerms(node As TreeListNode, yTable As DataTable, uId As Long) As String
        Dim SqlCMD As String = String.Empty
        Dim SqlCMD2 As Long = 0
        If CheckNodesAvailable(node) Then
            Dim nodes As TreeListNodes = node.Nodes
            For i As Integer = 0 To nodes.Count - 1
                ' Despite its name, SqlCMD2 holds the index of the matching yTable row, and -1
                ' means no match. That row supplies a_menukod and a_menuadi.
                SqlCMD2 = Arama_Yap(yTable, "a_name", nodes.Item(i).GetValue("Name"))
                If SqlCMD2 > -1 Then
                    SqlCMD += SetDbToUserPerms(nodes.Item(i).GetValue("Name").ToString(), nodes.Item(i).GetValue("Yetki"), NULA(yTable, SqlCMD2, "a_menukod"), NULA(yTable, SqlCMD2, "a_menuadi"), uId)
                    SqlCMD += SetUserPerms(nodes.Item(i), yTable, uId)
                End If
            Next
        End If
        Return SqlCMD & Environment.NewLine
    End Function

    ''' <summary>
    ''' Sets the Yetki cell of every descendant, at any depth, to the localized "Evet" or "Hayır";
    ''' the node itself is left unchanged. It always returns True.
    ''' </summary>
    Public Function ChangePermsColor(node As TreeListNode, onOff As Boolean) As Boolean
        Dim SqlCMD As String = String.Empty
        If CheckNodesAvailable(node) Then
            For i As Integer = 0 To node.Nodes.Count - 1
                Dim ix As TreeListNode = node.Nodes.Item(i)
                ix("Yetki") = Sozlukde_Bul(IIf(onOff, "Evet", "Hayır"), L_LISAN)
                ChangePermsColor(ix, onOff)
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' There is no return type, so the result is Object: True on success, or the caught exception
    ''' on failure, and callers must check which one they got.
    ''' </summary>
    Public Function InitTreeBySeparator(ByVal separator As Char, ByVal SplitByValue As String, ByVal fullData As DataTable)
        If Not fullData.Columns.Contains("fkey") Then
            ' DataColumnCollection.Contains ignores case, so an existing "fKey" or "fkey" column
            ' is reused instead of being added twice.
            fullData.Columns.Add("fKey")
        End If

        Dim rowCollection As List(Of DataRow) = fullData.Rows.Cast(Of DataRow)().ToList()
        TV1.BeginUnboundLoad()
        Try
            rowCollection.ForEach(Sub(sr As DataRow)
                                      Dim idx = sr(SplitByValue).ToString().Split(separator)
                                      ' The parent key is the key without its last segment. With
                                      ' '.' as the separator, "1.2.3" gives "1.2", and "1" gives
                                      ' "" because Join takes zero items.
                                      Dim fkey As String = String.Join(separator.ToString(), idx, 0, idx.Length - 1)

                                      ' The parent key is written to the last column of the row,
                                      ' which is the fKey column when that column was just added
                                      ' here.
                                      sr.SetField(sr.ItemArray.Length - 1, fkey)
                                      ' AcceptChanges keeps the filled-in parent keys from marking
                                      ' the rows as modified.
                                      sr.AcceptChanges()
                                  End Sub)
            ' TV1 then links each row to the row whose key equals its fkey value.
            TV1.KeyFieldName = SplitByValue
            TV1.ParentFieldName = "fkey"
            TV1.DataSource = fullData
        Catch ex As Exception
            Return ex
        End Try
        TV1.EndUnboundLoad()
        Return True
    End Function

    Private Sub TV1_NodeCellStyle(sender As Object, e As DevExpress.XtraTreeList.GetCustomNodeCellStyleEventArgs) Handles TV1.NodeCellStyle
        e.Appearance.FontStyleDelta = FontStyle.Bold
        ' Every cell is drawn bold; allowed nodes are shown in dark green (11,84,60) and all
        ' others in dark red (153,24,24).
        e.Appearance.ForeColor = IIf(e.Node("Yetki") = Sozlukde_Bul("Evet", L_LISAN), Color.FromArgb(11, 84, 60), Color.FromArgb(153, 24, 24))
    End Sub

    Private Sub TV1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TV1.KeyDown
        ' The key code is turned into a character, for example Keys.A (65) into 'A', and any
        ' letter or digit keystroke is swallowed.
        If Char.IsLetterOrDigit(Convert.ToChar(e.KeyValue)) Then
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
