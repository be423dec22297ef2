' Maintains one user record: a new record clears the fields and proposes the next code, delete
' removes the user's rows from every related table, and the shortcut, menu-permission, mail and
' branch tabs are filled from and written back to the database. The shortcut boxes and the
' permission tree are both built from the main window's menu, so what they offer follows that menu
' at the time of loading. K_ID holds the current user's id and the YukKontrol flags mark which
' tabs are already loaded; clearing the form resets both, so each tab reads its data again for the
' next user. Saving shortcuts and permissions first deletes the user's rows and then writes the
' whole screen state back.
Imports DevExpress.XtraTreeList.Nodes
Imports eyaz.eyazdll4

Partial Public Class KULLANICI
    Inherits System.Windows.Forms.Form

    ''' <summary>Yeni kullanıcı: ekran boşalır, kod olarak sıradaki numara önerilir.</summary>
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' KKON showing X_YENI_KAYIT is what B_SIL checks to refuse deleting a record that was
        ' never saved.
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        ' An empty K_ID gives Val 0, so the tab loaders and the save buttons do nothing until a
        ' user is loaded again.
        K_ID.Text = "" : K_ID.Tag = ""
        TextBox1.Text = MAX_Kullanici()
        TextBox2.Text = "" : TextBox3.Text = "" : TextBox7.Text = ""
        ' Each Tag holds a looked-up id and is reset to 0 together with its code box and name
        ' label.
        TextBox19.Tag = 0 : TextBox19.Text = "" : Label45.Text = ""
        T_Gs.Tag = 0 : T_Gs.Text = "" : L_Gs.Text = ""
        For Each T As TextBox In {TextBox4, TextBox5, TextBox6, TextBox16, TextBox20}
            T.Tag = 0 : T.Text = ""
        Next
        Label5.Text = "" : Label6.Text = "" : Label8.Text = "" : Label35.Text = "" : Label50.Text = ""
        fyetki(-1)
        ' Clearing every load flag makes each tab read its data again for the next user; otherwise
        ' a tab would keep showing the previous user's rows.
        For I As Integer = 0 To YukKontrol.Length - 1
            YukKontrol(I) = 0
        Next
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Sil: kayıtlı kullanıcı ile yazılan satırları (firma ayarları, firma ve menü yetkileri, kısayollar, e-posta,
    ''' çalışılan firmanın şube yetkileri) silinir.
    ''' </summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        ' Val of an empty or non-numeric id gives 0, which the next check treats as no record.
        Dim ID As Long = Val(K_ID.Text)
        If Not Kayit_Silebilirmi(Me) Then TextBox1.Focus() : Exit Sub
        ' Either the new-record state or a zero id stops the delete before any question is asked.
        If KKON.Text = X_YENI_KAYIT Or ID = 0 Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : TextBox1.Focus() : Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then TextBox1.Focus() : Exit Sub
        ' The log entry is written before the rows go, while the code and name are still on
        ' screen.
        Sil_Log("Kullanıcı", "Silindi", 0, ID, TextBox1.Text, "", TextBox2.Text, "")
        ' Each entry is a table plus its user column, completed as "DELETE FROM <entry> = @ID".
        ' tbl_user comes last, after the rows that carry its id, and the branch table is prefixed
        ' with KUL.tfrm, so only the working firm's branch rights are removed.
        For Each Tablo As String In {"tbl_userfrm WHERE a_userid", "tbl_userfy WHERE a_userid", "tbl_yetki WHERE a_userid", "tbl_kisayol WHERE a_user",
                                     "tbl_user_mail WHERE a_userid", KUL.tfrm & "sube_kul WHERE a_userid", "tbl_user WHERE a_id"}
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & Tablo & " = @ID", "@ID", ID)
        Next
        ' Clearing the form afterwards also resets K_ID and the load flags, so no tab keeps
        ' showing the deleted user's data.
        B_YENI_Click(sender, e)
        TextBox1.Focus()
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>Kısayol kutularının sırası: K_ComboBox1 ana penceredeki 1. düğme ... K_ComboBox15 15. düğme.</summary>
    Private Function Kisayol_Kutulari() As ComboBox()
        Return {K_ComboBox1, K_ComboBox2, K_ComboBox3, K_ComboBox4, K_ComboBox5, K_ComboBox6, K_ComboBox7, K_ComboBox8,
                K_ComboBox9, K_ComboBox10, K_ComboBox11, K_ComboBox12, K_ComboBox13, K_ComboBox14, K_ComboBox15}
    End Function

    ''' <summary>İş açan menü öğeleri (alt öğesi olmayan ve Tag'i olanlar; A_KISAYOL ile aynı liste).</summary>
    Private Function Kisayol_Ogeleri() As List(Of ToolStripMenuItem)
        ' With no main window the list stays empty and every shortcut box offers only the blank
        ' entry.
        Dim L As New List(Of ToolStripMenuItem)
        If genel.F_ANA Is Nothing Then Return L
        For Each M As ToolStripMenuItem In genel.F_ANA.Menu_Ogeleri(genel.F_ANA.Ana_Menu.Items)
            ' Only leaf items with a Tag are kept, because Kisa_Yol_Kaydet takes a_menuno from the
            ' Tag.
            If M.DropDownItems.Count = 0 AndAlso M.Tag IsNot Nothing Then L.Add(M)
        Next
        Return L
    End Function

    ''' <summary>Kullanıcının kısayol tuşları (tbl_kisayol): her kutu menü öğelerini listeler, kayıtlı olan seçilir.</summary>
    Sub Kisayol_Getir(ByVal Kullanici As Long)
        ' Kisa_Yol_Kaydet builds the same list in the same order; a box's SelectedIndex minus 1
        ' indexes it, because every box starts with a blank entry at 0.
        Dim Ogeler = Kisayol_Ogeleri()
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_sira, a_menuadi FROM tbl_kisayol WHERE a_user = @USER", "@USER", Kullanici)
        Dim K() As ComboBox = Kisayol_Kutulari()
        For I As Integer = 0 To K.Length - 1
            K(I).Items.Clear()
            K(I).Items.Add("")
            For Each M As ToolStripMenuItem In Ogeler
                ' The '&' mnemonic marks are removed here as they are when a_menuadi is saved, so
                ' a stored name can be found by its text.
                K(I).Items.Add(M.Text.Replace("&", ""))
            Next
            K(I).SelectedIndex = 0
        Next
        For S As Integer = 0 To DT.Rows.Count - 1
            Dim SIRA As Integer = NULN(DT, S, "a_sira")
            ' Rows with a_sira outside 1 to 15 are ignored, and a stored name no longer in the
            ' menu leaves its box blank; a row with a_sira 3 sets K_ComboBox3.
            If SIRA >= 1 And SIRA <= K.Length Then
                Dim X As Integer = K(SIRA - 1).Items.IndexOf(NULA(DT, S, "a_menuadi"))
                If X >= 0 Then K(SIRA - 1).SelectedIndex = X
            End If
        Next
    End Sub

    ''' <summary>Kısayolları yeniden yazar: seçimi boş olmayan her kutu bir tbl_kisayol satırıdır (a_menuno öğenin Tag'i).</summary>
    Sub Kisa_Yol_Kaydet(ByVal Kullanici As Long)
        Dim Ogeler = Kisayol_Ogeleri()
        Dim K() As ComboBox = Kisayol_Kutulari()
        ' All the user's shortcuts are deleted first, so a box cleared to blank simply has no row
        ' afterwards.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_kisayol WHERE a_user = @USER", "@USER", Kullanici)
        For I As Integer = 0 To K.Length - 1
            ' A blank box gives X = -1 and is skipped; a box at index 4 maps to Ogeler(3).
            Dim X As Integer = K(I).SelectedIndex - 1
            If X < 0 Or X >= Ogeler.Count Then Continue For
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_kisayol (a_user, a_sira, a_menuno, a_menuadi) VALUES (@USER, @SIRA, @NO, @ADI)",
                "@USER", Kullanici, "@SIRA", I + 1, "@NO", Ogeler(X).Tag.ToString, "@ADI", Ogeler(X).Text.Replace("&", ""))
        Next
        ' When the edited user is the signed-in one, the main window reloads its shortcut buttons
        ' at once.
        If Kullanici = Val(KUL.KOD) And genel.F_ANA IsNot Nothing Then genel.F_ANA.kisayol_getir(Kullanici)
    End Sub

    ''' <summary>
    ''' Menü yetki ağacı (TV1): ana menünün her öğesi bir düğüm (Key "1.3.2" biçiminde yol, Name öğenin adı,
    ''' Menu başlığı, Yetki Evet / Hayır); kullanıcının tbl_yetki satırı "H" olan öğe Hayır, diğerleri Evet.
    ''' </summary>
    Sub yetki_yukle(ByVal Kullanici As Long, ByVal Ust As String, ByVal Ad As String)
        ' InitTreeBySeparator adds fKey after these four columns and writes it as the last column,
        ' so no column may be added after them.
        Dim DT As New DataTable
        DT.Columns.Add("Key", GetType(String)) : DT.Columns.Add("Name", GetType(String))
        DT.Columns.Add("Menu", GetType(String)) : DT.Columns.Add("Yetki", GetType(String))
        Dim YT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_name, a_yetki FROM tbl_yetki WHERE a_userid = @USER", "@USER", Kullanici)
        ' Only rows with a_yetki "H" matter; any menu without such a row, including one never
        ' saved, shows as granted.
        Dim Hayir As New HashSet(Of String)
        For S As Integer = 0 To YT.Rows.Count - 1
            If NULA(YT, S, "a_yetki") = "H" Then Hayir.Add(NULA(YT, S, "a_name"))
        Next
        ' Without the main window the table stays empty and the tree shows no nodes.
        If genel.F_ANA IsNot Nothing Then Yetki_Dugumleri(genel.F_ANA.Ana_Menu.Items, "", DT, Hayir)
        InitTreeBySeparator("."c, "Key", DT)
    End Sub

    Private Sub Yetki_Dugumleri(ByVal Ogeler As ToolStripItemCollection, ByVal Yol As String, ByVal DT As DataTable, ByVal Hayir As HashSet(Of String))
        ' N counts only named menu items at this level, so separators and unnamed items leave no
        ' gaps in the path numbers.
        Dim N As Integer = 0
        For Each O As ToolStripItem In Ogeler
            Dim M As ToolStripMenuItem = TryCast(O, ToolStripMenuItem)
            ' Pencere listesinin (MdiWindowListItem) adsız öğeleri menü değildir.
            If M Is Nothing OrElse M.Name = "" Then Continue For
            N += 1
            ' The key is the parent's path plus this item's position: the third item under top
            ' item 1 gets "1.3" and its second child "1.3.2"; InitTreeBySeparator cuts the last
            ' segment to find the parent.
            Dim K As String = If(Yol = "", "", Yol & ".") & N
            ' Yetki holds the localised word, not E or H; SetDbToUserPerms compares it with the
            ' same localised Evet when saving.
            DT.Rows.Add(K, M.Name, M.Text.Replace("&", ""), Sozlukde_Bul(If(Hayir.Contains(M.Name), "Hayır", "Evet"), L_LISAN))
            ' Recursion with the new key places children under their parent; leaf items end it
            ' because their DropDownItems are empty.
            Yetki_Dugumleri(M.DropDownItems, K, DT, Hayir)
        Next
    End Sub

    ''' <summary>Tablonun Alan sütununda Deger'i taşıyan ilk satırın sırası; yoksa -1.</summary>
    Function Arama_Yap(ByVal Tablo As DataTable, ByVal Alan As String, ByVal Deger As Object) As Long
        For S As Integer = 0 To Tablo.Rows.Count - 1
            ' The comparison is on text, Deger & "" turns Nothing into an empty string, and the
            ' first matching row wins.
            If NULA(Tablo, S, Alan) = (Deger & "") Then Return S
        Next
        Return -1
    End Function

    ''' <summary>Ağaçtaki bütün yetkileri kullanıcının tbl_yetki satırları olarak yeniden yazar.</summary>
    Sub Yetki_Kaydet(ByVal Kullanici As Long)
        ' Only tree nodes whose Name is found in this menu_yetki table get a row, taking its
        ' a_menukod and a_menuadi.
        Dim YTablo As DataTable = New menu_yetki(Val(Trim(paket_mod))).tablo
        Dim SQL As String = ""
        ' TV1.Nodes holds the top-level nodes; SetUserPerms adds the rows for everything beneath
        ' each of them.
        For Each D As TreeListNode In TV1.Nodes
            Dim X As Long = Arama_Yap(YTablo, "a_name", D.GetValue("Name"))
            If X > -1 Then SQL &= SetDbToUserPerms(D.GetValue("Name").ToString(), D.GetValue("Yetki"), NULA(YTablo, X, "a_menukod"), NULA(YTablo, X, "a_menuadi"), Kullanici)
            SQL &= SetUserPerms(D, YTablo, Kullanici)
        Next
        ' The old rows are deleted only after the whole batch is built; the split then drops the
        ' blank lines SetUserPerms appends and runs each statement alone.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_yetki WHERE a_userid = @USER", "@USER", Kullanici)
        For Each Komut As String In SQL.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
            If Trim(Komut) <> "" Then SQL_KOS(Komut, False)
        Next
    End Sub

    ''' <summary>Kullanıcının e-posta ayarları (tbl_user_mail) TextBox21-26'ya.</summary>
    Sub mail_yukle(ByVal Kullanici As Long)
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_eposta, a_username, a_userpass, a_smtpuri, a_smtpprt, a_caption FROM tbl_user_mail WHERE a_userid = @USER", "@USER", Kullanici)
        Dim K() As TextBox = {TextBox21, TextBox22, TextBox23, TextBox24, TextBox25, TextBox26}
        For I As Integer = 0 To K.Length - 1
            K(I).Text = NULA(DT, 0, DT.Columns(I).ColumnName)
        Next
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Menü yetki ağacının sağ tık menüsü (KMY_*), şube ağacınınki (SU_MenuItem*).
        TV1.ContextMenu = ContextMenu2
        TV2.ContextMenu = ContextMenu1
    End Sub

    ''' <summary>Şube seçimi (A_YARDIM "SUBE_Y"): kimlik Tag'e, kod kutuya, ad Label50'ye.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim A As New A_YARDIM
        A.YUKLE("SUBE_Y")
        A.ShowDialog()
        ' An empty KOD means nothing was chosen; otherwise the same lookup as leaving the box
        ' fills the id and name.
        If A.KOD <> "" Then
            Me.TextBox20.Text = A.KOD
            TextBox20_LostFocus(sender, e)
        End If
        A.Dispose()
        TextBox20.Focus()
    End Sub

    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        ' F3 opens the branch list, the same as the button.
        If e.KeyCode = Keys.F3 Then SimpleButton2_Click(sender, e)
    End Sub

    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            ' Enter is swallowed and focus moves to the next control in tab order, wrapping at the
            ' end, so Enter acts like Tab.
            Me.SelectNextControl(TextBox20, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Şube yetki ağacının (TV2, Sube_Yetki) sağ tık menüsü: seçili şube Evet / Hayır;
    ''' Kaydet (SimpleButton3, Sube_Yetki_Kayit) "(E)-" olanları sube_kul'a yazar.
    ''' </summary>
    Private Sub SU_MenuItem7_Click(sender As Object, e As EventArgs) Handles SU_MenuItem7.Click
        Secili_Sube(True)
    End Sub

    Private Sub SU_MenuItem8_Click(sender As Object, e As EventArgs) Handles SU_MenuItem8.Click
        Secili_Sube(False)
    End Sub

    Private Sub Secili_Sube(ByVal Evet As Boolean)
        Dim N As TreeNode = TV2.SelectedNode
        ' Only level-2 nodes are branches; a selection at any other level is ignored.
        If N Is Nothing OrElse N.Level <> 2 Then Exit Sub
        ' The first four characters are the "(E)-" or "(H)-" mark and Mid from 5 keeps the rest,
        ' so "(H)-X" becomes "(E)-X".
        N.Text = If(Evet, "(E)-", "(H)-") & Mid(N.Text, 5)
        N.ForeColor = If(Evet, Color.Green, Color.Red)
    End Sub

    ''' <summary>Yazılan şube kodundan kimlik ve ad (T_Gs_LostFocus gibi).</summary>
    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles TextBox20.LostFocus
        Me.TextBox20.Tag = Val(VT_BILGI(KUL.tfrm & "sube", "a_kod", "a_id", Me.TextBox20.Text))
        ' The code is replaced by its stored form before the name lookup, which therefore has to
        ' come last.
        Me.TextBox20.Text = VT_BILGI(KUL.tfrm & "sube", "a_kod", "a_kod", Me.TextBox20.Text)
        Me.Label50.Text = VT_BILGI(KUL.tfrm & "sube", "a_kod", "a_adi", Me.TextBox20.Text)
    End Sub

    ''' <summary>Yetki ağacı sağ tık menüsü: seçili menü ve altındakiler Evet / Hayır.</summary>
    Private Sub KMY_1_Click(sender As Object, e As EventArgs) Handles KMY_1.Click
        Secili_Yetki(True)
    End Sub

    Private Sub KMY_2_Click(sender As Object, e As EventArgs) Handles KMY_2.Click
        Secili_Yetki(False)
    End Sub

    ''' <summary>Bütün menüler Evet / Hayır.</summary>
    Private Sub KMY_4_Click(sender As Object, e As EventArgs) Handles KMY_4.Click
        Tum_Yetki(True)
    End Sub

    Private Sub KMY_5_Click(sender As Object, e As EventArgs) Handles KMY_5.Click
        Tum_Yetki(False)
    End Sub

    Private Sub KMY_7_Click(sender As Object, e As EventArgs) Handles KMY_7.Click
        TV1.ExpandAll()
    End Sub

    Private Sub KMY_8_Click(sender As Object, e As EventArgs) Handles KMY_8.Click
        TV1.CollapseAll()
    End Sub

    ''' <summary>Yetki sekmesinde Kaydet'in (SimpleButton7) yanındaki iki düğme: bütün menüler Evet / Hayır (KMY_4 / KMY_5 gibi).</summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Tum_Yetki(True)
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Tum_Yetki(False)
    End Sub

    Private Sub Secili_Yetki(ByVal onOff As Boolean)
        If TV1.SelectedNode Is Nothing Then Exit Sub
        ' Nothing changes unless the selected node's Tag holds a TreeListNode.
        Dim D As TreeListNode = TryCast(TV1.SelectedNode.Tag, TreeListNode)
        If D Is Nothing Then Exit Sub
        D("Yetki") = Sozlukde_Bul(IIf(onOff, "Evet", "Hayır"), L_LISAN)
        ' ChangePermsColor sets every descendant too, so the whole branch follows the node.
        ChangePermsColor(D, onOff)
        ' Repainting lets TV1_NodeCellStyle recolour the changed rows.
        TV1.Invalidate()
    End Sub

    Private Sub Tum_Yetki(ByVal onOff As Boolean)
        ' Only top-level nodes are visited here; ChangePermsColor carries the value to every level
        ' below.
        For Each D As TreeListNode In TV1.Nodes
            D("Yetki") = Sozlukde_Bul(IIf(onOff, "Evet", "Hayır"), L_LISAN)
            ChangePermsColor(D, onOff)
        Next
        TV1.Invalidate()
    End Sub

    ''' <summary>
    ''' Seçim kutularının listeleri: kullanıcı yetkileri Evet / Hayır (FIRMA_DEG bunları KUL.PRM_EHa_* olarak okur),
    ''' satış fiyatı boş (0) ve fiyat türleri (sıra - 1 = FIYAT_BUL_X türü, STOK_Y'deki gibi).
    ''' </summary>
    Private Sub KULLANICI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each C As ComboBox In {ComboBox2, ComboBox3, ComboBox4, ComboBox7, ComboBox8, ComboBox9, ComboBox10, ComboBox11, ComboBox12,
                                   ComboBox13, ComboBox14, ComboBox15, ComboBox16, ComboBox17, ComboBox18, ComboBox19, ComboBox20, ComboBox21,
                                   ComboBox22, ComboBox23, ComboBox24, ComboBox25, ComboBox26, ComboBox27, ComboBox28}
            C.Items.Clear()
            ' Every one of these boxes gets Evet at index 0 and Hayır at index 1.
            C.Items.Add(XL_Evet) : C.Items.Add(XL_Hayir)
        Next
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add("")
        ' After the blank entry come 32 price types: index 1 is "Fiyat 0" and index 32 is "Fiyat
        ' 31".
        For I As Integer = 0 To 31
            ComboBox5.Items.Add(Sozlukde_Bul("Fiyat", L_LISAN) & " " & I)
        Next
    End Sub

    ''' <summary>
    ''' Kısayol satırlarının düğmeleri: K_Button4 - K_Button18 sırasıyla K_ComboBox1 - K_ComboBox15'in kısayolunu boşaltır
    ''' (A_KISAYOL'un Sil'i gibi); Kaydet (SimpleButton4) boş kutunun satırını yazmaz.
    ''' </summary>
    Private Sub K_Button_Click(sender As Object, e As EventArgs) Handles K_Button4.Click, K_Button5.Click, K_Button6.Click, K_Button7.Click, K_Button8.Click, _
            K_Button9.Click, K_Button10.Click, K_Button11.Click, K_Button12.Click, K_Button13.Click, K_Button14.Click, K_Button15.Click, K_Button16.Click, _
            K_Button17.Click, K_Button18.Click
        Dim B() As Control = {K_Button4, K_Button5, K_Button6, K_Button7, K_Button8, K_Button9, K_Button10, K_Button11, K_Button12, K_Button13, K_Button14,
                              K_Button15, K_Button16, K_Button17, K_Button18}
        ' The sender's position picks the box: K_Button4 is index 0 and clears K_ComboBox1,
        ' K_Button18 is index 14 and clears K_ComboBox15.
        Dim I As Integer = Array.IndexOf(B, sender)
        If I < 0 Then Exit Sub
        Dim K As ComboBox = Kisayol_Kutulari()(I)
        ' Index 0 is the blank entry; a box not yet filled by Kisayol_Getir has no items and is
        ' left alone.
        If K.Items.Count > 0 Then K.SelectedIndex = 0
    End Sub
End Class
