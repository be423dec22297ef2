' Fills a report form's date-range boxes from shortcut buttons, refreshes it on a timer that can
' rotate its tabs, and fills drill-down grids and stock lists from SQL queries. The date shortcuts
' and the timer all end by running Button2's handler, so that handler does the actual reload. The
' Tahsilat drill-down runs from a row of XGrid3 through detay_1 into XGrid4, then through detay_2
' into XGrid5. The tediye chain runs from XGrid14 through tediye_detay_1 into XGrid15, then
' tediye_detay_2 into XGrid16. Each first level calls its second level so the lower grid follows
' the newly bound upper rows. Every query is built as a string from the current selections in
' CbMs1, CbMs2, CB_Doviz and the grids.
Imports eyaz
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR
Imports eyaz.eyazdll4.KUL
Imports System.Data
Imports DevExpress.XtraTreeList.Nodes
Partial Public Class Rapor_Grafik
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts TARIH in both range boxes, giving a one-day range, then clicks Button2 so the report
    ''' reloads with it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Ttextbox1.TextBox1.Text = TARIH()
        Ttextbox2.TextBox1.Text = TARIH()
        Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Sets the start to seven days before TARIH and the end to TARIH, then reloads through
    ''' Button2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Day, -7, CDate(TARIH))
        Ttextbox2.TextBox1.Text = TARIH()
        Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' DateAdd by month clamps to the month's last day, so the 31st minus one month lands on the
    ''' last day of the shorter month. The Date result goes into the text box through an implicit
    ''' conversion to text.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Month, -1, CDate(TARIH))
        Ttextbox2.TextBox1.Text = TARIH()
        Button2.PerformClick()
    End Sub
    ''' <summary>
    ''' Sets the start one year before TARIH, the end to TARIH, and reloads through Button2.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Year, -1, CDate(TARIH))
        Ttextbox2.TextBox1.Text = TARIH()
        Button2.PerformClick()
    End Sub
    ''' <summary>
    ''' Each tick first reloads the report. Then, only when CheckBox1 is ticked, it moves to the
    ''' next tab and wraps to the first.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Button2_Click(sender, e)
        Dim tabsayisi As Integer
        Dim secilitabs As Integer
        tabsayisi = 0
        secilitabs = 0
        If CheckBox1.Checked Then

            tabsayisi = TabControl1.TabCount
            tabsayisi -= 1
            ' Uses the selected page's TabIndex as its position. With 3 tabs tabsayisi is 2, so
            ' TabIndex 2 gives 3 > 2 and goes to page 0, while TabIndex 1 goes to page 2.
            secilitabs = TabControl1.SelectedTab.TabIndex

            If secilitabs + 1 > tabsayisi Then
                TabControl1.SelectedTab = TabControl1.TabPages(0)
            Else
                TabControl1.SelectedTab = TabControl1.TabPages(secilitabs + 1)

            End If


        End If

    End Sub



    ''' <summary>
    ''' TNsayi1.L_Deger is taken as seconds and turned into milliseconds, so 5 gives 5000. A Windows
    ''' Forms Timer rejects an Interval below 1, so a value of 0 throws here.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Timer1.Interval = TNsayi1.L_Deger * 1000
        Timer1.Start()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Timer1.Stop()
    End Sub


    ''' <summary>
    ''' Disposing the form closes it and releases its controls; the timer stops with it.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A click on an XGrid3 row rebuilds XGrid4, and through detay_1's call to detay_2, XGrid5 as
    ''' well.
    ''' </summary>
    Private Sub XGrid3_XGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid3.XGrid_Click
        detay_1()
    End Sub

    Private Sub XGrid4_XGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid4.XGrid_Click
        detay_2()
    End Sub

    ''' <summary>
    ''' Sums a_dtut per a_tur for the selected XGrid3 row's date and a_id, limited to the currency
    ''' in CB_Doviz. The CASE labels each a_tur, and a_etur carries the type into detay_2.
    ''' </summary>
    Sub detay_1()
        Dim Sorgu_Str As String = ""
        Dim D_Table As New DataTable
        Dim yertur As String = ""
        Dim subeid As String = ""


        subeid = CbMs1.X_Secilenler("ID")
        ' CbMs2's result is spliced into the IN list as it stands, so it must already be
        ' comma-separated values. For example "5,6" gives IN(27,29,114,108,109,65,5,6), and an
        ' empty result adds nothing.
        yertur = CbMs2.X_Secilenler("ID")
        Sorgu_Str = ""

        Sorgu_Str = "SELECT SUM(a_dtut) AS Tahsilat, a_tur as a_etur, "
        Sorgu_Str += " CASE nakitgc.a_tur WHEN 29 THEN 'Kasa Tahsilat' WHEN 114 THEN 'Kasa Nakit Giriş' WHEN 65 THEN 'KK Banka Tahsilat' WHEN 27 THEN 'Banka Tahsilat' WHEN 77 THEN 'Çek Tahsilat' WHEN 79 THEN 'Senet Tahsilat' END AS a_evrak"
        Sorgu_Str += " FROM " & tper & "nakitgc AS nakitgc"
        Sorgu_Str += " WHERE a_tur IN(27,29,114,65,77,79) AND a_yertur IN(27,29,114,108,109,65" & If(yertur <> "", "," & yertur, "") & ")"
        ' When Fark is below 31, only rows on the selected row's own date count. Otherwise the
        ' window runs from that date D through D plus 30 days, with BETWEEN including both ends.
        If Fark < 31 Then
            Sorgu_Str += " AND (a_tarih = '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "')"
        Else
            Sorgu_Str += " AND (a_tarih BETWEEN '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "' AND '" & TR2UK(DateAdd(DateInterval.Day, 30, Convert.ToDateTime(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")))) & "')"
        End If
        ' An a_id of 0 on the selected row stands for rows with no branch, so it is matched with
        ' IS NULL rather than equality.
        If XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") = 0 Then
            Sorgu_Str += " AND ( a_sube_id IS NULL) "
        Else
            Sorgu_Str += " AND (a_sube_id = " & XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") & ") "
        End If

        ' Val gives 0 for a non-numeric selection, so the filter then becomes a_did=0.
        Sorgu_Str += "       AND (a_did=" & Val(CB_Doviz.SelectedValue) & " )"
        Sorgu_Str += " GROUP BY a_tur"
        D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")
        XGrid4.DataSource = D_Table
        ' Called after rebinding so the third grid uses XGrid4's now-current row instead of a
        ' stale one.
        detay_2()
    End Sub

    ''' <summary>
    ''' Picks one of three breakdowns by the selected XGrid4 row's a_etur. Bank types group by
    ''' a_banka_id, kasa types by a_kasa_id, and the other pair by a_ref_id. If a_etur matches none,
    ''' D_Table stays the new empty table, so XGrid5 is cleared.
    ''' </summary>
    Sub detay_2()
        Dim Sorgu_Str As String = ""
        Dim D_Table As New DataTable
        Dim yertur As String = ""
        Dim subeid As String = ""


        subeid = CbMs1.X_Secilenler("ID")
        yertur = CbMs2.X_Secilenler("ID")
        If XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") = 65 Or XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") = 27 Then
            Sorgu_Str = ""
            Sorgu_Str = "SELECT nakitgc.a_banka_id as a_ref_id, banka.a_adi, SUM(nakitgc.a_dtut) AS Tahsilat"
            Sorgu_Str += " FROM " & tper & "nakitgc AS nakitgc INNER JOIN"
            Sorgu_Str += " " & tfrm & "banka AS banka ON nakitgc.a_banka_id = banka.a_id"
            Sorgu_Str += " WHERE (nakitgc.a_tur = " & XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") & ") AND a_yertur IN(27,29,108,109,65" & If(yertur <> "", "," & yertur, "") & ")"
            If Fark < 31 Then
                Sorgu_Str += " AND (nakitgc.a_tarih = '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "')"
            Else
                Sorgu_Str += " AND (nakitgc.a_tarih BETWEEN '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "' AND '" & TR2UK(DateAdd(DateInterval.Day, 30, Convert.ToDateTime(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")))) & "')"
            End If
            If XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") = 0 Then
                Sorgu_Str += " AND ( nakitgc.a_sube_id IS NULL) "
            Else
                Sorgu_Str += " AND (nakitgc.a_sube_id = " & XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") & ") "
            End If

            Sorgu_Str += "       AND (nakitgc.a_did=" & Val(CB_Doviz.SelectedValue) & " )"
            Sorgu_Str += " GROUP BY nakitgc.a_banka_id, banka.a_adi"
            D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")


        End If

        ' Either 29 or 114 pulls both types together. The kasa table is aliased banka so the
        ' selected columns keep the same names as the bank branch.
        If XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") = 29 Or XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") = 114 Then
            Sorgu_Str = ""
            Sorgu_Str = "SELECT nakitgc.a_kasa_id as a_ref_id, banka.a_adi, SUM(nakitgc.a_dtut) AS Tahsilat"
            Sorgu_Str += " FROM " & tper & "nakitgc AS nakitgc INNER JOIN"
            Sorgu_Str += " " & tfrm & "kasa AS banka ON nakitgc.a_kasa_id = banka.a_id"
            Sorgu_Str += " WHERE (nakitgc.a_tur IN(29,114))  AND a_yertur IN(27,29,114, 108,109,65" & If(yertur <> "", "," & yertur, "") & ")"
            If Fark < 31 Then
                Sorgu_Str += " AND (nakitgc.a_tarih = '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "')"
            Else
                Sorgu_Str += " AND (nakitgc.a_tarih BETWEEN '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "' AND '" & TR2UK(DateAdd(DateInterval.Day, 30, Convert.ToDateTime(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")))) & "')"
            End If
            If XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") = 0 Then
                Sorgu_Str += " AND ( nakitgc.a_sube_id IS NULL) "
            Else
                Sorgu_Str += " AND (nakitgc.a_sube_id = " & XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") & ") "
            End If

            Sorgu_Str += "       AND (nakitgc.a_did=" & Val(CB_Doviz.SelectedValue) & " )"
            Sorgu_Str += " GROUP BY nakitgc.a_kasa_id, banka.a_adi"
            D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")


        End If
        ' Sums a_mebla rather than a_dtut and joins cari on a_ref_id. Unlike the other two
        ' branches, it adds no a_did currency filter.
        If XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") = 77 Or XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") = 79 Then
            Sorgu_Str = ""
            Sorgu_Str = "SELECT nakitgc.a_ref_id, banka.a_adi, SUM(nakitgc.a_mebla) AS Tahsilat"
            Sorgu_Str += " FROM " & tper & "nakitgc AS nakitgc INNER JOIN"
            Sorgu_Str += " " & tfrm & "cari AS banka ON nakitgc.a_ref_id = banka.a_id"
            Sorgu_Str += " WHERE (nakitgc.a_tur = " & XGrid4.X_NULN(XGrid4.Sec_Sat, "a_etur") & ") AND a_yertur IN(27,29,108,109,65" & If(yertur <> "", "," & yertur, "") & ")"
            If Fark < 31 Then
                Sorgu_Str += " AND (nakitgc.a_tarih = '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "')"
            Else
                Sorgu_Str += " AND (nakitgc.a_tarih BETWEEN '" & TR2UK(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")) & "' AND '" & TR2UK(DateAdd(DateInterval.Day, 30, Convert.ToDateTime(XGrid3.X_NULA(XGrid3.Sec_Sat, "a_tarih")))) & "')"
            End If
            If XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") = 0 Then
                Sorgu_Str += " AND ( nakitgc.a_sube_id IS NULL) "
            Else
                Sorgu_Str += " AND (nakitgc.a_sube_id = " & XGrid3.X_NULN(XGrid3.Sec_Sat, "a_id") & ") "
            End If

            Sorgu_Str += " GROUP BY nakitgc.a_ref_id, banka.a_adi"
            D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")


        End If
        XGrid5.DataSource = D_Table
    End Sub


    ''' <summary>
    ''' Builds the a_yertur list fistur from maxid rows with a_deger=1 and a_tur SGFAT or SCFAT,
    ''' then appends fixed codes. With a_id rows 3 and 8 it becomes "3,8,30,115,28,74,32,111,110";
    ''' with no rows it starts at "30". Sums a_dtut per a_tur for XGrid14's selected date and branch
    ''' into XGrid15, then refreshes XGrid16.
    ''' </summary>
    Sub tediye_detay_1()
        Dim Sorgu_Str As String = ""
        Dim D_Table As New DataTable
        Dim subeid As String = ""
        Dim fissayi As Integer = 0
        Dim fistur As String = ""


        subeid = CbMs1.X_Secilenler("ID")

        Sorgu_Str = ""
        Sorgu_Str = "SELECT   a_id,a_adi"
        Sorgu_Str += " FROM " & tper & "maxid"
        Sorgu_Str += " where a_deger=1 and (a_tur='SGFAT' or a_tur='SCFAT')"
        ' Runs through SQL_TABLO, not SQL_TABLO_2005 like the other queries here.
        D_Table = SQL_TABLO(Sorgu_Str)
        For fissayi = 0 To D_Table.Rows.Count - 1
            If fissayi <> 0 Then
                fistur += "," & NULN(D_Table, fissayi, "a_id")
            Else
                ' The first row sets fistur without a leading comma; later rows prepend one.
                fistur = NULN(D_Table, fissayi, "a_id")
            End If
        Next
        ' Adds a comma only when the maxid rows produced something, so the list never starts with
        ' a comma.
        fistur += If(fistur = "", "", ",") & 30
        fistur += "," & 115
        fistur += "," & 28
        fistur += "," & 74
        fistur += "," & 32
        fistur += "," & 111
        fistur += "," & 110

        Sorgu_Str = ""

        Sorgu_Str = "SELECT SUM(a_dtut) AS Tahsilat, a_tur as a_etur, "
        ' The CASE has no WHEN for 115 and no ELSE, so 115 rows get a NULL a_evrak.
        Sorgu_Str += " CASE nakitgc.a_tur WHEN 30 THEN 'Kasa Tediye' WHEN 74 THEN 'KK Bankadan Ödeme' WHEN 28 THEN 'Bankadan Ödeme' END AS a_evrak"
        Sorgu_Str += " FROM " & tper & "nakitgc AS nakitgc"
        Sorgu_Str += " WHERE a_tur IN(28,30,115,74) AND a_yertur IN(" & fistur & ")"
        ' Always filters on the single selected date; Fark plays no part on this side.
        Sorgu_Str += " AND (a_tarih = '" & TR2UK(XGrid14.X_NULA(XGrid14.Sec_Sat, "a_tarih")) & "')"
        If XGrid14.X_NULN(XGrid14.Sec_Sat, "a_id") = 0 Then
            Sorgu_Str += " AND ( a_sube_id IS NULL) "
        Else
            Sorgu_Str += " AND (a_sube_id = " & XGrid14.X_NULN(XGrid14.Sec_Sat, "a_id") & ") "
        End If

        Sorgu_Str += "       AND (a_did=" & Val(CB_Doviz.SelectedValue) & " )"
        Sorgu_Str += " GROUP BY a_tur"
        D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")
        XGrid15.DataSource = D_Table
        tediye_detay_2()
    End Sub

    ''' <summary>
    ''' Rebuilds the same fistur list as tediye_detay_1, then breaks down XGrid15's selected a_etur.
    ''' 28 or 74 group by bank, and 30 or 115 group by kasa. Any other value leaves D_Table empty,
    ''' which clears XGrid16.
    ''' </summary>
    Sub tediye_detay_2()
        Dim Sorgu_Str As String = ""
        Dim D_Table As New DataTable
        Dim subeid As String = ""
        Dim fistur As String = ""
        Dim fissayi As Integer = 0


        subeid = CbMs1.X_Secilenler("ID")

        Sorgu_Str = ""
        Sorgu_Str = "SELECT   a_id,a_adi"
        Sorgu_Str += " FROM " & tper & "maxid"
        Sorgu_Str += " where a_deger=1 and (a_tur='SGFAT' or a_tur='SCFAT')"
        D_Table = SQL_TABLO(Sorgu_Str)
        For fissayi = 0 To D_Table.Rows.Count - 1
            If fissayi <> 0 Then
                fistur += "," & NULN(D_Table, fissayi, "a_id")
            Else
                fistur = NULN(D_Table, fissayi, "a_id")
            End If
        Next
        fistur += If(fistur = "", "", ",") & 30
        fistur += "," & 115
        fistur += "," & 28
        fistur += "," & 74
        fistur += "," & 32
        fistur += "," & 111
        fistur += "," & 110

        If XGrid15.X_NULN(XGrid15.Sec_Sat, "a_etur") = 28 Or XGrid15.X_NULN(XGrid15.Sec_Sat, "a_etur") = 74 Then
            Sorgu_Str = ""
            Sorgu_Str = "SELECT nakitgc.a_banka_id as a_ref_id, banka.a_adi, SUM(nakitgc.a_dtut) AS Tahsilat"
            Sorgu_Str += " FROM " & tper & "nakitgc AS nakitgc INNER JOIN"
            Sorgu_Str += " " & tfrm & "banka AS banka ON nakitgc.a_banka_id = banka.a_id"
            Sorgu_Str += " WHERE (nakitgc.a_tur = " & XGrid15.X_NULN(XGrid15.Sec_Sat, "a_etur") & ") AND a_yertur IN(" & fistur & ")"
            Sorgu_Str += " AND (nakitgc.a_tarih = '" & TR2UK(XGrid14.X_NULA(XGrid14.Sec_Sat, "a_tarih")) & "')"
            Sorgu_Str += "       AND (nakitgc.a_did=" & Val(CB_Doviz.SelectedValue) & " )"
            If XGrid14.X_NULN(XGrid14.Sec_Sat, "a_id") = 0 Then
                Sorgu_Str += " AND ( nakitgc.a_sube_id IS NULL) "
            Else
                Sorgu_Str += " AND (nakitgc.a_sube_id = " & XGrid14.X_NULN(XGrid14.Sec_Sat, "a_id") & ") "
            End If

            Sorgu_Str += " GROUP BY nakitgc.a_banka_id, banka.a_adi"
            D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")


        End If

        If XGrid15.X_NULN(XGrid15.Sec_Sat, "a_etur") = 30 Or XGrid15.X_NULN(XGrid15.Sec_Sat, "a_etur") = 115 Then
            Sorgu_Str = ""
            Sorgu_Str = "SELECT nakitgc.a_kasa_id as a_ref_id, banka.a_adi, SUM(nakitgc.a_dtut) AS Tahsilat"
            Sorgu_Str += " FROM " & tper & "nakitgc AS nakitgc INNER JOIN"
            Sorgu_Str += " " & tfrm & "kasa AS banka ON nakitgc.a_kasa_id = banka.a_id"
            Sorgu_Str += " WHERE (nakitgc.a_tur IN(30,115)) AND a_yertur IN(" & fistur & ")"
            Sorgu_Str += " AND (nakitgc.a_tarih = '" & TR2UK(XGrid14.X_NULA(XGrid14.Sec_Sat, "a_tarih")) & "')"
            Sorgu_Str += "       AND (nakitgc.a_did=" & Val(CB_Doviz.SelectedValue) & " )"
            If XGrid14.X_NULN(XGrid14.Sec_Sat, "a_id") = 0 Then
                Sorgu_Str += " AND ( nakitgc.a_sube_id IS NULL) "
            Else
                Sorgu_Str += " AND (nakitgc.a_sube_id = " & XGrid14.X_NULN(XGrid14.Sec_Sat, "a_id") & ") "
            End If

            Sorgu_Str += " GROUP BY nakitgc.a_kasa_id, banka.a_adi"
            D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")
            D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")
        End If


        XGrid16.DataSource = D_Table
    End Sub

    Private Sub SplitContainer6_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer6.Paint, SplitContainer7.Paint

    End Sub
    ''' <summary>
    ''' Lists stock items that have no confirmed detail row from TbTarih1's date onward. The results
    ''' are limited to the stock types chosen in CBM_StkTur and to items created before that date.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click

        ' Stok Hareketi olmayanlar bulunuyor 
        Dim Sorgu_Str As String = ""
        Dim D_Table As New DataTable
        Dim yertur As String = ""
        Dim subeid As String = ""

        subeid = CbMs1.X_Secilenler("ID")
        yertur = CbMs2.X_Secilenler("ID")

        Sorgu_Str = "SELECT     STOK.a_id, STOK.a_kod, STOK.a_adi, STOK.a_barkod, STOK.a_giren, STOK.a_cikan, STOK.a_kalan,"
        Sorgu_Str += " STOK.a_grup1, STOK.a_grup2, STOK.a_grup3, STOK.a_grup4, STOK.a_grup5, STOK.a_grup6,"
        Sorgu_Str += " STOK.a_afiyat, STOK.a_sfiyat, STOK.a_ofiyat1, STOK.a_ofiyat2, STOK.a_ofiyat3, STOK.a_ofiyat4, STOK.a_ofiyat5,"
        Sorgu_Str += " STOK.a_ofiyat6, STOK.a_mailkgilkc, STOK.a_masongilkc, STOK.a_mayuragort, STOK.a_mauretim, STOK.a_maagort"
        Sorgu_Str += " FROM  " & tfrm & "stok AS STOK LEFT OUTER JOIN"
        Sorgu_Str += " (SELECT DET.a_stok_id"
        ' The RIGHT OUTER JOIN keeps detail rows whose branch has no sube match, and those rows
        ' have a NULL SUBE.a_id.
        Sorgu_Str += " FROM " & tfrm & "sube AS SUBE RIGHT OUTER JOIN"
        Sorgu_Str += " " & tper & "stkcdet AS DET ON SUBE.a_id = DET.a_sube_id"
        Sorgu_Str += " WHERE (DET.a_kesin = 1) "
        Sorgu_Str += " AND (DET.a_tarih >= '" & TbTarih1.TarihUk & "') "
        If yertur <> "" Then Sorgu_Str += " AND (DET.a_fattur IN (" & yertur & ")) "

        If subeid <> "" Then
            Sorgu_Str += " AND (SUBE.a_id IN (" & subeid & ") "
            ' When the selected list contains the ID 0, detail rows with no matching branch
            ' are taken in as well.
            If Sube_Sifir_Secili(subeid) Then
                Sorgu_Str += " OR SUBE.a_id IS NULL )  "
            Else
                Sorgu_Str += " )"
            End If
        End If


        Sorgu_Str += " GROUP BY DET.a_stok_id) AS SAT ON STOK.a_id = SAT.a_stok_id"
        Sorgu_Str += " WHERE(SAT.a_stok_id Is NULL)"
        ' CBM_StkTur's "AD" values are inserted as the IN list directly, so they must already be
        ' in a form the SQL accepts.
        Sorgu_Str += " AND STOK.a_tur IN(" & CBM_StkTur.X_Secilenler("AD") & ")"
        Sorgu_Str += " AND STOK.a_cdate < '" & TbTarih1.TarihUk & "'"
        D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")
        XGrid8.DataSource = D_Table
    End Sub

    ''' <summary>
    ''' Ranks stock items of reftip S or T by total confirmed quantity sold after TbTarih2's date.
    ''' It shows the top 100 with quantity and amount totals.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' En çok sattan ürünler
        Dim Sorgu_Str As String = ""
        Dim D_Table As New DataTable
        Dim yertur As String = ""
        Dim subeid As String = ""


        subeid = CbMs1.X_Secilenler("ID")
        yertur = CbMs2.X_Secilenler("ID")

        Sorgu_Str = "SELECT   TOP (100) det.a_stok_id, stok.a_kod, stok.a_adi, stok.a_barkod, SUM(det.a_mik) AS x_miktop, SUM(det.a_tutar) AS x_tuttop, "
        Sorgu_Str += " stok.a_giren, stok.a_cikan, stok.a_kalan, stok.a_grup1, stok.a_grup2, stok.a_grup3, stok.a_grup4, stok.a_grup5, stok.a_grup6"
        Sorgu_Str += " FROM "
        Sorgu_Str += " " & tper & "stkcdet AS det INNER JOIN"
        ' The LEFT OUTER JOIN to sube keeps detail rows with no branch. The IS NULL case below
        ' relies on this.
        Sorgu_Str += " " & tfrm & "stok AS stok ON det.a_stok_id = stok.a_id LEFT OUTER JOIN"
        Sorgu_Str += " " & tfrm & "sube AS SUBE ON det.a_sube_id = SUBE.a_id"
        Sorgu_Str += " WHERE     "
        Sorgu_Str += " (det.a_kesin = 1)"
        Sorgu_Str += " AND (stok.a_reftip IN ('S','T'))"
        ' Strictly after the date, so the boundary day itself is excluded, unlike the >= in
        ' SimpleButton3.
        Sorgu_Str += " AND (det.a_tarih > '" & TbTarih2.TarihUk & "') "

        If yertur <> "" Then Sorgu_Str += " AND (det.a_fattur IN (" & yertur & ")) "

        If subeid <> "" Then
            Sorgu_Str += " AND (SUBE.a_id IN (" & subeid & ") "
            If Sube_Sifir_Secili(subeid) Then
                Sorgu_Str += " OR SUBE.a_id IS NULL )  "
            Else
                Sorgu_Str += " )"
            End If
        End If


        ' Every non-aggregated selected column must be in the GROUP BY. The stok columns come from
        ' the same item, so they still give one row per a_stok_id.
        Sorgu_Str += " GROUP BY det.a_stok_id, stok.a_kod, stok.a_adi, stok.a_barkod, stok.a_giren, stok.a_cikan, stok.a_kalan,"
        Sorgu_Str += " stok.a_grup1, stok.a_grup2, stok.a_grup3, stok.a_grup4, stok.a_grup5, stok.a_grup6"
        ' TOP (100) is applied after this ordering. Items tied at the hundredth place may be cut
        ' in any order.
        Sorgu_Str += " ORDER BY x_miktop DESC"

        D_Table = SQL_TABLO_2005(B_SQL, Sorgu_Str, "A")
        XGrid13.DataSource = D_Table

    End Sub
End Class
