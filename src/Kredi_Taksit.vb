Public Class Kredi_Taksit
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Closes the form by disposing it; the button does nothing else.
        Me.Dispose()
    End Sub

    Private Sub Kredi_Taksit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One bold font object is shared by every column added below.
        Dim sef As New Font("Arial", 10, FontStyle.Bold)

        ' The fourth text argument of each column ("a_tarih" through "a_kalantut") matches a
        ' column name of the table built in Button9_Click, so renaming one side alone breaks the
        ' pairing.
        XGrid1.X_Kolon_Ekle("T", 0, "Vade Tarihi", "a_tarih", 100, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra No", "a_sirano", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Kolon_Ekle("T", 2, "Taksit Tutarı", "a_taktut", 120, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Kolon_Ekle("T", 3, "Ana Para Tutarı", "a_anatut", 120, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Kolon_Ekle("T", 4, "Faiz Tutarı", "a_faiztut", 120, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Kolon_Ekle("T", 5, "KKDF Tutarı", "a_kkdftut", 120, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Kolon_Ekle("T", 6, "BSMV Tutarı", "a_bsmvtut", 120, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Kolon_Ekle("T", 7, "Kalan Tutarı", "a_kalantut", 120, 20, "", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sef)
        XGrid1.X_Tasarim_Yukle()
        ' Default inputs are written as text into each control's TextBox1; Button9_Click reads
        ' them back through D_Deger and L_Deger.
        T_BSMV.TextBox1.Text = "5"
        T_KKDF.TextBox1.Text = "15"
        T_FAIZORAN.TextBox1.Text = "1.39"
        T_ANAPARA.TextBox1.Text = "50000"
        T_AYSAYISI.TextBox1.Text = "12"
        Tb_BasTar.TextBox1.Text = eyaz.eyazdll4.TTAR.TARIH
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim dSatir As DataRow
        Dim dTablosu As New DataTable

        Dim c_ilk_sira As Long = 0
        Dim c_kredi_aytaksit As Double = 0
        Dim c_kredi_anatut As Double = 0
        Dim c_kredi_faiztut As Double = 0
        Dim c_kredi_kkdftut As Double = 0
        Dim c_kredi_bsmvtut As Double = 0
        Dim c_kredi_kalantut As Double = 0
        Dim c_kredi_toptutfaiz As Double = 0

        dTablosu.Columns.Add("a_tarih", GetType(Date))
        dTablosu.Columns.Add("a_sirano", GetType(Integer))
        dTablosu.Columns.Add("a_taktut", GetType(Double))
        dTablosu.Columns.Add("a_anatut", GetType(Double))
        dTablosu.Columns.Add("a_faiztut", GetType(Double))
        dTablosu.Columns.Add("a_kkdftut", GetType(Double))
        dTablosu.Columns.Add("a_bsmvtut", GetType(Double))
        dTablosu.Columns.Add("a_kalantut", GetType(Double))

        ' The installment is computed once and then used as the fixed payment on every row.
        c_kredi_aytaksit = Kredi_Taksit_Hesapla(T_ANAPARA.D_Deger, T_FAIZORAN.D_Deger, T_AYSAYISI.D_Deger, T_KKDF.D_Deger, T_BSMV.D_Deger)

        Dim Tar As New Date
        Tar = eyaz.eyazdll4.TTAR.TARIH
        ' If the start-date text does not parse as a date, the date from eyaz.eyazdll4.TTAR.TARIH
        ' is kept; the first row carries the start date itself, not a month later.
        If IsDate(Tb_BasTar.TextBox1.Text) Then
            Tar = CDate(Tb_BasTar.TextBox1.Text)
        End If
        Dim BasTar As Date = Tar
        c_kredi_kalantut = T_ANAPARA.D_Deger
        ' One row per month; the remaining balance carries over from each row to the next.
        For c_ilk_sira = 1 To T_AYSAYISI.L_Deger
            dSatir = dTablosu.NewRow

            ' The division and multiplication by the month count cancel, leaving balance × rate /
            ' 100; with the defaults the first row gets 50000 × 1.39 / 100 = 695.
            c_kredi_toptutfaiz = ((c_kredi_kalantut / 100) * (T_FAIZORAN.D_Deger / T_AYSAYISI.L_Deger)) * T_AYSAYISI.L_Deger
            ' KKDF and BSMV are taken as percentages of that interest, not of the balance: 695 ×
            ' 15% = 104.25 and 695 × 5% = 34.75.
            c_kredi_kkdftut = (c_kredi_toptutfaiz / 100) * T_KKDF.D_Deger
            c_kredi_bsmvtut = (c_kredi_toptutfaiz / 100) * T_BSMV.D_Deger
            ' Principal is whatever the fixed installment leaves after interest and both taxes:
            ' about 4632.3 − 834 = 3798.3, so the balance drops to about 46201.7. As the balance
            ' falls, interest shrinks and the principal share grows.
            c_kredi_anatut = c_kredi_aytaksit - (c_kredi_toptutfaiz + c_kredi_kkdftut + c_kredi_bsmvtut)
            c_kredi_kalantut = c_kredi_kalantut - c_kredi_anatut

            dSatir("a_tarih") = Tar
            dSatir("a_sirano") = c_ilk_sira
            dSatir("a_taktut") = (c_kredi_aytaksit)
            dSatir("a_anatut") = (c_kredi_anatut)
            dSatir("a_faiztut") = (c_kredi_toptutfaiz)
            dSatir("a_kkdftut") = (c_kredi_kkdftut)
            dSatir("a_bsmvtut") = (c_kredi_bsmvtut)
            dSatir("a_kalantut") = (c_kredi_kalantut)

            dTablosu.Rows.Add(dSatir)
            ' Each due date is counted from the start date, so a clamped day does not carry over:
            ' 31 Jan is followed by 28 Feb, then 31 Mar.
            Tar = DateAdd(DateInterval.Month, c_ilk_sira, BasTar)

        Next


        ' A new table is built on every click and replaces the grid's previous data source.
        Me.XGrid1.DataSource = dTablosu
    End Sub

    Public Function Kredi_Taksit_Hesapla(Ana_Para As Double, Faiz_Orani As Double, Taksit_Sayisi As Double, kkdf As Double, bsmv As Double) As Double
        Dim dKredi_Tutar As Double = 0
        Dim dOran_Toplam As Double = 0
        Dim [dO] As Double = 0

        dOran_Toplam = kkdf + bsmv

        ' Turns the two tax percentages into a multiplier, e.g. 1 + 20/100 = 1.2; it can be zero
        ' only when they sum to −100.
        dOran_Toplam = 1 + (dOran_Toplam / 100)

        If dOran_Toplam = 0 Then
            dOran_Toplam = 1
        End If

        ' Annuity formula on the tax-loaded rate r = Faiz_Orani/100 * (1 + (KKDF+BSMV)/100):
        ' P*r*(1+r)^n/((1+r)^n-1). Defaults 50000, 1.39, 15, 5, 12 give r = 0.01668 and about 4632
        ' per month. A zero rate would make the denominator zero, so it is handled first.
        If Faiz_Orani = 0 Then
            ' With a zero rate the principal is split evenly; this is Double division, so zero
            ' installments gives infinity rather than an error.
            Kredi_Taksit_Hesapla = Ana_Para / Taksit_Sayisi
            Exit Function
        End If
        ' The 100 in the denominator converts Faiz_Orani from percent, so the next line's product
        ' equals P·r·(1+r)^n/((1+r)^n−1) with r including the tax multiplier.
        [dO] = ((1 + (Faiz_Orani / 100) * dOran_Toplam) ^ Taksit_Sayisi) / (100 * ((1 + (Faiz_Orani / 100) * dOran_Toplam) ^ Taksit_Sayisi - 1))
        dKredi_Tutar = Ana_Para * Faiz_Orani * dOran_Toplam * [dO]

        Kredi_Taksit_Hesapla = dKredi_Tutar
    End Function

End Class
