' Sets up the Ana form: the constructor builds the designer controls, and Dispose frees the
' designer's component container before the base cleanup runs.
Imports EyazWorks
Imports ELisansExtensions
Imports System.Windows.Forms

Partial Public Class Ana
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads only the leading number of the trimmed paket_mod, so text that does not start with
    ''' a number gives 0.
    ''' </summary>
    Friend YETxxx As New menu_yetki(CLng(Val(Trim(paket_mod))))
    Dim B2BMaxID As Int64 = 0

    Public Sub New()

        ' Bu çağrı Windows Form Tasarımcısı için gereklidir.
        InitializeComponent()

    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
