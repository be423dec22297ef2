Imports eyaz.eyazdll4

Partial Public Class rapor_ykonsol
    ''' <summary>
    ''' The process number (a_kod) of document (TUR, ID) that a row of the console points at, looked
    ''' up as STOK.ID_TO_KOD does: the stock voucher (stkhmas), else the sales (stkcmas) or purchase
    ''' (stkgmas) document; "" when none holds it.
    ''' </summary>
    Private Function ID_TO_KOD(ByVal TUR As Long, ByVal ID As Long) As String
        Dim KOD As String = NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod FROM " & KUL.tper & "stkhmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID), 0, "a_kod")
        If KOD = "" Then KOD = ID_TO_KOD_SCM(TUR, ID)
        If KOD = "" Then KOD = ID_TO_KOD_SGM(TUR, ID)
        Return KOD
    End Function
End Class
