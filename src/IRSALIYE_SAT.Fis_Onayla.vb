' Approves a sales waybill form from a single button, or reverses an existing approval, and lets
' the user pick a current account through a lookup dialog. BFis_Kaydet_Click first runs checks
' shared by both directions. It then uses Button7's enabled state to choose: disabled means the
' document is approved and is reversed, enabled means it is validated further and approved. Both
' directions call belge_kaydet, belge_yansit and stok_yansit in that order, with 0 when reversing
' and 1 when approving, and then flip the button caption and the enabled state of the header
' controls and grid. KULLANICI_DE_YETKI runs at the end whenever the handler gets there without an
' early exit.
Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every failed check shows a message, or defers to the called check, and leaves with Exit Sub
    ''' before any save call, so nothing is written until all checks in the chosen branch pass.
    ''' Several checks are switched on by Parametre settings, so the same document may pass or fail
    ''' depending on configuration.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        Dim toplam_risk As Long = 0

        Dim sqldegisken As String = ""
        Dim DT, DT1 As New DataTable
        Dim i As Integer = 0

        Dim uyari_mesaj As String = ""

        ' Counts coded rows whose price is below zero; the count is reported only when setting 105
        ' is 1.
        Dim Pozitif_Fiyat As Double = 0.0#
        Dim Negatif_Miktar As Double = 0.0#

        If Trim(TextBox7.Text) = "" Then
            eyaz.SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' This loop runs before the approve/reverse branch, so a row whose sid is zero or less
        ' blocks both approval and reversal.
        For i = 0 To XGrid1.Rows.Count - 1
            If eyaz.NULN(XGrid1, i, "sid") <= 0 Then
                eyaz.SORU("Uyarı", "Boş satırları olan fiş onaylanamaz.", "T")
                TextBox7.Focus()
                Exit Sub
            End If
        Next
        ' The account-operation check runs only when setting 098 is 1; CariIslemKontrol returning
        ' False cancels here without a message of its own.
        If Val(eyaz.Parametre(-1, "098")) = 1 Then
            If eyaz.CariIslemKontrol(Val(TextBox19.Tag), Val(FTUR.Tag)) = False Then
                Exit Sub
            End If
        End If

        ' KKON holding the new-record marker means the document has no stored record yet, so there
        ' is nothing to approve or reverse.
        If KKON.Text = eyaz.X_YENI_KAYIT Then
            eyaz.SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If


        ' One pass stops at once on a coded row with zero quantity and tallies negative prices and
        ' negative quantities for the setting-driven checks below. Rows without skod are ignored
        ' by all three tests. Example: two coded rows with smik -2 and -1 give Negatif_Miktar 2,
        ' which blocks only if setting 106 is 1.
        For i = 0 To XGrid1.Rows.Count - 1
            If eyaz.NULD(XGrid1, i, "smik") = 0.0# And eyaz.NULA(XGrid1, i, "skod") <> "" Then
                eyaz.SORU("Uyarı", eyaz.Sozlukde_Bul("Evrakta miktarı olmayan ürünler var.", eyaz.L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
            If eyaz.NULD(XGrid1, i, "sfiyat") < 0.0# And eyaz.NULA(XGrid1, i, "skod") <> "" Then
                Pozitif_Fiyat += 1
            End If
            If eyaz.NULD(XGrid1, i, "smik") < 0.0# And eyaz.NULA(XGrid1, i, "skod") <> "" Then
                Negatif_Miktar += 1
            End If
        Next
        If Val(eyaz.Parametre(-1, "106")) = 1 Then
            If Negatif_Miktar <> 0 Then
                eyaz.SORU("Uyarı", eyaz.Sozlukde_Bul("Evrakta Negatif miktarı olan ", eyaz.L_LISAN) & Negatif_Miktar & eyaz.Sozlukde_Bul(" adet ürün vardır. ", eyaz.L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If
        If Val(eyaz.Parametre(-1, "105")) = 1 Then
            If Pozitif_Fiyat <> 0 Then
                eyaz.SORU("Uyarı", eyaz.Sozlukde_Bul("Evrakta Negatif fiyatı olan ", eyaz.L_LISAN) & Pozitif_Fiyat & eyaz.Sozlukde_Bul(" adet ürün var. ", eyaz.L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If

        '=========================== BELGEYİ GERİ AL =======================================
        If Button7.Enabled = False Then
            ' Button7 disabled marks the document as approved, so this branch reverses the
            ' approval; it stops if Onay_Silebilirmi returns False or FATURALI_MI returns True for
            ' this type and record id.
            If genel.Onay_Silebilirmi(Me) = False Then
                TextBox9.Focus()
                Exit Sub
            End If
            If FATURALI_MI(Val(FTUR.Tag), Val(K_ID.Text)) = True Then
                TextBox7.Focus()
                Exit Sub
            End If
            ' A multi-line snapshot of the header fields and totals is built and passed to Sil_Log
            ' with the cancel-approval marker before any state changes, so the log holds the
            ' values the document had while approved.
            Dim FIS_BILGI As String
            FIS_BILGI = ""
            FIS_BILGI += "Tür Id        : " & Val(FTUR.Tag) & vbNewLine
            FIS_BILGI += "Tür Adı       : " & FTUR.Text & vbNewLine
            FIS_BILGI += "Kayıt Id      : " & K_ID.Text & vbNewLine
            FIS_BILGI += "İşlem No      : " & TextBox7.Text & vbNewLine
            FIS_BILGI += "Belge Nosu    : " & TextBox8.Text & vbNewLine
            FIS_BILGI += "İşlem Tarihi  : " & TextBox5.Text & vbNewLine
            FIS_BILGI += "Fatura No     : " & TextBox3.Text & vbNewLine
            FIS_BILGI += "Sipariş No    : " & TextBox6.Text & vbNewLine
            FIS_BILGI += "Cari Kodu     : " & TextBox19.Text & vbNewLine
            FIS_BILGI += "Cari Adı      : " & Label27.Text & vbNewLine
            FIS_BILGI += "Depo Kodu     : " & TextBox12.Text & vbNewLine
            FIS_BILGI += "Depo Adı      : " & Label21.Text & vbNewLine
            FIS_BILGI += "Belge Satır Sa: " & L_SATSAY.Text & vbNewLine
            FIS_BILGI += "Belge Açıklam : " & TextBox9.Text & vbNewLine
            FIS_BILGI += " * Gen İskont : " & TextBox20.Text & vbNewLine
            FIS_BILGI += " * Ara Toplam : " & Label24.Text & vbNewLine
            FIS_BILGI += " * Ötv Toplam : " & Label51.Text & vbNewLine
            FIS_BILGI += " * Kdv Toplam : " & Label12.Text & vbNewLine
            FIS_BILGI += " * İsk Toplam : " & Label17.Text & vbNewLine
            FIS_BILGI += " * Gen Toplam : " & Label5.Text & vbNewLine
            eyaz.Sil_Log("Satış İrsaliyesi", eyaz.XL_ONAYIPTAL, Val(FTUR.Tag), Val(K_ID.Text), TextBox7.Text, TextBox8.Text, FTUR.Text, FIS_BILGI)
            ' Reversal calls the same three routines as approval but with 0, then re-enables the
            ' header fields and grid. Re-enabling Button7 is what sends the next click down the
            ' approval branch.
            belge_kaydet(0)
            belge_yansit(0)
            stok_yansit(0)
            BFis_Kaydet.Text = eyaz.XL_ONAYLA
            TextBox7.ReadOnly = True
            TextBox12.Enabled = True
            TextBox19.Enabled = True
            TextBox20.Enabled = True
            Button7.Enabled = True
            Button10.Enabled = True
            Button12.Enabled = True
            Button14.Enabled = True
            CB_IS_SUBE.Enabled = True
            TextBox7.ReadOnly = True
            TextBox7.Focus()
            XGrid1.GridView1.OptionsBehavior.Editable = True
        Else

            'BELGEYİ ONAYLA
            TextBox19.Tag = eyaz.VT_BILGI(eyaz.KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text)
            ' The account id is re-read from the current code just before use, so an edited code
            ' is resolved again; an id of 0 stops approval.
            If Val(TextBox19.Tag) = 0.0# Then
                eyaz.SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T")
                Exit Sub
            End If

            ' The depot id is refreshed the same way, and 0 stops approval.
            TextBox12.Tag = eyaz.VT_BILGI(eyaz.KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
            If Val(TextBox12.Tag) = 0.0# Then
                eyaz.SORU("Bilgi", "Depo Kodu Hatalı", "T")
                Exit Sub
            End If
            ' A user whose approval right equals the No value cannot approve; reversal is not
            ' subject to this check.
            If eyaz.KUL.PRM_BelgeOnay = eyaz.XL_Hayir Then
                eyaz.SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T")
                Exit Sub
            End If

            ' The fiscal-period check on the document date applies only when MaliDonemKontrolPrm
            ' is 1.
            If genel.MaliDonemKontrolPrm = 1 Then
                If genel.MaliDonemKontrol(TextBox5.Text) = False Then
                    Exit Sub
                End If
            End If
            ' Setting 118 selects the stock-shortage policy: 1 blocks on the first shortage found,
            ' 2 asks per shortage and stops on No, and any other value skips the check.
            Dim NEGATIF_STOK As Integer = 0
            NEGATIF_STOK = Val(eyaz.Parametre(-1, "118"))
            If NEGATIF_STOK = 1 Or NEGATIF_STOK = 2 Then
                ' Document types 94 and 95 jump straight to eskisiniAL and skip the shortage
                ' check.
                If Val(FTUR.Tag) = 94 Or Val(FTUR.Tag) = 95 Then
                    GoTo eskisiniAl
                End If

                Dim stok_id_ As Int64 = 0
                Dim ambar_id_ As Int64 = 0
                Dim kalan_ As Double = 0.0#
                Dim DT_DEGER, DT_TOPLAM_MIKTAR As New DataTable
                Dim FARK As Double = 0.0#
                DT_TOPLAM_MIKTAR = XGrid1.DataSource

                ' Grid rows are grouped by stock id and warehouse id and their quantities summed,
                ' so several lines of one item in one warehouse are tested together. Example:
                ' lines of 3 and 4 for the same stock and warehouse give 7, which fails against an
                ' a_kalan of 5 even though each line fits alone.
                Dim stoklar As Object = From row In DT_TOPLAM_MIKTAR
                                        Group By Stk = row("sid"), Dp = row("a_ambar_id") Into g = Group
                                        Select Stk, Dp, Toplam = g.Sum(Function(r) r.Field(Of Double)("smik"))


                For Each Stk As Object In stoklar
                    ambar_id_ = CLng(Stk.Dp)
                    stok_id_ = CLng(Stk.Stk)
                    kalan_ = CDbl(Stk.toplam)
                    sqldegisken = ""
                    sqldegisken = "SELECT SD.a_giren, SD.a_cikan, SD.a_kalan , ST.a_kod , ST.a_adi , DP.a_adi AS DEPO "
                    sqldegisken += " FROM " & eyaz.KUL.tfrm & "stokdeg AS SD "
                    sqldegisken += " INNER JOIN " & eyaz.KUL.tfrm & "Stok AS ST ON ST.a_id = SD.a_id "
                    sqldegisken += " INNER JOIN " & eyaz.KUL.tfrm & "ambar AS DP ON DP.a_id = SD.a_ambid "
                    sqldegisken += " WHERE (SD.a_id = " & stok_id_ & ") AND (SD.a_ambid = " & ambar_id_ & ")"
                    ' Reads the current in, out and remaining quantities of that stock in that
                    ' warehouse, with the stock and depot names for the message; only row 0 of the
                    ' result is used.
                    DT_DEGER = eyaz.SQL_TABLO(sqldegisken, "T", False, False, False)
                    If kalan_ > eyaz.NULD(DT_DEGER, 0, "a_kalan") Then
                        If NEGATIF_STOK = 1 Then
                            eyaz.MKUTU("Negatife Düşen Satırlar Vardır" & vbNewLine & "Depo : " & eyaz.NULA(DT_DEGER, 0, "DEPO") & "  Stok Adı : " & eyaz.NULA(DT_DEGER, 0, "a_adi") & "", "T", "Uyarı")
                            Exit Sub
                        ElseIf NEGATIF_STOK = 2 Then
                            If eyaz.MKUTU("Negatife Düşen Satırlar Vardır" & vbNewLine & "Depo : " & eyaz.NULA(DT_DEGER, 0, "DEPO") & " Stok Adı : " & eyaz.NULA(DT_DEGER, 0, "a_adi") & "" & vbNewLine _
                             & "Devam Etmek İstiyormusunuz?", "HE", "Uyarı") = eyaz.XL_Hayir Then Exit Sub
                        End If
                    End If
                Next
            End If
eskisiniAL:

            '================== TOPLAM RİSK HESAPLAMASI =========================================
            ''''risk yoksa 0 riskimsi evet ise risk limiti = 1  riskimsi hayır ise risk = 2
            toplam_risk = Val(eyaz.VT_BILGI(eyaz.KUL.tfrm & "cari", "a_kod", "a_risk", TextBox19.Text))
            ' Risk limits apply only when the account's a_risk is nonzero; the limit, balance and
            ' balance type are each read separately by account code.
            If toplam_risk <> 0 Then
                Dim RL As Double = Val(eyaz.VT_BILGI(eyaz.KUL.tfrm & "cari", "a_kod", "a_risklim", TextBox19.Text))
                Dim CBAKIYE As Double = Val(eyaz.VT_BILGI(eyaz.KUL.tfrm & "cari", "a_kod", "a_bakiye", TextBox19.Text))
                Dim CB_TUR As String = Trim(eyaz.VT_BILGI(eyaz.KUL.tfrm & "cari", "a_kod", "a_bakiyetur", TextBox19.Text))
                Dim PORTFOY_TOPLAMI As Double

                ' When setting 057 equals the No value, the sum of ÇG and SG bordro detail amounts
                ' still in Portföyde status for this account is taken off the limit; otherwise
                ' nothing is taken off.
                If eyaz.Parametre(-1, "057") = eyaz.XL_Hayir Then
                    sqldegisken = "SELECT  SUM(Det.a_tutar) AS TOPLAM"
                    sqldegisken &= " FROM "
                    sqldegisken &= " " & eyaz.KUL.tfrm & "bordro AS Mas INNER JOIN"
                    sqldegisken &= " " & eyaz.KUL.tfrm & "bordrodetay AS Det ON Mas.a_tur = Det.a_tur AND Mas.a_id = Det.a_masterid"
                    sqldegisken &= " WHERE (Mas.a_tur = N'" & "ÇG" & "' OR Mas.a_tur = N'" & "SG" & "') AND (Mas.a_cariid = " & Val(TextBox19.Tag) & ") AND (Det.a_durum = N'" & "Portföyde" & "')"
                    DT1 = eyaz.SQL_TABLO(sqldegisken, "T", False, False, False)
                    PORTFOY_TOPLAMI = eyaz.NULD(DT1, 0, "TOPLAM")
                Else
                    PORTFOY_TOPLAMI = 0
                End If

                ' Balance type B or empty adds the document total to the balance. Example: balance
                ' 4000, total 1500, limit 6000 and portfolio 500 give 5500 >= 5500, so the limit
                ' counts as exceeded; risk 1 asks whether to continue, and risk 2 stops.
                If CB_TUR = "B" Or CB_TUR = "" Then

                    If CBAKIYE + Val(eyaz.V_SIL(Label5.Text)) >= RL - PORTFOY_TOPLAMI Then
                        If toplam_risk = 1 Then
                            If (eyaz.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Devamedilsin mi ?", "HE") = eyaz.XL_Hayir) Then
                                TextBox9.Focus()
                                Exit Sub
                            End If
                        End If

                        If toplam_risk = 2 Then
                            eyaz.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Durduruluyor !", "T")
                            TextBox9.Focus()
                            Exit Sub
                        End If
                    End If
                End If
                If CB_TUR = "A" Then
                    ' Balance type A subtracts the balance from the document total instead.
                    ' Example: total 3000, balance 1000, limit 2500 and no portfolio give 2000
                    ' against 2500, so approval continues. Any other balance type skips both
                    ' tests.
                    If (Val(eyaz.V_SIL(Label5.Text)) - CBAKIYE >= RL - PORTFOY_TOPLAMI) Then
                        If toplam_risk = 1 Then
                            If (eyaz.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Devamedilsin mi ?", "HE") = eyaz.XL_Hayir) Then
                                TextBox9.Focus()
                                Exit Sub
                            End If
                        End If

                        If toplam_risk = 2 Then
                            eyaz.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Durduruluyor ! ", "T")
                            TextBox9.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Depo_Guncelle runs once the risk checks pass, before the minimum-level, lot and
            ' document-number checks. It has therefore already run if one of those later checks
            ' cancels approval.
            Depo_Guncelle()

            ' For each row, Stok_Min_Max is asked about the minimum level. The row's MMSEV cell is
            ' set to 1 or 0 to match, and the hits are counted so the user confirms only once.
            Dim MMUYARI As Integer = 0
            For i = 0 To XGrid1.Rows.Count - 1
                If eyaz.Stok_Min_Max(eyaz.NULN(XGrid1, i, "a_ambar_id"), eyaz.NULN(XGrid1, i, "sid"), eyaz.NULD(XGrid1, i, "smik"), "Min") = True Then
                    MMUYARI = MMUYARI + 1
                    XGrid1.GridView1.SetRowCellValue(i, "MMSEV", 1)
                Else
                    XGrid1.GridView1.SetRowCellValue(i, "MMSEV", 0)
                End If

                ' A lot-tracked row (a_selo nonzero) needs the lot outflow recorded for this type,
                ' record, row sira and stock to equal its quantity. Example: smik 10 with lots
                ' totalling 8 out adds the row to the message and selects it. All mismatches are
                ' gathered before approval stops.
                If eyaz.NULN(XGrid1, i, "a_selo") <> 0 Then
                    sqldegisken = "SELECT SUM(a_giren) AS GTOP, SUM(a_cikan) AS CTOP"
                    sqldegisken &= " FROM " & eyaz.KUL.tfrm & "stokparti"
                    sqldegisken &= " WHERE "
                    sqldegisken &= " (a_tur = " & Val(FTUR.Tag) & ") "
                    sqldegisken &= " AND (a_id = " & Val(K_ID.Text) & ") "
                    sqldegisken &= " AND (a_sira = " & XGrid1.X_NULN(i, "sira") & ") "
                    sqldegisken &= " AND (a_stok_id = " & eyaz.NULN(XGrid1, i, "sid") & ")"
                    DT1 = eyaz.SQL_TABLO(sqldegisken, "T", False, False, False)
                    If eyaz.NULD(DT1, 0, "CTOP") <> eyaz.NULD(XGrid1, i, "smik") Then
                        uyari_mesaj &= "Kod : " & eyaz.NULA(XGrid1, i, "skod") & " Lot Adet :" & eyaz.NULD(DT1, 0, "CTOP") & vbNewLine
                        XGrid1.GridView1.SelectRow(i)
                    End If
                End If
            Next

            ' A lot mismatch stops approval outright, and it is checked before the minimum-level
            ' question is asked.
            If uyari_mesaj <> "" Then
                eyaz.MKUTU("Lot Uyumsuzluğu" & vbNewLine & uyari_mesaj, "T", "Uyarı")
                Exit Sub
            End If

            If MMUYARI <> 0 Then
                If eyaz.SORU("Uyarı", "Minimum Seviye Altına Düşen Stoklar Var.  Devam Etmek İstiyor musunzuz?", "HE") = eyaz.XL_Hayir Then
                    TextBox8.Focus()
                    Exit Sub
                End If
            End If


            ' Unless setting 051 equals the No value, another record of the same type with the
            ' same document number blocks approval. The document's own id is excluded, and single
            ' quotes in the number are doubled inside the SQL literal.
            If eyaz.Parametre(-1, "051") <> eyaz.XL_Hayir Then
                'BELGE NOSU MÜKERRER MI KONTROL
                sqldegisken = "SELECT a_bno, a_id"
                sqldegisken = sqldegisken + " FROM " & eyaz.KUL.tper & "stkcmas"
                sqldegisken = sqldegisken + " WHERE a_bno=N'" & TextBox8.Text.Replace("'", "''") & "' AND a_id <> " & Val(K_ID.Text) & " AND a_tur = " & Val(FTUR.Tag) & ""
                DT = eyaz.SQL_TABLO(sqldegisken, "T", False, False, False)
                If DT.Rows.Count <> 0 Then
                    eyaz.SORU("Uyarı", "Bu Belge nosu başka bir evrakta kullanılmış", "T")
                    TextBox8.Focus()
                    Exit Sub
                End If
            End If

            ' Every grid row is passed to T_kalem_guncelle before the header is saved and
            ' reflected with 1.
            For i = 0 To XGrid1.RowCount - 1
                T_kalem_guncelle(i)
            Next

            belge_kaydet(1)
            belge_yansit(1)
            stok_yansit(1)
            ' Disabling Button7 marks the document approved, so the next click takes the reversal
            ' branch; the header fields and grid are locked.
            Button7.Enabled = False
            BFis_Kaydet.Text = eyaz.XL_ONAYIPTAL
            TextBox19.Enabled = False
            Button14.Enabled = False
            TextBox12.Enabled = False
            Button12.Enabled = False
            TextBox7.ReadOnly = True
            Button10.Enabled = False
            CB_IS_SUBE.Enabled = False
            XGrid1.GridView1.OptionsBehavior.Editable = False

            ' With sg1 checked, a new document is started right after approval and the grid is
            ' made editable again for it.
            If sg1.Checked = True Then
                yeni_belge("BFis_Kaydet")
                XGrid1.GridView1.OptionsBehavior.Editable = True
            End If
            TextBox7.Focus()
        End If

        ' Reached on both paths, but only when no check has exited early.
        KULLANICI_DE_YETKI()
    End Sub


    ''' <summary>
    ''' Opens the CARI_Y lookup modally and copies its id, code and name only when a code came back,
    ''' so closing it without a choice keeps the earlier selection. The form is disposed explicitly
    ''' because a form shown with ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim FORM As New CARI_Y
        FORM.ShowDialog()
        If FORM.KOD <> "" Then
            TextBox14.Tag = FORM.ID
            TextBox14.Text = FORM.KOD
            Label9.Text = FORM.ADI
        End If
        FORM.Dispose()
        ' When no account id is set after the dialog, Label87 is cleared, so it stays empty
        ' whenever TextBox14 holds no account.
        If Val(TextBox14.Tag) = 0.0# Then
            Label87.Tag = 0
            Label87.Text = ""
        End If
        TextBox14.Focus()

    End Sub


End Class
