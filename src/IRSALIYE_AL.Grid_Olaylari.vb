' Event handlers for two grids on the form. DGV1 lists documents, and XGrid1 holds the line rows
' of the open document. Menu items, keys and double-clicks forward to the form's buttons, and one
' menu action copies each selected document's header depot into its detail rows. XGrid1 edits go
' through XGrid_CellValueChanged, which runs the line calculation, the document total, the row
' save and the sub-row update in that fixed order. Button7.Enabled acts as the edit gate, and the
' shared SW flag is held True while code writes cells itself so that the change handler does not
' run again.
Imports eyaz.eyazdll4
Imports eyaz
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' These menu entries reuse the buttons through PerformClick, which raises Click only when the
    ''' button can be selected, so a disabled or hidden button also disables its menu entry.
    ''' </summary>
    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        Call Button3.PerformClick()
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        Call Button4.PerformClick()
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        Call Button9.PerformClick()
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        Call Button15.PerformClick()
    End Sub

    ''' <summary>
    ''' For every selected DGV1 row, reads a_ambar_id from the stkgmas header with the same
    ''' a_tur/a_id and writes it into the matching rows of stkhdet, stkgdet and stkcdet. Nothing is
    ''' recalculated here, which is why the closing message points the user to the separate totals
    ''' recalculation.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        Dim SY As Integer = 0
        Dim GTUR As Long
        Dim GID As Long

        Dim stmt As String = ""
        Dim TBLx As New DataTable

        Dim yer_ID As Long
        Dim KSAY As Long = 0


        ' Answering no leaves every table untouched.
        If eyaz.eyazdll4.MKUTU("Dikkat. Seçmiş olduğunuz irsaliyelerin satır depo bilgileri güncellenecektir.", "HE", "Uyarı") = XL_Hayir Then Exit Sub


        ' Walks all rows by index and acts only on selected ones, so the order of processing is
        ' grid order, not selection order.
        For SY = 0 To Me.DGV1.X_RowCount - 1
            If Me.DGV1.X_IsRowSelected(SY) Then
                GTUR = eyaz.eyazdll4.NULN(Me.DGV1, SY, "a_tur")
                GID = eyaz.eyazdll4.NULN(Me.DGV1, SY, "a_id")

                stmt = "SELECT a_tur, a_id, a_ambar_id"
                stmt = stmt & " FROM " & KUL.tper & "stkgmas"
                stmt = stmt & " WHERE (a_tur = " & GTUR & ") AND (a_id = " & GID & ")"
                TBLx = SQL_TABLO(stmt, "t", False, False, False)
                ' Only the first row of the header query is used, and the same value goes to all
                ' three detail tables below.
                yer_ID = NULN(TBLx, 0, "a_ambar_id")

                stmt = ""
                ' All three updates use the same a_tur/a_id filter, so every line of the document
                ' gets the header depot, whatever depot it had before.
                stmt = "UPDATE " & KUL.tper & "stkhdet"
                stmt = stmt & " SET a_ambar_id = " & yer_ID & ""
                stmt = stmt & " WHERE (a_tur = " & GTUR & ") AND (a_id = " & GID & ")"
                eyaz.eyazdll4.SQL_KOS(stmt, False)

                stmt = ""
                stmt = "UPDATE " & KUL.tper & "stkgdet"
                stmt = stmt & " SET a_ambar_id = " & yer_ID & ""
                stmt = stmt & " WHERE (a_tur = " & GTUR & ") AND (a_id = " & GID & ")"
                eyaz.eyazdll4.SQL_KOS(stmt, False)

                stmt = ""
                stmt = "UPDATE " & KUL.tper & "stkcdet"
                stmt = stmt & " SET a_ambar_id = " & yer_ID & ""
                stmt = stmt & " WHERE (a_tur = " & GTUR & ") AND (a_id = " & GID & ")"
                eyaz.eyazdll4.SQL_KOS(stmt, False)

                ' KSAY goes up once per selected document, not once per updated detail row. With
                ' three documents selected the message reports 3, whatever their line counts.
                KSAY = KSAY + 1

            End If
        Next
        ' The message is built from several Sozlukde_Bul pieces joined with the count and a line
        ' break.
        eyaz.eyazdll4.MKUTU(Sozlukde_Bul("Toplam ", L_LISAN) & KSAY & Sozlukde_Bul(" adet irsaliye satırı depo bilgisi değişti.", L_LISAN) & ControlChars.CrLf & Sozlukde_Bul(" Hizmetler - Toplamları Hesapla - Stok Toplamlarını Hesaplatınız.", L_LISAN), "T", "Bilgi")
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        ' Calls the handler directly rather than through PerformClick, so this path does not
        ' depend on Button4 being enabled.
        Call Button4_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.XGrid_KeyDown
        ' Insert goes to the Button3 action and Enter to the Button4 action; other keys keep the
        ' grid's default behaviour.
        Select Case e.KeyCode
            Case Keys.Insert
                Call Button3_Click(sender, e)
            Case Keys.Enter
                Call Button4_Click(sender, e)
        End Select
    End Sub

    Private Sub DGV1_XGrid_RowCellClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        Dim P As New System.Drawing.Point

        ' Only a right click on a non-editable column opens ContextMenu3, so editable cells keep
        ' their own in-place editor on right click.
        If CType(e.Button, System.Windows.Forms.MouseButtons) = Windows.Forms.MouseButtons.Right Then
            If e.Column.OptionsColumn.AllowEdit = False Then
                ' RowCellClickEventArgs derives from MouseEventArgs, so the cast yields the click
                ' position used to place the menu relative to DGV1.
                P = New System.Drawing.Point(CType(e, System.Windows.Forms.MouseEventArgs).X, CType(e, System.Windows.Forms.MouseEventArgs).Y)

                Me.ContextMenu3.Show(Me.DGV1, P)
            End If
        End If
    End Sub

    Sub Depo_Guncelle()
        Dim stmt As String

        Dim durum As Boolean = False
        Dim SY As Integer = 0

        If Not Me.Button7.Enabled Then Exit Sub

        If (Val(Me.TextBox12.Tag) = 0) Then Exit Sub

        For SY = 0 To Me.XGrid1.Rows.Count - 1
            ' A line counts as different only when it has its own nonzero depot that differs from
            ' the header.
            If eyaz.eyazdll4.NULN(Me.XGrid1, SY, "a_ambar_id") <> 0 Then
                If (eyaz.eyazdll4.NULN(Me.XGrid1, SY, "a_ambar_id") <> Val(Me.TextBox12.Tag)) Then
                    durum = True
                End If
            End If
        Next SY

        If durum Then

            If eyaz.eyazdll4.SORU("Uyarı", Sozlukde_Bul("Fiş Deposu ile Satır Depolarında Fark Var. Satır Depoları Güncellensin mi?", L_LISAN), "HE") = XL_Hayir Then Exit Sub


            ' Each update targets one stkgdet row by document type, document id and the row's sira
            ' value.
            For SY = 0 To Me.XGrid1.Rows.Count - 1

                stmt = ""
                stmt = "Update " & KUL.tper & "stkgdet"
                stmt = stmt & " SET "

                stmt &= " a_ambar_id =  " & Val(Me.TextBox12.Tag) & " "
                stmt &= " WHERE a_tur = " & Val(Me.FTUR.Tag) & " AND a_id = " & Val(Me.K_ID.Text) & " AND a_sira = " & eyaz.eyazdll4.NULN(Me.XGrid1, SY, "sira") & ""

                ' The result of SQL_KOS is not checked, so a failed update does not stop the
                ' remaining rows.
                If eyaz.eyazdll4.SQL_KOS(stmt) = True Then
                End If
            Next SY
            ' Reloads the document so the grid shows the depots just written to the database.
            Call Me.stok_fisi(Val(Me.FTUR.Tag), Val(Me.K_ID.Tag))

        End If

    End Sub

    Private Sub XGrid1_Resize(sender As Object, e As EventArgs) Handles XGrid1.Resize
        ' BIRIMLER is placed from cell coordinates, so it is hidden whenever the grid is resized
        ' and those coordinates may no longer match.
        Me.BIRIMLER.Visible = False
    End Sub

    ''' <summary>
    ''' Handles the button inside a grid cell. Only the skod column reacts, and not on rows whose
    ''' a_reftip is "A". A new, unsaved document is first saved through EVRAK_EKLE, and the handler
    ''' stops if that fails. The stock picker is then shown modally. A Tag of "SEC" means the user
    ''' confirmed. Several picked rows go through Secilenleri_Ekle, while a single pick writes the
    ''' code into skod, which then runs the cell-change path below.
    ''' </summary>
    Private Sub XGrid1_XGrid_But_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        Dim ALAN As String = ""
        If Not Me.Button7.Enabled Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If

        ALAN = CType(Me.XGrid1.GridView1, ColumnView).FocusedColumn.Name

        If ALAN = "skod" Then
            If Me.XGrid1.X_NULA(Me.XGrid1.CurrentCell.RowIndex, "a_reftip") = "A" Then Exit Sub
            If Me.KKON.Text = X_YENI_KAYIT Then
                If Not EVRAK_EKLE() Then
                    Exit Sub
                End If
            End If

            Call genel.F_STOK.ShowDialog()

            If genel.F_STOK.Tag = "SEC" Then
                If genel.F_STOK.DGV1.SelectedRowsCount > 1 Then
                    Call Secilenleri_Ekle(genel.F_STOK.DGV1)
                Else
                    CType(Me.XGrid1.GridView1, ColumnView).SetRowCellValue(Me.XGrid1.CurrentCell.RowIndex, "skod", genel.F_STOK.KOD)
                End If
            End If

        End If

    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' SW is True while code in this class is writing cells itself, so such writes return here
        ' at once instead of recursing.
        If SW = True Then Exit Sub

        Dim ALAN As String = ""
        Dim Mik As Double = 0
        Dim isktut As Double = 0
        Dim kdvtut As Double = 0
        Dim BrmFiy As Double = 0
        Dim FiyTut As Double = 0
        Dim sKOD As String = ""
        Dim sadi As String = ""
        Dim TBL As New DataTable
        Dim TBLC As New DataTable
        Dim sid As Long = 0
        Dim caris As Long = 0
        Dim Tbl_AMBAR_ID As String = ""
        Dim srf_kontrol As Boolean = False
        Dim stkid As Long = 0
        Dim SIRA As Long = 0
        Dim stok_bul As String
        Dim srow As Integer = 0
        Dim SY As Integer = 0

        ' Any edit on a locked document only shows a warning, and the value typed into the grid is
        ' not rolled back here.
        If Not Me.Button7.Enabled Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If

        srow = e.RowHandle
        ' Negative handles are clamped to 0 for the reads below. The recalculation calls further
        ' down still receive e.RowHandle unchanged.
        If (srow < 0) Then srow = 0
        ALAN = e.Column.Name
        stkid = Me.XGrid1.X_NULN(srow, "a_id")
        SIRA = Me.XGrid1.X_NULN(srow, "sira")
        sid = Me.XGrid1.X_NULN(srow, "sid")
        sKOD = Me.XGrid1.X_NULA(srow, "skod")


        If ALAN = "skod" Then
            ' A code typed into a row that has no stock id yet is treated as a new line:
            ' T_kalem_ekle fills it with quantity 1, and the normal recalculation below is
            ' skipped.
            If sid = 0 Then
                SW = True
                Call T_kalem_ekle(srow, sKOD, 1)
                SW = False
                Exit Sub
            End If
        End If

        If ALAN = "sbrmmik" Then
            ' Document type 69 skips the stock-level check. For other types a line with a nonzero
            ' sid is checked against the header depot using the row's smik value.
            If Val(Me.FTUR.Tag) <> 69 Then
                If eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sid") Then

                    ' A True result from STOK_SEVIYE only shows a warning naming the stock and the
                    ' depot label, and the entered quantity is kept.
                    If eyaz.eyazdll4.STOK_SEVIYE(eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sid"), Val(Me.TextBox12.Tag), "G", eyaz.eyazdll4.NULD(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "smik")) = True Then
                        stok_bul = ""
                        stok_bul = stok_bul & eyaz.eyazdll4.NULA(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sadi") & " adlı stok" & ControlChars.CrLf
                        stok_bul = stok_bul & Me.Label21.Text & " deposunda" & ControlChars.CrLf
                        stok_bul = stok_bul & "kritik seviye üzerine çıkacaktır." & ControlChars.CrLf
                        eyaz.eyazdll4.SORU("Uyarı", stok_bul, "T")
                    End If
                End If
            End If
        End If


        If ALAN = "sdovadi" Then

            SW = True

            ' The currency id is looked up from the chosen name first, because the rate lookup on
            ' the next line reads sdovtur back from the row with the document date in TextBox5.
            CType(Me.XGrid1.GridView1, ColumnView).SetRowCellValue(srow, "sdovtur", Val(eyaz.eyazdll4.VT_BILGI("tbl_doviz", "a_kod", "a_id", eyaz.eyazdll4.NULA(Me.XGrid1, srow, "sdovadi"))))
            CType(Me.XGrid1.GridView1, ColumnView).SetRowCellValue(srow, "sdovkur", eyaz.eyazdll4.doviz_kuru(eyaz.eyazdll4.NULN(Me.XGrid1, srow, "sdovtur"), Me.TextBox5.Text))
            SW = False

        End If

        ' SW stays True for the whole recalculation so that the cell writes made by the calls
        ' below do not re-enter this handler.
        SW = True

        ' Document type 98 runs the line calculation in "D" mode, and every other type runs it in
        ' "H" mode.
        If Val(Me.FTUR.Tag) = 98 Then
            Call T_KALEM_HESAPLA(e.RowHandle, "D", ALAN)
        Else
            Call T_KALEM_HESAPLA(e.RowHandle, "H", ALAN)
        End If

        ' Totals are recalculated after the line and before T_kalem_duzelt, so that call works
        ' with the updated line values.
        Call T_TOPLAM_HESAPLA()
        Call T_kalem_duzelt(e.RowHandle, sKOD)

        ' A row with a_reftip "A" is a parent line, so its sub-rows are updated once the parent
        ' has been handled.
        If Me.XGrid1.X_NULA(e.RowHandle, "a_reftip") = "A" Then
            Call Tali_Satir_Guncelle(e.RowHandle)
        End If

        Call genel.BAS_BILGI(sKOD, Me.Label45, Val(Me.TextBox12.Tag))

        SW = False
    End Sub

    ''' <summary>
    ''' Copies a parent line's pricing into its sub-rows, which are the stkgdet rows whose a_refsira
    ''' equals the parent's sira. Both the parent and the sub-rows are read from the database, so
    ''' only values already written there are used. Each sub-row's quantity is its own sbrmmik times
    ''' the parent's multiplier, and each amount is the parent amount prorated by quantity and
    ''' rounded to 2 decimals with kurus.
    ''' </summary>
    Public Sub Tali_Satir_Guncelle(ByVal RowHandle As Integer)
        Dim stmt As String = ""
        Dim TBL As New DataTable
        Dim TBLa As New DataTable
        Dim SY As Integer = 0

        Dim a_mik As Double = 0
        Dim a_brmfiy As Double = 0
        Dim a_kdv As Double = 0
        Dim a_kdvtut As Double = 0
        Dim a_isk As Double = 0
        Dim a_isktut As Double = 0
        Dim a_tutar As Double = 0
        Dim a_dtut As Double = 0
        Dim OtvTut As Double = 0
        Dim OivTut As Double = 0
        Dim GSISKTUT As Double = 0

        stmt = ""
        stmt = "SELECT   a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, "
        stmt = stmt & " a_ack, a_durum, a_atar, a_perid, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,"
        stmt = stmt & " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsiskt, a_gsisko, a_refsira"
        stmt = stmt & " FROM " & KUL.tper & "stkgdet"
        stmt = stmt & " WHERE  (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ") AND (a_sira = " & Me.XGrid1.X_NULN(RowHandle, "sira") & ")"
        TBLa = eyaz.eyazdll4.SQL_TABLO(stmt, "T", False, False, False)
        ' A zero parent quantity or multiplier ends the method before any division below.
        If eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") = 0 OrElse eyaz.eyazdll4.NULD(TBLa, 0, "a_sbrmcrp") = 0 Then Exit Sub

        stmt = ""
        stmt = "SELECT   a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, "
        stmt = stmt & " a_ack, a_durum, a_atar, a_perid, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,"
        stmt = stmt & " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsiskt, a_gsisko, a_refsira"
        stmt = stmt & " FROM " & KUL.tper & "stkgdet"
        stmt = stmt & " WHERE  (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ") AND (a_refsira = " & Me.XGrid1.X_NULN(RowHandle, "sira") & ")"
        TBL = SQL_TABLO(stmt, "T", False, False, False)

        For SY = 0 To TBL.Rows.Count - 1
            ' Example: parent a_mik 10 and a_sbrmcrp 2, sub-row a_sbrmmik 3. This gives a_mik 6, a
            ' parent a_tutar of 100 becomes 60, and a parent a_kdvtut of 18 becomes 10.8.
            a_mik = eyaz.eyazdll4.NULD(TBL, SY, "a_sbrmmik") * eyaz.eyazdll4.NULD(TBLa, 0, "a_sbrmcrp")
            a_brmfiy = eyaz.eyazdll4.NULD(TBLa, 0, "a_sbrmcrp")
            ' This value is a_mik divided back by the multiplier, which gives the sub-row's own
            ' unit quantity. It is written to a_sbrmmik below, not to a_kdv.
            a_kdv = a_mik / eyaz.eyazdll4.NULD(TBLa, 0, "a_sbrmcrp")

            a_isktut = eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(TBLa, 0, "a_isktut") / eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") * a_mik, 2)
            a_tutar = eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(TBLa, 0, "a_tutar") / eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") * a_mik, 2)
            a_kdvtut = eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(TBLa, 0, "a_kdvtut") / eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") * a_mik, 2)
            a_dtut = eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(TBLa, 0, "a_dtut") / eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") * a_mik, 2)

            OtvTut = eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(TBLa, 0, "a_otvtut") / eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") * a_mik, 2)
            OivTut = eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(TBLa, 0, "a_oivt") / eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") * a_mik, 2)
            GSISKTUT = eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(TBLa, 0, "a_gsiskt") / eyaz.eyazdll4.NULD(TBLa, 0, "a_mik") * a_mik, 2)

            stmt = ""
            stmt = "UPDATE "
            stmt = stmt & " " & KUL.tper & "stkgdet"
            stmt = stmt & " SET "
            ' Customer, depot, rates, discount percentages, unit and currency are copied from the
            ' parent unchanged. Only the quantity-dependent amounts are prorated.
            stmt = stmt & " a_cari_id   = " & eyaz.eyazdll4.NULN(TBLa, 0, "a_cari_id") & ", "
            stmt = stmt & " a_ambar_id  = " & eyaz.eyazdll4.NULN(TBLa, 0, "a_ambar_id") & ", "
            stmt = stmt & " a_otvtut    = " & OtvTut & ", "
            stmt = stmt & " a_oivt      = " & OivTut & ", "
            stmt = stmt & " a_gsisko  = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_gsisko") & ", "
            stmt = stmt & " a_gsiskt  = " & GSISKTUT & ", "
            stmt = stmt & " a_brmfiy  = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_brmfiy") & ", "
            stmt = stmt & " a_sbrmfiy = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_sbrmfiy") & ", "
            ' Single quotes are doubled so the unit name stays inside the N'...' literal.
            stmt = stmt & " a_sbrm    = N'" & eyaz.eyazdll4.NULA(TBLa, 0, "a_sbrm").Replace("'", "''") & "', "
            stmt = stmt & " a_sbrmcrp = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_sbrmcrp") & ", "
            stmt = stmt & " a_sbrmmik = " & a_kdv & ", "
            stmt = stmt & " a_mik     = " & a_mik & ", "
            stmt = stmt & " a_kdv     = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_kdv") & ", "
            stmt = stmt & " a_kdvtut  = " & a_kdvtut & ", "
            stmt = stmt & " a_isk     = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_isk") & ", "
            stmt = stmt & " a_isk1    = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_isk1") & ", "
            stmt = stmt & " a_isk2    = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_isk2") & ", "
            stmt = stmt & " a_isk3    = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_isk3") & ", "
            stmt = stmt & " a_isk4    = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_isk4") & ", "
            stmt = stmt & " a_isk5    = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_isk5") & ", "
            stmt = stmt & " a_isktut  = " & a_isktut & ", "
            stmt = stmt & " a_tutar   = " & a_tutar & ", "
            stmt = stmt & " a_did     = " & eyaz.eyazdll4.NULN(TBLa, 0, "a_did") & ", "
            stmt = stmt & " a_dtut    = " & a_dtut & ", "
            stmt = stmt & " a_dkur    = " & eyaz.eyazdll4.NULD(TBLa, 0, "a_dkur") & " "
            ' Each sub-row is updated by its own a_sira within the same document.
            stmt = stmt & " WHERE  (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ") AND (a_sira = " & eyaz.eyazdll4.NULN(TBL, SY, "a_sira") & ")"
            eyaz.eyazdll4.SQL_KOS(stmt, False)
        Next SY
    End Sub


    ''' <summary>
    ''' Column and row focus changes both go through Sati_Sutun_Degisti, so the unit list and the
    ''' linked stock-movement window follow the current cell.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Call Sati_Sutun_Degisti()
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Call Sati_Sutun_Degisti()

        ' The extra stock info on a row change only appears when setting "109" is 1, and it uses
        ' that row's own depot rather than the header depot.
        If Val(eyaz.eyazdll4.Parametre(-1, "109")) = 1 Then
            Call genel.BAS_BILGI(eyaz.eyazdll4.NULA(Me.XGrid1, Me.XGrid1.X_Secili_Satir, "skod"), Me.Label45, eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.X_Secili_Satir, "a_ambar_id"))
        End If
    End Sub

    ''' <summary>
    ''' Runs on every focus change. It hides the unit list, refreshes the order panel when GroupBox3
    ''' is visible, and feeds the selected line into the open stock-movement window. These steps run
    ''' even on a locked document, because the Button7 check comes after them. On the sabirim column
    ''' it then opens BIRIMLER over the cell with the stock's three units.
    ''' </summary>
    Private Sub Sati_Sutun_Degisti()
        Dim stmt As String = ""
        Dim ALAN As String = ""
        Dim Tbl As New DataTable

        Me.BIRIMLER.Visible = False

        If Me.GroupBox3.Visible = True Then Call SIP_BUL()

        ' The movement window is refreshed only when it is already visible. It receives the line's
        ' stock, the document's customer, type and date, and then reloads its records.
        If genel.F_STOKHRK.Visible = True Then
            genel.F_STOKHRK.Stok_ID = eyaz.eyazdll4.NULN(Me.XGrid1, Me.XGrid1.X_Secili_Satir, "sid")
            genel.F_STOKHRK.Lbl_Stok.Text = eyaz.eyazdll4.NULA(Me.XGrid1, Me.XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
            genel.F_STOKHRK.Cari_ID = Val(Me.TextBox19.Tag)
            genel.F_STOKHRK.FTUR = Val(Me.FTUR.Tag)
            genel.F_STOKHRK.Tarih = Me.TextBox5.Text
            genel.F_STOKHRK.Visible = True
            genel.F_STOKHRK.HareketBulGetir()
        End If

        If Not Me.Button7.Enabled Then Exit Sub

        ALAN = CType(Me.XGrid1.GridView1, ColumnView).FocusedColumn.Name

        If ALAN = "sdovadi" Then
            SW = True
            SW = False
        End If

        If ALAN = "sabirim" Then

            Dim xpoint As System.Drawing.Point = New Point
            Dim xsize As System.Drawing.Size = New System.Drawing.Size
            Dim brm As String = ""
            Dim crp As Double = 1

            ' X_Koordinat gives the focused cell's rectangle inside the grid. Below, X moves 1
            ' pixel right and Y is shifted by the grid's own top position, which places the list
            ' over the cell in the grid's parent coordinates.
            Dim s As Rectangle = Me.XGrid1.X_Koordinat(CType(Me.XGrid1.GridView1, ColumnView).FocusedRowHandle, CType(Me.XGrid1.GridView1, ColumnView).FocusedColumn.AbsoluteIndex)
            'function returns a rectangle that contains coordinates of the entire cell
            xpoint = New Point(s.X, s.Y)
            xsize = New System.Drawing.Size(s.Width, s.Height)

            brm = Me.XGrid1.X_NULA(Me.XGrid1.CurrentCell.RowIndex, "sabirim")
            crp = Me.XGrid1.X_NULD(Me.XGrid1.CurrentCell.RowIndex, "sbrmcarp")
            xpoint.X = xpoint.X + 1
            xpoint.Y = xpoint.Y + CType(Me.XGrid1, System.Windows.Forms.Control).Location.Y
            Me.BIRIMLER.Visible = True

            Me.BIRIMLER.Items.Clear()

            stmt = ""
            stmt = "SELECT  a_id, a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar"
            stmt = stmt & " FROM " & KUL.tfrm & "stok"
            stmt = stmt & " WHERE a_id = " & NULN(Me.XGrid1, Me.XGrid1.CurrentCell.RowIndex, "sid") & " "
            Tbl = SQL_TABLO(stmt, "T", False, False, False)

            ' Items use the same layout as the text set below: the unit name padded to 30
            ' characters, a space, then its multiplier. The base unit always shows 1, and the two
            ' alternate units show their factors from the stok row.
            Me.BIRIMLER.Items.Add(Yasla(eyaz.eyazdll4.NULA(Tbl, 0, "a_birim"), 30, "SOL") & " 1")
            Me.BIRIMLER.Items.Add(Yasla(eyaz.eyazdll4.NULA(Tbl, 0, "a_1birim"), 30, "SOL") & " " & NULD(Tbl, 0, "a_1brmcar"))
            Me.BIRIMLER.Items.Add(Yasla(eyaz.eyazdll4.NULA(Tbl, 0, "a_2birim"), 30, "SOL") & " " & NULD(Tbl, 0, "a_2brmcar"))

            Me.BIRIMLER.Location = xpoint
            Me.BIRIMLER.Size = xsize

            ' CSW is True only while the list text is assigned from code, which separates this
            ' assignment from a change made by the user.
            CSW = True
            ' Shows the line's current unit and multiplier in the item format, so the matching
            ' entry appears selected when the list opens.
            Me.BIRIMLER.Text = Yasla(brm, 30, "SOL") & " " & crp
            CSW = False

            Me.BIRIMLER.Focus()
        End If

    End Sub

    Private Sub XGrid1_XGrid_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XGrid1.XGrid_KeyPress
    End Sub


End Class
