' Manages the documents attached to the current record on this form: adding, editing, deleting and
' opening files, plus a few filter toggles and a report button. Button33 (add) and Button37 (edit)
' fill the GroupBox3 editor and set Button40's caption to "Ekle" or "Kaydet". Button40 then
' inserts or updates a row in the dokuman table and reloads DGV3 through DOKUMAN_BUL. Added files
' are copied into the folder from parameter "037" plus a subfolder named by the firm number, under
' a generated name. Delete and view build the same path from a_s_dosya. DGV3 is disabled while the
' editor is open and re-enabled by Button39 or a completed Button40.
Imports eyaz.eyazdll4
Partial Public Class CARI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a document group from the DOKUMANG dialog. A nonzero KOD stores the id in Tag and ADI
    ''' as text. Otherwise both are reset, so the later Val(D_GRUP.Tag) writes a_gid as 0.
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        Dim FR As New DOKUMANG
        FR.ShowDialog()
        If FR.KOD <> 0 Then
            D_GRUP.Tag = FR.KOD
            D_GRUP.Text = FR.ADI
        Else
            D_GRUP.Tag = "0"
            D_GRUP.Text = ""
        End If
        ' KOD and ADI are read before this point, so disposing the dialog here is after its last
        ' use.
        FR.Dispose()
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        ' Documents are keyed by K_ID, so an unsaved record has no id to attach them to.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kayıt Tamamlanmadan Döküman Eklenemez. ", "T")
            TextBox2.Focus()
            Exit Sub
        End If
        ' The grid is locked so the selected row cannot change while the editor is open.
        DGV3.Enabled = False
        GroupBox3.Visible = True
        D_BELGENO.Text = ""
        D_ADI.Text = ""
        D_TARIH.TextBox1.Text = TTAR.TARIH()
        D_ORJINAL.Text = ""
        D_ARSIV.Text = ""
        D_GRUP.Tag = "0"
        D_GRUP.Text = ""
        D_ACIKLAMA.Text = ""
        ' Button40's caption doubles as its mode flag: "Ekle" inserts and "Kaydet" updates. Tag
        ' "0" means no existing row is being edited.
        Button40.Text = "Ekle"
        Button40.Tag = "0"
        D_BELGENO.Focus()
    End Sub
    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        GroupBox3.Visible = False
        DGV3.Enabled = True
    End Sub
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim i, uzunluk, noktalen As Integer
        Dim SQLS As String = ""
        Dim TBL As New DataTable
        Dim VEG_VERSIYON_NO As Long = 0
        Dim yenidosyaismi As String = ""
        Dim dosyauzantisi As String = ""

        ' The two If blocks are independent and compare against exact caption strings, so any
        ' other caption skips straight to the refresh.
        If Button40.Text = "Ekle" Then
            EVRAK_KLASORU = Parametre(-1, "037")

            ' The new a_id is the largest a_id among this record's 'C' rows plus one. For example,
            ' existing ids 1, 2 and 5 give 6. The same number is used in the archived file name.
            SQLS = "SELECT MAX(a_id) AS EB_ID"
            SQLS += " FROM " & KUL.tfrm & "dokuman"
            SQLS += " WHERE (a_rtur = N'C') AND (a_rid = " & Val(K_ID.Text) & ")"
            TBL = SQL_TABLO(SQLS, "T", False, False, False)
            VEG_VERSIYON_NO = NULN(TBL, 0, "EB_ID") + 1

            ' With no original file chosen, no copy happens and yenidosyaismi stays empty, so the
            ' row is saved with an empty a_s_dosya.
            If D_ORJINAL.Text <> "" Then
                uzunluk = Len(D_ORJINAL.Text)
                ' Scans backwards for the extension dot and stops at the first path separator, so
                ' a dot in a folder name is ignored. For "C:\a.b\file", noktalen stays 0 and no
                ' extension is added.
                For i = uzunluk To 1 Step -1
                    If Mid(D_ORJINAL.Text, i, 1) = "\" Or Mid(D_ORJINAL.Text, i, 1) = "/" Then Exit For
                    If Mid(D_ORJINAL.Text, i, 1) = "." Then
                        noktalen = i
                        Exit For
                    End If
                Next
                ' Example: "C:\docs\rapor.pdf" with firm 3, K_ID 12 and version 6 gives
                ' "3-C-12-6.pdf".
                If noktalen <> 0 Then
                    dosyauzantisi = Trim(Mid(D_ORJINAL.Text, noktalen + 1, Len(D_ORJINAL.Text)))
                    yenidosyaismi = Val(KUL.FIRMA) & "-C-" & Val(K_ID.Text) & "-" & VEG_VERSIYON_NO & ""
                    yenidosyaismi += "." & dosyauzantisi
                Else
                    yenidosyaismi = Val(KUL.FIRMA) & "-C-" & Val(K_ID.Text) & "-" & VEG_VERSIYON_NO & ""
                End If
                ' The copy overwrites any existing file of that name. Any failure is treated as a
                ' missing folder: the user is offered folder creation and one retry. Declining or
                ' a second failure exits before the INSERT, leaving the editor open.
                Try
                    System.IO.File.Copy(D_ORJINAL.Text, EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & yenidosyaismi, True)
                Catch ex As Exception
                    If SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü bulunamıyor.", L_LISAN) & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & Sozlukde_Bul(" Şimdi Oluşturulsun mu ?", L_LISAN), "EH") = XL_Evet Then
                        Try
                            System.IO.Directory.CreateDirectory(EVRAK_KLASORU & Val(KUL.FIRMA) & "\")
                            System.IO.File.Copy(D_ORJINAL.Text, EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & yenidosyaismi, True)
                        Catch exx As Exception
                            SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü Oluşturulamıyor.", L_LISAN) & vbNewLine & vbNewLine & exx.Message, "T")
                            Exit Sub
                        End Try
                    Else
                        Exit Sub
                    End If
                End Try
            End If

            ' a_id is written explicitly rather than generated by the database. Both the creation
            ' and modification user, date and time fields are filled with the current values. Text
            ' values have single quotes doubled and numeric values pass through Val.
            SQLS = "INSERT INTO " & KUL.tfrm & "dokuman (a_rtur, a_rid, a_id, a_gid, a_no, a_tarih, a_adi, a_ack, a_i_dosya, a_s_dosya, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            SQLS += " VALUES "
            SQLS += " ( "
            SQLS += " 'C', "
            SQLS += " " & Val(K_ID.Text) & ", "
            SQLS += " " & VEG_VERSIYON_NO & ", "
            SQLS += " " & Val(D_GRUP.Tag) & ", "
            SQLS += " N'" & Replace(D_BELGENO.Text, "'", "''") & "', "
            SQLS += " N'" & D_TARIH.TarihUk & "', "
            SQLS += " N'" & Replace(D_ADI.Text, "'", "''") & "', "
            SQLS += " N'" & Replace(D_ACIKLAMA.Text, "'", "''") & "', "
            SQLS += " N'" & Replace(D_ORJINAL.Text, "'", "''") & "', "
            SQLS += " N'" & Replace(yenidosyaismi, "'", "''") & "', "
            SQLS += " " & Val(KUL.KOD) & ", "
            SQLS += " N'" & TTAR.TR2UK(TTAR.TARIH) & "', "
            SQLS += " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString & "', "
            SQLS += " " & Val(KUL.KOD) & ", "
            SQLS += " N'" & TTAR.TR2UK(TTAR.TARIH) & "', "
            SQLS += " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString & "' "
            SQLS += " ) "
            SQL_KOS(SQLS, False)
        End If

        ' The row is found by the record id and the a_id held in Button40.Tag. No file is copied
        ' on this path, and a_s_dosya is written from D_ARSIV exactly as displayed.
        If Button40.Text = "Kaydet" Then
            SQLS = "UPDATE " & KUL.tfrm & "dokuman "
            SQLS += " SET "
            SQLS += " a_gid   = " & Val(D_GRUP.Tag) & " , "
            SQLS += " a_no      = N'" & Replace(D_BELGENO.Text, "'", "''") & "' , "
            SQLS += " a_tarih   = N'" & D_TARIH.TarihUk() & "' , "
            SQLS += " a_adi     = N'" & Replace(D_ADI.Text, "'", "''") & "' , "
            SQLS += " a_ack     = N'" & Replace(D_ACIKLAMA.Text, "'", "''") & "' , "
            SQLS += " a_i_dosya = N'" & Replace(D_ORJINAL.Text, "'", "''") & "' , "
            SQLS += " a_s_dosya = N'" & Replace(D_ARSIV.Text, "'", "''") & "' , "
            SQLS += " a_muser   = " & Val(KUL.KOD) & " , "
            SQLS += " a_mdate   = N'" & TTAR.TR2UK(TTAR.TARIH) & "' , "
            SQLS += " a_mtime   = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString() & "'  "
            SQLS += " WHERE ("
            SQLS += " a_rtur = N'C' AND  "
            SQLS += " a_rid  = " & Val(K_ID.Text) & " AND "
            SQLS += " a_id   = " & Val(Button40.Tag) & " )"

            SQL_KOS(SQLS, False)
        End If

        ' Reloads the grid for the 'C' rows of this record so the insert or update becomes
        ' visible.
        DOKUMAN_BUL("C", Val(K_ID.Text))

        GroupBox3.Visible = False
        DGV3.Enabled = True
    End Sub
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        ' Lets the user choose the original file; its full path goes into D_ORJINAL and is copied
        ' only when Button40 runs in add mode.
        Dim OpenFileDialog1 As New System.Windows.Forms.OpenFileDialog
        ' The current directory is saved and restored because the file dialog can change it, which
        ' would affect later relative paths.
        Dim eskiKlasor As String = CurDir()
        OpenFileDialog1.Filter = "Tüm Dökümanlar (*.*)|*.*"
        OpenFileDialog1.FilterIndex = 1
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then D_ORJINAL.Text = OpenFileDialog1.FileName.ToString
        D_ORJINAL.Focus()
        ChDir(eskiKlasor)
        OpenFileDialog1.Dispose()
    End Sub

    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        Dim DKRID As Long = 0
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kayıt Tamamlanmadan Döküman Düzeltilemez. ", "T")
            TextBox2.Focus()
            Exit Sub
        End If
        ' Editing requires the user's a_cduzelt flag in tbl_user to equal XL_Evet.
        If VT_BILGI("tbl_user", "a_id", "a_cduzelt", Val(KUL.KOD)) <> XL_Evet Then
            SORU("Uyarı", "Cari kartdaki verileri düzeltme yetkiniz yok.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        ' CurrentCell is Nothing when the grid has no rows, so the exception path falls back to 0,
        ' which is reported as "no selection".
        Try
            DKRID = Val(DGV3.Item("a_id", DGV3.CurrentCell.RowIndex).Value)
        Catch ex As Exception
            DKRID = 0
        End Try
        If DKRID = 0 Then
            SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş", "T")
            DGV3.Focus()
            Exit Sub
        End If
        DGV3.Enabled = False
        GroupBox3.Visible = True
        D_BELGENO.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_no")
        D_ADI.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_adi")
        ' The date goes straight into the inner text box exactly as stored in the grid column.
        D_TARIH.TextBox1.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_tarih")
        D_ORJINAL.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_i_dosya")
        D_ARSIV.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_s_dosya")
        D_GRUP.Tag = NULN(DGV3, DGV3.CurrentCell.RowIndex, "a_gid")
        ' The grid holds only the group id, so the group name is looked up from dokuman_grup.
        D_GRUP.Text = VT_BILGI(KUL.tfrm & "dokuman_grup", "a_id", "a_adi", Val(D_GRUP.Tag))
        D_ACIKLAMA.Text = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_ack")
        Button40.Text = "Kaydet"
        ' Stores the row id for the UPDATE in Button40_Click.
        Button40.Tag = DKRID
        D_BELGENO.Focus()
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Dim SQLs As String = ""
        Dim DKRID As Long = 0
        Dim DOSYAADI As String = ""
        ' Unlike edit, the delete-permission check (a_csiler) runs before the new-record check.
        If VT_BILGI("tbl_user", "a_id", "a_csiler", Val(KUL.KOD)) <> XL_Evet Then
            SORU("Uyarı", "Cari kartdan veri silme yetkiniz yok.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kayıt Tamamlanmadan Döküman Silinemez. ", "T")
            TextBox2.Focus()
            Exit Sub
        End If
        Try
            DKRID = Val(DGV3.Item("a_id", DGV3.CurrentCell.RowIndex).Value)
        Catch ex As Exception
            DKRID = 0
        End Try
        If DKRID = 0 Then
            SORU("Uyarı", "Silinmek istenen kayıt seçilmemiş", "T")
            DGV3.Focus()
            Exit Sub
        End If
        If SORU("Uyarı", "Seçilen Kaydı ve Bağlı Dökümanı Silmek İstiyormusunuz ?", "HE") = XL_Hayir Then
            DGV3.Focus()
            Exit Sub
        End If

        ' The archived file is deleted before the row. A failed delete is swallowed, so the row is
        ' removed even if the file remains.
        DOSYAADI = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_s_dosya")
        If Trim(DOSYAADI) <> "" Then
            EVRAK_KLASORU = Parametre(-1, "037")
            Try
                System.IO.File.Delete(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & DOSYAADI)
            Catch ex As Exception
            End Try
        End If

        ' Deletion is limited to this record's 'C' rows, so an a_id from another record cannot
        ' match.
        SQLs = "DELETE "
        SQLs += " FROM " & KUL.tfrm & "dokuman"
        SQLs += " WHERE ("
        SQLs += " a_rtur = N'C' AND  "
        SQLs += " a_rid  = " & Val(K_ID.Text) & " AND "
        SQLs += " a_id   = " & DKRID & " )"
        SQL_KOS(SQLs, False)
        DOKUMAN_BUL("C", Val(K_ID.Text))
        SORU("Bilgi", "Kayıt Silindi", "T")
        DGV3.Focus()
    End Sub
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Dim DKRID As Long = 0
        Dim DOSYAADI As String = ""
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kayıt Tamamlanmadan Döküman Gösterilemez. ", "T")
            TextBox2.Focus()
            Exit Sub
        End If
        Try
            DKRID = Val(DGV3.Item("a_id", DGV3.CurrentCell.RowIndex).Value)
        Catch ex As Exception
            DKRID = 0
        End Try
        If DKRID = 0 Then
            SORU("Uyarı", "Gösterilecek kayıt seçilmemiş", "T")
            DGV3.Focus()
            Exit Sub
        End If
        ' Process.Start opens the archived file with the application associated with its
        ' extension. Any error, such as a missing file, is shown to the user.
        EVRAK_KLASORU = Parametre(-1, "037")
        Try
            DOSYAADI = NULA(DGV3, DGV3.CurrentCell.RowIndex, "a_s_dosya")
            Process.Start(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & DOSYAADI)
        Catch ex As Exception
            SORU("Uyarı", ex.Message, "T")
            DGV3.Focus()
        End Try

    End Sub
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        ' Saves DGV3's column layout under the key "DGV3" for this form.
        Tablo_Kolon_Kaydet("DGV3", DGV3, Me)
        SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        DGV3.Focus()
    End Sub
    Private Sub DGV3_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV3.CellContentClick
    End Sub

    Private Sub DGV3_DoubleClick(sender As Object, e As EventArgs) Handles DGV3.DoubleClick
        ' Double-clicking a row runs the same checks and editor setup as the edit button.
        Button37.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the archived file named in the editor field. With no archived name, for example a row
    ''' added without a file, nothing happens.
    ''' </summary>
    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        Dim DOSYAADI As String = ""
        DOSYAADI = D_ARSIV.Text
        If Trim(DOSYAADI) = "" Then
            Exit Sub
        End If
        EVRAK_KLASORU = Parametre(-1, "037")
        Try
            Process.Start(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & DOSYAADI)
        Catch ex As Exception
            SORU("Uyarı", ex.Message, "T")
            DGV3.Focus()
        End Try
    End Sub

    Private Sub D_BELGENO_KeyPress(sender As Object, e As KeyPressEventArgs) Handles D_BELGENO.KeyPress
        ' Enter moves focus to the date field. Setting Handled stops the key from reaching the
        ' text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            D_TARIH.Focus()
        End If
    End Sub


    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
        ' The checkbox turns both date pickers on or off together.
        TbTarih1.Enabled = CheckBox11.Checked
        TbTarih2.Enabled = CheckBox11.Checked
    End Sub

    Private Sub TbTarih2_Load(sender As Object, e As EventArgs) Handles TbTarih2.Load

    End Sub

    Private Sub TbTarih1_Load(sender As Object, e As EventArgs) Handles TbTarih1.Load

    End Sub

    Private Sub TextBox24_TextChanged(sender As Object, e As EventArgs) Handles TextBox24.TextChanged

    End Sub

    Private Sub CheckBox12_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox12.CheckedChanged
        ComboBox8.Enabled = CheckBox12.Checked
    End Sub

    Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged
        ComboBox9.Enabled = CheckBox13.Checked
    End Sub

    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click
        ' Reloads the currency movements for the current record id, with FARE called with 1 before
        ' the load and 0 after.
        FARE(Me, 1)
        DOV_HAREKET_BUL(Val(K_ID.Text))
        FARE(Me, 0)
    End Sub

    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click
        Dim FR As New rapor_ekstre
        ' The report form is created before this check, so it is disposed on the early exit as
        ' well.
        If TextBox1.Text = "" Or K_ID.Text = "" Then
            FR.Dispose()
            Exit Sub
        End If
        FR.K_ID = K_ID.Text
        FR.TUR = "cari_nakli_dov"
        ' The selected currency is passed through Val, so a non-numeric selected value becomes 0.
        FR.DOVIZ_ID = Val(ComboBox10.SelectedValue)
        FR.ShowDialog()
        FR.Dispose()
        TextBox1.Focus()
    End Sub
End Class
