' Loads a user account by its code into this form, shows its per-company settings, and manages
' which branches of the current company the user may use. B_ARA_Click picks a code through a
' lookup dialog and passes it to B_BUL_Click. B_BUL_Click reads the user row from tbl_user and the
' settings row from tbl_userfrm, marks the user's companies through fyetki, and loads the data of
' the selected tab. Sube_Yetki builds a company and branch tree in TV2 from the sube_kul table,
' and Sube_Yetki_Kayit writes that tree back. K_ID.Text holds the loaded user id that every query
' filters on, and the "(E)-" and "(H)-" text prefixes carry the branch state between the two tree
' methods.
Imports DevExpress.Utils
Imports eyaz.eyazdll4
Partial Public Class KULLANICI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the user's branch rows in the current company's sube_kul table from TV2. All of the
    ''' user's rows are deleted first, then one row is inserted for each branch node whose text
    ''' starts with "(E)-". The delete runs before the tree is read, so if the tree has no root node
    ''' the user is left with no branch rows.
    ''' </summary>
    Sub Sube_Yetki_Kayit()
        Dim MyStr As String = ""
        Dim I As Integer = 0
        Dim J As Integer = 0

        ' Val("") is 0, so with no user loaded nothing is deleted or inserted.
        If Val(K_ID.Text) = 0 Then Exit Sub

        MyStr = ""
        MyStr = "DELETE "
        MyStr &= " FROM " & KUL.tfrm & "sube_kul"
        MyStr &= " WHERE a_userid = " & Val(K_ID.Text) & ""
        SQL_KOS(MyStr, False)

        Dim ND As TreeNodeCollection

        Try
            ' The string indexer returns Nothing for a missing key, so reading .Nodes on it
            ' throws. The catch then ends the save silently.
            ND = TV2.Nodes("0").Nodes
        Catch ex As Exception
            Exit Sub
        End Try

        For Each xNod As TreeNode In ND
            I = Val(xNod.Name)
            ' Only the company node whose key equals KUL.FIRMA is walked, because sube_kul is
            ' addressed through the current company's KUL.tfrm prefix.
            If I <> Val(KUL.FIRMA) Then

            Else
                For Each xNod2 As TreeNode In xNod.Nodes
                    J = Val(xNod2.Name)
                    ' The node key is the branch id. A node keyed "3" with text "(E)-X" inserts
                    ' (a_subeid 3, a_userid K_ID), while "(H)-" nodes are skipped.
                    If Mid(xNod2.Text, 1, 4) = "(E)-" Then

                        MyStr = ""
                        MyStr = "INSERT INTO " & KUL.tfrm & "sube_kul ( a_subeid, a_userid )"
                        MyStr &= " VALUES (" & J & "," & Val(K_ID.Text) & ")"
                        SQL_KOS(MyStr, False)

                    Else

                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds TV2 from scratch. The root is keyed "0" and shows the user name. Under it goes the
    ''' user's company from tbl_userfy, then one child per row of that company's sube table, keyed
    ''' by branch id. Each branch costs a separate query against sube_kul.
    ''' </summary>
    Sub Sube_Yetki()
        Dim MyStr As String = ""
        Dim XD As New DataTable
        Dim XD2 As New DataTable
        Dim XD3 As New DataTable
        Dim I As Integer = 0
        Dim II As Integer = 0
        Dim FTAB As String = ""

        TV2.Nodes.Clear()
        TV2.Nodes.Add("0", "(E)-" & TextBox2.Text)

        MyStr = "SELECT tbl_userfy.a_userid, tbl_userfy.a_firma, tbl_firma.a_adi"
        MyStr &= " FROM tbl_userfy INNER JOIN"
        MyStr &= " tbl_firma ON tbl_userfy.a_firma = tbl_firma.a_id"
        ' Substring(4, 3) reads the three digits of a prefix shaped "tbl_007_", the same shape
        ' built below, so only the current company is listed.
        MyStr &= " WHERE tbl_userfy.a_userid = " & Val(K_ID.Text) & " AND tbl_firma.a_id=" & Val(KUL.tfrm.Substring(4, 3)) & ""
        XD = SQL_TABLO(MyStr, "T", False, False, False)

        For I = 0 To XD.Rows.Count - 1
            ' The node is keyed by a_firma so the following lines can find it again by key.
            TV2.Nodes("0").Nodes.Add(NULA(XD, I, "a_firma"), "(E)-" & NULA(XD, I, "a_adi"))
            TV2.Nodes("0").Nodes(NULA(XD, I, "a_firma")).ForeColor = Color.Green
            FTAB = Trim(NULA(XD, I, "a_firma"))
            ' Left-pads the company id to three digits, so "7" becomes "007" and the prefix
            ' becomes "tbl_007_". Ids of three or more characters are used unchanged.
            If Len(FTAB) < 3 Then FTAB = New String("0"c, 3 - Len(FTAB)) & FTAB

            FTAB = "tbl_" & FTAB & "_"
            MyStr = ""
            MyStr = "SELECT a_id, a_adi"
            MyStr &= " FROM " & FTAB & "sube"

            XD2 = SQL_TABLO(MyStr, "T", False, False, False)

            For II = 0 To XD2.Rows.Count - 1
                MyStr = ""
                MyStr = "SELECT a_subeid, a_userid"
                MyStr &= " FROM " & KUL.tfrm & "sube_kul"
                MyStr &= " WHERE (a_userid = " & Val(K_ID.Text) & ") "
                MyStr &= " AND (a_subeid = " & NULA(XD2, II, "a_id") & ")"

                XD3 = SQL_TABLO(MyStr, "T", False, False, False)
                ' A matching sube_kul row makes the branch "(E)-" in green; no row makes it "(H)-"
                ' in red. Sube_Yetki_Kayit reads exactly these prefixes back.
                If XD3.Rows.Count = 0 Then
                    TV2.Nodes("0").Nodes(NULA(XD, I, "a_firma")).Nodes.Add(NULA(XD2, II, "a_id"), "(H)-" & NULA(XD2, II, "a_adi"))
                    TV2.Nodes("0").Nodes(NULA(XD, I, "a_firma")).Nodes(NULA(XD2, II, "a_id")).ForeColor = Color.Red
                Else
                    TV2.Nodes("0").Nodes(NULA(XD, I, "a_firma")).Nodes.Add(NULA(XD2, II, "a_id"), "(E)-" & NULA(XD2, II, "a_adi"))
                    TV2.Nodes("0").Nodes(NULA(XD, I, "a_firma")).Nodes(NULA(XD2, II, "a_id")).ForeColor = Color.Green
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Suggests a value for a new user as the highest a_id in tbl_user plus one. B_BUL_Click puts
    ''' it in the code box when that box is empty.
    ''' </summary>
    Function MAX_Kullanici() As Long
        Dim MyStr As String = ""
        Dim DT As New DataTable

        MyStr = ""
        MyStr = "SELECT MAX(a_id) AS EB"
        MyStr &= " FROM tbl_user "

        DT = SQL_TABLO(MyStr)

        Return NULN(DT, 0, "EB") + 1

    End Function
    ''' <summary>
    ''' Fills ListBox1 with every company in name order. Each line is the name formatted by Yasla to
    ''' width 80, followed by the company id. It then selects each line whose id is linked to user
    ''' kul in tbl_userfy. Passing "-1" only lists the companies.
    ''' </summary>
    Sub fyetki(ByVal kul As String)
        Dim MyStr As String = ""
        Dim DT As New DataTable
        Dim I As Long = 0
        Dim II As Long = 0


        MyStr = ""
        MyStr &= "SELECT a_id,  a_adi"
        MyStr &= " FROM tbl_firma"
        MyStr &= " ORDER BY a_adi"
        DT = SQL_TABLO(MyStr)

        ListBox1.Items.Clear()
        For I = 0 To DT.Rows.Count - 1
            ListBox1.Items.Add(Yasla(NULA(DT, I, "a_adi"), 80, "SOL") & NULN(DT, I, "a_id"))
        Next
        If Val(kul) <> -1 Then
            MyStr = ""
            MyStr = "SELECT a_userid, a_firma"
            MyStr &= " FROM tbl_userfy"
            MyStr &= " WHERE a_userid = " & Val(kul) & ""
            DT = SQL_TABLO(MyStr)

            For II = 0 To DT.Rows.Count - 1
                For I = 0 To ListBox1.Items.Count - 1
                    ' Reads the id back from character 80 onward of the line, that is, from the
                    ' end of the fixed-width name column. A company linked twice is simply
                    ' selected again.
                    If Val(Mid(ListBox1.Items(I), 80, Len(ListBox1.Items(I)))) = NULN(DT, II, "a_firma") Then
                        ListBox1.SetSelected(I, True)
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' There are three outcomes. An empty code gets a suggested number and nothing is loaded. An
    ''' unknown code resets the form through B_YENI_Click but keeps the typed code. A known code
    ''' fills every control from tbl_user and tbl_userfrm.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim MyStr As String = ""
        Dim DT As New DataTable
        Dim D2 As New DataTable
        Dim I As Integer

        K_ID.Tag = ""
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = MAX_Kullanici()
            Exit Sub
        End If

        MyStr = ""
        MyStr = "SELECT a_id, a_kod, a_adi, a_sifre, a_depoid, a_kasaid, a_bankaid, a_tipi, a_rip, a_onay, a_uyar, a_silme, a_sfiyon, a_sfbseri, "
        MyStr &= " a_sfbno, a_sibseri, a_sibno, a_aifbseri, a_aiffbno, a_prnbas, a_prnson, a_iisk, a_ikdv, a_ifiyat, a_fisk, a_fkdv, a_ffiyat, a_bbkod, a_afbseri, "
        MyStr &= " a_afbno , a_sekler, a_sduzelt, a_ssiler, a_cekler, a_cduzelt, a_csiler, a_perid, a_frmdiz, a_otoyedek, a_yedekfiyat, a_grpid"
        MyStr &= " , a_firma_id, a_akpas"
        MyStr &= " FROM tbl_user"
        ' Apostrophes are doubled so the typed code stays inside the N'...' Unicode literal.
        MyStr &= " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"

        DT = SQL_TABLO(MyStr, "T", False, False, False)
        If DT.Rows.Count = 0 Then
            Dim KL As String = TextBox1.Text
            B_YENI_Click(sender, e)
            TextBox1.Text = KL
        Else
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            K_ID.Text = NULN(DT, 0, "a_id")
            TextBox2.Text = Trim(NULA(DT, 0, "a_adi"))
            TextBox3.Text = Trim(NULA(DT, 0, "a_sifre"))
            TextBox7.Text = Trim(NULA(DT, 0, "a_rip"))
            ComboBox1.Text = Trim(NULA(DT, 0, "a_tipi"))
            TextBox19.Tag = NULN(DT, 0, "a_grpid")
            TextBox19.Text = VT_BILGI("tbl_user_grp", "a_id", "a_kod", Val(TextBox19.Tag))
            Label45.Text = VT_BILGI("tbl_user_grp", "a_id", "a_adi", Val(TextBox19.Tag))

            T_Gs.Tag = NULN(DT, 0, "a_firma_id")
            T_Gs.Text = VT_BILGI("tbl_firma", "a_id", "a_kod", NULN(DT, 0, "a_firma_id"))
            L_Gs.Text = VT_BILGI("tbl_firma", "a_id", "a_adi", NULN(DT, 0, "a_firma_id"))

            MyStr = ""
            MyStr = "SELECT a_userid, a_firma, a_depoid, a_kasaid, a_bankaid, a_perid, a_onay, a_onaylar, a_uyar, a_silme, a_sfiyon, a_sfbseri, a_sfbno, a_sibseri, a_sibno, a_prnbas, a_prnson, a_iisk, a_ikdv, a_ifiyat, a_fisk, a_fkdv, a_ffiyat, a_bbkod, a_afbseri, a_afbno , a_sekler, a_sduzelt, a_ssiler, a_cekler, a_cduzelt, a_csiler, a_frmdiz, a_otoyedek, a_yedekfiyat, "
            MyStr &= " a_degdepo, a_degkasa, a_degbank, a_degtari ,  a_sfisbno , a_sfisseri, a_sube_id, a_degsube, a_aifbseri, a_aiffbno "
            MyStr &= " ,a_degdevir , a_tebseri, a_tebno, a_sipseri, a_sipbno"
            MyStr &= " FROM tbl_userfrm"
            ' Settings are kept per user and company, so only the row for the current KUL.FIRMA is
            ' shown. All later reads take row 0 of D2.
            MyStr &= " WHERE (a_userid = " & Val(K_ID.Text) & ") AND (a_firma = " & Val(KUL.FIRMA) & ")"
            D2 = SQL_TABLO(MyStr)

            ComboBox22.Text = Trim(NULA(D2, 0, "a_degdepo"))
            ComboBox23.Text = Trim(NULA(D2, 0, "a_degkasa"))
            ComboBox24.Text = Trim(NULA(D2, 0, "a_degbank"))
            ComboBox25.Text = Trim(NULA(D2, 0, "a_degtari"))
            ComboBox26.Text = Trim(NULA(D2, 0, "a_onaylar"))
            ComboBox27.Text = Trim(NULA(D2, 0, "a_degsube"))
            ComboBox28.Text = Trim(NULA(D2, 0, "a_degdevir"))
            ComboBox2.Text = Trim(NULA(D2, 0, "a_onay"))
            ComboBox3.Text = Trim(NULA(D2, 0, "a_uyar"))
            ComboBox4.Text = Trim(NULA(D2, 0, "a_silme"))
            ' Active or passive status comes from tbl_user (DT), not from D2. Any value other than
            ' XL_Pasif shows index 0.
            Select Case Trim(NULA(DT, 0, "a_akpas"))
                Case XL_Aktif
                    ComboBox29.SelectedIndex = 0
                Case XL_Pasif
                    ComboBox29.SelectedIndex = 1
                Case Else
                    ComboBox29.SelectedIndex = 0
            End Select
            TextBox8.Text = NULA(D2, 0, "a_sfbseri")
            TextBox9.Text = NULD(D2, 0, "a_sfbno")
            TextBox10.Text = NULA(D2, 0, "a_sibseri")
            TextBox11.Text = NULD(D2, 0, "a_sibno")
            TextBox14.Text = NULA(D2, 0, "a_afbseri")
            TextBox15.Text = NULD(D2, 0, "a_afbno")

            TextBox18.Text = NULA(D2, 0, "a_sfisseri")
            TextBox17.Text = NULD(D2, 0, "a_sfisbno")
            TextBox28.Text = NULA(D2, 0, "a_tebseri")
            TextBox27.Text = NULD(D2, 0, "a_tebno")
            TextBox30.Text = NULA(D2, 0, "a_sipseri")
            TextBox29.Text = NULD(D2, 0, "a_sipbno")

            TextBox32.Text = NULA(D2, 0, "a_aifbseri")
            TextBox31.Text = NULD(D2, 0, "a_aiffbno")

            ' A stored value n other than 0 selects index n + 1, and 0 selects index 0. For
            ' example, 2 selects index 3, so index 1 is never chosen from stored data.
            If NULN(D2, 0, "a_sfiyon") <> 0 Then
                ComboBox5.SelectedIndex = NULN(D2, 0, "a_sfiyon") + 1
            Else
                ComboBox5.SelectedIndex = NULN(D2, 0, "a_sfiyon")
            End If

            TextBox12.Text = NULA(D2, 0, "a_prnbas")
            ComboBox6.Text = NULA(D2, 0, "a_prnson")
            ComboBox7.Text = Trim(NULA(D2, 0, "a_iisk"))
            ComboBox8.Text = Trim(NULA(D2, 0, "a_ikdv"))
            ComboBox9.Text = Trim(NULA(D2, 0, "a_ifiyat"))
            ComboBox10.Text = Trim(NULA(D2, 0, "a_fisk"))
            ComboBox11.Text = Trim(NULA(D2, 0, "a_fkdv"))
            ComboBox12.Text = Trim(NULA(D2, 0, "a_ffiyat"))
            ComboBox13.Text = Trim(NULA(D2, 0, "a_sekler"))
            ComboBox14.Text = Trim(NULA(D2, 0, "a_sduzelt"))
            ComboBox15.Text = Trim(NULA(D2, 0, "a_ssiler"))
            ComboBox16.Text = Trim(NULA(D2, 0, "a_cekler"))
            ComboBox17.Text = Trim(NULA(D2, 0, "a_cduzelt"))
            ComboBox18.Text = Trim(NULA(D2, 0, "a_csiler"))
            ComboBox19.Text = Trim(NULA(D2, 0, "a_frmdiz"))
            TextBox13.Text = Trim(NULA(D2, 0, "a_bbkod"))

            ' K_ID.Text now holds a real id, never "-1", so fyetki also selects the user's
            ' companies.
            fyetki(K_ID.Text)

            ' The tags keep the stored ids. The lookups below turn them into codes and names from
            ' the current company's ambar, kasa and banka tables.
            TextBox4.Tag = Trim(NULN(D2, 0, "a_depoid"))
            TextBox5.Tag = Trim(NULN(D2, 0, "a_kasaid"))
            TextBox6.Tag = Trim(NULN(D2, 0, "a_bankaid"))
            TextBox20.Tag = Trim(NULN(D2, 0, "a_sube_id"))

            TextBox4.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox4.Tag))
            Label5.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox4.Tag))
            TextBox5.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_kod", Val(TextBox5.Tag))
            Label6.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_adi", Val(TextBox5.Tag))
            TextBox6.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_kod", Val(TextBox6.Tag))
            Label8.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_adi", Val(TextBox6.Tag))

            TextBox16.Tag = NULN(D2, 0, "a_perid")
            TextBox16.Text = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_kod", Val(TextBox16.Tag))
            Label35.Text = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", Val(TextBox16.Tag))

            TextBox20.Text = VT_BILGI(KUL.tfrm & "sube", "a_id", "a_kod", Val(TextBox20.Tag))
            Label50.Text = VT_BILGI(KUL.tfrm & "sube", "a_id", "a_adi", Val(TextBox20.Tag))

            ComboBox20.Text = NULA(D2, 0, "a_otoyedek")
            ComboBox21.Text = NULA(D2, 0, "a_yedekfiyat")

            ' Clearing the flags marks all tab data as not loaded for the newly found user. Only
            ' the tab shown now is loaded here, and its flag is set so it is not loaded twice.
            For I = 0 To 5
                YukKontrol(I) = 0
            Next
            Select Case TabControl1.SelectedTabPage.Name
                Case "TabPage5"
                    If YukKontrol(0) = 0 Then
                        Sube_Yetki()
                        YukKontrol(0) = 1
                    End If

                Case "TabPage6"
                    If YukKontrol(1) = 0 Then
                        Kisayol_Getir(Val(K_ID.Text))
                        YukKontrol(1) = 1
                    End If
                Case "TabPage7"
                    If YukKontrol(2) = 0 Then
                        yetki_yukle(Val(K_ID.Text), "", "")
                        YukKontrol(2) = 1
                    End If
                Case "TabPage8"
                    If YukKontrol(3) = 0 Then
                        mail_yukle(Val(K_ID.Text))
                        YukKontrol(3) = 1
                    End If
                Case Else

            End Select
        End If
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Opens the A_YARDIM lookup in "KULLANICI_Y" mode. A non-empty KOD is copied to TextBox1 and
    ''' loaded through the same path as the search button. The dialog is disposed whether or not a
    ''' code was chosen.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim frmA As New A_YARDIM
        frmA.YUKLE("KULLANICI_Y")
        frmA.ShowDialog()
        If frmA.KOD <> "" Then
            TextBox1.Text = frmA.KOD
            B_BUL_Click(sender, e)
        End If
        frmA.Dispose()
        TextBox1.Focus()
    End Sub
End Class
