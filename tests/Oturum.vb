Imports eyaz.eyazdll4

''' <summary>
''' The session the start leaves behind: user 1 (ADMIN) opens firm 001, period 01, through FIRMA_DEG.PRG_GIRIS
''' as its select button does; the main window it shows stays open for the forms that open inside it. Mesajlar keeps
''' what the program said; Kod gives a code no earlier run used.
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
                                             Return Cevap(baslik, metin, tur)
                                         End Function
        KUL.KOD = "1"
        Ana_Yeni()
        Dim F As New GALBEREX.FIRMA_DEG
        F.PRG_GIRIS("001", 1, 1, "ÖRNEK FİRMA")
        F.Dispose()
        ' the report folder beside the program
        GALBEREX.genel.RAP_YOL = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Raporlar") & IO.Path.DirectorySeparatorChar
    End Sub

    ''' <summary>A new main window, as the program's start makes one, loaded by the user that opens a firm next.</summary>
    Public Shared Sub Ana_Yeni()
        ' the main window of an earlier test belongs to its ended thread: this thread gets its own
        If Not GALBEREX.genel.F_ANA.IsDisposed Then GALBEREX.genel.F_ANA.Dispose()
        ' Ends the old main window's SQL-error thread the way the program's own exit does.
        If GALBEREX.genel.SQL_TH IsNot Nothing AndAlso GALBEREX.genel.SQL_TH.IsAlive Then GALBEREX.genel.SQL_TH.Abort()
        GALBEREX.genel.F_ANA = New GALBEREX.Ana
        ' so is the shared message board (genel.F_mpan) that the main window shows at its load (parameter 009)
        If Not GALBEREX.genel.F_mpan.IsDisposed Then GALBEREX.genel.F_mpan.Dispose()
        GALBEREX.genel.F_mpan = New GALBEREX.A_MPANO
    End Sub

    Public Shared Function Kod(ByVal On_Ek As String) As String
        Sayac += 1
        Return On_Ek & Date.Now.ToString("HHmmssff") & Sayac
    End Function

    ''' <summary>A new customer card saved through the CARI form; gives its id.</summary>
    Public Shared Function Cari_Ac(ByVal KOD As String) As Long
        Dim F As New GALBEREX.CARI
        F.Show()
        F.S_Ekle.PerformClick()
        F.TextBox1.Text = KOD
        F.B_BUL.PerformClick()
        F.TextBox2.Text = "Cari " & KOD
        F.B_KAYIT.PerformClick()
        F.Close()
        Return CLng(NULN(Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
    End Function

    Public Shared Function Tablo(ByVal SQL As String, ByVal ParamArray PRM() As Object) As DataTable
        Return Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM)
    End Function
End Class
