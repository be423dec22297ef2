' Builds a catalogue of the program's visible texts in database tables and numbers each distinct
' text once. The single routine first rebuilds L_ANALIZ and fills it with one row per form, per
' named control (through obje_yukle) and per main menu item, then copies those rows into L_LISAN.
' Each distinct caption not yet in L_SOZLUK is inserted with the next a_code after the current
' maximum, and that code is written back into a_id on the matching L_LISAN rows. Source files
' listed in VB.TXT files are then scanned for Sozlukde_Bul literals, and lines containing SORU(,
' MKUTU( or MessageBox( are saved to C:\VB1.TXT and C:\VB2.TXT and mined for quoted strings, each
' added to L_SOZLUK the same way. The steps depend on this order: L_LISAN must be filled before
' captions are numbered, and the text files must be written before they are read back.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz
Imports eyaz.eyazdll4
Imports System.IO
Imports DevExpress.XtraNavBar
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraCharts
Imports GALBEREX.genel

Partial Public Class Ana
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and returns nothing; its results are the rows left in L_ANALIZ, L_LISAN
    ''' and L_SOZLUK and the two text files on C:\. Nothing here catches exceptions, so any database
    ''' or file exception that reaches this routine ends it at that point, before FARE(Me, 0) and
    ''' the closing message.
    ''' </summary>
    Sub x_Lisan_Cevrimi()
        Dim sSQL As String = ""


        '-------------------------------------L_ANALIZ Isariyor-------------------------------
        sSQL = "DROP TABLE L_ANALIZ "
        ' Dropping first lets the CREATE below run on every pass, so the columns and key always
        ' match the definition that follows.
        SQL_KOS(sSQL, False)

        ' The clustered key spans project, form, object type, object name and field, so each
        ' combination can be stored only once; a second INSERT with the same five values is
        ' rejected by SQL Server.
        sSQL = "CREATE TABLE [dbo].[L_ANALIZ]("
        sSQL = sSQL & " [a_proje]     [nvarchar](10) " & XL_SQL_DIL & " NOT NULL,"
        sSQL = sSQL & " [a_formadi]   [nvarchar](50) " & XL_SQL_DIL & " NOT NULL,"
        sSQL = sSQL & " [a_nesnetur]  [nvarchar](100) " & XL_SQL_DIL & " NOT NULL,"
        sSQL = sSQL & " [a_nesneadi]  [nvarchar](100) " & XL_SQL_DIL & " NOT NULL,"
        sSQL = sSQL & " [a_alanadi]   [nvarchar](50) " & XL_SQL_DIL & " NOT NULL,"
        ' Only a_nesnetext, a_fontadi and a_id may be NULL; the five key columns are NOT NULL, so
        ' every INSERT below must supply them.
        sSQL = sSQL & " [a_nesnetext] [nvarchar](200) " & XL_SQL_DIL & " NULL,"
        sSQL = sSQL & " [a_fontadi]   [nvarchar](200) " & XL_SQL_DIL & " NULL,"
        sSQL = sSQL & " [a_id]        [int] NULL,"
        sSQL = sSQL & " CONSTRAINT [PK_L_ANALIZ] PRIMARY KEY CLUSTERED "
        sSQL = sSQL & " ("
        sSQL = sSQL & " [a_proje]    ASC,"
        sSQL = sSQL & " [a_formadi]  ASC,"
        sSQL = sSQL & " [a_nesnetur] ASC,"
        sSQL = sSQL & " [a_nesneadi] ASC,"
        sSQL = sSQL & " [a_alanadi]  ASC"
        sSQL = sSQL & " ) ON [PRIMARY]"
        sSQL = sSQL & " ) ON [PRIMARY]"
        SQL_KOS(sSQL, False)

        ' The DELETE empties the table even when the DROP and CREATE above did not take effect, so
        ' rows from an earlier run never mix with this one.
        SQL_KOS("DELETE FROM L_ANALIZ", False)

        Dim dForms As Form()

        Dim sayac As Integer

        ' FARE(Me, 1) here and FARE(Me, 0) at the end bracket the whole analysis.
        FARE(Me, 1)

        ' All forms are constructed here, before any is shown; the loop below then shows, reads
        ' and disposes them one at a time by index, from 1 through 302.
        ReDim dForms(350)
        ' Some classes appear more than once, such as Form2 and A_PRM; if those instances carry
        ' the same Name, the second INSERT of their form row repeats the key and is rejected, so
        ' the table keeps one form row per name.
        dForms(1) = New A_ATest()
        dForms(2) = New A_ATest()
        dForms(3) = New A_BAGLANTI()
        dForms(4) = New A_BAGSEC()
        dForms(5) = New A_DEVIR()
        dForms(6) = New A_FISMAX()
        dForms(7) = New A_FOTOGOR()
        dForms(8) = New A_GRPYAZDIR()
        dForms(9) = New A_HAK()
        dForms(10) = New A_HKODLARI()
        dForms(11) = New A_HOK()
        dForms(12) = New A_INFO()
        dForms(13) = New A_KARTDISARI()
        dForms(14) = New A_KARTICERI()
        dForms(15) = New A_KAYADET()
        dForms(16) = New A_KAYLOG()
        dForms(17) = New A_KISAYOL()
        dForms(18) = New A_KRIPTO()
        dForms(19) = New A_LPTKEY()
        dForms(20) = New A_MPANO()
        dForms(21) = New A_PAROLA()
        dForms(22) = New A_PRM()
        dForms(23) = New A_PRM()
        dForms(24) = New ALisans()
        dForms(25) = New A_STOK_BUL()
        dForms(26) = New A_TINFO()
        dForms(27) = New A_YEDEK()
        dForms(28) = New A_YETKI()
        dForms(29) = New A_YONET()
        dForms(30) = New A_YUKLEME()
        dForms(31) = New Agac()
        dForms(32) = New Form2()
        dForms(33) = New Ajanda()
        dForms(34) = New AMBAR()
        dForms(35) = New Ambar_Nakil()
        dForms(36) = New Form2()
        dForms(37) = New Ana()
        dForms(38) = New A_PRM()
        dForms(39) = New AVUKAT()
        dForms(40) = New AVUKAT_ICRA()
        dForms(41) = New Form2()
        dForms(42) = New A_BAKIM_H()
        dForms(43) = New BANKA()
        dForms(44) = New BANKA_ISLEM()
        dForms(45) = New Form2()
        dForms(46) = New barkod1()
        dForms(47) = New BELGE_KILIT()
        dForms(48) = New bilgi()
        dForms(49) = New Birim()
        dForms(50) = New Form2()
        dForms(51) = New CARI()
        dForms(52) = New CARI_BILGI()
        dForms(53) = New CARI_GC()
        dForms(54) = New CARI_H()
        dForms(55) = New CARI_ISLEM()
        dForms(56) = New CARI_NOTLARI()
        dForms(57) = New CARI_VIRMAN()
        dForms(58) = New CARI_Y()
        dForms(59) = New Form2()
        dForms(60) = New CARIHG()
        dForms(61) = New CARIHT()
        dForms(62) = New CRM_Tanim1()
        dForms(63) = New CSBNKBORDRO()
        dForms(64) = New CSBNKRAPOR()
        dForms(65) = New CSBORDRO()
        dForms(66) = New CSBORDRO_Y()
        dForms(67) = New CSBORDRODET()
        dForms(68) = New CSBORDRODETS()
        dForms(69) = New CSBORDROPOR()
        dForms(70) = New CSINCELE()
        dForms(71) = New CSLISTE()
        dForms(72) = New Depar_Personel()
        dForms(73) = New Departman()
        dForms(74) = New Form2()
        dForms(75) = New DEPISTEK()
        dForms(76) = New DEPISTEK_ANALIZ()
        dForms(77) = New DEPISTEK_ONAY()
        dForms(78) = New DEPO_TRANS()
        dForms(79) = New Dizayn()
        dForms(80) = New DOKUMANG()
        dForms(81) = New DOVIZ()
        dForms(82) = New Form2()
        dForms(83) = New DOVIZFIY()
        dForms(84) = New doviz_bil()
        dForms(85) = New EK_NOTLAR()
        dForms(86) = New FAT_IRS()
        dForms(87) = New FAT_KAR()
        dForms(88) = New FATURA_AL()
        dForms(89) = New FATURA_ALISB()
        dForms(90) = New Fatura_Cevir()
        dForms(91) = New FATURA_DETBIL()
        dForms(92) = New FATURA_IRS()
        dForms(93) = New FATURA_NIH()
        dForms(94) = New FATURA_PARI()
        dForms(95) = New FATURA_SAT()
        dForms(96) = New FATURA_TEK()
        dForms(97) = New FATURA_TOP()
        dForms(98) = New FATURATUR()
        dForms(99) = New Form2()
        dForms(100) = New FIRMA()
        dForms(101) = New FIRMA_DEG()
        dForms(102) = New Form2()
        dForms(103) = New FIRMA_TRANSFER()
        dForms(104) = New Form2()
        dForms(105) = New FIS_DIZ()
        dForms(106) = New FIYAT_DUZELT()
        dForms(107) = New FListe()
        dForms(108) = New Form2()
        dForms(109) = New Form2()
        dForms(110) = New FR_Goster()
        dForms(111) = New Fr_Kriter()
        dForms(112) = New Fr_Rapor()
        dForms(113) = New FR_Tasarla()
        dForms(114) = New Fr_tur()
        dForms(115) = New Fr_Tur2()
        dForms(116) = New GC_KONTROL()
        dForms(117) = New GIRIS()
        dForms(118) = New Form2()
        dForms(119) = New HAREKETTUR()
        dForms(120) = New Form2()
        dForms(121) = New HPLAN()
        dForms(122) = New Form2()
        dForms(123) = New ID_DEPAR()
        dForms(124) = New Form2()
        dForms(125) = New ID_SIRAVER()
        dForms(126) = New IDEF_ISLEM()
        dForms(127) = New IDSINIF()
        dForms(128) = New IRSALIYE_AL()
        dForms(129) = New IRSALIYE_ALISB()
        dForms(130) = New IRSALIYE_SAT()
        dForms(131) = New IRSALIYE_TEK()
        dForms(132) = New IS_AMBSEK()
        dForms(133) = New IS_NAKSEK()
        dForms(134) = New IS_ODESEKIL()
        dForms(135) = New IS_SEVTES()
        dForms(136) = New Form2()
        dForms(137) = New KARG()
        dForms(138) = New KARTOTEKS()
        dForms(139) = New Form2()
        dForms(140) = New KASA()
        dForms(141) = New KASA_ISLEM()
        dForms(142) = New Form2()
        dForms(143) = New Form2()
        dForms(144) = New KDVB_YRD()
        dForms(145) = New Kredi()
        dForms(146) = New Krediode()
        dForms(147) = New KULLANICI()
        dForms(148) = New Form2()
        dForms(149) = New MARMOD()
        dForms(150) = New MAS_MER()
        dForms(151) = New Form2()
        dForms(152) = New MESAJ()
        dForms(153) = New MESAJSABLON()
        dForms(154) = New MESAJSABLON_Y()
        dForms(155) = New MESAJTIP()
        dForms(156) = New Form2()
        dForms(157) = New MUH_ENT()
        dForms(158) = New MUH_ENTEGRE()
        dForms(159) = New MUH_FSIRA()
        dForms(160) = New MUH_KAPAFIS()
        dForms(161) = New MUH_KDV()
        dForms(162) = New Form2()
        dForms(163) = New muhasebeci()
        dForms(164) = New MUHFIS()
        dForms(165) = New MUHFIS_TUR()
        dForms(166) = New muhr_yev()
        dForms(167) = New ODEMEPL()
        dForms(168) = New Form2()
        dForms(169) = New ODETUR()
        dForms(170) = New Form2()
        dForms(171) = New ONDEGER()
        dForms(172) = New OTV()
        dForms(173) = New Form2()
        dForms(174) = New OZELGUN()
        dForms(175) = New Form2()
        dForms(176) = New Ozellik()
        dForms(177) = New p_hakedis()
        dForms(178) = New p_puantaj()
        dForms(179) = New PDKS_IO()
        dForms(180) = New PERSONEL()
        dForms(181) = New PERSONEL_ISLEM()
        dForms(182) = New Form2()
        dForms(183) = New PLU_AL()
        dForms(184) = New PLU_AT()
        dForms(185) = New PSABLON()
        dForms(186) = New Form2()
        dForms(187) = New PUANTAJ()
        dForms(188) = New r_prm()
        dForms(189) = New rapo_mutabakat()
        dForms(190) = New Form2()
        dForms(191) = New rapor_banka()
        dForms(192) = New rapor_bilanco()
        dForms(193) = New rapor_bilanco_Y()
        dForms(194) = New rapor_cari()
        dForms(195) = New rapor_cariislem()
        dForms(196) = New rapor_cariozelgun()
        dForms(197) = New rapor_caristok()
        dForms(198) = New rapor_cek()
        dForms(199) = New Rapor_Depotrans()
        dForms(200) = New Rapor_Depotrans2()
        dForms(201) = New rapor_ekstre()
        dForms(202) = New rapor_norbevo()
        dForms(203) = New rapor_fat()
        dForms(204) = New rapor_fat_ab()
        dForms(205) = New rapor_fat_ab_ek1()
        dForms(206) = New rapor_fatdok()
        dForms(207) = New rapor_fatura()
        dForms(208) = New rapor_filtre()
        dForms(209) = New rapor_hareket()
        dForms(210) = New rapor_idefter()
        dForms(211) = New rapor_karzar()
        dForms(212) = New rapor_karzar_Y()
        dForms(213) = New rapor_kasa()
        dForms(214) = New rapor_kdv()
        dForms(215) = New rapor_KDVB()
        dForms(216) = New rapor_masraf()
        dForms(217) = New rapor_muhasebe()
        dForms(218) = New rapor_muhdef()
        dForms(219) = New Form2()
        dForms(220) = New rapor_satis()
        dForms(221) = New rapor_sip()
        dForms(222) = New rapor_stok()
        dForms(223) = New rapor_stokcari()
        dForms(224) = New rapor_tahliste()
        dForms(225) = New rapor_tahliste2()
        dForms(226) = New rapor_taksit()
        dForms(227) = New rapor_ykonsol()
        dForms(228) = New S_BARKOD()
        dForms(229) = New SEHIR()
        dForms(230) = New Form2()
        dForms(231) = New SIPARIS()
        dForms(232) = New SIPARIS_AV()
        dForms(233) = New SIPARIS_BIR()
        dForms(234) = New SIPARIS_BIRA()
        dForms(235) = New SIPARIS_BUL()
        dForms(236) = New SIPARIS_MS()
        dForms(237) = New SMM_TOP()
        dForms(238) = New SMMB()
        dForms(239) = New SORGU_STOK()
        dForms(240) = New SQL_DB()
        dForms(241) = New SQL_DB_GUNCELLE()
        dForms(242) = New SQL_DB_IC()
        dForms(243) = New sql_turkce()
        dForms(244) = New STOK()
        dForms(245) = New STOK_A()
        dForms(246) = New STOK_BIRLES()
        dForms(247) = New stok_duyuru()
        dForms(248) = New STOK_FETIKET()
        dForms(249) = New STOK_FIYAT()
        dForms(250) = New STOK_GRUP5()
        dForms(251) = New STOK_GRUP6()
        dForms(252) = New STOK_ISLEM_C()
        dForms(253) = New STOK_ISLEM_G()
        dForms(254) = New Stok_Liste()
        dForms(255) = New STOK_LOT_CIK()
        ' STOK_LOT_GIR is the only form here built with an argument; Nothing is passed to it.
        dForms(256) = New STOK_LOT_GIR(Nothing)
        dForms(257) = New STOK_LOT_SOR()
        dForms(258) = New STOK_MIKTAR()
        dForms(259) = New STOK_SAYIM()
        dForms(260) = New STOK_SORGU()
        dForms(261) = New STOK_SORULAN()
        dForms(262) = New STOK_Y()
        dForms(263) = New STOK_Y_0()
        dForms(264) = New Form2()
        dForms(265) = New STOKBRM()
        dForms(266) = New STOKFIYAT()
        dForms(267) = New STOKTUR()
        dForms(268) = New Form2()
        dForms(269) = New STOKTUR1()
        dForms(270) = New Form2()
        dForms(271) = New STOKTUR2()
        dForms(272) = New Form2()
        dForms(273) = New STOKTUR3()
        dForms(274) = New Form2()
        dForms(275) = New SUBE()
        dForms(276) = New SUN_A()
        dForms(277) = New Form2()
        dForms(278) = New TAKSIT()
        dForms(279) = New TAKSIT_ISLEM()
        dForms(280) = New TAKSIT_ODE()
        dForms(281) = New takvimx()
        dForms(282) = New TANIM()
        dForms(283) = New Form2()
        dForms(284) = New TC_KIMLIK()
        dForms(285) = New TEK_DURUM()
        dForms(286) = New Form2()
        dForms(287) = New TEK_OZEL()
        dForms(288) = New Form2()
        dForms(289) = New TEKLIF_RAPOR_GRUP()
        dForms(290) = New TEKLIFLER()
        dForms(291) = New Form2()
        dForms(292) = New U_AGAC()
        dForms(293) = New URETIM_ISLEM()
        dForms(294) = New YAYIN_EVI()
        dForms(295) = New Form2()
        dForms(296) = New YAZAR()
        dForms(297) = New Form2()
        dForms(298) = New Ana()
        dForms(299) = New ULKE()
        dForms(300) = New POSTAKODU()
        dForms(301) = New Form2()
        dForms(302) = New Form2()


        sayac = 0

        Dim dTablo As New System.Data.DataTable

        For sayac = 1 To 302

            ' Index 87 is passed over: that form is never shown and no row is recorded for it or
            ' its controls.
            If sayac = 87 Then Continue For

            ' Show raises the form's Load event, so controls and captions set up during load are
            ' present when the walk below reads them.
            dForms(sayac).Show()

            sSQL = "INSERT INTO L_ANALIZ (a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_fontadi, a_id)"
            sSQL = sSQL & " VALUES "
            sSQL = sSQL & " ( "

            ' Every form row gets 'T-SET' as a_proje, the form's Name as both a_formadi and
            ' a_nesneadi, the type text "System.Windows.Forms", field "A", the caption, the font
            ' name and -1 as a_id. Name and Text are trimmed and single quotes doubled, so a
            ' caption a'b is written as a''b inside the N'...' literal.
            sSQL = sSQL & " 'T-SET', "
            sSQL = sSQL & " N'" & Replace(Trim(dForms(sayac).Name), "'", "''") & "', "
            sSQL = sSQL & " N'" & "System.Windows.Forms" & "', "
            sSQL = sSQL & " N'" & Replace(Trim(dForms(sayac).Name), "'", "''") & "', "
            sSQL = sSQL & " N'" & "A" & "', "
            sSQL = sSQL & " N'" & Replace(Trim(dForms(sayac).Text.ToString), "'", "''") & "', "
            sSQL = sSQL & " N'" & Replace(dForms(sayac).Font.Name, "'", "''") & "', "
            ' The -1 stays in L_ANALIZ; it is replaced only in the L_LISAN copy, once each caption
            ' has a code.
            sSQL = sSQL & " " & -1 & " "
            sSQL = sSQL & " ) "
            SQL_KOS(sSQL, False)

            ' The walk descends eight levels of Controls collections, calling obje_yukle with the
            ' owning form for each control whose trimmed NAME is not blank. A control with a blank
            ' name is skipped together with everything inside it. The loop variables are Object,
            ' so NAME and Controls are resolved by late binding at run time.
            For Each dXtp As Object In dForms(sayac).Controls
                If Trim(dXtp.NAME) <> "" Then
                    obje_yukle(dForms(sayac), dXtp)
                    For Each dXt1 As Object In dXtp.Controls
                        If Trim(dXt1.NAME) <> "" Then
                            obje_yukle(dForms(sayac), dXt1)
                            For Each dXt2 As Object In dXt1.Controls
                                If Trim(dXt2.NAME) <> "" Then
                                    obje_yukle(dForms(sayac), dXt2)
                                    For Each dXt3 As Object In dXt2.Controls
                                        If Trim(dXt3.NAME) <> "" Then
                                            obje_yukle(dForms(sayac), dXt3)
                                            For Each dXt4 As Object In dXt3.Controls
                                                If Trim(dXt4.NAME) <> "" Then
                                                    obje_yukle(dForms(sayac), dXt4)
                                                    For Each dXt5 As Object In dXt4.Controls
                                                        If Trim(dXt5.NAME) <> "" Then
                                                            obje_yukle(dForms(sayac), dXt5)
                                                            For Each dXt6 As Object In dXt5.Controls
                                                                If Trim(dXt6.NAME) <> "" Then
                                                                    obje_yukle(dForms(sayac), dXt6)
                                                                    For Each dXt7 As Object In dXt6.Controls
                                                                        ' At the eighth level the control is passed to
                                                                        ' obje_yukle but its own children are not walked, so
                                                                        ' controls nested deeper are never recorded.
                                                                        If Trim(dXt7.NAME) <> "" Then obje_yukle(dForms(sayac), dXt7)
                                                                    Next
                                                                End If
                                                            Next
                                                        End If
                                                    Next
                                                End If
                                            Next
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Next
                End If
            Next
            ' Disposing each form right after its walk keeps only the current form open; the array
            ' entry is not used again after this point.
            dForms(sayac).Dispose()
        Next sayac

        '------------------------------------> MENU ANALIZ YAPILIYOR <------------------------------------
        Dim dTablom As New System.Data.DataTable
        Dim lNumara As Long = 0
        Dim sProje As String = ""
        Dim sNesneTur As String = ""
        Dim sNesneAdi As String = ""
        ' d and e serve here as menu indexes and are reused below as file, line and character
        ' indexes.
        Dim d As Integer
        Dim e As Integer
        ' Items of F_ANA's main menu are written four levels deep, each item followed by its
        ' children; items below the fourth level are not recorded.
        For d = 0 To F_ANA.Menu.MenuItems.Count - 1
            ' Menu rows leave a_fontadi out, so that column stays NULL for them.
            sSQL = "INSERT INTO L_ANALIZ (a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_id)"
            sSQL = sSQL & " VALUES "
            sSQL = sSQL & " ( "
            sSQL = sSQL & " 'T-SET', "
            ' a_formadi is the name of this form rather than of F_ANA, and a_nesneadi comes from
            ' the item's Tag. Trim turns a Tag of Nothing into an empty string, so all untagged
            ' items share one key at any level and only the first of them is stored.
            sSQL = sSQL & " N'" & Trim(Me.Name) & "', "
            sSQL = sSQL & " N'" & "System.Windows.Forms.MenuItem" & "', "
            sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).Tag), "'", "''") & "', "
            sSQL = sSQL & " N'" & "A" & "', "
            sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).Text), "'", "''") & "', "
            sSQL = sSQL & " " & -1 & " "
            sSQL = sSQL & " ) "
            SQL_KOS(sSQL, False)
            ' IsParent is checked before each descent, so a leaf item adds just its own row.
            If F_ANA.Menu.MenuItems(d).IsParent Then
                For e = 0 To F_ANA.Menu.MenuItems(d).MenuItems.Count - 1
                    sSQL = "INSERT INTO L_ANALIZ (a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_id)"
                    sSQL = sSQL & " VALUES "
                    sSQL = sSQL & " ( "
                    sSQL = sSQL & " 'T-SET', "
                    sSQL = sSQL & " N'" & Trim(Me.Name) & "', "
                    sSQL = sSQL & " N'" & "System.Windows.Forms.MenuItem" & "', "
                    sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).MenuItems(e).Tag), "'", "''") & "', "
                    sSQL = sSQL & " N'" & "A" & "', "
                    sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).MenuItems(e).Text), "'", "''") & "', "
                    sSQL = sSQL & " " & -1 & " "
                    sSQL = sSQL & " ) "
                    SQL_KOS(sSQL, False)

                    If F_ANA.Menu.MenuItems(d).MenuItems(e).IsParent Then
                        For f As Integer = 0 To F_ANA.Menu.MenuItems(d).MenuItems(e).MenuItems.Count - 1
                            sSQL = "INSERT INTO L_ANALIZ (a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_id)"
                            sSQL = sSQL & " VALUES "
                            sSQL = sSQL & " ( "
                            sSQL = sSQL & " 'T-SET', "
                            sSQL = sSQL & " N'" & Trim(Me.Name) & "', "
                            sSQL = sSQL & " N'" & "System.Windows.Forms.MenuItem" & "', "
                            sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).MenuItems(e).MenuItems(f).Tag), "'", "''") & "', "
                            sSQL = sSQL & " N'" & "A" & "', "
                            sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).MenuItems(e).MenuItems(f).Text), "'", "''") & "', "
                            sSQL = sSQL & " " & -1 & " "
                            sSQL = sSQL & " ) "
                            SQL_KOS(sSQL, False)

                            If F_ANA.Menu.MenuItems(d).MenuItems(e).MenuItems(f).IsParent Then
                                For g As Integer = 0 To F_ANA.Menu.MenuItems(d).MenuItems(e).MenuItems(f).MenuItems.Count - 1
                                    sSQL = "INSERT INTO L_ANALIZ (a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_id)"
                                    sSQL = sSQL & " VALUES "
                                    sSQL = sSQL & " ( "
                                    sSQL = sSQL & " 'T-SET', "
                                    sSQL = sSQL & " N'" & Trim(Me.Name) & "', "
                                    sSQL = sSQL & " N'" & "System.Windows.Forms.MenuItem" & "', "
                                    sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).MenuItems(e).MenuItems(f).MenuItems(g).Tag), "'", "''") & "', "
                                    sSQL = sSQL & " N'" & "A" & "', "
                                    sSQL = sSQL & " N'" & Replace(Trim(F_ANA.Menu.MenuItems(d).MenuItems(e).MenuItems(f).MenuItems(g).Text), "'", "''") & "', "
                                    sSQL = sSQL & " " & -1 & " "
                                    sSQL = sSQL & " ) "
                                    SQL_KOS(sSQL, False)
                                Next g
                            End If
                        Next f
                    End If
                Next e
            End If
        Next d


        '-------------------------------------L_LISAN Isariyor-------------------------------
        sSQL = "DELETE "
        ' L_LISAN is emptied but not created here; it must already exist with the seven columns
        ' the INSERT below names.
        sSQL = sSQL & " FROM L_LISAN"
        SQL_KOS(sSQL, False)

        sSQL = ""
        sSQL = "SELECT a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_id"
        sSQL = sSQL & " FROM L_ANALIZ"
        ' Rows are copied one INSERT at a time with each text value requoted; a_fontadi is not
        ' carried over, and a_id arrives as the -1 written above.
        dTablo = SQL_TABLO(sSQL, "T", False, False, False)
        For sayac = 0 To dTablo.Rows.Count - 1
            sSQL = ""
            sSQL = "INSERT INTO L_LISAN (a_proje, a_formadi, a_nesnetur, a_nesneadi, a_alanadi, a_nesnetext, a_id)"
            sSQL = sSQL & " VALUES "
            sSQL = sSQL & " ("
            sSQL = sSQL & " N'" & Replace(NULA(dTablo, sayac, "a_proje"), "'", "''") & "',"
            sSQL = sSQL & " N'" & Replace(NULA(dTablo, sayac, "a_formadi"), "'", "''") & "',"
            sSQL = sSQL & " N'" & Replace(NULA(dTablo, sayac, "a_nesnetur"), "'", "''") & "',"
            sSQL = sSQL & " N'" & Replace(NULA(dTablo, sayac, "a_nesneadi"), "'", "''") & "',"
            sSQL = sSQL & " N'" & Replace(NULA(dTablo, sayac, "a_alanadi"), "'", "''") & "',"
            sSQL = sSQL & " N'" & Replace(NULA(dTablo, sayac, "a_nesnetext"), "'", "''") & "',"
            ' a_id is written as a bare number, without quotes.
            sSQL = sSQL & " " & NULN(dTablo, sayac, "a_id") & " "
            sSQL = sSQL & " )"
            SQL_KOS(sSQL, False)
        Next sayac

        '-------------------------------------L_TERCOME Olusturma-------------------------------
        '-------------------------------------L_TERCOME Olusturma-------------------------------
        '-------------------------------------L_TERCOME Olusturma-------------------------------

        sSQL = ""
        ' Codes for new entries continue after the highest a_code already present: with a maximum
        ' of 120, the first new text gets 121, the next 122, and so on.
        sSQL = "SELECT MAX(a_code) AS eb"
        sSQL = sSQL & " FROM L_SOZLUK"
        dTablo = SQL_TABLO(sSQL, "T", False, False, False)
        lNumara = NULN(dTablo, 0, "eb") + 1


        sSQL = ""
        sSQL = "Select a_nesnetext"
        sSQL = sSQL & " FROM L_LISAN"
        ' Grouping by a_nesnetext gives each distinct caption once, however many forms or menus
        ' share it, so it is looked up and numbered only once.
        sSQL = sSQL & " GROUP BY a_nesnetext"
        sSQL = sSQL & " ORDER BY a_nesnetext"
        dTablo = SQL_TABLO(sSQL, "T", False, False, False)

        For sayac = 0 To dTablo.Rows.Count - 1

            sSQL = ""
            sSQL = "SELECT a_turkce"
            sSQL = sSQL & " FROM L_SOZLUK"
            sSQL = sSQL & " WHERE a_turkce = N'" & Replace(NULA(dTablo, sayac, "a_nesnetext"), "'", "''") & "'"
            dTablom = SQL_TABLO(sSQL, "T", False, False, False)
            ' A caption already present in L_SOZLUK keeps its code; lNumara advances only when a
            ' row is inserted, so new codes stay consecutive within the run.
            If dTablom.Rows.Count = 0 Then
                sSQL = "INSERT INTO L_SOZLUK (a_code, a_turkce)"
                sSQL = sSQL & " VALUES "
                sSQL = sSQL & " ( "
                sSQL = sSQL & " " & lNumara & ", "
                sSQL = sSQL & " N'" & Replace(NULA(dTablo, sayac, "a_nesnetext"), "'", "''") & "' "
                sSQL = sSQL & " ) "
                SQL_KOS(sSQL, False)
                lNumara += 1
            End If
        Next sayac

        '-------------------------------------L_ANALIZ id ye lNumara yazdirma-------------------------------
        '-------------------------------------L_ANALIZ id ye lNumara yazdirma-------------------------------
        '-------------------------------------L_ANALIZ id ye lNumara yazdirma-------------------------------

        sSQL = ""
        ' The same distinct caption list is read again, now that each caption has been given an
        ' a_turkce row.
        sSQL = "Select a_nesnetext"
        sSQL = sSQL & " FROM L_LISAN"
        sSQL = sSQL & " GROUP BY a_nesnetext"
        sSQL = sSQL & " ORDER BY a_nesnetext"
        dTablo = SQL_TABLO(sSQL, "T", False, False, False)

        For sayac = 0 To dTablo.Rows.Count - 1

            sSQL = ""
            sSQL = "SELECT a_code, a_turkce"
            sSQL = sSQL & " FROM L_SOZLUK"
            sSQL = sSQL & " WHERE (a_turkce = N'" & Replace(NULA(dTablo, sayac, "a_nesnetext"), "'", "''") & "')"
            dTablom = SQL_TABLO(sSQL, "T", False, False, False)

            ' A caption with no a_turkce match leaves its L_LISAN rows at -1.
            If dTablom.Rows.Count = 0 Then Continue For

            ' One UPDATE sets the code on every L_LISAN row with that caption: if Abc has code 121
            ' and appears on three forms, all three rows get a_id 121.
            sSQL = "UPDATE L_LISAN "
            sSQL = sSQL & " SET a_id = " & NULN(dTablom, 0, "a_code") & ""
            sSQL = sSQL & " WHERE a_nesnetext = N'" & Replace(NULA(dTablo, sayac, "a_nesnetext"), "'", "''") & "'"
            SQL_KOS(sSQL, False)
        Next sayac


        '-------------------------------------Analiz Cont de yapiliyor-------------------------------
        '-------------------------------------Analiz Cont de yapiliyor-------------------------------
        '-------------------------------------Analiz Cont de yapiliyor-------------------------------

        Dim sCTUR As String = ""
        Dim sC As String = ""
        Dim sCT As String = ""
        Dim iCINSTR As Integer = 0
        Dim iCN As Integer = 0
        Dim sMETIN As String = ""
        sSQL = ""
        sSQL = "SELECT MAX(a_code) AS eb"
        sSQL = sSQL & " FROM L_SOZLUK"
        dTablo = SQL_TABLO(sSQL, "T", False, False, False)
        ' The highest code is read again so numbering for literals taken from source continues
        ' from whatever L_SOZLUK holds now.
        lNumara = NULN(dTablo, 0, "eb") + 1

        ' VB.TXT lists source file names, one per line, relative to C:\PROJELER\GALBEREX\.
        ' Encoding.Default is the system ANSI code page. The files must be saved in it for Turkish
        ' letters to match the captions in the database.
        Dim lines2 As String() = System.IO.File.ReadAllLines(
        "C:\PROJELER\GALBEREX\VB.TXT", System.Text.Encoding.Default)
        Dim lines As String()
        ' Each line of VB.TXT is joined to the folder path and the named file is read whole; a
        ' blank line would name the folder itself, which ReadAllLines cannot open, so the list
        ' must hold exactly one file name per line.
        For d = 0 To lines2.GetUpperBound(0)
            lines = System.IO.File.ReadAllLines(
            "C:\PROJELER\GALBEREX\" & lines2(d).ToString, System.Text.Encoding.Default)
            For e = 0 To lines.GetUpperBound(0)
                sC = lines(e).ToString
                ' Only the first Sozlukde_Bul( on a line is found; a second call on the same line
                ' is not read.
                iCINSTR = InStr(sC, "Sozlukde_Bul(")
                If iCINSTR > 0 Then
                    ' "Sozlukde_Bul(" is 13 characters, so iCINSTR + 13 is the opening quote and
                    ' iCINSTR + 14 the first character of the text; the next double quote ends it.
                    ' With the match at 5, the text starts at 19; for the argument "Abc" the
                    ' closing quote is at 22 and Mid(sC, 19, 22 - 19) returns Abc. The argument is
                    ' expected to begin with a quote; otherwise the character after the
                    ' parenthesis is dropped and the span up to the next quote is taken.
                    iCN = InStr(iCINSTR + 14, sC, Chr(34))
                    ' With no closing quote after the text on the same line, nothing is recorded
                    ' for that line.
                    If iCN > 0 Then
                        sCT = Mid(sC, iCINSTR + 14, iCN - (iCINSTR + 14))
                        sSQL = ""
                        sSQL = "SELECT a_turkce"
                        sSQL = sSQL & " FROM L_SOZLUK"
                        sSQL = sSQL & " WHERE a_turkce = N'" & Replace(sCT, "'", "''") & "'"
                        dTablom = SQL_TABLO(sSQL, "T", False, False, False)
                        ' A literal already in L_SOZLUK keeps its existing code; only unseen texts
                        ' take lNumara.
                        If dTablom.Rows.Count = 0 Then
                            sSQL = "INSERT INTO L_SOZLUK (a_code, a_turkce)"
                            sSQL = sSQL & " VALUES "
                            sSQL = sSQL & " ( "
                            sSQL = sSQL & " " & lNumara & ", "
                            sSQL = sSQL & " N'" & Replace(sCT, "'", "''") & "' "
                            sSQL = sSQL & " ) "
                            SQL_KOS(sSQL, False)
                            lNumara += 1
                        End If
                    End If
                End If
            Next
        Next

        '-------------------------------------Analiz SINIFLAR da yapiliyor-------------------------------
        '-------------------------------------Analiz SINIFLAR da yapiliyor-------------------------------
        '-------------------------------------Analiz SINIFLAR da yapiliyor-------------------------------
        lines2 = System.IO.File.ReadAllLines(
       "C:\PROJELER\GALBEREX\sinif\VB.TXT", System.Text.Encoding.Default)

        ' The same scan runs over the files listed in the sinif folder's own VB.TXT, with paths
        ' built relative to that folder; lNumara carries on from the previous pass.
        For d = 0 To lines2.GetUpperBound(0)
            lines = System.IO.File.ReadAllLines(
            "C:\PROJELER\GALBEREX\sinif\" & lines2(d).ToString, System.Text.Encoding.Default)
            For e = 0 To lines.GetUpperBound(0)
                sC = lines(e).ToString
                iCINSTR = InStr(sC, "Sozlukde_Bul(")
                If iCINSTR > 0 Then
                    iCN = InStr(iCINSTR + 14, sC, Chr(34))
                    If iCN > 0 Then
                        sCT = Mid(sC, iCINSTR + 14, iCN - (iCINSTR + 14))
                        sSQL = ""
                        sSQL = "SELECT a_turkce"
                        sSQL = sSQL & " FROM L_SOZLUK"
                        sSQL = sSQL & " WHERE a_turkce = N'" & Replace(sCT, "'", "''") & "'"
                        dTablom = SQL_TABLO(sSQL, "T", False, False, False)
                        If dTablom.Rows.Count = 0 Then
                            sSQL = "INSERT INTO L_SOZLUK (a_code, a_turkce)"
                            sSQL = sSQL & " VALUES "
                            sSQL = sSQL & " ( "
                            sSQL = sSQL & " " & lNumara & ", "
                            sSQL = sSQL & " N'" & Replace(sCT, "'", "''") & "' "
                            sSQL = sSQL & " ) "
                            SQL_KOS(sSQL, False)
                            lNumara += 1
                        End If
                    End If
                End If
            Next
        Next

        '-------------------------------------Analiz Soruda yapiliyor-------------------------------
        '-------------------------------------Analiz Soruda yapiliyor-------------------------------
        '-------------------------------------Analiz Soruda yapiliyor-------------------------------
        sSQL = ""
        sSQL = "SELECT MAX(a_code) AS eb"
        sSQL = sSQL & " FROM L_SOZLUK"
        dTablo = SQL_TABLO(sSQL, "T", False, False, False)
        lNumara = NULN(dTablo, 0, "eb") + 1

        ' This pass only collects lines of text into sMETIN; it adds nothing to the database.
        sMETIN = ""
        lines2 = System.IO.File.ReadAllLines(
        "C:\PROJELER\GALBEREX\VB.TXT", System.Text.Encoding.Default)
        For d = 0 To lines2.GetUpperBound(0)
            lines = System.IO.File.ReadAllLines(
            "C:\PROJELER\GALBEREX\" & lines2(d).ToString, System.Text.Encoding.Default)
            For e = 0 To lines.GetUpperBound(0)
                sC = lines(e).ToString
                ' The three searches are independent, so a line holding both SORU( and MessageBox(
                ' is written out twice, each copy starting at its own match. Mid with Len(sC) as
                ' length returns everything from the match to the end of the line, so trailing
                ' arguments and comments come with it.
                iCINSTR = InStr(sC, "SORU(")
                If iCINSTR > 0 Then
                    sCT = "" & Mid(sC, iCINSTR, Len(sC))
                    sMETIN = sMETIN & sCT & vbCrLf
                End If
                iCINSTR = InStr(sC, "MKUTU(")
                If iCINSTR > 0 Then
                    sCT = "" & Mid(sC, iCINSTR, Len(sC))
                    sMETIN = sMETIN & sCT & vbCrLf
                End If
                iCINSTR = InStr(sC, "MessageBox(")
                If iCINSTR > 0 Then
                    sCT = "" & Mid(sC, iCINSTR, Len(sC))
                    sMETIN = sMETIN & sCT & vbCrLf
                End If
            Next
        Next
        ' WriteAllText replaces any earlier C:\VB1.TXT; it must be written before the quote scan
        ' below reads it back.
        System.IO.File.WriteAllText("C:\VB1.TXT", sMETIN, System.Text.Encoding.Default)

        sMETIN = ""
        lines2 = System.IO.File.ReadAllLines(
       "C:\PROJELER\GALBEREX\sinif\VB.TXT", System.Text.Encoding.Default)
        For d = 0 To lines2.GetUpperBound(0)
            lines = System.IO.File.ReadAllLines(
            "C:\PROJELER\GALBEREX\sinif\" & lines2(d).ToString, System.Text.Encoding.Default)
            For e = 0 To lines.GetUpperBound(0)
                sC = lines(e).ToString
                iCINSTR = InStr(sC, "SORU(")
                If iCINSTR > 0 Then
                    sCT = "" & Mid(sC, iCINSTR, Len(sC))
                    sMETIN = sMETIN & sCT & vbCrLf
                End If
                iCINSTR = InStr(sC, "MKUTU(")
                If iCINSTR > 0 Then
                    sCT = "" & Mid(sC, iCINSTR, Len(sC))
                    sMETIN = sMETIN & sCT & vbCrLf
                End If
                iCINSTR = InStr(sC, "MessageBox(")
                If iCINSTR > 0 Then
                    sCT = "" & Mid(sC, iCINSTR, Len(sC))
                    sMETIN = sMETIN & sCT & vbCrLf
                End If
            Next
        Next
        ' C:\VB2.TXT holds the matching lines from the class files and is read back by the second
        ' quote scan.
        System.IO.File.WriteAllText("C:\VB2.TXT", sMETIN, System.Text.Encoding.Default)
        '-------------------------------------Log larin sozlugu-------------------------------
        '-------------------------------------Log larin sozlugu-------------------------------
        '-------------------------------------Log larin sozlugu-------------------------------
        sSQL = ""
        sSQL = "SELECT MAX(a_code) AS eb"
        sSQL = sSQL & " FROM L_SOZLUK"
        dTablo = SQL_TABLO(sSQL, "T", False, False, False)
        ' Numbering for the quoted strings starts after the highest a_code present at this point.
        lNumara = NULN(dTablo, 0, "eb") + 1

        ' bTRNUM is true while the scan is between an opening and a closing double quote.
        Dim bTRNUM As Boolean = False

        lines2 = System.IO.File.ReadAllLines(
        "C:\VB1.TXT", System.Text.Encoding.Default)
        ' Characters are read one by one: an opening quote sets bTRNUM and is skipped, the
        ' characters after it are collected into sCT, and the closing quote triggers the lookup
        ' and insert. For SORU("Ab", x, "Cd") the strings Ab and Cd are each checked, while x,
        ' outside quotes, is ignored.
        For e = 0 To lines2.GetUpperBound(0)
            sC = lines2(e).ToString
            ' sCT is cleared at the start of each line but bTRNUM is not, so a quote left open at
            ' the end of one line stays open into the next, with the text collected so far
            ' dropped.
            sCT = ""
            For d = 1 To Len(sC)
                If Mid(sC, d, 1) = Chr(34) Then
                    If bTRNUM = False Then
                        bTRNUM = True
                        ' Continue For skips the collecting step below, so the opening quote
                        ' itself never enters sCT.
                        Continue For
                    Else
                        If bTRNUM = True Then
                            '-------------------------------------SOZLUK ise once bir bak.
                            If sCT <> "" Then
                                sSQL = ""
                                sSQL = "SELECT a_turkce"
                                sSQL = sSQL & " FROM L_SOZLUK"
                                sSQL = sSQL & " WHERE a_turkce = N'" & Replace(sCT, "'", "''") & "'"
                                dTablom = SQL_TABLO(sSQL, "T", False, False, False)
                                If dTablom.Rows.Count = 0 Then
                                    sSQL = "INSERT INTO L_SOZLUK (a_code, a_turkce)"
                                    sSQL = sSQL & " VALUES "
                                    sSQL = sSQL & " ( "
                                    sSQL = sSQL & " " & lNumara & ", "
                                    sSQL = sSQL & " N'" & Replace(sCT, "'", "''") & "' "
                                    sSQL = sSQL & " ) "
                                    SQL_KOS(sSQL, False)
                                    lNumara += 1
                                End If
                            End If
                            ' Clearing bTRNUM here makes the check below see false, so the closing
                            ' quote is not collected either.
                            sCT = ""
                            bTRNUM = False
                        Else

                        End If

                    End If
                Else

                End If

                If bTRNUM = True Then
                    If Mid(sC, d, 1) <> Chr(34) Then
                        sCT = sCT & Mid(sC, d, 1)
                    End If
                End If
            Next
        Next

        ' bTRNUM is reset so an open quote left at the end of C:\VB1.TXT does not carry into the
        ' scan of C:\VB2.TXT; lNumara continues from the first file's pass.
        bTRNUM = False
        lines2 = System.IO.File.ReadAllLines(
        "C:\VB2.TXT", System.Text.Encoding.Default)
        For e = 0 To lines2.GetUpperBound(0)
            sC = lines2(e).ToString
            sCT = ""
            For d = 1 To Len(sC)
                If Mid(sC, d, 1) = Chr(34) Then
                    If bTRNUM = False Then
                        bTRNUM = True
                        Continue For
                    Else
                        If bTRNUM = True Then
                            '-------------------------------------SOZLUK ise once bir bak.
                            If sCT <> "" Then
                                sSQL = ""
                                sSQL = "SELECT a_turkce"
                                sSQL = sSQL & " FROM L_SOZLUK"
                                sSQL = sSQL & " WHERE a_turkce = N'" & Replace(sCT, "'", "''") & "'"
                                dTablom = SQL_TABLO(sSQL, "T", False, False, False)
                                If dTablom.Rows.Count = 0 Then
                                    sSQL = "INSERT INTO L_SOZLUK (a_code, a_turkce)"
                                    sSQL = sSQL & " VALUES "
                                    sSQL = sSQL & " ( "
                                    sSQL = sSQL & " " & lNumara & ", "
                                    sSQL = sSQL & " N'" & Replace(sCT, "'", "''") & "' "
                                    sSQL = sSQL & " ) "
                                    SQL_KOS(sSQL, False)
                                    lNumara += 1
                                End If
                            End If
                            sCT = ""
                            bTRNUM = False
                        Else

                        End If

                    End If
                Else

                End If

                If bTRNUM = True Then
                    If Mid(sC, d, 1) <> Chr(34) Then
                        sCT = sCT & Mid(sC, d, 1)
                    End If
                End If
            Next
        Next

        ' FARE(Me, 0) and the message run only when every step above has finished without an
        ' exception reaching this routine.
        FARE(Me, 0)
        MsgBox("Analiz Tamamlandi")
    End Sub

End Class
