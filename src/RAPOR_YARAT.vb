' Drops a view in the report database named by KUL.PRM_RaporDB if a view of that name exists in
' its sysobjects, then runs the caller's SQL. The drop batch and the caller's SQL go to SQL_KOS as
' two separate calls, in that order.
Imports eyaz.eyazdll4

Public Class RAPOR_YARAT
    ''' <summary>
    ''' This overload always targets the view named VIEW1.
    ''' </summary>
    Sub OLUSTUR(ByVal SQL As String)
        Dim SIL As String = ""
        SIL = ""
        SIL = "USE " & KUL.PRM_RaporDB & " " & vbNewLine
        SIL += "IF EXISTS ("
        SIL += "SELECT * "
        SIL += "FROM " & KUL.PRM_RaporDB & ".dbo.sysobjects "
        SIL += "WHERE Name = N'VIEW1' "
        SIL += "AND TYPE = N'v')" & vbNewLine
        SIL += "BEGIN" & vbNewLine
        SIL += "DROP VIEW VIEW1" & vbNewLine
        SIL += "END"
        SQL_KOS(SIL, False)
        SIL = ""
        SQL_KOS(SQL, False)
    End Sub
    Sub OLUSTUR(ByVal SQL As String, ByVal Goruntu_Adi As String)

        Dim SIL As String = ""
        SIL = "USE " & KUL.PRM_RaporDB & " " & vbNewLine
        SIL += "IF EXISTS ("
        SIL += "SELECT * "
        SIL += "FROM " & KUL.PRM_RaporDB & ".dbo.sysobjects "
        ' The view name is escaped to fit each context. For example, O'x becomes N'O''x' in the
        ' lookup, and a]b becomes [a]]b] in the DROP.
        SIL += "WHERE Name = N'" & Replace(Goruntu_Adi, "'", "''") & "' "
        SIL += "AND TYPE = N'v')" & vbNewLine
        SIL += "BEGIN" & vbNewLine
        SIL += "DROP VIEW [" & Replace(Goruntu_Adi, "]", "]]") & "]" & vbNewLine
        SIL += "END"
        SQL_KOS(SIL, False)
        SIL = ""
        SQL_KOS(SQL, False)

    End Sub

End Class
