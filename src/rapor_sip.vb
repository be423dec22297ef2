' Fills a combo box on the report form with rows from the ambar table, sorted by a_adi.
Imports eyaz.eyazdll4

Partial Public Class rapor_sip
    Inherits System.Windows.Forms.Form


    Sub depo_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim TBL_Temp As System.Data.DataTable = New System.Data.DataTable
        ' The query renames a_id and a_adi to id and adi so they match the column names passed to
        ' LCD_doldur, and puts KUL.tfrm in front of the table name.
        Dim sorgu As String
        '--------------------------------------------------------------------
        sorgu = "" : sorgu = "SELECT a_id AS id, a_adi AS adi" : sorgu += " FROM " +
            KUL.tfrm + "ambar" : sorgu += " ORDER BY a_adi"
        '--------------------------------------------------------------------
        TBL_Temp = SQL_TABLO(sorgu, "T", False, False, False)
        '--------------------------------------------------------------------
        LCD_doldur(TBL_Temp, "id", "adi", cb, 0, XL_Tumu)

    End Sub
End Class
