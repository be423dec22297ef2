' Code for the purchase invoice form that links delivery notes, shows offers and orders, and
' handles a few field events. The delivery note routine branches on Button7.Enabled. When Button7
' is disabled, it only opens a read-only list of linked notes. When Button7 is enabled, it
' validates the invoice, compares the on-screen account with the saved one, opens the linking
' dialog, and then re-reads and saves the document. The offer and order routines overlay a group
' box on Panel6 and then fill its grid. Most methods share FTUR.Tag as the invoice type, K_ID as
' the record id and TextBox19.Tag as the current account id.
Imports eyaz.eyazdll4
Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    Public Sub irsaliye_Baglantisi()
        Dim sqlstr As String = ""
        Dim dt As New DataTable
        Dim carikod As String = ""
        Dim cariadi As String = ""
        Dim cariid As Long = 0

        ' A disabled Button7 is treated as a finalized document, so nothing can be linked and the
        ' user is only offered a view of the existing links.
        If Button7.Enabled = False Then
            If SORU("Uyarı", Sozlukde_Bul("Kesinleşmiş belgeye irsaliye bağlanamaz.", L_LISAN) & vbNewLine &
            Sozlukde_Bul("Bağlı irsaliyeleri görmek istermisiniz ?", L_LISAN), "HE") = XL_Evet Then
                ' The fields are copied into the viewer before ShowDialog, and the form is
                ' disposed afterwards because a dialog shown modally is not disposed on close.
                Dim f_Sonuc As New FATURA_IRS
                f_Sonuc.A_ISLEMNO.Text = TextBox7.Text
                f_Sonuc.A_ISLEMNO.Tag = K_ID.Text
                f_Sonuc.A_BELGENO.Text = TextBox8.Text
                f_Sonuc.A_TARIH.Text = TextBox5.Text
                f_Sonuc.A_CARIKOD.Text = TextBox19.Text
                f_Sonuc.A_CARIKOD.Tag = TextBox19.Tag
                f_Sonuc.A_CARIADI.Text = Label27.Text
                f_Sonuc.FTUR.Tag = FTUR.Tag
                f_Sonuc.FTUR.Text = FTUR.Text
                f_Sonuc.ShowDialog()
                f_Sonuc.Dispose()
            End If
            TextBox7.Focus()
        Else

            If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem numarası boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
            ' Only invoice types 17, 20 and 54 pass, so a document of any other type, such as 71,
            ' stops here with a warning.
            If Val(FTUR.Tag) <> 17 And Val(FTUR.Tag) <> 20 And Val(FTUR.Tag) <> 54 Then SORU("Uyarı", "Sadece Mal Alım , Mal Alım (KDV Dahil) ve Alım İade Faturalarına irsaliye bağlanabilir", "T") : TextBox7.Focus() : Exit Sub

            ' Linking needs a stored record, because the query below looks the document up by type
            ' and id.
            If KKON.Text = X_YENI_KAYIT Then
                SORU("Uyarı", "Yeni (kaydedilmemiş) belgeye irsaliye bağlanamaz. Önce belgeyi kaydedin", "T") : TextBox7.Focus() : Exit Sub
            End If

            'faturanın cari hesap bilgisi bulunuyor
            sqlstr = ""
            ' The account is read from the saved record, not the screen, so the check below
            ' compares the screen against what is stored in the database.
            sqlstr = "SELECT " & KUL.tper & "stkgmas.a_tur, " & KUL.tper & "stkgmas.a_id, " &
                KUL.tper & "stkgmas.a_cari_id, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi"
            sqlstr = sqlstr & " FROM " & KUL.tper & "stkgmas INNER JOIN"
            sqlstr = sqlstr & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkgmas.a_cari_id = " & KUL.tfrm & "cari.a_id"
            sqlstr = sqlstr & " WHERE (" & KUL.tper & "stkgmas.a_tur = " & Val(FTUR.Tag) & ") AND (" & KUL.tper & "stkgmas.a_id = " & Val(K_ID.Tag) & ")"
            dt = SQL_TABLO(sqlstr, "T", False, False, False)
            carikod = NULA(dt, 0, "a_kod")
            cariadi = NULA(dt, 0, "a_adi")
            cariid = NULN(dt, 0, "a_cari_id")

            ' For example, if the user switched the account to id 15 while the stored record still
            ' has 12, linking is refused until the document is saved, so notes are never attached
            ' under a stale account.
            If Val(TextBox19.Tag) <> cariid Then SORU("Uyarı", "Cari hesap değiştirilmiş belge kaydedilmemiş. Belgeyi kaydetmeden irsaliye bağlanamaz.", "T") : TextBox19.Focus() : Exit Sub

            ' The dialog receives the document's number, id, type, account and the
            ' TextBox12/Label21 values through its controls' Text and Tag properties.
            Dim f_Sonuc As New FAT_IRS
            f_Sonuc.TextBox7.Text = TextBox7.Text
            f_Sonuc.TextBox7.Tag = K_ID.Text
            f_Sonuc.K_ID.Tag = K_ID.Tag
            f_Sonuc.K_ID.Text = K_ID.Text
            f_Sonuc.FTUR.Text = FTUR.Text
            f_Sonuc.FTUR.Tag = FTUR.Tag
            f_Sonuc.TextBox19.Text = TextBox19.Text
            f_Sonuc.TextBox19.Tag = TextBox19.Tag
            f_Sonuc.Label27.Text = Label27.Text
            f_Sonuc.D_Label.Tag = TextBox12.Tag
            f_Sonuc.D_Label.Text = Label21.Text
            ' Button7 is enabled in this branch, so ONAY is set to "0" here.
            If Button7.Enabled = True Then f_Sonuc.ONAY.Text = "0"
            If Button7.Enabled = False Then f_Sonuc.ONAY.Text = "1"
            f_Sonuc.ShowDialog()
            f_Sonuc.Dispose()
            ' Re-reads the document after the dialog closes and only then saves it, so the save
            ' starts from the freshly loaded state rather than the form's pre-dialog contents.
            belge_oku(0)
            belge_kaydet(0)
            TbTarih1.TextBox1.Focus()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Passes the period's stkgmas table name with the document type and number from the form
        ' to INFO_GORSER.
        INFO_GORSER(KUL.tper & "stkgmas", "H", CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)))
    End Sub

    Private Sub TextBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus
        ' Swaps single quotes for backticks when the field loses focus, so the text holds no quote
        ' that could break SQL built by string concatenation.
        TextBox9.Text = TextBox9.Text.Replace("'", "`")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("AFAT.html")
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        ' The date helpers filter keys as they are typed, and tarih_mi normalises the text when
        ' the field loses focus.
        KeyDown_DATE(TextBox6, e)
    End Sub
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        KeyPress_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        TextBox6.Text = tarih_mi(TextBox6)
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Hides the order overlay and returns focus to the invoice's TextBox9.
        GroupBox3.Visible = False
        TextBox9.Focus()
    End Sub
    Public Sub HIZ_TEKLIFLER()
        ' Stretches GroupBox9 over the whole of Panel6 so the offer grid covers the invoice body
        ' while it is open.
        GroupBox9.Location = New Point(0, 0)
        GroupBox9.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox9.BringToFront()
        GroupBox9.Visible = True
        DGV3.ReadOnly = True
        DGV3.Focus()

        TEKLIF_BUL()
    End Sub
    Public Sub TEKLIF_BUL()
        Dim str As String = ""
        Dim table As New DataTable

        ' Does nothing while the offer panel is hidden, so filter handlers can call this at any
        ' time without a wasted query.
        If GroupBox9.Visible = False Then Exit Sub


        str = ""
        str = "SELECT "
        str = str & " " & KUL.tfrm & "Teklifdet.a_tur, "
        str = str & " " & KUL.tfrm & "Teklifdet.a_id, "
        str = str & " " & KUL.tfrm & "Teklifdet.a_sira, "
        str = str & " " & KUL.tfrm & "Teklifdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tfrm & "Teklifdet.a_mik AS miktar, "
        str = str & " " & KUL.tfrm & "cari.a_kod AS ckod, "
        str = str & " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi,"
        str = str & " " & KUL.tfrm & "Teklifdet.a_ack, "
        str = str & " " & KUL.tfrm & "Teklifdet.a_brmfiy, " & KUL.tfrm & "Teklifdet.a_kdv, " & KUL.tfrm & "Teklifdet.a_isk, "
        str = str & " " & KUL.tfrm & "Teklifmas.a_kod, "
        str = str & " " & KUL.tfrm & "Teklifmas.a_bno "
        str = str & " FROM         " & KUL.tfrm & "Teklifdet INNER JOIN"
        str = str & " " & KUL.tfrm & "Teklifmas ON " & KUL.tfrm & "Teklifdet.a_tur = " & KUL.tfrm & "Teklifmas.a_tur AND " & KUL.tfrm & "Teklifdet.a_id = " & KUL.tfrm & "Teklifmas.a_id INNER JOIN"
        str = str & " " & KUL.tfrm & "stok ON " & KUL.tfrm & "Teklifdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        str = str & " " & KUL.tfrm & "cari ON " & KUL.tfrm & "Teklifdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        str = str & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        str = str & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"

        ' The direction is matched against the translated text of the choice: "Alınan" selects
        ' offer type 38 and "Verilen" selects type 39.
        If ComboBox1.Text = Sozlukde_Bul("Alınan", L_LISAN) Then
            str = str & " WHERE  (" & KUL.tfrm & "Teklifdet.a_tur = 38) "
        End If
        If ComboBox1.Text = Sozlukde_Bul("Verilen", L_LISAN) Then
            str = str & " WHERE  (" & KUL.tfrm & "Teklifdet.a_tur = 39) "
        End If


        ' Restricts the list to finalized offers, those with a_kesin = 1.
        str = str & "  AND (" & KUL.tfrm & "Teklifmas.a_kesin = 1 )"

        ' Filter modes: 0 uses the item on the current XGrid1 row, 1 uses the supplier on screen,
        ' 2 uses both. Modes 0 and 2 match no item when XGrid1 has no current cell.
        If ComboBox24.SelectedIndex = 0 Then
            str = str & " AND (" & KUL.tfrm & "Teklifdet.a_stok_id = " & If(XGrid1.CurrentCell Is Nothing, 0, NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid")) & ") "
        End If
        If ComboBox24.SelectedIndex = 1 Then
            str = str & " AND (" & KUL.tfrm & "Teklifdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If
        If ComboBox24.SelectedIndex = 2 Then
            str = str & " AND (" & KUL.tfrm & "Teklifdet.a_stok_id = " & If(XGrid1.CurrentCell Is Nothing, 0, NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid")) & ") "
            str = str & " AND (" & KUL.tfrm & "Teklifdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If

        ' Sorts by offer date so the oldest offers come first.
        str = str & " ORDER BY " & KUL.tfrm & "Teklifdet.a_tarih"

        ' The result replaces DGV3's data source on each call, so every refresh rebuilds the grid
        ' from scratch.
        table = SQL_TABLO(str, "teklif", False, False, False)
        DGV3.DataSource = table

    End Sub
    Public Sub siparis_goster()
        ' Orders can be shown for types 17, 54 and 71, and only when the user's Siparis_Yetki
        ' value is not empty.
        If Val(FTUR.Tag) = 17 Or Val(FTUR.Tag) = 54 Or Val(FTUR.Tag) = 71 Then
            If genel.Siparis_Yetki = "" Then
                MKUTU("Alınan / Verilen Siparişe Yetkiniz Yoktur", "T", "Uyarı")
            Else
                ' Uses the same full-panel overlay pattern as the offer panel before loading
                ' orders.
                GroupBox3.Location = New Point(0, 0)
                GroupBox3.Size = New Size(Panel6.Width, Panel6.Height)
                GroupBox3.BringToFront()
                GroupBox3.Visible = True
                XGrid2.Focus()

                SIP_BUL()
            End If
        Else
            MKUTU("Siparişler Mal Alım ve Mal Alım (KDV Dahil) Faturasına Bağlanabilir", "T", "Uyarı")
        End If
    End Sub
    ''' <summary>
    ''' Each order filter control re-runs SIP_BUL, so the list follows the current selection
    ''' immediately.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        SIP_BUL()
    End Sub
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        SIP_BUL()
    End Sub
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        SIP_BUL()
    End Sub
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        SIP_BUL()
    End Sub
End Class
