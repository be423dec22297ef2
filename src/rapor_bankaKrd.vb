' Builds bank loan reports from a form with a report-type list, two date ranges, a bank picker and
' print and close buttons. On load the list gets four localized entries and the date fields get
' default ranges. The print handler uses the list index to call one of four builders. Each builder
' concatenates SQL over the loan master table joined to the bank table, with optional bank and
' date filters; three of them also query the detail table. All results go to a new FR_Goster with
' a report file name, which is shown as an MDI child of F_ANA.
Imports System.Windows.Forms
Imports eyaz.eyazdll4

Public Class rapor_bankaKrd

    Private Sub rapor_bankaKrd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The list is cleared and refilled in a fixed order, so indexes 0 to 3 line up with the
        ' cases in BTN_Yazdir_Click; reordering these Add calls changes which builder each entry
        ' runs.
        CB_RaporTur.Items.Clear()
        CB_RaporTur.Items.Add(Sozlukde_Bul("Banka Kredi Bilgileri", L_LISAN))
        CB_RaporTur.Items.Add(Sozlukde_Bul("Banka Kredi Detayları", L_LISAN))
        CB_RaporTur.Items.Add(Sozlukde_Bul("Banka Kredi Kalan Ödemeleri", L_LISAN))
        CB_RaporTur.Items.Add(Sozlukde_Bul("Banka Kredi Ödeme Hareketleri", L_LISAN))
        ' Starting at index 0 means that printing without touching the list runs BankaKrediGetir.
        CB_RaporTur.SelectedIndex = 0

        ' The start fields get "01.01." and the end fields get "31.12.", each followed by
        ' TTAR.SENE(TTAR.TARIH), for both the record-date pair and the due-date pair.
        TB_BasTar.TextBox1.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        TB_BasVTar.TextBox1.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        TB_BitTar.TextBox1.Text = "31.12." & TTAR.SENE(TTAR.TARIH)
        TB_BitVTar.TextBox1.Text = "31.12." & TTAR.SENE(TTAR.TARIH)

        ' Chains ENT_GIT targets: start date, then end date, then HL_Banka's button.
        TB_BasTar.ENT_GIT = TB_BitTar
        TB_BitTar.ENT_GIT = HL_Banka.T_Button

        ' The due-date pair is chained the same way and ends on the same HL_Banka button.
        TB_BasVTar.ENT_GIT = TB_BitVTar
        TB_BitVTar.ENT_GIT = HL_Banka.T_Button

        HL_Banka.T_BASLIK.Text = Sozlukde_Bul("Banka Kodu", L_LISAN)
        HL_Banka.T_BASLIK.Tag = "BANKA_Y"

        ' HL_Banka's T_ENT_GIT points at the print button, so the chain from either date pair ends
        ' at BTN_Yazdir.
        HL_Banka.T_ENT_GIT = BTN_Yazdir


        ' The form is placed at (0,0) before Lisan_Yukle is called with "T-SET" and the form
        ' itself.
        Me.Location = New System.Drawing.Point(0, 0)
        Lisan_Yukle("T-SET", Me)

    End Sub

    Private Sub BTN_Kapat_Click(sender As Object, e As EventArgs) Handles BTN_Kapat.Click
        Dispose()
    End Sub

    Private Sub BTN_Yazdir_Click(sender As Object, e As EventArgs) Handles BTN_Yazdir.Click

        ' Each index matches the position where Load added its entry; -1 (nothing selected) or any
        ' other value falls to Case Else and prints nothing.
        Select Case CB_RaporTur.SelectedIndex

            Case 0 : BankaKrediGetir()

            Case 1 : BankaKrediDetGetir()
            Case 2 : BankaKrediOdenecekGetir()
            Case 3 : BankaKrediOdenenler()

            Case Else : Exit Sub

        End Select

    End Sub

    ''' <summary>
    ''' Loan detail report: runs the master query, then a detail query that pairs each schedule row
    ''' with its matching payment row, and sends four tables to r_bankakredidet.frx.
    ''' </summary>
    Private Sub BankaKrediDetGetir()
        Dim TmpStr As String
        Dim T1_TABO As New DataTable, T_TABO As New DataTable
        Dim T2_TABO As New DataTable, T3_TABO As New DataTable

        TmpStr = ""

        TmpStr = "SELECT     Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar,  Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2,"
        ' Single quotes in KUL.FIRAD are doubled so the name stays one N'' literal, returned on
        ' every row as the constant column a_firma.
        TmpStr = TmpStr + " Kredimas.a_vadeay, N'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma"
        TmpStr = TmpStr + " FROM  " & KUL.tfrm & "bnk_kredimas AS Kredimas INNER JOIN"
        TmpStr = TmpStr + " " & KUL.tfrm & "banka AS Banka ON Kredimas.a_bid = Banka.a_id"
        ' Besides dropping rows with a NULL a_id, this gives a WHERE clause that the optional bank
        ' filter can extend with AND.
        TmpStr = TmpStr + " WHERE(Not (Kredimas.a_id Is NULL))"

        ' Val turns the tag into a number; 0, including the 0 Val returns for non-numeric text,
        ' skips the filter and includes all banks.
        If Val(HL_Banka.T_Kod.Tag) <> 0 Then
            TmpStr = TmpStr + " AND (Kredimas.a_bid = " & Val(HL_Banka.T_Kod.Tag) & ") "
        End If

        ' The GROUP BY names every selected column except the a_firma literal, so it only merges
        ' rows that are identical in every column.
        TmpStr = TmpStr + " GROUP BY Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar, Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2, "
        TmpStr = TmpStr + " Kredimas.a_vadeay"
        TmpStr = TmpStr + " HAVING(Not (Kredimas.a_id Is NULL))"

        ' The record-date filter is added to HAVING, which is valid because a_tarih is a grouping
        ' column; it must be appended before ORDER BY.
        If CHB_TarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (Kredimas.a_tarih BETWEEN '" & Me.TB_BasTar.TarihUk & "' AND '" & Me.TB_BitTar.TarihUk & "') "
        End If

        TmpStr = TmpStr + " ORDER BY Banka.a_kod, Kredimas.a_tarih"

        ' The same query text is run twice, under the names "DT" and "DT2", and each result is
        ' later assigned to its own R_VERI slot.
        T1_TABO = SQL_TABLO(TmpStr, "DT", False, False, False)
        T_TABO = SQL_TABLO(TmpStr, "DT2", False, False, False)

        TmpStr = ""

        TmpStr = "SELECT    KrediDet.a_id, KrediDet.a_vtarih, KrediDet.a_aciklama, KrediDet.a_tutar, derivedtbl_1.a_tutar AS a_odeme"
        TmpStr = TmpStr + " FROM " & KUL.tfrm & "bnk_kredidet AS KrediDet LEFT OUTER JOIN"
        ' Payment rows are stored with negative a_sira, and -(a_sira)-1 maps them onto schedule
        ' positions: -1 becomes 0, -2 becomes 1, -5 becomes 4.
        TmpStr = TmpStr + " (SELECT    - (1 * a_sira) - 1  AS a_sira, a_vtarih, a_aciklama, a_tutar, a_ba, a_id"
        TmpStr = TmpStr + "  FROM          " & KUL.tfrm & "bnk_kredidet AS KrediDet2"
        TmpStr = TmpStr + " WHERE      (a_sira < 0) "

        ' With the due-date box checked, payment rows outside the range are dropped inside the
        ' derived table, before the join.
        If CHB_VTarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (a_vtarih BETWEEN '" & Me.TB_BasVTar.TarihUk & "' AND '" & Me.TB_BitVTar.TarihUk & "')"
        End If

        ' A schedule row matches a payment row only when both a_id and the mapped sequence agree.
        ' Example: schedule row (id 7, sira 2) pairs with payment row (id 7, sira -3).
        TmpStr = TmpStr + " ) AS derivedtbl_1 ON KrediDet.a_id = derivedtbl_1.a_id AND KrediDet.a_sira = derivedtbl_1.a_sira"
        ' Only schedule rows (a_sira >= 0) are listed; a_odeme is NULL when the LEFT JOIN finds no
        ' payment row.
        TmpStr = TmpStr + " WHERE     (KrediDet.a_sira >= 0) "

        ' Both filters use the same range, so a schedule row inside the range whose payment row
        ' falls outside it shows a_odeme as NULL.
        If CHB_VTarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (KrediDet.a_vtarih BETWEEN '" & Me.TB_BasVTar.TarihUk & "' AND '" & Me.TB_BitVTar.TarihUk & "')"
        End If

        ' As with the master query, the detail query is run twice under two names, filling R_VERI2
        ' and R_VERI3.
        T2_TABO = SQL_TABLO(TmpStr, "DT3", False, False, False)
        T3_TABO = SQL_TABLO(TmpStr, "DT4", False, False, False)

        ' The viewer receives the two master tables and the two detail tables, with type "DATA3"
        ' and an empty R_SQL, and is shown as an MDI child of F_ANA.
        Dim RaporGoster As New FR_Goster
        RaporGoster.R_TUR = "DATA3"
        RaporGoster.R_DOSYA = "r_bankakredidet.frx"
        RaporGoster.R_VERI = T1_TABO
        RaporGoster.R_VERI1 = T_TABO
        RaporGoster.R_VERI2 = T2_TABO
        RaporGoster.R_VERI3 = T3_TABO
        RaporGoster.R_SQL = ""
        RaporGoster.MdiParent = F_ANA
        RaporGoster.Show()

        ' FARE(Me, 0) is called only after the viewer has been shown.
        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Loan information report: runs only the master query, with the same bank and record-date
    ''' filters, and passes two tables to r_bankakredi.frx.
    ''' </summary>
    Private Sub BankaKrediGetir()

        Dim TmpStr As String
        Dim T1_TABO As New DataTable, T_TABO As New DataTable

        TmpStr = ""

        TmpStr = "SELECT     Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar,  Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2,"
        TmpStr = TmpStr + " Kredimas.a_vadeay, N'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma"
        TmpStr = TmpStr + " FROM  " & KUL.tfrm & "bnk_kredimas AS Kredimas INNER JOIN"
        TmpStr = TmpStr + " " & KUL.tfrm & "banka AS Banka ON Kredimas.a_bid = Banka.a_id"
        TmpStr = TmpStr + " WHERE(Not (Kredimas.a_id Is NULL))"

        If Val(HL_Banka.T_Kod.Tag) <> 0 Then
            TmpStr = TmpStr + " AND (Kredimas.a_bid = " & Val(HL_Banka.T_Kod.Tag) & ") "
        End If

        TmpStr = TmpStr + " GROUP BY Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar, Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2, "
        TmpStr = TmpStr + " Kredimas.a_vadeay"
        TmpStr = TmpStr + " HAVING(Not (Kredimas.a_id Is NULL))"

        If CHB_TarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (Kredimas.a_tarih BETWEEN '" & Me.TB_BasTar.TarihUk & "' AND '" & Me.TB_BitTar.TarihUk & "') "
        End If

        TmpStr = TmpStr + " ORDER BY Banka.a_kod, Kredimas.a_tarih"

        T1_TABO = SQL_TABLO(TmpStr, "DT", False, False, False)
        T_TABO = SQL_TABLO(TmpStr, "DT2", False, False, False)

        Dim RaporGoster As New FR_Goster
        ' Only R_VERI and R_VERI1 are filled here, and the type is "DATA1" instead of the "DATA3"
        ' used by the four-table builders.
        RaporGoster.R_TUR = "DATA1"
        RaporGoster.R_DOSYA = "r_bankakredi.frx"
        RaporGoster.R_VERI = T1_TABO
        RaporGoster.R_VERI1 = T_TABO
        RaporGoster.R_SQL = ""
        RaporGoster.MdiParent = F_ANA
        RaporGoster.Show()

        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Remaining-payments report: the same two queries as BankaKrediDetGetir, except that the
    ''' detail query keeps only schedule rows without a paid amount, and the result goes to
    ''' r_krediodenecek.frx.
    ''' </summary>
    Private Sub BankaKrediOdenecekGetir()
        Dim TmpStr As String
        Dim T1_TABO As New DataTable, T_TABO As New DataTable
        Dim T2_TABO As New DataTable, T3_TABO As New DataTable

        TmpStr = ""

        TmpStr = "SELECT     Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar,  Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2,"
        TmpStr = TmpStr + " Kredimas.a_vadeay, N'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma"
        TmpStr = TmpStr + " FROM  " & KUL.tfrm & "bnk_kredimas AS Kredimas INNER JOIN"
        TmpStr = TmpStr + " " & KUL.tfrm & "banka AS Banka ON Kredimas.a_bid = Banka.a_id"
        TmpStr = TmpStr + " WHERE(Not (Kredimas.a_id Is NULL))"

        If Val(HL_Banka.T_Kod.Tag) <> 0 Then
            TmpStr = TmpStr + " AND (Kredimas.a_bid = " & Val(HL_Banka.T_Kod.Tag) & ") "
        End If

        TmpStr = TmpStr + " GROUP BY Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar, Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2, "
        TmpStr = TmpStr + " Kredimas.a_vadeay"
        TmpStr = TmpStr + " HAVING(Not (Kredimas.a_id Is NULL))"

        If CHB_TarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (Kredimas.a_tarih BETWEEN '" & Me.TB_BasTar.TarihUk & "' AND '" & Me.TB_BitTar.TarihUk & "') "
        End If

        TmpStr = TmpStr + " ORDER BY Banka.a_kod, Kredimas.a_tarih"

        T1_TABO = SQL_TABLO(TmpStr, "DT", False, False, False)
        T_TABO = SQL_TABLO(TmpStr, "DT2", False, False, False)

        TmpStr = ""

        TmpStr = "SELECT    KrediDet.a_id, KrediDet.a_vtarih, KrediDet.a_aciklama, KrediDet.a_tutar, derivedtbl_1.a_tutar AS a_odeme"
        TmpStr = TmpStr + " FROM " & KUL.tfrm & "bnk_kredidet AS KrediDet LEFT OUTER JOIN"
        TmpStr = TmpStr + " (SELECT    - (1 * a_sira) - 1  AS a_sira, a_vtarih, a_aciklama, a_tutar, a_ba, a_id"
        TmpStr = TmpStr + "  FROM          " & KUL.tfrm & "bnk_kredidet AS KrediDet2"
        TmpStr = TmpStr + " WHERE      (a_sira < 0) "

        ' Because this range filter also drops payment rows, a schedule row inside the range that
        ' was paid on a date outside it is listed here as still unpaid.
        If CHB_VTarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (a_vtarih BETWEEN '" & Me.TB_BasVTar.TarihUk & "' AND '" & Me.TB_BitVTar.TarihUk & "')"
        End If

        TmpStr = TmpStr + " ) AS derivedtbl_1 ON KrediDet.a_id = derivedtbl_1.a_id AND KrediDet.a_sira = derivedtbl_1.a_sira"
        ' IS NULL holds when no payment row matched, and also when a matching payment row has a
        ' NULL a_tutar; both cases count as unpaid.
        TmpStr = TmpStr + " WHERE     (KrediDet.a_sira >= 0) AND derivedtbl_1.a_tutar IS NULL "

        If CHB_VTarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (KrediDet.a_vtarih BETWEEN '" & Me.TB_BasVTar.TarihUk & "' AND '" & Me.TB_BitVTar.TarihUk & "')"
        End If

        T2_TABO = SQL_TABLO(TmpStr, "DT3", False, False, False)
        T3_TABO = SQL_TABLO(TmpStr, "DT4", False, False, False)

        Dim RaporGoster As New FR_Goster
        RaporGoster.R_TUR = "DATA3"
        RaporGoster.R_DOSYA = "r_krediodenecek.frx"
        RaporGoster.R_VERI = T1_TABO
        RaporGoster.R_VERI1 = T_TABO
        RaporGoster.R_VERI2 = T2_TABO
        RaporGoster.R_VERI3 = T3_TABO
        RaporGoster.R_SQL = ""
        RaporGoster.MdiParent = F_ANA
        RaporGoster.Show()

        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Paid-movements report: the same queries as BankaKrediOdenecekGetir with the NULL test
    ''' reversed, and the result goes to r_krediodenen.frx.
    ''' </summary>
    Private Sub BankaKrediOdenenler()
        Dim TmpStr As String
        Dim T1_TABO As New DataTable, T_TABO As New DataTable
        Dim T2_TABO As New DataTable, T3_TABO As New DataTable

        TmpStr = ""

        TmpStr = "SELECT     Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar,  Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2,"
        TmpStr = TmpStr + " Kredimas.a_vadeay, N'" + Replace(KUL.FIRAD, "'", "''") + "' as a_firma"
        TmpStr = TmpStr + " FROM  " & KUL.tfrm & "bnk_kredimas AS Kredimas INNER JOIN"
        TmpStr = TmpStr + " " & KUL.tfrm & "banka AS Banka ON Kredimas.a_bid = Banka.a_id"
        TmpStr = TmpStr + " WHERE(Not (Kredimas.a_id Is NULL))"

        If Val(HL_Banka.T_Kod.Tag) <> 0 Then
            TmpStr = TmpStr + " AND (Kredimas.a_bid = " & Val(HL_Banka.T_Kod.Tag) & ") "
        End If

        TmpStr = TmpStr + " GROUP BY Kredimas.a_id, Banka.a_kod, Banka.a_adi, Kredimas.a_tarih, Kredimas.a_islno, Kredimas.a_belno, Kredimas.a_aciklama,"
        TmpStr = TmpStr + " Kredimas.a_kreditutari, Kredimas.a_tutar, Kredimas.a_ekmasraf3, Kredimas.a_sigorta,"
        TmpStr = TmpStr + " Kredimas.a_faizorani, Kredimas.a_faiztutari, Kredimas.a_masraf, Kredimas.a_ekmasraf1, Kredimas.a_ekmasraf2, "
        TmpStr = TmpStr + " Kredimas.a_vadeay"
        TmpStr = TmpStr + " HAVING(Not (Kredimas.a_id Is NULL))"

        If CHB_TarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (Kredimas.a_tarih BETWEEN '" & Me.TB_BasTar.TarihUk & "' AND '" & Me.TB_BitTar.TarihUk & "') "
        End If

        TmpStr = TmpStr + " ORDER BY Banka.a_kod, Kredimas.a_tarih"

        T1_TABO = SQL_TABLO(TmpStr, "DT", False, False, False)
        T_TABO = SQL_TABLO(TmpStr, "DT2", False, False, False)

        TmpStr = ""

        TmpStr = "SELECT    KrediDet.a_id, KrediDet.a_vtarih, KrediDet.a_aciklama, KrediDet.a_tutar, derivedtbl_1.a_tutar AS a_odeme"
        TmpStr = TmpStr + " FROM " & KUL.tfrm & "bnk_kredidet AS KrediDet LEFT OUTER JOIN"
        TmpStr = TmpStr + " (SELECT    - (1 * a_sira) - 1  AS a_sira, a_vtarih, a_aciklama, a_tutar, a_ba, a_id"
        TmpStr = TmpStr + "  FROM          " & KUL.tfrm & "bnk_kredidet AS KrediDet2"
        TmpStr = TmpStr + " WHERE      (a_sira < 0) "

        If CHB_VTarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (a_vtarih BETWEEN '" & Me.TB_BasVTar.TarihUk & "' AND '" & Me.TB_BitVTar.TarihUk & "')"
        End If

        TmpStr = TmpStr + " ) AS derivedtbl_1 ON KrediDet.a_id = derivedtbl_1.a_id AND KrediDet.a_sira = derivedtbl_1.a_sira"
        ' IS NOT NULL is the exact complement of the remaining-payments condition under the same
        ' filters, so the rows of this report and of that one together make up the rows of the
        ' detail report.
        TmpStr = TmpStr + " WHERE     (KrediDet.a_sira >= 0) AND derivedtbl_1.a_tutar IS NOT NULL "

        If CHB_VTarihAra.Checked = True Then
            TmpStr = TmpStr + " AND (KrediDet.a_vtarih BETWEEN '" & Me.TB_BasVTar.TarihUk & "' AND '" & Me.TB_BitVTar.TarihUk & "')"
        End If

        T2_TABO = SQL_TABLO(TmpStr, "DT3", False, False, False)
        T3_TABO = SQL_TABLO(TmpStr, "DT4", False, False, False)

        Dim RaporGoster As New FR_Goster
        RaporGoster.R_TUR = "DATA3"
        ' Apart from the NULL test in the detail query and this file name, this builder matches
        ' BankaKrediOdenecekGetir, so a change to the shared query text must be made in all three
        ' detail builders.
        RaporGoster.R_DOSYA = "r_krediodenen.frx"
        RaporGoster.R_VERI = T1_TABO
        RaporGoster.R_VERI1 = T_TABO
        RaporGoster.R_VERI2 = T2_TABO
        RaporGoster.R_VERI3 = T3_TABO
        RaporGoster.R_SQL = ""
        RaporGoster.MdiParent = F_ANA
        RaporGoster.Show()

        FARE(Me, 0)

    End Sub
End Class
