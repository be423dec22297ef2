' Builds and shows a report of stock movement totals grouped by the five movement special-code
' values, and runs the filter controls that feed it. Button1_Click picks a list builder by
' ComboBox7's index; for index 3, Haraket_Ozel builds one SQL string from the form's filters, runs
' it through SQL_TABLO, binds the result to DGV1 and opens an FR_Goster window with the same
' table. The ComboBox1–5 handlers write the chosen values into the shared FL array, at the index
' selected in ListBox1 or ListBox2, and only while Kontrol is True; T_Combo resets FL entries 0 to
' 30. Picker buttons open lookup dialogs whose KOD (and ID) fill text boxes, and F3 in the Tmetin
' fields opens the same pickers.
Imports EyazWorks.T_Araclar
Imports EyazWorks
Imports eyaz
Partial Public Class rapor_fatura
    Inherits System.Windows.Forms.Form

#Region "Haraket Özel"
    ''' <summary>
    ''' Builds the query in a fixed order: SELECT list, joins, WHERE, extra AND filters, then GROUP
    ''' BY and ORDER BY at the end. Any new filter must be added before the GROUP BY line. If
    ''' ListBox1 is enabled and none of its items is checked, the method warns and returns before
    ''' any query runs or any report opens.
    ''' </summary>
    Sub Haraket_Ozel()
        Dim sorgu As String = ""
        Dim Tablo As New DataTable
        Dim YONSTR As String = ""

        Dim YONSTR_2 As String = ""
        Dim YONSTR_3 As String = ""
        Dim i As Integer = 0
        Dim idx As Long = 0
        Dim DEGDEN As String = ""
        Dim DEGDEN2 As String = ""

        ' DEGDEN2 holds the selected attribute IDs used by the filter further down. DEGDEN holds
        ' the selected warehouse names, used only as display text: quotes are removed and commas
        ' become " -", so a value A,B is shown as A -B.
        DEGDEN2 = CbMs2.X_Secilenler("ID")
        DEGDEN = CbM_Depo.X_Secilenler("AD")
        DEGDEN = DEGDEN.Replace("'", "")
        DEGDEN = DEGDEN.Replace(",", " -")
        sorgu = ""
        '''******* STOK HAREKET TABLOSUNDAN GETİRİYORRRRR *************************
        sorgu = "SELECT "
        sorgu = sorgu + " SUM(stkhdet.a_tutar) AS tutar, "
        sorgu = sorgu + " adlar.a_ad1, "
        sorgu = sorgu + " ad1.a_deger AS deger1, "
        sorgu = sorgu + " adlar.a_ad2, "
        sorgu = sorgu + " ad2.a_deger AS deger2, "
        sorgu = sorgu + " adlar.a_ad3, "
        sorgu = sorgu + " ad3.a_deger AS deger3, "
        sorgu = sorgu + " adlar.a_ad4, "
        sorgu = sorgu + " ad4.a_deger AS deger4, "
        sorgu = sorgu + " adlar.a_ad5, "
        sorgu = sorgu + " ad5.a_deger AS deger5,"

        ' The RF_ columns are constant literals that repeat on every row and carry the filter text
        ' into the report. Quotes are doubled so the text can sit inside N'...'.
        sorgu = sorgu + " N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "'" & " AS RF_Btar , "
        sorgu = sorgu + " N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "'" & " AS RF_Star , "
        ' Mid(…, 1, 200) takes only the first 200 characters as the label. The user and personnel
        ' filters below read their numeric id from character 200 onward of the same combo text.
        sorgu = sorgu + " N'" & Trim(Mid(T_Combo.Text, 1, 200)).Replace("'", "''") & "'" & " AS RF_Htur , "
        sorgu = sorgu + " N'" & DEGDEN & "'" & " AS RF_Depo , "
        sorgu = sorgu + " N'" & Trim(Mid(K_Combo.Text, 1, 200)).Replace("'", "''") & "'" & " AS RF_Kullanici , "
        sorgu = sorgu + " N'" & Trim(Mid(P_Combo.Text, 1, 200)).Replace("'", "''") & "'" & " AS RF_Personel , "
        sorgu = sorgu + " N'" & ComboBox6.Text.Replace("'", "''") & "'" & " AS RF_AcKap  "
        ' Movement data (hk_veri) is inner joined to the master and detail tables; master and
        ' detail are matched on a_gc, a_tur and a_id. Stock and ad2–ad5 are left joined, so a
        ' missing code gives NULL rather than dropping the row. Table names are prefixed with
        ' KUL.tfrm or KUL.tper.
        sorgu = sorgu + " FROM " & KUL.tfrm & "hk_veri AS hk_veri INNER JOIN"
        sorgu = sorgu + " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        sorgu = sorgu + " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_gc = stkhdet.a_gc AND stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id ON "
        sorgu = sorgu + " hk_veri.a_tur = stkhmas.a_tur AND hk_veri.a_id = stkhmas.a_id LEFT OUTER JOIN"
        sorgu = sorgu + " " & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id LEFT OUTER JOIN"
        sorgu = sorgu + " " & KUL.tfrm & "hk_ad5 AS ad5 ON hk_veri.a_tur = ad5.a_tur AND hk_veri.a_hk5_sira = ad5.a_sira LEFT OUTER JOIN"
        sorgu = sorgu + " " & KUL.tfrm & "hk_ad4 AS ad4 ON hk_veri.a_tur = ad4.a_tur AND hk_veri.a_hk4_sira = ad4.a_sira LEFT OUTER JOIN"
        sorgu = sorgu + " " & KUL.tfrm & "hk_ad3 AS ad3 ON hk_veri.a_tur = ad3.a_tur AND hk_veri.a_hk3_sira = ad3.a_sira LEFT OUTER JOIN"
        ' ad1 is inner joined to adlar, and everything before it is attached with RIGHT OUTER JOIN
        ' on type and code 1. The WHERE conditions on stkhmas columns then remove the rows where
        ' no movement matched.
        sorgu = sorgu + " " & KUL.tfrm & "hk_ad2 AS ad2 ON hk_veri.a_tur = ad2.a_tur AND hk_veri.a_hk2_sira = ad2.a_sira RIGHT OUTER JOIN"
        sorgu = sorgu + " " & KUL.tfrm & "hk_ad1 AS ad1 INNER JOIN"
        sorgu = sorgu + " " & KUL.tfrm & "hk_adlar AS adlar ON ad1.a_tur = adlar.a_tur ON hk_veri.a_tur = ad1.a_tur AND hk_veri.a_hk1_sira = ad1.a_sira"


        ' Dates are compared using the TarihUk() values, while the RF_ header columns show the raw
        ' text. Times are compared as strings against a_ctime. BETWEEN includes both ends.
        sorgu = sorgu + " Where (stkhmas.a_tarih  Between N'" & TbTarih1.TarihUk() & "' AND N'" & TbTarih2.TarihUk() & "'" & " AND stkhmas.a_ctime Between'" & TbSaat1.TextBox1.Text.Replace("'", "''") & "' AND '" & TbSaat2.TextBox1.Text.Replace("'", "''") & "')"

        ' Val returns 0 for an empty or non-numeric SelectedValue, and 0 means no filter on
        ' a_fattur.
        If Val(ComboBox9.SelectedValue) <> 0 Then sorgu = sorgu + " AND (stkhmas.a_fattur = " & Val(ComboBox9.SelectedValue) & ")"


        ' With branches selected, rows in those branches or with no branch are kept. With no
        ' branches selected, only rows whose branch is NULL are kept, so an empty selection does
        ' not mean all branches.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sorgu = sorgu + " AND (stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR stkhdet.a_sube_id IS NULL )"
        Else
            sorgu = sorgu + " AND (stkhdet.a_sube_id IS NULL)"
        End If
        If DEGDEN2 <> "" Then
            ' Keeps a stock item when its id appears in the attribute-value table with any of the
            ' selected attribute ids. The GROUP BY inside the subquery lists each stock id once.
            sorgu = sorgu + " AND (stok.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & DEGDEN2 & ")) GROUP BY a_stok_id)) "
        End If

        If CbM_Depo.X_Secilenler("ID") <> "" Then sorgu = sorgu + " AND (stkhdet.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        ' The combo text is compared with the translated "all users" text. Otherwise Val reads the
        ' number from character 200 onward: a label padded to 199 characters followed by 17 gives
        ' user 17.
        If K_Combo.Text <> Sozlukde_Bul("Tüm Kullanıcılar", L_LISAN) Then sorgu = sorgu + " AND (stkhmas.a_cuser = " & Val(Trim(Mid(K_Combo.Text, 200, Len(K_Combo.Text)))) & ")"
        ' This check compares the combo text with the fixed Turkish text, not with a Sozlukde_Bul
        ' result.
        If P_Combo.Text <> "Tüm Personeller" Then sorgu = sorgu + " AND (stkhdet.a_perid = " & Val(Trim(Mid(P_Combo.Text, 200, Len(P_Combo.Text)))) & ")"


        ' The stock code range applies only when both ends are filled in; if only one end is
        ' filled, no code filter is added.
        If Tmetin3.Metin.Text <> "" And Tmetin4.Metin.Text <> "" Then sorgu = sorgu + " AND (stok.a_kod Between N'" & Tmetin3.Metin.Text.Replace("'", "''") & "' AND N'" & Tmetin4.Metin.Text.Replace("'", "''") & "')"


        Dim Rapor5 As FR_Goster

        ' Each checked item is made the selected item so its text can be read through
        ' SelectedItem. Selecting it also fires ListBox1_SelectedIndexChanged, which calls
        ' HOK_Getir once per checked item. Checking 1 and 3 gives "stkhmas.a_tur = 1 OR
        ' stkhmas.a_tur = 3".
        If ListBox1.Enabled Then
            For i = 0 To ListBox1.Items.Count - 1
                If ListBox1.GetItemChecked(i) Then
                    ListBox1.SelectedIndex = i
                    If YONSTR = "" Then YONSTR = " stkhmas.a_tur = " & Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString) & "" Else YONSTR = YONSTR & " OR stkhmas.a_tur = " & Val(ListBox1.GetItemText(ListBox1.SelectedItem).ToString) & ""
                End If
            Next i

            ' This return happens before FARE(Me, 1), so the cursor state is not changed when the
            ' method stops here.
            If YONSTR = "" Then
                SORU("Uyarı", "Lütfen Satış Türü Seçiniz", "T")
                ListBox1.Focus()
                Exit Sub
            End If

            ' The parentheses keep the OR list from breaking the chain of ANDs; without them, "AND
            ' a OR b" would bypass the other filters.
            YONSTR = "(" & YONSTR & ")"
            sorgu = sorgu + " AND " & YONSTR
        End If

        If CheckBox2.Checked Then
            ' grup to grup4 are not declared in this method. When CheckBox2 is unchecked they are
            ' cleared in the Else branch. XL_Tumu or an
            ' empty group means no condition.
            If SGruplar1.G1.Text = XL_Tumu Or SGruplar1.G1.Text = "" Then
                grup = ""

            Else
                grup = " AND (STOK.a_grup1 =N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "')"

            End If

            If SGruplar1.G2.Text = XL_Tumu Or SGruplar1.G2.Text = "" Then

                grup2 = ""
            Else
                grup2 = " AND (STOK.a_grup2 =N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "')"

            End If

            If SGruplar1.G3.Text = XL_Tumu Or SGruplar1.G3.Text = "" Then

                grup3 = ""
            Else
                grup3 = " AND (STOK.a_grup3 =N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "')"

            End If

            If SGruplar1.G4.Text = XL_Tumu Or SGruplar1.G4.Text = "" Then

                grup4 = ""
            Else
                grup4 = " AND (STOK.a_grup4 =N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "')"

            End If

        Else
            ' The grup fields belong to the form, so they are cleared here. Otherwise text from an
            ' earlier run with groups turned on would still be appended below.
            grup = ""
            grup2 = ""
            grup3 = ""
            grup4 = ""
        End If

        ' The selected names go straight into the IN list, so the query depends on the format of
        ' the string X_Secilenler returns.
        If CbMs1.X_Secilenler("AD") <> "" Then sorgu = sorgu + " AND (STOK.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"
        ' The publisher and author ids are read from T_Kod.Tag; a value of 0 or an empty Tag adds
        ' no condition.
        If Val(YAYINCI.T_Kod.Tag) <> 0 Then sorgu = sorgu + " AND (STOK.a_yayinevi = " & Val(YAYINCI.T_Kod.Tag) & ") "
        If Val(YAZAR.T_Kod.Tag) <> 0 Then sorgu = sorgu + " AND (STOK.a_yazar = " & Val(YAZAR.T_Kod.Tag) & ") "

        ' TextBox8 and TextBox9 are filled by the group 5 and group 6 pickers (SimpleButton2 and
        ' SimpleButton1); an empty box adds no condition.
        If TextBox8.Text <> "" Then
            grup5 = " AND (STOK.a_grup5 =N'" & TextBox8.Text.Replace("'", "''") & "')"

        Else
            grup5 = ""
        End If

        If TextBox9.Text <> "" Then

            grup6 = " AND (STOK.a_grup6 =N'" & TextBox9.Text.Replace("'", "''") & "')"

        Else
            grup6 = ""
        End If
        ' Empty group strings add only a space, so all six can always be appended.
        sorgu = sorgu + " " & grup & ""
        sorgu = sorgu + " " & grup2 & ""

        sorgu = sorgu + " " & grup3 & ""

        sorgu = sorgu + " " & grup4 & ""

        sorgu = sorgu + " " & grup5 & ""

        sorgu = sorgu + " " & grup6 & ""

        ' The GROUP BY lists every non-aggregate column except the RF_ literals, which are
        ' constants and need no grouping. ORDER BY puts the largest total first.
        sorgu += " GROUP BY adlar.a_ad1, ad1.a_deger, adlar.a_ad2, ad2.a_deger, adlar.a_ad3, ad3.a_deger, adlar.a_ad4, ad4.a_deger, adlar.a_ad5, ad5.a_deger"
        sorgu += " ORDER BY tutar DESC"

        ' FARE(Me, 1) here is paired with FARE(Me, 0) after the report window is shown.
        FARE(Me, 1)
        Tablo = SQL_TABLO(sorgu, "VERI", True, True, True)

        ' The same table is bound to the grid and passed to the report. R_TUR "DATA" with an empty
        ' R_SQL hands the report data rather than SQL. Each run opens a new MDI child window under
        ' F_ANA.
        DGV1.DataSource = Tablo
        Rapor5 = New FR_Goster()
        Rapor5.R_TUR = "DATA"
        Rapor5.R_DOSYA = "r_hareketkodliste.frx"
        Rapor5.R_VERI = Tablo
        Rapor5.R_SQL = ""
        Rapor5.MdiParent = F_ANA
        Rapor5.Show()


        FARE(Me, 0)
    End Sub


#End Region

    ''' <summary>
    ''' Indexes 0 and 1 call Normal_Liste with "R" or "T"; "T" switches to tab 1, and the other
    ''' choices switch to tab 0. Any other index does nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ComboBox7.SelectedIndex = 0 Then
            Normal_Liste("R")
            TabControl1.SelectedIndex = 0
        ElseIf ComboBox7.SelectedIndex = 1 Then
            Normal_Liste("T")
            TabControl1.SelectedIndex = 1
        ElseIf ComboBox7.SelectedIndex = 2 Then
            Baslik_Liste()
            TabControl1.SelectedIndex = 0
        ElseIf ComboBox7.SelectedIndex = 3 Then
            Haraket_Ozel()
            TabControl1.SelectedIndex = 0
        Else
        End If
    End Sub

    ''' <summary>
    ''' Checks every ListBox1 item, so Haraket_Ozel will filter on every movement type in the list.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim i As Integer = 0
        For i = 0 To ListBox1.Items.Count - 1
            ListBox1.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    ''' <summary>
    ''' After this, a run with ListBox1 enabled stops at the "select a sales type" warning.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim i As Integer = 0
        For i = 0 To ListBox1.Items.Count - 1
            ListBox1.SetItemCheckState(i, CheckState.Unchecked)
        Next
    End Sub

    ''' <summary>
    ''' Same as Button3 and Button5, but for ListBox2.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim i As Integer = 0
        For i = 0 To ListBox2.Items.Count - 1
            ListBox2.SetItemCheckState(i, CheckState.Checked)
        Next
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim i As Integer = 0
        For i = 0 To ListBox2.Items.Count - 1
            ListBox2.SetItemCheckState(i, CheckState.Unchecked)
        Next
    End Sub


    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Resets FL entries 0 to 30 (31 entries) to TIP 0 and XL_Tumu for all six codes, so older
    ''' choices do not carry over. Sales enables GroupBox2 and purchases enable GroupBox3, both
    ''' matched through translated text; any other text leaves the group boxes as they are.
    ''' </summary>
    Private Sub T_Combo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles T_Combo.SelectedIndexChanged
        Dim i As Integer = 0

        For i = 0 To 30
            FL(i).TIP = 0
            FL(i).OK1 = XL_Tumu
            FL(i).OK2 = XL_Tumu
            FL(i).OK3 = XL_Tumu
            FL(i).OK4 = XL_Tumu
            FL(i).OK5 = XL_Tumu
            FL(i).OK6 = XL_Tumu

        Next

        Select Case T_Combo.Text


            Case Sozlukde_Bul("Satışlar", L_LISAN)

                GroupBox2.Enabled = True
                GroupBox3.Enabled = False

            Case Sozlukde_Bul("Alışlar", L_LISAN)

                GroupBox2.Enabled = False
                GroupBox3.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Passes the numeric value of the selected item text and its index to HOK_Getir.
    ''' Haraket_Ozel's checked-item loop also triggers this handler.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged


        HOK_Getir(Val(ListBox1.Text), ListBox1.SelectedIndex)


    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged

        HOK_Getir(Val(ListBox2.Text), ListBox2.SelectedIndex)

    End Sub


    ''' <summary>
    ''' Writes only while Kontrol is True. The enabled list must have a selection, because its
    ''' SelectedIndex is used as the FL index. If both lists are enabled, both FL slots are written.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged


        If Kontrol = True Then

            If ListBox1.Enabled = True Then

                FL(ListBox1.SelectedIndex).OK1 = ComboBox1.Text
                FL(ListBox1.SelectedIndex).TIP = Val(ListBox1.Text)
            End If

            If ListBox2.Enabled = True Then

                FL(ListBox2.SelectedIndex).OK1 = ComboBox1.Text
                FL(ListBox2.SelectedIndex).TIP = Val(ListBox2.Text)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ComboBox1, storing the value in OK2.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If Kontrol = True Then
            If ListBox1.Enabled = True Then
                FL(ListBox1.SelectedIndex).OK2 = ComboBox2.Text
                FL(ListBox1.SelectedIndex).TIP = Val(ListBox1.Text)
            End If

            If ListBox2.Enabled = True Then

                FL(ListBox2.SelectedIndex).OK2 = ComboBox2.Text
                FL(ListBox2.SelectedIndex).TIP = Val(ListBox2.Text)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ComboBox1, storing the value in OK3.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If Kontrol = True Then
            If ListBox1.Enabled = True Then

                FL(ListBox1.SelectedIndex).OK3 = ComboBox3.Text
                FL(ListBox1.SelectedIndex).TIP = Val(ListBox1.Text)

            End If

            If ListBox2.Enabled = True Then
                FL(ListBox2.SelectedIndex).OK3 = ComboBox3.Text
                FL(ListBox2.SelectedIndex).TIP = Val(ListBox2.Text)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ComboBox1, storing the value in OK4.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        If Kontrol = True Then

            If ListBox1.Enabled = True Then
                FL(ListBox1.SelectedIndex).OK4 = ComboBox4.Text
                FL(ListBox1.SelectedIndex).TIP = Val(ListBox1.Text)

            End If

            If ListBox2.Enabled = True Then
                FL(ListBox2.SelectedIndex).OK4 = ComboBox4.Text
                FL(ListBox2.SelectedIndex).TIP = Val(ListBox2.Text)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ComboBox1, storing the value in OK5.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        If Kontrol = True Then

            If ListBox1.Enabled = True Then
                FL(ListBox1.SelectedIndex).OK5 = ComboBox5.Text
                FL(ListBox1.SelectedIndex).TIP = Val(ListBox1.Text)

            End If

            If ListBox2.Enabled = True Then
                FL(ListBox2.SelectedIndex).OK5 = ComboBox5.Text
                FL(ListBox2.SelectedIndex).TIP = Val(ListBox2.Text)

            End If

        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

        GroupBox4.Visible = CheckBox1.Checked

    End Sub

    ''' <summary>
    ''' Enables the group selector; Haraket_Ozel reads CheckBox2.Checked to decide whether to use
    ''' the group texts.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then

            SGruplar1.Enabled = True


        Else
            SGruplar1.Enabled = False


        End If

    End Sub

    ''' <summary>
    ''' Sets the Birlikte flag before Calistir so the call uses the new value.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged

        SGruplar1.Birlikte = CheckBox5.Checked
        SGruplar1.Calistir()
    End Sub

    ''' <summary>
    ''' TextBox8 takes whatever KOD holds after the dialog closes, even if it is empty. The CARIGRP
    ''' pickers below keep the old text when KOD is empty.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim XFRM As STOK_GRUP5
        XFRM = New STOK_GRUP5
        XFRM.KOD = ""
        XFRM.ShowDialog()
        TextBox8.Text = XFRM.KOD
        XFRM.Dispose()
        TextBox8.Focus()
    End Sub

    ''' <summary>
    ''' Same as the group 5 picker, but HangiForm is set before the dialog is shown.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim XFRM As STOK_GRUP6
        XFRM = New STOK_GRUP6
        XFRM.HangiForm = "StokGrup6"
        XFRM.KOD = ""
        XFRM.ShowDialog()
        TextBox9.Text = XFRM.KOD
        XFRM.Dispose()
        TextBox9.Focus()
    End Sub

    Private Sub GroupBox5_Enter(sender As Object, e As EventArgs) Handles GroupBox5.Enter

    End Sub

    ''' <summary>
    ''' Tag "1" and the title are set before ShowDialog, so the dialog opens with them. G1 changes
    ''' only when a code comes back.
    ''' </summary>
    Private Sub Button50_Click(sender As Object, e As EventArgs) Handles Button50.Click
        Dim XFRM As CARIGRP
        XFRM = New CARIGRP
        XFRM.KOD = ""
        XFRM.Tag = "1"
        XFRM.Text = "Cari Hesap Grupları (1)"
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then
            G1.Text = XFRM.KOD
        End If
        XFRM.Dispose()
        G1.Focus()
    End Sub

    ''' <summary>
    ''' Same as Button50 for account group 2, filling G2.
    ''' </summary>
    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim XFRM As CARIGRP
        XFRM = New CARIGRP
        XFRM.KOD = ""
        XFRM.Tag = "2"
        XFRM.Text = "Cari Hesap Grupları (2)"
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then
            G2.Text = XFRM.KOD
        End If
        XFRM.Dispose()
        G2.Focus()
    End Sub

    ''' <summary>
    ''' Same as Button50 for account group 3, filling G3.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        Dim XFRM As CARIGRP
        XFRM = New CARIGRP
        XFRM.KOD = ""
        XFRM.Tag = "3"
        XFRM.Text = "Cari Hesap Grupları (3)"
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then
            G3.Text = XFRM.KOD
        End If
        XFRM.Dispose()
        G3.Focus()
    End Sub

    ''' <summary>
    ''' Same as Button50 for account group 4, filling G4.
    ''' </summary>
    Private Sub Button53_Click(sender As Object, e As EventArgs) Handles Button53.Click
        Dim XFRM As CARIGRP
        XFRM = New CARIGRP
        XFRM.KOD = ""
        XFRM.Tag = "4"
        XFRM.Text = "Cari Hesap Grupları (4)"
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then
            G4.Text = XFRM.KOD
        End If
        XFRM.Dispose()
        G4.Focus()
    End Sub


    ''' <summary>
    ''' Stores the chosen account code as the text and its ID in Tag; nothing changes when KOD comes
    ''' back empty.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim XFRM As CARI_Y
        XFRM = New CARI_Y
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then
            Tmetin1.Metin.Text = XFRM.KOD
            Tmetin1.Metin.Tag = XFRM.ID
        End If
        XFRM.Dispose()
        Tmetin1.Metin.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim XFRM As CARI_Y
        XFRM = New CARI_Y
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then
            Tmetin2.Metin.Text = XFRM.KOD
            Tmetin2.Metin.Tag = XFRM.ID
        End If
        XFRM.Dispose()
        Tmetin2.Metin.Focus()

    End Sub

    ''' <summary>
    ''' Fills the start of the stock code range. Haraket_Ozel reads only the text, not the Tag.
    ''' </summary>
    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Dim XFRM As STOK_Y
        XFRM = New STOK_Y
        XFRM.ShowDialog()

        If XFRM.KOD <> "" Then
            Tmetin3.Metin.Text = XFRM.KOD
            Tmetin3.Metin.Tag = XFRM.ID
        End If
        XFRM.Dispose()
        Tmetin3.Metin.Focus()
    End Sub

    ''' <summary>
    ''' Fills the end of the stock code range used in Haraket_Ozel.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        Dim XFRM As STOK_Y
        XFRM = New STOK_Y
        XFRM.ShowDialog()

        If XFRM.KOD <> "" Then
            Tmetin4.Metin.Text = XFRM.KOD
            Tmetin4.Metin.Tag = XFRM.ID
        End If
        XFRM.Dispose()
        Tmetin4.Metin.Focus()
    End Sub


    Private Sub Tmetin1_Load(sender As Object, e As EventArgs) Handles Tmetin1.Load


    End Sub

    ''' <summary>
    ''' F3 opens the same picker as the button next to the field.
    ''' </summary>
    Private Sub Tmetin1_xLANNOLIX_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin1.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            SimpleButton3_Click(sender, e)
        End If

    End Sub

    Private Sub Tmetin2_Load(sender As Object, e As EventArgs) Handles Tmetin2.Load
    End Sub

    Private Sub Tmetin2_xLANNOLIX_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin2.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            SimpleButton4_Click(sender, e)
        End If
    End Sub

    Private Sub Tmetin3_Load(sender As Object, e As EventArgs) Handles Tmetin3.Load
    End Sub

    Private Sub Tmetin3_xLANNOLIX_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin3.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            SimpleButton6_Click(sender, e)
        End If
    End Sub

    Private Sub Tmetin4_Load(sender As Object, e As EventArgs) Handles Tmetin4.Load
    End Sub

    Private Sub Tmetin4_xLANNOLIX_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin4.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            SimpleButton5_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' For the special-code grouped list, ComboBox6 is forced to XL_Tumu and disabled; its text is
    ''' what goes into RF_AcKap. Choosing any other text besides "Normal Liste" leaves ComboBox6 as
    ''' it is.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        If ComboBox7.Text = "Normal Liste" Then ComboBox6.Enabled = True
        If ComboBox7.Text = "Hareket Özel Kod Gruplu" Then
            ComboBox6.Text = XL_Tumu
            ComboBox6.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' On a right click, the context menu opens at the click point relative to DGV1.
    ''' </summary>
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        If CType(e, MouseEventArgs).Button = Windows.Forms.MouseButtons.Right Then
            Dim pnt As New Drawing.Point(CType(e, MouseEventArgs).X, CType(e, MouseEventArgs).Y)
            ContextMenu2.Show(DGV1, pnt)

        Else

        End If
    End Sub

    ''' <summary>
    ''' Stock, account and date are set before HareketBulGetir, so the search uses the selected
    ''' row's S_ID, S_ADI and C_ID columns.
    ''' </summary>
    Private Sub SU_MenuItem7_Click(sender As Object, e As EventArgs) Handles SU_MenuItem7.Click
        'Stok Hareketleri
        F_STOKHRK.Stok_ID = NULN(DGV1, DGV1.X_Secili_Satir, "S_ID")
        F_STOKHRK.Lbl_Stok.Text = NULA(DGV1, DGV1.X_Secili_Satir, "S_ADI") + " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = NULN(DGV1, DGV1.X_Secili_Satir, "C_ID")
        F_STOKHRK.FTUR = 0
        F_STOKHRK.Tarih = TTAR.TARIH
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()

    End Sub

    ''' <summary>
    ''' Same as SU_MenuItem7, but it fills F_STOKSIPHAR and runs SIP_BUL.
    ''' </summary>
    Private Sub SU_MenuItem8_Click(sender As Object, e As EventArgs) Handles SU_MenuItem8.Click
        'Stok Sipariş Hareketleri
        F_STOKSIPHAR.Stok_ID = NULN(DGV1, DGV1.X_Secili_Satir, "S_ID")
        F_STOKSIPHAR.Lbl_Stok.Text = NULA(DGV1, DGV1.X_Secili_Satir, "S_ADI") + " Hareket Kayıtları"
        F_STOKSIPHAR.Cari_ID = NULN(DGV1, DGV1.X_Secili_Satir, "C_ID")
        F_STOKSIPHAR.FTUR = 0
        F_STOKSIPHAR.Tarih = TTAR.TARIH
        F_STOKSIPHAR.Visible = True
        F_STOKSIPHAR.SIP_BUL()
    End Sub
End Class
