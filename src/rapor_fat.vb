' Builds SQL text for a set of document listing reports from the form's filter controls, runs it
' through SQL_TABLO and opens the result in a new FR_Goster window parented to genel.F_ANA.
' Button1_Click picks the report by comparing ComboBox4.Text with Sozlukde_Bul results. Seven
' choices run their own query and exit. The four plain list choices only set a type code and sign,
' and the first checked radio button then picks one of four query shapes. The two Kdv choices are
' handed to Rapor_Al_Kdv_Matrah and Rapor_Sat_Kdv_Matrah, which run one extra grouped query per
' header row to fill rate columns. No fields are shared: every input is read from controls at
' click time (date boxes, the cari code range, the cari id in TextBox1.Tag, the CbM_Sube selection
' and the ComboBox1 sort text).
Imports eyaz.eyazdll4

''' <summary>
''' The form keeps no fields of its own. A changed filter takes effect on the next Button1 click
''' without any refresh step, because each report reads the controls directly when it runs.
''' </summary>
Public Class rapor_fat

    ''' <summary>
    ''' Doubles every single quote so user text can sit inside an N'...' literal without closing it
    ''' early. For example a'b becomes a''b, which the database reads back as a'b.
    ''' </summary>
    Private Function SqlMetin(ByVal deger As String) As String
        Return Replace(deger, "'", "''")
    End Function

    ''' <summary>
    ''' Disposing the form closes it. FR_Goster windows opened from here have genel.F_ANA as their
    ''' MdiParent rather than this form.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills both combo boxes, the branch selector and the default date range. The item texts added
    ''' here must match the Sozlukde_Bul calls in Button1_Click and ComboBox4_SelectedIndexChanged,
    ''' because reports are chosen by comparing ComboBox4.Text against those same calls with the
    ''' same L_LISAN.
    ''' </summary>
    Private Sub rapor_fat_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Eleven report choices. Dispatch goes by text, not by position, so their order only
        ' decides which one is the default below.
        ComboBox4.Items.Clear()

        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Alış Faturaları", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Alış İrsaliyeleri", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Satış Faturaları", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Satış İrsaliyeleri", eyaz.eyazdll4.L_LISAN))


        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Faturalanmamış İrsaliyeler", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Faturalandırılmış Satış İrsaliyeleri", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Müstahsil Dökümü", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Gider Makbuzu Dökümü", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Alış Fatura Toplamları Stok Gruplu", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Alış Faturaları Kdv Matrahları", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Satış Faturaları Kdv Matrahları", eyaz.eyazdll4.L_LISAN))
        ' Setting the index raises SelectedIndexChanged, so GroupBox1 is already enabled or
        ' disabled for the default choice when the form appears.
        ComboBox4.SelectedIndex = 0
        'SıralamaComboBox
        ComboBox1.Items.Clear()
        ' Sort choices. Each text has a matching Case in the Select Case blocks of Button1_Click
        ' that turns it into an ORDER BY clause. An item added here without a Case there falls to
        ' Case Else and leaves those reports unsorted.
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Tarih", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("BelgeNo", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("CariKod", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Tarih + BelgeNo + CariKod", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Tarih + CariKod + BelgeNo", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("BelgeNo + Tarih + CariKod", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("BelgeNo + CariKod + Tarih", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("CariKod + Tarih + BelgeNo", eyaz.eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("CariKod + BelgeNo + Tarih", eyaz.eyazdll4.L_LISAN))
        ComboBox1.SelectedIndex = 0

        ' Fills CbM_Sube for the current user. Its X_Secilenler("ID") text is pasted into IN(...)
        ' by every report path except the two Kdv reports.
        genel.CbM_Sube_Doldur(CbM_Sube, Val(eyaz.eyazdll4.KUL.KOD), True, CB_IS_SUBE, True)
        ' The default range is the whole current year, written as day.month.year text. The Kdv
        ' reports read TarihUk from these boxes, while the other paths pass this raw text through
        ' TTAR.TR2UK and also echo it unchanged as constant columns.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year

        ' HL_LISTE1 supplies the upper end of the cari code range through T_Kod (and T_TKodu in
        ' one path), with TextBox1 as the lower end.
        Me.HL_LISTE1.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Cari Kodu", eyaz.eyazdll4.L_LISAN)
        Me.HL_LISTE1.T_BASLIK.Tag = "CARI_Y"
        ' Enter in HL_LISTE1 is pointed at Button1, the same button TextBox1's Enter key moves
        ' focus to.
        Me.HL_LISTE1.T_ENT_GIT = Me.Button1



        Me.Location = New System.Drawing.Point(0, 0)
        ' Lisan_Yukle runs last, after all combo items and labels have been set.
        Lisan_Yukle("T-SET", Me)
    End Sub


    ''' <summary>
    ''' Lists every stkhmas header whose maxid id is in the fixed list below and whose date falls in
    ''' the range, then fills ten zero-valued rate columns on each row from a grouped query over
    ''' that header's detail lines. Both copies of the table go to r_alkdvmat.frx. It ignores the
    ''' branch selector, the radio buttons and the sort combo; rows are ordered by a_tarih.
    ''' </summary>
    Sub Rapor_Al_Kdv_Matrah()
        Dim sqlc As String = ""
        Dim veri_H As New DataTable
        Dim veri As New DataTable
        Dim DataTable As New DataTable

        Dim i As Int64 = 0
        Dim K As Int64 = 0

        Dim X As Int64

        ' The 0.00 literals create decimal columns on every row for the loop below to overwrite.
        ' a_aratoplam is the header total less its a_kdvtop; for example, a_tuttop 118 with
        ' a_kdvtop 18 gives 100.
        sqlc = "SELECT " & _
           " maxid.a_adi, " & _
           " stkhmas.a_tur, " & _
           " stkhmas.a_id, " & _
           " stkhmas.a_kod, " & _
           " stkhmas.a_bno, " & _
           " stkhmas.a_tarih, " & _
           " stkhmas.a_ack, " & _
           " cari.a_kod AS C_Kod, " & _
           " cari.a_adi AS C_Adi, " & _
           " maxid.a_tur AS E_Tur, " & _
           " stkhmas.a_isktop, " & _
           " stkhmas.a_kdvtop, " & _
           " stkhmas.a_otvtop, " & _
           " stkhmas.a_tuttop, " & _
           " stkhmas.a_kdvtevora, " & _
           " stkhmas.a_kdvtevtut, " & _
           " stkhmas.a_tuttop - stkhmas.a_kdvtop AS a_aratoplam, " & _
           " 0.00 AS a_0_Matrah, " & _
           " 0.00 AS a_0_Tutar, " & _
           " 0.00 AS a_1_Matrah, " & _
           " 0.00 AS a_1_Tutar, " & _
           " 0.00 AS a_8_Matrah, " & _
           " 0.00 AS a_8_Tutar, " & _
           " 0.00 AS a_18_Matrah, " & _
           " 0.00 AS a_18_Tutar, " & _
           " 0.00 AS a_Diger_Matrah, " & _
           " 0.00 AS a_Diger_Tutar"

        ' stkhmas and maxid take the KUL.tper prefix and cari takes KUL.tfrm. The AS aliases keep
        ' the rest of the query free of prefixes.
        sqlc = sqlc & " FROM " & _
           " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN" & _
           " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id INNER JOIN" & _
           " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id"

        ' Only headers whose maxid id is one of these values are listed. The list in
        ' Rapor_Sat_Kdv_Matrah shares no value with this one.
        sqlc = sqlc & " WHERE  (maxid.a_id IN(17,18,19,21,22,54,71,87,88,12,13)) "

        ' Dates come from TarihUk of the two date boxes rather than from their raw text. BETWEEN
        ' includes both end values.
        sqlc = sqlc & "AND (stkhmas.a_tarih BETWEEN N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')"
        ' The cari code range is added only when both ends are non-empty. If either end is blank,
        ' no cari condition is applied at all.
        If TextBox1.Text <> "" And HL_LISTE1.T_Kod.Text <> "" Then
            sqlc = sqlc + " AND  (cari.a_kod BETWEEN N'" & SqlMetin(TextBox1.Text) & "' AND N'" & SqlMetin(HL_LISTE1.T_Kod.Text) & "') "
        End If
        sqlc = sqlc + " ORDER BY stkhmas.a_tarih"
        ' veri_H drives the loop below. Its a_tur and a_id values identify each header for the
        ' per-row detail query.
        veri_H = SQL_TABLO(sqlc, "VERI", True, True, True)


        ' The same query text runs a second time into DataTable. The loop writes identical values
        ' into row i of both tables, so row i of each must describe the same header. That holds
        ' only while both runs return the same rows in the same order.
        DataTable = SQL_TABLO(sqlc, "VERI", True, True, True)

        Dim frm As FR_Goster

        ' One grouped query runs per header row. For example, 50 listed headers cost 52 queries in
        ' total, counting the two header runs.
        For i = 0 To veri_H.Rows.Count - 1

            ' Groups the header's detail lines by a_kdv, giving one row per distinct a_kdv with
            ' summed a_kdvtut, a_tutar and net a_tutar - a_kdvtut. Lines are matched on
            ' a_fattur/a_fatid equal to the header's a_tur/a_id. Lines with a non-null a_refsira
            ' are left out.
            sqlc = "SELECT     a_kdv, SUM(a_kdvtut) AS a_kdvtut, SUM(a_tutar) AS a_tutar, SUM(a_tutar - a_kdvtut) AS a_aratoplam"
            sqlc = sqlc + " FROM " & KUL.tper & "stkhdet"
            ' The header keys are numbers taken with NULN, so they are concatenated without
            ' quotes.
            sqlc = sqlc + " WHERE (a_fattur = " & NULN(veri_H, i, "a_tur") & ") AND (a_fatid = " & NULN(veri_H, i, "a_id") & ")"
            sqlc = sqlc + " AND (a_refsira IS NULL)"
            sqlc = sqlc + " GROUP BY a_kdv"
            sqlc = sqlc + " ORDER BY a_kdv"


            veri = SQL_TABLO(sqlc, "VERI", True, True, True)
            ' An invoice with no matching detail lines returns no rows here, and all ten of its
            ' rate columns stay at 0.00.
            For K = 0 To veri.Rows.Count - 1
                X = NULN(veri, K, "a_kdv")
                ' Because of the GROUP BY, each of the values 0, 1, 8 and 18 appears at most once
                ' per header, so plain assignment to its pair of columns is enough.
                Select Case X
                    Case 0
                        veri_H.Rows(i).Item("a_0_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_0_Tutar") = NULD(veri, K, "a_kdvtut")

                        DataTable.Rows(i).Item("a_0_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_0_Tutar") = NULD(veri, K, "a_kdvtut")

                    Case 1
                        veri_H.Rows(i).Item("a_1_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_1_Tutar") = NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_1_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_1_Tutar") = NULD(veri, K, "a_kdvtut")

                    Case 8
                        veri_H.Rows(i).Item("a_8_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_8_Tutar") = NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_8_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_8_Tutar") = NULD(veri, K, "a_kdvtut")


                    Case 18
                        veri_H.Rows(i).Item("a_18_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_18_Tutar") = NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_18_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_18_Tutar") = NULD(veri, K, "a_kdvtut")


                    ' Any other a_kdv value lands in the Diger columns, which can receive several
                    ' grouped rows and therefore add to what is already there. Example: lines at
                    ' a_kdv 5 (a_tutar 105, a_kdvtut 5) and a_kdv 10 (a_tutar 110, a_kdvtut 10)
                    ' give a_Diger_Matrah 100 + 100 = 200 and a_Diger_Tutar 5 + 10 = 15. Each
                    ' table adds to its own earlier value.
                    Case Else
                        veri_H.Rows(i).Item("a_Diger_Matrah") = NULD(veri_H, i, "a_Diger_Matrah") + NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_Diger_Tutar") = NULD(veri_H, i, "a_Diger_Tutar") + NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_Diger_Matrah") = NULD(DataTable, i, "a_Diger_Matrah") + NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_Diger_Tutar") = NULD(DataTable, i, "a_Diger_Tutar") + NULD(veri, K, "a_kdvtut")
                End Select
            Next

        Next

        ' R_TUR "DATA1" is used together with both R_VERI and R_VERI1. The single-table reports in
        ' Button1_Click use "DATA" and set only R_VERI.
        frm = New FR_Goster
        frm.R_TUR = "DATA1"
        frm.R_DOSYA = "r_alkdvmat.frx"
        frm.R_VERI = veri_H
        frm.R_VERI1 = DataTable
        frm.R_SQL = ""
        frm.MdiParent = genel.F_ANA
        frm.Show()

        ' FARE is called with 0 once the report window is open, and focus returns to the lower
        ' cari code box for another run.
        eyaz.eyazdll4.FARE(Me, 0)
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same two-pass process as Rapor_Al_Kdv_Matrah, differing only in the maxid id list and in
    ''' showing r_sakdvmat.frx. Any change to the rate columns, the detail query or the Case values
    ''' has to be made in both methods for the two reports to stay alike.
    ''' </summary>
    Sub Rapor_Sat_Kdv_Matrah()
        Dim sqlc As String = ""
        Dim veri_H As New DataTable
        Dim veri As New DataTable
        Dim DataTable As New DataTable

        Dim i As Int64 = 0
        Dim K As Int64 = 0
        Dim X As Int64

        sqlc = "SELECT " & _
           " maxid.a_adi, " & _
           " stkhmas.a_tur, " & _
           " stkhmas.a_id, " & _
           " stkhmas.a_kod, " & _
           " stkhmas.a_bno, " & _
           " stkhmas.a_tarih, " & _
           " stkhmas.a_ack, " & _
           " cari.a_kod AS C_Kod, " & _
           " cari.a_adi AS C_Adi, " & _
           " maxid.a_tur AS E_Tur, " & _
           " stkhmas.a_isktop, " & _
           " stkhmas.a_kdvtop, " & _
           " stkhmas.a_otvtop, " & _
           " stkhmas.a_tuttop, " & _
           " stkhmas.a_kdvtevora, " & _
           " stkhmas.a_kdvtevtut, " & _
           " stkhmas.a_tuttop - stkhmas.a_kdvtop AS a_aratoplam, " & _
           " 0.00 AS a_0_Matrah, " & _
           " 0.00 AS a_0_Tutar, " & _
           " 0.00 AS a_1_Matrah, " & _
           " 0.00 AS a_1_Tutar, " & _
           " 0.00 AS a_8_Matrah, " & _
           " 0.00 AS a_8_Tutar, " & _
           " 0.00 AS a_18_Matrah, " & _
           " 0.00 AS a_18_Tutar, " & _
           " 0.00 AS a_Diger_Matrah, " & _
           " 0.00 AS a_Diger_Tutar"

        sqlc = sqlc & " FROM " & _
           " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN" & _
           " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id INNER JOIN" & _
           " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id"

        ' This id list shares no value with the one in Rapor_Al_Kdv_Matrah, so a header can appear
        ' in only one of the two reports.
        sqlc = sqlc & " WHERE  (maxid.a_id IN(10,11,14,15,16,20,70,75)) "

        sqlc = sqlc & "AND (stkhmas.a_tarih BETWEEN N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')"
        If TextBox1.Text <> "" And HL_LISTE1.T_Kod.Text <> "" Then
            sqlc = sqlc + " AND  (cari.a_kod BETWEEN N'" & SqlMetin(TextBox1.Text) & "' AND N'" & SqlMetin(HL_LISTE1.T_Kod.Text) & "') "
        End If
        sqlc = sqlc + " ORDER BY stkhmas.a_tarih"
        ' Header rows for the loop. The branch selector is not applied, just as in the other Kdv
        ' method.
        veri_H = SQL_TABLO(sqlc, "VERI", True, True, True)


        ' Second, parallel copy written by index i inside the loop. It must hold the same rows in
        ' the same order as veri_H.
        DataTable = SQL_TABLO(sqlc, "VERI", True, True, True)

        Dim frm As FR_Goster

        For i = 0 To veri_H.Rows.Count - 1

            sqlc = "SELECT     a_kdv, SUM(a_kdvtut) AS a_kdvtut, SUM(a_tutar) AS a_tutar, SUM(a_tutar - a_kdvtut) AS a_aratoplam"
            sqlc = sqlc + " FROM " & KUL.tper & "stkhdet"
            ' The header's a_tur and a_id select its lines through a_fattur/a_fatid, as in the
            ' other Kdv method.
            sqlc = sqlc + " WHERE (a_fattur = " & NULN(veri_H, i, "a_tur") & ") AND (a_fatid = " & NULN(veri_H, i, "a_id") & ")"
            sqlc = sqlc + " AND (a_refsira IS NULL)"
            sqlc = sqlc + " GROUP BY a_kdv"
            sqlc = sqlc + " ORDER BY a_kdv"


            veri = SQL_TABLO(sqlc, "VERI", True, True, True)
            For K = 0 To veri.Rows.Count - 1
                X = NULN(veri, K, "a_kdv")
                ' The same rate split as in Rapor_Al_Kdv_Matrah: 0, 1, 8 and 18 are assigned
                ' directly, and anything else is accumulated into the Diger columns.
                Select Case X
                    Case 0
                        veri_H.Rows(i).Item("a_0_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_0_Tutar") = NULD(veri, K, "a_kdvtut")

                        DataTable.Rows(i).Item("a_0_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_0_Tutar") = NULD(veri, K, "a_kdvtut")

                    Case 1
                        veri_H.Rows(i).Item("a_1_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_1_Tutar") = NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_1_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_1_Tutar") = NULD(veri, K, "a_kdvtut")

                    Case 8
                        veri_H.Rows(i).Item("a_8_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_8_Tutar") = NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_8_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_8_Tutar") = NULD(veri, K, "a_kdvtut")


                    Case 18
                        veri_H.Rows(i).Item("a_18_Matrah") = NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_18_Tutar") = NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_18_Matrah") = NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_18_Tutar") = NULD(veri, K, "a_kdvtut")


                    Case Else
                        veri_H.Rows(i).Item("a_Diger_Matrah") = NULD(veri_H, i, "a_Diger_Matrah") + NULD(veri, K, "a_aratoplam")
                        veri_H.Rows(i).Item("a_Diger_Tutar") = NULD(veri_H, i, "a_Diger_Tutar") + NULD(veri, K, "a_kdvtut")
                        DataTable.Rows(i).Item("a_Diger_Matrah") = NULD(DataTable, i, "a_Diger_Matrah") + NULD(veri, K, "a_aratoplam")
                        DataTable.Rows(i).Item("a_Diger_Tutar") = NULD(DataTable, i, "a_Diger_Tutar") + NULD(veri, K, "a_kdvtut")
                End Select
            Next

        Next

        ' Show is non-modal, so this method returns while the report window stays open.
        frm = New FR_Goster
        frm.R_TUR = "DATA1"
        frm.R_DOSYA = "r_sakdvmat.frx"
        frm.R_VERI = veri_H
        frm.R_VERI1 = DataTable
        frm.R_SQL = ""
        frm.MdiParent = genel.F_ANA
        frm.Show()

        eyaz.eyazdll4.FARE(Me, 0)
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Runs the report chosen in ComboBox4. Seven choices have their own If block ending in Exit
    ''' Sub. The four plain list choices fall through to set Fatura_Turu and Fat_Turu, and are then
    ''' built by whichever of RadioButton2, RadioButton1, RadioButton3 and RadioButton4 is checked
    ''' first, tested in that order. If none of those four is checked, no query runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim ID1 As Int64 = 0
        Dim VERI_H As New DataTable
        Dim veri As New DataTable

        Dim sqlc As String = ""
        Dim Fatura_Turu As String = ""
        Dim Fat_Turu As String = ""
        Dim oTARIH As New DataTable
        Dim oKOD As New DataTable
        Dim ID2 As Int64 = 0
        Dim I2 As Int64 = 0
        Dim SQL As String = ""
        Dim Siralama As String = ""
        ' The sort text is read once. It is mapped to ORDER BY only by the "Faturalanmamış
        ' İrsaliyeler" block and the RadioButton2, RadioButton1 and RadioButton3 paths. The other
        ' reports use a fixed order or none.
        Siralama = ComboBox1.Text

        ' The Kdv choices are tested first and skip everything below, including the branch filter,
        ' which their methods do not apply.
        If ComboBox4.Text = Sozlukde_Bul("Alış Faturaları Kdv Matrahları", L_LISAN) Then
            Rapor_Al_Kdv_Matrah()
            Exit Sub
        End If
        If ComboBox4.Text = Sozlukde_Bul("Satış Faturaları Kdv Matrahları", L_LISAN) Then
            Rapor_Sat_Kdv_Matrah()
            Exit Sub
        End If

        ' Lists headers whose detail lines point, through a_fattur/a_fatid, to another header.
        ' stkhdet is joined once to its own header on a_tur/a_id (alias stkhmas_irs) and once to
        ' the header named by a_fattur/a_fatid. GROUP BY collapses the lines so each pair of own
        ' header and linked header appears once, ordered by the own header's a_kod.
        If ComboBox4.Text = Sozlukde_Bul("Faturalandırılmış Satış İrsaliyeleri", L_LISAN) Then

            sqlc = ""
            sqlc = "SELECT     "
            sqlc = sqlc + " stkhmas_irs.a_tur, "
            sqlc = sqlc + " maxid_irs.a_adi, "
            sqlc = sqlc + " stkhmas_irs.a_tarih, "
            sqlc = sqlc + " stkhmas_irs.a_kod, "
            sqlc = sqlc + " stkhmas_irs.a_bno, "
            sqlc = sqlc + " stkhmas_irs.a_tuttop, "
            sqlc = sqlc & " " & KUL.tper & "maxid_1.a_adi AS Fat_Tur, "
            sqlc = sqlc & " " & KUL.tper & "stkhmas_1.a_kod AS Fat_IslNo, "
            sqlc = sqlc & " " & KUL.tper & "stkhmas_1.a_bno AS Fat_BlNo, "
            sqlc = sqlc & " " & KUL.tper & "stkhmas_1.a_tarih AS Fat_Tarih, "
            sqlc = sqlc & " " & KUL.tper & "stkhmas_1.a_tuttop AS Fat_Tutar, "
            sqlc = sqlc + " stkhdet.a_fattur, "
            ' The raw date texts and the company name come back as constant columns on every row
            ' for the report to print. SqlMetin is applied because they sit inside literals.
            sqlc = sqlc + " N'" & SqlMetin(TbTarih1.TextBox1.Text) & "' AS BTar, "
            sqlc = sqlc + " N'" & SqlMetin(TbTarih2.TextBox1.Text) & "' AS STar, "
            sqlc = sqlc + " N'" & SqlMetin(KUL.FIRAD) & "' AS Firma_Adi "
            sqlc = sqlc + " FROM "
            sqlc = sqlc + " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
            sqlc = sqlc + " " & KUL.tper & "stkhmas AS stkhmas_irs INNER JOIN"
            sqlc = sqlc + " " & KUL.tper & "maxid AS maxid_irs ON stkhmas_irs.a_tur = maxid_irs.a_id ON stkhdet.a_tur = stkhmas_irs.a_tur AND stkhdet.a_id = stkhmas_irs.a_id INNER JOIN"
            ' The second copies of maxid and stkhmas get aliases that begin with KUL.tper. Every
            ' reference to maxid_1 and stkhmas_1 in SELECT, ON and GROUP BY is therefore built
            ' with the same prefix, and leaving it out in one place would name an alias that is
            ' not defined.
            sqlc = sqlc & " " & KUL.tper & "maxid AS " & KUL.tper & "maxid_1 INNER JOIN"
            sqlc = sqlc & " " & KUL.tper & "stkhmas AS " & KUL.tper & "stkhmas_1 ON " & KUL.tper & "maxid_1.a_id = " & KUL.tper & "stkhmas_1.a_tur ON stkhdet.a_fattur = " & KUL.tper & "stkhmas_1.a_tur AND "
            sqlc = sqlc + " stkhdet.a_fatid = " & KUL.tper & "stkhmas_1.a_id"
            ' cari is reached through the detail line's a_cari_id, not the header's.
            sqlc = sqlc + " INNER JOIN " & KUL.tfrm & "cari AS cari ON stkhdet.a_cari_id = cari.a_id"

            sqlc = sqlc + " WHERE "
            ' From here on, dates are converted from the raw box text with TTAR.TR2UK instead of
            ' TarihUk.
            sqlc = sqlc + " (stkhmas_irs.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            sqlc = sqlc + " AND (stkhdet.a_refsira IS NULL)"
            ' Branch rule used by most paths. With branches selected, rows of those branches plus
            ' rows with no branch pass. With nothing selected, only rows with a null a_sube_id
            ' pass, so an empty selection narrows the list rather than widening it.
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (stkhmas_irs.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR stkhmas_irs.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (stkhmas_irs.a_sube_id IS NULL)"
            End If

            If TextBox1.Text <> "" And HL_LISTE1.T_Kod.Text <> "" Then
                sqlc = sqlc + " AND  (cari.a_kod BETWEEN N'" & SqlMetin(TextBox1.Text) & "' AND N'" & SqlMetin(HL_LISTE1.T_Kod.Text) & "') "
            End If

            ' Every non-aggregated, non-literal column of the SELECT is listed here. Adding such a
            ' column to the SELECT means adding it here too.
            sqlc = sqlc + " GROUP BY stkhmas_irs.a_tur, maxid_irs.a_adi, stkhmas_irs.a_tarih, stkhmas_irs.a_kod, stkhmas_irs.a_bno, stkhmas_irs.a_tuttop, " & KUL.tper & "maxid_1.a_adi, "
            sqlc = sqlc & " " & KUL.tper & "stkhmas_1.a_kod, " & KUL.tper & "stkhmas_1.a_bno, " & KUL.tper & "stkhmas_1.a_tarih, " & KUL.tper & "stkhmas_1.a_tuttop, stkhdet.a_fattur"
            ' The type conditions sit in HAVING, after grouping. The own header's a_tur must be in
            ' this list and the linked a_fattur must not be, so lines linked to a header from the
            ' same set are dropped.
            sqlc = sqlc + " HAVING  (stkhmas_irs.a_tur IN (40, 41, 96, 95, 94))"
            sqlc = sqlc + "  AND (NOT (stkhdet.a_fattur IN (40, 41, 96, 95, 94)))"
            sqlc = sqlc + " ORDER BY stkhmas_irs.a_kod"
            VERI_H = SQL_TABLO(sqlc, "VERI", True, True, True)

            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_irsfat.frx"
            frm.R_VERI = VERI_H
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)
            TextBox1.Focus()
            Exit Sub
        End If


        If ComboBox4.Text = Sozlukde_Bul("Alış Fatura Toplamları Stok Gruplu", L_LISAN) Then

            sqlc = "SELECT     "
            sqlc = sqlc + " stok.a_grup1 AS grup, "
            sqlc = sqlc + " SUM(stkhdet.a_tutar) AS tutar, "
            sqlc = sqlc + " SUM(stkhdet.a_kdvtut) AS kdvtop, "
            sqlc = sqlc + " SUM(stkhdet.a_tutar - stkhdet.a_kdvtut) AS net, "
            ' Company name, date texts and both cari range ends are echoed as literal columns, so
            ' they need no place in GROUP BY. They are echoed even when the range filter below is
            ' not applied.
            sqlc = sqlc + " N'" & SqlMetin(KUL.FIRAD) & "' AS firma, "
            sqlc = sqlc + " N'" & SqlMetin(TbTarih1.TextBox1.Text) & "' AS B_TAR, "
            sqlc = sqlc + " N'" & SqlMetin(TbTarih2.TextBox1.Text) & "' AS S_TAR, "
            sqlc = sqlc + " N'" & SqlMetin(TextBox1.Text) & "' AS B_CARI, "
            sqlc = sqlc + " N'" & SqlMetin(HL_LISTE1.T_Kod.Text) & "' AS S_CARI"

            sqlc = sqlc + " FROM "
            sqlc = sqlc + " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN "
            sqlc = sqlc + " " & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id INNER JOIN"
            ' Lines are tied to headers by a_fattur/a_fatid, so the type, date, branch and cari
            ' filters are those of the linked header, not of the line's own a_tur/a_id header.
            sqlc = sqlc + " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_fattur = stkhmas.a_tur AND stkhdet.a_fatid = stkhmas.a_id INNER JOIN"
            sqlc = sqlc + " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id"

            sqlc = sqlc + " WHERE     "
            sqlc = sqlc + " (stkhmas.a_tur IN (17, 54)) "
            sqlc = sqlc + " AND (stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' and N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            sqlc = sqlc + " AND (stkhdet.a_refsira IS NULL)"
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR stkhmas.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (stkhmas.a_sube_id IS NULL)"
            End If

            If TextBox1.Text <> "" And HL_LISTE1.T_Kod.Text <> "" Then
                sqlc = sqlc + " AND  (cari.a_kod BETWEEN N'" & SqlMetin(TextBox1.Text) & "' AND N'" & SqlMetin(HL_LISTE1.T_Kod.Text) & "') "
            End If

            ' With no ORDER BY, the order of the groups is left to the database.
            sqlc = sqlc + " GROUP BY stok.a_grup1"


            veri = SQL_TABLO(sqlc, "VERI", True, True, True)


            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_fatirsgrp.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)
            TextBox1.Focus()
            Exit Sub
        End If

        ' One row per detail line of type 22 headers, joined to the cari card and to the mustahsil
        ' row sharing the header's a_tur and a_id. A header without such a row is dropped by the
        ' INNER JOIN. This query has no cari range filter and no a_refsira condition, and it sorts
        ' by a_bno.
        If ComboBox4.Text = Sozlukde_Bul("Müstahsil Dökümü", L_LISAN) Then

            sqlc = ""
            ' Tables are named by their full prefixed names instead of aliases, so every column
            ' reference repeats KUL.tper or KUL.tfrm.
            sqlc = sqlc + "SELECT N'" & SqlMetin(KUL.FIRAD) & "' as firma_adi, " & KUL.tper & "stkhmas.a_tur, " & KUL.tper & "stkhmas.a_bno, " & KUL.tfrm & "cari.a_adi, " & KUL.tfrm & "cari.a_fadres1, " & KUL.tper & "stkhdet.a_mik, "
            sqlc = sqlc + " " & KUL.tper & "stkhdet.a_brmfiy, " & KUL.tper & "stkhdet.a_tutar, " & KUL.tper & "mustahsil.a_stopajtutar, " & KUL.tper & "mustahsil.a_meratutar, "
            sqlc = sqlc + " " & KUL.tper & "mustahsil.a_bagkurtutar, " & KUL.tper & "mustahsil.a_toplam, " & KUL.tper & "stkhmas.a_tuttop, " & KUL.tper & "stkhmas.a_tarih, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_kod, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_aadi, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_ilgili, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_unvan1, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_unvan2, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_fadres2, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_fadres3, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_ftel, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_ffax, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_fgsm, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_vn, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_vd, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_htur, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_hgrp, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_abakiye, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_bbakiye, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_bakiye, "
            sqlc = sqlc + " " & KUL.tfrm & "cari.a_bakiyetur "

            sqlc = sqlc + " FROM " & KUL.tper & "stkhmas INNER JOIN"
            sqlc = sqlc + " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
            sqlc = sqlc + " " & KUL.tper & "stkhdet ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "stkhdet.a_tur AND " & KUL.tper & "stkhmas.a_id = " & KUL.tper & "stkhdet.a_id INNER JOIN"
            sqlc = sqlc + " " & KUL.tper & "mustahsil ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "mustahsil.a_tur AND "
            sqlc = sqlc + " " & KUL.tper & "stkhmas.a_id = " & KUL.tper & "mustahsil.a_id"

            sqlc = sqlc + " WHERE (" & KUL.tper & "stkhmas.a_tur = 22) AND (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
            End If

            sqlc = sqlc + " ORDER BY " & KUL.tper & "stkhmas.a_bno"

            veri = SQL_TABLO(sqlc, "VERI", True, True, True)


            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_mustahsil.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)
            TextBox1.Focus()
            Exit Sub
        End If

        ' Same shape as the previous block, but for type 88 headers. gidermakbuz takes the place
        ' of mustahsil, and each line is also joined to stok for its code and name, so a line
        ' whose a_stok_id has no stok row is dropped.
        If ComboBox4.Text = Sozlukde_Bul("Gider Makbuzu Dökümü", L_LISAN) Then

            sqlc = ""
            sqlc = sqlc + "SELECT N'" & SqlMetin(KUL.FIRAD) & "' as firma_adi, " & KUL.tper & "stkhmas.a_tur, " & KUL.tper & "stkhmas.a_bno, " & KUL.tfrm & "cari.a_adi, " & KUL.tfrm & "cari.a_fadres1, " & KUL.tper & "stkhdet.a_mik, "
            sqlc = sqlc + " " & KUL.tper & "stkhdet.a_brmfiy, " & KUL.tper & "stkhdet.a_tutar, " & KUL.tper & "gidermakbuz.a_tutar1, " & KUL.tper & "gidermakbuz.a_tutar2, "
            sqlc = sqlc + " " & KUL.tper & "gidermakbuz.a_toplam, " & KUL.tper & "stkhmas.a_tuttop, " & KUL.tper & "stkhmas.a_tarih, "
            sqlc = sqlc + " " & KUL.tfrm & "stok.a_kod AS S_Kod, " & KUL.tfrm & "stok.a_adi AS S_Adi, "
            sqlc = sqlc + " " & KUL.tper & "stkhmas.a_tur + " & KUL.tper & "stkhmas.a_id AS Grup"


            sqlc = sqlc + " FROM " & KUL.tper & "stkhmas INNER JOIN"
            sqlc = sqlc + " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
            sqlc = sqlc + " " & KUL.tper & "stkhdet ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "stkhdet.a_tur AND " & KUL.tper & "stkhmas.a_id = " & KUL.tper & "stkhdet.a_id INNER JOIN"
            sqlc = sqlc + " " & KUL.tper & "gidermakbuz ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "gidermakbuz.a_tur AND "
            sqlc = sqlc + " " & KUL.tper & "stkhmas.a_id = " & KUL.tper & "gidermakbuz.a_id"
            sqlc = sqlc + " INNER JOIN " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"

            ' As in the previous block, there is no cari range filter and no a_refsira condition.
            ' Only the date and branch conditions narrow the rows.
            sqlc = sqlc + " WHERE (" & KUL.tper & "stkhmas.a_tur = 88) AND (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
            End If

            sqlc = sqlc + " ORDER BY " & KUL.tper & "stkhmas.a_bno"

            veri = SQL_TABLO(sqlc, "VERI", True, True, True)


            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_gidermakbuz.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)
            TextBox1.Focus()
            Exit Sub
        End If

        ' Lists headers whose maxid a_tur is SCIRS or SGIRS, together with FSIZ_TUT. FSIZ_TUT is
        ' the summed a_tutar of lines with a null a_refsira whose a_fattur/a_fatid equal the
        ' header's own a_tur/a_id. Because of the INNER JOIN, a header with no such line does not
        ' appear at all.
        If ComboBox4.Text = Sozlukde_Bul("Faturalanmamış İrsaliyeler", L_LISAN) Then

            sqlc = ""
            sqlc = "Select "
            sqlc = sqlc & " N'" & SqlMetin(KUL.FIRAD) & "' AS firma, "
            sqlc = sqlc & " N'" & SqlMetin(TbTarih1.TextBox1.Text) & "' AS itar, "
            sqlc = sqlc & " N'" & SqlMetin(TbTarih2.TextBox1.Text) & "' AS star, "
            sqlc = sqlc & " stkhmas.a_tarih, "
            sqlc = sqlc & " stkhmas.a_kod, "
            sqlc = sqlc & " stkhmas.a_bno, "
            sqlc = sqlc & " maxid.a_adi, "
            sqlc = sqlc & " cari.a_kod AS m_kod,"
            sqlc = sqlc & " cari.a_adi AS m_adi, "
            sqlc = sqlc & " stkhmas.a_tuttop, "
            sqlc = sqlc & " SUM(stkhdet.a_tutar) AS FSIZ_TUT"

            sqlc = sqlc & " FROM "

            sqlc = sqlc & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
            sqlc = sqlc & " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id INNER JOIN"
            sqlc = sqlc & " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id INNER JOIN"
            ' This join compares the header's own keys with the lines' a_fattur/a_fatid, not with
            ' their a_tur/a_id.
            sqlc = sqlc & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_fattur AND stkhmas.a_id = stkhdet.a_fatid"

            sqlc = sqlc & " WHERE "
            sqlc = sqlc & " (stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' and N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            sqlc = sqlc & " AND (stkhdet.a_refsira IS NULL)"

            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR stkhmas.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (stkhmas.a_sube_id IS NULL)"
            End If

            If TextBox1.Text <> "" And HL_LISTE1.T_Kod.Text <> "" Then
                sqlc = sqlc & " AND  (cari.a_kod BETWEEN N'" & SqlMetin(TextBox1.Text) & "' AND N'" & SqlMetin(HL_LISTE1.T_Kod.Text) & "')"
            End If

            ' This type filter uses the text codes in maxid.a_tur, not the numeric ids used by the
            ' blocks above.
            sqlc = sqlc & " AND (maxid.a_tur IN('SCIRS','SGIRS'))"
            sqlc = sqlc & " GROUP BY stkhmas.a_tarih, stkhmas.a_kod, stkhmas.a_bno, maxid.a_adi, cari.a_kod, cari.a_adi, stkhmas.a_tuttop"

            ' Maps the sort text to ORDER BY. Case Else, reached when no Case text matches, leaves
            ' the rows unsorted. Every column named here is also in the GROUP BY, which a grouped
            ' query needs for its ORDER BY.
            Select Case Siralama
                Case Sozlukde_Bul("Tarih", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih"
                Case Sozlukde_Bul("BelgeNo", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod", L_LISAN)
                    SQL = " ORDER BY cari.a_kod"
                Case Sozlukde_Bul("Tarih + BelgeNo + CariKod", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih, stkhmas.a_bno, cari.a_kod"
                Case Sozlukde_Bul("Tarih + CariKod + BelgeNo", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih, cari.a_kod, stkhmas.a_bno"
                Case Sozlukde_Bul("BelgeNo + Tarih + CariKod", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno, stkhmas.a_tarih, cari.a_kod"
                Case Sozlukde_Bul("BelgeNo + CariKod + Tarih", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno, cari.a_kod, stkhmas.a_tarih"
                Case Sozlukde_Bul("CariKod + Tarih + BelgeNo", L_LISAN)
                    SQL = " ORDER BY cari.a_kod, stkhmas.a_tarih, stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod + BelgeNo + Tarih", L_LISAN)
                    SQL = " ORDER BY cari.a_kod, stkhmas.a_bno , stkhmas.a_tarih"
                Case Else
                    SQL = ""
            End Select

            sqlc = sqlc & " " & SQL
            veri = SQL_TABLO(sqlc, "VERI", True, True, True)

            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_irsnofat.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)
            TextBox1.Focus()
            Exit Sub
        End If


        ' The four plain list choices map to a maxid a_tur code and an a_deger sign used by all
        ' four radio-button queries. For example, "Satış Faturaları" gives SCFAT and -1, producing
        ' maxid.a_deger = -1 AND maxid.a_tur = N'SCFAT'; Fat_Turu goes in unquoted.
        If ComboBox4.Text = Sozlukde_Bul("Alış Faturaları", L_LISAN) Then
            Fatura_Turu = "SGFAT"
            Fat_Turu = "1"
        End If
        If ComboBox4.Text = Sozlukde_Bul("Alış İrsaliyeleri", L_LISAN) Then
            Fatura_Turu = "SGIRS"
            Fat_Turu = "1"
        End If
        If ComboBox4.Text = Sozlukde_Bul("Satış Faturaları", L_LISAN) Then
            Fatura_Turu = "SCFAT"
            Fat_Turu = "-1"
        End If
        If ComboBox4.Text = Sozlukde_Bul("Satış İrsaliyeleri", L_LISAN) Then
            Fatura_Turu = "SCIRS"
            Fat_Turu = "-1"
        End If

        ' Header list: one row per stkhmas header of the chosen type, with its totals and the a_f*
        ' fields. Tables are named with dbo. and their prefixed names instead of aliases. No
        ' a_refsira condition is applied because no detail lines are read.
        If RadioButton2.Checked = True Then
            sqlc = ""
            sqlc = sqlc + " SELECT 'Fatura / İrsaliye Listesi' AS baslik, N'" & SqlMetin(KUL.FIRAD) & "' AS firma, dbo." & KUL.tper & "maxid.a_id, dbo." & KUL.tper & "maxid.a_tur, "
            sqlc = sqlc + " dbo." & KUL.tper & "maxid.a_adi, dbo." & KUL.tper & "stkhmas.a_kod, dbo." & KUL.tper & "stkhmas.a_bno, dbo." & KUL.tper & "stkhmas.a_ack, "
            sqlc = sqlc + " dbo." & KUL.tper & "stkhmas.a_tarih, dbo." & KUL.tfrm & "cari.a_kod AS cari_kodu, dbo." & KUL.tfrm & "cari.a_adi AS cari_adi, dbo." & KUL.tper & "stkhmas.a_kdvtop, "
            sqlc = sqlc + " dbo." & KUL.tper & "stkhmas.a_tuttop, "
            sqlc = sqlc + " dbo." & KUL.tper & "stkhmas.a_kdvtevtut, "
            sqlc = sqlc + " dbo." & KUL.tper & "stkhmas.a_otvtop,"
            sqlc = sqlc + " dbo." & KUL.tper & "stkhmas.a_fcari as FaturaCari, dbo." & KUL.tper & "stkhmas.a_fadres1 as FaturaCariAdres1, dbo." & KUL.tper & "stkhmas.a_fadres2 as FaturaCariAdres2,"
            sqlc = sqlc + " dbo." & KUL.tper & "stkhmas.a_fvno as FaturaCariVNo, dbo." & KUL.tper & "stkhmas.a_fvda as FaturaCariVD"

            sqlc = sqlc + " FROM  dbo." & KUL.tper & "maxid INNER JOIN"
            sqlc = sqlc + " dbo." & KUL.tper & "stkhmas ON dbo." & KUL.tper & "maxid.a_id = dbo." & KUL.tper & "stkhmas.a_tur INNER JOIN"
            sqlc = sqlc + " dbo." & KUL.tfrm & "cari ON dbo." & KUL.tper & "stkhmas.a_cari_id = dbo." & KUL.tfrm & "cari.a_id"

            ' With both cari ends filled, the range condition is nested inside the same
            ' parentheses as the date BETWEEN. Otherwise the WHERE holds only the type and date
            ' conditions.
            If TextBox1.Text <> "" And HL_LISTE1.T_Kod.Text <> "" Then
                sqlc = sqlc + " WHERE   (dbo." & KUL.tper & "maxid.a_deger = " & Fat_Turu & ") AND (dbo." & KUL.tper & "maxid.a_tur = N'" & Fatura_Turu & "') AND (dbo." & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "' and (dbo." & KUL.tfrm & "cari.a_kod Between N'" & SqlMetin(TextBox1.Text) & "' and N'" & SqlMetin(HL_LISTE1.T_Kod.Text) & "'))"
            Else
                sqlc = sqlc + " WHERE   (dbo." & KUL.tper & "maxid.a_deger = " & Fat_Turu & ") AND (dbo." & KUL.tper & "maxid.a_tur = N'" & Fatura_Turu & "') AND (dbo." & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            End If

            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (" & KUL.tper & "stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhmas.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (" & KUL.tper & "stkhmas.a_sube_id IS NULL)"
            End If
            ' The same sort mapping as elsewhere, but every column is written with dbo. and its
            ' prefixed table name because this query uses no aliases.
            Select Case Siralama
                Case Sozlukde_Bul("Tarih", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tper & "stkhmas.a_tarih"
                Case Sozlukde_Bul("BelgeNo", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tper & "stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tfrm & "cari.a_kod"
                Case Sozlukde_Bul("Tarih + BelgeNo + CariKod", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tper & "stkhmas.a_tarih, dbo." & KUL.tper & "stkhmas.a_bno, dbo." & KUL.tfrm & "cari.a_kod"
                Case Sozlukde_Bul("Tarih + CariKod + BelgeNo", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tper & "stkhmas.a_tarih, dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tper & "stkhmas.a_bno"
                Case Sozlukde_Bul("BelgeNo + Tarih + CariKod", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tper & "stkhmas.a_bno, dbo." & KUL.tper & "stkhmas.a_tarih, dbo." & KUL.tfrm & "cari.a_kod"
                Case Sozlukde_Bul("BelgeNo + CariKod + Tarih", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tper & "stkhmas.a_bno, dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tper & "stkhmas.a_tarih"
                Case Sozlukde_Bul("CariKod + Tarih + BelgeNo", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tper & "stkhmas.a_tarih, dbo." & KUL.tper & "stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod + BelgeNo + Tarih", L_LISAN)
                    SQL = " ORDER BY dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tper & "stkhmas.a_bno , dbo." & KUL.tper & "stkhmas.a_tarih"
                Case Else
                    SQL = ""
            End Select
            sqlc = sqlc & " " & SQL

            sqlc = sqlc.Replace(KUL.tfrm, KUL.tfrm)

            veri = SQL_TABLO(sqlc, "VERI", True, True, True)


            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_fatirs.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)
            TextBox1.Focus()

            Exit Sub
        End If


        ' One row per header and stock item with the summed line quantity stok_miktar. SGFAT and
        ' SCFAT headers reach their lines through a_fattur/a_fatid, while SGIRS and SCIRS headers
        ' reach theirs through a_tur/a_id. Either join text ends in INNER JOIN because the stok
        ' join follows it.
        If RadioButton1.Checked = True Then


            sqlc = "SELECT     "
            sqlc = sqlc & " 'Fatura / İrsaliye Listesi' AS baslik, "

            sqlc = sqlc & " N'" & SqlMetin(KUL.FIRAD) & "' AS firma, "
            sqlc = sqlc & " maxid.a_id, "
            sqlc = sqlc & " maxid.a_tur, "
            sqlc = sqlc & " 0 AS top_kdv, "
            sqlc = sqlc & " 0 AS top_tut, "
            sqlc = sqlc & " maxid.a_adi, "
            sqlc = sqlc & " stkhmas.a_kod, "
            sqlc = sqlc & " stkhmas.a_bno, "
            sqlc = sqlc & " stkhmas.a_ack, "
            sqlc = sqlc & " stkhmas.a_tarih, "
            sqlc = sqlc & " cari.a_kod AS cari_kodu, "
            sqlc = sqlc & " cari.a_adi AS cari_adi, "
            sqlc = sqlc & " stkhmas.a_kdvtop, "
            sqlc = sqlc & " stkhmas.a_tuttop, "
            sqlc = sqlc & " stok.a_kod AS stok_kod, "
            sqlc = sqlc & " stok.a_adi AS stok_Adi, "
            ' b_grp joins the date cast to varchar(10), a_bno and a_kod into one text value per
            ' header.
            sqlc = sqlc & " CAST(stkhmas.a_tarih AS varchar(10)) + stkhmas.a_bno + stkhmas.a_kod AS b_grp, "


            sqlc = sqlc & " SUM(stkhdet.a_mik) AS stok_miktar"

            sqlc = sqlc & " FROM "
            sqlc = sqlc & " " & KUL.tper & "maxid AS maxid INNER JOIN"
            sqlc = sqlc & " " & KUL.tper & "stkhmas AS stkhmas ON maxid.a_id = stkhmas.a_tur INNER JOIN"
            sqlc = sqlc & " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id INNER JOIN"

            ' Which stkhdet join is used depends on Fatura_Turu, so a line is counted under the
            ' header that links it in that way.
            If Fatura_Turu = "SGFAT" Or Fatura_Turu = "SCFAT" Then
                sqlc = sqlc & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_fattur AND stkhmas.a_id = stkhdet.a_fatid INNER JOIN"
            End If
            If Fatura_Turu = "SGIRS" Or Fatura_Turu = "SCIRS" Then
                sqlc = sqlc & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
            End If
            sqlc = sqlc & " " & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id"

            sqlc = sqlc & " WHERE  "
            sqlc = sqlc & " (maxid.a_deger = " & Fat_Turu & ") "
            sqlc = sqlc & " AND (maxid.a_tur = N'" & Fatura_Turu & "') "
            sqlc = sqlc & " AND (stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            sqlc = sqlc + " AND (stkhdet.a_refsira IS NULL)"
            ' Unlike the other paths, the cari filter here is a single id taken from TextBox1.Tag,
            ' which Button2_Click or TextBox1_LostFocus sets. When Val of the Tag is 0, no cari
            ' condition is added. HL_LISTE1 is not read on this path.
            If Val(TextBox1.Tag) <> 0 Then
                sqlc = sqlc + " AND (stkhmas.a_cari_id = " & Val(TextBox1.Tag) & ")"
            End If

            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR stkhmas.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (stkhmas.a_sube_id IS NULL)"
            End If

            ' Grouping by the header columns plus the stock code and name sums a_mik across the
            ' lines of one header that share a stock item.
            sqlc = sqlc & " GROUP BY maxid.a_deger, maxid.a_id, maxid.a_tur, maxid.a_adi, stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_ack, stkhmas.a_tarih, cari.a_kod, cari.a_adi, stkhmas.a_kdvtop, "
            sqlc = sqlc + " stkhmas.a_tuttop, STOK.a_kod, STOK.a_adi, stkhmas.a_bno + stkhmas.a_kod"

            Select Case Siralama
                Case Sozlukde_Bul("Tarih", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih"
                Case Sozlukde_Bul("BelgeNo", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod", L_LISAN)
                    SQL = " ORDER BY cari.a_kod"
                Case Sozlukde_Bul("Tarih + BelgeNo + CariKod", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih, stkhmas.a_bno, cari.a_kod"
                Case Sozlukde_Bul("Tarih + CariKod + BelgeNo", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih, cari.a_kod, stkhmas.a_bno"
                Case Sozlukde_Bul("BelgeNo + Tarih + CariKod", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno, stkhmas.a_tarih, cari.a_kod"
                Case Sozlukde_Bul("BelgeNo + CariKod + Tarih", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno, cari.a_kod, stkhmas.a_tarih"
                Case Sozlukde_Bul("CariKod + Tarih + BelgeNo", L_LISAN)
                    SQL = " ORDER BY cari.a_kod, stkhmas.a_tarih, stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod + BelgeNo + Tarih", L_LISAN)
                    SQL = " ORDER BY cari.a_kod, stkhmas.a_bno , stkhmas.a_tarih"
                Case Else
                    SQL = ""
            End Select
            sqlc = sqlc & " " & SQL

            veri = SQL_TABLO(sqlc, "VERI", True, True, True)

            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_fatdet.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)

            Exit Sub
        End If

        ' One row per detail line, with quantity, price, rate, discount and line amounts plus the
        ' header fields repeated on each line. The b_grp expression chosen below depends on the
        ' sort choice.
        If RadioButton3.Checked = True Then
            sqlc = ""

            sqlc = "SELECT     "
            sqlc = sqlc & " 'Fatura / İrsaliye Listesi' AS baslik, "

            sqlc = sqlc & " N'" & SqlMetin(KUL.FIRAD) & "' AS firma, "
            sqlc = sqlc & " maxid.a_id, "
            sqlc = sqlc & " maxid.a_tur, "
            sqlc = sqlc & " 0 AS top_kdv, "
            sqlc = sqlc & " 0 AS top_tut, "
            sqlc = sqlc & " 0 AS top_otv, "
            sqlc = sqlc & " 0 AS top_kdvtev, "
            sqlc = sqlc & " maxid.a_adi, "
            sqlc = sqlc & " stkhmas.a_kod, "
            sqlc = sqlc & " stkhmas.a_bno, "
            sqlc = sqlc & " stkhmas.a_ack, "
            sqlc = sqlc & " stkhmas.a_tarih, "
            sqlc = sqlc & " cari.a_kod AS cari_kodu, "
            sqlc = sqlc & " cari.a_adi AS cari_adi, "
            sqlc = sqlc & " stkhmas.a_kdvtop, "
            sqlc = sqlc & " stkhmas.a_kdvtevtut, "
            sqlc = sqlc & " stkhmas.a_tuttop, "
            sqlc = sqlc & " stok.a_kod AS stok_kod, "
            sqlc = sqlc & " stok.a_adi AS stok_Adi, "
            sqlc = sqlc & " stok.a_birim AS stok_Birim, "


            ' Only the three single-key sort choices get their own b_grp. Every combined choice
            ' falls to Case Else, which builds the same date-led key as Tarih. STR pads each date
            ' part to ten characters, so a month of 3 becomes nine spaces followed by 3, which
            ' keeps year, month and day at fixed positions in the text.
            Select Case Siralama
                Case Sozlukde_Bul("Tarih", L_LISAN)
                    sqlc = sqlc & "Str(Year(stkhmas.a_tarih)) + "
                    sqlc = sqlc & "Str(Month(stkhmas.a_tarih)) + "
                    sqlc = sqlc & "Str(Day(stkhmas.a_tarih)) + "
                    sqlc = sqlc & "stkhmas.a_bno + "
                    sqlc = sqlc & "stkhmas.a_kod AS b_grp, "
                Case Sozlukde_Bul("BelgeNo", L_LISAN)
                    sqlc = sqlc & "stkhmas.a_bno + "
                    sqlc = sqlc & "stkhmas.a_kod AS b_grp, "
                Case Sozlukde_Bul("CariKod", L_LISAN)
                    sqlc = sqlc & "cari.a_kod + "
                    sqlc = sqlc & "stkhmas.a_bno + "
                    sqlc = sqlc & "stkhmas.a_kod AS b_grp, "
                Case Else
                    sqlc = sqlc & "Str(Year(stkhmas.a_tarih)) + "
                    sqlc = sqlc & "Str(Month(stkhmas.a_tarih)) + "
                    sqlc = sqlc & "Str(Day(stkhmas.a_tarih)) + "
                    sqlc = sqlc & "stkhmas.a_bno + "
                    sqlc = sqlc & "stkhmas.a_kod AS b_grp, "
            End Select

            sqlc = sqlc & " stkhdet.a_mik, "
            sqlc = sqlc & " stkhdet.a_brmfiy, "
            sqlc = sqlc & " stkhdet.a_kdv, "
            sqlc = sqlc & " stkhdet.a_kdvtut, "
            sqlc = sqlc & " stkhdet.a_isktut, "
            sqlc = sqlc & " stkhdet.a_tutar, "
            sqlc = sqlc & " stkhmas.a_isktop, "
            sqlc = sqlc & " stkhmas.a_otvtop "
            sqlc = sqlc & " FROM "
            sqlc = sqlc & " " & KUL.tper & "maxid AS maxid INNER JOIN"
            sqlc = sqlc & " " & KUL.tper & "stkhmas AS stkhmas ON maxid.a_id = stkhmas.a_tur INNER JOIN"
            sqlc = sqlc & " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id INNER JOIN"

            ' The same join rule as the RadioButton1 path: lines are reached through
            ' a_fattur/a_fatid for the FAT codes and through a_tur/a_id for the IRS codes.
            If Fatura_Turu = "SGFAT" Or Fatura_Turu = "SCFAT" Then
                sqlc = sqlc & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_fattur AND stkhmas.a_id = stkhdet.a_fatid INNER JOIN"
            End If
            If Fatura_Turu = "SGIRS" Or Fatura_Turu = "SCIRS" Then
                sqlc = sqlc & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id INNER JOIN"
            End If
            sqlc = sqlc & " " & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id"

            sqlc = sqlc & " WHERE     "
            sqlc = sqlc & " (maxid.a_deger = " & Fat_Turu & ") "
            sqlc = sqlc & " AND (maxid.a_tur =  N'" & Fatura_Turu & "') "
            sqlc = sqlc & " AND  (stkhmas.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            sqlc = sqlc + " AND (stkhdet.a_refsira IS NULL)"
            ' The upper end here comes from HL_LISTE1.T_TKodu. The range is added only when it and
            ' TextBox1 are both non-empty.
            If TextBox1.Text <> "" And HL_LISTE1.T_TKodu <> "" Then
                sqlc = sqlc + " AND (cari.a_kod BETWEEN N'" & SqlMetin(TextBox1.Text) & "' AND N'" & SqlMetin(HL_LISTE1.T_TKodu) & "' ) "
            End If
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (stkhmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR stkhmas.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (stkhmas.a_sube_id IS NULL)"
            End If
            ' The sort mapping repeats the one in the other blocks, using alias-qualified columns.
            ' With Case Else, no ORDER BY is added.
            Select Case Siralama
                Case Sozlukde_Bul("Tarih", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih"
                Case Sozlukde_Bul("BelgeNo", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod", L_LISAN)
                    SQL = " ORDER BY cari.a_kod"
                Case Sozlukde_Bul("Tarih + BelgeNo + CariKod", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih, stkhmas.a_bno, cari.a_kod"
                Case Sozlukde_Bul("Tarih + CariKod + BelgeNo", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_tarih, cari.a_kod, stkhmas.a_bno"
                Case Sozlukde_Bul("BelgeNo + Tarih + CariKod", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno, stkhmas.a_tarih, cari.a_kod"
                Case Sozlukde_Bul("BelgeNo + CariKod + Tarih", L_LISAN)
                    SQL = " ORDER BY stkhmas.a_bno, cari.a_kod, stkhmas.a_tarih"
                Case Sozlukde_Bul("CariKod + Tarih + BelgeNo", L_LISAN)
                    SQL = " ORDER BY cari.a_kod, stkhmas.a_tarih, stkhmas.a_bno"
                Case Sozlukde_Bul("CariKod + BelgeNo + Tarih", L_LISAN)
                    SQL = " ORDER BY cari.a_kod, stkhmas.a_bno , stkhmas.a_tarih"
                Case Else
                    SQL = ""
            End Select
            sqlc = sqlc & SQL

            sqlc = sqlc.Replace(KUL.tper, KUL.tper)
            sqlc = sqlc.Replace(KUL.tfrm, KUL.tfrm)

            veri = SQL_TABLO(sqlc, "VERI", True, True, True)

            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_fatdetay.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)

            Exit Sub
        End If

        ' Daily quantity totals per stock item: lines of the chosen type are summed per a_tarih,
        ' stock name and unit. The line's own a_tur joins maxid, so no header table is read, and
        ' this path has no cari filter.
        If RadioButton4.Checked = True Then


            sqlc = ""

            sqlc = "SELECT dbo." & KUL.tper & "stkhdet.a_tarih, SUM(dbo." & KUL.tper & "stkhdet.a_mik) AS miktar, dbo." & KUL.tfrm & "stok.a_adi, N'" & SqlMetin(KUL.FIRAD) & "' AS firma, N'" & SqlMetin(TbTarih1.TextBox1.Text) & "' AS itar, N'" & SqlMetin(TbTarih2.TextBox1.Text) & "' AS star, dbo." & KUL.tfrm & "stok.a_birim"
            sqlc = sqlc + " FROM dbo." & KUL.tper & "stkhdet INNER JOIN"
            sqlc = sqlc + " dbo." & KUL.tper & "maxid ON dbo." & KUL.tper & "stkhdet.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
            sqlc = sqlc + " dbo." & KUL.tfrm & "stok ON dbo." & KUL.tper & "stkhdet.a_stok_id = dbo." & KUL.tfrm & "stok.a_id"
            sqlc = sqlc + " WHERE (dbo." & KUL.tper & "maxid.a_deger = " & Fat_Turu & ") AND (dbo." & KUL.tper & "maxid.a_tur = N'" & Fatura_Turu & "')"
            sqlc = sqlc + " AND (dbo." & KUL.tper & "stkhdet.a_refsira IS NULL)"
            ' The branch condition tests the line's a_sube_id, not a header's, with the same null
            ' rule as the other paths.
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sqlc = sqlc + " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
            Else
                sqlc = sqlc + " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
            End If

            sqlc = sqlc + " GROUP BY dbo." & KUL.tper & "stkhdet.a_tarih, dbo." & KUL.tfrm & "stok.a_adi, dbo." & KUL.tfrm & "stok.a_birim"
            ' The date range sits in HAVING. Since stkhdet.a_tarih is a grouping column, it keeps
            ' the same rows a WHERE would, but only after grouping.
            sqlc = sqlc + " HAVING (dbo." & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih2.TextBox1.Text) & "')"
            sqlc = sqlc + " ORDER BY dbo." & KUL.tper & "stkhdet.a_tarih"


            veri = SQL_TABLO(sqlc, "VERI", True, True, True)

            Dim frm As FR_Goster
            frm = New FR_Goster
            frm.R_TUR = "DATA"
            frm.R_DOSYA = "r_stokgun.frx"
            frm.R_VERI = veri
            frm.R_SQL = ""
            frm.MdiParent = genel.F_ANA
            frm.Show()

            eyaz.eyazdll4.FARE(Me, 0)

            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Opens the CARI_Y picker modally. When it closes with a non-empty KOD, its ID goes into
    ''' TextBox1.Tag, its KOD into TextBox1 and its ADI into Label1. An empty KOD leaves all three
    ''' unchanged, and the picker is disposed in both cases.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim frm As New CARI_Y
        frm.ShowDialog()
        If frm.KOD <> "" Then
            TextBox1.Tag = frm.ID
            TextBox1.Text = frm.KOD
            Label1.Text = frm.ADI
        End If
        frm.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
    End Sub

    ''' <summary>
    ''' Each time TextBox1 loses focus, Tag and Label1 are overwritten from VT_BILGI calls on the
    ''' cari table keyed by the typed text, with a_id feeding Tag and a_adi feeding Label1. A typed
    ''' code therefore replaces an id chosen earlier in the picker, and the RadioButton1 path
    ''' filters by this Tag.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        TextBox1.Tag = eyaz.eyazdll4.VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox1.Text)
        Label1.Text = eyaz.eyazdll4.VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox1.Text)
    End Sub

    ''' <summary>
    ''' Enter is marked handled so the box does not process it, and focus moves to Button1. Leaving
    ''' the box raises LostFocus, so Tag and Label1 are refreshed before the click.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            Me.Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' F3 opens the same picker as Button2. The KeyEventArgs is passed where the click handler
    ''' expects EventArgs, and focus returns to the box afterwards.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button2_Click(sender, e)
            Me.TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' GroupBox1 is disabled for the two Kdv choices and enabled for every other choice. The two
    ''' Kdv methods read no radio button and no sort text.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged


        Select Case ComboBox4.Text
            Case Sozlukde_Bul("Alış Faturaları Kdv Matrahları", L_LISAN)
                GroupBox1.Enabled = False
            Case Sozlukde_Bul("Satış Faturaları Kdv Matrahları", L_LISAN)
                GroupBox1.Enabled = False
            Case Else
                GroupBox1.Enabled = True
        End Select
    End Sub
End Class
