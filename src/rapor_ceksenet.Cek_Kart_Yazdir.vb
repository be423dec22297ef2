' Builds and shows a printable list of cheque and promissory note cards for the form's report
' screen. The chosen report label picks a status code, a card group code and a report file. One
' SQL query is then built from those codes and from the form's filter controls. The query fills
' two tables, and an average due value computed from the first table is written into every row of
' both. Both tables and the report file go to a viewer window that opens inside the main MDI
' window.
Imports eyaz

Partial Public Class rapor_ceksenet
    Inherits System.Windows.Forms.Form

#Region "CEKSENET KARTLARINI YAZDIRMA İŞLEMLERİ"

    ''' <summary>
    ''' Rapor_Adi is compared with each label after it has been passed through Sozlukde_Bul with
    ''' L_LISAN. The first label that matches sets the codes, and any later labels are not checked.
    ''' </summary>
    Private Sub Cek_Kart_Yazdir(ByVal Rapor_Adi As String)
        Dim SORGU As String = ""
        ' s_tur1 ends up in the filter on cskart.a_durum, and s_tur2 ends up in the filter on
        ' cskart.a_grpid. Labels that have no statements of their own, separator lines included,
        ' leave both at 0 and leave s_tur3 empty.
        Dim s_tur1 As Long = 0
        Dim s_tur2 As Long = 0
        Dim s_tur3 As String = "" ' seçilen tür alanının bilgisinden bulunacak olan  şecilen ÇEK /Senet Listesini yazdırırken kullanılacak Fast Raport un bilgisi
        Dim TblBrdX As New System.Data.DataTable
        Dim TblBrdY As New System.Data.DataTable
        Dim SUBE_ID As String
        Select Case Rapor_Adi
            Case Is = Sozlukde_Bul("Çek/Senet Bordrolarını Yazdır", L_LISAN)

            Case Is = Sozlukde_Bul("Çek/Senet Kartlarını Yazdır", L_LISAN)

            Case Is = Sozlukde_Bul("Çek/Senet İşlemlerini Yazdır", L_LISAN)

            Case Is = Sozlukde_Bul("--------------------------------", L_LISAN)

            ' Uses the same status and group as "Ödenecek Çekler" and differs only in the report
            ' file.
            Case Is = Sozlukde_Bul("Banka Bazında Ödenecek Çekler", L_LISAN)
                s_tur1 = 2 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 3 ' Çeklerin kod numarası SQL de 
                s_tur3 = "r_cekbankaode.frx" ' kullanacağımız Fastraport Dosyamız
            Case Is = Sozlukde_Bul("---------ÇEKLER-----------------", L_LISAN)
            Case Is = Sozlukde_Bul("Ödenecek Çekler", L_LISAN)
                s_tur1 = 2 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 3 ' Çeklerin kod numarası SQL de 
                s_tur3 = "r_cekbanka.frx" ' kullanacağımız Fastraport Dosyamız
            Case Is = Sozlukde_Bul("Ödenmiş Çekler", L_LISAN)
                s_tur1 = 12 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 3 ' Çeklerin kod numarası SQL de 
                s_tur3 = "r_cekbanka.frx" ' kullanacağımız Fastraport Dosyamız
            ' Cheques in the portfolio and collected cheques use group 1 with the cari report.
            ' Payable and paid cheques use group 3 with the bank report.
            Case Is = Sozlukde_Bul("Pörtföyde Duran Çekler", L_LISAN)
                s_tur1 = 1 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 1 ' Çeklerin kod numarası SQL de  
                s_tur3 = "r_cekcari.frx" ' kullanacağımız Fastraport Dosyamız
            Case Is = Sozlukde_Bul("Tahsil Edilmiş Çekler", L_LISAN)
                s_tur1 = 7 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 1 ' Çeklerin kod numarası SQL de  
                s_tur3 = "r_cekcari.frx" ' kullanacağımız Fastraport Dosyamız
            Case Is = Sozlukde_Bul("Bankada Tahsil Edilen Çekler", L_LISAN)
            Case Is = Sozlukde_Bul("Bankada Karşılıksiz Çekler", L_LISAN)
            Case Is = Sozlukde_Bul("İade Edilen Çekler", L_LISAN)
            Case Is = Sozlukde_Bul("Karşılıksız Çekler", L_LISAN)
            Case Is = Sozlukde_Bul("Pörtföye İade Alınan Çeklerimiz", L_LISAN)
            Case Is = Sozlukde_Bul("---------SENETLER---------------", L_LISAN)
            Case Is = Sozlukde_Bul("Ödenecek Senetler", L_LISAN)
                s_tur1 = 3 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 4 ' Senetlerin kod numarası SQL de 
                s_tur3 = "r_senbanka.frx" ' kullanacağımız Fastraport Dosyamız
            ' Status 12 marks paid items for cheques and for notes alike. Only the group (4) and
            ' the report file tell them apart.
            Case Is = Sozlukde_Bul("Ödenmiş Senetler", L_LISAN)
                s_tur1 = 12 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 4 ' Senetlerin kod numarası SQL de 
                s_tur3 = "r_senbanka.frx" ' kullanacağımız Fastraport Dosyamız
            ' Notes follow the same pattern as cheques. Portfolio and collected notes use group 2,
            ' and payable and paid notes use group 4.
            Case Is = Sozlukde_Bul("Pörtföyde Duran Senetler", L_LISAN)
                s_tur1 = 1 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 2 ' Senetlerin kod numarası SQL de 
                s_tur3 = "r_sencari.frx" ' kullanacağımız Fastraport Dosyamız
            Case Is = Sozlukde_Bul("Tahsil Edilmiş Senetler", L_LISAN)
                s_tur1 = 7 ' Seçeceğimiz durumun kod numarasıdır
                s_tur2 = 2 ' Senetlerin kod numarası SQL de 
                s_tur3 = "r_sencari.frx" ' kullanacağımız Fastraport Dosyamız
            Case Is = Sozlukde_Bul("Bankada Tahsil Edilen Senetler", L_LISAN)
            Case Is = Sozlukde_Bul("Bankada Karşılıksiz Senetler", L_LISAN)
            Case Is = Sozlukde_Bul("İade Edilen Senetler", L_LISAN)
            Case Is = Sozlukde_Bul("Karşılıksız Senetler", L_LISAN)
            Case Is = Sozlukde_Bul("Pörtföye İade Alınan Senetlerimiz", L_LISAN)

        End Select

        ' SORGULARIMIZI OLUŞTURALIM

        SORGU = "SELECT sube.a_adi AS Sube,cskart.a_id AS Kart_id, cskart.a_tur AS Kart_tur, cskart.a_grpid AS Kart_GrupId, cskart.a_vadetar AS Kart_VadeTarihi, cskart.a_tanzimtar AS Kart_TanTar, "
        SORGU = SORGU & " cskart.a_portno AS Kart_PortfoyNo, cskart.a_ilsube AS Kart_SubeIl, cskart.a_odyeri AS Kart_OdeYer, cskart.a_serino AS Kart_Serino, cskart.a_borclu AS Kart_Borclu, "
        SORGU = SORGU & " cskart.a_kefil1 AS Kart_Kefil1, cskart.a_kefil2 AS Kart_Kefil2, cskart.a_tutar AS Kart_Tutar, cskart.a_banka AS Kart_Banka, cskart.a_sube AS Kart_Sube, "
        SORGU = SORGU & " cskart.a_hesap AS Kart_Hesap, cskart.a_puladet AS Kart_Pul, cskart.a_bankaid AS Kart_BnkId, cskart.a_did AS Kart_DovId, cskart.a_dkur AS Kart_DovKur, "
        SORGU = SORGU & " cskart.a_dtut AS Kart_DovTut, cskart.a_vnosu AS Kart_VergiNosu, cskart.a_vdairesi AS Kart_VergiDairesi, cskart.a_tcnosu AS Kart_TCKimlik, "
        SORGU = SORGU & " cskart.a_iban AS Kart_Iban, cskart.a_durum AS Kart_Durum, cskart.a_cuser AS kart_cuser, cskart.a_cdate AS kart_cdate, cskart.a_cid AS Kart_Cari_Id, "
        SORGU = SORGU & " cskart.a_refid AS Kart_RefId, cskart.a_partah AS Kart_ParcaliOdeme, krtcari.a_kod AS Krt_Cari_Kodu, krtcari.a_adi AS Krt_Cari_Adi, "
        SORGU = SORGU & " krtcari.a_aadi AS Cari_Alternatif_Adi, krtcari.a_ilgili AS Cari_Ilgili, krtcari.a_unvan1 AS Cari_Unvan1, "
        SORGU = SORGU & " krtcari.a_unvan2 AS Cari_Unvan2, krtcari.a_fadres1 AS Cari_Adres1, krtcari.a_fadres2 AS Cari_Adres2, krtcari.a_fadres3 AS Cari_Adres3, krtcari.a_ftel AS Cari_Tel, "
        SORGU = SORGU & " krtcari.a_ffax AS Cari_Fax, krtcari.a_fgsm AS Cari_Gsm, krtcari.a_fsehir AS Cari_Sehir, krtcari.a_femail AS Cari_Eposta, krtcari.a_fweb AS Cari_Web, "
        SORGU = SORGU & " krtcari.a_fpkod AS Cari_Postakodu, krtcari.a_vd AS Cari_VergiDairesi, krtcari.a_vn AS Cari_VergiNosu, krtcari.a_htur AS Cari_Hes_Tur, "
        SORGU = SORGU & " krtcari.a_hgrp AS Cari_Hes_Grup, krtcari.a_risklim AS Cari_RiskLim, krtcari.a_ack AS Cari_Ack1, krtcari.a_barkod AS Cari_Barkod, krtcari.a_abakiye AS Cari_abakiye, "
        SORGU = SORGU & " krtcari.a_bbakiye AS Cari_bbakiye, krtcari.a_bakiye AS Cari_Bakiye, krtcari.a_bakiyetur AS Cari_BakTur, krtcari.a_ack2 AS Cari_Ack2, krtcari.a_grup1 AS Cari_Grup1, "
        SORGU = SORGU & " krtcari.a_grup2 AS Cari_Grup2, krtcari.a_grup3 AS Cari_Grup3, banka.a_kod AS Banka_Kodu, banka.a_adi AS Banka_Adi, banka.a_skod AS Banka_HesKod, "
        SORGU = SORGU & " banka.a_sadi AS Banka_HesAdi, bankakart.a_kod AS Banka_Kart_Kodu, bankakart.a_adi AS Banka_Kart_Adi, bankasube.a_kod AS Banka_Sube_Kodu, "
        SORGU = SORGU & " bankasube.a_adi AS Banka_Sube_Adi, bankasube.a_ilgili AS Banka_Sube_Ilgili, bankasube.a_gsm AS Banka_Sube_Gsm, bankasube.a_tel AS Banka_Sube_Tel, "
        SORGU = SORGU & " bankasube.a_fax AS Banka_Sube_Fax, bankasube.a_adres AS Banka_Sube_Adres , cskrtgrp.a_adi, cskrtgrp.a_cs, csdurum.a_adi As Kart_Durum_Adi ,"
        ' These two columns are placeholders, so the report always has the fields. They are
        ' overwritten after loading, once the average has been computed.
        SORGU = SORGU & " 0 as ort_vade, '' as ort_vade_tar"

        ' From here on, every Filtre_ column is a constant repeated on each row. It carries the
        ' chosen label, the firm and the filter values so the report can print them in its header.
        SORGU = SORGU & " , N'" & SQL_Metin(Rapor_Adi) & "' As Filtre_Baslik "
        SORGU = SORGU & " , N'" & SQL_Metin(KUL.FIRMA & " / " & KUL.FIRAD) & "' As Filtre_Firma "

        ' The captions show the due-date pair (TbTarih1/2) or the issue-date pair (TbTarih3/4).
        ' This matches the date column chosen later in the WHERE clause.
        If RadioButton1.Checked Then
            SORGU = SORGU & " , N'" & SQL_Metin(TbTarih1.TextBox1.Text) & "' As Filtre_BasTar "
            SORGU = SORGU & " , N'" & SQL_Metin(TbTarih2.TextBox1.Text) & "' As Filtre_SonTar "
        Else
            SORGU = SORGU & " , N'" & SQL_Metin(TbTarih3.TextBox1.Text) & "' As Filtre_BasTar "
            SORGU = SORGU & " , N'" & SQL_Metin(TbTarih4.TextBox1.Text) & "' As Filtre_SonTar "
        End If

        SORGU = SORGU & " , N'" & SQL_Metin(HL_Cari1.T_Kod.Text) & "' As Filtre_Car1 "
        SORGU = SORGU & " , N'" & SQL_Metin(HL_Cari2.T_Kod.Text) & "' As Filtre_Car2 "
        SORGU = SORGU & " , N'" & SQL_Metin(HL_Banka.T_Kod.Text) & "' As Filtre_Banka "


        ' For these multi-select lists, apostrophes in the selected names are turned into spaces
        ' instead of being doubled with SQL_Metin.
        SORGU = SORGU & " , N'" & CbMs_BrdTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_BrdTur "
        SORGU = SORGU & " , N'" & CbMs_KartTur.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Kart_tur "
        SORGU = SORGU & " , N'" & CbMs_Durum.X_Secilenler("AD").Replace("'", " ") & "' As Filtre_Durum_tur "

        SORGU = SORGU & " , N'" & SQL_Metin(ComboBox3.Text) & "' As Filtre_TutKosul "
        SORGU = SORGU & " , N'" & TN_Tutar.D_Deger & "' As Filtre_TutDeger "

        SORGU = SORGU & " FROM         "
        SORGU = SORGU & " " & KUL.tper & "cskrtgrp AS cskrtgrp INNER JOIN"
        SORGU = SORGU & " " & KUL.tper & "cskart AS cskart ON cskrtgrp.a_id = cskart.a_grpid INNER JOIN"
        SORGU = SORGU & " " & KUL.tper & "csdurum AS csdurum ON cskart.a_durum = csdurum.a_id INNER JOIN"
        ' The subquery keeps only the csbdet row with the highest a_id for each card. Each card
        ' therefore appears once, tied to its latest bordro entry.
        SORGU = SORGU & " " & KUL.tper & "csbdet AS cdet ON cskart.a_id = cdet.a_kartid AND Cdet.a_id = "
        SORGU = SORGU & " (SELECT TOP 1 a_id FROM " & KUL.tper & "csbdet AS CSD where CSD.a_kartid = cskart.a_id order by a_id DESC) INNER JOIN"
        SORGU = SORGU & " " & KUL.tper & "csbmas AS cmas ON cdet.a_masid = cmas.a_id LEFT JOIN"
        ' Sube is a LEFT JOIN, so cards whose bordro has no branch survive the join. Whether they
        ' are kept is decided by the branch filter at the end.
        SORGU = SORGU & " " & KUL.tfrm & "sube AS sube ON cmas.a_subeid = sube.a_id LEFT OUTER JOIN"
        ' Banka, bankasube and bankakart form a nested join group. The ON clause linking the group
        ' to cskart (cskart.a_bankaid = banka.a_id) only comes after the two inner joins.
        SORGU = SORGU & " " & KUL.tfrm & "banka AS banka LEFT OUTER JOIN"
        SORGU = SORGU & " " & KUL.tfrm & "bankasube AS bankasube ON banka.a_subid = bankasube.a_id LEFT OUTER JOIN"
        SORGU = SORGU & " " & KUL.tfrm & "bankakart AS bankakart ON banka.a_bnkid = bankakart.a_id ON cskart.a_bankaid = banka.a_id LEFT OUTER JOIN"
        SORGU = SORGU & " " & KUL.tfrm & "cari AS krtcari ON cskart.a_cid = krtcari.a_id"
        SORGU = SORGU & " WHERE "

        ' RadioButton1 filters on the due date (a_vadetar); otherwise the filter is on the issue
        ' date (a_tanzimtar). The range uses TarihUk, not the displayed text used in the captions.
        If RadioButton1.Checked Then
            SORGU = SORGU & "  (cskart.a_vadetar Between N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "')"
        Else
            SORGU = SORGU & "  (cskart.a_tanzimtar Between N'" & TbTarih3.TarihUk & "' AND N'" & TbTarih4.TarihUk & "')"
        End If
        SORGU = SORGU & "   AND (cskart.a_durum IN(" & s_tur1 & "))"
        ' With the default codes this becomes a_durum IN(0) and a_grpid IN('0').
        SORGU = SORGU & "   AND (cskart.a_grpid IN('" & s_tur2 & "'))"

        ' Only "=", ">" and "<" add an amount condition. An empty box or any other text leaves the
        ' amount unfiltered.
        Select Case ComboBox3.Text
            Case Is = ""
            Case Is = "="
                SORGU = SORGU & " AND (cskart.a_tutar = " & TN_Tutar.D_Deger & " )"
            Case Is = ">"
                SORGU = SORGU & " AND (cskart.a_tutar > " & TN_Tutar.D_Deger & " )"
            Case Is = "<"
                SORGU = SORGU & " AND (cskart.a_tutar < " & TN_Tutar.D_Deger & " )"
        End Select
        ' The portfolio number range applies only when both ends are filled. If just one box has a
        ' value, no portfolio condition is added.
        If T_P1.Text <> "" And T_P2.Text <> "" Then
            SORGU = SORGU & " AND (cskart.a_portno Between N'" & SQL_Metin(T_P1.Text) & "' AND N'" & SQL_Metin(T_P2.Text) & "' )"
        End If

        ' The cari code range also needs both ends filled. HL_Cari1 alone does not filter.
        If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then
            SORGU = SORGU & " AND (krtcari.a_kod Between N'" & SQL_Metin(HL_Cari1.T_Kod.Text) & "' AND N'" & SQL_Metin(HL_Cari2.T_Kod.Text) & "')"
        End If

        If HL_Banka.T_Kod.Text <> "" Then
            SORGU = SORGU & " AND (banka.a_kod = N'" & SQL_Metin(HL_Banka.T_Kod.Text) & "')"
        End If

        ' This is a prefix match on the bank name text stored on the card: trimmed input "Zir"
        ' matches any a_banka that starts with "Zir".
        If Trim(TextBox1.Text) <> "" Then
            SORGU = SORGU & " AND (cskart.a_banka Like '" & SQL_Metin(Trim(TextBox1.Text)) & "%')"
        End If

        'Şube Filtresi 
        SUBE_ID = CbM_Sube.X_Secilenler("ID")
        ' When the selected branch IDs include 0, the filter uses the ID list and also lets
        ' through rows whose bordro has no branch. Otherwise it filters by branch name. Only an
        ' element equal to 0 counts, so a list such as "10" does not take this path.
        If ("," & SUBE_ID.Replace(" ", "").Replace("'", "") & ",").Contains(",0,") Then
            SORGU = SORGU & " AND (cmas.a_subeid IN(" & CbM_Sube.X_Secilenler("ID") & ") OR cmas.a_subeid  IS NULL )   "
        Else
            SORGU = SORGU & " AND sube.a_adi IN(" & CbM_Sube.X_Secilenler("Hiçbiri") & ") "
        End If

        ' The same query fills two separate tables, T1 and T2, both passed to the viewer. Each is
        ' walked with its own row count below, since the data may change between the two reads.
        TblBrdX = SQL_TABLO(SORGU, "T1", False, False, False)
        TblBrdY = SQL_TABLO(SORGU, "T2", False, False, False)

        ' Çek listesindeki ortalama vadeyi hesaplayalım 03.09.2019
        Dim Ort_Vade As Integer = 0
        Dim Ort_VadeTar As String = ""
        Dim i As Integer = 0
        ' The average is computed from TblBrdX only. The same two values are then written into
        ' every row of both tables, so the report shows one figure for the whole list.
        VadeHesapla(TblBrdX, Ort_Vade, Ort_VadeTar)
        For i = 0 To TblBrdX.Rows.Count - 1
            TblBrdX.Rows(i).Item("ort_vade") = Ort_Vade
            TblBrdX.Rows(i).Item("ort_vade_tar") = Ort_VadeTar
        Next
        ' TblBrdY is walked with its own row count, so a difference in row counts between the two
        ' loads cannot index past its end.
        For i = 0 To TblBrdY.Rows.Count - 1
            TblBrdY.Rows(i).Item("ort_vade") = Ort_Vade
            TblBrdY.Rows(i).Item("ort_vade_tar") = Ort_VadeTar
        Next
        ' R_TUR "DATA1" with an empty R_SQL hands the viewer the two prepared tables. The report
        ' file comes from s_tur3, which the label chose.
        Dim fr As New FR_Goster
        fr.R_TUR = "DATA1"
        fr.R_DOSYA = s_tur3
        fr.R_VERI = TblBrdX
        fr.R_VERI1 = TblBrdY
        fr.R_SQL = ""
        ' The viewer opens as a child of genel.F_ANA and is shown without blocking, so this method
        ' returns right after Show.
        fr.MdiParent = genel.F_ANA
        fr.Show()
        FARE(Me, 0)

    End Sub

    ' Metin değerlerini SQL sorgusuna güvenli şekilde eklemek için tırnakları çiftleyelim
    Private Function SQL_Metin(ByVal Deger As String) As String
        ' A Nothing argument is treated as an empty string. Each single quote is doubled so the
        ' value stays inside the N'...' literal: ab'c becomes ab''c.
        Return If(Deger, "").Replace("'", "''")
    End Function
#End Region
End Class
