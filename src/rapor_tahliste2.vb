''' <summary>Tahsilat Listesi: the second entry of the collection list, the same window as rapor_tahliste.</summary>
Public Class rapor_tahliste2
    Inherits rapor_tahliste
End Class
