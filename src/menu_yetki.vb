Imports eyaz.eyazdll4

''' <summary>
''' The menu items that the licence grants: one row a licensed item of Lisans_Table (the key's
''' menu list), as a_name (the item's name in Ana's menu), a_menukod, a_menuadi, a_menutur and
''' a_yetki "E". Ana.YETKILI_MI opens a menu only when it has a row here, so without a licence no
''' menu item opens.
''' </summary>
Public Class menu_yetki
    Public tablo As New DataTable("menu_yetki")

    Public Sub New(ByVal paket As Long)
        tablo.Columns.Add("a_name", GetType(String))
        tablo.Columns.Add("a_menukod", GetType(String))
        tablo.Columns.Add("a_menuadi", GetType(String))
        tablo.Columns.Add("a_menutur", GetType(String))
        tablo.Columns.Add("a_yetki", GetType(String))
        If genel.Lisans_Table Is Nothing OrElse Not genel.Lisans_Table.Columns.Contains("a_ogeadi") Then Exit Sub
        For Each R As DataRow In genel.Lisans_Table.Rows
            tablo.Rows.Add(Trim(R("a_ogeadi").ToString), Trim(R("a_menukod").ToString), Trim(R("a_menuadi").ToString), Trim(R("a_tur").ToString), "E")
        Next
    End Sub
End Class
