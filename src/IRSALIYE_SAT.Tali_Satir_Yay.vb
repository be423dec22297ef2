' Handles detail-line work for a stock document form whose header is identified by the type in
' FTUR.Tag and the id in K_ID.Text, which nearly every routine here passes to queries or dialogs.
' Tali_Satir_Guncelle rescales the rows in KUL.tper & "stkcdet" that point to a parent row through
' a_refsira. Degeri_Yay copies one value from the selected grid row down to every later row. The
' remaining handlers open helper dialogs, print barcodes, or fill the address panel in GroupBox8
' from the cari table.
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

#Region "Miktar Fiyat KDV ISK Değiştirme_Bu Belge Grubu Barkotlu Olduğu"

    ''' <summary>
    ''' Copies the parent row's rates, units, account, warehouse and currency onto each child row.
    ''' It also recomputes the child's amounts in proportion to its new quantity.
    ''' </summary>
    Public Sub Tali_Satir_Guncelle(ByVal RowHandle As Integer)
        Dim Sql$ = ""
        Dim T2 As New DataTable
        Dim T As New DataTable
        Dim X As Integer = 0
        Dim Katsayi As Double = 0
        Dim GMiktar As Double = 0
        Dim YeniMiktar As Double = 0
        Dim YeniIskonto As Double = 0
        Dim YeniKdv As Double = 0
        Dim YeniTutar As Double = 0
        Dim YeniDvz As Double = 0
        Dim YeniOtv As Double = 0
        Dim YeniGsis As Double = 0
        Dim YeniOiv As Double = 0
        Sql = ""
        Sql = "SELECT   a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, "
        Sql = Sql & " a_ack, a_durum, a_atar, a_perid, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,"
        Sql = Sql & " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsiskt, a_gsisko, a_refsira"
        Sql = Sql & " FROM " & KUL.tper & "stkcdet"
        ' The parent is the stored row whose a_sira matches the grid row's "sira" column. Only row
        ' 0 of T2 is read from here on.
        Sql = Sql & " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & XGrid1.X_NULN(RowHandle, "sira") & ")"
        T2 = SQL_TABLO(Sql, "T", False, False, False)
        ' Both a_mik and a_sbrmcrp are divisors below, so a parent with zero quantity or a zero
        ' unit factor leaves its children untouched. A missing parent row also exits here,
        ' provided NULD returns 0 for it.
        If NULD(T2, 0, "a_mik") = 0 OrElse NULD(T2, 0, "a_sbrmcrp") = 0 Then Exit Sub

        Sql = ""
        Sql = "SELECT   a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, "
        Sql = Sql & " a_ack, a_durum, a_atar, a_perid, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,"
        Sql = Sql & " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsiskt, a_gsisko, a_refsira"
        Sql = Sql & " FROM " & KUL.tper & "stkcdet"
        ' The children are the rows of the same document whose a_refsira points at the parent's
        ' sira.
        Sql = Sql & " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_refsira = " & XGrid1.X_NULN(RowHandle, "sira") & ")"
        T = SQL_TABLO(Sql, "T", False, False, False)

        For X = 0 To T.Rows.Count - 1
            ' The child's quantity is its own a_sbrmmik scaled by the parent's unit factor. For
            ' example, child a_sbrmmik 3 with parent a_sbrmcrp 2 gives GMiktar 6.
            GMiktar = NULD(T, X, "a_sbrmmik") * NULD(T2, 0, "a_sbrmcrp")
            YeniMiktar = (NULD(T2, 0, "a_sbrmcrp"))
            ' Dividing back by the same factor returns the child's original a_sbrmmik, so
            ' a_sbrmmik keeps its stored value in the UPDATE.
            Katsayi = GMiktar / NULD(T2, 0, "a_sbrmcrp")
            ' Each amount is the parent's per-unit amount times the child quantity, passed to
            ' kurus with 2. For example, parent a_tutar 500 over a_mik 10 is 50 per unit, and 50 ×
            ' 6 gives YeniTutar 300. Discount, VAT, currency, OTV, OIV and a_gsiskt follow the
            ' same pattern.
            YeniIskonto = kurus((NULD(T2, 0, "a_isktut") / NULD(T2, 0, "a_mik")) * GMiktar, 2)
            YeniTutar = kurus((NULD(T2, 0, "a_tutar") / NULD(T2, 0, "a_mik")) * GMiktar, 2)
            YeniKdv = kurus((NULD(T2, 0, "a_kdvtut") / NULD(T2, 0, "a_mik")) * GMiktar, 2)
            YeniDvz = kurus((NULD(T2, 0, "a_dtut") / NULD(T2, 0, "a_mik")) * GMiktar, 2)
            YeniOtv = kurus((NULD(T2, 0, "a_otvtut") / NULD(T2, 0, "a_mik")) * GMiktar, 2)
            YeniOiv = kurus((NULD(T2, 0, "a_oivt") / NULD(T2, 0, "a_mik")) * GMiktar, 2)
            YeniGsis = kurus((NULD(T2, 0, "a_gsiskt") / NULD(T2, 0, "a_mik")) * GMiktar, 2)
            Sql = ""
            Sql = "UPDATE "
            Sql = Sql & " " & KUL.tper & "stkcdet"
            Sql = Sql & " SET "
            ' Rates, percentages, unit prices and ids are copied unchanged from the parent. Only
            ' quantities and the amount columns come from the calculation above.
            Sql = Sql & " a_cari_id   = " & NULN(T2, 0, "a_cari_id") & ", "
            Sql = Sql & " a_ambar_id  = " & NULN(T2, 0, "a_ambar_id") & ", "
            Sql = Sql & " a_otvtut    = " & YeniOtv & ", "
            Sql = Sql & " a_oivt      = " & YeniOiv & ", "
            Sql = Sql & " a_gsisko  = " & NULD(T2, 0, "a_gsisko") & ", "
            Sql = Sql & " a_gsiskt  = " & YeniGsis & ", "
            Sql = Sql & " a_brmfiy  = " & NULD(T2, 0, "a_brmfiy") & ", "
            Sql = Sql & " a_sbrmfiy = " & NULD(T2, 0, "a_sbrmfiy") & ", "
            Sql = Sql & " a_sbrm    = N'" & Replace(NULA(T2, 0, "a_sbrm"), "'", "''") & "', "
            Sql = Sql & " a_sbrmcrp = " & NULD(T2, 0, "a_sbrmcrp") & ", "
            Sql = Sql & " a_sbrmmik = " & Katsayi & ", "
            Sql = Sql & " a_mik     = " & GMiktar & ", "
            Sql = Sql & " a_kdv     = " & NULD(T2, 0, "a_kdv") & ", "
            Sql = Sql & " a_kdvtut  = " & YeniKdv & ", "
            Sql = Sql & " a_isk     = " & NULD(T2, 0, "a_isk") & ", "
            Sql = Sql & " a_isk1    = " & NULD(T2, 0, "a_isk1") & ", "
            Sql = Sql & " a_isk2    = " & NULD(T2, 0, "a_isk2") & ", "
            Sql = Sql & " a_isk3    = " & NULD(T2, 0, "a_isk3") & ", "
            Sql = Sql & " a_isk4    = " & NULD(T2, 0, "a_isk4") & ", "
            Sql = Sql & " a_isk5    = " & NULD(T2, 0, "a_isk5") & ", "
            Sql = Sql & " a_isktut  = " & YeniIskonto & ", "
            Sql = Sql & " a_tutar   = " & YeniTutar & ", "
            Sql = Sql & " a_did     = " & NULN(T2, 0, "a_did") & ", "
            Sql = Sql & " a_dtut    = " & YeniDvz & ", "
            Sql = Sql & " a_dkur    = " & NULD(T2, 0, "a_dkur") & " "
            ' Each UPDATE targets one child by its own a_sira within the document and runs
            ' immediately, one statement per child.
            Sql = Sql & " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULN(T, X, "a_sira") & ")"
            SQL_KOS(Sql, False)
        Next
    End Sub

    ''' <summary>
    ''' Opens the shared stock-movement form for the selected row's stock id. The form is filtered
    ''' by the header's account, type and date, and HareketBulGetir runs after the filters are set.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        genel.F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
        genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        genel.F_STOKHRK.Cari_ID = Val(TextBox19.Tag)
        genel.F_STOKHRK.FTUR = Val(FTUR.Tag)
        genel.F_STOKHRK.Tarih = TextBox5.Text
        genel.F_STOKHRK.Visible = True
        genel.F_STOKHRK.HareketBulGetir()
    End Sub

    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click
        ' Without a stock code in the current row there is nothing to look up, so no dialog is
        ' opened.
        If NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "skod") = "" Then Exit Sub
        Dim Fmm As New STOK_MIKTAR
        Fmm.BUL_KOD(NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "skod"))
        Fmm.ShowDialog()
        Fmm.Dispose()
    End Sub

    Private Sub B_FLST_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FLST.Click
        ' A price list can only be chosen once an account id is stored in TextBox19.Tag.
        If Val(TextBox19.Tag) = 0 Then MKUTU("Cari Hesap Seçilmeden Fiyat Listesi Seçilemez.", "T", "Uyarı") : Exit Sub
        Dim F_B As New FListe_Y
        F_B.Cari_Id = Val(TextBox19.Tag)
        F_B.ShowDialog()
        ' The dialog reports through its Tag. "1" stores the chosen list's name and id in
        ' L_FLISTE, and "-1" clears both. Any other value keeps the current list.
        If F_B.Tag = "1" Then L_FLISTE.Text = F_B.DGV1.X_NULA(F_B.DGV1.X_Secili_Satir(), "a_adi") : L_FLISTE.Tag = F_B.DGV1.X_NULN(F_B.DGV1.X_Secili_Satir(), "a_id")
        If F_B.Tag = "-1" Then L_FLISTE.Text = "" : L_FLISTE.Tag = 0
        F_B.Dispose()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimpleButton1.Click
        ' Lines can be added only to a saved document whose Button7 is enabled.
        If KKON.Text = X_YENI_KAYIT Then MKUTU("Belge Kaydedilmeden Stok Eklenemez.", "T", "Uyarı") : Exit Sub
        If Button7.Enabled = False Then MKUTU("Onaylı Belgeye Stok Eklenemez.", "T", "Uyarı") : Exit Sub
        Dim KareBarkodOkuF As New KareBarkodOku
        ' The square-barcode dialog receives the document type, date, id, account and warehouse
        ' ids through its text boxes.
        KareBarkodOkuF.F_TUR.Text = Val(FTUR.Tag)
        KareBarkodOkuF.F_Tarih.Text = TextBox5.Text
        KareBarkodOkuF.F_ID.Text = K_ID.Text
        KareBarkodOkuF.F_CARI.Text = Val(TextBox19.Tag)
        KareBarkodOkuF.F_Ambar.Text = Val(TextBox12.Tag)
        KareBarkodOkuF.ShowDialog()
        KareBarkodOkuF.Dispose()
        ' After the dialog closes, the lines are reloaded first, then line totals and document
        ' totals are recalculated in that order, so the totals include whatever the dialog added.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
        belge_toplam()
    End Sub

    Private Sub Miktar_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Miktar_Yay.Click
        ' Each "_Yay" button passes the selected row's value for its column and its own Tag as the
        ' column selector. The Tag must therefore hold 1 to 5, matching the cases in Degeri_Yay.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmmik"), Val(Miktar_Yay.Tag))
    End Sub

    Private Sub BrmFiyat_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrmFiyat_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmfiy"), Val(BrmFiyat_Yay.Tag))
    End Sub

    Private Sub Kdv_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Kdv_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "skdvo"), Val(Kdv_Yay.Tag))
    End Sub

    Private Sub Isk_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Iskonto_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sisko"), Val(Iskonto_Yay.Tag))
    End Sub

    Private Sub Ack_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Aciklama_Yay.Click
        ' The description is read as text, unlike the numeric columns above, because Degeri_Yay
        ' converts it with CStr rather than CDbl.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sack"), Val(Aciklama_Yay.Tag))
    End Sub


    ''' <summary>
    ''' Spreads Deger from row Satir to the last grid row in the column chosen by Yer. For example,
    ''' Satir 2 in a six-row grid writes rows 2 through 5 and leaves rows above the selection
    ''' unchanged.
    ''' </summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal Yer As Integer)
        ' A confirmed document, recognised by the save button's caption, is never edited.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then MKUTU("Onaylanmış Belge Değiştirilemez. ", "T", "Uyarı") : Exit Sub
        Dim X As Integer
        Dim Sor As Boolean = False

        For X = Satir To XGrid1.Rows.Count - 1
            ' Rows whose a_reftur is SPK, DPK or RBK are skipped, and the flag records that at
            ' least one was left out.
            If XGrid1.X_NULA(X, "a_reftur") = "SPK" Or XGrid1.X_NULA(X, "a_reftur") = "DPK" Or XGrid1.X_NULA(X, "a_reftur") = "RBK" Then
                Sor = True
                Continue For
            End If
            ' Values 1 to 4 are converted to Double and 5 to String. A Yer outside 1 to 5 changes
            ' no cells.
            Select Case Yer
                Case 1
                    Me.XGrid1.GridView1.SetRowCellValue(X, "sbrmmik", CDbl(Deger))
                Case 2
                    Me.XGrid1.GridView1.SetRowCellValue(X, "sbrmfiy", CDbl(Deger))
                Case 3
                    Me.XGrid1.GridView1.SetRowCellValue(X, "skdvo", CDbl(Deger))
                Case 4
                    Me.XGrid1.GridView1.SetRowCellValue(X, "sisko", CDbl(Deger))
                Case 5
                    Me.XGrid1.GridView1.SetRowCellValue(X, "sack", CStr(Deger))
            End Select
        Next X
        ' Focus returns to the starting row and the column that was filled. With an unknown Yer,
        ' the focused column stays as it was.
        Me.XGrid1.GridView1.FocusedRowHandle = Satir
        Select Case Yer
            Case 1
                Me.XGrid1.GridView1.FocusedColumn = Me.XGrid1.GridView1.Columns("sbrmmik")
            Case 2
                Me.XGrid1.GridView1.FocusedColumn = Me.XGrid1.GridView1.Columns("sbrmfiy")
            Case 3
                Me.XGrid1.GridView1.FocusedColumn = Me.XGrid1.GridView1.Columns("skdvo")
            Case 4
                Me.XGrid1.GridView1.FocusedColumn = Me.XGrid1.GridView1.Columns("sisko")
            Case 5
                Me.XGrid1.GridView1.FocusedColumn = Me.XGrid1.GridView1.Columns("sack")
        End Select
        ' Only one warning is shown, however many rows were skipped.
        If Sor = True Then MKUTU("Paket stok kalemlerinde işlem yapılmadı.", "T", "Uyarı")
    End Sub


