' Deletes a sales invoice picked in a grid, and removes chosen lines from the invoice being
' edited, undoing the order links each one closed. Button5_Click runs a chain of checks that each
' return early. It then writes a delete log and walks the invoice lines, lowering each linked
' order line's closed quantity and updating web-order status. Last, it deletes the invoice's rows
' from several tables in one batch. HIZ_SEC_SIL calls Sip_Bag_Sil for each removable selected row
' before T_kalem_sil, then drops the rows still selected and recomputes totals.
Imports eyaz.eyazdll4
Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the invoice in DGV1's current row. Checks run in order: delete permission, the
    ''' header still existing, its approval flag in the database, the lock, installment payments,
    ''' the grid's approval flag, a confirmation prompt, then linked collection rows. Each failure
    ''' shows a message and returns with nothing changed.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim SQLCMD As String = ""
        Dim fid As String = ""
        Dim fapr As String = ""
        Dim idx As Int64 = 0
        Dim TBLX As New DataTable

        Dim T_LOG As String = ""


        Dim TTABLO As New DataTable
        Dim TABB As New DataTable
        Dim k As Integer = 0

        Dim i As Integer = 0

        Dim syptkno As New DataTable
        Dim syptmas As New DataTable


        ' Permission is checked before the grid is read, so a user who may not delete never
        ' reaches the selection check.
        If Kayit_Silebilirmi(Me) = False Then
            TbTarih1.TextBox1.Focus()
            Return
        End If


        ' If there is no current cell, reading RowIndex throws, and the catch reports that no
        ' record is selected. Val(Trim(...)) keeps only the numeric part, so a cell of " 12 " puts
        ' "12" into fapr.
        Try
            fapr = Val(Trim(DGV1("a_tur", DGV1.CurrentCell.RowIndex).Value))
            fid = Val(Trim(DGV1("a_id", DGV1.CurrentCell.RowIndex).Value))
            ' idx holds the approval flag as the grid loaded it. It is tested later, after the
            ' fresher database value.
            idx = Val(Trim(DGV1("a_kesin", DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            Return
        End Try

        ' The header is re-read from stkcmas by type and id, so a document another user deleted or
        ' approved after the grid loaded is caught here.
        SQLCMD = ""
        SQLCMD = "SELECT a_tur, a_id, a_kesin"
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "stkcmas"
        SQLCMD = SQLCMD & " WHERE  (a_tur = " & Val(fapr) & ") AND (a_id = " & Val(fid) & ")"
        TBLX = SQL_TABLO(SQLCMD, "T", False, False, False)
        If TBLX.Rows.Count = 0 Then
            SORU("Uyarı", "Silinmek istenilen belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TbTarih1.TextBox1.Focus()
            Return
        End If
        ' Only a database a_kesin of exactly 1 blocks here. The grid check further down blocks any
        ' nonzero idx.
        If NULN(TBLX, 0, "a_kesin") = 1 Then
            SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız. Başka bir kullanıcı onaylamış olabilir.", "T")
            TbTarih1.TextBox1.Focus()
            Return
        End If
        ' Documents that Belge_Kilitli_mi reports as locked under "FATURA" for this type and id
        ' are refused.
        If Belge_Kilitli_mi("FATURA", Val(fapr), Val(fid), 0) = True Then
            SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T")
            TbTarih1.TextBox1.Focus()
            Return
        End If

        ' Unlike the other checks, this rejection returns without moving focus back to the date
        ' box.
        If TAKSITLI_MI(Val(fapr), Val(fid)) = True Then
            SORU("Uyarı", "Taksitli satış ile ödemesi olan evrak Silinemez. Önce ödemiyi iptal ediniz.", "T")
            Return
        End If


        If idx <> 0 Then
            SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız.", "T")
            TbTarih1.TextBox1.Focus()
            Return
        End If


        ' The prompt comes only after every earlier check has passed, and answering no leaves
        ' everything untouched.
        If SORU("Dikkat", "Belgeyi silmek istiyormusunuz ? ", "HE") = XL_Hayir Then
            TbTarih1.TextBox1.Focus()
            Return
        End If


        ' Any faturakapat row linking this invoice to a collection blocks the delete, so the batch
        ' below only runs when none exist.
        SQLCMD = ""
        SQLCMD = "SELECT a_ftur, a_fid"
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "faturakapat"
        SQLCMD = SQLCMD & " WHERE " _
            & " a_ftur =" & Val(fapr) _
            & "  AND a_fid=" & Val(fid)
        TABB = SQL_TABLO(SQLCMD, "DTG", False, False, False)

        If TABB.Rows.Count <> 0 Then
            MKUTU("Bağlı Tahsilat Hareketleri Vardır. Belge Silinemez.", "T", "Uyarı")
            TbTarih1.TextBox1.Focus()
            Return
        End If


        ' irsaliye_coz is called after all checks and the confirmation, before the log is written
        ' and before any row is removed.
        irsaliye_coz(Val(fapr), Val(fid))


        ' The log text is built from the grid's current row, not from the database, with one
        ' labelled field per line, and passed to Sil_Log with the type, id, operation number and
        ' document number.
        T_LOG = ""

        T_LOG = T_LOG & "Tür Id        : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur") & ControlChars.NewLine
        T_LOG = T_LOG & "Tür Adı       : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "Belge_Tur") & ControlChars.NewLine
        T_LOG = T_LOG & "Kayıt Id      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & ControlChars.NewLine
        T_LOG = T_LOG & "İşlem No      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod") & ControlChars.NewLine
        T_LOG = T_LOG & "Belge Nosu    : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno") & ControlChars.NewLine
        T_LOG = T_LOG & "İşlem Tarihi  : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tarih") & ControlChars.NewLine
        T_LOG = T_LOG & "Cari Id       : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "c_id") & ControlChars.NewLine
        T_LOG = T_LOG & "Cari Kodu     : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "c_kod") & ControlChars.NewLine
        T_LOG = T_LOG & "Cari Adı      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "c_adi") & ControlChars.NewLine
        T_LOG = T_LOG & " * Kdv Toplam : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kdvtop") & ControlChars.NewLine
        T_LOG = T_LOG & " * Gen Toplam : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tuttop") & ControlChars.NewLine

        Sil_Log("Satış Faturası", "Silindi", Val(fapr), Val(fid), NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod"), NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno"), NULA(DGV1, DGV1.CurrentCell.RowIndex, "Belge_Tur"), T_LOG)

        ' The invoice lines are read before the batch delete removes stkcdet, because each line's
        ' a_sira and a_mik are needed to reverse its order link.
        SQLCMD = ""
        SQLCMD = "SELECT a_tur, a_id, a_sira, a_mik "
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "stkcdet"
        SQLCMD = SQLCMD & " WHERE a_tur = " & Val(fapr) & " AND a_id = " & Val(fid)
        TTABLO = SQL_TABLO(SQLCMD, "T", False, False, False)



        ' For each invoice line, sipbag is searched by invoice type, id and line number. Only the
        ' first match is used, and lines with no match are skipped. TBLX is reused here for that
        ' lookup.
        For k = 0 To TTABLO.Rows.Count - 1
            SQLCMD = ""
            SQLCMD = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            SQLCMD = SQLCMD & " FROM " & KUL.tper & "sipbag"
            SQLCMD = SQLCMD & " WHERE "
            SQLCMD = SQLCMD & " a_fistur  = " & Val(fapr) & " and "
            SQLCMD = SQLCMD & " a_fisid   = " & Val(fid) & " and "
            SQLCMD = SQLCMD & " a_fissira = " & NULN(TTABLO, k, "a_sira") & " "
            TBLX = SQL_TABLO(SQLCMD, "T", False, False, False)
            If TBLX.Rows.Count <> 0 Then


                ' The linked order header is read for a_websipid. A nonzero value sends the order
                ' through the web bridge status updates.
                SQLCMD = ""
                SQLCMD = "SELECT a_tur, a_id, a_websipid"
                SQLCMD = SQLCMD & " FROM " & KUL.tper & "sipmas"
                SQLCMD = SQLCMD & " WHERE (a_tur = " & NULN(TBLX, 0, "a_siptur") & ") AND (a_id = " & NULN(TBLX, 0, "a_sipid") & ")"
                syptmas = SQL_TABLO(SQLCMD, "T", False, False, False)

                If NULN(syptmas, 0, "a_websipid") <> 0 Then
                    ' The bridge tables use the KUL.tfrm prefix and go through SQL_KOS_2005 with
                    ' B_SQL, a different call path from the KUL.tper tables.
                    SQLCMD = "UPDATE " & KUL.tfrm & "WebKopru_sipmas "
                    SQLCMD = SQLCMD & " SET "
                    SQLCMD = SQLCMD & "   a_statu = 3"
                    SQLCMD = SQLCMD & " WHERE a_websip_id = " & NULN(syptmas, 0, "a_websipid")

                    SQL_KOS_2005(B_SQL, SQLCMD, False)

                    ' If the web order already has a log row, the first one's status and time are
                    ' updated. Otherwise one is inserted with status 3 and the current time.
                    SQLCMD = ""
                    SQLCMD = "SELECT a_id, a_websip_id, a_statu, a_tarih"
                    SQLCMD = SQLCMD & " FROM  " & KUL.tfrm & "WebKopru_sipmas_log "
                    SQLCMD = SQLCMD & " WHERE a_websip_id = " & NULN(syptmas, 0, "a_websipid")
                    syptkno = SQL_TABLO_2005(B_SQL, SQLCMD, "T", False, False, False, False)
                    If syptkno.Rows.Count <> 0 Then
                        SQLCMD = "UPDATE " & KUL.tfrm & "WebKopru_sipmas_log "
                        SQLCMD = SQLCMD & " SET "
                        SQLCMD = SQLCMD & "   a_statu = 3"
                        SQLCMD = SQLCMD & " , a_tarih = GetDate()"
                        SQLCMD = SQLCMD & " WHERE a_id = " & NULN(syptkno, 0, "a_id")

                        SQL_KOS_2005(B_SQL, SQLCMD, False)
                    Else
                        SQLCMD = ""
                        SQLCMD = "INSERT INTO " & KUL.tfrm & "WebKopru_sipmas_log (a_websip_id, a_statu, a_tarih)"
                        SQLCMD = SQLCMD & " VALUES "
                        SQLCMD = SQLCMD & " ( "
                        SQLCMD = SQLCMD & " " & NULN(syptmas, 0, "a_websipid") & " "
                        SQLCMD = SQLCMD & " , 3 "
                        SQLCMD = SQLCMD & " , GetDate() "
                        SQLCMD = SQLCMD & " ) "

                        SQL_KOS_2005(B_SQL, SQLCMD, False)
                    End If
                End If

                ' The order line's closed quantity drops by this invoice line's quantity. For
                ' example, a closed 10 with an invoice line of 4 leaves 6.
                SQLCMD = ""
                SQLCMD = "Update " & KUL.tper & "sipdet"
                SQLCMD = SQLCMD & " SET a_kapamik = a_kapamik - " & NULD(TTABLO, k, "a_mik")
                SQLCMD = SQLCMD & " WHERE (a_tur = " & NULN(TBLX, 0, "a_siptur") & ") AND (a_id = " & NULN(TBLX, 0, "a_sipid") & ") AND (a_sira = " & NULN(TBLX, 0, "a_sipsira") & ")"
                SQL_KOS(SQLCMD, False)

                ' The link row is removed right after its quantity is reversed, so the same link
                ' cannot be subtracted again.
                SQLCMD = "DELETE "
                SQLCMD = SQLCMD & " FROM " & KUL.tper & "sipbag"
                SQLCMD = SQLCMD & " WHERE "
                SQLCMD = SQLCMD & " a_fistur  = " & Val(fapr) & " and "
                SQLCMD = SQLCMD & " a_fisid   = " & Val(fid) & " and "
                SQLCMD = SQLCMD & " a_fissira = " & NULN(TTABLO, k, "a_sira") & " "
                SQL_KOS(SQLCMD, False)
            End If
        Next


        ' All these DELETE statements are joined into one command string and sent in a single
        ' SQL_KOS call. stkcdet comes before stkcmas. tbl_user_not takes no table prefix and is
        ' filtered by KUL.FIRMA as well as type and id.
        SQLCMD = " DELETE "
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "faturakapat"
        SQLCMD = SQLCMD & " WHERE (a_ftur = " & Val(fapr) & ") AND (a_fid = " & Val(fid) & ") "
        SQLCMD = SQLCMD & " DELETE FROM " & KUL.tper & "takdet"
        SQLCMD = SQLCMD & " WHERE (a_tur = " & Val(fapr) & ") AND (a_id = " & Val(fid) & ") "
        SQLCMD = SQLCMD & " DELETE FROM " & KUL.tfrm & "caritaksit"
        SQLCMD = SQLCMD & " WHERE (a_tur = " & Val(fapr) & ") AND (a_id = " & Val(fid) & ") "
        SQLCMD = SQLCMD & " DELETE FROM " & KUL.tper & "stkcdet "
        SQLCMD = SQLCMD & " WHERE a_tur = " & Val(fapr) & " AND a_id = " & Val(fid) & " "
        SQLCMD = SQLCMD & " DELETE FROM " & KUL.tper & "stkcmas "
        SQLCMD = SQLCMD & " WHERE a_tur = " & Val(fapr) & " AND a_id = " & Val(fid) & " "
        SQLCMD = SQLCMD & " DELETE FROM " & KUL.tper & "nots"
        SQLCMD = SQLCMD & " WHERE a_tur = " & Val(fapr) & " AND a_id = " & Val(fid) & " "
        SQLCMD = SQLCMD & " DELETE FROM " & KUL.tfrm & "stokparti "
        SQLCMD = SQLCMD & " WHERE "
        SQLCMD = SQLCMD & " (a_tur = " & Val(fapr) & ") AND "
        SQLCMD = SQLCMD & " (a_id = " & Val(fid) & ") "
        SQLCMD = SQLCMD & " DELETE FROM tbl_user_not WHERE a_tur= " & fapr & " and [a_tid ]= " & fid & " and a_firma= " & KUL.FIRMA
        SQL_KOS(SQLCMD, False)


        ' OTL_HizMas rows that pointed at this invoice get their invoice type and id reset to 0
        ' rather than deleted.
        SQLCMD = "UPDATE " & KUL.tfrm & "OTL_HizMas"
        SQLCMD = SQLCMD & " SET "
        SQLCMD = SQLCMD & " a_faturatur = 0 , "
        SQLCMD = SQLCMD & " a_faturaid = 0  "
        SQLCMD = SQLCMD & " WHERE "
        SQLCMD = SQLCMD & " a_faturatur = " & Val(fapr) & "  "
        SQLCMD = SQLCMD & " AND a_faturaid = " & Val(fid) & "  "
        SQL_KOS(SQLCMD, False)

        ' Button2's click handler is run with the same arguments once every delete and update has
        ' been issued.
        Button2_Click(sender, e)

    End Sub

    ''' <summary>
    ''' F5 in TextBox7 runs Button10's handler. Setting Handled stops the key from being processed
    ''' further.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Button10_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Opens the A_YARDIM lookup loaded with "AMBAR_Y". An empty KOD means nothing was chosen, so
    ''' the code, Tag and label stay as they were. The dialog is disposed either way.
    ''' </summary>
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        Dim YR As New A_YARDIM
        YR.YUKLE("AMBAR_Y")
        YR.ShowDialog()
        If YR.KOD <> "" Then
            Me.TextBox12.Text = YR.KOD
            Me.TextBox12.Tag = YR.ID
            Me.Label21.Text = YR.ADI
        End If
        YR.Dispose()
        Me.TextBox12.Focus()
    End Sub

    ''' <summary>
    ''' Tag and Label21 are looked up again from the ambar table by the typed a_kod, so hand-typed
    ''' codes and lookup picks both end up resolved the same way.
    ''' </summary>
    Public Sub TextBox12_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox12.LostFocus
        Me.TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", Me.TextBox12.Text))
        Me.Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", Me.TextBox12.Text)
    End Sub

    ''' <summary>
    ''' Enter moves focus from TextBox4 to ComboBox7 and is swallowed.
    ''' </summary>
    Private Sub TextBox4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            ComboBox7.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from TextBox11 to TextBox4, continuing the TextBox4 to ComboBox7 chain.
    ''' </summary>
    Private Sub TextBox11_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox4.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Reverses the order link of grid row Z on the open invoice, identified by FTUR.Tag and
    ''' K_ID.Text. Rows whose a_sipdur is not "1" return at once.
    ''' </summary>
    Sub Sip_Bag_Sil(ByVal Z As Integer)
        Dim SQLCMD As String = ""
        Dim K As New DataTable
        Dim KREF As New DataTable
        Dim k1 As Integer = 0


        If XGrid1.X_NULA(Z, "a_sipdur") <> "1" Then Return
        SQLCMD = " SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "sipbag"
        SQLCMD = SQLCMD & " WHERE "
        SQLCMD = SQLCMD & " a_fistur  = " & Val(FTUR.Tag) & " and "
        SQLCMD = SQLCMD & " a_fisid   = " & Val(K_ID.Text) & " and "
        SQLCMD = SQLCMD & " a_fissira = " & XGrid1.X_NULN(Z, "sira") & " "
        ' The link is found by the row's sira. The closed quantity is then lowered by the grid's
        ' smik value, not a quantity read from the database.
        K = SQL_TABLO(SQLCMD, "T", False, False, False)
        SQLCMD = ""
        SQLCMD = "Update " & KUL.tper & "sipdet"
        SQLCMD = SQLCMD & " SET a_kapamik = a_kapamik - " & XGrid1.X_NULD(Z, "smik")
        SQLCMD = SQLCMD & " WHERE (a_tur = " & NULN(K, 0, "a_siptur") & ") AND (a_id = " & NULN(K, 0, "a_sipid") & ") AND (a_sira = " & NULN(K, 0, "a_sipsira") & ")"
        SQL_KOS(SQLCMD, False)

        SQLCMD = "DELETE "
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "sipbag"
        SQLCMD = SQLCMD & " WHERE "
        SQLCMD = SQLCMD & " a_fistur  = " & Val(FTUR.Tag) & " and "
        SQLCMD = SQLCMD & " a_fisid   = " & Val(K_ID.Text) & " and "
        SQLCMD = SQLCMD & " a_fissira = " & XGrid1.X_NULN(Z, "sira") & " "
        SQL_KOS(SQLCMD, False)

        'siparis geri donuyorsa ve referans varsa
        If XGrid1.X_NULA(Z, "a_reftip") = "A" Then

            ' Lines of the same invoice whose a_refsira equals this row's sid are found, and each
            ' one's own order link is reversed too.
            SQLCMD = ""
            SQLCMD = "SELECT a_id,a_tur,a_sira ,a_mik"

            SQLCMD = SQLCMD & " FROM " & KUL.tper & "stkcdet"
            SQLCMD = SQLCMD & " WHERE a_refsira=" & XGrid1.X_NULN(Z, "sid")
            SQLCMD = SQLCMD & " AND a_tur  = " & Val(FTUR.Tag) & " "
            SQLCMD = SQLCMD & " AND a_id   = " & Val(K_ID.Text) & " "

            KREF = SQL_TABLO(SQLCMD, "T", False, False, False)

            ' Each referencing line gets the same steps as the main row: look up its sipbag link,
            ' subtract its database a_mik from the order line, then delete the link.
            For k1 = 0 To KREF.Rows.Count - 1
                SQLCMD = ""
                SQLCMD = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
                SQLCMD = SQLCMD & " FROM " & KUL.tper & "sipbag"
                SQLCMD = SQLCMD & " WHERE "
                SQLCMD = SQLCMD & " a_fistur  = " & NULN(KREF, k1, "a_tur") & " and "
                SQLCMD = SQLCMD & " a_fisid   = " & NULN(KREF, k1, "a_id") & " and "
                SQLCMD = SQLCMD & " a_fissira = " & NULN(KREF, k1, "a_sira") & " "
                K = SQL_TABLO(SQLCMD, "T", False, False, False)

                SQLCMD = ""
                SQLCMD = "Update " & KUL.tper & "sipdet"
                SQLCMD = SQLCMD & " SET a_kapamik = a_kapamik - " & NULD(KREF, k1, "a_mik")
                SQLCMD = SQLCMD & " WHERE (a_tur = " & NULN(K, 0, "a_siptur") & ") AND (a_id = " & NULN(K, 0, "a_sipid") & ") AND (a_sira = " & NULN(K, 0, "a_sipsira") & ")"
                SQL_KOS(SQLCMD, False)

                SQLCMD = "DELETE "
                SQLCMD = SQLCMD & " FROM " & KUL.tper & "sipbag"
                SQLCMD = SQLCMD & " WHERE "
                SQLCMD = SQLCMD & " a_fistur  = " & NULN(KREF, k1, "a_tur") & " and "
                SQLCMD = SQLCMD & " a_fisid   = " & NULN(KREF, k1, "a_id") & " and "
                SQLCMD = SQLCMD & " a_fissira = " & NULN(KREF, k1, "a_sira") & " "
                SQL_KOS(SQLCMD, False)
            Next

        End If


    End Sub

    ''' <summary>
    ''' Removes the selected lines of XGrid1 from the invoice. It refuses when Button7 is disabled
    ''' or TextBox7 is blank, and asks for confirmation first.
    ''' </summary>
    Sub HIZ_SEC_SIL()
        Dim SQLCMD As String = ""
        Dim KREF As New DataTable
        Dim SILS As Boolean = False

        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox7.Focus()
            Return
        End If

        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            Return
        End If

        If SORU("Dikkat", "Seçilen satırlar faturadan çıkartılacaktır", "HE") = XL_Hayir Then
            TextBox7.Focus()
            Return
        End If
        Dim i As Integer = 0
        ' A selected row is removed when its itur is nonzero and equals FTUR.Tag, or when its sid
        ' is 0. For example, with FTUR.Tag 5, a row with itur 5 is removed, but a row with itur 7
        ' and sid 12 is kept.
        For i = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(i).Selected = True Then

                ' Order links are reversed first, then T_kalem_sil gets the row's sira, sid and
                ' grid index.
                If XGrid1.X_NULN(i, "itur") <> 0 And Val(FTUR.Tag) = XGrid1.X_NULN(i, "itur") Then
                    Sip_Bag_Sil(i)
                    T_kalem_sil(XGrid1.X_NULN(i, "sira"), XGrid1.X_NULN(i, "sid"), i)
                Else
                    If XGrid1.X_NULN(i, "sid") = 0 Then
                        Sip_Bag_Sil(i)
                        T_kalem_sil(XGrid1.X_NULN(i, "sira"), XGrid1.X_NULN(i, "sid"), i)
                    Else
                        ' Unselecting the kept row keeps it out of DeleteSelectedRows below. SILS
                        ' records that at least one row was skipped.
                        SILS = True
                        XGrid1.GridView1.UnselectRow(i)
                    End If
                End If
            End If
        Next


        ' One warning covers every skipped row, however many there were.
        If SILS = True Then SORU("Uyarı", "Bağlı İrsaliye Satırları Silinemez.", "T")

        ' Only rows still selected are removed. If the grid ends up empty, a new row is added so
        ' it is never left without rows. Then T_TOPLAM_HESAPLA and belge_toplam recompute the
        ' totals.
        XGrid1.GridView1.DeleteSelectedRows()
        If XGrid1.Rows.Count <= 0 Then XGrid1.GridView1.AddNewRow()
        T_TOPLAM_HESAPLA()
        belge_toplam()
        XGrid1.Focus()

    End Sub

    ''' <summary>
    ''' Enter in TextBox14 moves focus to CbMs1 and is swallowed.
    ''' </summary>
    Private Sub TextBox14_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        If e.KeyChar = Chr(13) Then
            CbMs1.Focus()
            e.Handled = True
        End If
    End Sub

End Class
