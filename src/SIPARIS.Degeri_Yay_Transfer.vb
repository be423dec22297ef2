' These handlers sit on an order-entry form. They let the user pick a price list and a reservation
' warehouse, copy one grid cell's value down the remaining order lines, and open the account card
' and linked-document dialogs. They also create or remove warehouse transfer documents for the
' order and open the recipe material-need report. Each "_Yay" menu handler reads the value from
' the focused row and passes its own Tag as the target column code to Degeri_Yay. The order is
' identified by K_ID and FTUR.Tag. The destination warehouse lives in TextBox13.Tag, which
' B_RezDep_Click sets and which both Depo_Trans_Kes and the material report read.
Imports DevExpress.XtraEditors.Controls
Imports eyaz

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form


    Private Sub B_FLST_Click(sender As Object, e As EventArgs) Handles B_FLST.Click
        ' Val returns 0 for an empty or non-numeric Tag, so this guard also covers the case where
        ' no account was ever chosen.
        If Val(TextBox19.Tag) = 0 Then eyazdll4.MKUTU("Cari Hesap Seçilmeden Fiyat Listesi Seçilemez.", "T", "Uyarı") : Exit Sub
      
        Dim FRM As New FListe_Y
        FRM.Cari_Id = Val(TextBox19.Tag)
        FRM.ShowDialog()

        ' The dialog reports its outcome through Tag: "1" means a list was chosen and "-1" means
        ' clear the current one. Any other value leaves the current price list untouched.
        If FRM.Tag = "1" Then
            ' Name and id are read from the dialog's grid here, before FRM.Dispose releases it.
            L_FLISTE.Text = FRM.DGV1.X_NULA(FRM.DGV1.X_Secili_Satir, "a_adi")
            L_FLISTE.Tag = FRM.DGV1.X_NULN(FRM.DGV1.X_Secili_Satir, "a_id")
        End If
        If FRM.Tag = "-1" Then
            L_FLISTE.Text = "" : L_FLISTE.Tag = 0
        End If

        FRM.Dispose()
    End Sub


    Private Sub Miktar_Yay_Click(sender As Object, e As EventArgs) Handles Miktar_Yay.Click
        ' Each menu item's Tag must hold the Degeri_Yay column code: 1 quantity, 2 unit price, 3
        ' VAT, 4 discount, 5 line text, 6 personnel. A Tag outside 1–6 writes nothing and moves no
        ' column focus.
        Call Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmmik"), Val(Miktar_Yay.Tag))
    End Sub

    Private Sub BrmFiyat_Yay_Click(sender As Object, e As EventArgs) Handles BrmFiyat_Yay.Click
        Call Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmfiy"), Val(BrmFiyat_Yay.Tag))
    End Sub

    Private Sub Kdv_Yay_Click(sender As Object, e As EventArgs) Handles Kdv_Yay.Click
        Call Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "skdvo"), Val(Kdv_Yay.Tag))
    End Sub

    Private Sub Isk_Yay_Click(sender As Object, e As EventArgs) Handles Iskonto_Yay.Click
        Call Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sisko"), Val(Iskonto_Yay.Tag))
    End Sub

    Private Sub Ack_Yay_Click(sender As Object, e As EventArgs) Handles SatırAciklama_Yay.Click
        ' The line text is read as a string, and case 5 of Degeri_Yay keeps it a string through
        ' CStr.
        Call Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sack"), Val(SatırAciklama_Yay.Tag))
    End Sub


    ''' <summary>
    ''' Copies Deger into the column chosen by Yer on row Satir and on every row below it. For
    ''' example, Satir = 2 in a 5-row grid updates rows 2, 3 and 4. Rows whose a_reftur is SPK, DPK
    ''' or RBK are skipped, and only a single warning is raised for them after the loop.
    ''' </summary>
    Private Sub Degeri_Yay(Satir As Integer, Deger As Object, Yer As Integer)
        ' When the save button shows the XL_ONAYIPTAL caption, the document is treated as
        ' confirmed and no row is changed.
        If BFis_Kaydet.Text = eyazdll4.XL_ONAYIPTAL Then eyazdll4.MKUTU("Onaylanmış Belge Değiştirilemez. ", "T", "Uyarı") : Exit Sub

        Dim satr As Integer
        Dim Paket_Uyari As Boolean

        ' The loop starts at the selected row itself, so that row is rewritten with its own value,
        ' and rows above it are never touched.
        For satr = Satir To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(satr, "a_reftur") = "SPK" Or XGrid1.X_NULA(satr, "a_reftur") = "DPK" Or XGrid1.X_NULA(satr, "a_reftur") = "RBK" Then
                Paket_Uyari = True
            Else
                ' CDbl, CStr or CInt is chosen per column. A Deger that cannot be converted throws
                ' here, possibly after earlier rows were already changed.
                Select Case Yer
                    Case 1
                        XGrid1.GridView1.SetRowCellValue(satr, "sbrmmik", CDbl(Deger))
                    Case 2
                        XGrid1.GridView1.SetRowCellValue(satr, "sbrmfiy", CDbl(Deger))
                    Case 3
                        XGrid1.GridView1.SetRowCellValue(satr, "skdvo", CDbl(Deger))
                    Case 4
                        XGrid1.GridView1.SetRowCellValue(satr, "sisko", CDbl(Deger))
                    Case 5
                        XGrid1.GridView1.SetRowCellValue(satr, "sack", CStr(Deger))
                    Case 6
                        XGrid1.GridView1.SetRowCellValue(satr, "perid", CInt(Deger))
                End Select
            End If
        Next

        ' Focus returns to the starting row and to the column that was just propagated.
        XGrid1.GridView1.FocusedRowHandle = Satir
        Select Case Yer
            Case 1
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmmik")
            Case 2
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sbrmfiy")
            Case 3
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skdvo")
            Case 4
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sisko")
            Case 5
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("sack")
            Case 6
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("perid")
        End Select

        ' The flag is set inside the loop so the user sees at most one message, however many rows
        ' were skipped.
        If Paket_Uyari = True Then
            eyazdll4.MKUTU("Paket stok kalemlerinde işlem yapılmadı.", "T", "Uyarı")
        End If
    End Sub

   
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Dim YAZ_SQL As String = ""
        Dim A_ds As New DataTable
        Dim B_ds As New DataTable
        Dim sip_id As Long = 0
        Dim stk_id As Long = 0

        Dim ihtiyac As Long

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Call LStok_Yeterlilik()

    End Sub

    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click
        ' Returns silently when no account is set, unlike B_FLST_Click, which shows a warning.
        If Val(TextBox19.Tag) = 0 Then Exit Sub

        Dim FRM_CARI As New CARI_KartBilgi
        FRM_CARI.Cari_Id = Val(TextBox19.Tag)
        FRM_CARI.ShowDialog()
        FRM_CARI.Dispose()
    End Sub

    Private Sub SiparişBağlıEvrakListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SiparişBağlıEvrakListesiToolStripMenuItem.Click
        ' A zero skar on the selected row blocks opening the linked-document list.
        Dim sipkar As Double = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "skar")
        If sipkar = 0 Then
            eyazdll4.MKUTU("Seçilen Stok Kartı Kapatılmamıştır.", "T", "Uyarı")
            Exit Sub
        End If
        Dim FRM_SLST As New SipTek_Baglanti
        FRM_SLST.GelenYer = "SIPARIS"
        ' GelenSira is 1-based, so grid row 0 is passed as 1.
        FRM_SLST.GelenSira = XGrid1.X_Secili_Satir + 1
        FRM_SLST.GelenIDD = Val(K_ID.Tag)
        FRM_SLST.GelenTUR = Val(FTUR.Tag)
        FRM_SLST.Lbl_BelgeNo.Text = TextBox8.Text
        FRM_SLST.Lbl_Cari.Text = Label27.Text
        FRM_SLST.Lbl_IslemNo.Text = TextBox7.Text
        FRM_SLST.Lbl_Stok.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sadi")
        FRM_SLST.ShowDialog()
        FRM_SLST.Dispose()
    End Sub

    Private Sub B_RezDep_Click(sender As Object, e As EventArgs) Handles B_RezDep.Click
        Dim FRM_DEPO As New A_YARDIM
        FRM_DEPO.YUKLE("AMBAR_Y")
        FRM_DEPO.ShowDialog()

        ' An empty KOD means the lookup closed without a choice, and the previous warehouse stays
        ' in place.
        If FRM_DEPO.KOD <> "" Then
            TextBox13.Text = FRM_DEPO.KOD
            TextBox13.Tag = FRM_DEPO.ID
            Label56.Text = FRM_DEPO.ADI
        End If
        FRM_DEPO.Dispose()
        TextBox13.Focus()
    End Sub

    ''' <summary>
    ''' Onay = 1 creates one transfer document per distinct warehouse on the order's lines; Onay = 0
    ''' deletes every linked document found; any other value does nothing.
    ''' </summary>
    Public Sub Depo_Trans_Kes(Onay As Long)
        ' One X_DepoTransfer instance is reused for every warehouse. Clearing its header and lines
        ' at the top of each pass keeps documents from mixing.
        Dim CLS As New eyaz.X_DepoTransfer
        Dim DETAY As New eyaz.X_DepoTransfer.Belge_Detay
        Dim i As Long = 0
        Dim yenikayit_id As Long = 0
        Dim yenisatir_id As Long = 0

        Dim AR As Long = 0
        Dim YAZ_SQL As String = ""
        Dim FIY_DS As New DataTable
        Dim STK_DS As New DataTable
        Dim DEPO_DS As New DataTable

        If Onay = 1 Then
            ' The GROUP BY returns one row per distinct source warehouse on this order's lines.
            ' For example, lines in warehouses 3, 3 and 7 give two documents, one out of 3 and one
            ' out of 7, both into TextBox13.Tag.
            YAZ_SQL = "SELECT   a_ambar_id"
            YAZ_SQL &= " FROM  "
            YAZ_SQL &= " " + eyazdll4.KUL.tper + "sipdet "
            YAZ_SQL &= " WHERE     (a_id =" & Val(K_ID.Text) & ") AND (a_tur = " & Val(FTUR.Tag) & ")"
            YAZ_SQL &= " GROUP BY a_ambar_id"
            DEPO_DS = eyazdll4.SQL_TABLO(YAZ_SQL, "T", False, False, False)
            For AR = 0 To DEPO_DS.Rows.Count - 1
                CLS.Belge_Baslik_Temizle()
                CLS.Belge_Satirlari_Temizle()
                yenikayit_id = 0
                ' Type 49 is the same value the Onay = 0 branch filters on when it finds these
                ' documents again.
                CLS.Belge_Baslik.Evrak_Turu = 49
                CLS.Belge_Baslik.Acik_Kapali = "A"
                CLS.Belge_Baslik.Aciklaması = Label27.Text
                CLS.Belge_Baslik.Adres_Id = 0
                CLS.Belge_Baslik.Belge_Nosu = ""
                CLS.Belge_Baslik.Cari_Id = 0
                CLS.Belge_Baslik.Cikti_Turu = "E"
                ' Source is the warehouse of the current group; destination is the reservation
                ' warehouse chosen in TextBox13.
                CLS.Belge_Baslik.Cikis_Depo_Id = eyazdll4.NULN(DEPO_DS, AR, "a_ambar_id")
                CLS.Belge_Baslik.Giris_Depo_Id = Val(TextBox13.Tag)
                CLS.Belge_Baslik.Doviz_Id = 0
                CLS.Belge_Baslik.Doviz_Kuru = 1
                CLS.Belge_Baslik.Fatura_Baglantisi = 0
                CLS.Belge_Baslik.Fatura_Cari_Adi = ""
                CLS.Belge_Baslik.Fatura_Cari_AdresSat1 = ""
                CLS.Belge_Baslik.Fatura_Cari_AdresSat2 = ""
                CLS.Belge_Baslik.Fatura_Cari_VergiDairesi = ""
                CLS.Belge_Baslik.Fatura_Cari_VergiNo = ""
                CLS.Belge_Baslik.Fatura_Grup_Turu = 0
                CLS.Belge_Baslik.Fiyat_Listesi_Id = 0
                CLS.Belge_Baslik.Genel_Iskontosu = 0
                CLS.Belge_Baslik.Irsaliye_Nosu = ""
                CLS.Belge_Baslik.Irsaliye_Tarihi = TextBox5.Text
                CLS.Belge_Baslik.Islem_Nosu = ""
                ' Islem_Yeri, Islem_Yeri_Id and Islem_Yeri_Tur record which order produced the
                ' document. The delete branch matches on exactly these values through a_yer,
                ' a_yerid and a_yertur.
                CLS.Belge_Baslik.Islem_Yeri = "SİPARİŞ"
                CLS.Belge_Baslik.Islem_Yeri_Id = Val(K_ID.Text)
                CLS.Belge_Baslik.Islem_Yeri_Tur = Val(FTUR.Tag)
                CLS.Belge_Baslik.Kapama_Taksit_Sayisi = 0
                CLS.Belge_Baslik.Kapama_Turu = 1
                CLS.Belge_Baslik.Kapama_Yeri = 0
                CLS.Belge_Baslik.Kdv_Tevkifat_Orani = 0
                CLS.Belge_Baslik.Komisyon_Tutari = 0
                CLS.Belge_Baslik.Ozel_Iletisim_Vergi_Orani = 0
                CLS.Belge_Baslik.Komisyon_Tutari = 0
                CLS.Belge_Baslik.Personel_Id = 0
                CLS.Belge_Baslik.Puan_Kapama_Taksit_Sayisi = 0
                CLS.Belge_Baslik.Puan_Kapama_Turu = 0
                CLS.Belge_Baslik.Puan_Kapama_Yeri = 0
                CLS.Belge_Baslik.Siparis_Nosu = ""
                CLS.Belge_Baslik.Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                CLS.Belge_Baslik.Tarihi = TextBox5.Text
                CLS.Belge_Baslik.Vade_Tarihi = TextBox5.Text
                CLS.Belge_Baslik.Vardiya_Id = 0
                ' yenisatir_id counts the lines added to this document; it is not a record id. It
                ' decides whether the document is saved at all.
                yenisatir_id = 0

                YAZ_SQL = "SELECT     "
                YAZ_SQL &= " DET.a_stok_id AS sid, "
                YAZ_SQL &= " DET.a_mik AS smik, "
                YAZ_SQL &= " DET.a_brmfiy AS sfiyat, "
                YAZ_SQL &= " STK.a_adi AS sadi "
                YAZ_SQL &= " FROM  "
                YAZ_SQL &= " " + eyazdll4.KUL.tper + "sipdet AS DET LEFT OUTER JOIN"
                YAZ_SQL &= " " + eyazdll4.KUL.tfrm + "stok AS STK ON Det.a_stok_id = STK.a_id    "
                YAZ_SQL &= " WHERE     (DET.a_id =" & Val(K_ID.Text) & ") AND (DET.a_tur = " & Val(FTUR.Tag) & ")"
                YAZ_SQL &= " AND (Det.a_ambar_id=" & eyazdll4.NULN(DEPO_DS, AR, "a_ambar_id") & ")"
                ' The first pass copies this warehouse's order lines with their own quantity and
                ' unit price. The LEFT JOIN keeps lines whose stock record is missing, with an
                ' empty description.
                STK_DS = eyazdll4.SQL_TABLO(YAZ_SQL, "T", False, False, False)
                For i = 0 To STK_DS.Rows.Count - 1
                    DETAY = New eyaz.X_DepoTransfer.Belge_Detay
                    DETAY.Depo_Id = eyazdll4.NULN(DEPO_DS, AR, "a_ambar_id")
                    DETAY.Fatura_Cikti = "E"
                    DETAY.Fatura_Fiyat = eyazdll4.NULD(STK_DS, i, "sfiyat")
                    DETAY.Masref_Merkezi = 0
                    DETAY.Masref_Yeri = 0
                    DETAY.Satir_Aciklamasi = STK_DS.Rows(CInt(i))("sadi").ToString()
                    DETAY.Satir_Doviz_Id = 0
                    DETAY.Satir_Doviz_Kuru = 1
                    DETAY.Satir_Durum_Tarihi = eyazdll4.TTAR.TARIH()
                    DETAY.Satir_Durumu = ""
                    DETAY.Satir_Genel_İskonto_Orani = 0
                    DETAY.Satir_Genel_İskonto_Tutari = 0
                    DETAY.Satir_Iskonto_1_Oran = 0
                    DETAY.Satir_Iskonto_2_Oran = 0
                    DETAY.Satir_Iskonto_3_Oran = 0
                    DETAY.Satir_Iskonto_4_Oran = 0
                    DETAY.Satir_Iskonto_5_Oran = 0
                    DETAY.Satir_Iskonto_6_Oran = 0
                    DETAY.Satir_Islem_Birim_Fiyati = eyazdll4.NULD(STK_DS, i, "sfiyat")
                    DETAY.Satir_Islem_Birim_Miktari = eyazdll4.NULD(STK_DS, i, "smik")
                    DETAY.Satir_Islem_Birimi = ""
                    DETAY.Satir_Kdv_Orani = 0
                    DETAY.Satir_Ozel_Iletisim_Vergi_Orani = 0
                    DETAY.Satir_Ozel_Tuketim_Vergisi_Orani = 0
                    DETAY.Satir_Personel_Id = 1
                    DETAY.Stok_Id = eyazdll4.NULN(STK_DS, i, "sid")
                    CLS.Belge_Satirlari.Add(DETAY)
                    yenisatir_id += 1
                Next

                'REÇETELİ ÜRETİMDEN GELEN KALEMLER
                YAZ_SQL = "SELECT   sipdet.a_tur, sipdet.a_id, sipdet.a_mik, sipdet.a_recete_id, uagacdet.a_stok_id AS hm_s_id, uagacdet.a_brmfiy AS hm_s_fiy, "
                ' Each raw material's transfer quantity is order quantity × material a_mik /
                ' recipe a_adet, e.g. 5 ordered × 3 / 2 = 7.5.
                YAZ_SQL &= " sipdet.a_mik * uagacdet.a_mik / uagacmas.a_adet AS ADET"
                YAZ_SQL &= " FROM  "
                YAZ_SQL &= " " + eyazdll4.KUL.tper + "sipdet AS sipdet INNER JOIN"
                YAZ_SQL &= " " + eyazdll4.KUL.tper + "uagacmas AS uagacmas ON sipdet.a_recete_id = uagacmas.a_id INNER JOIN"
                YAZ_SQL &= " " + eyazdll4.KUL.tper + "uagacdet AS uagacdet ON uagacmas.a_tur = uagacdet.a_tur AND uagacmas.a_id = uagacdet.a_id"
                YAZ_SQL &= " WHERE     (sipdet.a_id =" & Val(K_ID.Text) & ") AND (sipdet.a_tur = " & Val(FTUR.Tag) & ")"
                YAZ_SQL &= " AND (sipdet.a_ambar_id=" & eyazdll4.NULN(DEPO_DS, AR, "a_ambar_id") & ")"
                ' The second pass adds the raw materials of lines that have a recipe. The inner
                ' joins drop lines without a matching recipe, so a recipe line contributes both
                ' itself from the first pass and its materials from this pass.
                FIY_DS = eyazdll4.SQL_TABLO(YAZ_SQL, "T", False, False, False)
                For i = 0 To FIY_DS.Rows.Count - 1
                    DETAY = New eyaz.X_DepoTransfer.Belge_Detay
                    DETAY.Depo_Id = eyazdll4.NULN(DEPO_DS, AR, "a_ambar_id")
                    DETAY.Fatura_Cikti = "E"
                    DETAY.Fatura_Fiyat = eyazdll4.NULD(FIY_DS, i, "hm_s_fiy")
                    DETAY.Masref_Merkezi = 0
                    DETAY.Masref_Yeri = 0
                    ' The material name is looked up by stock id one row at a time, because this
                    ' query returns ids and prices only.
                    DETAY.Satir_Aciklamasi = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm + "stok", "a_id", "a_adi", eyazdll4.NULN(FIY_DS, i, "hm_s_id"))
                    DETAY.Satir_Doviz_Id = 0
                    DETAY.Satir_Doviz_Kuru = 1
                    DETAY.Satir_Durum_Tarihi = eyazdll4.TTAR.TARIH()
                    DETAY.Satir_Durumu = ""
                    DETAY.Satir_Genel_İskonto_Orani = 0
                    DETAY.Satir_Genel_İskonto_Tutari = 0
                    DETAY.Satir_Iskonto_1_Oran = 0
                    DETAY.Satir_Iskonto_2_Oran = 0
                    DETAY.Satir_Iskonto_3_Oran = 0
                    DETAY.Satir_Iskonto_4_Oran = 0
                    DETAY.Satir_Iskonto_5_Oran = 0
                    DETAY.Satir_Iskonto_6_Oran = 0
                    DETAY.Satir_Islem_Birim_Fiyati = eyazdll4.NULD(FIY_DS, i, "hm_s_fiy")
                    DETAY.Satir_Islem_Birim_Miktari = eyazdll4.NULD(FIY_DS, i, "ADET")
                    DETAY.Satir_Islem_Birimi = ""
                    DETAY.Satir_Kdv_Orani = 0
                    DETAY.Satir_Ozel_Iletisim_Vergi_Orani = 0
                    DETAY.Satir_Ozel_Tuketim_Vergisi_Orani = 0
                    DETAY.Satir_Personel_Id = 1
                    DETAY.Stok_Id = eyazdll4.NULN(FIY_DS, i, "hm_s_id")
                    CLS.Belge_Satirlari.Add(DETAY)
                    yenisatir_id += 1
                Next

                ' A warehouse group that yields no lines produces no document.
                If yenisatir_id <> 0 Then
                    yenikayit_id = CLS.Belge_Ekle
                    ' Belge_Ekle returns 0 on failure. Exit Sub then stops the remaining
                    ' warehouses, while documents already saved for earlier warehouses stay in
                    ' place.
                    If yenikayit_id = 0 Then eyazdll4.MKUTU("Hata : " & CLS.Hata_text, "T", "Uyarı") : Exit Sub
                End If
            Next
        End If

        If Onay = 0 Then
            YAZ_SQL = "SELECT a_tur, a_id, a_ambar_id, a_oplan_id, a_yer, a_yertur, a_yerid "
            YAZ_SQL &= " FROM " & eyazdll4.KUL.tper & "stkhmas"
            ' These documents are found only through the type 49 and SİPARİŞ/type/id link written
            ' into the header when they were created.
            YAZ_SQL &= " WHERE a_tur = 49 AND a_yer = N'SİPARİŞ' and a_yertur = " & Val(FTUR.Tag) & " AND a_yerid = " & Val(K_ID.Text) & ""
            FIY_DS = eyazdll4.SQL_TABLO(YAZ_SQL, "T", False, False, False)
            If FIY_DS.Rows.Count <> 0 Then
                ' The document in every returned row is deleted.
                For i = 0 To FIY_DS.Rows.Count - 1
                    CLS.Belge_Sil(eyazdll4.NULN(FIY_DS, i, "a_id"))
                Next
            End If
        End If
    End Sub

    Private Sub ÜretimMalzemeİhtiyaçListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜretimMalzemeİhtiyaçListesiToolStripMenuItem.Click
        ' A disabled Button7 is treated as a finalized document, and no report is produced from
        ' it.
        If Button7.Enabled = False Then
            eyazdll4.SORU("Uyarı", "Kesinleşmiş belge üzerinden Üretim Malzeme İhtiyaç Listesi Alınamaz.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        Dim YAZ_SQL As String = ""
        Dim TBL_veri As New DataTable
        Dim TBL_veri1 As New DataTable

        Dim FRM_Aktar As New FR_Goster

        YAZ_SQL = ""
        ' Gereken sums material quantity / recipe a_adet × ordered quantity over the order's
        ' lines. For example, orders of 4 and 6 for a recipe with a_adet 2 using 3 units give
        ' 3/2×4 + 3/2×6 = 15. The fark column is warehouse stock minus that need, so ORDER BY fark
        ' lists the largest shortages first.
        YAZ_SQL = "SELECT     uagacdet.a_stok_id, stok.a_kod, stok.a_adi, SUM(uagacdet.a_mik / uagacmas.a_adet * sipdet.a_mik) AS Gereken, stok.a_kalan, stokdeg.a_kalan AS Depo_Kalan, "
        YAZ_SQL &= " stokdeg.a_kalan - SUM(uagacdet.a_mik / uagacmas.a_adet * sipdet.a_mik) AS fark"
        YAZ_SQL &= " FROM  "
        YAZ_SQL &= " " + eyazdll4.KUL.tper + "sipdet AS sipdet INNER JOIN"
        ' Here the order line's recipe id is matched directly to uagacdet.a_id, and uagacmas is
        ' joined afterwards for the a_adet divisor.
        YAZ_SQL &= " " + eyazdll4.KUL.tper + "uagacdet AS uagacdet ON sipdet.a_recete_id = uagacdet.a_id INNER JOIN"
        YAZ_SQL &= " " + eyazdll4.KUL.tper + "uagacmas AS uagacmas ON uagacdet.a_tur = uagacmas.a_tur AND uagacdet.a_id = uagacmas.a_id INNER JOIN"
        YAZ_SQL &= " " + eyazdll4.KUL.tfrm + "stok AS stok ON uagacdet.a_stok_id = stok.a_id INNER JOIN"
        YAZ_SQL &= " " + eyazdll4.KUL.tfrm + "stokdeg AS stokdeg ON uagacdet.a_stok_id = stokdeg.a_id"
        ' stokdeg is limited to the warehouse in TextBox13.Tag. Any material with no stokdeg row
        ' for that warehouse is dropped by the inner join and never appears in the report.
        YAZ_SQL &= " WHERE     (sipdet.a_tur = " & Val(FTUR.Tag) & ") AND (sipdet.a_id = " & Val(K_ID.Text) & ") AND (sipdet.a_recete_id <> 0) AND (stokdeg.a_ambid = " & Val(TextBox13.Tag) & ")"
        YAZ_SQL &= " GROUP BY uagacdet.a_stok_id, stok.a_kod, stok.a_adi, stok.a_kalan, stokdeg.a_kalan"
        YAZ_SQL &= " ORDER BY fark"

        ' The same query fills both tables, which are handed to the report as R_VERI and R_VERI1.
        TBL_veri = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, YAZ_SQL, "T", False, False, False, False)
        TBL_veri1 = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, YAZ_SQL, "T", False, False, False, False)

        FRM_Aktar.R_TUR = "DATA1"
        FRM_Aktar.R_VERI = TBL_veri
        FRM_Aktar.R_VERI1 = TBL_veri1
        FRM_Aktar.R_DOSYA = "r_sipuretim.frx"
        FRM_Aktar.R_SQL = ""
        ' The report opens as a non-modal MDI child, so it is not disposed here.
        FRM_Aktar.MdiParent = genel.F_ANA
        FRM_Aktar.Show()

    End Sub

    Private Sub PersonelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Personel_Yay.Click
        ' The personnel id is read as a number and written back by case 6 of Degeri_Yay through
        ' CInt.
        Call Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULN(XGrid1.X_Secili_Satir, "perid"), Val(Personel_Yay.Tag))
    End Sub
End Class
