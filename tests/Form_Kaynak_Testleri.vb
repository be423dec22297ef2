' Creates each concrete Form type that has a parameterless constructor, taken from the assembly
' holding GALBEREX.GIRIS, after a session is opened. Every constructor failure goes into one list,
' so a single assertion reports all broken forms together.
Imports System.Reflection

''' <summary>Every form of the program builds from its designer and its resources (images, fonts, captions, layouts).</summary>
Public Class Form_Kaynak_Testleri
    <Fact>
    Public Sub Her_form_kaynaklariyla_kurulur()
        Dim Hatalar As New List(Of String)
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            For Each T As Type In GetType(GALBEREX.GIRIS).Assembly.GetTypes()
                                ' Abstract types, non-forms and forms that need constructor
                                ' arguments are skipped, since Activator.CreateInstance could not
                                ' build them.
                                If T.IsAbstract OrElse Not GetType(Form).IsAssignableFrom(T) OrElse T.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
                                Dim F As Form = Nothing
                                Try
                                    ' A failing constructor reaches the catch wrapped in
                                    ' TargetInvocationException, and its inner exception holds the
                                    ' real fault.
                                    F = DirectCast(Activator.CreateInstance(T), Form)
                                Catch ex As TargetInvocationException
                                    Hatalar.Add(T.Name & ": " & ex.InnerException.GetType().Name & " " & ex.InnerException.Message)
                                End Try
                                ' Errors while disposing are swallowed, so only construction
                                ' decides the result.
                                Try
                                    If F IsNot Nothing Then F.Dispose()
                                Catch
                                End Try
                            Next
                        End Sub)
        Assert.Empty(Hatalar)
    End Sub
End Class
