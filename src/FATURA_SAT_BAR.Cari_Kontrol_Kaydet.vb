' Looks up and checks the customer account on the invoice form, works out its remaining risk
' limit, keeps the invoice date consistent with linked orders and waybills, and saves the
' document. TextBox19 holds the account code in Text and its id in Tag, and C_Kontrol, the F3
' lookup and the save button all read or write that pair. C_Kontrol stores the chosen id in the
' shared CARI field, which the points display then reads. Account details, invoice statistics and
' the campaign data all come from eyaz.SQL_TABLO queries built by string concatenation, and their
' first row is read through the NULA, NULD and NULN helpers.
Imports eyaz

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses between two paths: when no account id is known yet it opens the CARI_H dialog to
    ''' pick one, and otherwise it reuses the id in TextBox19.Tag. Both paths fill Label45 with
    ''' name, balance and balance type, then run the same invoice statistics and campaign check for
    ''' ids above 1.
    ''' </summary>
    Sub C_Kontrol()
        Dim TBL_STR As New DataTable
        Dim TBL_SIP As New DataTable
        Dim Sorgu As String = ""

        Dim Cari_ID As Long = 0
        Dim Cari_Adi As String = ""
        Dim SEV_NOT As String = ""

        Dim Ind_Tarih As String = "01.01.2000"
        Dim Ind_Miktar As Double = 0
        Dim Ind_Tutar As Double = 0
        Dim Satir_Miktar As Double = 0
        Dim Satir_Tutar As Double = 0

        Dim first As Double = 0
        Dim second As Double = 0

        Dim kontrol As Integer = 0

        ' Or evaluates both sides. Empty text or a zero id both mean the account is unresolved, so
        ' the picker opens, seeded with whatever the user typed.
        If TextBox19.Text = "" Or Val(TextBox19.Tag) = 0 Then
            Dim Dcari As New CARI_H
            Dcari.TextBox1.Text = TextBox19.Text
            Dcari.ShowDialog()
            CARI = Dcari.SONUC

            Dcari.Dispose()
            ' Str puts a leading space before positive numbers, so Trim is needed to keep the Tag
            ' a clean numeric string.
            TextBox19.Tag = Trim(Str(CARI))
            TextBox19.Text = eyaz.VT_BILGI(KUL.tfrm + "cari", "a_id", "a_kod", CARI)
            Label27.Text = eyaz.VT_BILGI(KUL.tfrm + "cari", "a_id", "a_adi", CARI)
            Label45.Text = Label27.Text + "  Hesap Bakiyesi = "
            Label45.Text = Label45.Text + Format(Val(eyaz.VT_BILGI(KUL.tfrm + "cari", "a_id", "a_bakiye", CARI)), "###,###.00")
            Label45.Text = Label45.Text + "  (" + eyaz.VT_BILGI(KUL.tfrm + "cari", "a_id", "a_bakiyetur", CARI) + ")  "
            ' Ids 0 and 1 skip the invoice statistics and the campaign check entirely, but the
            ' points block at the end still runs for them.
            If CARI > 1 Then
                Sorgu = ""
                Sorgu = "SELECT COUNT(a_cari_id) AS MUS_ADET, SUM(a_tuttop) AS TUTAR"
                Sorgu = Sorgu + " FROM " + eyaz.KUL.tper + "stkhmas"
                Sorgu = Sorgu + " WHERE  (a_cari_id = " & CARI & ") AND (a_gc = N'C')"
                TBL_STR = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
                Label45.Text = Label45.Text + " Fat.Say : " & eyaz.NULN(TBL_STR, 0, "MUS_ADET")
                Label45.Text = Label45.Text + " Fat.Top : " + Format(eyaz.NULD(TBL_STR, 0, "TUTAR"), "###,###.00")
                TextBox1.Focus()
                ' ****  Bana Özel Kampanya Listesi ****
                Sorgu = ""
                Sorgu = "SELECT a_id, a_adi, a_tarih, a_miktar, a_tutar "
                Sorgu = Sorgu + " FROM " + eyaz.KUL.tfrm + "crm1"
                ' The campaign is always the single crm1 row with a_id 0. Its a_adi is the
                ' message, a_tarih the start date, and a_miktar and a_tutar the count and amount
                ' steps.
                Sorgu = Sorgu + " WHERE a_id = 0"
                TBL_SIP = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
                SEV_NOT = eyaz.NULA(TBL_SIP, 0, "a_adi")
                Ind_Tarih = eyaz.NULA(TBL_SIP, 0, "a_tarih")
                Ind_Miktar = eyaz.NULD(TBL_SIP, 0, "a_miktar")
                Ind_Tutar = eyaz.NULD(TBL_SIP, 0, "a_tutar")

                ' With no campaign date, the start falls back to 01.01.2000, so the count covers
                ' all invoices since then. The date is converted by TTAR.TR2UK before it is
                ' embedded in the query.
                If Ind_Tarih = "" Then Ind_Tarih = "01.01.2000"
                Sorgu = ""
                Sorgu = "SELECT COUNT(a_cari_id) AS MUS_ADET, SUM(a_tuttop) AS TUTAR"
                Sorgu = Sorgu + " FROM " + eyaz.KUL.tper + "stkhmas"
                Sorgu = Sorgu + " WHERE  (a_cari_id = " & CARI & ") AND (a_gc = N'C') AND (a_tarih >= N'" + eyaz.TTAR.TR2UK(Ind_Tarih) + "')"
                TBL_SIP = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)

                second = Ind_Miktar
                first = eyaz.NULD(TBL_SIP, 0, "MUS_ADET")
                ' The campaign fires when the invoice count is an exact multiple of the step. For
                ' example, 10 invoices with step 5 gives 0 and fires, while 7 gives 2 and does
                ' not. A zero count is forced to 1 so an account with no invoices never fires.
                ' With a zero step, Double Mod returns NaN, which never equals 0.
                Satir_Miktar = first Mod second
                If first = 0 Then
                    Satir_Miktar = 1
                End If

                second = Ind_Tutar
                first = eyaz.NULD(TBL_SIP, 0, "TUTAR")
                Satir_Tutar = first Mod second
                If first = 0 Then
                    Satir_Tutar = 1
                End If

                ' Either condition is enough: a count multiple or an amount multiple shows
                ' GroupBox2 on top, with the message, count and total.
                If Satir_Miktar = 0 Or Satir_Tutar = 0 Then

                    L_SEVNOT.Text = SEV_NOT & "  " & eyaz.NULD(TBL_SIP, 0, "MUS_ADET") & " Adet " & eyaz.NULD(TBL_SIP, 0, "TUTAR") & " TL"

                    L_CARIADI.Text = Label27.Text
                    GroupBox2.Visible = True
                    GroupBox2.BringToFront()
                End If


            End If
            TextBox19.SelectAll()
        Else
            ' This path uses the id already stored in the Tag. It differs from the dialog path
            ' only in the order of labels and focus handling.
            CARI = Val(TextBox19.Tag)
            Label45.Text = eyaz.VT_BILGI(KUL.tfrm + "cari", "a_id", "a_adi", CARI) + "  Hesap Bakiyesi = "
            Label45.Text = Label45.Text + Format(Val(eyaz.VT_BILGI(KUL.tfrm + "cari", "a_id", "a_bakiye", CARI)), "###,###.00")
            Label45.Text = Label45.Text + "  (" + eyaz.VT_BILGI(KUL.tfrm + "cari", "a_id", "a_bakiyetur", CARI) + ")  "
            TextBox19.SelectAll()
            If CARI > 1 Then
                Sorgu = ""
                Sorgu = "SELECT COUNT(a_cari_id) AS MUS_ADET, SUM(a_tuttop) AS TUTAR"
                Sorgu = Sorgu + " FROM " + eyaz.KUL.tper + "stkhmas"
                Sorgu = Sorgu + " WHERE  (a_cari_id = " & CARI & ") AND (a_gc = N'C')"
                TBL_STR = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)

                ' ****  Bana Özel Kampanya Listesi ****
                Sorgu = ""
                Sorgu = "SELECT a_id, a_adi, a_tarih, a_miktar, a_tutar "
                Sorgu = Sorgu + " FROM " + eyaz.KUL.tfrm + "crm1"
                Sorgu = Sorgu + " WHERE a_id = 0"
                TBL_SIP = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
                SEV_NOT = eyaz.NULA(TBL_SIP, 0, "a_adi")
                Ind_Tarih = eyaz.NULA(TBL_SIP, 0, "a_tarih")
                Ind_Miktar = eyaz.NULD(TBL_SIP, 0, "a_miktar")
                Ind_Tutar = eyaz.NULD(TBL_SIP, 0, "a_tutar")

                If Ind_Tarih = "" Then Ind_Tarih = "01.01.2000"
                Sorgu = ""
                Sorgu = "SELECT COUNT(a_cari_id) AS MUS_ADET, SUM(a_tuttop) AS TUTAR"
                Sorgu = Sorgu + " FROM " + eyaz.KUL.tper + "stkhmas"
                Sorgu = Sorgu + " WHERE  (a_cari_id = " & CARI & ") AND (a_gc = N'C') AND (a_tarih >= N'" + eyaz.TTAR.TR2UK(Ind_Tarih) + "')"
                TBL_SIP = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)

                second = Ind_Miktar
                first = eyaz.NULD(TBL_SIP, 0, "MUS_ADET")
                Satir_Miktar = first Mod second
                If first = 0 Then
                    Satir_Miktar = 1
                End If

                second = Ind_Tutar
                first = eyaz.NULD(TBL_SIP, 0, "TUTAR")
                Satir_Tutar = first Mod second
                If first = 0 Then
                    Satir_Tutar = 1
                End If

                If Satir_Miktar = 0 Or Satir_Tutar = 0 Then

                    L_SEVNOT.Text = SEV_NOT & "  " & eyaz.NULD(TBL_SIP, 0, "MUS_ADET") & " Adet " & eyaz.NULD(TBL_SIP, 0, "TUTAR") & " TL"

                    L_CARIADI.Text = Label27.Text
                    GroupBox2.Visible = True
                    GroupBox2.BringToFront()
                End If


                ' The invoice count and total are appended only after the campaign check. They
                ' come from TBL_STR, because TBL_SIP was reused for the campaign queries.
                Label45.Text = Label45.Text + " Fat.Say : " & eyaz.NULN(TBL_STR, 0, "MUS_ADET")
                Label45.Text = Label45.Text + " Fat.Top : " + Format(eyaz.NULD(TBL_STR, 0, "TUTAR"), "###,###.00")
            Else

            End If
        End If
        ' Runs on both paths, including for ids of 1 or less, using whatever CARI was just set.
        If PUAN = True Then
            Label60.Text = Format(genel.PUAN_BUL(CARI), "##,###.#0")
            PuanHesaplaGoster()
        End If
    End Sub
    ''' <summary>
    ''' Returns the credit still available for C_ID, or 0 when the account's a_risk flag is 0.
    ''' Example: limit 10000, portfolio total 2000, balance 3000. Balance type B or empty gives
    ''' 10000 - 2000 - 3000 = 5000, and type A gives 3000 + (10000 - 2000) = 11000. Any other type
    ''' leaves the result at 0.
    ''' </summary>
    Function Risk_Limiti_Hesapla(C_ID As Long) As Double
        Dim RISK As Double = 0
        Dim RISK_LIM As Double = 0
        Dim BAKIYE As Double = 0
        Dim R_SIP_TUTAR As Double = 0
        Dim Bakiye_tur As String = ""


        Dim Sorgu As String = ""
        Dim TBLL As New DataTable
        Dim TBL_CARI As New DataTable
        Dim Risk_LIMITI As Double = 0

        Sorgu = ""
        Sorgu = "SELECT a_id, a_kod, a_adi , a_risk, a_risklim, a_bakiye, a_bakiyetur "
        Sorgu = Sorgu + " FROM " + eyaz.KUL.tfrm + "cari"
        Sorgu = Sorgu + " WHERE a_id = " & C_ID & ""

        TBL_CARI = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
        RISK = eyaz.NULD(TBL_CARI, 0, "a_risk")
        If RISK <> 0 Then
            RISK_LIM = eyaz.NULD(TBL_CARI, 0, "a_risklim")
            BAKIYE = eyaz.NULD(TBL_CARI, 0, "a_bakiye")
            Bakiye_tur = eyaz.NULA(TBL_CARI, 0, "a_bakiyetur")

            ' Only when parameter 057 equals XL_Hayir is the portfolio deducted. That portfolio is
            ' the sum of bordrodetay amounts in status 'Portföyde' whose master has type ÇG or SG
            ' for this account.
            If Parametre(-1, "057") = XL_Hayir Then
                Sorgu = "SELECT  SUM(Det.a_tutar) AS TOPLAM"
                Sorgu += " FROM "
                Sorgu += " " + eyaz.KUL.tfrm + "bordro AS Mas INNER JOIN"
                Sorgu += " " + eyaz.KUL.tfrm + "bordrodetay AS Det ON Mas.a_tur = Det.a_tur AND Mas.a_id = Det.a_masterid"
                Sorgu += " WHERE (Mas.a_tur = N'ÇG' OR Mas.a_tur = N'SG') AND (Mas.a_cariid = " & C_ID & ") AND (Det.a_durum = N'Portföyde')"
                TBLL = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
                R_SIP_TUTAR = eyaz.NULD(TBLL, 0, "TOPLAM")
            Else
                R_SIP_TUTAR = 0
            End If

            If Bakiye_tur = "B" Or Bakiye_tur = "" Then
                Risk_LIMITI = RISK_LIM - R_SIP_TUTAR - BAKIYE
            End If
            If Bakiye_tur = "A" Then
                Risk_LIMITI = BAKIYE + (RISK_LIM - R_SIP_TUTAR)
            End If
        Else
            Risk_LIMITI = 0
        End If
        Return Risk_LIMITI
    End Function


    ''' <summary>
    ''' F3 opens the CARI_Y search. Shift sets search order 2 and Control sets 1, both seeded with
    ''' the current text. If both keys are held, Control wins because it is assigned last. A
    ''' non-empty KOD writes id, code and name back, so the next C_Kontrol takes its Tag path.
    ''' </summary>
    Private Sub TextBox19_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim D_TB As New CARI_Y
            If e.Shift = True Then
                D_TB.Bul_Sira = 2
                D_TB.Bul_Deger = TextBox19.Text
            End If
            If e.Control = True Then
                D_TB.Bul_Sira = 1
                D_TB.Bul_Deger = TextBox19.Text
            End If

            D_TB.ShowDialog()
            If D_TB.KOD <> "" Then
                TextBox19.Tag = D_TB.ID
                TextBox19.Text = D_TB.KOD
                Label27.Text = D_TB.ADI
            End If

            D_TB.Dispose()
            TextBox19.Focus()
        End If
        ' F5 opens a fresh CARI form and drives its add and find handlers directly, with empty
        ' EventArgs, before showing it. Only the code comes back into TextBox19; the Tag is not
        ' touched here, and Button7 re-resolves it from the code.
        If e.KeyCode = Keys.F5 Then
            Dim F_ID As New CARI
            F_ID.TextBox56.Text = 1
            Dim Bos_E As New System.EventArgs
            F_ID.S_Ekle_Click(sender, Bos_E)
            F_ID.B_BUL_Click(sender, Bos_E)
            F_ID.ShowDialog()

            TextBox19.Text = F_ID.TextBox1.Text

            F_ID.Dispose()
            genel.U_YONET.CIKART("Cari Hesap Kartları")
            TextBox19.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The date is first normalised by tarih_mi. The link checks run only when parameter 090 is
    ''' nonzero, the document is already saved, and the entered date differs from the stored one in
    ''' stkcmas.
    ''' </summary>
    Private Sub TextBox5_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox5.LostFocus

        TextBox5.Text = tarih_mi(TextBox5)

        Dim sorgu As String = ""
        Dim TBL As New DataTable
        Dim Fat_Tarih As String = ""

        If Val(Parametre(-1, "090")) <> 0 Then
            If KKON.Text <> eyaz.X_YENI_KAYIT Then
                sorgu = "SELECT a_tur, a_id, a_tarih "
                sorgu += " FROM "
                sorgu += " " + eyaz.KUL.tper + "stkcmas"
                sorgu += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                TBL = SQL_TABLO(sorgu, "T", False, False, False)
                Fat_Tarih = eyaz.NULA(TBL, 0, "a_tarih")
                If TextBox5.Text <> Fat_Tarih Then

                    ' Takes the latest order date linked to this invoice through sipbag. G_S is
                    ' that order date minus the entered date in days. For example, an order five
                    ' days later gives 5, which is rejected: the stored date is restored and the
                    ' second check is skipped.
                    sorgu = "SELECT TOP (1) sipbag.a_siptur, sipbag.a_sipid, sipmas.a_tarih"
                    sorgu += " FROM "
                    sorgu += " " + eyaz.KUL.tper + "sipbag AS sipbag INNER JOIN"
                    sorgu += " " + eyaz.KUL.tper + "sipmas AS sipmas ON sipbag.a_siptur = sipmas.a_tur AND sipbag.a_sipid = sipmas.a_id"
                    sorgu += " WHERE (sipbag.a_fistur = " & Val(FTUR.Tag) & ") AND (sipbag.a_fisid = " & Val(K_ID.Tag) & ")"
                    sorgu += " GROUP BY sipbag.a_siptur, sipbag.a_sipid, sipmas.a_tarih"
                    sorgu += " ORDER BY sipmas.a_tarih DESC"

                    TBL = SQL_TABLO(sorgu, "T", False, False, False)
                    If TBL.Rows.Count > 0 Then
                        Dim G_S As Integer = 0
                        G_S = DateDiff(DateInterval.Day, CDate(TextBox5.Text), CDate(eyaz.NULA(TBL, 0, "a_tarih")))
                        If G_S > 0 Then
                            eyaz.SORU("Uyarı", eyaz.NULA(TBL, 0, "a_tarih") + " tarihinden küçük tarih girilemez. Sipariş bağlantı kontrolü.", "T")
                            TextBox5.Text = Fat_Tarih
                            TextBox5.Focus()
                            Exit Sub
                        End If
                    End If


                    ' Finds other stkcdet documents, excluding this one, whose a_fattur and
                    ' a_fatid point at this invoice, and applies the same rule to the latest of
                    ' their dates.
                    sorgu = "SELECT  TOP (1) stkcdet.a_tur, stkcdet.a_id, stkcdet.a_fattur, stkcdet.a_fatid, stkcmas.a_tarih"
                    sorgu += " FROM "
                    sorgu += " " + eyaz.KUL.tper + "stkcdet AS stkcdet INNER JOIN"
                    sorgu += " " + eyaz.KUL.tper + "stkcmas AS stkcmas ON stkcdet.a_tur = stkcmas.a_tur AND stkcdet.a_id = stkcmas.a_id"
                    sorgu += " WHERE    NOT ((stkcdet.a_tur = " & Val(FTUR.Tag) & ") AND (stkcdet.a_id = " & Val(K_ID.Tag) & ")) AND (stkcdet.a_fattur = " & Val(FTUR.Tag) & ") AND (stkcdet.a_fatid = " & Val(K_ID.Tag) & ")"
                    sorgu += " ORDER BY stkcmas.a_tarih DESC"

                    TBL = SQL_TABLO(sorgu, "T", False, False, False)
                    If TBL.Rows.Count > 0 Then
                        Dim G_S As Integer = 0
                        G_S = DateDiff(DateInterval.Day, CDate(TextBox5.Text), CDate(eyaz.NULA(TBL, 0, "a_tarih")))
                        If G_S > 0 Then
                            eyaz.SORU("Uyarı", eyaz.NULA(TBL, 0, "a_tarih") + " tarihinden küçük tarih girilemez. İrsaliye bağlantı kontrolü.", "T")
                            TextBox5.Text = Fat_Tarih
                            TextBox5.Focus()
                        Else
                        End If
                    Else
                    End If
                Else

                End If
            Else
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' The Tag is rebuilt from the typed code before anything else, so a code edited after an
    ''' earlier lookup wins. The account, the depot and the document number are checked in order,
    ''' each stopping with a message. Depo_Guncelle runs before belge_kaydet(0).
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click

        Dim sorgu As String = ""
        Dim TBL As New DataTable

        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm + "cari", "a_kod", "a_id", TextBox19.Text))

        If Val(TextBox19.Tag) = 0 Then SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T") : Exit Sub
        If KUL.ID_DEPO = 0 Then SORU("Bilgi", "Depo Kodu Hatalı", "T") : Exit Sub

        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub

        Depo_Guncelle()
        belge_kaydet(0)

        TextBox1.Focus()
    End Sub

    Private Sub TextBox20_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox20.LostFocus
        If Trim(TextBox7.Text) = "" Then Exit Sub
    End Sub
    ''' <summary>
    ''' All typing is swallowed while Button7 is disabled; otherwise filtre_s decides which
    ''' characters are allowed.
    ''' </summary>
    Private Sub TextBox20_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        If Button7.Enabled = False Then
            e.Handled = True
            Exit Sub
        End If
        If filtre_s(TextBox20, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox20_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox20.TextChanged
    End Sub
    ''' <summary>
    ''' Notes need a saved document, detected by KKON showing X_YENI_KAYIT. The number, record id
    ''' and type are copied into EK_NOTLAR, and not_oku runs before ShowDialog so existing notes are
    ''' loaded.
    ''' </summary>
    Sub HIZ_EKNOTLAR()
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub

        Dim K As New EK_NOTLAR
        K.TextBox7.Text = TextBox7.Text
        K.TextBox7.Tag = K_ID.Text
        K.FTUR.Text = FTUR.Text
        K.FTUR.Tag = FTUR.Tag

        K.not_oku()
        K.ShowDialog()
        K.Dispose()
        TextBox9.Focus()
    End Sub


    ''' <summary>
    ''' Each time the field receives focus, its text is passed through eyaz.V_SIL.
    ''' </summary>
    Private Sub TextBox20_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox20.GotFocus
        TextBox20.Text = eyaz.V_SIL(TextBox20.Text)
    End Sub

End Class
