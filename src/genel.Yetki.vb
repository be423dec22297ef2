Imports eyaz.eyazdll4

Partial Module genel
    ''' <summary>The user's menu rights: one tbl_yetki row a menu item (a_name), a_yetki "E" or "H".</summary>
    Public Function Kullanici_Yetkileri(ByVal Kullanici As Long) As DataTable
        Dim SQL As String = "SELECT a_userid, a_name, a_yetki FROM tbl_yetki WHERE a_userid = @USER"
        Try
            Return Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@USER", Kullanici)
        Catch ex As Exception
            Return New DataTable
        End Try
    End Function

    ''' <summary>
    ''' True when the user may open the menu item: the user's rights and the licence both allow
    ''' it (Ana.YETKILI_MI). The signed-in user's rights are the ones Ana last read.
    ''' </summary>
    Public Function Menuye_Yetkili_mi(ByVal Menu_Kod As String, ByVal Kullanici As Long) As Boolean
        Dim DT As DataTable = DT_MENU_YETKI
        If DT Is Nothing OrElse DT.Rows.Count = 0 OrElse Val(NULA(DT, 0, "a_userid")) <> Kullanici Then
            DT = Kullanici_Yetkileri(Kullanici)
        End If
        Return F_ANA.YETKILI_MI(DT, Kullanici, Menu_Kod)
    End Function
End Module
