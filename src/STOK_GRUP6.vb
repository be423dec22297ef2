Imports eyaz.eyazdll4

''' <summary>
''' Stok Grup (6) Tanımları: an AD_TANIM list kept in stokgrup6 (the stock cards' a_grup6).
''' Callers name the list in HangiForm ("StokGrup6"), which is also the table's name.
''' </summary>
Public Class STOK_GRUP6
    Inherits AD_TANIM

    Public HangiForm As String = "StokGrup6"

    Public Sub New()
        MyBase.New()
        BASLIK = "Stok Grup (6) Tanımları"
        ULKELI = False
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        If HangiForm = "" Then HangiForm = "StokGrup6"
        TABLO = KUL.tfrm & LCase(HangiForm)
        MyBase.OnLoad(e)
    End Sub
End Class
