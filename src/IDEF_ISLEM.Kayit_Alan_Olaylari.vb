' Drives record-level editing of rows in the table named by tper + "idefter", filtered by the type
' number in FTUR.Tag. Button10 either proposes a next code or loads the row matching the code in
' TextBox7. Button11 clears the form for a new entry. Button5 deletes the row selected in DG1 and
' Button13 deletes the loaded row. The amount boxes share one cycle: on focus the text is turned
' back into a plain number by V_SIL and Val, and on leaving it is reformatted as "###,###.00" and,
' for most of them, HESAPLA runs. KKON's text and colour show whether the form holds an existing
' record (red) or a new one (green), and the enabled state of the key controls follows the same
' split.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL
Partial Public Class IDEF_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the query text that Button14 runs for its report; when it is empty, Button14 does
    ''' nothing.
    ''' </summary>
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Works in two passes. If TextBox7 is empty, it only fills in a proposed code from
    ''' TSAY.MAX_FIS_IDEF and returns, so a second press (or F5) is needed to look that code up.
    ''' Otherwise it reads the row with the current type and that code, and either loads it and
    ''' locks the key controls, or marks the form as a new record and unlocks them.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim SQL_1 As String
        Dim TABLO_1 As New DataTable
        Dim FIRMA_DEPO_TUR_ID As Long
        FIRMA_DEPO_TUR_ID = Val(FTUR.Tag)
        If TextBox7.Text = "" Then
            TextBox7.Text = TSAY.MAX_FIS_IDEF(FIRMA_DEPO_TUR_ID, 0)
            ' Left-pads to ten characters with zeros, so "123" becomes "0000000123"; a code of ten
            ' or more characters is left as it is.
            If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0"c, 10 - TextBox7.Text.Length) + TextBox7.Text

            Exit Sub
        End If
        SQL_1 = ""
        SQL_1 = "SELECT a_tur, a_id, a_kod, a_belge, a_tarih, a_depid, a_isltip, a_aciklama, a_kdvdh, a_istisna, a_fiyat, a_miktar, a_tutar, a_kdvyuzde, a_kdvtut, a_nettut"
        SQL_1 = SQL_1 + " FROM " + tper + "idefter "
        ' Single quotes in the code are doubled so the text stays inside the N'...' literal; the
        ' type goes through Val, so only a number reaches the query.
        SQL_1 = SQL_1 + " WHERE (a_tur = " & Val(FTUR.Tag) & ")" & " AND (a_kod = N'" + Replace(TextBox7.Text, "'", "''") + "')"
        TABLO_1 = SQL_TABLO(SQL_1, "T", False, False, False)
        ' A non-empty result counts as an existing record, and only its first row is read; no rows
        ' means the code is new.
        If TABLO_1.Rows.Count <> 0 Then
            TextBox7.Text = NULA(TABLO_1, 0, "a_kod")
            TextBox8.Text = NULA(TABLO_1, 0, "a_belge")
            TextBox5.Text = TTAR.KTAR(NULA(TABLO_1, 0, "a_tarih"))
            TextBox6.Tag = NULN(TABLO_1, 0, "a_depid")
            ' Resolves the depot in a chain: stored id, then its code, then the code gives the
            ' name and class id, then the class id gives the class code and name. The lines after
            ' this one rely on TextBox6.Text being set here first.
            TextBox6.Text = VT_BILGI(tfrm + "iddep", "a_id", "a_kod", Val(TextBox6.Tag))
            Label13.Text = VT_BILGI(tfrm + "iddep", "a_kod", "a_adi", TextBox6.Text)
            Label19.Tag = VT_BILGI(tfrm + "iddep", "a_kod", "a_sinif", TextBox6.Text)
            Label19.Text = VT_BILGI(tfrm + "idsinif", "a_id", "a_kod", Val(Label19.Tag))
            Label20.Text = VT_BILGI(tfrm + "idsinif", "a_id", "a_adi", Val(Label19.Tag))
            ComboBox1.Text = NULA(TABLO_1, 0, "a_isltip")
            TextBox9.Text = NULA(TABLO_1, 0, "a_aciklama")
            ComboBox5.Text = NULA(TABLO_1, 0, "a_kdvdh")
            ComboBox2.SelectedIndex = NULN(TABLO_1, 0, "a_istisna")
            TextBox12.Text = NULN(TABLO_1, 0, "a_fiyat")
            ' Each amount is read as a number and then reformatted with thousands separators and
            ' two decimals, e.g. 1234.5 becomes "1,234.50" and 0.5 becomes ".50", since "#" prints
            ' no leading zero.
            TextBox12.Text = Format(Val(TextBox12.Text), "###,###.00")
            TextBox13.Text = NULN(TABLO_1, 0, "a_miktar")
            TextBox13.Text = Format(Val(TextBox13.Text), "###,###.00")
            TextBox16.Text = NULN(TABLO_1, 0, "a_tutar")
            TextBox16.Text = Format(Val(TextBox16.Text), "###,###.00")
            TextBox14.Text = NULN(TABLO_1, 0, "a_kdvyuzde")
            TextBox14.Text = Format(Val(TextBox14.Text), "###,###.00")
            TextBox15.Text = NULN(TABLO_1, 0, "a_kdvtut")
            TextBox15.Text = Format(Val(TextBox15.Text), "###,###.00")
            TextBox10.Text = NULN(TABLO_1, 0, "a_nettut")
            TextBox10.Text = Format(Val(TextBox10.Text), "###,###.00")

            ' Runs HESAPLA only after every amount box is filled, so it works on the loaded
            ' values.
            HESAPLA()

            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            GroupBox1.Visible = True
            GroupBox2.Visible = False

            ' With the code box, Button7, Button10 and ComboBox4 disabled, another lookup cannot
            ' replace the loaded record; Button11 turns them back on.
            TextBox7.Enabled = False
            Button7.Enabled = False
            Button10.Enabled = False
            ComboBox4.Enabled = False

        Else
            ' The new-record branch also turns TextBox6 back on, which the found branch leaves as
            ' it was.
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            TextBox6.Enabled = True
            TextBox7.Enabled = True
            Button7.Enabled = True
            Button10.Enabled = True
            ComboBox4.Enabled = True
        End If
        TextBox8.Focus()
    End Sub

    ''' <summary>
    ''' Clears the entry fields and unlocks the key controls for a new record. When CheckBox1 is
    ''' ticked, the date in TextBox5 and the text in TextBox9 are kept for the next entry; otherwise
    ''' the date resets to today's short date. Setting SelectedIndex to 0 needs each of the three
    ''' combo boxes to have at least one item.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        If CheckBox1.Checked = False Then
            TextBox5.Text = System.DateTime.Now.ToShortDateString
            TextBox9.Text = ""
        End If
        TextBox6.Text = ""
        TextBox6.Tag = ""
        Label13.Text = ""
        Label19.Text = ""
        Label20.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox10.Text = ""
        TextBox10.Tag = ""
        TextBox12.Text = ""
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox15.Text = ""
        TextBox16.Text = ""
        K_ID.Text = ""
        TextBox6.Enabled = True
        TextBox7.Enabled = True
        Button7.Enabled = True
        ComboBox4.Enabled = True
        Button10.Enabled = True
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0
        TextBox7.Focus()
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub

    ''' <summary>
    ''' Deletes the grid row under the current cell, reading the type from column 0 and the id from
    ''' column 2. It stops when the grid shows no rows, when Kayit_Silebilirmi refuses (focus then
    ''' goes to TextBox1), or when the user answers no. After the delete it runs Button2_Click.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If DG1.VisibleRowCount <= 0 Then Exit Sub
        If DG1.CurrentCell.RowNumber < 0 Then Exit Sub
        Dim SQL As String
        Dim ID As Long
        Dim TUR As Long
        If Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub
        Try
            ' A cell that cannot be read lands in the Catch and shows a warning; text that Val
            ' cannot parse gives 0.
            TUR = Val(Trim(DG1.Item(DG1.CurrentCell.RowNumber, 0).ToString))
            ID = Val(Trim(DG1.Item(DG1.CurrentCell.RowNumber, 2).ToString))
        Catch ex As Exception
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        If SORU("Dikkat", "İşlemi silmek istiyormusunuz ? ", "HE") = XL_Hayir Then Exit Sub

        SQL = ""
        SQL = "DELETE "
        SQL = SQL + " FROM " + tper + "idefter "
        ' TUR and ID are numeric, so the WHERE clause is built from digits only.
        SQL = SQL + " WHERE a_tur=" & TUR & " AND a_id=" & ID & ";"
        SQL_KOS(SQL)
        Button2_Click(sender, e)

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Enter moves focus to TextBox7, and Handled stops the Enter character from reaching the combo
    ''' box.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox7.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress

    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress

    End Sub

    ''' <summary>
    ''' Enter in TextBox9 jumps to TextBox16 instead of being handled by the box.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox16.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F5 in the code box runs the same lookup as Button10, including the two-pass behaviour when
    ''' the box is empty.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress

    End Sub

    ''' <summary>
    ''' F3 runs Button1_Click and then puts focus back on TextBox3.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button1_Click(sender, e)
            TextBox3.Focus()
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress

    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress

    End Sub

    Private Sub Button2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = ChrW(13) Then
            DG1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F3 runs Button7_Click and then puts focus back on TextBox6.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button7_Click(sender, e)
            TextBox6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When TextBox1, TextBox2 or TextBox5 loses focus, its text is replaced by what tarih_mi
    ''' returns for that box.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub

    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    ''' <summary>
    ''' Deletes the record currently loaded, using the form's type and the id in K_ID. If K_ID is
    ''' empty, Val gives 0, so the delete targets a_id = 0. A False result from SQL_KOS stops here,
    ''' leaving the form unchanged; on success Button11_Click clears it.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim SQL As String
        If Kayit_Silebilirmi(Me) = False Then TextBox5.Focus() : Exit Sub
        If SORU("Dikkat", "İşlemi silmek istiyormusunuz ? ", "HE") = XL_Hayir Then Exit Sub

        SQL = ""
        SQL = "DELETE "
        SQL = SQL + " FROM " + tper + "idefter "
        SQL = SQL + " WHERE a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text) & ";"
        If SQL_KOS(SQL) = False Then Exit Sub
        Button11_Click(sender, e)

        ' This branch runs only after the delete succeeded; when CheckBox1 is ticked,
        ' Button11_Click runs a second time.
        If CheckBox1.Checked = False Then
            Button2_Click(sender, e)
            TabControl1.SelectedTab = TabControl1.TabPages(0)
            GroupBox1.Visible = False
            GroupBox2.Visible = True
        Else
            Button11_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' In the grid, Enter runs Button4_Click and Insert runs Button3_Click.
    ''' </summary>
    Private Sub DG1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG1.KeyDown
        Select Case e.KeyCode
            Case Keys.Return
                Button4_Click(sender, e)
            Case Keys.Insert
                Button3_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' On focus, the formatted amount is passed through V_SIL and Val so it can be edited as a
    ''' plain number; the LostFocus handler formats it again.
    ''' </summary>
    Private Sub TextBox10_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.GotFocus
        TextBox10.Text = Val(V_SIL(TextBox10.Text))
    End Sub

    ''' <summary>
    ''' Unlike TextBox12, 13, 14 and 16, leaving this box reformats it but does not run HESAPLA.
    ''' </summary>
    Private Sub TextBox10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.LostFocus
        TextBox10.Text = Format(Val(TextBox10.Text), "###,###.00")
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' ComboBox4 must have a selected value here, because ToString on a missing SelectedValue
        ' throws before INFO_GORSER is called.
        INFO_GORSER(tper + "idefter", "H", Val(Trim(ComboBox4.SelectedValue.ToString)), Val(K_ID.Text))
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' The arguments mean forward, tab stops only, nested controls included, and no wrap, so
        ' from the last tab stop focus stays where it is.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    ''' <summary>
    ''' filtre_s decides whether the typed character is allowed; if it returns False, Handled drops
    ''' the character. TextBox13 through TextBox16 use the same rule.
    ''' </summary>
    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        If filtre_s(TextBox12, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        If filtre_s(TextBox13, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        If filtre_s(TextBox14, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        If filtre_s(TextBox15, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        If filtre_s(TextBox16, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged

    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged

    End Sub

    ''' <summary>
    ''' Formats first and then calls HESAPLA. Note that Val alone reads "1,234.50" as 1, which is
    ''' why the GotFocus handlers pass the text through V_SIL before it is edited.
    ''' </summary>
    Private Sub TextBox12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.LostFocus
        TextBox12.Text = Format(Val(TextBox12.Text), "###,###.00")
        HESAPLA()
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged

    End Sub

    Private Sub TextBox13_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.LostFocus
        TextBox13.Text = Format(Val(TextBox13.Text), "###,###.00")
        HESAPLA()
    End Sub

    Private Sub TextBox16_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.LostFocus
        TextBox16.Text = Format(Val(TextBox16.Text), "###,###.00")
        HESAPLA()
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged

    End Sub

    ''' <summary>
    ''' Same focus cycle as TextBox10: strip the formatting on entry so the user edits a plain
    ''' number.
    ''' </summary>
    Private Sub TextBox12_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.GotFocus
        TextBox12.Text = Val(V_SIL(TextBox12.Text))
    End Sub

    Private Sub TextBox13_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.GotFocus
        TextBox13.Text = Val(V_SIL(TextBox13.Text))
    End Sub

    Private Sub TextBox16_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.GotFocus
        TextBox16.Text = Val(V_SIL(TextBox16.Text))
    End Sub

    Private Sub TextBox14_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.GotFocus
        TextBox14.Text = Val(V_SIL(TextBox14.Text))
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged

    End Sub

    Private Sub TextBox15_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.GotFocus
        TextBox15.Text = Val(V_SIL(TextBox15.Text))
    End Sub

    ''' <summary>
    ''' Runs the query in V_SQL and shows the resulting table with the report file r_iddokum.frx in
    ''' an FR_Goster window, which opens as an MDI child of F_ANA. R_SQL is left empty, so the
    ''' window gets the rows rather than a query. It then calls FARE(Me, 0) and moves focus to
    ''' TextBox1.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim VERI As New DataTable
        If V_SQL.Text = "" Then Exit Sub
        Dim SQL As String = V_SQL.Text
        VERI = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim FRD As New FR_Goster

        FRD.R_TUR = "DATA"
        FRD.R_DOSYA = "r_iddokum.frx"
        FRD.R_VERI = VERI
        FRD.R_SQL = ""
        FRD.MdiParent = F_ANA
        FRD.Show()


        FARE(Me, 0)
        TextBox1.Focus()

    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub

    Private Sub TextBox14_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.LostFocus
        TextBox14.Text = Format(Val(TextBox14.Text), "###,###.00")
        HESAPLA()
    End Sub

    ''' <summary>
    ''' HESAPLA runs both when the selection changes and when the box loses focus, so a value typed
    ''' into the box without changing the selection is also counted.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        HESAPLA()
    End Sub

    Private Sub ComboBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.LostFocus

        HESAPLA()
    End Sub

    ''' <summary>
    ''' TextBox15 is only reformatted when it loses focus; no HESAPLA runs here, unlike the other
    ''' amount boxes.
    ''' </summary>
    Private Sub TextBox15_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.LostFocus
        TextBox15.Text = Format(Val(TextBox15.Text), "###,###.00")
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged

    End Sub

    ''' <summary>
    ''' Enter in ComboBox5 moves focus to Button9 and drops the key.
    ''' </summary>
    Private Sub ComboBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox5.KeyPress
        If e.KeyChar = ChrW(13) Then
            Button9.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Clicking the picture opens the help page ISLDEF.html through YARDIM_CAGIR.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("ISLDEF.html")
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub
End Class
