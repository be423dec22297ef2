' Builds four loyalty-point reports from SQL queries and shows each one in a new FR_Goster child
' window bound to a .frx report file. On load, the form fills the report list and the warehouse
' and document-type combos. Changing the selected report enables those two filters only for the
' used-points report, the only query that reads them. The button sends the selected report's text
' to one of four query methods. Each query takes its date range from ALTAR1/ALTAR2 through
' TTAR.TR2UK and prefixes table names with KUL.tfrm or KUL.tper.
Imports eyaz
Public Class rapor_puan
    Private Sub rapor_puan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        C_RAPORLAR.Items.Clear()

        C_RAPORLAR.Items.Add("Cari Puan Durumu")
        C_RAPORLAR.Items.Add("Günlük Kullanılan Puanlar")
        C_RAPORLAR.Items.Add("Günlük Kazanılan Puanlar")
        C_RAPORLAR.Items.Add("Günlük İade Edilen Puanlar")
        ' Moving from no selection to index 0 raises SelectedIndexChanged, so the warehouse and
        ' type filters start out disabled for "Cari Puan Durumu".
        C_RAPORLAR.SelectedIndex = 0

        depo_doldur(C_DEPO)
        tur_doldur(C_BELGETUR)
    End Sub
    ''' <summary>
    ''' Lists ambar rows ordered by name, with a_id as the value and a_adi as the display text.
    ''' XL_Tumu is passed here and is the same text GHarcananPuanlar compares against to skip the
    ''' warehouse filter.
    ''' </summary>
    Public Sub depo_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim veriTablo As New DataTable
        Dim SORGSTR As String
        SORGSTR = ""
        SORGSTR = "SELECT a_id AS id, a_adi AS adi"
        SORGSTR = SORGSTR & " FROM " & eyazdll4.KUL.tfrm & "ambar"
        SORGSTR = SORGSTR & " ORDER BY a_adi"
        veriTablo = eyazdll4.SQL_TABLO(SORGSTR, "T", False, False, False)
        eyazdll4.LCD_doldur(veriTablo, "id", "adi", cb, 0, eyazdll4.XL_Tumu)
    End Sub
    ''' <summary>
    ''' Loads only the maxid rows whose a_tur is SCFAT or SCIRS, with a_id as the value;
    ''' GHarcananPuanlar reads that value as the a_tur to filter on.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim veriTablo As New DataTable
        Dim SORGSTR As String
        SORGSTR = "Select a_gc, a_id, a_kod, a_adi"
        SORGSTR = SORGSTR & " From " & eyazdll4.KUL.tper & "maxid"
        SORGSTR = SORGSTR & " Where  a_tur = N'SCFAT' OR a_tur = N'SCIRS'"
        SORGSTR = SORGSTR & " Order By a_adi"

        veriTablo = eyazdll4.SQL_TABLO(SORGSTR, "T", False, False, False)
        eyazdll4.LCD_doldur(veriTablo, "a_id", "a_adi", cb, 0, eyazdll4.XL_Tumu)
    End Sub
    Private Sub GHarcananPuanlar()
        Dim veriTablo As New DataTable
        Dim pSTR As String
        Dim B_STR As String = ""

        ' Every used-points row must have a_katur 99, whatever filters are chosen.
        Dim GC_STR As String = " AND STKHARTBL.a_katur = 99"
        Dim A_STR As String
        ' Val returns 0 for non-numeric text, so a selection without a numeric value falls into
        ' the branch covering all five types.
        Dim TUR_ID As Long = Val(Trim(C_BELGETUR.SelectedValue.ToString))
        ' With no specific type, rows of a_tur 10, 11, 14, 15 or 16 are accepted. Choosing a type
        ' whose id is 14 instead yields " AND (STKHARTBL.a_tur = 14)".
        If TUR_ID = 0 Then
            A_STR = " AND ("
            A_STR = A_STR & "STKHARTBL.a_tur = " & 10 & " or "
            A_STR = A_STR & "STKHARTBL.a_tur = " & 11 & " or "
            A_STR = A_STR & "STKHARTBL.a_tur = " & 14 & " or "
            A_STR = A_STR & "STKHARTBL.a_tur = " & 15 & " or "
            A_STR = A_STR & "STKHARTBL.a_tur = " & 16 & ""
            A_STR = A_STR & ")"
        Else
            A_STR = " AND (STKHARTBL.a_tur = " & TUR_ID & ")"
        End If


        ' The displayed text is compared rather than the value, so only the XL_Tumu entry removes
        ' the warehouse condition.
        If Not C_DEPO.Text = eyazdll4.XL_Tumu Then
            B_STR = " AND (STKHARTBL.a_ambar_id = " & Trim(C_DEPO.SelectedValue.ToString) & ")"
        Else
            B_STR = ""
        End If
        pSTR = ""
        ' The company name is quote-doubled and emitted as a constant column so the report can
        ' print it on every row.
        pSTR = pSTR & "SELECT N'" & Replace(eyazdll4.KUL.FIRAD, "'", "''") & "' AS firma ,  STKHARTBL.a_tarih, STKHARTBL.a_giskonto, STKHARTBL.a_isktop, STKHARTBL.a_kdvtop, STKHARTBL.a_tuttop, STKHARTBL.a_harpuan, CARITBL.a_adi, "
        pSTR = pSTR & " Ambar.a_adi AS DepoAdi"
        pSTR = pSTR & " FROM " & eyazdll4.KUL.tper & "stkhmas AS STKHARTBL INNER JOIN"
        pSTR = pSTR & " " & eyazdll4.KUL.tfrm & "cari AS CARITBL ON STKHARTBL.a_cari_id = CARITBL.a_id INNER JOIN"
        pSTR = pSTR & " " & eyazdll4.KUL.tfrm & "ambar AS Ambar ON STKHARTBL.a_ambar_id = Ambar.a_id"
        ' Both dates are converted by TR2UK and quote-escaped. The three extra clauses each begin
        ' with AND, so their order does not matter but they must follow the closing parenthesis of
        ' the date range.
        pSTR = pSTR & " WHERE (STKHARTBL.a_tarih BETWEEN N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR1.TextBox1.Text), "'", "''") & "' AND N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR2.TextBox1.Text), "'", "''") & "')" & GC_STR & B_STR & A_STR & ""
        veriTablo = eyazdll4.SQL_TABLO(pSTR, "VERI", True, True, True)
        ' R_SQL is left empty and the ready table is passed through R_VERI. The window opens as an
        ' MDI child of genel.F_ANA, and each click opens a new one.
        Dim FR_Fat As New FR_Goster
        FR_Fat.R_TUR = "DATA"
        FR_Fat.R_DOSYA = "r_harpuan.frx"
        FR_Fat.R_VERI = veriTablo
        FR_Fat.R_SQL = ""
        FR_Fat.MdiParent = genel.F_ANA
        FR_Fat.Show()
    End Sub
    Private Sub CPuanDurumu()
        Dim veriTablo As New DataTable
        Dim pSTR As String
        pSTR = ""
        ' Gpuan is selected as a constant 0 only to create the column, which the loop below
        ' overwrites.
        pSTR = pSTR & "SELECT N'" & Replace(eyazdll4.KUL.FIRAD, "'", "''") & "' AS firma ,  SUM(PCariTbl.a_hpuan) AS a_hpuan, SUM(PCariTbl.a_kpuan) AS a_kpuan, CariTbl.a_adi, 0 AS Gpuan"
        pSTR = pSTR & " FROM  " + eyazdll4.KUL.tfrm & "puancari AS PCariTbl INNER JOIN"
        pSTR = pSTR & " " + eyazdll4.KUL.tfrm & "cari AS CariTbl ON PCariTbl.a_cid = CariTbl.a_id"
        pSTR = pSTR & " WHERE (PCariTbl.a_fattar BETWEEN N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR1.TextBox1.Text), "'", "''") & "' AND N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR2.TextBox1.Text), "'", "''") & "')"
        ' Totals are grouped by customer name alone, not by a_cid.
        pSTR = pSTR & " GROUP BY CariTbl.a_adi"
        veriTablo = eyazdll4.SQL_TABLO(pSTR, "VERI", True, True, True)

        Dim sayac As Integer
        For sayac = 0 To veriTablo.Rows.Count - 1 'Is the maximum rows in data table
            ' NULD reads each sum per row, and the balance is earned minus used; for example,
            ' a_kpuan 120 and a_hpuan 45 give Gpuan 75.
            veriTablo.Rows(sayac).Item("Gpuan") = eyazdll4.NULD(veriTablo, sayac, "a_kpuan") - eyazdll4.NULD(veriTablo, sayac, "a_hpuan")
        Next

        Dim FR_fiad As New FR_Goster
        FR_fiad.R_TUR = "DATA"
        FR_fiad.R_DOSYA = "r_puan.frx"
        FR_fiad.R_VERI = veriTablo
        FR_fiad.R_SQL = ""
        FR_fiad.MdiParent = genel.F_ANA
        FR_fiad.Show()
    End Sub
    Private Sub GKazanilanPuanlar()
        Dim veriTablo As New DataTable
        Dim pSTR As String
        pSTR = ""
        pSTR = pSTR & "SELECT N'" & Replace(eyazdll4.KUL.FIRAD, "'", "''") & "' AS firma ,CARITBL.a_adi, PUANCARITBL.a_kpuan, PUANCARITBL.a_kytl, PUANCARITBL.a_fattutar, PUANCARITBL.a_fattar"
        pSTR = pSTR & " FROM  " + eyazdll4.KUL.tfrm & "puancari AS PUANCARITBL INNER JOIN"
        pSTR = pSTR & " " + eyazdll4.KUL.tfrm & "cari AS CARITBL ON PUANCARITBL.a_cid = CARITBL.a_id"
        ' Only a_tip 1 rows are listed as earned points.
        pSTR = pSTR & " WHERE (PUANCARITBL.a_fattar BETWEEN N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR1.TextBox1.Text), "'", "''") & "' AND N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR2.TextBox1.Text), "'", "''") & "') AND PUANCARITBL.a_tip=1"
        veriTablo = eyazdll4.SQL_TABLO(pSTR, "VERI", True, True, True)
        Dim FR_fiad As New FR_Goster
        FR_fiad.R_TUR = "DATA"
        FR_fiad.R_DOSYA = "r_kazpuan.frx"
        FR_fiad.R_VERI = veriTablo
        FR_fiad.R_SQL = ""
        FR_fiad.MdiParent = genel.F_ANA
        FR_fiad.Show()
    End Sub
    Private Sub GIadePuanlar()
        Dim veriTablo As New DataTable
        Dim pSTR As String
        pSTR = ""
        pSTR = pSTR & "SELECT N'" & Replace(eyazdll4.KUL.FIRAD, "'", "''") & "' AS firma  ,  CARITBL.a_adi, PUANCARITBL.a_kpuan, PUANCARITBL.a_kytl, PUANCARITBL.a_fattutar, PUANCARITBL.a_fattar"
        pSTR = pSTR & " FROM  " + eyazdll4.KUL.tfrm & "puancari AS PUANCARITBL INNER JOIN"
        pSTR = pSTR & " " + eyazdll4.KUL.tfrm & "cari AS CARITBL ON PUANCARITBL.a_cid = CARITBL.a_id"
        ' Only a_tip 3 rows are listed as returned points.
        pSTR = pSTR & " WHERE (PUANCARITBL.a_fattar BETWEEN N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR1.Text), "'", "''") & "' AND N'" & Replace(eyazdll4.TTAR.TR2UK(ALTAR2.Text), "'", "''") & "') AND PUANCARITBL.a_tip=3"
        veriTablo = eyazdll4.SQL_TABLO(pSTR, "VERI", True, True, True)
        Dim FR_fiad As New FR_Goster
        FR_fiad.R_TUR = "DATA"
        FR_fiad.R_DOSYA = "r_iadepuan.frx"
        FR_fiad.R_VERI = veriTablo
        FR_fiad.R_SQL = ""
        FR_fiad.MdiParent = genel.F_ANA
        FR_fiad.Show()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Matching is on the visible text, so these strings must stay identical to the ones added
        ' in rapor_puan_Load, or the click does nothing.
        Select Case C_RAPORLAR.Text
            Case "Günlük Kazanılan Puanlar"
                GKazanilanPuanlar()
            Case "Günlük Kullanılan Puanlar"
                GHarcananPuanlar()
            Case "Günlük İade Edilen Puanlar"
                GIadePuanlar()
            Case "Cari Puan Durumu"
                CPuanDurumu()
        End Select
    End Sub

    Private Sub C_RAPORLAR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_RAPORLAR.SelectedIndexChanged
        ' Only the used-points report enables the warehouse and type combos, since the other three
        ' queries ignore them.
        Select Case C_RAPORLAR.Text
            Case "Cari Puan Durumu"
                C_DEPO.Enabled = False
                C_BELGETUR.Enabled = False
            Case "Günlük Kullanılan Puanlar"
                C_DEPO.Enabled = True
                C_BELGETUR.Enabled = True
            Case "Günlük Kazanılan Puanlar"
                C_DEPO.Enabled = False
                C_BELGETUR.Enabled = False
            Case "Günlük İade Edilen Puanlar"
                C_DEPO.Enabled = False
                C_BELGETUR.Enabled = False
        End Select
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Dispose closes this form; report windows it already opened belong to genel.F_ANA and
        ' stay open.
        Me.Dispose()
    End Sub
End Class
