' Part of the FATURA_SAT form that attaches waybills, orders and offers to an open invoice, and
' drives the invoice search panels. HIZ_IRSALIYEBAGLA, HIZ_SIPARISLER and HIZ_TEKLIFLER each first
' refuse export invoices (CB_ihracat) and then open their own screen. For waybills that screen is
' a modal FAT_IRS dialog, after which the invoice is re-read and saved. Orders and offers instead
' use GroupBox4 or GroupBox9, stretched over Panel6, before SIP_BUL or TEKLIF_BUL runs. The search
' handlers show and hide GroupBox3 and GroupBox4 and move focus with Enter between the search
' boxes.
Imports eyaz

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

#Region " HIZLI BAĞLANTILAR"
    Public Sub HIZ_IRSALIYEBAGLA()
        Dim sqlcumlesi As String = ""
        Dim dtx As New DataTable
        Dim faturacari_kod As String = ""
        Dim faturacari_ADI As String = ""
        Dim faturacari_id As Int64 = 0
        If CB_ihracat.Checked = True Then
            eyazdll4.SORU("Uyarı", "İhracat faturasına irsaliye bağlanamaz..", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' A disabled Button7 marks a finalised invoice, so no new waybill can be linked. The user
        ' may only view the existing links, and the method always exits afterwards.
        If Button7.Enabled = False Then
            If eyazdll4.SORU("Uyarı", eyazdll4.Sozlukde_Bul("Kesinleşmiş belgeye irsaliye bağlanamaz.", eyazdll4.L_LISAN) + vbNewLine + eyazdll4.Sozlukde_Bul("Bağlı irsaliyeleri görmek istermisiniz ?", eyazdll4.L_LISAN), "HE") = eyazdll4.XL_Evet Then
                ' Copies the invoice header (number, record id, document no, date, customer, type)
                ' into FATURA_IRS before showing it modally.
                Dim f As New FATURA_IRS
                f.A_ISLEMNO.Text = TextBox7.Text
                f.A_ISLEMNO.Tag = K_ID.Text
                f.A_BELGENO.Text = TextBox8.Text
                f.A_TARIH.Text = TextBox5.Text
                f.A_CARIKOD.Text = TextBox19.Text
                f.A_CARIKOD.Tag = TextBox19.Tag
                f.A_CARIADI.Text = Label27.Text
                f.FTUR.Tag = FTUR.Tag
                f.FTUR.Text = FTUR.Text
                f.ShowDialog()
            End If
            TextBox7.Focus()
            Exit Sub
        End If

        If Trim(TextBox7.Text) = "" Then
            eyazdll4.SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        End If
        If KKON.Text = eyazdll4.X_YENI_KAYIT Then eyazdll4.SORU("Uyarı", "Kaydedilmemiş belgeye irsaliye bağlanamaz.", "T") : TextBox7.Focus() : Exit Sub
        ' Only FTUR.Tag values 10, 11, 12, 13 and 75 pass; any other type stops here with a
        ' warning.
        If Val(FTUR.Tag) <> 10 And Val(FTUR.Tag) <> 11 And Val(FTUR.Tag) <> 75 And Val(FTUR.Tag) <> 12 And Val(FTUR.Tag) <> 13 Then eyazdll4.SORU("Uyarı", "Sadece Perakende , Toptan ve Ön Satış Faturasına irsaliye bağlanabilir", "T") : TextBox7.Focus() : Exit Sub
        If KKON.Text = eyazdll4.X_YENI_KAYIT Then eyazdll4.SORU("Uyarı", "Yeni (kaydedilmemiş) belgeye irsaliye bağlanamaz. Önce belgeyi kaydedin", "T") : TextBox7.Focus() : Exit Sub

        sqlcumlesi = ""
        ' Reads back the customer stored in the saved stkcmas record for this type and K_ID.Tag,
        ' joined to cari for its code and name.
        sqlcumlesi = "SELECT " + eyazdll4.KUL.tper + "stkcmas.a_tur, " + eyazdll4.KUL.tper + "stkcmas.a_id, " + eyazdll4.KUL.tper + "stkcmas.a_cari_id, " + eyazdll4.KUL.tfrm + "cari.a_kod, " + eyazdll4.KUL.tfrm + "cari.a_adi"
        sqlcumlesi = sqlcumlesi & " FROM " + eyazdll4.KUL.tper + "stkcmas INNER JOIN"
        sqlcumlesi = sqlcumlesi & " " + eyazdll4.KUL.tfrm + "cari ON " + eyazdll4.KUL.tper + "stkcmas.a_cari_id = " + eyazdll4.KUL.tfrm + "cari.a_id"
        sqlcumlesi = sqlcumlesi & " WHERE (" + eyazdll4.KUL.tper + "stkcmas.a_tur = " & Val(FTUR.Tag) & ") AND (" + eyazdll4.KUL.tper + "stkcmas.a_id = " & Val(K_ID.Tag) & ")"
        dtx = eyazdll4.SQL_TABLO(sqlcumlesi, "T", False, False, False)
        faturacari_kod = eyazdll4.NULA(dtx, 0, "a_kod")
        faturacari_ADI = eyazdll4.NULA(dtx, 0, "a_adi")
        faturacari_id = eyazdll4.NULN(dtx, 0, "a_cari_id")
        ' Compares the customer currently on screen with the saved one. For example, with an
        ' on-screen tag of 42 and a stored a_cari_id of 37, the user must save first, because the
        ' waybill link would otherwise follow the stale customer.
        If Val(TextBox19.Tag) <> faturacari_id Then
            eyazdll4.SORU("Uyarı", "Cari hesap değiştirilmiş belge kaydedilmemiş. Belgeyi kaydetmeden irsaliye bağlanamaz.", "T") : TextBox19.Focus() : Exit Sub
        End If
        ' Hands FAT_IRS both Text and Tag of each key field; note that its TextBox7.Tag receives
        ' the record id from K_ID.Text, not a number.
        With New FAT_IRS
            .TextBox7.Text = TextBox7.Text
            .TextBox7.Tag = K_ID.Text
            .K_ID.Tag = K_ID.Tag
            .K_ID.Text = K_ID.Text
            .FTUR.Text = FTUR.Text
            .FTUR.Tag = FTUR.Tag
            .TextBox19.Text = TextBox19.Text
            .TextBox19.Tag = TextBox19.Tag
            .Label27.Text = Label27.Text
            .D_Label.Tag = TextBox12.Tag
            .D_Label.Text = Label21.Text
            ' The Button7-disabled case returned earlier, so in practice ONAY is "0" when this
            ' dialog opens.
            If Button7.Enabled = True Then .ONAY.Text = "0"
            If Button7.Enabled = False Then .ONAY.Text = "1"
            .ShowDialog()
            ' After the dialog closes, the invoice is re-read and then saved. Reading first means
            ' the save works from what the dialog left in the database rather than from the form's
            ' older values.
            If Button7.Enabled = True Then belge_oku(0) : belge_kaydet(0)

            TbTarih1.TextBox1.Focus()
        End With
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Passes the stkcmas table with the current type and the record id from K_ID.Text, both
        ' forced to Long through Val.
        eyazdll4.INFO_GORSER(eyazdll4.KUL.tper + "stkcmas", "H", CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)))
    End Sub

    Private Sub Label27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Label27.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        ' On Enter, both lookups query cari with the same a_adi column and Label27 text. They
        ' differ only in the column asked for: a_id goes into TextBox19.Tag, a_kod into its Text.
        TextBox19.Tag = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm + "cari", "a_adi", "a_id", Label27.Text)
        TextBox19.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm + "cari", "a_adi", "a_kod", Label27.Text)
        TextBox19.Focus()
    End Sub
