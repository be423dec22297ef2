' Holds the result fields and connection strings for one copy, with Init copying KB_SQL and HB_SQL
' into XKB_SQL and XHB_SQL.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.eyazdllFUNCTION
Partial Public Class transfer
    Partial Public Class Personel_Islem_Kopyala
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        Public Yeni_ID As Long = 0
        Public KB_SQL As String = ""
        Public HB_SQL As String = ""
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub
    End Class
End Class
