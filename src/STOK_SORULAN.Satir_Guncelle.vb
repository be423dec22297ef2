' Writes the focused row of XGrid1 back to its stoksoru record and wires the grids' keys, focus
' events and buttons around it. Satir_Guncelle reads each edited cell of that row, turns the
' warehouse name shown in a_ambar_adi back into an ambar id, and updates the record whose a_id the
' row holds. F3 on the a_kod column picks a stock from F_STOK, writes its code and name into the
' row while SW is set, then saves through Satir_Guncelle. Focus moves in XGrid1 and XGrid3 pass
' the row's a_kod to FATURA_BUL, which keeps the window opened by SimpleButton1 in step. TextBox9
' holds a customer code, with its id in Tag.
Imports eyaz.eyazdll4
Partial Public Class STOK_SORULAN
    Inherits System.Windows.Forms.Form

    Sub Satir_Guncelle()
        Dim SORGU_METNI As String = ""
        Dim RECORD_ID As String = ""
        Dim YENI_ID As String = ""
        Dim SATIR_TABLO As New DataTable
        ' If the focused row's a_id cannot be read, the sub exits and nothing is written.
        Try
            RECORD_ID = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            Exit Sub
        End Try

        SORGU_METNI = "SELECT a_id, a_kod, a_adi"
        SORGU_METNI &= " FROM " & KUL.tfrm & "ambar"
        ' The warehouse is matched by the name the list shows, with single quotes doubled.
        SORGU_METNI &= " WHERE (a_adi = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_ambar_adi"), "'", "''") & "')"

        SATIR_TABLO = SQL_TABLO(SORGU_METNI, "T", False, False, False)
        ' The a_id of the first matching warehouse is used.
        YENI_ID = NULN(SATIR_TABLO, 0, "a_id")

        SORGU_METNI = ""
        SORGU_METNI = "UPDATE " & KUL.tfrm & "stoksoru"

        SORGU_METNI &= " SET "
        ' The grid's date is converted with TR2UK before it is quoted.
        SORGU_METNI &= " a_tarih    = N'" & TTAR.TR2UK(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_tarih")) & "',"
        SORGU_METNI &= " a_kod      = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_kod"), "'", "''") & "',"
        SORGU_METNI &= " a_adi      = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_adi"), "'", "''") & "',"
        SORGU_METNI &= " a_kisi     = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_kisi"), "'", "''") & "',"
        SORGU_METNI &= " a_adet     =   " & XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_adet") & " ,"
        ' This sets a_idep_id to the warehouse chosen by name in the grid. SimpleButton3_Click
        ' groups request slips by a_idep_id.
        SORGU_METNI &= " a_idep_id  =   " & YENI_ID & " ,"
        SORGU_METNI &= " a_iadet    =   " & XGrid1.X_NULD(XGrid1.X_Secili_Satir, "a_iadet") & " ,"
        SORGU_METNI &= " a_not      = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_not"), "'", "''") & "',"
        SORGU_METNI &= " a_yayinevi = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_yayinevi"), "'", "''") & "',"
        SORGU_METNI &= " a_yazar    = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_yazar"), "'", "''") & "',"
        SORGU_METNI &= " a_telefon  = N'" & Replace(XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_telefon"), "'", "''") & "'"

        ' The update covers only the record with the focused row's a_id. It does not touch
        ' a_durum, a_depo_id, a_cid, a_sip_id or a_istek_id.
        SORGU_METNI &= " WHERE a_id = N'" & Replace(RECORD_ID, "'", "''") & "'"
        If SQL_KOS(SORGU_METNI, False) Then
        End If
    End Sub
    ''' <summary>
    ''' This body is the same as XGrid1_XGrid_KeyDown, so F3 on a_kod gets the same handling from
    ''' either event.
    ''' </summary>
    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        Dim SATIR_ALANI As String = ""
        Dim RECORD_ID As Integer = 0
        Dim KOL_OUT As Integer = 0

        SATIR_ALANI = XGrid1.GridView1.FocusedColumn.Name
        RECORD_ID = XGrid1.Sec_Sat()
        KOL_OUT = XGrid1.GridView1.FocusedColumn.ColumnHandle
        If SATIR_ALANI = "a_kod" Then
            If e.KeyCode = Keys.F3 Then
                F_STOK.ShowDialog()
                ' The row is changed and saved only when F_STOK's Tag is "SEC". SW stays True
                ' while the two cells are set from code.
                If F_STOK.Tag = "SEC" Then
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_kod", F_STOK.KOD)
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_adi", F_STOK.ADI)
                    SW = False
                    Satir_Guncelle()
                End If
            End If
        End If
    End Sub
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        Dim SATIR_ALANI As String = ""
        Dim RECORD_ID As Integer = 0
        Dim KOL_OUT As Integer = 0

        SATIR_ALANI = XGrid1.GridView1.FocusedColumn.Name
        RECORD_ID = XGrid1.Sec_Sat()
        KOL_OUT = XGrid1.GridView1.FocusedColumn.ColumnHandle
        If SATIR_ALANI = "a_kod" Then
            If e.KeyCode = Keys.F3 Then
                F_STOK.ShowDialog()
                If F_STOK.Tag = "SEC" Then
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_kod", F_STOK.KOD)
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_adi", F_STOK.ADI)
                    SW = False
                    Satir_Guncelle()
                End If
            End If
        End If
    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim STOK_ID As Long = 0
        ' The stock id is looked up from the focused row's a_kod.
        STOK_ID = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_kod"))

        F_STOKHRK.Stok_ID = STOK_ID
        F_STOKHRK.Lbl_Stok.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_adi")
        ' The window opens with no customer, type 0 and today's date. Once it is visible,
        ' FATURA_BUL follows focus changes in both grids.
        F_STOKHRK.Cari_ID = 0
        F_STOKHRK.FTUR = 0
        F_STOKHRK.Tarih = TTAR.TARIH()
        F_STOKHRK.Visible = True
        F_STOKHRK.HareketBulGetir()
    End Sub
    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        ' FATURA_BUL returns at once while F_STOKHRK is hidden or the code is blank.
        FATURA_BUL(NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "a_kod"))
    End Sub
    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        FATURA_BUL(NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "a_kod"))
    End Sub
    Private Sub XGrid3_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid3.XGrid_FocusedColumnChanged
        FATURA_BUL(NULA(XGrid3, XGrid3.CurrentCell.RowIndex, "a_kod"))
    End Sub
    Private Sub XGrid3_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid3.XGrid_FocusedRowChanged
        FATURA_BUL(NULA(XGrid3, XGrid3.CurrentCell.RowIndex, "a_kod"))
    End Sub
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim f As New CARI_Y
        f.ShowDialog()
        ' If KOD is empty, TextBox9, Label14 and the Tag keep their old values.
        If f.KOD <> "" Then
            TextBox9.Text = f.KOD
            Label14.Text = f.ADI
            TextBox9.Tag = f.ID
        End If
        f.Dispose()
        TextBox9.Focus()

    End Sub
    Private Sub TextBox9_LostFocus(sender As Object, e As EventArgs) Handles TextBox9.LostFocus
        ' Leaving the box looks up both the name and the id, so Tag follows a typed code.
        ' SimpleButton3_Click will not build an order while Val of this Tag is 0.
        Label14.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox9.Text)
        TextBox9.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox9.Text)
    End Sub
End Class
