' Takes the accounts of one company that have a nonzero balance and writes them as two vouchers.
' The first is a closing voucher in the old company's tables, and the second is an opening voucher
' in the new company's tables. Load fills both combo boxes with fixed-width rows and sets the two
' date boxes to the first and last day of the current year. Button1 reads the chosen ids back from
' those rows and builds table prefixes in the public fields. For each voucher it then writes a
' header with zero totals, adds one detail line per account, and copies the summed detail amounts
' back into the header. Detail lines reuse the header's D and F values, so each header must be
' inserted before its details.
Imports eyaz.eyazdll4

Public Class MUH_KAPAFIS
    ''' <summary>
    ''' After Button1 runs, EF and YF hold prefixes such as "tbl_007_" and EFd and YFd hold the same
    ''' prefix with "01_" appended; the vouchers go to the EFd and YFd tables, while balances are
    ''' read from EF.
    ''' </summary>
    Public EF As String = ""
    Public YF As String = ""
    Public EFd As String = ""
    Public YFd As String = ""
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub MUH_KAPAFIS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub MUH_KAPAFIS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim T As New DataTable
        Dim s As String = ""
        Dim Z As Long = 0
        Dim D As String = ""
        Dim A As String = ""
        Dim K As String = ""

        s = ""
        s = "SELECT a_kod, a_adi, a_id"
        s = s + " FROM tbl_firma"
        T = SQL_TABLO(s, "firma", False, False, False)

        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        For Z = 0 To T.Rows.Count - 1
            D = NULA(T, Z, "a_kod")
            A = NULA(T, Z, "a_adi")
            K = NULA(T, Z, "a_id")
            ' The code and name take 10 and 80 characters, so the id starts at character 91;
            ' Button1 reads it back with Mid(text, 91, 10) and depends on these exact widths.
            D = Yasla(D, 10, "SOL")
            A = Yasla(A, 80, "SOL")
            K = Yasla(K, 10, "SOL")
            ComboBox1.Items.Add(D + A + K)
            ComboBox2.Items.Add(D + A + K)
        Next Z

        ' Dates are built as dd.MM.yyyy strings; the closing voucher uses the second box and the
        ' opening voucher the first.
        Ttextbox1.TextBox1.Text = "01.01." + CStr(TTAR.SENE(TTAR.TARIH))
        Ttextbox2.TextBox1.Text = "31.12." + CStr(TTAR.SENE(TTAR.TARIH))

        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim s As String = ""
        Dim T As New DataTable
        Dim Z As Long = 0
        Dim D As Long = 0
        Dim F As Long = 0

        ' An empty or typed-over combo text yields an empty id here, which the checks below
        ' reject.
        EF = Trim(Mid(ComboBox1.Text, 91, 10))
        YF = Trim(Mid(ComboBox2.Text, 91, 10))
        If EF = "" Then
            SORU("Uyarı", "Kapanış Fişi Oluşturulacak Eski Firma Seçilmemiş.", "T")
            ComboBox1.Focus()
            Exit Sub
        End If

        If YF = "" Then
            SORU("Uyarı", "Açılış Fişi Oluşturulacak Yeni Firma Seçilmemiş.", "T")
            ComboBox2.Focus()
            Exit Sub
        End If

        ' The ids are compared before padding, so "7" and "007" would not be caught as the same
        ' company.
        If YF = EF Then
            SORU("Uyarı", "Firmanın kendi üzerine Açılış/Kapanış Fişi yapılamaz.", "T")
            ComboBox1.Focus()
            Exit Sub
        End If

        ' Ids shorter than 3 characters are zero-padded on the left, e.g. "7" becomes "007",
        ' giving EF "tbl_007_" and EFd "tbl_007_01_"; longer ids are left unchanged.
        If EF.Length < 3 Then
            EF = New String("0"c, 3 - EF.Length) & EF
        End If

        If YF.Length < 3 Then
            YF = New String("0"c, 3 - YF.Length) & YF
        End If

        EF = "tbl_" + EF + "_"
        YF = "tbl_" + YF + "_"

        EFd = EF + "01_"
        YFd = YF + "01_"

        ' The button stays disabled for the whole run so a second click cannot write duplicate
        ' vouchers.
        Button1.Enabled = False
        FARE(Me, 1)
        s = ""
        ' Only rows with a_tur 'T' and a nonzero a_bakiye are carried. Ordering by a_kod makes the
        ' a_sira numbers follow code order.
        s = "SELECT a_id, a_kod, a_adi, a_tur, a_bakiye, a_bakiyetur"
        s = s + " FROM " + EF + "muhpln"
        s = s + " WHERE (a_bakiye <> 0) AND (a_tur = N'T')"
        s = s + " ORDER BY a_kod"
        T = SQL_TABLO(s, "T", False, False, False)

        ' D is the a_tur written on the closing header and every line. F is the id returned by
        ' TSAY.donemMAX_FIS_MUH for that type in the EFd tables, and it also fills a_kod and
        ' a_bno.
        D = 45
        F = TSAY.donemMAX_FIS_MUH(B_SQL, D, 1, EFd)

        s = ""
        ' The header starts with a_borc and a_alacak at 0; the real totals are set by the update
        ' after the detail lines are written.
        s = "INSERT INTO " + EFd + "muhmas"
        s = s + " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        s = s + " Select "
        s = s + " " + CStr(D) + " as a_tur,"
        s = s + " " + CStr(F) + " as a_id,"
        s = s + " N'" + CStr(F) + "' as a_kod,"
        s = s + " N'" + CStr(F) + "' as a_bno,"
        s = s + " N'Kapanış Fişi' as a_ack,"
        s = s + " N'" + TTAR.TR2UK(Ttextbox2.TextBox1.Text).Replace("'", "''") + "' as a_tarih,"
        s = s + " " + CStr(0) + " as a_yevmno,"
        s = s + " " + CStr(0) + " as a_borc,"
        s = s + " " + CStr(0) + " as a_alacak,"
        s = s + " " + KUL.KOD + " as a_cuser,"
        s = s + " N'" + TTAR.TR2UK(Date.Now.ToShortDateString) + "' as a_cdate,"
        s = s + " N'" + Date.Now.ToShortTimeString + "' as a_ctime,"
        s = s + " " + KUL.KOD + " as a_muser,"
        s = s + " N'" + TTAR.TR2UK(Date.Now.ToShortDateString) + "' as a_mdate,"
        s = s + " N'" + Date.Now.ToShortTimeString + "' as a_mtime,"

        s = s + " 0 as a_bloke,"
        s = s + " 0 as a_kesin;"

        ' If the header insert fails, nothing has been written yet, so the button is re-enabled
        ' and the run stops.
        If SQL_KOS(s, True) = False Then
            FARE(Me, 0)
            Button1.Enabled = True
            Exit Sub
        End If

        For Z = 0 To T.Rows.Count - 1
            s = ""
            s = "INSERT INTO " + EFd + "muhdet"
            s = s + " (a_tur, a_id, a_sira, a_tarih, a_kod, a_ack, a_borc, a_alacak, a_bloke, a_kesin) "
            s = s + " Select "
            s = s + " " + CStr(D) + " as a_tur,"
            s = s + " " + CStr(F) + " as a_id,"
            ' a_sira counts from 1 in the order of the query above.
            s = s + " " + CStr(Z + 1) + " as a_sira,"
            s = s + " N'" + TTAR.TR2UK(Ttextbox2.TextBox1.Text).Replace("'", "''") + "' as a_tarih,"
            ' The detail's a_kod holds the account row's a_id, not its a_kod.
            s = s + "  " + CStr(NULN(T, Z, "a_id")) + " as a_kod,"
            s = s + " N'Kapanış Kaydı' as a_ack,"
            ' The closing line puts the balance on the opposite side. A balance of 1500 with
            ' a_bakiyetur "B" goes to a_alacak, and any other flag puts it in a_borc. The opening
            ' voucher does the reverse.
            If NULA(T, Z, "a_bakiyetur") = "B" Then

                s = s + " " + CStr(0) + " as a_borc,"
                s = s + " " + CStr(kurus(NULD(T, Z, "a_bakiye"), 2)) + " as a_alacak,"
            Else
                s = s + " " + CStr(kurus(NULD(T, Z, "a_bakiye"), 2)) + " as a_borc,"
                s = s + " " + CStr(0) + " as a_alacak,"
            End If
            s = s + " 0 as a_bloke,"
            s = s + " 0 as a_kesin;"

            ' The result is ignored, so a failed line does not stop the loop. The header totals
            ' below only cover the lines actually inserted.
            SQL_KOS(s, True)
        Next Z

        ' The totals are summed from the stored lines of this voucher, matched on both a_tur and
        ' a_id.
        s = ""
        s = "SELECT SUM(a_borc) AS TBORC, SUM(a_alacak) AS TALACAK"
        s = s + " FROM " + EFd + "muhdet"
        s = s + " WHERE (a_tur = " + CStr(D) + ") AND (a_id = " + CStr(F) + ")"
        T = SQL_TABLO(s, "T", False, False, False)


        s = ""
        s = "Update " + EFd + "muhmas"
        s = s + " SET "
        s = s + " a_borc = " + CStr(kurus(NULD(T, 0, "TBORC"), 2)) + ", "
        s = s + " a_alacak = " + CStr(kurus(NULD(T, 0, "TALACAK"), 2)) + " "
        s = s + " WHERE a_tur = " + CStr(D) + " AND a_id = " + CStr(F) + ""
        SQL_KOS(s, False)

        ' T was replaced by the sum query, so the balances are read again, still from the old
        ' company's EF tables; the opening voucher mirrors the closing one.
        s = ""
        s = "SELECT a_id, a_kod, a_adi, a_tur, a_bakiye, a_bakiyetur"
        s = s + " FROM " + EF + "muhpln"
        s = s + " WHERE (a_bakiye <> 0) AND (a_tur = N'T')"
        s = s + " ORDER BY a_kod"
        T = SQL_TABLO(s, "T", False, False, False)

        ' The opening voucher gets its own type D and a new id F taken from the YFd tables,
        ' independent of the closing voucher's id.
        D = 48
        F = TSAY.donemMAX_FIS_MUH(B_SQL, D, 1, YFd)

        s = ""
        s = "INSERT INTO " + YFd + "muhmas"
        s = s + " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        s = s + " Select "
        s = s + " " + CStr(D) + " as a_tur,"
        s = s + " " + CStr(F) + " as a_id,"
        s = s + " N'" + CStr(F) + "' as a_kod,"
        s = s + " N'" + CStr(F) + "' as a_bno,"
        s = s + " N'Açılış Fişi' as a_ack,"
        s = s + " N'" + TTAR.TR2UK(Ttextbox1.TextBox1.Text).Replace("'", "''") + "' as a_tarih,"
        s = s + " " + CStr(0) + " as a_yevmno,"
        s = s + " " + CStr(0) + " as a_borc,"
        s = s + " " + CStr(0) + " as a_alacak,"
        s = s + " " + KUL.KOD + " as a_cuser,"
        s = s + " N'" + TTAR.TR2UK(Date.Now.ToShortDateString) + "' as a_cdate,"
        s = s + " N'" + Date.Now.ToShortTimeString + "' as a_ctime,"
        s = s + " " + KUL.KOD + " as a_muser,"
        s = s + " N'" + TTAR.TR2UK(Date.Now.ToShortDateString) + "' as a_mdate,"
        s = s + " N'" + Date.Now.ToShortTimeString + "' as a_mtime,"

        s = s + " 0 as a_bloke,"
        s = s + " 0 as a_kesin;"

        ' The closing voucher is written by now, so the button stays off.
        If SQL_KOS(s, True) = False Then
            FARE(Me, 0)
            Exit Sub
        End If

        ' Same line layout as the closing loop, dated with the first date box.
        For Z = 0 To T.Rows.Count - 1
            s = ""
            s = "INSERT INTO " + YFd + "muhdet"
            s = s + " (a_tur, a_id, a_sira, a_tarih, a_kod, a_ack, a_borc, a_alacak, a_bloke, a_kesin) "
            s = s + " Select "
            s = s + " " + CStr(D) + " as a_tur,"
            s = s + " " + CStr(F) + " as a_id,"
            s = s + " " + CStr(Z + 1) + " as a_sira,"
            s = s + " N'" + TTAR.TR2UK(Ttextbox1.TextBox1.Text).Replace("'", "''") + "' as a_tarih,"
            s = s + "  " + CStr(NULN(T, Z, "a_id")) + " as a_kod,"
            s = s + " N'Açılış Kaydı' as a_ack,"
            ' Here a "B" balance goes to a_borc and any other flag to a_alacak, restoring each
            ' account's side in the new company.
            If NULA(T, Z, "a_bakiyetur") = "B" Then

                s = s + " " + CStr(kurus(NULD(T, Z, "a_bakiye"), 2)) + " as a_borc,"
                s = s + " " + CStr(0) + " as a_alacak,"
            Else
                s = s + " " + CStr(0) + " as a_borc,"
                s = s + " " + CStr(kurus(NULD(T, Z, "a_bakiye"), 2)) + " as a_alacak,"
            End If
            s = s + " 0 as a_bloke,"
            s = s + " 0 as a_kesin;"

            SQL_KOS(s, True)
        Next Z

        s = ""
        s = "SELECT SUM(a_borc) AS TBORC, SUM(a_alacak) AS TALACAK"
        s = s + " FROM " + YFd + "muhdet"
        s = s + " WHERE (a_tur = " + CStr(D) + ") AND (a_id = " + CStr(F) + ")"
        T = SQL_TABLO(s, "T", False, False, False)


        ' The opening header receives the summed detail totals, matching the closing update above.
        s = ""
        s = "Update " + YFd + "muhmas"
        s = s + " SET "
        s = s + " a_borc = " + CStr(kurus(NULD(T, 0, "TBORC"), 2)) + ", "
        s = s + " a_alacak = " + CStr(kurus(NULD(T, 0, "TALACAK"), 2)) + " "
        s = s + " WHERE a_tur = " + CStr(D) + " AND a_id = " + CStr(F) + ""
        SQL_KOS(s, False)

        SORU("Bilgi", "Eski firma kapanış, yeni firma açılış kayıtları oluşturuldu", "T")

        Ttextbox1.Focus()

        FARE(Me, 0)
    End Sub
End Class
