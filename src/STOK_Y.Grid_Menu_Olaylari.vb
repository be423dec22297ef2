' Handles the stock list form's grid, search-box and context-menu events. These events reset saved
' column settings, colour cells, fill the model combo from the brand combo, and copy selected grid
' rows into per-user working tables before opening follow-up dialogs. Pressing Enter in any of the
' three numeric boxes runs the search through XBUL_Click and moves focus to the grid. In the grid,
' Enter runs XSEC_Click and Escape returns to TextBox1. The detail window F_STOKINFO is shared:
' once it is visible, a focused row or column change reloads it through SMI_DetayBilgi_Click.
Imports eyaz.eyazdll4
Partial Public Class STOK_Y
    Inherits System.Windows.Forms.Form

    Private Sub Label1_DoubleClick(sender As Object, e As EventArgs) Handles Label1.DoubleClick
        Dim SQLCUM As String = ""
        ' Asks for confirmation first, and answering no leaves the stored settings untouched.
        If SORU("Uyarı", "Arama kolon ayarları sıfırlansın mı ? ", "HE") = XL_Hayir Then Exit Sub
        ' The delete is limited to project T-SET, this form's name, grid DGV1 and the current
        ' user, so layouts saved for other forms, grids or users survive; Val turns a non-numeric
        ' user code into 0.
        SQLCUM = "DELETE FROM tbl_DGV_COL_SET"
        SQLCUM = SQLCUM + " WHERE "
        SQLCUM = SQLCUM + " (a_proje = N'T-SET') AND "
        SQLCUM = SQLCUM + " (a_form = N'" & Me.Name & "') AND "
        SQLCUM = SQLCUM + " (a_dgvname = N'DGV1') AND "
        SQLCUM = SQLCUM + " (a_userid = " & Val(KUL.KOD) & ")"
        SQL_KOS(SQLCUM, False)
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim F As New A_STOK_BUL
        F.ShowDialog()
        F.Dispose()
    End Sub
    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        sec()
    End Sub
    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        ' Enter is marked handled so the grid does not also act on it before the selection runs.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            XSEC_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub
    Private Sub DGV1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles DGV1.XGrid_RowCellStyle
        Dim VDGV1 As DevExpress.XtraGrid.Views.Grid.GridView = sender
        ' a_renk holds an ARGB integer read from the cell's display text. Both colour columns take
        ' it as text colour, and a_renk also takes it as background so the cell shows a swatch.
        ' For example, "-65536" gives opaque red. A value of 0 keeps the default look.
        If e.Column.FieldName = "a_renkadi" Or e.Column.FieldName = "a_renk" Then
            Dim D4 As Int32 = 0
            D4 = Val(VDGV1.GetRowCellDisplayText(e.RowHandle, VDGV1.Columns("a_renk")))
            If D4 <> 0 Then
                e.Appearance.ForeColor = Drawing.Color.FromArgb(D4)
                If e.Column.FieldName = "a_renk" Then
                    e.Appearance.BackColor = Drawing.Color.FromArgb(D4)
                End If
            End If
        End If
        ' With RENKLENDIR on, the code and name cells of a row whose a_kalan is negative turn
        ' white on red. For example, "-3" gives -3 and is highlighted, while non-numeric text
        ' gives 0 and is left alone.
        If RENKLENDIR = XL_Evet Then
            Dim VDGV2 As DevExpress.XtraGrid.Views.Grid.GridView = sender
            If e.Column.FieldName = "a_kod" Or e.Column.FieldName = "a_adi" Then
                Dim KAL As Int32 = 0
                KAL = Val(VDGV2.GetRowCellDisplayText(e.RowHandle, VDGV2.Columns("a_kalan")))
                If KAL < 0 Then e.Appearance.ForeColor = Color.White : e.Appearance.BackColor = Color.Red
            End If
        End If
    End Sub
    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load
    End Sub
    Private Sub Splitter1_SplitterMoved(sender As Object, e As SplitterEventArgs)
    End Sub
    Private Sub Tsayi3_Load(sender As Object, e As EventArgs) Handles Tsayi3.Load
    End Sub
    ''' <summary>
    ''' Refills the model list from the table named by the KUL.tfrm prefix plus "model", filtered by
    ''' the chosen brand. Single quotes are doubled so a brand containing an apostrophe still
    ''' matches.
    ''' </summary>
    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        Dim SQLCUM As String = ""
        Dim ADODBTBL As New DataTable
        Dim I As Int64 = 0
        ComboBox19.Items.Clear()
        SQLCUM = ""
        SQLCUM = "Select a_adi "
        SQLCUM = SQLCUM + " From " & KUL.tfrm & "model"
        SQLCUM = SQLCUM + " Where a_marka = N'" & Replace(ComboBox18.Text, "'", "''") & "'"
        SQLCUM = SQLCUM + " Order By a_adi"
        ADODBTBL = SQL_TABLO(SQLCUM, "T", False, False, False)
        ' A blank first item is always added and selected, so the model starts empty even when the
        ' brand has no models.
        ComboBox19.Items.Add("")
        For I = 0 To ADODBTBL.Rows.Count - 1
            ComboBox19.Items.Add(NULA(ADODBTBL, I, "a_adi"))
        Next I
        ComboBox19.SelectedIndex = 0
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    End Sub
    Private Sub Tsayi1_Load(sender As Object, e As EventArgs) Handles Tsayi1.Load
    End Sub
    ''' <summary>
    ''' Enter runs the search, then focuses the inner view so arrow keys and Enter act on the
    ''' results at once; Tsayi2 and Tsayi3 behave the same way.
    ''' </summary>
    Private Sub Tsayi1_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tsayi1.xEYAZ_KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            XBUL_Click(sender, e)
            DGV1.Focus()
            DGV1.GridView1.Focus()
        End If
    End Sub
    Private Sub Tsayi2_Load(sender As Object, e As EventArgs) Handles Tsayi2.Load
    End Sub
    Private Sub Tsayi2_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tsayi2.xEYAZ_KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            XBUL_Click(sender, e)
            DGV1.Focus()
            DGV1.GridView1.Focus()
        End If
    End Sub
    Private Sub Tsayi3_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tsayi3.xEYAZ_KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            XBUL_Click(sender, e)
            DGV1.Focus()
            DGV1.GridView1.Focus()
        End If
    End Sub
    Private Sub STOK_Y_Move(sender As Object, e As EventArgs) Handles MyBase.Move
    End Sub
    Private Sub STOK_Y_Validated(sender As Object, e As EventArgs) Handles MyBase.Validated
    End Sub
    Private Sub STOK_Y_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        ' When parameter 077 is "1", reshowing the form resets it: the title is translated again,
        ' the search box is cleared and earlier result rows are removed. Any exception during this
        ' reset is ignored.
        If Me.Visible = True Then
            If Parametre(-1, "077") = "1" Then
                Try
                    Text = Sozlukde_Bul("Stok Listesi", L_LISAN)
                    TextBox1.Text = ""
                    DGV1.GridView1.SelectAll()
                    DGV1.GridView1.DeleteSelectedRows()
                Catch ex As Exception
                End Try
            End If
        End If
        ' Runs on every visibility change, hiding included, so the search box text is selected and
        ' ready whenever the form comes back.
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub DGV1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV1.XGrid_FocusedRowChanged
        ' Refreshes only a detail window that is already open, so moving through rows never pops
        ' it up.
        If F_STOKINFO.Visible = True Then
            SMI_DetayBilgi_Click(sender, e)
        End If
    End Sub
    Private Sub DGV1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles DGV1.XGrid_FocusedColumnChanged
        If F_STOKINFO.Visible = True Then
            SMI_DetayBilgi_Click(sender, e)
        End If
    End Sub
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Requires the MenuItem4 permission for the current user; without it nothing opens.
        If Menuye_Yetkili_mi("MenuItem4", Val(KUL.KOD)) = False Then Exit Sub
        Dim F As New STOK
        F.ShowDialog()
        F.Dispose()
    End Sub
    ''' <summary>
    ''' Appends each selected row to tbl_fatklm under a_gc 'X' for this user and continues the
    ''' user's a_sira numbering. For example, if the highest a_sira is 7 and three rows are
    ''' selected, they get 8, 9 and 10. Type, id and discount are written as 0.
    ''' </summary>
    Private Sub SMI_KampanyaListesi_Click(sender As Object, e As EventArgs) Handles SMI_KampanyaListesi.Click
        Dim SQLCMD As String = ""
        Dim ADOTBL As New DataTable
        Dim MFIY As Double = 0
        Dim SNO As Int64 = 0
        Dim I As Int32 = 0
        FARE(Me, 1)
        SQLCMD = ""
        SQLCMD = "SELECT MAX(a_sira) AS EB"
        SQLCMD = SQLCMD & " FROM tbl_fatklm "
        SQLCMD = SQLCMD & " WHERE (a_gc = N'X') AND (a_user = " & KUL.KOD & ")"
        ADOTBL = SQL_TABLO(SQLCMD)
        SNO = NULN(ADOTBL, 0, "EB") + 1
        For I = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(I).Selected Then
                SQLCMD = ""
                SQLCMD = "INSERT INTO tbl_fatklm"
                SQLCMD = SQLCMD & " (a_gc, a_tur, a_id, a_sira, a_user, a_stok_id, a_brmfiy, a_isk)"
                SQLCMD = SQLCMD & " VALUES ("
                SQLCMD = SQLCMD & " 'X', "
                SQLCMD = SQLCMD & " 0, "
                SQLCMD = SQLCMD & " 0, "
                SQLCMD = SQLCMD & " " & SNO & ", "
                SQLCMD = SQLCMD & " " & KUL.KOD & ", "
                SQLCMD = SQLCMD & " " & Val(DGV1.Item("a_id", I).Value) & ", "
                ' Chooses the price list. When KUL.PRM_SFiyon is 0 the list is "0"; otherwise it
                ' is the setting minus one, passed through Str, so 3 becomes " 2" with Str's
                ' leading space for positive numbers.
                If KUL.PRM_SFiyon = 0 Then
                    MFIY = FIYAT_BUL_X("0", DGV1.Item("a_kod", I).Value, "", "01.01.1900", -1)
                Else
                    MFIY = FIYAT_BUL_X(Str(KUL.PRM_SFiyon - 1), DGV1.Item("a_kod", I).Value, "", "01.01.1900", -1)
                End If
                SQLCMD = SQLCMD & " " & MFIY & ", "
                SQLCMD = SQLCMD & " " & 0 & " "
                SQLCMD = SQLCMD & " )"
                SQL_KOS(SQLCMD)
                SNO = SNO + 1
            End If
        Next I
        FARE(Me, 0)
        SORU("Bilgi", "Seçilen Stoklar Kampanya Duyuru Listesine Aktarıldı", "T")
        TextBox1.Focus()
    End Sub
    Private Sub SMI_DetayBilgi_Click(sender As Object, e As EventArgs) Handles SMI_DetayBilgi.Click
        ' Loads details for the a_id of the row holding the current cell, so a current cell must
        ' exist.
        F_STOKINFO.BUL_ID(NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id"))
        F_STOKINFO.TopMost = True
        F_STOKINFO.Visible = True
    End Sub
    Private Sub SMI_SubeDetay_Click(sender As Object, e As EventArgs) Handles SMI_SubeDetay.Click
        Dim F As New STOK_MIKTAR_SUBE
        ' Passes the current row's a_id to the branch quantity dialog before showing it modally.
        F.BUL_ID(NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id"))
        F.ShowDialog()
        F.Dispose()
    End Sub
    Private Sub StokDepoMiktarlarıToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StokDepoMiktarlarıToolStripMenuItem.Click
        Dim I As Int32 = 0
        Dim SQLCMD As String = ""
        Dim F As Stok_MinMax
        SQLCMD = ""
        ' Clears this user's earlier tbl_gsmik rows first, so the min/max dialog sees only the
        ' rows selected now. Selection here is tested with X_IsRowSelected rather than
        ' Rows(I).Selected.
        SQLCMD = "DELETE FROM tbl_gsmik"
        SQLCMD = SQLCMD & " WHERE a_user=" & KUL.KOD
        SQL_KOS(SQLCMD)
        For I = 0 To DGV1.Rows.Count - 1
            If DGV1.X_IsRowSelected(I) = True Then
                SQLCMD = ""
                SQLCMD = "INSERT INTO tbl_gsmik"
                SQLCMD = SQLCMD & " (a_user, a_id)"
                SQLCMD = SQLCMD & " VALUES ("
                SQLCMD = SQLCMD & " " & Val(KUL.KOD) & ","
                SQLCMD = SQLCMD & " " & NULN(DGV1, I, "a_id") & ")"
                SQL_KOS(SQLCMD)
            End If
        Next I
        F = New Stok_MinMax
        F.ShowDialog()
        F.Dispose()
    End Sub
    Private Sub StokYeterlilikToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StokYeterlilikToolStripMenuItem.Click
        Dim F As New Stok_Yeterlilik
        F.MODUL = "STOK"
        F.XTUR = 0
        ' The sufficiency dialog works on a single stock: the a_id of the row given by
        ' X_Secili_Satir, with module STOK and type 0.
        F.XID = NULN(DGV1, DGV1.X_Secili_Satir, "a_id")
        F.ShowDialog()
    End Sub
End Class
