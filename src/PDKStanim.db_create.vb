Imports eyaz.eyazdll4

Partial Public Class PDKStanim
    ''' <summary>
    ''' Makes sure the firm holds its PDKS connection table (perkonpdks) before it is read: a firm
    ''' that lacks it gets its missing tables from the schema (sinifdb.db_FIRMA).
    ''' </summary>
    Private Sub db_create()
        If sinifdb.Tablo_Var(KUL.tfrm & "perkonpdks") Then Exit Sub
        Dim M = System.Text.RegularExpressions.Regex.Match(KUL.tfrm, "^tbl_(\w+?)_$")
        If M.Success Then Call (New sinifdb).db_FIRMA(M.Groups(1).Value)
    End Sub
End Class
