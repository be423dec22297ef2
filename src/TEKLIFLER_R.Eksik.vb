Imports eyaz
Imports eyaz.eyazdll4

' Members of the offer revision form that its other pieces call and that no piece held: written
' after the offer and order forms (TEKLIFLER, SIPARIS).
Partial Public Class TEKLIFLER_R

    ''' <summary>The warehouse may be changed only with the user's warehouse-change right (as on the offer and order forms).</summary>
    Public Sub KULLANICI_DE_YETKI()
        Dim Degisir As Boolean = (KUL.PRM_EHa_degdepo = XL_Evet)
        TextBox12.ReadOnly = Not Degisir
        If Not Degisir Then D_Combo.SelectedValue = KUL.ID_DEPO
        D_Combo.Enabled = Degisir
    End Sub

End Class
