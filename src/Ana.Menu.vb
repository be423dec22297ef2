Imports eyaz.eyazdll4

Partial Public Class Ana
    ''' <summary>
    ''' Builds the side menu (NavBar) from the user's saved groups (tbl_ksmengrp) and entries
    ''' (tbl_ksmenoge) as A_MENU stores them: each entry names a main menu item (a_ogeadi), and
    ''' clicking it runs that item when the user may open it.
    ''' </summary>
    Sub MENU_DOLDUR(ByRef M As DevExpress.XtraNavBar.NavBarControl, U As Integer)
        Dim X As DataTable, Y As DataTable
        M.Groups.Clear()
        X = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_grpadi, a_grpbaslik, a_resim FROM tbl_ksmengrp WHERE a_user = @USER ORDER BY a_sira", "@USER", U)
        For I As Integer = 0 To X.Rows.Count - 1
            Dim menuGrp As New DevExpress.XtraNavBar.NavBarGroup(NULA(X, I, "a_grpadi"))
            menuGrp.Caption = NULA(X, I, "a_grpadi") : menuGrp.Name = NULA(X, I, "a_grpbaslik") : menuGrp.LargeImageIndex = NULN(X, I, "a_resim")
            M.BeginUpdate() : M.Groups.Add(menuGrp) : M.EndUpdate()
            Y = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_ogeadi, a_ogebaslik FROM tbl_ksmenoge WHERE a_grpid = @GRP ORDER BY a_sira", "@GRP", CLng(NULN(X, I, "a_id")))
            For T As Integer = 0 To Y.Rows.Count - 1
                Dim Oge As New DevExpress.XtraNavBar.NavBarItem
                Oge.Name = NULA(Y, T, "a_ogeadi") : Oge.Caption = NULA(Y, T, "a_ogebaslik")
                AddHandler Oge.LinkClicked, AddressOf Menu_Link_Tiklandi
                M.BeginUpdate() : menuGrp.ItemLinks.Add(Oge) : menuGrp.Expanded = True : M.EndUpdate()
            Next T
        Next I
    End Sub

    Private Sub Menu_Link_Tiklandi(ByVal sender As Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        Menuye_Tikla(e.Link.Item.Name)
    End Sub

    ''' <summary>
    ''' Records one control of a form for the language analysis (L_ANALIZ): the form, the
    ''' control's type, name, text and font, with a_id -1 as x_Lisan_Cevrimi writes its form rows.
    ''' </summary>
    Sub obje_yukle(ByVal Frm As Form, ByVal Nesne As Object)
        Dim SQL As String = "INSERT INTO L_ANALIZ (a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_fontadi, a_id)"
        SQL &= " VALUES (N'T-SET', @FORM, @TUR, @AD, N'A', @TEXT, @FONT, -1)"
        Dim Metin As String = "", Font_Adi As String = ""
        Try
            Metin = CStr(Nesne.Text)
        Catch ex As Exception
        End Try
        Try
            Font_Adi = CStr(Nesne.Font.Name)
        Catch ex As Exception
        End Try
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@FORM", Trim(Frm.Name), "@TUR", Nesne.GetType.FullName, "@AD", Trim(CStr(Nesne.Name)), "@TEXT", If(Metin, ""), "@FONT", If(Font_Adi, ""))
        Catch ex As Exception
        End Try
    End Sub
End Class
