' Handles keyboard entry and the buttons of the return screen. Enter walks the fixed field order
' from Alan_Sirasi and first switches to the field's tab. Key filters keep the phone and amount
' boxes numeric. A saved return is found by year, type text and period, the same key in Sil and in
' Beyanname, which Bul and the report use. KKON's text marks whether the screen holds a new or a
' loaded record.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_KDVB

    ''' <summary>
    ''' Enter ile alanların sırası (T65'ten sonrasını kendi KeyPress'leri yürütür): mükellef (T1-T5), telefonlar, sonra her
    ''' satırın _1 ve _2 alanları kendi numaralı alanından önce (T14_1 → T14_2 → T14), T64'ten T65'e.
    ''' </summary>
    Private Function Alan_Sirasi() As Control()
        ' A new array is built on each call; a control missing from it gets no Enter move from
        ' Sonraki_Alan.
        Return New Control() {
            T1, T2, T3, T4, T5, TextBox5, TextBox4, T6_1, T6, T7, T8_1, T8, T9, T10_1, T10, T11, T12_1, T12, T13, T14_1, T14_2, T14, T15, T16_1,
            T16_2, T16, T17, T18_1, T18_2, T18, T19, T20_1, T20_2, T20, T21, T22, T23, T24, T25, T26, T27, T28, T29, T30, T31, T32, T33, T34, T35,
            T36, T37, T38, T39, T40, T41, T42, T43, T44, T45, T46_1, T46_2, T46, T47, T48_1, T48_2, T48, T49, T50_1, T50_2, T50, T51, T52_1, T52_2,
            T52, T53, T54_1, T54_2, T54, T55, T56, T57, T58_1, T58_2, T58, T59, T60_1, T60_2, T60, T61, T62_1, T62_2, T62, T63, T64_1, T64_2, T64, T65}
    End Function

    ''' <summary>Enter sıradaki alana geçer; alan başka sekmedeyse önce o sekme seçilir (görünmeyen alana odak gitmez).</summary>
    Private Sub Sonraki_Alan(ByVal Alan As Control)
        Dim S() As Control = Alan_Sirasi()
        ' IndexOf matches by reference and gives -1 for a control that is not listed.
        Dim I As Integer = Array.IndexOf(S, Alan)
        ' Stops on unlisted controls and on the last field, T65, which has no next.
        If I < 0 Or I >= S.Length - 1 Then Exit Sub
        Dim P As Control = S(I + 1).Parent
        ' Climbs through panels or group boxes to the enclosing tab page; a field outside every
        ' tab leaves the selected tab unchanged.
        While P IsNot Nothing AndAlso Not TypeOf P Is TabPage
            P = P.Parent
        End While
        ' The tab is selected before Focus because a control on a hidden page cannot take focus.
        If P IsNot Nothing Then TabControl1.SelectedTab = DirectCast(P, TabPage)
        S(I + 1).Focus()
    End Sub

    ''' <summary>Mükellef bilgileri metindir: yalnız Enter ile ilerler.</summary>
    Private Sub Metin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles T1.KeyPress, T2.KeyPress, T3.KeyPress, T4.KeyPress, T5.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True : Sonraki_Alan(DirectCast(sender, Control))
    End Sub

    ''' <summary>Telefonlar: yalnız rakam; Enter ilerler.</summary>
    Private Sub Telefon_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress, TextBox5.KeyPress
        ' Enter is handled first and returns, so the digit test below never sees it; Backspace and
        ' other control characters stay allowed.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True : Sonraki_Alan(DirectCast(sender, Control)) : Exit Sub
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>Beyan tutarları: yalnız sayı (filtre_s); Enter ilerler (T65 - T91 gibi).</summary>
    Private Sub Tutar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        T14_1.KeyPress, T14_2.KeyPress, T16_1.KeyPress, T16_2.KeyPress, T18_1.KeyPress, T18_2.KeyPress, T20_1.KeyPress, T20_2.KeyPress, T22.KeyPress, _
            T23.KeyPress, T24.KeyPress, T25.KeyPress, T26.KeyPress, T27.KeyPress, T28.KeyPress, T29.KeyPress, T30.KeyPress, T31.KeyPress, _
            T32.KeyPress, T33.KeyPress, T34.KeyPress, T35.KeyPress, T36.KeyPress, T37.KeyPress, T38.KeyPress, T39.KeyPress, T40.KeyPress, _
            T41.KeyPress, T42.KeyPress, T43.KeyPress, T44.KeyPress, T45.KeyPress, T46.KeyPress, T46_1.KeyPress, T46_2.KeyPress, T47.KeyPress, _
            T48.KeyPress, T48_1.KeyPress, T48_2.KeyPress, T49.KeyPress, T50.KeyPress, T50_1.KeyPress, T50_2.KeyPress, T51.KeyPress, T52.KeyPress, _
            T52_1.KeyPress, T52_2.KeyPress, T53.KeyPress, T54.KeyPress, T54_1.KeyPress, T54_2.KeyPress, T55.KeyPress, T56.KeyPress, T57.KeyPress, _
            T58.KeyPress, T58_1.KeyPress, T58_2.KeyPress, T59.KeyPress, T60.KeyPress, T60_1.KeyPress, T60_2.KeyPress, T61.KeyPress, T62.KeyPress, _
            T62_1.KeyPress, T62_2.KeyPress, T63.KeyPress, T64.KeyPress, T64_1.KeyPress, T64_2.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress
        ' A key that filtre_s rejects is dropped. Enter is checked on its own afterwards, so it
        ' moves on whatever filtre_s returned.
        If Not filtre_s(sender, e.KeyChar) Then e.Handled = True
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True : Sonraki_Alan(DirectCast(sender, Control))
    End Sub

    ''' <summary>Yeni beyanname: ekran yeni kayıt olarak hazırlanır.</summary>
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' Confirmation is asked only on a new, unsaved screen; a loaded record is reset at once.
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        form_ilkle()
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TextBox3.Focus()
    End Sub

    ''' <summary>Sil: yıl, tür ve dönemi ekrandaki beyanname silinir (onayla); ekran yeni kayda döner.</summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        ' While KKON still reads X_YENI_KAYIT, Bul has loaded no return, so there is nothing on
        ' record to delete.
        If KKON.Text = X_YENI_KAYIT Then MKUTU("Kaydedilmemiş beyanname silinemez.", "T", "Uyarı") : Exit Sub
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        If MKUTU("Beyannameyi Silmek İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' The key is the year from TextBox3 (0 when not numeric), the type as the combo's
        ' displayed text and the period as the month value, where a missing SelectedValue becomes
        ' "" and so 0. Calistir returns the number of rows deleted.
        Dim N As Integer = SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "kdvbeyan WHERE a_yil = @YIL AND a_tur = @TUR AND a_donem = @DONEM",
            "@YIL", CLng(Val(TextBox3.Text)), "@TUR", ComboBox1.Text, "@DONEM", CLng(Val(ComboBox2.SelectedValue & "")))
        If N = 0 Then MKUTU("Silinecek beyanname bulunamadı.", "T", "Uyarı") : Exit Sub
        MKUTU("Kayıt Silindi.", "T", "Bilgi")
        form_ilkle()
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    ''' <summary>Ekrandaki yıl, tür ve dönemin beyannamesi (kdvbeyan), yoksa boş tablo.</summary>
    Private Function Beyanname() As DataTable
        ' The same three-part key as in Sil; both must change together to keep finding the same
        ' row.
        Return SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "kdvbeyan WHERE a_yil = @YIL AND a_tur = @TUR AND a_donem = @DONEM",
            "@YIL", CLng(Val(TextBox3.Text)), "@TUR", ComboBox1.Text, "@DONEM", CLng(Val(ComboBox2.SelectedValue & "")))
    End Function

    ''' <summary>
    ''' Bul: ekrandaki yıl, tür ve dönemin kayıtlı beyannamesi, Kaydet'in yazdığı gibi kutularına geri gelir
    ''' (T1-T5 metin, T6-T91 tutarlar, satırların oran ve sayı kutuları); düzeltmek ya da silmek için.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim DT As DataTable = Beyanname()
        If DT.Rows.Count = 0 Then MKUTU("Beyanname Bulunamadı.", "T", "Uyarı") : Exit Sub
        temizle()
        For I As Integer = 1 To 91
            ' Find also searches nested containers, so boxes on every tab page are reached; a
            ' number with no box is skipped.
            Dim K() As Control = Me.Controls.Find("T" & I, True)
            If K.Length = 0 Then Continue For
            ' Columns a_a1 to a_a5 are text; the others are amounts shown with grouping and two
            ' decimals, so 1234.5 gives 1,234.50 where a comma groups digits.
            K(0).Text = If(I <= 5, NULA(DT, 0, "a_a" & I), Format(NULD(DT, 0, "a_a" & I), "###,###.00"))
        Next
        Dim ALANLAR As New Dictionary(Of String, String) From {{"a_verda", "TextBox1"}, {"a_ililca", "TextBox2"},
            {"a_a84ko", "T84_2"}, {"a_a84b", "T84_1"}, {"a_a86ko", "T86_2"}, {"a_a86b", "T86_1"}, {"a_a88ko", "T88_2"}, {"a_a88b", "T88_1"}}
        ' Rows 6 to 20 map their ko column to the _1 box, and from 14 on their to column to _2: N
        ' = 14 gives a_a14ko → T14_1 and a_a14to → T14_2, while N = 6 gives only a_a6ko → T6_1.
        For Each N As Integer In {6, 8, 10, 12, 14, 16, 18, 20}
            ALANLAR.Add("a_a" & N & "ko", "T" & N & "_1")
            If N >= 14 Then ALANLAR.Add("a_a" & N & "to", "T" & N & "_2")
        Next
        ' Each listed row maps kno to _1 and kdvkno to _2, so N = 46 gives a_a46kno → T46_1 and
        ' a_a46kdvkno → T46_2.
        For Each N As Integer In {46, 48, 50, 52, 54, 58, 60, 62, 64, 66, 70, 72, 74, 76, 78}
            ALANLAR.Add("a_a" & N & "kno", "T" & N & "_1")
            ALANLAR.Add("a_a" & N & "kdvkno", "T" & N & "_2")
        Next
        For Each A As KeyValuePair(Of String, String) In ALANLAR
            Dim K() As Control = Me.Controls.Find(A.Value, True)
            ' These values are shown as stored, without the amount format.
            If K.Length <> 0 Then K(0).Text = NULA(DT, 0, A.Key)
        Next
        CheckBox1.Checked = (NULA(DT, 0, "a_beyanyok") = "E")
        ' Marks the screen as a loaded record, which lets Sil go ahead and makes Yeni reset
        ' without asking.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
    End Sub

    ''' <summary>Raporla: ekrandaki dönemin kayıtlı beyannamesi rapor görüntüleyicide.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim DT As DataTable = Beyanname()
        If DT.Rows.Count = 0 Then MKUTU("Beyanname Bulunamadı.", "T", "Uyarı") : Exit Sub
        DT.TableName = "VERI"
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_kdvbeyan.frx"
        ' The rows are handed over in R_VERI under the table name VERI, and R_SQL is left empty.
        FR.R_VERI = DT
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()
    End Sub
End Class
