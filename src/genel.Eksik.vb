Imports eyaz.eyazdll4

Partial Module genel
    ''' <summary>
    ''' True when the current user may work on a record of branch SubeID: the branches linked to the
    ''' user in sube_kul, which FIRMA_DEG keeps in KUL.YETSUBE ("0,3,5"; 0 is a record of no branch).
    ''' </summary>
    Public Function KulSube_Kontrol(ByVal SubeID As Integer) As Boolean
        For Each S As String In Split(KUL.YETSUBE, ",")
            If Val(S) = SubeID Then Return True
        Next
        Return False
    End Function
End Module
