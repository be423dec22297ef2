''' <summary>Personel Ödemeleri: the payments and accruals of the personnel, kept by the window Personel_Islem_Toplu.</summary>
Public Class PERSONEL_ISLEM
    Inherits Personel_Islem_Toplu
End Class
