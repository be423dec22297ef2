' Prints the record shown on this form in one of three ways, picked by comparing ComboBox8's text
' with dictionary-translated labels. "Kare Barkod" builds a square-barcode report from the rows of
' XGrid1, and "Grafik" opens the A_GRPYAZDIR dialog. Any other choice runs a large joined SELECT
' over the Teklifmas/Teklifdet record identified by FTUR.Tag and K_ID.Text, with the company
' header row from tbl_firma inlined. It then hands the result and a .frx template name to
' FR_Goster. The template name comes from parameter "011" and is overridden per built-in choice.
' "Kullanıcı Tanımlı" opens Fr_rapor_Sec instead of FR_Goster.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.Odbc
Imports eyaz.eyazdll4

Partial Public Class TEKLIFLER
    Inherits Form

    ''' <summary>
    ''' Each branch compares ComboBox8.Text with Sozlukde_Bul output for the current L_LISAN, so the
    ''' tests follow the translated label rather than fixed Turkish text; a choice matching no label
    ''' falls through to the last branch.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim Kom As String = ""
        Dim DTBLA As New DataTable
        Dim DTBLB As New DataTable
        Dim DTBLC As New DataTable
        Dim dosya As String = ""
        ' "/" gives a Double that is rounded into the Integer with banker's rounding: 25 rows
        ' gives 2.5, which becomes 2, while 35 rows gives 3.5, which becomes 4, and 7 rows gives
        ' 1.
        Dim xxxx As Integer = XGrid1.Rows.Count / 10
        ' VB array bounds are inclusive, so this holds xxxx + 1 slots, indexes 0 to xxxx; with 25
        ' grid rows that is 3 slots.
        Dim dizi(xxxx) As String
        ' Two-column table for the barcode template: the slot index as text and the matching dizi
        ' entry.
        Dim Dtblgkb As New DataTable
        Dtblgkb.Columns.Add("a_id", GetType(String))
        Dtblgkb.Columns.Add("a_barkod", GetType(String))

        If ComboBox8.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then
            ' The grid's DataSource is assigned to a DataTable variable here, so the grid must be
            ' bound to a DataTable for this branch to run.
            DTBLA = XGrid1.DataSource
            KareBarkodOlustur(dizi, DTBLA)

            Dim xb As Integer


            ' The loop runs over the same inclusive range the array was sized with, so every slot
            ' of dizi becomes one row, including slot xxxx.
            For xb = 0 To xxxx

                ' xb is an Integer going into a String column, so the ids are stored as "0", "1",
                ' "2" and so on.
                Dtblgkb.Rows.Add(xb, dizi(xb))

            Next


            Kom = ""
            ' Reads the current company's header row; Val keeps the WHERE clause numeric, and a
            ' non-numeric KUL.FIRMA gives 0.
            Kom = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            Kom += " FROM tbl_firma"
            Kom += " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
            DTBLA = SQL_TABLO(Kom, "T", False, False, False)

            ' The barcode report gets the company row as its main data and the barcode table as
            ' its second source, both shown in r_karebarkod.frx.
            Dim a_Kod As New FR_Goster
            a_Kod.R_TUR = "DATA1"
            a_Kod.R_VERI = DTBLA
            a_Kod.R_VERI1 = Dtblgkb
            a_Kod.R_DOSYA = "r_karebarkod.frx"
            a_Kod.R_SQL = ""

            ' Opens as a non-modal MDI child of F_ANA, so this handler returns right away while
            ' the report window stays open.
            a_Kod.MdiParent = F_ANA
            a_Kod.Show()


        Else

            If ComboBox8.Text = Sozlukde_Bul("Grafik", L_LISAN) Then
                ' Passes the record's type (FTUR.Tag) and id text to the graph dialog; ShowDialog
                ' blocks here until that dialog closes.
                Dim frm As New A_GRPYAZDIR
                frm.TUR = FTUR.Tag
                frm.IDD = K_ID.Text

                frm.ShowDialog()
            Else

                ' The company row is read first because its values are written into the report
                ' query below as literal columns.
                Kom = ""
                Kom = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
                Kom += " FROM tbl_firma"
                Kom += " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
                DTBLA = SQL_TABLO(Kom, "T", False, False, False)
                Kom = ""

                ' Every table name is prefixed with KUL.tfrm, or KUL.tper for the nots table, so
                ' the same query runs against whichever table set those prefixes select; tbl_doviz
                ' is used without a prefix.
                Kom &= "SELECT " & KUL.tfrm & "Teklifmas.a_tur AS tur, " & KUL.tfrm & "Teklifmas.a_id AS id, " & KUL.tfrm & "Teklifmas.a_kod AS bkod, " & KUL.tfrm & "Teklifmas.a_bno AS bno, "
                Kom &= " " & KUL.tfrm & "Teklifmas.a_ack AS back, " & KUL.tfrm & "Teklifmas.a_durum AS bdurum," & KUL.tfrm & "Teklifmas.a_ustyazi AS ustyazi, " & KUL.tfrm & "Teklifmas.a_personel AS per, " & KUL.tfrm & "Teklifmas.a_tarih AS tarih, "
                Kom &= " " & KUL.tfrm & "Teklifmas.a_teslim AS ttarihi, " & KUL.tfrm & "cari.a_kod AS ckod, " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "cari.a_fadres1, " & KUL.tfrm & "cari.a_fadres2, "
                Kom &= " " & KUL.tfrm & "cari.a_fadres3, " & KUL.tfrm & "cari.a_ftel, " & KUL.tfrm & "cari.a_ffax, " & KUL.tfrm & "cari.a_fgsm, " & KUL.tfrm & "cari.a_fsehir, " & KUL.tfrm & "cari.a_femail, "
                Kom &= " " & KUL.tfrm & "cari.a_fweb, " & KUL.tfrm & "ambar.a_kod AS ambarkod, " & KUL.tfrm & "ambar.a_adi AS ambaradi, " & KUL.tfrm & "Teklifmas.a_giskonto, "
                Kom &= " " & KUL.tfrm & "Teklifmas.a_isktop, " & KUL.tfrm & "Teklifmas.a_kdvtop, " & KUL.tfrm & "Teklifmas.a_tuttop, " & KUL.tper & "nots.a_not, " & KUL.tfrm & "stok.a_kod AS skod, "
                Kom &= " " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tfrm & "Teklifdet.a_mik, " & KUL.tfrm & "Teklifdet.a_brmfiy, " & KUL.tfrm & "Teklifdet.a_kdv, " & KUL.tfrm & "Teklifdet.a_kdvtut, "
                Kom &= " " & KUL.tfrm & "Teklifdet.a_isk, " & KUL.tfrm & "Teklifdet.a_isktut, " & KUL.tfrm & "Teklifdet.a_tutar, " & KUL.tfrm & "Teklifdet.a_ack AS detay_ack, " & KUL.tfrm & "Teklifdet.a_maladi, "
                Kom &= " " & KUL.tfrm & "Teklifdet.a_durum AS detay_drm, " & KUL.tfrm & "Teklifdetoz.a_ozellik, " & KUL.tfrm & "Teklifdetoz.a_izahat,"
                Kom &= " " & KUL.tfrm & "stok.a_birim, "


                ' VAT-free line total computed in SQL: a line with a_tutar 118 and a_kdvtut 18
                ' yields a_kdvsiztut 100.
                Kom &= " " & KUL.tfrm & "Teklifdet.a_tutar  - " & KUL.tfrm & "Teklifdet.a_kdvtut as a_kdvsiztut, "

                Kom &= " " & KUL.tfrm & "Teklifmas.a_is_odesek , "
                Kom &= " " & KUL.tfrm & "Teklifmas.a_is_sevsek , "
                Kom &= " " & KUL.tfrm & "Teklifmas.a_is_ambsek , "
                Kom &= " " & KUL.tfrm & "Teklifmas.a_is_naksek , "
                Kom &= " " & KUL.tfrm & "Teklifmas.a_fcari ,"
                Kom &= " " & KUL.tfrm & "Teklifmas.a_fadres1 ,"
                Kom &= " " & KUL.tfrm & "Teklifmas.a_fadres2 ,"
                Kom &= " " & KUL.tfrm & "Teklifmas.a_fvno ,"
                Kom &= " " & KUL.tfrm & "Teklifmas.a_fvda ,"

                Kom &= " " & KUL.tfrm & "personel.a_kod As Personel_Kodu, "
                Kom &= " " & KUL.tfrm & "personel.a_adi As Personel_Adi, "

                Kom &= " " & KUL.tfrm & "stok.a_aadi, "
                Kom &= " " & KUL.tfrm & "stok.a_tur, "

                Kom &= " " & KUL.tfrm & "stok.a_ekod, "
                Kom &= " " & KUL.tfrm & "stok.a_eadi, "
                Kom &= " " & KUL.tfrm & "stok.a_okod, "
                Kom &= " " & KUL.tfrm & "stok.a_barkod, "
                Kom &= " " & KUL.tfrm & "stok.a_1birim, "
                Kom &= " " & KUL.tfrm & "stok.a_1brmcar, "
                Kom &= " " & KUL.tfrm & "stok.a_2birim, "
                Kom &= " " & KUL.tfrm & "stok.a_2brmcar, "
                Kom &= " " & KUL.tfrm & "stok.a_alkdvor, "
                Kom &= " " & KUL.tfrm & "stok.a_sakdvor, "
                Kom &= " " & KUL.tfrm & "stok.a_aisk, "
                Kom &= " " & KUL.tfrm & "stok.a_sisk, "
                Kom &= " " & KUL.tfrm & "stok.a_acik, "
                Kom &= " " & KUL.tfrm & "stok.a_giren, "
                Kom &= " " & KUL.tfrm & "stok.a_cikan, "
                Kom &= " " & KUL.tfrm & "stok.a_kalan, "
                Kom &= " " & KUL.tfrm & "stok.a_afiyat, "
                Kom &= " " & KUL.tfrm & "stok.a_sfiyat, "
                Kom &= " " & KUL.tfrm & "stok.a_flkul, "
                Kom &= " " & KUL.tfrm & "stok.a_afliste, "
                Kom &= " " & KUL.tfrm & "stok.a_sfliste, "
                Kom &= " " & KUL.tfrm & "stok.a_cuser, "
                Kom &= " " & KUL.tfrm & "stok.a_cdate, "
                Kom &= " " & KUL.tfrm & "stok.a_ctime, "
                Kom &= " " & KUL.tfrm & "stok.a_muser, "
                Kom &= " " & KUL.tfrm & "stok.a_mdate, "
                Kom &= " " & KUL.tfrm & "stok.a_mtime, "
                Kom &= " " & KUL.tfrm & "stok.a_bloke, "
                Kom &= " " & KUL.tfrm & "stok.a_grup1, "
                Kom &= " " & KUL.tfrm & "stok.a_grup2, "
                Kom &= " " & KUL.tfrm & "stok.a_grup3, "
                Kom &= " " & KUL.tfrm & "stok.a_aon, "
                Kom &= " " & KUL.tfrm & "stok.a_son, "
                Kom &= " " & KUL.tfrm & "stok.a_afkurid, "
                Kom &= " " & KUL.tfrm & "stok.a_sfkurid, "
                Kom &= " " & KUL.tfrm & "stok.a_fcarp, "
                Kom &= " " & KUL.tfrm & "stok.a_yazar, "
                Kom &= " " & KUL.tfrm & "stok.a_yayinevi, "
                Kom &= " " & KUL.tfrm & "stok.a_malim, "
                Kom &= " " & KUL.tfrm & "stok.a_muretim_giris, "
                Kom &= " " & KUL.tfrm & "stok.a_malim_iade, "
                Kom &= " " & KUL.tfrm & "stok.a_mdiger_giris, "
                Kom &= " " & KUL.tfrm & "stok.a_malim_indirim, "
                Kom &= " " & KUL.tfrm & "stok.a_msatis, "
                Kom &= " " & KUL.tfrm & "stok.a_msarf, "
                Kom &= " " & KUL.tfrm & "stok.a_mfire, "
                Kom &= " " & KUL.tfrm & "stok.a_msatis_iade, "
                Kom &= " " & KUL.tfrm & "stok.a_msatis_indirim, "
                Kom &= " " & KUL.tfrm & "stok.a_mdiger_cikis, "
                Kom &= " " & KUL.tfrm & "stok.a_otvid, "
                Kom &= " " & KUL.tfrm & "stok.a_kresim, "
                Kom &= " " & KUL.tfrm & "stok.a_bresim, "
                Kom &= " " & KUL.tfrm & "stok.a_ofiyat1, "
                Kom &= " " & KUL.tfrm & "stok.a_ofiyat2, "
                Kom &= " " & KUL.tfrm & "stok.a_ofiyat3, "
                Kom &= " " & KUL.tfrm & "stok.a_ofiyat4, "
                Kom &= " " & KUL.tfrm & "stok.a_ofiyat5, "
                Kom &= " " & KUL.tfrm & "stok.a_ofiyat6, "
                Kom &= " " & KUL.tfrm & "stok.a_ofkurid1, "
                Kom &= " " & KUL.tfrm & "stok.a_ofkurid2, "
                Kom &= " " & KUL.tfrm & "stok.a_ofkurid3, "
                Kom &= " " & KUL.tfrm & "stok.a_ofkurid4, "
                Kom &= " " & KUL.tfrm & "stok.a_ofkurid5, "
                Kom &= " " & KUL.tfrm & "stok.a_ofkurid6, "
                Kom &= " " & KUL.tfrm & "stok.a_puan, "
                Kom &= " " & KUL.tfrm & "stok.a_tplu, "
                Kom &= " " & KUL.tfrm & "stok.a_ykasa, "
                Kom &= " " & KUL.tfrm & "stok.a_bartip, "
                Kom &= " " & KUL.tfrm & "stok.a_1brmbar, "
                Kom &= " " & KUL.tfrm & "stok.a_1brmfiy, "
                Kom &= " " & KUL.tfrm & "stok.a_1brmkurid, "
                Kom &= " " & KUL.tfrm & "stok.a_2brmbar, "
                Kom &= " " & KUL.tfrm & "stok.a_2brmfiy, "
                Kom &= " " & KUL.tfrm & "stok.a_2brmkurid, "
                Kom &= " " & KUL.tfrm & "stok.a_mailkgilkc, "
                Kom &= " " & KUL.tfrm & "stok.a_mailkgilkctar, "
                Kom &= " " & KUL.tfrm & "stok.a_masongilkc, "
                Kom &= " " & KUL.tfrm & "stok.a_masongilkctar, "
                Kom &= " " & KUL.tfrm & "stok.a_mayuragort, "
                Kom &= " " & KUL.tfrm & "stok.a_mayuragorttar, "
                Kom &= " " & KUL.tfrm & "stok.a_intpfiyat, "
                Kom &= " " & KUL.tfrm & "stok.a_intvfiyat, "
                Kom &= " " & KUL.tfrm & "stok.a_akpas, "
                Kom &= " " & KUL.tfrm & "stok.a_pesfkurid, "
                Kom &= " " & KUL.tfrm & "stok.a_vadfkurid, "
                Kom &= " " & KUL.tfrm & "stok.a_marka, "
                Kom &= " " & KUL.tfrm & "stok.a_model, "
                Kom &= " " & KUL.tfrm & "stok.a_raf, "
                Kom &= " " & KUL.tfrm & "stok.a_grup4, "
                Kom &= " " & KUL.tfrm & "stok.a_grup5, "
                Kom &= " " & KUL.tfrm & "stok.a_grup6, "
                Kom &= " " & KUL.tfrm & "stok.a_oivy, "
                Kom &= " " & KUL.tfrm & "stok.a_mauretim, "
                Kom &= " " & KUL.tfrm & "stok.a_mauretimtar, "
                Kom &= " " & KUL.tfrm & "cari.a_ilgili, "
                Kom &= " " & KUL.tfrm & "Teklifdet.a_sira, "
                Kom &= " " & KUL.tfrm & "Teklifdet.a_sirano, "

                ' The company fields come from row 0 of the tbl_firma result and are inlined as
                ' N'...' Unicode literals. Single quotes are doubled so a name such as O'Neil
                ' stays inside the literal, and every result row therefore carries the same FIRM_
                ' columns.
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_kod"), "'", "''") & "' As FIRM_Kod, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_adi"), "'", "''") & "' As FIRM_Adi, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_yetkili"), "'", "''") & "' As FIRM_Yetkili, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_fadres1"), "'", "''") & "' As FIRM_Adres1, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_fadres2"), "'", "''") & "' As FIRM_Adres2, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_fadres3"), "'", "''") & "' As FIRM_Adres3, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_ftel"), "'", "''") & "' As FIRM_Tel, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_ffax"), "'", "''") & "' As FIRM_Fax, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_fvd"), "'", "''") & "' As FIRM_Vdaire, "
                Kom &= " N'" & Replace(NULA(DTBLA, 0, "a_fvn"), "'", "''") & "' As FIRM_VNosu, "
                ' The currency code comes through a LEFT OUTER JOIN, so lines with no matching
                ' tbl_doviz row still print, with Doviz_Kodu null.
                Kom &= " " & KUL.tfrm & "Teklifdet.a_dtut AS Doviz_Tutari, "
                Kom &= " " & KUL.tfrm & "Teklifdet.a_dkur AS Doviz_Kuru, "
                Kom &= " tbl_doviz.a_kod AS Doviz_Kodu ,"
                Kom &= " " & KUL.tfrm & "stok.a_xen, "
                Kom &= " " & KUL.tfrm & "stok.a_xboy, "
                Kom &= " " & KUL.tfrm & "stok.a_xyuk, "
                Kom &= " " & KUL.tfrm & "stok.a_xagir, "
                Kom &= " " & KUL.tfrm & "stok.a_xrenk, "
                Kom &= " " & KUL.tfrm & "stok.a_xursur, "
                Kom &= " " & KUL.tfrm & "STOK.a_resim, "
                Kom &= " " & KUL.tfrm & "STOK.a_selo, "
                Kom &= " " & KUL.tfrm & "stok.a_kdvdh, "
                Kom &= " " & KUL.tfrm & "stok.a_opsgun, "
                Kom &= " " & KUL.tfrm & "stok.a_boyid, "
                Kom &= " " & KUL.tfrm & "stok.a_kulrenk, "
                Kom &= " " & KUL.tfrm & "stok.a_kulbeden, "
                Kom &= " " & KUL.tfrm & "stok.a_kulkavala, "
                Kom &= " " & KUL.tfrm & "stok.a_renkid, "
                Kom &= " " & KUL.tfrm & "stok.a_renk, "
                Kom &= " " & KUL.tfrm & "stok.a_bedenid, "
                Kom &= " " & KUL.tfrm & "stok.a_beden, "
                Kom &= " " & KUL.tfrm & "stok.a_kavalaid, "
                Kom &= " " & KUL.tfrm & "stok.a_kavala, "
                Kom &= " " & KUL.tfrm & "stok.a_refstokid, "
                Kom &= " " & KUL.tfrm & "stok.a_reftip, "
                Kom &= " " & KUL.tfrm & "stok.a_renkadi, "
                ' The group name and group header come from the outer-joined teklifgrup and
                ' teklifgrupBas tables, so both are null for lines that have no group.
                Kom &= " " & KUL.tfrm & "teklifgrup.a_adi AS a_tekgrupadi, "
                Kom &= " " & KUL.tfrm & "Teklifdet.a_pozno,"
                Kom &= " " & KUL.tfrm & "stok.a_subeid,"
                Kom &= " " & KUL.tfrm & "teklifgrupBas.a_adi AS Grup_Baslik"


                ' Nested join: the two RIGHT OUTER JOINs keep every row of the Teklifmas/Teklifdet
                ' block, and the group tables are attached only where Teklifdet.a_grpid matches.
                Kom &= " FROM "
                Kom &= " " & KUL.tfrm & "teklifgrupBas RIGHT OUTER JOIN"
                Kom &= " " & KUL.tfrm & "teklifgrup ON " & KUL.tfrm & "teklifgrupBas.a_id = " & KUL.tfrm & "teklifgrup.a_mid RIGHT OUTER JOIN"
                ' The INNER JOINs drop a detail line unless its stok record, the master's cari
                ' record and the master's ambar record all exist.
                Kom &= " " & KUL.tfrm & "Teklifmas INNER JOIN"
                Kom &= " " & KUL.tfrm & "Teklifdet ON " & KUL.tfrm & "Teklifmas.a_tur = " & KUL.tfrm & "Teklifdet.a_tur AND " & KUL.tfrm & "Teklifmas.a_id = " & KUL.tfrm & "Teklifdet.a_id INNER JOIN"
                Kom &= " " & KUL.tfrm & "stok ON " & KUL.tfrm & "Teklifdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
                Kom &= " " & KUL.tfrm & "cari ON " & KUL.tfrm & "Teklifmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
                Kom &= " " & KUL.tfrm & "ambar ON " & KUL.tfrm & "Teklifmas.a_ambar_id = " & KUL.tfrm & "ambar.a_id LEFT OUTER JOIN"
                Kom &= " " & KUL.tfrm & "personel ON " & KUL.tfrm & "Teklifdet.a_perid = " & KUL.tfrm & "personel.a_id LEFT OUTER JOIN"
                ' This ON clause closes the second RIGHT OUTER JOIN: it attaches teklifgrup to the
                ' finished master/detail/stock/cari/ambar/personel/currency block, not to
                ' tbl_doviz.
                Kom &= " tbl_doviz ON " & KUL.tfrm & "Teklifdet.a_did = tbl_doviz.a_id ON " & KUL.tfrm & "teklifgrup.a_id = " & KUL.tfrm & "Teklifdet.a_grpid LEFT OUTER JOIN"
                ' Line features match on type, id and line number (a_sira); a line with several
                ' Teklifdetoz rows appears once per matching row.
                Kom &= " " & KUL.tfrm & "Teklifdetoz ON " & KUL.tfrm & "Teklifdet.a_tur = " & KUL.tfrm & "Teklifdetoz.a_tur AND " & KUL.tfrm & "Teklifdet.a_id = " & KUL.tfrm & "Teklifdetoz.a_id AND "
                Kom &= " " & KUL.tfrm & "Teklifdet.a_sira = " & KUL.tfrm & "Teklifdetoz.a_sira LEFT OUTER JOIN"
                ' Notes match on the master's type and id only, so several nots rows for one
                ' record would repeat every detail line once per note.
                Kom &= " " & KUL.tper & "nots ON " & KUL.tfrm & "Teklifmas.a_tur = " & KUL.tper & "nots.a_tur AND " & KUL.tfrm & "Teklifmas.a_id = " & KUL.tper & "nots.a_id"

                ' Val turns FTUR.Tag and K_ID.Text into numbers, so empty or non-numeric input
                ' filters on 0 rather than breaking the SQL text.
                Kom &= " WHERE (" & KUL.tfrm & "Teklifmas.a_tur = " & Val(FTUR.Tag) & ") AND (" & KUL.tfrm & "Teklifmas.a_id = " & Val(K_ID.Text) & ")"

                ' The same query is run twice into separate tables, DTBLB and DTBLC, which become
                ' FR_Goster's R_VERI and R_VERI1.
                DTBLB = SQL_TABLO(Kom, "VERI", True, True, True)

                DTBLC = SQL_TABLO(Kom, "VERI", True, True, True)
                ' The template starts as the value stored under parameter "011", with
                ' r_teklifler0.frx as the fallback when it is empty; a ComboBox8 text matching
                ' none of the cases below keeps this value.
                dosya = Parametre(-1, "011")
                If dosya = "" Then dosya = "r_teklifler0.frx"

                ' Case values are evaluated at run time through Sozlukde_Bul and compared by exact
                ' string equality, so "Özel" does not also match "Özel İsk." or "Özel KDVsiz"; the
                ' first equal case wins.
                Select Case ComboBox8.Text
                    Case Sozlukde_Bul("Standart", L_LISAN)
                        ' Each built-in layout has two files: type 39 uses the plain name, and any
                        ' other FTUR.Tag value uses the name ending in "-38".
                        If Val(FTUR.Tag) = 39 Then
                            dosya = "r_teklifler0.frx"
                        Else

                            dosya = "r_teklifler0-38.frx"
                        End If

                    Case Sozlukde_Bul("Özel", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            dosya = "r_teklifler1.frx"
                        Else
                            dosya = "r_teklifler1-38.frx"
                        End If

                    Case Sozlukde_Bul("Özel İsk.", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            dosya = "r_teklifler1i.frx"
                        Else
                            dosya = "r_teklifler1i-38.frx"
                        End If

                    Case Sozlukde_Bul("Özel KDVsiz", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            dosya = "r_teklifler3.frx"
                        Else
                            dosya = "r_teklifler3-38.frx"
                        End If

                    Case Sozlukde_Bul("Özel KDVsiz İsk.", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            dosya = "r_teklifler3i.frx"
                        Else
                            dosya = "r_teklifler3i-38.frx"
                        End If
                    Case Sozlukde_Bul("Dövizli", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            dosya = "r_teklifler2.frx"
                        Else
                            dosya = "r_teklifler2-38.frx"
                        End If

                    Case Sozlukde_Bul("Dövizli İsk.", L_LISAN)
                        If Val(FTUR.Tag) = 39 Then
                            dosya = "r_teklifler2i.frx"
                        Else
                            dosya = "r_teklifler2i-38.frx"
                        End If
                End Select
                ' Every choice except "Kullanıcı Tanımlı" prints the query result with the
                ' template chosen above; that choice goes to the report selector instead.
                If ComboBox8.Text <> Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then
                    Dim a_yaz As New FR_Goster
                    a_yaz.R_TUR = "DATA1"
                    a_yaz.R_VERI = DTBLB
                    a_yaz.R_VERI1 = DTBLC
                    a_yaz.R_DOSYA = dosya
                    a_yaz.R_SQL = ""
                    ' The customer id is read from TextBox19.Tag, and Val gives 0 when the tag is
                    ' empty.
                    a_yaz.R_CariID = Val(TextBox19.Tag)
                    a_yaz.MdiParent = F_ANA
                    a_yaz.Show()

                Else

                    FARE(Me, 0)
                    Dim dene As New Fr_rapor_Sec
                    ' The selector's class number is the record type plus 1000, so type 39 gives
                    ' 1039.
                    dene.X_SINIF = Val(FTUR.Tag) + 1000
                    dene.X_Tur = Val(FTUR.Tag)
                    dene.X_Id = Val(K_ID.Text)

                    dene.Show()

                    ' Leaves early so TextBox9 does not take focus while the report selector is
                    ' open.
                    Exit Sub
                End If
                ' After the report window opens, focus goes back to TextBox9 on this form.
                FARE(Me, 0)
                TextBox9.Focus()
            End If
        End If

    End Sub

End Class
