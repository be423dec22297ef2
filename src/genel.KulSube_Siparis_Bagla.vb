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

    ''' <summary>
    ''' Order line Sira of order Tur/ID taken into line FisSira of document FisTur/FisID: the link (sipbag) is written and the
    ''' order line closes by Miktar (a_kapamik), as the invoices' order transfers (Aktar) do.
    ''' </summary>
    Public Sub Siparis_Satiri_Bagla(ByVal Tur As Double, ByVal ID As Double, ByVal Sira As Double, ByVal FisTur As Double, ByVal FisID As Double, ByVal FisSira As Double, ByVal Miktar As Double)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira) VALUES (@ST, @SI, @SS, @FT, @FI, @FS)",
            "@ST", Tur, "@SI", ID, "@SS", Sira, "@FT", FisTur, "@FI", FisID, "@FS", FisSira)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipdet SET a_kapamik = a_kapamik + @MIK WHERE a_tur = @T AND a_id = @I AND a_sira = @S",
            "@MIK", Miktar, "@T", Tur, "@I", ID, "@S", Sira)
    End Sub
End Module
