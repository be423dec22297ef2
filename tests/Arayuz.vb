Imports System.Threading

''' <summary>
''' Runs a test's forms on a thread of their own, as the program runs its forms on its one UI thread
''' with the culture its start sets, and answers the program's questions (SORU / MKUTU) the way a user would press OK.
''' </summary>
Public Module Arayuz
    Public Sub Calistir(ByVal is_ As Action)
        Dim hata As Exception = Nothing
        Dim T As New Thread(Sub()
                                Try
                                    GALBEREX.My.MyApplication.Kultur_Ayarla()
                                    GALBEREX.My.MyApplication.Pencereleri_Geri_Ver()
                                    GALBEREX.My.MyApplication.Olcegi_Koru()
                                    eyaz.eyazdll4.SORU_Cevaplayici = Function(baslik, metin, tur) If(tur = "T", eyaz.eyazdll4.XL_Tamam, eyaz.eyazdll4.XL_Evet)
                                    is_()
                                Catch ex As Exception
                                    hata = ex
                                End Try
                            End Sub)
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        If Not T.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI thread did not finish")
        If hata IsNot Nothing Then Throw New Exception(hata.Message, hata)
    End Sub

    ''' <summary>Does `is_` on the first visible open form of type T once it shows (for forms opened modally).</summary>
    Public Sub Acilinca(Of T As Form)(ByVal is_ As Action(Of T))
        Dim Zaman As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Zaman.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible Then
                                           Zaman.Stop()
                                           is_(DirectCast(f, T))
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Zaman.Start()
    End Sub
End Module
