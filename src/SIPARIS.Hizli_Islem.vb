' Dispatches the order form's quick-action dropdown: the H_Islem click reads the number chosen in
' H_Combo and runs one of the actions for cases 1 to 21. These actions prefill invoice or waybill
' number and dates, open the stock-movement, cash or bank forms preset for the current account, or
' call the helpers below for QR reading, instalments and pasting. They share form state: FTUR.Tag
' gives the document type (33 takes its own branches), TextBox19.Tag the account id, K_ID the
' document id, and KKON and Button7.Enabled decide whether a document may still be changed. The
' helpers that add stock lines reload the document and recompute its totals once the work is done.
Imports eyaz.eyazdll4
Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    Private Sub H_Islem_Click(sender As Object, e As EventArgs) Handles H_Islem.Click

        Dim yardimci As String
        Dim bulundu As Boolean = False
        Dim i As Int64 = 0
        Dim KASATAHS_DT As New DataTable
        ' Val reads only a leading number, so empty or non-numeric text gives 0, matches no case,
        ' and the click does nothing.
        Select Case Val(H_Combo.Text)
            Case Is = 1
                ' Type 33 reads the account's a_vguns day count, other types read a_vguna; the due
                ' date is the current date plus that count, e.g. a TTAR.TARIH of 1 March with
                ' a_vguns 30 gives 31 March.
                If Val(FTUR.Tag) = 33 Then
                    yardimci = ""
                    yardimci = "SELECT a_vguns"
                    yardimci += " FROM " & KUL.tfrm & "cari"
                    yardimci += " WHERE a_id =" & Val(TextBox19.Tag)
                    Dim TABLO As DataTable = SQL_TABLO(yardimci, "T", False, False, False)
                    ' The document-number series passed to X_Belge_No depends on ComboBox7, with
                    ' "H" picking one series and any other value the second.
                    If ComboBox7.Text = "H" Then
                        TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(11)
                    Else
                        TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(75)
                    End If

                    TB_FatIrsTar.TextBox1.Text = TTAR.TARIH
                    TB_FatIrsVTar.TextBox1.Text = DateAdd(DateInterval.Day, NULN(TABLO, 0, "a_vguns"), CDate(TTAR.TARIH))
                Else
                    yardimci = ""
                    yardimci = "SELECT a_vguna"
                    yardimci += " FROM " & KUL.tfrm & "cari"
                    yardimci += " WHERE a_id =" & Val(TextBox19.Tag)
                    Dim TABLO As DataTable = SQL_TABLO(yardimci, "T", False, False, False)
                    TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(17)
                    TB_FatIrsTar.TextBox1.Text = TTAR.TARIH
                    TB_FatIrsVTar.TextBox1.Text = DateAdd(DateInterval.Day, NULN(TABLO, 0, "a_vguna"), CDate(TTAR.TARIH))
                End If
                GroupBox9.Visible = True
            ' Case 2 repeats case 1 step for step and differs only in the series numbers passed to
            ' X_Belge_No.
            Case Is = 2
                If Val(FTUR.Tag) = 33 Then
                    yardimci = ""
                    yardimci = "SELECT a_vguns"
                    yardimci += " FROM " & KUL.tfrm & "cari"
                    yardimci += " WHERE a_id =" & Val(TextBox19.Tag)
                    Dim TABLO As DataTable = SQL_TABLO(yardimci, "T", False, False, False)
                    If ComboBox7.Text = "H" Then
                        TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(41)
                    Else
                        TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(96)
                    End If

                    TB_FatIrsTar.TextBox1.Text = TTAR.TARIH
                    TB_FatIrsVTar.TextBox1.Text = DateAdd(DateInterval.Day, NULN(TABLO, 0, "a_vguns"), CDate(TTAR.TARIH))
                Else
                    yardimci = ""
                    yardimci = "SELECT a_vguna"
                    yardimci += " FROM " & KUL.tfrm & "cari"
                    yardimci += " WHERE a_id =" & Val(TextBox19.Tag)
                    Dim TABLO As DataTable = SQL_TABLO(yardimci, "T", False, False, False)
                    TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(43)
                    TB_FatIrsTar.TextBox1.Text = TTAR.TARIH
                    TB_FatIrsVTar.TextBox1.Text = DateAdd(DateInterval.Day, NULN(TABLO, 0, "a_vguna"), CDate(TTAR.TARIH))
                End If
                GroupBox9.Visible = True
            Case Is = 3
                HIZ_Alis_faturalari()
            Case Is = 4
                HIZ_Ver_Sip()
            Case Is = 5
                HIZ_Al_Sip()
            Case Is = 6
                HIZ_Secsil()
            Case Is = 7
                HIZ_EkNotlar()
            Case Is = 8
                XGrid1.X_Tasarim_Kaydet()
                SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
                TextBox9.Focus()
            Case Is = 9
                ' The saved column layout is deleted only when the user answers Yes.
                If SORU("Uyarı", "Tablo Kolon Ayarları Silinsin mi", "EH") = XL_Evet Then

                    XGrid1.X_Tasarim_Sil()
                End If
            Case Is = 10
                ' The selected grid row's stock id and name, plus this form's account, type and
                ' date, are assigned before the form is shown and HareketBulGetir is called.
                F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
                F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
                F_STOKHRK.Cari_ID = Val(TextBox19.Tag)
                F_STOKHRK.FTUR = Val(FTUR.Tag)
                F_STOKHRK.Tarih = TextBox5.Text
                F_STOKHRK.Visible = True
                F_STOKHRK.HareketBulGetir()

            Case Is = 11
                Yapistir()
            Case Is = 12
                HIZ_TAKSITLISATIS()
            Case Is = 13
                Kare_BarkoddanOku()
            Case Is = 14
                LStok_Yeterlilik()
            Case Is = 15
                SIP_Sat_Detay()
            Case Is = 16
                ' Without the menu permission the case exits with no message.
                If Menuye_Yetkili_mi("MenuItem28", Val(KUL.KOD)) = False Then
                    Exit Sub
                End If
                Dim f As KASA_ISLEM = New KASA_ISLEM
                bulundu = False
                f.MdiParent = F_ANA
                f.Show()
                ' After Button3 runs, each ComboBox4 item is selected in turn until one whose
                ' trimmed SelectedValue equals 29 is found. Each SelectedIndex change can raise
                ' the combo's selection events on that form.
                f.Button3.PerformClick()
                For i = 0 To f.ComboBox4.Items.Count - 1
                    f.ComboBox4.SelectedIndex = i
                    If Val(Trim(f.ComboBox4.SelectedValue.ToString)) = 29 Then
                        bulundu = True
                        Exit For
                    End If
                Next
                ' If no item matched, the user is warned and the half-prepared form is disposed,
                ' so no cash form is left open.
                If bulundu = False Then
                    SORU("Uyarı", "Kasa Tahsilat Kod:29  İşlem türü bulunamıyor. ", "T")
                    f.Dispose()
                    Exit Sub
                End If

                ' Button10 runs first, then TextBox7 is copied into TextBox8 and the account name
                ' is placed in TextBox6.
                f.Button10.PerformClick()
                f.TextBox8.Text = f.TextBox7.Text
                f.TextBox6.Text = TextBox19.Text
                f.TextBox6.Focus()
                f.TextBox9.Focus()
            Case Is = 17
                If Menuye_Yetkili_mi("MenuItem252", Val(KUL.KOD)) = False Then
                    Exit Sub
                End If
                ' Same steps as case 16, on the bank form, with its own menu permission and the
                ' value 65 as the target item.
                Dim f As BANKA_ISLEM = New BANKA_ISLEM
                bulundu = False
                f.MdiParent = F_ANA
                f.Show()
                f.Button3.PerformClick()
                For i = 0 To f.ComboBox4.Items.Count - 1
                    f.ComboBox4.SelectedIndex = i
                    If Val(Trim(f.ComboBox4.SelectedValue.ToString)) = 65 Then
                        bulundu = True
                        Exit For
                    End If
                Next
                If bulundu = False Then
                    SORU("Uyarı", "Kredi kartı Satış Bankaya Yatan Kod:65  İşlem türü bulunamıyor. ", "T")
                    f.Dispose()
                    Exit Sub
                End If

                f.Button10.PerformClick()
                f.TextBox8.Text = f.TextBox7.Text
                f.TextBox6.Text = TextBox19.Text
                f.TextBox6.Focus()
                f.TextBox9.Focus()
            Case Is = 18
                Teklif_Bul_Aktar()
            Case Is = 19
                ' The panel is placed where the dropdown sits and given a fixed 207 by 100 size,
                ' then raised above the controls that overlap it.
                GRP_DOku.Location = H_Combo.Location
                GRP_DOku.Size = New Size(207, 100)
                GRP_DOku.BringToFront()
                GRP_DOku.Visible = True
            Case Is = 20
                ' Like case 1 with its own series numbers, but for type 33 with ComboBox7 other
                ' than "H" it stops before any field is filled. It also moves and resizes
                ' GroupBox9.
                If Val(FTUR.Tag) = 33 Then
                    yardimci = ""
                    yardimci = "SELECT a_vguns"
                    yardimci += " FROM " & KUL.tfrm & "cari"
                    yardimci += " WHERE a_id =" & Val(TextBox19.Tag)
                    Dim TABLO As DataTable = SQL_TABLO(yardimci, "T", False, False, False)
                    If ComboBox7.Text = "H" Then
                        TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(70)
                    Else
                        MKUTU("Cariye Yansıtılmış Siparişten Satış Fişi Oluşturulamaz", "T", "Uyarı")
                        Exit Sub
                    End If

                    TB_FatIrsTar.TextBox1.Text = TTAR.TARIH
                    TB_FatIrsVTar.TextBox1.Text = DateAdd(DateInterval.Day, NULN(TABLO, 0, "a_vguns"), CDate(TTAR.TARIH))
                Else
                    yardimci = ""
                    yardimci = "SELECT a_vguna"
                    yardimci += " FROM " & KUL.tfrm & "cari"
                    yardimci += " WHERE a_id =" & Val(TextBox19.Tag)
                    Dim TABLO As DataTable = SQL_TABLO(yardimci, "T", False, False, False)
                    TM_FatIrsBelgeNo.Metin.Text = X_Belge_No(71)
                    TB_FatIrsTar.TextBox1.Text = TTAR.TARIH
                    TB_FatIrsVTar.TextBox1.Text = DateAdd(DateInterval.Day, NULN(TABLO, 0, "a_vguna"), CDate(TTAR.TARIH))
                End If
                GroupBox9.Size = New Size(361, 145)
                GroupBox9.Location = New Point(220, 90)
                GroupBox9.Visible = True

            Case Is = 21
                ' Reuses the menu item's click handler, passing on this click's sender and
                ' arguments.
                TahsilatİşlemleriToolStripMenuItem_Click(sender, e)
        End Select
    End Sub
    Private Sub Kare_BarkoddanOku()
        ' A new record that has not been saved, or a document whose Button7 is disabled, cannot
        ' take stock lines.
        If KKON.Text = X_YENI_KAYIT Then
            MKUTU("Belge Kaydedilmeden Stok Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If
        If Button7.Enabled = False Then
            MKUTU("Onaylı Belgeye Stok Eklenemez.", "T", "Uyarı")
            Exit Sub
        End If

        Dim F_KAREBRKDODK As KareBarkodOku = New KareBarkodOku
        ' The document type, date, id, account and warehouse are passed as text on the dialog's
        ' own controls.
        F_KAREBRKDODK.F_TUR.Text = Val(FTUR.Tag)

        F_KAREBRKDODK.F_Tarih.Text = TextBox5.Text
        F_KAREBRKDODK.F_ID.Text = K_ID.Text
        F_KAREBRKDODK.F_CARI.Text = Val(TextBox19.Tag)
        F_KAREBRKDODK.F_Ambar.Text = Val(TextBox12.Tag)

        ' ShowDialog blocks, so the reload and total recalculation run only after the dialog
        ' closes. A dialog shown this way is not disposed on close, which is why Dispose follows.
        F_KAREBRKDODK.ShowDialog()
        F_KAREBRKDODK.Dispose()
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
        belge_toplam()
    End Sub

    Public Sub HIZ_TAKSITLISATIS()
        Dim yardimci As String = ""

        Dim TABLOK As New DataTable
        Dim TABLOU As New DataTable
        ' The checks run in order: document type 33, a non-blank TextBox7, ComboBox7 set to "E",
        ' then the Button7 branch. The first failure warns and returns.
        If Val(FTUR.Tag) <> 33 Then
            SORU("Uyarı", "Sadece Alınan Siparişler Taksitlendirilebilir.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If ComboBox7.Text <> "E" Then
            SORU("Uyarı", "Cariye Yansıtılmamış Sipariş Taksitlendirilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        ' Only this branch opens the instalment plan; when Button7 is enabled the else branch
        ' rejects with the unapproved-order warning.
        If Button7.Enabled = False Then
            yardimci = ""
            yardimci = "SELECT a_tur, a_id, a_cari_id, a_tarih, a_tutar, a_taksay, a_taktut"
            yardimci += " FROM " & KUL.tfrm & "caritaksit"
            yardimci += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            TABLOK = SQL_TABLO(yardimci, "T", False, False, False)
            ' When a caritaksit header exists for this document but no takdet row has its type and
            ' id, any takdet row for the same account blocks planning as restructured. With no
            ' header, or with matching takdet rows, it continues.
            If TABLOK.Rows.Count <> 0 Then
                yardimci = "SELECT a_tur, a_id"
                yardimci += " FROM " & KUL.tper & "takdet"
                yardimci += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                TABLOU = SQL_TABLO(yardimci, "T", False, False, False)
                If TABLOU.Rows.Count = 0 Then
                    yardimci = "Select a_cari"
                    yardimci += " FROM " & KUL.tper & "takdet"
                    yardimci += " WHERE(a_cari = " & Val(TextBox19.Tag) & ")"
                    TABLOU = SQL_TABLO(yardimci, "T", False, False, False)
                    If TABLOU.Rows.Count <> 0 Then
                        SORU("Uyarı", "Belge Taksitleri Yeniden Yapılandırılmış. Taksit planına girilemez.", "T")
                        TextBox9.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' Remaining debt is the Label5 total less the faturakapat amounts closed against this
            ' document; ISNULL turns "no rows" into 0. For example, a total of 1000 with 400
            ' closed leaves 600 for the plan.
            yardimci = " select ISNULL(SUM(a_tutar),0) AS TUTTOP from " & KUL.tper & "faturakapat "
            yardimci += " where a_ftur=" & Val(FTUR.Tag) & " and a_fid=" & Val(K_ID.Text)
            Dim ToplamBorc As Double = (Convert.ToDouble(Label5.Text) - SQL_TABLO(yardimci).Rows(0).Item(0)).ToString
            ' Nothing left to pay blocks the plan, with one message for a zero-total document and
            ' another for one that is fully closed.
            If ToplamBorc <= 0 Then
                If Convert.ToDouble(Label5.Text) = 0 Then
                    SORU("Uyarı", "Tutarı sıfır olan belge taksitlendirilemez.", "T")
                Else
                    SORU("Uyarı", "Belge tutarı kapatılmıştır. Taksit planına girilemez.", "T")
                End If
                Exit Sub
            End If

            ' Each TAKSIT control gets display text in Text and the matching id in Tag. Both plan
            ' dates start at the document date, and the branch id comes from CB_IS_SUBE.
            Dim TF_TAK As New TAKSIT
            TF_TAK.EV_TARIH = TextBox5.Text
            TF_TAK.TbTarih1.TextBox1.Text = TextBox5.Text
            TF_TAK.K_ID.Text = TextBox7.Text
            TF_TAK.K_ID.Tag = K_ID.Text
            TF_TAK.FTUR.Text = FTUR.Text
            TF_TAK.FTUR.Tag = FTUR.Tag
            TF_TAK.Label3.Text = TextBox19.Text
            TF_TAK.Label3.Tag = TextBox19.Tag
            TF_TAK.Label5.Text = Label27.Text

            TF_TAK.L_BORC_TOPLAMI.Text = ToplamBorc.ToString
            TF_TAK.BELGENO = TextBox8.Text
            TF_TAK.TbTarih2.TextBox1.Text = TextBox5.Text
            TF_TAK.LBL_SUBEID.Text = CB_IS_SUBE.SelectedValue
            TF_TAK.ShowDialog()
            TF_TAK.Dispose()
            TextBox9.Focus()
            Exit Sub
        Else
            SORU("Uyarı", "Onaylanmamış Sipariş taksitlendirilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
    End Sub

    Public Sub Yapistir()
        Dim i As Integer = 0
        ' Pasting needs a document that already exists, so a new, unsaved record is rejected.
        If KKON.Text = X_YENI_KAYIT Then
            MKUTU("Yeni Belgeye Veriler Yapıştırılamaz.", "T", "Uyarı")
            Exit Sub
        End If

        FARE(Me, 1)
        ' Each FIS_ICERIK row gives a code and quantity. A new grid row is added only when the
        ' last row already has an skod, so an empty last row is filled first. With an empty
        ' FIS_ICERIK nothing is added, but the success message still appears.
        For i = 0 To FIS_ICERIK.Rows.Count - 1
            If NULA(XGrid1, XGrid1.Rows.Count - 1, "skod") <> "" Then XGrid1.GridView1.AddNewRow()

            ' SW is set to True only for the span of each T_kalem_ekle call.
            SW = True
            T_kalem_ekle(XGrid1.Rows.Count - 1, NULA(FIS_ICERIK, i, "kod"), NULD(FIS_ICERIK, i, "mik"))
            SW = False
        Next
        FARE(Me, 0)
        MKUTU("Veriler Yapıştırıldı", "T", "Bilgi")
    End Sub
End Class
