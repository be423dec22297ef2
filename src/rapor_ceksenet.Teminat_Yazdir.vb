' Builds and opens one of four bank-deposit reports (checks or notes deposited as collateral or
' for collection). One SQL query takes card rows filtered by the form's date, amount, portfolio
' and account fields. A second query per card then fills that card's most recent bank details.
' Rows are optionally narrowed to the chosen bank, and an average-maturity figure is written into
' every row. Two tables with the same rows, KR and KRS, are kept in step throughout and both are
' passed to the report viewer form.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_ceksenet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rapor_Adi picks the status id, group id, report file and title. Every other filter value is
    ''' read directly from the form's controls, so those controls must already hold their values
    ''' when this runs.
    ''' </summary>
    Private Sub Teminat_Yazdir(ByVal Rapor_Adi As String)
        '<kod açıklamaları>
        '<  1 : teminatsenet, ... > 
        '</kod açıklamaları>

        Dim sorgu$ = ""
        ' KR and KRS must stay row-for-row identical until the viewer gets them; every later write
        ' and removal is made on both.
        Dim KR, KRS As New DataTable
        Dim kart_banka As New DataTable
        ' Parallel arrays of rows to drop when a bank filter is active, one array taken from each
        ' table.
        Dim BNK_Banka_muh, BNK_Banka_sub As DataRow()
        '------
        Dim TNO_Islem_Durumu As Long = 0
        ' If Rapor_Adi matches none of the four cases, both ids stay 0 and R_Rapor stays empty, so
        ' the query filters on status 0 and group 0.
        Dim TNO_Grup_Id As Long = 0
        Dim R_Rapor$ = ""
        Dim FILTRE_BASLIK$ = ""
        '------


        '    'teminata verilen senetler:6,2         /6=teminatta
        '    'teminata verilen cekler:6,1           /6=teminatta
        '    'tahsile verilen senetler:5,2          /5=alınan senetler 
        '    'tahsile verilen cekler:5,1            /5=alınan çekler 
        Select Case Rapor_Adi

            ' The case strings must match the caller's text exactly, including the Turkish Ç; the
            ' same four literals appear again in the two later Select Case blocks.
            Case "TeminatSenet" '     Teminata Verilen Senetler
                TNO_Islem_Durumu = 6 ''#90 islem durumlari ayni id lerine sahip. 9=alınan,6=teminatta,7 ciro edilen , 8 tahsilat
                TNO_Grup_Id = 2 '           #90 kart gruplari 1=cek,2=senet/bono
                R_Rapor = "r_senbantem.frx"
                FILTRE_BASLIK = "Teminata Verilen Senetler"

            Case "TeminatÇek" 'Teminata Verilen Çekler
                TNO_Islem_Durumu = 6
                TNO_Grup_Id = 1
                R_Rapor = "r_cekbantem.frx"
                FILTRE_BASLIK = "Teminata Verilen Çekler"

            Case "TahsilSenet" 'Tahsile Verilen Senetler
                TNO_Islem_Durumu = 5
                TNO_Grup_Id = 2
                R_Rapor = "r_senbantah.frx"
                FILTRE_BASLIK = "Tahsile Verilen Senetler"

            Case "TahsilÇek"  'Tahsile Verilen Çekler
                TNO_Islem_Durumu = 5
                TNO_Grup_Id = 1
                R_Rapor = "r_cekbantah.frx"
                FILTRE_BASLIK = "Tahsile Verilen Çekler"

        End Select

        sorgu = ""

        '---------------------------------------CEKSENET SELECT BOLUMU
        sorgu = "SELECT  " &
                " cskart.a_id AS Kart_id, " &
                " cskart.a_tur AS Kart_tur, " &
                      " cskart.a_grpid AS Kart_GrupId, " &
                      " cskart.a_vadetar AS Kart_VadeTarihi, " &
                      " cskart.a_tanzimtar AS Kart_TanTar, " &
                      " cskart.a_portno AS Kart_PortfoyNo, " &
                      " cskart.a_ilsube AS Kart_SubeIl, " &
                      " cskart.a_odyeri AS Kart_OdeYer, " &
                      " cskart.a_serino AS Kart_Serino, " &
                      " cskart.a_borclu AS Kart_Borclu, " &
                      " cskart.a_kefil1 AS Kart_Kefil1, " &
                      " cskart.a_kefil2 AS Kart_Kefil2, " &
                      " cskart.a_tutar AS Kart_Tutar, " &
                      " cskart.a_banka AS Kart_Banka, " &
                      " cskart.a_sube AS Kart_Sube, " &
                      " cskart.a_hesap AS Kart_Hesap, " &
                      " cskart.a_puladet AS Kart_Pul, " &
                      " cskart.a_bankaid AS Kart_BnkId, " &
                      " cskart.a_did AS Kart_DovId, " &
                      " cskart.a_dkur AS Kart_DovKur, " &
                      " cskart.a_dtut AS Kart_DovTut, " &
                      " cskart.a_vnosu AS Kart_VergiNosu, " &
                      " cskart.a_vdairesi AS Kart_VergiDairesi, " &
                      " cskart.a_tcnosu AS Kart_TCKimlik, " &
                      " cskart.a_iban AS Kart_Iban, " &
                      " cskart.a_durum AS Kart_Durum, " &
                      " cskart.a_cuser AS kart_cuser, " &
                      " cskart.a_cdate AS kart_cdate, " &
                      " cskart.a_cid AS Kart_Cari_Id, " &
                      " cskart.a_refid AS Kart_RefId, " &
                      " cskart.a_partah AS Kart_ParcaliOdeme, " &
                       " krtcari.a_kod AS Krt_Cari_Kodu , krtcari.a_adi AS Krt_Cari_Adi, " &
                      " krtcari.a_aadi AS Cari_Alternatif_Adi, " &
                      " krtcari.a_ilgili AS Cari_Ilgili, " &
                      " krtcari.a_unvan1 AS Cari_Unvan1, " &
                      " krtcari.a_unvan2 AS Cari_Unvan2, " &
                      " krtcari.a_fadres1 AS Cari_Adres1, " &
                      " krtcari.a_fadres2 AS Cari_Adres2, " &
                      " krtcari.a_fadres3 AS Cari_Adres3, " &
                      " krtcari.a_ftel AS Cari_Tel, " &
                      " krtcari.a_ffax AS Cari_Fax, " &
                      " krtcari.a_fgsm AS Cari_Gsm, " &
                      " krtcari.a_fsehir AS Cari_Sehir, " &
                      " krtcari.a_femail AS Cari_Eposta, " &
                      " krtcari.a_fweb AS Cari_Web, " &
                      " krtcari.a_fpkod AS Cari_Postakodu, " &
                      " krtcari.a_vd AS Cari_VergiDairesi, " &
                      " krtcari.a_vn AS Cari_VergiNosu, " &
                      " krtcari.a_htur AS Cari_Hes_Tur, " &
                      " krtcari.a_hgrp AS Cari_Hes_Grup, " &
                      " krtcari.a_risklim AS Cari_RiskLim, " &
                      " krtcari.a_ack AS Cari_Ack1, " &
                      " krtcari.a_barkod AS Cari_Barkod, " &
                      " krtcari.a_abakiye AS Cari_abakiye, " &
                      " krtcari.a_bbakiye AS Cari_bbakiye, " &
                      " krtcari.a_bakiye AS Cari_Bakiye, " &
                      " krtcari.a_bakiyetur AS Cari_BakTur, " &
                      " krtcari.a_ack2 AS Cari_Ack2, " &
                      " krtcari.a_grup1 AS Cari_Grup1, " &
                      " krtcari.a_grup2 AS Cari_Grup2, " &
                      " krtcari.a_grup3 AS Cari_Grup3," &
                      " banka.a_kod AS Banka_Kodu, " &
                      " banka.a_adi AS Banka_Adi, " &
                      " banka.a_skod AS Banka_HesKod, " &
                      " banka.a_sadi AS Banka_HesAdi, " &
                      " bankakart.a_kod AS Banka_Kart_Kodu, " &
                           " bankakart.a_adi AS Banka_Kart_Adi, " &
                           " bankasube.a_kod AS Banka_Sube_Kodu, " &
                           " bankasube.a_adi AS Banka_Sube_Adi, " &
                           " bankasube.a_ilgili AS Banka_Sube_Ilgili, " &
                           " bankasube.a_gsm AS Banka_Sube_Gsm, " &
                           " bankasube.a_tel AS Banka_Sube_Tel, " &
                           " bankasube.a_fax AS Banka_Sube_Fax, " &
                           " bankasube.a_adres AS Banka_Sube_Adres " &
                                                  ", cskrtgrp.a_adi, cskrtgrp.a_cs, csdurum.a_adi As Kart_Durum_Adi "
        ' The filter values are added as constant columns so that every result row carries them
        ' and the report can print the filters used.
        sorgu &= ", N'" & FILTRE_BASLIK & "' As Filtre_Baslik "
        sorgu &= ", N'" & KUL.FIRMA & " / " & KUL.FIRAD & "' As Filtre_Firma "
        If RadioButton1.Checked = True Then
            ' The displayed dates are the raw textbox text with apostrophes doubled. The WHERE
            ' clause uses TarihUk instead, so the printed header and the actual filter can differ
            ' in format.
            sorgu &= ", N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' As Filtre_BasTar "
            sorgu &= ", N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' As Filtre_SonTar "
        Else
            sorgu &= ", N'" & TbTarih3.TextBox1.Text.Replace("'", "''") & "' As Filtre_BasTar "
            sorgu &= ", N'" & TbTarih4.TextBox1.Text.Replace("'", "''") & "' As Filtre_SonTar "
        End If

        sorgu &= ", N'" & HL_Cari1.T_Kod.Text.Replace("'", "''") & "' As Filtre_Car1 "
        sorgu &= ", N'" & HL_Cari2.T_Kod.Text.Replace("'", "''") & "' As Filtre_Car2 "
        sorgu &= ", N'" & HL_Banka.T_Kod.Text.Replace("'", "''") & "' As Filtre_Banka "

        ' Apostrophes in the multi-select names are replaced by spaces, not doubled, so the
        ' printed text drops them.
        sorgu &= ", N'" & CbMs_BrdTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_BrdTur "
        sorgu &= ", N'" & CbMs_KartTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Kart_tur "
        sorgu &= ", N'" & CbMs_Durum.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Durum_tur "
        sorgu &= ", N'" & ComboBox3.Text.Replace("'", "''") & "' As Filtre_TutKosul "
        ' D_Deger is embedded as-is inside a quoted literal, with no apostrophe handling.
        sorgu &= ", N'" & TN_Tutar.D_Deger & "' As Filtre_TutDeger "
        '----------------------------------------banka tablosu
        sorgu &= " , '' AS Teminat_Banka_Kodu "
        sorgu &= " , '' AS Teminat_Banka_Adi "
        sorgu &= " , '' AS Teminat_Banka_HesKod "
        sorgu &= " , '' AS Teminat_Banka_HesAdi "
        sorgu &= " , '' AS Teminat_Banka_Kart_Kodu "
        sorgu &= " , '' AS Teminat_Banka_Kart_Adi "
        sorgu &= " , '' AS Teminat_Banka_Sube_Kodu "
        sorgu &= " , '' AS Teminat_Banka_Sube_Adi "
        sorgu &= " , '' AS Teminat_Banka_Sube_Ilgili "
        sorgu &= " , '' AS Teminat_Banka_Sube_Gsm "
        sorgu &= " , '' AS Teminat_Banka_Sube_Tel "
        sorgu &= " , '' AS Teminat_Banka_Sube_Fax "
        sorgu &= " , '' AS Teminat_Banka_Sube_Adres"
        sorgu &= " , 0 as ort_vade"
        sorgu &= " , '' as ort_vade_tar"
        '----------------------------------------banka tablosu
        sorgu &= " FROM         "
        ' The group and status joins are inner, so any card whose a_grpid or a_durum has no
        ' matching row is left out of the report. The cs tables use the KUL.tper prefix, while the
        ' bank and account tables use KUL.tfrm.
        sorgu &= " " & KUL.tper & "cskrtgrp AS cskrtgrp INNER JOIN"
        sorgu &= " " & KUL.tper & "cskart AS cskart ON cskrtgrp.a_id = cskart.a_grpid INNER JOIN"
        sorgu &= " " & KUL.tper & "csdurum AS csdurum ON cskart.a_durum = csdurum.a_id LEFT OUTER JOIN"
        ' The banka/bankasube/bankakart joins are nested, and their ON clause with cskart follows
        ' at the end of the next line. This makes the three bank tables join to each other first
        ' and then left-join as a group, so a card with no bank still appears.
        sorgu &= " " & KUL.tfrm & "banka AS banka LEFT OUTER JOIN"
        sorgu &= " " & KUL.tfrm & "bankasube AS bankasube ON banka.a_subid = bankasube.a_id LEFT OUTER JOIN"
        sorgu &= " " & KUL.tfrm & "bankakart AS bankakart ON banka.a_bnkid = bankakart.a_id ON cskart.a_bankaid = banka.a_id LEFT OUTER JOIN"
        sorgu &= " " & KUL.tfrm & "cari AS krtcari ON cskart.a_cid = krtcari.a_id"
        '---------------------------------------CEKSENET SELECT BOLUMU


        '---------------------------------------CEKSENET WHERE BOLUMU
        sorgu &= " WHERE "
        If RadioButton1.Checked = True Then
            ' Between is inclusive at both ends, and the radio button decides whether maturity
            ' date or issue date is filtered.
            sorgu &= "  (cskart.a_vadetar Between N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')"
        Else
            sorgu &= "  (cskart.a_tanzimtar Between N'" & TbTarih3.TarihUk & "' AND N'" & TbTarih4.TarihUk & "')"
        End If

        ' For "TeminatSenet" this becomes "AND (cskart.a_durum IN(6)) AND (cskart.a_grpid
        ' IN('2'))". The group id is written inside quotes.
        sorgu &= "   AND (cskart.a_durum IN(" & TNO_Islem_Durumu & "))"
        sorgu &= "   AND (cskart.a_grpid IN('" & TNO_Grup_Id & "'))"

        ' Prefix match: typing "AK" keeps cards whose a_banka text starts with AK.
        If Trim(TextBox1.Text) <> "" Then sorgu &= " AND (cskart.a_banka Like '" & Trim(TextBox1.Text).Replace("'", "''") & "%')"

        ' Only "=", ">" and "<" add an amount clause; any other text, including empty, leaves
        ' amounts unfiltered. Example: ">" with D_Deger 1000 gives "AND (cskart.a_tutar > 1000 )".
        Select Case ComboBox3.Text
            Case "="
                sorgu &= " AND (cskart.a_tutar = " & TN_Tutar.D_Deger & " )"

            Case ">"
                sorgu &= " AND (cskart.a_tutar > " & TN_Tutar.D_Deger & " )"
            Case "<"
                sorgu &= " AND (cskart.a_tutar < " & TN_Tutar.D_Deger & " )"
        End Select

        ' The portfolio range and the account range each apply only when both ends are filled in;
        ' one empty end disables that filter.
        If T_P1.Text <> "" And T_P2.Text <> "" Then sorgu &= " AND (cskart.a_portno Between N'" & T_P1.Text.Replace("'", "''") & "' AND N'" & T_P2.Text.Replace("'", "''") & "' )"
        If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then sorgu &= " AND (krtcari.a_kod Between N'" & HL_Cari1.T_Kod.Text.Replace("'", "''") & "' AND N'" & HL_Cari2.T_Kod.Text.Replace("'", "''") & "')"

        ' The four report names add no SQL bank clause here. For them the bank filter is applied
        ' later, after the query, against the latest deposit bank rather than the card's own bank.
        Select Case Rapor_Adi
            Case "TeminatSenet" ' Teminata Verilen Senetler

            Case "TeminatÇek" 'Teminata Verilen Çekler

            Case "TahsilSenet" 'Tahsile Verilen Senetler

            Case "TahsilÇek" 'Tahsile Verilen Çekler

            Case Else
                If HL_Banka.T_Kod.Text <> "" Then sorgu &= " AND (banka.a_kod = N'" & HL_Banka.T_Kod.Text.Replace("'", "''") & "')"

        End Select

        '---------------------------------------CEKSENET WHERE BOLUMU

        '**************************************** tahsil edilecek ceklerin yandali BANKA bilgileri alınıyor  *************************************

        KR = eyazdll4.SQL_TABLO(sorgu, "T1", False, False, False)
        ' KRS is a copy of KR, not a second run of the query. Every loop below indexes both
        ' tables with the same i, so they must hold the same rows in the same order.
        KRS = KR.Copy()

        '------------tum karttaki banka acılımlar aktarılıyor ve banka listesindeki bankalar okunuyor
        For i% = 0 To KR.Rows.Count - 1
            ' One extra query runs per card row, so N cards cost N+1 round trips.
            sorgu = ""
            sorgu += "SELECT     banka.a_kod AS Teminat_Banka_Kodu, banka.a_adi AS Teminat_Banka_Adi, banka.a_skod AS Teminat_Banka_HesKod, banka.a_sadi AS Teminat_Banka_HesAdi, "
            sorgu += "  bankakart.a_kod AS Teminat_Banka_Kart_Kodu, bankakart.a_adi AS Teminat_Banka_Kart_Adi, bankasube.a_kod AS Teminat_Banka_Sube_Kodu, "
            sorgu += "  bankasube.a_adi AS Teminat_Banka_Sube_Adi, bankasube.a_ilgili AS Teminat_Banka_Sube_Ilgili, bankasube.a_gsm AS Teminat_Banka_Sube_Gsm, "
            sorgu += "  bankasube.a_tel AS Teminat_Banka_Sube_Tel, bankasube.a_fax AS Teminat_Banka_Sube_Fax, bankasube.a_adres AS Teminat_Banka_Sube_Adres"
            sorgu &= " FROM " & KUL.tper & "csislem AS CSIslem INNER JOIN"
            sorgu &= "  " & KUL.tper & "csbmas AS CSBMas ON CSIslem.a_masid = CSBMas.a_id INNER JOIN"
            sorgu &= "  " & KUL.tfrm & "banka AS banka ON CSBMas.a_bid = banka.a_id LEFT OUTER JOIN"
            sorgu &= "  " & KUL.tfrm & "bankasube AS bankasube ON banka.a_subid = bankasube.a_id LEFT OUTER JOIN"
            sorgu &= "  " & KUL.tfrm & "bankakart AS bankakart ON banka.a_bnkid = bankakart.a_id"
            ' Operations are sorted newest id first, so row 0 of kart_banka holds the bank of the
            ' card's latest operation. Older operations are ignored.
            sorgu &= " WHERE (CSIslem.a_kartid = " & NULN(KR, i%, "Kart_id") & ")"
            sorgu += " ORDER BY CSIslem.a_id DESC"
            ' The "T" name and the three False flags are passed the same way as in the main query
            ' call.
            kart_banka = eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
            '----------------son banka bilgileri aktarılıyor
            KR.Rows(i%)("Teminat_Banka_Kodu") = NULA(kart_banka, 0, "Teminat_Banka_Kodu")
            KRS.Rows(i%)("Teminat_Banka_Kodu") = NULA(kart_banka, 0, "Teminat_Banka_Kodu")
            KR.Rows(i%)("Teminat_Banka_Adi") = NULA(kart_banka, 0, "Teminat_Banka_Adi")
            KRS.Rows(i%)("Teminat_Banka_Adi") = NULA(kart_banka, 0, "Teminat_Banka_Adi")
            KR.Rows(i%)("Teminat_Banka_HesKod") = NULA(kart_banka, 0, "Teminat_Banka_HesKod")
            KRS.Rows(i%)("Teminat_Banka_HesKod") = NULA(kart_banka, 0, "Teminat_Banka_HesKod")
            KR.Rows(i%)("Teminat_Banka_HesAdi") = NULA(kart_banka, 0, "Teminat_Banka_HesAdi")
            KRS.Rows(i%)("Teminat_Banka_HesAdi") = NULA(kart_banka, 0, "Teminat_Banka_HesAdi")
            KR.Rows(i%)("Teminat_Banka_Kart_Kodu") = NULA(kart_banka, 0, "Teminat_Banka_Kart_Kodu")
            KRS.Rows(i%)("Teminat_Banka_Kart_Kodu") = NULA(kart_banka, 0, "Teminat_Banka_Kart_Kodu")
            KR.Rows(i%)("Teminat_Banka_Kart_Adi") = NULA(kart_banka, 0, "Teminat_Banka_Kart_Adi")
            KRS.Rows(i%)("Teminat_Banka_Kart_Adi") = NULA(kart_banka, 0, "Teminat_Banka_Kart_Adi")
            KR.Rows(i%)("Teminat_Banka_Sube_Kodu") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Kodu")
            KRS.Rows(i%)("Teminat_Banka_Sube_Kodu") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Kodu")
            KR.Rows(i%)("Teminat_Banka_Sube_Adi") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Adi")
            KRS.Rows(i%)("Teminat_Banka_Sube_Adi") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Adi")
            KR.Rows(i%)("Teminat_Banka_Sube_Ilgili") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Ilgili")
            KRS.Rows(i%)("Teminat_Banka_Sube_Ilgili") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Ilgili")
            KR.Rows(i%)("Teminat_Banka_Sube_Gsm") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Gsm")
            KRS.Rows(i%)("Teminat_Banka_Sube_Gsm") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Gsm")
            KR.Rows(i%)("Teminat_Banka_Sube_Tel") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Tel")
            KRS.Rows(i%)("Teminat_Banka_Sube_Tel") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Tel")
            KR.Rows(i%)("Teminat_Banka_Sube_Fax") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Fax")
            KRS.Rows(i%)("Teminat_Banka_Sube_Fax") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Fax")
            KR.Rows(i%)("Teminat_Banka_Sube_Adres") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Adres")
            KRS.Rows(i%)("Teminat_Banka_Sube_Adres") = NULA(kart_banka, 0, "Teminat_Banka_Sube_Adres")
        Next i%


        Select Case Rapor_Adi
            Case "TeminatSenet", "TeminatÇek", "TahsilSenet", "TahsilÇek" 'Teminata Verilen Senetler

                ' A nonzero T_TId on the bank lookup means a bank has been chosen; with none
                ' chosen, all rows are kept.
                If Val(HL_Banka.T_TId) <> 0 Then
                    ' Rows whose latest deposit bank code differs from the chosen code are
                    ' collected for removal. Only rows matching the chosen bank survive.
                    BNK_Banka_muh = KR.Select("Teminat_Banka_Kodu <> '" & HL_Banka.T_Kod.Text.Replace("'", "''") & "'")
                    BNK_Banka_sub = KRS.Select("Teminat_Banka_Kodu <> '" & HL_Banka.T_Kod.Text.Replace("'", "''") & "'")
                    For i% = 0 To BNK_Banka_muh.Length - 1
                        KR.Rows.Remove(BNK_Banka_muh(i%))
                        ' Removal pairs element i of both arrays. This relies on the two Select
                        ' calls over identical data returning matching rows in the same order and
                        ' count.
                        KRS.Rows.Remove(BNK_Banka_sub(i%))
                    Next
                End If

            Case Else

        End Select

        '*************************************** ort vadelerin hesaplanmasi *************************************************************
        Dim ort_vade% = 0
        Dim ort_vade_tarih$ = ""
        ' VadeHesapla receives KR after the bank filter, so only the remaining rows feed the
        ' average. Whatever ort_vade and ort_vade_tarih hold after the call is what gets written
        ' below.
        VadeHesapla(KR, ort_vade, ort_vade_tarih)
        ' The same average goes into every row of both tables, so the report can print it from any
        ' row.
        For i% = 0 To KR.Rows.Count - 1
            KR.Rows(i%)("ort_vade") = ort_vade
            KR.Rows(i%)("ort_vade_tar") = ort_vade_tarih
            KRS.Rows(i%)("ort_vade") = ort_vade
            KRS.Rows(i%)("ort_vade_tar") = ort_vade_tarih
        Next

        '----------------------------------------rapor ekranini acmadan once parametreleri aktariyoruz
        Dim XF As New FR_Goster
        ' The viewer gets the report file chosen by Rapor_Adi and both tables. R_SQL is left empty
        ' because the data is passed in directly.
        XF.R_TUR = "DATA1"
        XF.R_DOSYA = R_Rapor
        XF.R_VERI = KR
        XF.R_VERI1 = KRS
        XF.R_SQL = ""
        ' Setting MdiParent opens the viewer inside the main window. Show is non-modal, so this
        ' method continues and returns while the report stays open.
        XF.MdiParent = genel.F_ANA
        XF.Show()

        ' Called only after the viewer form has been shown.
        FARE(Me, 0)

    End Sub

End Class
