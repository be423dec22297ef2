' Handles the form's start-up and its button and key handlers for a list of records read from the
' muhmas table and an editing tab for one record. On load, form_ilkle restores the date filters,
' fills the combo boxes and defines the DGV1 columns, and a quick find runs if IDD and TUR are
' set. Tab 0 with GroupBox2 shows the list, and tab 1 with GroupBox1 edits a record; Button3,
' Button4 and Button8 switch between them. The handlers share state held in controls: FTUR.Tag
' holds the record type and K_ID.Text its id. KKON.Text equal to X_YENI_KAYIT marks an unsaved new
' record, and Button7.Enabled is True while the record is not approved. BFis_Kaydet flips that
' flag as it approves a record or cancels its approval.
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Partial Public Class MUHFIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Restores both date filter texts through TARIH_FILTE_OKU, using slots 1 and 2 and this form's
    ''' name as the key. It then fills the filter combo and defines the sixteen DGV1 columns,
    ''' indexed 0 to 15. X_Tasarim_Yukle is called only after every column exists and the a_onay
    ''' expression is set. Finally it fills the type and group combos.
    ''' </summary>
    Sub form_ilkle()

        Me.Location = New Point(0, 0)
        TbTarih1.TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TbTarih2.TextBox1.Text = TARIH_FILTE_OKU(2, Me.Name)

        '----------------------------------------------------------------------------------------
        ComboBox3.Items.Clear()
        ' The three filter entries are added in a fixed order, and SelectedIndex 0 picks XL_Tumu
        ' at start-up.
        ComboBox3.Items.Add(XL_Tumu)
        ComboBox3.Items.Add(XL_ONAYLI)
        ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0

        '----------------------------------------------------------------------------------------

        Grid1_Yukle()
        '----------------------------------------------------------------------------------------
        Dim FONT_S1 As New System.Drawing.Font("Arial", 9, FontStyle.Bold)

        Dim IZGARA As New eyazdll4.IZGARA2
        DGV1.X_Kolon_Ekle("T", 0, "a_tur", "a_tur", 10, 200, "", "", 0, True, False,
          System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
          System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)
        DGV1.X_Kolon_Ekle("T", 1, "a_id", "a_id", 10, 200, "", "", 0, True, False,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                  System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem Nosu", "a_kod", 100, 200, "", "", 0, True, True,
                      System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                      System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)

        DGV1.X_Kolon_Ekle("T", 3, "Belge Nosu", "a_bno", 100, 200, "", "", 0, True, True,
                      System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                      System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)


        DGV1.X_Kolon_Ekle("T", 4, "Yevmiye No", "a_yevmno", 10, 200, "", "", 0, True, True,
          System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
          System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)

        DGV1.X_Kolon_Ekle("T", 5, "Tarih", "a_tarih", 100, 200, "", "", 0, True, True,
                      System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                      System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)

        DGV1.X_Kolon_Ekle("T", 6, "Açıklama", "a_ack", 200, 200, "", "", 0, True, True,
                      System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                      System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)

        ' The debit and credit columns get the same default "0", the same format string and the
        ' same width, so the two amount columns stay consistent.
        DGV1.X_Kolon_Ekle("T", 7, "Borç", "a_borc", 100, 20, "0", "##,###.#0", 4, True, True,
                      System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                      System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)
        DGV1.X_Kolon_Ekle("T", 8, "Alacak", "a_alacak", 100, 20, "0", "##,###.#0", 4, True, True,
                      System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                      System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)

        ' a_kesin is given the value 32 as its ninth argument, where the other columns pass 0 or
        ' 4. a_onay below derives its value from this column.
        DGV1.X_Kolon_Ekle("T", 9, "Kesin", "a_kesin", 60, 20, "", "",
                      32, True, False,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                  System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)
        DGV1.X_Kolon_Ekle("CH", 10, "Onay", "a_onay", 60, 20, "", "",
                  0, True, True,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                  System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)
        DGV1.X_Kolon_Ekle("T", 11, "Kontrol", "a_kontrol", 60, 20, "", "",
                  0, True, True,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray,
                  System.Windows.Forms.DataGridViewColumnSortMode.Automatic, FONT_S1)

        ' The four group columns differ from the rest: they use a size argument of 512, blue text,
        ' False as the tenth argument and NotSortable mode.
        DGV1.X_Kolon_Ekle("T", 12, "Grup 1", "a_grup1", 200, 512, "", "", 0, False, True,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, FONT_S1)
        DGV1.X_Kolon_Ekle("T", 13, "Grup 2", "a_grup2", 200, 512, "", "", 0, False, True,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, FONT_S1)
        DGV1.X_Kolon_Ekle("T", 14, "Grup 3", "a_grup3", 200, 512, "", "", 0, False, True,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, FONT_S1)
        DGV1.X_Kolon_Ekle("T", 15, "Grup 4", "a_grup4", 200, 512, "", "", 0, False, True,
                  System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, FONT_S1)

        ' This DevExpress criteria expression shows True when a_kesin is 1 and False for any other
        ' value, such as 0 or 2. It needs the a_onay column to exist already, so it must follow
        ' the column definitions.
        DGV1.GridView1.Columns("a_onay").UnboundExpression = "Iif([a_kesin]==1, True , False)"
        '----------------------------------------------------------------------------------------
        DGV1.X_Tasarim_Yukle()
        tur_doldur(ComboBox2)
        ' The four group labels are looked up in the dictionary for L_LISAN, in the same order as
        ' the Grup 1 to Grup 4 columns.
        ComboBox1.Items.Add(Sozlukde_Bul("Grup1", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Grup2", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Grup3", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Grup4", L_LISAN))


        ComboBox1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' form_ilkle runs first so the grid and combos exist before MuhFis_Hizli_Bul uses them.
    ''' Lisan_Yukle runs last, after every control has been built.
    ''' </summary>
    Private Sub MUHFIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        form_ilkle()

        ' The quick find runs only when neither IDD nor TUR equals Nothing.
        If IDD <> Nothing And TUR <> Nothing Then
            MuhFis_Hizli_Bul(IDD, TUR)
        End If

        Lisan_Yukle("T-SET", Me)

    End Sub
    ''' <summary>
    ''' F3 opens A_FTARIH as a modal dialog. It receives this form's name, which is the same key
    ''' form_ilkle passes to TARIH_FILTE_OKU.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbTarih1.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim D As New A_FTARIH
            D.Form_Adi = Me.Name
            D.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Enter (Chr(13)) moves focus from the first date to the second, and Handled stops the key
    ''' from being processed further.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbTarih1.xEYAZ_KeyPress
        If e.KeyChar = Chr(13) Then
            TbTarih2.TextBox1.Focus()
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' This does the same F3 handling as the first date field, so either date box opens the
    ''' A_FTARIH dialog.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TbTarih2.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim D As New A_FTARIH
            D.Form_Adi = Me.Name
            D.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the second date moves on to CbMs1, which completes the date part of the Enter-key
    ''' chain.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TbTarih2.xEYAZ_KeyPress
        If e.KeyChar = Chr(13) Then
            CbMs1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Starts a new record. The type combo must have items, because FTUR.Tag is taken from
    ''' ComboBox2.SelectedValue, and calling ToString on a Nothing value would throw.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If ComboBox2.Items.Count > 0 Then

        Else
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            TbTarih1.Focus()
            Exit Sub
        End If
        ' Setting KKON.Text to X_YENI_KAYIT marks the record as new. Button8, Button10 and
        ' BFis_Kaydet all test this marker.
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        Me.Button7.Enabled = True
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        yeni_kayit("Button3")
        ' FTUR.Tag keeps the trimmed value, and later code reads it through Val. For example, a
        ' value of " 3" is stored as "3" and read as 3.
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        BFis_Kaydet.Text = XL_ONAYLA
        Me.Button7.Enabled = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TextBox7.Enabled = True
        TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' Returns to the list. It asks for confirmation in two cases: an existing record that is still
    ''' unapproved (Button7 enabled), or a new record whose K_ID is not zero. A new record with an
    ''' empty K_ID gives Val = 0, so it leaves without a prompt.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        If KKON.Text <> X_YENI_KAYIT And Me.Button7.Enabled = True Then
            If SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = XL_Hayir Then
                TextBox8.Focus()
                Exit Sub
            End If
        End If
        If KKON.Text = X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = XL_Hayir Then
                TextBox8.Focus()
                Exit Sub
            End If
        End If
        ' The arguments here match those Button5 passes to Belge_Kilitli_mi: the "MUHFIS" key, the
        ' type, the id and 0.
        Belge_Ac("MUHFIS", Val(FTUR.Tag), Val(K_ID.Text), 0)
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        Button7.Enabled = True

        ' Saves the selected row index before Button2_Click reloads the list and then selects that
        ' row again. If reading the index fails, the row defaults to 0. Any exception while
        ' restoring the selection is swallowed, so focus still ends on DGV1.
        Dim SON_Satir As Integer = 0
        Try
            SON_Satir = DGV1.X_Secili_Satir
        Catch ex As Exception
            SON_Satir = 0
        End Try
        Button2_Click(sender, e)
        Try
            DGV1.GridView1.ClearSelection()
            DGV1.X_Secili_Satir = SON_Satir
            DGV1.Focus()
            DGV1.GridView1.SelectRow(SON_Satir)

        Catch ex As Exception

        End Try
        DGV1.Focus()
    End Sub

    ''' <summary>
    ''' Opens the current row for editing. Reading a_kesin from DGV1.CurrentCell.RowIndex throws
    ''' when there is no current cell, and that is the case reported as no record being selected
    ''' before belge_duzelt runs.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If DGV1.Rows.Count <= 0 Then Exit Sub
        Dim BK As Long = 0
        Try
            BK = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_kesin")
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TbTarih1.Focus()
            Exit Sub
        End Try
        belge_duzelt()

    End Sub

    ''' <summary>
    ''' Sets Button6.Tag to "1" before it passes the label to genel.U_YONET.CIKART and disposes the
    ''' form.
    ''' </summary>
    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        genel.U_YONET.CIKART("Muhasebe İşlemleri")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' KeyPress_DATE handles the key first. Only after that is Enter checked and focus moved to
    ''' TextBox8.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        If e.KeyChar = Chr(13) Then
            TextBox8.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' KeyDown_DATE receives every key-down in the date field.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    ''' <summary>
    ''' Fills TextBox7 only when it is blank, using TSAY.MAX_FIS_MUH for the current type. For a new
    ''' record, K_ID and its Tag get the number before padding. The text is then left-padded with
    ''' zeros to 10 characters: "125" sets K_ID to "125" and TextBox7 to "0000000125". A text of 10
    ''' characters or more is left unchanged.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim Kullanilan_No As String = ""
        Dim BELGE_TUR As Long = 0
        BELGE_TUR = Val(FTUR.Tag)

        If Trim(TextBox7.Text) = "" Then
            TextBox7.Text = TSAY.MAX_FIS_MUH(BELGE_TUR, 0)

            If KKON.Text = X_YENI_KAYIT Then
                K_ID.Text = TextBox7.Text
                K_ID.Tag = K_ID.Text
            End If
            If TextBox7.Text.Length < 10 Then
                ' With a String as its first argument, New String turns "0" into the Char '0' and
                ' repeats it 10 - Length times.
                TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) & TextBox7.Text
            End If
        End If
        TextBox8.Focus()

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Each caller passes its own name to yeni_kayit: "Button11" here, "Button3" in
        ' Button3_Click and "BFis_Ekle" after an approval.
        yeni_kayit("Button11")
    End Sub


    ''' <summary>
    ''' Deletes every selected list row after the Kayit_Silebilirmi check and one confirmation. Each
    ''' row is checked again against muhmas, so a grid row with out-of-date a_kesin data is still
    ''' tested against the stored value. Rows that are skipped add a reason to EVRAK_SILINEMEZ_MSG,
    ''' and all reasons are shown together before the list is reloaded.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Dim SQL, ID As String
        Dim TUR As String
        Dim KESIN As Long
        Dim SILINMEYEN_KAYITLAR As String
        Dim sdr As DataTable = New DataTable
        Dim EVRAK_SILINEMEZ_MSG = ""
        Dim i As Integer
        SILINMEYEN_KAYITLAR = ""

        If Kayit_Silebilirmi(Me) = False Then
            TbTarih1.Focus()
            Exit Sub
        End If

        If DGV1.Rows.Count <= 0 Then Exit Sub
        If MKUTU("Seçilen Kayıtlar Silinecektir." + Chr(13) + Chr(10) _
                 + "Devam Etmek İstiyormusunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        For i = 0 To DGV1.Rows.Count - 1
            If DGV1.GridView1.IsRowSelected(i) Then
                Try
                    ' If the keys of any row cannot be read, the whole handler ends without
                    ' showing the message or reloading. Rows already deleted earlier in the loop
                    ' stay deleted.
                    TUR = NULA(DGV1, i, "a_tur")
                    ID = NULA(DGV1, i, "a_id")
                    KESIN = NULN(DGV1, i, "a_kesin")
                Catch ex As Exception
                    TbTarih1.Focus()
                    Exit Sub
                End Try

                SQL = ""
                SQL = "SELECT a_tur, a_id, a_kesin"
                SQL = SQL & " FROM " & KUL.tper & "muhmas"
                ' Val turns the text keys into numbers before they are put into the SQL. For
                ' example, a_id "12" becomes 12.
                SQL = SQL & " WHERE  (a_tur = " & Val(TUR) & ") AND (a_id = " & Val(ID) & ")"

                sdr = SQL_TABLO(SQL, "T", False)
                If sdr.Rows.Count = 0 Then
                    ' Messages number rows from 1, so the row at index 4 is reported as row 5.
                    EVRAK_SILINEMEZ_MSG = EVRAK_SILINEMEZ_MSG & "Satır " & (i + 1) & " Silinmek istenilen belge bulunamıyor"
                Else
                    ' The a_kesin value read from the database decides the case here, not the
                    ' value shown in the grid.
                    If NULN(sdr, 0, "a_kesin") = 1 Then
                        EVRAK_SILINEMEZ_MSG = EVRAK_SILINEMEZ_MSG & "Satır " & (i + 1) & " Silinmek istenilen kayıt onaylıdır."
                    Else

                        ' A locked record is skipped, and its reason is added to the message.
                        If Belge_Kilitli_mi("MUHFIS", Val(TUR), Val(ID), 0) Then
                            EVRAK_SILINEMEZ_MSG = EVRAK_SILINEMEZ_MSG & "Satır " & (i + 1) & " Başkası Tarfından Kullanılan Belge Silinemez"
                        Else
                            ' Deletes in order from muhdet, then muhmas, then nots, and finally
                            ' calls EntegreEvrakDuzelt, all with the same type and id.
                            SQL = "DELETE FROM " & KUL.tper & "muhdet" _
                                    & " WHERE a_tur = " & Val(TUR) & " AND a_id = " & Val(ID) & ""
                            SQL_KOS(SQL)
                            SQL = "DELETE FROM " & KUL.tper & "muhmas" _
                                    & " WHERE a_tur = " & Val(TUR) & " AND a_id = " & Val(ID) & ""
                            SQL_KOS(SQL)
                            SQL = "DELETE FROM " & KUL.tper & "nots" _
                                    & " WHERE a_tur = " & Val(TUR) & " AND a_id = " & Val(ID) & ""
                            SQL_KOS(SQL)
                            EntegreEvrakDuzelt(Val(TUR), Val(ID))
                        End If
                    End If
                End If

            End If
        Next i
        If EVRAK_SILINEMEZ_MSG <> "" Then
            MKUTU(EVRAK_SILINEMEZ_MSG, "T", "Uyarı")
        End If
        TbTarih1.Focus()
        Button2_Click(sender, e)
        TbTarih1.Focus()

    End Sub


    ''' <summary>
    ''' Enter moves through the edit fields in this order: TextBox7, TextBox5, TextBox8, TextBox9,
    ''' then XGrid1.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox9.Focus()
            e.Handled = True
        End If
    End Sub


    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Chr(13) Then
            XGrid1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F5 in TextBox7 runs the same numbering as Button10, which fills the field only while it is
    ''' blank.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves through the filter fields in this order: ComboBox1, TextBox4, TextBox11, then
    ''' ComboBox3.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox4.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox11.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            ComboBox3.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected lines of XGrid1, but only while Button7 is enabled, since a disabled
    ''' Button7 marks an approved record. After T_kalem_sil has run for each selected index,
    ''' muhasebe_fisi reloads the record. If an exception occurs, its message is shown and the
    ''' totals are not recalculated.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        Dim SATIR_NO As Integer
        Try
            For SATIR_NO = 0 To XGrid1.Rows.Count - 1
                If XGrid1.Rows(SATIR_NO).Selected = True Then
                    T_kalem_sil(SATIR_NO)
                End If
            Next
            muhasebe_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        Catch ex As Exception
            SORU("Uyarı", ex.Message, "T")
            TextBox7.Focus()
            Exit Sub
        End Try


        ' The totals are recalculated only after the lines are removed and reloaded, so they
        ' reflect what remains.
        T_TOPLAM_HESAPLA()
        belge_toplam()

    End Sub

    Private Sub SFATURA_SAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 13 Then
        End If

    End Sub


    ''' <summary>
    ''' Toggles approval. While Button7 is disabled the record counts as approved, and this cancels
    ''' the approval; otherwise it approves the record. Both paths first need a valid date, a
    ''' non-blank TextBox7 and a record that is not new. T_TOPLAM_HESAPLA then updates Label5 and
    ''' Label12, which hold the two totals being compared.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFis_Kaydet.Click


        Dim IND1, IND2, YENI_TARIH As Date
        ' The period bounds are taken from KUL.btar and KUL.star. The approval branch uses them to
        ' check the date range.
        IND1 = KUL.btar
        IND2 = KUL.star
        ' The date text is checked and converted here, before any of the checks below run.
        If Not IsDate(TextBox5.Text) Then SORU("Uyarı", "Tarih hatalı.", "T") : TextBox5.Focus() : Exit Sub
        YENI_TARIH = TextBox5.Text
        Dim SQL As String
        Dim sdr As DataTable = New DataTable

        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        '---------------------------------------------------------------------------
        T_TOPLAM_HESAPLA()
        ' Cancelling needs the Onay_Silebilirmi permission. A total mismatch here only shows a
        ' warning and does not stop the cancellation.
        If Me.Button7.Enabled = False Then
            If genel.Onay_Silebilirmi(Me) = False Then
                TextBox9.Focus() : Exit Sub
            End If
            If Val(V_SIL(Label5.Text)) <> Val(V_SIL(Label12.Text)) Then
                SORU("Dikkat", "Dengesiz fiş kaydı algılandı. Muhasebe bakım servisiniz çalıştırın.", "T")
                TextBox9.Focus()
            End If
            ' This lookup uses the KUL.tfrm prefix, not KUL.tper. If a cvirmanmas row refers to
            ' this type and id, the cancellation is refused, and the message shows that row's date
            ' and code.
            SQL = ""
            SQL = "SELECT a_id, a_muhtur, a_muhid, a_kod, a_tarih"
            SQL = SQL & " FROM " & KUL.tfrm & "cvirmanmas"
            SQL = SQL & " WHERE (a_muhtur = " & Val(FTUR.Tag) & ")"
            SQL = SQL & " AND (a_muhid = " & Val(K_ID.Text) & ")"
            sdr = SQL_TABLO(SQL, "T", False)
            If sdr.Rows.Count <> 0 Then
                SORU("Uyarı", "İşlem " & NULA(sdr, 0, "a_tarih") & " Tarihli " & NULA(sdr, 0, "a_kod") & " numaralı Çok Amaçlı Virman Fişi ile yapılmış. Onayı Buradan İptal Edilemez.", "T")
                TextBox9.Focus() : Exit Sub
            End If
            ' The flag is reset first, and then belge_kaydet(0) and belge_onay(0) run. The grid,
            ' TextBox7 and Button10 become editable again.
            Me.Button7.Enabled = True : BFis_Kaydet.Text = XL_ONAYLA
            TextBox7.Focus()
            belge_kaydet(0)
            belge_onay(0)
            Me.Button10.Enabled = True
            XGrid1.GridView1.OptionsBehavior.Editable = True
            XGrid1.X_SetCurrentCell(0, "bos")
            TextBox7.ReadOnly = False
            TextBox7.Focus()
        Else
            ' Approval is blocked by each of these in turn: the user lacks the PRM_BelgeOnay
            ' right, a muhdet line has a_kod 0, the two totals differ, or the date falls outside
            ' the period.
            If KUL.PRM_BelgeOnay = XL_Hayir Then
                SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T") : Exit Sub
            End If
            SQL = ""
            SQL = "SELECT a_tur, a_id, a_sira, a_kod"
            SQL = SQL & " FROM " & KUL.tper & "muhdet"
            SQL = SQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ")"
            SQL = SQL & " AND (a_id = " & Val(K_ID.Text) & ")"
            SQL = SQL & " AND (a_kod = 0)"
            sdr = SQL_TABLO(SQL, "T", False)
            If sdr.Rows.Count > 0 Then
                SORU("Uyarı", "Boş satırları olan fiş onaylanamaz.", "T")
                TextBox9.Focus() : Exit Sub
            End If
            If Val(V_SIL(Label5.Text)) <> Val(V_SIL(Label12.Text)) Then
                SORU("Dikkat", "Borç / Alacak eşit değil. Dengesiz fiş onaylanamaz. ", "T")
                TextBox9.Focus() : Exit Sub
            End If

            ' DateDiff in days from the start bound is negative when the date is earlier. A date
            ' one day before KUL.btar gives -1 and is rejected. The second test rejects a date
            ' later than KUL.star.
            If DateDiff(DateInterval.Day, IND1, YENI_TARIH) < 0 Then
                SORU("Uyarı", Sozlukde_Bul("Kayıt mali dönem dışında (küçük)", L_LISAN) & Chr(13) & _
                         Chr(10) & KUL.btar & " - " & KUL.star, "T")
                TextBox5.Focus() : Exit Sub
            ElseIf DateDiff(DateInterval.Day, IND2, YENI_TARIH) > 0 Then
                SORU("Uyarı", Sozlukde_Bul("Kayıt mali dönem dışında (büyük)", L_LISAN) & Chr(13) & _
                        Chr(10) & KUL.btar & " - " & KUL.star, "T")

                TextBox5.Focus() : Exit Sub
            End If
            ' Checks for another record of the same type that has the same a_kod but a different
            ' a_id. Single quotes are doubled, so O'1 becomes O''1, and the N prefix makes the
            ' literal Unicode.
            SQL = "SELECT a_tur, a_id, a_kod"
            SQL = SQL & " FROM " & KUL.tper & "muhmas"
            SQL = SQL & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"
            sdr = SQL_TABLO(SQL, "T", False)
            If sdr.Rows.Count > 0 Then
                SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
                TextBox7.Focus() : Exit Sub
            End If
            ' belge_kaydet(1) and belge_onay(1) run, and then the record is locked: Button7 is
            ' disabled, the grid and TextBox7 become read-only, and Button10 is disabled.
            belge_kaydet(1)
            belge_onay(1)
            Me.Button7.Enabled = False : BFis_Kaydet.Text = XL_ONAYIPTAL
            XGrid1.GridView1.OptionsBehavior.Editable = False
            If sg1.Checked = False Then
                TextBox7.Focus()
            End If
            XGrid1.X_SetCurrentCell(0, "bos")
            TextBox7.ReadOnly = True
            Me.Button10.Enabled = False
            ' When sg1 is checked, yeni_kayit starts the next new record right after the approval.
            If sg1.Checked = True Then
                yeni_kayit("BFis_Ekle")
            End If
            TextBox7.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on Button2 moves focus to the list grid DGV1.
    ''' </summary>
    Private Sub Button2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = Chr(13) Then
            DGV1.Focus()
            e.Handled = True
        End If
    End Sub
End Class
