' Adds lines to the open sales document from a barcode text file, and handles the menu commands
' for label printing, backing up invoices, choosing a date filter and inserting a row. Each file
' line is read as a barcode and a quantity and looked up through ST_KART, whose SKART then holds
' the found card for every later step of that line. The import then either changes the quantity on
' the document's matching stkcdet line (type FTUR.Tag, id K_ID.Text) or inserts a new line priced
' by X_Fiyat_Bilgi. After the import the document is reloaded with stok_fisi, each grid row is
' recalculated and the document is saved. The label commands collect the selected XGrid1 rows into
' one Barkod_Bas batch, expand rows whose stock has reftip "A" into their component lines, and
' print the batch with Yazdir.
Imports eyaz

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports a delimited barcode/quantity file into the current document. The document must exist
    ''' in the database first, because every query and insert is keyed on FTUR.Tag and K_ID.Text.
    ''' Barcodes that are unknown, main (reftip "A") cards or dynamic packages are not written; they
    ''' are collected in gelenler for the report at the end.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim DOsyaYolu As String
        Dim Dialog1 As New OpenFileDialog()
        Dim DOkunanDosya As String = ""
        Dim SatirlarDizi(), Par_Dizi() As String
        ' Lines that could not be imported, with a suffix saying why when the card was found but
        ' skipped.
        Dim gelenler As New List(Of String)
        Dim dongu, dongu_son As Long
        Dim Kay_Say As Long = 0
        Dim BP_Kaynak As Integer = 0
        Dim Bul_Barkod As String = ""
        Dim Bul_Miktar As Double = 0
        Dim barkod_sid As Long = 0
        Dim Bul_Stok_id As Long = 0
        Dim Bul_Fiyat As Double = 0
        Dim Bul_BG_Tip As String = ""
        Dim Barkod As String = ""
        Dim Smt_Al_Sipst As String = ""
        Dim DtStok_X1 As New DataTable
        Dim X_SET_Kapat As String
        Dim B_1_Fiyat, B_1_Katsayi, B_Fiyat_Turu As Double
        Dim B_Birim As String = ""
        Dim tsb_1brmbar As Double = 0
        Dim tsb_2brmbar As Double = 0
        Dim tsb_lotadi As String = ""
        Dim tsb_A_EK_brmcar As Double = 0
        Dim tsb_A_EK_brmfiy As Double = 0
        Dim tsb_A_EK_birim As String = ""
        Dim A_ref_tip As String
        GRP_DOku.Visible = False
        ' When the save button shows the cancel-approval caption, the import is refused.
        If BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYIPTAL Then
            Exit Sub
        End If
        ' For an unsaved document, Button7 is clicked to save it. If KKON still shows the
        ' new-record caption afterwards, the save did not take effect and the import stops,
        ' because there is no K_ID to attach lines to.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            Button7.PerformClick()
            If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
                eyaz.eyazdll4.SORU("Uyarı", "Belge henüz kaydedilmemiş", "T")
                Exit Sub
            End If
        End If

        ' FARE is called with 1 here and with 0 after the loop, so the whole import runs between
        ' those two calls.
        eyaz.eyazdll4.FARE(Me, 1)

        ' The file dialog can change the current directory. Restoring it keeps relative paths
        ' resolving where they did before the dialog opened.
        DOsyaYolu = CurDir()
        Dialog1.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"
        Dialog1.FilterIndex = 1
        'Kullanıcı dosya yolu seçtiyse..
        If Dialog1.ShowDialog() = DialogResult.OK Then
            DOkunanDosya = Dialog1.FileName.ToString()
        End If
        ChDir(DOsyaYolu)

        ' The radio buttons pick the field separator as a character code for Chr: 32 is a space, 9
        ' is a tab and 44 is a comma. When none is checked the code stays 0. A line that does not
        ' contain the separator splits into one field and is skipped by the UBound check below.
        If RadioButton6.Checked Then BP_Kaynak = 32
        If RadioButton5.Checked Then BP_Kaynak = 9
        If RadioButton4.Checked Then BP_Kaynak = 44

        If DOkunanDosya <> "" Then
            SatirlarDizi = System.IO.File.ReadAllLines(DOkunanDosya, System.Text.Encoding.Default)

            For dongu = 0 To UBound(SatirlarDizi)
                ' Field 0 is the barcode and field 1 is the quantity. Extra fields are ignored.
                ' Val turns a non-numeric quantity into 0, so such a line is still imported, with
                ' quantity 0.
                Par_Dizi = SatirlarDizi(dongu).Split(Chr(BP_Kaynak))
                If UBound(Par_Dizi) < 1 Then Continue For
                'Stokcdet tablosunda yer alan stokları bul
                Bul_Barkod = Trim(Par_Dizi(0))
                Bul_Miktar = Val(Trim(Par_Dizi(1)))
                Smt_Al_Sipst = Bul_Barkod
                'Eğer barkod bulunamadı ise 
                If ST_KART.BUL(Smt_Al_Sipst) = False Then
                    gelenler.Add(Smt_Al_Sipst)
                Else
                    If ST_KART.SKART.S43_a_reftip = "A" Then
                        gelenler.Add(Smt_Al_Sipst & " --> Ana ")
                    Else
                        A_ref_tip = "null"
                        ' For PAKET cards, the first uagacmas row with no a_bastar for this card
                        ' decides the handling. A_pakettur 1 means a dynamic package, which is
                        ' reported and skipped. A_pakettur 0 marks the new line with the quoted
                        ' SQL literal 'SPK' instead of null, so that paket_stok runs after the
                        ' insert. Any other value, or no row, leaves A_ref_tip as null.
                        If ST_KART.SKART.S14_tur = "PAKET" Then
                            Dim Pkt_Bilgi As New DataTable
                            Pkt_Bilgi = eyaz.eyazdll4.SQL_TABLO("select top 1 a_pakettur from " & KUL.tper & "uagacmas where a_bastar is null and a_cari_id=" & ST_KART.SKART.S00_id.ToString)
                            If Pkt_Bilgi.Rows.Count = 1 Then
                                If CInt(Pkt_Bilgi.Rows(0)(0)) = 1 Then
                                    gelenler.Add(Smt_Al_Sipst & " --> Dinamik Paket ")
                                    Continue For
                                ElseIf CInt(Pkt_Bilgi.Rows(0)(0)) = 0 Then
                                    A_ref_tip = "'SPK'"
                                End If
                            End If
                        End If
                        Smt_Al_Sipst = ST_KART.SKART.S01_kod
                        Dim SQL_Str As String = ""
                        SQL_Str = ""
                        SQL_Str = "SELECT a_id, a_sira, a_stok_id,  a_miktar, a_brmfiy"
                        SQL_Str += " FROM " & KUL.tper & "stkcdet"
                        SQL_Str += " WHERE (a_tur= " & FTUR.Tag & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_stok_id = " & Val(ST_KART.SKART.S00_id) & ")"
                        DtStok_X1 = eyaz.eyazdll4.SQL_TABLO(SQL_Str, "T", False, False, False)
                        ' When the first returned line already carries this stock id, that line's
                        ' quantity is replaced rather than added to. Only that one line, found by
                        ' its a_sira, is updated, and its total is recomputed from its stored unit
                        ' price. For example, a_brmfiy 2.5 with a file quantity of 4 gives a_tutar
                        ' 10.
                        If NULN(DtStok_X1, 0, "a_stok_id") = Val(ST_KART.SKART.S00_id) Then
                            SQL_Str = ""
                            SQL_Str = "Update " & KUL.tper & "stkcdet"
                            SQL_Str += " SET "
                            SQL_Str += " a_miktar  = " & Bul_Miktar & ", "
                            SQL_Str += " a_tutar   = a_brmfiy * " & Bul_Miktar & " "
                            SQL_Str += " WHERE (a_tur= " & FTUR.Tag & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULN(DtStok_X1, 0, "a_sira") & ")"
                            eyaz.eyazdll4.SQL_KOS(SQL_Str, False)
                        Else
                            Dim nesneX_Fiyat_Bilgi As New X_Fiyat_Bilgi
                            nesneX_Fiyat_Bilgi.Fil_AL_SAT = "SAT"
                            nesneX_Fiyat_Bilgi.Fil_Tur = Val(FTUR.Tag)
                            nesneX_Fiyat_Bilgi.Fil_F_List_Id = Val(L_FLISTE.Tag)
                            nesneX_Fiyat_Bilgi.Fil_Cari_Id = Val(TextBox19.Tag)
                            nesneX_Fiyat_Bilgi.Fil_Cari_Kod = TextBox19.Text
                            nesneX_Fiyat_Bilgi.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                            nesneX_Fiyat_Bilgi.Fil_Isl_Tarih = TextBox5.Text
                            nesneX_Fiyat_Bilgi.Fil_STB = ST_KART
                            ' The price comes from the price list, customer, branch and date
                            ' currently on the form. RET_Fiyat is read after X_Fiyat_Getir has
                            ' run.
                            nesneX_Fiyat_Bilgi.X_Fiyat_Getir()
                            Bul_Fiyat = nesneX_Fiyat_Bilgi.RET_Fiyat

                            ' S99_Nerede_Buldun tells which card field matched the barcode, which
                            ' decides the unit and price written. For a first-unit barcode with
                            ' price 2.5 and factor 12, Bul_Fiyat and B_1_Fiyat both become 30 and
                            ' the conversion factor is 12.
                            Dim bulunan_yer As String = ST_KART.SKART.S99_Nerede_Buldun

                            Select Case bulunan_yer
                                Case "a_1brmbar"
                                    Bul_Fiyat *= ST_KART.SKART.S25_a_1brmcar
                                    B_Birim = ST_KART.SKART.S24_a_1birim
                                    B_1_Fiyat = Bul_Fiyat
                                    B_1_Katsayi = ST_KART.SKART.S25_a_1brmcar
                                Case "a_2brmbar"
                                    Bul_Fiyat *= ST_KART.SKART.S30_a_2brmcar
                                    B_Birim = ST_KART.SKART.S29_a_2birim
                                    B_1_Fiyat = Bul_Fiyat
                                    B_1_Katsayi = ST_KART.SKART.S30_a_2brmcar
                                ' A lot-name match takes its price from the card's extra-unit
                                ' fields. For example, S47 of 60 and S45 of 24 give a unit price
                                ' of 2.5, while a_sbrmfiy keeps 60 and a_sbrmcrp keeps 24.
                                Case "a_lotadi"
                                    Bul_Fiyat = ST_KART.SKART.S47_a_EK_brmfiy / ST_KART.SKART.S45_a_EK_brmcar
                                    B_Birim = ST_KART.SKART.S44_a_EK_birim
                                    B_1_Fiyat = ST_KART.SKART.S47_a_EK_brmfiy
                                    B_1_Katsayi = ST_KART.SKART.S45_a_EK_brmcar
                                ' Any other match writes the base unit with factor 1 and leaves
                                ' the looked-up price unchanged.
                                Case Else
                                    B_Birim = ST_KART.SKART.S03_birim
                                    B_1_Fiyat = Bul_Fiyat
                                    B_1_Katsayi = 1
                            End Select

                            SQL_Str = ""
                            SQL_Str = "SELECT MAX(a_sira) AS EBID"
                            SQL_Str += " FROM " & KUL.tper & "stkcdet"
                            SQL_Str += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                            DtStok_X1 = eyaz.eyazdll4.SQL_TABLO(SQL_Str, "Y", False, False, False)
                            ' The new line's order number is one past the highest a_sira on the
                            ' document; when the highest is 7, the line gets 8. The same value
                            ' fills both a_sira and a_sirano.
                            Dim Eb_Sira As Long = NULN(DtStok_X1, 0, "EBID") + 1
                            SQL_Str = ""
                            SQL_Str = "INSERT INTO " & KUL.tper & "stkcdet"
                            SQL_Str += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_ack, a_bloke, a_kesin, "
                            SQL_Str += " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_reftur,a_sube_id)"
                            SQL_Str += " Select "
                            SQL_Str += " " & Val(FTUR.Tag) & " as a_tur,"
                            SQL_Str += " " & Val(K_ID.Text) & " as a_id,"
                            SQL_Str += " " & Eb_Sira & " as a_sira,"
                            SQL_Str += " " & Eb_Sira & " as a_sirano,"
                            ' TR2UK rewrites the form's date text before it is embedded as a
                            ' Unicode string literal.
                            SQL_Str += " N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                            SQL_Str += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                            SQL_Str += " " & ST_KART.SKART.S00_id & " as a_stok_id,"
                            SQL_Str += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                            SQL_Str += " " & Bul_Miktar & " as a_mik,"
                            SQL_Str += " " & Bul_Fiyat & " as a_brmfiy,"
                            ' For export documents (CB_ihracat checked) the VAT rate is written as
                            ' 0; otherwise the card's sales VAT rate is used.
                            If CB_ihracat.Checked Then
                                SQL_Str += " 0 as a_kdv,"
                            Else
                                SQL_Str += " " & ST_KART.SKART.S08_sakdvor & " as a_kdv,"
                            End If
                            ' Single quotes in the stock name and the unit are doubled so that
                            ' they stay inside the SQL string literal.
                            SQL_Str += " N'" & Replace(ST_KART.SKART.S02_adi, "'", "''") & "' as a_ack,"
                            SQL_Str += " 0 as a_bloke,"
                            SQL_Str += " 0 as a_kesin, "
                            SQL_Str += " " & Val(FTUR.Tag) & " as a_fattur,"
                            SQL_Str += " " & Val(K_ID.Text) & " as a_fatid,"
                            SQL_Str += " N'" & Replace(B_Birim, "'", "''") & "' as a_sbrm,"
                            SQL_Str += " " & B_1_Katsayi & " as a_sbrmcrp,"
                            SQL_Str += " " & Bul_Miktar & " as a_sbrmmik,"
                            SQL_Str += " " & B_1_Fiyat & " as a_sbrmfiy,"
                            SQL_Str += " " & A_ref_tip & " as a_reftur,"
                            ' A branch value of 0, or one that Val cannot read, is stored as NULL
                            ' rather than 0.
                            If Val(CB_IS_SUBE.SelectedValue) <> 0 Then
                                SQL_Str += " " & Val(CB_IS_SUBE.SelectedValue) & " aS a_sube_id"
                            Else
                                SQL_Str += " NULL aS a_sube_id"
                            End If
                            ' Package handling for 'SPK' lines runs only when the insert
                            ' succeeded, and is passed the new line's order number.
                            If SQL_KOS(SQL_Str) Then
                                If A_ref_tip = "'SPK'" Then paket_stok(Eb_Sira, True)
                            End If
                        End If
                    End If
                End If
            Next dongu
        End If

        eyaz.eyazdll4.FARE(Me, 0)

        ' The report is offered only when something was skipped; otherwise a completion message is
        ' shown. The completion message also appears when the file dialog was cancelled.
        If gelenler.Count > 0 Then
            Dim CVB As String = eyaz.eyazdll4.MKUTU("Bulunamayan Bardodların Listesini Görmek İstermisiniz?", "EH", "Uyarı")
            Dim TMP_yaz As String = ""
            If CVB = eyaz.eyazdll4.XL_Evet Then
                TMP_yaz = ""
                For dongu_son = 0 To gelenler.Count - 1
                    TMP_yaz += gelenler.Item(dongu_son) & vbNewLine
                Next
                ' The report is written to ERRBAR.TXT next to the executable, overwriting any
                ' earlier one. Notepad is started without waiting, so the form goes on at once.
                System.IO.File.WriteAllText(genel.X_EXE_Yolu() & "ERRBAR.TXT", TMP_yaz)
                Shell("NOTEPAD.EXE " & genel.X_EXE_Yolu() & "ERRBAR.TXT", AppWinStyle.NormalFocus, False)
            End If
        Else
            eyaz.eyazdll4.MKUTU("Dışarıdan Dosya Okuma İşlemi Tamamlandı.", "T", "Bilgi")
        End If


        ' These steps run whether or not a file was read. They reload the lines from the database,
        ' recalculate each grid row and save, so totals include the lines written directly by SQL
        ' above.
        stok_fisi(FTUR.Tag, K_ID.Text)


        For dongu = 0 To XGrid1.RowCount - 1
            T_kalem_guncelle(dongu)
        Next

        belge_kaydet(0)


    End Sub

    ''' <summary>
    ''' Backs up every selected invoice in DGV1 with XBelgeYedekle, after checking that a backup
    ''' target (KUL.Y_SQL) is set and that the user has confirmed.
    ''' </summary>
    Private Sub MenuItem44_Click(sender As Object, e As EventArgs) Handles MenuItem44.Click
        Dim SQL_Str As String = ""
        Dim DtStok_X1 As New DataTable
        Dim dngsay As Long = 0
        Dim GNC_dongu As Long = 0
        Dim XSonuc As String = ""
        Dim uyari_msj As String = ""
        Dim sayac As Integer = 0
        Dim errs_sayi As Integer = 0
        If KUL.Y_SQL = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        If eyaz.eyazdll4.MKUTU("Dikkat. Seçmiş olduğunuz faturalar Yedeklenecetir.", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        End If
        For GNC_dongu = 0 To DGV1.X_RowCount - 1
            If DGV1.X_IsRowSelected(GNC_dongu) Then
                sayac += 1
                XSonuc = XBelgeYedekle.X_SATFAT_Belge_Yedekle(NULN(DGV1, GNC_dongu, "a_id"), NULN(DGV1, GNC_dongu, "a_tur"))
                ' Success is detected only by comparing the returned text with the "Yedekleme
                ' Başarılı" translation for the current language. Any other text counts as a
                ' failure and is logged with the row's date and document number.
                If XSonuc <> Sozlukde_Bul("Yedekleme Başarılı", L_LISAN) Then
                    errs_sayi += 1
                    uyari_msj = uyari_msj & NULA(DGV1, GNC_dongu, "a_tarih") & " " & NULA(DGV1, GNC_dongu, "a_bno") & XSonuc & vbNewLine
                End If
            End If
        Next
        If errs_sayi > 0 Then
            If eyaz.eyazdll4.MKUTU("Yedeklenemeyen Kayıt Bilgisini Görmek İstermisiniz?", "HE", "Uyarı") = XL_Evet Then
                ' Failures are written to ERRALYDK.TXT beside the executable, overwriting it, and
                ' opened in Notepad without waiting.
                System.IO.File.WriteAllText(genel.X_EXE_Yolu() & "ERRALYDK.TXT", uyari_msj)
                Dim atbselay As String = Shell("NOTEPAD.EXE " & genel.X_EXE_Yolu() & "ERRALYDK.TXT", AppWinStyle.NormalFocus, False)
            End If
        Else
            eyaz.eyazdll4.MKUTU("Tüm Evraklar Yedeklendi", "T", "Bilgi")
        End If
    End Sub
    ''' <summary>
    ''' All four date boxes are disabled first, so exactly one pair is enabled afterwards. The
    ''' "Kayıt Tarihi" text is compared in its translated form, and every other choice enables the
    ''' third and fourth boxes.
    ''' </summary>
    Private Sub CB_Tarih_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Tarih.SelectedIndexChanged
        TbTarih1.Enabled = False
        TbTarih2.Enabled = False
        TbTarih3.Enabled = False
        TbTarih4.Enabled = False

        Select Case CB_Tarih.Text
            Case eyaz.eyazdll4.Sozlukde_Bul("Kayıt Tarihi", eyaz.eyazdll4.L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
            Case Else
                TbTarih3.Enabled = True
                TbTarih4.Enabled = True
        End Select
    End Sub

    Private Sub MenuItem45_Click(sender As Object, e As EventArgs) Handles MenuItem45.Click
        Dim acıklama As String = ""
        Dim barkod_miktar As Long = 0
        ' Cancelling the prompt or typing non-numeric text gives 0 through Val, so nothing is
        ' printed.
        acıklama = InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1")
        barkod_miktar = Val(Trim(acıklama))

        If barkod_miktar > 0 Then
            HIZ_BARKODBAS(barkod_miktar)
        End If
    End Sub

    Private Sub MenuItem46_Click(sender As Object, e As EventArgs) Handles MenuItem46.Click
        ' Calls HIZ_BARKODBAS with 0, where the command above passes the typed count.
        HIZ_BARKODBAS(0)
    End Sub


    ''' <summary>
    ''' Prints the same number of labels, taken from a prompt, for each selected grid row. The batch
    ''' is printed with Yazdir even when the count was 0 and nothing was added.
    ''' </summary>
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
        acıklama = InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1")
        barkod_miktar = Val(Trim(acıklama))

        If barkod_miktar > 0 Then

            For dongu_l = 0 To XGrid1.Rows.Count - 1
                If XGrid1.Rows(dongu_l).Selected Then
                    ' A row whose stock has reftip "A" is replaced by its component lines, the
                    ' stkcdet lines of this document whose a_refsira equals the row's sira. Each
                    ' component gets the full count, while the main row's sira and warehouse are
                    ' kept.
                    If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(NULN(XGrid1, dongu_l, "sid"))) = "A" Then
                        SQL_Str = ""
                        SQL_Str = "SELECT a_stok_id"
                        SQL_Str += " FROM " & KUL.tper & "stkcdet"
                        SQL_Str += " WHERE (a_refsira = " & NULN(XGrid1, dongu_l, "sira") & ")"
                        SQL_Str += " AND a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
                        DtStok_X1 = eyaz.eyazdll4.SQL_TABLO(SQL_Str, "T", False, False, False)

                        For dongu_k = 0 To DtStok_X1.Rows.Count - 1
                            Br_Bas.Ekle(NULN(DtStok_X1, dongu_k, "a_stok_id"), barkod_miktar, Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(dongu_l, "sira"), XGrid1.X_NULN(dongu_l, "a_ambar_id"))
                        Next
                    Else
                        Br_Bas.Ekle(XGrid1.X_NULN(dongu_l, "sid"), barkod_miktar, Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(dongu_l, "sira"), XGrid1.X_NULN(dongu_l, "a_ambar_id"))
                    End If
                End If
            Next
        End If


        Br_Bas.Yazdir()
    End Sub

    ''' <summary>
    ''' Works like the command above, but takes each label count from the line's a_sbrmmik quantity
    ''' instead of asking. Component lines use their own a_sbrmmik values.
    ''' </summary>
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

        For dongu_l = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(dongu_l).Selected Then
                If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(NULN(XGrid1, dongu_l, "sid"))) = "A" Then
                    SQL_Str = ""
                    SQL_Str = "SELECT   a_sbrmmik,     a_stok_id"
                    SQL_Str += " FROM " & KUL.tper & "stkcdet"
                    SQL_Str += " WHERE (a_refsira = " & NULN(XGrid1, dongu_l, "sira") & ")"
                    SQL_Str += " AND a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
                    DtStok_X1 = eyaz.eyazdll4.SQL_TABLO(SQL_Str, "T", False, False, False)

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

    ''' <summary>
    ''' Inserts an empty line in the document above or at the selected row's position. It is allowed
    ''' only when the grid has more than one row, the document is saved and Button7 is enabled.
    ''' </summary>
    Private Sub MenuItem50_Click(sender As Object, e As EventArgs) Handles MenuItem50.Click
        Dim ekle_sira_no As Long = 0
        Dim secrow As Integer = 0
        If XGrid1.Rows.Count <= 1 Then Exit Sub
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then Exit Sub
        If Button7.Enabled = False Then Exit Sub

        ' The position is the row's sirano, not its grid index, so Araya_Satir_Ekle works on the
        ' stored numbering.
        ekle_sira_no = NULN(XGrid1, XGrid1.X_Secili_Satir, "sirano")
        Araya_Satir_Ekle(KUL.tper & "stkcdet", ekle_sira_no, Val(FTUR.Tag), Val(K_ID.Text))

        ' The grid index is read before stok_fisi reloads the grid, so the same index can be
        ' selected again afterwards. When it cannot be read, row 0 is used.
        Try
            secrow = XGrid1.X_Secili_Satir
        Catch ex As Exception
            secrow = 0
        End Try

        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        ' Selection errors after the reload, such as an index past the new row count, are ignored,
        ' and the form stays on the reloaded grid.
        Try
            XGrid1.GridView1.ClearSelection()

            XGrid1.X_Secili_Satir = secrow
            XGrid1.Focus()
            XGrid1.GridView1.SelectRow(secrow)

        Catch ex As Exception

        End Try

    End Sub
End Class
