' Handles the MUHFIS voucher grid (XGrid1): cell edits, grid and editor key presses, and
' right-clicks on DGV1. When an account code cell changes, the code is looked up through HPS,
' checked against the voucher-type rules, and written back into the row. The row is then passed to
' T_kalem_ekle or T_kalem_duzelt. Every programmatic cell write is wrapped in SW = True / SW =
' False, and the change handler returns at once while SW is True. Key handlers add, insert, delete
' or navigate rows, and open the account lookup dialog. The F keys call KDV_ISLE, BA_ESITLE and
' the description copy/paste routines.
Imports MySql.Data.MySqlClient
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports eyaz
Partial Public Class MUHFIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reacts to an edit in one cell of XGrid1, chosen by the focused column's Name. The skod
    ''' branch validates and fills the account; the sborc and salacak branches keep only one side
    ''' non-zero; the sdov branch sets the exchange rate. Then the FTUR.Tag 46/47 rules run. Last,
    ''' the line is updated for any column in the list at the end. Only the skod branch can leave
    ''' early.
    ''' </summary>
    Private Sub XGrid1_XGrid_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' While SW is True, the change comes from this code's own SetRowCellValue calls, so it is
        ' not processed a second time.
        If SW = True Then Exit Sub

        Dim skod As String = ""
        Dim ststr As String = ""
        Dim satir_no As Int64 = 0
        Dim colhand As Int64 = 0

        ' No cell edit is acted on while Button7 is disabled; the key handlers use the same gate.
        If Button7.Enabled = False Then Exit Sub

        ststr = XGrid1.GridView1.FocusedColumn.Name

        ' The row comes from Sec_Sat, not from the event arguments, so every write below targets
        ' the grid's current row.
        satir_no = XGrid1.Sec_Sat
        colhand = XGrid1.GridView1.FocusedColumn.ColumnHandle


        If ststr = "skod" Then
            'Fişteki hesap kartı (hükmen )seçiliyor
            skod = XGrid1.X_NULA(satir_no, "skod")
            ' Clearing the code blanks the whole row: ids, text, amounts and currency fields, with
            ' the rate set back to 1. No line routine is called on this path.
            If skod = "" Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(satir_no, "sid", 0)
                XGrid1.GridView1.SetRowCellValue(satir_no, "sirano", "")
                XGrid1.GridView1.SetRowCellValue(satir_no, "skod", "")
                XGrid1.GridView1.SetRowCellValue(satir_no, "sadi", "")
                XGrid1.GridView1.SetRowCellValue(satir_no, "sack", "")
                XGrid1.GridView1.SetRowCellValue(satir_no, "sborc", 0)
                XGrid1.GridView1.SetRowCellValue(satir_no, "salacak", 0)
                XGrid1.GridView1.SetRowCellValue(satir_no, "sdov", 0)
                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovkur", 1)
                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovborc", 0)
                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovalacak", 0)
                XGrid1.GridView1.SetRowCellValue(satir_no, "a_belgetur", 0)

                SW = False
                Exit Sub
            Else
                ' A comma typed in the code becomes a dot, e.g. "12,01" turns into "12.01". The
                ' normalized value is written back under SW so the write does not restart this
                ' branch.
                skod = skod.Replace(",", ".")
                SW = True
                XGrid1.GridView1.SetRowCellValue(satir_no, "skod", skod)
                SW = False
            End If
            ' On a new, unsaved document, EVRAK_EKLE must succeed before any line can be tied to
            ' an account. If it fails, the typed code stays in the cell and nothing else happens.
            If KKON.Text = X_YENI_KAYIT Then
                If EVRAK_EKLE() = False Then Exit Sub
            End If
            Try

                If HPS.F_HP_BUL(skod) = True Then

                    ' Accounts whose a_04_tur is "A" are rejected. The typed code is left in place
                    ' and the cursor returns to skod so it can be corrected.
                    If HPS.BILGI.a_04_tur = "A" Then
                        SORU("Uyarı", "Ana hesaplar fişe işlenemez. Lütfen bir (Tali) hesap seçiniz.", "T")
                        XGrid1.Focus()
                        XGrid1.X_SetCurrentCell(satir_no, "skod")
                        Exit Sub
                    End If

                    ' For FTUR.Tag 46 or 47, row 0 must have F_HP_ALTHESAP(skod, 0) equal to "100"
                    ' and every later row must not. A row that breaks the rule is blanked,
                    ' including sbno. It is saved blank through T_kalem_duzelt, a message is
                    ' shown, and focus goes back to skod.
                    If Val(FTUR.Tag) = 46 Or Val(FTUR.Tag) = 47 Then

                        'TAHSİLAT İŞLEMLERİNDE İLK KAYIT 100 KASA OLACAK
                        If satir_no = 0 Then
                            If HPS.F_HP_ALTHESAP(skod, 0) <> "100" Then
                                SW = True
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sid", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sirano", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "skod", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sadi", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sack", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sbno", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sborc", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "salacak", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdov", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovkur", 1)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovborc", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovalacak", 0)

                                SW = False
                                T_kalem_duzelt(satir_no)
                                SORU("Uyarı", "100 Kasa hesabı seçilmeli", "T")
                                XGrid1.Focus()
                                XGrid1.X_SetCurrentCell(satir_no, "skod")
                                Exit Sub
                            End If
                        Else
                            If HPS.F_HP_ALTHESAP(skod, 0) = "100" Then
                                SW = True
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sid", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sirano", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "skod", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sadi", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sack", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sbno", "")
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sborc", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "salacak", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdov", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovkur", 1)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovborc", 0)
                                XGrid1.GridView1.SetRowCellValue(satir_no, "sdovalacak", 0)

                                SW = False
                                T_kalem_duzelt(satir_no)
                                SORU("Uyarı", "100 Kasa hesabı seçilemez", "T")
                                XGrid1.Focus()
                                XGrid1.X_SetCurrentCell(satir_no, "skod")
                                Exit Sub
                            End If
                        End If


                    End If


                    ' If the looked-up id differs from the row's sid, the account has changed. The
                    ' id, code and name are copied from HPS.BILGI and the currency fields are
                    ' reset to no currency with rate 1. Amounts and sack are kept.
                    If NULN(XGrid1, satir_no, "sid") <> HPS.BILGI.a_01_id Then

                        SW = True
                        XGrid1.GridView1.SetRowCellValue(satir_no, "sid", HPS.BILGI.a_01_id)
                        XGrid1.GridView1.SetRowCellValue(satir_no, "skod", HPS.BILGI.a_02_kod)
                        XGrid1.GridView1.SetRowCellValue(satir_no, "sadi", HPS.BILGI.a_03_adi)
                        XGrid1.GridView1.SetRowCellValue(satir_no, "sdov", 0)
                        XGrid1.GridView1.SetRowCellValue(satir_no, "sdovkur", 1)
                        XGrid1.GridView1.SetRowCellValue(satir_no, "sdovborc", 0)
                        XGrid1.GridView1.SetRowCellValue(satir_no, "sdovalacak", 0)
                        SW = False
                        ' A sira of zero sends the row to T_kalem_ekle, any other value to
                        ' T_kalem_duzelt. The Delete key uses the same test to decide whether to
                        ' ask for confirmation.
                        If XGrid1.X_NULN(satir_no, "sira") = 0 Then
                            T_kalem_ekle(satir_no)
                        Else
                            T_kalem_duzelt(satir_no)
                        End If
                        ' This exit skips the sborc/salacak and 46/47 blocks below, so a newly
                        ' chosen account does not get its debit or credit zeroed here.
                        Exit Sub
                    Else
                        ' Same account as before: only the code and name are rewritten in their
                        ' canonical form, and the line is updated. Control then carries on to the
                        ' 46/47 rules below.
                        SW = True
                        XGrid1.GridView1.SetRowCellValue(satir_no, "skod", HPS.BILGI.a_02_kod)
                        XGrid1.GridView1.SetRowCellValue(satir_no, "sadi", HPS.BILGI.a_03_adi)
                        SW = False
                        XGrid1.Focus()
                        T_kalem_duzelt(satir_no)
                    End If
                Else
                    ' An unknown code blanks the row, warns, and puts the cursor back on skod. The
                    ' row is not passed to T_kalem_duzelt on this path.
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sid", 0)
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sirano", "")
                    XGrid1.GridView1.SetRowCellValue(satir_no, "skod", "")
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sadi", "")
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sack", "")
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sborc", 0)
                    XGrid1.GridView1.SetRowCellValue(satir_no, "salacak", 0)
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sdov", 0)
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sdovkur", 1)
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sdovborc", 0)
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sdovalacak", 0)
                    SW = False
                    If skod <> "" Then
                        MKUTU("Hatalı Hesap Kodu", "T", "Uyarı")
                    End If
                    XGrid1.Focus()

                    XGrid1.X_SetCurrentCell(satir_no, "skod")
                End If
            Catch ex As Exception
                SW = False
                MKUTU(ex.Message, "T", "Uyarı")
            End Try

        End If
        'borç
        If ststr = "sborc" Then
            skod = XGrid1.X_NULA(satir_no, "skod")
            ' The side zeroing only happens when the row's code resolves to an account. Example:
            ' entering sborc 500 on a row holding salacak 200 sets salacak to 0.
            If HPS.F_HP_BUL(skod) = True Then
                If XGrid1.X_NULD(satir_no, "salacak") <> 0 And XGrid1.X_NULD(satir_no, "sborc") <> 0 Then
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(satir_no, "salacak", 0)
                    SW = False
                End If
            End If
        End If
        'alacak
        If ststr = "salacak" Then
            skod = XGrid1.X_NULA(satir_no, "skod")
            ' Mirror of the debit rule: a non-zero credit entered over a non-zero debit clears the
            ' debit.
            If HPS.F_HP_BUL(skod) = True Then
                If XGrid1.X_NULD(satir_no, "sborc") <> 0 And XGrid1.X_NULD(satir_no, "salacak") <> 0 Then
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(satir_no, "sborc", 0)
                    SW = False
                End If
            End If
        End If

        If ststr = "sdov" Then

            SW = True
            ' The rate is recomputed from the chosen currency and TextBox5.Text, and written under
            ' SW so it does not count as a user edit of sdovkur. Because sdov is in the list at
            ' the end, the line is still updated.
            XGrid1.GridView1.SetRowCellValue(satir_no, "sdovkur", doviz_kuru(NULN(XGrid1, satir_no, "sdov"), TextBox5.Text))
            SW = False
        End If
        'tahsilat ve tediyelerde
        'Borç
        If Val(FTUR.Tag) = 46 Then
            If satir_no = 0 Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(satir_no, "salacak", 0)
                SW = False
                T_kalem_duzelt(satir_no)
                XGrid1.Focus()
            Else
                SW = True
                XGrid1.GridView1.SetRowCellValue(satir_no, "sborc", 0)
                SW = False
                T_kalem_duzelt(satir_no)
                XGrid1.Focus()
            End If
        End If
        'Alacak
        If Val(FTUR.Tag) = 47 Then
            If satir_no = 0 Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(satir_no, "sborc", 0)
                SW = False
                T_kalem_duzelt(satir_no)
                XGrid1.Focus()
            Else
                SW = True
                XGrid1.GridView1.SetRowCellValue(satir_no, "salacak", 0)
                SW = False
                T_kalem_duzelt(satir_no)
                XGrid1.Focus()
            End If
        End If
        ' Edits to any of these columns push the row to T_kalem_duzelt. An edit to skod or to
        ' another column outside this list does not reach it here.
        If ststr = "a_vtarih" Or ststr = "starih" Or _
            ststr = "sack" Or ststr = "sborc" Or ststr = "salacak" Or _
            ststr = "sbno" Or ststr = "sirano" Or ststr = "sdov" Or ststr = "sdovkur" Or ststr = "a_belgetur" Then


            T_kalem_duzelt(satir_no)

        End If
    End Sub

    ''' <summary>
    ''' Grid-level key handling: row navigation and adding rows, deletion through Button13, the
    ''' account lookup dialog, and the F-key actions. Nothing is done while Button7 is disabled.
    ''' </summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown

        Dim colhand As Int32 = 0
        Dim satir_no As Int32 = 0

        Dim skod As String = ""
        Dim oid As Int64 = 0
        Dim thut As Double = 0
        Dim doc As Int64 = 0
        Dim dort As Double = 0
        Dim Dcombo As String = ""
        Dim ttab2 As Data.DataTable = New Data.DataTable
        Dim GLHCKOD As String = ""

        Dim ststr As String = ""

        Dim DTR As Data.DataRow
        Dim ttut As Double = 0
        Dim betur As String = ""

        ststr = XGrid1.GridView1.FocusedColumn.Name

        satir_no = XGrid1.Sec_Sat
        colhand = XGrid1.GridView1.FocusedColumn.ColumnHandle

        If Button7.Enabled = False Then Exit Sub

        Select Case e.KeyCode

            Case Keys.Enter
                ' Enter in column "S" moves on only when the current row has an account name. On
                ' the last row a new row is added; on other rows the next row is selected. Either
                ' way the skod column gets focus. A row without a name keeps focus on its own
                ' skod.
                If ststr = "S" Then
                    If XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "sadi") <> "" Then
                        If XGrid1.GridView1.RowCount - 1 = XGrid1.CurrentCell.RowIndex Then
                            XGrid1.GridView1.AddNewRow()
                            XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
                            XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
                        Else

                            XGrid1.GridView1.ClearSelection()
                            XGrid1.Focus()
                            XGrid1.GridView1.SelectRow(XGrid1.CurrentCell.RowIndex + 1)
                            XGrid1.X_Secili_Satir = XGrid1.CurrentCell.RowIndex + 1

                            XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")

                        End If
                    Else
                        XGrid1.GridView1.ClearSelection()
                        XGrid1.Focus()
                        XGrid1.GridView1.SelectRow(XGrid1.CurrentCell.RowIndex)
                        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")

                    End If
                End If

            ' Shift+Insert inserts a row through the context-menu handler. Plain Insert appends a
            ' row only if the grid is empty or its last row has a name. Otherwise it goes to that
            ' unfinished last row instead of adding another.
            Case Keys.Insert 'Yeni satır ekletir
                If e.Shift = True Then
                    ArayaSatırEkleToolStripMenuItem_Click(New Object, New EventArgs)
                Else
                    If XGrid1.X_NULA(XGrid1.RowCount - 1, "sadi") <> "" Or XGrid1.RowCount <= 0 Then
                        XGrid1.GridView1.AddNewRow()
                        XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
                        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
                    Else
                        XGrid1.GridView1.ClearSelection()
                        XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                        XGrid1.Focus()
                        XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
                    End If
                End If
            ' Confirmation is asked only for rows with a non-zero sira; rows with sira 0 are
            ' handed straight to Button13. Answering no leaves the row untouched.
            Case Keys.Delete 'Seçilen satırdaki kayıt siler veya boşaltır
                If XGrid1.X_NULN(XGrid1.GridView1.FocusedRowHandle, "sira") <> 0 Then
                    If MKUTU("Seçilen Satırın Fişden Çıkartılmasını İstiyormusunu?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
                End If

                Button13.PerformClick()
            Case Keys.F3
                ' F3 on skod makes sure a new document exists first, then opens the A_YARDIM
                ' lookup loaded with "HPLAN_Y". The dialog is disposed once its KOD is read.
                If ststr = "skod" Then
                    If KKON.Text = X_YENI_KAYIT Then
                        If EVRAK_EKLE() = False Then Exit Sub
                    End If
                    Dim HPL As New A_YARDIM
                    HPL.Bul_Sira = 2
                    HPL.YUKLE("HPLAN_Y")
                    HPL.ShowDialog()
                    If HPL.KOD <> "" Then
                        GLHCKOD = HPL.KOD

                    Else
                        GLHCKOD = ""

                    End If
                    HPL.Dispose()


                    ' The chosen code is written without setting SW. When the cell change event
                    ' fires, the skod branch of the change handler validates it and fills the row.
                    ' An empty choice writes nothing.
                    If GLHCKOD <> "" Then
                        XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", GLHCKOD)
                    End If
                End If
            Case Keys.F4
                KDV_ISLE("", "H")
            Case Keys.F5

            Case Keys.F6
                BA_ESITLE()
            Case Keys.F7
                KDV_ISLE("", "D")
            Case Keys.F8
                ACK_KOPYALA()
            Case Keys.F9
                ACK_YAPISTIR()

        End Select
    End Sub

    ''' <summary>
    ''' Key handling for the in-cell text editor. It repeats the Insert and F-key behaviour of the
    ''' grid-level handler and adds the decimal-separator rewrite for skod.
    ''' </summary>
    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown


        Dim colhand As Int32 = 0
        Dim satir_no As Int32 = 0

        Dim skod As String = ""
        Dim oid As Int64 = 0
        Dim thut As Double = 0
        Dim doc As Int64 = 0
        Dim dort As Double = 0
        Dim Dcombo As String = ""
        Dim ttab2 As Data.DataTable = New Data.DataTable
        Dim GLHCKOD As String = ""

        Dim ststr As String = ""

        Dim DTR As Data.DataRow
        Dim ttut As Double = 0
        Dim betur As String = ""

        ststr = XGrid1.GridView1.FocusedColumn.Name

        satir_no = XGrid1.Sec_Sat
        colhand = XGrid1.GridView1.FocusedColumn.ColumnHandle

        If Button7.Enabled = False Then Exit Sub
        Select Case e.KeyCode
            ' In skod, a decimal-point or comma key is swallowed and a "." is sent in its place.
            ' Codes are therefore typed with dots, matching the comma-to-dot rewrite in the change
            ' handler.
            Case Keys.Decimal, Keys.Oemcomma
                If ststr = "skod" Then
                    e.Handled = True
                    SendKeys.Send(".")
                End If

            Case Keys.Insert 'Yeni satır ekletir

                If e.Shift = True Then
                    ArayaSatırEkleToolStripMenuItem_Click(New Object, New EventArgs)

                Else
                    If XGrid1.X_NULA(XGrid1.RowCount - 1, "sadi") <> "" Or XGrid1.RowCount <= 0 Then
                        XGrid1.GridView1.AddNewRow()
                        XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
                        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
                    Else
                        XGrid1.GridView1.ClearSelection()
                        XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                        XGrid1.Focus()
                        XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")

                    End If
                End If
            ' Delete does nothing here and does not set Handled, so while a cell is being edited
            ' the key is left to the editor's own text handling.
            Case Keys.Delete

            Case Keys.F3
                ' Same lookup flow as the grid-level F3: new document first, then the HPLAN_Y
                ' dialog. The chosen code goes into skod of the current row.
                If ststr = "skod" Then
                    If KKON.Text = X_YENI_KAYIT Then
                        If EVRAK_EKLE() = False Then Exit Sub
                    End If
                    Dim HPL As New A_YARDIM
                    HPL.Bul_Sira = 2
                    HPL.YUKLE("HPLAN_Y")
                    HPL.ShowDialog()
                    If HPL.KOD <> "" Then
                        GLHCKOD = HPL.KOD

                    Else
                        GLHCKOD = ""

                    End If
                    HPL.Dispose()


                    If GLHCKOD <> "" Then
                        XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", GLHCKOD)
                    End If
                End If
            Case Keys.F4
                KDV_ISLE("", "H")
            Case Keys.F5

            Case Keys.F6
                BA_ESITLE()
            Case Keys.F7
                KDV_ISLE("", "D")
            Case Keys.F8
                ACK_KOPYALA()
            Case Keys.F9
                ACK_YAPISTIR()

        End Select
    End Sub

    ''' <summary>
    ''' A right mouse click on a DGV1 cell opens ContextMenu1 at the click point, given in DGV1's
    ''' own coordinates. Other buttons are ignored.
    ''' </summary>
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, ee As RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        If ee.Button = MouseButtons.Right Then
            Dim pt As New Point(ee.X, ee.Y)
            ContextMenu1.Show(DGV1, pt)
        End If
    End Sub

End Class
