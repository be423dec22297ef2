' Drives the display side of the accounting-integration form. BILGI_BOYA rebuilds the colour
' legend and the filter combo for the document type chosen in ComboBox6. Doviz_Doldur fills that
' combo with currencies and loads an exchange rate. The grid double-click opens the matching card
' form inside the main MDI window. BILGI_BOYA first remembers the filter caption and selection,
' blanks every legend entry, refills the combo for the type, and restores the old selection only
' when the caption is unchanged. ComboBox3 is shared state, rebound by whichever filler ran last,
' and Doviz_Doldur is one of those fillers, called from the currency-valuation branch.
Imports eyaz.eyazdll4
Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DG1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)

    End Sub

    ''' <summary>
    ''' Opens a card form for the selected grid row. The table name in ilktabl picks which form
    ''' opens, and sec_id is the record id whose code is written into the new form's TextBox1. Each
    ''' branch first registers the card title with U_YONET.EKLE. It then sets F_ANA as MdiParent
    ''' before Show, so the form opens as an MDI child. Finally it shifts the form right by
    ''' PictureBox1's width so it sits beside that panel.
    ''' </summary>
    Private Sub DG1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ilktabl As String

        Dim sec_id As Long
        Dim sec_miktar As Double
        Try
            ilktabl = 0
            sec_id = 0
            sec_miktar = 0
        Catch ex As Exception
            ' If the assignments throw, the empty table name matches no Case below, so the
            ' double-click opens nothing.
            ilktabl = ""
            sec_id = 0
            sec_miktar = 0
        End Try
        Select Case ilktabl
            Case "KASA"
                U_YONET.EKLE("Kasa Kartları")
                Dim nesne As New KASA
                nesne.MdiParent = F_ANA
                nesne.Show()
                nesne.Left = F_ANA.PictureBox1.Width
                ' The table name is the KUL.tfrm prefix followed by the card suffix, here "kasa".
                ' The lookup is given the columns a_id and a_kod together with sec_id, and its
                ' result becomes the form's code text.
                nesne.TextBox1.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_kod", sec_id)
            Case "BANKA"
                U_YONET.EKLE("Banka Kartları")
                Dim nesne As New BANKA
                nesne.MdiParent = F_ANA
                nesne.Show()
                nesne.Left = F_ANA.PictureBox1.Width
                nesne.TextBox1.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_kod", sec_id)
            Case "CARİ"
                U_YONET.EKLE("Cari Hesap Kartları")
                Dim nesne As New CARI
                nesne.MdiParent = F_ANA
                nesne.Show()
                nesne.Left = F_ANA.PictureBox1.Width
                ' Only this branch invokes the form's S_Ekle_Click handler, passing on the grid's
                ' sender and event args. It runs before the code is written into TextBox1, so the
                ' code assignment comes after whatever that handler sets.
                nesne.S_Ekle_Click(sender, e)
                nesne.TextBox1.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", sec_id)
            Case "STOK"
                U_YONET.EKLE("Stok Kartları")
                Dim nesne As New STOK
                nesne.MdiParent = F_ANA
                nesne.Show()
                nesne.Left = F_ANA.PictureBox1.Width
                nesne.TextBox1.Text = VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", sec_id)
            ' The KDV branch opens the integration definitions form without writing any code into
            ' it, so sec_id plays no part here.
            Case "KDV"
                U_YONET.EKLE("Muhasebe Entegrasyon Tanımları")
                Dim nesne As New MUH_ENT
                nesne.MdiParent = F_ANA
                nesne.Show()
                nesne.Left = F_ANA.PictureBox1.Width
        End Select
    End Sub

    ''' <summary>
    ''' Recolours the legend and resets the filter for the document type in ComboBox6. The caption
    ''' in Label7 and the combo's selected value are saved first, because the body overwrites both.
    ''' After the type-specific branch runs, the value is put back only if the caption ended up the
    ''' same. For example, branch id 5 chosen under Şube stays 5 when switching to cash
    ''' transactions. It is dropped when Bordro changes the caption to Firma.
    ''' </summary>
    Public Sub BILGI_BOYA()
        Dim IDDE As Long
        Dim DEGDE$

        ' Captions are compared with their translations from Sozlukde_Bul for L_LISAN, so the
        ' match follows the active language. Any caption other than the three listed saves id 0
        ' and the placeholder "Belirsiz".
        Select Case Label7.Text
            Case Sozlukde_Bul("Şube", L_LISAN)
                IDDE = ComboBox3.SelectedValue
                DEGDE = Label7.Text
            Case Sozlukde_Bul("Firma", L_LISAN)
                IDDE = ComboBox3.SelectedValue
                DEGDE = Label7.Text
            Case Sozlukde_Bul("Döviz", L_LISAN)
                IDDE = ComboBox3.SelectedValue
                DEGDE = Label7.Text
            Case Else
                IDDE = 0
                DEGDE = "Belirsiz"
        End Select
        ' Every legend entry is blanked first: its text is cleared and its swatch is painted white
        ' in both fore and back colour. Slots that the branch below does not set therefore stay
        ' invisible instead of keeping the previous type's colours.
        Label30.Visible = False
        TN_DovizKur.Visible = False
        Label11.Text = ""
        Label13.BackColor = Color.White
        Label13.ForeColor = Color.White
        Label12.Text = ""
        Label14.BackColor = Color.White
        Label14.ForeColor = Color.White
        Label18.Text = ""
        Label16.BackColor = Color.White
        Label16.ForeColor = Color.White
        Label17.Text = ""
        Label15.BackColor = Color.White
        Label15.ForeColor = Color.White
        Label19.Text = ""
        Label6.BackColor = Color.White
        Label6.ForeColor = Color.White
        Label4.Text = ""
        Label1.BackColor = Color.White
        Label1.ForeColor = Color.White
        Label23.Text = ""
        Label22.BackColor = Color.White
        Label22.ForeColor = Color.White
        Label25.Text = ""
        Label24.BackColor = Color.White
        Label24.ForeColor = Color.White
        Label27.Text = ""
        Label26.BackColor = Color.White
        Label26.ForeColor = Color.White
        ' Defaults applied before the branch are an enabled combo, the Şube caption filled by
        ' SUBE_DOLDUR, and an enabled end date. Branches override only what differs, such as
        ' disabling the combo or switching it to workplaces or currencies.
        ComboBox3.Enabled = True
        Label7.Text = Sozlukde_Bul("Şube", L_LISAN)
        SUBE_DOLDUR()
        TbTarih2.Enabled = True

        ' Each branch pairs a text label with a swatch label (Label11 with Label13, Label12 with
        ' Label14, Label18 with Label16, and so on). Each swatch gets equal fore and back colours,
        ' so it shows as a solid block. Types fill different subsets of these pairs: cash
        ' transactions fill three, while cheque/note transactions fill all nine. Label13 in red
        ' marks already-posted documents for every type except currency valuation.
        Select Case ComboBox6.Text
            Case Sozlukde_Bul("Personel İşlemleri", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Kasa Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Banka Oranı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
                Label17.Text = "Personel Muhasebe Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
                Label19.Text = "İşlem Karşılığı Olmayan Evraklar"
                Label6.BackColor = Color.Olive
                Label6.ForeColor = Color.Olive
            Case Sozlukde_Bul("Alış Faturaları + İadeleri", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Kdv Oranı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
                Label17.Text = "Stok Muhasebe Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
                Label19.Text = "Müstahsil Kesintileri Karşılığı Olmayan Evraklar"
                Label6.BackColor = Color.Olive
                Label6.ForeColor = Color.Olive
                Label4.Text = "Stok Fiyat Farkı Karşılığı Olmayan Evraklar"
                Label1.BackColor = Color.LawnGreen
                Label1.ForeColor = Color.LawnGreen
            Case Sozlukde_Bul("Satış Faturaları + İadeleri", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Kdv Oranı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
                Label17.Text = "Stok Muhasebe Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
                Label19.Text = "Müstahsil Kesintileri Karşılığı Olmayan Evraklar"
                Label6.BackColor = Color.Olive
                Label6.ForeColor = Color.Olive
                Label4.Text = "Stok Fiyat Farkı Karşılığı Olmayan Evraklar"
                Label1.BackColor = Color.LawnGreen
                Label1.ForeColor = Color.LawnGreen
            Case Sozlukde_Bul("Kasa İşlemleri", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Kasa Muhasebe Karşılığı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
            Case Sozlukde_Bul("Banka İşlemleri", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Banka Muhasebe Karşılığı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
                Label17.Text = "Kasa Muhasebe Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
                Label19.Text = "Hazır Değer Karşılığı Olmayan Evraklar"
                Label6.BackColor = Color.Olive
                Label6.ForeColor = Color.Olive
                Label4.Text = "Komisyon Hesabı Karşılığı Olmayan Evraklar"
                Label1.BackColor = Color.LawnGreen
                Label1.ForeColor = Color.LawnGreen
                Label23.Text = "İşlem Hesabı Karşılığı Olmayan Evraklar"
                Label22.BackColor = Color.Turquoise
                Label22.ForeColor = Color.Turquoise
            Case Sozlukde_Bul("Çek / Senet İşlemleri", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Alınan/Verilen Çek Karşılığı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
                Label17.Text = "Eldeki/Borç Senet Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
                Label19.Text = "Tahsil/Teminat Çek Karşılığı Olmayan Evraklar"
                Label6.BackColor = Color.Olive
                Label6.ForeColor = Color.Olive
                Label4.Text = "Tahsil/Teminat Senet Karşılığı Olmayan Evraklar"
                Label1.BackColor = Color.LawnGreen
                Label1.ForeColor = Color.LawnGreen
                Label23.Text = "Kasa Muhasebe Karşılığı Olmayan Evraklar"
                Label22.BackColor = Color.Turquoise
                Label22.ForeColor = Color.Turquoise
                Label25.Text = "Banka Muhasebe Karşılığı Olmayan Evraklar"
                Label24.BackColor = Color.SlateBlue
                Label24.ForeColor = Color.SlateBlue
                Label27.Text = "Karşılıksız/Protesto/Tahsil Edilemeyen Muhasebe Karşılığı Olmayan Evraklar"
                Label26.BackColor = Color.HotPink
                Label26.ForeColor = Color.HotPink
            Case Sozlukde_Bul("Borç / Alacak Dekontları", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "İşlem Hesabı Karşılığı Olmayan Evraklar"
                Label16.BackColor = Color.HotPink
                Label16.ForeColor = Color.HotPink
            Case Sozlukde_Bul("Alınan Serbest Meslek Makbuzu", L_LISAN)
                ' For self-employment receipts the combo is disabled. This also stops the final
                ' restore from writing the saved value back.
                ComboBox3.Enabled = False
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Kdv Oranı Olmayan Evraklar"
                Label16.BackColor = Color.HotPink
                Label16.ForeColor = Color.HotPink
                Label17.Text = "İşlem Hesabı Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
                Label19.Text = "İşlem Hesabı Karşılığı Olmayan Evraklar"
                Label6.BackColor = Color.Olive
                Label6.ForeColor = Color.Olive
            Case Sozlukde_Bul("Cari Virman Fişleri", L_LISAN)
                ' Current-account transfer slips likewise disable the combo and use only the first
                ' two legend pairs.
                ComboBox3.Enabled = False
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
            Case Sozlukde_Bul("Bordro", L_LISAN)
                ' Payroll refills the combo with ISYERI_DOLDUR, locks the end date and sets the
                ' caption to Firma. As a result, the saved selection is restored only if the
                ' caption was already Firma before the call.
                ISYERI_DOLDUR()
                TbTarih2.Enabled = False
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "İşlen Hesabı Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Personel Kart Muhasebe Karşılığı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
                Label7.Text = Sozlukde_Bul("Firma", L_LISAN)
            Case Sozlukde_Bul("Gider Pusulası", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label18.Text = "Stok Stopaj Karşılığı Olmayan Evraklar"
                Label16.BackColor = Color.Magenta
                Label16.ForeColor = Color.Magenta
                Label17.Text = "Stok Muhasebe Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
            Case Sozlukde_Bul("Döviz Değerleme", L_LISAN)
                ' Currency valuation fills the combo with currencies, shows the rate field and
                ' sets the caption to Döviz. Its two legend entries describe missing exchange-gain
                ' and exchange-loss accounts rather than already-posted documents.
                Doviz_Doldur()
                Label30.Visible = True
                TN_DovizKur.Visible = True
                Label11.Text = "Döviz Kar Kambiyo Hesabı Olmayan Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label12.Text = "Döviz Zarar Kambiyo Hesabı Olmayan Evraklar"
                Label14.BackColor = Color.Yellow
                Label14.ForeColor = Color.Yellow
                Label7.Text = Sozlukde_Bul("Döviz", L_LISAN)
            ' Production entry and exit skip the second and third pairs and use Label17/Label15
            ' for missing stock accounts, so Label12 and Label18 stay blank.
            Case Sozlukde_Bul("Üretimden Giriş", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label17.Text = "Stok Muhasebe Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
            Case Sozlukde_Bul("Üretime Çıkış", L_LISAN)
                Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
                Label13.BackColor = Color.Red
                Label13.ForeColor = Color.Red
                Label17.Text = "Stok Muhasebe Karşılığı Olmayan Evraklar"
                Label15.BackColor = Color.Green
                Label15.ForeColor = Color.Green
        End Select
        ' The restore runs only when the caption after the branch equals the one saved at the
        ' start and the combo is still enabled. Any exception from the assignment is swallowed,
        ' leaving the selection the filler made.
        If Label7.Text = DEGDE Then
            Try
                If ComboBox3.Enabled = True Then ComboBox3.SelectedValue = IDDE
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads every currency with a non-zero id into ComboBox3, aliasing a_kod as a_adi and sorting
    ''' by that alias. It then selects the last row and writes that currency's rate into
    ''' TN_DovizKur.
    ''' </summary>
    Private Sub Doviz_Doldur()
        Dim SQL$ = ""
        Dim DataTable1 As New DataTable
        SQL = ""
        SQL = "SELECT a_id, a_kod as a_adi"
        SQL &= " FROM  tbl_doviz"
        SQL &= " WHERE a_id <> 0"
        SQL &= " ORDER BY a_adi"
        ' The three False flags are passed to SQL_TABLO unchanged, and the returned table replaces
        ' the DataTable created above.
        DataTable1 = SQL_TABLO(SQL, "DT", False, False, False)

        ' Binding happens before the empty check, so an empty result still replaces whatever list
        ' the combo held before.
        ComboBox3.DataSource = DataTable1
        ' With no rows the method stops before selecting or fetching a rate, so TN_DovizKur keeps
        ' its previous text.
        If DataTable1.Rows.Count = 0 Then Exit Sub
        ' The last row in a_adi order is selected; with three currencies that is index 2.
        ComboBox3.SelectedIndex = DataTable1.Rows.Count - 1
        ' The selected value passes through Val and CLng, so non-numeric text becomes 0. Kur_Getir
        ' is then asked for the rate on TTAR.TARIH with the "S" argument.
        TN_DovizKur.TextBox1.Text = Kur_Getir(CLng(Val(ComboBox3.SelectedValue)), TTAR.TARIH, "S")
    End Sub

End Class
