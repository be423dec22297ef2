' A Windows Forms form for entering and editing records in the idefter table. The records are
' keyed by a_tur (held in FTUR.Tag) and a_id (held in K_ID). Button4 loads the selected grid row
' into the entry controls and sets KKON to X_ESKI_KAYIT. Button9 validates the entry and then
' either inserts or updates, depending on KKON. Leaving TextBox6 fills the department-driven
' defaults from the iddep and idsinif tables, then calls HESAPLA. The other handlers cover the
' department picker dialog, date and amount key handling, closing the form, and a lookup on the
' nakitgc table.
Imports eyaz.eyazdll4

Partial Public Class IDEF_ISLEM
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox12, TextBox13, TextBox16, TextBox14 and TextBox15 are saved to a_fiyat, a_miktar,
    ''' a_tutar, a_kdvyuzde and a_kdvtut. ComboBox5 is saved to a_kdvdh, and the numeric value of
    ''' ComboBox2 is saved to a_istisna.
    ''' </summary>
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Saves the entry. KKON.Text decides the branch: X_YENI_KAYIT gives an INSERT with a new a_id,
    ''' and anything else gives an UPDATE of the row matching FTUR.Tag and K_ID. Each numeric box
    ''' goes through V_SIL and then Val, so the comma-formatted text written by Button4 can be read
    ''' back.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim SQL As String
        Dim DTable As New DataTable
        Dim TUR As Long
        TUR = Val(FTUR.Tag)
        ' Each validation failure shows a warning, moves focus to the offending box and leaves
        ' without touching the database.
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If Trim(Label13.Text) = "" Then
            SORU("Uyarı", "Hatalı departman ", "T")
            TextBox6.Focus()
            Exit Sub
        End If
        Dim ID_DEP As Long
        ' The department code is checked by looking up its a_id. The stored a_depid, however,
        ' comes from TextBox6.Tag, which is set only by Button7 or by TextBox6 losing focus.
        ID_DEP = Val(Trim(VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_id", TextBox6.Text)))
        Dim DP_TUR As Long
        DP_TUR = Val(FTUR.Tag)
        If ID_DEP = 0 Then
            SORU("Uyarı", "Hatalı departman kodu", "T")
            TextBox6.Focus()
            Exit Sub
        End If
        ' A zero net amount is allowed only after the user confirms the Yes/No prompt.
        If Val(V_SIL(TextBox10.Text)) = 0 Then
            If SORU("Uyarı", "Net tutarı 0 (sıfır) olarak kaydetmek istiyormusunuz ?", "EH") = XL_Hayir Then
                TextBox10.Focus()
                Exit Sub
            End If
        End If
        ' Before inserting, any existing row with the same a_tur and a_kod blocks the save, so
        ' document codes stay unique within a type.
        If KKON.Text = X_YENI_KAYIT Then
            SQL = "SELECT a_tur, a_kod"
            SQL = SQL + " FROM " & KUL.tper & "idefter"
            SQL = SQL + " WHERE a_tur=" & DP_TUR & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"
            DTable = SQL_TABLO(SQL, "T", False, False, False)
            If DTable.Rows.Count() <> 0 Then
                SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış", "T")
                Exit Sub
            End If
            ' The new a_id is taken from TSAY.MAX_FIS_IDEF for the current type before the INSERT,
            ' and it is written back into K_ID.
            K_ID.Text = TSAY.MAX_FIS_IDEF(Val(FTUR.Tag), 1)
            SQL = ""
            SQL = "INSERT INTO " & KUL.tper & "idefter"
            SQL = SQL & " (a_tur, a_id, a_kod, a_belge, a_tarih, a_depid, a_isltip, a_aciklama, a_kdvdh, a_istisna, a_fiyat, a_miktar, a_tutar, a_kdvyuzde, a_kdvtut, a_nettut, "
            SQL = SQL & " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
            SQL = SQL & " SELECT "
            SQL = SQL & " " & Val(FTUR.Tag) & " AS a_tur, "
            SQL = SQL & " " & Val(K_ID.Text) & " AS a_id, "
            SQL = SQL & " N'" & Replace(TextBox7.Text, "'", "''") & "' AS a_kod, "
            SQL = SQL & " N'" & Replace(TextBox8.Text, "'", "''") & "' AS a_belge, "
            SQL = SQL & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' AS a_tarih, "
            SQL = SQL & " " & Val(TextBox6.Tag) & " AS a_depid, "
            SQL = SQL & " N'" & Replace(ComboBox1.Text, "'", "''") & "' AS a_isltip, "
            SQL = SQL & " N'" & Replace(TextBox9.Text, "'", "''") & "' AS a_aciklama, "
            SQL = SQL & " N'" & Replace(ComboBox5.Text, "'", "''") & "' AS a_kdvdh, "
            SQL = SQL & " " & Val(ComboBox2.Text) & " AS a_istisna, "
            SQL = SQL & " " & Val(V_SIL(TextBox12.Text)) & " AS a_fiyat, "
            SQL = SQL & " " & Val(V_SIL(TextBox13.Text)) & " AS a_miktar, "
            SQL = SQL & " " & Val(V_SIL(TextBox16.Text)) & " AS a_tutar, "
            SQL = SQL & " " & Val(V_SIL(TextBox14.Text)) & " AS a_kdvyuzde, "
            SQL = SQL & " " & Val(V_SIL(TextBox15.Text)) & " AS a_kdvtut, "
            SQL = SQL & " " & Val(V_SIL(TextBox10.Text)) & " AS a_nettut, "
            SQL = SQL & " " & KUL.KOD & " AS a_cuser, "
            ' Creation and modification stamps both come from the same Date.Now values. The date
            ' goes through TTAR.TR2UK, and the time is the short time string.
            SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            SQL = SQL & " " & KUL.KOD & " AS a_muser, "
            SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime, "
            SQL = SQL & " 0 AS a_bloke"
            SQL_KOS(SQL)
            Button11_Click(sender, e)
        Else
            SQL = "SELECT a_tur, a_kod"
            SQL = SQL + " FROM " & KUL.tper & "idefter"
            ' The duplicate check on update leaves out the row being edited (a_id <> K_ID).
            ' Without that, saving a record with its own code would always be rejected.
            SQL = SQL + " WHERE a_tur=" & DP_TUR & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' and a_id <> " & Val(K_ID.Text) & ";"
            DTable = SQL_TABLO(SQL, "T", False, False, False)
            If DTable.Rows.Count() <> 0 Then
                SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış", "T")
                Exit Sub
            End If
            SQL = ""
            SQL = "Update " & KUL.tper & "idefter "
            SQL = SQL & " SET a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "', "
            SQL = SQL & " a_belge = N'" & Replace(TextBox8.Text, "'", "''") & "', "
            SQL = SQL & " a_tarih = N'" & Replace(TTAR.TR2UK(TextBox5.Text).ToString, "'", "''") & "', "
            SQL = SQL & " a_depid = " & Val(TextBox6.Tag) & ", "
            SQL = SQL & " a_isltip = N'" & Replace(ComboBox1.Text, "'", "''") & "', "
            SQL = SQL & " a_aciklama =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
            SQL = SQL & " a_kdvdh = N'" & Replace(ComboBox5.Text, "'", "''") & "', "
            SQL = SQL & " a_istisna = " & Val(ComboBox2.Text) & ", "
            SQL = SQL & " a_fiyat = " & Val(V_SIL(TextBox12.Text)) & ", "
            SQL = SQL & " a_miktar = " & Val(V_SIL(TextBox13.Text)) & ", "
            SQL = SQL & " a_tutar = " & Val(V_SIL(TextBox16.Text)) & ", "
            SQL = SQL & " a_kdvyuzde = " & Val(V_SIL(TextBox14.Text)) & ", "
            SQL = SQL & " a_kdvtut = " & Val(V_SIL(TextBox15.Text)) & ", "
            SQL = SQL & " a_nettut = " & Val(V_SIL(TextBox10.Text)) & ", "
            SQL = SQL & " a_muser = N'" & KUL.KOD & "', "
            SQL = SQL & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "',"
            SQL = SQL & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            ' Only the modification fields are updated. a_tur, a_id and the creation stamps are
            ' left as they were.
            SQL = SQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SQL)
            Button11_Click(sender, e)
        End If
        ' If CheckBox1 is unchecked, the grid is refreshed through Button2 and the view returns to
        ' the list tab. If it is checked, the form is reset through Button11 and Button10 so the
        ' next entry can be typed straight away.
        If CheckBox1.Checked = False Then
            Dim dg As Integer
            ' The current row number is kept before the refresh so the cursor can go back to the
            ' same position. If the refreshed grid has fewer rows, the selection exception is
            ' swallowed.
            dg = DG1.CurrentCell.RowNumber
            Button2_Click(sender, e)

            Try
                DG1.Select(dg)
                DG1.CurrentRowIndex = dg
                DG1.Focus()
            Catch ee As Exception
            End Try

            Me.TabControl1.SelectedTab = TabControl1.TabPages(0)
            Me.GroupBox1.Visible = False
            Me.GroupBox2.Visible = True
            DG1.Focus()
        Else
            Button11_Click(sender, e)
            Button10_Click(sender, e)
            TextBox8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the selected grid row for editing. The grid's column 2 gives a_id and column 0 gives
    ''' a_tur. The full row is then read again from idefter instead of being taken from the grid.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim SQL As String
        Dim TUR As Long
        Dim DTable As New DataTable
        ' An empty grid or a missing current cell ends the handler silently. A failure while
        ' reading the cells shows the "no record selected" warning.
        If DG1.VisibleRowCount <= 0 Then Exit Sub
        If DG1.CurrentCell.RowNumber < 0 Then Exit Sub
        Try
            K_ID.Text = Trim(DG1.Item(DG1.CurrentCell.RowNumber, 2).ToString)
            TUR = Val(Trim(DG1.Item(DG1.CurrentCell.RowNumber, 0).ToString))
            FTUR.Tag = TUR.ToString
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        SQL = "SELECT  a_tur, a_id, a_kod, a_belge, a_tarih, a_depid, a_isltip, a_aciklama, a_kdvdh, a_istisna, a_fiyat, a_miktar, a_tutar, a_kdvyuzde, a_kdvtut, a_cdate, "
        SQL = SQL & " a_cuser, a_nettut, a_ctime, a_muser, a_mdate, a_mtime, a_bloke"
        SQL = SQL + " FROM " & KUL.tper & "idefter "
        SQL = SQL + " WHERE (a_tur = " & TUR & ") AND (a_id = " & Val(K_ID.Text) & ");"
        DTable = SQL_TABLO(SQL, "T", False, False, False)
        If DTable.Rows.Count() <> 0 Then
            FTUR.Tag = NULN(DTable, 0, "a_tur")
            ' FTUR.Text is filled with a_adi from the maxid table, looked up by the record's type
            ' id.
            FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", Val(FTUR.Tag))
            TextBox7.Text = NULA(DTable, 0, "a_kod")
            TextBox8.Text = NULA(DTable, 0, "a_belge")
            TextBox5.Text = TTAR.KTAR(NULA(DTable, 0, "a_tarih"))
            TextBox6.Tag = NULN(DTable, 0, "a_depid")
            ' The department chain is rebuilt from a_depid: first the department code, then its
            ' name and its a_sinif class id, then the class code and name from idsinif.
            TextBox6.Text = VT_BILGI(KUL.tfrm & "iddep", "a_id", "a_kod", Val(TextBox6.Tag))
            Label13.Text = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_adi", TextBox6.Text)
            Label19.Tag = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_sinif", TextBox6.Text)
            Label19.Text = VT_BILGI(KUL.tfrm & "idsinif", "a_id", "a_kod", Val(Label19.Tag))
            Label20.Text = VT_BILGI(KUL.tfrm & "idsinif", "a_id", "a_adi", Val(Label19.Tag))
            ComboBox1.Text = NULA(DTable, 0, "a_isltip")
            TextBox9.Text = NULA(DTable, 0, "a_aciklama")
            ComboBox5.Text = NULA(DTable, 0, "a_kdvdh")
            ' a_istisna is used directly as the combo index, so the stored value has to be a valid
            ' position in ComboBox2's list.
            ComboBox2.SelectedIndex = NULN(DTable, 0, "a_istisna")
            TextBox12.Text = NULD(DTable, 0, "a_fiyat")
            ' Each amount is shown with two decimals and grouping. For example, 1234.5 becomes
            ' "1,234.50" under a comma/period culture, and 0 becomes ".00".
            TextBox12.Text = Format(Val(TextBox12.Text), "###,###.00")
            TextBox13.Text = NULD(DTable, 0, "a_miktar")
            TextBox13.Text = Format(Val(TextBox13.Text), "###,###.00")
            TextBox16.Text = NULD(DTable, 0, "a_tutar")
            TextBox16.Text = Format(Val(TextBox16.Text), "###,###.00")
            TextBox14.Text = NULD(DTable, 0, "a_kdvyuzde")
            TextBox14.Text = Format(Val(TextBox14.Text), "###,###.00")
            TextBox15.Text = NULD(DTable, 0, "a_kdvtut")
            TextBox15.Text = Format(Val(TextBox15.Text), "###,###.00")
            TextBox10.Text = NULD(DTable, 0, "a_nettut")
            TextBox10.Text = Format(Val(TextBox10.Text), "###,###.00")
            ' Marking the record as existing sends the next Button9 save down the UPDATE branch.
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            Me.TabControl1.SelectedTab = TabControl1.TabPages(1)
            Me.GroupBox1.Visible = True
            Me.GroupBox2.Visible = False
            ' While editing, the document code box, the department picker button and Button10 are
            ' disabled.
            TextBox7.Enabled = False
            Button7.Enabled = False
            Button10.Enabled = False
            TextBox8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reads a_yer from the nakitgc table for the given type and id. It returns True only when the
    ''' first row's trimmed a_yer equals "CARI". If no row matches, it returns False.
    ''' </summary>
    Function YER_KONTROL(ByVal TUR As Long, ByVal ID As Long) As Boolean
        Dim DURUM As Boolean
        Dim DTable As New DataTable
        Dim SQL As String
        DURUM = False
        SQL = ""
        SQL = "SELECT a_yer"
        SQL = SQL + " from " & KUL.tper & "nakitgc"
        SQL = SQL + " where a_tur = " & TUR & " and a_id = " & ID & ""
        DTable = SQL_TABLO(SQL, "T", False, False, False)
        If DTable.Rows.Count() <> 0 Then
            If Trim(NULA(DTable, 0, "a_yer")) = "CARI" Then
                DURUM = True
            Else
                DURUM = False
            End If
        End If
        Return DURUM
    End Function

    ''' <summary>
    ''' Closes the form. The Tag is set to "1", and the form's title is passed to
    ''' genel.U_YONET.CIKART before the form is disposed.
    ''' </summary>
    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        genel.U_YONET.CIKART("Defter Gelir/Gider Kaydı")
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Opens the A_YARDIM picker in department mode. Code, id and name are copied only when the
    ''' user picks something (KOD is not empty). The dialog is disposed in either case.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim HFOR As New A_YARDIM
        HFOR.YUKLE("ID_DEPAR_Y")
        HFOR.ShowDialog()
        If HFOR.KOD <> "" Then
            TextBox6.Text = HFOR.KOD
            TextBox6.Tag = HFOR.ID
            Label13.Text = HFOR.ADI
        End If
        HFOR.Dispose()
        TextBox6.Focus()
    End Sub
    ''' <summary>
    ''' Shows the name of the department whose code is typed in TextBox3.
    ''' </summary>
    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        Label6.Text = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_adi", TextBox3.Text)
    End Sub
    Private Sub Button7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.LostFocus

    End Sub
    ''' <summary>
    ''' Fills every department-dependent field from the typed code. These are the id in TextBox6.Tag
    ''' (needed by the save), the name, the class code and name, the VAT rate, the kdvdh value, the
    ''' exemption index and whether price and quantity are editable. HESAPLA is then run with the
    ''' new values.
    ''' </summary>
    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        Label13.Text = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_adi", TextBox6.Text)
        TextBox6.Tag = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_id", TextBox6.Text)
        Label19.Tag = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_sinif", TextBox6.Text)
        Label19.Text = VT_BILGI(KUL.tfrm & "idsinif", "a_id", "a_kod", Val(Label19.Tag))
        Label20.Text = VT_BILGI(KUL.tfrm & "idsinif", "a_id", "a_adi", Val(Label19.Tag))
        TextBox14.Text = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_kdv", TextBox6.Text)
        ComboBox5.Text = VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_kdvdh", TextBox6.Text)
        ComboBox2.SelectedIndex = Val(VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_istisna", TextBox6.Text))
        ' Price and quantity can be entered only when the department's a_miktakip value is exactly
        ' "Yapılacak". Any other value, including an empty one, disables both boxes.
        If VT_BILGI(KUL.tfrm & "iddep", "a_kod", "a_miktakip", TextBox6.Text) = "Yapılacak" Then
            TextBox12.Enabled = True
            TextBox13.Enabled = True
        Else
            TextBox12.Enabled = False
            TextBox13.Enabled = False
        End If
        HESAPLA()
    End Sub
    ''' <summary>
    ''' KeyPress_DATE handles the date typing rules first. Enter then moves focus to the description
    ''' box, and the key is marked handled so it is not processed further.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        If e.KeyChar = Chr(13) Then
            TextBox9.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        ' Keys rejected by filtre_s are swallowed, so only the characters it allows reach the net
        ' amount box. Enter moves focus to the save button without saving.
        If filtre_s(TextBox10, e.KeyChar) = False Then
            e.Handled = True
        End If
        If e.KeyChar = Chr(13) Then
            Button9.Focus()
            e.Handled = True
        End If
    End Sub
End Class
