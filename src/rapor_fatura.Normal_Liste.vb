' Builds one SQL query that lists invoice lines (stkhmas headers joined to their stkhdet lines)
' together with account, stock, depot, branch, user and payment data, then shows the result in the
' DGV1 grid or as a report. Normal_Liste reads the filter controls on the form, appends each
' active one to the WHERE clause, and copies the filter texts into constant RF_ columns so that
' every row carries what the report header needs. Open or closed payment status is not filtered in
' SQL: each row comes back with a summed TahsilatTutar and is sorted into open or closed in memory
' afterwards. When ListBox1 or ListBox2 is enabled it must have at least one checked item, or the
' method warns and returns before any query runs.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Designer

Partial Public Class rapor_fatura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rtur = "R" sends the result to an FR_Goster report window; any other value binds it to DGV1.
    ''' The query is built as one string in a fixed order (SELECT list, joins, WHERE filters, ORDER
    ''' BY), so new filters must be appended after the Where clause and before ORDER BY.
    ''' </summary>
    Public Sub Normal_Liste(ByVal Rtur As String)
        Dim SQL As String = ""
        Dim SQL_Tur As String = ""
        Dim SQL_HOK_VER As String = ""
        Dim i As Integer = 0
        Dim Iptal As Long = 0
        Dim Ambar As String = ""
        Dim x_veri As New DataTable
        Dim y_veri As New DataTable
        Dim SQL1 As String = ""

        ' The attribute ids picked in CbMs2 are spliced into an IN (...) list further down, so the
        ' text must already be a comma-separated list of values; an empty string turns the
        ' attribute filter off.
        Dim ozn As String = CbMs2.X_Secilenler("ID")
        ' The depot names are used only as a display label. Single quotes are removed here rather
        ' than doubled, which is why Ambar is placed in the query below without the Replace("'",
        ' "''") that the other labels get.
        Ambar = CbM_Depo.X_Secilenler("AD")
        Ambar = Ambar.Replace("'", "")
        Ambar = Ambar.Replace(",", " -")

        ' The SELECT list renames columns with C_ (account), F_ (invoice header), FK_ (invoice
        ' line) and S_ (stock) prefixes. The report file and the open/closed filter below read
        ' these aliases, so renaming one breaks them.
        SQL1 = SQL1 & "SELECT "
        SQL1 = SQL1 & " CARI.a_kod AS C_KOD, "
        SQL1 = SQL1 & " CARI.a_adi AS C_ADI, "
        SQL1 = SQL1 & " CARI.a_aadi AS C_AADI, "
        SQL1 = SQL1 & " CARI.a_ilgili AS C_ILGILI, "
        SQL1 = SQL1 & " CARI.a_unvan1 AS C_UNVAN1, "
        SQL1 = SQL1 & " CARI.a_unvan2 AS C_UNVAN2, "
        SQL1 = SQL1 & " CARI.a_fadres1 AS C_FATADRES1, "
        SQL1 = SQL1 & " CARI.a_fadres2 AS C_FATADRES2, "
        SQL1 = SQL1 & " CARI.a_fadres3 AS C_FATADRES3, "
        SQL1 = SQL1 & " CARI.a_ftel AS C_FTEL, "
        SQL1 = SQL1 & " CARI.a_ffax AS C_FFAX, "
        SQL1 = SQL1 & " CARI.a_fgsm AS C_FGSM, "
        SQL1 = SQL1 & " CARI.a_fsehir AS C_FSEHIR, "
        SQL1 = SQL1 & " CARI.a_femail AS C_FMAIL, "
        SQL1 = SQL1 & " CARI.a_fweb AS C_FWEB, "
        SQL1 = SQL1 & " CARI.a_fpkod AS C_FPKOD, "
        SQL1 = SQL1 & " CARI.a_fulke AS C_FULKE, "

        SQL1 = SQL1 & " CARI.a_sadres1 AS C_SKADRES1, "
        SQL1 = SQL1 & " CARI.a_sadres2 AS C_SKADRES2, "
        SQL1 = SQL1 & " CARI.a_sadres3 AS C_SKADRES3, "
        SQL1 = SQL1 & " CARI.a_stel AS C_STEL, "
        SQL1 = SQL1 & " CARI.a_sfax AS C_SFAX, "
        SQL1 = SQL1 & " CARI.a_sgsm AS C_SGSM, "
        SQL1 = SQL1 & " CARI.a_ssehir AS C_SSEHIR, "
        SQL1 = SQL1 & " CARI.a_semail AS C_SEMAIL, "
        SQL1 = SQL1 & " CARI.a_sweb AS C_SWEB, "
        SQL1 = SQL1 & " CARI.a_spkod AS C_SPKOD, "
        SQL1 = SQL1 & " CARI.a_sulke AS C_SULKE, "

        SQL1 = SQL1 & " CARI.a_vn AS C_VERGINO, "
        SQL1 = SQL1 & " CARI.a_vd AS C_VERGIDA, "
        SQL1 = SQL1 & " CARI.a_abakiye AS C_ALBAKIYE, "
        SQL1 = SQL1 & " CARI.a_bbakiye AS C_SATBAKIYE, "
        SQL1 = SQL1 & " CARI.a_bakiye AS C_BAKIYE, "
        SQL1 = SQL1 & " CARI.a_bakiyetur AS C_BAKIYETUR, "

        SQL1 = SQL1 & " SHM.a_kod AS F_ISLNO, "
        SQL1 = SQL1 & " SHM.a_bno AS F_BELNO, "
        SQL1 = SQL1 & " SHM.a_tarih AS F_TARIH, "
        SQL1 = SQL1 & " SHM.a_vadetarihi AS F_VTARIH, "
        SQL1 = SQL1 & " SHM.a_irsaliyetar AS F_ITARIH, "
        SQL1 = SQL1 & " SHM.a_ka AS F_AcKa, "
        SQL1 = SQL1 & " SHM.a_ack AS F_ACIKLAMA, "
        SQL1 = SQL1 & " SHM.a_isktop AS F_ISKTOPLAM, "
        SQL1 = SQL1 & " SHM.a_kdvtop AS F_KDVTOPLAM, "
        SQL1 = SQL1 & " SHM.a_otvtop AS F_OTVTOPLAM, "
        SQL1 = SQL1 & " SHM.a_tuttop AS F_TUTTOPLAM, "
        SQL1 = SQL1 & " SHM.a_kdvtevora AS F_TEVKIFAT,"
        SQL1 = SQL1 & " SHD.a_mik AS MIKTAR, "
        SQL1 = SQL1 & " SHD.a_brmfiy AS FIYAT, "
        SQL1 = SQL1 & " SHD.a_tutar  AS TUTAR, "
        SQL1 = SQL1 & " SHD.a_kdv AS FK_KDVOR, "
        SQL1 = SQL1 & " SHD.a_kdvtut AS FK_KDVTUT, "
        SQL1 = SQL1 & " SHD.a_isk AS  FK_ISKOR1, "
        SQL1 = SQL1 & " SHD.a_isk1 AS FK_ISKOR2, "
        SQL1 = SQL1 & " SHD.a_isk2 AS FK_ISKOR3, "
        SQL1 = SQL1 & " SHD.a_isk3 AS FK_ISKOR4, "
        SQL1 = SQL1 & " SHD.a_isk4 AS FK_ISKOR5, "
        SQL1 = SQL1 & " SHD.a_isk5 AS FK_ISKOR6, "
        SQL1 = SQL1 & " SHD.a_otv AS FK_OTVOR, "
        SQL1 = SQL1 & " SHD.a_otvtut AS FK_OTVTUT, "
        SQL1 = SQL1 & " SHD.a_ack AS FK_ACIKLAMA, "

        SQL1 = SQL1 & " SHD.a_sbrm    AS FK_ISL_BIRIM, "
        SQL1 = SQL1 & " SHD.a_sbrmcrp AS FK_ISL_BIRIM_CARP, "
        SQL1 = SQL1 & " SHD.a_sbrmmik AS FK_ISL_BIRIM_MIKTAR, "
        SQL1 = SQL1 & " SHD.a_sbrmfiy AS FK_ISL_BIRIM_FIYAT, "

        SQL1 = SQL1 & " SHD.a_dtut, "
        SQL1 = SQL1 & " SHD.a_dkur, "

        SQL1 = SQL1 & " tbl_doviz.a_kod as a_dovkod ,"

        SQL1 = SQL1 & " STOK.a_kod AS S_KOD, "
        SQL1 = SQL1 & " STOK.a_adi AS S_ADI, "
        SQL1 = SQL1 & " STOK.a_aadi AS S_AADI, "
        SQL1 = SQL1 & " STOK.a_birim AS S_BIRIM, "
        SQL1 = SQL1 & " STOK.a_ekod AS S_EKOD, "
        SQL1 = SQL1 & " STOK.a_eadi AS S_EADI, "
        SQL1 = SQL1 & " STOK.a_okod AS S_OKOD, "
        SQL1 = SQL1 & " STOK.a_barkod AS S_BARKOD, "
        SQL1 = SQL1 & " STOK.a_1birim AS S_1BIRIM, "
        SQL1 = SQL1 & " STOK.a_1brmcar AS S_1BIRIMCAR, "
        SQL1 = SQL1 & " STOK.a_2birim AS S_2BIRIM, "
        SQL1 = SQL1 & " STOK.a_2brmcar AS S_2BIRIMCAR, "
        SQL1 = SQL1 & " STOK.a_alkdvor AS S_ALKDVOR, "
        SQL1 = SQL1 & " STOK.a_sakdvor AS S_SATKDVOR, "
        SQL1 = SQL1 & " STOK.a_aisk AS S_ALISKOR, "
        SQL1 = SQL1 & " STOK.a_sisk AS S_SATISKOR, "
        SQL1 = SQL1 & " STOK.a_acik AS S_ACIKLAMA, "
        SQL1 = SQL1 & " STOK.a_giren AS S_GIRENMIK, "
        SQL1 = SQL1 & " STOK.a_cikan AS S_CIKANMIK, "
        SQL1 = SQL1 & " STOK.a_kalan AS S_KALANMIK, "
        SQL1 = SQL1 & " STOK.a_afiyat AS S_ALFIYAT, "
        SQL1 = SQL1 & " STOK.a_sfiyat AS S_SATFIYAT, "
        SQL1 = SQL1 & " STOK.a_ofiyat1 AS S_OZLFIYAT1, "
        SQL1 = SQL1 & " STOK.a_ofiyat2 AS S_OZLFIYAT2, "
        SQL1 = SQL1 & " STOK.a_ofiyat3 AS S_OZLFIYAT3, "
        SQL1 = SQL1 & " STOK.a_ofiyat4 AS S_OZLFIYAT4, "
        SQL1 = SQL1 & " STOK.a_ofiyat5 AS S_OZLFIYAT5, "
        SQL1 = SQL1 & " STOK.a_ofiyat6 AS S_OZLFIYAT6, "

        SQL1 = SQL1 & " STOK.a_grup1 AS S_GRUP1, "
        SQL1 = SQL1 & " STOK.a_grup2 AS S_GRUP2, "
        SQL1 = SQL1 & " STOK.a_grup3 AS S_GRUP3, "
        SQL1 = SQL1 & " STOK.a_grup4 AS S_GRUP4, "
        SQL1 = SQL1 & " STOK.a_grup5 AS S_GRUP5, "
        SQL1 = SQL1 & " STOK.a_grup6 AS S_GRUP6, "

        ' The payment sum comes from the kapama subquery; ISNULL turns "no payment rows" into 0 so
        ' the in-memory comparison with F_TUTTOPLAM never meets a NULL.
        SQL1 = SQL1 & " ISNULL (Kapama.a_tahtut,0) as TahsilatTutar,"


        ' The RF_ columns are literals, the same on every row, and carry the chosen filter texts
        ' for the report header. The date columns show the raw text boxes, while the WHERE clause
        ' filters on TarihUk.
        SQL1 = SQL1 & " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS RF_Btar , "
        SQL1 = SQL1 & " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS RF_Star , "
        ' Only the first 200 characters of the combo text are used as the label; the numeric id
        ' read further down starts at character 200 of the same text.
        SQL1 = SQL1 & " N'" & Trim(Mid(T_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Htur , "
        SQL1 = SQL1 & " N'" & Ambar & "' AS RF_Depo , "
        SQL1 = SQL1 & " N'" & Trim(Mid(K_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Kullanici , "
        SQL1 = SQL1 & " N'" & Trim(Mid(P_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Personel , "
        SQL1 = SQL1 & " N'" & ComboBox6.Text.Replace("'", "''") & "' AS RF_AcKap , "
        SQL1 = SQL1 & " N'" & Tmetin1.Metin.Text.Replace("'", "''") & "' AS RF_Bas_Car , "
        SQL1 = SQL1 & " N'" & Tmetin2.Metin.Text.Replace("'", "''") & "' AS RF_Son_Car , "
        SQL1 = SQL1 & " N'" & Trim(Mid(O_Combo.Text, 1, 200)).Replace("'", "''") & "' AS RF_Plan  ,"
        ' Depot and branch names come from the line (SHD), not the header, so lines of one invoice
        ' can show different depots.
        SQL1 = SQL1 & " Depo.a_adi as a_depo_adi, Sube.a_adi as a_sube_adi"

        SQL1 = SQL1 & " , SHM.a_fcari AS FatCari, SHM.a_fadres1 AS FatCariAdres1, "
        SQL1 = SQL1 & " SHM.a_fadres2 AS FatCariAdres2, SHM.a_fvno AS FatCariVN, SHM.a_fvda AS FatCariVD,"

        SQL1 = SQL1 & " YazarEvi.a_adi as a_yayinevi, Yazar.a_adi AS a_yazar,"
        ' KayitTarih is a plain string join of the stored creation date and time with a space
        ' between them.
        SQL1 = SQL1 & " tbl_user.a_adi as KullaniciAdi , SHM.a_cdate +' '+ SHM.a_ctime as KayitTarih, "
        SQL1 = SQL1 & " STOK.a_id AS S_ID, "
        SQL1 = SQL1 & " CARI.a_id AS C_ID  "

        ' The table names are built from the KUL.tper and KUL.tfrm prefixes, so the same query
        ' text serves whichever tables those prefixes select.
        SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas AS SHM INNER JOIN"
        ' Header and line are matched on both type and id (a_fattur/a_fatid against a_tur/a_id),
        ' giving one result row per invoice line, with the header columns repeated on each.
        SQL1 = SQL1 & " " & KUL.tper & "stkhdet AS SHD ON SHM.a_tur = SHD.a_fattur AND SHM.a_id = SHD.a_fatid INNER JOIN"
        ' These are inner joins, so a line whose account or stock record cannot be found is
        ' dropped from the list. The author, publisher, depot and branch joins below are outer
        ' joins and keep the line with NULLs.
        SQL1 = SQL1 & " " & KUL.tfrm & "cari AS CARI ON SHM.a_cari_id = CARI.a_id INNER JOIN"
        SQL1 = SQL1 & " " & KUL.tfrm & "stok AS STOK ON SHD.a_stok_id = STOK.a_id LEFT OUTER JOIN"
        SQL1 = SQL1 & " " & KUL.tfrm & "yazar AS Yazar ON STOK.a_yazar = Yazar.a_id LEFT OUTER JOIN"
        SQL1 = SQL1 & " " & KUL.tfrm & "yayinevi AS YazarEvi ON STOK.a_yayinevi = YazarEvi.a_id LEFT OUTER JOIN"

        SQL1 = SQL1 & " " & KUL.tfrm & "ambar AS Depo ON Depo.a_id = SHD.a_ambar_id LEFT OUTER JOIN"
        SQL1 = SQL1 & " " & KUL.tfrm & "sube AS Sube ON Sube.a_id = SHD.a_sube_id "

        ' Taksitler counts takdet rows per invoice. It starts from stkhmas with a left join, and
        ' COUNT ignores NULLs, so an invoice without instalments gets adet = 0 instead of having
        ' no row; the O_Combo filter relies on this for "Olmayanlar".
        SQL1 = SQL1 & " LEFT OUTER JOIN "
        SQL1 = SQL1 & " (SELECT G_SHM.a_tur, G_SHM.a_id, COUNT(TDET.a_sira) AS adet "
        SQL1 = SQL1 & " FROM " & KUL.tper & "stkhmas AS G_SHM LEFT OUTER JOIN "
        SQL1 = SQL1 & " " & KUL.tper & "takdet AS TDET ON G_SHM.a_tur = TDET.a_tur AND G_SHM.a_id = TDET.a_id "
        SQL1 = SQL1 & " GROUP BY G_SHM.a_tur, G_SHM.a_id) AS Taksitler ON SHM.a_tur = Taksitler.a_tur AND SHM.a_id = Taksitler.a_id "

        ' HOK supplies the five hk_veri order values per invoice. These columns are NULL when the
        ' invoice has no hk_veri row, so any HOK condition added later drops such invoices.
        SQL1 = SQL1 & " LEFT OUTER JOIN "
        SQL1 = SQL1 & " (SELECT     HOK_SHM.a_tur, HOK_SHM.a_id, HOK_VER.a_hk1_sira, HOK_VER.a_hk2_sira, HOK_VER.a_hk3_sira, HOK_VER.a_hk4_sira, HOK_VER.a_hk5_sira "
        SQL1 = SQL1 & " FROM  " & KUL.tper & "stkhmas AS HOK_SHM LEFT OUTER JOIN "
        SQL1 = SQL1 & " " & KUL.tfrm & "hk_veri AS HOK_VER ON HOK_SHM.a_tur = HOK_VER.a_tur AND HOK_SHM.a_id = HOK_VER.a_id"
        SQL1 = SQL1 & " ) AS HOK ON SHM.a_tur = HOK.a_tur AND SHM.a_id = HOK.a_id LEFT OUTER JOIN"
        SQL1 = SQL1 & " tbl_doviz ON SHD.a_did = tbl_doviz.a_id"
        SQL1 = SQL1 & " LEFT OUTER JOIN tbl_user ON SHM.a_cuser = tbl_user.a_id "

        ' Payments are summed per invoice inside the subquery before joining, so the total is not
        ' multiplied by the number of lines. Every line of an invoice then carries the same
        ' TahsilatTutar.
        SQL1 = SQL1 & " LEFT OUTER JOIN"
        SQL1 = SQL1 & " ("
        SQL1 = SQL1 & " SELECT a_ftur, a_fid, SUM(a_tutar) AS a_tahtut"
        SQL1 = SQL1 & " FROM " & KUL.tper & "faturakapat"
        SQL1 = SQL1 & " GROUP BY a_ftur, a_fid"
        SQL1 = SQL1 & " ) AS kapama ON SHM.a_tur = kapama.a_ftur AND SHM.a_id = kapama.a_fid "

        ' The date range and the time range are tested separately, so the times form a window on
        ' every day. For example, 01.03 to 31.03 with 09:00 to 12:00 keeps only records created
        ' between 09:00 and 12:00 on any day of March.
        SQL1 = SQL1 & " Where (SHM.a_tarih  Between N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "' AND SHM.a_ctime Between'" & TbSaat1.TextBox1.Text.Replace("'", "''") & "' AND '" & TbSaat2.TextBox1.Text.Replace("'", "''") & "')"
        ' With branch ids "3,5" the rows with branch 3, branch 5 or no branch are kept. With
        ' nothing selected, only rows without a branch remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQL1 = SQL1 & " AND (SHM.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR SHM.a_sube_id IS NULL )"
        Else
            SQL1 = SQL1 & " AND (SHM.a_sube_id IS NULL)"
        End If

        ' The CbMs1 text is spliced unquoted into IN (...), so it must already be a valid SQL
        ' value list.
        If CbMs1.X_Secilenler("AD") <> "" Then SQL1 = SQL1 & " AND (STOK.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        ' Val yields 0 for an empty or non-numeric SelectedValue, and 0 leaves the a_fattur filter
        ' off.
        If Val(ComboBox9.SelectedValue) <> 0 Then SQL1 = SQL1 & " AND (SHM.a_fattur = " & Val(ComboBox9.SelectedValue) & ")"

        ' Only the two dictionary texts add a condition. Any other O_Combo text adds nothing and
        ' behaves like "all".
        If O_Combo.Text <> XL_Tumu Then
            Select Case O_Combo.Text
                Case Sozlukde_Bul("Olanlar", L_LISAN)
                    SQL1 = SQL1 & " AND (Taksitler.adet <> 0)"
                Case Sozlukde_Bul("Olmayanlar", L_LISAN)
                    SQL1 = SQL1 & " AND (Taksitler.adet = 0)"
            End Select
        End If

        ' The depot filter is on the line's depot, so an invoice with lines in several depots
        ' shows only its matching lines.
        If CbM_Depo.X_Secilenler("ID") <> "" Then SQL1 = SQL1 & " AND (SHD.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        ' The user id is read from character 200 onward of the combo text. Val skips spaces and
        ' stops at the first non-digit, so a text shorter than 200 characters yields 0.
        If K_Combo.Text <> Sozlukde_Bul("Tüm Kullanıcılar", L_LISAN) Then SQL1 = SQL1 & " AND (SHM.a_cuser = " & Val(Trim(Mid(K_Combo.Text, 200, Len(K_Combo.Text)))) & ")"
        ' This compares against a fixed Turkish text rather than a Sozlukde_Bul lookup, and the
        ' personnel filter applies to the line (SHD.a_perid), not the header.
        If P_Combo.Text <> "Tüm Personeller" Then SQL1 = SQL1 & " AND (SHD.a_perid = " & Val(Trim(Mid(P_Combo.Text, 200, Len(P_Combo.Text)))) & ")"

        ' A code range applies only when both bounds are filled; a single bound is ignored.
        ' Between includes both ends.
        If Tmetin1.Metin.Text <> "" And Tmetin2.Metin.Text <> "" Then SQL1 = SQL1 & " AND (CARI.a_kod Between N'" & Tmetin1.Metin.Text.Replace("'", "''") & "' AND N'" & Tmetin2.Metin.Text.Replace("'", "''") & "')"
        If Tmetin3.Metin.Text <> "" And Tmetin4.Metin.Text <> "" Then SQL1 = SQL1 & " AND (STOK.a_kod Between N'" & Tmetin3.Metin.Text.Replace("'", "''") & "' AND N'" & Tmetin4.Metin.Text.Replace("'", "''") & "')"

        ' The four account group filters are exact matches and combine with AND, so every filled
        ' box must match.
        If G1.Text <> "" Then SQL1 = SQL1 & " AND CARI.a_ogrup1 = N'" & G1.Text.Replace("'", "''") & "'"
        If G2.Text <> "" Then SQL1 = SQL1 & " AND CARI.a_ogrup2 = N'" & G2.Text.Replace("'", "''") & "'"
        If G3.Text <> "" Then SQL1 = SQL1 & " AND CARI.a_ogrup3 = N'" & G3.Text.Replace("'", "''") & "'"
        If G4.Text <> "" Then SQL1 = SQL1 & " AND CARI.a_ogrup4 = N'" & G4.Text.Replace("'", "''") & "'"

        ' The publisher and author ids are taken from the Tag of each picker's code box; Val gives
        ' 0 for an empty Tag, and 0 turns the filter off.
        If Val(YAYINCI.T_Kod.Tag) <> 0 Then SQL1 = SQL1 & " AND STOK.a_yayinevi = " & Val(YAYINCI.T_Kod.Tag) & " "
        If Val(YAZAR.T_Kod.Tag) <> 0 Then SQL1 = SQL1 & " AND STOK.a_yazar = " & Val(YAZAR.T_Kod.Tag) & " "
        ' A stock passes if it has at least one of the chosen attributes (any, not all). GROUP BY
        ' only removes repeated stock ids from the subquery.
        If ozn <> "" Then SQL1 = SQL1 & " AND STOK.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & ozn & ")) GROUP BY a_stok_id) "

        ' Each checked item contributes "SHM.a_tur = n", where n is Val of the item text. The
        ' checked items are joined with OR, so checking 5 and 7 gives "( SHM.a_tur = 5 OR
        ' SHM.a_tur = 7)".
        If ListBox1.Enabled = True Then
            For i = 0 To ListBox1.Items.Count - 1
                If ListBox1.GetItemChecked(i) = True Then
                    ' SelectedItem is read on the next line, so the checked index must be selected
                    ' first. As a side effect, the list ends with its last checked item selected.
                    ListBox1.SelectedIndex = i
                    If SQL_Tur = "" Then
                        SQL_Tur = " SHM.a_tur = " & Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString) & ""
                    Else
                        SQL_Tur = SQL_Tur & " OR SHM.a_tur = " & Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString) & ""
                    End If
                End If
            Next
            ' The warning returns before FARE(Me, 1), so the leave path needs no FARE(Me, 0).
            If SQL_Tur = "" Then
                SORU("Uyarı", "Lütfen Satış Türü Seçiniz", "T")
                ListBox1.Focus()
                Exit Sub
            Else
                SQL_Tur = "(" & SQL_Tur & ")"
            End If
        End If

        ' ListBox2 appends to the same SQL_Tur. If ListBox1 already filled it, the result becomes
        ' "(( SHM.a_tur = 5) OR SHM.a_tur = 7)", and the "select a type" warning for ListBox2
        ' cannot fire.
        If ListBox2.Enabled = True Then
            For i = 0 To ListBox2.Items.Count - 1
                If ListBox2.GetItemChecked(i) = True Then
                    ListBox2.SelectedIndex = i
                    If SQL_Tur = "" Then
                        SQL_Tur = " SHM.a_tur = " & Val(ListBox2.GetItemText(ListBox2.SelectedItem).ToString) & ""
                    Else
                        SQL_Tur = SQL_Tur & " OR SHM.a_tur = " & Val(ListBox2.GetItemText(ListBox2.SelectedItem).ToString) & ""
                    End If
                End If
            Next
            If SQL_Tur = "" Then
                SORU("Uyarı", "Lütfen Alış Türü Seçiniz", "T")
                ListBox2.Focus()
                Exit Sub
            Else
                SQL_Tur = "(" & SQL_Tur & ")"
            End If
        End If

        ' The type condition is always joined with AND, after the other filters.
        SQL1 = SQL1 & " AND " & SQL_Tur & " "

        ' For each checked type, each order slot n whose FL(i).OKn is not XL_Tumu adds "(HOK.a_tur
        ' = type) AND (HOK.a_hkn_sira = value)". AND binds tighter than OR, so the pairs combine
        ' as (A and B) or (C and D), and the whole set is wrapped in AND (...).
        If CheckBox1.Checked = True Then
            SQL_HOK_VER = ""

            If ListBox1.Enabled = True Then
                For i = 0 To ListBox1.Items.Count - 1
                    If ListBox1.GetItemChecked(i) = True Then
                        ListBox1.SelectedIndex = i
                        Iptal = Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString)
                        ' FL is indexed by the position in the list box, so its entries must line
                        ' up with the list's item order.
                        If FL(i).OK1 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK2 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK3 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK4 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK5 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                            End If
                        End If
                    End If
                Next
            End If
            ' The sales-list conditions and the purchase-list conditions become two separate AND
            ' groups, so when both lists contribute, a row must satisfy both.
            If SQL_HOK_VER <> "" Then SQL1 = SQL1 & " AND (" & SQL_HOK_VER & ") "

            ' Cleared so that the ListBox2 pass builds its own group and does not repeat the
            ' ListBox1 conditions.
            SQL_HOK_VER = ""

            If ListBox2.Enabled = True Then
                For i = 0 To ListBox2.Items.Count - 1
                    If ListBox2.GetItemChecked(i) = True Then
                        ListBox2.SelectedIndex = i
                        Iptal = Val(ListBox2.GetItemText(ListBox2.SelectedItem).ToString)
                        If FL(i).OK1 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk1_sira = " & ComboBox1.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK2 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk2_sira = " & ComboBox2.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK3 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk3_sira = " & ComboBox3.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK4 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk4_sira = " & ComboBox4.SelectedValue & ") "
                            End If
                        End If
                        If FL(i).OK5 <> XL_Tumu Then
                            If SQL_HOK_VER = "" Then
                                SQL_HOK_VER = " (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                            Else
                                SQL_HOK_VER = SQL_HOK_VER & " OR (HOK.a_tur = " & Iptal & ") AND (HOK.a_hk5_sira = " & ComboBox5.SelectedValue & ") "
                            End If
                        End If
                    End If
                Next
            End If
            If SQL_HOK_VER <> "" Then SQL1 = SQL1 & " AND (" & SQL_HOK_VER & ") "
        End If

        If CheckBox2.Checked = True Then

            ' The SGruplar1 groups 1–4 apply only when CheckBox2 is checked. Groups 5 and 6
            ' below apply whatever its state.
            If SGruplar1.G1.Text = XL_Tumu Or SGruplar1.G1.Text = "" Then grup = "" Else grup = " AND (STOK.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"
            If SGruplar1.G2.Text = XL_Tumu Or SGruplar1.G2.Text = "" Then grup2 = "" Else grup2 = " AND (STOK.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"
            If SGruplar1.G3.Text = XL_Tumu Or SGruplar1.G3.Text = "" Then grup3 = "" Else grup3 = " AND (STOK.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"
            If SGruplar1.G4.Text = XL_Tumu Or SGruplar1.G4.Text = "" Then grup4 = "" Else grup4 = " AND (STOK.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"

        Else
            ' All six grup values are assigned on every call before use, so no filter from an
            ' earlier run carries into this query.
            grup = "" : grup2 = "" : grup3 = "" : grup4 = ""
        End If
        ' Groups 5 and 6 are exact text matches. Unlike groups 1 to 4, the text is not trimmed and
        ' is not compared against XL_Tumu.
        If TextBox8.Text <> "" Then grup5 = " AND (STOK.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')" Else grup5 = ""
        If TextBox9.Text <> "" Then grup6 = " AND (STOK.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')" Else grup6 = ""

        ' Each empty grup adds only a space, so the inactive groups leave the query unchanged.
        SQL1 = SQL1 & " " & grup & ""
        SQL1 = SQL1 & " " & grup2 & ""
        SQL1 = SQL1 & " " & grup3 & ""
        SQL1 = SQL1 & " " & grup4 & ""
        SQL1 = SQL1 & " " & grup5 & ""
        SQL1 = SQL1 & " " & grup6 & ""

        ' The account group list is used only when CheckBox3 is ticked and CGrp.SQL_IN is not
        ' empty; it is spliced unquoted into IN (...).
        If CheckBox3.Checked = True Then
            If CGrp.SQL_IN <> "" Then SQL1 = SQL1 & " AND (CARI.a_id IN(" & CGrp.SQL_IN & "))"
        End If

        ' Sorting by date, then type, id and document number keeps all lines of an invoice next to
        ' each other.
        SQL1 = SQL1 & " ORDER BY SHM.a_tarih, SHM.a_tur, SHM.a_id, SHM.a_bno"

        ' FARE(Me, 1) here is paired with FARE(Me, 0) after the result is shown, and no Exit Sub
        ' lies between the two calls.
        FARE(Me, 1)
        x_veri = SQL_TABLO(SQL1, "VERI", True, True, True)

        ' y_veri gets the same column names, types and order as x_veri, so that a row's ItemArray
        ' can be added to it unchanged.
        If ComboBox6.Text <> XL_Tumu Then
            For i = 0 To x_veri.Columns.Count - 1
                y_veri.Columns.Add(x_veri.Columns.Item(i).ColumnName, x_veri.Columns.Item(i).DataType)
            Next
        End If

        ' Open or closed status is decided per row from the header total and the summed payments.
        ' For example, a total of 1000 with 400 paid counts as open, and 1000 paid counts as
        ' closed because equality falls under "Kapalı". All lines of one invoice carry the same
        ' two values, so they always land together.
        If ComboBox6.Text <> XL_Tumu Then
            Select Case ComboBox6.Text
                Case Sozlukde_Bul("Açık", L_LISAN)
                    For Each satir As DataRow In x_veri.Rows
                        If satir.Item("F_TUTTOPLAM") > satir.Item("TahsilatTutar") Then y_veri.Rows.Add(satir.ItemArray)
                    Next
                ' If ComboBox6 holds a text that matches neither case, y_veri keeps its columns
                ' but has no rows, and an empty list is shown.
                Case Sozlukde_Bul("Kapalı", L_LISAN)
                    For Each satir As DataRow In x_veri.Rows
                        If satir.Item("F_TUTTOPLAM") <= satir.Item("TahsilatTutar") Then y_veri.Rows.Add(satir.ItemArray)
                    Next
            End Select
            ' For a report, R_SQL is left empty and the rows are handed over through R_VERI with
            ' R_TUR set to "DATA"; the window opens as an MDI child of F_ANA.
            If Rtur = "R" Then
                Dim FR_Goster1 As New FR_Goster
                FR_Goster1.R_TUR = "DATA"
                FR_Goster1.R_DOSYA = "r_faturaliste.frx"
                FR_Goster1.R_SQL = ""
                FR_Goster1.MdiParent = F_ANA
                FR_Goster1.R_VERI = y_veri
                FR_Goster1.Show()
            Else
                ' In grid mode, the DataSource is replaced on every run, so the previous result is
                ' discarded.
                DGV1.DataSource = y_veri
            End If
        Else
            ' With "all" chosen in ComboBox6, x_veri is shown as returned, with no copy made.
            If Rtur = "R" Then
                Dim FR_Goster1 As New FR_Goster
                FR_Goster1.R_TUR = "DATA"
                FR_Goster1.R_DOSYA = "r_faturaliste.frx"
                FR_Goster1.R_SQL = ""
                FR_Goster1.MdiParent = F_ANA
                FR_Goster1.R_VERI = x_veri
                FR_Goster1.Show()
            Else
                DGV1.DataSource = x_veri
            End If
        End If

        ' The cursor state set before the query is reset here, and focus returns to the first date
        ' box for the next run.
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub


End Class
