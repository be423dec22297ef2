Partial Public Class transfer
    ''' <summary>
    ''' One column's name, .NET type name and value as text while an INSERT is built; the same
    ''' shape as Ambar_Nakil.Bilgi_Deger, which the copy routines here were written against.
    ''' </summary>
    Public Structure Bilgi_Deger
        Dim S_1Adi As String
        Dim S_2Tip As String
        Dim S_3Veri As String
    End Structure
End Class