#End Region

    Private Sub TextBox9_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox9.LostFocus
        ' Swaps every apostrophe for a backtick when the box loses focus, so its text never holds
        ' a single quote afterwards.
        TextBox9.Text = TextBox9.Text.Replace("'", "`")
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As System.EventArgs)
        eyazdll4.YARDIM_CAGIR("SFAT.html")
    End Sub

#Region "FATURA ARAMA İŞLEMLERİ"
    ''' <summary>
    ''' Closes the search panel and returns focus to TextBox9.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As System.EventArgs) Handles Button16.Click
        GroupBox3.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub Button17_Click(sender As Object, e As System.EventArgs) Handles Button17.Click
        ' Fixed 441-pixel width, placed so the right edge sits 10 pixels inside Panel7. For
        ' example, a Panel7 width of 1000 gives a left of 549 and a right edge at 990.
        GroupBox3.Size = New Size(441, 169)
        GroupBox3.Location = New Point(Panel7.Width - 451, 20)
        GroupBox3.BringToFront()
        GroupBox3.Visible = True
        TextBox15.Focus()
    End Sub

    Private Sub TextBox15_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        ' F3 in the first search box runs Button40's click as if pressed.
        If e.KeyCode = Keys.F3 Then Button40.PerformClick() : e.Handled = True
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox15.TextChanged
    End Sub

    Private Sub TextBox15_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        ' Enter moves focus along the chain TextBox15, 16, 17, 18, 21. Setting Handled stops the
        ' Enter character from reaching the box itself.
        If e.KeyChar <> Chr(13) Then Exit Sub
        e.Handled = True
        TextBox16.Focus()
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

    Private Sub TextBox6_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Key handling for the date box is delegated entirely to the shared date routines.
        eyazdll4.KeyPress_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        eyazdll4.KeyDown_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox6_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox6.LostFocus
        ' On leaving, the text is replaced by whatever tarih_mi returns for the box.
        TextBox6.Text = eyazdll4.tarih_mi(TextBox6)
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        TextBox6.Focus()
        e.Handled = True
    End Sub

    Private Sub Button26_Click(sender As Object, e As System.EventArgs) Handles Button26.Click
        GroupBox4.Visible = False
        TextBox9.Focus()
    End Sub
