Imports eyaz.eyazdll4

''' <summary>
''' The work agenda's entries that documents leave: a note in tbl_user_not for the signed-in user and
''' firm, tied to the document by its type (a_tur) and id (a_tid), the same pair by which an invoice's
''' deletion (FATURA_SAT.Belge_Sil) and the period transfer (A_DEVIR) find it. Ajanda lists them.
''' </summary>
Public Module AjandaIslem

    ''' <summary>
    ''' Writes a note on the day Tarih (dd.MM.yyyy) for the document FisTur/FisId. Not_Turu is the kind the
    ''' caller gives the note (1: an invoice to collect); the table keeps no column for it.
    ''' </summary>
    Public Function Ajanda_Kayit(ByVal Tarih As String, ByVal Not_Turu As Integer, ByVal Metin As String, ByVal FisTur As Integer, ByVal FisId As Integer) As Boolean
        Dim Gun As Date
        If Not Date.TryParse(Tarih, New Globalization.CultureInfo("tr-TR"), Globalization.DateTimeStyles.None, Gun) Then Gun = Date.Today
        Dim SQL As String = "INSERT INTO tbl_user_not (a_id, a_userid, a_firma, a_tarih, a_not, a_tur, a_tid)"
        SQL &= " SELECT COALESCE(MAX(a_id), 0) + 1, @USER, @FIRMA, @TARIH, @NOT, @TUR, @TID FROM tbl_user_not"
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@USER", CLng(Val(KUL.KOD)), "@FIRMA", CLng(Val(KUL.FIRMA)), "@TARIH", Gun.Date,
                                                 "@NOT", Metin, "@TUR", FisTur, "@TID", FisId)
            Return True
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Return False
        End Try
    End Function

    ''' <summary>Deletes the firm's notes that the document FisTur/FisId left.</summary>
    Public Function Ajanda_Kayit_Sil(ByVal FisTur As Integer, ByVal FisId As Integer) As Boolean
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_user_not WHERE a_tur = @TUR AND a_tid = @TID AND a_firma = @FIRMA",
                                                 "@TUR", FisTur, "@TID", FisId, "@FIRMA", CLng(Val(KUL.FIRMA)))
            Return True
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Return False
        End Try
    End Function

End Module
