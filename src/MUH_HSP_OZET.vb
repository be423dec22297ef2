' Shows, for the account code in Label3, one row per month with that month's summed debit and
' credit and the resulting balance, for the year taken from KUL.btar. Load defines the grid
' columns and then calls Yukle, which runs one aggregate query per month, derives the balance
' fields and binds the finished DataTable to XGrid1. The field names given to X_Kolon_Ekle must
' match the DataTable columns created in Yukle for the binding to fill them. Button1 opens
' Rapor_Muavin for the selected month, passing the same year and the account from Label3 and
' Label4.
Imports eyaz
Imports eyaz.eyazdll4
Public Class MUH_HSP_OZET

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    Private Sub MUH_HSP_OZET_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim f As Font = New Font("Arial", 8, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 0, "@Ay No", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)
        XGrid1.X_Kolon_Ekle("T", 1, "Ay Adı", "a_adi", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)
        XGrid1.X_Kolon_Ekle("T", 2, "Borç", "a_borc", 150, 50, "", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)
        XGrid1.X_Kolon_Ekle("T", 3, "Alacak", "a_alacak", 150, 50, "", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)
        XGrid1.X_Kolon_Ekle("T", 4, "Bakiye", "a_bakiye", 150, 50, "", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)
        XGrid1.X_Kolon_Ekle("T", 5, "B/A", "a_tur", 60, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)

        XGrid1.X_Kolon_Ekle("T", 6, "Bakiye Borç", "a_bborc", 150, 50, "", "##,###.#0", 4, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)
        XGrid1.X_Kolon_Ekle("T", 7, "Bakiye Alacak", "a_balacak", 150, 50, "", "##,###.#0", 4, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)
        XGrid1.X_Kolon_Ekle("T", 8, "Bakiye +/-", "a_bak", 150, 50, "", "##,###.#0", 4, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.NotSortable, f)

        ' Yukle runs only after every column and the layout exist, so the binding fills the
        ' finished column set.
        XGrid1.X_Tasarim_Yukle()
        Yukle()
    End Sub
    Sub Yukle()
        Dim dt As New DataTable
        Dim NwRow As DataRow
        Dim sorgu As String = ""
        Dim tabl As New DataTable
        Dim i As Int64 = 0
        ' Both dimensions are used from index 1: row 1 holds the month number as text, row 2 its
        ' Turkish name, and index 0 stays empty.
        Dim mylistAylar(2, 12) As String
        Dim yil As Int64 = 0
        ' Button1_Click derives the year the same way, so the detail report covers the same year
        ' as the grid.
        yil = TTAR.SENE(KUL.btar)
        FARE(Me, 1)
        dt.Columns.Add("a_id", GetType(Int32))
        dt.Columns.Add("a_adi", GetType(String))
        dt.Columns.Add("a_borc", GetType(Double))
        dt.Columns.Add("a_alacak", GetType(Double))
        dt.Columns.Add("a_bakiye", GetType(Double))
        dt.Columns.Add("a_tur", GetType(String))

        dt.Columns.Add("a_bborc", GetType(Double))
        dt.Columns.Add("a_balacak", GetType(Double))
        dt.Columns.Add("a_bak", GetType(Double))

        mylistAylar(1, 1) = "1"
        mylistAylar(2, 1) = "Ocak"
        mylistAylar(1, 2) = "2"
        mylistAylar(2, 2) = "Şubat"
        mylistAylar(1, 3) = "3"
        mylistAylar(2, 3) = "Mart"
        mylistAylar(1, 4) = "4"
        mylistAylar(2, 4) = "Nisan"
        mylistAylar(1, 5) = "5"
        mylistAylar(2, 5) = "Mayıs"
        mylistAylar(1, 6) = "6"
        mylistAylar(2, 6) = "Haziran"
        mylistAylar(1, 7) = "7"
        mylistAylar(2, 7) = "Temmuz"
        mylistAylar(1, 8) = "8"
        mylistAylar(2, 8) = "Ağustos"
        mylistAylar(1, 9) = "9"
        mylistAylar(2, 9) = "Eylül"
        mylistAylar(1, 10) = "10"
        mylistAylar(2, 10) = "Ekim"
        mylistAylar(1, 11) = "11"
        mylistAylar(2, 11) = "Kasım"
        mylistAylar(1, 12) = "12"
        mylistAylar(2, 12) = "Aralık"
        ' Doubling single quotes keeps the code inside one SQL string literal; the table prefixes
        ' KUL.tper and KUL.tfrm are concatenated as they are.
        Dim hesapKodu As String = Label3.Text.Replace("'", "''")
        For i = 1 To 12 '1 yıl için yaz yapacağız.
            sorgu = ""
            ' Sums the debit and credit of mizdet lines dated in month i of the year, joined to
            ' the account plan row for each line's code, and rounds both sums to two decimals.
            sorgu = "SELECT ROUND(SUM(" + KUL.tper + "mizdet.a_borc),2) AS borc, ROUND(SUM(" + KUL.tper + "mizdet.a_alacak),2) AS alacak"
            sorgu = sorgu + " FROM " + KUL.tper + "mizdet INNER JOIN"
            sorgu = sorgu + " " + KUL.tfrm + "muhpln ON " + KUL.tper + "mizdet.a_kod = " + KUL.tfrm + "muhpln.a_id"
            sorgu = sorgu + " WHERE "
            sorgu = sorgu + " (YEAR(" + KUL.tper + "mizdet.a_tarih) = " & yil & ") "
            sorgu = sorgu + " AND (MONTH(" + KUL.tper + "mizdet.a_tarih) = " & i & ") "
            ' A one-character code such as 1 filters on a_sinifkod, a two-character code such as
            ' 12 on a_grupkod, and a longer one such as 120 matches every a_kod starting with it.
            ' An empty Label3 falls to Case Else and becomes LIKE N'%', which matches every
            ' non-null code.
            Select Case Val(Label3.Text.Length)
                Case 1
                    sorgu = sorgu + " AND (" + KUL.tfrm + "muhpln.a_sinifkod = N'" + hesapKodu + "')"
                Case 2
                    sorgu = sorgu + " AND (" + KUL.tfrm + "muhpln.a_grupkod = N'" + hesapKodu + "')"
                Case Else
                    sorgu = sorgu + " AND (" + KUL.tfrm + "muhpln.a_kod LIKE N'" + hesapKodu + "%')"
            End Select
            tabl = SQL_TABLO(sorgu, "T", False, False, False)
            NwRow = dt.NewRow
            NwRow("a_id") = mylistAylar(1, i)
            NwRow("a_adi") = mylistAylar(2, i)

            NwRow("a_borc") = NULD(tabl, 0, "borc")
            NwRow("a_alacak") = NULD(tabl, 0, "alacak")
            ' a_bak keeps the signed difference, while a_bakiye, a_bborc and a_balacak hold its
            ' size split by side. Debit 1500 and credit 400 give a_bak 1100, a_bakiye 1100, a_tur
            ' B, a_bborc 1100, a_balacak 0; debit 200 and credit 500 give a_bak -300, a_bakiye
            ' 300, a_tur A, a_balacak 300.
            NwRow("a_bak") = NULD(tabl, 0, "borc") - NULD(tabl, 0, "alacak")
            If NULD(tabl, 0, "borc") > NULD(tabl, 0, "alacak") Then
                NwRow("a_bakiye") = NULD(tabl, 0, "borc") - NULD(tabl, 0, "alacak")
                NwRow("a_tur") = "B"
                NwRow("a_bborc") = NULD(tabl, 0, "borc") - NULD(tabl, 0, "alacak")
                NwRow("a_balacak") = 0
            ElseIf NULD(tabl, 0, "borc") < NULD(tabl, 0, "alacak") Then
                NwRow("a_bakiye") = NULD(tabl, 0, "alacak") - NULD(tabl, 0, "borc")
                NwRow("a_tur") = "A"
                NwRow("a_bborc") = 0
                NwRow("a_balacak") = NULD(tabl, 0, "alacak") - NULD(tabl, 0, "borc")
            Else
                NwRow("a_bakiye") = 0
                NwRow("a_tur") = ""
                NwRow("a_bborc") = 0
                NwRow("a_balacak") = 0
            End If
            dt.Rows.Add(NwRow)
        Next
        XGrid1.DataSource = dt
        Call FARE(Me, 0)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim fnew As New Rapor_Muavin
        Dim ay_No As String = ""
        Dim sene As Int64 = 0
        sene = TTAR.SENE(KUL.btar)
        ay_No = Trim(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_id"))
        ' Pads a one-digit month, so month 3 becomes 03 and the start date reads 01.03. followed
        ' by the year.
        If Len(ay_No) = 1 Then ay_No = "0" + ay_No

        fnew.Tarihleri_Yukle = False
        fnew.Ttextbox1.TextBox1.Text = "01." + ay_No + "." & sene
        ' The day part of the end date comes from TTAR.AY_SONU_BUL for that month and year,
        ' followed by the padded month and the year in the same day.month.year form.
        fnew.Ttextbox2.TextBox1.Text = TTAR.AY_SONU_BUL(Val(ay_No), sene) + "." + ay_No + "." & sene

        fnew.Txt_kod.Text = Label3.Text
        fnew.Txt_kod.Tag = VT_BILGI(KUL.tfrm + "muhpln", "a_kod", "a_id", Label3.Text)

        fnew.LBL_Ad.Text = Label4.Text

        fnew.ShowDialog()
        fnew.Dispose()

    End Sub
End Class
