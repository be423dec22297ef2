' Part of the rapor_KDVB form that handles the payer data: it computes a derived total in T91,
' clears the entry boxes before a new form is filled, and loads the firm's identity and contact
' details from tbl_firma. T91's GotFocus and LostFocus handlers work as a pair: entering the box
' recomputes the raw figure, and leaving it reformats that figure for display. muk_getir relies on
' KUL.FIRMA naming the current firm, and its True/False result tells the caller whether the header
' fields could be filled.
Imports eyaz.eyazdll4
Partial Public Class rapor_KDVB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputing on every focus means T91 reflects the current T84 to T87 values, not anything
    ''' typed into it.
    ''' </summary>
    Private Sub T91_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T91.GotFocus
        T91.Text = V_SIL(T91.Text)
        ' Each operand goes through V_SIL before Val, because Val stops at the first character it
        ' cannot read as a number, so a grouped value like 1,234.50 would read as 1. Example:
        ' T85=100, T87=50, T84=30, T86=20 gives 150 - 50 = 100.
        T91.Text = kurus(Val(V_SIL(T85.Text)) + Val(V_SIL(T87.Text)) - (Val(V_SIL(T84.Text)) + Val(V_SIL(T86.Text))), 2) 'hesap o zaman
        ' The text is converted to a number for this comparison, so a result such as -20 triggers
        ' the warning.
        If T91.Text < 0 Then
            SORU("Dikkat", "(-) Değer Çıktı.Hesaplamaları Kontrol Ediniz!!!!", "T")
            ' Moving focus away sends the user back to the inputs and also fires LostFocus, which
            ' formats the negative value.
            T89.Focus()
        End If
    End Sub
    Private Sub T91_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T91.LostFocus
        ' Val reads the plain figure left by GotFocus; the mask adds grouping and two decimals, so
        ' 1234.5 becomes 1,234.50, while zero shows as .00.
        T91.Text = Format(Val(T91.Text), "###,###.00")
    End Sub

    ''' <summary>
    ''' Resets the checkbox and most boxes from T6 to T91; T1 to T5 and the TextBox fields filled by
    ''' muk_getir are not touched here, so the payer header survives a clear.
    ''' </summary>
    Public Sub temizle()
        CheckBox1.Checked = False
        T6.Text = ""
        T7.Text = ""
        T8.Text = ""
        T9.Text = ""
        T10.Text = ""
        T11.Text = ""
        T12.Text = ""
        T12_1.Text = ""
        T13.Text = ""
        T14.Text = ""
        T14_1.Text = ""
        T14_2.Text = ""
        T15.Text = ""
        T16.Text = ""
        T16_1.Text = ""
        T16_2.Text = ""
        T17.Text = ""
        T18.Text = ""
        T18_1.Text = ""
        T18_2.Text = ""
        T19.Text = ""
        T20.Text = ""
        T20_1.Text = ""
        T20_2.Text = ""
        T21.Text = ""
        T22.Text = ""
        T23.Text = ""
        T24.Text = ""
        T25.Text = ""
        T26.Text = ""
        T27.Text = ""
        T28.Text = ""
        T29.Text = ""
        T30.Text = ""
        T31.Text = ""
        T32.Text = ""
        T33.Text = ""
        T34.Text = ""
        T35.Text = ""
        T36.Text = ""
        T37.Text = ""
        T38.Text = ""
        T39.Text = ""
        T40.Text = ""
        T41.Text = ""
        T42.Text = ""
        T43.Text = ""
        T44.Text = ""
        T45.Text = ""
        T46_1.Text = ""
        T46_2.Text = ""
        T46.Text = ""
        T47.Text = ""
        T48_1.Text = ""
        T48_2.Text = ""
        T48.Text = ""
        T49.Text = ""
        T50_1.Text = ""
        T50_2.Text = ""
        T50.Text = ""
        T51.Text = ""
        T52_1.Text = ""
        T52_2.Text = ""
        T52.Text = ""
        T53.Text = ""
        T54_1.Text = ""
        T54_2.Text = ""
        T54.Text = ""
        T55.Text = ""
        T56.Text = ""
        T57.Text = ""
        T58_1.Text = ""
        T58_2.Text = ""
        T58.Text = ""
        T59.Text = ""
        T60_1.Text = ""
        T60_2.Text = ""
        T60.Text = ""
        T61.Text = ""
        T62_1.Text = ""
        T62_2.Text = ""
        T62.Text = ""
        T63.Text = ""
        T64_1.Text = ""
        T64_2.Text = ""
        T64.Text = ""
        T65.Text = ""
        T66_1.Text = ""
        T66_2.Text = ""
        T66.Text = ""
        T67.Text = ""
        T58.Text = ""
        T69.Text = ""
        T70_1.Text = ""
        T70_2.Text = ""
        T70.Text = ""
        T71.Text = ""
        T72_1.Text = ""
        T72_2.Text = ""
        T72.Text = ""
        T73.Text = ""
        T74_1.Text = ""
        T74_2.Text = ""
        T74.Text = ""
        T75.Text = ""
        T76_1.Text = ""
        T76_2.Text = ""
        T76.Text = ""
        T77.Text = ""
        T78_1.Text = ""
        T78_2.Text = ""
        T78.Text = ""
        T79.Text = ""
        T80.Text = ""
        T81.Text = ""
        T82.Text = ""
        T83.Text = ""
        T84_1.Text = ""
        T84.Text = ""
        T85.Text = ""
        T86_1.Text = ""
        T86.Text = ""
        T87.Text = ""
        T88_1.Text = ""
        T88.Text = ""
        T89.Text = ""
        T90.Text = ""
        T91.Text = ""
    End Sub

    ''' <summary>
    ''' Returns True only when a firm row is found; otherwise the header fields keep their previous
    ''' contents and SORU is raised.
    ''' </summary>
    Public Function muk_getir() As Boolean
        Dim sql As String = ""
        Dim d As New DataTable
        muk_getir = False
        sql = ""
        'verilecek ya ba hazırlanırken firmadan çekiyor. vs
        sql = "SELECT a_verno, a_vereposta, a_soyadi, a_aadi, a_tckino, a_atel, a_tel , a_fvd , a_fvn , a_fsehir"
        sql &= " FROM tbl_firma"
        ' Val turns KUL.FIRMA into a number before it is joined into the query text, so a blank or
        ' non-numeric value becomes 0 and the query looks for a_id = 0.
        sql &= " WHERE a_id = " & Val(KUL.FIRMA) & ""
        d = SQL_TABLO(sql, "T", False, False, False)
        ' Only row 0 is read into the boxes, even if more rows come back.
        If d.Rows.Count <> 0 Then
            muk_getir = True
            T1.Text = NULA(d, 0, "a_verno")
            T2.Text = NULA(d, 0, "a_tckino")
            T3.Text = NULA(d, 0, "a_vereposta")
            T4.Text = NULA(d, 0, "a_soyadi")
            T5.Text = NULA(d, 0, "a_aadi")
            TextBox1.Text = NULA(d, 0, "a_fvd")
            TextBox2.Text = NULA(d, 0, "a_fsehir")
            TextBox4.Text = NULA(d, 0, "a_atel")
            TextBox5.Text = NULA(d, 0, "a_tel")
        Else
            SORU("Mükellef Bilgileri Hatalı", "Mükellef Bilgileri Girilmemiş Lütfen Firma Tanımlarından Bilgileri Giriniz.", "T")
        End If
    End Function

End Class
