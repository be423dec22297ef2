' Handles the grid events of the document's line items. Clicking the stock code cell opens the
' F_STOK picker and adds or fills lines. Finished cell edits recompute the line, the document
' totals and the stock info. Edits in progress are blocked or redirected for rows marked a_reftip
' "A" or a_reftur "DPK"/"SPK". Focus changes record the old price and quantity and position the
' BIRIMLER unit combo. The SW flag is raised around programmatic cell writes so the change handler
' ignores them, and eskibrmfiy/eskiMik are set on focus so they can be restored after a rejected
' edit.
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts only on the skod column. Rows marked a_reftip "A" or a_reftur "DPK"/"SPK" cannot be
    ''' re-picked here.
    ''' </summary>
    Private Sub XGrid1_XGrid_But_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click

        Dim S_SUTUN As String = ""

        ' A disabled Button7 marks the document as finalized, and every editing path in this file
        ' stops on it.
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If

        S_SUTUN = XGrid1.GridView1.FocusedColumn.Name


        If S_SUTUN = "skod" Then
            If XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftip") = "A" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "DPK" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "SPK" Then
                Exit Sub
            Else
                ' A document that is still a new record is saved through EVRAK_EKLE before any
                ' line is added; if that save fails, the picker is never opened.
                If KKON.Text = X_YENI_KAYIT Then
                    If EVRAK_EKLE() = False Then
                        Exit Sub
                    End If
                End If
            End If

            F_STOK.ShowDialog()

            ' A Tag of "SEC" means the picker was confirmed. Several selected rows are added in
            ' bulk. A single pick is written into skod, which raises CellValueChanged, where a row
            ' without a sid becomes a new line through T_kalem_ekle.
            If F_STOK.Tag = "SEC" Then
                If F_STOK.DGV1.SelectedRowsCount() > 1 Then
                    Secilenleri_Ekle(F_STOK.DGV1)
                Else
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", F_STOK.KOD)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' BIRIMLER was placed from cell coordinates, so any resize would leave it misplaced.
    ''' </summary>
    Private Sub XGrid1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid1.Resize
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        Dim str As String = ""
        Dim str2 As String = ""
        Dim dtSTK_ As New DataTable
        Dim dtASR_MET_ As New DataTable
        Dim dtsadi_ As Long = 0
        Dim dtssid_ As Long = 0
        Dim dtskod_ As String = ""
        Dim oStokKod_ As String = ""
        Dim olddovtur_ As Boolean = False
        Dim dta_id As Long = 0
        Dim dtsira As Long = 0
        Dim rno As Integer = 0
        Dim trn As Integer = 0
        ' SW is True while this file writes cells itself, so those writes do not re-run the
        ' recalculation below.
        If SW Then Exit Sub

        ' On package rows, a zero or negative unit price is replaced by eskibrmfiy, the value
        ' captured when the column gained focus. SW keeps the restore from re-entering this
        ' handler.
        If e.Column.Name = "sbrmfiy" And XGrid1.X_NULD(e.RowHandle, "sbrmfiy") <= 0 And (XGrid1.X_NULA(e.RowHandle, "a_reftur") = "SPK" Or XGrid1.X_NULA(e.RowHandle, "a_reftur") = "DPK") Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, e.Column, eskibrmfiy)
            SW = False

            Exit Sub
        End If
        ' eskiMik holds the base quantity smik, so it is divided by the unit factor to get back a
        ' unit quantity; for example, smik 24 with sbrmcarp 12 restores sbrmmik 2.
        If e.Column.Name = "sbrmmik" And XGrid1.X_NULD(e.RowHandle, "sbrmmik") <= 0 And XGrid1.X_NULA(e.RowHandle, "a_reftur") = "SPK" Then
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, e.Column, eskiMik / XGrid1.X_NULD(e.RowHandle, "sbrmcarp"))


            Exit Sub
        End If

        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If

        rno = e.RowHandle
        ' A negative handle, such as the new-item row, is treated as the first row.
        If rno < 0 Then rno = 0

        str = e.Column.Name

        dta_id = XGrid1.X_NULN(rno, "a_id")
        dtsira = XGrid1.X_NULN(rno, "sira")
        dtssid_ = XGrid1.X_NULN(rno, "sid")
        dtskod_ = XGrid1.X_NULA(rno, "skod")

        If str = "skod" Then
            ' A stock code typed into a row that has no sid yet creates a line for it instead of
            ' recalculating.
            If dtssid_ = 0 Then
                SW = True
                T_kalem_ekle(rno, dtskod_, 1)
                SW = False
                Exit Sub
            End If
        End If
        If str = "sbrmmik" Then
            If NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") <> 0 Then
                ' The critical-level check uses the base-unit quantity (sbrmmik times sbrmcarp), in the warehouse
                ' held in TextBox12.Tag. It only warns and keeps the edit.
                If STOK_SEVIYE(NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid"), CLng(Val(TextBox12.Tag)), "C", NULD(XGrid1, XGrid1.CurrentCell.RowIndex, "sbrmmik") * NULD(XGrid1, XGrid1.CurrentCell.RowIndex, "sbrmcarp")) Then
                    str2 = ""
                    str2 = str2 & NULA(XGrid1, XGrid1.Sec_Sat, "sadi") & " adlı stok" & vbCrLf
                    str2 = str2 & Label21.Text & " deposunda" & vbCrLf
                    str2 = str2 & "kritik seviye altına inecek." & vbCrLf
                    SORU("Uyarı", str2, "T")
                End If
            End If
        End If

        ' Changing the currency name resolves sdovtur from tbl_doviz through VT_BILGI, then
        ' fetches its rate with doviz_kuru for the date in TextBox5.
        If str = "sdovadi" Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(rno, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", NULA(XGrid1, rno, "sdovadi"))))
            XGrid1.GridView1.SetRowCellValue(rno, "sdovkur", doviz_kuru(NULN(XGrid1, rno, "sdovtur"), TextBox5.Text))
            SW = False
        End If

        ' The whole recalculation chain writes back into the grid, so SW stays raised until the
        ' end of the handler.
        SW = True

        ' Document types 40 and 94 compute the line in mode "D"; all other types use "H".
        If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
            T_KALEM_HESAPLA(e.RowHandle, "D", str)
        Else
            T_KALEM_HESAPLA(e.RowHandle, "H", str)
        End If

        T_TOPLAM_HESAPLA()
        T_kalem_duzelt(e.RowHandle, dtskod_)

        ' Rows marked "A" also push their change to dependent rows through Tali_Satir_Guncelle.
        If XGrid1.X_NULA(e.RowHandle, "a_reftip") = "A" Then Tali_Satir_Guncelle(e.RowHandle)

        BAS_BILGI(dtskod_, Label45, CLng(Val(TextBox12.Tag)))

        SW = False
    End Sub

    ''' <summary>
    ''' Runs while a cell is still being edited and decides whether the edit may go on, closing the
    ''' editor for locked columns.
    ''' </summary>
    Private Sub XGrid1_XGrid_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging

        Dim str As String = ""
        Dim SelIrs As Integer = 0
        Dim scom As String
        Dim rTablo As New DataTable
        str = e.Column.Name
        SelIrs = XGrid1.Sec_Sat
        If (XGrid1.X_NULA(SelIrs, "a_reftip") = "A") Then

            ' On "A" rows, code, quantity and unit are not edited in place; quantity goes through
            ' a dialog below.
            If (str = "skod") Or (str = "sbrmmik") Or (str = "sabirim") Then XGrid1.GridView1.HideEditor()


            ' a_sipdur 1 marks a row that came from an order, and its quantity is locked.
            If (Val(XGrid1.X_NULA(SelIrs, "a_sipdur")) = 1) Then
                MKUTU("Siparişten Gelen Bir Ana Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
                Exit Sub
            End If


            ' The STOK_RBK_GC dialog receives the document type, id and line number, plus the
            ' line's stored a_asorti_id/a_asorti_mik read from stkcdet by the same three keys.
            If (str = "sbrmmik") Then

                Dim _StokRbk_ As New STOK_RBK_GC
                _StokRbk_.E_Tur = CInt(Val(FTUR.Tag))
                _StokRbk_.E_Id = CInt(Val(K_ID.Text))
                _StokRbk_.E_Sira = XGrid1.X_NULN(SelIrs, "sira")
                _StokRbk_.E_MODUL = "SIRS"
                _StokRbk_.Hazirlan(XGrid1.X_NULN(SelIrs, "sid"))

                scom = ""
                scom = "SELECT a_asorti_id, a_asorti_mik"
                scom = scom & " FROM " & KUL.tper & "stkcdet"
                scom = scom & " WHERE a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
                scom = scom & " AND a_sira=" & NULN(XGrid1, SelIrs, "sira")
                rTablo = SQL_TABLO(scom, "T", False, False, False)
                _StokRbk_.E_Asorti_Id = NULN(rTablo, 0, "a_asorti_id")
                _StokRbk_.E_Asorti_Miktar = NULN(rTablo, 0, "a_asorti_mik")

                _StokRbk_.ShowDialog()

                ' A Tag of "1" confirms the dialog. The base quantity is the dialog total times
                ' the unit factor; for example, T_MIK 3 with sbrmcarp 12 gives smik 36. The same
                ' recalculation as in CellValueChanged follows, under SW.
                If _StokRbk_.Tag = "1" Then
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(SelIrs, "sbrmmik", _StokRbk_.T_MIK)
                    XGrid1.GridView1.SetRowCellValue(SelIrs, "smik", _StokRbk_.T_MIK * XGrid1.X_NULD(SelIrs, "sbrmcarp"))

                    If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
                        T_KALEM_HESAPLA(e.RowHandle, "D", str)
                    Else
                        T_KALEM_HESAPLA(e.RowHandle, "H", str)
                    End If
                    T_TOPLAM_HESAPLA()
                    T_kalem_duzelt(e.RowHandle, XGrid1.X_NULA(SelIrs, "skod"))
                    BAS_BILGI(XGrid1.X_NULA(SelIrs, "skod"), Label45, CLng(Val(TextBox12.Tag)))
                    Tali_Satir_Guncelle(SelIrs)
                    SW = False
                End If
            End If
        End If
        If (XGrid1.X_NULA(SelIrs, "a_reftur") = "DPK") Then

            If (str = "skod") Or (str = "sbrmmik") Or (str = "sabirim") Then XGrid1.GridView1.HideEditor()


            If (Val(XGrid1.X_NULA(SelIrs, "a_sipdur")) = 1) Then
                MKUTU("Siparişten Gelen Bir Paket Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
                Exit Sub
            End If

            ' On "DPK" rows, quantity and unit edits open PAKET_SERBEST instead. When it is
            ' confirmed, the lines are reloaded through stok_fisi and the totals are recomputed.
            If ((str = "sbrmmik") Or (str = "sabirim")) Then
                Dim P_SER As eyaz.PAKET_SERBEST
                XGrid1.GridView1.HideEditor()

                P_SER = New eyaz.PAKET_SERBEST("IRS", CInt(FTUR.Tag), CLng(K_ID.Text), XGrid1.X_NULN(SelIrs, "sira"), XGrid1.X_NULN(SelIrs, "sid"), XGrid1.X_NULA(SelIrs, "sadi"), False)
                P_SER.ShowDialog()

                If P_SER.ONAY Then
                    stok_fisi(CLng(FTUR.Tag), CLng(K_ID.Text))
                    T_TOPLAM_HESAPLA()
                End If

                P_SER.Close()
                P_SER.Dispose()
                Exit Sub
            End If
        End If
        ' On "SPK" rows, code and unit are locked, while quantity stays editable unless the row
        ' came from an order; CellValueChanged reverts non-positive values.
        If XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "SPK" Then
            If ((str = "skod") Or (str = "sabirim")) Then
                XGrid1.GridView1.HideEditor()
                Exit Sub
            End If

            If Val(XGrid1.X_NULA(SelIrs, "a_sipdur")) = 1 Then
                MKUTU("Siparişten Gelen Bir Paket Stok Miktarı Değiştirilemez", "T", "Uyarı")
                XGrid1.GridView1.HideEditor()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The captured values are the ones CellValueChanged restores when a package row gets a
    ''' non-positive price or quantity.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Sati_Sutun_Degisti()

        If e.FocusedColumn.Name = "sbrmfiy" Then
            eskibrmfiy = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmfiy")
        ElseIf e.FocusedColumn.Name = "sbrmmik" Then
            eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "smik")
        End If
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Sati_Sutun_Degisti()


        ' On a row change the same capture is made for whichever column is focused, so the restore
        ' values always belong to the current row.
        Select Case XGrid1.X_Secili_Sutun
            Case "sbrmfiy"
                eskibrmfiy = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmfiy")
            Case "sbrmmik"
                eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "smik")
        End Select

        ' When parameter 109 is 1, stock info is shown for the row's own a_ambar_id rather than
        ' TextBox12.Tag.
        If Val(Parametre(-1, "109")) = 1 Then
            BAS_BILGI(NULA(XGrid1, XGrid1.X_Secili_Satir, "skod"), Label45, NULN(XGrid1, XGrid1.X_Secili_Satir, "a_ambar_id"))
        End If

    End Sub

    ''' <summary>
    ''' Shared by both focus handlers. It hides the unit combo, refreshes the order panel and the
    ''' open F_STOKHRK window for the current row, and then shows the unit combo again if the unit
    ''' cell is focused.
    ''' </summary>
    Private Sub Sati_Sutun_Degisti()
        Dim str As String = ""
        Dim scom As String = ""
        Dim rTablo As New DataTable
        BIRIMLER.Visible = False
        If GroupBox4.Visible Then SIP_BUL()

        If F_STOKHRK.Visible Then
            F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
            F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
            F_STOKHRK.Cari_ID = CLng(Val(TextBox19.Tag))
            F_STOKHRK.FTUR = CLng(Val(FTUR.Tag))
            F_STOKHRK.Tarih = TextBox5.Text
            F_STOKHRK.Visible = True
            F_STOKHRK.HareketBulGetir()
        End If

        ' On a finalized document the panels are still refreshed, but the unit combo is not
        ' offered.
        If Button7.Enabled = False Then Exit Sub

        str = XGrid1.GridView1.FocusedColumn.Name

        If str = "sdovadi" Then
            SW = True
            SW = False
        End If


        ' Package and "RBK" rows get no unit choice.
        If str = "sabirim" And (XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_reftur") <> "SPK" And XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_reftur") <> "DPK" And XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_reftur") <> "RBK") Then
            Dim cp As New Point
            Dim cS As New Size
            Dim tBir As String = ""
            Dim tCar As Double = 1

            Dim Kordinat As Rectangle = XGrid1.X_Koordinat(XGrid1.GridView1.FocusedRowHandle, XGrid1.GridView1.FocusedColumn.AbsoluteIndex)
            cp = New Point(Kordinat.X, Kordinat.Y)
            cS = New Size(Kordinat.Width, Kordinat.Height)
            tBir = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sabirim")
            tCar = XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmcarp")

            cp.X = cp.X + XGrid1.Location.X + 1
            ' The cell rectangle is relative to the grid, so the grid's left and top are added to place the
            ' combo on the form.
            cp.Y = cp.Y + XGrid1.Location.Y

            BIRIMLER.Visible = True
            BIRIMLER.Items.Clear()
            ' The combo lists the stock's base unit with factor 1, then its first and second
            ' alternate units with their factors. Each name is padded to 30 characters, so the
            ' text matches the current-value string set below.
            scom = ""
            scom = "SELECT  a_id, a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar"
            scom = scom & " FROM " & KUL.tfrm & "stok"
            scom = scom & " WHERE a_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & " "
            rTablo = SQL_TABLO(scom, "T", False, False, False)
            BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_birim"), 30, "SOL") & " " & "1")
            BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_1birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_1brmcar"))
            BIRIMLER.Items.Add(Yasla(NULA(rTablo, 0, "a_2birim"), 30, "SOL") & " " & NULD(rTablo, 0, "a_2brmcar"))
            BIRIMLER.Location = cp
            BIRIMLER.Size = cS
            CSW = True
            BIRIMLER.Text = Yasla(tBir, 30, "SOL") & " " & tCar
            CSW = False
            BIRIMLER.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Applies only when row Z came from an order (a_sipdur "1"). It reverses the quantity this row
    ''' had closed on the order line and removes the link record.
    ''' </summary>
    Public Sub Sip_Bag_Sil(Z As Integer)
        Dim str As String = ""
        Dim dTable As New DataTable
        If XGrid1.X_NULA(Z, "a_sipdur") = "1" Then

            str = ""
            str = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            str = str & " FROM " & KUL.tper & "sipbag"
            str = str & " WHERE "
            str = str & " a_fistur  = " & Val(FTUR.Tag) & " and "
            str = str & " a_fisid   = " & Val(K_ID.Text) & " and "
            str = str & " a_fissira = " & XGrid1.X_NULN(Z, "sira") & " "
            ' The link must be read before it is deleted, because it is the only source for the
            ' order type, id and line number used in the update.
            dTable = SQL_TABLO(str, "T", False, False, False)

            str = ""
            str = "Update " & KUL.tper & "sipdet"
            ' The row's base quantity smik is subtracted from the order line's closed amount; for
            ' example, a_kapamik 50 with smik 20 leaves 30.
            str = str & " SET a_kapamik = a_kapamik - " & XGrid1.X_NULD(Z, "smik")
            str = str & " WHERE (a_tur = " & NULN(dTable, 0, "a_siptur") & ") AND (a_id = " & NULN(dTable, 0, "a_sipid") & ") AND (a_sira = " & NULN(dTable, 0, "a_sipsira") & ")"
            SQL_KOS(str, False)

            ' The delete uses the same document type, id and line number keys as the select, so
            ' only this row's link is removed.
            str = "DELETE "
            str = str & " FROM " & KUL.tper & "sipbag"
            str = str & " WHERE "
            str = str & " a_fistur  = " & Val(FTUR.Tag) & " and "
            str = str & " a_fisid   = " & Val(K_ID.Text) & " and "
            str = str & " a_fissira = " & XGrid1.X_NULN(Z, "sira") & " "
            SQL_KOS(str, False)

        End If
    End Sub


End Class
