' Handlers for a report screen on stock movements per current account (cari). Button1 builds one
' grouped query over a chosen account's movements in a date range and opens the result in a report
' viewer. Button3 queues one tbl_smsgon row for each XGrid1 row that has both a code and a phone
' number. BUL rebuilds the current user's rows in the scratch table tbl_gsmik from XGrid1's a_id
' values, then fills in totals from matching stkhdet rows. Button5 and Button7 each call BUL first
' and then read that table back: Button5 keeps rows with matches and Button7 keeps rows with none.
Imports eyaz.eyazdll4

Partial Public Class rapor_caristok
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Cumle As String = ""
        ' Tag holds the chosen account's id; Val returns 0 when the Tag is empty or not numeric,
        ' so 0 means no account is selected.
        Dim DT, DTFirma As New DataTable
        If Val(HL_Cari1.T_Kod.Tag) = 0 Then
            SORU("Uyarı", "Cari seçilneden sorgu çalıştırılamaz.", "T")
            HL_Cari1.Focus()
            Exit Sub
        End If
        ' Turler_Secili returns False to stop the query; that check also runs before the cursor
        ' and button are changed.
        If Not Turler_Secili() Then Exit Sub
        FARE(Me, 1)
        ' The button stays disabled while the query runs so a second click cannot start another
        ' one.
        Button1.Enabled = False
        Dim FG As FR_Goster
        Cumle = ""
        ' Rows are grouped by depot, stock, author and publisher, and the four quantity and amount
        ' columns are summed over each group.
        Cumle &= "SELECT " & KUL.tfrm & "ambar.a_adi AS Depo_Adi, " & KUL.tfrm & "stok.a_kod AS Stok_Kod, " & KUL.tfrm & "stok.a_adi AS Stok_Adi, " & KUL.tfrm & "stok.a_grup1 AS Stok_Grup, "
        Cumle &= " " & KUL.tfrm & "yazar.a_adi AS Yazar, " & KUL.tfrm & "yayinevi.a_adi AS Yayin, SUM(" & KUL.tper & "stkhdet.a_mik) AS T_Miktar, SUM(" & KUL.tper & "stkhdet.a_tutar) "
        Cumle &= " AS T_Tutar, SUM(" & KUL.tper & "stkhdet.a_isktut) AS T_Isk, SUM(" & KUL.tper & "stkhdet.a_kdvtut) AS T_Kdv, "
        ' These header values are repeated as constant columns on every row so the report can
        ' print them. Single quotes are doubled so each value stays inside its N'...' literal.
        Cumle &= " N'" & Replace(KUL.FIRAD, "'", "''") & "' As Bel_Firma, "
        Cumle &= " N'" & Ttextbox1.TarihTr & "' As Bel_BasTar, "
        Cumle &= " N'" & Ttextbox2.TarihTr & "' As Bel_BitTar, "
        Cumle &= " N'" & Replace(HL_Cari1.T_Kod.Text, "'", "''") & "' As Bel_CariKodu, "
        Cumle &= " N'" & Replace(HL_Cari1.T_Adi.Text, "'", "''") & "' As Bel_CariAdi, "
        Cumle &= " N'" & Replace(ComboBox1.Text, "'", "''") & "' As Bel_BelgeTuru, "
        ' Here quotes are removed rather than doubled.
        Cumle &= " N'" & CbM_Depo.X_Secilenler("AD").Replace("'", "") & "' As Bel_BelgeDepo ,"
        ' The sub-unit columns are also in the GROUP BY. So one stock in one depot gives one row
        ' per distinct sub-unit combination, not one row overall.
        Cumle &= " " & KUL.tper & "stkhdet.a_sbrm, " & KUL.tper & "stkhdet.a_sbrmcrp, " & KUL.tper & "stkhdet.a_sbrmmik, " & KUL.tper & "stkhdet.a_sbrmfiy"
        Cumle &= " FROM " & KUL.tper & "stkhdet INNER JOIN"
        Cumle &= " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkhdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id INNER JOIN"
        ' Author and publisher use LEFT joins, so a stock with no author or publisher still
        ' appears, with NULL in those columns. Depot and stock use INNER joins, so a movement with
        ' no matching depot or stock is dropped.
        Cumle &= " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
        Cumle &= " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        Cumle &= " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id "
        ' TarihTr formats the dates for display in the header, while TarihUk is the form used in
        ' the BETWEEN filter.
        Cumle &= " WHERE (" & KUL.tper & "stkhdet.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "') "
        Cumle &= " AND (" & KUL.tper & "stkhdet.a_cari_id = " & Val(HL_Cari1.T_Kod.Tag) & ")"
        ' ComboBox1's text is compared with the translated labels. Sales use the type ids from
        ' CbM_Sat and purchases use those from CbM_Al; any other choice adds no type filter.
        If ComboBox1.Text = Sozlukde_Bul("Satışlar", L_LISAN) Then Cumle &= " AND (" & KUL.tper & "stkhdet.a_tur IN(" & CbM_Sat.X_Secilenler("ID") & ")) "
        If ComboBox1.Text = Sozlukde_Bul("Alışlar", L_LISAN) Then Cumle &= " AND (" & KUL.tper & "stkhdet.a_tur IN(" & CbM_Al.X_Secilenler("ID") & ")) "
        ' The depot filter is added only when at least one depot is selected; with none selected,
        ' all depots are included.
        If CbM_Depo.X_Secilenler("ID") <> "" Then Cumle &= " AND (" & KUL.tper & "stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        Cumle &= " GROUP BY " & KUL.tfrm & "ambar.a_adi, " & KUL.tfrm & "stok.a_grup1, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi, " & KUL.tfrm & "yazar.a_adi, " & KUL.tfrm & "yayinevi.a_adi,"
        Cumle &= KUL.tper & "stkhdet.a_sbrm, " & KUL.tper & "stkhdet.a_sbrmcrp," & KUL.tper & "stkhdet.a_sbrmmik," & KUL.tper & "stkhdet.a_sbrmfiy"
        DT = SQL_TABLO(Cumle, "VERI", True, True, True)
        FG = New FR_Goster
        ' The viewer is handed the finished table in R_VERI and an empty R_SQL.
        FG.R_TUR = "DATA"
        Cumle = ""
        Cumle = "SELECT  a_id, a_kod, a_adi, a_faliyet"
        Cumle &= " FROM tbl_firma"
        Cumle &= " WHERE(a_id = " & Val(KUL.FIRMA) & ")"

        DTFirma = SQL_TABLO(Cumle, "T", False, False, False)
        ' Reads the activity field from the company's first row. Only the translated "Kitap
        ' Kırtasiye" value gets the r_caristok layout; every other value gets r_caristok0.
        If NULA(DTFirma, 0, "a_faliyet") = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            FG.R_DOSYA = "r_caristok.frx"
        Else
            FG.R_DOSYA = "r_caristok0.frx"
        End If
        FG.R_VERI = DT
        FG.R_SQL = ""
        FG.MdiParent = F_ANA
        FG.Show()
        FARE(Me, 0)
        Ttextbox1.Focus()
        FARE(Me, 0)
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Walks every XGrid1 row and inserts a message row holding the user code, account code, name
    ''' and phone number.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim bs_kod, bs_gsm, bs_adi, cumle As String
        Dim sonuc As Boolean
        Dim x, say As Integer
        bs_kod = ""
        bs_gsm = ""
        bs_adi = ""
        cumle = ""
        x = 0
        say = 0
        For x = 0 To XGrid1.RowCount - 1
            bs_kod = NULA(XGrid1, x, "Cari_Kodu")
            bs_adi = NULA(XGrid1, x, "Cari_Adi")
            bs_gsm = NULA(XGrid1, x, "a_fgsm")
            ' A row missing either the code or the phone number is skipped without a message.
            If bs_kod <> "" And bs_gsm <> "" Then
                cumle = ""
                cumle = "INSERT INTO tbl_smsgon"
                cumle &= " (a_kulid, a_kod, a_adi, a_gsm)"
                cumle &= " VALUES (" & KUL.KOD & ", N'" & Replace(bs_kod, "'", "''") & "', N'" & Replace(bs_adi, "'", "''") & "', N'" & Replace(bs_gsm, "'", "''") & "')"
                sonuc = SQL_KOS(cumle, False)
                ' Only inserts for which SQL_KOS returns True are counted, so the total shown can
                ' be lower than the number of rows tried.
                If sonuc = True Then say += 1
            End If
        Next
        SORU("Dikkat!!!", say & Sozlukde_Bul(" Adet Mesajlar Oluşturuldu!!SMS Modülünden gönderebilirsiniz.", L_LISAN), "T")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim sb1 As New STOK_GRUP5
        ' KOD is cleared before the dialog opens, so TextBox8 gets whatever the dialog leaves in
        ' it, or an empty string if the dialog sets nothing.
        sb1.KOD = ""
        sb1.ShowDialog()
        TextBox8.Text = sb1.KOD
        sb1.Dispose()
        TextBox8.Focus()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim sb2 As New STOK_GRUP6
        ' Same pattern as Button4, but HangiForm is also set before the dialog is shown.
        sb2.HangiForm = "StokGrup6"
        sb2.KOD = ""
        sb2.ShowDialog()
        TextBox9.Text = sb2.KOD
        sb2.Dispose()
        TextBox9.Focus()
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ' Calistir is called right after Birlikte is set, so the new checkbox state is applied at
        ' once.
        SGruplar1.Birlikte = CheckBox5.Checked
        SGruplar1.Calistir()
    End Sub

    ''' <summary>
    ''' Fills tbl_gsmik in three passes. First it deletes the user's old rows, then inserts one
    ''' zeroed row per XGrid1 row, then updates each row with totals from stkhdet. Sat_Tur and
    ''' Depolar are comma-separated id lists placed inside IN(...). Cari_Id 0 means any account, and
    ''' T1 and T2 are dates converted by TTAR.TR2UK.
    ''' </summary>
    Sub BUL(ByVal Sat_Tur As String, ByVal T1 As String, ByVal T2 As String, ByVal Cari_Id As Long, ByVal Depolar As String)
        Dim cumle As String = ""
        Dim DTI, DTA As New DataTable
        Dim i, z As Long
        Dim x As Long
        Dim x_As As Double
        i = 0
        z = 0
        x = 0
        x_As = 0
        cumle = ""
        ' Rows are keyed by a_user, so clearing and refilling affects only the current user's
        ' rows.
        cumle = "DELETE "
        cumle &= " FROM tbl_gsmik"
        cumle &= " WHERE a_user = " & Val(KUL.KOD) & ""
        SQL_KOS(cumle, False)
        For i = 0 To XGrid1.RowCount - 1
            cumle = ""
            cumle = "INSERT INTO tbl_gsmik (a_user, a_id, a_gir, a_cik, a_girmaliyet, a_cikmaliyet)"
            cumle &= " VALUES "
            cumle &= " ( "
            cumle &= " " & Val(KUL.KOD) & ", "
            ' The XGrid1 a_id value becomes tbl_gsmik.a_id. Callers later join it to stok.a_id.
            cumle &= " " & NULN(XGrid1, CInt(i), "a_id") & ", "
            cumle &= " " & 0 & ", "
            cumle &= " " & 0 & ", "
            cumle &= " " & 0 & ", "
            cumle &= " " & 0 & " "
            cumle &= " ) "
            SQL_KOS(cumle, False)
        Next
        cumle = ""
        cumle = "SELECT a_user, a_id, a_gir, a_cik, a_girmaliyet, a_cikmaliyet"
        cumle &= " FROM tbl_gsmik"
        cumle &= " WHERE a_user = " & Val(KUL.KOD) & ""
        ' The rows are read back from the table, not taken from the grid, so each UPDATE below
        ' targets exactly one inserted row.
        DTA = SQL_TABLO(cumle, "T", False, False, False)

        For i = 0 To DTA.Rows.Count - 1
            cumle = ""
            cumle = "SELECT a_id, a_cari_id, a_stok_id, SUM(a_mik) AS Adet, SUM(a_tutar) AS Tutar"
            cumle &= " FROM " & KUL.tper & "stkhdet"
            cumle &= " WHERE   "
            cumle &= " ("
            cumle &= " a_tur IN (" & Sat_Tur & ") "
            cumle &= " ) "
            If Depolar <> "" Then cumle &= " AND (a_ambar_id IN(" & Depolar & "))"
            cumle &= " AND (a_tarih BETWEEN N'" & TTAR.TR2UK(T1) & "' and N'" & TTAR.TR2UK(T2) & "')"
            ' Grouping by a_id makes each movement line a separate row, so the row count is the
            ' number of matching lines for this stock.
            cumle &= " GROUP BY a_id, a_cari_id, a_stok_id"
            ' When Cari_Id is 0 only the stock is filtered; otherwise the movement must also
            ' belong to that account.
            If Cari_Id = 0 Then
                cumle &= " HAVING (a_stok_id = " & NULN(DTA, i, "a_id") & ")"
            Else
                cumle &= " HAVING (a_cari_id = " & Cari_Id & ") AND (a_stok_id = " & NULN(DTA, i, "a_id") & ")"
            End If
            DTI = SQL_TABLO(cumle, "T", False, False, False)

            x_As = 0
            x = 0
            ' Example: three matching lines with Adet 2, 5 and 1 and Tutar 10, 20 and 5 give a_gir
            ' = 3, a_cik = 8 and a_cikmaliyet = 35; a_girmaliyet is always written as 0.
            For z = 0 To DTI.Rows.Count - 1
                x += NULN(DTI, z, "Adet")
                x_As += NULD(DTI, z, "Tutar")
            Next
            cumle = ""
            cumle = "UPDATE tbl_gsmik"
            cumle &= " SET "
            cumle &= "  a_gir        = " & DTI.Rows.Count & "  "
            cumle &= " ,a_girmaliyet = " & 0 & " "
            cumle &= " ,a_cik        = " & x & " "
            cumle &= " ,a_cikmaliyet = " & x_As & " "
            cumle &= " WHERE a_user = " & NULN(DTA, i, "a_user") & " AND" & " a_id = " & NULN(DTA, i, "a_id") & ""
            SQL_KOS(cumle, False)
        Next
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' BUL puts the selected ids straight into IN(...), so at least one sales type must be
        ' chosen.
        If CbM_Sat2.X_Secilenler("ID") = "" Then
            MKUTU("Satış Türleri Seçilmelidir.", "T", "Uyarı")
            CbM_Sat2.Focus()
            Exit Sub
        End If
        Dim cumle As String = ""
        Dim DT As New DataTable
        Dim FG As FR_Goster
        FARE(Me, 1)
        ' BUL must run first because the SELECT below only reads the rows it writes into
        ' tbl_gsmik.
        BUL(CbM_Sat2.X_Secilenler("ID"), Ttextbox3.TextBox1.Text, Ttextbox4.TextBox1.Text, Val(HL_Cari2.T_Kod.Tag), CbMs1.X_Secilenler("ID"))
        cumle = ""
        DT = New DataTable
        FG = New FR_Goster
        cumle = ""
        cumle = "SELECT tbl_gsmik.a_user, tbl_gsmik.a_id, tbl_gsmik.a_gir, tbl_gsmik.a_cik, tbl_gsmik.a_girmaliyet, tbl_gsmik.a_cikmaliyet, YAZAR.a_kod AS YAZAR_KODU, "
        cumle &= " YAZAR.a_adi AS YAZAR_ADI, YAYIN.a_kod AS YAYIN_KODU, YAYIN.a_adi AS YAYIN_ADI, STOK.a_kod, STOK.a_adi, STOK.a_aadi, STOK.a_birim, STOK.a_tur, "
        cumle &= " STOK.a_ekod, STOK.a_eadi, STOK.a_okod, STOK.a_barkod, STOK.a_1birim, STOK.a_1brmcar, STOK.a_2birim, STOK.a_2brmcar, STOK.a_alkdvor, STOK.a_sakdvor, "
        cumle &= " STOK.a_aisk, STOK.a_sisk, STOK.a_acik, STOK.a_giren, STOK.a_cikan, STOK.a_kalan, STOK.a_afiyat, STOK.a_sfiyat, STOK.a_flkul, STOK.a_afliste, STOK.a_sfliste, "
        cumle &= " STOK.a_cuser, STOK.a_cdate, STOK.a_ctime, STOK.a_muser, STOK.a_mdate, STOK.a_mtime, STOK.a_bloke, STOK.a_grup1, STOK.a_grup2, STOK.a_grup3, "
        cumle &= " STOK.a_aon, STOK.a_son, STOK.a_afkurid, STOK.a_sfkurid, STOK.a_fcarp, STOK.a_yazar, STOK.a_yayinevi, STOK.a_malim, STOK.a_muretim_giris, "
        cumle &= " STOK.a_malim_iade, STOK.a_mdiger_giris, STOK.a_malim_indirim, STOK.a_msatis, STOK.a_msarf, STOK.a_mfire, STOK.a_msatis_iade, STOK.a_msatis_indirim, "
        cumle &= " STOK.a_mdiger_cikis, STOK.a_otvid, STOK.a_kresim, STOK.a_bresim, STOK.a_ofiyat1, STOK.a_ofiyat2, STOK.a_ofiyat3, STOK.a_ofiyat4, STOK.a_ofiyat5, "
        cumle &= " STOK.a_ofiyat6, STOK.a_ofkurid1, STOK.a_ofkurid2, STOK.a_ofkurid3, STOK.a_ofkurid4, STOK.a_ofkurid5, STOK.a_ofkurid6, STOK.a_puan, STOK.a_tplu, "
        cumle &= " STOK.a_ykasa, STOK.a_bartip, STOK.a_marka, STOK.a_model, STOK.a_raf, STOK.a_grup4, STOK.a_grup5, STOK.a_grup6, STOK.a_intpfiyat, STOK.a_intvfiyat, "
        cumle &= " STOK.a_akpas, STOK.a_pesfkurid, STOK.a_vadfkurid, STOK.a_mailkgilkc, STOK.a_mailkgilkctar, STOK.a_masongilkc, STOK.a_masongilkctar, STOK.a_mayuragort, "
        cumle &= " STOK.a_mayuragorttar, STOK.a_1brmbar, STOK.a_1brmfiy, STOK.a_1brmkurid, STOK.a_2brmbar, STOK.a_2brmfiy, STOK.a_2brmkurid, STOK.a_oivy, "
        cumle &= " STOK.a_mauretim, STOK.a_mauretimtar, STOK.a_xen, STOK.a_xboy, STOK.a_xyuk, STOK.a_xagir, STOK.a_xrenk, STOK.a_xursur, STOK.a_resim, STOK.a_selo, STOK.a_kdvdh "
        cumle &= " FROM tbl_gsmik INNER JOIN"
        cumle &= " " & KUL.tfrm & "stok AS STOK ON tbl_gsmik.a_id = STOK.a_id LEFT OUTER JOIN"
        cumle &= " " & KUL.tfrm & "yayinevi AS YAYIN ON STOK.a_yayinevi = YAYIN.a_id LEFT OUTER JOIN"
        cumle &= " " & KUL.tfrm & "yazar AS YAZAR ON STOK.a_yazar = YAZAR.a_id"
        ' a_gir > 0 keeps only stocks with at least one matching movement line. Stock, author and
        ' publisher columns are added to each row for the grid and the report.
        cumle &= " WHERE(tbl_gsmik.a_user = " & Val(KUL.KOD) & ") and (tbl_gsmik.a_gir > 0) "

        DT = SQL_TABLO(cumle, "T", False, False, False)
        XGrid2.DataSource = DT
        FARE(Me, 0)
        ' The grid is always filled; the report window opens only when CheckBox1 is checked.
        If CheckBox1.Checked Then
            FG.R_TUR = "DATA"
            FG.R_SQL = ""
            FG.R_VERI = DT
            FG.R_DOSYA = "r_caristok1.frx"
            FG.MdiParent = F_ANA
            FG.Show()
        End If
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If CbM_Sat3.X_Secilenler("ID") = "" Then
            MKUTU("Satış Türleri Seçilmelidir.", "T", "Uyarı")
            CbM_Sat3.Focus()
            Exit Sub
        End If
        Dim cumle As String = ""
        Dim DT As New DataTable
        Dim FG As FR_Goster
        FARE(Me, 1)
        ' Same flow as Button5, but with this tab's controls for sales types, dates, account and
        ' depots.
        BUL(CbM_Sat3.X_Secilenler("ID"), TbTarih1.TextBox1.Text, TbTarih2.TextBox1.Text, Val(HL_Cari3.T_Kod.Tag), CbMs2.X_Secilenler("ID"))
        cumle = ""
        DT = New DataTable
        FG = New FR_Goster
        cumle = ""
        cumle = "SELECT tbl_gsmik.a_user, tbl_gsmik.a_id, tbl_gsmik.a_gir, tbl_gsmik.a_cik, tbl_gsmik.a_girmaliyet, tbl_gsmik.a_cikmaliyet, YAZAR.a_kod AS YAZAR_KODU, "
        cumle &= " YAZAR.a_adi AS YAZAR_ADI, YAYIN.a_kod AS YAYIN_KODU, YAYIN.a_adi AS YAYIN_ADI, STOK.a_kod, STOK.a_adi, STOK.a_aadi, STOK.a_birim, STOK.a_tur, "
        cumle &= " STOK.a_ekod, STOK.a_eadi, STOK.a_okod, STOK.a_barkod, STOK.a_1birim, STOK.a_1brmcar, STOK.a_2birim, STOK.a_2brmcar, STOK.a_alkdvor, STOK.a_sakdvor, "
        cumle &= " STOK.a_aisk, STOK.a_sisk, STOK.a_acik, STOK.a_giren, STOK.a_cikan, STOK.a_kalan, STOK.a_afiyat, STOK.a_sfiyat, STOK.a_flkul, STOK.a_afliste, STOK.a_sfliste, "
        cumle &= " STOK.a_cuser, STOK.a_cdate, STOK.a_ctime, STOK.a_muser, STOK.a_mdate, STOK.a_mtime, STOK.a_bloke, STOK.a_grup1, STOK.a_grup2, STOK.a_grup3, "
        cumle &= " STOK.a_aon, STOK.a_son, STOK.a_afkurid, STOK.a_sfkurid, STOK.a_fcarp, STOK.a_yazar, STOK.a_yayinevi, STOK.a_malim, STOK.a_muretim_giris, "
        cumle &= " STOK.a_malim_iade, STOK.a_mdiger_giris, STOK.a_malim_indirim, STOK.a_msatis, STOK.a_msarf, STOK.a_mfire, STOK.a_msatis_iade, STOK.a_msatis_indirim, "
        cumle &= " STOK.a_mdiger_cikis, STOK.a_otvid, STOK.a_kresim, STOK.a_bresim, STOK.a_ofiyat1, STOK.a_ofiyat2, STOK.a_ofiyat3, STOK.a_ofiyat4, STOK.a_ofiyat5, "
        cumle &= " STOK.a_ofiyat6, STOK.a_ofkurid1, STOK.a_ofkurid2, STOK.a_ofkurid3, STOK.a_ofkurid4, STOK.a_ofkurid5, STOK.a_ofkurid6, STOK.a_puan, STOK.a_tplu, "
        cumle &= " STOK.a_ykasa, STOK.a_bartip, STOK.a_marka, STOK.a_model, STOK.a_raf, STOK.a_grup4, STOK.a_grup5, STOK.a_grup6, STOK.a_intpfiyat, STOK.a_intvfiyat, "
        cumle &= " STOK.a_akpas, STOK.a_pesfkurid, STOK.a_vadfkurid, STOK.a_mailkgilkc, STOK.a_mailkgilkctar, STOK.a_masongilkc, STOK.a_masongilkctar, STOK.a_mayuragort, "
        cumle &= " STOK.a_mayuragorttar, STOK.a_1brmbar, STOK.a_1brmfiy, STOK.a_1brmkurid, STOK.a_2brmbar, STOK.a_2brmfiy, STOK.a_2brmkurid, STOK.a_oivy, "
        cumle &= " STOK.a_mauretim, STOK.a_mauretimtar, STOK.a_xen, STOK.a_xboy, STOK.a_xyuk, STOK.a_xagir, STOK.a_xrenk, STOK.a_xursur, STOK.a_resim, STOK.a_selo, STOK.a_kdvdh "
        cumle &= " FROM tbl_gsmik INNER JOIN"
        cumle &= " " & KUL.tfrm & "stok AS STOK ON tbl_gsmik.a_id = STOK.a_id LEFT OUTER JOIN"
        cumle &= " " & KUL.tfrm & "yayinevi AS YAYIN ON STOK.a_yayinevi = YAYIN.a_id LEFT OUTER JOIN"
        cumle &= " " & KUL.tfrm & "yazar AS YAZAR ON STOK.a_yazar = YAZAR.a_id"
        ' a_gir = 0 keeps the stocks that had no matching movement line in the range, the opposite
        ' of Button5.
        cumle &= " WHERE(tbl_gsmik.a_user = " & Val(KUL.KOD) & ") and (tbl_gsmik.a_gir = 0) "
        DT = SQL_TABLO(cumle, "T", False, False, False)
        XGrid3.DataSource = DT
        FARE(Me, 0)
        ' Uses the same report layout as Button5 and opens it only when CheckBox2 is checked.
        If CheckBox2.Checked Then
            FG.R_TUR = "DATA"
            FG.R_SQL = ""
            FG.R_VERI = DT
            FG.R_DOSYA = "r_caristok1.frx"
            FG.MdiParent = F_ANA
            FG.Show()
        End If
    End Sub
End Class
