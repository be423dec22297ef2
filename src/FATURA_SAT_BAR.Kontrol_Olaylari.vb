' Event handlers of the barcode sales invoice. They approve and reopen the invoice, copy it into
' the stock movement tables, edit, spread and reprice grid lines, take over order lines, read
' lines from a text file, print barcodes and open related forms. Most line edits set grid cells
' with SW raised, save each line through T_kalem_duzelt, then refresh the totals with
' T_TOPLAM_HESAPLA and write them with belge_toplam. Many handlers first check KKON.Text for an
' unsaved record, and Button7.Enabled or the BFis_Kaydet caption for an approved one, and stop
' there. Order lines and file lines are written cell by cell as a user would type them, so the
' grid's change handling prices and saves them.
Imports eyaz
Imports eyaz.eyazdll4

' Handlers of the barcode sales invoice: the same controls of its twin, the sales invoice
' (FATURA_SAT), do these jobs there.
Partial Public Class FATURA_SAT_BAR

    ''' <summary>The invoice is copied to the backup period by this object (Belgeyi Yedekle).</summary>
    Private XBelgeYedekle As New Belge_Yedekle

    ''' <summary>The customer code typed is looked up on leaving the box, as its Enter takes it.</summary>
    Private Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        ' The typed text is looked up as a customer code. An unknown code gives id 0, which leaves
        ' the previous customer, its Tag and its name label in place.
        Dim ID As Long = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        If ID = 0 Then Exit Sub
        ' CARI, the Tag (the id as text) and the name label change together. belge_toplam, the
        ' price lookup and the line inserts all read the customer id from TextBox19.Tag.
        CARI = ID
        TextBox19.Tag = Trim(Str(CARI))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)
    End Sub

    ''' <summary>
    ''' Onayla / Onay İptal, as on the sales invoice: approving saves the invoice final, books it to the
    ''' customer (belge_yansit), writes its stock movement (stok_yansit) and its cut-to-size slips
    ''' (Boyut_Yansit); the same button again takes them back and opens the invoice.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        ' Approving needs a transaction number and a saved invoice. When parameter 098 is 1,
        ' CariIslemKontrol can also refuse it for this customer and invoice type.
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T") : TextBox7.Focus() : Exit Sub
        If Val(Parametre(-1, "098")) = 1 AndAlso CariIslemKontrol(Val(TextBox19.Tag), Val(FTUR.Tag)) = False Then Exit Sub
        ' A disabled Button7 means the invoice is already approved, so this branch reverses it.
        ' Once Onay_Silebilirmi allows it, save, customer posting, stock movement and size slips
        ' each run with 0 in the same order as approval, and the caption and Button7 return to the
        ' open state.
        If Button7.Enabled = False Then
            If Onay_Silebilirmi(Me) = False Then TextBox7.Focus() : Exit Sub
            belge_kaydet(0)
            belge_yansit(0)
            stok_yansit(0)
            Boyut_Yansit(0, Val(FTUR.Tag), Val(K_ID.Text))
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True
        Else
            ' Approving needs the user's approval right and, when the fiscal period check is on, a
            ' date MaliDonemKontrol accepts. The same four steps then run with 1, and Button7 is
            ' disabled to mark the invoice approved.
            If KUL.PRM_BelgeOnay = XL_Hayir Then SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T") : Exit Sub
            If MaliDonemKontrolPrm = 1 AndAlso MaliDonemKontrol(TextBox5.Text) = False Then Exit Sub
            belge_kaydet(1)
            belge_yansit(1)
            stok_yansit(1)
            Boyut_Yansit(1, Val(FTUR.Tag), Val(K_ID.Text))
            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False
        End If
        TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' kesin = 1 copies the invoice (stkcmas/stkcdet) into the stock movement (stkhmas/stkhdet) and adds
    ''' its quantities to the stock and depot; kesin = 0 deletes that copy and takes them back
    ''' (FATURA_SAT.stok_yansit): sales go out (C), returns (12, 13) come in (G).
    ''' </summary>
    Public Sub stok_yansit(ByVal kesin As Long)
        Dim TUR As Long = Val(FTUR.Tag), ID As Long = Val(K_ID.Text)
        ' Types 12 and 13 are booked as incoming "G" and every other type as outgoing "C". The
        ' same letter marks the copied rows, so that kesin 0 deletes exactly this invoice's copy.
        Dim GC As String = If(TUR = 12 Or TUR = 13, "G", "C")
        If kesin = 1 Then
            ' The header and the lines are copied with INSERT … SELECT over the same column list
            ' on both sides, with a_gc added in front. The line list carries a_isk, a_isk1 and
            ' a_isk2 but not the later discount columns.
            Dim M As String = "a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_vadetarihi, a_fattur, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id, a_did, a_dkur, a_dtut"
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhmas (a_gc, " & M & ") SELECT @GC, " & M & " FROM " & KUL.tper & "stkcmas WHERE a_tur = @TUR AND a_id = @ID", "@GC", GC, "@TUR", TUR, "@ID", ID)
            Dim D As String = "a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id, a_did, a_dkur, a_dtut"
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhdet (a_gc, " & D & ") SELECT @GC, " & D & " FROM " & KUL.tper & "stkcdet WHERE a_tur = @TUR AND a_id = @ID", "@GC", GC, "@TUR", TUR, "@ID", ID)
        ElseIf kesin = 0 Then
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhmas WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", "@GC", GC, "@TUR", TUR, "@ID", ID)
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", "@GC", GC, "@TUR", TUR, "@ID", ID)
        Else
            ' Any kesin other than 0 or 1 leaves both the tables and the stock quantities
            ' unchanged.
            Exit Sub
        End If
        ' The quantities are read from stkcdet, not from the grid. Each line is applied to the
        ' stock total and to its depot with an operation such as "C+" on approval or "C-" on
        ' reopening, so a sale taken back adds its quantity to stock again.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & KUL.tper & "stkcdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Dim ISLEM As String = GC & If(kesin = 1, "+", "-")
        For S As Integer = 0 To T.Rows.Count - 1
            BG.stok_miktar(NULD(T, S, "a_stok_id"), NULD(T, S, "a_mik"), ISLEM)
            BG.depo_stok_miktar(NULD(T, S, "a_ambar_id"), NULD(T, S, "a_stok_id"), NULD(T, S, "a_mik"), ISLEM)
        Next
    End Sub

    ''' <summary>The VAT total's caption opens the VAT withholding panel, as the total itself does.</summary>
    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click
        MenuItem15.PerformClick()
    End Sub

    Private Sub MenuItem41_Click(sender As Object, e As EventArgs) Handles MenuItem41.Click
        ' Opens the quantity view for the stock on the focused line.
        Stok_Miktarlari()
    End Sub

    ''' <summary>Detay Bilgi: the invoice's detail information (FATURA_DETBIL), as the sales invoice opens it.</summary>
    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Dim F_B_Giris As New FATURA_DETBIL
        F_B_Giris.K_ID.Text = K_ID.Text
        F_B_Giris.FTUR.Text = FTUR.Text
        F_B_Giris.FTUR.Tag = FTUR.Tag
        F_B_Giris.K_TAR.Text = TextBox5.Text
        ' The detail form is opened for an outgoing ("C") document with this invoice's id, type
        ' and date.
        F_B_Giris.K_GC.Text = "C"
        F_B_Giris.ShowDialog()
        TextBox9.Focus()
    End Sub

    ''' <summary>Sipariş Bağlantıları: the orders and offers the invoice's lines came from.</summary>
    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        Dim F As New SipTek_Baglanti
        ' The link form receives "IRSALIYE" as its source, along with this invoice's id and type.
        ' Both of its number labels show the transaction number.
        F.GelenYer = "IRSALIYE"
        F.GelenIDD = Val(K_ID.Text)
        F.GelenTUR = Val(FTUR.Tag)
        F.Lbl_BelgeNo.Text = TextBox7.Text
        F.Lbl_Cari.Text = Label27.Text
        F.Lbl_IslemNo.Text = TextBox7.Text
        F.ShowDialog()
    End Sub

    ''' <summary>The orders panel lists again when its basis or its state (waiting, closed, all) changes.</summary>
    Private Sub Siparis_Secimi_Degisti(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged, RadioButton1.Click, RadioButton2.Click, RadioButton3.Click
        ' The orders are listed again only while the order panel is open and a grid cell is
        ' current.
        If GroupBox4.Visible AndAlso XGrid1.CurrentCell IsNot Nothing Then SIP_BUL()
    End Sub

    ''' <summary>Enter in the number box goes on to the date, in the description to the barcode box.</summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox5.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox1.Focus() : e.Handled = True
    End Sub

    ''' <summary>Seri Lot Çıkışı: the lots the saved line's quantity goes out of (STOK_LOT_CIK), as on the sales waybill.</summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        ' Lots can be chosen only for a saved, not yet approved invoice and for a line bound to a
        ' stock. The form receives that line's depot, line number, stock and quantity.
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If NULN(XGrid1, XGrid1.Sec_Sat, "sid") = 0 Then Exit Sub
        Dim F_Lot_Giris As New STOK_LOT_CIK
        F_Lot_Giris.WindowState = FormWindowState.Normal
        F_Lot_Giris.StartPosition = FormStartPosition.CenterScreen
        F_Lot_Giris.L_Depo.Text = XGrid1.X_NULA(XGrid1.Sec_Sat, "a_ambar_adi")
        F_Lot_Giris.LOT_Depo_Cik = XGrid1.X_NULN(XGrid1.Sec_Sat, "a_ambar_id")
        F_Lot_Giris.LOT_Fis_Tur = Val(FTUR.Tag)
        F_Lot_Giris.LOT_Fis_Id = Val(K_ID.Text)
        F_Lot_Giris.LOT_Fis_Sira = XGrid1.X_NULN(XGrid1.Sec_Sat, "sira")
        F_Lot_Giris.LOT_Stok_Id = XGrid1.X_NULN(XGrid1.Sec_Sat, "sid")
        F_Lot_Giris.LOT_Stok_Kodu = XGrid1.X_NULA(XGrid1.Sec_Sat, "skod")
        F_Lot_Giris.LOT_Stok_Adi = XGrid1.X_NULA(XGrid1.Sec_Sat, "sadi")
        F_Lot_Giris.LOT_Stok_Miktar = XGrid1.X_NULD(XGrid1.Sec_Sat, "smik")
        F_Lot_Giris.DGV2.Focus()
        F_Lot_Giris.ShowDialog()
        XGrid1.Focus()
    End Sub

    ''' <summary>Fatura Kapat: the payments that close the saved invoice (FATURA_KAPAT), as the order's Tahsilat İşlemleri opens them.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Only a saved invoice can be closed. The amount handed to the closing form is the grand
        ' total read back from Label5.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge kapatılamaz.", "T") : TextBox7.Focus() : Exit Sub
        Dim K As New FATURA_KAPAT
        K.Fatura_Turu = Val(FTUR.Tag)
        K.Fatura_ID = Val(K_ID.Text)
        K.Fatura_CariId = Val(TextBox19.Tag)
        K.Fatura_SubeId = KUL.ID_SUBE
        K.Fatura_Tarihi = TextBox5.Text
        K.Fatura_Tutari = Val(V_SIL(Label5.Text))
        K.Yukle()
        K.ShowDialog()
    End Sub

    ''' <summary>Fiş İçerisinde Arama: the next line whose stock code or name holds the text asked is focused.</summary>
    Private Sub MenuItem16_Click(sender As Object, e As EventArgs) Handles MenuItem16.Click
        ' Text is compared in Turkish upper case, so "i" becomes "İ" on both sides and Turkish
        ' names match as typed.
        Dim TR As New Globalization.CultureInfo("tr-TR")
        Dim ARA As String = Trim(InputBox(Sozlukde_Bul("Aranacak stok kodu veya adı", L_LISAN), Sozlukde_Bul("Fiş İçerisinde Arama", L_LISAN))).ToUpper(TR)
        If ARA = "" OrElse XGrid1.Rows.Count = 0 Then Exit Sub
        Dim N As Integer = XGrid1.Rows.Count
        ' The search starts on the row after the selected one and wraps around. For example, with
        ' 5 rows and row 3 selected it checks rows 4, 0, 1, 2 and finally 3.
        For K As Integer = 1 To N
            Dim X As Integer = (XGrid1.X_Secili_Satir + K) Mod N
            If (XGrid1.X_NULA(X, "skod") & " " & XGrid1.X_NULA(X, "sadi")).ToUpper(TR).Contains(ARA) Then
                XGrid1.GridView1.FocusedRowHandle = X
                XGrid1.Focus()
                Exit Sub
            End If
        Next
        SORU("Bilgi", Sozlukde_Bul("Aranan stok belgede yok.", L_LISAN), "T")
    End Sub

    ''' <summary>
    ''' Seçilenleri Sil: the selected lines leave the invoice (their saved rows with the lines that
    ''' refer to them and their lots, as the sales invoice's T_kalem_sil removes them) and the totals follow.
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        ' Removing lines needs an unapproved invoice, a transaction number and the user's
        ' confirmation.
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : TextBox7.Focus() : Exit Sub
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem numarası boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        If SORU("Dikkat", "Seçilen satırlar faturadan çıkartılacaktır", "HE") = XL_Hayir Then TextBox7.Focus() : Exit Sub
        For i As Integer = 0 To XGrid1.RowCount - 1
            ' Unselected rows and rows without a stock are skipped. Each removed line also takes
            ' with it the stkcdet lines whose a_refsira points to its number, and its lot rows in
            ' stokparti.
            If XGrid1.Rows(i).Selected = False OrElse XGrid1.X_NULN(i, "sid") = 0 Then Continue For
            Dim SIRA As Long = XGrid1.X_NULN(i, "sira")
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkcdet WHERE a_tur = @TUR AND a_id = @ID AND (a_sira = @SIRA OR a_refsira = @SIRA)",
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", SIRA)
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stokparti WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA AND a_stok_id = @STOK",
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", SIRA, "@STOK", XGrid1.X_NULN(i, "sid"))
        Next
        ' Grid rows are removed only after their saved rows. An empty grid gets one new row so
        ' there is still a row to type into.
        XGrid1.GridView1.DeleteSelectedRows()
        If XGrid1.Rows.Count <= 0 Then XGrid1.GridView1.AddNewRow()
        T_TOPLAM_HESAPLA()
        belge_toplam()
        XGrid1.Focus()
    End Sub

    ''' <summary>Taksitli Satış: the instalment plan of the approved invoice (HIZ_TAKSITLISATIS).</summary>
    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles MenuItem6.Click
        ' Opens the instalment plan.
        HIZ_TAKSITLISATIS()
    End Sub

    Private Sub Stok_Miktarlari()
        ' Nothing opens for an empty grid or for a line without a stock code.
        If XGrid1.Rows.Count = 0 Then Exit Sub
        Dim KOD As String = XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "skod")
        If KOD = "" Then Exit Sub
        Dim F_MIK As New STOK_MIKTAR
        F_MIK.BUL_KOD(KOD)
        F_MIK.ShowDialog()
    End Sub

    Public Sub LStok_Yeterlilik()
        ' The check receives the saved invoice's type and id, so an unsaved invoice is refused.
        ' The form is opened for an outgoing ("CIKIS") document.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgede Stok Yeterliliği Sorgulanamaz.", "T")
            Exit Sub
        End If
        Dim FORM As New Stok_Yeterlilik
        FORM.MODUL = "CIKIS"
        FORM.XTUR = Val(FTUR.Tag)
        FORM.XID = Val(K_ID.Text)
        FORM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies Deger into one column of row Satir and of every row below it (IRSALIYE_SAT.Degeri_Yay):
    ''' Yer 1 to 5 selects quantity, unit price, VAT, discount or description; package lines are skipped.
    ''' </summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal Yer As Integer)
        ' an empty grid has no focused line (an invalid handle): nothing to spread
        If Satir < 0 Then Exit Sub
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then MKUTU("Onaylanmış Belge Değiştirilemez. ", "T", "Uyarı") : Exit Sub
        ' Choose maps Yer 1 to 5 to a column. Any other Yer gives Nothing, which VB treats as
        ' equal to an empty string, so the method stops without changing anything.
        Dim Sutun As String = Choose(Yer, "sbrmmik", "sbrmfiy", "skdvo", "sisko", "sack")
        If Sutun = "" Then Exit Sub
        Dim Sor As Boolean = False
        For X As Integer = Satir To XGrid1.Rows.Count - 1
            ' Lines marked SPK, DPK or RBK keep their values. Sor records that at least one was
            ' skipped, so a single warning follows the loop.
            If XGrid1.X_NULA(X, "a_reftur") = "SPK" Or XGrid1.X_NULA(X, "a_reftur") = "DPK" Or XGrid1.X_NULA(X, "a_reftur") = "RBK" Then
                Sor = True
                Continue For
            End If
            ' The description is written as text and every other column as a Double. Each row
            ' changes from Satir down to the last row, not only the selected rows.
            If Yer = 5 Then
                XGrid1.GridView1.SetRowCellValue(X, Sutun, CStr(Deger))
            Else
                XGrid1.GridView1.SetRowCellValue(X, Sutun, CDbl(Deger))
            End If
        Next X
        ' Focus returns to the starting row and the changed column.
        XGrid1.GridView1.FocusedRowHandle = Satir
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Sutun)
        If Sor = True Then MKUTU("Paket stok kalemlerinde işlem yapılmadı.", "T", "Uyarı")
    End Sub

    ''' <summary>The invoice's customer fields (name, address lines, tax number and office) from a customer card.</summary>
    Private Sub Fatura_Cari_Yaz(ByVal KOD As String)
        ' Only the first customer with this code is used, and an unknown code changes nothing.
        ' Name and address lines are cut to 100 characters, and tax number and tax office to 50.
        Dim TT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi, a_fadres1, a_fadres2, a_vd, a_vn FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD)
        If TT.Rows.Count = 0 Then Exit Sub
        TextBox15.Text = Mid(NULA(TT, 0, "a_adi"), 1, 100)
        TextBox16.Text = Mid(NULA(TT, 0, "a_fadres1"), 1, 100)
        TextBox17.Text = Mid(NULA(TT, 0, "a_fadres2"), 1, 100)
        TextBox18.Text = Mid(NULA(TT, 0, "a_vn"), 1, 50)
        TextBox21.Text = Mid(NULA(TT, 0, "a_vd"), 1, 50)
    End Sub

    ''' <summary>Fiyatları % Arttır / Eksilt: the selected lines' unit prices up or down by the rate asked, as MenuItem30 takes an increase back.</summary>
    Private Sub Fiyat_Yuzde(ByVal Yon As Integer)
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : TextBox9.Focus() : Exit Sub
        ' Yon is +1 or −1, so a rate of 10 multiplies prices by 1.10 or 0.90. A blank or 0 answer
        ' does nothing.
        Dim FT_ As Double = Val(InputBox("Fiyatlar % kaç " & If(Yon > 0, "ARTIRILSIN", "EKSİLTİLSİN"), "Fiyat %"))
        If FT_ = 0 Then Exit Sub
        For X As Integer = 0 To XGrid1.Rows.Count - 1
            ' Only selected rows that have a stock code change. Each new unit price is saved
            ' through T_kalem_duzelt with SW raised around both the cell write and the save.
            If XGrid1.Rows(X).Selected = False OrElse NULA(XGrid1, X, "skod") = "" Then Continue For
            SW = True : XGrid1.GridView1.SetRowCellValue(X, "sbrmfiy", NULD(XGrid1, X, "sbrmfiy") * (1 + Yon * FT_ / 100)) : SW = False
            SW = True : T_kalem_duzelt(X, 0, NULA(XGrid1, X, "skod")) : SW = False
        Next
        T_TOPLAM_HESAPLA()
    End Sub

    Private Sub Aciklama_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Aciklama_Yay.Click
        ' Spreads the selected line's description. The Tag of each spread button holds the Yer
        ' number Degeri_Yay expects.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sack"), Val(Aciklama_Yay.Tag))
    End Sub

    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BIRIMLER.SelectedIndexChanged
        ' Each BIRIMLER item holds the unit name in its first 30 characters and the multiplier
        ' from character 30 on. An item with a blank name is ignored.
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" Then Exit Sub
        ' CSW set means the list is being filled in code, not chosen by the user.
        If CSW = True Then Exit Sub
        Dim SATIR As Integer = XGrid1.CurrentCell.RowIndex
        Dim CARPAN As Double = Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text))))
        ' The multiplier is applied to sfiyat, the base-unit price, not to the current unit price,
        ' so switching units back and forth never compounds. For example, base 2 with multiplier 6
        ' always gives 12.
        Dim ESKI_FIY As Double = XGrid1.X_NULD(SATIR, "sfiyat")

        SW = True
        XGrid1.GridView1.SetRowCellValue(SATIR, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        ' The unit price is the base price times the multiplier; a multiplier that is not positive
        ' falls back to the base unit.
        If CARPAN <= 0 Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", ESKI_FIY)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
        Else
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", ESKI_FIY * CARPAN)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", CARPAN)
        End If
        ' Only lines bound to a stock record are recalculated and saved.
        If XGrid1.X_NULN(SATIR, "sid") <> 0 Then T_kalem_duzelt(SATIR, 0, XGrid1.X_NULA(SATIR, "skod"))
        SW = False
    End Sub

    Private Sub BrmFiyat_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BrmFiyat_Yay.Click
        ' Spreads the selected line's unit price down the grid.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmfiy"), Val(BrmFiyat_Yay.Tag))
    End Sub

    Private Sub Button16_Click(sender As Object, e As System.EventArgs) Handles Button16.Click
        ' Hides the invoice address panel and returns to the description box.
        GroupBox3.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub Button17_Click(sender As Object, e As System.EventArgs) Handles Button17.Click
        ' The address panel opens at a fixed size in the top right of Panel7, 10 pixels in from
        ' its right edge (451 − 441).
        GroupBox3.Size = New Size(441, 169)
        GroupBox3.Location = New Point(Panel7.Width - 451, 20)
        GroupBox3.BringToFront()
        GroupBox3.Visible = True
        TextBox15.Focus()
    End Sub

    Private Sub Button26_Click(sender As Object, e As System.EventArgs) Handles Button26.Click
        ' Hides the order panel.
        GroupBox4.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        ' The picker's returned code fills the invoice address fields. An empty KOD leaves them
        ' unchanged, and the picker is disposed either way.
        Dim F As New CARI_Y
        F.ShowDialog()
        If F.KOD <> "" Then Fatura_Cari_Yaz(F.KOD)
        F.Dispose()
    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        ' Clears every invoice address field.
        TextBox15.Text = "" : TextBox16.Text = "" : TextBox17.Text = "" : TextBox18.Text = "" : TextBox21.Text = ""
    End Sub

    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        ' Fills the invoice address fields from the invoice's own customer code.
        Fatura_Cari_Yaz(TextBox19.Text)
    End Sub

    Private Sub ComboBox21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox21.SelectedIndexChanged
        ' The order direction change lists the orders again under the same conditions as
        ' Siparis_Secimi_Degisti.
        If GroupBox4.Visible AndAlso XGrid1.CurrentCell IsNot Nothing Then SIP_BUL()
    End Sub

    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox23.SelectedIndexChanged
        ' Appending "" lets a Nothing SelectedValue reach Val as an empty string, which gives
        ' currency 0 and rate 1. A looked-up rate that reads as 0 is also replaced by 1, so
        ' T_TOPLAM_HESAPLA never divides Label92's total by 0.
        Dim DOVIZ_ID As Long = CLng(Val(ComboBox23.SelectedValue & ""))
        If DOVIZ_ID = 0 Then
            Tsayi1.TextBox1.Text = "1"
        Else
            Tsayi1.TextBox1.Text = Kur_Getir(DOVIZ_ID, TextBox5.Text, "S")
        End If
        If Tsayi1.D_Deger = 0 Then Tsayi1.TextBox1.Text = "1"
    End Sub


    Private Sub Iskonto_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Iskonto_Yay.Click
        ' Spreads the selected line's discount down the grid.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sisko"), Val(Iskonto_Yay.Tag))
    End Sub

    Private Sub Kdv_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Kdv_Yay.Click
        ' Spreads the selected line's VAT rate down the grid.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "skdvo"), Val(Kdv_Yay.Tag))
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        ' Clicking the VAT total opens the withholding panel, just as its caption does.
        MenuItem15.PerformClick()
    End Sub

    Private Sub Label27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Label27.KeyPress
        ' Enter on the name label looks the customer up by name (a_adi) and sets both the id Tag
        ' and the code from that row.
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        TextBox19.Tag = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm + "cari", "a_adi", "a_id", Label27.Text)
        TextBox19.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm + "cari", "a_adi", "a_kod", Label27.Text)
        TextBox19.Focus()
    End Sub

    Private Sub Label29_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Label29.LinkClicked
        ' With a code entered, the customer card form is loaded, its S_Ekle and B_BUL handlers run
        ' with the code in TextBox1, and its Tag is set to "YAPMA" before it is shown.
        If TextBox19.Text = "" Then Exit Sub
        Dim C As New CARI
        C.CARI_Load(sender, e)
        C.S_Ekle_Click(sender, e)
        C.TextBox1.Text = TextBox19.Text
        C.B_BUL_Click(sender, e)
        C.Tag = "YAPMA"
        C.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub Label50_Click(sender As Object, e As EventArgs) Handles Label50.Click
        Stok_Miktarlari()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Shows the record information of this invoice's stkcmas row, by its type and id.
        eyazdll4.INFO_GORSER(eyazdll4.KUL.tper + "stkcmas", "H", CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)))
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Movement codes need a saved invoice. The form receives the transaction number (with K_ID
        ' as its Tag), the invoice type and the customer, and not_oku is called before it is
        ' shown.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye Hareket Kodu girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub
        Dim X As New A_HOK
        X.Label9.Text = TextBox7.Text
        X.Label9.Tag = K_ID.Text
        X.FTUR.Text = FTUR.Text
        X.FTUR.Tag = FTUR.Tag
        X.C_KOD.Text = TextBox19.Text
        X.C_KOD.Tag = TextBox19.Tag
        X.C_ADI.Text = Label27.Text
        X.not_oku()
        X.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub FATURA_SAT_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps the order panel the size of Panel6 while it is visible. Any error during resizing
        ' is ignored.
        Try
            If GroupBox4.Visible Then
                GroupBox4.Size = New System.Drawing.Size(Panel6.Width, Panel6.Height)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MenuItem10_Click(sender As Object, e As EventArgs) Handles MenuItem10.Click
        ' Clears the selection row by row.
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            XGrid1.GridView1.UnselectRow(i)
        Next
    End Sub

    Private Sub MenuItem12_Click(sender As Object, e As EventArgs) Handles MenuItem12.Click
        ' The shared movement form shows the selected line's stock for this customer, invoice type
        ' and date. While it stays visible, XGrid1_Odak_Degisti moves it to each newly focused
        ' line.
        genel.F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
        genel.F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        genel.F_STOKHRK.Cari_ID = Val(TextBox19.Tag)
        genel.F_STOKHRK.FTUR = Val(FTUR.Tag)
        genel.F_STOKHRK.Tarih = TextBox5.Text
        genel.F_STOKHRK.Visible = True
        genel.F_STOKHRK.HareketBulGetir()
    End Sub

    Private Sub MenuItem15_Click(sender As Object, e As EventArgs) Handles MenuItem15.Click
        ' The withholding panel opens in the bottom right of Panel7. Its rate and rounding boxes
        ' can be edited only while Button7 is enabled, that is, before approval.
        GBKDVT.Size = New Size(285, 107)
        GBKDVT.Location = New Point(Panel7.Width - 295, Panel7.Height - 127)
        GBKDVT.Visible = True
        GBKDVT.BringToFront()
        KDVT_OR.ReadOnly = Not Button7.Enabled
        KDVT_YUV.ReadOnly = Not Button7.Enabled
        KDVT_OR.Focus()
    End Sub

    Private Sub MenuItem17_Click(sender As Object, e As EventArgs) Handles MenuItem17.Click
        ' A backup needs a backup connection (KUL.Y_SQL) and a saved invoice. The text the backup
        ' object returns is shown as it is.
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge yedeklenemez.", "T") : Exit Sub
        SORU("Bilgi", XBelgeYedekle.X_SATFAT_Belge_Yedekle(Val(K_ID.Text), Val(FTUR.Tag)), "T")
    End Sub

    Private Sub MenuItem26_Click(sender As Object, e As EventArgs) Handles MenuItem26.Click
        ' Copies the person chosen in ComboBox14 onto every selected line, splitting the text at
        ' 200/201 as T_kalem_ekle does, and saves each line.
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        For X As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(X).Selected = False OrElse NULA(XGrid1, X, "skod") = "" Then Continue For
            SW = True
            XGrid1.GridView1.SetRowCellValue(X, "per_id", Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))))
            XGrid1.GridView1.SetRowCellValue(X, "per_ad", Trim(Mid(ComboBox14.Text, 1, 200)))
            T_kalem_duzelt(X, 0, NULA(XGrid1, X, "skod"))
            SW = False
        Next
    End Sub

    Private Sub MenuItem27_Click(sender As Object, e As EventArgs) Handles MenuItem27.Click
        ' Like the movement form, but also passes the stock code, and shows the same line's stock
        ' for this customer.
        genel.F_STOKSORULAN.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
        genel.F_STOKSORULAN.Stok_Kodu = NULA(XGrid1, XGrid1.X_Secili_Satir, "skod")
        genel.F_STOKSORULAN.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        genel.F_STOKSORULAN.Cari_ID = Val(TextBox19.Tag)
        genel.F_STOKSORULAN.FTUR = Val(FTUR.Tag)
        genel.F_STOKSORULAN.Tarih = TextBox5.Text
        genel.F_STOKSORULAN.Visible = True
        genel.F_STOKSORULAN.HareketBulGetir()
    End Sub

    Private Sub MenuItem28_Click(sender As Object, e As EventArgs) Handles MenuItem28.Click
        ' Increases the selected lines' prices by a percentage.
        Fiyat_Yuzde(1)
    End Sub

    Private Sub MenuItem29_Click(sender As Object, e As EventArgs) Handles MenuItem29.Click
        ' Decreases the selected lines' prices by a percentage.
        Fiyat_Yuzde(-1)
    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        Dim X, Z As Integer
        Dim YMIK, FT_ As Double
        YMIK = 0
        FT_ = 0
        Dim FS As String = ""

        Dim CNT As Long = 0
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : TextBox9.Focus() : Exit Sub

        FS = InputBox("Fiyatlar % kaç ARTIŞI GERİ ALINSIN", "Fiyat % ARTIŞI GERİAL")
        ' The increase is undone by division, not by subtracting the rate. For example, 110 after
        ' a 10% rise becomes 100, whereas taking 10% off would give 99.
        FT_ = Val(FS)
        If FT_ = 0 Then Exit Sub
        Z = XGrid1.Rows.Count - 1
        Try
            For X = 0 To Z
                ' Every selected row is saved and counted in CNT, even when its price is 0 and
                ' left unchanged. Any exception ends the loop without a message, and the totals
                ' are still recalculated and saved afterwards.
                If XGrid1.Rows(X).Selected = True Then
                    YMIK = 0
                    YMIK = NULD(XGrid1, X, "sbrmfiy")
                    If YMIK > 0 Then
                        ' The divisor is 1 plus the percentage over 100: 5 gives 1.05, 15
                        ' gives 1.15. A price of 105 with 5 becomes 100.
                        YMIK = YMIK / (1 + FT_ / 100)
                        SW = True : XGrid1.GridView1.SetRowCellValue(X, "sbrmfiy", YMIK) : SW = False
                    End If
                    SW = True : Call T_kalem_duzelt(X, 0, NULA(XGrid1, X, "skod")) : SW = False


                    CNT += 1
                End If
            Next X
        Catch ex As Exception

        End Try
        Call T_TOPLAM_HESAPLA()
        Call belge_toplam()
        TextBox7.Focus()
        ' The message reports how many lines were handled and the rate that was taken back.
        SORU("Uyarı", CNT & Sozlukde_Bul(" Adet Ürünün Fiyatı % ", L_LISAN) & FT_ & Sozlukde_Bul(" oranında ARTIŞLARI GERİ ALINDI", L_LISAN), "T")
        TextBox7.Focus()
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        Dim TXX As String = ""
        ' The agenda entry is dated by the due date in TextBox24 and lists customer, number,
        ' description and grand total. The same text is then shown to the user.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge Ajandaya Aktarılamaz.", "T") : TextBox7.Focus() : Exit Sub

        TXX = "Tahsil Edilecek Fatura" & vbCrLf
        TXX += "Cari Hesap : " & Label27.Text & vbCrLf
        TXX += "Tarih      : " & TextBox24.Text & vbCrLf
        TXX += "Belge No   : " & TextBox7.Text & vbCrLf
        TXX += "Açıklama   : " & TextBox9.Text & vbCrLf
        TXX += "Tutar      : " & Label5.Text & vbCrLf

        Ajanda_Kayit(TextBox24.Text, 1, TXX, CInt(Val(FTUR.Tag)), CInt(K_ID.Text))  'tür 1 olsun valu adı olacak
        SORU("Bilgi", TXX, "T")

    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        Dim XYZ As New FAT_KAR
        ' The profit form receives this form itself, the invoice's id and type, its stkcdet table
        ' and "FATURA" as its kind.
        XYZ.FATX = Me
        XYZ.F_ID = CLng(K_ID.Text)
        XYZ.F_TUR = CLng(FTUR.Tag)
        XYZ.TABLO = KUL.tper & "stkcdet"
        XYZ.TUR = "FATURA"
        XYZ.ShowDialog()
    End Sub

    Private Sub MenuItem40_Click(sender As Object, e As EventArgs) Handles MenuItem40.Click
        LStok_Yeterlilik()
    End Sub



    Private Sub MenuItem48_Click(sender As Object, e As EventArgs) Handles MenuItem48.Click
        Dim acıklama As String = ""
        Dim barkod_miktar As Long = 0
        Dim dongu_l As Long = 0
        Dim dongu_j As Long = 0
        Dim secrow As Long = 0

        Dim Br_Bas As New Barkod_Bas
        Dim SQL_Str As String = ""
        Dim DtStok_X1 As New DataTable
        Dim dongu_k As Integer = 0
        ' Asks once for a label count and queues that many labels for each selected line. A blank
        ' or non-numeric answer gives 0 and queues nothing.
        acıklama = InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1")
        barkod_miktar = Val(Trim(acıklama))

        If barkod_miktar > 0 Then

            For dongu_l = 0 To XGrid1.Rows.Count - 1
                If XGrid1.Rows(dongu_l).Selected Then
                    ' For a stock whose reference type is "A", the labels go to each stkcdet line
                    ' of this invoice whose a_refsira equals this line's number, not to the line
                    ' itself.
                    If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(NULN(XGrid1, dongu_l, "sid"))) = "A" Then
                        SQL_Str = ""
                        SQL_Str = "SELECT a_stok_id"
                        SQL_Str += " FROM " & KUL.tper & "stkcdet"
                        SQL_Str += " WHERE (a_refsira = @SIRA)"
                        SQL_Str += " AND a_tur = @TUR AND a_id = @ID"
                        DtStok_X1 = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL_Str, "@SIRA", NULN(XGrid1, dongu_l, "sira"), "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))

                        For dongu_k = 0 To DtStok_X1.Rows.Count - 1
                            Br_Bas.Ekle(NULN(DtStok_X1, dongu_k, "a_stok_id"), barkod_miktar, Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(dongu_l, "sira"), XGrid1.X_NULN(dongu_l, "a_ambar_id"))
                        Next
                    Else
                        Br_Bas.Ekle(XGrid1.X_NULN(dongu_l, "sid"), barkod_miktar, Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(dongu_l, "sira"), XGrid1.X_NULN(dongu_l, "a_ambar_id"))
                    End If
                End If
            Next
        End If


        ' Yazdir is called even when nothing was queued.
        Br_Bas.Yazdir()
    End Sub

    Private Sub MenuItem49_Click(sender As Object, e As EventArgs) Handles MenuItem49.Click
        Dim acıklama As String = ""
        Dim barkod_miktar As Long = 0
        Dim dongu_l As Long = 0
        Dim dongu_j As Long = 0
        Dim secrow As Long = 0

        Dim Br_Bas As New Barkod_Bas
        Dim SQL_Str As String = ""
        Dim DtStok_X1 As New DataTable
        Dim dongu_k As Integer = 0

        ' Unlike MenuItem48, no count is asked. Each line prints as many labels as its quantity in
        ' its unit (sbrmmik), and type "A" lines print each referring line's own a_sbrmmik.
        For dongu_l = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(dongu_l).Selected Then
                If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(NULN(XGrid1, dongu_l, "sid"))) = "A" Then
                    SQL_Str = ""
                    SQL_Str = "SELECT   a_sbrmmik,     a_stok_id"
                    SQL_Str += " FROM " & KUL.tper & "stkcdet"
                    SQL_Str += " WHERE (a_refsira = @SIRA)"
                    SQL_Str += " AND a_tur = @TUR AND a_id = @ID"
                    DtStok_X1 = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL_Str, "@SIRA", NULN(XGrid1, dongu_l, "sira"), "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))

                    For dongu_k = 0 To DtStok_X1.Rows.Count - 1
                        Br_Bas.Ekle(NULN(DtStok_X1, dongu_k, "a_stok_id"), NULD(DtStok_X1, dongu_k, "a_sbrmmik"), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(dongu_l, "sira"), XGrid1.X_NULN(dongu_l, "a_ambar_id"))
                    Next
                Else
                    Br_Bas.Ekle(XGrid1.X_NULN(dongu_l, "sid"), NULD(XGrid1, dongu_l, "sbrmmik"), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(dongu_l, "sira"), XGrid1.X_NULN(dongu_l, "a_ambar_id"))
                End If
            End If
        Next

        Br_Bas.Yazdir()
    End Sub

    Private Sub MenuItem50_Click(sender As Object, e As EventArgs) Handles MenuItem50.Click
        Dim ekle_sira_no As Long = 0
        Dim secrow As Integer = 0
        ' Inserting a line needs at least two rows and a saved, unapproved invoice. The new line
        ' is placed at the selected line's sirano, the grid is reloaded, and the earlier selection
        ' is put back with any error ignored.
        If XGrid1.Rows.Count <= 1 Then Exit Sub
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then Exit Sub
        If Button7.Enabled = False Then Exit Sub

        ekle_sira_no = NULN(XGrid1, XGrid1.X_Secili_Satir, "sirano")
        Araya_Satir_Ekle(KUL.tper & "stkcdet", ekle_sira_no, Val(FTUR.Tag), Val(K_ID.Text))

        Try
            secrow = XGrid1.X_Secili_Satir
        Catch ex As Exception
            secrow = 0
        End Try

        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        Try
            XGrid1.GridView1.ClearSelection()

            XGrid1.X_Secili_Satir = secrow
            XGrid1.Focus()
            XGrid1.GridView1.SelectRow(secrow)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        ' Opens the extra notes.
        HIZ_EKNOTLAR()
    End Sub

    Private Sub MenuItem9_Click(sender As Object, e As EventArgs) Handles MenuItem9.Click
        ' Selects every grid row.
        XGrid1.GridView1.SelectAll()
    End Sub

    Private Sub Miktar_Yay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Miktar_Yay.Click
        ' Spreads the selected line's quantity in its unit down the grid.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmmik"), Val(Miktar_Yay.Tag))
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        ' Hides the file-reading panel.
        GRP_DOku.Visible = False
    End Sub

    Private Sub TextBox15_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        ' F3 in the invoice name box opens the customer picker.
        If e.KeyCode = Keys.F3 Then Button40.PerformClick() : e.Handled = True
    End Sub

    Private Sub TextBox15_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        ' Enter moves through name, address lines, tax number and tax office in that order.
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        TextBox16.Focus()
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox15.TextChanged
    End Sub

    Private Sub TextBox16_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        TextBox17.Focus()
    End Sub

    Private Sub TextBox17_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox17.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        TextBox18.Focus()
    End Sub

    Private Sub TextBox18_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox18.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        TextBox21.Focus()
    End Sub


    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        ' F5 and F6 set a general discount on an unapproved invoice. F6 takes the typed value as a
        ' rate. F5 takes it as an amount and turns it into a rate of the total with VAT, or of the
        ' total without VAT when Shift is held.
        If e.KeyCode <> Keys.F5 And e.KeyCode <> Keys.F6 Then Exit Sub
        If Button7.Enabled = False Then Exit Sub
        Dim I As Integer
        Dim ORAN As Double = 0
        Dim EB As Double = Val(V_SIL(TextBox20.Text))
        ' A value of 0 removes the general discount after confirmation by writing rate 0 to every
        ' line.
        If EB = 0 Then
            If MKUTU("Genel İskontoyu Kaldıralım mı ? ", "HE", "Uyarı") <> XL_Evet Then Exit Sub
        ElseIf e.KeyCode = Keys.F6 Then
            ORAN = EB
        Else
            Dim fttu, fktu, fiktu As Double
            For I = 0 To XGrid1.Rows.Count - 1
                fttu += XGrid1.X_NULD(I, "stutar")
                fktu += XGrid1.X_NULD(I, "tut_kdv")
                fiktu += XGrid1.X_NULD(I, "tut_isk")
            Next
            ' With no positive line amount a rate cannot be computed, so nothing changes.
            If fttu <= 0 Then Exit Sub
            If e.Shift = False Then
                ' For example, amounts of 1000, VAT 180 and no line discount with 59 typed give 59
                ' × 100 / 1180 = 5%.
                ORAN = EB * 100 / (fttu + fktu - fiktu)
            Else
                ORAN = EB * 100 / (fttu - fiktu)
            End If
        End If
        ' The rate is written to every line with a stock code, not only the selected ones, and
        ' each line is saved with SW raised.
        For I = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(I, "skod") <> "" Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(I, "a_gsisko", ORAN)
                T_kalem_duzelt(I, 0, XGrid1.X_NULA(I, "skod"))
                SW = False
            End If
        Next
        ' The box is reset to 0, then the totals are recalculated and written to stkcmas.
        TextBox20.Text = 0
        T_TOPLAM_HESAPLA()
        belge_toplam()
        TextBox20.Focus()
    End Sub

    Private Sub TextBox31_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox31.KeyDown
        ' Enter in the order search box lists the orders again when a grid cell is current.
        If e.KeyCode = Keys.Enter AndAlso XGrid1.CurrentCell IsNot Nothing Then SIP_BUL()
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        eyazdll4.KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        eyazdll4.KeyPress_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        ' F5 in the number box runs Button10's click handler.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Button10_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox9_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox9.LostFocus
        ' When the description box is left, apostrophes in it become backquotes.
        TextBox9.Text = TextBox9.Text.Replace("'", "`")
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
        Dim str As String = e.Column.Name
        ' The checks use the selected line (Sec_Sat), and HideEditor closes the open editor so the
        ' change is not made.
        Dim SelIrs As Integer = XGrid1.Sec_Sat
        ' Assortment main lines and package lines keep their code and unit; lines that came from an
        ' order are locked.
        If XGrid1.X_NULA(SelIrs, "a_reftip") = "A" Or XGrid1.X_NULA(SelIrs, "a_reftur") = "DPK" Then
            If (str = "skod") Or (str = "sbrmmik") Or (str = "sabirim") Then XGrid1.GridView1.HideEditor()
            ' On a line taken from an order (a_sipdur 1), every column is refused with a message,
            ' not just code, quantity and unit.
            If Val(XGrid1.X_NULA(SelIrs, "a_sipdur")) = 1 Then
                MKUTU("Siparişten Gelen Bir Paket Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
            End If
        End If
        ' SPK lines lock only code and unit. Their other columns stay editable unless the line
        ' came from an order.
        If XGrid1.X_NULA(SelIrs, "a_reftur") = "SPK" Then
            If (str = "skod") Or (str = "sabirim") Then
                XGrid1.GridView1.HideEditor()
                Exit Sub
            End If
            If Val(XGrid1.X_NULA(SelIrs, "a_sipdur")) = 1 Then
                MKUTU("Siparişten Gelen Bir Paket Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
            End If
        End If
    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' Double-clicking an SPK line opens PAKET_SERBEST for it with the invoice type, id, line
        ' number, stock and name. Other lines do nothing.
        If XGrid1.GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim D As Integer = XGrid1.GridView1.FocusedRowHandle
        If XGrid1.X_NULA(D, "a_reftur") = "SPK" Then
            Dim FRM As New eyaz.PAKET_SERBEST("FAT", CInt(FTUR.Tag), CLng(K_ID.Text), XGrid1.X_NULN(D, "sira"), CLng(XGrid1.X_NULN(D, "sid")), XGrid1.X_NULA(D, "sadi"), True)
            FRM.ShowDialog()
        End If
    End Sub

    '---------------------------------------------------------------- quick actions, orders, the lines' menu (after the sales invoice's)

    ''' <summary>The quick actions this invoice has subs for, numbered as on the sales invoice (FATURA_SAT's H_Combo), and the order panel's lists; the form's Load fills them.</summary>
    Private Sub Hizli_Islemler_Doldur()
        ' Each item begins with a two-digit number that H_Islem_Click reads back with Val, so the
        ' translated text after it only labels the action.
        H_Combo.Items.Clear()
        H_Combo.Items.Add("02 " & Sozlukde_Bul("Stok Hareketi", L_LISAN))
        H_Combo.Items.Add("03 " & Sozlukde_Bul("Sipariş Göster Aktar", L_LISAN))
        H_Combo.Items.Add("06 " & Sozlukde_Bul("Taksitli Satış", L_LISAN))
        H_Combo.Items.Add("07 " & Sozlukde_Bul("Ek Notlar", L_LISAN))
        H_Combo.Items.Add("08 " & Sozlukde_Bul("Tablo", L_LISAN))
        H_Combo.Items.Add("09 " & Sozlukde_Bul("Kolon Ayarlarını Sıfırla", L_LISAN))
        H_Combo.Items.Add("10 " & Sozlukde_Bul("Barkod Basımı", L_LISAN))
        H_Combo.Items.Add("12 " & Sozlukde_Bul("Taksitleri Yazdır", L_LISAN))
        H_Combo.Items.Add("15 " & Sozlukde_Bul("Stok Yeterlilik Durumu", L_LISAN))
        H_Combo.Items.Add("16 " & Sozlukde_Bul("Dosyadan Oku", L_LISAN))
        H_Combo.SelectedIndex = 0
        ' The order panel's lists (SIP_BUL reads them), filled as the sales invoice fills them: the basis, what "Arama"
        ' searches by, and the order directions the user is allowed.
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
        ComboBox5.SelectedIndex = 0
        ComboBox22.Items.Clear()
        ComboBox22.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
        ComboBox22.Items.Add(Sozlukde_Bul("Adı", L_LISAN))
        ComboBox22.SelectedIndex = 0
        ComboBox21.Items.Clear()
        ' Order directions are offered only for the menus the user may use. With neither allowed,
        ' ComboBox21 stays empty and no index is set.
        If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) Then ComboBox21.Items.Add(Sozlukde_Bul("Alınan", L_LISAN))
        If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) Then ComboBox21.Items.Add(Sozlukde_Bul("Verilen", L_LISAN))
        If ComboBox21.Items.Count > 0 Then ComboBox21.SelectedIndex = 0
    End Sub

    ''' <summary>"İşlemi Gerçekleştir": the quick action chosen in H_Combo, by its number, as the sales invoice's H_Islem.</summary>
    Private Sub H_Islem_Click(sender As Object, e As EventArgs) Handles H_Islem.Click
        ' Case 3 opens the order panel only for invoice types 10, 11, 70 and 75 and a user with an
        ' order permission. Case 10 opens the barcode menu at the H_Islem button.
        Select Case Val(H_Combo.Text)
            Case 2
                MenuItem12.PerformClick()
            Case 3
                If Val(FTUR.Tag) <> 10 AndAlso Val(FTUR.Tag) <> 11 AndAlso Val(FTUR.Tag) <> 70 AndAlso Val(FTUR.Tag) <> 75 Then
                    MKUTU("Toptan Satış , Perakende Satış veya Ön Satış Farturasına Sipariş Bağlantısı Yapılabilir", "T", "Uyarı") : Exit Sub
                End If
                If genel.Siparis_Yetki = "" Then MKUTU("Alınan / Verilen Siparişe Yetkiniz Yoktur", "T", "Uyarı") : Exit Sub
                GroupBox4.BringToFront()
                GroupBox4.Visible = True
                DGV2.Focus()
                SIP_BUL()
            Case 6
                HIZ_TAKSITLISATIS()
            Case 7
                HIZ_EKNOTLAR()
            Case 8
                XGrid1.X_Tasarim_Kaydet()
                SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
            Case 9
                If SORU("Uyarı", "Tablo Kolon Ayarları Silinsin mi", "EH") = XL_Evet Then XGrid1.X_Tasarim_Sil()
            Case 10
                ContextMenu4.Show(CType(H_Islem, Control), New Point(0, 0))
            Case 12
                Taksit_Yazdir()
            Case 15
                LStok_Yeterlilik()
            Case 16
                GRP_DOku.Location = H_Combo.Location
                GRP_DOku.BringToFront()
                GRP_DOku.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' "A" (Aktar): the selected open order lines of this customer become lines of the invoice, each value typed into its
    ''' cell as a user does (the grid's change handler prices and saves it), and the orders close by what was taken (sipbag).
    ''' The panel is hidden meanwhile, as the waybill's Aktar hides it, so that moving through the cells does not list it again.
    ''' </summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        ' Orders cannot be taken into an approved invoice. A new invoice is saved first, so the
        ' order links have an invoice id to point to.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then SORU("Uyarı", "Onaylanmış Bir Belgeye Sipariş Aktarılamaz.", "T") : Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        Dim SECILEN As New List(Of DataGridViewRow)
        ' Only selected lines of this customer (ckod equal to the invoice's code) with a remaining
        ' quantity above 0 are taken. They are gathered into a list before the panel is hidden and
        ' the cells are written.
        For Each R As DataGridViewRow In DGV2.Rows
            If R.Selected AndAlso NULA(DGV2, R.Index, "ckod") = TextBox19.Text AndAlso NULD(DGV2, R.Index, "kalan") > 0 Then SECILEN.Add(R)
        Next
        GroupBox4.Visible = False
        For Each R As DataGridViewRow In SECILEN
            Dim i As Integer = R.Index
            If XGrid1.Rows.Count = 0 OrElse XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") <> 0 Then XGrid1.GridView1.AddNewRow()
            Dim S As Integer = XGrid1.Rows.Count - 1
            ' The code is written first so the grid can find the stock. If sid stays 0, the code
            ' was not found and the rest of that order line is skipped.
            Hucreye_Yaz(S, "skod", NULA(DGV2, i, "skod"))
            If XGrid1.X_NULN(S, "sid") = 0 Then Continue For
            Hucreye_Yaz(S, "skdvo", NULD(DGV2, i, "a_kdv"))
            Hucreye_Yaz(S, "sisko", NULD(DGV2, i, "a_isk"))
            ' The order's price is net; a retail invoice (10, 12) reads a typed price with its VAT (T_KALEM_HESAPLA "D").
            Hucreye_Yaz(S, "sbrmfiy", NULD(DGV2, i, "a_brmfiy") * If(Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12, 1 + NULD(DGV2, i, "a_kdv") / 100, 1))
            ' The quantity is the order's remaining amount. The order line is then linked to this
            ' invoice line by its sira with that quantity, and a_sipdur 1 marks it, which colours
            ' the row and locks it in XGrid1_XGrid_CellValueChanging.
            Hucreye_Yaz(S, "sbrmmik", NULD(DGV2, i, "kalan"))
            genel.Siparis_Satiri_Bagla(NULN(DGV2, i, "a_tur"), NULN(DGV2, i, "a_id"), NULN(DGV2, i, "a_sira"), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(S, "sira"), NULD(DGV2, i, "kalan"))
            SW = True
            XGrid1.GridView1.SetRowCellValue(S, "a_sipdur", "1")
            SW = False
        Next
        ' The panel is shown and its list rebuilt once all lines are taken.
        GroupBox4.Visible = True
        SIP_BUL()
        XGrid1.Focus()
    End Sub

    Private Sub Hucreye_Yaz(ByVal Satir As Integer, ByVal Sutun As String, ByVal Deger As Object)
        ' The cell is focused before it is written, so the grid handles the value as if the user
        ' had typed it there.
        XGrid1.GridView1.FocusedRowHandle = Satir
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Sutun)
        XGrid1.GridView1.SetRowCellValue(Satir, Sutun, Deger)
    End Sub

    ''' <summary>"T" (Tümü): every order line listed is selected, for "A" to take.</summary>
    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        ' Selects every listed order line.
        DGV2.SelectAll()
        DGV2.Focus()
    End Sub

    ''' <summary>"Dosya Ara": a text file of "barcode, quantity" lines (the separator chosen: comma, tab or space) becomes lines of the invoice; barcodes not found are listed at the end.</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        GRP_DOku.Visible = False
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        Dim Dialog1 As New OpenFileDialog With {.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"}
        ' The current directory is saved and restored around the file dialog, because choosing a
        ' file can change it.
        Dim YOL As String = CurDir()
        Dim DOSYA As String = If(Dialog1.ShowDialog() = DialogResult.OK, Dialog1.FileName, "")
        ChDir(YOL)
        If DOSYA <> "" Then Dosyadan_Oku(DOSYA)
    End Sub

    Public Sub Dosyadan_Oku(ByVal DOSYA As String)
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        ' The separator is a comma unless the tab or space option is chosen. The first field is
        ' the code or barcode, and a second non-zero field sets the quantity. For example, "X1,3"
        ' adds X1 with quantity 3.
        Dim AYRAC As Char = ","c
        If RadioButton5.Checked Then AYRAC = ControlChars.Tab
        If RadioButton6.Checked Then AYRAC = " "c
        Dim BULUNAMAYAN As New List(Of String)
        ' Encoding.Default reads the file in the system's ANSI code page.
        For Each SATIR As String In System.IO.File.ReadAllLines(DOSYA, System.Text.Encoding.Default)
            Dim P() As String = SATIR.Split(AYRAC)
            If Trim(P(0)) = "" Then Continue For
            ' Blank first fields are skipped. Codes with no stock card are collected and reported
            ' once at the end, without stopping the import.
            If Not ST_KART.BUL(Trim(P(0))) Then BULUNAMAYAN.Add(Trim(P(0))) : Continue For
            If XGrid1.Rows.Count = 0 OrElse XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") <> 0 Then XGrid1.GridView1.AddNewRow()
            Dim S As Integer = XGrid1.Rows.Count - 1
            ' The card's own code is written to the row, even when the file held a barcode.
            Hucreye_Yaz(S, "skod", ST_KART.SKART.S01_kod)
            If P.Length > 1 AndAlso Val(Trim(P(1))) <> 0 Then Hucreye_Yaz(S, "sbrmmik", Val(Trim(P(1))))
        Next
        If BULUNAMAYAN.Count > 0 Then
            MKUTU(Sozlukde_Bul("Bulunamayan barkodlar : ", L_LISAN) & String.Join(", ", BULUNAMAYAN), "T", "Uyarı")
        Else
            MKUTU("Dışarıdan Dosya Okuma İşlemi Tamamlandı.", "T", "Bilgi")
        End If
    End Sub

    ''' <summary>After the focused cell moves: the unit picker closes, and the order and movement panels follow the line (as on the sales invoice).</summary>
    Private Sub XGrid1_Odak_Degisti(sender As Object, e As EventArgs) Handles XGrid1.XGrid_FocusedColumnChanged, XGrid1.XGrid_FocusedRowChanged
        ' The unit picker is hidden whenever the focused cell moves to another row or column.
        BIRIMLER.Visible = False
        If GroupBox4.Visible Then SIP_BUL()
        If genel.F_STOKHRK.Visible Then
            genel.F_STOKHRK.Stok_ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid")
            genel.F_STOKHRK.Lbl_Stok.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
            genel.F_STOKHRK.HareketBulGetir()
        End If
    End Sub

    ''' <summary>The right button opens the lines' menu (ContextMenu1) where it is pressed.</summary>
    Private Sub XGrid1_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        ' Shows the lines' menu at the mouse position on a right click.
        If e.Button = MouseButtons.Right Then ContextMenu1.Show(CType(XGrid1, Control), New Point(e.X, e.Y))
    End Sub

    ''' <summary>Lines taken from an order (a_sipdur 1) are shown in their own colour.</summary>
    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        ' Lines taken from an order get a light yellow background.
        If Val(XGrid1.X_NULA(e.RowHandle, "a_sipdur")) = 1 Then e.Appearance.BackColor = Color.LightYellow
    End Sub

    ''' <summary>"İrsaliye Bağlantıları": the waybills billed by this invoice (FATURA_IRS).</summary>
    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        ' The waybill links need a saved invoice. FATURA_IRS receives the number, the id as its
        ' Tag, date, customer and invoice type.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgenin irsaliye bağlantısı yoktur.", "T") : Exit Sub
        Dim IRS As New FATURA_IRS
        IRS.A_ISLEMNO.Text = TextBox7.Text
        IRS.A_ISLEMNO.Tag = K_ID.Text
        IRS.A_BELGENO.Text = TextBox7.Text
        IRS.A_TARIH.Text = TextBox5.Text
        IRS.A_CARIKOD.Text = TextBox19.Text
        IRS.A_CARIKOD.Tag = TextBox19.Tag
        IRS.A_CARIADI.Text = Label27.Text
        IRS.FTUR.Tag = FTUR.Tag
        IRS.FTUR.Text = FTUR.Text
        IRS.ShowDialog()
    End Sub

    ''' <summary>"Stok Kart Fiyatlarını Güncelle": the selected lines' unit price becomes their stock card's sales price.</summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        ' Nothing happens without selected rows and confirmation. Each selected stock line writes
        ' sfiyat, the base-unit price, into a_sfiyat of its card, and the updates are counted.
        If XGrid1.GridView1.SelectedRowsCount = 0 Then SORU("Uyarı", "Güncellenecek satırlar seçilmemiş.", "T") : Exit Sub
        If SORU("Dikkat", "Seçilen satırların fiyatları stok kartlarının satış fiyatı olacaktır. Devam edilsin mi?", "HE") = XL_Hayir Then Exit Sub
        Dim SAYI As Integer = 0
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sid") <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_sfiyat = @FIY WHERE a_id = @ID", "@FIY", XGrid1.X_NULD(i, "sfiyat"), "@ID", XGrid1.X_NULN(i, "sid"))
                SAYI += 1
            End If
        Next
        SORU("Bilgi", SAYI & " stok kartının satış fiyatı güncellendi.", "T")
    End Sub

    ''' <summary>"Seçilenleri Duyuru Listesine Ekle": the selected lines' stocks go on the user's campaign list (tbl_fatklm, a_gc X) with their price and discount.</summary>
    Private Sub MenuItem11_Click(sender As Object, e As EventArgs) Handles MenuItem11.Click
        ' Campaign list entries are numbered per user: the user's highest a_sira plus one for the
        ' first selected line, then one more for each after it.
        Dim SNO As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EB FROM tbl_fatklm WHERE a_gc = N'X' AND a_user = @U", "@U", CLng(Val(KUL.KOD))), 0, "EB") + 1
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sid") <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_fatklm (a_gc, a_tur, a_id, a_sira, a_user, a_stok_id, a_brmfiy, a_isk) VALUES (N'X', 0, 0, @SIRA, @U, @SID, @FIY, @ISK)",
                    "@SIRA", SNO, "@U", CLng(Val(KUL.KOD)), "@SID", XGrid1.X_NULN(i, "sid"), "@FIY", XGrid1.X_NULD(i, "sfiyat"), "@ISK", XGrid1.X_NULD(i, "sisko"))
                SNO += 1
            End If
        Next
        SORU("Bilgi", "Seçilen Stoklar Kampanya Duyuru Listesine Aktarıldı", "T")
    End Sub

    ''' <summary>"Verilen Sipariş Oluştur": a given order (34) of the invoice's account with all its lines, as the sales invoice's.</summary>
    Private Sub MenuItem42_Click(sender As Object, e As EventArgs) Handles MenuItem42.Click
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeden sipariş oluşturulamaz.", "T") : Exit Sub
        ' Order type 34 takes the next number from TSAY.MAX_FIS_SIP. The header is inserted with
        ' zero totals and dated today, not with the invoice date.
        Dim TUR As Integer = 34
        Dim ID As Long = TSAY.MAX_FIS_SIP(TUR, 1, "")
        Dim Bugun As Date = Now.Date
        Dim T_Tutar, T_Kdv As Double
        Dim SIRA As Integer = 0
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipmas (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_kapat, a_cuser, a_cdate, a_ctime, a_bloke, a_kesin)" &
            " VALUES (@TUR, @ID, @KOD, @KOD, @ACK, @TARIH, @TARIH, @CARI, @DEPO, 0, 0, 0, 0, 0, @USER, @TARIH, @SAAT, 0, 0)",
            "@TUR", TUR, "@ID", ID, "@KOD", CStr(ID), "@ACK", FTUR.Text & " " & TextBox7.Text, "@TARIH", Bugun, "@CARI", CLng(Val(TextBox19.Tag)), "@DEPO", CLng(Val(KUL.ID_DEPO)),
            "@USER", CLng(Val(KUL.KOD)), "@SAAT", Now.ToString("HH:mm"))
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            ' Rows without a stock are skipped and not numbered, so the order lines run 1, 2, 3
            ' with no gaps.
            If XGrid1.X_NULN(i, "sid") = 0 Then Continue For
            SIRA += 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipdet (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)" &
                " VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @TARIH, @CARI, @STOK, @DEPO, @MIK, 0, @FIY, @KDV, @KDVTUT, @ISK, @ISKTUT, @TUTAR, @ACK, 0, 0, @BRM, @CRP, @BMIK, @BFIY)",
                "@TUR", TUR, "@ID", ID, "@SIRA", SIRA, "@TARIH", Bugun, "@CARI", CLng(Val(TextBox19.Tag)), "@STOK", XGrid1.X_NULN(i, "sid"),
                "@DEPO", XGrid1.X_NULN(i, "a_ambar_id"), "@MIK", XGrid1.X_NULD(i, "smik"), "@FIY", XGrid1.X_NULD(i, "sfiyat"), "@KDV", XGrid1.X_NULD(i, "skdvo"),
                "@KDVTUT", XGrid1.X_NULD(i, "tut_kdv"), "@ISK", XGrid1.X_NULD(i, "sisko"), "@ISKTUT", XGrid1.X_NULD(i, "tut_isk"), "@TUTAR", XGrid1.X_NULD(i, "tut_top"),
                "@ACK", XGrid1.X_NULA(i, "sack"), "@BRM", XGrid1.X_NULA(i, "sabirim"), "@CRP", XGrid1.X_NULD(i, "sbrmcarp"), "@BMIK", XGrid1.X_NULD(i, "sbrmmik"), "@BFIY", XGrid1.X_NULD(i, "sbrmfiy"))
            T_Tutar += XGrid1.X_NULD(i, "tut_top")
            T_Kdv += XGrid1.X_NULD(i, "tut_kdv")
        Next
        ' The header totals are set last, to the sums of the lines' tut_top and tut_kdv that were
        ' copied.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipmas SET a_kdvtop = @KDV, a_tuttop = @TUTAR WHERE a_tur = @TUR AND a_id = @ID",
            "@KDV", T_Kdv, "@TUTAR", T_Tutar, "@TUR", TUR, "@ID", ID)
        SORU("Bilgi", Sozlukde_Bul("Sipariş oluşturuldu. Sipariş No: ", L_LISAN) & ID, "T")
    End Sub

End Class
