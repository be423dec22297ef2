' Saves balance sheet lines and their formula parts for the template in MID, and handles the
' template choice box. B_KAYIT follows KKON: in the new-record state it checks that the code is
' free within section TUR and template MID and inserts a line; otherwise it updates the line whose
' id is in K_ID. Button6 and Button7 add a part to the formula of the line in K_ID, signed '+' or
' '-', then reload the formula grid. Button11 opens the template box and disables saving until
' Button13 picks a template or Button14 closes it. Picking a template reloads every grid through
' goster.
Imports eyaz.eyazdll4

Partial Public Class rapor_bilanco
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Code and name are required before either path runs. The duplicate check and the write both
    ''' use TUR and MID as they stand, so these must already be set.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim M_SOR As String = ""
        Dim norm_snf As New DataTable
        Dim K_ID_ As Double = 0

        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "İsim boş bırakamazssınız.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        ' Any KKON text other than the two record states falls through to the empty Else, and
        ' nothing is saved.
        If KKON.Text = X_YENI_KAYIT Then
            M_SOR = ""
            M_SOR = "SELECT a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur"
            M_SOR = M_SOR & " FROM " & TABLO
            M_SOR = M_SOR & " WHERE a_tur = " & TUR & " and a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "' and a_mid = " & MID & ""
            norm_snf = SQL_TABLO(M_SOR, "T", False, False, False)
            ' A code is unique only per section and template, so the same code may exist under
            ' another a_tur or a_mid.
            If norm_snf.Rows.Count <> 0 Then 'SORGULU
                SORU("Uyarı", "Kod tekrarı ", "T")
            Else
                ' The new a_id comes from TSAY.MAX_malitablobil. Both period amounts start at 0
                ' and are later edited in the grids.
                K_ID_ = TSAY.MAX_malitablobil(1)
                M_SOR = ""
                M_SOR = "INSERT INTO " & TABLO & "(a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur)"
                M_SOR = M_SOR & " Select " & MID & " as a_mid,"
                M_SOR = M_SOR & " " & K_ID_ & " as a_id,"
                M_SOR = M_SOR & " " & TUR & "   as a_tur,"
                M_SOR = M_SOR & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
                M_SOR = M_SOR & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
                M_SOR = M_SOR & " 0 as a_ondon,"
                M_SOR = M_SOR & " 0 as a_caridon,"
                ' Note lines (TUR 3) take no line type, balance kind or account, so those columns
                ' get a single space instead of the combo and account box values.
                If TUR = 3 Then
                    M_SOR = M_SOR & " ' ' as a_hestur,"
                    M_SOR = M_SOR & " ' ' as a_hestip,"
                    M_SOR = M_SOR & " ' ' as a_hesid,"
                    M_SOR = M_SOR & " ' ' as a_formul,"
                Else
                    M_SOR = M_SOR & " N'" & Replace(ComboBox1.Text, "'", "''") & "' as a_hestur,"
                    M_SOR = M_SOR & " N'" & Replace(ComboBox2.Text, "'", "''") & "' as a_hestip,"
                    M_SOR = M_SOR & " N'" & Replace(TextBox3.Text, "'", "''") & "' as a_hesid,"
                    M_SOR = M_SOR & " ' ' as a_formul,"
                End If
                ' With ComboBox4 disabled the sign is stored as 0. When it is enabled, Eklenecek
                ' gives 1 and Çıkartılacak gives -1, the values B_BUL_Click reads back into
                ' ComboBox4.
                If ComboBox4.Enabled = False Then
                    M_SOR = M_SOR & " 0 as a_isltur"
                Else 'bilancoda aktif ve pasif bakiyeleri artı ve eksi bakiye  formuluyle olusturmamaya karar verildi.
                    If ComboBox4.Text = "Eklenecek" Then M_SOR = M_SOR & " 1 as a_isltur "
                    If ComboBox4.Text = "Çıkartılacak" Then M_SOR = M_SOR & " -1 as a_isltur "
                End If
                SQL_KOS(M_SOR)
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                K_ID.Text = ""
                Label5.Text = ""
                ' KKON stays in the new-record state, so the next save inserts again. goster
                ' reloads all three grids to show the new line.
                goster()
                TextBox1.Focus()
            End If
        ElseIf KKON.Text = X_ESKI_KAYIT Then
            M_SOR = "SELECT a_id, a_kod "
            M_SOR = M_SOR & " FROM " & TABLO
            ' The check skips the line's own a_id, so saving with an unchanged code does not count
            ' as a repeat.
            M_SOR = M_SOR & " WHERE a_tur = " & TUR & " and a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "' and a_mid = " & MID & ""
            norm_snf = SQL_TABLO(M_SOR, "T", False, False, False)
            If norm_snf.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
            Else
                M_SOR = ""
                M_SOR = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
                M_SOR = M_SOR & "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"
                If TUR = 3 Then
                    M_SOR = M_SOR & "  a_hestur = N' ',"
                    M_SOR = M_SOR & "  a_hestip = N' ',"
                    M_SOR = M_SOR & "  a_hesid = N' ',"
                Else
                    M_SOR = M_SOR & "  a_hestur = N'" & Replace(ComboBox1.Text, "'", "''") & "',"
                    M_SOR = M_SOR & "  a_hestip = N'" & Replace(ComboBox2.Text, "'", "''") & "',"
                    M_SOR = M_SOR & "  a_hesid = N'" & Replace(TextBox3.Text, "'", "''") & "',"
                End If
                If ComboBox4.Enabled = False Then
                    M_SOR = M_SOR & "  a_isltur = 0 ,"
                Else 'bilancoda aktif ve pasif bakiyeleri artı ve eksi bakiye  formuluyle olusturmamaya karar verildi.
                    If ComboBox4.Text = "Eklenecek" Then M_SOR = M_SOR & "  a_isltur = 1 ,"
                    If ComboBox4.Text = "Çıkartılacak" Then M_SOR = M_SOR & "  a_isltur = -1 ,"
                End If
                ' a_tur is rewritten too, so saving while another section is chosen moves the line
                ' into that section.
                M_SOR = M_SOR & "  a_tur =" & TUR & " "

                M_SOR = M_SOR & " WHERE a_id=" & K_ID.Text & " and a_mid = " & MID & ""
                SQL_KOS(M_SOR)
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                K_ID.Text = ""
                Label5.Text = ""
                ' After an update the form returns to the new-record state, so the next save
                ' inserts unless B_BUL_Click finds a line again.
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                TextBox1.Focus()
                goster()
            End If
        Else
        End If
    End Sub


    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim SIRAS As Double = 0
        Dim MSOR As String = CStr(0)
        Dim TEMP As New DataTable

        ' A part needs a chosen target code. TextBox5.Tag holds that target's id, set by
        ' Button5_Click or TextBox5_LostFocus.
        If TextBox5.Text = "" Then
            SORU("Dikkat", "Lütfen Bilanço Kodunu Giriniz...!!!", "T")
            TextBox5.Focus()
            Exit Sub
        End If

        MSOR = ""
        MSOR = "SELECT a_id, a_tur, a_islid"
        MSOR = MSOR & " FROM " & KUL.tfrm & "maliformulbil"
        MSOR = MSOR & " WHERE a_id = " & K_ID.Text & " AND a_tur = " & TUR & " AND a_islid = N'" & TextBox5.Tag & "' and a_mid = " & MID & ""
        TEMP = SQL_TABLO(MSOR, "T", False, False, False)
        ' A target may appear only once in the formula of one line, within section TUR and
        ' template MID.
        If TEMP.Rows.Count <> 0 Then
            SORU("Dikkat", "Bilanço Kodu Girilmiş", "T")
            TextBox5.Focus()
            Exit Sub
        End If

        ' SIRAS comes from TSAY.MAX_malitablo_for and becomes a_sira, the order value for_goster
        ' lists with each part.
        SIRAS = TSAY.MAX_malitablo_for(1)
        MSOR = ""
        MSOR = "INSERT INTO " & KUL.tfrm & "maliformulbil"
        MSOR = MSOR & " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        MSOR = MSOR & " VALUES (" & SIRAS & "," & MID & ", " & K_ID.Text & " , " & TUR & ", N'" & Replace(TextBox5.Text, "'", "''") & "', '+')"
        SQL_KOS(MSOR)
        ' for_goster reloads DG2 so the new part shows at once. The code box and its name are then
        ' cleared for the next part.
        for_goster()
        TextBox5.Text = ""
        Label10.Text = ""
        TextBox5.Focus()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim SIRAS As Double = 0
        Dim MSOR As String = ""
        Dim TEMP As New DataTable
        If TextBox5.Text = "" Then
            SORU("Dikkat", "Lütfen Bilanço Kodunu Giriniz...!!!", "T")
            TextBox5.Focus()
            Exit Sub
        End If
        MSOR = ""
        MSOR = "SELECT a_id, a_tur, a_islid"
        MSOR = MSOR & " FROM " & KUL.tfrm & "maliformulbil"
        MSOR = MSOR & " WHERE a_id = " & K_ID.Text & " AND a_tur = " & TUR & " AND a_islid = " & TextBox5.Tag & " and a_mid = " & MID & ""
        TEMP = SQL_TABLO(MSOR, "T", False, False, False)
        If TEMP.Rows.Count <> 0 Then
            SORU("Dikkat", "Bilanço Kodu Girilmiş", "T")
            TextBox5.Focus()
            Exit Sub
        End If

        SIRAS = TSAY.MAX_malitablo_for(1)
        MSOR = ""
        MSOR = "INSERT INTO " & KUL.tfrm & "maliformulbil"
        MSOR = MSOR & " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        ' Same insert as Button6, but with '-' as the sign of the part.
        MSOR = MSOR & " VALUES (" & SIRAS & "," & MID & ", " & K_ID.Text & " , " & TUR & ", N'" & Replace(TextBox5.Text, "'", "''") & "', '-')"
        SQL_KOS(MSOR)
        for_goster()
        TextBox5.Text = ""
        Label10.Text = ""
        TextBox5.Focus()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Only hides the panel; parts added while it was open are already written to the table.
        GroupBox1.Visible = False
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        If TextBox5.Text = "" Then Exit Sub
        ' Val turns an unresolved code into 0, which the check below treats as undefined. Focus
        ' then returns, so the box cannot be left holding an unknown code.
        TextBox5.Tag = Val(VT_BILGI(KUL.tfrm & "malitablobil", "a_kod", "a_id", TextBox5.Text))
        Label10.Text = VT_BILGI(KUL.tfrm & "malitablobil", "a_kod", "a_adi", TextBox5.Text)
        If TextBox5.Tag = 0 Or TextBox5.Text = "" Then
            SORU("Dikkat", "Tanımsız Bilanço  Kodu", "T")
            TextBox5.Focus()
            Exit Sub
        Else
        End If
    End Sub

    ''' <summary>
    ''' Clears the edit fields only. KKON keeps its state, so the next save follows whichever path
    ''' KKON currently shows.
    ''' </summary>
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        K_ID.Text = ""
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Moves focus to the next tab-stop control, searching nested controls, and does not wrap
        ' past the last one.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' Undoes Button11: hides the template box and re-enables the buttons it turned off,
        ' leaving MID and the grids unchanged.
        GroupBox2.Visible = False
        B_KAYIT.Enabled = True
        B_YENI.Enabled = True
        Button10.Enabled = True
        Button3.Enabled = True
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        GroupBox2.Top = 64
        GroupBox2.Left = 364
        GroupBox2.Visible = True
        ' Saving and the other actions are turned off while the box is open, so no line is written
        ' while the template is being changed.
        B_KAYIT.Enabled = False
        B_YENI.Enabled = False
        Button10.Enabled = False
        Button3.Enabled = False
        mas_getir(ComboBox3)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        If ComboBox3.Text = "" Then
            SORU("Dikkat", "Lütfen Seçim Yapınız ", "T")
            ComboBox3.Focus()
        Else
            ' MID takes the chosen template's id from SelectedValue, and Val turns a non-numeric
            ' value into 0. goster then reloads every grid for that template.
            MID = CInt(Val(Trim(ComboBox3.SelectedValue.ToString)))
            MAD = Trim(ComboBox3.Text)
            goster()
            GroupBox2.Visible = False
            B_KAYIT.Enabled = True
            B_YENI.Enabled = True
            Button10.Enabled = True
            Button3.Enabled = True
        End If
    End Sub
End Class
