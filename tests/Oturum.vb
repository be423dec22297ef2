Imports eyaz.eyazdll4

''' <summary>
''' The session the start leaves behind: user 1 (ADMIN) opens firm 001, period 01, through FIRMA_DEG.PRG_GIRIS
''' as its select button does; the main window it shows is closed again. Kod gives a code no earlier run used.
''' </summary>
Public NotInheritable Class Oturum
    Private Shared Sayac As Integer = 0

    ''' <summary>What the program said to the user (SORU / MKUTU texts) since Ac.</summary>
    Public Shared Mesajlar As New List(Of String)

    Public Shared Sub Ac()
        Mesajlar.Clear()
        Dim Cevap = eyaz.eyazdll4.SORU_Cevaplayici
        eyaz.eyazdll4.SORU_Cevaplayici = Function(baslik, metin, tur)
                                             Mesajlar.Add(metin)
                                             IO.File.AppendAllText("/tmp/test1_mesaj.log", metin & vbLf)
                                             Return Cevap(baslik, metin, tur)
                                         End Function
        KUL.KOD = "1"
        If GALBEREX.genel.F_ANA.IsDisposed Then GALBEREX.genel.F_ANA = New GALBEREX.Ana
        Dim F As New GALBEREX.FIRMA_DEG
        F.PRG_GIRIS("001", 1, 1, "ÖRNEK FİRMA")
        F.Dispose()
        GALBEREX.genel.F_ANA.Close()
    End Sub

    Public Shared Function Kod(ByVal On_Ek As String) As String
        Sayac += 1
        Return On_Ek & Date.Now.ToString("HHmmssff") & Sayac
    End Function

    Public Shared Function Tablo(ByVal SQL As String, ByVal ParamArray PRM() As Object) As DataTable
        Return Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM)
    End Function
End Class
