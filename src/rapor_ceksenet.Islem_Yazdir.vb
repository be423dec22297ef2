' Builds one SQL query from the report form's filters, runs it twice into the tables T1 and T2,
' and opens a report viewer with both tables. The query text grows in a fixed order: the column
' list, then constant columns that echo the chosen filters, then the joins, then a WHERE clause.
' After the query runs, VadeHesapla works on T1 to give an average maturity and its date. Those
' two values are written into every row of both tables before FR_Goster is shown.
Partial Public Class rapor_ceksenet
    Inherits System.Windows.Forms.Form

    Private Sub Islem_Yazdir()

        ' Each of the three filter strings stays empty when nothing is picked, so joining it into
        ' the WHERE clause later adds nothing.
        Dim tam_sor, kart_durum_tur, kart_tur, islem_tur As String
        ' The New tables made here are replaced by the results of SQL_TABLO further down.
        Dim T1, T2 As New DataTable

        '- İşlem Türü Seçimi
        islem_tur = ""
        ' The returned ID text goes straight inside IN(...). If it returns "1,3", the fragment
        ' becomes " AND (csislem.a_isturid IN( 1,3))".
        islem_tur = CbMs_IslemTur.X_Secilenler("ID")
        If islem_tur <> "" Then
            islem_tur = " AND (csislem.a_isturid IN( " & islem_tur & "))"
        End If

        '- Kart Durum Türü
        kart_durum_tur = ""
        kart_durum_tur = CbMs_Durum.X_Secilenler("ID")
        If kart_durum_tur <> "" Then
            ' This tests the card's own a_durum, while Kart_Durum_Adi comes from csdurum, which is
            ' joined on the transaction's a_durum.
            kart_durum_tur = " AND (cskart.a_durum IN( " & kart_durum_tur & "))"
        End If

        '- Kart Grup
        kart_tur = ""
        kart_tur = CbMs_KartTur.X_Secilenler("ID")
        If kart_tur <> "" Then
            kart_tur = " AND (cskart.a_grpid IN( " & kart_tur & "))"
        End If

        ' The aliases given here are the column names that T1 and T2 carry into the report.
        tam_sor = "SELECT     cskart.a_id AS Kart_id, cskart.a_tur AS Kart_tur, cskart.a_grpid AS Kart_GrupId, cskart.a_vadetar AS Kart_VadeTarihi, cskart.a_tanzimtar AS Kart_TanTar, "
        tam_sor = tam_sor & " cskart.a_portno AS Kart_PortfoyNo, cskart.a_ilsube AS Kart_SubeIl, cskart.a_odyeri AS Kart_OdeYer, cskart.a_serino AS Kart_Serino, cskart.a_borclu AS Kart_Borclu, "
        tam_sor = tam_sor & " cskart.a_kefil1 AS Kart_Kefil1, cskart.a_kefil2 AS Kart_Kefil2, cskart.a_tutar AS Kart_Tutar, cskart.a_banka AS Kart_Banka, cskart.a_sube AS Kart_Sube, "
        tam_sor = tam_sor & " cskart.a_hesap AS Kart_Hesap, cskart.a_puladet AS Kart_Pul, cskart.a_bankaid AS Kart_BnkId, cskart.a_did AS Kart_DovId, cskart.a_dkur AS Kart_DovKur, "
        tam_sor = tam_sor & " cskart.a_dtut AS Kart_DovTut, cskart.a_vnosu AS Kart_VergiNosu, cskart.a_vdairesi AS Kart_VergiDairesi, cskart.a_tcnosu AS Kart_TCKimlik, "
        tam_sor = tam_sor & " cskart.a_iban AS Kart_Iban, cskart.a_durum AS Kart_Durum, cskart.a_cuser AS kart_cuser, cskart.a_cdate AS kart_cdate, cskart.a_cid AS Kart_Cari_Id, "
        tam_sor = tam_sor & " cskart.a_refid AS Kart_RefId, cskart.a_partah AS Kart_ParcaliOdeme, krtcari.a_kod AS Krt_Cari_Kodu, krtcari.a_adi AS Krt_Cari_Adi, "
        tam_sor = tam_sor & " krtcari.a_aadi AS Cari_Alternatif_Adi, krtcari.a_ilgili AS Cari_Ilgili, krtcari.a_unvan1 AS Cari_Unvan1, krtcari.a_unvan2 AS Cari_Unvan2, "
        tam_sor = tam_sor & " krtcari.a_fadres1 AS Cari_Adres1, krtcari.a_fadres2 AS Cari_Adres2, krtcari.a_fadres3 AS Cari_Adres3, krtcari.a_ftel AS Cari_Tel, krtcari.a_ffax AS Cari_Fax, "
        tam_sor = tam_sor & " krtcari.a_fgsm AS Cari_Gsm, krtcari.a_fsehir AS Cari_Sehir, krtcari.a_femail AS Cari_Eposta, krtcari.a_fweb AS Cari_Web, krtcari.a_fpkod AS Cari_Postakodu, "
        tam_sor = tam_sor & " krtcari.a_vd AS Cari_VergiDairesi, krtcari.a_vn AS Cari_VergiNosu, krtcari.a_htur AS Cari_Hes_Tur, krtcari.a_hgrp AS Cari_Hes_Grup, krtcari.a_risklim AS Cari_RiskLim,"
        tam_sor = tam_sor & " krtcari.a_ack AS Cari_Ack1, krtcari.a_barkod AS Cari_Barkod, krtcari.a_abakiye AS Cari_abakiye, krtcari.a_bbakiye AS Cari_bbakiye, krtcari.a_bakiye AS Cari_Bakiye, "
        tam_sor = tam_sor & " krtcari.a_bakiyetur AS Cari_BakTur, krtcari.a_ack2 AS Cari_Ack2, krtcari.a_grup1 AS Cari_Grup1, krtcari.a_grup2 AS Cari_Grup2, krtcari.a_grup3 AS Cari_Grup3, "
        tam_sor = tam_sor & " banka.a_kod AS Banka_Kodu, banka.a_adi AS Banka_Adi, banka.a_skod AS Banka_HesKod, banka.a_sadi AS Banka_HesAdi, bankakart.a_kod AS Banka_Kart_Kodu, "
        tam_sor = tam_sor & " bankakart.a_adi AS Banka_Kart_Adi, bankasube.a_kod AS Banka_Sube_Kodu, bankasube.a_adi AS Banka_Sube_Adi, bankasube.a_ilgili AS Banka_Sube_Ilgili, "
        tam_sor = tam_sor & " bankasube.a_gsm AS Banka_Sube_Gsm, bankasube.a_tel AS Banka_Sube_Tel, bankasube.a_fax AS Banka_Sube_Fax, bankasube.a_adres AS Banka_Sube_Adres, "
        ' These two group columns have no alias, so they keep their source names a_adi and a_cs.
        tam_sor = tam_sor & " cskrtgrp.a_adi, cskrtgrp.a_cs, csdurum.a_adi AS Kart_Durum_Adi, "

        '- İşlemler
        tam_sor = tam_sor & " csislem.a_id AS Islem_Id, csbmas.a_kod AS Islem_BrdKodu, csbmas.a_aciklama AS Islem_BrdAck, csbmas.a_tarih AS Islem_BrdTarih, Islem_Cari.a_kod AS Islem_Cari_Kodu, Islem_Cari.a_adi AS Islem_Cari_Adi, "
        ' The trailing comma joins this list to the constant columns that follow.
        tam_sor = tam_sor & " Islem_Banka.a_kod AS Islem_Banka_Kodu, Islem_Banka.a_adi AS Islem_Banka_Adi, csistur.a_adi AS Islem_Adi ,"

        ' These columns hold 0 and an empty string at first. They give the loops after VadeHesapla
        ' existing columns to overwrite in every row.
        tam_sor = tam_sor & " 0 as ort_vade, '' as ort_vade_tar "

        '- Firma
        tam_sor = tam_sor & " , N'" & eyaz.eyazdll4.KUL.FIRMA & " / " & eyaz.eyazdll4.KUL.FIRAD & "' As Filtre_Firma "

        '- Vade Aralığı
        If RadioButton1.Checked = True Then
            ' The filter columns show the raw text of the date boxes, while the WHERE clause
            ' compares TarihUk values. The displayed dates and the compared dates can therefore
            ' differ in format.
            tam_sor = tam_sor & " , N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' As Filtre_BasTar "
            tam_sor = tam_sor & " , N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' As Filtre_SonTar "

        Else
            tam_sor = tam_sor & " , N'" & TbTarih3.TextBox1.Text.Replace("'", "''") & "' As Filtre_BasTar "
            tam_sor = tam_sor & " , N'" & TbTarih4.TextBox1.Text.Replace("'", "''") & "' As Filtre_SonTar "

        End If

        '- Cari
        tam_sor = tam_sor & " , N'" & HL_Cari1.T_Kod.Text.Replace("'", "''") & "' As Filtre_Car1 "
        ' Quotes are doubled so the typed code stays inside its N'' literal. The AD lists below
        ' instead swap quotes for spaces.
        tam_sor = tam_sor & " , N'" & HL_Cari2.T_Kod.Text.Replace("'", "''") & "' As Filtre_Car2 "
        tam_sor = tam_sor & " , N'" & HL_Banka.T_Kod.Text.Replace("'", "''") & "' As Filtre_Banka "

        '- Bordro Türü
        tam_sor = tam_sor & " , N'" & CbMs_BrdTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_BrdTur "

        '- Kart Türü
        tam_sor = tam_sor & " , N'" & CbMs_KartTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Kart_tur "

        '- Kart Durumu
        tam_sor = tam_sor & " , N'" & CbMs_Durum.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Durum_tur "

        '- İşlem Türü
        tam_sor = tam_sor & " , N'" & CbMs_IslemTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Islem_tur "

        '- Tutar
        tam_sor = tam_sor & " , N'" & ComboBox3.Text.Replace("'", "''") & "' As Filtre_TutKosul "
        ' D_Deger is placed without quote doubling. The WHERE clause below uses the same value
        ' unquoted as a number.
        tam_sor = tam_sor & " , N'" & TN_Tutar.D_Deger() & "' As Filtre_TutDeger "

        tam_sor = tam_sor & " FROM         "

        '- Kart Grup Tablosunun Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tper & "cskrtgrp AS cskrtgrp INNER JOIN"
        '- kArtlar Tablosu Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tper & "cskart AS cskart ON cskrtgrp.a_id = cskart.a_grpid INNER JOIN"
        '- İşlemler Tablosu Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tper & "csislem AS csislem ON cskart.a_id = csislem.a_kartid INNER JOIN"
        '- İşlem Türleri Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tper & "csistur AS csistur ON csislem.a_isturid = csistur.a_id INNER JOIN"
        '- Kart Durumu Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tper & "csdurum AS csdurum ON csislem.a_durum = csdurum.a_id INNER JOIN"
        ' Every join up to here is INNER, so a transaction with no matching group, type, status or
        ' header row is dropped. The joins from here on are LEFT OUTER and keep the row with NULL
        ' columns.
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tper & "csbmas AS csbmas ON csislem.a_masid = csbmas.a_id LEFT OUTER JOIN"

        '- İŞLEM Banka Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tfrm & "banka AS Islem_Banka ON csbmas.a_bid = Islem_Banka.a_id LEFT OUTER JOIN"

        '- İşlem Cari Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tfrm & "cari AS Islem_Cari ON csbmas.a_cid = Islem_Cari.a_id LEFT OUTER JOIN"
        ' This join has no ON clause of its own. Its ON comes after the branch and bank-card joins
        ' that attach to it.
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tfrm & "banka AS banka LEFT OUTER JOIN"
        ' Card tables use the tper prefix, while cari and bank tables use the tfrm prefix.
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tfrm & "bankasube AS bankasube ON banka.a_subid = bankasube.a_id LEFT OUTER JOIN"
        ' The trailing "ON cskart.a_bankaid = banka.a_id" closes the nested join opened with
        ' banka. bankasube and bankakart attach to banka first, and the whole group then
        ' left-joins to the card, so a card with no bank still appears.
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tfrm & "bankakart AS bankakart ON banka.a_bnkid = bankakart.a_id ON cskart.a_bankaid = banka.a_id LEFT OUTER JOIN"

        '- Kart Cari Bağlanıyor
        tam_sor = tam_sor & " " & eyaz.eyazdll4.KUL.tfrm & "cari AS krtcari ON cskart.a_cid = krtcari.a_id"

        ' The date clause always comes first and needs no AND. Every later fragment can therefore
        ' start with AND.
        tam_sor = tam_sor & " WHERE "
        '- Tarih
        If RadioButton1.Checked = True Then
            ' RadioButton1 picks maturity-date filtering; otherwise the card's issue date is used.
            tam_sor = tam_sor & "  (cskart.a_vadetar Between N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')"
        Else
            tam_sor = tam_sor & "  (cskart.a_tanzimtar Between N'" & TbTarih3.TarihUk & "' AND N'" & TbTarih4.TarihUk & "')"
        End If
        '- Kart Durum Tür
        tam_sor = tam_sor & "  " & kart_durum_tur & " "

        '- Kart Türü
        tam_sor = tam_sor & "  " & kart_tur & " "

        '-İşlem Türü
        tam_sor = tam_sor & "  " & islem_tur & " "

        '- Bordro Türü
        If CbMs_BrdTur.X_Secilenler("ID") <> "" Then tam_sor = tam_sor & " AND (csbmas.a_tur IN( " & CbMs_BrdTur.X_Secilenler("ID") & "))"

        '- Tutar Kriteri 
        Select Case ComboBox3.Text
            ' Only "=", ">" and "<" add an amount condition. Any other ComboBox3 text leaves the
            ' amount unfiltered, although Filtre_TutKosul still echoes it.
            Case "="
                tam_sor = tam_sor & " AND (cskart.a_tutar = " & TN_Tutar.D_Deger() & " )"
            Case ">"
                tam_sor = tam_sor & " AND (cskart.a_tutar > " & TN_Tutar.D_Deger() & " )"
            Case "<"
                tam_sor = tam_sor & " AND (cskart.a_tutar < " & TN_Tutar.D_Deger() & " )"
        End Select

        '- Portföy No Kriteri
        If T_P1.Text <> "" And T_P2.Text <> "" Then
            ' The range applies only when both portfolio numbers are filled, and a single filled
            ' box adds no filter. The numbers compare as text, so "10" sorts before "9".
            tam_sor = tam_sor & " AND (cskart.a_portno Between N'" & T_P1.Text.Replace("'", "''") & "' AND N'" & T_P2.Text.Replace("'", "''") & "' )"
        End If

        '- Cari Kod Kriteri
        If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then
            ' The code range filters the card's own cari (krtcari), not the transaction cari shown
            ' as Islem_Cari.
            tam_sor = tam_sor & " AND (krtcari.a_kod Between N'" & HL_Cari1.T_Kod.Text.Replace("'", "''") & "' AND N'" & HL_Cari2.T_Kod.Text.Replace("'", "''") & "')"
        End If

        '- Banka
        If HL_Banka.T_Kod.Text <> "" Then
            ' This matches the card's bank through the banka alias, not Islem_Banka.
            tam_sor = tam_sor & " AND (banka.a_kod = N'" & HL_Banka.T_Kod.Text.Replace("'", "''") & "')"
        End If

        '- Şube
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            ' With branches chosen, rows with no branch are still kept. With none chosen, only
            ' rows whose header has no branch pass.
            tam_sor = tam_sor & " AND (csbmas.a_subeid IN( " & CbM_Sube.X_Secilenler("ID") & ") OR csbmas.a_subeid IS NULL )"
        Else
            tam_sor = tam_sor & " AND (csbmas.a_subeid IS NULL)"
        End If

        '- Banka Adı
        If Trim(TextBox1.Text) <> "" Then
            ' This is a prefix match: "XY" becomes LIKE 'XY%'.
            tam_sor = tam_sor & " AND (cskart.a_banka Like '" & Trim(TextBox1.Text).Replace("'", "''") & "%')"
        End If

        '- Tablolar Bağlanıyor
        T1 = eyaz.eyazdll4.SQL_TABLO(tam_sor, "T1", False, False, False)
        ' The same SQL runs a second time, so T1 and T2 are separate tables. Changing one does not
        ' change the other.
        T2 = eyaz.eyazdll4.SQL_TABLO(tam_sor, "T2", False, False, False)

        '- Ortalama Vade Hesaplama 
        Dim i As Integer = 0
        ' These start at 0 and an empty string. VadeHesapla receives them together with T1 only.
        Dim orta_vade As Integer = 0
        Dim orta_vade_tar As String = ""

        '- VeadeHesapla
        Call VadeHesapla(T1, orta_vade, orta_vade_tar)
        ' Every T1 row gets the same average, because one figure covers the whole result.
        For i = 0 To T1.Rows.Count - 1
            T1.Rows(i).Item("ort_vade") = orta_vade
            T1.Rows(i).Item("ort_vade_tar") = orta_vade_tar

        Next

        ' T2 is walked with its own row count, since the data may change between the two queries.
        For i = 0 To T2.Rows.Count - 1
            ' T2 gets the figures computed from T1, not from its own rows.
            T2.Rows(i).Item("ort_vade") = orta_vade
            T2.Rows(i).Item("ort_vade_tar") = orta_vade_tar
        Next


        ' The viewer receives both tables directly through R_VERI and R_VERI1, with R_SQL left
        ' empty, and uses the report file named in R_DOSYA.
        Dim fr1 As New FR_Goster
        fr1.R_TUR = "DATA1"
        fr1.R_DOSYA = "r_ceksenisl.frx"
        fr1.R_VERI = T1
        fr1.R_VERI1 = T2
        fr1.R_SQL = ""
        ' Setting MdiParent opens the viewer as a child of genel.F_ANA.
        fr1.MdiParent = genel.F_ANA
        fr1.Show()

        ' FARE is called with Me and 0 only after the viewer has been shown.
        eyaz.eyazdll4.FARE(Me, 0)
    End Sub

End Class
