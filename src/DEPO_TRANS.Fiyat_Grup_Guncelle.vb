' Handles a warehouse transfer document's form: printing the saved document, bulk-editing stock
' records for the lines selected in the XDG2 grid, and keyboard and menu actions on that line
' grid. Each grid row carries the stock id "sid" and the line unit price "sfiy". Every bulk update
' walks the selected rows and sends one UPDATE per row through SQL_KOS, with SQL text built by
' concatenation. Text values are wrapped in N'...' after Tirnak_Kacir doubles their quotes. Tables
' under KUL.tfrm (stok, ambar, stokgrup5/6) and under KUL.tper (stkhdet, stkhmas) are keyed by
' a_gc = 'C', a_tur and a_id.
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz
Partial Public Class DEPO_TRANS 'Formun dışına kod Eklemeyiniz.
    Inherits System.Windows.Forms.Form

    '#####################################################
    Private Function Tirnak_Kacir(ByVal Metin As String) As String
        Return Replace(Metin, "'", "''")
    End Function

    ''' <summary>
    ''' Prints the saved document's outgoing lines. The query joins stkhdet lines with their stok
    ''' rows and adds the header fields as constant columns, so every row repeats them. The
    ''' resulting table is then opened in FR_Goster with the r_depotransozel.frx layout.
    ''' </summary>
    Private Sub OzelYazdir()
        Dim dtb As New DataTable
        Dim LCmdStr As String = ""
        Dim KOD As Int64 = 0
        Dim ID As Int64 = 0

        Dim CKOD As String = ""
        Dim GKOD As String = ""

        Dim CDEPO_ID As Int64 = 0
        Dim GDEPO_ID As Int64 = 0


        ' While KKON shows X_YENI_KAYIT the document has no stored lines yet, so the method stops
        ' before building any query.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmeyen belge yazdrılamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' Val turns the selected depot value into a number. Non-numeric text gives 0.
        CDEPO_ID = Val(Trim(Me.CDEPO.SelectedValue.ToString))
        GDEPO_ID = Val(Trim(Me.GDEPO.SelectedValue.ToString))

        ' Looks up the a_kod of each depot's ambar row by a_id, so the report shows the depot code
        ' next to the combo's display name.
        CKOD = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", CDEPO_ID)
        GKOD = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", GDEPO_ID)


        KOD = Val(Me.ComboBox2.SelectedValue.ToString)
        ID = Val(K_ID.Text)

        LCmdStr = ""
        LCmdStr = LCmdStr + "SELECT "

        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_tur, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_id, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_sira, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_sbrmmik as smik, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_ack as sack, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_sbrmfiy as sfiy, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_isk as sisko, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_tutar as stut, "
        LCmdStr = LCmdStr + " " & KUL.tper & "stkhdet.a_isktut as sist, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_kod as skod, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_adi as sadi, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_birim as sbirim, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_grup1 as grup, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_grup2 as grup2, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_grup3 as grup3, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_grup4 as grup4, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_grup5 as grup5, "
        LCmdStr = LCmdStr + " " & KUL.tfrm & "stok.a_grup6 as grup6, "

        ' Form values become literal columns named for the report layout. Every one is escaped,
        ' including KUL.FIRAD and the looked-up codes.
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(TextBox7.Text) & "' as Islem_No, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(TextBox8.Text) & "' as Belge_No, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(TextBox5.Text) & "' as Islem_Tarihi, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(CKOD) & "' as CD_Kod, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(CDEPO.Text) & "' as CD_Adi, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(GKOD) & "' as GD_Kod, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(GDEPO.Text) & "' as GD_Adi, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(TextBox9.Text) & "' as Aciklama, "
        LCmdStr = LCmdStr + " N'" & Tirnak_Kacir(KUL.FIRAD) & "' as Firma_Adi "

        ' A comma join: the last WHERE condition is the join, so a line whose a_stok_id has no
        ' stok row does not appear in the report.
        LCmdStr = LCmdStr & " FROM " & KUL.tper & "stkhdet, " & KUL.tfrm & "stok"
        LCmdStr = LCmdStr & " WHERE "
        ' Only the 'C' side of the transfer is read, matching the key KulGuncelle uses for the
        ' header row.
        LCmdStr = LCmdStr & " " & KUL.tper & "stkhdet.a_gc = N'C' AND "
        LCmdStr = LCmdStr & " " & KUL.tper & "stkhdet.a_tur = " & KOD & " AND "
        LCmdStr = LCmdStr & " " & KUL.tper & "stkhdet.a_id = " & ID & " AND "
        LCmdStr = LCmdStr & " " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"

        dtb = SQL_TABLO(LCmdStr, "VERI", True, True, True)

        ' The viewer receives the fetched table as R_VERI with an empty R_SQL and opens as an MDI
        ' child of F_ANA.
        Dim yazici = New FR_Goster
        yazici.R_TUR = "DATA"
        yazici.R_DOSYA = "r_depotransozel.frx"
        yazici.R_VERI = dtb
        yazici.R_SQL = ""
        yazici.MdiParent = F_ANA
        yazici.Show()
        FARE(Me, 0)
        Me.TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Copies each selected line's transfer price sfiy into the stok column named by Alan. Alan
    ''' goes into the SQL text as is, so it must be a column name of the stok table. An exception
    ''' ends the loop and is shown. Rows already written stay written, and Kac_Sat counts only those.
    ''' </summary>
    Public Sub Fiyat_Guncelle(ByVal Alan As String)
        Dim Sat As Integer = 0

        Dim CmdSTR As String = ""

        Dim Kac_Sat As Integer

        Try
            ' With no rows the loop body never runs, so Kac_Sat stays 0 and the "select stocks
            ' first" message is shown.
            For Sat = 0 To XDG2.RowCount - 1
                If XDG2.Rows(Sat).Selected Then

                    CmdSTR = ""
                    CmdSTR = "Update " & KUL.tfrm & "stok "
                    CmdSTR = CmdSTR & " SET " & Alan & " = " & XDG2.X_NULD(Sat, "sfiy") & " "
                    CmdSTR = CmdSTR & " WHERE a_id = " & XDG2.X_NULN(Sat, "sid") & " "
                    SQL_KOS(CmdSTR, False)

                    Kac_Sat += 1
                End If
            Next
        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
        End Try

        If Kac_Sat = 0 Then
            SORU("Bilgi", "Hiçbir stok fiyatı güncellenmedi. Lütfen önce güncellenecek stokları seçiniz.", "T")
        End If

        If Kac_Sat <> 0 Then
            ' Str puts a leading space before a positive number, e.g. Str(3) gives " 3", ahead of
            ' the translated suffix.
            SORU("Bilgi", Str(Kac_Sat) & Sozlukde_Bul(" adet stok fiyatı güncellendi.", L_LISAN), "T")
        End If

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' Selects every row, so the update actions that follow apply to all lines.
        XDG2.GridView1.SelectAll()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ' Selects the row with handle 0, the first line.
        XDG2.GridView1.SelectRow(0)
    End Sub

    ''' <summary>
    ''' Enter runs the same handler as Button4 and Insert the same as Button3, passing the key event
    ''' arguments as the EventArgs.
    ''' </summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter : Button4_Click(sender, e)
            Case Keys.Insert : Button3_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Prepares the group update panel. Both combos are refilled from stokgrup5 and stokgrup6 names
    ''' in alphabetical order, with an empty first item selected. Applying the panel unchanged
    ''' therefore writes an empty string into the group column.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click

        Dim cmdStr As String = ""
        Dim Kayit As Integer = 0
        Dim dTable As New DataTable

        cmdStr = ""
        cmdStr = "Select a_adi"
        cmdStr = cmdStr & " FROM " & KUL.tfrm & "stokgrup5"
        cmdStr = cmdStr & " ORDER BY a_adi"
        dTable = SQL_TABLO(cmdStr, "T", False, False, False)

        C_grup5.Items.Clear()
        C_grup5.Items.Add("")
        ' NULA reads a_adi from row Kayit. An empty table leaves only the blank item.
        For Kayit = 0 To dTable.Rows.Count - 1
            C_grup5.Items.Add(NULA(dTable, Kayit, "a_adi"))
        Next
        C_grup5.SelectedIndex = 0


        cmdStr = ""
        cmdStr = "Select a_adi"
        cmdStr = cmdStr & " FROM " & KUL.tfrm & "stokgrup6"
        cmdStr = cmdStr & " ORDER BY a_adi"
        dTable = SQL_TABLO(cmdStr, "T", False, False, False)

        C_grup6.Items.Clear()
        C_grup6.Items.Add("")
        For Kayit = 0 To dTable.Rows.Count - 1
            C_grup6.Items.Add(NULA(dTable, Kayit, "a_adi"))
        Next
        C_grup6.SelectedIndex = 0


        ' The panel is shown only after both lists are loaded.
        S_GRP_GUN.Visible = True
    End Sub

    Private Sub B_grup_Kapat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_grup_Kapat.Click
        S_GRP_GUN.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the C_grup5 text, picked or typed, into a_grup5 of each selected line's stock.
    ''' </summary>
    Private Sub B_grup5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_grup5.Click
        Dim Sat As Integer = 0
        Dim CmdSTR As String = ""

        Try
            For Sat = 0 To XDG2.RowCount - 1
                If XDG2.Rows(Sat).Selected Then

                    CmdSTR = ""
                    CmdSTR = "UPDATE "
                    CmdSTR = CmdSTR & " " & KUL.tfrm & "stok"
                    CmdSTR = CmdSTR & " SET "
                    CmdSTR = CmdSTR & " a_grup5 = N'" & Tirnak_Kacir(Me.C_grup5.Text) & "' "
                    CmdSTR = CmdSTR & " WHERE a_id = " & XDG2.X_NULN(Sat, "sid") & ""

                    ' An exception here jumps to the Catch. Rows already updated stay changed, and
                    ' the Exit Sub skips the completion message.
                    SQL_KOS(CmdSTR, False)

                End If
            Next

        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
            Exit Sub
        End Try
        ' Shown only when the loop ran to the end.
        SORU("Bilgi", "Grup 5 Güncellemesi tamamlandı", "T")
        Me.C_grup5.Focus()
    End Sub

    ''' <summary>
    ''' Same as B_grup5 but for a_grup6 and C_grup6. The completion message appears only if no
    ''' exception stopped the loop.
    ''' </summary>
    Private Sub B_grup6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_grup6.Click
        Dim Sat As Integer = 0
        Dim CmdSTR As String = ""

        Try
            For Sat = 0 To XDG2.RowCount - 1
                If XDG2.Rows(Sat).Selected Then

                    CmdSTR = ""
                    CmdSTR = "UPDATE "
                    CmdSTR = CmdSTR & " " & KUL.tfrm & "stok"
                    CmdSTR = CmdSTR & " SET "
                    CmdSTR = CmdSTR & " a_grup6 = N'" & Tirnak_Kacir(Me.C_grup6.Text) & "' "
                    CmdSTR = CmdSTR & " WHERE a_id = " & XDG2.X_NULN(Sat, "sid") & ""

                    SQL_KOS(CmdSTR, False)

                End If
            Next

        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
            Exit Sub
        End Try

        SORU("Bilgi", "Grup 6 Güncellemesi tamamlandı", "T")
        Me.C_grup6.Focus()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Shows the price update panel with focus on the price name field F_FADI.
        F_GUNCEL.Visible = True
        F_FADI.Focus()
    End Sub

    Private Sub F_KAPAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F_KAPAT.Click
        F_GUNCEL.Visible = False
    End Sub

    ''' <summary>
    ''' Recalculates one price column of each selected line's stock from that line's transfer price
    ''' sfiy. It also stamps the stok row with the current user code, date and time.
    ''' </summary>
    Private Sub F_GUNCELLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F_GUNCELLE.Click
        Dim Sat_Say As Integer
        Dim Sat As Integer = 0
        Dim CmdSTR As String = ""

        Dim FIYAT_AD As String = ""

        Dim IFIY As Double = 0
        Dim YFIY As Double = 0


        ' Matches the shown price name through Sozlukde_Bul in the active language L_LISAN. Any
        ' text that matches none of the names falls back to a_afiyat, the purchase price.
        Select Case Me.F_FADI.Text
            Case Sozlukde_Bul("Alış Fiyatı", L_LISAN) : FIYAT_AD = "a_afiyat"
            Case Sozlukde_Bul("Satış Fiyatı", L_LISAN) : FIYAT_AD = "a_sfiyat"
            Case Sozlukde_Bul("Ö.Fiyat1", L_LISAN) : FIYAT_AD = "a_ofiyat1"
            Case Sozlukde_Bul("Ö.Fiyat2", L_LISAN) : FIYAT_AD = "a_ofiyat2"
            Case Sozlukde_Bul("Ö.Fiyat3", L_LISAN) : FIYAT_AD = "a_ofiyat3"
            Case Sozlukde_Bul("Ö.Fiyat4", L_LISAN) : FIYAT_AD = "a_ofiyat4"
            Case Sozlukde_Bul("Ö.Fiyat5", L_LISAN) : FIYAT_AD = "a_ofiyat5"
            Case Sozlukde_Bul("Ö.Fiyat6", L_LISAN) : FIYAT_AD = "a_ofiyat6"
            Case Sozlukde_Bul("26-İnt.Peşin Fiy.", L_LISAN) : FIYAT_AD = "a_intpfiyat"
            Case Sozlukde_Bul("27-İnt.Vade Fiy.", L_LISAN) : FIYAT_AD = "a_intvfiyat"
            Case Else : FIYAT_AD = "a_afiyat"
        End Select

        Try
            For Sat = 0 To XDG2.RowCount - 1
                If XDG2.Rows(Sat).Selected Then

                    YFIY = XDG2.X_NULD(Sat, "sfiy")

                    ' Worked example with sfiy 200 and F_FDEGER 10: "(%)+" gives 200 + 2 × 10 =
                    ' 220, "(%)-" gives 180, "+" gives 210 and "-" gives 190. With any other
                    ' F_FKOSUL text IFIY is not assigned in this row, so it keeps the previous
                    ' row's value, or 0 on the first row.
                    Select Case F_FKOSUL.Text
                        Case "(%)+" : IFIY = YFIY + ((YFIY / 100) * F_FDEGER.D_Deger)
                        Case "(%)-" : IFIY = YFIY - ((YFIY / 100) * F_FDEGER.D_Deger)
                        Case "+" : IFIY = YFIY + F_FDEGER.D_Deger
                        Case "-" : IFIY = YFIY - F_FDEGER.D_Deger
                    End Select

                    CmdSTR = ""
                    CmdSTR = "Update " & KUL.tfrm & "stok "
                    CmdSTR = CmdSTR & " SET " & FIYAT_AD & " = " & IFIY & ","
                    CmdSTR = CmdSTR & " a_muser = N'" & Tirnak_Kacir(KUL.KOD) & "',"
                    ' The date goes through TTAR.TR2UK before storage. The time is the short time
                    ' string of the same moment.
                    CmdSTR = CmdSTR & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "',"
                    CmdSTR = CmdSTR & " a_mtime = N'" & DateTime.Now.ToShortTimeString & "'"
                    CmdSTR = CmdSTR & " WHERE a_id = " & XDG2.X_NULN(Sat, "sid") & " "
                    SQL_KOS(CmdSTR, False)

                    ' Counts only rows whose UPDATE returned. After an exception the count covers
                    ' the rows written before it.
                    Sat_Say += 1
                End If
            Next
        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
        End Try

        If Sat_Say = 0 Then
            SORU("Bilgi", "Hiçbir stok fiyatı güncellenmedi. Lütfen önce güncellenecek stokları seçiniz.", "T")
        End If

        If Sat_Say <> 0 Then
            SORU("Bilgi", Str(Sat_Say) & " adet stok fiyatı güncellendi.", "T")
        End If

    End Sub

    Private Sub TextBox7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        TextBox7.Text = TIRNAK(TextBox7.Text)
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        Me.Button4.PerformClick()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Fills F_STOKHRK with the current line's stock id and name, Cari_ID 0, FTUR 49 and the
        ' document date from TextBox5. Only after all of these are set does HareketBulGetir run,
        ' so the lookup uses this line's values.
        F_STOKHRK.Stok_ID = NULN(XDG2, XDG2.X_Secili_Satir, "sid")
        F_STOKHRK.Lbl_Stok.Text = NULA(XDG2, XDG2.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        F_STOKHRK.Cari_ID = 0
        F_STOKHRK.FTUR = 49
        F_STOKHRK.Tarih = TextBox5.Text
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()
    End Sub

    ''' <summary>
    ''' Opens the stock quantity form modally for the current line's stock code. A line with no code
    ''' opens nothing. BUL_KOD runs before ShowDialog so the form is loaded when shown.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim KOD As String = ""
        Dim Mik As System.Windows.Forms.Form

        KOD = XDG2.X_NULA(XDG2.X_Secili_Satir, "skod")

        If KOD <> "" Then
            Mik = New STOK_MIKTAR
            CType(Mik, STOK_MIKTAR).BUL_KOD(KOD)
            Mik.ShowDialog()
        End If
    End Sub
    '#####################################################

    Private Sub KulGuncelle()
        Dim LCmdStr As String = ""
        LCmdStr = "Update " & KUL.tper & "stkhmas"
        LCmdStr = LCmdStr & " SET "
        LCmdStr = LCmdStr & " a_muser = " & Val(KUL.KOD) & ", "
        LCmdStr = LCmdStr & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        LCmdStr = LCmdStr & " a_mtime = N'" & DateTime.Now.ToShortTimeString & "'"
        LCmdStr = LCmdStr & " WHERE a_gc = N'C' and  a_tur = " & Val(ComboBox2.SelectedValue.ToString) & " AND a_id = " & Val(K_ID.Text) & ""
        SQL_KOS(LCmdStr)
    End Sub

    Private Sub XDG2_XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XDG2.XGrid_FocusedRowChanged
        ' Runs Sati_Sutun_Degisti on every focus move in the line grid.
        Sati_Sutun_Degisti()
    End Sub

    Private Sub XDG2_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XDG2.XGrid_KeyDown
        Dim CurCol As Integer = 0
        Dim CurRow As Integer = 0

        ' Row and column are captured before any dialog opens. Secilenleri_Ekle then inserts at
        ' the position the user was on when F3 was pressed.
        CurCol = XDG2.CurrentCell.ColIndex
        CurRow = XDG2.CurrentCell.RowIndex

        Dim KOL_NAME As String = ""

        KOL_NAME = XDG2.GridView1.FocusedColumn.Name

        Dim KOD As String = ""
        Dim Mik As System.Windows.Forms.Form


        ' F7 opens the stock quantity form for the selected line, the same as MenuItem3. Any
        ' exception is swallowed, so the key press has no effect.
        If e.KeyCode = Keys.F7 Then
            Try
                KOD = XDG2.X_NULA(XDG2.X_Secili_Satir, "skod")

                If KOD <> "" Then
                    Mik = New STOK_MIKTAR
                    CType(Mik, STOK_MIKTAR).BUL_KOD(KOD)
                    Mik.ShowDialog()
                End If
            Catch ex As Exception
            End Try
        End If


        ' Enter in column "S" moves to the next line only when the current line has a stock name.
        ' On the last line it appends a new row instead. A line with no name keeps focus and
        ' selection on itself and moves back to its skod cell.
        If e.KeyCode = Keys.Enter Then
            If KOL_NAME = "S" Then
                If XDG2.X_NULA(XDG2.CurrentCell.RowIndex, "sadi") <> "" Then
                    If (XDG2.GridView1.RowCount - 1) = XDG2.CurrentCell.RowIndex Then
                        XDG2.GridView1.AddNewRow()
                        XDG2.GridView1.FocusedRowHandle = XDG2.GridView1.RowCount
                        XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns("skod")
                    Else
                        XDG2.GridView1.ClearSelection()
                        XDG2.Focus()
                        XDG2.GridView1.SelectRow(XDG2.CurrentCell.RowIndex + 1)
                        XDG2.X_Secili_Satir = XDG2.CurrentCell.RowIndex + 1
                        XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns("skod")
                    End If
                Else
                    XDG2.GridView1.ClearSelection()
                    XDG2.Focus()
                    XDG2.GridView1.SelectRow(XDG2.CurrentCell.RowIndex)
                    XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns("skod")
                End If
            End If
        End If

        ' Delete is routed to Button13's click.
        If e.KeyCode = Keys.Delete Then
            Button13.PerformClick()
        End If

        ' Insert appends a row only when the grid is empty or its last row has a stock name.
        ' Otherwise it jumps to that blank last row, so repeated presses do not stack empty rows.
        If e.KeyCode = Keys.Insert Then
            If XDG2.X_NULA(XDG2.RowCount - 1, "sadi") <> "" Or XDG2.RowCount <= 0 Then
                XDG2.GridView1.AddNewRow()
                XDG2.GridView1.FocusedRowHandle = XDG2.GridView1.RowCount
                XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns("skod")
            Else
                XDG2.GridView1.ClearSelection()
                XDG2.X_Secili_Satir = XDG2.GridView1.RowCount - 1
                XDG2.Focus()
                XDG2.GridView1.SelectRow(XDG2.GridView1.RowCount - 1)
                XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns("skod")
            End If
        End If


        If KOL_NAME = "skod" Then
            If e.KeyCode = Keys.F3 Then
                ' F3 on a new document first saves it through EVRAK_EKLE and stops if saving
                ' returns False, so picked lines always belong to a stored document.
                If KKON.Text = X_YENI_KAYIT Then If EVRAK_EKLE() = False Then Exit Sub
                ' Shift or Control passes a search mode and the current code to F_STOK. A plain F3
                ' leaves ARA_TUR and ARA_DEG as they already were.
                If e.Shift Then
                    F_STOK.ARA_TUR = "F3, SHİFT"
                    F_STOK.ARA_DEG = XDG2.X_NULA(XDG2.Sec_Sat(), "skod")
                End If
                If e.Control Then
                    F_STOK.ARA_TUR = "F3, CONTROL"
                    F_STOK.ARA_DEG = XDG2.X_NULA(XDG2.Sec_Sat(), "skod")
                End If
                F_STOK.ShowDialog()
                ' When several stocks were chosen, all of them are added from the captured
                ' position. A single pick writes its code into the current skod cell only when
                ' F_STOK set its Tag to "SEC".
                If F_STOK.DGV1.SelectedRowsCount > 1 Then
                    Secilenleri_Ekle(F_STOK.DGV1, CurRow, CurCol)
                Else
                    If F_STOK.Tag = "SEC" Then
                        XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "skod", (F_STOK.KOD))
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub XDG2_XGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XDG2.XGrid_MouseDown

    End Sub

    ''' <summary>
    ''' Handles the same F7, Insert and F3 keys as XDG2_XGrid_KeyDown for key presses raised by the
    ''' cell editor. Enter and Delete are not handled here.
    ''' </summary>
    Private Sub XDG2_XGrid_Text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XDG2.XGrid_Text_KeyDown
        Dim CurCol As Integer = 0
        Dim CurRow As Integer = 0

        CurCol = XDG2.CurrentCell.ColIndex
        CurRow = XDG2.CurrentCell.RowIndex

        Dim KOL_NAME As String = ""

        KOL_NAME = XDG2.GridView1.FocusedColumn.Name

        Dim KOD As String = ""
        Dim Mik As System.Windows.Forms.Form

        If e.KeyCode = Keys.F7 Then
            Try
                KOD = XDG2.X_NULA(XDG2.X_Secili_Satir, "skod")

                If KOD <> "" Then
                    Mik = New STOK_MIKTAR
                    CType(Mik, STOK_MIKTAR).BUL_KOD(KOD)
                    Mik.ShowDialog()
                End If
            Catch ex As Exception
            End Try
        End If

        If e.KeyCode = Keys.Insert Then
            If XDG2.X_NULA(XDG2.RowCount - 1, "sadi") <> "" Or XDG2.RowCount <= 0 Then
                XDG2.GridView1.AddNewRow()
                XDG2.GridView1.FocusedRowHandle = XDG2.GridView1.RowCount
                XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns("skod")
            Else
                XDG2.GridView1.ClearSelection()
                XDG2.X_Secili_Satir = XDG2.GridView1.RowCount - 1
                XDG2.Focus()
                XDG2.GridView1.SelectRow(XDG2.GridView1.RowCount - 1)
                XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns("skod")
            End If
        End If

        If KOL_NAME = "skod" Then
            If e.KeyCode = Keys.F3 Then
                ' As in the grid handler, a new document is saved before the stock lookup opens,
                ' and a failed save ends the handler.
                If KKON.Text = X_YENI_KAYIT Then If EVRAK_EKLE() = False Then Exit Sub
                If e.Shift Then
                    F_STOK.ARA_TUR = "F3, SHİFT"
                    F_STOK.ARA_DEG = XDG2.X_NULA(XDG2.Sec_Sat(), "skod")
                End If
                If e.Control Then
                    F_STOK.ARA_TUR = "F3, CONTROL"
                    F_STOK.ARA_DEG = XDG2.X_NULA(XDG2.Sec_Sat(), "skod")
                End If
                F_STOK.ShowDialog()
                ' With more than one stock picked the lines are inserted at the captured row and
                ' column. Otherwise the single code is written only when F_STOK's Tag is "SEC".
                If F_STOK.DGV1.SelectedRowsCount > 1 Then
                    Secilenleri_Ekle(F_STOK.DGV1, CurRow, CurCol)
                Else
                    If F_STOK.Tag = "SEC" Then
                        XDG2.GridView1.SetRowCellValue(XDG2.CurrentCell.RowIndex, "skod", (F_STOK.KOD))
                    End If
                End If
            End If
        End If

    End Sub
End Class
