' Adds toolbar and link actions to the sales invoice form: undoing a percentage price increase on
' selected lines, posting the invoice summary to the agenda, opening related dialogs and printing
' barcode labels. The label print reads a design file and fills its @-tokens for each selected
' grid line from the stock and depot tables. It writes every label to out.txt and hands that file
' to yaz.bat. Actions that need a stored document stop when KKON shows X_YENI_KAYIT. The price
' undo sets SW around each grid write and line call, then rebuilds line and document totals once
' at the end.
Imports eyaz
Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Divides the unit price of each selected line by the entered increase, so a price raised by
    ''' that percentage returns to its earlier value, then calls the line and total routines.
    ''' </summary>
    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        Dim X, Z As Integer
        Dim YMIK, FT_ As Double
        YMIK = 0
        FT_ = 0
        Dim FS As String = ""

        Dim CNT As Long = 0
        ' Requires a document number and an editable document; the message treats a disabled
        ' Button7 as a finalised document.
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : TextBox9.Focus() : Exit Sub

        FS = InputBox("Fiyatlar % kaç ARTIŞI GERİ ALINSIN", "Fiyat % ARTIŞI GERİAL")
        ' Val reads the leading number, so "5" and "5%" both give 5; an empty entry, Cancel or
        ' plain text give 0 and end the action on the next line.
        FT_ = Val(FS)
        If FT_ = 0 Then Exit Sub
        Z = XGrid1.Rows.Count - 1
        Try
            For X = 0 To Z
                ' Only selected rows change; Z is the last row index, so an empty grid runs no
                ' pass.
                If XGrid1.Rows(X).Selected = True Then
                    YMIK = 0
                    YMIK = NULD(XGrid1, X, "sbrmfiy")
                    ' A price of zero or below is left as it is, but the row is still passed to
                    ' T_kalem_duzelt and counted.
                    If YMIK > 0 Then
                        ' The divisor is 1 plus the percentage over 100: 5 gives 1.05, 15
                        ' gives 1.15. A price of 105 with 5 becomes 100.
                        YMIK = YMIK / (1 + FT_ / 100)
                        ' SW stays true only around the grid write and is reset right after; the
                        ' same pattern wraps the T_kalem_duzelt call below.
                        SW = True : XGrid1.GridView1.SetRowCellValue(X, "sbrmfiy", YMIK) : SW = False
                    End If
                    ' T_kalem_duzelt is called for the row only after its new price is in the
                    ' grid, with the row's skod value.
                    SW = True : Call T_kalem_duzelt(X, 0, NULA(XGrid1, X, "skod")) : SW = False


                    ' CNT counts the selected rows reached, including those whose price was left
                    ' unchanged.
                    CNT += 1
                End If
            Next X
        Catch ex As Exception

        End Try
        ' An exception in the loop ends it without a message; rows already done keep their new
        ' prices, these totals and the summary still run, and CNT shows only the rows reached.
        Call T_TOPLAM_HESAPLA()
        Call belge_toplam()
        TextBox7.Focus()
        ' The message joins CNT, the percentage and two fragments looked up for L_LISAN.
        SORU("Uyarı", CNT & Sozlukde_Bul(" Adet Ürünün Fiyatı % ", L_LISAN) & FT_ & Sozlukde_Bul(" oranında ARTIŞLARI GERİ ALINDI", L_LISAN), "T")
        TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' Keeps GroupBox4 the size of Panel6 when the form resizes; a hidden group box is not resized,
    ''' and any error is ignored.
    ''' </summary>
    Private Sub FATURA_SAT_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            If GroupBox4.Visible Then
                GroupBox4.Size = New System.Drawing.Size(Panel6.Width, Panel6.Height)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        Dim TXX As String = ""
        ' The agenda entry needs K_ID, which a new unsaved document does not have yet.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge Ajandaya Aktarılamaz.", "T") : TextBox7.Focus() : Exit Sub

        ' The agenda text lists customer, date, document no, description and amount, one per line,
        ' taken from the form's labels and text boxes as currently shown.
        TXX = "Tahsil Edilecek Fatura" & vbCrLf
        TXX += "Cari Hesap : " & Label27.Text & vbCrLf
        TXX += "Tarih      : " & TextBox24.Text & vbCrLf
        TXX += "Belge No   : " & TextBox8.Text & vbCrLf
        TXX += "Açıklama   : " & TextBox9.Text & vbCrLf
        TXX += "Tutar      : " & Label5.Text & vbCrLf

        ' Passes the date from TextBox24, type 1, the built text, the document type from FTUR.Tag
        ' and the document id; the same text is then shown to the user.
        Ajanda_Kayit(TextBox24.Text, 1, TXX, CInt(Val(FTUR.Tag)), CInt(K_ID.Text))  'tür 1 olsun valu adı olacak
        SORU("Bilgi", TXX, "T")

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Motion codes are tied to a saved document id, so unsaved documents are refused.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye Hareket Kodu girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub
        Dim X As New A_HOK
        X.Label9.Text = TextBox7.Text
        X.Label9.Tag = K_ID.Text
        X.FTUR.Text = FTUR.Text
        X.FTUR.Tag = FTUR.Tag
        X.C_KOD.Text = TextBox19.Text
        X.C_KOD.Tag = TextBox19.Tag
        X.C_ADI.Text = Label27.Text
        ' Fields are copied in before not_oku, so that call sees this invoice's number, id, type
        ' and customer; the dialog is modal and focus returns to TextBox9 after it closes.
        X.not_oku()
        X.ShowDialog()
        TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Opens FAT_KAR modally with this form, the document id and type, the line table name built
    ''' from KUL.tper, and the kind "FATURA".
    ''' </summary>
    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        Dim XYZ As New FAT_KAR
        XYZ.FATX = Me
        XYZ.F_ID = CLng(K_ID.Text)
        XYZ.F_TUR = CLng(FTUR.Tag)
        XYZ.TABLO = KUL.tper & "stkcdet"
        XYZ.TUR = "FATURA"
        XYZ.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prints barcode labels for the selected invoice lines. Adet is the number of labels per stock
    ''' item; 0 means use the quantity stored on the invoice detail row for that item.
    ''' </summary>
    Sub HIZ_BARKODBAS(ByVal Adet As Long)
        Dim SS As String
        Dim dsx As New DataTable
        Dim dsxl As New DataTable
        Dim P1, P2, LS, OneLine As String
        Dim J, K As Integer
        Dim SS1 As Integer = 0
        Dim ProdPath As String = ""
        Dim MK As Long = 0
        Dim TXM2 As String = ""
        Dim TXM As String = ""
        Dim SORA As New DataTable
        Dim J_ As Integer = 0
        Dim I As Integer = 0
        Dim dst As New DataTable
        Dim dirs As String
        Dim dgBarkod As New OpenFileDialog

        ' The selection is checked first, so no file is asked for when no line is selected.
        If XGrid1.GridView1.SelectedRowsCount = 0 Then SORU("Uyarı", "Barkodlanacak Fatura Satırları Seçilmemiştir.", "T") : XGrid1.Focus() : Exit Sub
        ' The file dialog can change the current directory; saving it here and restoring it below
        ' keeps the relative out.txt and yaz.bat in the directory used before the dialog.
        dirs = CurDir()
        dgBarkod.Filter = "E-Yaz Barkod Tasarımı (*.LDF)|*.LDF|Tüm Dosyalar (*.*)|*.*"
        dgBarkod.FilterIndex = 1
        If dgBarkod.ShowDialog() = Windows.Forms.DialogResult.OK Then ProdPath = dgBarkod.FileName.ToString()
        ChDir(dirs)
        ' Cancelling the dialog leaves ProdPath empty and ends here.
        If ProdPath = "" Then Exit Sub
        'Varsayılan barkod tasarım veri dosyasına okunuyor.
        Try
            ' The whole design file is read into LS as one string; file number 1 is closed before
            ' it is reused for out.txt.
            FileOpen(1, ProdPath, OpenMode.Input)
            LS = InputString(1, CInt(LOF(1)))
            FileClose(1)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod tasarım dosyası açılamadı  ", L_LISAN) & ProdPath, "T")
            Exit Sub
        End Try

        Try
            ' Output mode creates out.txt fresh, and every label below is written to it.
            FileOpen(1, "out.txt", OpenMode.Output)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod dosyası oluşturulamıyor  ", L_LISAN) & "out.txt", "T")
            Exit Sub
        End Try


        ' FARE is called with 1 before the loop and with 0 after the printing starts.
        FARE(Me, 1)
        For K = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(K).Selected Then
                SS = ""
                SS = "SELECT Stok.a_id, Stok.a_kod, Stok.a_adi, Stok.a_aadi, Stok.a_birim, Stok.a_tur, Stok.a_ekod, Stok.a_eadi, Stok.a_okod, Stok.a_barkod, Stok.a_1birim, Stok.a_1brmcar, Stok.a_2birim, Stok.a_2brmcar, Stok.a_alkdvor, Stok.a_sakdvor, "
                SS = SS & " Stok.a_aisk, Stok.a_sisk, Stok.a_acik, Stok.a_giren, Stok.a_cikan, Stok.a_kalan, Stok.a_afiyat, Stok.a_sfiyat, Stok.a_flkul, Stok.a_afliste, Stok.a_sfliste, Stok.a_cuser, Stok.a_cdate, Stok.a_ctime, Stok.a_muser, Stok.a_mdate, "
                SS = SS & " Stok.a_mtime, Stok.a_bloke, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_aon, Stok.a_son, Stok.a_afkurid, Stok.a_sfkurid, Stok.a_fcarp, Stok.a_yazar, Stok.a_yayinevi, Stok.a_malim, Stok.a_muretim_giris, "
                SS = SS & " Stok.a_malim_iade, Stok.a_mdiger_giris, Stok.a_malim_indirim, Stok.a_msatis, Stok.a_msarf, Stok.a_mfire, Stok.a_msatis_iade, Stok.a_msatis_indirim, Stok.a_mdiger_cikis, Stok.a_otvid, Stok.a_kresim, Stok.a_bresim, "
                SS = SS & " Stok.a_ofiyat1, Stok.a_ofiyat2, Stok.a_ofiyat3, Stok.a_ofiyat4, Stok.a_ofiyat5, Stok.a_ofiyat6, Stok.a_ofkurid1, Stok.a_ofkurid2, Stok.a_ofkurid3, Stok.a_ofkurid4, Stok.a_ofkurid5, Stok.a_ofkurid6, Stok.a_puan, Stok.a_tplu, "
                SS = SS & " Stok.a_ykasa, Stok.a_bartip, Stok.a_marka, Stok.a_model, Stok.a_raf, Stok.a_grup4, Stok.a_grup5, Stok.a_grup6, Stok.a_intpfiyat, Stok.a_intvfiyat, Stok.a_akpas, Stok.a_pesfkurid, Stok.a_vadfkurid, Stok.a_mailkgilkc, "
                SS = SS & " Stok.a_mailkgilkctar, Stok.a_masongilkc, Stok.a_masongilkctar, Stok.a_mayuragort, Stok.a_mayuragorttar, Stok.a_1brmbar, Stok.a_1brmfiy, Stok.a_1brmkurid, Stok.a_2brmbar, Stok.a_2brmfiy, Stok.a_2brmkurid, Stok.a_bilgi1, "
                SS = SS & " Stok.a_bilgi2, Stok.a_bilgi3, Stok.a_bilgi4, Stok.a_bilgi5, Stok.a_bilgi6, Stok.a_bilgi7, Stok.a_bilgi8, Stok.a_bilgi9, Stok.a_bilgi10, Stok.a_bilgi11, Stok.a_bilgi12, Stok.a_bilgi13, Stok.a_bilgi14, Stok.a_bilgi15, Stok.a_bilgi16, "
                SS = SS & " Stok.a_bilgi17, Stok.a_bilgi18, Stok.a_bilgi19, Stok.a_bilgi20, Depo.a_Raf AS a_deporaf"
                SS = SS & " FROM " & KUL.tfrm & "stok  AS Stok INNER JOIN"
                SS = SS & " " & KUL.tfrm & "stokdeg AS Depo ON Stok.a_id = Depo.a_id"
                ' Joining stokdeg limits rows to stock in the line's warehouse (a_ambar_id), and
                ' a_deporaf comes from that depot row.
                SS = SS & " WHERE  (Depo.a_ambid = " & NULN(XGrid1, K, "a_ambar_id") & ")"
                ' When the stock's a_reftip is "A", labels are printed for the stock ids on detail
                ' rows whose a_refsira equals this line's sira, in the same document type and id;
                ' otherwise the line's own sid is used.
                If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(NULN(XGrid1, K, "sid"))) = "A" Then          'Alt Birim Faturadan Geldiyse alt birimde yazdır
                    TXM = ""
                    TXM = "SELECT    a_stok_id"
                    TXM += " FROM " & KUL.tper & "stkcdet"
                    TXM += " WHERE (a_refsira = " & NULN(XGrid1, K, "sira") & ")"           'faturadan geliyorsan siparişe aktarılmamış olması gerekiyor
                    TXM = TXM + " AND a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
                    SORA = SQL_TABLO(TXM, "T", False, False, False)
                    TXM2 = ""
                    ' Builds the IN list from those ids; rows 12 and 15 give " 12, 15", with no
                    ' comma after the last.
                    For J_ = 0 To SORA.Rows.Count - 1
                        TXM2 += " " & NULN(SORA, J_, "a_stok_id")
                        If J_ <> SORA.Rows.Count - 1 Then TXM2 += ","
                    Next
                    SS = SS & " AND Stok.a_id IN( " & TXM2 & ") "
                Else                                                                       'Müşteri Fiyat Listesinden Gelenin reftipi "F"
                    SS = SS & " AND Stok.a_id = " & NULN(XGrid1, K, "sid") & " "
                End If
                dsx = SQL_TABLO(SS)

                ' One set of labels per matching stock row; dsx can hold several rows, each
                ' printed in turn.
                For I = 0 To dsx.Rows.Count - 1             'aynı üründen onlarcası varsa

                    ' With Adet 0 the count is a_sbrmmik from the first detail row of this
                    ' document for the stock id; CLng rounds to even, so 2.5 becomes 2 and 3.5
                    ' becomes 4.
                    If Adet = 0 Then
                        SS = ""
                        SS = "SELECT a_sbrmmik"
                        SS = SS & " FROM " & KUL.tper & "stkcdet"
                        SS = SS & " WHERE a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
                        SS = SS & " AND a_stok_id=" & NULN(dsx, I, "a_id")
                        dst = SQL_TABLO(SS, "T", False, False, False)
                        MK = CLng(NULD(dst, 0, "a_sbrmmik"))
                    Else
                        MK = Adet
                    End If


                    ' An MK of 0 or less prints nothing for that stock row.
                    For J = 1 To CInt(MK)                             'istenen bar.miktarı
                        ' Each label starts from an untouched copy of the template, so every label
                        ' gets all of its tokens again.
                        P1 = LS
                        ' @a_tl takes the price times one million and @a_ytl the price itself;
                        ' with comma grouping, 1.5 gives "1,500,000.00" and "1.50", and the
                        ' Replace below turns the commas into spaces, "1 500 000.00".
                        P2 = Format(NULD(dsx, I, "a_sfiyat") * 1000000, "###,##0.00")
                        OneLine = Format(NULD(dsx, I, "a_sfiyat"), "###,##0.00")

                        P2 = P2.Replace(",", " ")
                        OneLine = OneLine.Replace(",", " ")

                        ' Replace hits every occurrence, even inside a longer token, so a token
                        ' that is the start of another must be replaced after the longer one.
                        P1 = P1.Replace("@a_id", NULA(dsx, I, "a_id"))
                        P1 = P1.Replace("@a_kod", NULA(dsx, I, "a_kod"))
                        P1 = P1.Replace("@a_adi", NULA(dsx, I, "a_adi"))
                        P1 = P1.Replace("@a_aadi", NULA(dsx, I, "a_aadi"))
                        P1 = P1.Replace("@a_birim", NULA(dsx, I, "a_birim"))
                        P1 = P1.Replace("@a_tur", NULA(dsx, I, "a_tur"))
                        P1 = P1.Replace("@a_ekod", NULA(dsx, I, "a_ekod"))
                        P1 = P1.Replace("@a_eadi", NULA(dsx, I, "a_eadi"))
                        P1 = P1.Replace("@a_okod", NULA(dsx, I, "a_okod"))
                        P1 = P1.Replace("@a_barkod", NULA(dsx, I, "a_barkod"))
                        P1 = P1.Replace("@a_1birim", NULA(dsx, I, "a_1birim"))
                        P1 = P1.Replace("@a_1brmcar", NULA(dsx, I, "a_1brmcar"))
                        P1 = P1.Replace("@a_2birim", NULA(dsx, I, "a_2birim"))
                        P1 = P1.Replace("@a_2brmcar", NULA(dsx, I, "a_2brmcar"))
                        P1 = P1.Replace("@a_alkdvor", NULA(dsx, I, "a_alkdvor"))
                        P1 = P1.Replace("@a_sakdvor", NULA(dsx, I, "a_sakdvor"))
                        P1 = P1.Replace("@a_aisk", NULA(dsx, I, "a_aisk"))
                        P1 = P1.Replace("@a_sisk", NULA(dsx, I, "a_sisk"))
                        P1 = P1.Replace("@a_acik", NULA(dsx, I, "a_acik"))
                        P1 = P1.Replace("@a_giren", NULA(dsx, I, "a_giren"))
                        P1 = P1.Replace("@a_cikan", NULA(dsx, I, "a_cikan"))
                        P1 = P1.Replace("@a_kalan", NULA(dsx, I, "a_kalan"))
                        P1 = P1.Replace("@a_afiyat", Format(NULD(dsx, I, "a_afiyat"), "###,##0.00"))
                        P1 = P1.Replace("@a_sfiyat", Format(NULD(dsx, I, "a_sfiyat"), "###,##0.00"))
                        P1 = P1.Replace("@a_tl", P2.ToString)
                        P1 = P1.Replace("@a_ytl", OneLine.ToString)
                        P1 = P1.Replace("@a_grup1", NULA(dsx, I, "a_grup1"))
                        P1 = P1.Replace("@a_grup2", NULA(dsx, I, "a_grup2"))
                        P1 = P1.Replace("@a_grup3", NULA(dsx, I, "a_grup3"))
                        P1 = P1.Replace("@a_kresim", NULA(dsx, I, "a_kresim"))
                        P1 = P1.Replace("@a_bresim", NULA(dsx, I, "a_bresim"))
                        ' Date and time come from TTAR when each label is built.
                        P1 = P1.Replace("@a_tarih", TTAR.TARIH)
                        P1 = P1.Replace("@a_saat", TTAR.SAAT)
                        ' @a_kadet comes from the grid line's smik, not the stock row, so every
                        ' stock row of this line shows the same quantity.
                        P1 = P1.Replace("@a_kadet", NULN(XGrid1, K, "smik"))

                        P1 = P1.Replace("@a_ofiyat1", Format(NULD(dsx, I, "a_ofiyat1"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat2", Format(NULD(dsx, I, "a_ofiyat2"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat3", Format(NULD(dsx, I, "a_ofiyat3"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat4", Format(NULD(dsx, I, "a_ofiyat4"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat5", Format(NULD(dsx, I, "a_ofiyat5"), "###,##0.00"))
                        P1 = P1.Replace("@a_ofiyat6", Format(NULD(dsx, I, "a_ofiyat6"), "###,##0.00"))

                        P1 = P1.Replace("@a_ofkurid1", NULA(dsx, I, "a_ofkurid1"))
                        P1 = P1.Replace("@a_ofkurid2", NULA(dsx, I, "a_ofkurid2"))
                        P1 = P1.Replace("@a_ofkurid3", NULA(dsx, I, "a_ofkurid3"))
                        P1 = P1.Replace("@a_ofkurid4", NULA(dsx, I, "a_ofkurid4"))
                        P1 = P1.Replace("@a_ofkurid5", NULA(dsx, I, "a_ofkurid5"))
                        P1 = P1.Replace("@a_ofkurid6", NULA(dsx, I, "a_ofkurid6"))

                        P1 = P1.Replace("@a_puan", NULA(dsx, I, "a_puan"))
                        P1 = P1.Replace("@a_tplu", NULA(dsx, I, "a_tplu"))
                        P1 = P1.Replace("@a_ykasa", NULA(dsx, I, "a_ykasa"))
                        P1 = P1.Replace("@a_bartip", NULA(dsx, I, "a_bartip"))
                        P1 = P1.Replace("@a_marka", NULA(dsx, I, "a_marka"))
                        P1 = P1.Replace("@a_model", NULA(dsx, I, "a_model"))
                        P1 = P1.Replace("@a_raf", NULA(dsx, I, "a_raf"))
                        P1 = P1.Replace("@a_deporaf", NULA(dsx, I, "a_deporaf"))

                        P1 = P1.Replace("@a_grup4", NULA(dsx, I, "a_grup4"))
                        P1 = P1.Replace("@a_grup5", NULA(dsx, I, "a_grup5"))
                        P1 = P1.Replace("@a_grup6", NULA(dsx, I, "a_grup6"))
                        P1 = P1.Replace("@a_intpfiyat", NULA(dsx, I, "a_intpfiyat"))
                        P1 = P1.Replace("@a_intvfiyat", NULA(dsx, I, "a_intvfiyat"))
                        P1 = P1.Replace("@a_akpas", NULA(dsx, I, "a_akpas"))
                        P1 = P1.Replace("@a_pesfkurid", NULA(dsx, I, "a_pesfkurid"))
                        P1 = P1.Replace("@a_vadfkurid", NULA(dsx, I, "a_vadfkurid"))
                        ' Each "tar" token is replaced before its shorter twin, here and in the
                        ' two pairs below; reversed, the short token would consume the start of
                        ' the long one and leave "tar" behind.
                        P1 = P1.Replace("@a_mailkgilkctar", NULA(dsx, I, "a_mailkgilkctar"))
                        P1 = P1.Replace("@a_mailkgilkc", NULA(dsx, I, "a_mailkgilkc"))
                        P1 = P1.Replace("@a_masongilkctar", NULA(dsx, I, "a_masongilkctar"))
                        P1 = P1.Replace("@a_masongilkc", NULA(dsx, I, "a_masongilkc"))
                        P1 = P1.Replace("@a_mayuragorttar", NULA(dsx, I, "a_mayuragorttar"))
                        P1 = P1.Replace("@a_mayuragort", NULA(dsx, I, "a_mayuragort"))
                        P1 = P1.Replace("@a_1brmbar", NULA(dsx, I, "a_1brmbar"))
                        P1 = P1.Replace("@a_1brmfiy", NULA(dsx, I, "a_1brmfiy"))
                        P1 = P1.Replace("@a_1brmkurid", NULA(dsx, I, "a_1brmkurid"))
                        P1 = P1.Replace("@a_2brmbar", NULA(dsx, I, "a_2brmbar"))
                        P1 = P1.Replace("@a_2brmfiy", NULA(dsx, I, "a_2brmfiy"))
                        P1 = P1.Replace("@a_2brmkurid", NULA(dsx, I, "a_2brmkurid"))

                        ' Lot data is read for each label from this grid line's itur, ino, sira
                        ' and sid; the nth lot row fills @lotN, @lotgirN and @lotcikN, and tokens
                        ' without a matching row stay in the text.
                        SS = ""
                        SS = "SELECT a_lotno, a_sonkultar, a_giren, a_cikan"
                        SS = SS & " FROM " & KUL.tfrm & "stokparti"
                        SS += " WHERE "
                        SS = SS & " (a_tur = " & NULN(XGrid1, K, "itur") & ") AND "
                        SS = SS & " (a_id = " & NULN(XGrid1, K, "ino") & ") AND "
                        SS = SS & " (a_sira = " & NULN(XGrid1, K, "sira") & ") AND "
                        SS = SS & " (a_stok_id = " & NULN(XGrid1, K, "sid") & ")"
                        dsxl = SQL_TABLO(SS, "T", False, False, False)
                        For SS1 = 0 To dsxl.Rows.Count - 1
                            P1 = P1.Replace("@lot" & (SS1 + 1), NULA(dsxl, SS1, "a_lotno"))
                            P1 = P1.Replace("@lotgir" & (SS1 + 1), NULA(dsxl, SS1, "a_giren"))
                            P1 = P1.Replace("@lotcik" & (SS1 + 1), NULA(dsxl, SS1, "a_cikan"))
                        Next SS1
                        ' The filled label passes through TURK and is then written to out.txt with
                        ' a line break.
                        P1 = TURK(P1, 0)
                        Print(1, P1 & vbCrLf)
                    Next J
                Next I

            End If
        Next K
        ' out.txt is closed before yaz.bat reads it.
        FileClose(1)
        ' Shell starts the batch hidden and does not wait, so the message below appears while
        ' printing may still be running.
        Shell("yaz.bat out.txt", AppWinStyle.Hide, False)
        FARE(Me, 0)
        SORU("Bilgi", "Barkodlar yazdırılıyor. ", "T")
    End Sub

    ''' <summary>
    ''' Opens eyaz.Ozellik as a non-modal MDI child of F_ANA, with F pointing at this form.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Dim SEC_POP As New eyaz.Ozellik

        SEC_POP.MdiParent = F_ANA
        SEC_POP.F = Me
        SEC_POP.Show()
    End Sub

End Class
