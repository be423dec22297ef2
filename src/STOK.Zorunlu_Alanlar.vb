' Checks that every field marked as mandatory for the STOK form has been filled in on this form.
' The function reads the active rules and walks through them one by one. Each rule's label text
' maps to one specific control on the form. At the first control that fails its check, it shows a
' warning built from that label, moves focus to that control and returns False. It returns True
' only when no rule fails.
Imports eyaz

Partial Public Class STOK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result is True when all active rules pass or when none exist, because an empty table
    ''' skips the loop and falls through to True.
    ''' </summary>
    Private Function Stok_Zorunlu_Alanlar() As Boolean
        Dim TBL As New DataTable, BLL As Integer = 0
        Dim SQL As String = ""
        SQL = "SELECT a_id,a_form,a_metin ,a_obje,a_deger"
        ' The table name is the KUL.tfrm value with "ZorunluAlanlar" appended, so the rules come
        ' from whichever prefixed table that value selects.
        SQL = SQL & " FROM " & KUL.tfrm & "ZorunluAlanlar"
        ' Only rules for the STOK form whose a_deger is 1 are returned, so rows with any other
        ' a_deger are never checked. The query gives no ordering, so the order of checks follows
        ' the row order the database returns. That order also decides which missing field is
        ' reported first.
        SQL = SQL & " WHERE a_form='STOK' AND a_deger =1"
        TBL = SQL_TABLO(SQL, "ZR", False, False, False)
        For BLL = 0 To TBL.Rows.Count - 1
            ' The a_metin label is matched against fixed texts, and a label that matches none of
            ' the cases is skipped without a message. Renaming a label in the table without
            ' changing the matching case here therefore turns that rule off.
            Select Case NULA(TBL, BLL, "a_metin")
                Case "Grup 1"
                    ' Text rules treat only an empty string as missing, so a single space passes.
                    ' The label is reused in the message, so the warning names the field as the
                    ' table spells it.
                    If ComboBox3.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : ComboBox3.Focus() : Return False
                Case "Grup 2"
                    If ComboBox16.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : ComboBox16.Focus() : Return False
                Case "Grup 3"
                    If ComboBox17.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : ComboBox17.Focus() : Return False
                Case "Grup 4"
                    If ComboBox20.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : ComboBox20.Focus() : Return False
                Case "Grup 5"
                    If TextBox81.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox81.Focus() : Return False
                Case "Grup 6"
                    If TextBox82.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox82.Focus() : Return False
                Case "Grup 7"
                    ' Grup 7 is enforced only while its panel is shown. When PNL_Grup7 is hidden,
                    ' the rule passes whatever Txt_Grup7 holds.
                    If PNL_Grup7.Visible = True Then
                        If Txt_Grup7.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : Txt_Grup7.Focus() : Return False
                    End If
                Case "Alternatif Adı"
                    If TextBox40.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox40.Focus() : Return False
                Case "Özel Kod"
                    If TextBox5.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox5.Focus() : Return False
                Case "Raf Yeri"
                    If TextBox79.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox79.Focus() : Return False
                Case "Opsiyon Gün Sayısı"
                    ' Rules on these numeric controls compare L_Deger with zero, so any value
                    ' other than zero passes.
                    If TNsayi1.L_Deger = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Sıfır Olamaz", "T", "Uyarı") : TNsayi1.Focus() : Return False
                Case "Puan"
                    ' Val reads leading digits and yields 0 for text that does not start with a
                    ' number. So "abc" and "0" both fail, "12abc" passes as 12, and "-5" passes
                    ' because it is not zero.
                    If Val(TextBox73.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox73.Focus() : Return False
                Case "KDV Alış"
                    ' Both conditions are evaluated because Or does not short-circuit. An empty
                    ' box fails IsNumeric, "18" passes, and "100" or "150" fails the upper bound,
                    ' while a negative rate such as "-5" still passes.
                    If Not IsNumeric(TextBox10.Text) Or Val(TextBox10.Text) >= 100 Then MKUTU(NULA(TBL, BLL, "a_metin") & " boş geçilemez ve 100 den küçük olmalıdır", "T", "Uyarı") : TextBox10.Focus() : Return False
                Case "KDV Satış"
                    If Not IsNumeric(TextBox11.Text) Or Val(TextBox11.Text) >= 100 Then MKUTU(NULA(TBL, BLL, "a_metin") & " boş geçilemez ve 100 den küçük olmalıdır", "T", "Uyarı") : TextBox11.Focus() : Return False
                Case "İskonto Alış"
                    If Val(TextBox39.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox39.Focus() : Return False
                Case "İskonto Satış"
                    If Val(TextBox38.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox38.Focus() : Return False
                Case "Özel İndirim Vergisi"
                    If TextBox59.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox59.Focus() : Return False
                Case "Barkod"
                    If TextBox41.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox41.Focus() : Return False
                Case "Satış Fiyatı"
                    If Val(TextBox16.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox16.Focus() : Return False
                Case "Alış Fiyatı"
                    If Val(TextBox17.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox17.Focus() : Return False
                Case "Özel Fiyat 1"
                    If Val(TextBox67.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox67.Focus() : Return False
                Case "Özel Fiyat 2"
                    If Val(TextBox68.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox68.Focus() : Return False
                Case "Özel Fiyat 3"
                    If Val(TextBox69.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox69.Focus() : Return False
                Case "Özel Fiyat 4"
                    If Val(TextBox70.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox70.Focus() : Return False
                Case "Özel Fiyat 5"
                    If Val(TextBox71.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox71.Focus() : Return False
                Case "Özel Fiyat 6"
                    If Val(TextBox72.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox72.Focus() : Return False
                Case "İnt Fiyatı Peşin"
                    If Val(TextBox43.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox43.Focus() : Return False
                Case "İnt Fiyatı Vadeli"
                    If Val(TextBox44.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox44.Focus() : Return False
                Case "Minimum Stok Değeri"
                    If Val(TextBox14.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox14.Focus() : Return False
                Case "Maksimum Stok Değeri"
                    If Val(TextBox15.Text) = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox15.Focus() : Return False
                Case "Terazi PLU Kodu"
                    If TextBox75.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox75.Focus() : Return False
                Case "Yazar Kasa Kısım Kodu"
                    If TextBox76.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox76.Focus() : Return False
                Case "Özel Tüketim Vergisi"
                    If TextBox60.Text = "" Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : TextBox60.Focus() : Return False
                Case "Eni"
                    If Tsayi3.L_Deger = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : Tsayi3.Focus() : Return False
                Case "Boyu"
                    If Tsayi4.L_Deger = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : Tsayi4.Focus() : Return False
                Case "Yükseklik"
                    If Tsayi5.L_Deger = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : Tsayi5.Focus() : Return False
                Case "Ağırlık"
                    If Tsayi6.L_Deger = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : Tsayi6.Focus() : Return False
                Case "Renk"
                    If Tsayi7.L_Deger = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : Tsayi7.Focus() : Return False
                Case "Üretim"
                    If Tsayi8.L_Deger = 0 Then MKUTU(NULA(TBL, BLL, "a_metin") & " Boş Geçilemez", "T", "Uyarı") : Tsayi8.Focus() : Return False
            End Select
        Next
        ' This line is reached only after every returned rule has been checked without an early
        ' return.
        Return True
    End Function

End Class
