Imports eyaz.eyazdll4

''' <summary>
''' The program's menu catalogue for a package: one row a menu item of the main window (a_name its
''' name, a_menuadi its caption, a_menutur "M" for an item that opens a sub-menu) with a_yetki "E"
''' where the package holds the item. Which items each package holds is not known here, so a
''' package holds every item; the user's rights (tbl_yetki, Ana.YETKILI_MI) still decide.
''' </summary>
Public Class menu_yetki
    Public tablo As New DataTable("menu_yetki")

    Public Sub New(ByVal paket As Long)
        tablo.Columns.Add("a_name", GetType(String))
        tablo.Columns.Add("a_menukod", GetType(String))
        tablo.Columns.Add("a_menuadi", GetType(String))
        tablo.Columns.Add("a_menutur", GetType(String))
        tablo.Columns.Add("a_yetki", GetType(String))
        ' While the main window itself is being built, genel.F_ANA is not set yet: Ana_Load builds the table again.
        If genel.F_ANA Is Nothing OrElse genel.F_ANA.Ana_Menu Is Nothing Then Exit Sub
        For Each M As ToolStripItem In genel.F_ANA.Ana_Menu.Items
            Ekle(M)
        Next
    End Sub

    Private Sub Ekle(ByVal M As ToolStripItem)
        Dim MI As ToolStripMenuItem = TryCast(M, ToolStripMenuItem)
        If MI Is Nothing OrElse MI.Text Is Nothing Then Exit Sub
        tablo.Rows.Add(MI.Name, MI.Name, MI.Text.Replace("&", ""), If(MI.DropDownItems.Count > 0, "M", ""), "E")
        For Each A As ToolStripItem In MI.DropDownItems
            Ekle(A)
        Next
    End Sub
End Class
