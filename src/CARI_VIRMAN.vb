''' <summary>
''' Cari Virman Fişi: the transfer voucher between customer accounts (cvirmanmas / cvirmandet)
''' that VIRMAN_GENEL, which nothing else opens, holds; the main menu opens it under this name.
''' </summary>
Public Class CARI_VIRMAN
    Inherits VIRMAN_GENEL
End Class
