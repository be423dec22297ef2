' Handles the print button for the record on this form, branching on the print style picked in
' ComboBox8, whose text is compared with dictionary-translated style names. The "Kare Barkod"
' style builds a barcode table from the grid rows and shows it with the firm's details through the
' r_karebarkod.frx report. The "Grafik" style passes the record's type and id to the A_GRPYAZDIR
' dialog. Every other style reads the firm row from tbl_firma and builds one wide joined query
' over the TeklifRmas master, the TeklifRdet detail and the stok, cari and ambar tables for the
' record. That result is then shown in FR_Goster with a report file chosen by style and record
' type, or, for "Kullanıcı Tanımlı", the record is handed to Fr_rapor_Sec instead.
Imports eyaz.eyazdll4

Partial Public Class TEKLIFLER_R
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The record to print is identified by FTUR.Tag (the type) and K_ID.Text (the id); both go
    ''' through Val, so non-numeric text becomes 0 and the queries then find no matching master row.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim SQL As String = ""
        Dim veri As New DataTable
        Dim veri1 As New DataTable
        Dim veri2 As New DataTable
        Dim rapor2 As String = ""
        ' The "/" operator is floating-point division, and assigning the result to Integer rounds
        ' to the nearest even number: 25 rows give 2.5, which becomes 2, while 35 rows give 3.5,
        ' which becomes 4.
        Dim adet10 As Integer = XGrid1.Rows.Count / 10
        Dim i As Integer
        ' A VB array bound is the last index, so this array holds adet10 + 1 slots (0 To adet10).
        ' With 25 grid rows it has 3 slots.
        Dim kodRapor(adet10) As String
        ' Baskı ekranı için
        Dim dt As New DataTable
        ' The columns are named a_id and a_barkod, and each row holds a slot number with its
        ' barcode text; this is the second data table handed to r_karebarkod.frx.
        dt.Columns.Add("a_id", GetType(String))
        dt.Columns.Add("a_barkod", GetType(String))


        ' The style names are passed through Sozlukde_Bul with the current language L_LISAN, so
        ' the comparison matches whichever translation the combo box shows.
        If ComboBox8.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then
            ' The grid's DataSource is assigned to a DataTable variable, so this branch needs the
            ' grid to be bound to a DataTable, or the conversion fails at run time.
            veri = XGrid1.DataSource
            ' The kodRapor array is passed along with the grid table. Whatever text
            ' KareBarkodOlustur leaves in each slot becomes that row's a_barkod value below.
            KareBarkodOlustur(kodRapor, veri)
            ' The loop covers every slot, including the last index adet10, so dt gets exactly
            ' kodRapor.Length rows, numbered from 0.
            For i = 0 To adet10
                dt.Rows.Add(i, kodRapor(i))
            Next
            SQL = ""

            SQL = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            SQL = SQL + " FROM tbl_firma"
            ' KUL.FIRMA goes through Val, and the resulting number is written straight into the
            ' WHERE clause, so the query returns at most the single firm row with that id.
            SQL = SQL + " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
            veri = SQL_TABLO(SQL, "T", False, False, False)

            ' FR_Goster receives the firm row as R_VERI and the barcode rows as R_VERI1, together
            ' with the report file name. R_SQL is left empty because the data is already loaded.
            Dim Rr As New FR_Goster
            Rr.R_TUR = "DATA1"
            Rr.R_VERI = veri
            Rr.R_VERI1 = dt
            Rr.R_DOSYA = "r_karebarkod.frx"
            Rr.R_SQL = ""
            ' Setting MdiParent to F_ANA opens the report as a child window of the main form. Show
            ' returns at once, so the handler does not wait for the report.
            Rr.MdiParent = F_ANA
            Rr.Show()

        Else
            If ComboBox8.Text = Sozlukde_Bul("Grafik", L_LISAN) Then
                Dim grp As New A_GRPYAZDIR

                ' The Tag is handed over as it is, without Val, while K_ID.Text goes in as text.
                grp.TUR = FTUR.Tag
                grp.IDD = K_ID.Text

                ' The dialog is opened with ShowDialog, so the handler waits here until it is
                ' closed.
                grp.ShowDialog()

            Else
                ' This firm row is read first because its fields are embedded below as constant
                ' columns of the main query.
                SQL = ""
                SQL = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
                SQL = SQL + " FROM tbl_firma"
                SQL = SQL + " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
                veri = SQL_TABLO(SQL, "T", False, False, False)

                SQL = ""
                ' Every table name is prefixed with KUL.tfrm, except nots, which uses KUL.tper, so
                ' the same query runs against whichever table set those prefixes point to.
                SQL = SQL + "SELECT " & KUL.tfrm & "TeklifRmas.a_tur AS tur, " & KUL.tfrm & "TeklifRmas.a_id AS id, " & KUL.tfrm & "TeklifRmas.a_kod AS bkod, " & KUL.tfrm & "TeklifRmas.a_bno AS bno, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_ack AS back, " & KUL.tfrm & "TeklifRmas.a_durum AS bdurum," & KUL.tfrm & "TeklifRmas.a_ustyazi AS ustyazi, " & KUL.tfrm & "TeklifRmas.a_personel AS per, " & KUL.tfrm & "TeklifRmas.a_tarih AS tarih, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_teslim AS ttarihi, " & KUL.tfrm & "cari.a_kod AS ckod, " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "cari.a_fadres1, " & KUL.tfrm & "cari.a_fadres2, "
                SQL = SQL + " " & KUL.tfrm & "cari.a_fadres3, " & KUL.tfrm & "cari.a_ftel, " & KUL.tfrm & "cari.a_ffax, " & KUL.tfrm & "cari.a_fgsm, " & KUL.tfrm & "cari.a_fsehir, " & KUL.tfrm & "cari.a_femail, "
                SQL = SQL + " " & KUL.tfrm & "cari.a_fweb, " & KUL.tfrm & "ambar.a_kod AS ambarkod, " & KUL.tfrm & "ambar.a_adi AS ambaradi, " & KUL.tfrm & "TeklifRmas.a_giskonto, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_isktop, " & KUL.tfrm & "TeklifRmas.a_kdvtop, " & KUL.tfrm & "TeklifRmas.a_tuttop, " & KUL.tper & "nots.a_not, " & KUL.tfrm & "stok.a_kod AS skod, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tfrm & "TeklifRdet.a_mik, " & KUL.tfrm & "TeklifRdet.a_brmfiy, " & KUL.tfrm & "TeklifRdet.a_kdv, " & KUL.tfrm & "TeklifRdet.a_kdvtut, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_isk, " & KUL.tfrm & "TeklifRdet.a_isktut, " & KUL.tfrm & "TeklifRdet.a_tutar, " & KUL.tfrm & "TeklifRdet.a_ack AS detay_ack, " & KUL.tfrm & "TeklifRdet.a_maladi, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_durum AS detay_drm, " & KUL.tfrm & "TeklifRdetoz.a_ozellik, " & KUL.tfrm & "TeklifRdetoz.a_izahat,"
                SQL = SQL + " " & KUL.tfrm & "stok.a_birim, "
                ' This computed column is the line total minus its KDV amount. A line with a_tutar
                ' 118 and a_kdvtut 18 gives 100.
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_tutar  - " & KUL.tfrm & "TeklifRdet.a_kdvtut as a_kdvsiztut, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_is_odesek , "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_is_sevsek , "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_is_ambsek , "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_is_naksek , "
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_fcari ,"
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_fadres1 ,"
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_fadres2 ,"
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_fvno ,"
                SQL = SQL + " " & KUL.tfrm & "TeklifRmas.a_fvda ,"

                SQL = SQL + " " & KUL.tfrm & "personel.a_kod As Personel_Kodu, "
                SQL = SQL + " " & KUL.tfrm & "personel.a_adi As Personel_Adi, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_aadi, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_tur, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ekod, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_eadi, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_okod, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_barkod, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_1birim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_1brmcar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_2birim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_2brmcar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_alkdvor, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_sakdvor, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_aisk, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_sisk, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_acik, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_giren, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_cikan, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kalan, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_afiyat, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_sfiyat, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_flkul, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_afliste, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_sfliste, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_cuser, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_cdate, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ctime, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_muser, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mdate, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mtime, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_bloke, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_grup1, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_grup2, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_grup3, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_aon, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_son, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_afkurid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_sfkurid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_fcarp, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_yazar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_yayinevi, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_malim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_muretim_giris, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_malim_iade, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mdiger_giris, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_malim_indirim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_msatis, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_msarf, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mfire, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_msatis_iade, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_msatis_indirim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mdiger_cikis, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_otvid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kresim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_bresim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofiyat1, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofiyat2, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofiyat3, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofiyat4, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofiyat5, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofiyat6, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofkurid1, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofkurid2, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofkurid3, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofkurid4, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofkurid5, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ofkurid6, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_puan, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_tplu, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_ykasa, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_bartip, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_1brmbar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_1brmfiy, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_1brmkurid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_2brmbar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_2brmfiy, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_2brmkurid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mailkgilkc, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mailkgilkctar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_masongilkc, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_masongilkctar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mayuragort, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mayuragorttar, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_intpfiyat, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_intvfiyat, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_akpas, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_pesfkurid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_vadfkurid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_marka, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_model, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_raf, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_grup4, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_grup5, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_grup6, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_oivy, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mauretim, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_mauretimtar, "
                SQL = SQL + " " & KUL.tfrm & "cari.a_ilgili, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_sira, "
                ' Each firm field is inlined as an N'...' literal with single quotes doubled, so a
                ' name such as O'Neil stays one string. Every result row therefore repeats the
                ' same firm header values.
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_kod"), "'", "''") & "' As FIRM_Kod, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_adi"), "'", "''") & "' As FIRM_Adi, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_yetkili"), "'", "''") & "' As FIRM_Yetkili, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_fadres1"), "'", "''") & "' As FIRM_Adres1, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_fadres2"), "'", "''") & "' As FIRM_Adres2, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_fadres3"), "'", "''") & "' As FIRM_Adres3, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_ftel"), "'", "''") & "' As FIRM_Tel, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_ffax"), "'", "''") & "' As FIRM_Fax, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_fvd"), "'", "''") & "' As FIRM_Vdaire, "
                SQL = SQL + " N'" & Replace(NULA(veri, 0, "a_fvn"), "'", "''") & "' As FIRM_VNosu, "
                ' The currency code comes from tbl_doviz through a LEFT OUTER JOIN, so a line with
                ' no matching a_did still appears, with a NULL Doviz_Kodu.
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_dtut AS Doviz_Tutari, "
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_dkur AS Doviz_Kuru, "

                SQL = SQL + " tbl_doviz.a_kod AS Doviz_Kodu ,"

                SQL = SQL + " " & KUL.tfrm & "stok.a_xen, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_xboy, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_xyuk, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_xagir, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_xrenk, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_xursur, "
                SQL = SQL + " " & KUL.tfrm & "STOK.a_resim, "
                SQL = SQL + " " & KUL.tfrm & "STOK.a_selo, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kdvdh, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_opsgun, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_boyid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kulrenk, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kulbeden, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kulkavala, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_renkid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_renk, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_bedenid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_beden, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kavalaid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_kavala, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_refstokid, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_reftip, "
                SQL = SQL + " " & KUL.tfrm & "stok.a_renkadi, "
                SQL = SQL + " " & KUL.tfrm & "teklifgrup.a_adi AS a_tekgrupadi, "

                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_pozno,"
                SQL = SQL + " " & KUL.tfrm & "stok.a_subeid"

                ' The master and detail rows are joined on both a_tur and a_id, so lines belonging
                ' to another type with the same id are never mixed in.
                SQL = SQL + " FROM " & KUL.tfrm & "TeklifRmas INNER JOIN"
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet ON " & KUL.tfrm & "TeklifRmas.a_tur = " & KUL.tfrm & "TeklifRdet.a_tur AND " & KUL.tfrm & "TeklifRmas.a_id = " & KUL.tfrm & "TeklifRdet.a_id INNER JOIN"
                ' The stok, cari and ambar joins are INNER joins, so a detail line whose stock, or
                ' a master whose cari or ambar row, has no match drops out of the result entirely.
                SQL = SQL + " " & KUL.tfrm & "stok ON " & KUL.tfrm & "TeklifRdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
                SQL = SQL + " " & KUL.tfrm & "cari ON " & KUL.tfrm & "TeklifRmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
                SQL = SQL + " " & KUL.tfrm & "ambar ON " & KUL.tfrm & "TeklifRmas.a_ambar_id = " & KUL.tfrm & "ambar.a_id LEFT OUTER JOIN"
                ' The personel, doviz, teklifgrup, TeklifRdetoz and nots joins are outer joins, so
                ' missing rows there only leave NULL columns and never remove a line.
                SQL = SQL + " " & KUL.tfrm & "personel ON " & KUL.tfrm & "TeklifRdet.a_perid = " & KUL.tfrm & "personel.a_id LEFT OUTER JOIN"
                SQL = SQL + " tbl_doviz ON " & KUL.tfrm & "TeklifRdet.a_did = tbl_doviz.a_id LEFT OUTER JOIN"
                SQL = SQL + " " & KUL.tfrm & "teklifgrup ON " & KUL.tfrm & "TeklifRdet.a_grpid = " & KUL.tfrm & "teklifgrup.a_id LEFT OUTER JOIN"
                ' TeklifRdetoz matches on type, id and line number a_sira, so each detail line
                ' picks up only its own a_ozellik and a_izahat. More than one match would repeat
                ' the line.
                SQL = SQL + " " & KUL.tfrm & "TeklifRdetoz ON " & KUL.tfrm & "TeklifRdet.a_tur = " & KUL.tfrm & "TeklifRdetoz.a_tur AND " & KUL.tfrm & "TeklifRdet.a_id = " & KUL.tfrm & "TeklifRdetoz.a_id AND "
                SQL = SQL + " " & KUL.tfrm & "TeklifRdet.a_sira = " & KUL.tfrm & "TeklifRdetoz.a_sira LEFT OUTER JOIN"
                ' nots is joined at master level on type and id, so its a_not value repeats on
                ' every detail line. Several notes for one record would multiply the lines.
                SQL = SQL + " " & KUL.tper & "nots ON " & KUL.tfrm & "TeklifRmas.a_tur = " & KUL.tper & "nots.a_tur AND " & KUL.tfrm & "TeklifRmas.a_id = " & KUL.tper & "nots.a_id"
                ' The filter restricts the result to one record: the master with type
                ' Val(FTUR.Tag) and id Val(K_ID.Text), together with all of its detail lines.
                SQL = SQL + " WHERE (" & KUL.tfrm & "TeklifRmas.a_tur = " & Val(FTUR.Tag) & ") AND (" & KUL.tfrm & "TeklifRmas.a_id = " & Val(K_ID.Text) & ")"

                ' This query runs even for "Kullanıcı Tanımlı", although that style never uses the
                ' result.
                veri1 = SQL_TABLO(SQL, "VERI", True, True, True)

                ' veri2 is filled by the same SQL with the same arguments, so the report's second
                ' table holds the same rows as the first.
                veri2 = SQL_TABLO(SQL, "VERI", True, True, True)

                ' The stored parameter "011" gives the report file for the case where no style
                ' below matches. An empty value falls back to r_teklifler0.frx.
                rapor2 = Parametre(-1, "011")
                If rapor2 = "" Then rapor2 = "r_teklifler0.frx"
                ' Select Case takes the first case whose translated name equals the combo text.
                ' Texts that match no case, "Kullanıcı Tanımlı" among them, keep the parameter or
                ' default file.
                Select Case ComboBox8.Text
                    Case Sozlukde_Bul("Standart", L_LISAN)
                        ' Only type 39 gets the plain file name. Any other type, not just 38, gets
                        ' the "-38" variant: with "Özel", type 39 uses r_teklifler1.frx, while
                        ' types 38 and 40 both use r_teklifler1-38.frx.
                        If Val(FTUR.Tag) = 39 Then
                            rapor2 = "r_teklifler0.frx"
                        Else
                            rapor2 = "r_teklifler0-38.frx"
                        End If
                    Case Sozlukde_Bul("Özel", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            rapor2 = "r_teklifler1.frx"
                        Else

                            rapor2 = "r_teklifler1-38.frx"

                        End If

                    Case Sozlukde_Bul("Özel İsk.", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            rapor2 = "r_teklifler1i.frx"
                        Else

                            rapor2 = "r_teklifler1i-38.frx"

                        End If

                    Case Sozlukde_Bul("Özel KDVsiz", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            rapor2 = "r_teklifler3.frx"
                        Else
                            rapor2 = "r_teklifler3-38.frx"
                        End If

                    Case Sozlukde_Bul("Özel KDVsiz İsk.", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            rapor2 = "r_teklifler3i.frx"
                        Else
                            rapor2 = "r_teklifler3i-38.frx"
                        End If

                    Case Sozlukde_Bul("Dövizli", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            rapor2 = "r_teklifler2.frx"
                        Else
                            rapor2 = "r_teklifler2-38.frx"
                        End If

                    Case Sozlukde_Bul("Dövizli İsk.", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            rapor2 = "r_teklifler2i.frx"
                        Else
                            rapor2 = "r_teklifler2i-38.frx"
                        End If

                End Select

                ' Any style except "Kullanıcı Tanımlı" opens FR_Goster directly with the two
                ' result tables and the chosen file.
                If ComboBox8.Text <> Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then
                    Dim Rr As New FR_Goster
                    Rr.R_TUR = "DATA1"
                    Rr.R_VERI = veri1
                    ' R_VERI1 receives the second copy of the detail query here, whereas in the
                    ' barcode branch that slot holds the barcode table.
                    Rr.R_VERI1 = veri2
                    Rr.R_DOSYA = rapor2
                    Rr.R_SQL = ""
                    Rr.MdiParent = F_ANA
                    Rr.Show()
                Else

                    ' FARE is called with the form and 0 before leaving, the same call made at the
                    ' end of the normal path.
                    FARE(Me, 0)
                    Dim frm_sec As New Fr_rapor_Sec
                    ' X_SINIF is the record type plus 1000, so type 39 becomes 1039 and type 38
                    ' becomes 1038. The plain type and id go in separately.
                    frm_sec.X_SINIF = Val(FTUR.Tag) + 1000
                    frm_sec.X_Tur = Val(FTUR.Tag)
                    frm_sec.X_Id = Val(K_ID.Text)
                    frm_sec.Show()
                    ' Exiting here skips the focus move below, so after the selection window
                    ' opens, focus is not returned to TextBox9.
                    Exit Sub

                End If

                FARE(Me, 0)
                ' After a report window opens, focus goes back to TextBox9 on this form. The
                ' barcode and "Grafik" branches end without reaching this step.
                TextBox9.Focus()
            End If
        End If


    End Sub


End Class
