' Handlers for bulk edits and lookups driven by the grid XGrid1. Each bulk handler walks every
' grid row, skips rows whose a_sec column is false, and runs one statement per selected row
' against a table whose name is KUL.tfrm plus "stok" or "stokdeg". Picker buttons store a chosen
' record's ID in a text box Tag, and the bulk handlers later read that Tag through Val. Grid
' events keep list price, discount percent and net price consistent in two column sets, and reload
' F_STOKHRK for the current row whenever that panel is visible.
Imports eyaz.eyazdll4

Partial Public Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the ID held in TextBox16.Tag into a_yazar of every selected row; that Tag is filled
    ''' by Button47, which resets it to 0 when its picker returns no code, so the update then writes
    ''' 0.
    ''' </summary>
    Private Sub Button44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button44.Click

        Dim SORGU As String = ""
        Dim i As Long = 0
        Dim y As Long = 0
        ' Only an answer equal to XL_Hayir cancels; any other answer proceeds with the update.
        Dim ISLEM_OK As String = SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE")
        If ISLEM_OK = XL_Hayir Then
            SGruplar2.G1.Focus()
            Exit Sub
        End If
        FARE(Me, 1)
        For i = 0 To XGrid1.Rows.Count - 1

            ' GoTo GECE acts as a continue, because the label sits directly before Next.
            If XGrid1.X_NULA(i, "a_sec") = False Then GoTo GECE
            SORGU = ""
            SORGU = "Update " & KUL.tfrm & "stok "
            SORGU &= " SET "

            SORGU &= " a_yazar = " & Val(TextBox16.Tag) & ", "

            SORGU &= " a_muser = N'" & KUL.KOD & "',"
            ' a_mdate gets the date alone; a_mtime gets the same date followed by the short time
            ' of Now, whose format follows the current culture.
            SORGU &= " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            SORGU &= " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
            SORGU &= " WHERE(a_id = " & NULN(XGrid1, i, "a_id") & ")"
            ' y counts only statements for which SQL_KOS returned True, so the closing message
            ' reports successful updates, not selected rows.
            If SQL_KOS(SORGU) = True Then
                y = y + 1

            End If
GECE:
        Next i
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Yazar güncellemesi tamamlandı ") & y & Sozlukde_Bul(" adet kayıt güncellendi"), "T")
        SGruplar2.G1.Focus()

    End Sub

    ''' <summary>
    ''' Same loop as Button44_Click, but writes the ID from TextBox17.Tag into a_yayinevi; Button48
    ''' fills that Tag or resets it to 0.
    ''' </summary>
    Private Sub Button43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button43.Click

        Dim SORGU As String = ""
        Dim i As Long = 0
        Dim y As Long = 0
        Dim ISLEM_OK As String = SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE")
        If ISLEM_OK = XL_Hayir Then
            SGruplar2.G1.Focus()
            Exit Sub
        End If
        FARE(Me, 1)
        For i = 0 To XGrid1.Rows.Count - 1

            If XGrid1.X_NULA(i, "a_sec") = False Then GoTo GECE
            SORGU = ""
            SORGU = "Update " & KUL.tfrm & "stok "
            SORGU &= " SET "

            SORGU &= " a_yayinevi = " & Val(TextBox17.Tag) & ", "

            SORGU &= " a_muser = N'" & KUL.KOD & "',"
            SORGU &= " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            SORGU &= " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
            SORGU &= " WHERE(a_id = " & NULN(XGrid1, i, "a_id") & ")"
            If SQL_KOS(SORGU) = True Then
                y = y + 1

            End If
GECE:
        Next i
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Yayinevi güncellemesi tamamlandı ") & y & Sozlukde_Bul(" adet kayıt güncellendi"), "T")
        SGruplar2.G1.Focus()

    End Sub

    Private Sub CheckBox18_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox18.CheckedChanged

    End Sub

    Private Sub CheckBox19_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox19.CheckedChanged

    End Sub

    ''' <summary>
    ''' Fills TextBox10 from the "YAZAR_Y" picker; when no code comes back, the previous text and
    ''' Tag are kept, unlike Button47.
    ''' </summary>
    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click


        Dim A_YARDIM As New A_YARDIM

        A_YARDIM.YUKLE("YAZAR_Y")
        A_YARDIM.ShowDialog()
        If A_YARDIM.KOD <> "" Then
            TextBox10.Text = A_YARDIM.ADI
            TextBox10.Tag = A_YARDIM.ID
        End If
        A_YARDIM.Dispose()
        TextBox10.Focus()
    End Sub

    ''' <summary>
    ''' Sets TextBox16 for the author bulk update; an empty pick clears the text and sets Tag to 0,
    ''' so Val(TextBox16.Tag) in Button44_Click yields 0.
    ''' </summary>
    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click

        Dim A_YARDIM As New A_YARDIM

        A_YARDIM.YUKLE("YAZAR_Y")
        A_YARDIM.ShowDialog()
        If A_YARDIM.KOD <> "" Then
            TextBox16.Text = A_YARDIM.ADI
            TextBox16.Tag = A_YARDIM.ID
        Else
            TextBox16.Text = ""
            TextBox16.Tag = 0
        End If
        A_YARDIM.Dispose()
        TextBox16.Focus()
    End Sub

    ''' <summary>
    ''' Fills TextBox15 from the "YAYIN_EVI_Y" picker and keeps the earlier values when nothing is
    ''' picked.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click


        Dim A_YARDIM As New A_YARDIM

        A_YARDIM.YUKLE("YAYIN_EVI_Y")
        A_YARDIM.ShowDialog()
        If A_YARDIM.KOD <> "" Then
            TextBox15.Text = A_YARDIM.ADI
            TextBox15.Tag = A_YARDIM.ID
        End If
        A_YARDIM.Dispose()
        TextBox15.Focus()
    End Sub

    ''' <summary>
    ''' Sets TextBox17 for the publisher bulk update in Button43_Click; an empty pick clears it to
    ''' text "" and Tag 0.
    ''' </summary>
    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click
        Dim A_YARDIM As New A_YARDIM

        A_YARDIM.YUKLE("YAYIN_EVI_Y")
        A_YARDIM.ShowDialog()
        If A_YARDIM.KOD <> "" Then
            TextBox17.Text = A_YARDIM.ADI
            TextBox17.Tag = A_YARDIM.ID
        Else
            TextBox17.Text = ""
            TextBox17.Tag = 0
        End If
        A_YARDIM.Dispose()
        TextBox17.Focus()

    End Sub

    ''' <summary>
    ''' Opens a non-modal Stok_Hareket window for the current grid row, passing ID, code and name
    ''' through its labels before Show and calling FATURA_BUL after Show.
    ''' </summary>
    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click
        Dim STOKID As Long = 0
        Dim STOKKOD As String = ""
        Dim STOKADI As String = ""

        ' Any exception while reading the current row, for example when there is no current cell,
        ' ends with a warning and no window.
        Try
            STOKID = NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "a_id")
            STOKKOD = NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "a_kod")
            STOKADI = NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "a_adi")

        Catch ex As Exception
            MKUTU("Hareketleri Gösterilecek Stok Seçilmemiş", "T", "Uyarı")
            XGrid1.Focus()
            Exit Sub
        End Try

        Dim STKHRKT As New Stok_Hareket
        STKHRKT.L_KOD.Tag = STOKID
        STKHRKT.L_KOD.Text = STOKKOD
        STKHRKT.L_ADI.Text = STOKADI
        STKHRKT.Show()

        STKHRKT.FATURA_BUL()

    End Sub

    ''' <summary>
    ''' The CARI_Y picker puts the chosen ID in TextBox18.Tag, the code in TextBox18 and the name in
    ''' TextBox30.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click

        Dim A_YARDIM As New CARI_Y
        A_YARDIM.ShowDialog()
        If A_YARDIM.KOD <> "" Then
            TextBox18.Tag = A_YARDIM.ID
            TextBox18.Text = A_YARDIM.KOD
            TextBox30.Text = A_YARDIM.ADI
        End If
        A_YARDIM.Dispose()
        TextBox18.Focus()

    End Sub

    Private Sub TextBox18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown

        ' F3 in TextBox18 opens the same picker as Button50.
        If e.KeyCode = Keys.F3 Then
            Call Button50_Click(sender, e)
            TextBox18.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Re-resolves Tag and name from whatever code is typed, by looking up a_kod in the cari table;
    ''' this also runs after a pick, so TextBox18.Tag always follows the visible code, and the focus
    ''' handlers pass it on as Cari_ID.
    ''' </summary>
    Private Sub TextBox18_LostFocus(sender As Object, ByVal e As System.EventArgs) Handles TextBox18.LostFocus
        TextBox18.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", Me.TextBox18.Text)
        TextBox30.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", Me.TextBox18.Text)
    End Sub

    Private Sub TextBox18_TextChanged(sender As Object, e As EventArgs) Handles TextBox18.TextChanged

    End Sub

    ''' <summary>
    ''' Writes Tsayi4.D_Deger into a_puan of each selected row with no confirmation; SQL_KOS results
    ''' are ignored, and Button1_Click runs before the completion message.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim i As Integer
        Dim STKID As Long = 0
        Dim SORGU As String = ""

        For i = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(i, "a_sec") = False Then GoTo GECE
            STKID = NULN(XGrid1, i, "a_id")
            SORGU = ""
            SORGU = "Update " & KUL.tfrm & "stok "
            SORGU &= " SET "
            SORGU &= " a_puan    = " & Tsayi4.D_Deger & ", "
            ' Here a_muser is written unquoted as Val(KUL.KOD), so a code that does not start with
            ' digits stores 0, while the author and publisher updates store the code as text.
            SORGU &= " a_muser   =  " & Val(KUL.KOD) & " ,"
            SORGU &= " a_mdate   = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            SORGU &= " a_mtime   = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
            SORGU &= " WHERE(a_id = " & STKID & ")"
            SQL_KOS(SORGU)
GECE:
        Next i
        Button1_Click(sender, e)
        SORU("Bilgi", "Stok Puan Güncelleme İşlemi Tamamlandı", "T")
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' SetRowCellValue below raises this event again; SW is set around each such call so the
        ' nested event exits at once instead of recalculating in a loop.
        If SW = True Then Exit Sub

        Dim int_s As Double = 0
        Dim int_s_yuzde As Double = 0
        Dim int_satis As Double = 0

        Dim int_p As Double = 0
        Dim int_p_yuzde As Double = 0
        Dim int_pstis As Double = 0

        Dim aradeger As Double = 0
        int_p_yuzde = 0

        ' A change to list price a_intpfiyat or discount a_intpfisk recomputes net a_int_sfiyat as
        ' price minus price/100 times discount, e.g. 200 with 15 gives 200 - 30 = 170; a zero
        ' price leaves the net untouched.
        If e.Column.Name = "a_intpfiyat" Or e.Column.Name = "a_intpfisk" Then
            int_s = XGrid1.X_NULD(e.RowHandle, "a_intpfiyat")
            int_s_yuzde = XGrid1.X_NULD(e.RowHandle, "a_intpfisk")
            int_satis = XGrid1.X_NULD(e.RowHandle, "a_int_sfiyat")

            aradeger = (int_s / 100) * int_s_yuzde
            int_satis = int_s - aradeger
            If int_s <> 0 Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_int_sfiyat", int_satis)
                SW = False

            End If
        End If
        ' Editing the net price works backward to the discount: (price - net) / (price / 100),
        ' e.g. 200 and 170 give 30 / 2 = 15; both must be nonzero, which also keeps the division
        ' away from zero.
        If e.Column.Name = "a_int_sfiyat" Then
            int_s = XGrid1.X_NULD(e.RowHandle, "a_intpfiyat")
            int_s_yuzde = XGrid1.X_NULD(e.RowHandle, "a_intpfisk")
            int_satis = XGrid1.X_NULD(e.RowHandle, "a_int_sfiyat")
            If int_s <> 0 And int_satis <> 0 Then
                int_s_yuzde = (int_s - int_satis) / (int_s / 100)
                SW = True
                XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_intpfisk", int_s_yuzde)
                SW = False
            End If

        End If
        ' Same forward calculation for the second set: a_intvfiyat and a_intvfisk produce
        ' a_int_pfiyat.
        If e.Column.Name = "a_intvfiyat" Or e.Column.Name = "a_intvfisk" Then
            int_p = XGrid1.X_NULD(e.RowHandle, "a_intvfiyat")
            int_p_yuzde = XGrid1.X_NULD(e.RowHandle, "a_intvfisk")
            int_pstis = XGrid1.X_NULD(e.RowHandle, "a_int_pfiyat")

            aradeger = (int_p / 100) * int_p_yuzde
            int_pstis = int_p - aradeger
            If int_p <> 0 Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_int_pfiyat", int_pstis)
                SW = False
            End If

        End If
        ' Reverse calculation for the second set, writing the discount back into a_intvfisk.
        If e.Column.Name = "a_int_pfiyat" Then
            int_p = XGrid1.X_NULD(e.RowHandle, "a_intvfiyat")
            int_p_yuzde = XGrid1.X_NULD(e.RowHandle, "a_intvfisk")
            int_pstis = XGrid1.X_NULD(e.RowHandle, "a_int_pfiyat")
            If int_p <> 0 And int_pstis <> 0 Then
                int_p_yuzde = (int_p - int_pstis) / (int_p / 100)
                SW = True
                XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_intvfisk", int_p_yuzde)
                SW = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' This body is repeated in the focused-row and mouse-down handlers; a change to one should be
    ''' copied to the other two.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        If Not F_STOKHRK.Visible Then Exit Sub

        ' The selected row's ID and name, the client ID from TextBox18.Tag and the date text of
        ' TextBox5 are all set before HareketBulGetir is called.
        F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = Val(TextBox18.Tag)
        F_STOKHRK.FTUR = 10
        F_STOKHRK.Tarih = TextBox5.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()


    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged

        If Not F_STOKHRK.Visible Then Exit Sub

        F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = Val(TextBox18.Tag)
        F_STOKHRK.FTUR = 10
        F_STOKHRK.Tarih = TextBox5.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()


    End Sub

    ''' <summary>
    ''' Enter on column "S" moves data entry on: on the last row with a name it adds a new row, on
    ''' any other row with a name it selects the next row, and with no name it reselects the current
    ''' row; each path focuses a_kod.
    ''' </summary>
    Private Sub XGrid1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_KeyDown

        Dim colName As String = ""
        colName = XGrid1.GridView1.FocusedColumn.Name
        If e.KeyCode = Keys.Enter Then
            If colName = "S" Then
                If XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "a_adi") <> "" Then
                    If XGrid1.GridView1.RowCount - 1 = XGrid1.CurrentCell.RowIndex Then
                        XGrid1.GridView1.AddNewRow()
                        XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
                        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("a_kod")
                    Else
                        XGrid1.GridView1.ClearSelection()
                        XGrid1.Focus()
                        XGrid1.GridView1.SelectRow(XGrid1.CurrentCell.RowIndex + 1)
                        XGrid1.X_Secili_Satir = XGrid1.CurrentCell.RowIndex + 1
                        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("a_kod")

                    End If

                Else
                    XGrid1.GridView1.ClearSelection()

                    XGrid1.Focus()
                    XGrid1.GridView1.SelectRow(XGrid1.CurrentCell.RowIndex)
                    XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("a_kod")

                End If
            End If
        End If
    End Sub

    Private Sub XGrid1_XGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        If Not F_STOKHRK.Visible Then Exit Sub

        F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "a_adi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = Val(TextBox18.Tag)
        F_STOKHRK.FTUR = 10
        F_STOKHRK.Tarih = TextBox5.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()
    End Sub

    Private Sub XGrid1_XGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle

        ' Rows whose "bos" column is "X" are drawn yellow with black text; other rows keep the
        ' default look.
        If XGrid1.X_NULA(e.RowHandle, "bos") = "X" Then
            e.Appearance.BackColor = Color.Yellow
            e.Appearance.ForeColor = Color.Black

        Else

        End If

    End Sub

    ''' <summary>
    ''' Sets min, max and a_onem for each selected item in one warehouse, with no confirmation;
    ''' SAYAC counts selected rows, whether or not the write succeeded.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click

        Dim SORGU As String = ""
        Dim i As Long = 0
        Dim y As Long = 0

        Dim tablo As New DataTable
        Dim SAYAC As Long = 0

        For i = 0 To XGrid1.Rows.Count - 1

            If XGrid1.X_NULA(i, "a_sec") = False Then GoTo GECE
            SAYAC = SAYAC + 1

            SORGU = ""
            ' Unlike the other updates, this one sets the a_mdate and a_mtime dates from
            ' TTAR.TARIH instead of Now.Date.
            SORGU = "UPDATE " & KUL.tfrm & "stokdeg"
            SORGU &= " SET "
            SORGU = SORGU & " a_minstok = " & Tsayi5.D_Deger & " ,"
            SORGU = SORGU & " a_maxstok = " & Tsayi6.D_Deger & " ,"
            ' SQL_METIN doubles quotes so the combo text fits inside the '...' literal.
            SORGU = SORGU & " a_onem    = '" & SQL_METIN(ComboBox23.Text) & "', "
            SORGU = SORGU & " a_muser   = " & Val(KUL.KOD) & " ,"
            SORGU = SORGU & " a_mdate   = '" & TTAR.TR2UK(TTAR.TARIH) & "', "
            SORGU = SORGU & " a_mtime   = '" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString & "' "
            SORGU = SORGU & " WHERE "
            ' The warehouse ID is read from characters 200 to 209 of the combo text, trimmed and
            ' passed to Val; text shorter than 200 characters yields "" and so ID 0.
            SORGU = SORGU & " a_ambid = " & Val(Trim(Mid(ComboBox22.Text, 200, 10))) & " AND  "
            SORGU = SORGU & " a_id    = " & NULN(XGrid1, i, "a_id") & " "

            ' An update that changes no row means the item has no level row for this warehouse.
            ' A row is then inserted with zero in, out and balance and a_bloke set to 0.
            If SqlServer.Veritabani.Calistir(B_SQL, SORGU) = 0 Then
                ' The new row gets the same user, date and time for both its creation and its
                ' modification fields, and is run through SQL_KOS_2005 on B_SQL.
                SORGU = "INSERT INTO " & KUL.tfrm & "stokdeg (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
                SORGU = SORGU & " VALUES "
                SORGU = SORGU & " ( "
                SORGU = SORGU & " " & Val(Trim(Mid(ComboBox22.Text, 200, 10))) & " , "
                SORGU = SORGU & " " & NULN(XGrid1, i, "a_id") & " , "
                SORGU = SORGU & " " & Tsayi5.D_Deger & " , "
                SORGU = SORGU & " " & Tsayi6.D_Deger & " , "
                SORGU = SORGU & " " & 0 & " , "
                SORGU = SORGU & " " & 0 & " , "
                SORGU = SORGU & " " & 0 & " , "
                SORGU = SORGU & " '" & SQL_METIN(ComboBox23.Text) & "' , "
                SORGU = SORGU & " " & Val(KUL.KOD) & " , "
                SORGU = SORGU & " '" & TTAR.TR2UK(TTAR.TARIH) & "' , "
                SORGU = SORGU & " '" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString & "' , "
                SORGU = SORGU & " " & Val(KUL.KOD) & " , "
                SORGU = SORGU & " '" & TTAR.TR2UK(TTAR.TARIH) & "' , "
                SORGU = SORGU & " '" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString & "' , "
                SORGU = SORGU & " " & 0 & "  "
                SORGU = SORGU & " ) "
                SQL_KOS_2005(B_SQL, SORGU)

            End If

