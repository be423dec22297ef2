' Builds and shows two printed reports from the form's filter controls: Bordro_Yazdir returns one
' row per bordro detail line with its card and lookup names, and Kart_Yazdir returns one row per
' card with its account, bank and status data. Each method puts one SQL string together from the
' filters and runs it twice through SQL_TABLO into tables named T1 and T2. It then writes the
' VadeHesapla results onto every row of both tables. Finally it opens a new FR_Goster window whose
' .frx layout is chosen from the bordro type selection.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports FastReport.Data
Partial Public Class rapor_ceksenet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts from csbmas and inner-joins csbdet and cskart, so a bordro with no detail rows gives
    ''' no output, and a bordro with three detail lines gives three rows that repeat its header
    ''' columns.
    ''' </summary>
    Private Sub Bordro_Yazdir()
        Dim sqlcumle As String = ""
        Dim Veri As New DataTable
        Dim Veri2 As New DataTable

        Dim BRD_TUR_FILITRE As String = ""
        ' The selection is pasted into an IN list, so it is expected to be a comma-separated id
        ' list. For example, "3,5" becomes " AND (csbmas.a_tur IN( 3,5))". An empty selection adds
        ' no type condition.
        BRD_TUR_FILITRE = CbMs_BrdTur.X_Secilenler("ID")
        If BRD_TUR_FILITRE <> "" Then BRD_TUR_FILITRE = " AND (csbmas.a_tur IN( " + BRD_TUR_FILITRE + "))"

        sqlcumle = ""
        sqlcumle = "SELECT  "

        ' These aliases become the DataTable column names the report receives, so renaming one
        ' changes what the layout can bind to.
        sqlcumle += " maxid.a_adi AS mas_tur_adi, "
        sqlcumle += " csbmas.a_id AS mas_id, "
        sqlcumle += " csbmas.a_kod As Bordro_Nosu, "
        sqlcumle += " csbmas.a_aciklama As Bordro_Aciklama, "
        sqlcumle += " csbmas.a_tarih As Bordro_Tarihi, "
        sqlcumle += " csbmas.a_istar As Bordro_IslTar, "
        sqlcumle += " csbmas.a_tutar AS Bordro_tutar, "
        sqlcumle += " csbmas.a_tur AS Bordro_turid, "
        sqlcumle += " csbmas.a_cid AS Bordro_cariid, "
        sqlcumle += " csbmas.a_bid AS Bordro_bankaid, "
        sqlcumle += " csbmas.a_subeid AS Bordro_subeid, "
        sqlcumle += " csbmas.a_cuser AS Bordro_cuser, "
        sqlcumle += " csbmas.a_cdate AS Bordro_cdate, "
        sqlcumle += " csbmas.a_kesin Bordro_Kesin, "
        sqlcumle += " csbmas.a_muhent Bordro_MuhEnt, "

        sqlcumle += " csbdet.a_id AS Detay_id, "
        sqlcumle += " csbdet.a_kartid AS Detay_Kart_Id, "
        sqlcumle += " csbdet.a_isturid AS Detay_IslTurId, "
        sqlcumle += " csbdet.a_islemid AS Detay_IslId, "
        sqlcumle += " csbdet.a_masmer AS Detay_MasMer, "
        sqlcumle += " csbdet.a_masyer AS Detay_MasYer, "

        sqlcumle += " cskart.a_id AS Kart_id, "
        sqlcumle += " cskart.a_tur AS Kart_tur, "
        sqlcumle += " cskart.a_grpid AS Kart_GrupId, "
        sqlcumle += " cskart.a_vadetar AS Kart_VadeTarihi, "
        sqlcumle += " cskart.a_tanzimtar AS Kart_TanTar, "
        sqlcumle += " cskart.a_portno AS Kart_PortfoyNo, "
        sqlcumle += " cskart.a_ilsube AS Kart_SubeIl, "
        sqlcumle += " cskart.a_odyeri AS Kart_OdeYer, "
        sqlcumle += " cskart.a_serino AS Kart_Serino, "
        sqlcumle += " cskart.a_borclu AS Kart_Borclu, "
        sqlcumle += " cskart.a_kefil1 AS Kart_Kefil1, "
        sqlcumle += " cskart.a_kefil2 AS Kart_Kefil2, "
        sqlcumle += " cskart.a_tutar AS Kart_Tutar, "
        sqlcumle += " cskart.a_banka AS Kart_Banka, "
        sqlcumle += " cskart.a_sube AS Kart_Sube, "
        sqlcumle += " cskart.a_hesap AS Kart_Hesap, "
        sqlcumle += " cskart.a_puladet AS Kart_Pul, "
        sqlcumle += " cskart.a_bankaid AS Kart_BnkId, "
        sqlcumle += " cskart.a_did AS Kart_DovId, "
        sqlcumle += " cskart.a_dkur AS Kart_DovKur, "
        sqlcumle += " cskart.a_dtut AS Kart_DovTut, "
        sqlcumle += " cskart.a_vnosu AS Kart_VergiNosu, "
        sqlcumle += " cskart.a_vdairesi AS Kart_VergiDairesi, "
        sqlcumle += " cskart.a_tcnosu AS Kart_TCKimlik, "
        sqlcumle += " cskart.a_iban AS Kart_Iban, "
        sqlcumle += " cskart.a_durum AS Kart_Durum, "
        sqlcumle += " cskart.a_cuser AS kart_cuser, "
        sqlcumle += " cskart.a_cdate AS kart_cdate, "
        sqlcumle += " cskart.a_cid AS Kart_Cari_Id, "
        sqlcumle += " cskart.a_refid AS Kart_RefId, "
        sqlcumle += " cskart.a_partah AS Kart_ParcaliOdeme, "

        sqlcumle += " masmer.a_kod AS Masraf_Merkez_kodu, "
        sqlcumle += " masmer.a_adi AS Masraf_Merkez_Adi, "
        sqlcumle += " masyer.a_kod AS Masraf_Yeri_Kodu, "
        sqlcumle += " masyer.a_adi AS Masraf_Yeri_Adi, "
        sqlcumle += " sube.a_kod AS Sube_Kodu, "
        sqlcumle += " sube.a_adi AS Sube_Adi, "
        sqlcumle += " brdcari.a_kod AS Brd_Cari_kodu, "
        sqlcumle += " brdcari.a_adi AS Brd_Cari_adi, "
        sqlcumle += " krtcari.a_kod AS Krt_Cari_Kodu, "
        sqlcumle += " krtcari.a_adi AS Krt_Cari_Adi, "
        sqlcumle += " brdbanka.a_kod AS Brd_Bnk_Kodu, "
        sqlcumle += " brdbanka.a_adi AS Brd_Bnk_Adi, "
        sqlcumle += " brdbanka.a_skod AS Brd_Bnk_skod, "
        sqlcumle += " brdbanka.a_sadi AS Brd_Bnk_sadi, "
        sqlcumle += " csistur.a_adi AS Islem_Adi," 'al,sat .. gibi adı
        ' Both placeholders make sure the returned table already has these columns, because the
        ' loop after VadeHesapla assigns to them by name, and a DataRow throws on an unknown
        ' column name.
        sqlcumle += " 0 as ort_vade," 'hesaplanarak yazılıyor
        sqlcumle += " '' as ort_vade_tar"

        ' The Filtre_* columns are constants repeated on every row, so the report can print the
        ' chosen filters. Single quotes are doubled to keep each N'...' literal intact, while the
        ' bordro type names below have quotes turned into spaces instead.
        sqlcumle += " , N'" & CStr(KUL.FIRMA).Replace("'", "''") & " / " & CStr(KUL.FIRAD).Replace("'", "''") & "' As Filtre_Firma "
        ' The radio button picks which date pair is both echoed and used in the WHERE clause. The
        ' echo takes the raw textbox text, while the filter uses TarihUk().
        If RadioButton1.Checked Then
            sqlcumle += " , N'" + TbTarih1.TextBox1.Text.Replace("'", "''") + "' As Filtre_BasTar "
            sqlcumle += " , N'" + TbTarih2.TextBox1.Text.Replace("'", "''") + "' As Filtre_SonTar "
        Else
            sqlcumle += " , N'" + TbTarih3.TextBox1.Text.Replace("'", "''") + "' As Filtre_BasTar "
            sqlcumle += " , N'" + TbTarih4.TextBox1.Text.Replace("'", "''") + "' As Filtre_SonTar "
        End If
        sqlcumle += " , N'" + HL_Cari1.T_Kod.Text.Replace("'", "''") + "' As Filtre_Car1 "
        sqlcumle += " , N'" + HL_Cari2.T_Kod.Text.Replace("'", "''") + "' As Filtre_Car2 "
        sqlcumle += " , N'" + CbMs_BrdTur.X_Secilenler("AD").Replace("'", " ") + "' As Filtre_BrdTur "
        sqlcumle += " , N'" + ComboBox3.Text.Replace("'", "''") + "' As Filtre_TutKosul "
        ' The amount is echoed even when ComboBox3 is empty and no amount condition is applied.
        sqlcumle += " , N'" + CStr(TN_Tutar.D_Deger()) + "' As Filtre_TutDeger "

        sqlcumle += " FROM  "
        ' Table names get one of two prefixes, KUL.tper or KUL.tfrm, and each table keeps the
        ' prefix shown. Because csislem, csistur and maxid are inner-joined, a detail row whose
        ' type, operation or bordro type row is missing drops out of the result.
        sqlcumle += " " + KUL.tper + "csbmas AS csbmas INNER JOIN"
        sqlcumle += " " + KUL.tper + "csbdet AS csbdet ON csbmas.a_id = csbdet.a_masid INNER JOIN"
        sqlcumle += " " + KUL.tper + "cskart AS cskart ON csbdet.a_kartid = cskart.a_id INNER JOIN"
        sqlcumle += " " + KUL.tper + "maxid AS maxid ON csbmas.a_tur = maxid.a_id LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "cari AS krtcari ON cskart.a_cid = krtcari.a_id INNER JOIN"
        sqlcumle += " " + KUL.tper + "csislem AS csislem ON csbdet.a_islemid = csislem.a_id INNER JOIN"
        sqlcumle += " " + KUL.tper + "csistur AS csistur ON csbdet.a_isturid = csistur.a_id LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "banka AS brdbanka ON csbmas.a_bid = brdbanka.a_id LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "cari AS brdcari ON csbmas.a_cid = brdcari.a_id LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "sube AS sube ON csbmas.a_subeid = sube.a_id LEFT OUTER JOIN"
        ' masyer is matched on both its center id and its own id, so a place is found only inside
        ' the cost center named by a_masmer.
        sqlcumle += " " + KUL.tfrm + "masyer AS masyer ON csbdet.a_masmer = masyer.a_merid AND csbdet.a_masyer = masyer.a_id LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "masmer AS masmer ON csbdet.a_masmer = masmer.a_id"

        sqlcumle += " WHERE "

        ' Whichever radio is checked, this method filters on the bordro date csbmas.a_tarih. The
        ' date condition comes first so every later fragment can begin with AND.
        If RadioButton1.Checked Then
            sqlcumle += "  (csbmas.a_tarih Between N'" + TbTarih1.TarihUk() + "' AND N'" + TbTarih2.TarihUk() + "')"
        Else
            sqlcumle += "  (csbmas.a_tarih Between N'" + TbTarih3.TarihUk() + "' AND N'" + TbTarih4.TarihUk() + "')"
        End If
        ' When no type is selected this adds only spaces.
        sqlcumle += "  " + BRD_TUR_FILITRE + " "

        ' The account range is applied only when both codes are filled in, and a single filled end
        ' is ignored. Here it tests the bordro's account (brdcari), not the card's account.
        If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then
            sqlcumle += " AND (brdcari.a_kod Between N'" + HL_Cari1.T_Kod.Text.Replace("'", "''") + "' AND N'" + HL_Cari2.T_Kod.Text.Replace("'", "''") + "')"
        End If

        If HL_Banka.T_Kod.Text <> "" Then
            sqlcumle += " AND (brdbanka.a_kod = N'" + HL_Banka.T_Kod.Text.Replace("'", "''") + "')"
        End If

        If Trim(TextBox1.Text) <> "" Then
            ' Prefix match on the card's bank text: typing "AB" keeps cards whose a_banka starts
            ' with "AB".
            sqlcumle += " AND (cskart.a_banka Like '" + Trim(TextBox1.Text).Replace("'", "''") + "%')"
        End If

        ' The comparison is against the bordro total csbmas.a_tutar. An empty operator, or any
        ' text other than =, > or <, adds no amount condition.
        Select Case ComboBox3.Text
            Case ""
            Case "="
                sqlcumle += " AND (csbmas.a_tutar = " + CStr(TN_Tutar.D_Deger()) + " )"
            Case ">"
                sqlcumle += " AND (csbmas.a_tutar > " + CStr(TN_Tutar.D_Deger()) + " )"
            Case "<"
                sqlcumle += " AND (csbmas.a_tutar < " + CStr(TN_Tutar.D_Deger()) + " )"
        End Select
        ' With branches selected, bordros with no branch are still included. For example, "1,2"
        ' keeps branches 1 and 2 plus NULL. With none selected, only bordros whose branch is NULL
        ' remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sqlcumle += " AND (csbmas.a_subeid IN( " + CbM_Sube.X_Secilenler("ID") + ") OR csbmas.a_subeid IS NULL )"
        Else
            sqlcumle += " AND (csbmas.a_subeid IS NULL)"
        End If

        ' The same query fills two separate tables with different names. The loop below indexes
        ' Veri2 by Veri's row numbers, so both tables are expected to hold the same rows.
        Veri = SQL_TABLO(sqlcumle, "T1", False, False, False)
        Veri2 = SQL_TABLO(sqlcumle, "T2", False, False, False)

        Dim o_vade As Integer = 0
        Dim o_vadetar As String = ""
        Dim r As Integer = 0
        ' VadeHesapla works over Veri, and the values it leaves in o_vade and o_vadetar form one
        ' pair that is written to every row. The average therefore covers the whole result, not
        ' each row.
        VadeHesapla(Veri, o_vade, o_vadetar)
        For r = 0 To Veri.Rows.Count - 1
            Veri.Rows(r)("ort_vade") = o_vade
            Veri.Rows(r)("ort_vade_tar") = o_vadetar
            Veri2.Rows(r)("ort_vade") = o_vade
            Veri2.Rows(r)("ort_vade_tar") = o_vadetar
        Next

        Dim RAPOR_GOSTER_NEW As New FR_Goster
        RAPOR_GOSTER_NEW.R_TUR = "DATA1"

        ' A comma in the id list means more than one bordro type was selected, which loads the
        ' shared layout. One id, for example "4", loads r_ceksenbrd_4.frx. An empty selection
        ' yields r_ceksenbrd_.frx.
        If (CbMs_BrdTur.X_Secilenler("ID").IndexOf(",") <> -1) Then
            RAPOR_GOSTER_NEW.R_DOSYA = "r_ceksenbrd.frx"
        Else
            RAPOR_GOSTER_NEW.R_DOSYA = "r_ceksenbrd_" + CbMs_BrdTur.X_Secilenler("ID") + ".frx"
        End If
        RAPOR_GOSTER_NEW.R_VERI = Veri
        RAPOR_GOSTER_NEW.R_VERI1 = Veri2
        ' No query is given to the viewer, and the two filled tables are passed in directly
        ' instead.
        RAPOR_GOSTER_NEW.R_SQL = ""
        ' The report window opens as an MDI child of F_ANA.
        RAPOR_GOSTER_NEW.MdiParent = F_ANA
        RAPOR_GOSTER_NEW.Show()
        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' Card-centred variant: one row per cskart row that passes the filters. Bordro types still
    ''' decide the layout file and the Filtre_BrdTur echo here.
    ''' </summary>
    Private Sub Kart_Yazdir()
        Dim sqlcumle As String = ""
        Dim Veri As New DataTable
        Dim Veri2 As New DataTable

        Dim BRD_TUR_FILITRE As String = ""
        BRD_TUR_FILITRE = CbMs_BrdTur.X_Secilenler("ID")
        If BRD_TUR_FILITRE <> "" Then BRD_TUR_FILITRE = " AND (csbmas.a_tur IN( " + BRD_TUR_FILITRE + "))"

        Dim CEKDEGIS_KART_DURUM_FILITRE As String = ""
        CEKDEGIS_KART_DURUM_FILITRE = CbMs_Durum.X_Secilenler("ID")
        ' Card status ids restrict cskart.a_durum.
        If CEKDEGIS_KART_DURUM_FILITRE <> "" Then CEKDEGIS_KART_DURUM_FILITRE = " AND (cskart.a_durum IN( " + CEKDEGIS_KART_DURUM_FILITRE + "))"

        Dim CEKDEGIS_KART_TUR_FILITRE As String = ""
        CEKDEGIS_KART_TUR_FILITRE = CbMs_KartTur.X_Secilenler("ID")
        ' The card type selection filters on the card's group id, cskart.a_grpid, not on
        ' cskart.a_tur.
        If CEKDEGIS_KART_TUR_FILITRE <> "" Then CEKDEGIS_KART_TUR_FILITRE = " AND (cskart.a_grpid IN( " + CEKDEGIS_KART_TUR_FILITRE + "))"

        sqlcumle = "SELECT  cskart.a_id AS Kart_id, cskart.a_tur AS Kart_tur, cskart.a_grpid AS Kart_GrupId, cskart.a_vadetar AS Kart_VadeTarihi, cskart.a_tanzimtar AS Kart_TanTar, "
        sqlcumle += " cskart.a_portno AS Kart_PortfoyNo, cskart.a_ilsube AS Kart_SubeIl, cskart.a_odyeri AS Kart_OdeYer, cskart.a_serino AS Kart_Serino, cskart.a_borclu AS Kart_Borclu, "
        sqlcumle += " cskart.a_kefil1 AS Kart_Kefil1, cskart.a_kefil2 AS Kart_Kefil2, cskart.a_tutar AS Kart_Tutar, cskart.a_banka AS Kart_Banka, cskart.a_sube AS Kart_Sube, "
        sqlcumle += " cskart.a_hesap AS Kart_Hesap, cskart.a_puladet AS Kart_Pul, cskart.a_bankaid AS Kart_BnkId, cskart.a_did AS Kart_DovId, cskart.a_dkur AS Kart_DovKur, "
        sqlcumle += " cskart.a_dtut AS Kart_DovTut, cskart.a_vnosu AS Kart_VergiNosu, cskart.a_vdairesi AS Kart_VergiDairesi, cskart.a_tcnosu AS Kart_TCKimlik, "
        sqlcumle += " cskart.a_iban AS Kart_Iban, cskart.a_durum AS Kart_Durum, cskart.a_cuser AS kart_cuser, cskart.a_cdate AS kart_cdate, cskart.a_cid AS Kart_Cari_Id, "
        sqlcumle += " cskart.a_refid AS Kart_RefId, cskart.a_partah AS Kart_ParcaliOdeme, krtcari.a_kod AS Krt_Cari_Kodu, krtcari.a_adi AS Krt_Cari_Adi, "
        sqlcumle += " krtcari.a_aadi AS Cari_Alternatif_Adi, krtcari.a_ilgili AS Cari_Ilgili, krtcari.a_unvan1 AS Cari_Unvan1, "
        sqlcumle += " krtcari.a_unvan2 AS Cari_Unvan2, krtcari.a_fadres1 AS Cari_Adres1, krtcari.a_fadres2 AS Cari_Adres2, krtcari.a_fadres3 AS Cari_Adres3, krtcari.a_ftel AS Cari_Tel, "
        sqlcumle += " krtcari.a_ffax AS Cari_Fax, krtcari.a_fgsm AS Cari_Gsm, krtcari.a_fsehir AS Cari_Sehir, krtcari.a_femail AS Cari_Eposta, krtcari.a_fweb AS Cari_Web, "
        sqlcumle += " krtcari.a_fpkod AS Cari_Postakodu, krtcari.a_vd AS Cari_VergiDairesi, krtcari.a_vn AS Cari_VergiNosu, krtcari.a_htur AS Cari_Hes_Tur, "
        sqlcumle += " krtcari.a_hgrp AS Cari_Hes_Grup, krtcari.a_risklim AS Cari_RiskLim, krtcari.a_ack AS Cari_Ack1, krtcari.a_barkod AS Cari_Barkod, krtcari.a_abakiye AS Cari_abakiye, "
        sqlcumle += " krtcari.a_bbakiye AS Cari_bbakiye, krtcari.a_bakiye AS Cari_Bakiye, krtcari.a_bakiyetur AS Cari_BakTur, krtcari.a_ack2 AS Cari_Ack2, krtcari.a_grup1 AS Cari_Grup1, "
        sqlcumle += " krtcari.a_grup2 AS Cari_Grup2, krtcari.a_grup3 AS Cari_Grup3, banka.a_kod AS Banka_Kodu, banka.a_adi AS Banka_Adi, banka.a_skod AS Banka_HesKod, "
        sqlcumle += " banka.a_sadi AS Banka_HesAdi, bankakart.a_kod AS Banka_Kart_Kodu, bankakart.a_adi AS Banka_Kart_Adi, bankasube.a_kod AS Banka_Sube_Kodu, "
        sqlcumle += " bankasube.a_adi AS Banka_Sube_Adi, bankasube.a_ilgili AS Banka_Sube_Ilgili, bankasube.a_gsm AS Banka_Sube_Gsm, bankasube.a_tel AS Banka_Sube_Tel, "
        ' cskrtgrp.a_adi and cskrtgrp.a_cs have no alias, so they reach the report as columns
        ' a_adi and a_cs.
        sqlcumle += " bankasube.a_fax AS Banka_Sube_Fax, bankasube.a_adres AS Banka_Sube_Adres , cskrtgrp.a_adi, cskrtgrp.a_cs, csdurum.a_adi As Kart_Durum_Adi ,"
        sqlcumle += " 0 as ort_vade, '' as ort_vade_tar"

        sqlcumle += " , N'" & CStr(KUL.FIRMA).Replace("'", "''") & " / " & CStr(KUL.FIRAD).Replace("'", "''") & "' As Filtre_Firma "
        If RadioButton1.Checked Then
            sqlcumle += " , N'" + TbTarih1.TextBox1.Text.Replace("'", "''") + "' As Filtre_BasTar "
            sqlcumle += " , N'" + TbTarih2.TextBox1.Text.Replace("'", "''") + "' As Filtre_SonTar "
        Else
            sqlcumle += " , N'" + TbTarih3.TextBox1.Text.Replace("'", "''") + "' As Filtre_BasTar "
            sqlcumle += " , N'" + TbTarih4.TextBox1.Text.Replace("'", "''") + "' As Filtre_SonTar "
        End If
        sqlcumle += " , N'" + HL_Cari1.T_Kod.Text.Replace("'", "''") + "' As Filtre_Car1 "
        sqlcumle += " , N'" + HL_Cari2.T_Kod.Text.Replace("'", "''") + "' As Filtre_Car2 "
        sqlcumle += " , N'" + HL_Banka.T_Kod.Text.Replace("'", "''") + "' As Filtre_Banka "
        sqlcumle += " , N'" + CbMs_BrdTur.X_Secilenler("AD").Replace("'", " ") + "' As Filtre_BrdTur "
        sqlcumle += " , N'" + CbMs_KartTur.X_Secilenler("AD").Replace("'", " ") + "' As Filtre_Kart_tur "
        sqlcumle += " , N'" + CbMs_Durum.X_Secilenler("AD").Replace("'", " ") + "' As Filtre_Durum_tur "

        sqlcumle += " , N'" + ComboBox3.Text.Replace("'", "''") + "' As Filtre_TutKosul "
        sqlcumle += " , N'" + CStr(TN_Tutar.D_Deger()) + "' As Filtre_TutDeger "

        sqlcumle += " FROM         "
        ' Inner joins to cskrtgrp and csdurum drop any card whose group or status row is missing.
        sqlcumle += " " + KUL.tper + "cskrtgrp AS cskrtgrp INNER JOIN"
        sqlcumle += " " + KUL.tper + "cskart AS cskart ON cskrtgrp.a_id = cskart.a_grpid INNER JOIN"
        sqlcumle += " " + KUL.tper + "csdurum AS csdurum ON cskart.a_durum = csdurum.a_id LEFT OUTER JOIN"
        ' banka is first joined to its branch and bank card, and that whole group is then
        ' left-joined to the card through the trailing ON cskart.a_bankaid. A card with no bank
        ' therefore stays in the result with NULL bank columns.
        sqlcumle += " " + KUL.tfrm + "banka AS banka LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "bankasube AS bankasube ON banka.a_subid = bankasube.a_id LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "bankakart AS bankakart ON banka.a_bnkid = bankakart.a_id ON cskart.a_bankaid = banka.a_id LEFT OUTER JOIN"
        sqlcumle += " " + KUL.tfrm + "cari AS krtcari ON cskart.a_cid = krtcari.a_id"

        sqlcumle += " WHERE "

        If RadioButton1.Checked Then
            'vade tarihine gore
            sqlcumle += "  (cskart.a_vadetar Between N'" + TbTarih1.TarihUk() + "' AND N'" + TbTarih2.TarihUk() + "')"
        Else
            'TANZIM TARIHINE GORE
            sqlcumle += "  (cskart.a_tanzimtar Between N'" + TbTarih3.TarihUk() + "' AND N'" + TbTarih4.TarihUk() + "')"
        End If
        ' Status and type fragments are empty when nothing is selected, so they add only spaces.
        sqlcumle += "  " + CEKDEGIS_KART_DURUM_FILITRE + " "
        sqlcumle += "  " + CEKDEGIS_KART_TUR_FILITRE + " "
        ' The comparison here is against the card amount cskart.a_tutar, not a bordro total.
        Select Case ComboBox3.Text
            Case ""
            Case "="
                sqlcumle += " AND (cskart.a_tutar = " + CStr(TN_Tutar.D_Deger()) + " )"
            Case ">"
                sqlcumle += " AND (cskart.a_tutar > " + CStr(TN_Tutar.D_Deger()) + " )"
            Case "<"
                sqlcumle += " AND (cskart.a_tutar < " + CStr(TN_Tutar.D_Deger()) + " )"
        End Select
        ' The portfolio range applies only when both ends are filled. It compares as text, so with
        ' ends "10" and "20" a portfolio number "100" also falls inside the range.
        If T_P1.Text <> "" And T_P2.Text <> "" Then
            sqlcumle += " AND (cskart.a_portno Between N'" + T_P1.Text.Replace("'", "''") + "' AND N'" + T_P2.Text.Replace("'", "''") + "' )"
        End If
        ' The account range uses the card's own account (krtcari), unlike the bordro report.
        If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then
            sqlcumle += " AND (krtcari.a_kod Between N'" + HL_Cari1.T_Kod.Text.Replace("'", "''") + "' AND N'" + HL_Cari2.T_Kod.Text.Replace("'", "''") + "')"
        End If
        If HL_Banka.T_Kod.Text <> "" Then
            sqlcumle += " AND (banka.a_kod = N'" + HL_Banka.T_Kod.Text.Replace("'", "''") + "')"
        End If
        If Trim(TextBox1.Text) <> "" Then
            sqlcumle += " AND (cskart.a_banka Like '" + Trim(TextBox1.Text).Replace("'", "''") + "%')"
        End If

        ' Both tables come from the same query, and Veri2 is filled by Veri's row indexes below.
        Veri = SQL_TABLO(sqlcumle, "T1", False, False, False)
        Veri2 = SQL_TABLO(sqlcumle, "T2", False, False, False)

        Dim o_vade As Integer = 0
        Dim o_vadetar As String = ""
        Dim r As Integer = 0
        ' One average term pair is computed for the whole card list and copied onto every row of
        ' both tables.
        VadeHesapla(Veri, o_vade, o_vadetar)
        For r = 0 To Veri.Rows.Count - 1
            Veri.Rows(r)("ort_vade") = o_vade
            Veri.Rows(r)("ort_vade_tar") = o_vadetar
            Veri2.Rows(r)("ort_vade") = o_vade
            Veri2.Rows(r)("ort_vade_tar") = o_vadetar
        Next

        Dim RAPOR_GOSTER_NEW As New FR_Goster
        RAPOR_GOSTER_NEW.R_TUR = "DATA1"

        ' The layout is chosen by the bordro type selection, not the card type. Several ids load
        ' r_ceksenkrt.frx, and a single id such as "2" loads r_ceksenkrt_2.frx.
        If (CbMs_BrdTur.X_Secilenler("ID").IndexOf(",") <> -1) Then
            RAPOR_GOSTER_NEW.R_DOSYA = "r_ceksenkrt.frx"
        Else
            RAPOR_GOSTER_NEW.R_DOSYA = "r_ceksenkrt_" + CbMs_BrdTur.X_Secilenler("ID") + ".frx"
        End If
        RAPOR_GOSTER_NEW.R_VERI = Veri
        RAPOR_GOSTER_NEW.R_VERI1 = Veri2
        RAPOR_GOSTER_NEW.R_SQL = ""
        RAPOR_GOSTER_NEW.MdiParent = F_ANA
        RAPOR_GOSTER_NEW.Show()
        FARE(Me, 0)

    End Sub

End Class
