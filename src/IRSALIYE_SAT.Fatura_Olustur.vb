' Handles actions on a delivery-note list form: turning the selected delivery note into an
' invoice, picking a customer address, making line depots match the header depot, and routing menu
' items, grid keys and clicks to the form's buttons. Invoicing runs a chain of checks first: an
' invoice number is entered, the current row is readable, the type is billable, the note is
' approved, unbilled lines exist, the number is unused, and an optional customer check passes. It
' then copies the stkhmas header into a new stkcmas invoice row and repoints each unbilled line in
' stkcdet and stkhdet to that invoice. Table names carry the KUL.tper prefix, and SQL is built as
' strings with single quotes doubled in user-entered and copied text.
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Data.SqlClient
Imports EyazWorks
Imports eyaz.eyazdll4
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid


Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates an invoice from the delivery note in DGV1's current row, using Tmetin1 as the new
    ''' invoice's document number. Each failed check exits before anything is written. The invoice
    ''' type and id found here are used for the header insert, the line updates and the opened
    ''' invoice form.
    ''' </summary>
    Private Sub Button27_Click(sender As System.Object, e As System.EventArgs) Handles Button27.Click
        Dim SIRA As Int64 = 0
        Dim SQL As String
        Dim TBL1 As New DataTable
        Dim TBL2 As New DataTable
        Dim YENI_FATURA_ID As Int64 = 0
        Dim TBL3 As New DataTable
        Dim FAT_BELGE As String = ""
        Dim IRS_BELGE As String = ""
        Dim IRS_TARIH As String = ""
        Dim F_TUR As Int64 = 0
        Dim IRS_TUR As Int64 = 0
        Dim FAT_TUR As Int64 = 0
        Dim Y_KODU As String = ""
        ' The document number is checked first because it is written into the invoice header and
        ' tested for uniqueness further down.
        If Tmetin1.Metin.Text = "" Then
            MKUTU("Belge Nosu Boş Olamaz.", "T", "Uyarı")
            Tmetin1.Focus()
            Exit Sub
        End If
        Try
            ' IRS_TUR receives the row's a_id, not a type. If there is no current cell, the Catch
            ' exits without a message.
            F_TUR = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            IRS_TUR = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
            IRS_TARIH = Trim(DGV1.Item("a_tarih", DGV1.CurrentCell.RowIndex).Value)
            IRS_BELGE = Trim(DGV1.Item("a_bno", DGV1.CurrentCell.RowIndex).Value)
        Catch ex As Exception
            Exit Sub
        End Try

        If F_TUR = 42 Then
            MKUTU("Konsiye Mal Çıkış İrsaliyesi Fatutalandırılmaz!", "T", "HATA!")
            Exit Sub
        End If

        SQL = ""
        SQL = "SELECT a_tur, a_id, a_kesin"
        SQL = SQL & " FROM " & KUL.tper & "stkcmas"
        SQL = SQL & " WHERE  (a_tur = " & F_TUR & ") AND (a_id = " & IRS_TUR & ")"
        TBL1 = SQL_TABLO(SQL, "T", False, False, False)
        ' a_kesin is the approval flag on the stkcmas header. A value of 0 blocks invoicing until
        ' the record is approved.
        If NULN(TBL1, 0, "a_kesin") = 0 Then
            SORU("Uyarı", "Onaylanmamış bir kayıt faturalaştırılamaz. Önce kaydı Onaylayınız.", "T")
            Tmetin1.Focus()
            Exit Sub
        End If

        ' A line counts as unbilled while its a_fattur and a_fatid still equal its own a_tur and
        ' a_id. Invoicing overwrites them with the invoice's, so an empty result means every line
        ' is already invoiced. TBL1 keeps these rows for the update loop and the customer check.
        SQL = ""
        SQL = "SELECT a_tur, a_id, a_sira, a_fattur, a_fatid, a_cari_id"
        SQL = SQL & " FROM " & KUL.tper & "stkhdet"
        SQL = SQL & " WHERE     "
        SQL = SQL & " (a_tur = " & F_TUR & ") "
        SQL = SQL & " AND (a_id = " & IRS_TUR & ") "
        SQL = SQL & " AND (a_fattur = " & F_TUR & ") "
        SQL = SQL & " AND (a_fatid = " & IRS_TUR & ")"
        TBL1 = SQL_TABLO(SQL, "T", False, False, False)
        If TBL1.Rows.Count = 0 Then
            MKUTU("Bu irsaliyenin tüm satırları faturalanmıştır.", "T", "Uyarı")
            Tmetin1.Focus()
            Exit Sub
        End If

        If (F_TUR <> 40) And (F_TUR <> 41) And (F_TUR <> 94) And (F_TUR <> 95) And (F_TUR <> 96) Then
            Exit Sub
        End If

        ' Maps the delivery-note type to its invoice type. For example, type 41 gives FAT_TUR 11
        ' and type 96 gives 75. Any other type has already left at the check above.
        If F_TUR = 40 Then FAT_TUR = 10
        If F_TUR = 41 Then FAT_TUR = 11
        If F_TUR = 94 Then FAT_TUR = 12
        If F_TUR = 95 Then FAT_TUR = 13
        If F_TUR = 96 Then FAT_TUR = 75
        If FAT_TUR = 0 Then
            Exit Sub
        End If

        ' The number only has to be unique among stkcmas records of the target invoice type. The
        ' same text under another type does not block it.
        SQL = "SELECT a_bno "
        SQL = SQL & " FROM " & KUL.tper & "stkcmas"
        SQL = SQL & " WHERE a_bno=N'" & Replace(Tmetin1.Metin.Text, "'", "''") & "' AND a_tur = " & FAT_TUR & ""
        TBL2 = SQL_TABLO(SQL, "T", False, False, False)
        If TBL2.Rows.Count = 0 Then
        Else
            SORU("Uyarı", "Bu Belge nosu başka bir evrakta kullanılmış", "T")
            Tmetin1.Focus()
            Exit Sub
        End If

        ' When parameter "098" is 1, CariIslemKontrol is given the customer of the first unbilled
        ' line and the invoice type. A False result stops the process before any write.
        If Val(Parametre(-1, "098")) = 1 Then
            If Not CariIslemKontrol(NULN(TBL1, 0, "a_cari_id"), FAT_TUR) Then
                Exit Sub
            End If
        End If

        Try

            SQL = ""
            SQL = "SELECT a_gc, a_tur, a_id, a_kod, a_bno, a_irsaliye, a_vadetarihi, a_irsaliyetar, a_fatbag, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, "
            SQL = SQL & " a_kdvtop, a_otvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, "
            SQL = SQL & " a_personel, mf_tur, mf_id, a_fattur, a_katur, a_kayer, a_taksay, a_komtut, a_kdvtevora, a_kdvtevtut, a_yazsay, a_kdvyuv, a_yer, a_yerid, a_yertur, a_dkatur, "
            SQL = SQL & " a_dkayer, a_dtaksay, a_harpuan, a_indirtop, a_masraftop, a_oivt, a_adresid, a_sipno, a_did, a_dkur, a_dtut, a_sube_id"
            SQL = SQL & " From " & KUL.tper & "stkhmas"
            SQL = SQL & " WHERE (a_tur = " & F_TUR & ") AND (a_id = " & IRS_TUR & ")"
            TBL3 = SQL_TABLO(SQL, "T", False, False, False)
            If TBL3.Rows.Count > 0 Then
                ' An invoice is created only when the header has a_fatbag "0". Otherwise nothing
                ' is inserted, but the number correction below still runs and GroupBox3 is hidden.
                If NULA(TBL3, 0, "a_fatbag") = "0" Then
                    ' The new id comes from TSAY.MAX_FIS_SCFAT for the invoice type. The same
                    ' value becomes a_id, the padded a_kod and the a_fatid written to every line.
                    YENI_FATURA_ID = TSAY.MAX_FIS_SCFAT(FAT_TUR, 1)

                    ' Str puts a leading space before positive numbers, so Trim is needed before
                    ' padding. Padding left-fills with zeros to 10 characters, so id 1234 becomes
                    ' "0000001234".
                    Y_KODU = Trim(Str(YENI_FATURA_ID))
                    If Y_KODU.Length < 10 Then
                        Y_KODU = New String("0", 10 - Y_KODU.Length) + Y_KODU
                    End If
                    Dim Cari As New eyaz.XCari.Cari_Kartlar
                    Cari.Kayit_Bul_ID(NULN(TBL3, 0, "a_cari_id"))
                    SQL = ""
                    ' INSERT ... SELECT with literal values only, so exactly one row is added.
                    ' Amounts, customer, depot, currency and address fields are copied from the
                    ' stkhmas header. The invoice date and due date come from this form. The
                    ' delivery note's document number and date go into a_irsaliye and
                    ' a_irsaliyetar. The new invoice starts unblocked and unapproved (a_bloke 0,
                    ' a_kesin 0).
                    SQL = "INSERT INTO " & KUL.tper & "stkcmas"
                    SQL = SQL & " (a_tur, a_id, a_kod, a_bno, a_ack, a_adresid, a_tarih,  a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, "
                    SQL = SQL & " a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, "
                    SQL = SQL & " a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, "
                    SQL = SQL & " a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_oivt, a_did, a_dkur, a_dtut, a_sube_id) "
                    SQL = SQL & " Select "
                    SQL = SQL & " " & FAT_TUR & " as a_tur,"
                    SQL = SQL & " " & YENI_FATURA_ID & " as a_id,"
                    SQL = SQL & " N'" & Y_KODU & "' as a_kod,"
                    SQL = SQL & " N'" & Replace(Tmetin1.Metin.Text, "'", "''") & "' as a_bno,"
                    SQL = SQL & " N'" & Replace(NULA(TBL3, 0, "a_ack"), "'", "''") & "' as a_ack,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_adresid") & " as a_adresid,"
                    SQL = SQL & " N'" & TbTarih1.TarihUk & "' as a_tarih,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_cari_id") & " as a_cari_id,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_ambar_id") & " as a_ambar_id,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_giskonto") & " as a_giskonto,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_isktop") & " as a_isktop,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_kdvtop") & " as a_kdvtop,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_tuttop") & " as a_tuttop,"
                    SQL = SQL & " " & KUL.KOD & " as a_cuser,"
                    SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_cdate,"
                    SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "' as a_ctime,"
                    SQL = SQL & " " & KUL.KOD & " as a_muser,"
                    SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_mdate,"
                    SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "' as a_mtime,"
                    SQL = SQL & " 0 as a_bloke,"
                    SQL = SQL & " 0 as a_kesin,"
                    SQL = SQL & " N'" & Replace(NULA(TBL3, 0, "a_fcari"), "'", "''") & "' as a_fcari,"
                    SQL = SQL & " N'" & Replace(NULA(TBL3, 0, "a_fadres1"), "'", "''") & "' as a_fadres1,"
                    SQL = SQL & " N'" & Replace(NULA(TBL3, 0, "a_fadres2"), "'", "''") & "' as a_fadres2,"
                    SQL = SQL & " N'" & Replace(NULA(TBL3, 0, "a_fvno"), "'", "''") & "' as a_fvno,"
                    SQL = SQL & " N'" & Replace(NULA(TBL3, 0, "a_fvda"), "'", "''") & "' as a_fvda,"
                    SQL = SQL & " N'" & Replace(NULA(TBL3, 0, "a_ka"), "'", "''") & "' as a_ka,"
                    SQL = SQL & " N'" & Replace(IRS_BELGE, "'", "''") & "' as a_irsaliye,"
                    SQL = SQL & " N'" & Replace(TTAR.TR2UK(IRS_TARIH), "'", "''") & "' as a_irsaliyetar,"
                    SQL = SQL & " N'" & Replace(TTAR.TR2UK(TbTarih2.TextBox1.Text), "'", "''") & "' as a_vadetarihi,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_fattur") & " as a_fattur,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_katur") & " as a_katur,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_kayer") & " as a_kayer,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_taksay") & " as a_taksay,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_dkatur") & " as a_dkatur,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_dkayer") & " as a_dkayer,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_dtaksay") & " as a_dtaksay,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_harpuan") & " as a_harpuan,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_kdvtevora") & " as a_kdvtevora,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_kdvtevtut") & " as a_kdvtevtut,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_otvtop") & " as a_otvtop,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_kdvyuv") & " as a_kdvyuv,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_oivt") & " as a_oivt,"
                    SQL = SQL & " " & NULN(TBL3, 0, "a_did") & " as a_did,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_dkur") & " as a_dkur,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_dtut") & " as a_dtut,"
                    SQL = SQL & " " & NULD(TBL3, 0, "a_sube_id") & " as a_sube_id"
                    ' If the insert fails, Exit Try jumps past the End Try. The lines are not
                    ' updated and the number correction is skipped, but GroupBox3 is still hidden.
                    If Not SQL_KOS(SQL) Then
                        Exit Try
                    End If

                    ' Each unbilled line is matched by a_tur, a_id and a_sira. The same row key is
                    ' repointed in both stkcdet and stkhdet, so the two tables keep the same
                    ' invoice link. The results of SQL_KOS are not checked, so a failed update
                    ' does not stop the loop.
                    For SIRA = 0 To TBL1.Rows.Count - 1
                        SQL = ""
                        SQL = SQL & " UPDATE " & KUL.tper & "stkcdet"
                        SQL = SQL & " SET "
                        SQL = SQL & " a_fattur = " & FAT_TUR & ", "
                        SQL = SQL & " a_fatid  = " & YENI_FATURA_ID & " "
                        SQL = SQL & " WHERE (a_tur =" & NULN(TBL1, SIRA, "a_tur") & ") AND (a_id =" & NULN(TBL1, SIRA, "a_id") & ") AND (a_sira =" & NULN(TBL1, SIRA, "a_sira") & ")"
                        If SQL_KOS(SQL, False) Then
                        End If
                        SQL = ""
                        SQL = SQL & " UPDATE " & KUL.tper & "stkhdet"
                        SQL = SQL & " SET "
                        SQL = SQL & " a_fattur = " & FAT_TUR & ", "
                        SQL = SQL & " a_fatid  = " & YENI_FATURA_ID & " "
                        SQL = SQL & " WHERE (a_tur =" & NULN(TBL1, SIRA, "a_tur") & ") AND (a_id =" & NULN(TBL1, SIRA, "a_id") & ") AND (a_sira =" & NULN(TBL1, SIRA, "a_sira") & ")"
                        If SQL_KOS(SQL, False) Then
                        End If
                    Next
                    ' This rights check runs after the invoice and line updates are already
                    ' written. A user without rights still gets the invoice, but the form does not
                    ' open. The number correction still runs and GroupBox3 is hidden.
                    If Not Menuye_Yetkili_mi("MenuItem17", Val(KUL.KOD)) Then
                        SORU("Uyarı", "Satış Faturaları Formuna Yetkiniz Yok.", "T")
                        X_Belge_No_Duzelt(FAT_TUR, 0)
                        Exit Try
                    End If
                    ' The invoice form is opened as an MDI child of F_ANA, and its type selector
                    ' is cleared and set to the new invoice type.
                    Dim F As New FATURA_SAT
                    F.MdiParent = F_ANA
                    F.Show()
                    F.CbMs1.X_Temizle()
                    F.CbMs1.X_Sec(FAT_TUR, True)
                    ' The document code is looked up from the new type and id. The form is filled
                    ' and its Button2 handler is run only when the code is not blank. Both date
                    ' boxes on that form get this form's TbTarih1 date.
                    FAT_BELGE = ID_TO_KOD_SCM(FAT_TUR, YENI_FATURA_ID)
                    If Trim(FAT_BELGE) <> "" Then
                        F.TextBox4.Text = FAT_BELGE
                        F.TbTarih1.TextBox1.Text = TbTarih1.TextBox1.Text
                        F.TbTarih2.TextBox1.Text = TbTarih1.TextBox1.Text
                        F.Button2_Click(sender, e)
                    End If

                End If

            End If

            ' Any exception in this block is shown to the user. GroupBox3 is hidden afterwards in every
            ' case that gets this far.
            X_Belge_No_Duzelt(FAT_TUR, 0)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "HATA!")
        End Try
        GroupBox3.Visible = False
    End Sub

    ''' <summary>
    ''' Lets the user choose a delivery address for the customer whose id is in TextBox14.Tag. The
    ''' chosen address id and name are kept in Label87's Tag and Text. If no customer is set, or the
    ''' dialog returns ID 0, the address is cleared.
    ''' </summary>
    Private Sub Button45_Click(sender As System.Object, e As System.EventArgs) Handles Button45.Click
        If Val(TextBox14.Tag) <> 0 Then
            Dim F As New CARI_ADRES_Y
            F.Label1.Text = TextBox14.Text
            F.Label1.Tag = TextBox14.Tag
            F.Label2.Text = Label9.Text
            F.ShowDialog()
            If F.ID <> 0 Then
                Label87.Tag = F.ID
                Label87.Text = F.ADI
            Else
                Label87.Tag = 0
                Label87.Text = ""
            End If
            F.Dispose()
        Else
            Label87.Tag = 0
            Label87.Text = ""
        End If
        TextBox14.Focus()
    End Sub

    ''' <summary>
    ''' Each of these menu items only triggers the click of one form button, so their behaviour is
    ''' defined by those buttons.
    ''' </summary>
    Private Sub MenuItem33_Click(sender As Object, e As System.EventArgs) Handles MenuItem33.Click
        Button3.PerformClick()
    End Sub

    Private Sub MenuItem34_Click(sender As Object, e As System.EventArgs) Handles MenuItem34.Click
        Button4.PerformClick()
    End Sub

    Private Sub MenuItem35_Click(sender As Object, e As System.EventArgs) Handles MenuItem35.Click
        Button9.PerformClick()
    End Sub

    Private Sub MenuItem36_Click(sender As Object, e As System.EventArgs) Handles MenuItem36.Click
        Button15.PerformClick()
    End Sub

    ''' <summary>
    ''' For every selected DGV1 row, copies the stkcmas header depot onto all lines of that document
    ''' in stkhdet, stkgdet and stkcdet. The user must confirm first. ilksay counts selected
    ''' documents, not individual lines. Stock totals are not recalculated here, which is why the
    ''' closing message asks the user to recalculate them.
    ''' </summary>
    Private Sub MenuItem38_Click(sender As Object, e As System.EventArgs) Handles MenuItem38.Click
        Dim i As Int32 = 0
        Dim i_tur As Int64 = 0
        Dim i_id As Int64 = 0
        Dim sql As String = ""
        Dim tbl As New DataTable
        Dim ei_ambar_id As Int64 = 0
        Dim ilksay As Int64 = 0
        If MKUTU("Dikkat. Seçmiş olduğunuz irsaliyelerin satır depo bilgileri güncellenecektir.", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        End If
        For i = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(i).Selected Then
                i_tur = NULN(DGV1, i, "a_tur")
                i_id = NULN(DGV1, i, "a_id")
                sql = "SELECT a_tur, a_id, a_ambar_id"
                sql = sql & " FROM " & KUL.tper & "stkcmas"
                sql = sql & " WHERE (a_tur = " & i_tur & ") AND (a_id = " & i_id & ")"
                tbl = SQL_TABLO(sql, "t", False, False, False)
                ei_ambar_id = NULN(tbl, 0, "a_ambar_id")

                sql = ""
                sql = "UPDATE " & KUL.tper & "stkhdet"
                sql = sql & " SET a_ambar_id = " & ei_ambar_id & ""
                sql = sql & " WHERE (a_tur = " & i_tur & ") AND (a_id = " & i_id & ")"
                SQL_KOS(sql, False)

                sql = ""
                sql = "UPDATE " & KUL.tper & "stkgdet"
                sql = sql & " SET a_ambar_id = " & ei_ambar_id & ""
                sql = sql & " WHERE (a_tur = " & i_tur & ") AND (a_id = " & i_id & ")"
                SQL_KOS(sql, False)

                sql = ""
                sql = "UPDATE " & KUL.tper & "stkcdet"
                sql = sql & " SET a_ambar_id = " & ei_ambar_id & ""
                sql = sql & " WHERE (a_tur = " & i_tur & ") AND (a_id = " & i_id & ")"
                SQL_KOS(sql, False)
                ilksay = ilksay + 1
            End If
        Next
        MKUTU(Sozlukde_Bul("Toplam ", L_LISAN) & ilksay & Sozlukde_Bul(" adet irsaliye satırı depo bilgisi değişti.", L_LISAN) & vbNewLine & Sozlukde_Bul(" Hizmetler - Toplamları Hesapla - Stok Toplamlarını Hesaplatınız.", L_LISAN), "T", "Bilgi")
    End Sub

    ''' <summary>
    ''' Double-click and Enter both run Button4's handler. Insert runs Button3's handler.
    ''' </summary>
    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        Button4_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.XGrid_KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Button4_Click(sender, e)
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Insert Then
            Button3_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A right-click on a column that is not editable shows ContextMenu3 at the click position over
    ''' DGV1. Right-clicks on editable columns are left to the grid.
    ''' </summary>
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        If e.Button <> MouseButtons.Right Then Exit Sub
        If e.Column.OptionsColumn.AllowEdit = True Then Exit Sub
        Dim P As New System.Drawing.Point(e.X, e.Y)
        ContextMenu3.Show(DGV1, P)
    End Sub

    ''' <summary>
    ''' Runs only while Button7 is enabled and a header depot is set in TextBox12.Tag. Lines whose
    ''' depot is 0 are not compared, but once any line's depot differs from the header depot and the
    ''' user agrees, every line is set to it. For example, header 3 with line depots 3, 0 and 5 sets
    ''' all three lines to 3. Lines are keyed by FTUR.Tag, K_ID.Text and each row's "sira" column,
    ''' and stok_fisi then runs with FTUR.Tag and K_ID.Tag.
    ''' </summary>
    Sub Depo_Guncelle()
        Dim SQL As String
        Dim f_guncelle As Boolean = False
        Dim SIRA As Int32 = 0
        If Button7.Enabled = False Then Exit Sub
        If Val(TextBox12.Tag) <> 0 Then
            For SIRA = 0 To XGrid1.Rows.Count - 1
                If NULN(XGrid1, SIRA, "a_ambar_id") <> 0 Then
                    If NULN(XGrid1, SIRA, "a_ambar_id") <> Val(TextBox12.Tag) Then
                        f_guncelle = True
                    End If
                End If
            Next
            If f_guncelle = True Then
                If SORU("Uyarı", Sozlukde_Bul("Fiş Deposu ile Satır Depolarında Fark Var. Satır Depoları Güncellensin mi?", L_LISAN), "HE") = XL_Hayir Then
                    Exit Sub
                End If
                For SIRA = 0 To XGrid1.Rows.Count - 1
                    SQL = ""
                    SQL = "Update " & KUL.tper & "stkcdet"
                    SQL = SQL & " SET "
                    SQL = SQL & " a_ambar_id =  " & Val(TextBox12.Tag) & " "
                    SQL = SQL & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & NULN(XGrid1, SIRA, "sira") & ""
                    If SQL_KOS(SQL) Then
                    End If
                Next
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Tag))
            End If
        End If
    End Sub

End Class
