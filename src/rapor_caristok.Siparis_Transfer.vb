' Handles a report form's query and record-creation actions for customers and stock. The query
' button first calls BUL with the chosen filters. It then reads tbl_gsmik rows for the current
' user, joined to the stock, publisher and author tables, and passes that table to an FR_Goster
' window together with a report file. The two order buttons share Siparis_Kaydet, which builds an
' X_Siparis header and adds one line per grid row, taking each line's data from the stock card
' loaded by ST_KART.BUL. A transfer routine builds an X_DepoTransfer slip from XGrid2 rows whose
' a_49_Id is 0. Grid focus events store 1, 2 or 3 in Cagiran, and the context menu items read that
' value to decide which grid's selected stock to open in a history window.
Imports EyazWorks
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraNavBar
Imports System.Math
Imports DevExpress.XtraCharts
Imports System.Data
Imports System.Data.DataTableExtensions
Imports eyaz.eyazdll4
Imports System.Data.OleDb

Partial Public Class rapor_caristok
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A customer must be chosen first. HL_Cari2.T_Kod.Tag holds the customer id, and Val gives 0
    ''' for an empty or non-numeric tag, so the query stops with a warning and focus returns to the
    ''' customer picker.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Val(HL_Cari2.T_Kod.Tag) = 0 Then
            SORU("Uyarı", "Cari seçilmeden sorgu çalıştırılamaz.", "T")
            HL_Cari2.Focus()
            Exit Sub
        End If
        ' FARE is called with 1 before the search and query and with 0 once the table is in hand.
        ' Any new early exit between these two calls should also call FARE(Me, 0).
        FARE(Me, 1)
        ' BUL receives, in this order, the selected sales IDs, the two text box values, the
        ' customer id and the selected warehouse IDs. The query below runs only after BUL returns.
        BUL(CbM_Sat2.X_Secilenler("ID"), Ttextbox3.TextBox1.Text, Ttextbox4.TextBox1.Text, Val(HL_Cari2.T_Kod.Tag), CbM_Depo.X_Secilenler("ID"))

        Dim SRG As String = ""
        Dim DT As New DataTable
        Dim FRR As New FR_Goster

        SRG = ""
        SRG = "SELECT tbl_gsmik.a_user, tbl_gsmik.a_id, tbl_gsmik.a_gir, tbl_gsmik.a_cik, tbl_gsmik.a_girmaliyet, tbl_gsmik.a_cikmaliyet, YAZAR.a_kod AS YAZAR_KODU, " &
            " YAZAR.a_adi AS YAZAR_ADI, YAYIN.a_kod AS YAYIN_KODU, YAYIN.a_adi AS YAYIN_ADI, STOK.a_kod, STOK.a_adi, STOK.a_aadi, STOK.a_birim, STOK.a_tur, " &
            " STOK.a_ekod, STOK.a_eadi, STOK.a_okod, STOK.a_barkod, STOK.a_1birim, STOK.a_1brmcar, STOK.a_2birim, STOK.a_2brmcar, STOK.a_alkdvor, STOK.a_sakdvor, " &
            " STOK.a_aisk, STOK.a_sisk, STOK.a_acik, STOK.a_giren, STOK.a_cikan, STOK.a_kalan, STOK.a_afiyat, STOK.a_sfiyat, STOK.a_flkul, STOK.a_afliste, STOK.a_sfliste, " &
            " STOK.a_cuser, STOK.a_cdate, STOK.a_ctime, STOK.a_muser, STOK.a_mdate, STOK.a_mtime, STOK.a_bloke, STOK.a_grup1, STOK.a_grup2, STOK.a_grup3, " &
            " STOK.a_aon, STOK.a_son, STOK.a_afkurid, STOK.a_sfkurid, STOK.a_fcarp, STOK.a_yazar, STOK.a_yayinevi, STOK.a_malim, STOK.a_muretim_giris, " &
            " STOK.a_malim_iade, STOK.a_mdiger_giris, STOK.a_malim_indirim, STOK.a_msatis, STOK.a_msarf, STOK.a_mfire, STOK.a_msatis_iade, STOK.a_msatis_indirim, " &
            " STOK.a_mdiger_cikis, STOK.a_otvid, STOK.a_kresim, STOK.a_bresim, STOK.a_ofiyat1, STOK.a_ofiyat2, STOK.a_ofiyat3, STOK.a_ofiyat4, STOK.a_ofiyat5, " &
            " STOK.a_ofiyat6, STOK.a_ofkurid1, STOK.a_ofkurid2, STOK.a_ofkurid3, STOK.a_ofkurid4, STOK.a_ofkurid5, STOK.a_ofkurid6, STOK.a_puan, STOK.a_tplu, " &
            " STOK.a_ykasa, STOK.a_bartip, STOK.a_marka, STOK.a_model, STOK.a_raf, STOK.a_grup4, STOK.a_grup5, STOK.a_grup6, STOK.a_intpfiyat, STOK.a_intvfiyat, " &
            " STOK.a_akpas, STOK.a_pesfkurid, STOK.a_vadfkurid, STOK.a_mailkgilkc, STOK.a_mailkgilkctar, STOK.a_masongilkc, STOK.a_masongilkctar, STOK.a_mayuragort, " &
            " STOK.a_mayuragorttar, STOK.a_1brmbar, STOK.a_1brmfiy, STOK.a_1brmkurid, STOK.a_2brmbar, STOK.a_2brmfiy, STOK.a_2brmkurid, STOK.a_oivy, " &
            " STOK.a_mauretim, STOK.a_mauretimtar, STOK.a_xen, STOK.a_xboy, STOK.a_xyuk, STOK.a_xagir, STOK.a_xrenk, STOK.a_xursur, STOK.a_resim, STOK.a_selo, STOK.a_kdvdh " &
            " FROM tbl_gsmik INNER JOIN"
        ' The stock join is INNER, so tbl_gsmik rows whose a_id has no stock row are dropped.
        ' Publisher and author are LEFT joins, so a stock item without them still appears, with
        ' null YAYIN_ and YAZAR_ columns. KUL.TFRM prefixes these three table names but not
        ' tbl_gsmik.
        SRG &= " " & KUL.TFRM & "stok AS STOK ON tbl_gsmik.a_id = STOK.a_id LEFT OUTER JOIN"
        SRG &= " " & KUL.TFRM & "yayinevi AS YAYIN ON STOK.a_yayinevi = YAYIN.a_id LEFT OUTER JOIN"
        SRG &= " " & KUL.TFRM & "yazar AS YAZAR ON STOK.a_yazar = YAZAR.a_id"
        ' Only rows whose a_user equals the numeric value of KUL.KOD are read. A non-numeric code
        ' becomes 0 through Val.
        SRG &= " WHERE(tbl_gsmik.a_user = " & Val(KUL.KOD) & ")"
        DT = SQL_TABLO(SRG, "T", False, False, False)

        FARE(Me, 0)

        ' R_TUR "DATA" with an empty R_SQL passes the table already read through R_VERI, and
        ' r_caristok1.frx is the report layout. The window opens as a child of F_ANA and the
        ' handler does not wait for it.
        FRR.R_TUR = "DATA"
        FRR.R_SQL = ""
        FRR.R_VERI = DT
        FRR.R_DOSYA = "r_caristok1.frx"
        FRR.MdiParent = F_ANA
        FRR.Show()

    End Sub


    ''' <summary>
    ''' Each case compares ComboBox1's text with the translation Sozlukde_Bul returns for the
    ''' current L_LISAN, so the item texts must match those translations exactly. Only the
    ''' transfer-entry case shows Label29 and CbM_Depo_Cik. The Case Else state is identical to the
    ''' sales case.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case ComboBox1.Text
            Case Sozlukde_Bul("Satışlar", L_LISAN)
                CbM_Sat.Enabled = True
                CbM_Al.Enabled = False
                Label29.Visible = False
                CbM_Depo_Cik.Visible = False
            Case Sozlukde_Bul("Alışlar", L_LISAN)
                CbM_Sat.Enabled = False
                CbM_Al.Enabled = True
                Label29.Visible = False
                CbM_Depo_Cik.Visible = False
            Case Sozlukde_Bul("Transfer Giriş", L_LISAN)
                CbM_Sat.Enabled = False
                CbM_Al.Enabled = False
                Label29.Visible = True
                CbM_Depo_Cik.Visible = True

            Case Sozlukde_Bul("Stok", L_LISAN)
                CbM_Sat.Enabled = False
                CbM_Al.Enabled = False
                Label29.Visible = False
                CbM_Depo_Cik.Visible = False
            Case Else
                CbM_Sat.Enabled = True
                CbM_Al.Enabled = False
                Label29.Visible = False
                CbM_Depo_Cik.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' When CB_Sip1's selected value is 49, Panel4 is shown and nothing is saved. Any other value
    ''' goes straight to Siparis_Kaydet with the first grid's controls.
    ''' </summary>
    Private Sub BT_Sip1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Sip1.Click
        If Val(CB_Sip1.SelectedValue) = 49 Then
            Panel4.Visible = True
            Exit Sub
        End If
        Siparis_Kaydet(1)
    End Sub

    ''' <summary>
    ''' Builds a transfer slip that moves stock from CB_CDepo's warehouse to CB_GDepo's warehouse.
    ''' It is dated TTAR.TARIH, has every header amount at zero and uses an exchange rate of 1.
    ''' </summary>
    Private Sub DepoTranfer_Ekle()
        Dim AFAT_CLS As New X_DepoTransfer
        Dim AFDET_CLS As New X_DepoTransfer.Belge_Detay
        Dim i As Long = 0
        Dim FID As Long = 0
        Dim STK_I As Long = 0
        Dim KNS As String = ""
        AFAT_CLS.Belge_Baslik_Temizle()
        AFAT_CLS.Belge_Satirlari_Temizle()
        FID = 0
        AFAT_CLS.Belge_Baslik.Evrak_Turu = 49
        AFAT_CLS.Belge_Baslik.Acik_Kapali = "A"
        AFAT_CLS.Belge_Baslik.Aciklaması = ""
        AFAT_CLS.Belge_Baslik.Adres_Id = 0
        AFAT_CLS.Belge_Baslik.Belge_Nosu = ""
        AFAT_CLS.Belge_Baslik.Cari_Id = 0
        AFAT_CLS.Belge_Baslik.Cikti_Turu = "E"
        AFAT_CLS.Belge_Baslik.Cikis_Depo_Id = Val(CB_CDepo.SelectedValue)
        AFAT_CLS.Belge_Baslik.Giris_Depo_Id = Val(CB_GDepo.SelectedValue)
        AFAT_CLS.Belge_Baslik.Doviz_Id = 0
        AFAT_CLS.Belge_Baslik.Doviz_Kuru = 1
        AFAT_CLS.Belge_Baslik.Fatura_Baglantisi = 0
        AFAT_CLS.Belge_Baslik.Fatura_Cari_Adi = ""
        AFAT_CLS.Belge_Baslik.Fatura_Cari_AdresSat1 = ""
        AFAT_CLS.Belge_Baslik.Fatura_Cari_AdresSat2 = ""
        AFAT_CLS.Belge_Baslik.Fatura_Cari_VergiDairesi = ""
        AFAT_CLS.Belge_Baslik.Fatura_Cari_VergiNo = ""
        AFAT_CLS.Belge_Baslik.Fatura_Grup_Turu = 0
        AFAT_CLS.Belge_Baslik.Fiyat_Listesi_Id = 0
        AFAT_CLS.Belge_Baslik.Genel_Iskontosu = 0
        AFAT_CLS.Belge_Baslik.Irsaliye_Nosu = ""
        AFAT_CLS.Belge_Baslik.Irsaliye_Tarihi = TTAR.TARIH
        AFAT_CLS.Belge_Baslik.Islem_Nosu = ""
        AFAT_CLS.Belge_Baslik.Islem_Yeri = ""
        AFAT_CLS.Belge_Baslik.Islem_Yeri_Id = 0
        AFAT_CLS.Belge_Baslik.Islem_Yeri_Tur = 49
        AFAT_CLS.Belge_Baslik.Kapama_Taksit_Sayisi = 0
        AFAT_CLS.Belge_Baslik.Kapama_Turu = 1
        AFAT_CLS.Belge_Baslik.Kapama_Yeri = 0
        AFAT_CLS.Belge_Baslik.Kdv_Tevkifat_Orani = 0
        AFAT_CLS.Belge_Baslik.Komisyon_Tutari = 0
        AFAT_CLS.Belge_Baslik.Ozel_Iletisim_Vergi_Orani = 0
        AFAT_CLS.Belge_Baslik.Komisyon_Tutari = 0
        AFAT_CLS.Belge_Baslik.Personel_Id = 0
        AFAT_CLS.Belge_Baslik.Puan_Kapama_Taksit_Sayisi = 0
        AFAT_CLS.Belge_Baslik.Puan_Kapama_Turu = 0
        AFAT_CLS.Belge_Baslik.Puan_Kapama_Yeri = 0
        AFAT_CLS.Belge_Baslik.Siparis_Nosu = ""
        AFAT_CLS.Belge_Baslik.Sube_Id = 0
        AFAT_CLS.Belge_Baslik.Tarihi = TTAR.TARIH
        AFAT_CLS.Belge_Baslik.Vade_Tarihi = TTAR.TARIH
        AFAT_CLS.Belge_Baslik.Vardiya_Id = 0

        STK_I = 0
        ' Only XGrid2 rows whose a_49_Id is 0 become lines. Each line takes the stock id, name,
        ' unit and a_afiyat price from its row, a quantity of 1, and the exit warehouse as its
        ' Depo_Id. STK_I counts the lines added.
        For i = 0 To XGrid2.RowCount - 1
            If XGrid2.X_NULN(i, "a_49_Id") = 0 Then
                AFDET_CLS = New X_DepoTransfer.Belge_Detay
                AFDET_CLS.Depo_Id = Val(CB_CDepo.SelectedValue)
                AFDET_CLS.Fatura_Cikti = "E"
                AFDET_CLS.Fatura_Fiyat = XGrid2.X_NULD(i, "a_afiyat")
                AFDET_CLS.Masref_Merkezi = 0
                AFDET_CLS.Masref_Yeri = 0
                AFDET_CLS.Satir_Aciklamasi = XGrid2.X_NULA(i, "a_adi")
                AFDET_CLS.Satir_Doviz_Id = 0
                AFDET_CLS.Satir_Doviz_Kuru = 1
                AFDET_CLS.Satir_Durum_Tarihi = TTAR.TARIH
                AFDET_CLS.Satir_Durumu = ""
                AFDET_CLS.Satir_Genel_İskonto_Orani = 0
                AFDET_CLS.Satir_Genel_İskonto_Tutari = 0
                AFDET_CLS.Satir_Iskonto_1_Oran = 0
                AFDET_CLS.Satir_Iskonto_2_Oran = 0
                AFDET_CLS.Satir_Iskonto_3_Oran = 0
                AFDET_CLS.Satir_Iskonto_4_Oran = 0
                AFDET_CLS.Satir_Iskonto_5_Oran = 0
                AFDET_CLS.Satir_Iskonto_6_Oran = 0
                AFDET_CLS.Satir_Islem_Birim_Fiyati = XGrid2.X_NULD(i, "a_afiyat")
                AFDET_CLS.Satir_Islem_Birim_Miktari = 1
                AFDET_CLS.Satir_Islem_Birimi = XGrid2.X_NULA(i, "a_birim")
                AFDET_CLS.Satir_Kdv_Orani = 0
                AFDET_CLS.Satir_Ozel_Iletisim_Vergi_Orani = 0
                AFDET_CLS.Satir_Ozel_Tuketim_Vergisi_Orani = 0
                AFDET_CLS.Satir_Personel_Id = 1
                AFDET_CLS.Stok_Id = XGrid2.X_NULN(i, "a_id")
                AFAT_CLS.Belge_Satirlari.Add(AFDET_CLS)
                STK_I = STK_I + 1
            End If
        Next

        ' With no qualifying rows the routine returns without saving and without any message.
        ' Belge_Ekle returns the new slip id, and 0 means failure; in that case Hata_text holds
        ' the reason shown to the user.
        If STK_I = 0 Then Exit Sub
        FID = AFAT_CLS.Belge_Ekle()
        If FID = 0 Then
            MKUTU("Hata : " & AFAT_CLS.Hata_text, "T", "Uyarı")
            Exit Sub
        End If
        MKUTU("Depo Transfer Fişi Eklendi", "T", "Uyarı")
        Exit Sub

    End Sub
    ''' <summary>
    ''' Saves the second grid's rows as an order, using CB_Sip2 for the type and HL_Cari3 for the
    ''' customer.
    ''' </summary>
    Private Sub BT_Sip2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Sip2.Click
        Siparis_Kaydet(2)
    End Sub

    ''' <summary>
    ''' Builds and saves one order from a whole grid. The header is marked "H" for both
    ''' Cariye_Yansit and Stoga_Yansit, and every date field is set to TTAR.TARIH.
    ''' </summary>
    Private Sub Siparis_Kaydet(ByVal Yer As Integer)
        Dim SipTurId As String = ""
        Dim i1 As Integer = 0
        Dim Cari_Id As Long = 0
        Dim DT As New DataTable
        Dim i As Long = 0
        Dim j As Integer = 0
        Dim Sipariş_No As Long = 0



        ' Yer 1 takes the order type from CB_Sip1, the customer from HL_Cari2 and the rows from
        ' XGrid2. Any other Yer value uses CB_Sip2, HL_Cari3 and XGrid3.
        If Yer = 1 Then
            i1 = Val(CB_Sip1.SelectedValue)
            Cari_Id = Val(HL_Cari2.T_Kod.Tag)
            DT = XGrid2.DataSource
        Else
            i1 = Val(CB_Sip2.SelectedValue)
            Cari_Id = Val(HL_Cari3.T_Kod.Tag)
            DT = XGrid3.DataSource
        End If

        ' Mas_Tur carries the selected order type i1. The same value also decides the price and
        ' tax fields of each line further down.
        Dim SIP_CLS As New X_Siparis
        SIP_CLS.Siparis_Baslik.Mas_Tur = i1
        SIP_CLS.Siparis_Baslik.Aciklamasi = ""
        SIP_CLS.Siparis_Baslik.Ambalaj_Sekli = ""
        SIP_CLS.Siparis_Baslik.Belge_Nosu = ""
        SIP_CLS.Siparis_Baslik.Bloke = 0
        SIP_CLS.Siparis_Baslik.Cari_Id = Cari_Id
        SIP_CLS.Siparis_Baslik.Cariye_Yansit = "H"
        SIP_CLS.Siparis_Baslik.Cikis_Depo_Id = 0
        ' The header warehouse is the user's KUL.ID_DEPO, and each line below uses the same Depo_Id.
        SIP_CLS.Siparis_Baslik.Depo_Id = Val(KUL.ID_DEPO)
        SIP_CLS.Siparis_Baslik.Doviz_Id = 0
        SIP_CLS.Siparis_Baslik.Doviz_Kuru = 1
        SIP_CLS.Siparis_Baslik.Fiyat_Liste_Id = 0
        SIP_CLS.Siparis_Baslik.Gelen_Siparis = 0
        SIP_CLS.Siparis_Baslik.Genel_Iskonto_Yuzde = 0
        SIP_CLS.Siparis_Baslik.Islem_Nosu = ""
        SIP_CLS.Siparis_Baslik.Islem_Yer_Id = 0
        SIP_CLS.Siparis_Baslik.Islem_Yer_Tur = 0
        SIP_CLS.Siparis_Baslik.Islem_Yeri = "SİPARİS"
        SIP_CLS.Siparis_Baslik.Kayit_Tarihi = TTAR.TARIH
        SIP_CLS.Siparis_Baslik.Kdv_Tevkifat_Oran = 0
        SIP_CLS.Siparis_Baslik.Nakliye_Sekli = ""
        SIP_CLS.Siparis_Baslik.Odeme_Sekli = ""
        SIP_CLS.Siparis_Baslik.Sevkiyat_Sekli = ""
        SIP_CLS.Siparis_Baslik.Siparis_Alis_Turu = 0
        SIP_CLS.Siparis_Baslik.Stoga_Yansit = "H"
        SIP_CLS.Siparis_Baslik.Sube_Id = 0
        SIP_CLS.Siparis_Baslik.Teslim_Tarihi = TTAR.TARIH
        SIP_CLS.Siparis_Baslik.Vade_Tarihi = TTAR.TARIH
        SIP_CLS.Siparis_Baslik.Web_Onay = 0

        ' Every row becomes one line with quantity 1 in the stock card's S03_1birim unit.
        ' ST_KART.BUL loads the card for the row's a_id into ST_KART.SKART, and the assignments
        ' below read from it, so BUL must run first.
        For j = 0 To DT.Rows.Count - 1
            Dim SDET As New X_Siparis.Veri_SipDet
            ST_KART.BUL(NULN(DT, j, "a_id"))
            SDET.Aciklama = ""
            SDET.Asorti_Id = 0
            SDET.Asorti_Miktar = 0
            SDET.Atama_Tarihi = TTAR.TARIH
            SDET.Barkod = ""
            SDET.Bloke = 0
            SDET.Depo_Id = Val(KUL.ID_DEPO)
            SDET.Doviz_Id = 0
            SDET.Doviz_Kuru = 1
            SDET.Durum = ""
            SDET.Genel_Iskonto_Orani = 0
            SDET.Indirim = 0
            SDET.Iskonto_Orani = 0
            ' When i1 is 33, the line takes S06_sfiyat and S08_sakdvor from the card; any other
            ' type takes S05_afiyat and S07_alkdvor. For example, with i1 = 33 and a card whose
            ' S06_sfiyat is 12.5, the line price is 12.5 whatever S05_afiyat holds.
            If i1 = 33 Then
                SDET.Islem_Birim_Fiyati = ST_KART.SKART.S06_sfiyat
            Else
                SDET.Islem_Birim_Fiyati = ST_KART.SKART.S05_afiyat
            End If

            SDET.Islem_Birim_Miktari = 1
            SDET.Islem_Birimi = ST_KART.SKART.S03_1birim
            If i1 = 33 Then
                SDET.Kdv_Orani = ST_KART.SKART.S08_sakdvor
            Else
                SDET.Kdv_Orani = ST_KART.SKART.S07_alkdvor
            End If

            SDET.Ozellik_Diger = ""
            SDET.Ozellik_Ebat = ""
            SDET.Ozellik_Kagit = ""
            SDET.Ozellik_Keski = ""
            SDET.Ozellik_Musellit = ""
            SDET.Ozellik_Renk = ""
            SDET.Ozellik_Selefon = ""
            SDET.Ozellik_Yapistirma = ""
            SDET.Personel_Id = 0
            SDET.Recete_Id = 0
            SDET.Referans_Sira = 0
            SDET.Siparis_Tarihi = TTAR.TARIH
            ' Stok_Id comes from the loaded card's S00_id, not directly from the grid row.
            SDET.Stok_Id = ST_KART.SKART.S00_id
            SDET.Telefon = ""
            SIP_CLS.Siparis_Satir_Ekle(SDET)
            i = i + 1
        Next
        ' i counts the lines added, so an empty grid saves nothing and shows no message.
        ' Siparis_Ekle returns the order number, and 0 is treated as failure.
        If i > 0 Then
            Sipariş_No = SIP_CLS.Siparis_Ekle()
            If Sipariş_No = 0 Then

                MKUTU("Sipariş Eklenemedi", "T", "Uyarı")
            Else
                MKUTU("Sipariş Eklendi", "T", "Bilgi")
            End If
        End If
    End Sub

    Private Sub XGrid2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid2.Load

    End Sub

    ''' <summary>
    ''' Opens the stock movement window for the focused row of the grid last recorded in Cagiran.
    ''' Grid 1 reads the name from Stok_Adi, while grids 2 and 3 use a_adi. For any other Cagiran,
    ''' Stok_ID and the label keep their previous values, but the window is still shown and
    ''' refreshed.
    ''' </summary>
    Private Sub SU_MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem7.Click
        Select Case Cagiran
            Case 1
                genel.F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
                genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "Stok_Adi") & " Hareket Kayıtları"
            Case 2

                genel.F_STOKHRK.Stok_ID = NULN(XGrid2, XGrid2.X_Secili_Satir, "a_id")
                genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid2, XGrid2.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
            Case 3

                genel.F_STOKHRK.Stok_ID = NULN(XGrid3, XGrid3.X_Secili_Satir, "a_id")
                genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid3, XGrid3.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
            Case Else

        End Select
        ' The customer filter and FTUR are reset to 0 and the date is set to TTAR.TARIH before the
        ' window is made visible. HareketBulGetir runs last, so it reads these values.
        genel.F_STOKHRK.Cari_ID = 0
        genel.F_STOKHRK.FTUR = 0
        genel.F_STOKHRK.Tarih = TTAR.TARIH
        genel.F_STOKHRK.Visible = True
        genel.F_STOKHRK.HareketBulGetir()
    End Sub

    ''' <summary>
    ''' Picks the stock from the grid named by Cagiran in the same way as the movement menu item. It
    ''' then shows F_STOKSIPHAR with customer 0, FTUR 0 and TTAR.TARIH, and calls SIP_BUL after
    ''' those values are set.
    ''' </summary>
    Private Sub SU_MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem8.Click
        Select Case Cagiran
            Case 1
                genel.F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
                genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "Stok_Adi") & " Hareket Kayıtları"
            Case 2

                genel.F_STOKHRK.Stok_ID = NULN(XGrid2, XGrid2.X_Secili_Satir, "a_id")
                genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid2, XGrid2.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
            Case 3

                genel.F_STOKHRK.Stok_ID = NULN(XGrid3, XGrid3.X_Secili_Satir, "a_id")
                genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid3, XGrid3.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
            Case Else

        End Select
        genel.F_STOKSIPHAR.Cari_ID = 0
        genel.F_STOKSIPHAR.FTUR = 0
        genel.F_STOKSIPHAR.Tarih = TTAR.TARIH
        genel.F_STOKSIPHAR.Visible = True

        genel.F_STOKSIPHAR.SIP_BUL()


    End Sub

    Private Sub XGrid1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid1.Load

    End Sub

    ''' <summary>
    ''' Each focus change in a grid, whether of row or column, records that grid's number in Cagiran
    ''' before calling Row_Col_Degisti. The context menu handlers rely on this value to know which
    ''' grid to read.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Cagiran = 1
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Cagiran = 1
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid2_XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid2.XGrid_FocusedColumnChanged
        Cagiran = 2
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid2_XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid2.XGrid_FocusedRowChanged
        Cagiran = 2
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid3_XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid3.XGrid_FocusedColumnChanged
        Cagiran = 3
        Row_Col_Degisti()
    End Sub

    Private Sub XGrid3_XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid3.XGrid_FocusedRowChanged
        Cagiran = 3
        Row_Col_Degisti()

    End Sub

End Class
