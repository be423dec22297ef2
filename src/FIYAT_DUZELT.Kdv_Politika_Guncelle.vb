' Handles part of a stock price-editing form: bulk writes to the stock records ticked in XGrid1,
' and export of a filtered stock list to a text file. Every bulk-update button follows the same
' path. It confirms with SORU and shows the busy cursor through FARE. It builds one UPDATE per row
' whose a_sec is set and runs it through SQL_KOS, counting successes. It then reports the count
' and calls Button1_Click. The export reads its WHERE clause from Button1.Tag, so it only works
' once that tag holds a filter. Table names are always prefixed with KUL.tfrm.
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4
Partial Public Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
    End Sub

    Private Sub CheckBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        ' Checked already holds the new state when Click fires, so a box that was just ticked
        ' turns Gainsboro and an unticked one turns White; setting Checked from code raises no
        ' Click, so the colour does not follow such changes.
        If CheckBox6.Checked = False Then
            CheckBox6.BackColor = Color.White
        ElseIf CheckBox6.Checked = True Then
            CheckBox6.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged

    End Sub

    Private Sub CheckBox7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.Click
        ' Same shading rule as CheckBox6.
        If CheckBox7.Checked = False Then
            CheckBox7.BackColor = Color.White
        ElseIf CheckBox7.Checked = True Then
            CheckBox7.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged

    End Sub

    Private Sub CheckBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        ' Same shading rule as CheckBox6.
        If CheckBox5.Checked = False Then
            CheckBox5.BackColor = Color.White
        ElseIf CheckBox5.Checked = True Then
            CheckBox5.BackColor = Color.Gainsboro
        Else
        End If
    End Sub


    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
    End Sub

    Private Sub TextBox8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.LostFocus
        ' Runs on every focus loss, including after the picker or Enter moves focus away. The
        ' typed code goes to VT_BILGI with the prefixed yayinevi table and the names "a_kod" and
        ' "a_adi", and whatever it returns replaces Label9.
        Label9.Text = VT_BILGI(KUL.tfrm & "yayinevi", "a_kod", "a_adi", TextBox8.Text)
    End Sub


    Private Sub TextBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus
        ' Same lookup as TextBox8, against the prefixed yazar table, writing into Label10.
        Label10.Text = VT_BILGI(KUL.tfrm & "yazar", "a_kod", "a_adi", TextBox9.Text)
    End Sub


    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The picker is loaded with a list key and shown modally; an empty KOD means nothing was
        ' chosen, so the text box and label keep their old values. It is disposed after KOD and
        ' ADI are read, because a form shown with ShowDialog is not disposed on close.
        Dim ek As New A_YARDIM
        ek.YUKLE("YAYIN_EVI_Y")
        ek.ShowDialog()
        If ek.KOD = "" Then
        Else
            TextBox8.Text = ek.KOD
            Label9.Text = ek.ADI
        End If
        ek.Dispose()
        TextBox8.Focus()
    End Sub
    Private Sub Button10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim ek As New A_YARDIM
        ' Same picker flow as Button7, with the "YAZAR_Y" list feeding TextBox9 and Label10.
        ek.YUKLE("YAZAR_Y")
        ek.ShowDialog()
        If ek.KOD = "" Then
        Else
            TextBox9.Text = ek.KOD
            Label10.Text = ek.ADI
        End If
        ek.Dispose()
        TextBox9.Focus()
    End Sub
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        ' Enter (character 13) is marked handled so the text box does not process it, and focus
        ' moves on to TextBox9, which also triggers TextBox8's LostFocus lookup.
        If e.KeyChar = Microsoft.VisualBasic.Chr(13) Then
            e.Handled = True
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.Chr(13) Then
            e.Handled = True
            ' Enter in the second lookup box moves focus to Button1 and triggers TextBox9's
            ' LostFocus lookup.
            Button1.Focus()
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        ' F3 reuses the picker button's handler; the KeyEventArgs is passed as plain EventArgs,
        ' which that handler never reads.
        Select Case e.KeyCode
            Case Keys.F3
                Button7_Click(sender, e)
        End Select

    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                Button10_Click(sender, e)
        End Select
    End Sub

    Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged

    End Sub

    Private Sub CheckBox8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.Click
        If CheckBox8.Checked = False Then
            CheckBox8.BackColor = Color.White
        ElseIf CheckBox8.Checked = True Then
            CheckBox8.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        ' SGruplar1 is usable only while CheckBox9 is ticked; CheckedChanged fires for changes
        ' made from code as well, so the two stay in step either way.
        If CheckBox9.Checked = True Then
            SGruplar1.Enabled = True
        Else
            SGruplar1.Enabled = False
        End If
    End Sub

    Private Sub CheckBox9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.Click
        If CheckBox9.Checked = False Then
            CheckBox9.BackColor = Color.White
        ElseIf CheckBox9.Checked = True Then
            CheckBox9.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Button15/Button16 only delegate to T_Sec and T_Secme; the same pair is reached from
        ' Button20/Button21 and Button24/Button23.
        T_Sec()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        T_Secme()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim Sql_Metin As String = ""
        Dim SAY1 As Int64 = 0
        Dim SAY2 As Int64 = 0


        ' Answering XL_Hayir returns focus to the rate box and writes nothing; the colon keeps
        ' both statements inside the single-line If.
        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then Tsayi1.TextBox1.Focus() : Exit Sub

        FARE(Me, 1)

        ' Each ticked row gets its own UPDATE statement, so SAY2 counts only the rows SQL_KOS
        ' reports as written and can end up lower than the number ticked.
        For SAY1 = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(SAY1, "a_sec") Then
                Sql_Metin = ""
                Sql_Metin = "Update " & KUL.tfrm & "stok "
                Sql_Metin = Sql_Metin & " SET "
                ' Val reads the leading numeric part of the text: "18" gives 18, "18abc" gives 18,
                ' and an empty or non-numeric box gives 0, which is then written as the purchase
                ' rate.
                Sql_Metin = Sql_Metin & " a_alkdvor = " & Val(Tsayi1.TextBox1.Text) & ", "
                ' Single quotes in the user code are doubled so the N'...' literal stays closed.
                Sql_Metin = Sql_Metin & " a_muser = N'" & Replace(KUL.KOD, "'", "''") & "',"
                ' a_mdate holds today's short date passed through TTAR.TR2UK, and a_mtime holds
                ' that same converted date followed by the short time.
                Sql_Metin = Sql_Metin & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & "',"
                Sql_Metin = Sql_Metin & " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & " " & Now.ToShortTimeString & "'"
                ' a_id is read numerically from the grid row through NULN and placed unquoted in
                ' the WHERE clause, so each statement targets exactly one stock record.
                Sql_Metin = Sql_Metin & " WHERE(a_id = " & NULN(XGrid1, SAY1, "a_id") & ")"
                If SQL_KOS(Sql_Metin, False) Then SAY2 += 1
            End If
        Next
        ' The cursor is restored before the message box appears. The count is spliced between two
        ' texts translated through Sozlukde_Bul for L_LISAN, so three written rows give
        ' "...tamamlandı 3 adet kayıt güncellendi" in Turkish.
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Alış Kdv Oranı güncellemesi tamamlandı ", L_LISAN) & SAY2 & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Tsayi1.TextBox1.Focus()
        Button1_Click(sender, e)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim Sql_Metin As String = ""
        Dim SAY1 As Int64 = 0
        Dim SAY2 As Int64 = 0


        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then Tsayi2.TextBox1.Focus() : Exit Sub

        FARE(Me, 1)

        For SAY1 = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(SAY1, "a_sec") Then
                Sql_Metin = ""
                Sql_Metin = "Update " & KUL.tfrm & "stok "
                Sql_Metin = Sql_Metin & " SET "
                ' Same flow as Button12, but it writes the sales rate a_sakdvor from Tsayi2.
                Sql_Metin = Sql_Metin & " a_sakdvor = " & Val(Tsayi2.TextBox1.Text) & ", "
                Sql_Metin = Sql_Metin & " a_muser = N'" & Replace(KUL.KOD, "'", "''") & "',"
                Sql_Metin = Sql_Metin & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & "',"
                Sql_Metin = Sql_Metin & " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & " " & Now.ToShortTimeString & "'"
                Sql_Metin = Sql_Metin & " WHERE(a_id = " & NULN(XGrid1, SAY1, "a_id") & ")"
                If SQL_KOS(Sql_Metin, False) Then SAY2 += 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Satış Kdv Oranı güncellemesi tamamlandı ", L_LISAN) & SAY2 & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Tsayi2.TextBox1.Focus()
        Button1_Click(sender, e)
    End Sub

    Private Sub CheckBox10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox10.Click
        If CheckBox10.Checked = False Then
            CheckBox10.BackColor = Color.White
        ElseIf CheckBox10.Checked = True Then
            CheckBox10.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim sql_metin As String = ""
        Dim filtre As String = ""
        Dim tablo As New DataTable
        Dim Satir As String = ""
        Dim Sayi As Int64 = 0

        ' The tag is inserted verbatim after WHERE, so an empty tag stops here with a warning
        ' before any query runs.
        filtre = Button1.Tag

        If filtre = "" Then
            SORU("Uyarı", "Lütfen bir filtre seçiniz", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        sql_metin = ""
        ' The export selects id, code, barcode, name and a_sfiyat. The LEFT OUTER JOINs to
        ' yayinevi and yazar keep stock rows that have no match and let the tag's filter refer to
        ' columns of those tables.
        sql_metin = "SELECT " & KUL.tfrm & "stok.a_id, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_barkod, " & KUL.tfrm & "stok.a_adi, "
        sql_metin = sql_metin & " " & KUL.tfrm & "stok.a_sfiyat"
        sql_metin = sql_metin & " FROM " & KUL.tfrm & "stok LEFT OUTER JOIN"
        sql_metin = sql_metin & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        sql_metin = sql_metin & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
        sql_metin = sql_metin & " WHERE " & filtre

        tablo = SQL_TABLO(sql_metin, "T", False, False, False)

        ' ComboBox12 picks the format by exact text. Any other value writes no file but still
        ' returns focus to TextBox1.
        If ComboBox12.Text = "STOK.DAT" Then
            Try
                ' TextBox14 is concatenated straight onto the file name, so it must end in a
                ' separator: "D:\export\" gives "D:\export\stok.dat". Output mode creates or
                ' overwrites the file under file number 1.
                FileOpen(1, TextBox14.Text & "stok.dat", OpenMode.Output)
            Catch ex As Exception
                SORU("Hata", ex.Message, "T")
                TextBox14.Focus()
                Exit Sub
            End Try

            For Sayi = 0 To tablo.Rows.Count - 1
                Satir = ""
                ' The DAT layout is tab-separated: id, code, barcode, name, price.
                Satir = NULA(tablo, Sayi, "a_id")
                Satir = Satir & vbTab & NULA(tablo, Sayi, "a_kod")
                Satir = Satir & vbTab & NULA(tablo, Sayi, "a_barkod")
                Satir = Satir & vbTab & NULA(tablo, Sayi, "a_adi")
                ' "###.00" always shows two decimals, but the # digits are optional: 12.5 becomes
                ' "12.50", 1234.5 becomes "1234.50" and 0.5 becomes ".50".
                Satir = Satir & vbTab & Format(NULD(tablo, Sayi, "a_sfiyat"), "###.00")
                PrintLine(1, Satir)
            Next


            ' Releases file number 1 so the CSV branch or a later export can reuse it.
            FileClose(1)
            SORU("Uyarı", "stok.dat dosyası kaydedildi", "T")
        End If

        If ComboBox12.Text = "STOK.CSV" Then


            Try
                FileOpen(1, TextBox14.Text & "stok.csv", OpenMode.Output)
            Catch ex As Exception
                SORU("Hata", ex.Message, "T")

                TextBox14.Focus()
                Exit Sub
            End Try

            For Sayi = 0 To tablo.Rows.Count - 1
                Satir = ""
                ' The CSV layout is semicolon-separated barcode, code, name and price, with no
                ' header and no id column. Field values are written unquoted.
                Satir = NULA(tablo, Sayi, "a_barkod")
                Satir = Satir & ";" & NULA(tablo, Sayi, "a_kod")
                Satir = Satir & ";" & NULA(tablo, Sayi, "a_adi")
                Satir = Satir & ";" & Format(NULD(tablo, Sayi, "a_sfiyat"), "###.00")
                PrintLine(1, Satir)
            Next


            FileClose(1)
            SORU("Uyarı", "stok.csv dosyası kaydedildi", "T")

        End If

        TextBox1.Focus()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        T_Sec()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        T_Secme()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim Sql_Metin As String = ""
        Dim SAY1 As Int64 = 0
        Dim SAY2 As Int64 = 0

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then ComboBox7.Focus() : Exit Sub

        FARE(Me, 1)

        For SAY1 = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(SAY1, "a_sec") Then
                Sql_Metin = ""
                Sql_Metin = "Update " & KUL.tfrm & "stok "
                Sql_Metin = Sql_Metin & " SET "
                ' a_aon stores the combo's position rather than its text; with nothing selected
                ' SelectedIndex is -1, and -1 is what gets written.
                Sql_Metin = Sql_Metin & " a_aon = " & ComboBox7.SelectedIndex & ", "
                Sql_Metin = Sql_Metin & " a_muser = N'" & Replace(KUL.KOD, "'", "''") & "',"
                Sql_Metin = Sql_Metin & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & "',"
                Sql_Metin = Sql_Metin & " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & " " & Now.ToShortTimeString & "'"
                Sql_Metin = Sql_Metin & " WHERE(a_id = " & NULN(XGrid1, SAY1, "a_id") & ")"
                If SQL_KOS(Sql_Metin, False) Then SAY2 += 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Alış Fiyat Öndeğeri güncellemesi tamamlandı ", L_LISAN) & SAY2 & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        ComboBox7.Focus()
        Button1_Click(sender, e)
    End Sub
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim Sql_Metin As String = ""
        Dim SAY1 As Int64 = 0
        Dim SAY2 As Int64 = 0

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then ComboBox8.Focus() : Exit Sub

        FARE(Me, 1)

        For SAY1 = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(SAY1, "a_sec") Then
                Sql_Metin = ""
                Sql_Metin = "Update " & KUL.tfrm & "stok "
                Sql_Metin = Sql_Metin & " SET "
                ' Same index-based write as Button18, into a_son from ComboBox8.
                Sql_Metin = Sql_Metin & " a_son = " & ComboBox8.SelectedIndex & ", "
                Sql_Metin = Sql_Metin & " a_muser = N'" & Replace(KUL.KOD, "'", "''") & "',"
                Sql_Metin = Sql_Metin & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & "',"
                Sql_Metin = Sql_Metin & " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & " " & Now.ToShortTimeString & "'"
                Sql_Metin = Sql_Metin & " WHERE(a_id = " & NULN(XGrid1, SAY1, "a_id") & ")"
                If SQL_KOS(Sql_Metin, False) Then SAY2 += 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Satış Fiyat Öndeğeri güncellemesi tamamlandı ", L_LISAN) & SAY2 & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        ComboBox8.Focus()
        Button1_Click(sender, e)
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Dim Sql_Metin As String = ""
        Dim SAY1 As Int64 = 0
        Dim SAY2 As Int64 = 0


        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then TextBox11.Focus() : Exit Sub

        FARE(Me, 1)

        For SAY1 = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(SAY1, "a_sec") Then
                Sql_Metin = ""
                Sql_Metin = "Update " & KUL.tfrm & "stok "
                Sql_Metin = Sql_Metin & " SET "
                ' a_fcarp takes Val of TextBox11, so non-numeric text is written as 0.
                Sql_Metin = Sql_Metin & " a_fcarp = " & Val(TextBox11.Text) & ", "
                Sql_Metin = Sql_Metin & " a_muser = N'" & Replace(KUL.KOD, "'", "''") & "',"
                Sql_Metin = Sql_Metin & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & "',"
                Sql_Metin = Sql_Metin & " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString()) & " " & Now.ToShortTimeString & "'"
                Sql_Metin = Sql_Metin & " WHERE(a_id = " & NULN(XGrid1, SAY1, "a_id") & ")"
                If SQL_KOS(Sql_Metin, False) Then SAY2 += 1
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Fiyat Çarpanı %  güncellemesi tamamlandı ", L_LISAN) & SAY2 & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        TextBox11.Focus()
        Button1_Click(sender, e)
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged

    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        ' filtre_s decides whether this character is accepted; a False result marks the key
        ' handled, so the character never reaches the box.
        If filtre_s(TextBox12, e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged

    End Sub

    Private Sub CheckBox11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox11.Click
        If CheckBox11.Checked = False Then
            CheckBox11.BackColor = Color.White
        ElseIf CheckBox11.Checked = True Then
            CheckBox11.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Same T_Sec/T_Secme pair as Button15 and Button20.
        T_Sec()
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        T_Secme()
    End Sub
End Class
