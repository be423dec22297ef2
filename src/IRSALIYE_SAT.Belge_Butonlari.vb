' Button and key handlers for the sales waybill form: they leave the editor for the list, start a
' new document, fetch the next transaction number, delete a whole document with its order links,
' and remove selected item rows. The handlers share state through form controls. FTUR.Tag holds
' the document type, K_ID.Text the record id and KKON.Text whether the record is new.
' Button7.Enabled is treated as "not yet confirmed", because a disabled Button7 blocks edits.
' Enter-key handlers pass focus along the header fields into the item grid.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports eyaz.eyazdll4
Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

#Region "TUTAR HESAPLAMALARI"
    ''' <summary>
    ''' Leaves the document editor for the list. Any "No" answer to a guard question refocuses
    ''' TextBox9 and aborts the exit. Otherwise the handler calls Belge_Ac with the current type and
    ''' id, switches to the first tab and list group, and clears this user's scratch rows. It then
    ''' reloads through Button2_Click and restores the previously selected list row.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim A As String = ""
        Dim dptable As New DataTable
        ' An unconfirmed existing document only triggers the question when parameter "088"
        ' evaluates to 0.
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True Then
            If Val(Parametre(-1, "088")) = 0 Then
                If SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox9.Focus() : Exit Sub
            End If
        End If
        ' A new record only counts as started once K_ID holds a nonzero id.
        If KKON.Text = X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox9.Focus() : Exit Sub
        End If
        ' A confirmed document re-reads its a_yazsay count from the database. A value of 0
        ' triggers the unprinted warning, but only when parameter "005" equals XL_Evet.
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = False Then
            A = ""
            A = "SELECT a_tur, a_id, a_yazsay"
            A = A & " FROM " & KUL.tper & "stkhmas"
            A = A & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dptable = SQL_TABLO(A, "T", False, False, False)
            If NULN(dptable, 0, "a_yazsay") = 0 Then
                If Parametre(-1, "005") = XL_Evet Then
                    If SORU("Uyarı", "İrsaliyeyi yazdırmadınız.  Çıkmak İstiyormusunuz ? ", "HE") = XL_Hayir Then TextBox9.Focus() : Exit Sub
                End If
            End If
        End If

        Belge_Ac("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)

        TabControl1.SelectedTab = TabControl1.TabPages(0)
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        '''''''''' KALEMLERE BAK ''''''''''''
        A = ""
        ' Scratch rows are keyed by type, id and KUL.KOD, so other users' rows for the same
        ' document survive. This table is not prefixed with KUL.tper.
        A = "DELETE FROM tbl_fatklm"
        A = A & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_user = " & KUL.KOD & ")"
        SQL_KOS(A, False)
        Dim GG As Integer = 0
        ' The current list row is captured before the reload. If reading it throws, row 0 is used.
        Try
            GG = DGV1.X_Secili_Satir
        Catch ex As Exception
            GG = 0
        End Try
        Me.Button2_Click(sender, e)
        ' Reselecting can fail, for example when the list is shorter after the reload, so any
        ' error here is ignored.
        Try
            DGV1.GridView1.ClearSelection()

            DGV1.X_Secili_Satir = GG
            DGV1.Focus()
            DGV1.GridView1.SelectRow(GG)

        Catch ex As Exception

        End Try
        toplam_bul()
        DGV1.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        belge_duzelt()
        BFis_Kaydet.Enabled = True
    End Sub

    Private Sub Button6_Click_3(sender As Object, e As EventArgs) Handles Button6.Click
        Button6.Tag = "1" : 'Formun kapanacağını gösteriyor
        U_YONET.CIKART("Satış İrsaliyeleri")

        Me.Dispose()
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress

        ' KeyPress_DATE handles date typing first. Enter then moves on to TextBox19.
        KeyPress_DATE(TextBox5, e)
        If e.KeyChar = Chr(13) Then
            TextBox19.Focus() : e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    ''' <summary>
    ''' Fetches the next transaction number from TSAY.MAX_FIS_SCIRS for this document type and Drm.
    ''' </summary>
    Private Sub IslemNoGetir(ByVal Drm As Int64)
        ''''''' İŞLEM NOSU GETİRİYOR ''''''''
        Dim ID As Int64 = Val(FTUR.Tag)
        TextBox7.Text = TSAY.MAX_FIS_SCIRS(ID, Drm)
        ' For a new record, K_ID and its Tag receive the number before padding, so they hold the
        ' unpadded value.
        If KKON.Text = X_YENI_KAYIT Then K_ID.Text = TextBox7.Text : K_ID.Tag = K_ID.Text
        ' Left-pads to 10 digits, for example "123" becomes "0000000123". Values of 10 or more
        ' characters are left unchanged.
        If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) & TextBox7.Text
    End Sub

    ''' <summary>
    ''' Also run by F5 in TextBox7. A number is only fetched when TextBox7 is blank; otherwise focus
    ''' moves to TextBox8. A new record always gets a fresh document number from X_Belge_No and an
    ''' editable TextBox7.
    ''' </summary>
    Public Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ''''''' İŞLEM NOSU GETİRİYOR ''''''''

        Dim A As String = ""
        Dim dptable As New DataTable
        Dim FB As Int64 = Val(FTUR.Tag)

        If Trim(TextBox7.Text) = "" Then
            IslemNoGetir(0)
        Else
            TextBox8.Focus()
        End If
        If KKON.Text = X_YENI_KAYIT Then
            TextBox8.Text = X_Belge_No(FB)
            TextBox7.ReadOnly = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the screen for a new document through yeni_belge. It applies the same
    ''' unprinted-document warning as the exit path.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Dim A As String = ""
        Dim dptable As New DataTable
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = False Then
            A = ""
            A = "SELECT a_tur, a_id, a_yazsay"
            A = A & " FROM " & KUL.tper & "stkhmas"
            A = A & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dptable = SQL_TABLO(A, "T", False, False, False)
            If NULN(dptable, 0, "a_yazsay") = 0 Then
                If Parametre(-1, "005") = XL_Evet Then
                    If SORU("Uyarı", "İrsaliyeyi yazdırmadınız.  Ekranı Temizlemek İstiyormusunuz ? ", "HE") = XL_Hayir Then TextBox9.Focus() : Exit Sub
                End If
            End If
        End If
        yeni_belge("Button11")
    End Sub
    ''' <summary>
    ''' Deletes the document selected in the list. The guards are, in order: delete permission, a
    ''' selected row, nonzero type and id, the record still existing, database confirmation, the
    ''' lock check, the grid's a_kesin, and invoicing. After the user confirms, the handler logs the
    ''' row, unwinds order links line by line, deletes the related rows and refreshes the list.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim A As String = ""
        Dim FB As String = ""
        Dim FMID As String = ""
        Dim DUZ As Int64 = 0

        Dim dptable As New DataTable
        Dim DPREC As New DataTable
        Dim II As Integer = 0

        If Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub
        '''''''' seçili kayıt bulunuyor '''''''
        Try
            ' If there is no current cell, one of these reads throws and the catch shows the "not
            ' selected" warning. FB and FMID are strings holding the Val results.
            FB = Val(Trim(DGV1(("a_tur"), DGV1.CurrentCell.RowIndex).Value))
            FMID = Val(Trim(DGV1(("a_id"), DGV1.CurrentCell.RowIndex).Value))
            DUZ = Val(Trim(DGV1(("a_kesin"), DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try

        ' A zero type or id exits silently.
        If Val(FB) = 0 Or Val(FMID) = 0 Then Exit Sub


        A = ""
        ' The master row is re-read because the list may be stale. Another user may have deleted
        ' or confirmed the document since it was loaded.
        A = "SELECT a_tur, a_id, a_kesin" &
                    " FROM " & KUL.tper & "stkcmas" &
                    " WHERE  (a_tur = " & Val(FB) &
                    ") AND (a_id = " & Val(FMID) & ")"
        dptable = SQL_TABLO(A, "T", False, False, False)
        If dptable.Rows.Count = 0 Then
            SORU("Uyarı", "Silinmek istenilen belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If NULN(dptable, 0, "a_kesin") = 1 Then
            SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız. Başka bir kullanıcı onaylamış olabilir.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If Belge_Kilitli_mi("IRSALIYE", Val(FB), Val(FMID), 0) Then
            SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        ' DUZ comes from the grid row, whereas the check above uses the database value.
        If DUZ <> 0 Then
            SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If FATURALI_MI(Val(FB), Val(FMID)) Then
            SORU("Uyarı", "Faturalaştırılmış irsaliye Silinemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If SORU("Dikkat", "Belgeyi silmek istiyormusunuz ? ", "HE") = XL_Hayir Then TextBox1.Focus() : Exit Sub
        '''''''''''''''''''''log Kaydımız''''''''''''''''
        Dim LL As String = ""
        LL = ""
        LL = LL & "Tür Id        : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur") & vbCrLf
        LL = LL & "Tür Adı       : " & "Satış İrsaliyesi" & vbCrLf
        LL = LL & "Kayıt Id      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & vbCrLf
        LL = LL & "İşlem No      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod") & vbCrLf
        LL = LL & "Belge Nosu    : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno") & vbCrLf
        LL = LL & "İşlem Tarihi  : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tarih") & vbCrLf
        LL = LL & "Cari Kodu     : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "c_kod") & vbCrLf
        LL = LL & "Cari Adı      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "c_adi") & vbCrLf
        LL = LL & " * Kdv Toplam : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kdvtop") & vbCrLf
        LL = LL & " * Gen Toplam : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tuttop") & vbCrLf
        Sil_Log("Satış İrsaliyesi", "Silindi", Val(FB), Val(FMID), NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod"), NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno"), "Satış İrsaliyesi", LL)
        A = ""
        A = "SELECT a_tur, a_id, a_sira, a_mik "
        A = A & " FROM " & KUL.tper & "stkcdet"
        A = A & " WHERE a_tur = " & Val(FB) & " AND a_id = " & Val(FMID) & ""
        dptable = SQL_TABLO(A, "T", False, False, False)
        ' Each detail line may be linked to an order line through sipbag.
        For II = 0 To dptable.Rows.Count - 1
            A = ""
            A = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            A = A & " FROM " & KUL.tper & "sipbag"
            A = A & " WHERE "
            A = A & " a_fistur  = " & Val(FB) & " and "
            A = A & " a_fisid   = " & Val(FMID) & " and "
            A = A & " a_fissira = " & NULN(dptable, II, "a_sira") & " "
            DPREC = SQL_TABLO(A, "T", False, False, False)
            If DPREC.Rows.Count <> 0 Then
                A = ""
                A = "Update " & KUL.tper & "sipdet"
                ' Gives back the line's quantity to the order's closed amount: a_kapamik 10 with
                ' a_mik 4 leaves 6. Only the first matching link row in DPREC is used for this
                ' update.
                A = A & " SET a_kapamik = a_kapamik - " & NULD(dptable, II, "a_mik")
                A = A & " WHERE (a_tur = " & NULN(DPREC, 0, "a_siptur") & ") AND (a_id = " & NULN(DPREC, 0, "a_sipid") & ") AND (a_sira = " & NULN(DPREC, 0, "a_sipsira") & ")"
                SQL_KOS(A, False)
                ' Removes every link row for this waybill line.
                A = "DELETE "
                A = A & " FROM " & KUL.tper & "sipbag"
                A = A & " WHERE "
                A = A & " a_fistur  = " & Val(FB) & " and "
                A = A & " a_fisid   = " & Val(FMID) & " and "
                A = A & " a_fissira = " & NULN(dptable, II, "a_sira") & " "
                SQL_KOS(A, False)
            End If
        Next
        ' Deletion runs details, master, notes, then stock lots. The lot table uses the KUL.tfrm
        ' prefix rather than KUL.tper.
        A = "DELETE FROM " & KUL.tper & "stkcdet"
        A = A & " WHERE a_tur = " & Val(FB) & " AND a_id = " & Val(FMID) & ""
        SQL_KOS(A)
        A = "DELETE FROM " & KUL.tper & "stkcmas"
        A = A & " WHERE a_tur = " & Val(FB) & " AND a_id = " & Val(FMID) & ""
        SQL_KOS(A)

        A = "DELETE FROM " & KUL.tper & "nots"
        A = A & " WHERE a_tur = " & Val(FB) & " AND a_id = " & Val(FMID) & ""
        SQL_KOS(A)
        A = ""
        A = "DELETE FROM " & KUL.tfrm & "stokparti"
        A = A & " WHERE "
        A = A & " (a_tur = " & Val(FB) & ") AND "
        A = A & " (a_id = " & Val(FMID) & ")"
        SQL_KOS(A, False)
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter moves focus along a chain: TextBox7 to Button10, TextBox8 to TextBox5, TextBox4 to
    ''' TextBox11 to Button2, and TextBox12 to TextBox9 to the item grid.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Chr(13) Then
            Button10.Focus() : e.Handled = True
        End If
    End Sub
