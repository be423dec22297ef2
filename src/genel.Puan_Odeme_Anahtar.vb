' Collects loyalty-point figures, records point-based payments against invoices, and rebuilds a
' local key file from license data held on a web database. Puan_Ile_Odeme writes a type-2 row into
' puancari for a document and customer. Puan_Bas later reads the a_hpuan of that row back as the
' used points when it prints the points report. Anahtari_Indir checks the machine registration
' against the volume serial before it queries the web tables. It then writes the result through
' Compress, which Decompress reverses. Every query is built by string concatenation and run
' through the shared SQL_TABLO/SQL_KOS helpers.
Imports System.Data.SqlClient
Imports System.Text
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports System.IO
Imports System.IO.Compression
Imports Microsoft.Win32
Imports eyaz
Imports eyaz.eyazdll4

Partial Module genel


    ''' <summary>
    ''' Builds four data tables and passes them to FR_Goster with the r_fat_puan.frx layout. The
    ''' tables are the customer row, the point figures alone, the document header and the document
    ''' lines. The caller supplies the point values already computed. Only the used-points figure is
    ''' looked up here.
    ''' </summary>
    Sub Puan_Bas( _
                 ByVal FTUR As Integer, _
                 ByVal FID As Long, _
                 ByVal GecmisPuan As Double, _
                 ByVal SimdiKazanilan As Double, _
                 ByVal ToplamPuan As Double, _
                 ByVal PuanTL As Double, _
                 ByVal YazDurum As Boolean, ByVal CariIDD As Long)
        ' PTABLO holds the used points for this document. Both the customer query and the
        ' points-only query read it, so it must be loaded before either is built.
        Dim SQL As String = ""
        Dim PTABLO As DataTable = New DataTable

        Dim TABLO2 As DataTable = New DataTable
        Dim TABLO4C As DataTable = New DataTable
        Dim TABLO4F As DataTable = New DataTable
        Dim TABLO4S As DataTable = New DataTable

        SQL = ""
        ' Reads a_hpuan from the type-2 puancari rows written by Puan_Ile_Odeme for this document
        ' type, document id and customer. Only row 0 is used below, so if several payments were
        ' recorded for the same document, only the first row returned counts.
        SQL = "SELECT     a_hpuan"
        SQL = SQL & " FROM " & KUL.tfrm & "puancari"
        SQL = SQL & " WHERE     (a_fattur = " & FTUR & ") AND (a_fatid = " & FID & ") "
        SQL = SQL & " AND (a_tip = 2) AND (a_cid=" & CariIDD & ")"
        PTABLO = SQL_TABLO(SQL, "T", False, False, False)


        SQL = ""
        SQL = "SELECT   a_id, a_kod, a_adi, a_aadi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_sadres1, a_sadres2, "
        SQL += " a_sadres3, a_stel, a_sfax, a_sgsm, a_ssehir, a_semail, a_sweb, a_vn, a_vd, a_htur, a_hgrp, a_risklim, a_risk, a_iskmeb, a_iskoran, a_ack, a_barkod, a_cuser, "
        SQL += " a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur, a_bloke, a_ack2, a_grup1, a_grup2, a_grup3, a_issicno, a_issicaltar, "
        SQL += " a_hpid, a_hpidsat, a_vguna, a_vguns, a_puan, a_fistel1, a_fistel2, a_fgsm2, a_perid, a_dborc, a_dalacak, a_seviye, a_sevnot, a_dborcvadetar, a_dalacakvadetar, "
        SQL += " a_ayvadeor, a_akpas, a_kef1_tck, a_kef1_adi, a_kef1_tlf, a_kef1_gsm, a_kef1_adr1, a_kef1_adr2, a_kef1_adr3, a_kef1_baba, a_kef1_ana, a_kef1_dyer, a_kef1_dtar, "
        SQL += " a_kef2_tck, a_kef2_adi, a_kef2_tlf, a_kef2_gsm, a_kef2_adr1, a_kef2_adr2, a_kef2_adr3, a_kef2_baba, a_kef2_ana, a_kef2_dyer, a_kef2_dtar, a_aonk, a_aon, a_son, "
        SQL += " a_sonk, a_ogrup1, a_ogrup2, a_ogrup3, a_ogrup4, a_fpkod, a_fulke, a_spkod, a_sulke, a_resim, "

        ' The point values are added as literal constant columns, so every row of the customer
        ' table carries them alongside the cari fields.
        SQL = SQL & " " & GecmisPuan & " As Gecmis_Puan,  "
        SQL = SQL & " " & SimdiKazanilan & " As Simdi_Kazan_Puan,  "
        SQL = SQL & " " & ToplamPuan & " As Toplam_Puan,  "
        SQL = SQL & " " & NULD(PTABLO, 0, "a_hpuan") & " As Kullanilan_Puan,  "
        ' Remaining points are computed here rather than in SQL. For example, ToplamPuan 150 with
        ' a stored a_hpuan of 40 gives Kalan_Puani 110.
        SQL = SQL & " " & ToplamPuan - NULD(PTABLO, 0, "a_hpuan") & " As Kalan_Puani,  "
        SQL = SQL & " " & PuanTL & " As Puan_TL  "

        SQL = SQL & " FROM " & KUL.tfrm & "cari"
        SQL = SQL & " WHERE(a_id = " & CariIDD & ")"

        TABLO2 = SQL_TABLO(SQL, "VERI", True, True, True)

        SQL = ""
        ' A SELECT with no FROM clause, so it returns exactly one row holding just the point
        ' figures. The report can then use them without the customer columns.
        SQL = "SELECT "
        SQL = SQL & " " & GecmisPuan & " As Gecmis_Puan,  "
        SQL = SQL & " " & SimdiKazanilan & " As Simdi_Kazan_Puan,  "
        SQL = SQL & " " & ToplamPuan & " As Toplam_Puan,  "
        SQL = SQL & " " & NULD(PTABLO, 0, "a_hpuan") & " As Kullanilan_Puan,  "
        SQL = SQL & " " & PuanTL & " As Puan_TL  "
        TABLO4C = SQL_TABLO(SQL, "VERI", True, True, True)

        SQL = ""
        ' Header of the document, matched on both a_tur and a_id. The INNER JOIN to ambar means no
        ' header row is returned if its a_ambar_id has no matching warehouse.
        SQL = "SELECT    SCM.a_tur, SCM.a_id, SCM.a_kod, SCM.a_bno, SCM.a_ack, SCM.a_tarih, SCM.a_irsaliye, SCM.a_irsaliyetar, SCM.a_vadetarihi, SCM.a_cari_id, SCM.a_ambar_id, "
        SQL += " SCM.a_oplan_id, SCM.a_giskonto, SCM.a_isktop, SCM.a_kdvtop, SCM.a_otvtop, SCM.a_tuttop, SCM.a_cuser, SCM.a_cdate, SCM.a_ctime, SCM.a_muser, "
        SQL += " SCM.a_mdate, SCM.a_mtime, SCM.a_bloke, SCM.a_kesin, SCM.a_ciktur, SCM.a_fcari, SCM.a_fadres1, SCM.a_fadres2, SCM.a_fvno, SCM.a_fvda, SCM.a_ka, "
        SQL += " SCM.a_personel, SCM.a_fattur, SCM.a_katur, SCM.a_kayer, SCM.a_taksay, SCM.a_komtut, SCM.a_dkatur, SCM.a_dkayer, SCM.a_dtaksay, SCM.a_harpuan, "
        SQL += " SCM.a_kdvtevora, SCM.a_kdvtevtut, SCM.a_indirtop, SCM.a_masraftop, SCM.a_kdvyuv, SCM.a_yer, SCM.a_yerid, SCM.a_yertur, SCM.a_oivt, SCM.a_adresid, "
        SQL += " SCM.a_sipno, SCM.a_did, SCM.a_dtut, SCM.a_dkur, SCM.a_kalisktop, DEP.a_kod AS Depo_kodu, DEP.a_adi AS Depo_Adi"
        SQL += " FROM "
        SQL = SQL & " " & KUL.tper & "stkcmas AS SCM INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "ambar AS DEP ON SCM.a_ambar_id = DEP.a_id"
        SQL = SQL & " WHERE (SCM.a_tur = " & FTUR & ") AND (SCM.a_id = " & FID & ")"
        TABLO4F = SQL_TABLO(SQL, "VERI", True, True, True)

        SQL = ""
        ' Line items of the same document. Stok is an INNER JOIN, so a line whose stock item is
        ' missing is dropped. Yayinevi and yazar are LEFT joins, so lines without them still
        ' appear with empty Yayin_/Yazar_ columns.
        SQL = "SELECT     SCD.a_tur, SCD.a_id, SCD.a_sira, SCD.a_tarih, SCD.a_cari_id, SCD.a_stok_id, SCD.a_ambar_id, SCD.a_mik, SCD.a_brmfiy, SCD.a_kdv, SCD.a_kdvtut, SCD.a_isk, "
        SQL += " SCD.a_isk1, SCD.a_isk2, SCD.a_isktut, SCD.a_otv, SCD.a_otvtut, SCD.a_tutar, SCD.a_ack, SCD.a_durum, SCD.a_perid, SCD.a_atar, SCD.a_bloke, SCD.a_kesin, "
        SQL += " SCD.a_did, SCD.a_dtut, SCD.a_dkur, SCD.a_indirim, SCD.a_masraf, SCD.a_isk3, SCD.a_isk4, SCD.a_isk5, SCD.a_masmer, SCD.a_masyer, SCD.a_fatfiyat, "
        SQL += " SCD.a_fateh, SCD.a_fattur, SCD.a_fatid, SCD.a_sbrm, SCD.a_sbrmcrp, SCD.a_sbrmmik, SCD.a_sbrmfiy, SCD.a_oivy, SCD.a_oivt, SCD.a_gsisko, SCD.a_gsiskt, "
        SQL += " STK.a_kod, STK.a_adi, STK.a_aadi, STK.a_birim, STK.a_tur AS Expr1, STK.a_ekod, STK.a_eadi, STK.a_okod, STK.a_barkod, STK.a_1birim, STK.a_1brmcar, "
        SQL += " STK.a_2birim, STK.a_2brmcar, STK.a_alkdvor, STK.a_sakdvor, STK.a_aisk, STK.a_sisk, STK.a_acik, STK.a_giren, STK.a_cikan, STK.a_kalan, STK.a_afiyat, "
        SQL += " STK.a_sfiyat, STK.a_flkul, STK.a_afliste, STK.a_sfliste, STK.a_cuser, STK.a_cdate, STK.a_ctime, STK.a_muser, STK.a_mdate, STK.a_mtime, STK.a_bloke AS Expr2, "
        SQL += " STK.a_grup1, STK.a_grup2, STK.a_grup3, STK.a_aon, STK.a_son, STK.a_afkurid, STK.a_sfkurid, STK.a_fcarp, STK.a_yazar, STK.a_yayinevi, STK.a_malim, "
        SQL += " STK.a_muretim_giris, STK.a_malim_iade, STK.a_mdiger_giris, STK.a_malim_indirim, STK.a_msatis, STK.a_msarf, STK.a_mfire, STK.a_msatis_iade, "
        SQL += " STK.a_msatis_indirim, STK.a_mdiger_cikis, STK.a_otvid, STK.a_kresim, STK.a_bresim, STK.a_ofiyat1, STK.a_ofiyat2, STK.a_ofiyat3, STK.a_ofiyat4, STK.a_ofiyat5, "
        SQL += " STK.a_ofiyat6, STK.a_ofkurid1, STK.a_ofkurid2, STK.a_ofkurid3, STK.a_ofkurid4, STK.a_ofkurid5, STK.a_ofkurid6, STK.a_puan, STK.a_tplu, STK.a_ykasa, STK.a_bartip, "
        SQL += " STK.a_marka, STK.a_model, STK.a_raf, STK.a_grup4, STK.a_grup5, STK.a_grup6, STK.a_intpfiyat, STK.a_intvfiyat, STK.a_akpas, STK.a_pesfkurid, STK.a_vadfkurid, "
        SQL += " STK.a_mailkgilkc, STK.a_mailkgilkctar, STK.a_masongilkc, STK.a_masongilkctar, STK.a_mayuragort, STK.a_mayuragorttar, STK.a_1brmbar, STK.a_1brmfiy, "
        SQL += " STK.a_1brmkurid, STK.a_2brmbar, STK.a_2brmfiy, STK.a_2brmkurid, STK.a_oivy AS Expr3, STK.a_mauretim, STK.a_mauretimtar, STK.a_xen, STK.a_xboy, "
        SQL += " STK.a_xyuk, STK.a_xagir, STK.a_xrenk, STK.a_xursur, STK.a_resim, STK.a_selo, STK.a_kdvdh, YAZ.a_id AS Yazar_Id, YAZ.a_kod AS Yazar_Kod, YAZ.a_adi AS Yazar_Adi, "
        SQL += " YAY.a_id AS Yayin_Id, YAY.a_kod AS Yayin_Kod, YAY.a_adi AS Yayin_Adi"
        SQL += " FROM "
        SQL = SQL & " " & KUL.tper & "stkcdet AS SCD INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "stok AS STK ON SCD.a_stok_id = STK.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "yayinevi AS YAY ON STK.a_yayinevi = YAY.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "yazar AS YAZ ON STK.a_yazar = YAZ.a_id"
        SQL = SQL & " WHERE (SCD.a_tur = " & FTUR & ") AND (SCD.a_id = " & FID & ")"
        TABLO4S = SQL_TABLO(SQL, "VERI", True, True, True)


        Dim frapor As FR_Goster = New FR_Goster
        ' DATA4 mode with R_VERI to R_VERI3 supplies the report with the four tables in this fixed
        ' order: customer, figures, header, lines.
        frapor.R_TUR = "DATA4"
        frapor.R_DOSYA = "r_fat_puan.frx"
        frapor.R_VERI = TABLO2
        frapor.R_VERI1 = TABLO4C
        frapor.R_VERI2 = TABLO4F
        frapor.R_VERI3 = TABLO4S

        ' The flag is inverted: YazDurum True sets R_YAZDIR False, and YazDurum False sets it
        ' True.
        If YazDurum = True Then
            frapor.R_YAZDIR = False
        Else
            frapor.R_YAZDIR = True
        End If

        frapor.R_SQL = ""
        frapor.Show()
    End Sub

    ''' <summary>
    ''' Records a payment made with points for one document in three steps. It adds a type-23
    ''' customer voucher for OdemeTut, then a faturakapat row linking that voucher to the document,
    ''' then a puancari row with the points spent. The voucher must come first because its returned
    ''' id is stored in the faturakapat row.
    ''' </summary>
    Sub Puan_Ile_Odeme(ByVal CariIDD As Long, ByVal OdemeTut As Double, ByVal TUR As Integer, ByVal ID As Long, ByVal FatTutar As Double, ByVal PPUAN As Double, ByVal OdemeTarih As String)
        Dim CSIRA As Integer = 0
        Dim DEVID As Long = 0
        Dim SQL As String = ""
        Dim SIRA As Long = 0
        Dim TABLO As DataTable
        Dim TABLO2 As DataTable = New DataTable
        Dim FATSIRA As Long = 0

        Dim TR As New TERS_ISLEM

        Dim DEKONT As New XCari.XCari_Hesap_Dekontlari

        ' No foreign currency is involved, so the currency id is 0, the rate is 1, and the
        ' currency amount equals the local amount. The due date is the payment date.
        DEKONT.V01_Cari_Id = CariIDD
        DEKONT.V02_IslemNosu = ""
        DEKONT.V03_BelgeNosu = ""
        DEKONT.V04_RefId = 0
        DEKONT.V05_Tarihi = OdemeTarih
        DEKONT.V06_Aciklama = "Puan İle Ödeme"
        DEKONT.V07_Tutar = OdemeTut
        DEKONT.V08_IslemYeri = "CARI"
        DEKONT.V09_YerTur = 0
        DEKONT.V10_YerId = 0
        DEKONT.V11_Dovid = 0
        DEKONT.V12_Dovkur = 1
        DEKONT.V13_Dovtut = OdemeTut
        DEKONT.V14_MasMer = 0
        DEKONT.V14_MasYer = 0
        DEKONT.V15_SubeId = 0
        DEKONT.V16_VadeTarihi = OdemeTarih

        ' Dekont_Ekle(23) returns the new voucher id, which is stored below as a_eid next to
        ' a_etur 23.
        DEVID = DEKONT.Dekont_Ekle(23)

        SQL = ""
        SQL = "SELECT MAX(a_sira) AS EB"
        SQL = SQL & " FROM " & KUL.tper & "faturakapat"
        SQL = SQL & " WHERE(a_ftur = " & TUR & ") AND (a_fid = " & ID & ")"
        TABLO = SQL_TABLO(SQL, "T", False, False, False)
        SIRA = NULN(TABLO, 0, "EB") + 1

        SQL = "INSERT INTO " + KUL.tper + "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
        SQL = SQL & " VALUES "
        SQL = SQL & " ( "
        SQL = SQL & " " & TUR & ", "
        SQL = SQL & " " & ID & ", "
        SQL = SQL & " " & SIRA & ", "
        SQL = SQL & " N'Puan Tahsilat', "
        ' a_refid takes KUL.ID_KASA, while a_etur/a_eid point at the voucher just created.
        SQL = SQL & " " & KUL.ID_KASA & ", "
        SQL = SQL & " " & 23 & ", "
        SQL = SQL & " " & DEVID & ", "
        SQL = SQL & " '" & "" & "', "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " " & 0 & ", "
        SQL = SQL & " '" & TTAR.TR2UK(OdemeTarih) & "' , "
        SQL = SQL & " N'Puan Tahsilat Fatura İçin', "
        SQL = SQL & " " & OdemeTut & " "
        SQL = SQL & " ) "
        SQL_KOS(SQL, False)


        SQL = ""
        ' Unlike the faturakapat numbering, this sequence is per customer across all type-2 rows,
        ' not per document.
        SQL = "SELECT MAX(a_sira) AS sira"
        SQL = SQL & " FROM " & KUL.tfrm & "puancari"
        SQL = SQL & " WHERE (a_cid = " & CariIDD & " ) AND (a_tip = 2)"
        TABLO2 = SQL_TABLO(SQL, "T", False, False, False)
        If TABLO2.Rows.Count > 0 Then
            FATSIRA = NULN(TABLO2, 0, "sira")
        End If
        ' Both a missing row and a maximum of 0 start the sequence at 1. Otherwise it continues
        ' from the maximum, so 4 becomes 5.
        If FATSIRA = 0 Then FATSIRA = 1 Else FATSIRA += 1


        SQL = ""
        ' INSERT ... SELECT with constants writes a single row. Only the spent side is filled:
        ' a_kpuan and a_kytl are 0.
        SQL = "INSERT INTO " & KUL.tfrm & "puancari" & ""
        SQL = SQL & " (a_cid, a_tip, a_sira, a_fattur, a_fatid, a_fattar, a_fattutar, a_fatodtur, a_kpuan, a_hpuan, a_kytl, a_hytl) "
        SQL = SQL & " Select "
        SQL = SQL & " " & CariIDD & " as a_cid,"
        SQL = SQL & " 2 as a_tip,"
        SQL = SQL & " " & FATSIRA & " as a_sira,"
        SQL = SQL & " " & TUR & " as a_fattur,"
        SQL = SQL & " " & ID & " as a_fatid,"
        SQL = SQL & " N'" & TTAR.TR2UK(OdemeTarih) & "' as a_fattar,"
        SQL = SQL & " " & FatTutar & " as a_fattutar,"
        SQL = SQL & " " & "0 as a_fatodtur,"
        SQL = SQL & " " & "0 as a_kpuan,"
        ' Points spent are the amount times the points-per-unit rate. For example, OdemeTut 50
        ' with PPUAN 10 stores a_hpuan 500 and a_hytl 50.
        SQL = SQL & " " & OdemeTut * PPUAN & " as a_hpuan,"
        SQL = SQL & " " & "0 as a_kytl,"
        SQL = SQL & " " & OdemeTut & " as a_hytl;"
        SQL_KOS(SQL, False)
    End Sub

    ''' <summary>
    ''' Reads the license values from the registry and confirms the machine registration. It then
    ''' fetches the licensed menu items from the web database over WBSQL and stores them as a
    ''' compressed key.xad in the working directory. It exits silently when the registration does
    ''' not match or no items are found, and shows a warning only when the license lookup fails.
    ''' </summary>
    Public Sub Anahtari_Indir()
        Dim SQL As String = ""
        Dim TABLO As DataTable = New DataTable
        Dim A As String = ""
        Dim I As Long = 0
        Dim LISANSKODU As String = ""
        Dim LISANSSIFRE As String = ""
        Dim TERMINAL As String = ""
        Dim TESCIL As String = ""
        Dim MID As Long = 0
        Dim SERI As String = ""
        Dim key As RegistryKey = Registry.LocalMachine
        Dim V As Vol_Bilgi
        Dim dosyabilgi As FileInfo


        Try
            ' Any failure while opening the key or reading a value is swallowed. Values read
            ' before the failure keep their registry content, and the rest stay empty strings.
            key = key.OpenSubKey("SOFTWARE\\LANNOLIX\\T-SET")
            LISANSKODU = key.GetValue("Lisans_Kodu")
            LISANSSIFRE = key.GetValue("Lisans_Sifre")
            TERMINAL = key.GetValue("Terminal")
            TESCIL = key.GetValue("Tescil")
        Catch ex As Exception

        End Try

        V = New Vol_Bilgi
        V = Vol_Seri_Nosu()
        For I = 1 To 100
            SERI = V.Vol_Nosu & "-" & Trim(Str(I + 1024))
            SERI = MD5_Hesapla(SERI)
            If SERI = TESCIL Then
                paket_mod = Trim(Str(I))
            End If
        Next
        ' Only a registration that matched at I=99 continues to the web lookup.
        If paket_mod <> 99 Then Exit Sub
        SQL = ""
        SQL = "SELECT a_id, a_mid, a_masid, a_uid, a_kulsay, a_lkod, a_lpass"
        SQL = SQL & " FROM bayi_satis"
        ' Single quotes in the registry values are doubled so they stay inside the N'...'
        ' literals.
        SQL = SQL & " WHERE (a_lkod = N'" & Replace(LISANSKODU, "'", "''") & "') "
        SQL = SQL & " AND (a_lpass = N'" & Replace(LISANSSIFRE, "'", "''") & "') "
        TABLO = SQL_TABLO_2005(WBSQL, SQL, "T", False, False, False, False)

        ' a_masid of the first matching sale identifies the customer's purchases. Zero is treated
        ' as no license found.
        MID = NULN(TABLO, 0, "a_masid")
        If MID = 0 Then
            MKUTU("Lisans Anahtarı Okunamadı (web)", "T", "Uyarı")
            Exit Sub
        End If

        SQL = ""
        ' Lists the LSN_TEMEL items of every module the customer bought in product group 22. GROUP
        ' BY on all selected columns removes items that belong to several purchased modules, and
        ' the result is ordered by menu code.
        SQL = "SELECT  T.a_id, T.a_uid, T.a_menukod, T.a_menuadi, T.a_ogeadi, T.a_ana_kod, T.a_tur"
        SQL = SQL & " FROM  LSN_MODUL_DET AS D INNER JOIN"
        SQL = SQL & " LSN_TEMEL AS T ON D.a_temel_id = T.a_id"
        SQL = SQL & " WHERE (D.a_modul_id IN ("
        SQL = SQL & " Select bayi_satis.a_uid"
        SQL = SQL & " FROM"
        SQL = SQL & " bayi_satis INNER JOIN"
        SQL = SQL & " bayi_urunler ON bayi_satis.a_uid = bayi_urunler.a_id"
        SQL = SQL & " WHERE (bayi_urunler.a_grupid = N'22') AND (bayi_satis.a_masid = " & MID & ")"
        SQL = SQL & "))"
        SQL = SQL & " GROUP BY T.a_id, T.a_uid, T.a_menukod, T.a_menuadi, T.a_ogeadi, T.a_ana_kod, T.a_tur"
        SQL = SQL & " ORDER BY T.a_menukod"
        TABLO = SQL_TABLO_2005(WBSQL, SQL, "T", False, False, False, False)

        A = ""
        If TABLO.Rows.Count <> 0 Then
            ' Each item becomes one tab-separated line of seven fields ending in CR LF. The
            ' terminal value is then put on the first line, ahead of all items.
            For I = 0 To TABLO.Rows.Count - 1
                A = A & NULA(TABLO, I, "a_id")
                A = A & vbTab & NULA(TABLO, I, "a_uid")
                A = A & vbTab & NULA(TABLO, I, "a_menukod")
                A = A & vbTab & NULA(TABLO, I, "a_menuadi")
                A = A & vbTab & NULA(TABLO, I, "a_ogeadi")
                A = A & vbTab & NULA(TABLO, I, "a_ana_kod")
                A = A & vbTab & NULA(TABLO, I, "a_tur") & vbCrLf
            Next

            A = TERMINAL & vbCrLf & A
        End If

        If A = "" Then Exit Sub
        Try
            Kill("key.dax")
        Catch ex As Exception

        End Try
        ' The plain text is written with the system default encoding. It exists only until it has
        ' been compressed into key.xad and is deleted straight afterwards.
        File.WriteAllText("key.dax", A, System.Text.Encoding.Default)
        Try
            Kill("key.xda")
        Catch ex As Exception

        End Try
        dosyabilgi = New FileInfo("key.dax")
        Compress(dosyabilgi)
        Try
            Kill("key.dax")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' GZip-compresses a file into a sibling with the same base name and extension .xad. For
    ''' example, C:\w\key.dax becomes C:\w\key.xad. Hidden files and files already ending in .xad
    ''' are left alone. The nested Using blocks dispose the GZipStream before the output stream, so
    ''' the compressed data is flushed before the file closes. File.Create replaces any existing
    ''' .xad.
    ''' </summary>
    Public Sub Compress(ByVal fi As FileInfo)
        Using inStream As FileStream = fi.OpenRead()
            If (File.GetAttributes(fi.FullName) And FileAttributes.Hidden) <> FileAttributes.Hidden And fi.Extension <> ".xad" Then
                Dim curFile As String = fi.FullName
                Dim origName As String = curFile.Remove(curFile.Length - fi.Extension.Length)
                Using outStream As FileStream = File.Create(origName & ".xad")
                    Using Compress As New GZipStream(outStream, CompressionMode.Compress)
                        inStream.CopyTo(Compress)
                    End Using
                End Using
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Reverses Compress, writing the decompressed content next to the input with extension .dax.
    ''' For example, key.xad becomes key.dax. There is no hidden-file or extension check, and an
    ''' existing .dax is overwritten by File.Create.
    ''' </summary>
    Public Sub Decompress(ByVal fi As FileInfo)
        Using inStream As FileStream = fi.OpenRead()
            Dim curFile As String = fi.FullName
            Dim origName As String = curFile.Remove(curFile.Length - fi.Extension.Length)

            Using outStream As FileStream = File.Create(origName & ".dax")
                Using Decompress As New GZipStream(inStream, CompressionMode.Decompress)
                    Decompress.CopyTo(outStream)
                End Using
            End Using
        End Using
    End Sub
End Module
