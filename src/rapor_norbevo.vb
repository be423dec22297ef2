' Builds a fixed-width stock inventory report from the stock table into ListBox1 and sends it to a
' text file for printing. On load the form fills two date boxes. Enter moves focus from the first
' date box to the second and then to the report button, and leaving a date box replaces its text
' with the result of tarih_mi. Button2 must run before Button1, because Button1 only writes out
' whatever lines ListBox1 already holds.
Imports eyaz.eyazdll4
Public Class rapor_norbevo
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Enter moves focus on and marks the key handled, but KeyPress_DATE still receives the
        ' same event afterwards.
        If e.KeyChar = chr(13) Then
            TextBox6.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox5, e)
    End Sub
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        KeyDown_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = chr(13) Then
            Button2.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox6, e)
    End Sub
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it and releases its controls, so it cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub rapor_norbevo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The start date defaults to the first day of the current year, for example "01.01."
        ' followed by the year.
        TextBox5.Text = "01.01." & Now.Year()
        TextBox6.Text = TTAR.KTAR(Now.ToShortDateString)
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim TABLO As New DataTable
        Dim sString As String = ""
        Dim YAZI As String = ""
        Dim YC As Integer = 0
        Dim i As Integer = 0
        ListBox1.Items.Clear()
        sString = ""
        ' Deger is computed in the query as price times remaining quantity, so a price of 2.50
        ' with 4 left gives 10.00.
        sString = sString & " SELECT a_alkdvor, a_adi, a_kod, a_birim, a_kalan, a_afiyat, a_afiyat * a_kalan AS Deger"
        ' The table name is prefixed with KUL.tfrm, and rows come back ordered by KDV rate, then
        ' by name.
        sString = sString & " FROM " & KUL.tfrm & "stok "
        sString = sString & " ORDER BY a_alkdvor, a_adi"
        TABLO = SQL_TABLO(sString, "T", False, False, False)
        ListBox1.Items.Add("")
        YAZI = "                       STOK ENVANTER RAPORU                                                    "
        ListBox1.Items.Add(YAZI)
        ListBox1.Items.Add("")
        YAZI = "KDV% Malın Adı                  Malın Kodu Birimi      Miktarı        Fiyatı            Tutarı"
        ListBox1.Items.Add(YAZI)
        YAZI = "---- -------------------------- ---------- ---------- ---------- ------------ ----------------"
        ListBox1.Items.Add(YAZI)
        For i = 0 To TABLO.Rows.Count - 1
            YC = YC + 1
            YAZI = ""
            ' The padded widths 4, 26, 10, 10, 10, 12 and 16 match the dash groups of the
            ' separator line, so the columns line up under the heading.
            YAZI = YAZI & Yasla(NULA(TABLO, i, "a_alkdvor"), 4, "SOL") & " "
            YAZI = YAZI & Yasla(NULA(TABLO, i, "a_adi"), 26, "SOL") & " "
            YAZI = YAZI & Yasla(NULA(TABLO, i, "a_kod"), 10, "SOL") & " "
            YAZI = YAZI & Yasla(NULA(TABLO, i, "a_birim"), 10, "SOL") & " "
            YAZI = YAZI & Yasla(NULA(TABLO, i, "a_kalan"), 10, "SAG") & " "
            ' A price of 1234.5 is formatted as 1,234.50 before being right-padded to 12
            ' characters.
            YAZI = YAZI & Yasla(Format(NULD(TABLO, i, "a_afiyat"), "###,##0.00"), 12, "SAG") & " "
            YAZI = YAZI & Yasla(Format(NULD(TABLO, i, "Deger"), "###,##0.00"), 16, "SAG") & " "
            ListBox1.Items.Add(YAZI)
            ' After every 60 rows, a form feed and a repeated heading start a new page. With 130
            ' rows, breaks come after rows 60 and 120, and the last page holds 10 rows.
            If YC = 60 Then
                YC = 0
                ListBox1.Items.Add(Chr(12))
                ListBox1.Items.Add("")
                YAZI = "                         STOK ENVANTER RAPORU                                                       "
                ListBox1.Items.Add(YAZI)
                ListBox1.Items.Add("")
                YAZI = "KDV% Malın Adı                  Malın Kodu Birimi      Miktarı        Fiyatı            Tutarı"
                ListBox1.Items.Add(YAZI)
                YAZI = "---- -------------------------- ---------- ---------- ---------- ------------ ----------------"
                ListBox1.Items.Add(YAZI)
            End If
        Next i
        ' A closing form feed ends the last page, and it is added even when the table is empty.
        ListBox1.Items.Add(Chr(12))
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim i As Integer
        ' OpenMode.Output replaces any earlier out.txt instead of appending to it.
        FileOpen(1, "out.txt", OpenMode.Output)
        Dim veri As String
        For i = 0 To ListBox1.Items.Count - 1
            veri = ListBox1.Items(i)
            ' Chr(15) goes before every line, on the same line as the list item.
            Print(1, Chr(15))
            PrintLine(1, TURK(veri, 1))
        Next
        FileClose(1)
        ' The batch file runs only after FileClose, so it sees the complete file; Shell returns
        ' without waiting for it.
        Shell("yaz.bat", AppWinStyle.Hide)
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        ' Leaving the box rewrites its text with the value returned by tarih_mi.
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
    End Sub

    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        TextBox6.Text = tarih_mi(TextBox6)
    End Sub
End Class