#End Region

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox5.Focus() : e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps to the first item row's skod column. Errors, such as an empty grid, are ignored.
    ''' </summary>
    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Chr(13) Then
            Try
                XGrid1.Focus()
                XGrid1.GridView1.Focus()
                XGrid1.GridView1.FocusedRowHandle = 0
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
            Catch ex As Exception

            End Try
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Opens the warehouse picker. Only a nonempty chosen code overwrites the code, its id in Tag
    ''' and the name label.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim AMY As New A_YARDIM
        AMY.YUKLE("AMBAR_Y")
        AMY.ShowDialog()
        If AMY.KOD <> "" Then
            TextBox12.Text = AMY.KOD
            TextBox12.Tag = AMY.ID
            Label21.Text = AMY.ADI
        End If
        AMY.Dispose()
        TextBox12.Focus()
    End Sub

    ''' <summary>
    ''' Re-resolves the id and name from the ambar table by the typed code. This also runs after the
    ''' picker when focus leaves, so both ways of entering a code end in the same lookup.
    ''' </summary>
    Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            TextBox4.Focus() : e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub


    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox11.Focus() : e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            Button2.Focus() : e.Handled = True
        End If
    End Sub

    Private Sub TextBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox12.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox9.Focus() : e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected item rows. The guards are a blank transaction number, a confirmed
    ''' document, and the user declining.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim jj As Integer = 0
        Dim A As String = ""
        Dim dpmas As New DataTable
        Dim dprec As New DataTable
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
        ElseIf Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
        ElseIf MKUTU("Seçilen Satırın Fişden Çıkartılmasını İstiyormusunu?", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        Else
            ' Rows flagged a_sipdur "1" have their order link removed before the item is deleted
            ' by sira and index. Grid rows are only removed after the loop, so the indexes stay
            ' valid while iterating.
            For II As Int32 = 0 To XGrid1.RowCount - 1
                If XGrid1.Rows(II).Selected = True Then
                    If XGrid1.X_NULA(II, "a_sipdur") = "1" Then
                        Sip_Bag_Sil(II)
                    End If
                    T_kalem_sil(XGrid1.X_NULN(II, "sira"), II)
                End If
            Next
            XGrid1.GridView1.DeleteSelectedRows()
            ' When no rows remain, a blank row is added so entry can continue. Line and document
            ' totals are then recomputed.
            If XGrid1.Rows.Count > 0 Then
            Else
                XGrid1.GridView1.AddNewRow()
            End If
            T_TOPLAM_HESAPLA()
            belge_toplam()
            TextBox1.Focus()
            XGrid1.Focus()
        End If
    End Sub
End Class
