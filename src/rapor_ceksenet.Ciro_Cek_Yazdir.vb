' Builds and opens a report of cards whose status id is 4, for either the "Senetler" or the
' "Çekler" group, filtered by the dates, codes, amount and text typed on the form. One long SELECT
' is assembled from control values and run through SQL_TABLO into ESK_TABLO, and YNI_TABLO is then
' cloned from it. The row loop runs one further query per card to find the account on that card's
' latest transaction and writes the result into the same row of both tables. Both tables go to an
' FR_Goster form with the .frx file picked by Tur, so the column aliases below must match what
' that file expects.
Imports Eyaz.eyazdll4

Partial Public Class rapor_ceksenet
    Inherits System.Windows.Forms.Form


#Region "//FORMDA OLUSTURULAN RAPORLAR"



    'Ciro'su cekilmis cek veya senetleri bastirir.
    Private Sub Ciro_Cek_Yazdir(Tur As String)

        ' TSQL holds the main query first and is then rebuilt from scratch for each per-card
        ' lookup inside the loop, so nothing from the main query carries over.
        Dim TSQL As String = ""             'SQL TEXT

        ' Say is a single row index shared by ESK_TABLO and YNI_TABLO, which only works because
        ' both tables hold the same rows in the same order.
        Dim Say As Integer = 0
        ' ESK_TABLO receives the main query result, YNI_TABLO its copy, and CR_TABLO is
        ' overwritten by each per-card lookup; the New instances made here are replaced by those
        ' assignments.
        Dim ESK_TABLO As New DataTable
        Dim YNI_TABLO As New DataTable
        Dim CR_TABLO As New DataTable

        'Kart durumunu belirle
        Dim KRT_DRMID As Long = 0

        'Kart grubunu belirle
        Dim KRT_GRPID As Long = 0

        'Rapor dosyasi
        Dim Rapor_Dosya As String = ""

        ' Only these two strings are handled; any other Tur keeps the zero ids and empty file name
        ' set above, so the query would filter on status 0 and group '0' and the report would get
        ' no file.
        Select Case Tur
            Case "Senetler"
                ' Both branches use the same status id; only the group id and the report file
                ' differ between them.
                KRT_DRMID = 4                   'Durumu CIRO Edilmis olan senetler
                KRT_GRPID = 2                   'Grubu SENETler olan kartlar
                Rapor_Dosya = "r_senciro2.frx"  'rapor dosyasi
            Case "Çekler"
                KRT_DRMID = 4                   'Durumu CIRO Edilmis olan cekler
                KRT_GRPID = 1                   'Grubu CEKler olan kartlar
                Rapor_Dosya = "r_cekciro2.frx"  'rapor dosyasi
        End Select

        'sorgunun baslangicini olustur
        TSQL = "SELECT  cskart.a_id AS Kart_id, cskart.a_tur AS Kart_tur, cskart.a_grpid AS Kart_GrupId, cskart.a_vadetar AS Kart_VadeTarihi, cskart.a_tanzimtar AS Kart_TanTar, "
        ' Every alias here is a field name that the report file reads, so renaming one breaks the
        ' report even though the query still runs.
        TSQL &= " cskart.a_portno AS Kart_PortfoyNo, cskart.a_ilsube AS Kart_SubeIl, cskart.a_odyeri AS Kart_OdeYer, cskart.a_serino AS Kart_Serino, cskart.a_borclu AS Kart_Borclu, "
        TSQL &= " cskart.a_kefil1 AS Kart_Kefil1, cskart.a_kefil2 AS Kart_Kefil2, cskart.a_tutar AS Kart_Tutar, cskart.a_banka AS Kart_Banka, cskart.a_sube AS Kart_Sube, "
        TSQL &= " cskart.a_hesap AS Kart_Hesap, cskart.a_puladet AS Kart_Pul, cskart.a_bankaid AS Kart_BnkId, cskart.a_did AS Kart_DovId, cskart.a_dkur AS Kart_DovKur, "
        TSQL &= " cskart.a_dtut AS Kart_DovTut, cskart.a_vnosu AS Kart_VergiNosu, cskart.a_vdairesi AS Kart_VergiDairesi, cskart.a_tcnosu AS Kart_TCKimlik, "
        TSQL &= " cskart.a_iban AS Kart_Iban, cskart.a_durum AS Kart_Durum, cskart.a_cuser AS kart_cuser, cskart.a_cdate AS kart_cdate, cskart.a_cid AS Kart_Cari_Id, "
        TSQL &= " cskart.a_refid AS Kart_RefId, cskart.a_partah AS Kart_ParcaliOdeme, krtcari.a_kod AS Krt_Cari_Kodu, krtcari.a_adi AS Krt_Cari_Adi, "
        TSQL &= " krtcari.a_aadi AS Cari_Alternatif_Adi, krtcari.a_ilgili AS Cari_Ilgili, krtcari.a_unvan1 AS Cari_Unvan1, "
        TSQL &= " krtcari.a_unvan2 AS Cari_Unvan2, krtcari.a_fadres1 AS Cari_Adres1, krtcari.a_fadres2 AS Cari_Adres2, krtcari.a_fadres3 AS Cari_Adres3, krtcari.a_ftel AS Cari_Tel, "
        TSQL &= " krtcari.a_ffax AS Cari_Fax, krtcari.a_fgsm AS Cari_Gsm, krtcari.a_fsehir AS Cari_Sehir, krtcari.a_femail AS Cari_Eposta, krtcari.a_fweb AS Cari_Web, "
        TSQL &= " krtcari.a_fpkod AS Cari_Postakodu, krtcari.a_vd AS Cari_VergiDairesi, krtcari.a_vn AS Cari_VergiNosu, krtcari.a_htur AS Cari_Hes_Tur, "
        TSQL &= " krtcari.a_hgrp AS Cari_Hes_Grup, krtcari.a_risklim AS Cari_RiskLim, krtcari.a_ack AS Cari_Ack1, krtcari.a_barkod AS Cari_Barkod, krtcari.a_abakiye AS Cari_abakiye, "
        TSQL &= " krtcari.a_bbakiye AS Cari_bbakiye, krtcari.a_bakiye AS Cari_Bakiye, krtcari.a_bakiyetur AS Cari_BakTur, krtcari.a_ack2 AS Cari_Ack2, krtcari.a_grup1 AS Cari_Grup1, "
        TSQL &= " krtcari.a_grup2 AS Cari_Grup2, krtcari.a_grup3 AS Cari_Grup3, banka.a_kod AS Banka_Kodu, banka.a_adi AS Banka_Adi, banka.a_skod AS Banka_HesKod, "
        TSQL &= " banka.a_sadi AS Banka_HesAdi, bankakart.a_kod AS Banka_Kart_Kodu, bankakart.a_adi AS Banka_Kart_Adi, bankasube.a_kod AS Banka_Sube_Kodu, "
        TSQL &= " bankasube.a_adi AS Banka_Sube_Adi, bankasube.a_ilgili AS Banka_Sube_Ilgili, bankasube.a_gsm AS Banka_Sube_Gsm, bankasube.a_tel AS Banka_Sube_Tel, "
        TSQL &= " bankasube.a_fax AS Banka_Sube_Fax, bankasube.a_adres AS Banka_Sube_Adres , cskrtgrp.a_adi, cskrtgrp.a_cs, csdurum.a_adi As Kart_Durum_Adi "

        'FILTRE
        '   BASLIK
        TSQL &= " , N'" & "Başkasına Ciro Edilmiş " & Tur & "' As Filtre_Baslik "
        ' These caption columns are constants, so every row carries the same text; the report can
        ' print the chosen filters from any row.
        TSQL &= " , N'" & KUL.FIRMA & " / " & KUL.FIRAD & "' As Filtre_Firma "

        '   TARIHLER
        If RadioButton1.Checked Then
            ' The caption takes the raw text box text, while the WHERE clause further down uses
            ' TarihUk from the same controls; doubling each apostrophe keeps a typed quote inside
            ' the N'...' literal.
            TSQL &= " , N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' As Filtre_BasTar "
            TSQL &= " , N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' As Filtre_SonTar "
        Else
            ' RadioButton1 chooses which date pair is shown here and, in the WHERE clause, whether
            ' a_vadetar or a_tanzimtar is filtered, so the caption and the filter always follow
            ' the same pair.
            TSQL &= " , N'" & TbTarih3.TextBox1.Text.Replace("'", "''") & "' As Filtre_BasTar "
            TSQL &= " , N'" & TbTarih4.TextBox1.Text.Replace("'", "''") & "' As Filtre_SonTar "
        End If

        '   CARILER
        TSQL &= " , N'" & HL_Cari1.T_Kod.Text.Replace("'", "''") & "' As Filtre_Car1 "
        ' An empty code still produces an empty caption column; the WHERE clause filters on the
        ' account range only when both codes are filled.
        TSQL &= " , N'" & HL_Cari2.T_Kod.Text.Replace("'", "''") & "' As Filtre_Car2 "

        '   BANKALAR
        TSQL &= " , N'" & HL_Banka.T_Kod.Text.Replace("'", "''") & "' As Filtre_Banka "

        '   BORDRO TURLERI
        TSQL &= " , N'" & CbMs_BrdTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_BrdTur "

        '   KART TURLERI
        TSQL &= " , N'" & CbMs_KartTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Kart_tur "

        '   KART DURUMLARI
        TSQL &= " , N'" & CbMs_Durum.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Durum_tur "

        '   TUTAR
        TSQL &= " , N'" & ComboBox3.Text.Replace("'", "''") & "' As Filtre_TutKosul "
        ' D_Deger is echoed as text here; the same value is also used unquoted in the amount
        ' condition further down.
        TSQL &= " , N'" & TN_Tutar.D_Deger & "' As Filtre_TutDeger "

        ' These empty and zero placeholder columns must exist in ESK_TABLO, and so in its copy,
        ' because the loop assigns to them by name, and a DataRow indexer throws for a column it
        ' does not have.
        TSQL &= " , N'' AS Ciro_Cari_Kodu, "
        TSQL &= "   N'' AS Ciro_Cari_Adi, "
        TSQL &= "   N'' AS Ciro_Cari_Alternatif_Adi, "
        TSQL &= "   N'' AS Ciro_Cari_Ilgili, "
        TSQL &= "   N'' AS Ciro_Cari_Unvan1, "
        TSQL &= "   N'' AS Ciro_Cari_Unvan2, "
        TSQL &= "   N'' AS Ciro_Cari_Adres1, "
        TSQL &= "   N'' AS Ciro_Cari_Adres2, "
        TSQL &= "   N'' AS Ciro_Cari_Adres3, "
        TSQL &= "   N'' AS Ciro_Cari_Tel, "
        TSQL &= "   N'' AS Ciro_Cari_Fax, "
        TSQL &= "   N'' AS Ciro_Cari_Gsm, "
        TSQL &= "   N'' AS Ciro_Cari_Sehir, "
        TSQL &= "   N'' AS Ciro_Cari_Eposta, "
        TSQL &= "   N'' AS Ciro_Cari_Web, "
        TSQL &= "   N'' AS Ciro_Cari_Postakodu, "
        TSQL &= "   N'' AS Ciro_Cari_VergiDairesi,"
        TSQL &= "   N'' AS Ciro_Cari_VergiNosu,"
        TSQL &= "   N'' AS Ciro_Cari_Hes_Tur, "
        TSQL &= "   N'' AS Ciro_Cari_Hes_Grup, "
        ' The risk limit and the three balance columns start as 0.0 instead of N'' because the
        ' loop fills them from NULD rather than NULA.
        TSQL &= "   0.0 AS Ciro_Cari_RiskLim, "
        TSQL &= "   N'' AS Ciro_Cari_Ack1, "
        TSQL &= "   N'' AS Ciro_Cari_Barkod, "
        TSQL &= "   0.0 AS Ciro_Cari_abakiye, "
        TSQL &= "   0.0 AS Ciro_Cari_bbakiye, "
        TSQL &= "   0.0 AS Ciro_Cari_Bakiye, "
        TSQL &= "   N'' AS Ciro_Cari_BakTur, "
        TSQL &= "   N'' AS Ciro_Cari_Ack2, "
        TSQL &= "   N'' AS Ciro_Cari_Grup1, "
        TSQL &= "   N'' AS Ciro_Cari_Grup2, "
        TSQL &= "   N'' AS Ciro_Cari_Grup3 ,"
        ' ort_vade and ort_vade_tar are placeholders as well, filled after VadeHesapla with one
        ' value shared by every row.
        TSQL &= "   0 as ort_vade,"
        TSQL &= "   '' as ort_vade_tar"

        'GENEL FROM KISMI
        TSQL &= " FROM         "
        ' The group, card and status tables take the KUL.tper prefix, while the bank and account
        ' tables below take KUL.tfrm.
        TSQL &= " " & KUL.tper & "cskrtgrp AS cskrtgrp INNER JOIN"
        TSQL &= " " & KUL.tper & "cskart AS cskart ON cskrtgrp.a_id = cskart.a_grpid INNER JOIN"
        ' Because group and status are inner joins, a card with no matching group or status row
        ' drops out of the report; the left joins keep cards that have no bank or account.
        TSQL &= " " & KUL.tper & "csdurum AS csdurum ON cskart.a_durum = csdurum.a_id LEFT OUTER JOIN"
        TSQL &= " " & KUL.tfrm & "banka AS banka LEFT OUTER JOIN"
        TSQL &= " " & KUL.tfrm & "bankasube AS bankasube ON banka.a_subid = bankasube.a_id LEFT OUTER JOIN"
        ' The trailing ON on this line closes the nested join: banka is first joined to bankasube
        ' and bankakart, and that whole block is then left-joined to cskart through a_bankaid.
        TSQL &= " " & KUL.tfrm & "bankakart AS bankakart ON banka.a_bnkid = bankakart.a_id ON cskart.a_bankaid = banka.a_id LEFT OUTER JOIN"
        TSQL &= " " & KUL.tfrm & "cari AS krtcari ON cskart.a_cid = krtcari.a_id"

        'SQL – GENEL WHERE KISMI
        TSQL &= " WHERE "

        'FILTRELER
        ' TARIHLER
        If RadioButton1.Checked Then
            ' VADe TARIHI ARALIGI
            TSQL &= "  (cskart.a_vadetar Between N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')"
        Else
            ' TANZIM TARIHI ARALIGI
            TSQL &= "  (cskart.a_tanzimtar Between N'" & TbTarih3.TarihUk & "' AND N'" & TbTarih4.TarihUk & "')"
        End If

        ' SADECE BELIRLENEN DURUMDA OLAN KARTLAR ICIN FİLTRE
        ' KART Durumu, Kartlar tablosundaki Kartin a_durum alani ile ilgili oldugu icin baska bir tabloya bakilmadan da bulunabilir.
        TSQL &= "   AND (cskart.a_durum IN(" & KRT_DRMID & "))"

        ' SADECE BELIRLENEN KART GRUBU ICIN FİLTRE
        ' KART Grubu, Kartlar tablosundaki Kartin a_grpid alani ile ilgili oldugu icin baska bir tabloya bakilmadan da bulunabilir.
        TSQL &= "   AND (cskart.a_grpid IN('" & KRT_GRPID & "'))"

        ' An empty operator, or any text other than these three, adds no amount condition. For
        ' example, ">" with a D_Deger of 1500 appends " AND (cskart.a_tutar > 1500 )".
        Select Case ComboBox3.Text
            Case "" : 'Hersey secilmis
            Case "=" : 'Esit
                TSQL &= " AND (cskart.a_tutar = " & TN_Tutar.D_Deger & " )"
            Case ">" : 'Buyuk
                TSQL &= " AND (cskart.a_tutar > " & TN_Tutar.D_Deger & " )"
            Case "<" : 'Kucuk
                TSQL &= " AND (cskart.a_tutar < " & TN_Tutar.D_Deger & " )"
        End Select

        ' PORTFOY NO ARALIGI
        If T_P1.Text <> "" And T_P2.Text <> "" Then
            ' The portfolio range applies only when both ends are filled; if either box is empty,
            ' no portfolio condition is added.
            TSQL &= " AND (cskart.a_portno Between N'" & T_P1.Text.Replace("'", "''") & "' AND N'" & T_P2.Text.Replace("'", "''") & "' )"
        End If

        ' CARI ARALIGI
        If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then
            ' Account codes are compared as an inclusive BETWEEN on krtcari.a_kod, and only when
            ' both codes are given.
            TSQL &= " AND (krtcari.a_kod Between N'" & HL_Cari1.T_Kod.Text.Replace("'", "''") & "' AND N'" & HL_Cari2.T_Kod.Text.Replace("'", "''") & "')"
        End If

        ' BANKA FİLT.
        If HL_Banka.T_Kod.Text <> "" Then
            ' The bank filter is an exact match on the bank code through the left-joined banka
            ' row, so cards without a bank fall out whenever this filter is set.
            TSQL &= " AND (banka.a_kod = N'" & HL_Banka.T_Kod.Text.Replace("'", "''") & "')"
        End If

        ' Cek Senet Firma
        If Trim(TextBox1.Text) <> "" Then
            ' The trimmed text is matched as a prefix of cskart.a_banka. For example, "AB" keeps
            ' cards whose a_banka starts with "AB".
            TSQL &= " AND (cskart.a_banka Like '" & Trim(TextBox1.Text).Replace("'", "''") & "%')"
        End If


        'SQL coment satırını çalıştır
        ESK_TABLO = SQL_TABLO(TSQL, "T1", False, False, False)
        ' The report gets two tables. The loop writes into YNI_TABLO using ESK_TABLO's row
        ' positions, so YNI_TABLO is a copy of ESK_TABLO rather than a second run of the query.
        YNI_TABLO = ESK_TABLO.Copy() 'New1


        '-------------------------Vade Hesapla--------------------

        Dim Ort_vade As Integer = 0
        ' Assigning the integer 0 to a String gives "0"; this is the value ort_vade_tar keeps if
        ' VadeHesapla does not change it.
        Dim Ort_vade_tar As String = 0

        ' VadeHesapla gets ESK_TABLO before the loop fills any endorsing account fields; whatever
        ' the two variables hold after this call is what the loop writes into every row.
        VadeHesapla(ESK_TABLO, Ort_vade, Ort_vade_tar)


        '---------------------------------------------------------------------------

        'Yeni tablonun satir sayisini alalim
        With ESK_TABLO
            ' The loop sends one query per card, so the run time grows with the number of rows the
            ' main query returned.
            For Say = 0 To ESK_TABLO.Rows.Count - 1 'EsTAB i satirlari dolandikca bunun icin gerekli cari bilgilerini EsTAB a yazdiralim
                '/********************  KART ICIN CIROYU YAPAN CARİ BİLGİLERİ AL
                '       EN SON KART HAREKETİ VE O ISLEMDEKI MASANIN CARISI CIRO YAPAN CARIDIR.
                '       BU YÜZDEN EN SON ISLEMDEKI MASA CARISI ALINIR.

                TSQL = ""
                ' TOP (1) together with ORDER BY islem.a_id DESC selects the transaction with the
                ' highest id. For example, if a card has transactions 10, 25 and 31, the account
                ' comes from the master record of transaction 31.
                TSQL = "SELECT  TOP (1) cari.a_kod AS Ciro_Cari_Kodu, cari.a_adi AS Ciro_Cari_Adi, cari.a_aadi AS Ciro_Cari_Alternatif_Adi, "
                TSQL &= " cari.a_ilgili AS Ciro_Cari_Ilgili, cari.a_unvan1 AS Ciro_Cari_Unvan1, "
                TSQL &= " cari.a_unvan2 AS Ciro_Cari_Unvan2, cari.a_fadres1 AS Ciro_Cari_Adres1, cari.a_fadres2 AS Ciro_Cari_Adres2, cari.a_fadres3 AS Ciro_Cari_Adres3, "
                TSQL &= " cari.a_ftel AS Ciro_Cari_Tel, "
                TSQL &= " cari.a_ffax AS Ciro_Cari_Fax, cari.a_fgsm AS Ciro_Cari_Gsm, cari.a_fsehir AS Ciro_Cari_Sehir, cari.a_femail AS Ciro_Cari_Eposta, cari.a_fweb AS Ciro_Cari_Web, "
                TSQL &= " cari.a_fpkod AS Ciro_Cari_Postakodu, cari.a_vd AS Ciro_Cari_VergiDairesi, cari.a_vn AS Ciro_Cari_VergiNosu, cari.a_htur AS Ciro_Cari_Hes_Tur, cari.a_hgrp AS Ciro_Cari_Hes_Grup, "
                TSQL &= " cari.a_risklim AS Ciro_Cari_RiskLim, cari.a_ack AS Ciro_Cari_Ack1, cari.a_barkod AS Ciro_Cari_Barkod, cari.a_abakiye AS Ciro_Cari_abakiye, cari.a_bbakiye AS Ciro_Cari_bbakiye, "
                TSQL &= " cari.a_bakiye AS Ciro_Cari_Bakiye, cari.a_bakiyetur AS Ciro_Cari_BakTur, cari.a_ack2 AS Ciro_Cari_Ack2, cari.a_grup1 AS Ciro_Cari_Grup1, cari.a_grup2 AS Ciro_Cari_Grup2, "
                TSQL &= " cari.a_grup3 AS Ciro_Cari_Grup3"
                ' Each transaction reaches its account through its master record: csislem.a_masid
                ' leads to csbmas, and csbmas.a_cid leads to cari.
                TSQL &= " FROM  " & KUL.tper & "csislem AS islem INNER JOIN"
                TSQL &= " " & KUL.tper & "csbmas AS csmas ON islem.a_masid = csmas.a_id INNER JOIN"
                TSQL &= " " & KUL.tfrm & "cari AS cari ON csmas.a_cid = cari.a_id"
                ' The card id is read from the current row with NULN and inserted unquoted as a
                ' number.
                TSQL &= "  WHERE(islem.a_kartid = " & NULN(ESK_TABLO, Say, "Kart_id") & ")"

                ' Bordrolar tablosu icindeki cikilan bordrolardan kartina ulasmak icin kartin id sini kullaniyoruz.
                TSQL &= "  ORDER BY islem.a_id DESC"
                ' If the card has no transaction, or the chain through the master record finds no
                ' account, CR_TABLO is empty, and the values written below are whatever NULA and
                ' NULD return for a missing row 0.
                CR_TABLO = SQL_TABLO(TSQL, "T", False, False, False)

                ' Each field is written to the same row index in both tables so that the two data
                ' sources given to the report stay identical.
                ESK_TABLO.Rows(Say)("Ciro_Cari_Kodu") = NULA(CR_TABLO, 0, "Ciro_Cari_Kodu")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Kodu") = NULA(CR_TABLO, 0, "Ciro_Cari_Kodu")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Adi") = NULA(CR_TABLO, 0, "Ciro_Cari_Adi")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Adi") = NULA(CR_TABLO, 0, "Ciro_Cari_Adi")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Alternatif_Adi") = NULA(CR_TABLO, 0, "Ciro_Cari_Alternatif_Adi")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Alternatif_Adi") = NULA(CR_TABLO, 0, "Ciro_Cari_Alternatif_Adi")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Ilgili") = NULA(CR_TABLO, 0, "Ciro_Cari_Ilgili")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Ilgili") = NULA(CR_TABLO, 0, "Ciro_Cari_Ilgili")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Unvan1") = NULA(CR_TABLO, 0, "Ciro_Cari_Unvan1")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Unvan1") = NULA(CR_TABLO, 0, "Ciro_Cari_Unvan1")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Unvan2") = NULA(CR_TABLO, 0, "Ciro_Cari_Unvan2")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Unvan2") = NULA(CR_TABLO, 0, "Ciro_Cari_Unvan2")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Adres1") = NULA(CR_TABLO, 0, "Ciro_Cari_Adres1")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Adres1") = NULA(CR_TABLO, 0, "Ciro_Cari_Adres1")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Adres2") = NULA(CR_TABLO, 0, "Ciro_Cari_Adres2")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Adres2") = NULA(CR_TABLO, 0, "Ciro_Cari_Adres2")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Adres3") = NULA(CR_TABLO, 0, "Ciro_Cari_Adres3")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Adres3") = NULA(CR_TABLO, 0, "Ciro_Cari_Adres3")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Tel") = NULA(CR_TABLO, 0, "Ciro_Cari_Tel")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Tel") = NULA(CR_TABLO, 0, "Ciro_Cari_Tel")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Fax") = NULA(CR_TABLO, 0, "Ciro_Cari_Fax")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Fax") = NULA(CR_TABLO, 0, "Ciro_Cari_Fax")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Gsm") = NULA(CR_TABLO, 0, "Ciro_Cari_Gsm")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Gsm") = NULA(CR_TABLO, 0, "Ciro_Cari_Gsm")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Sehir") = NULA(CR_TABLO, 0, "Ciro_Cari_Sehir")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Sehir") = NULA(CR_TABLO, 0, "Ciro_Cari_Sehir")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Eposta") = NULA(CR_TABLO, 0, "Ciro_Cari_Eposta")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Eposta") = NULA(CR_TABLO, 0, "Ciro_Cari_Eposta")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Web") = NULA(CR_TABLO, 0, "Ciro_Cari_Web")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Web") = NULA(CR_TABLO, 0, "Ciro_Cari_Web")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Postakodu") = NULA(CR_TABLO, 0, "Ciro_Cari_Postakodu")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Postakodu") = NULA(CR_TABLO, 0, "Ciro_Cari_Postakodu")

                ESK_TABLO.Rows(Say)("Ciro_Cari_VergiDairesi") = NULA(CR_TABLO, 0, "Ciro_Cari_VergiDairesi")
                YNI_TABLO.Rows(Say)("Ciro_Cari_VergiDairesi") = NULA(CR_TABLO, 0, "Ciro_Cari_VergiDairesi")

                ESK_TABLO.Rows(Say)("Ciro_Cari_VergiNosu") = NULA(CR_TABLO, 0, "Ciro_Cari_VergiNosu")
                YNI_TABLO.Rows(Say)("Ciro_Cari_VergiNosu") = NULA(CR_TABLO, 0, "Ciro_Cari_VergiNosu")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Hes_Tur") = NULA(CR_TABLO, 0, "Ciro_Cari_Hes_Tur")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Hes_Tur") = NULA(CR_TABLO, 0, "Ciro_Cari_Hes_Tur")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Hes_Grup") = NULA(CR_TABLO, 0, "Ciro_Cari_Hes_Grup")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Hes_Grup") = NULA(CR_TABLO, 0, "Ciro_Cari_Hes_Grup")

                ' The risk limit is numeric, so it goes through NULD like the three balance
                ' columns, while the text fields use NULA.
                ESK_TABLO.Rows(Say)("Ciro_Cari_RiskLim") = NULD(CR_TABLO, 0, "Ciro_Cari_RiskLim")
                YNI_TABLO.Rows(Say)("Ciro_Cari_RiskLim") = NULD(CR_TABLO, 0, "Ciro_Cari_RiskLim")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Ack1") = NULA(CR_TABLO, 0, "Ciro_Cari_Ack1")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Ack1") = NULA(CR_TABLO, 0, "Ciro_Cari_Ack1")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Barkod") = NULA(CR_TABLO, 0, "Ciro_Cari_Barkod")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Barkod") = NULA(CR_TABLO, 0, "Ciro_Cari_Barkod")

                ESK_TABLO.Rows(Say)("Ciro_Cari_BakTur") = NULA(CR_TABLO, 0, "Ciro_Cari_BakTur")
                YNI_TABLO.Rows(Say)("Ciro_Cari_BakTur") = NULA(CR_TABLO, 0, "Ciro_Cari_BakTur")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Ack2") = NULA(CR_TABLO, 0, "Ciro_Cari_Ack2")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Ack2") = NULA(CR_TABLO, 0, "Ciro_Cari_Ack2")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Grup1") = NULA(CR_TABLO, 0, "Ciro_Cari_Grup1")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Grup1") = NULA(CR_TABLO, 0, "Ciro_Cari_Grup1")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Grup2") = NULA(CR_TABLO, 0, "Ciro_Cari_Grup2")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Grup2") = NULA(CR_TABLO, 0, "Ciro_Cari_Grup2")

                ESK_TABLO.Rows(Say)("Ciro_Cari_Grup3") = NULA(CR_TABLO, 0, "Ciro_Cari_Grup3")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Grup3") = NULA(CR_TABLO, 0, "Ciro_Cari_Grup3")

                ESK_TABLO.Rows(Say)("Ciro_Cari_abakiye") = NULD(CR_TABLO, 0, "Ciro_Cari_abakiye")
                YNI_TABLO.Rows(Say)("Ciro_Cari_abakiye") = NULD(CR_TABLO, 0, "Ciro_Cari_abakiye")

                ESK_TABLO.Rows(Say)("Ciro_Cari_bbakiye") = NULD(CR_TABLO, 0, "Ciro_Cari_bbakiye")
                YNI_TABLO.Rows(Say)("Ciro_Cari_bbakiye") = NULD(CR_TABLO, 0, "Ciro_Cari_bbakiye")


                ESK_TABLO.Rows(Say)("Ciro_Cari_Bakiye") = NULD(CR_TABLO, 0, "Ciro_Cari_Bakiye")
                YNI_TABLO.Rows(Say)("Ciro_Cari_Bakiye") = NULD(CR_TABLO, 0, "Ciro_Cari_Bakiye")


                ' Every row gets the same average values, taken from the single VadeHesapla call
                ' before the loop.
                ESK_TABLO.Rows(Say)("ort_vade") = Ort_vade
                ESK_TABLO.Rows(Say)("ort_vade_tar") = Ort_vade_tar

                YNI_TABLO.Rows(Say)("ort_vade") = Ort_vade
                YNI_TABLO.Rows(Say)("ort_vade_tar") = Ort_vade_tar

            Next
        End With
        'Raporu goster
        Dim RPR_SNC As New FR_Goster
        'Raporu secildigi tabloya oturt
        RPR_SNC.R_TUR = "DATA1" 'datasource type yani hangi verileri olustur
        ' The report file was chosen by Tur at the top; it is empty when Tur matched neither case.
        RPR_SNC.R_DOSYA = Rapor_Dosya 'filename
        RPR_SNC.R_VERI = ESK_TABLO    'dataset
        ' The report receives two tables with the same rows, as R_VERI and R_VERI1.
        RPR_SNC.R_VERI1 = YNI_TABLO    'dataset
        ' R_SQL stays empty because the data is supplied ready-made in the two tables.
        RPR_SNC.R_SQL = ""
        RPR_SNC.MdiParent = genel.F_ANA
        ' Show opens the report as a non-modal MDI child, so this method continues straight on
        ' without waiting for the report to close.
        RPR_SNC.Show()
        ' FARE is called with the form and 0 as the last step, after the report form is already
        ' open.
        FARE(Me, 0)
    End Sub

#End Region


End Class
