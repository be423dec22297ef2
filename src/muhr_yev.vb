' Builds a plain-text journal report for the date range typed into two text boxes, then hands it
' to a batch file. On load, both boxes are filled with today's date, and the key and focus
' handlers pass each box through shared date routines. Button3 does the work: it sums debits and
' credits dated before the start date into a carried-forward line. It then walks each master
' record in the range by a_yevmno and fetches that record's joined detail rows. All output goes to
' file number 1, out.txt, which is opened, written and closed inside that one handler before
' yaz.bat runs.
Imports eyaz.eyazdll4
Public Class muhr_yev
    Inherits System.Windows.Forms.Form


    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        KeyDown_DATE(TextBox1, e)
    End Sub

    ''' <summary>
    ''' Enter jumps to the end-date box and is marked handled, and the shared KeyPress_DATE routine
    ''' still runs afterwards for every key, Enter included.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox2.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        KeyDown_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter is swallowed here without moving focus, since this is the last input box.
        If e.KeyChar = Chr(13) Then e.Handled = True
        KeyPress_DATE(TextBox2, e)
    End Sub
    ''' <summary>
    ''' xSATIRSAYISI counts every PrintLine. The header block through the carried-forward line
    ''' leaves it at 10, and a voucher with 3 detail rows adds 2 header lines plus 2 lines per row,
    ''' 8 in all. SAYFANO is set once to 1 and is only printed in the period line.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim matraks$
        Dim KDT As New DataTable
        Dim xCDT As New DataTable
        Dim xTOP_BORC As Double
        Dim xTOP_ALACAK As Double
        Dim xSTR$
        Dim x001, x002 As Integer
        Dim xSATIRSAYISI, SAYFANO As Integer
        'rapor başlasın.
        x001 = 0
        x002 = 0
        xTOP_BORC = 0 : xTOP_ALACAK = 0
        ' File number 1 is shared by every PrintLine below. The Finally block closes it even when
        ' a query throws, but the exception then skips the Shell call, so yaz.bat runs only after
        ' the Try block finishes normally.
        FileOpen(1, "out.txt", OpenMode.Output)
        Try
        matraks = ""
        matraks = "SELECT SUM(a_borc) AS d_borc, SUM(a_alacak) AS d_alacak"
        matraks = matraks & " FROM " & KUL.tper & "mizmas "
        ' Single quotes in the converted start date are doubled so the value can sit inside the
        ' N'...' literal. The strict less-than leaves the start date itself to the in-range query.
        matraks = matraks & " WHERE (a_tarih < N'" & Replace(TTAR.TR2UK(TextBox1.Text), "'", "''") & "')"
        KDT = SQL_TABLO(matraks, "T", False, False, False)
        ' If no row comes back, both totals stay zero, so the carried-forward line prints zero
        ' amounts.
        If KDT.Rows.Count <> 0 Then
            xTOP_BORC = NULD(KDT, 0, "d_borc")
            xTOP_ALACAK = NULD(KDT, 0, "d_alacak")
        Else
            xTOP_BORC = 0
            xTOP_ALACAK = 0
        End If
        SAYFANO = 1
        xSATIRSAYISI = 0
        PrintLine(1, TURK(KUL.FIRAD, 1))
        xSATIRSAYISI = xSATIRSAYISI + 1
        PrintLine(1, "")
        xSATIRSAYISI = xSATIRSAYISI + 1
        PrintLine(1, "")
        xSATIRSAYISI = xSATIRSAYISI + 1
        xSTR = Yasla("YEVMİYE DEFTERİ", 130, "ORT")
        PrintLine(1, TURK(xSTR, 1))
        xSATIRSAYISI = xSATIRSAYISI + 1
        PrintLine(1, "")
        xSATIRSAYISI = xSATIRSAYISI + 1
        xSTR = "Dönem : " & TextBox1.Text & " - " & TextBox2.Text & Space(30) & "Sayfa No : " & SAYFANO
        PrintLine(1, TURK(xSTR, 1))
        xSATIRSAYISI = xSATIRSAYISI + 1
        xSTR = "--------------- --------------------- ----------------------- -------------------------- --------------------- ---------------------"
        PrintLine(1, TURK(xSTR, 1))
        xSATIRSAYISI = xSATIRSAYISI + 1
        xSTR = "   HESAP KODU     KEBİR HESAP ADI       H E S A P   A D I         A Ç I K L A M A             B O R Ç                A L A C A K    "
        PrintLine(1, TURK(xSTR, 1))
        xSATIRSAYISI = xSATIRSAYISI + 1
        xSTR = "--------------- --------------------- ----------------------- -------------------------- --------------------- ---------------------"
        PrintLine(1, TURK(xSTR, 1))
        xSATIRSAYISI = xSATIRSAYISI + 1
        xSTR = "                                                              Önceki Dönemden Devir :    " & _
                        Yasla(Format(xTOP_BORC, "###,##0.00"), 21, "SAG") & " " & _
                        Yasla(Format(xTOP_ALACAK, "###,##0.00"), 21, "SAG")
        PrintLine(1, TURK(xSTR, 1))
        xSATIRSAYISI = xSATIRSAYISI + 1
        matraks = ""
        matraks = "SELECT a_tur, a_id, a_yevmno, a_tarih"
        matraks = matraks & " FROM " & KUL.tper & "mizmas "
        ' BETWEEN includes both end dates, and ordering by a_yevmno rather than by date sets the
        ' order in which vouchers appear in the file.
        matraks = matraks & " WHERE (a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox1.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox2.Text), "'", "''") & "')"
        matraks = matraks & " ORDER BY a_yevmno"
        KDT = SQL_TABLO(matraks, "T", False, False, False)
        For x001 = 0 To KDT.Rows.Count - 1
            matraks = ""
            ' One query runs per master row. The a_tur and a_id pair selects that voucher, joining
            ' its type name from maxid, its lines from mizdet, and each line's account from muhpln
            ' under the KUL.tfrm prefix rather than KUL.tper.
            matraks = "SELECT " & KUL.tper & "mizmas.a_tur, " & KUL.tper & "mizmas.a_id, " & KUL.tper & "mizmas.a_kod, " & KUL.tper & "mizmas.a_bno, " & KUL.tper & "mizmas.a_yevmno, "
            matraks = matraks & " " & KUL.tper & "mizmas.a_tarih, " & KUL.tper & "mizmas.a_ack, " & KUL.tper & "maxid.a_adi, " & KUL.tfrm & "muhpln.a_kod AS h_kod, " & KUL.tfrm & "muhpln.a_adi AS h_adi, "
            matraks = matraks & " " & KUL.tper & "mizdet.a_ack AS s_ack, " & KUL.tper & "mizdet.a_borc AS borc, " & KUL.tper & "mizdet.a_alacak AS alacak"
            matraks = matraks & " FROM " & KUL.tper & "mizmas INNER JOIN"
            matraks = matraks & " " & KUL.tper & "maxid ON " & KUL.tper & "mizmas.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN"
            matraks = matraks & " " & KUL.tper & "mizdet ON " & KUL.tper & "mizmas.a_tur = " & KUL.tper & "mizdet.a_tur AND " & KUL.tper & "mizmas.a_id = " & KUL.tper & "mizdet.a_id INNER JOIN"
            matraks = matraks & " " & KUL.tfrm & "muhpln ON " & KUL.tper & "mizdet.a_kod = " & KUL.tfrm & "muhpln.a_id"
            matraks = matraks & " WHERE (" & KUL.tper & "mizmas.a_tur = " & NULN(KDT, x001, "a_tur") & ") AND (" & KUL.tper & "mizmas.a_id = " & NULN(KDT, x001, "a_id") & ")"
            xCDT = SQL_TABLO(matraks, "T", False, False, False)
            ' Because these are inner joins, a voucher with no matching maxid, mizdet or muhpln
            ' row yields zero rows and prints nothing, not even its header.
            For x002 = 0 To xCDT.Rows.Count - 1
                'fişin başı
                If x002 = 0 Then
                ' Only the first detail row prints the date, number, type and general description,
                ' since those master columns repeat on every joined row.
                xSTR = "Tarih : " & TTAR.KTAR(NULA(xCDT, x002, "a_tarih")) & "  Yevmiye No :" & Trim(NULA(xCDT, x002, "a_yevmno")) & "  Yevmiye Tipi : " & Trim(NULA(xCDT, x002, "a_adi")) & "  Genel Açıklama : " & Trim(NULA(xCDT, x002, "a_ack"))
                PrintLine(1, TURK(xSTR, 1))
                xSATIRSAYISI = xSATIRSAYISI + 1
                xSTR = "--------------- --------------------- ----------------------- -------------------------- --------------------- ---------------------"
                PrintLine(1, TURK(xSTR, 1))
                xSATIRSAYISI = xSATIRSAYISI + 1
                End If
                'fişin gövdesi
                xSTR = ""
                PrintLine(1, TURK(xSTR, 1))
                xSATIRSAYISI = xSATIRSAYISI + 1
                xSTR = ""
                PrintLine(1, TURK(xSTR, 1))
                xSATIRSAYISI = xSATIRSAYISI + 1
            Next
        Next
        Finally
        FileClose(1)
        End Try
        ' Shell does not wait here, so the handler returns as soon as the hidden batch file
        ' starts.
        Shell("yaz.bat", AppWinStyle.Hide)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub
    Private Sub muhr_yev_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        ' Both boxes start at today's date, so clicking at once reports a single day.
        TextBox1.Text = TTAR.KTAR(Date.Now.ToShortDateString)
        TextBox2.Text = TextBox1.Text
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        ' Leaving the box replaces its text with what tarih_mi returns, so the report uses that
        ' result rather than the raw typing.
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub
End Class
