' Handles the purchase invoice form's slip-date field, the save and edit buttons, the TextBox20
' input rules and the extra-notes dialog. When the slip date loses focus, its text is passed
' through tarih_mi. Depending on parameters "100" and "090", the due date is then recomputed, or
' the new date is checked against linked documents. For a saved slip, a date earlier than its
' latest linked order or delivery-note date is refused and the stored date is put back. Saving
' checks the codes first, updates the warehouse and then writes the document; editing disables
' both save buttons.
Imports eyaz.eyazdll4

Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    Private Sub TextBox5_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox5.LostFocus
        Dim S As String = ""
        Dim V As New DataTable
        TextBox5.Text = tarih_mi(TextBox5)

        ' When parameter "100" is zero, the due date is the slip date plus the account's a_vguna
        ' day count, kept in TextBox16.Tag. For example, a 30-day count moves a 10 March slip date
        ' to 9 April.
        If Val(Parametre(-1, "100")) = 0 Then
            'fis tarihi ile vade güncelleniyor..!!!
            TextBox16.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_vguna", TextBox19.Text))
            TextBox16.Text = DateAdd(DateInterval.Day, Val(TextBox16.Tag), CDate(TextBox5.Text))
        End If

        If Val(Parametre(-1, "090")) <> 0 Then
            'fis tarihi ile sip,irs baglantı tarihleri kontrol ediliyor
            '----------------------------------------------------------
            Dim KS_TARIH As String = ""

            ' A new record has no stored date or links yet, so the link checks run only for a
            ' saved slip.
            If KKON.Text = X_YENI_KAYIT Then
            Else
                '------------------------------------------------------------
                S = "SELECT a_tur, a_id, a_tarih "
                S += " FROM "
                S += " " & KUL.tper & "stkgmas"
                S += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                V = SQL_TABLO(S, "T", False, False, False)
                ' KS_TARIH holds the stored slip date as text. It is compared with the box text
                ' and restored whenever the new date is refused.
                KS_TARIH = NULA(V, 0, "a_tarih")

                If TextBox5.Text <> KS_TARIH Then
                    '-----------------------------------------------------------
                    'SIPARIS BAGLANTI KONTROLU YAPILIYOR
                    S = "SELECT TOP (1) sipbag.a_siptur, sipbag.a_sipid, sipmas.a_tarih"
                    S += " FROM "
                    S += " " & KUL.tper & "sipbag AS sipbag INNER JOIN"
                    S += " " & KUL.tper & "sipmas AS sipmas ON sipbag.a_siptur = sipmas.a_tur AND sipbag.a_sipid = sipmas.a_id"
                    S += " WHERE (sipbag.a_fistur = " & Val(FTUR.Tag) & ") AND (sipbag.a_fisid = " & Val(K_ID.Tag) & ")"
                    S += " GROUP BY sipbag.a_siptur, sipbag.a_sipid, sipmas.a_tarih"
                    S += " ORDER BY sipmas.a_tarih DESC"
                    ' Sorting descending with TOP (1) leaves only the latest linked order date, so
                    ' one comparison covers every linked order.
                    V = SQL_TABLO(S, "T", False, False, False)
                    If V.Rows.Count > 0 Then
                        Dim G As Integer = 0
                        ' DateDiff counts days from the entered date to the order date, and a
                        ' positive count means the entry is earlier. An entry on the 5th against
                        ' an order on the 8th gives 3 and is refused. Equal dates give 0 and pass.
                        G = DateDiff(DateInterval.Day, CDate(TextBox5.Text), CDate(NULA(V, 0, "a_tarih")))
                        If G > 0 Then
                            SORU("Uyarı", NULA(V, 0, "a_tarih") & " tarihinden küçük tarih girilemez. Sipariş bağlantı kontrolü.", "T")
                            TextBox5.Text = KS_TARIH
                            TextBox5.Focus()
                            ' Returning here skips the delivery-note check, because the date has
                            ' already been reset.
                            Return
                        End If
                    End If
                    '-----------------------------------------------------------
                    'IRSALIYE BAGLANTI KONTROLU YAPILIYOR
                    S = "SELECT  TOP (1) stkgdet.a_tur, stkgdet.a_id, stkgdet.a_fattur, stkgdet.a_fatid, stkgmas.a_tarih"
                    S += " FROM "
                    S += " " & KUL.tper & "stkgdet AS stkgdet INNER JOIN"
                    S += " " & KUL.tper & "stkgmas AS stkgmas ON stkgdet.a_tur = stkgmas.a_tur AND stkgdet.a_id = stkgmas.a_id"
                    ' Rows whose type and id both equal this invoice's are left out. Only delivery
                    ' notes billed to this invoice through a_fattur/a_fatid remain.
                    S += " WHERE    NOT ((stkgdet.a_tur = " & Val(FTUR.Tag) & ") AND (stkgdet.a_id = " & Val(K_ID.Tag) & "))"
                    S += " AND (stkgdet.a_fattur = " & Val(FTUR.Tag) & ") AND (stkgdet.a_fatid = " & Val(K_ID.Tag) & ")"
                    S += " ORDER BY stkgmas.a_tarih DESC"
                    V = SQL_TABLO(S, "T", False, False, False)
                    ' With no linked delivery note, the entered date stays as typed.
                    If V.Rows.Count > 0 Then
                        Dim G As Integer = 0
                        G = DateDiff(DateInterval.Day, CDate(TextBox5.Text), CDate(NULA(V, 0, "a_tarih")))
                        If G > 0 Then
                            SORU("Uyarı", NULA(V, 0, "a_tarih") & " tarihinden küçük tarih girilemez. İrsaliye bağlantı kontrolü.", "T")
                            TextBox5.Text = KS_TARIH
                            TextBox5.Focus()
                            Return
                        Else
                        End If
                    Else
                        'belge bagli degilse 
                    End If
                    '-----------------------------------------------------------
                Else
                    'fis tarihi degişmemis
                End If
                '------------------------------------------------------------
            End If
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        TextBox19.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text)
        ' Each check stops the save at its first failure, where the looked-up id evaluates to
        ' zero.
        If Val(TextBox19.Tag) = 0 Then SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T") : Exit Sub

        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
        If Val(TextBox12.Tag) = 0 Then SORU("Bilgi", "Depo Kodu Hatalı", "T") : Exit Sub

        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        ' The warehouse update runs before belge_kaydet(0) writes the document.
        Depo_Guncelle()
        belge_kaydet(0)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        belge_duzelt()
        ' Disabling Button7 also makes TextBox20_KeyPress drop every keystroke while the document
        ' is being edited.
        Button7.Enabled = False
        BFis_Kaydet.Enabled = False
    End Sub

    Private Sub TextBox20_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox20.LostFocus
        If Trim(TextBox7.Text) = "" Then Exit Sub
    End Sub

    Private Sub TextBox20_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        If Button7.Enabled = False Then e.Handled = True : Exit Sub
        ' A keystroke is dropped when filtre_s returns 0 for it.
        If filtre_s(TextBox20, e.KeyChar.ToString) = 0 Then e.Handled = True : Exit Sub
    End Sub

    Sub ek_notlar()

        ' Notes are tied to the saved document id, so an unsaved record has nothing to attach them
        ' to.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If

        Dim frm As New EK_NOTLAR
        frm.TextBox7.Text = TextBox7.Text
        frm.TextBox7.Tag = K_ID.Text
        frm.FTUR.Text = FTUR.Text
        frm.FTUR.Tag = FTUR.Tag
        ' The number, id and type are copied in before not_oku, so the dialog loads this
        ' document's notes.
        frm.not_oku()
        frm.ShowDialog()
        TextBox9.Focus()
    End Sub
    Private Sub TextBox20_GotFocus(sender As System.Object, e As System.EventArgs) Handles TextBox20.GotFocus
        ' V_SIL is applied to the text each time the box gains focus.
        TextBox20.Text = V_SIL(TextBox20.Text)
    End Sub


End Class
