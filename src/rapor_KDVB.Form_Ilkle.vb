Imports eyaz.eyazdll4

Partial Public Class rapor_KDVB

    ''' <summary>
    ''' Beyanname ekranını yeni kayıt olarak hazırlar: beyan türü (ComboBox1: aylık / üç aylık), dönem
    ''' (ComboBox2: ay adı, değeri 1-12), yıl (TextBox3) bugünün ayı ve yılı; alanlar temizlenir, mükellef
    ''' bilgileri firmadan gelir.
    ''' </summary>
    Sub form_ilkle()
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Aylık", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("3 Aylık", L_LISAN))
        ComboBox1.SelectedIndex = 0
        Dim AY As New DataTable
        AY.Columns.Add("a_id", GetType(Integer)) : AY.Columns.Add("a_adi", GetType(String))
        For I As Integer = 1 To 12
            AY.Rows.Add(I, Globalization.CultureInfo.CurrentCulture.DateTimeFormat.GetMonthName(I))
        Next
        ComboBox2.ValueMember = "a_id"
        ComboBox2.DisplayMember = "a_adi"
        ComboBox2.DataSource = AY
        ComboBox2.SelectedValue = Now.Month
        TextBox3.Text = Now.Year
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        temizle()
        muk_getir()
    End Sub

End Class
