' Builds account statements for one current account, cash box or bank, chosen by TUR and K_ID,
' over the date range typed into TextBox5 and TextBox6, and opens each result in an FR_Goster
' window. Button1 hides the form and calls rapor, which either runs a single query inline or hands
' off to one of the running-balance methods. Every running-balance method follows the same order
' on the shared scratch table tbl_gnakitgc, whose rows belong to the current user through a_user.
' It deletes this user's rows, copies in the in-range rows, and sums everything before the start
' date as the carried-forward figures. It then walks the copied rows to write a cumulative balance
' into each one, and finally selects them for the report. The walk and the final select use the
' same ORDER BY, so the printed balance column accumulates in printed order; changing one sort
' without the other breaks that.
Imports eyaz.eyazdll4

Public Class rapor_ekstre

    ''' <summary>
    ''' Id of the account being reported. Depending on the method it is compared with a_cari_id,
    ''' a_kasa_id or a_banka_id, or with the a_id of the cari, kasa or banka table. It is
    ''' concatenated into the SQL as a number, without quotes, everywhere except DETA_EKSTRE.
    ''' </summary>
    Public K_ID As Long
    ''' <summary>
    ''' Report selector read by Button1_Click and rapor. form_ilkle also reads it during Load to
    ''' decide whether the two check boxes appear, so it has to be set before the form is shown. An
    ''' empty value only produces a warning message.
    ''' </summary>
    Public TUR As String
    ''' <summary>
    ''' Currency id for the *_nakli_dov statements. The scratch copy and the carried-forward sums
    ''' keep only rows whose a_did equals this, so the default 0 selects rows stored with a_did = 0.
    ''' </summary>
    Public DOVIZ_ID As Long = 0
    ''' <summary>
    ''' Blocked-row filter, used only by the two bank running-balance methods. A value of 0 keeps
    ''' rows with a_bloke = 0, and 1 keeps rows with a_bloke = 1. Any other value adds no condition,
    ''' so both kinds of row are included.
    ''' </summary>
    Public BLOKE As Long = 0
    ''' <summary>
    ''' Detailed current-account statement. Each cash movement of types 23 and 24 is joined to the
    ''' invoice lines it came from, with opening and period totals computed per row by subqueries.
    ''' The resulting table goes to r_cariek_yek2.frx's sibling r_cariekdet2.frx as both data
    ''' sources.
    ''' </summary>
    Public Sub DETA_EKSTRE()

        Dim sqls As String
        Dim sdt As New DataTable

        ' The first two columns echo the raw text box contents, not the converted dates, so the
        ' report header shows the range exactly as the user typed it.
        sqls = "SELECT " & vbCrLf
        sqls = sqls & "'" & SQL_METIN(TextBox5.Text) & "' AS BasTAR," & vbCrLf
        sqls = sqls & "'" & SQL_METIN(TextBox6.Text) & "' AS BitTAR," & vbCrLf

        sqls = sqls & "GC.a_tarih AS TARIH, GC.a_ctime AS SAAT," & vbCrLf
        sqls = sqls & "GC.a_tur as GC_TUR," & vbCrLf
        sqls = sqls & "GC.a_id AS GC_ID," & vbCrLf
        sqls = sqls & "GC.a_gc AS GC_GC," & vbCrLf
        sqls = sqls & "GC.a_ack AS BELGEACIKLAMA," & vbCrLf
        sqls = sqls & "GC.a_mebla AS BELGEMEBLA," & vbCrLf
        ' Rows with a_gc 'G' are treated as debit and 'C' as credit. For example, a 'G' row of 100
        ' yields BELGEBORC 100, BELGEALACAK 0 and BELGEBAKIYETUR 'B', while a 'C' row of 40 yields
        ' 0, 40 and 'A'.
        sqls = sqls & "CASE WHEN GC.a_gc='G' THEN 'B' ELSE 'A' END AS BELGEBAKIYETUR," & vbCrLf
        sqls = sqls & "CASE WHEN GC.a_gc='G' THEN GC.a_mebla ELSE 0 END AS BELGEBORC," & vbCrLf
        sqls = sqls & "CASE WHEN GC.a_gc='C' THEN GC.a_mebla ELSE 0 END AS BELGEALACAK," & vbCrLf
        sqls = sqls & "GC.a_yertur AS BELGETUR," & vbCrLf
        sqls = sqls & "GC.a_yerid AS BELGEID," & vbCrLf
        sqls = sqls & "GC.a_yer AS BELGEADI," & vbCrLf & vbCrLf

        sqls = sqls & "SD.a_ack AS S_ACIKLAMA," & vbCrLf
        sqls = sqls & "SD.a_ack AS S_ID," & vbCrLf
        sqls = sqls & "SD.a_sira AS S_SIRA," & vbCrLf
        sqls = sqls & "SD.a_mik AS S_MIKTAR," & vbCrLf
        sqls = sqls & "SD.a_brmfiy AS S_BFIYAT," & vbCrLf
        sqls = sqls & "SD.a_kdv AS S_KDVORAN," & vbCrLf
        sqls = sqls & "SD.a_kdvtut AS S_KDVTUTAR," & vbCrLf
        sqls = sqls & "SD.a_tutar AS S_TUTAR," & vbCrLf
        sqls = sqls & "SD.a_isk," & vbCrLf
        sqls = sqls & "SD.a_isk1," & vbCrLf
        sqls = sqls & "SD.a_isk2," & vbCrLf
        sqls = sqls & "SD.a_isk3," & vbCrLf
        sqls = sqls & "SD.a_isk4," & vbCrLf
        sqls = sqls & "SD.a_isk5," & vbCrLf
        sqls = sqls & "SD.a_sbrm AS S_ISLEMBIRIMI," & vbCrLf
        sqls = sqls & "SD.a_sbrmfiy AS S_BIRIMFIYAT," & vbCrLf
        sqls = sqls & "SD.a_sbrmmik AS S_ISLEMBIRIMI," & vbCrLf
        sqls = sqls & "C.a_adi AS CARI_ADI," & vbCrLf & vbCrLf

        ' Correlated subquery: it sums the 'G' amounts of the same account dated strictly before
        ' the start date, which is the carried-forward debit. It is evaluated for every output
        ' row, so each row carries the same value. When nothing matches it yields NULL rather than
        ' 0.
        sqls = sqls & "(SELECT SUM(a_mebla) FROM " & KUL.tper & "nakitgc" & vbCrLf
        sqls = sqls & "WHERE a_gc='G' AND a_tarih< '" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND a_cari_id=GC.a_cari_id AND a_tur IN (23, 24)" & vbCrLf
        sqls = sqls & "GROUP BY a_gc) AS DEVIRBORC," & vbCrLf & vbCrLf

        ' The same carried-forward calculation for 'C' amounts. Because the condition is a_tarih
        ' strictly less than the start date, these rows cannot overlap the period rows, which use
        ' >=.
        sqls = sqls & "(SELECT SUM(a_mebla) FROM " & KUL.tper & "nakitgc" & vbCrLf
        sqls = sqls & "WHERE a_gc='C' AND a_tarih< '" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND a_cari_id=GC.a_cari_id AND a_tur IN (23, 24)" & vbCrLf
        sqls = sqls & "GROUP BY a_gc) AS DEVIRALACAK," & vbCrLf & vbCrLf

        ' Period totals use an inclusive range on both ends, matching the main WHERE, so the
        ' totals agree with the rows listed. The GROUP BY a_gc leaves at most one group, because
        ' the WHERE already fixes a_gc.
        sqls = sqls & "(SELECT SUM(a_mebla) FROM " & KUL.tper & "nakitgc" & vbCrLf
        sqls = sqls & "WHERE a_gc='G' AND a_tarih>= '" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND a_tarih <='" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "' AND a_cari_id=GC.a_cari_id AND a_tur IN (23, 24)" & vbCrLf
        sqls = sqls & "GROUP BY a_gc) AS TOPLAMBORC," & vbCrLf & vbCrLf

        sqls = sqls & "(SELECT SUM(a_mebla) FROM " & KUL.tper & "nakitgc" & vbCrLf
        sqls = sqls & "WHERE a_gc='C' AND a_tarih>= '" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND a_tarih <='" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "' AND a_cari_id=GC.a_cari_id AND a_tur IN (23, 24)" & vbCrLf
        sqls = sqls & "GROUP BY a_gc) AS TOPLAMALACAK" & vbCrLf & vbCrLf

        sqls = sqls & "FROM " & KUL.tper & "nakitgc AS GC" & vbCrLf & vbCrLf

        ' Invoice lines are matched only when a_yer is 'FATURA' and the type/id pair agrees. A
        ' cash row linked to an invoice with three lines therefore appears three times. Any other
        ' cash row appears once, with NULL in every SD and S column.
        sqls = sqls & "LEFT JOIN " & KUL.tper & "stkhdet AS SD ON GC.a_yer='FATURA' AND GC.a_yertur=SD.a_fattur AND GC.a_yerid=SD.a_fatid" & vbCrLf
        sqls = sqls & "LEFT OUTER JOIN " & KUL.tfrm & "stok AS S ON SD.a_stok_id=S.a_id" & vbCrLf
        sqls = sqls & "LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON GC.a_cari_id=C.a_id" & vbCrLf & vbCrLf

        ' The a_reftip test keeps rows with a NULL stock reference, so cash rows without invoice
        ' lines survive the left joins. Rows whose stock has a_reftip 'A' are dropped. Unlike the
        ' other methods, K_ID is compared here as a quoted string.
        sqls = sqls & "WHERE (S.a_reftip!='A' OR S.a_reftip IS NULL) AND C.a_id ='" & CStr(K_ID) & "' AND GC.a_tur IN (23, 24) AND GC.a_tarih>='" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "'AND GC.a_tarih<='" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "'" & vbCrLf & vbCrLf

        ' Index 0 is the first item added in form_ilkle ("Tarihe Göre"), which sorts by date and
        ' then time. Any other index sorts by transaction type only.
        If ComboBox1.SelectedIndex = 0 Then
            sqls = sqls & "order by GC.a_tarih, GC.a_ctime"
        Else
            sqls = sqls & "order by GC.a_tur"
        End If

        sdt = SQL_TABLO(sqls, "VERI", True, True, True)

        Dim f As New FR_Goster
        f.R_TUR = "DATA1"
        f.R_DOSYA = "r_cariekdet2.frx"
        f.R_VERI = sdt
        ' Copy gives the second data source its own DataTable with the same rows, so the two
        ' report bands do not share one table instance.
        f.R_VERI1 = sdt.Copy
        f.R_CariID = K_ID
        f.R_SQL = ""
        f.MdiParent = genel.F_ANA
        f.Show()

        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' Foreign-currency running-balance statement for a current account. It follows the same
    ''' scratch-table sequence as the other running-balance methods, but totals a_dtut instead of
    ''' a_mebla. Only rows whose a_did equals DOVIZ_ID, and whose type is 23 or 24, are copied and
    ''' summed.
    ''' </summary>
    Private Sub eks_cari_yekun_doviz()
        Dim sdt As New DataTable
        Dim sdt1 As New DataTable
        Dim sdt2 As New DataTable
        Dim devir_borc As Double = 0
        Dim devir_alacak As Double = 0
        Dim devir_yekun As Double = 0
        Dim sqls As String = ""
        Dim sdt3 As New DataTable
        Dim inx As Long = 0

        ' Only this user's scratch rows are cleared, so a report running concurrently for another
        ' user keeps its rows. Without this step, rows left over from an earlier run would be
        ' walked and printed again.
        sqls = ""
        sqls = "DELETE FROM tbl_gnakitgc"
        sqls = sqls & " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(sqls, False)

        sqls = ""
        ' The column lists line up by position. The SELECT supplies Val(KUL.KOD) for a_user and 0
        ' for a_mebla_yekun, which the loop below overwrites row by row.
        sqls = "INSERT INTO tbl_gnakitgc"
        sqls = sqls & " (a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " a_user, a_mebla_yekun)"
        sqls = sqls & " SELECT     a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " " & Val(KUL.KOD) & " AS KULLANICI, 0 AS YEKUN"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"


        ' BETWEEN includes both end dates. Each text box value passes through TTAR.TR2UK and then
        ' SQL_METIN before it is placed inside the N'' literal.
        sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
        sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_cari_id = " & K_ID & ") AND (" & KUL.tper & "nakitgc.a_tur IN (23, 24)) AND (" & KUL.tper & "nakitgc.a_did = " & CStr(DOVIZ_ID) & ")"


        SQL_KOS(sqls, False)

        sqls = ""
        ' Carried-forward credit: the a_dtut total of this account's 'C' rows in the same currency
        ' dated before the start date. The strict < keeps it disjoint from the copied period rows.
        sqls = "SELECT SUM(a_dtut) AS ALACAK"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_cari_id = " & K_ID & ") AND (a_tur IN (23, 24)) AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'C') AND (a_did = " & CStr(DOVIZ_ID) & ")"


        sdt2 = SQL_TABLO(sqls)
        devir_alacak = NULD(sdt2, 0, "ALACAK")

        sqls = ""
        sqls = "SELECT SUM(a_dtut) AS BORC"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_cari_id = " & K_ID & ") AND (a_tur IN (23, 24)) AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'G') AND (a_did = " & CStr(DOVIZ_ID) & ")"

        sdt2 = SQL_TABLO(sqls)
        devir_borc = NULD(sdt2, 0, "BORC")

        ' The opening balance is debit minus credit. For example, a carried-forward debit of 500
        ' and credit of 200 start the walk at 300. A negative start means credit exceeds debit.
        devir_yekun = devir_borc - devir_alacak

        ' One-row table holding the two carried-forward figures. It becomes R_VERI1 so the report
        ' can print them apart from the detail rows.
        sdt1.Columns.Add("dev_borc", GetType(Double))
        sdt1.Columns.Add("dev_alacak", GetType(Double))


        sdt1.Rows.Add(devir_borc, devir_alacak)


        sqls = ""
        ' The rows are read back in exactly the order used by the final SELECT, so the cumulative
        ' value written into each row matches the row printed above it.
        sqls = "SELECT a_tur, a_id, a_gc ,a_user, a_tarih, a_dtut"
        sqls = sqls & " FROM tbl_gnakitgc"
        sqls = sqls & " WHERE a_user = " & Val(KUL.KOD) & ""
        sqls = sqls & " ORDER BY a_tarih, a_tur, a_id, a_gc ASC"
        sdt3 = SQL_TABLO(sqls, "T", False, False, False)

        ' The running total is updated before each row is stored. Starting from 300, a 'G' row of
        ' 100 stores 400 and a following 'C' row of 250 stores 150. A row whose a_gc is neither
        ' value stores the unchanged total.
        For inx = 0 To sdt3.Rows.Count - 1

            If NULA(sdt3, inx, "a_gc") = "G" Then
                devir_yekun = devir_yekun + NULD(sdt3, inx, "a_dtut")
            End If
            If NULA(sdt3, inx, "a_gc") = "C" Then
                devir_yekun = devir_yekun - NULD(sdt3, inx, "a_dtut")
            End If

            sqls = ""
            sqls = "Update tbl_gnakitgc"
            sqls = sqls & " SET a_mebla_yekun = " & devir_yekun & ""
            ' The row to update is identified by a_tur and a_id. The a_user condition keeps the
            ' update inside this user's scratch rows, since other users may hold copies of the
            ' same movements.
            sqls = sqls & " WHERE  (a_tur = " & NULN(sdt3, inx, "a_tur") & ") AND (a_id = " & NULN(sdt3, inx, "a_id") & ") AND (a_user = " & Val(KUL.KOD) & ")"
            SQL_KOS(sqls, False)
        Next


        ' The final read joins the scratch rows to the maxid and cari tables by inner joins, so a
        ' row without a matching type or account is left out of the report. The carried-forward
        ' figures are embedded in every row as literal numbers.
        sqls = ""
        sqls = sqls & "SELECT dbo.tbl_gnakitgc.a_ack, dbo.tbl_gnakitgc.a_gc, dbo.tbl_gnakitgc.a_dtut, dbo.tbl_gnakitgc.a_tarih, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_yer, dbo.tbl_gnakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo.tbl_gnakitgc.a_islemno, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_belgeno, dbo." & KUL.tfrm & "cari.a_adi AS badi, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, N'" & SQL_METIN(KUL.FIRAD) & "' AS firma,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_ctime,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_vtarih,"
        sqls = sqls & " " & devir_borc & " as d_borc, " & devir_alacak & " as d_alacak, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_mebla_yekun,"
        ' The currency code and name are looked up through VT_BILGI using DOVIZ_ID and written
        ' into every row as constant text columns.
        sqls = sqls & " N'" & SQL_METIN(VT_BILGI("tbl_doviz", "a_id", "a_kod", DOVIZ_ID)) & "' as DOV_KOD,"
        sqls = sqls & " N'" & SQL_METIN(VT_BILGI("tbl_doviz", "a_id", "a_adi", DOVIZ_ID)) & "' as DOV_ADI"
        sqls = sqls & " FROM dbo.tbl_gnakitgc INNER JOIN"
        sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo.tbl_gnakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
        sqls = sqls & " dbo." & KUL.tfrm & "cari ON dbo.tbl_gnakitgc.a_cari_id = dbo." & KUL.tfrm & "cari.a_id"
        sqls = sqls & " WHERE (dbo.tbl_gnakitgc.a_user = " & Val(KUL.KOD) & ")"
        sqls = sqls & " ORDER BY dbo.tbl_gnakitgc.a_tarih, dbo.tbl_gnakitgc.a_tur, dbo.tbl_gnakitgc.a_id, dbo.tbl_gnakitgc.a_gc ASC"

        sdt = SQL_TABLO(sqls, "VERI", True, True, True)

        Dim frsx As New FR_Goster
        frsx.R_TUR = "DATA1"
        frsx.R_DOSYA = "r_cariek_yek_doviz.frx"
        frsx.R_VERI = sdt
        ' R_VERI1 receives the carried-forward table rather than a copy of the detail rows, which
        ' is what the DATA1 report type is given here.
        frsx.R_VERI1 = sdt1
        frsx.R_SQL = ""
        frsx.MdiParent = genel.F_ANA
        frsx.R_CariID = K_ID
        frsx.Show()
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Cash-box version of the foreign-currency running balance. Rows are selected by a_kasa_id and
    ''' a_did with no type filter. The final select also adds the creating and modifying user names
    ''' and timestamps.
    ''' </summary>
    Private Sub eks_kasa_yekun_doviz()
        Dim sdt As New DataTable
        Dim sdt1 As New DataTable
        Dim sdt2 As New DataTable
        Dim devir_borc As Double = 0
        Dim devir_alacak As Double = 0
        Dim devir_yekun As Double = 0
        Dim sqls As String = ""
        Dim sdt3 As New DataTable
        Dim inx As Long = 0

        sqls = ""
        sqls = "DELETE FROM tbl_gnakitgc"
        sqls = sqls & " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "INSERT INTO tbl_gnakitgc"
        sqls = sqls & " (a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " a_user, a_mebla_yekun)"
        sqls = sqls & " SELECT     a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " " & Val(KUL.KOD) & " AS KULLANICI, 0 AS YEKUN"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"


        sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
        ' There is no a_tur condition here, so every movement of the cash box in this currency and
        ' date range is copied. The carried-forward sums below omit it as well, which keeps the
        ' two sets consistent.
        sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_kasa_id = " & K_ID & ") AND (" & KUL.tper & "nakitgc.a_did = " & CStr(DOVIZ_ID) & ")"


        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "SELECT SUM(a_dtut) AS ALACAK"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_kasa_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'C') AND (a_did = " & CStr(DOVIZ_ID) & ")"


        sdt2 = SQL_TABLO(sqls)
        devir_alacak = NULD(sdt2, 0, "ALACAK")

        sqls = ""
        sqls = "SELECT SUM(a_dtut) AS BORC"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_kasa_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'G') AND (a_did = " & CStr(DOVIZ_ID) & ")"

        sdt2 = SQL_TABLO(sqls)
        devir_borc = NULD(sdt2, 0, "BORC")

        devir_yekun = devir_borc - devir_alacak

        sdt1.Columns.Add("dev_borc", GetType(Double))
        sdt1.Columns.Add("dev_alacak", GetType(Double))


        sdt1.Rows.Add(devir_borc, devir_alacak)


        sqls = ""
        sqls = "SELECT a_tur, a_id, a_gc ,a_user, a_tarih, a_dtut"
        sqls = sqls & " FROM tbl_gnakitgc"
        sqls = sqls & " WHERE a_user = " & Val(KUL.KOD) & ""
        sqls = sqls & " ORDER BY a_tarih, a_tur, a_id, a_gc ASC"
        sdt3 = SQL_TABLO(sqls, "T", False, False, False)

        For inx = 0 To sdt3.Rows.Count - 1

            If NULA(sdt3, inx, "a_gc") = "G" Then
                devir_yekun = devir_yekun + NULD(sdt3, inx, "a_dtut")
            End If
            If NULA(sdt3, inx, "a_gc") = "C" Then
                devir_yekun = devir_yekun - NULD(sdt3, inx, "a_dtut")
            End If

            sqls = ""
            sqls = "Update tbl_gnakitgc"
            sqls = sqls & " SET a_mebla_yekun = " & devir_yekun & ""
            sqls = sqls & " WHERE  (a_tur = " & NULN(sdt3, inx, "a_tur") & ") AND (a_id = " & NULN(sdt3, inx, "a_id") & ") AND (a_user = " & Val(KUL.KOD) & ")"
            SQL_KOS(sqls, False)
        Next


        sqls = ""
        sqls = sqls & "SELECT dbo.tbl_gnakitgc.a_ack, dbo.tbl_gnakitgc.a_gc, dbo.tbl_gnakitgc.a_dtut, dbo.tbl_gnakitgc.a_tarih, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_yer, dbo.tbl_gnakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo.tbl_gnakitgc.a_islemno, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_belgeno, dbo." & KUL.tfrm & "kasa.a_adi AS badi, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, N'" & SQL_METIN(KUL.FIRAD) & "' AS firma,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_ctime,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_vtarih,"
        sqls = sqls & " " & devir_borc & " as d_borc, " & devir_alacak & " as d_alacak, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_mebla_yekun,"
        sqls = sqls & " N'" & SQL_METIN(VT_BILGI("tbl_doviz", "a_id", "a_kod", DOVIZ_ID)) & "' as DOV_KOD,"
        sqls = sqls & " N'" & SQL_METIN(VT_BILGI("tbl_doviz", "a_id", "a_adi", DOVIZ_ID)) & "' as DOV_ADI"
        ' The creator and modifier names come from LEFT OUTER JOINs on tbl_user, so a row whose
        ' a_cuser or a_muser has no match still prints, with a NULL name.
        sqls = sqls & " , ek_user.a_adi As Ekleyen_Kullanici "
        sqls = sqls & " , tbl_gnakitgc.a_cdate As Ekleme_Tarihi "
        sqls = sqls & " , tbl_gnakitgc.a_ctime As Ekleme_Saati "
        sqls = sqls & " , gun_user.a_adi As Degistiren_Kullanici "
        sqls = sqls & " , tbl_gnakitgc.a_mdate As Degistirme_Tarihi "
        sqls = sqls & " , tbl_gnakitgc.a_mtime As Degistirme_Saati "

        sqls = sqls & " FROM dbo.tbl_gnakitgc INNER JOIN"
        sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo.tbl_gnakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
        sqls = sqls & " dbo." & KUL.tfrm & "kasa ON dbo.tbl_gnakitgc.a_kasa_id = dbo." & KUL.tfrm & "kasa.a_id"
        sqls = sqls & " LEFT OUTER JOIN tbl_user As ek_user  ON tbl_gnakitgc.a_cuser = ek_user.a_id"
        sqls = sqls & " LEFT OUTER JOIN tbl_user As gun_user  ON tbl_gnakitgc.a_muser = gun_user.a_id"
        sqls = sqls & " WHERE (dbo.tbl_gnakitgc.a_user = " & Val(KUL.KOD) & ")"
        sqls = sqls & " ORDER BY dbo.tbl_gnakitgc.a_tarih, dbo.tbl_gnakitgc.a_tur, dbo.tbl_gnakitgc.a_id, dbo.tbl_gnakitgc.a_gc ASC"



        sdt = SQL_TABLO(sqls, "VERI", True, True, True)

        Dim frsx As New FR_Goster
        frsx.R_TUR = "DATA1"
        frsx.R_DOSYA = "r_kasaek_yek_doviz.frx"
        frsx.R_VERI = sdt
        frsx.R_VERI1 = sdt1
        frsx.R_SQL = ""
        frsx.MdiParent = genel.F_ANA
        ' Unlike the current-account variants, R_CariID is not set before the window is shown.
        frsx.Show()
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Bank version of the foreign-currency running balance. Rows are selected by a_banka_id and
    ''' a_did, type 65 is excluded, and the BLOKE filter is applied. The same three conditions are
    ''' repeated in the copy and in both carried-forward sums, so the opening balance and the period
    ''' rows come from the same subset.
    ''' </summary>
    Private Sub eks_banka_yekun_doviz()
        Dim sdt As New DataTable
        Dim sdt1 As New DataTable
        Dim sdt2 As New DataTable
        Dim devir_borc As Double = 0
        Dim devir_alacak As Double = 0
        Dim devir_yekun As Double = 0
        Dim sqls As String = ""
        Dim sdt3 As New DataTable
        Dim inx As Long = 0

        sqls = ""
        sqls = "DELETE FROM tbl_gnakitgc"
        sqls = sqls & " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "INSERT INTO tbl_gnakitgc"
        sqls = sqls & " (a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " a_user, a_mebla_yekun)"
        sqls = sqls & " SELECT     a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " " & Val(KUL.KOD) & " AS KULLANICI, 0 AS YEKUN"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"


        sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
        sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_banka_id = " & K_ID & ") AND (" & KUL.tper & "nakitgc.a_did = " & CStr(DOVIZ_ID) & ")"
        ' Type 65 is excluded here and in both sums below. Leaving it out of only one query would
        ' make the opening balance disagree with the listed movements.
        sqls = sqls & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "
        ' BLOKE selects which rows are included; the Case Else branch deliberately appends
        ' nothing, so both blocked and unblocked rows are copied. The two sums use the same
        ' Select, and they must stay identical to this one.
        Select Case BLOKE
            Case 0
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 0)"
            Case 1
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 1)"
            Case Else

        End Select

        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "SELECT SUM(a_dtut) AS ALACAK"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_banka_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'C') AND (a_did = " & CStr(DOVIZ_ID) & ")"
        sqls = sqls & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "
        ' The same BLOKE choice as in the copy step, applied here to the carried-forward credit.
        Select Case BLOKE
            Case 0
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 0)"
            Case 1
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 1)"
            Case Else

        End Select

        sdt2 = SQL_TABLO(sqls)
        devir_alacak = NULD(sdt2, 0, "ALACAK")

        sqls = ""
        sqls = "SELECT SUM(a_dtut) AS BORC"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_banka_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'G') AND (a_did = " & CStr(DOVIZ_ID) & ")"
        sqls = sqls & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "
        ' The same BLOKE choice again, for the carried-forward debit.
        Select Case BLOKE
            Case 0
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 0)"
            Case 1
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 1)"
            Case Else

        End Select

        sdt2 = SQL_TABLO(sqls)
        devir_borc = NULD(sdt2, 0, "BORC")

        devir_yekun = devir_borc - devir_alacak

        sdt1.Columns.Add("dev_borc", GetType(Double))
        sdt1.Columns.Add("dev_alacak", GetType(Double))


        sdt1.Rows.Add(devir_borc, devir_alacak)


        sqls = ""
        sqls = "SELECT a_tur, a_id, a_gc ,a_user, a_tarih, a_dtut"
        sqls = sqls & " FROM tbl_gnakitgc"
        sqls = sqls & " WHERE a_user = " & Val(KUL.KOD) & ""
        sqls = sqls & " ORDER BY a_tarih, a_tur, a_id, a_gc ASC"
        sdt3 = SQL_TABLO(sqls, "T", False, False, False)

        For inx = 0 To sdt3.Rows.Count - 1

            If NULA(sdt3, inx, "a_gc") = "G" Then
                devir_yekun = devir_yekun + NULD(sdt3, inx, "a_dtut")
            End If
            If NULA(sdt3, inx, "a_gc") = "C" Then
                devir_yekun = devir_yekun - NULD(sdt3, inx, "a_dtut")
            End If

            sqls = ""
            sqls = "Update tbl_gnakitgc"
            sqls = sqls & " SET a_mebla_yekun = " & devir_yekun & ""
            sqls = sqls & " WHERE  (a_tur = " & NULN(sdt3, inx, "a_tur") & ") AND (a_id = " & NULN(sdt3, inx, "a_id") & ") AND (a_user = " & Val(KUL.KOD) & ")"
            SQL_KOS(sqls, False)
        Next


        sqls = ""
        sqls = sqls & "SELECT dbo.tbl_gnakitgc.a_ack, dbo.tbl_gnakitgc.a_gc, dbo.tbl_gnakitgc.a_dtut, dbo.tbl_gnakitgc.a_tarih, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_yer, dbo.tbl_gnakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo.tbl_gnakitgc.a_islemno, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_belgeno, dbo." & KUL.tfrm & "banka.a_adi AS badi, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, N'" & SQL_METIN(KUL.FIRAD) & "' AS firma,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_ctime,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_vtarih,"
        sqls = sqls & " " & devir_borc & " as d_borc, " & devir_alacak & " as d_alacak, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_mebla_yekun,"
        sqls = sqls & " N'" & SQL_METIN(VT_BILGI("tbl_doviz", "a_id", "a_kod", DOVIZ_ID)) & "' as DOV_KOD,"
        sqls = sqls & " N'" & SQL_METIN(VT_BILGI("tbl_doviz", "a_id", "a_adi", DOVIZ_ID)) & "' as DOV_ADI"
        sqls = sqls & " FROM dbo.tbl_gnakitgc INNER JOIN"
        sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo.tbl_gnakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
        sqls = sqls & " dbo." & KUL.tfrm & "banka ON dbo.tbl_gnakitgc.a_banka_id = dbo." & KUL.tfrm & "banka.a_id"
        sqls = sqls & " WHERE (dbo.tbl_gnakitgc.a_user = " & Val(KUL.KOD) & ")"
        sqls = sqls & " ORDER BY dbo.tbl_gnakitgc.a_tarih, dbo.tbl_gnakitgc.a_tur, dbo.tbl_gnakitgc.a_id, dbo.tbl_gnakitgc.a_gc ASC"

        sdt = SQL_TABLO(sqls, "VERI", True, True, True)

        Dim frsx As New FR_Goster
        frsx.R_TUR = "DATA1"
        frsx.R_DOSYA = "r_bankaek_yek_doviz.frx"
        frsx.R_VERI = sdt
        frsx.R_VERI1 = sdt1
        frsx.R_SQL = ""
        frsx.MdiParent = genel.F_ANA
        frsx.Show()
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Local-currency running balance for a current account, over a_mebla and types 23 and 24 in
    ''' every currency. It can optionally add the balance due date and day count, and CheckBox2
    ''' picks between two report layouts.
    ''' </summary>
    Private Sub eks_cari_yekun()
        Dim sdt As New DataTable
        Dim sdt1 As New DataTable
        Dim sdt2 As New DataTable
        Dim devir_borc As Double = 0
        Dim devir_alacak As Double = 0
        Dim devir_yekun As Double = 0
        Dim sqls As String = ""
        Dim sdt3 As New DataTable
        Dim inx As Long = 0
        Dim Ba_Vade As String = ""
        Dim BA_Ogun As Long = 0
        ' The due date is calculated only when CheckBox1 is ticked. Otherwise Ba_Vade stays "" and
        ' BA_Ogun stays 0, and those defaults are what reach the report columns.
        If CheckBox1.Checked Then
            Dim BAV As New genel.Cari_Bakiye_Vadesi
            BAV.Cari_ID = K_ID
            BAV.Hesapla()
            Ba_Vade = BAV.BA_VADE
            BA_Ogun = BAV.BA_OGUN
        End If

        sqls = ""
        sqls = "DELETE FROM tbl_gnakitgc"
        sqls = sqls & " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "INSERT INTO tbl_gnakitgc"
        sqls = sqls & " (a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " a_user, a_mebla_yekun)"
        sqls = sqls & " SELECT     a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " " & Val(KUL.KOD) & " AS KULLANICI, 0 AS YEKUN"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"


        sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
        ' There is no a_did condition, so movements in every currency are copied and later summed
        ' on a_mebla. The carried-forward sums below also omit it.
        sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_cari_id = " & K_ID & ") AND (" & KUL.tper & "nakitgc.a_tur IN (23, 24))"


        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "SELECT SUM(a_mebla) AS ALACAK"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_cari_id = " & K_ID & ") AND (a_tur IN (23, 24)) AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'C')"


        sdt2 = SQL_TABLO(sqls)
        devir_alacak = NULD(sdt2, 0, "ALACAK")

        sqls = ""
        sqls = "SELECT SUM(a_mebla) AS BORC"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_cari_id = " & K_ID & ") AND (a_tur IN (23, 24)) AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'G')"

        sdt2 = SQL_TABLO(sqls)
        devir_borc = NULD(sdt2, 0, "BORC")

        devir_yekun = devir_borc - devir_alacak

        sdt1.Columns.Add("dev_borc", GetType(Double))
        sdt1.Columns.Add("dev_alacak", GetType(Double))


        sdt1.Rows.Add(devir_borc, devir_alacak)


        sqls = ""
        sqls = "SELECT a_tur, a_id, a_gc ,a_user, a_tarih, a_mebla"
        sqls = sqls & " FROM tbl_gnakitgc"
        sqls = sqls & " WHERE a_user = " & Val(KUL.KOD) & ""
        sqls = sqls & " ORDER BY a_tarih, a_tur, a_id, a_gc ASC"
        sdt3 = SQL_TABLO(sqls, "T", False, False, False)

        For inx = 0 To sdt3.Rows.Count - 1

            If NULA(sdt3, inx, "a_gc") = "G" Then
                devir_yekun = devir_yekun + NULD(sdt3, inx, "a_mebla")
            End If
            If NULA(sdt3, inx, "a_gc") = "C" Then
                devir_yekun = devir_yekun - NULD(sdt3, inx, "a_mebla")
            End If

            sqls = ""
            sqls = "Update tbl_gnakitgc"
            sqls = sqls & " SET a_mebla_yekun = " & devir_yekun & ""
            sqls = sqls & " WHERE  (a_tur = " & NULN(sdt3, inx, "a_tur") & ") AND (a_id = " & NULN(sdt3, inx, "a_id") & ") AND (a_user = " & Val(KUL.KOD) & ")"
            SQL_KOS(sqls, False)
        Next


        sqls = ""
        sqls = sqls & "SELECT dbo.tbl_gnakitgc.a_ack, dbo.tbl_gnakitgc.a_gc, dbo.tbl_gnakitgc.a_mebla, dbo.tbl_gnakitgc.a_tarih, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_yer, dbo.tbl_gnakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo.tbl_gnakitgc.a_islemno, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_belgeno, dbo." & KUL.tfrm & "cari.a_adi AS badi, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, N'" & SQL_METIN(KUL.FIRAD) & "' AS firma,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_ctime,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_vtarih,"
        sqls = sqls & " " & devir_borc & " as d_borc, " & devir_alacak & " as d_alacak, "
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_kod AS bkod,"
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_fadres1 AS badres1,"
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_fadres2 AS badres2,"
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_fadres3 AS badres3,"
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_fsehir AS bfsehir,"
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_ftel AS bftel,"
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_fgsm AS bfgsm,"
        sqls = sqls & " dbo." & KUL.tfrm & "cari.a_ffax AS bffax,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_mebla_yekun , "
        ' Ba_Vade is embedded as a quoted literal and BA_Ogun as a bare number. Both repeat
        ' unchanged on every row of the result.
        sqls = sqls & " '" & SQL_METIN(Ba_Vade) & "' As Bakiye_Vade_Tarihi , "
        sqls = sqls & " " & BA_Ogun & " As Bakiye_Vade_Gunu  "

        ' These currency columns are taken per row. The LEFT OUTER JOIN to tbl_doviz keeps rows
        ' whose a_did has no match, leaving Dov_Cins NULL for them.
        sqls = sqls & " , dbo.tbl_gnakitgc.a_did"
        sqls = sqls & " , dbo.tbl_gnakitgc.a_dkur"
        sqls = sqls & " , dbo.tbl_gnakitgc.a_dtut"
        sqls = sqls & " , tbl_doviz.a_kod AS Dov_Cins"

        sqls = sqls & " FROM dbo.tbl_gnakitgc INNER JOIN"
        sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo.tbl_gnakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
        sqls = sqls & " dbo." & KUL.tfrm & "cari ON dbo.tbl_gnakitgc.a_cari_id = dbo." & KUL.tfrm & "cari.a_id  LEFT OUTER JOIN"
        sqls = sqls & " tbl_doviz ON tbl_gnakitgc.a_did = tbl_doviz.a_id"
        sqls = sqls & " WHERE (dbo.tbl_gnakitgc.a_user = " & Val(KUL.KOD) & ")"
        sqls = sqls & " ORDER BY dbo.tbl_gnakitgc.a_tarih, dbo.tbl_gnakitgc.a_tur, dbo.tbl_gnakitgc.a_id, dbo.tbl_gnakitgc.a_gc ASC"


        sdt = SQL_TABLO(sqls, "VERI", True, True, True)

        Dim frsx As New FR_Goster
        frsx.R_TUR = "DATA1"
        ' An unticked CheckBox2 uses r_cariek_yek2.frx and a ticked one uses r_cariek_yek2d.frx.
        ' The data passed to either layout is the same.
        If Not CheckBox2.Checked Then
            frsx.R_DOSYA = "r_cariek_yek2.frx"
        Else
            frsx.R_DOSYA = "r_cariek_yek2d.frx"
        End If
        frsx.R_VERI = sdt
        frsx.R_VERI1 = sdt1
        frsx.R_SQL = ""
        frsx.MdiParent = genel.F_ANA
        frsx.R_CariID = K_ID
        frsx.Show()
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Local-currency running balance for a bank account. It applies the same type 65 exclusion and
    ''' BLOKE filter as the foreign-currency bank method, but totals a_mebla and ignores a_did.
    ''' </summary>
    Private Sub eks_banka_yekun()
        Dim sdt As New DataTable
        Dim sdt1 As New DataTable
        Dim sdt2 As New DataTable
        Dim devir_borc As Double = 0
        Dim devir_alacak As Double = 0
        Dim devir_yekun As Double = 0
        Dim sqls As String = ""
        Dim sdt3 As New DataTable
        Dim inx As Long = 0

        sqls = ""
        sqls = "DELETE FROM tbl_gnakitgc"
        sqls = sqls & " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "INSERT INTO tbl_gnakitgc"
        sqls = sqls & " (a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " a_user, a_mebla_yekun)"
        sqls = sqls & " SELECT     a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " " & Val(KUL.KOD) & " AS KULLANICI, 0 AS YEKUN"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"


        sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
        sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_banka_id = " & K_ID & ")"
        sqls = sqls & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "

        ' The same three-way BLOKE choice as in eks_banka_yekun_doviz: 0 keeps a_bloke = 0, 1
        ' keeps a_bloke = 1, and anything else adds no condition.
        Select Case BLOKE
            Case 0
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 0)"
            Case 1
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 1)"
            Case Else

        End Select


        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "SELECT SUM(a_mebla) AS ALACAK"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_banka_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'C')"
        sqls = sqls & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "
        Select Case BLOKE
            Case 0
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 0)"
            Case 1
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 1)"
            Case Else

        End Select

        sdt2 = SQL_TABLO(sqls)
        devir_alacak = NULD(sdt2, 0, "ALACAK")

        sqls = ""
        sqls = "SELECT SUM(a_mebla) AS BORC"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_banka_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'G')"
        sqls = sqls & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "

        Select Case BLOKE
            Case 0
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 0)"
            Case 1
                sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_bloke = 1)"
            Case Else

        End Select

        sdt2 = SQL_TABLO(sqls)
        devir_borc = NULD(sdt2, 0, "BORC")

        devir_yekun = devir_borc - devir_alacak

        sdt1.Columns.Add("dev_borc", GetType(Double))
        sdt1.Columns.Add("dev_alacak", GetType(Double))


        sdt1.Rows.Add(devir_borc, devir_alacak)


        sqls = ""
        sqls = "SELECT a_tur, a_id, a_gc ,a_user, a_tarih, a_mebla"
        sqls = sqls & " FROM tbl_gnakitgc"
        sqls = sqls & " WHERE a_user = " & Val(KUL.KOD) & ""
        sqls = sqls & " ORDER BY a_tarih, a_tur, a_id, a_gc ASC"
        sdt3 = SQL_TABLO(sqls, "T", False, False, False)

        For inx = 0 To sdt3.Rows.Count - 1

            If NULA(sdt3, inx, "a_gc") = "G" Then
                devir_yekun = devir_yekun + NULD(sdt3, inx, "a_mebla")
            End If
            If NULA(sdt3, inx, "a_gc") = "C" Then
                devir_yekun = devir_yekun - NULD(sdt3, inx, "a_mebla")
            End If

            sqls = ""
            sqls = "Update tbl_gnakitgc"
            sqls = sqls & " SET a_mebla_yekun = " & devir_yekun & ""
            sqls = sqls & " WHERE  (a_tur = " & NULN(sdt3, inx, "a_tur") & ") AND (a_id = " & NULN(sdt3, inx, "a_id") & ") AND (a_user = " & Val(KUL.KOD) & ")"
            SQL_KOS(sqls, False)
        Next


        sqls = ""
        sqls = sqls & "SELECT TOP 100000000 dbo.tbl_gnakitgc.a_ack, dbo.tbl_gnakitgc.a_gc, dbo.tbl_gnakitgc.a_mebla, dbo.tbl_gnakitgc.a_tarih, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_yer, dbo.tbl_gnakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo.tbl_gnakitgc.a_islemno, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_belgeno, dbo." & KUL.tfrm & "banka.a_adi AS badi, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, N'" & SQL_METIN(KUL.FIRAD) & "' AS firma,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_ctime,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_vtarih,"
        ' Only this bank variant adds the account's IBAN column, read from the joined banka row.
        sqls = sqls & " dbo." & KUL.tfrm & "banka.a_iban AS ibannosu,"
        sqls = sqls & " " & devir_borc & " as d_borc, " & devir_alacak & " as d_alacak, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_mebla_yekun"
        sqls = sqls & " FROM dbo.tbl_gnakitgc INNER JOIN"
        sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo.tbl_gnakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
        sqls = sqls & " dbo." & KUL.tfrm & "banka ON dbo.tbl_gnakitgc.a_banka_id = dbo." & KUL.tfrm & "banka.a_id"
        sqls = sqls & " WHERE (dbo.tbl_gnakitgc.a_user = " & Val(KUL.KOD) & ")"
        sqls = sqls & " ORDER BY dbo.tbl_gnakitgc.a_tarih, dbo.tbl_gnakitgc.a_tur, dbo.tbl_gnakitgc.a_id, dbo.tbl_gnakitgc.a_gc ASC"


        sdt = SQL_TABLO(sqls, "VERI", True, True, True)

        Dim frsx As New FR_Goster
        frsx.R_TUR = "DATA1"
        frsx.R_DOSYA = "r_bankaek_yek.frx"
        frsx.R_VERI = sdt
        frsx.R_VERI1 = sdt1
        frsx.R_SQL = ""
        frsx.MdiParent = genel.F_ANA
        frsx.Show()
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Local-currency running balance for a cash box, with no type or currency filter. Unlike the
    ''' other running-balance methods, the carried-forward table also includes the net opening
    ''' balance and a B/A indicator.
    ''' </summary>
    Private Sub eks_kasa_yekun()
        Dim sdt As New DataTable
        Dim sdt1 As New DataTable
        Dim sdt2 As New DataTable
        Dim devir_borc As Double = 0
        Dim devir_alacak As Double = 0
        Dim devir_yekun As Double = 0
        Dim sqls As String = ""
        Dim sdt3 As New DataTable
        Dim inx As Long = 0

        sqls = ""
        sqls = "DELETE FROM tbl_gnakitgc"
        sqls = sqls & " WHERE(a_user = " & KUL.KOD & ")"
        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "INSERT INTO tbl_gnakitgc"
        sqls = sqls & " (a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " a_user, a_mebla_yekun)"
        sqls = sqls & " SELECT     a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, "
        sqls = sqls & " a_yertur, a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, mf_tur, mf_id, a_vtarih, a_tip, a_tur, "
        sqls = sqls & " " & Val(KUL.KOD) & " AS KULLANICI, 0 AS YEKUN"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"


        sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
        sqls = sqls & " AND (dbo." & KUL.tper & "nakitgc.a_kasa_id = " & K_ID & ")"


        SQL_KOS(sqls, False)

        sqls = ""
        sqls = "SELECT SUM(a_mebla) AS ALACAK"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_kasa_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'C')"


        sdt2 = SQL_TABLO(sqls)
        devir_alacak = NULD(sdt2, 0, "ALACAK")

        sqls = ""
        sqls = "SELECT SUM(a_mebla) AS BORC"
        sqls = sqls & " FROM " & KUL.tper & "nakitgc"
        sqls = sqls & " WHERE (a_kasa_id = " & K_ID & ") AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'G')"

        sdt2 = SQL_TABLO(sqls)
        devir_borc = NULD(sdt2, 0, "BORC")

        devir_yekun = devir_borc - devir_alacak

        sdt1.Columns.Add("dev_borc", GetType(Double))
        sdt1.Columns.Add("dev_alacak", GetType(Double))

        ' dev_bakiye holds the absolute opening balance, and dev_bakiyet holds whether it is a
        ' debit ('B') or a credit ('A').
        sdt1.Columns.Add("dev_bakiye", GetType(Double))
        sdt1.Columns.Add("dev_bakiyet", GetType(String))

        ' The sign decides the indicator. A debit of 500 and credit of 200 give 300 and "B". A
        ' debit of 100 and credit of 250 give -150, stored as 150 and "A". An exact zero stores 0
        ' for the balance and 0 in the indicator column.
        If devir_yekun > 0 Then
            sdt1.Rows.Add(devir_borc, devir_alacak, devir_yekun, "B")
        ElseIf devir_yekun < 0 Then
            sdt1.Rows.Add(devir_borc, devir_alacak, devir_yekun * -1, "A")
        Else
            sdt1.Rows.Add(devir_borc, devir_alacak, devir_yekun, 0)
        End If

        sqls = ""
        sqls = "SELECT a_tur, a_id, a_gc ,a_user, a_tarih, a_mebla"
        sqls = sqls & " FROM tbl_gnakitgc"
        sqls = sqls & " WHERE a_user = " & Val(KUL.KOD) & ""
        sqls = sqls & " ORDER BY a_tarih, a_tur, a_id, a_gc ASC"
        sdt3 = SQL_TABLO(sqls, "T", False, False, False)

        For inx = 0 To sdt3.Rows.Count - 1

            ' The loop starts from the signed devir_yekun, not from the absolute value stored in
            ' sdt1, so credits continue to reduce the running total.
            If NULA(sdt3, inx, "a_gc") = "G" Then
                devir_yekun = devir_yekun + NULD(sdt3, inx, "a_mebla")
            End If
            If NULA(sdt3, inx, "a_gc") = "C" Then
                devir_yekun = devir_yekun - NULD(sdt3, inx, "a_mebla")
            End If

            sqls = ""
            sqls = "Update tbl_gnakitgc"
            sqls = sqls & " SET a_mebla_yekun = " & devir_yekun & ""
            sqls = sqls & " WHERE  (a_tur = " & NULN(sdt3, inx, "a_tur") & ") AND (a_id = " & NULN(sdt3, inx, "a_id") & ") AND (a_user = " & Val(KUL.KOD) & ")"
            SQL_KOS(sqls, False)
        Next


        sqls = ""
        sqls = sqls & "SELECT dbo.tbl_gnakitgc.a_ack, dbo.tbl_gnakitgc.a_gc, dbo.tbl_gnakitgc.a_mebla, dbo.tbl_gnakitgc.a_tarih, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_yer, dbo.tbl_gnakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo.tbl_gnakitgc.a_islemno, "
        sqls = sqls & " dbo.tbl_gnakitgc.a_belgeno, dbo." & KUL.tfrm & "kasa.a_adi AS badi, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, N'" & SQL_METIN(KUL.FIRAD) & "' AS firma,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_ctime,"
        sqls = sqls & " dbo.tbl_gnakitgc.a_vtarih,"
        sqls = sqls & " " & devir_borc & " as d_borc, " & devir_alacak & " as d_alacak "
        sqls = sqls & " , dbo.tbl_gnakitgc.a_mebla_yekun"
        sqls = sqls & " , ek_user.a_adi As Ekleyen_Kullanici "
        sqls = sqls & " , tbl_gnakitgc.a_cdate As Ekleme_Tarihi "
        sqls = sqls & " , tbl_gnakitgc.a_ctime As Ekleme_Saati "
        sqls = sqls & " , gun_user.a_adi As Degistiren_Kullanici "
        sqls = sqls & " , tbl_gnakitgc.a_mdate As Degistirme_Tarihi "
        sqls = sqls & " , tbl_gnakitgc.a_mtime As Degistirme_Saati "

        sqls = sqls & " FROM dbo.tbl_gnakitgc INNER JOIN"
        sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo.tbl_gnakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
        sqls = sqls & " dbo." & KUL.tfrm & "kasa ON dbo.tbl_gnakitgc.a_kasa_id = dbo." & KUL.tfrm & "kasa.a_id"

        sqls = sqls & " LEFT OUTER JOIN tbl_user As ek_user  ON tbl_gnakitgc.a_cuser = ek_user.a_id"
        sqls = sqls & " LEFT OUTER JOIN tbl_user As gun_user  ON tbl_gnakitgc.a_muser = gun_user.a_id"


        sqls = sqls & " WHERE (dbo.tbl_gnakitgc.a_user = " & Val(KUL.KOD) & ")"
        sqls = sqls & " ORDER BY dbo.tbl_gnakitgc.a_tarih, dbo.tbl_gnakitgc.a_tur, dbo.tbl_gnakitgc.a_id, dbo.tbl_gnakitgc.a_gc ASC"


        sdt = SQL_TABLO(sqls, "VERI", True, True, True)

        Dim frsx As New FR_Goster
        frsx.R_TUR = "DATA1"
        frsx.R_DOSYA = "r_kasaek_yek.frx"
        frsx.R_VERI = sdt
        frsx.R_VERI1 = sdt1
        frsx.R_SQL = ""
        frsx.MdiParent = genel.F_ANA
        frsx.Show()
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' form_ilkle has to run before Lisan_Yukle so the combo items and default dates exist first.
    ''' Disabling ComboBox1 leaves its text at "Tarihe Göre", so the inline reports always sort by
    ''' date.
    ''' </summary>
    Private Sub rapor_ekstre_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form_ilkle()
        Lisan_Yukle("T-SET", Me)
        ComboBox1.Enabled = False
    End Sub
    ''' <summary>
    ''' Sets up the sort choices and a default range covering the current calendar year, in the
    ''' dd.MM.yyyy form that the date handlers and TTAR.TR2UK receive. The items are appended, so
    ''' each call adds another pair.
    ''' </summary>
    Public Sub form_ilkle()
        ComboBox1.Items.Add("Tarihe Göre")
        ComboBox1.Items.Add("İşlem Türüne Göre")
        ComboBox1.Text = "Tarihe Göre"


        ' For example, in year 2024 this produces "01.01.2024" to "31.12.2024". Both ends are
        ' included by the BETWEEN filters used later.
        TextBox5.Text = "01.01." & Now.Year
        TextBox6.Text = "31.12." & Now.Year

        ' The two check boxes are read only by eks_cari_yekun, which runs only for "cari_nakli",
        ' so they are revealed only for that report type.
        If TUR = "cari_nakli" Then
            CheckBox1.Visible = True

            CheckBox2.Visible = True

        End If
    End Sub
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Dispose releases the form outright, rather than only hiding it as Button1 does.
        Me.Dispose()
    End Sub
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        ' Date-specific key handling for the start date is delegated to KeyDown_DATE.
        KeyDown_DATE(TextBox5, e)
    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Pressing Enter moves the focus along the chain TextBox5, TextBox6, ComboBox1, Button1.
        ' e.Handled is set before KeyPress_DATE runs, so that helper sees a key that has already
        ' been handled.
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox6.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox5, e)
    End Sub
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        KeyDown_DATE(TextBox6, e)
    End Sub
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Enter moves on to ComboBox1. Since ComboBox1 is disabled at Load, the focus request may
        ' not land there.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ComboBox1.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox6, e)

    End Sub
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter on the combo jumps straight to the report button.
            Me.Button1.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        ' The date text is replaced with whatever tarih_mi returns for the box, so the queries use
        ' that value rather than the raw typing.
        TextBox6.Text = tarih_mi(TextBox6)
    End Sub
    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        ' The start date gets the same treatment when it loses focus.
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty TUR means nothing was selected to print, so only a message is shown. Otherwise
        ' the form is hidden before the report runs, and nothing in this class makes it visible
        ' again.
        If TUR = "" Then
            SORU("Dikkat!!!!", "Yazdırılacak Bilgi Bulunamadı!!!", "T")
        Else
            Me.Visible = False
            rapor(TUR)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the report type. The running-balance and detailed types go to their own
    ''' methods. "banka", "kasa" and "cari" are built inline as plain listings without a
    ''' running-balance column, and only "cari" adds carried-forward totals. An unrecognised type
    ''' opens no report.
    ''' </summary>
    Sub rapor(ByVal tur As String)
        Dim sqls As String


        Dim sdt As New DataTable
        Dim sdt2 As New DataTable


        Dim devir_borc As Double = 0
        Dim devir_alacak As Double = 0
        Dim devir_yekun As Double = 0

        Dim devir_yekun2 As Double = 0

        Dim sdt3 As New DataTable
        Dim inx As Long = 0

        Select Case tur
            Case "caristokdet"
                DETA_EKSTRE()
            Case "bankadev"
                eks_banka_yekun()
            ' Plain bank listing: rows in the range for this bank, excluding type 65, with no
            ' BLOKE filter and no carried-forward figures. It uses report type DATA, with a single
            ' data source.
            Case "banka"

                sqls = ""
                sqls = sqls & "SELECT TOP 100000000 dbo." & KUL.tper & "nakitgc.a_ack, dbo." & KUL.tper & "nakitgc.a_gc, dbo." & KUL.tper & "nakitgc.a_mebla, dbo." & KUL.tper & "nakitgc.a_tarih,"
                sqls = sqls & " dbo." & KUL.tper & "nakitgc.a_yer, dbo." & KUL.tper & "nakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo." & KUL.tper & "nakitgc.a_islemno,"
                sqls = sqls & " dbo." & KUL.tper & "nakitgc.a_belgeno, dbo." & KUL.tfrm & "banka.a_adi AS badi, dbo." & KUL.tfrm & "banka.a_skod, dbo." & KUL.tfrm & "banka.a_sadi, N'" & SQL_METIN(KUL.FIRAD) & "' as firma, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star"
                sqls = sqls & " FROM dbo." & KUL.tper & "nakitgc INNER JOIN"
                sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo." & KUL.tper & "nakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
                sqls = sqls & " dbo." & KUL.tfrm & "banka ON dbo." & KUL.tper & "nakitgc.a_banka_id = dbo." & KUL.tfrm & "banka.a_id"
                sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
                sqls = sqls & " AND (dbo." & KUL.tfrm & "banka.a_id = " & K_ID & ")"
                sqls = sqls & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "
                ' The sort depends on the exact combo text. If the text matches neither literal,
                ' no ORDER BY is appended and the row order is left to the database. Within a date
                ' or type, 'G' rows sort ahead of 'C' rows because of the descending a_gc.
                If ComboBox1.Text = "Tarihe Göre" Then
                    sqls = sqls & " ORDER BY dbo." & KUL.tper & "nakitgc.a_tarih, dbo." & KUL.tper & "nakitgc.a_gc DESC"
                ElseIf ComboBox1.Text = "İşlem Türüne Göre" Then
                    sqls = sqls & " ORDER BY dbo." & KUL.tper & "maxid.a_adi, dbo." & KUL.tper & "nakitgc.a_gc DESC"
                End If

                sdt = SQL_TABLO(sqls, "VERI", True, True, True)


                Dim frza As New FR_Goster
                frza.R_TUR = "DATA"
                frza.R_DOSYA = "r_bankaek.frx"
                frza.R_VERI = sdt
                frza.R_SQL = ""
                frza.MdiParent = genel.F_ANA
                frza.Show()
                FARE(Me, 0)
            Case "kasanakli"
                eks_kasa_yekun()
            ' Plain cash-box listing over the range, with no type filter and no carried-forward
            ' figures.
            Case "kasa"

                sqls = ""
                sqls = sqls & "SELECT dbo." & KUL.tper & "nakitgc.a_ack, dbo." & KUL.tper & "nakitgc.a_gc, dbo." & KUL.tper & "nakitgc.a_mebla, dbo." & KUL.tper & "nakitgc.a_tarih, "
                sqls = sqls & " dbo." & KUL.tper & "nakitgc.a_yer, dbo." & KUL.tper & "nakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo." & KUL.tper & "nakitgc.a_islemno, dbo." & KUL.tper & "nakitgc.a_belgeno, N'" & SQL_METIN(KUL.FIRAD) & "' as firma, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, dbo." & KUL.tfrm & "kasa.a_adi AS badi"
                sqls = sqls & " FROM dbo." & KUL.tper & "nakitgc INNER JOIN"
                sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo." & KUL.tper & "nakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
                sqls = sqls & " dbo." & KUL.tfrm & "kasa ON dbo." & KUL.tper & "nakitgc.a_kasa_id = dbo." & KUL.tfrm & "kasa.a_id"
                sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
                sqls = sqls & " AND (dbo." & KUL.tfrm & "kasa.a_id = " & K_ID & ")"
                If ComboBox1.Text = "Tarihe Göre" Then
                    sqls = sqls & " ORDER BY dbo." & KUL.tper & "nakitgc.a_tarih, dbo." & KUL.tper & "nakitgc.a_gc DESC"
                ElseIf ComboBox1.Text = "İşlem Türüne Göre" Then
                    sqls = sqls & " ORDER BY dbo." & KUL.tper & "maxid.a_adi, dbo." & KUL.tper & "nakitgc.a_gc DESC"
                End If

                sdt = SQL_TABLO(sqls, "VERI", True, True, True)

                Dim frsk As New FR_Goster
                frsk.R_TUR = "DATA"
                frsk.R_DOSYA = "r_kasaek.frx"
                frsk.R_VERI = sdt
                frsk.R_SQL = ""
                frsk.MdiParent = genel.F_ANA
                frsk.Show()
                FARE(Me, 0)
                ' TextBox5 is given focus even though Button1 has already hidden the form.
                TextBox5.Focus()

            ' Current-account listing with carried-forward totals. The totals are computed first
            ' so they can be embedded as literals in every detail row and also passed as a
            ' separate one-row table.
            Case "cari"
                Dim sdt1 As New DataTable
                sqls = ""
                sqls = "SELECT SUM(a_mebla) AS ALACAK"
                sqls = sqls & " FROM " & KUL.tper & "nakitgc"
                sqls = sqls & " WHERE (a_cari_id = " & K_ID & ") AND (a_tur IN (23, 24)) AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'C')"
                sdt1 = SQL_TABLO(sqls)
                devir_alacak = NULD(sdt1, 0, "ALACAK")

                sqls = ""
                sqls = "SELECT SUM(a_mebla) AS BORC"
                sqls = sqls & " FROM " & KUL.tper & "nakitgc"
                sqls = sqls & " WHERE (a_cari_id = " & K_ID & ") AND (a_tur IN (23, 24)) AND (a_tarih < N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "') AND (a_gc = N'G')"
                sdt1 = SQL_TABLO(sqls)
                devir_borc = NULD(sdt1, 0, "BORC")


                sqls = ""
                sqls = sqls & "SELECT dbo." & KUL.tper & "nakitgc.a_ack, dbo." & KUL.tper & "nakitgc.a_gc, dbo." & KUL.tper & "nakitgc.a_mebla, dbo." & KUL.tper & "nakitgc.a_tarih, dbo." & KUL.tper & "nakitgc.a_vtarih, "
                sqls = sqls & " dbo." & KUL.tper & "nakitgc.a_yer, dbo." & KUL.tper & "nakitgc.a_yerid, dbo." & KUL.tper & "maxid.a_adi, dbo." & KUL.tper & "nakitgc.a_islemno, "
                sqls = sqls & " dbo." & KUL.tper & "nakitgc.a_belgeno, dbo." & KUL.tfrm & "cari.a_adi AS badi, N'" & SQL_METIN(TextBox5.Text) & "' as itar, N'" & SQL_METIN(TextBox6.Text) & "' as star, N'" & SQL_METIN(KUL.FIRAD) & "' AS firma,"
                sqls = sqls & " dbo." & KUL.tper & "nakitgc.a_ctime, dbo." & KUL.tfrm & "cari.a_kod AS bkod,"
                sqls = sqls & "dbo." & KUL.tfrm & "cari.a_fadres1 AS bfadres1, dbo." & KUL.tfrm & "cari.a_fadres2 AS bfadres2,"
                sqls = sqls & " dbo." & KUL.tfrm & "cari.a_fadres3 AS bfadres3, dbo." & KUL.tfrm & "cari.a_ftel AS bftel, "
                sqls = sqls & " dbo." & KUL.tfrm & "cari.a_ffax AS bffax, dbo." & KUL.tfrm & "cari.a_fgsm AS bfgsm, dbo." & KUL.tfrm & "cari.a_fsehir AS bfsehir,"
                sqls = sqls & " " & devir_borc & " as d_borc, " & devir_alacak & " as d_alacak"

                sqls = sqls & " , " & KUL.tper & "nakitgc.a_did"
                sqls = sqls & " , " & KUL.tper & "nakitgc.a_dkur"
                sqls = sqls & " , " & KUL.tper & "nakitgc.a_dtut"
                sqls = sqls & " , tbl_doviz.a_kod AS Dov_Cins"

                sqls = sqls & " FROM dbo." & KUL.tper & "nakitgc INNER JOIN"
                sqls = sqls & " dbo." & KUL.tper & "maxid ON dbo." & KUL.tper & "nakitgc.a_tur = dbo." & KUL.tper & "maxid.a_id INNER JOIN"
                sqls = sqls & " dbo." & KUL.tfrm & "cari ON dbo." & KUL.tper & "nakitgc.a_cari_id = dbo." & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
                sqls = sqls & " tbl_doviz ON " & KUL.tper & "nakitgc.a_did = tbl_doviz.a_id "
                sqls = sqls & " WHERE(dbo." & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SQL_METIN(TTAR.TR2UK(TextBox5.Text)) & "' AND N'" & SQL_METIN(TTAR.TR2UK(TextBox6.Text)) & "')"
                ' The listing keeps types 23 and 24, like the carried-forward sums above, so the
                ' opening figures and the listed rows cover the same kinds of movement.
                sqls = sqls & " AND (dbo." & KUL.tfrm & "cari.a_id = " & K_ID & ") AND (" & KUL.tper & "nakitgc.a_tur IN (23, 24))"

                If ComboBox1.Text = "Tarihe Göre" Then
                    sqls = sqls & " ORDER BY dbo." & KUL.tper & "nakitgc.a_tarih, dbo." & KUL.tper & "nakitgc.a_gc DESC"
                ElseIf ComboBox1.Text = "İşlem Türüne Göre" Then
                    sqls = sqls & " ORDER BY dbo." & KUL.tper & "maxid.a_adi, dbo." & KUL.tper & "nakitgc.a_gc DESC"
                End If


                sdt = SQL_TABLO(sqls, "VERI", True, True, True)



                ' Columns added without a type are String columns, so the two carried-forward
                ' numbers are stored here as text. The typed Double columns in sdt1 of the
                ' running-balance methods are different.
                sdt2.Columns.Add("devir_borc")
                sdt2.Columns.Add("devir_alacak")
                sdt2.Rows.Add(devir_borc, devir_alacak)
                Dim frda As New FR_Goster
                frda.R_TUR = "DATA1"
                frda.R_DOSYA = "r_cariek.frx"
                frda.R_VERI = sdt
                frda.R_VERI1 = sdt2
                frda.R_SQL = ""
                frda.MdiParent = genel.F_ANA
                frda.R_CariID = K_ID
                frda.Show()
                FARE(Me, 0)
            Case "cari_nakli"
                eks_cari_yekun()
            Case "cari_nakli_dov"
                eks_cari_yekun_doviz()
            Case "kasa_nakli_dov"
                eks_kasa_yekun_doviz()
            Case "banka_nakli_dov"
                eks_banka_yekun_doviz()
            ' An unknown type only moves focus. No report is produced, and the form stays hidden
            ' by Button1.
            Case Else
                TextBox5.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' Doubles every apostrophe so a value placed inside a quoted SQL literal stays a single
    ''' literal. For example, a'b becomes a''b. It is applied to text-box dates, KUL.FIRAD and
    ''' looked-up names, but not to K_ID or DOVIZ_ID, which are concatenated as numbers.
    ''' </summary>
    Private Function SQL_METIN(ByVal metin As String) As String
        Return Replace(metin, "'", "''")
    End Function

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub
End Class