GECE:
        Next i
        ' DEPO SEVİYELERİNİ TEKER TEKER GÜNCELLİYOR
        SORU("Bilgi", SAYAC & Sozlukde_Bul(" Adet Stok Depo Seviye Güncellemesi Tamamlandı."), "T")

    End Sub

    ''' <summary>
    ''' Wired to SimpleButton25 despite the method name; it only calls T_Sec.
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton25.Click
        T_Sec()

    End Sub

    ''' <summary>
    ''' Wired to SimpleButton24 despite the method name; it only calls T_Secme.
    ''' </summary>
    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton24.Click
        T_Secme()

    End Sub

    ''' <summary>
    ''' Writes the ComboBox24 text into a_akpas of each selected row; unlike the other bulk updates
    ''' it leaves a_muser, a_mdate and a_mtime unchanged.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        Dim SORGU As String = ""
        Dim i As Long = 0
        Dim y As Long = 0
        Dim ISLEM_OK As String = SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE")
        If ISLEM_OK = XL_Hayir Then
            ComboBox24.Focus()
            Exit Sub
        End If
        FARE(Me, 1)
        For i = 0 To XGrid1.Rows.Count - 1

            If XGrid1.X_NULA(i, "a_sec") = False Then GoTo GECE
            SORGU = ""
            SORGU = "Update " & KUL.tfrm & "stok "
            SORGU &= " SET "

            SORGU &= " a_akpas = N'" & SQL_METIN(ComboBox24.Text) & "' "
            ' Only when the chosen text equals XL_Pasif are a_webyay and a_intyay also set to 0;
            ' other choices leave those flags as they are.
            If ComboBox24.Text = XL_Pasif Then

                SORGU &= " , a_webyay = 0 "
                SORGU &= " , a_intyay = 0 "

            End If


            SORGU &= " WHERE(a_id = " & NULN(XGrid1, i, "a_id") & ")"
            If SQL_KOS(SORGU) = True Then
                y = y + 1

            End If
GECE:
        Next i
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Durum güncellemesi tamamlandı ") & y & Sozlukde_Bul(" adet kayıt güncellendi"), "T")
        ComboBox24.Focus()

    End Sub

    Private Sub CheckBox22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox22.CheckedChanged

        ' The back color follows the check state: white when cleared, Gainsboro when checked.
        If CheckBox22.Checked = False Then
            CheckBox22.BackColor = Color.White

        ElseIf CheckBox22.Checked = True Then
            CheckBox22.BackColor = Color.Gainsboro

        End If

    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. it's
    ''' becomes it''s; Nothing returns an empty string.
    ''' </summary>
    Private Function SQL_METIN(ByVal deger As String) As String
        If deger Is Nothing Then Return ""
        Return deger.Replace("'", "''")
    End Function
End Class
