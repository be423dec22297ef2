Partial Module genel
    ''' <summary>The focus orders handed to TabIndexAyarla, one list a form.</summary>
    Private Tab_Listeleri As New List(Of List(Of TabIndexItem))

    ''' <summary>
    ''' Enter in a control of a TabIndexAyarla list moves the focus to the list's item at Sira
    ''' (the next one, or the last control itself), so the key does not stay in the control.
    ''' Lists whose form is gone are dropped.
    ''' </summary>
    Public Sub TabKarakterininBirKontrolTarafindanAlinmasiniEngelle(ByVal Tus As Char, ByVal Sira As Integer)
        If Tus <> ChrW(13) Then Exit Sub
        Tab_Listeleri.RemoveAll(Function(L) L.Count = 0 OrElse L(0).kontrol Is Nothing OrElse L(0).kontrol.IsDisposed)
        For Each Liste As List(Of TabIndexItem) In Tab_Listeleri
            If Sira < Liste.Count AndAlso Liste.Exists(Function(T) T.kontrol IsNot Nothing AndAlso T.kontrol.ContainsFocus) Then
                Liste(Sira).kontrol.Focus()
                Exit Sub
            End If
        Next
    End Sub
End Module
