' Lets a user build a personal shortcut menu in a DevExpress NavBarControl and stores it in
' tbl_ksmengrp (groups) and tbl_ksmenoge (items). On load the form fills a picker of menu entries,
' an icon list and a user list, then rebuilds the bar from the current user's saved rows through
' MENU_DOLDUR. Expanding or collapsing a group writes its Name into Label2, and the add-item,
' delete-group and edit-group buttons use that as the key of the selected group. Changes stay on
' screen until Kaydet_Menu rewrites a user's rows. That happens from the save button, after the
' default layout is built, or for each user ticked in CbMs1 when the current user's code is 1.
Imports eyaz
Imports eyaz.eyazdll4

Public Class A_MENU

    Private Sub A_MENU_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim I As Integer = 0
        Dim AA As New menu_yetki(10)
        Dim S As Long = 0
        Dim X As String = ""
        Dim SQ As String = ""
        Dim AD As New DataTable

        ComboBox1.Items.Clear()
        For S = 0 To AA.tablo.Rows.Count - 1
            ' Each menu name is replaced in place by its Sozlukde_Bul lookup for eyazdll4.L_LISAN,
            ' so the picker text and the item captions taken from it later are in the session's
            ' language.
            AA.tablo.Rows(S)("a_menuadi") = Sozlukde_Bul(NULA(AA.tablo, S, "a_menuadi"), eyazdll4.L_LISAN)
        Next
        For S = 0 To AA.tablo.Rows.Count - 1
            ' Rows whose a_menutur is "M" are left out of the picker, and every other row becomes
            ' one entry.
            If NULA(AA.tablo, S, "a_menutur") <> "M" Then
                ' Button2_Click splits the entry at character 90, taking characters 1 to 90 as the
                ' caption and everything from 91 on as the item name, so the Yasla result must
                ' fill exactly the first 90 characters.
                X = "" : X = Yasla(NULA(AA.tablo, S, "a_menuadi"), 90, "SOL")
                X = X & NULA(AA.tablo, S, "a_name")
                ComboBox1.Items.Add(X)
            End If
        Next S
        ' Needs at least one entry added above; with an empty combo, index 0 is out of range and
        ' this assignment throws.
        ComboBox1.SelectedIndex = 0

        ListView1.Items.Clear()
        With ListView1
            ' One item per image, whose text is the image index; Str puts a leading space before
            ' non-negative numbers, and Trim removes it.
            For I = 0 To imageList1.Images.Count - 1
                .Items.Add(Trim(Str(I)), I)
            Next
        End With

        SQ = "Select a_id, a_adi" : SQ = SQ & " From tbl_user" : SQ = SQ & " Order By a_adi"
        ' Every user's id and name, sorted by name, go into CbMs1, whose X_Liste
        ' SimpleButton1_Click later reads to pick the users to copy to.
        AD = SQL_TABLO(SQ, "T", False, False, False)
        CbMs1.Ekle_Data(AD, "a_id", "a_adi", True)
        CbMs1.X_Yukseklik = 150

        ' Rebuilds the bar from the logged-in user's saved rows; KUL.KOD goes through Val, so a
        ' non-numeric code gives user 0.
        MENU_DOLDUR(Me.NavBarControl1, CInt(Val(eyazdll4.KUL.KOD)))
        Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub NavBarControl1_GroupCollapsed(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles NavBarControl1.GroupCollapsed
        ' Expanding or collapsing is how a group gets selected: Label2 keeps its Name as the
        ' lookup key, and TextBox1 gets a copy the user can edit for Button4.
        Label2.Text = e.Group.Name
        TextBox1.Text = e.Group.Name
    End Sub
    Private Sub NavBarControl1_GroupExpanded(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarGroupEventArgs) Handles NavBarControl1.GroupExpanded
        Label2.Text = e.Group.Name
        TextBox1.Text = e.Group.Name
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then Exit Sub
        ' The new group's Name and Caption are both the TextBox1 text, which later lookups through
        ' Label2 depend on.
        Dim Grp1 As New DevExpress.XtraNavBar.NavBarGroup(TextBox1.Text)
        Grp1.Caption = TextBox1.Text : Grp1.Name = TextBox1.Text
        Try
            ' With no icon selected, SelectedItems(0) throws and the group gets -1, meaning no
            ' large image.
            Grp1.LargeImageIndex = Val(ListView1.SelectedItems(0).Text)
        Catch ex As Exception
            Grp1.LargeImageIndex = -1
        End Try
        NavBarControl1.BeginUpdate() : NavBarControl1.Groups.Add(Grp1) : NavBarControl1.EndUpdate()
        ' Clearing Label2 leaves no group selected until one is expanded or collapsed again.
        Label2.Text = "" : TextBox1.Text = ""
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If Label2.Text = "" Then Exit Sub
        Dim A As String = ""
        Dim B As String = ""
        ' A is the text from position 91 to the end (Mid stops at the string's end, so the length
        ' given only has to be large enough) and B is the first 90 characters, each trimmed of the
        ' padding.
        A = Trim(Mid(ComboBox1.Text, 91, Len(ComboBox1.Text)))
        B = Trim(Mid(ComboBox1.Text, 1, 90))
        ' The group is found by the Name held in Label2, and Label2 is not cleared here, so
        ' several items can be added to the same group in a row.
        Dim yGroup1 As DevExpress.XtraNavBar.NavBarGroup = NavBarControl1.Groups(Label2.Text)
        ' Create a NavBarItem
        Dim Oge1 As New DevExpress.XtraNavBar.NavBarItem("O1")
        Oge1.Name = A
        ' Every item on the bar gets Link_Tiklandi, so clicking an item in this form asks whether
        ' to remove it.
        Oge1.Caption = B : AddHandler Oge1.LinkClicked, AddressOf Link_Tiklandi
        NavBarControl1.BeginUpdate()
        ' Any exception from adding the link or expanding the group is swallowed and the bar is
        ' left as it was.
        Try
            ' Add a NavBarItem to the Items collection
            yGroup1.ItemLinks.Add(Oge1)
            ' Expanded the NavBarGroup
            yGroup1.Expanded = True
        Catch ex As Exception

        End Try
        NavBarControl1.EndUpdate()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If Label2.Text = "" Then Exit Sub
        ' If the user answers no, MKUTU returns XL_Hayir and the group stays.
        If MKUTU(Label2.Text & " " & Sozlukde_Bul("Kaydı Silinsin mi ?", L_LISAN), "EH", "Bilgi") = XL_Hayir Then Exit Sub
        Dim Grp1 As DevExpress.XtraNavBar.NavBarGroup = NavBarControl1.Groups(Label2.Text)
        NavBarControl1.BeginUpdate()
        Try
            ' Removal changes only the bar; the stored rows keep the group until Kaydet_Menu runs.
            NavBarControl1.Groups.Remove(Grp1)
        Catch ex As Exception

        End Try
        NavBarControl1.EndUpdate()
        Label2.Text = "" : TextBox1.Text = ""
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If TextBox1.Text = "" Then Exit Sub
        If Label2.Text = "" Then Exit Sub
        Dim Grp1 As DevExpress.XtraNavBar.NavBarGroup = NavBarControl1.Groups(Label2.Text)
        Try
            ' Caption and Name change before the image, so when no icon is selected the next line
            ' throws, the rename stays and the old image is kept.
            Grp1.Caption = TextBox1.Text : Grp1.Name = TextBox1.Text
            Grp1.LargeImageIndex = Val(ListView1.SelectedItems(0).Text)
        Catch ex As Exception

        End Try
        ' The group's Name has just changed, so the old key in Label2 is cleared rather than kept.
        Label2.Text = "" : TextBox1.Text = ""
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        ' SelectedIndexChanged also fires when the selection is cleared; then SelectedItems(0)
        ' throws and the preview keeps the last image.
        Try
            Dim A As Integer = 0
            A = Val(ListView1.SelectedItems(0).Text)
            PictureBox1.Image = imageList1.Images(A)
            PictureBox1.Tag = A
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dispose()
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Builds the default layout of five groups with fixed image indices 21, 35, 38, 6 and 14,
        ' holding 24 items in all, whose Names are fixed MenuItem identifiers and whose captions
        ' come from Sozlukde_Bul.
        NavBarControl1.Groups.Clear()
        Dim GR As New DevExpress.XtraNavBar.NavBarGroup("Kartlar")
        ' The group's Name is set to the translated caption rather than the constructor text, so
        ' Label2 lookups and the saved a_grpadi use the translated text.
        GR.Caption = Sozlukde_Bul("Kartlar", L_LISAN) : GR.Name = Sozlukde_Bul("Kartlar", L_LISAN) : GR.LargeImageIndex = 21
        NavBarControl1.BeginUpdate() : NavBarControl1.Groups.Add(GR) : NavBarControl1.EndUpdate()

        Dim Gr1 As New DevExpress.XtraNavBar.NavBarItem, Gr2 As New DevExpress.XtraNavBar.NavBarItem, Gr3 As New DevExpress.XtraNavBar.NavBarItem, Gr4 As New DevExpress.XtraNavBar.NavBarItem
        Gr1.Name = "MenuItem4" : Gr1.Caption = Sozlukde_Bul("Stok Kartları", L_LISAN) : Gr2.Name = "MenuItem3" : Gr2.Caption = Sozlukde_Bul("Cari Hesap Kartları", L_LISAN) : Gr3.Name = "MenuItem5" : Gr3.Caption = Sozlukde_Bul("Banka Kartları", L_LISAN) : Gr4.Name = "MenuItem7" : Gr4.Caption = Sozlukde_Bul("Kasa Kartları", L_LISAN)
        AddHandler Gr1.LinkClicked, AddressOf Link_Tiklandi : AddHandler Gr2.LinkClicked, AddressOf Link_Tiklandi : AddHandler Gr3.LinkClicked, AddressOf Link_Tiklandi : AddHandler Gr4.LinkClicked, AddressOf Link_Tiklandi
        NavBarControl1.BeginUpdate() : GR.ItemLinks.Add(Gr1) : GR.ItemLinks.Add(Gr2) : GR.ItemLinks.Add(Gr3) : GR.ItemLinks.Add(Gr4) : GR.Expanded = True : NavBarControl1.EndUpdate()

        Dim Gr11 As New DevExpress.XtraNavBar.NavBarGroup("İşlemler")
        Gr11.Caption = Sozlukde_Bul("İşlemler", L_LISAN) : Gr11.Name = Sozlukde_Bul("İşlemler", L_LISAN) : Gr11.LargeImageIndex = 35
        NavBarControl1.BeginUpdate() : NavBarControl1.Groups.Add(Gr11) : NavBarControl1.EndUpdate()

        Dim GRo1 As New DevExpress.XtraNavBar.NavBarItem, GRo2 As New DevExpress.XtraNavBar.NavBarItem, GRo3 As New DevExpress.XtraNavBar.NavBarItem, GRo4 As New DevExpress.XtraNavBar.NavBarItem
        Dim GRo5 As New DevExpress.XtraNavBar.NavBarItem, GRo6 As New DevExpress.XtraNavBar.NavBarItem, GRo7 As New DevExpress.XtraNavBar.NavBarItem, GRo8 As New DevExpress.XtraNavBar.NavBarItem
        GRo1.Name = "MenuItem14" : GRo1.Caption = Sozlukde_Bul("Alış İrsaliyesi", L_LISAN) : GRo2.Name = "MenuItem15" : GRo2.Caption = Sozlukde_Bul("Satış İrsaliyesi", L_LISAN) : GRo3.Name = "MenuItem16" : GRo3.Caption = Sozlukde_Bul("Alış Faturası", L_LISAN) : GRo4.Name = "MenuItem17" : GRo4.Caption = Sozlukde_Bul("Satış Faturası", L_LISAN)
        GRo5.Name = "MenuItem249" : GRo5.Caption = Sozlukde_Bul("Cari Hesap İşlemleri", L_LISAN) : GRo6.Name = "MenuItem252" : GRo6.Caption = Sozlukde_Bul("Banka Hesap İşlemleri", L_LISAN) : GRo7.Name = "MenuItem28" : GRo7.Caption = Sozlukde_Bul("Kasa İşlemleri", L_LISAN) : GRo8.Name = "MenuItem30" : GRo8.Caption = Sozlukde_Bul("Ç/S Cari Bordroları", L_LISAN)
        AddHandler GRo1.LinkClicked, AddressOf Link_Tiklandi : AddHandler GRo2.LinkClicked, AddressOf Link_Tiklandi : AddHandler GRo3.LinkClicked, AddressOf Link_Tiklandi : AddHandler GRo4.LinkClicked, AddressOf Link_Tiklandi
        AddHandler GRo5.LinkClicked, AddressOf Link_Tiklandi : AddHandler GRo6.LinkClicked, AddressOf Link_Tiklandi : AddHandler GRo7.LinkClicked, AddressOf Link_Tiklandi : AddHandler GRo8.LinkClicked, AddressOf Link_Tiklandi

        NavBarControl1.BeginUpdate() : Gr11.ItemLinks.Add(GRo1) : Gr11.ItemLinks.Add(GRo2) : Gr11.ItemLinks.Add(GRo3) : Gr11.ItemLinks.Add(GRo4) : Gr11.ItemLinks.Add(GRo5) : Gr11.ItemLinks.Add(GRo6) : Gr11.ItemLinks.Add(GRo7) : Gr11.ItemLinks.Add(GRo8) : Gr11.Expanded = True : NavBarControl1.EndUpdate()

        Dim Grp23 As New DevExpress.XtraNavBar.NavBarGroup("Raporlar")
        Grp23.Caption = Sozlukde_Bul("Raporlar", L_LISAN) : Grp23.Name = Sozlukde_Bul("Raporlar", L_LISAN) : Grp23.LargeImageIndex = 38
        NavBarControl1.BeginUpdate() : NavBarControl1.Groups.Add(Grp23) : NavBarControl1.EndUpdate()

        Dim GrR1 As New DevExpress.XtraNavBar.NavBarItem, GrR2 As New DevExpress.XtraNavBar.NavBarItem, GrR3 As New DevExpress.XtraNavBar.NavBarItem, GrR5 As New DevExpress.XtraNavBar.NavBarItem
        GrR1.Name = "MenuItem145" : GrR1.Caption = Sozlukde_Bul("Stok Raporları", L_LISAN) : GrR2.Name = "MenuItem185" : GrR2.Caption = Sozlukde_Bul("Cari Hesap Raporları", L_LISAN) : GrR3.Name = "MenuItem69" : GrR3.Caption = Sozlukde_Bul("Banka Raporları", L_LISAN) : GrR5.Name = "MenuItem71" : GrR5.Caption = Sozlukde_Bul("Kasa Raporları", L_LISAN)
        AddHandler GrR1.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrR2.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrR3.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrR5.LinkClicked, AddressOf Link_Tiklandi
        NavBarControl1.BeginUpdate() : Grp23.ItemLinks.Add(GrR1) : Grp23.ItemLinks.Add(GrR2) : Grp23.ItemLinks.Add(GrR3) : Grp23.ItemLinks.Add(GrR5) : Grp23.Expanded = True : NavBarControl1.EndUpdate()

        Dim Grp25 As New DevExpress.XtraNavBar.NavBarGroup("Ayarlar")
        Grp25.Caption = Sozlukde_Bul("Ayarlar", L_LISAN) : Grp25.Name = Sozlukde_Bul("Ayarlar", L_LISAN) : Grp25.LargeImageIndex = 6
        NavBarControl1.BeginUpdate() : NavBarControl1.Groups.Add(Grp25) : NavBarControl1.EndUpdate()

        Dim GrA1 As New DevExpress.XtraNavBar.NavBarItem, GrA2 As New DevExpress.XtraNavBar.NavBarItem, GrA3 As New DevExpress.XtraNavBar.NavBarItem, GrA5 As New DevExpress.XtraNavBar.NavBarItem
        GrA1.Name = "MenuItem13" : GrA1.Caption = Sozlukde_Bul("Belge Kilitleri", L_LISAN) : GrA2.Name = "MenuItem51" : GrA2.Caption = Sozlukde_Bul("Matbu Form Tanımları", L_LISAN) : GrA3.Name = "MenuItem208" : GrA3.Caption = Sozlukde_Bul("Kısayol Menu Ayarları", L_LISAN) : GrA5.Name = "MenuItem223" : GrA5.Caption = Sozlukde_Bul("Kullanıcı Özel Bilgileri", L_LISAN)
        AddHandler GrA1.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrA2.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrA3.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrA5.LinkClicked, AddressOf Link_Tiklandi
        NavBarControl1.BeginUpdate() : Grp25.ItemLinks.Add(GrA1) : Grp25.ItemLinks.Add(GrA2) : Grp25.ItemLinks.Add(GrA3) : Grp25.ItemLinks.Add(GrA5) : Grp25.Expanded = True : NavBarControl1.EndUpdate()

        Dim Grp31 As New DevExpress.XtraNavBar.NavBarGroup("Hizmetler")
        Grp31.Caption = Sozlukde_Bul("Hizmetler", L_LISAN) : Grp31.Name = Sozlukde_Bul("Hizmetler", L_LISAN) : Grp31.LargeImageIndex = 14
        NavBarControl1.BeginUpdate() : NavBarControl1.Groups.Add(Grp31) : NavBarControl1.EndUpdate()

        Dim GrH1 As New DevExpress.XtraNavBar.NavBarItem, GrH2 As New DevExpress.XtraNavBar.NavBarItem, GrH3 As New DevExpress.XtraNavBar.NavBarItem, GrH5 As New DevExpress.XtraNavBar.NavBarItem
        AddHandler GrH1.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrH2.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrH3.LinkClicked, AddressOf Link_Tiklandi : AddHandler GrH5.LinkClicked, AddressOf Link_Tiklandi
        GrH1.Name = "MenuItem37" : GrH1.Caption = Sozlukde_Bul("Yedek Al", L_LISAN) : GrH2.Name = "MenuItem172" : GrH2.Caption = Sozlukde_Bul("Takvim Ajanda", L_LISAN) : GrH3.Name = "MenuItem257" : GrH3.Caption = Sozlukde_Bul("İş Ajandası", L_LISAN) : GrH5.Name = "MenuItem265" : GrH5.Caption = Sozlukde_Bul("Emanet Stok Takibi", L_LISAN)
        NavBarControl1.BeginUpdate() : Grp31.ItemLinks.Add(GrH1) : Grp31.ItemLinks.Add(GrH2) : Grp31.ItemLinks.Add(GrH3) : Grp31.ItemLinks.Add(GrH5) : Grp31.Expanded = True : NavBarControl1.EndUpdate()
        ' The default layout is saved at once, replacing the current user's stored menu.
        Kaydet_Menu(Val(eyazdll4.KUL.KOD))
    End Sub
    ''' <summary>
    ''' Replaces all stored groups and items of user UID with what the bar shows now, in on-screen
    ''' order.
    ''' </summary>
    Sub Kaydet_Menu(UID As Long)
        Dim SQ As String = ""
        Dim X As New DataTable
        Dim I As Integer = 0
        Dim T As Integer = 0
        Dim G As Long = 0, CB As Long = 0, GID As String = "", GTitle As String = "", IMAG As Integer = 0, OGeADI As String = "", OgeBaslik As String = ""

        ' The deletes run first, and the new ids are then taken as MAX(a_id)+1 over the remaining
        ' rows, so ids freed from this user can be handed out again. If the highest group id left
        ' is 40, the first group is saved as 41 and the second as 42.
        SQ = "DELETE " : SQ = SQ & " FROM tbl_ksmengrp" : SQ = SQ & " WHERE  a_user = " & UID & "" : SQL_KOS(SQ, False)
        SQ = "DELETE " : SQ = SQ & " FROM tbl_ksmenoge" : SQ = SQ & " WHERE  a_user = " & UID & "" : SQL_KOS(SQ, False)
        SQ = "" : SQ = "SELECT MAX(a_id) As EB " : SQ = SQ & " FROM tbl_ksmengrp" : X = SQL_TABLO(SQ, "T", False, False, False) : G = NULN(X, 0, "EB") + 1
        SQ = "" : SQ = "SELECT MAX(a_id) As EB " : SQ = SQ & " FROM tbl_ksmenoge" : X = SQL_TABLO(SQ, "T", False, False, False) : CB = NULN(X, 0, "EB") + 1

        For I = 0 To NavBarControl1.Groups.Count - 1
            ' The group's Name goes to a_grpadi and its Caption to a_grpbaslik; a_sira is its
            ' 1-based position on the bar, which MENU_DOLDUR sorts on.
            GID = NavBarControl1.Groups(I).Name : GTitle = NavBarControl1.Groups(I).Caption : IMAG = NavBarControl1.Groups(I).LargeImageIndex
            SQ = "INSERT INTO tbl_ksmengrp (a_id, a_user, a_grpadi, a_grpbaslik, a_resim, a_sira)" : SQ = SQ & " VALUES " : SQ = SQ & " ( "
            SQ = SQ & " " & G & ", "
            SQ = SQ & " " & UID & ", "
            SQ = SQ & " N'" & Replace(GID, "'", "''") & "', "
            SQ = SQ & " N'" & Replace(GTitle, "'", "''") & "', "
            SQ = SQ & " " & IMAG & ", "
            SQ = SQ & " " & I + 1 & " "
            SQ = SQ & " ) " : SQL_KOS(SQ, False)

            For T = 0 To NavBarControl1.Groups.Item(I).ItemLinks.Count - 1
                ' ItemName is the Name of the link's item, which MENU_DOLDUR puts back as the
                ' item's Name on load.
                OGeADI = NavBarControl1.Groups(I).ItemLinks(T).ItemName : OgeBaslik = NavBarControl1.Groups(I).ItemLinks(T).Caption
                SQ = "INSERT INTO tbl_ksmenoge (a_id, a_grpid, a_user, a_ogeadi, a_ogebaslik, a_resim, a_sira)" : SQ = SQ & " VALUES " : SQ = SQ & " ( "
                SQ = SQ & " " & CB & ", "
                ' Each item row points to its group through G, the id just used for that group's
                ' insert, so G must only advance after all of the group's items are written.
                SQ = SQ & " " & G & ", "
                SQ = SQ & " " & UID & ", "
                SQ = SQ & " N'" & Replace(OGeADI, "'", "''") & "', "
                SQ = SQ & " N'" & Replace(OgeBaslik, "'", "''") & "', "
                ' Items are stored with their group's image index; MENU_DOLDUR does not read
                ' a_resim back for items.
                SQ = SQ & " " & IMAG & ", "
                SQ = SQ & " " & T + 1 & " "
                SQ = SQ & " ) " : SQL_KOS(SQ, False)
                ' CB keeps counting across groups, so item ids are unique within one save.
                CB = CB + 1
            Next T
            G = G + 1
        Next I
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Kaydet_Menu(Val(eyazdll4.KUL.KOD))
        MKUTU("Kayıt Tamamlandı", "T", "Bilgi")
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Clears only the screen; the stored rows stay until the save button runs.
        NavBarControl1.Groups.Clear()
    End Sub
    Private Sub NavBarControl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavBarControl1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Dim B1 As DevExpress.XtraNavBar.NavBarControl = TryCast(sender, DevExpress.XtraNavBar.NavBarControl)
            Dim hI As DevExpress.XtraNavBar.NavBarHitInfo
            hI = B1.CalcHitInfo(New Point(e.X, e.Y))
            ' A left click on a group caption, but not on its expand button, toggles the group, so
            ' the whole caption works like the button.
            If hI.InGroupCaption AndAlso Not hI.InGroupButton Then
                hI.Group.Expanded = Not hI.Group.Expanded
            End If
        End If
    End Sub
    Sub MENU_DOLDUR(ByRef M As DevExpress.XtraNavBar.NavBarControl, U As Integer)
        Dim SQ As String = ""
        Dim X As New DataTable, Y As New DataTable
        Dim I As Integer = 0
        Dim T As Integer = 0
        ' Clears M and recreates the groups for user U in a_sira order, then loads each group's
        ' items in a_sira order.
        M.Groups.Clear()

        SQ = "" : SQ = "SELECT a_id, a_user, a_grpadi, a_grpbaslik, a_resim, a_sira" : SQ = SQ & " FROM tbl_ksmengrp" : SQ = SQ & " WHERE a_user = " & U & "" : SQ = SQ & " ORDER BY a_sira "
        X = SQL_TABLO(SQ, "T", False, False, False)
        For I = 0 To X.Rows.Count - 1
            Dim menuGrp As New DevExpress.XtraNavBar.NavBarGroup(NULA(X, I, "a_grpadi"))
            ' Caption is read from a_grpadi and Name from a_grpbaslik; groups built by this form
            ' always have both set to the same text.
            menuGrp.Caption = NULA(X, I, "a_grpadi") : menuGrp.Name = NULA(X, I, "a_grpbaslik") : menuGrp.LargeImageIndex = NULN(X, I, "a_resim")
            M.BeginUpdate() : M.Groups.Add(menuGrp) : M.EndUpdate()

            ' Items are filtered by group id only, because each stored group id belongs to one
            ' user's row.
            SQ = "" : SQ = "SELECT a_id, a_grpid, a_user, a_ogeadi, a_ogebaslik, a_resim, a_sira" : SQ = SQ & " FROM tbl_ksmenoge" : SQ = SQ & " WHERE a_grpid = " & NULN(X, I, "a_id") & "" : SQ = SQ & " ORDER BY a_sira "
            Y = SQL_TABLO(SQ, "T", False, False, False)
            For T = 0 To Y.Rows.Count - 1
                Dim Menü1 As New DevExpress.XtraNavBar.NavBarItem
                Menü1.Name = NULA(Y, T, "a_ogeadi") : Menü1.Caption = NULA(Y, T, "a_ogebaslik") : AddHandler Menü1.LinkClicked, AddressOf Link_Tiklandi
                ' Expanded is set only when an item is added, so a group with no items keeps the
                ' control's default state.
                M.BeginUpdate() : menuGrp.ItemLinks.Add(Menü1) : menuGrp.Expanded = True : M.EndUpdate()
            Next T
        Next I
    End Sub
    Private Sub Link_Tiklandi(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        ' Each item click asks for confirmation, then removes the item from NavBarControl1.Items;
        ' the stored rows change only on the next save.
        If MKUTU(e.Link.Item.Caption & " Silinsin mi?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' The item is looked up by the Name it was given on creation or load.
        Dim CM As DevExpress.XtraNavBar.NavBarItem = NavBarControl1.Items(e.Link.Item.Name)
        NavBarControl1.BeginUpdate()
        Try
            NavBarControl1.Items.Remove(CM)
        Catch ex As Exception

        End Try
        NavBarControl1.EndUpdate()
    End Sub

    Private Sub NavBarControl1_Click(sender As Object, e As EventArgs) Handles NavBarControl1.Click

    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim I As Integer = 0
        Dim AD As New DataTable
        ' Only the user whose code is 1 may copy menus to other users.
        If Val(KUL.KOD) <> 1 Then MKUTU("Sadece Sistem Yöneticisi (1) Bu İşlemi Gerçekleştirebilir.", "T", "Uyarı") : Exit Sub
        AD = CbMs1.X_Liste

        For I = 0 To AD.Rows.Count - 1
            NULA(AD, I, "AD") : NULN(AD, I, "DR")
            ' Each user whose DR value is non-zero receives the layout now on screen, not the
            ' stored one. Each Kaydet_Menu call reads MAX(a_id) again after its own deletes, so
            ' the ids of one user's rows do not collide with those written for the previous one.
            If NULN(AD, I, "DR") <> 0 Then Kaydet_Menu(NULN(AD, I, "ID"))
        Next I
        MKUTU("Kayıt Seçilen Kullanıcılara Kopyalandı.", "T", "Bilgi")

    End Sub
End Class
