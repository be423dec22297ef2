''' <summary>Tek Ürün Satış İrsaliyesi: FATURA_TEK for a sales waybill (SCIRS types); X_Fatura books no waybill to the account.</summary>
Public Class IRSALIYE_TEK
    Inherits FATURA_TEK

    Public Sub New()
        MyBase.New()
        BELGE_GRUBU = "SCIRS"
        BASLIK = "Tek Ürün Satış İrsaliyesi"
    End Sub
End Class