#End Region

    Public Sub HIZ_SIPARISLER()
        If CB_ihracat.Checked = True Then
            eyazdll4.SORU("Uyarı", "İhracat faturasına sipariş bağlanamaz..", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' Orders accept a different type set from waybills: 10, 11, 70 and 75.
        If Val(FTUR.Tag) = 11 Or Val(FTUR.Tag) = 75 Or Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 70 Then
            ' An empty Siparis_Yetki means the user has no order permission, and nothing is
            ' opened.
            If genel.Siparis_Yetki = "" Then
                eyazdll4.MKUTU("Alınan / Verilen Siparişe Yetkiniz Yoktur", "T", "Uyarı")
                Exit Sub
            End If
            ' GroupBox4 is laid over all of Panel6 and focused on XGrid2 before SIP_BUL runs.
            GroupBox4.Location = New Point(0, 0)
            GroupBox4.Size = New Size(Panel6.Width, Panel6.Height)
            GroupBox4.BringToFront()
            GroupBox4.Visible = True
            XGrid2.Focus()
            SIP_BUL()
        Else
            eyazdll4.MKUTU("Toptan Satış , Perakende Satış veya Ön Satış Farturasına Sipariş Bağlantısı Yapılabilir", "T", "Uyarı")
            Exit Sub
        End If
    End Sub

#Region " TEKLİF"
    Public Sub HIZ_TEKLIFLER()
        If CB_ihracat.Checked = True Then
            eyazdll4.SORU("Uyarı", "İhracat faturası teklif bağlantısı yapılamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' Offers have no invoice-type or permission check; once the export check passes, GroupBox9
        ' covers Panel6 and TEKLIF_BUL runs.
        GroupBox9.Location = New Point(0, 0)
        GroupBox9.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox9.BringToFront()
        GroupBox9.Visible = True
        XGrid3.Focus()
        TEKLIF_BUL()
    End Sub
#End Region

End Class
