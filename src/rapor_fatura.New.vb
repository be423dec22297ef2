' The constructor clears Kontrol and gives FL 31 slots (indices 0 to 30) before building the
' controls, and Dispose frees the components only when disposing.
Partial Public Class rapor_fatura
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Kontrol = False
        FL = New rapor_fatura.C_Filtre(30) {}
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