#End Region

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
    End Sub

    Public Sub LStok_Yeterlilik()
        ' Stock sufficiency is checked against stored lines, so an unsaved document is refused.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgede Stok Yeterliliği Sorgulanamaz.", "T")
            Exit Sub
        End If
        Dim FORM As New Stok_Yeterlilik
        ' The sufficiency form is opened in "CIKIS" mode for this document's type and id.
        FORM.MODUL = "CIKIS"
        FORM.XTUR = Val(FTUR.Tag)
        FORM.XID = Val(K_ID.Text)
        FORM.ShowDialog()
        FORM.Dispose()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        LStok_Yeterlilik()
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Dim SipTek_Baglanti_F As New SipTek_Baglanti
        SipTek_Baglanti_F.GelenYer = "IRSALIYE"
        ' The linking form receives the header id from K_ID.Tag, along with the document number,
        ' account label and transaction number for display.
        SipTek_Baglanti_F.GelenIDD = Val(K_ID.Tag)
        SipTek_Baglanti_F.GelenTUR = Val(FTUR.Tag)
        SipTek_Baglanti_F.Lbl_BelgeNo.Text = TextBox8.Text
        SipTek_Baglanti_F.Lbl_Cari.Text = Label27.Text
        SipTek_Baglanti_F.Lbl_IslemNo.Text = TextBox7.Text
        SipTek_Baglanti_F.ShowDialog()
        SipTek_Baglanti_F.Dispose()
    End Sub


    Private Sub DGV1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.Load
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim FAT_KAR_F As New FAT_KAR()
        ' The form passes itself, the line table name and "IRSALIYE" so the dialog can read this
        ' document's lines.
        FAT_KAR_F.IRSX = Me
        FAT_KAR_F.F_ID = K_ID.Text
        FAT_KAR_F.F_TUR = FTUR.Tag
        FAT_KAR_F.TABLO = KUL.tper & "stkcdet"
        FAT_KAR_F.TUR = "IRSALIYE"
        FAT_KAR_F.ShowDialog()
        FAT_KAR_F.Dispose()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Dim Sonuc As String = ""
        Dim Adet As Int64 = 0
        Dim X As Int64 = 0
        Dim Y As Int64 = 0
        Dim Barkod_Bas_F As New genel.Barkod_Bas
        ' Val turns non-numeric or empty input into 0, so nothing is queued then. Yazdir is still
        ' called.
        Sonuc = InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1")
        Adet = Val(Trim(Sonuc))
        If Adet > 0 Then
            For X = 0 To XGrid1.Rows.Count - 1
                ' Only selected grid rows are queued, each with the same count along with its
                ' stock id, document keys, sira and warehouse id.
                If XGrid1.Rows(X).Selected Then
                    Barkod_Bas_F.Ekle(XGrid1.X_NULN(X, "sid"), Adet, Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(X, "sira"), XGrid1.X_NULN(X, "a_ambar_id"))
                End If
            Next X
        End If
        Barkod_Bas_F.Yazdir()
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Dim Sonuc As String = ""
        Dim Adet As Int64 = 0
        Dim X As Int64 = 0
        Dim Y As Int64 = 0
        Dim Barkod_Bas_F As New genel.Barkod_Bas
        For X = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(X).Selected Then
                ' Unlike the previous menu item, each selected row prints as many labels as its
                ' own sbrmmik quantity.
                Barkod_Bas_F.Ekle(XGrid1.X_NULN(X, "sid"), XGrid1.X_NULN(X, "sbrmmik"), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(X, "sira"), XGrid1.X_NULN(X, "a_ambar_id"))
            End If
        Next X
        Barkod_Bas_F.Yazdir()
    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        ' Clicking the label does the same as clicking Button16.
        Button16.PerformClick()
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Dim Kdv_Matrah_Goster_F As New Kdv_Matrah_Goster
        Kdv_Matrah_Goster_F.IDD = Val(K_ID.Text)
        Kdv_Matrah_Goster_F.TUR = Val(FTUR.Tag)
        ' "IRS_SAT" tells the VAT-base form which kind of document the id and type belong to.
        Kdv_Matrah_Goster_F.Frm = "IRS_SAT"
        Kdv_Matrah_Goster_F.ShowDialog()
        Kdv_Matrah_Goster_F.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' The address panel is 441 pixels wide and placed 451 pixels from Panel7's right edge,
        ' leaving a 10-pixel margin. For example, a 1000-pixel panel puts it at x = 549.
        GroupBox8.Size = New Size(441, 169)
        GroupBox8.Location = New Point(Panel7.Width - 451, 20)
        GroupBox8.BringToFront()
        GroupBox8.Visible = True
        TextBox27.Focus()
    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        ' Clears all five address fields that Button42 and Button40 fill.
        TextBox27.Text = ""
        TextBox26.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        GroupBox8.Visible = False
    End Sub

    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        Dim Sql = ""
        Dim TT As New DataTable
        Sql = ""
        Sql = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_vd, a_vn"
        Sql = Sql & " FROM " & KUL.tfrm & "cari"
        ' Looks up the account by the code typed in TextBox19, with quotes doubled for the SQL
        ' literal.
        Sql = Sql & " WHERE (a_kod = N'" & Replace(TextBox19.Text, "'", "''") & "')"
        TT = SQL_TABLO(Sql, "t", False, False, False)
        ' With no match the fields keep their contents. Name and address lines are cut to 100
        ' characters, and the tax number (a_vn, into TextBox24) and tax office (a_vd, into
        ' TextBox23) to 50.
        If TT.Rows.Count > 0 Then
            TextBox27.Text = Mid(NULA(TT, 0, "a_adi"), 1, 100)
            TextBox26.Text = Mid(NULA(TT, 0, "a_fadres1"), 1, 100)
            TextBox25.Text = Mid(NULA(TT, 0, "a_fadres2"), 1, 100)
            TextBox24.Text = Mid(NULA(TT, 0, "a_vn"), 1, 50)
            TextBox23.Text = Mid(NULA(TT, 0, "a_vd"), 1, 50)
        End If
    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim Sql As String
        Dim TTG As New DataTable
        Dim F As New CARI_Y
        F.ShowDialog()
        ' An empty KOD from the account picker means nothing was chosen, so the fields are left as
        ' they were. Otherwise they are filled exactly as in Button42.
        If F.KOD <> "" Then
            Sql = ""
            Sql = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_vd, a_vn"
            Sql = Sql & " FROM " & KUL.tfrm & "cari"
            Sql = Sql & " WHERE (a_kod = N'" & Replace(F.KOD, "'", "''") & "')"
            TTG = SQL_TABLO(Sql, "t", False, False, False)
            If TTG.Rows.Count > 0 Then
                TextBox27.Text = Mid(NULA(TTG, 0, "a_adi"), 1, 100)
                TextBox26.Text = Mid(NULA(TTG, 0, "a_fadres1"), 1, 100)
                TextBox25.Text = Mid(NULA(TTG, 0, "a_fadres2"), 1, 100)
                TextBox24.Text = Mid(NULA(TTG, 0, "a_vn"), 1, 50)
                TextBox23.Text = Mid(NULA(TTG, 0, "a_vd"), 1, 50)
            End If
        End If
        F.Dispose()
        TextBox27.Focus()
    End Sub
End Class
