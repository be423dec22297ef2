' Handles the purchase invoice form's events, across the invoice list, the open invoice's header,
' panels and lines grid, and the links to orders, payments, accounting, barcodes, backups and text
' files. Most handlers identify the open invoice by FTUR.Tag (type) and K_ID.Text (id). They
' refuse work on an unsaved invoice when KKON.Text equals X_YENI_KAYIT, and on a finalized one
' when Button7 is disabled or BFis_Kaydet shows XL_ONAYIPTAL. Changes go straight to the database
' through parameterised Calistir and Tablo calls, on tables prefixed with KUL.tper or KUL.tfrm.
' After that, the handlers either relist through Button2_Click or reload the lines with stok_fisi,
' recompute with T_TOPLAM_HESAPLA and save the header with belge_kaydet. Lines typed or
' transferred into XGrid1 are written by setting cell values, so the grid's own change handling
' does the saving.
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Views.Base

' The purchase invoice's buttons, menu items, boxes and grids. Each works as
' its twin on the purchase waybill (IRSALIYE_AL), the sales invoice (FATURA_SAT) or the order
' (SIPARIS), on the purchase tables stkgmas/stkgdet and this form's own members.
Partial Public Class FATURA_AL

    '---------------------------------------------------------------- the form

    Private Sub FATURA_AL_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While an invoice is open the close goes back to the list first (Button8).
        If FTUR.Visible = True AndAlso GroupBox1.Visible Then
            ' Cancelling stops the close while the invoice panel is showing; Button8's handler
            ' then decides what happens to the open invoice.
            e.Cancel = True
            Button8.PerformClick()
        Else
            ' Runs only on the path that lets the close proceed, so a cancelled close never
            ' reaches U_YONET.
            U_YONET.CIKART("Alış Faturası")
        End If
    End Sub

    ''' <summary>Stores the panel height for the current user, as the sales invoice does.</summary>
    Private Sub FATURA_AL_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Dim KR As New Kul_Param
        ' The height goes under the user's numeric code with key "AFAR_PAN3_SIZE" and section
        ' "FATURA", and the same height fills both value arguments. Val reads the leading number
        ' of KUL.KOD, giving 0 if there is none.
        KR.Ekle_Guncelle(Val(KUL.KOD), "AFAR_PAN3_SIZE", "FATURA", "", Panel3.Height, Panel3.Height, "")
    End Sub

    ''' <summary>F7 shows the stock quantities of the focused line, as Label48 says.</summary>
    Private Sub FATURA_AL_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Handled is set before the dialog opens so the key goes no further. F7 acts only while
        ' GroupBox1 is visible.
        If e.KeyCode = Keys.F7 AndAlso GroupBox1.Visible Then e.Handled = True : Stok_Miktarlari()
    End Sub

    Private Sub FATURA_AL_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Try
            ' Whichever of the two panels is showing is stretched to Panel6's full size on every
            ' resize. Any exception is swallowed, so a resize never fails.
            If GroupBox3.Visible Then GroupBox3.Size = New Size(Panel6.Width, Panel6.Height)
            If GroupBox9.Visible Then GroupBox9.Size = New Size(Panel6.Width, Panel6.Height)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Tabs switch only when the form allows it (TAB_IZIN).</summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Setting e.Cancel stops the tab change, so code that must switch tabs has to set TAB_IZIN
        ' to True first.
        If TAB_IZIN = False Then e.Cancel = True
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Dim SEC_POP As New eyaz.Ozellik
        ' Shown non-modally as an MDI child of F_ANA, with this form handed over through its F
        ' member.
        SEC_POP.MdiParent = F_ANA
        SEC_POP.F = Me
        SEC_POP.Show()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' A_HOK receives K_ID.Text as the document id, so an unsaved document is refused before
        ' the window opens.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye Hareket Kodu girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub
        Dim X As New A_HOK
        X.Label9.Text = TextBox7.Text
        X.Label9.Tag = K_ID.Text
        X.FTUR.Text = FTUR.Text
        X.FTUR.Tag = FTUR.Tag
        X.C_KOD.Text = TextBox19.Text
        X.C_KOD.Tag = TextBox19.Tag
        X.C_ADI.Text = Label27.Text
        ' not_oku is called only after every box is filled, so it runs with this invoice's number,
        ' id, type and supplier code, tag and name.
        X.not_oku()
        X.ShowDialog()
        TextBox9.Focus()
    End Sub

    ''' <summary>"Cari Kodu": the supplier's card.</summary>
    Private Sub Label29_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Label29.LinkClicked
        ' An empty supplier code opens nothing. Otherwise CARI is shown first, then its code box
        ' is filled and its search button clicked, so the card opens on this supplier.
        If Trim(TextBox19.Text) = "" Then Exit Sub
        Dim F As New CARI
        F.MdiParent = F_ANA
        F.Show()
        F.TextBox1.Text = TextBox19.Text
        F.B_BUL.PerformClick()
    End Sub

    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click
        Stok_Miktarlari()
    End Sub

    ''' <summary>The quantities of the focused line's stock in each warehouse.</summary>
    Private Sub Stok_Miktarlari()
        ' Exits on an empty grid and on a focused line with no stock code, so STOK_MIKTAR only
        ' opens for a real stock.
        If XGrid1.Rows.Count = 0 Then Exit Sub
        Dim KOD As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "skod")
        If KOD = "" Then Exit Sub
        Dim F_MIK As New STOK_MIKTAR
        ' BUL_KOD loads the code before the modal ShowDialog, so the window opens on this stock.
        F_MIK.BUL_KOD(KOD)
        F_MIK.ShowDialog()
    End Sub

    '---------------------------------------------------------------- the list

    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load
        ' Multi-selection lets MenuItem38 and MenuItem43 act on several invoices at once through
        ' X_IsRowSelected.
        DGV1.GridView1.OptionsSelection.MultiSelect = True
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        ' A double-click runs the same edit path as Enter and MenuItem34.
        Button4_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter runs Button4_Click on the focused invoice and Insert runs Button3_Click,
                ' the same handlers as MenuItem34 and MenuItem33.
                Button4_Click(sender, e)
            Case Keys.Insert
                Button3_Click(sender, e)
        End Select
    End Sub

    ''' <summary>The list's own menu (ContextMenu4: add, edit, view, report, waybills, warehouses, backup).</summary>
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        ' The menu appears only on a right click over a read-only column, so editable cells keep
        ' their own right-click behaviour.
        If e.Button = MouseButtons.Right AndAlso e.Column.OptionsColumn.AllowEdit = False Then
            ContextMenu4.Show(CType(DGV1, Control), New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        ' Enter on the button is consumed and runs the listing once, directly.
        If e.KeyChar = Chr(13) Then e.Handled = True : Button2_Click(sender, e)
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Enter moves on from TextBox4 to the group filter instead of listing.
        If e.KeyChar = Chr(13) Then ComboBox7.Focus() : e.Handled = True
    End Sub

    ''' <summary>The invoice group filter lists again as soon as it is chosen.</summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' Skipped until the grid has columns and the form is visible, so filling the combo during
        ' load does not start a query.
        If DGV1.GridView1.Columns.Count > 0 AndAlso Visible Then Button2_Click(sender, e)
    End Sub

    ''' <summary>Only the chosen pair of date boxes filters the list: the record dates, or the insert/update dates.</summary>
    Private Sub CB_Tarih_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Tarih.SelectedIndexChanged
        ' All four boxes are disabled first and then one pair is re-enabled. The compare uses the
        ' translated "Kayıt Tarihi", so it matches in whatever language L_LISAN selects.
        TbTarih1.Enabled = False
        TbTarih2.Enabled = False
        TbTarih3.Enabled = False
        TbTarih4.Enabled = False
        If CB_Tarih.Text = Sozlukde_Bul("Kayıt Tarihi", L_LISAN) Then
            TbTarih1.Enabled = True
            TbTarih2.Enabled = True
        Else
            TbTarih3.Enabled = True
            TbTarih4.Enabled = True
        End If
    End Sub

    ''' <summary>Enter in a list date lists the invoices (Button2), F5 puts today's date.</summary>
    Private Sub TbTarih_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TbTarih1.xEYAZ_KeyDown, TbTarih2.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then Button2_Click(sender, e)
        ' The two key tests are independent. F5 writes TTAR.TARIH into the inner TextBox1 of
        ' whichever date control raised the event.
        If e.KeyCode = Keys.F5 Then CType(sender, eyaz.TbTarih).TextBox1.Text = TTAR.TARIH
    End Sub

    ''' <summary>The list dates start where the user last left them (TARIH_FILTE_OKU), as the form's load sets.</summary>
    Private Sub TbTarih_Load(sender As Object, e As EventArgs) Handles TbTarih1.Load, TbTarih2.Load
        Dim T As eyaz.TbTarih = CType(sender, eyaz.TbTarih)
        ' Only an empty box falls back to TTAR.TARIH; a date already set is left alone.
        If T.TextBox1.Text = "" Then T.TextBox1.Text = TTAR.TARIH
    End Sub

    ''' <summary>"Sil": deletes the purchase invoice chosen in the list, as the sales invoice's Button5 on stkgmas/stkgdet.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim TUR, ID As Long
        ' Kayit_Silebilirmi decides whether this form may delete. On refusal, focus returns to the
        ' first list date.
        If Kayit_Silebilirmi(Me) = False Then TbTarih1.TextBox1.Focus() : Exit Sub
        Try
            ' With no focused row CurrentCell is Nothing, which throws here and is reported as no
            ' selection.
            TUR = CLng(Val(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_tur")))
            ID = CLng(Val(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")))
        Catch ex As Exception
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        ' The header is read again rather than taken from the grid, so a document deleted
        ' meanwhile, or one approved since listing, is caught.
        Dim MAS As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod, a_bno, a_kesin FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        If MAS.Rows.Count = 0 Then
            SORU("Uyarı", "Silinmek istenilen belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            Exit Sub
        End If
        ' a_kesin = 1 marks an approved header; the approval has to be removed before deleting.
        If NULN(MAS, 0, "a_kesin") = 1 Then
            SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız.", "T")
            Exit Sub
        End If
        ' A document locked under "FATURA" for this type and id cannot be deleted.
        If Belge_Kilitli_mi("FATURA", TUR, ID, 0) = True Then
            SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T")
            Exit Sub
        End If
        ' Any faturakapat row pointing at this invoice (a_ftur, a_fid) stops the delete, since
        ' payments are tied to it.
        If Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_ftur FROM " & KUL.tper & "faturakapat WHERE a_ftur = @TUR AND a_fid = @ID", "@TUR", TUR, "@ID", ID).Rows.Count <> 0 Then
            MKUTU("Bağlı Ödeme Hareketleri Vardır. Belge Silinemez.", "T", "Uyarı")
            Exit Sub
        End If
        ' The question comes only after every check, so nothing has changed if the user answers
        ' no.
        If SORU("Dikkat", "Belgeyi silmek istiyormusunuz ? ", "HE") = XL_Hayir Then Exit Sub

        ' The waybills billed by this invoice are freed, and the orders it closed open again.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkhdet SET a_fattur = 0, a_fatid = 0 WHERE a_fattur = @TUR AND a_fatid = @ID AND a_tur <> @TUR", "@TUR", TUR, "@ID", ID)
        ' Each detail line's a_sira is looked up in sipbag. When the line was taken from an order,
        ' the order line's a_kapamik drops by this line's a_mik and the link rows go. Example: an
        ' order line with a_kapamik 10 that gave 4 units here goes back to 6. The update uses the
        ' first link row found, and the delete removes every link row of that line.
        Dim DET As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_sira, a_mik FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        For k As Integer = 0 To DET.Rows.Count - 1
            Dim BAG As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_siptur, a_sipid, a_sipsira FROM " & KUL.tper & "sipbag WHERE a_fistur = @TUR AND a_fisid = @ID AND a_fissira = @SIRA",
                "@TUR", TUR, "@ID", ID, "@SIRA", NULN(DET, k, "a_sira"))
            If BAG.Rows.Count <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipdet SET a_kapamik = a_kapamik - @MIK WHERE a_tur = @T AND a_id = @I AND a_sira = @S",
                    "@MIK", NULD(DET, k, "a_mik"), "@T", NULN(BAG, 0, "a_siptur"), "@I", NULN(BAG, 0, "a_sipid"), "@S", NULN(BAG, 0, "a_sipsira"))
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "sipbag WHERE a_fistur = @TUR AND a_fisid = @ID AND a_fissira = @SIRA",
                    "@TUR", TUR, "@ID", ID, "@SIRA", NULN(DET, k, "a_sira"))
            End If
        Next
        ' Sil_Log records the deletion with the header's a_kod and a_bno, read into MAS earlier.
        Sil_Log("Alış Faturası", "Silindi", TUR, ID, NULA(MAS, 0, "a_kod"), NULA(MAS, 0, "a_bno"), FTUR.Text, "")
        ' The same a_tur/a_id pair removes rows from faturaode, stkgdet, stkgmas and nots under
        ' KUL.tper, and from stokparti under KUL.tfrm. Details go before the header.
        For Each TABLO As String In New String() {KUL.tper & "faturaode", KUL.tper & "stkgdet", KUL.tper & "stkgmas", KUL.tper & "nots", KUL.tfrm & "stokparti"}
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & TABLO & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Next
        ' The list is rebuilt so the deleted invoice disappears.
        Button2_Click(sender, e)
    End Sub

    ''' <summary>"Rapor": the invoices listed (DGV1) as a report.</summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        ' The report takes exactly the rows the grid shows. When the grid is not bound to a
        ' DataTable, or has no rows, nothing opens.
        Dim DT As DataTable = TryCast(DGV1.DataSource, DataTable)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
        Dim F As New FR_Goster
        ' The rows reach r_faturaliste.frx through R_VERI, with R_TUR "DATA" and an empty R_SQL.
        F.R_TUR = "DATA"
        F.R_DOSYA = "r_faturaliste.frx"
        F.R_VERI = DT
        F.R_SQL = ""
        F.MdiParent = F_ANA
        F.Show()
    End Sub

    ''' <summary>"Kopyala": copies the invoice chosen in the list (Evrak_Kopyala).</summary>
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Dim TUR, ID As Long
        Try
            ' Same row reading as the delete: no focused row throws and is reported as no
            ' selection.
            TUR = CLng(Val(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_tur")))
            ID = CLng(Val(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")))
        Catch ex As Exception
            SORU("Uyarı", "Kopyalanmak istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        Dim frm As New Evrak_Kopyala
        frm.XTUR = TUR
        frm.XID = ID
        frm.StartPosition = FormStartPosition.CenterScreen
        frm.ShowDialog()
        ' After the modal copy dialog closes, the list is rebuilt so a new copy shows up.
        Button2_Click(sender, e)
    End Sub

    Private Sub MenuItem33_Click(sender As Object, e As EventArgs) Handles MenuItem33.Click
        ' ContextMenu4's items reuse the list buttons' handlers, so each behaves exactly as its
        ' button.
        Button3_Click(sender, e)
    End Sub

    Private Sub MenuItem34_Click(sender As Object, e As EventArgs) Handles MenuItem34.Click
        Button4_Click(sender, e)
    End Sub

    Private Sub MenuItem35_Click(sender As Object, e As EventArgs) Handles MenuItem35.Click
        Button9.PerformClick()
    End Sub

    Private Sub MenuItem36_Click(sender As Object, e As EventArgs) Handles MenuItem36.Click
        Button25_Click(sender, e)
    End Sub

    ''' <summary>"Bağlı İrsaliyeler": the waybills billed by the invoice chosen in the list.</summary>
    Private Sub MenuItem37_Click(sender As Object, e As EventArgs) Handles MenuItem37.Click
        ' An empty list opens nothing. Otherwise the selected row's texts go into the Text of
        ' FATURA_IRS's boxes and its ids into their Tag, before it opens modally.
        If DGV1.RowCount = 0 Then Exit Sub
        Dim S As Integer = DGV1.X_Secili_Satir
        Dim f_Sonuc As New FATURA_IRS
        f_Sonuc.A_ISLEMNO.Text = DGV1.X_NULA(S, "a_kod")
        f_Sonuc.A_ISLEMNO.Tag = DGV1.X_NULN(S, "a_id")
        f_Sonuc.A_BELGENO.Text = DGV1.X_NULA(S, "a_bno")
        f_Sonuc.A_TARIH.Text = DGV1.X_NULA(S, "a_tarih")
        f_Sonuc.A_CARIKOD.Text = DGV1.X_NULA(S, "c_kod")
        f_Sonuc.A_CARIKOD.Tag = DGV1.X_NULN(S, "c_id")
        f_Sonuc.A_CARIADI.Text = DGV1.X_NULA(S, "c_adi")
        f_Sonuc.FTUR.Tag = DGV1.X_NULN(S, "a_tur")
        f_Sonuc.FTUR.Text = DGV1.X_NULA(S, "Belge_Tur")
        f_Sonuc.ShowDialog()
    End Sub

    ''' <summary>"Depoları Güncelle": each selected invoice's lines take its header's warehouse.</summary>
    Private Sub MenuItem38_Click(sender As Object, e As EventArgs) Handles MenuItem38.Click
        ' Declining the question ends the handler before any row is touched.
        If MKUTU("Dikkat. Seçmiş olduğunuz faturaların satır depo bilgileri güncellenecektir.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        Dim SAYI As Long = 0
        For i As Integer = 0 To DGV1.X_RowCount - 1
            If DGV1.X_IsRowSelected(i) Then
                Dim TUR As Long = DGV1.X_NULN(i, "a_tur"), ID As Long = DGV1.X_NULN(i, "a_id")
                ' For each selected invoice, the header's a_ambar_id is read and then written to
                ' the stkhdet and stkgdet rows that belong to the invoice or were billed by it
                ' (a_fattur/a_fatid). So the waybill lines it billed move to the same warehouse.
                Dim DEPO As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_ambar_id FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID), 0, "a_ambar_id")
                For Each TABLO As String In New String() {"stkhdet", "stkgdet"}
                    Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & TABLO & " SET a_ambar_id = @DEPO WHERE (a_tur = @TUR AND a_id = @ID) OR (a_fattur = @TUR AND a_fatid = @ID)",
                        "@DEPO", DEPO, "@TUR", TUR, "@ID", ID)
                Next
                ' SAYI counts the selected invoices handled.
                SAYI += 1
            End If
        Next
        ' The message is assembled from translated pieces around the count.
        MKUTU(Sozlukde_Bul("Toplam ", L_LISAN) & SAYI & Sozlukde_Bul(" adet fatura satırı depo bilgisi değişti.", L_LISAN), "T", "Bilgi")
    End Sub

    '---------------------------------------------------------------- panels of the invoice

    Private Sub B_KDVT1_Click(sender As Object, e As EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    ''' <summary>
    ''' Each header panel's close button hides its panel and returns focus to TextBox9, so typing
    ''' goes on in the header.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        GroupBox5.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        GroupBox4.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        GroupBox8.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub B_grup_Kapat_Click(sender As Object, e As EventArgs) Handles B_grup_Kapat.Click
        ' The group panel works on the selected lines, so its close button returns focus to the
        ' lines grid.
        S_GRP_GUN.Visible = False
        XGrid1.Focus()
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        GroupBox6.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        GroupBox9.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        ' The file-reading panel closes without moving the focus.
        GRP_DOku.Visible = False
    End Sub

    ''' <summary>"Fatura Cari": the invoice's own name, address and tax numbers (GroupBox5).</summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        ' BringToFront puts the panel above the controls it overlaps before it is shown.
        GroupBox5.BringToFront()
        GroupBox5.Visible = True
        TextBox15.Focus()
    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        ' Empties the invoice party's name, both address lines, tax number and tax office, so the
        ' supplier card's own details apply.
        TextBox15.Text = "" : TextBox10.Text = "" : TextBox17.Text = "" : TextBox18.Text = "" : TextBox21.Text = ""
    End Sub

    ''' <summary>"Faturadan Al": the invoice's supplier card gives the name, address and tax numbers.</summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        ' If the supplier id matches no card, Fatura_Cari_Doldur returns and the boxes keep their
        ' contents.
        Fatura_Cari_Doldur(Val(TextBox19.Tag))
    End Sub

    ''' <summary>"...": another customer card gives them.</summary>
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim CAR As New CARI_Y
        CAR.ShowDialog()
        ' An empty KOD means the picker closed without a choice. The dialog is disposed only after
        ' its ID has been read.
        If CAR.KOD <> "" Then Fatura_Cari_Doldur(CAR.ID)
        CAR.Dispose()
        TextBox15.Focus()
    End Sub

    Private Sub Fatura_Cari_Doldur(ByVal ID As Long)
        ' Reads the name, the two invoice address lines, the tax number and the tax office from
        ' the company-level cari table.
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi, a_fadres1, a_fadres2, a_vn, a_vd FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", ID)
        ' With no row every box is left untouched. Otherwise each box is overwritten, empty values
        ' included.
        If DT.Rows.Count = 0 Then Exit Sub
        TextBox15.Text = NULA(DT, 0, "a_adi")
        TextBox10.Text = NULA(DT, 0, "a_fadres1")
        TextBox17.Text = NULA(DT, 0, "a_fadres2")
        TextBox18.Text = NULA(DT, 0, "a_vn")
        TextBox21.Text = NULA(DT, 0, "a_vd")
    End Sub

    ''' <summary>The price list of the invoice (L_FLISTE; its Tag is the id the price lookups read).</summary>
    Private Sub B_FLST_Click(sender As Object, e As EventArgs) Handles B_FLST.Click
        Dim YAR As New A_YARDIM
        ' Loaded with "FLISTE_Y" the picker lists price lists. Name and id are taken only when a
        ' KOD came back.
        YAR.YUKLE("FLISTE_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then
            L_FLISTE.Text = YAR.ADI
            L_FLISTE.Tag = YAR.ID
        End If
        YAR.Dispose()
        TextBox9.Focus()
    End Sub

    ''' <summary>"Seri Lot Girişi": the lots of the focused line (STOK_LOT_GIR), as the purchase waybill enters them.</summary>
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        ' Lots need a saved invoice, one not approved, and a focused line that holds a stock (sid
        ' not 0).
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If XGrid1.RowCount < 1 Then Exit Sub
        Dim S As Integer = XGrid1.X_Secili_Satir
        If XGrid1.X_NULN(S, "sid") = 0 Then Exit Sub
        Dim F As New STOK_LOT_GIR(Nothing)
        F.StartPosition = FormStartPosition.CenterScreen
        F.L_Depo.Text = Label21.Text
        ' TextBox12.Tag holds the header warehouse's id, while L_Depo only shows Label21's text.
        F.LOT_Depo = Val(TextBox12.Tag)
        F.LOT_Fis_Tur = Val(FTUR.Tag)
        F.LOT_Fis_Id = Val(K_ID.Text)
        ' The line is identified by invoice type, invoice id and its sira, the key that
        ' Kalem_Sil's delete uses on stkgdet. smik is passed as the quantity.
        F.LOT_Fis_Sira = XGrid1.X_NULN(S, "sira")
        F.LOT_Stok_Id = XGrid1.X_NULN(S, "sid")
        F.LOT_Stok_Kodu = XGrid1.X_NULA(S, "skod")
        F.LOT_Stok_Adi = XGrid1.X_NULA(S, "sadi")
        F.LOT_Stok_Miktar = XGrid1.X_NULD(S, "smik")
        F.ShowDialog()
        XGrid1.Focus()
    End Sub

    '---------------------------------------------------------------- header boxes

    Private Sub TextBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox12.KeyPress
        ' Enter walks the header: supplier code, then warehouse box, then TextBox9.
        If e.KeyChar = Chr(13) Then TextBox9.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox12.Focus()
    End Sub

    ''' <summary>A code typed over clears the name shown for the former supplier until it is looked up again.</summary>
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged
        ' Only typing clears the name, because the box must be focused. Code that sets
        ' TextBox19.Text while another control has focus keeps it.
        If TextBox19.Focused Then Label27.Text = ""
    End Sub

    ''' <summary>The due date (a_vadetarihi): a date box, F5 gives today.</summary>
    Private Sub TextBox16_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox16.KeyPress
        ' KeyPress_DATE filters the typed characters first; Enter then moves on to the group
        ' combo.
        KeyPress_DATE(TextBox16, e)
        If e.KeyChar = Chr(13) Then e.Handled = True : ComboBox6.Focus()
    End Sub

    Private Sub TextBox16_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox16.KeyDown
        KeyDown_DATE(TextBox16, e)
    End Sub

    Private Sub TextBox16_LostFocus(sender As Object, e As EventArgs) Handles TextBox16.LostFocus
        ' On leaving, tarih_mi's result replaces the text.
        TextBox16.Text = tarih_mi(TextBox16)
    End Sub

    ''' <summary>The invoice group: ComboBox8 keeps the id of the name chosen here, at the same index (faturatur_doldur).</summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' The index is copied only when it lies within ComboBox8's items, so lists that differ in
        ' length never throw.
        If ComboBox6.SelectedIndex >= 0 AndAlso ComboBox6.SelectedIndex < ComboBox8.Items.Count Then ComboBox8.SelectedIndex = ComboBox6.SelectedIndex
    End Sub

    Private Sub ComboBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox6.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox9.Focus()
    End Sub

    '---------------------------------------------------------------- VAT withholding and deductions

    Private Sub KDVT_OR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KDVT_OR.KeyPress
        ' Enter jumps to the panel's close button. Any other character that filtre_s rejects is
        ' dropped.
        If e.KeyChar = Chr(13) Then e.Handled = True : B_KDVT1.Focus()
        If filtre_s(KDVT_OR, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub KDVT_YUV_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KDVT_YUV.KeyPress
        If filtre_s(KDVT_YUV, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub KDVT_LostFocus(sender As Object, e As EventArgs) Handles KDVT_OR.LostFocus, KDVT_YUV.LostFocus
        ' Leaving either withholding box recomputes the invoice totals with the new rate or
        ' amount.
        T_TOPLAM_HESAPLA()
    End Sub

    ''' <summary>"KDV Tevkifatı Uygula": the withholding panel, read-only on an approved invoice.</summary>
    Private Sub MenuItem15_Click(sender As Object, e As EventArgs) Handles MenuItem15.Click
        ' Places the panel in Panel7's bottom-right corner, 10 pixels from the right and 20 from
        ' the bottom. Example: Panel7 at 800 by 400 and GBKDVT at 300 by 150 give the point (490,
        ' 230).
        GBKDVT.Location = New Point(Panel7.Width - GBKDVT.Width - 10, Panel7.Height - GBKDVT.Height - 20)
        GBKDVT.Visible = True
        GBKDVT.BringToFront()
        ' A disabled Button7 marks a finalized invoice, so both boxes become read-only but still
        ' show the values.
        KDVT_OR.ReadOnly = Not Button7.Enabled
        KDVT_YUV.ReadOnly = Not Button7.Enabled
        KDVT_OR.Focus()
    End Sub

    ''' <summary>
    ''' "Kesinti Listesi": the producer receipt's deductions (type 22, GroupBox4) or the expense
    ''' note's (type 88, GroupBox8), which belge_kaydet writes.
    ''' </summary>
    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles MenuItem6.Click
        ' G is picked before the type check. For any type other than 22 and 88 the warning ends
        ' the handler before G is used.
        Dim G As GroupBox = If(Val(FTUR.Tag) = 88, GroupBox8, GroupBox4)
        If Val(FTUR.Tag) <> 22 AndAlso Val(FTUR.Tag) <> 88 Then
            SORU("Uyarı", "Kesinti Listesi Müstahsil Makbuzu ve Gider Pusulasında kullanılır.", "T")
            Exit Sub
        End If
        ' The amounts are recomputed from the current net before the panel shows, so they never
        ' show stale values.
        Kesinti_Hesapla()
        G.BringToFront()
        G.Visible = True
    End Sub

    ''' <summary>
    ''' Each deduction is its rate of the invoice's net amount (Label33); KES_TOPLAM and
    ''' GM_KES_TOPLAM are their sums. A typed amount (KES_T_n) is kept and only summed.
    ''' </summary>
    Private Sub Kesinti_Hesapla(Optional ByVal ORANDAN As Boolean = True)
        ' Every deduction is a percentage of the net read from Label33. Example: a net of 1500 and
        ' KES_O_1 of 2 give KES_T_1 = kurus(1500 * 2 / 100, 2), that is 30.
        Dim MATRAH As Double = Val(V_SIL(Label33.Text))
        ' ORANDAN False skips the rate step, so amounts typed into KES_T_1 to KES_T_3 survive and
        ' are only added up.
        If ORANDAN Then
            For Each K As eyaz.TNsayi() In {New eyaz.TNsayi() {KES_O_1, KES_T_1}, New eyaz.TNsayi() {KES_O_2, KES_T_2}, New eyaz.TNsayi() {KES_O_3, KES_T_3}}
                K(1).TextBox1.Text = Format(kurus(MATRAH * Val(V_SIL(K(0).TextBox1.Text)) / 100, 2), "##,##0.#0")
            Next
        End If
        KES_TOPLAM.Text = Format(Val(V_SIL(KES_T_1.TextBox1.Text)) + Val(V_SIL(KES_T_2.TextBox1.Text)) + Val(V_SIL(KES_T_3.TextBox1.Text)), "##,##0.#0")
        ' The two expense-note deductions are recomputed from their rates whatever ORANDAN is.
        ' Only the KES_T boxes can keep typed amounts.
        GM_KES1_TUTAR.Text = Format(kurus(MATRAH * Val(V_SIL(GM_KES1_ORAN.Text)) / 100, 2), "##,##0.#0")
        GM_KES2_TUTAR.Text = Format(kurus(MATRAH * Val(V_SIL(GM_KES2_ORAN.Text)) / 100, 2), "##,##0.#0")
        GM_KES_TOPLAM.Text = Format(Val(V_SIL(GM_KES1_TUTAR.Text)) + Val(V_SIL(GM_KES2_TUTAR.Text)), "##,##0.#0")
    End Sub

    Private Sub KES_O_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles KES_O_1.xEYAZ_LostFocus, KES_O_2.xEYAZ_LostFocus, KES_O_3.xEYAZ_LostFocus
        ' A changed rate rebuilds all three amounts from their rates.
        Kesinti_Hesapla()
    End Sub

    Private Sub KES_T_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles KES_T_1.xEYAZ_LostFocus, KES_T_2.xEYAZ_LostFocus, KES_T_3.xEYAZ_LostFocus
        ' A typed amount is kept as typed and only the totals follow.
        Kesinti_Hesapla(False)
    End Sub

    Private Sub GM_KES_ORAN_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GM_KES1_ORAN.KeyPress, GM_KES2_ORAN.KeyPress
        ' Enter moves to the next tab stop, forward and wrapping, instead of typing. Other
        ' characters go through filtre_s.
        If e.KeyChar = Chr(13) Then e.Handled = True : SelectNextControl(CType(sender, Control), True, True, True, True) : Exit Sub
        If filtre_s(sender, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub GM_KES1_ORAN_LostFocus(sender As Object, e As EventArgs) Handles GM_KES1_ORAN.LostFocus
        ' Passing False still refreshes both expense-note amounts, because those always follow
        ' their rates.
        Kesinti_Hesapla(False)
    End Sub

    Private Sub GM_KES2_ORAN_TextChanged(sender As Object, e As EventArgs) Handles GM_KES2_ORAN.TextChanged
        ' Recomputes on every keystroke, but only while the user is typing in the box, not when
        ' code sets it.
        If GM_KES2_ORAN.Focused Then Kesinti_Hesapla(False)
    End Sub

    '---------------------------------------------------------------- orders and offers

    ''' <summary>The order list (SIP_BUL) and the offer list (TEKLIF_BUL) follow their filters.</summary>
    Private Sub ComboBox15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox15.SelectedIndexChanged
        ' Changing the order filter lists the orders again.
        SIP_BUL()
    End Sub

    Private Sub TextBox31_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox31.KeyDown
        ' Enter in the search box lists the orders again and is consumed.
        If e.KeyCode = Keys.Enter Then e.Handled = True : SIP_BUL()
    End Sub

    Private Sub Teklif_Filtre_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox24.SelectedIndexChanged
        ' Both offer filters rerun TEKLIF_BUL as soon as either changes.
        TEKLIF_BUL()
    End Sub

    ''' <summary>"Aktar": the selected open order lines of this supplier become lines of the invoice, and the orders close by what was taken (sipbag).</summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        ' An approved invoice takes no order lines.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then SORU("Uyarı", "Onaylanmış Bir Belgeye Sipariş Aktarılamaz.", "T") : Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            ' An unsaved invoice is saved first through EVRAK_EKLE, so K_ID.Text holds an id for
            ' the sipbag links. A failed save stops the transfer.
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        For i As Integer = 0 To XGrid2.Rows.Count - 1
            ' Only selected order rows of the same supplier code with a remaining quantity (kalan)
            ' above 0 are taken.
            If XGrid2.Rows(i).Selected AndAlso XGrid2.X_NULA(i, "ckod") = TextBox19.Text AndAlso XGrid2.X_NULD(i, "kalan") > 0 Then
                ' A new row is added unless the last row is still empty (sid 0), so an empty entry
                ' row is reused rather than left behind.
                If XGrid1.Rows.Count = 0 OrElse XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") <> 0 Then XGrid1.GridView1.AddNewRow()
                Dim S As Integer = XGrid1.Rows.Count - 1
                ' a_sbrmcrp is the order line's unit factor, with 0 treated as 1 so the division
                ' cannot fail. Example: kalan 24 with factor 12 and a base price of 2 gives
                ' sbrmmik 2 and sbrmfiy 24.
                Dim CARP As Double = If(XGrid2.X_NULD(i, "a_sbrmcrp") = 0, 1, XGrid2.X_NULD(i, "a_sbrmcrp"))
                ' Each value typed into the line is saved by the grid's own change handler (Kalem_Yaz).
                XGrid1.GridView1.SetRowCellValue(S, "skod", XGrid2.X_NULA(i, "skod"))
                ' Writing skod must resolve the stock. If sid stays 0 the code was not found, and
                ' this order row is skipped.
                If XGrid1.X_NULN(S, "sid") = 0 Then Continue For
                XGrid1.GridView1.SetRowCellValue(S, "skdvo", XGrid2.X_NULD(i, "a_kdv"))
                XGrid1.GridView1.SetRowCellValue(S, "sisko", XGrid2.X_NULD(i, "a_isk"))
                XGrid1.GridView1.SetRowCellValue(S, "sbrmfiy", XGrid2.X_NULD(i, "a_brmfiy") * CARP)
                XGrid1.GridView1.SetRowCellValue(S, "sbrmmik", XGrid2.X_NULD(i, "kalan") / CARP)
                ' The link ties the order line's type, id and sira to this invoice's type, id and
                ' new line sira, for the kalan quantity in base units.
                genel.Siparis_Satiri_Bagla(XGrid2.X_NULN(i, "a_tur"), XGrid2.X_NULN(i, "a_id"), XGrid2.X_NULN(i, "a_sira"), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(S, "sira"), XGrid2.X_NULD(i, "kalan"))
                SW = True
                ' SW is raised only around this write. a_sipdur 1 is what the grid handlers test
                ' to lock the line's code and unit and to colour it.
                XGrid1.GridView1.SetRowCellValue(S, "a_sipdur", "1")
                SW = False
            End If
        Next
        ' The order list is rebuilt so lines now fully taken drop out.
        SIP_BUL()
        XGrid1.Focus()
    End Sub

    ''' <summary>"Fatura Kapat": the payments that close this invoice (FATURA_KAPAT), as the order's Tahsilat İşlemleri.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Payments need a saved invoice; otherwise focus goes to the number box.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge kapatılamaz.", "T") : TextBox7.Focus() : Exit Sub
        Dim F As New FATURA_KAPAT
        F.Fatura_Turu = Val(FTUR.Tag)
        F.Fatura_ID = Val(K_ID.Text)
        F.Fatura_CariId = Val(TextBox19.Tag)
        F.Fatura_SubeId = Val(CB_IS_SUBE.SelectedValue)
        F.Fatura_Tarihi = TextBox5.Text
        ' The total comes from Label5's formatted text, read through V_SIL and Val, along with the
        ' invoice's type, id, supplier, branch and date.
        F.Fatura_Tutari = Val(V_SIL(Label5.Text))
        ' Yukle runs after every property is set, before the modal dialog opens.
        F.Yukle()
        F.ShowDialog()
        TextBox9.Focus()
    End Sub

    '---------------------------------------------------------------- the lines' menu

    Private Sub Yay_Click(sender As Object, e As EventArgs) Handles Miktar_Yay.Click, BrmFiyat_Yay.Click, Kdv_Yay.Click, Iskonto_Yay.Click, Aciklama_Yay.Click
        ' The menu item's Tag picks the column: 1 quantity, 2 unit price, 3 VAT rate, 4 discount,
        ' 5 description. The value copied is the focused line's current cell.
        Dim KOLON As String = {"", "sbrmmik", "sbrmfiy", "skdvo", "sisko", "sack"}(CInt(Val(CType(sender, MenuItem).Tag)))
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.GridView1.GetRowCellValue(XGrid1.X_Secili_Satir, KOLON), KOLON)
    End Sub

    ''' <summary>"Değeri Yay": the value of the focused line goes to the same column of it and every line below.</summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal Kolon As String)
        ' An approved invoice cannot be changed.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then MKUTU("Onaylanmış Belge Değiştirilemez. ", "T", "Uyarı") : Exit Sub
        For i As Integer = Satir To XGrid1.Rows.Count - 1
            ' Only lines holding a stock take the value. Example: with focus on the third of six
            ' lines, lines three to six change and the first two stay.
            If XGrid1.X_NULN(i, "sid") <> 0 Then XGrid1.GridView1.SetRowCellValue(i, Kolon, Deger)
        Next
        ' Focus is put back on the source line and column after the loop.
        XGrid1.GridView1.FocusedRowHandle = Satir
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Kolon)
    End Sub

    Private Sub MenuItem9_Click(sender As Object, e As EventArgs) Handles MenuItem9.Click
        ' Selects every line, for the menu items that work on the selection.
        XGrid1.GridView1.SelectAll()
    End Sub

    Private Sub MenuItem10_Click(sender As Object, e As EventArgs) Handles MenuItem10.Click
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            ' Unselects each line in turn, leaving the focus where it is.
            XGrid1.GridView1.UnselectRow(i)
        Next
    End Sub

    ''' <summary>"Seçilenleri Sil": the selected lines leave the invoice (stkgdet), then the lines are read again.</summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Kalem_Sil()
    End Sub

    Private Sub Kalem_Sil()
        ' A finalized invoice refuses the delete; so do an empty selection and a "no" answer.
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        If XGrid1.GridView1.SelectedRowsCount = 0 Then Exit Sub
        If SORU("Dikkat", "Seçilen satırlar silinsin mi?", "HE") = XL_Hayir Then Exit Sub
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            ' Only lines already saved (sira not 0) are deleted from stkgdet. Unsaved selected
            ' rows simply vanish when the table is reloaded.
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sira") <> 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA",
                    "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", XGrid1.X_NULN(i, "sira"))
            End If
        Next
        ' The local table is emptied and reloaded by stok_fisi, the totals are recomputed and the
        ' header is saved through belge_kaydet(0). This order keeps the header totals in step with
        ' the remaining lines.
        tablo.Rows.Clear()
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
        belge_kaydet(0)
    End Sub

    ''' <summary>"Detay Bilgi": the invoice's detail information (FATURA_DETBIL), an incoming document.</summary>
    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Dim F As New FATURA_DETBIL
        ' FATURA_DETBIL receives the invoice id, type and date before it opens modally.
        F.K_ID.Text = K_ID.Text
        F.FTUR.Text = FTUR.Text
        F.FTUR.Tag = FTUR.Tag
        F.K_TAR.Text = TextBox5.Text
        F.K_GC.Text = "G"
        F.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        ' The same waybill, order and notes helpers are also reached from H_Combo.
        irsaliye_Baglantisi()
    End Sub

    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        siparis_goster()
    End Sub

    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        ek_notlar()
    End Sub

    ''' <summary>"Stok Hareketleri": the movements of the focused line's stock (F_STOKHRK).</summary>
    Private Sub MenuItem8_Click(sender As Object, e As EventArgs) Handles MenuItem8.Click
        ' F_STOKHRK is one shared form that is filled and then made visible. Satir_Sutun_Degisti
        ' calls this handler again whenever the focused line changes while the form is visible.
        F_STOKHRK.Stok_ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid")
        F_STOKHRK.Lbl_Stok.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = Val(TextBox19.Tag)
        F_STOKHRK.FTUR = Val(FTUR.Tag)
        F_STOKHRK.Tarih = TextBox5.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()
    End Sub

    ''' <summary>"Sorulan Ürünler": the asked-for records of the focused line's stock (F_STOKSORULAN).</summary>
    Private Sub SU_Click(sender As Object, e As EventArgs) Handles SU.Click
        ' Filled like the movements form, but it is not refreshed when the focused line changes.
        F_STOKSORULAN.Stok_ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "sid")
        F_STOKSORULAN.Stok_Kodu = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "skod")
        F_STOKSORULAN.Lbl_Stok.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        F_STOKSORULAN.Cari_ID = Val(TextBox19.Tag)
        F_STOKSORULAN.FTUR = Val(FTUR.Tag)
        F_STOKSORULAN.Tarih = TextBox5.Text
        F_STOKSORULAN.Visible = True
        F_STOKSORULAN.HareketBulGetir()
    End Sub

    ''' <summary>"İade Miktarını Göster": the returnable quantity panel (IADE_BUL fills it while it is shown).</summary>
    Private Sub MenuItem17_Click(sender As Object, e As EventArgs) Handles MenuItem17.Click
        GroupBox6.BringToFront()
        GroupBox6.Visible = True
        ' GroupBox6 is made visible before IADE_BUL runs. Satir_Sutun_Degisti refills it on each
        ' line change while it stays visible.
        IADE_BUL()
    End Sub

    Private Sub MenuItem42_Click(sender As Object, e As EventArgs) Handles MenuItem42.Click
        ' The check needs the invoice's saved lines, so an unsaved one is refused. MODUL "GIRIS"
        ' is passed with the type and id.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgede Stok Yeterliliği Sorgulanamaz.", "T") : Exit Sub
        Dim F As New Stok_Yeterlilik
        F.MODUL = "GIRIS"
        F.XTUR = Val(FTUR.Tag)
        F.XID = Val(K_ID.Text)
        F.ShowDialog()
    End Sub

    ''' <summary>"Araya Satır Ekle": a blank line at the focused line's place (genel.Araya_Satir_Ekle).</summary>
    Private Sub MenuItem48_Click(sender As Object, e As EventArgs) Handles MenuItem48.Click
        ' The insert needs more than one line, a saved invoice and an editable state.
        If XGrid1.Rows.Count <= 1 OrElse KKON.Text = X_YENI_KAYIT OrElse Button7.Enabled = False Then Exit Sub
        Dim SEC As Integer = XGrid1.X_Secili_Satir
        ' The blank line is inserted into stkgdet at the focused line's sirano. The lines are then
        ' reloaded and focus is put back on the same index. The Try ignores an index that no
        ' longer fits.
        Araya_Satir_Ekle(KUL.tper & "stkgdet", XGrid1.X_NULN(SEC, "sirano"), Val(FTUR.Tag), Val(K_ID.Text))
        tablo.Rows.Clear()
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        Try
            XGrid1.X_Secili_Satir = SEC
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>"Ajandaya Kaydet": a reminder of the invoice to pay, on its due date.</summary>
    Private Sub MenuItem27_Click(sender As Object, e As EventArgs) Handles MenuItem27.Click
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge Ajandaya Aktarılamaz.", "T") : TextBox7.Focus() : Exit Sub
        ' The reminder text lists the supplier name, the due date, the document number, the
        ' description and the total, one per line.
        Dim TXX As String = "Ödenecek Fatura" & vbCrLf
        TXX &= "Cari Hesap : " & Label27.Text & vbCrLf
        TXX &= "Tarih      : " & TextBox16.Text & vbCrLf
        TXX &= "Belge No   : " & TextBox8.Text & vbCrLf
        TXX &= "Açıklama   : " & TextBox9.Text & vbCrLf
        TXX &= "Tutar      : " & Label5.Text & vbCrLf
        ' The reminder is dated on the due date TextBox16, with kind 1. The same text is then
        ' shown as confirmation.
        Ajanda_Kayit(TextBox16.Text, 1, TXX, CInt(Val(FTUR.Tag)), CInt(Val(K_ID.Text)))
        SORU("Bilgi", TXX, "T")
    End Sub

    ''' <summary>"Seçilenlerin Gruplarını Güncelle": the group 5 and 6 lists; B_grup5 / B_grup6 write them to the selected lines' stock cards.</summary>
    Private Sub MenuItem39_Click(sender As Object, e As EventArgs) Handles MenuItem39.Click
        ' C_grup5 and C_grup6 each get an empty first entry, then the names from stokgrup5 or
        ' stokgrup6 in order. The empty entry is selected, so pressing a button without choosing
        ' writes an empty group.
        For Each G As KeyValuePair(Of ComboBox, String) In {New KeyValuePair(Of ComboBox, String)(C_grup5, "stokgrup5"), New KeyValuePair(Of ComboBox, String)(C_grup6, "stokgrup6")}
            Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM " & KUL.tfrm & G.Value & " ORDER BY a_adi")
            G.Key.Items.Clear()
            G.Key.Items.Add("")
            For i As Integer = 0 To DT.Rows.Count - 1
                G.Key.Items.Add(NULA(DT, i, "a_adi"))
            Next
            G.Key.SelectedIndex = 0
        Next
        S_GRP_GUN.Visible = True
        S_GRP_GUN.BringToFront()
    End Sub

    Private Sub B_grup5_Click(sender As Object, e As EventArgs) Handles B_grup5.Click
        Grup_Guncelle("a_grup5", C_grup5)
    End Sub

    Private Sub B_grup6_Click(sender As Object, e As EventArgs) Handles B_grup6.Click
        Grup_Guncelle("a_grup6", C_grup6)
    End Sub

    Private Sub Grup_Guncelle(ByVal Alan As String, ByVal CB As ComboBox)
        For i As Integer = 0 To XGrid1.RowCount - 1
            ' Only selected lines that hold a stock update their card.
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sid") <> 0 Then
                ' Alan goes into the SQL text rather than a parameter; the callers here pass
                ' "a_grup5" or "a_grup6". The group name itself is a parameter.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & Alan & " = @GRUP WHERE a_id = @ID", "@GRUP", CB.Text, "@ID", XGrid1.X_NULN(i, "sid"))
            End If
        Next
        SORU("Bilgi", If(Alan = "a_grup5", "Grup 5", "Grup 6") & " Güncellemesi tamamlandı", "T")
        CB.Focus()
    End Sub

    ''' <summary>"Seçilenlere Personel Ata": the staff chosen in ComboBox4 (name, then its id from character 201) goes on the selected lines.</summary>
    Private Sub MenuItem47_Click(sender As Object, e As EventArgs) Handles MenuItem47.Click
        ' A finalized invoice refuses the change.
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        ' ComboBox4's text is laid out with the name in characters 1 to 200 and the id from
        ' character 201 on. Example: a name padded to 200 characters followed by "  17" gives PER
        ' 17. A text shorter than 201 characters gives PER 0.
        Dim PER As Long = CLng(Val(Trim(Mid(ComboBox4.Text, 201))))
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sira") <> 0 Then
                SW = True
                ' SW is raised while the grid cells change. The database row is then updated
                ' directly, for saved lines (sira not 0) only.
                XGrid1.GridView1.SetRowCellValue(i, "per_id", PER)
                XGrid1.GridView1.SetRowCellValue(i, "per_ad", Trim(Mid(ComboBox4.Text, 1, 200)))
                SW = False
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkgdet SET a_perid = @PER WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA",
                    "@PER", PER, "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", XGrid1.X_NULN(i, "sira"))
            End If
        Next
    End Sub

    ''' <summary>"Stok Kart Fiyatlarını Güncelle": the selected lines' unit price becomes their stock card's purchase price.</summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        If XGrid1.GridView1.SelectedRowsCount = 0 Then SORU("Uyarı", "Güncellenecek satırlar seçilmemiş.", "T") : Exit Sub
        If SORU("Dikkat", "Seçilen satırların fiyatları stok kartlarının alış fiyatı olacaktır. Devam edilsin mi?", "HE") = XL_Hayir Then Exit Sub
        Dim SAYI As Integer = 0
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sid") <> 0 Then
                ' sfiyat, the price per base unit, is written to a_afiyat, not the unit price
                ' sbrmfiy. Rows without a stock are passed over and not counted.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_afiyat = @FIY WHERE a_id = @ID", "@FIY", XGrid1.X_NULD(i, "sfiyat"), "@ID", XGrid1.X_NULN(i, "sid"))
                SAYI += 1
            End If
        Next
        SORU("Bilgi", SAYI & " stok kartının alış fiyatı güncellendi.", "T")
    End Sub

    ''' <summary>"Seçilenleri Duyuru Listesine Ekle": the selected lines' stocks go on the user's campaign list (tbl_fatklm, a_gc X) with their price and discount.</summary>
    Private Sub MenuItem11_Click(sender As Object, e As EventArgs) Handles MenuItem11.Click
        ' Numbering goes on from the user's highest a_sira on list X. Each row is written with
        ' a_tur and a_id 0, the line's sfiyat as price and its discount.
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

    ''' <summary>"Fiş İçerisinde Arama": the next line after the focused one whose code or name holds the text typed.</summary>
    Private Sub MenuItem16_Click(sender As Object, e As EventArgs) Handles MenuItem16.Click
        Dim ARA As String = Trim(InputBox("Aranacak Stok Kodu / Adı", "Fiş İçerisinde Arama", ""))
        If ARA = "" OrElse XGrid1.Rows.Count = 0 Then Exit Sub
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            ' The search starts on the line after the focused one and wraps around, so repeated
            ' use steps through the matches. Example: with 5 lines and focus on index 3, the order
            ' checked is 4, 0, 1, 2, 3.
            Dim S As Integer = (XGrid1.X_Secili_Satir + 1 + i) Mod XGrid1.Rows.Count
            ' Matches case-insensitively anywhere in the code and name joined by a space.
            If InStr(XGrid1.X_NULA(S, "skod") & " " & XGrid1.X_NULA(S, "sadi"), ARA, CompareMethod.Text) > 0 Then
                XGrid1.GridView1.FocusedRowHandle = S
                XGrid1.Focus()
                Exit Sub
            End If
        Next
        SORU("Uyarı", "Aranan stok fişte bulunamadı.", "T")
    End Sub

    ''' <summary>"Web de Yayınla": the selected lines' stock cards are published (a_webyay), as MenuItem25 takes them off.</summary>
    Private Sub MenuItem24_Click(sender As Object, e As EventArgs) Handles MenuItem24.Click
        For i As Integer = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(i).Selected Then
                ' Each selected row's stock id gets a_webyay 1, with the current user in a_muser.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_webyay = 1, a_muser = @U WHERE a_id = @ID",
                    "@U", CLng(Val(KUL.KOD)), "@ID", XGrid1.X_NULN(i, "sid"))
            End If
        Next
        MKUTU("İşlem Tamamlandı", "T", "Bilgi")
    End Sub

    '---------------------------------------------------------------- accounting

    ''' <summary>"Faturayı Muhasebeleştir": posts the approved invoice to a voucher (MUH_ENTEGRE), once.</summary>
    Private Sub MenuItem49_Click(sender As Object, e As EventArgs) Handles MenuItem49.Click
        ' Only a finalized invoice (Button7 disabled) can be posted. If a voucher already exists,
        ' meaning Muhasebe_Fisi returned two ids, the handler stops before posting again.
        If Button7.Enabled = True Then SORU("Uyarı", "Kesinleşmemiş belge Entegre Edilemez.", "T") : Exit Sub
        If Muhasebe_Fisi().Length = 2 Then MKUTU("Evrak Zaten Muhasebeleştirilmiştir..", "T", "Uyarı") : Exit Sub
        Dim MU As New MUH_ENTEGRE
        MU.GELEN_YER = "FAT_AL"
        MU.GELEN_IDD = Val(K_ID.Text)
        MU.GELEN_TUR = Val(FTUR.Tag)
        MU.GELEN_TAR = TextBox5.Text
        MU.MdiParent = F_ANA
        MU.Show()
        ' MUH_ENTEGRE is shown first and then its SimpleButton1 and B_KAYIT are clicked in that
        ' order.
        MU.SimpleButton1.PerformClick()
        MU.B_KAYIT.PerformClick()
        ' The voucher is looked up again, and success is reported only if it now exists.
        If Muhasebe_Fisi().Length = 2 Then MKUTU("Muhasebe Entegrasyonu tamamlandı.", "T", "Bilgi")
    End Sub

    ''' <summary>The voucher type and id the invoice was posted to (stkhmas mf_tur, mf_id), or none.</summary>
    Private Function Muhasebe_Fisi() As Long()
        ' The voucher ids are read from stkhmas by the invoice's type and id.
        Dim TAB As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT mf_tur, mf_id FROM " & KUL.tper & "stkhmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))
        ' If either id is 0 the result is empty, so callers test Length rather than Nothing.
        If NULN(TAB, 0, "mf_tur") = 0 OrElse NULN(TAB, 0, "mf_id") = 0 Then Return New Long() {}
        Return New Long() {NULN(TAB, 0, "mf_tur"), NULN(TAB, 0, "mf_id")}
    End Function

    ''' <summary>"Muhasebe Fişi": the voucher of the posted invoice (MUHFIS).</summary>
    Private Function Muhasebe_Fisi_Ac() As MUHFIS
        Dim MF As Long() = Muhasebe_Fisi()
        ' With no voucher the user is warned and Nothing is returned.
        If MF.Length = 0 Then MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı") : Return Nothing
        Dim MHF As New MUHFIS
        MHF.MdiParent = F_ANA
        MHF.Show()
        ' MuhFis_Hizli_Bul takes the id first and the type second, hence MF(1) then MF(0).
        MHF.MuhFis_Hizli_Bul(MF(1), CInt(MF(0)))
        Return MHF
    End Function

    Private Sub MenuItem19_Click(sender As Object, e As EventArgs) Handles MenuItem19.Click
        Muhasebe_Fisi_Ac()
    End Sub

    ''' <summary>"Muhasebe Fişi Yazdır": the voucher, printed by its graphic print button.</summary>
    Private Sub MenuItem50_Click(sender As Object, e As EventArgs) Handles MenuItem50.Click
        Dim MHF As MUHFIS = Muhasebe_Fisi_Ac()
        ' Nothing means the warning has already been shown; otherwise the opened voucher's
        ' Button21 prints it.
        If MHF IsNot Nothing Then MHF.Button21.PerformClick()
    End Sub

    '---------------------------------------------------------------- barcodes

    ''' <summary>"... Grafik Bas": labels for the selected lines, the count typed (MenuItem45) or each line's quantity (MenuItem46).</summary>
    Private Sub Grafik_Barkod_Click(sender As Object, e As EventArgs) Handles MenuItem45.Click, MenuItem46.Click
        Dim ADET As Double = 0
        ' MenuItem45 asks for one count for every label. A count of 0 or less, including an empty
        ' or cancelled box, ends the handler.
        If sender Is MenuItem45 Then
            ADET = Val(Trim(InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1")))
            If ADET <= 0 Then Exit Sub
        End If
        Dim Br_Bas As New Barkod_Bas
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(i).Selected AndAlso XGrid1.X_NULN(i, "sid") <> 0 Then
                ' MenuItem46 leaves ADET at 0, so each line's sbrmmik is used. Only selected lines
                ' with a stock are added, each with its sira and warehouse.
                Br_Bas.Ekle(XGrid1.X_NULN(i, "sid"), If(ADET > 0, ADET, XGrid1.X_NULD(i, "sbrmmik")), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(i, "sira"), XGrid1.X_NULN(i, "a_ambar_id"))
            End If
        Next
        ' Yazdir runs once, after every line has been added.
        Br_Bas.Yazdir()
    End Sub

    '---------------------------------------------------------------- quick actions

    ''' <summary>The quick actions of H_Combo (each entry's number first), as the sales invoice has them.</summary>
    Public Sub H_Combo_Doldur()
        H_Combo.Items.Clear()
        For Each S As String In New String() {"01 Detay Bilgileri", "02 Stok Hareketi", "03 Sipariş Göster Aktar", "13 Teklif Göster", "04 İrsaliye Bağla",
                "05 Seçilen Satırları Sil", "07 Ek Notlar", "08 Tablo", "09 Kolon Ayarlarını Sıfırla", "10 Barkod Basımı", "15 Stok Yeterlilik Durumu", "16 Dosyadan Oku", "17 KDV Oran Matrah Bilgisi"}
            ' The first three characters, number and space, stay untranslated and the rest goes
            ' through Sozlukde_Bul, so H_Islem can read the number with Val in any language.
            ' Example: "05 Seçilen Satırları Sil" keeps "05 " and Val gives 5.
            H_Combo.Items.Add(Mid(S, 1, 3) & Sozlukde_Bul(Mid(S, 4), L_LISAN))
        Next
    End Sub

    Private Sub H_Islem_Click(sender As Object, e As EventArgs) Handles H_Islem.Click
        ' Val reads the leading number of the chosen entry. An empty text or a number with no Case
        ' does nothing.
        Select Case CInt(Val(H_Combo.Text))
            Case 1 : MenuItem3_Click(sender, e)
            Case 2 : MenuItem8_Click(sender, e)
            Case 3 : siparis_goster()
            Case 4 : irsaliye_Baglantisi()
            Case 5 : Kalem_Sil()
            Case 7 : ek_notlar()
            Case 8
                ' Case 8 saves the grid's column layout and Case 9 deletes it after a yes.
                XGrid1.X_Tasarim_Kaydet()
                SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
            Case 9
                If SORU("Uyarı", "Tablo Kolon Ayarları Silinsin mi", "EH") = XL_Evet Then XGrid1.X_Tasarim_Sil()
            ' The barcode menu opens at H_Islem's top-left corner.
            Case 10 : ContextMenu3.Show(CType(H_Islem, Control), New Point(0, 0))
            Case 13 : HIZ_TEKLIFLER()
            Case 15 : MenuItem42_Click(sender, e)
            Case 16
                ' The file-reading panel opens where H_Combo sits.
                GRP_DOku.Location = H_Combo.Location
                GRP_DOku.BringToFront()
                GRP_DOku.Visible = True
            Case 17
                Dim frm As New Kdv_Matrah_Goster
                ' The VAT base window receives the id, the type and "FAT_AL".
                frm.IDD = Val(K_ID.Text)
                frm.TUR = Val(FTUR.Tag)
                frm.Frm = "FAT_AL"
                frm.ShowDialog()
        End Select
    End Sub

    '---------------------------------------------------------------- the lines grid

    ''' <summary>Lines from an order or of an assortment's main stock keep their code and unit.</summary>
    Private Sub XGrid1_XGrid_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
        ' The row is the focused one, not e.RowHandle.
        Dim S As Integer = XGrid1.X_Secili_Satir
        If XGrid1.X_NULA(S, "a_reftip") = "A" OrElse Val(XGrid1.X_NULA(S, "a_sipdur")) = 1 Then
            ' HideEditor closes the cell editor and discards the pending edit. Lines with a_reftip
            ' "A" or a_sipdur 1 therefore keep their code and unit, while other cells stay
            ' editable.
            If e.Column.Name = "skod" OrElse e.Column.Name = "sabirim" Then XGrid1.GridView1.HideEditor()
        End If
    End Sub

    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Satir_Sutun_Degisti()
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Satir_Sutun_Degisti()
        ' Only when parameter 109 equals 1 does BAS_BILGI show the focused line's code and
        ' warehouse in Label45.
        If Val(Parametre(-1, "109")) = 1 Then BAS_BILGI(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "skod"), Label45, XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_ambar_id"))
    End Sub

    ''' <summary>
    ''' The open panels (orders, returnable quantity, movements) follow the focused line; on the
    ''' unit column the unit picker BIRIMLER opens over the cell with the stock's three units.
    ''' </summary>
    Private Sub Satir_Sutun_Degisti()
        ' The unit picker is hidden on every move. It shows again only on the unit column of an
        ' editable line that holds a stock.
        BIRIMLER.Visible = False
        ' The open panels are refreshed before the editable check, so they follow the line even on
        ' a finalized invoice.
        If GroupBox3.Visible Then SIP_BUL()
        If GroupBox6.Visible Then IADE_BUL()
        If F_STOKHRK.Visible Then MenuItem8_Click(Nothing, EventArgs.Empty)
        If Not Button7.Enabled OrElse XGrid1.Rows.Count = 0 Then Exit Sub
        If XGrid1.GridView1.FocusedColumn Is Nothing OrElse XGrid1.GridView1.FocusedColumn.Name <> "sabirim" Then Exit Sub
        Dim SATIR As Integer = XGrid1.X_Secili_Satir
        If XGrid1.X_NULN(SATIR, "sid") = 0 Then Exit Sub
        ' X_Koordinat gives the focused cell's rectangle. BIRIMLER goes over it, 1 pixel right and
        ' shifted by the grid's Y position.
        Dim s As Rectangle = XGrid1.X_Koordinat(XGrid1.GridView1.FocusedRowHandle, XGrid1.GridView1.FocusedColumn.AbsoluteIndex)
        Dim Tbl As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", XGrid1.X_NULN(SATIR, "sid"))
        BIRIMLER.Items.Clear()
        ' Each item holds Yasla's 30-character form of the unit name, then a space and its factor;
        ' the base unit's factor is 1. The selection handler reads the name from characters 1 to
        ' 30 and the factor from character 31 on.
        BIRIMLER.Items.Add(Yasla(NULA(Tbl, 0, "a_birim"), 30, "SOL") & " 1")
        BIRIMLER.Items.Add(Yasla(NULA(Tbl, 0, "a_1birim"), 30, "SOL") & " " & NULD(Tbl, 0, "a_1brmcar"))
        BIRIMLER.Items.Add(Yasla(NULA(Tbl, 0, "a_2birim"), 30, "SOL") & " " & NULD(Tbl, 0, "a_2brmcar"))
        BIRIMLER.Location = New Point(s.X + 1, s.Y + XGrid1.Location.Y)
        BIRIMLER.Size = New Size(s.Width, s.Height)
        ' CSW is raised while the line's current unit is written into BIRIMLER.Text, so
        ' BIRIMLER_SelectedIndexChanged returns early and does not reprice the line.
        CSW = True
        BIRIMLER.Text = Yasla(XGrid1.X_NULA(SATIR, "sabirim"), 30, "SOL") & " " & XGrid1.X_NULD(SATIR, "sbrmcarp")
        CSW = False
        BIRIMLER.Visible = True
        BIRIMLER.BringToFront()
        BIRIMLER.Focus()
    End Sub

    ''' <summary>A unit chosen in BIRIMLER: the line takes it, its factor and the base price times the factor (the grid's change handler saves the line).</summary>
    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BIRIMLER.SelectedIndexChanged
        ' An empty unit name or a raised CSW ends the handler.
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" OrElse CSW Then Exit Sub
        Dim SATIR As Integer = XGrid1.X_Secili_Satir
        Dim CARPAN As Double = Val(Trim(Mid(BIRIMLER.Text, 31)))
        ' A factor that is 0 or unreadable is taken as 1.
        If CARPAN <= 0 Then CARPAN = 1
        Dim FIY As Double = XGrid1.X_NULD(SATIR, "sfiyat")
        SW = True
        XGrid1.GridView1.SetRowCellValue(SATIR, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", CARPAN)
        SW = False
        ' The new unit price is the base price times the factor. Example: sfiyat 2.5 and a unit
        ' with factor 12 give sbrmcarp 12 and sbrmfiy 30. This write comes after SW is lowered,
        ' unlike the unit and the factor.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", FIY * CARPAN)
    End Sub

    ''' <summary>Left goes back to the quantity, Enter or Right on to the unit price.</summary>
    Private Sub BIRIMLER_KeyDown(sender As Object, e As KeyEventArgs) Handles BIRIMLER.KeyDown
        Dim Sutun As String = ""
        If e.KeyCode = Keys.Left Then Sutun = "sbrmmik"
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then Sutun = "sbrmfiy"
        If Sutun = "" Then Exit Sub
        ' Other keys go on to the list. For these, the picker hides and the editor opens on the
        ' chosen column.
        e.Handled = True
        BIRIMLER.Visible = False
        XGrid1.Focus()
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(Sutun)
        XGrid1.GridView1.ShowEditor()
    End Sub

    ''' <summary>F7 in an edited cell shows the stock's quantities, as Label48 says.</summary>
    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        ' F7 is consumed so the editor does not act on it.
        If e.KeyCode = Keys.F7 Then e.Handled = True : Stok_Miktarlari()
    End Sub

    ''' <summary>The right button opens the lines' menu (ContextMenu1) where it is pressed.</summary>
    Private Sub XGrid1_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        ' The menu opens at the mouse position relative to the grid.
        If e.Button = MouseButtons.Right Then ContextMenu1.Show(CType(XGrid1, Control), New Point(e.X, e.Y))
    End Sub

    ''' <summary>Lines that came from an order are shown in their own colour.</summary>
    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        ' a_sipdur 1 is the mark Button21 sets on transferred order lines.
        If Val(XGrid1.X_NULA(e.RowHandle, "a_sipdur")) = 1 Then e.Appearance.BackColor = Color.LightYellow
    End Sub

    '---------------------------------------------------------------- orders from the invoice

    Private Sub MenuItem40_Click(sender As Object, e As EventArgs) Handles MenuItem40.Click
        ' Type 34 creates a given order from the invoice.
        Siparis_Olustur(34)
    End Sub

    Private Sub MenuItem20_Click(sender As Object, e As EventArgs) Handles MenuItem20.Click
        ' Type 33 creates a received order.
        Siparis_Olustur(33)
    End Sub

    ''' <summary>
    ''' "Verilen / Alınan Sipariş Oluştur": an order of type TUR (34 given, 33 received) of the
    ''' invoice's account, with all its lines at their quantities, prices, VAT and discounts,
    ''' written as the min-stock order (SIPARIS_MS) writes one.
    ''' </summary>
    Private Sub Siparis_Olustur(ByVal TUR As Integer)
        ' Only a saved invoice can give an order.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeden sipariş oluşturulamaz.", "T") : Exit Sub
        ' TSAY.MAX_FIS_SIP gives the new order's id, which also becomes its code and document
        ' number through CStr(ID).
        Dim ID As Long = TSAY.MAX_FIS_SIP(TUR, 1, "")
        Dim Bugun As Date = Now.Date
        Dim ACK As String = FTUR.Text & " " & TextBox7.Text
        Dim T_Tutar, T_Kdv As Double
        Dim SIRA As Integer = 0
        ' The header is written first with zero totals, today as both order and delivery date, and
        ' the invoice's supplier and header warehouse. The current user and the time as HH:mm are
        ' also recorded.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipmas (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_kapat, a_cuser, a_cdate, a_ctime, a_bloke, a_kesin)" &
            " VALUES (@TUR, @ID, @KOD, @KOD, @ACK, @TARIH, @TARIH, @CARI, @DEPO, 0, 0, 0, 0, 0, @USER, @TARIH, @SAAT, 0, 0)",
            "@TUR", TUR, "@ID", ID, "@KOD", CStr(ID), "@ACK", ACK, "@TARIH", Bugun, "@CARI", CLng(Val(TextBox19.Tag)), "@DEPO", CLng(Val(TextBox12.Tag)),
            "@USER", CLng(Val(KUL.KOD)), "@SAAT", Now.ToString("HH:mm"))
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            ' Empty rows (sid 0) are skipped, so SIRA numbers only real lines, 1, 2, 3 and on,
            ' whatever rows lie between.
            If XGrid1.X_NULN(i, "sid") = 0 Then Continue For
            SIRA += 1
            ' a_kapamik starts at 0, so each line is fully open. Each line keeps its own
            ' warehouse, quantity, unit, factor, prices, VAT and discount.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipdet (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)" &
                " VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @TARIH, @CARI, @STOK, @DEPO, @MIK, 0, @FIY, @KDV, @KDVTUT, @ISK, @ISKTUT, @TUTAR, @ACK, 0, 0, @BRM, @CRP, @BMIK, @BFIY)",
                "@TUR", TUR, "@ID", ID, "@SIRA", SIRA, "@TARIH", Bugun, "@CARI", CLng(Val(TextBox19.Tag)), "@STOK", XGrid1.X_NULN(i, "sid"),
                "@DEPO", XGrid1.X_NULN(i, "a_ambar_id"), "@MIK", XGrid1.X_NULD(i, "smik"), "@FIY", XGrid1.X_NULD(i, "sfiyat"), "@KDV", XGrid1.X_NULD(i, "skdvo"),
                "@KDVTUT", XGrid1.X_NULD(i, "tut_kdv"), "@ISK", XGrid1.X_NULD(i, "sisko"), "@ISKTUT", XGrid1.X_NULD(i, "tut_isk"), "@TUTAR", XGrid1.X_NULD(i, "tut_top"),
                "@ACK", XGrid1.X_NULA(i, "sack"), "@BRM", XGrid1.X_NULA(i, "sabirim"), "@CRP", XGrid1.X_NULD(i, "sbrmcarp"), "@BMIK", XGrid1.X_NULD(i, "sbrmmik"), "@BFIY", XGrid1.X_NULD(i, "sbrmfiy"))
            ' The totals add up the grid's tut_top and tut_kdv.
            T_Tutar += XGrid1.X_NULD(i, "tut_top")
            T_Kdv += XGrid1.X_NULD(i, "tut_kdv")
        Next
        ' Once every line is written, the VAT and amount totals go into the header. a_isktop stays
        ' 0.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipmas SET a_kdvtop = @KDV, a_tuttop = @TUTAR WHERE a_tur = @TUR AND a_id = @ID",
            "@KDV", T_Kdv, "@TUTAR", T_Tutar, "@TUR", TUR, "@ID", ID)
        SORU("Bilgi", Sozlukde_Bul("Sipariş oluşturuldu. Sipariş No: ", L_LISAN) & ID, "T")
    End Sub

    '---------------------------------------------------------------- reading lines from a file

    ''' <summary>
    ''' "Dosya Ara": a text file of "barcode, quantity" lines (the separator chosen: comma, tab or
    ''' space) becomes lines of the invoice, each added as a typed code is (the grid's change
    ''' handler prices and saves it); barcodes not found are listed at the end.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' The panel hides first, and an approved invoice reads nothing.
        GRP_DOku.Visible = False
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        Dim Dialog1 As New OpenFileDialog With {.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"}
        ' The current directory is saved and restored around the file dialog, which can change it.
        ' A cancelled dialog gives an empty path, and nothing is read.
        Dim YOL As String = CurDir()
        Dim DOSYA As String = If(Dialog1.ShowDialog() = DialogResult.OK, Dialog1.FileName, "")
        ChDir(YOL)
        If DOSYA <> "" Then Dosyadan_Oku(DOSYA)
    End Sub

    Public Sub Dosyadan_Oku(ByVal DOSYA As String)
        ' The separator is tab with RadioButton5, space with RadioButton6, and otherwise comma.
        ' MenuItem29 writes with the same choice.
        Dim AYRAC As Char = ","c
        If RadioButton5.Checked Then AYRAC = ControlChars.Tab
        If RadioButton6.Checked Then AYRAC = " "c
        Dim BULUNAMAYAN As New List(Of String)
        ' The file is read in the system's default encoding, as MenuItem29 writes it. Example with
        ' comma: "ABC123,3" finds the stock ABC123 and sets quantity 3.
        For Each SATIR As String In System.IO.File.ReadAllLines(DOSYA, System.Text.Encoding.Default)
            Dim P() As String = SATIR.Split(AYRAC)
            ' Lines with an empty first field are skipped.
            If Trim(P(0)) = "" Then Continue For
            ' Codes that ST_KART.BUL cannot find are collected and reported at the end; the rest
            ' of the file still loads.
            If Not ST_KART.BUL(Trim(P(0))) Then BULUNAMAYAN.Add(Trim(P(0))) : Continue For
            ' The last row is reused when it is still empty, as in the order transfer.
            If XGrid1.Rows.Count = 0 OrElse XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") <> 0 Then XGrid1.GridView1.AddNewRow()
            Dim S As Integer = XGrid1.Rows.Count - 1
            ' The found card's S01_kod is written, not the text read, so the grid resolves the
            ' stock by its code.
            XGrid1.GridView1.SetRowCellValue(S, "skod", ST_KART.SKART.S01_kod)
            ' A missing or zero quantity leaves whatever quantity entering the code gave. Val
            ' reads a period as the decimal sign.
            If P.Length > 1 AndAlso Val(Trim(P(1))) <> 0 Then XGrid1.GridView1.SetRowCellValue(S, "sbrmmik", Val(Trim(P(1))))
        Next
        If BULUNAMAYAN.Count > 0 Then
            MKUTU(Sozlukde_Bul("Bulunamayan barkodlar : ", L_LISAN) & String.Join(", ", BULUNAMAYAN), "T", "Uyarı")
        Else
            MKUTU("Dışarıdan Dosya Okuma İşlemi Tamamlandı.", "T", "Bilgi")
        End If
    End Sub

    '---------------------------------------------------------------- document backup

    ''' <summary>Seçili faturaları ve gösterileni yedek döneme kopyalayan nesne (Belgeyi / Belgeleri Yedekle).</summary>
    Private XBelgeYedekle As New Belge_Yedekle

    ''' <summary>"Belgeyi Yedekle": the invoice shown is copied to the backup period, as the sales invoice's item does.</summary>
    Private Sub MenuItem18_Click(sender As Object, e As EventArgs) Handles MenuItem18.Click
        ' An empty KUL.Y_SQL means no backup target is defined for the company, and both backup
        ' items stop.
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        ' The invoice shown must be saved.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge yedeklenemez.", "T") : Exit Sub
        ' X_ALFAT_Belge_Yedekle takes the id then the type, and its result text is shown as it
        ' comes.
        SORU("Bilgi", XBelgeYedekle.X_ALFAT_Belge_Yedekle(Val(K_ID.Text), Val(FTUR.Tag)), "T")
    End Sub

    ''' <summary>"Belgeleri Yedekle": the invoices selected on the list are copied to the backup period; those that fail are listed.</summary>
    Private Sub MenuItem43_Click(sender As Object, e As EventArgs) Handles MenuItem43.Click
        If KUL.Y_SQL = "" Then SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T") : Exit Sub
        If MKUTU("Dikkat. Seçmiş olduğunuz faturalar Yedeklenecetir.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        Dim uyari_msj As String = ""
        For i As Integer = 0 To DGV1.X_RowCount - 1
            If DGV1.X_IsRowSelected(i) Then
                ' Each selected list row is backed up by its a_id and a_tur.
                Dim XSonuc As String = XBelgeYedekle.X_ALFAT_Belge_Yedekle(NULN(DGV1, i, "a_id"), NULN(DGV1, i, "a_tur"))
                ' Success is recognised only by the returned text equalling the translated
                ' "Yedekleme Başarılı". Any other text is collected with the row's date and
                ' document number.
                If XSonuc <> Sozlukde_Bul("Yedekleme Başarılı", L_LISAN) Then uyari_msj &= NULA(DGV1, i, "a_tarih") & " " & NULA(DGV1, i, "a_bno") & XSonuc & vbNewLine
            End If
        Next
        ' One summary follows the loop: either everything was backed up, or the collected failures
        ' are listed.
        If uyari_msj = "" Then MKUTU("Tüm Evraklar Yedeklendi", "T", "Bilgi") Else SORU("Uyarı", uyari_msj, "T")
    End Sub

    '---------------------------------------------------------------- SFatura.ttx

    ''' <summary>
    ''' "SFatura.ttx Olarak Dışarıya Yaz": the invoice's lines, one "stock code, quantity" line each (the
    ''' separator chosen for reading files), into SFatura.ttx in the program's folder, the form that the
    ''' invoices' file readers (Dosya Ara, "SFatura.ttx Text Olarak Dışarıdan Oku") take in.
    ''' </summary>
    Private Sub MenuItem29_Click(sender As Object, e As EventArgs) Handles MenuItem29.Click
        ' Only a saved invoice is written.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belge dışarıya yazılamaz.", "T") : Exit Sub
        Dim AYRAC As String = ","
        If RadioButton5.Checked Then AYRAC = ControlChars.Tab
        If RadioButton6.Checked Then AYRAC = " "
        Dim SATIRLAR As New List(Of String)
        For i As Integer = 0 To XGrid1.Rows.Count - 1
            ' Only rows with a stock are written, as code, separator, quantity in the line's unit.
            ' Str gives a period decimal and a leading space for positives, hence Trim, so 2.5
            ' becomes "2.5" whatever the culture, and Val reads it back.
            If XGrid1.X_NULN(i, "sid") <> 0 Then SATIRLAR.Add(XGrid1.X_NULA(i, "skod") & AYRAC & Str(XGrid1.X_NULD(i, "sbrmmik")).Trim)
        Next
        ' The file in the program folder is overwritten, in the same encoding Dosyadan_Oku reads.
        System.IO.File.WriteAllLines(genel.X_EXE_Yolu() & "SFatura.ttx", SATIRLAR, System.Text.Encoding.Default)
        SORU("Bilgi", SATIRLAR.Count & Sozlukde_Bul(" satır SFatura.ttx dosyasına yazıldı.", L_LISAN), "T")
    End Sub

    ''' <summary>"SFatura.ttx Text Olarak Dışarıdan Oku": the lines of SFatura.ttx in the program's folder join the invoice, as Dosya Ara reads a file.</summary>
    Private Sub MenuItem30_Click(sender As Object, e As EventArgs) Handles MenuItem30.Click
        ' A finalized invoice takes no lines from the file.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        ' A missing file is reported before any reading.
        If Not System.IO.File.Exists(genel.X_EXE_Yolu() & "SFatura.ttx") Then SORU("Uyarı", "SFatura.ttx dosyası bulunamadı.", "T") : Exit Sub
        ' The same reader as Dosya Ara, so the separator option and the not-found report apply
        ' here too.
        Dosyadan_Oku(genel.X_EXE_Yolu() & "SFatura.ttx")
    End Sub

End Class
