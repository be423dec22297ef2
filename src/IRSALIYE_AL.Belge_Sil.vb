' Code-behind for a purchase delivery-note form ("Mal Alım İrsaliyesi"). It covers the buttons for
' editing, new record, closing and numbering, deleting a note, checking for duplicate document
' numbers, warehouse lookup, and moving between fields with Enter. Deletion first reads the
' selected row of DGV1 and re-reads the master row from the database. It refuses if the note is
' approved, locked or invoiced, then asks for confirmation and writes a log. After that it
' reverses order links line by line and deletes details, master, notes and batch rows in that
' order. Finally it calls Button2_Click. Numbering uses FTUR.Tag as the document type, and
' KKON.Text compared with eyaz.X_YENI_KAYIT as the new-record flag.
Imports eyaz
Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' BFis_Kaydet is enabled only after belge_duzelt has run.
        belge_duzelt()
        BFis_Kaydet.Enabled = True
    End Sub

    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        ' The "Alış İrsaliyeleri" entry is removed through genel.U_YONET.CIKART before the form is
        ' disposed.
        genel.U_YONET.CIKART("Alış İrsaliyeleri")
        MyBase.Dispose()
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        ' KeyPress_DATE sees every keystroke first. Enter then jumps to TextBox19 and is marked
        ' handled so no other handler acts on it.
        eyaz.KeyPress_DATE(TextBox5, e)
        If e.KeyChar = Chr(13) Then
            TextBox19.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        eyaz.KeyDown_DATE(TextBox5, e)

    End Sub

    Public Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Val turns a missing or non-numeric FTUR.Tag into 0, so the type passed on is never an
        ' error.
        Dim ftr_ As Int64 = CDbl(Val(FTUR.Tag)), kftr As String = ""
        Dim tablo As New DataTable

        ' An empty operation number gets a freshly generated one. Otherwise focus moves on, and in
        ' new-record mode the document number is filled from X_Belge_No for this type and TextBox7
        ' becomes editable.
        If Trim(TextBox7.Text) = "" Then
            IslemNoGetir(0)
        Else
            TextBox8.Focus()
            If KKON.Text = eyaz.X_YENI_KAYIT Then
                TextBox8.Text = eyaz.X_Belge_No(ftr_)
                TextBox7.ReadOnly = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Takes the number from TSAY.MAX_FIS_SGIRS for the type and Drm. In new-record mode it copies
    ''' the number into K_ID before padding, so K_ID holds the unpadded value.
    ''' </summary>
    Private Sub IslemNoGetir(ByVal Drm As Long)
        Dim ftr_ As Int64 = CDbl(Val(FTUR.Tag))
        TextBox7.Text = CStr(TSAY.MAX_FIS_SGIRS(ftr_, Drm))
        If KKON.Text = eyaz.X_YENI_KAYIT Then
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
        End If
        ' Left-pads with zeros to ten characters: 57 becomes "0000000057". A result that is
        ' already ten or more characters is left unchanged.
        If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) & TextBox7.Text
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        yeni_belge("Button11")
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' genel.Kayit_Silebilirmi must allow deletion on this form, or nothing below runs.
        If genel.Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If

        Dim Ssql As String, s_tur_id As String, s_id As String, aktr As Long
        Dim tablo, table2 As New DataTable
        Dim satir As Integer = 0, ssrs As String

        ' With no current cell, CurrentCell is Nothing and the access throws, which is reported as
        ' "no record selected". Empty cells become 0 through Val.
        Try
            s_tur_id = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            s_id = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
            aktr = Val(Trim(DGV1.Item("a_kesin", DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            eyaz.SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try

        ' A zero type or id ends the delete silently, with no message.
        If Val(s_tur_id) = 0 Or Val(s_id) = 0 Then Exit Sub
        Ssql = ""

        ' The master row is read again from the database because the grid can be stale. The checks
        ' below use this fresh copy to catch another user's delete or approval.
        Ssql = "SELECT a_tur, a_id, a_kesin"
        Ssql += " FROM " & eyaz.KUL.tper & "stkgmas"
        Ssql += " WHERE " & " (a_tur = " & Val(s_tur_id) & ")" & " AND (a_id = " & Val(s_id) & ")"
        tablo = eyaz.SQL_TABLO(Ssql, "T", False, False, False)

        If tablo.Rows.Count = 0 Then
            eyaz.SORU("Uyarı", "Silinmek istenilen belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' The database flag is checked for the value 1. The grid flag below rejects any non-zero
        ' value.
        If eyaz.NULN(tablo, 0, "a_kesin") = 1 Then
            eyaz.SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız. Başka bir kullanıcı onaylamış olabilir.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' A document that eyaz.Belge_Kilitli_mi reports as locked for "IRSALIYE" cannot be
        ' deleted.
        If eyaz.Belge_Kilitli_mi("IRSALIYE", Val(s_tur_id), Val(s_id), 0) = True Then
            eyaz.SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If aktr <> 0 Then
            eyaz.SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' A note that FATURALI_MI reports as invoiced is never deleted.
        If FATURALI_MI(Val(s_tur_id), Val(s_id)) = True Then
            eyaz.SORU("Uyarı", "Faturalaştırılmış irsaliye Silinemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If


        ' Only an explicit XL_Hayir answer cancels; any other answer continues with the delete.
        If eyaz.SORU("Dikkat", "Belgeyi silmek istiyormusunuz ? ", "HE") = eyaz.XL_Hayir Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' The summary text is built from the grid row and logged through Sil_Log before any delete
        ' statement runs, so the log keeps values that are removed below.
        ssrs = ""
        ssrs = ""
        ssrs += "Tür Id        : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur") & vbCrLf
        ssrs += "Tür Adı       : Mal Alım İrsaliyesi" & vbCrLf
        ssrs += "Kayıt Id      : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & vbCrLf
        ssrs += "İşlem No      : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod") & vbCrLf
        ssrs += "Belge Nosu    : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno") & vbCrLf
        ssrs += "İşlem Tarihi  : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tarih") & vbCrLf
        ssrs += "Cari Kodu     : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "c_kod") & vbCrLf
        ssrs += "Cari Adı      : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "c_adi") & vbCrLf
        ssrs += " * Kdv Toplam : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kdvtop") & vbCrLf
        ssrs += " * Gen Toplam : " & eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tuttop") & vbCrLf

        eyaz.Sil_Log("Alış İrsaliyesi", "Silindi", Val(s_tur_id), Val(s_id), eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod"), eyaz.NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno"), "Mal Alım İrsaliyesi", ssrs)

        ' The detail lines are loaded first because their line numbers (a_sira) and quantities
        ' (a_mik) are needed to undo order closing before the lines are deleted.
        Ssql = ""
        Ssql = "SELECT a_tur, a_id, a_sira, a_mik "
        Ssql += " FROM " & KUL.tper & "stkgdet"
        Ssql += " WHERE a_tur = " & Val(s_tur_id) & " AND a_id = " & Val(s_id) & ""
        Ssql = Ssql & ""
        tablo = eyaz.SQL_TABLO(Ssql, "T", False, False, False)

        ' For each detail line, a sipbag link to an order line is looked up. If one exists, the
        ' quantity is subtracted from that order line's a_kapamik and the links are removed.
        ' Example: a_kapamik 30 and a line quantity of 10 leave 20.
        For satir = 0 To tablo.Rows.Count - 1
            Ssql = ""
            Ssql = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            Ssql += " FROM " & KUL.tper & "sipbag"
            Ssql += " WHERE "
            Ssql += " a_fistur  = " & Val(s_tur_id) & " and "
            Ssql += " a_fisid   = " & Val(s_id) & " and "
            Ssql += " a_fissira = " & eyaz.NULN(tablo, satir, "a_sira") & " "

            table2 = eyaz.SQL_TABLO(Ssql, "T", False, False, False)
            If table2.Rows.Count <> 0 Then
                Ssql = ""
                Ssql = "Update " & KUL.tper & "sipdet"
                Ssql += " SET a_kapamik = a_kapamik - " & eyaz.NULD(tablo, satir, "a_mik") & ""
                ' Only row 0 of the link table decides which order line is reduced, while the
                ' DELETE below removes every link row for this detail line.
                Ssql += " WHERE (a_tur = " & eyaz.NULN(table2, 0, "a_siptur") & ")" & " AND (a_id = " & eyaz.NULN(table2, 0, "a_sipid") & ") AND (a_sira = " & eyaz.NULN(table2, 0, "a_sipsira") & ")"
                eyaz.SQL_KOS(Ssql, False)

                Ssql = "DELETE "
                Ssql += " FROM " & KUL.tper & "sipbag"
                Ssql += " WHERE "
                Ssql += " a_fistur  = " & Val(s_tur_id) & " and "
                Ssql += " a_fisid   = " & Val(s_id) & " and "
                Ssql += " a_fissira = " & eyaz.NULN(tablo, satir, "a_sira") & " "
                eyaz.SQL_KOS(Ssql, False)
            End If
        Next


        ' Details are deleted before the master row, then notes, then batch rows. The batch table
        ' stokparti uses the KUL.tfrm prefix, while the other tables use KUL.tper.
        Ssql = "DELETE FROM " & KUL.tper & "stkgdet"
        Ssql += " WHERE a_tur = " & Val(s_tur_id) & " AND a_id = " & Val(s_id) & ""
        Ssql = Ssql & ""
        eyaz.SQL_KOS(Ssql)

        Ssql = "DELETE FROM " & KUL.tper & "stkgmas"
        Ssql += " WHERE a_tur = " & Val(s_tur_id) & " AND a_id = " & Val(s_id) & ""
        Ssql = Ssql & ""
        eyaz.SQL_KOS(Ssql)

        Ssql = "DELETE FROM " & KUL.tper & "nots"
        Ssql += " WHERE a_tur = " & Val(s_tur_id) & " AND a_id = " & Val(s_id) & ""
        Ssql = Ssql & ""
        eyaz.SQL_KOS(Ssql)

        Ssql = ""
        Ssql = "DELETE FROM " & KUL.tfrm & "stokparti"
        Ssql += " WHERE "
        Ssql += " (a_tur = " & Val(s_tur_id) & ") AND "
        Ssql += " (a_id = " & Val(s_id) & ")"
        eyaz.SQL_KOS(Ssql, False)



        ' Runs after all deletes have been issued, with the click's own sender and arguments.
        Button2_Click(sender, e)
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Chr(13) Then
            Button10.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox8_LostFocus(sender As Object, e As EventArgs) Handles TextBox8.LostFocus
        Dim Ssql As String = ""
        Dim Table As New DataTable

        ' Parameter "083" selects the duplicate rule for the document number. 0 means no check, 1
        ' means a clash with the same current account, and 2 means a clash with any account. Both
        ' checks compare within the same type and exclude the record in K_ID.
        Select Case Val(eyaz.Parametre(-1, "083"))
            Case 0 ' belge no değişmez
            Case 1 ' aynı cari,aynı fiş farklı tarih

                ' Rule 1 runs only when an account is chosen (TextBox19.Tag non-zero) and a number
                ' is typed. The doubled quotes keep an apostrophe in the number inside the N''
                ' literal.
                If Val(TextBox19.Tag) <> 0 And TextBox8.Text <> "" Then
                    Ssql = ""
                    Ssql = "SELECT     a_tur, a_bno, a_tarih, a_cari_id"
                    Ssql += " FROM " & KUL.tper & "stkgmas"
                    Ssql += " WHERE "
                    Ssql += " (a_tur = " & Val(FTUR.Tag) & ") "
                    Ssql += " AND (a_id <> " & Val(K_ID.Text) & ") "
                    Ssql += " AND (a_cari_id = " & Val(TextBox19.Tag) & ") "
                    Ssql += " AND (a_bno = N'" & Replace(TextBox8.Text, "'", "''") & "')"
                    Table = eyaz.SQL_TABLO(Ssql, "T", False, False, False)
                    If Table.Rows.Count <> 0 Then
                        ' If TextBox8 is enabled, it is disabled while the warning shows and focus
                        ' moves to TextBox9, then enabled again. The warning quotes the date of
                        ' the first matching document.
                        If TextBox8.Enabled = True Then
                            TextBox8.Enabled = False
                            eyaz.MKUTU("Kullandığınız Belge Numarası " & eyaz.NULA(Table, 0, "a_tarih") & " tarihli başka bir evrakda kullanılmıştır. Kontrol Ediniz.", "T", "Uyarı")
                            TextBox9.Focus()
                            TextBox8.Enabled = True
                        Else
                            eyaz.MKUTU("Kullandığınız Belge Numarası " & eyaz.NULA(Table, 0, "a_tarih") & " tarihli başka bir evrakda kullanılmıştır. Kontrol Ediniz.", "T", "Uyarı")
                            TextBox9.Focus()
                        End If
                    End If
                End If

            Case 2 'aynı fiş
                ' Same query as rule 1, but without the account filter, so a number used by any
                ' other note of this type triggers the warning.
                If TextBox8.Text <> "" Then
                    Ssql = ""
                    Ssql = "SELECT     a_tur, a_bno, a_tarih, a_cari_id"
                    Ssql += " FROM " & KUL.tper & "stkgmas"
                    Ssql += " WHERE "
                    Ssql += " (a_tur = " & Val(FTUR.Tag) & ") "
                    Ssql += " AND (a_id <> " & Val(K_ID.Text) & ") "

                    Ssql += " AND (a_bno = N'" & Replace(TextBox8.Text, "'", "''") & "')"
                    Table = eyaz.SQL_TABLO(Ssql, "T", False, False, False)
                    If Table.Rows.Count <> 0 Then
                        If TextBox8.Enabled = True Then
                            TextBox8.Enabled = False
                            eyaz.MKUTU("Kullandığınız Belge Numarası " & eyaz.NULA(Table, 0, "a_tarih") & " tarihli başka bir evrakda kullanılmıştır. Kontrol Ediniz.", "T", "Uyarı")
                            TextBox9.Focus()
                            TextBox8.Enabled = True
                        Else
                            eyaz.MKUTU("Kullandığınız Belge Numarası " & eyaz.NULA(Table, 0, "a_tarih") & " tarihli başka bir evrakda kullanılmıştır. Kontrol Ediniz.", "T", "Uyarı")
                            TextBox9.Focus()
                        End If
                    End If
                End If
        End Select

    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress

        If e.KeyChar = Chr(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress

        If e.KeyChar = Chr(13) Then

            ' Moves focus to the first row of the grid, in the skod column. Any exception is
            ' swallowed, so Enter is still marked handled.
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
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        ' F5 in the operation-number box does the same as clicking Button10.
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Opens the "AMBAR_Y" lookup. Only a non-empty KOD overwrites the code, the id tag and the
        ' name label, and cancelling leaves them unchanged.
        Dim YRD As New A_YARDIM

        YRD.YUKLE("AMBAR_Y")
        YRD.ShowDialog()
        If YRD.KOD <> "" Then
            TextBox12.Text = YRD.KOD
            TextBox12.Tag = YRD.ID
            Label21.Text = YRD.ADI
        End If

        YRD.Dispose()
        ' Focus returns to TextBox12, so its LostFocus later resolves the id and name again from
        ' the code.
        TextBox12.Focus()
    End Sub

    Public Sub TextBox12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.LostFocus

        ' Two lookups in the KUL.tfrm "ambar" table by a_kod give the id and the name. Both run on
        ' every focus loss and overwrite what the dialog set.
        TextBox12.Tag = eyaz.VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
        Label21.Text = eyaz.VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' Enter moves to TextBox4 and is consumed. No Handles clause is attached here.
        If e.KeyChar = Chr(13) Then
            TextBox4.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Enter moves along the fixed field order TextBox4, TextBox11, Button2, and each step marks
    ''' the key handled.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress

        If e.KeyChar = Chr(13) Then
            TextBox11.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged

    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            Button2.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        ' Enter moves from the warehouse code to TextBox9, which then leads into the grid.
        If e.KeyChar = Chr(13) Then
            TextBox9.Focus()
            e.Handled = True
        End If
    End Sub
End Class
