''' <summary>Min Stok Sipariş Oluştur, as the order menu opens it: the same window as SIPARIS_MS.</summary>
Public Class SIPARIS_MS2
    Inherits SIPARIS_MS
End Class
