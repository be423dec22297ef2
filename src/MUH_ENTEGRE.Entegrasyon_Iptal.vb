' Cancels the accounting integration of documents picked in a tabbed set of grids, and handles how
' rows are picked and coloured in those grids. Each grid row carries a pick flag a_sec and the
' integration keys mf_tur and mf_id. The cancel handler takes the picked rows of the active tab's
' grid and deletes the linked accounting records in a fixed order. It reverses account balances
' along the way, then re-runs SimpleButton1. Muhasebelestir_Isaretle writes an accounting type and
' id back onto a source document, in a table chosen by ComboBox6 or by the type passed in.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz.eyazdll4

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stamps E_Tur/E_IDD's document with accounting id EB. For type 45, the table is picked by
    ''' comparing ComboBox6's text with each Sozlukde_Bul lookup for L_LISAN, so the combo must show
    ''' the text in the current language. For example, "Kasa İşlemleri" updates nakitgc and "Çek /
    ''' Senet İşlemleri" updates csbmas. Any other type always goes to nakitgc with mf_tur set to
    ''' that type.
    ''' </summary>
    Private Sub Muhasebelestir_Isaretle(ByVal E_Tur As Integer, ByVal E_IDD As Long, ByVal EB As Long, ByVal GelenTur As Integer)
        Dim SQL_1 As String
        ' Only type 45 looks at ComboBox6; every other type skips the Select Case entirely.
        If GelenTur = 45 Then
            Select Case ComboBox6.Text
                Case Sozlukde_Bul("Alış Faturaları + İadeleri", L_LISAN), Sozlukde_Bul("Satış Faturaları + İadeleri", L_LISAN), Sozlukde_Bul("Üretimden Giriş", L_LISAN), Sozlukde_Bul("Üretime Çıkış", L_LISAN)
                    SQL_1 = ""
                    SQL_1 = "Update " & KUL.tper & "stkhmas"
                    SQL_1 = SQL_1 & " SET mf_tur = 45, mf_id = " & EB & ""
                    SQL_1 = SQL_1 & " WHERE (a_tur = " & E_Tur & ") AND (a_id = " & E_IDD & ")"
                    SQL_KOS(SQL_1, False)
                Case Sozlukde_Bul("Kasa İşlemleri", L_LISAN), Sozlukde_Bul("Banka İşlemleri", L_LISAN), Sozlukde_Bul("Borç / Alacak Dekontları", L_LISAN), Sozlukde_Bul("Personel İşlemleri", L_LISAN)
                    SQL_1 = "Update " & KUL.tper & "nakitgc"
                    SQL_1 = SQL_1 & " SET mf_tur = 45, mf_id = " & EB & ""
                    SQL_1 = SQL_1 & " WHERE (a_tur = " & E_Tur & ") AND (a_id = " & E_IDD & ")"
                    SQL_KOS(SQL_1, False)
                ' csbmas stores the link in a_muhtur/a_muhid instead of mf_tur/mf_id.
                Case Sozlukde_Bul("Çek / Senet İşlemleri", L_LISAN)
                    SQL_1 = "Update " & KUL.tper & "csbmas"
                    SQL_1 = SQL_1 & " SET a_muhtur = 45, a_muhid = " & EB & ""
                    SQL_1 = SQL_1 & " WHERE (a_tur = " & E_Tur & ") AND (a_id = " & E_IDD & ")"
                    SQL_KOS(SQL_1, False)
                Case Sozlukde_Bul("Alınan Serbest Meslek Makbuzu", L_LISAN)
                    SQL_1 = "Update " & KUL.tper & "smm"
                    SQL_1 = SQL_1 & " SET mf_tur = 45, mf_id = " & EB & ""
                    SQL_1 = SQL_1 & " WHERE (a_tur = " & E_Tur & ") AND (a_id = " & E_IDD & ")"
                    SQL_KOS(SQL_1, False)
                Case Sozlukde_Bul("Cari Virman Fişleri", L_LISAN)
                    SQL_1 = "Update " & KUL.tper & "virmas"
                    SQL_1 = SQL_1 & " SET mf_tur = 45, mf_id = " & EB & ""
                    SQL_1 = SQL_1 & " WHERE (a_tur = " & E_Tur & ") AND (a_id = " & E_IDD & ")"
                    SQL_KOS(SQL_1, False)
                ' Bordro lives under the KUL.tfrm prefix, not KUL.tper. It is matched on a_id
                ' alone, with no a_tur condition, and so is the Gider Pusulası case below.
                Case Sozlukde_Bul("Bordro", L_LISAN)
                    SQL_1 = "Update " & KUL.tfrm & "IK_Bordro"
                    SQL_1 = SQL_1 & " SET mf_tur = 45, mf_id = " & EB & ""
                    SQL_1 = SQL_1 & " WHERE (a_id = " & E_IDD & ")"
                    SQL_KOS(SQL_1, False)
                Case Sozlukde_Bul("Gider Pusulası", L_LISAN)
                    SQL_1 = "Update " & KUL.tper & "giderpus"
                    SQL_1 = SQL_1 & " SET mf_tur = 45, mf_id = " & EB & ""
                    SQL_1 = SQL_1 & " WHERE (a_id = " & E_IDD & ")"
                    SQL_KOS(SQL_1, False)
                Case Sozlukde_Bul("Döviz Değerleme", L_LISAN)

            End Select
        Else
            ' Non-45 types are always written to nakitgc, keeping the incoming type as mf_tur.
            SQL_1 = "Update " & KUL.tper & "nakitgc"
            SQL_1 = SQL_1 & " SET mf_tur = " & GelenTur & ", mf_id = " & EB & ""
            SQL_1 = SQL_1 & " WHERE (a_tur = " & E_Tur & ") AND (a_id = " & E_IDD & ")"
            SQL_KOS(SQL_1, False)
        End If
    End Sub

    ''' <summary>
    ''' Walks each picked row of the visible tab's grid and removes the accounting voucher that row
    ''' points to. A row is skipped when a cvirmanmas record refers to the same voucher. Deletion of
    ''' the remaining tables depends on the mizmas delete reporting success. The closing message is
    ''' shown even if no row was picked.
    ''' </summary>
    Private Sub EntegrasyonuİptelEtToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EntegrasyonuİptelEtToolStripMenuItem.Click
        Dim Sec_Tab As Integer = 0
        Dim SQL_1 As String
        Dim Ryv As DataRow()
        Dim Dtv As New DataTable
        Dim Dtf As New DataTable
        Dim Rom As Integer = 0
        Dim Ust_Tur As String
        Dim Ust_ID As String
        Dim SQL_2 As String
        Dim Muh_Ad As String
        Dim Muh_Borc, Muh_Alacak As Double

        ' Tab index n maps to grid XGrid(n+1), so tabs 0 through 13 cover XGrid1 to XGrid14.
        Sec_Tab = TabControl2.SelectedIndex
        ' If the DataSource cannot be assigned to a DataTable, the handler returns before any
        ' change is made.
        Try
            Select Case Sec_Tab
                Case 0 : Dtf = XGrid1.DataSource
                Case 1 : Dtf = XGrid2.DataSource
                Case 2 : Dtf = XGrid3.DataSource
                Case 3 : Dtf = XGrid4.DataSource
                Case 4 : Dtf = XGrid5.DataSource
                Case 5 : Dtf = XGrid6.DataSource
                Case 6 : Dtf = XGrid7.DataSource
                Case 7 : Dtf = XGrid8.DataSource
                Case 8 : Dtf = XGrid9.DataSource
                Case 9 : Dtf = XGrid10.DataSource
                Case 10 : Dtf = XGrid11.DataSource
                Case 11 : Dtf = XGrid12.DataSource
                Case 12 : Dtf = XGrid13.DataSource
                Case 13 : Dtf = XGrid14.DataSource
            End Select
        Catch ex As Exception
            Exit Sub
        End Try
        ' Only rows whose a_sec is True are processed. An empty result skips the loop straight to
        ' the message and refresh.
        Ryv = Dtf.Select("a_sec=True")
        FARE(Me, 1)
        For Rom = 0 To Ryv.Length - 1

            Try
                ' Val turns the cell into a number and stores it as text, so a cell holding 45
                ' becomes "45" for the SQL built below. If either read throws, the handler returns
                ' at once, skipping the remaining rows, the message and the refresh.
                Ust_Tur = Val(Ryv(Rom).Item("mf_tur"))
                Ust_ID = Val(Ryv(Rom).Item("mf_id"))
            Catch ex As Exception
                Exit Sub
            End Try

            SQL_2 = ""
            SQL_2 = "SELECT a_id, a_muhtur, a_muhid, a_kod, a_tarih"
            SQL_2 = SQL_2 & " FROM " & KUL.tfrm & "cvirmanmas"
            ' For example, a row with mf_tur 45 and mf_id 120 looks for cvirmanmas rows with
            ' a_muhtur 45 and a_muhid 120. If any are found, nothing for that row is deleted.
            SQL_2 = SQL_2 & " WHERE (a_muhtur = " & Val(Ust_Tur) & ") AND (a_muhid = " & Val(Ust_ID) & ")"
            Dtv = SQL_TABLO(SQL_2, "T", False, False, False)

            If Dtv.Rows.Count = 0 Then

                SQL_1 = ""
                SQL_1 = "SELECT "
                ' Reads the voucher's lines with their account codes from muhpln, in a_sira order,
                ' before anything is deleted, so the balance step below still has the debit and
                ' credit of every line.
                SQL_1 = SQL_1 & " " & KUL.tfrm & "muhpln.a_kod as skod, "
                SQL_1 = SQL_1 & " " & KUL.tper & "muhdet.a_borc as sborc, "
                SQL_1 = SQL_1 & " " & KUL.tper & "muhdet.a_alacak as salacak "
                SQL_1 = SQL_1 & " FROM " & KUL.tper & "muhdet LEFT OUTER JOIN"
                SQL_1 = SQL_1 & " " & KUL.tfrm & "muhpln ON " & KUL.tper & "muhdet.a_kod = " & KUL.tfrm & "muhpln.a_id"
                SQL_1 = SQL_1 & " WHERE "
                SQL_1 = SQL_1 & " " & KUL.tper & "muhdet.a_tur = " & Ust_Tur & " AND "
                SQL_1 = SQL_1 & " " & KUL.tper & "muhdet.a_id = " & Ust_ID & ""
                SQL_1 = SQL_1 & " ORDER BY " & KUL.tper & "muhdet.a_sira"
                Dtv = SQL_TABLO(SQL_1, "T", True, True, True)


                SQL_1 = ""
                SQL_1 = "DELETE FROM " & KUL.tper & "mizmas"
                SQL_1 = SQL_1 & " WHERE  (a_tur = " & Ust_Tur & ") AND (a_id = " & Ust_ID & ")"
                ' The remaining deletes and the document correction run only when this mizmas
                ' delete returns True.
                If SQL_KOS(SQL_1) = True Then

                    SQL_1 = ""
                    SQL_1 = "DELETE FROM " & KUL.tper & "mizdet"
                    SQL_1 = SQL_1 & " WHERE  (a_tur = " & Ust_Tur & ") AND (a_id = " & Ust_ID & ")"
                    SQL_KOS(SQL_1)

                    ' MUHASEBE HAREKET BAKİYE SİLME
                    For E1 As Integer = 0 To Dtv.Rows.Count - 1
                        ' Each line's account code, debit and credit go to HPS.F_HP_bakiye_sil,
                        ' one call per line. A voucher with three lines therefore makes three
                        ' calls.
                        Muh_Ad = NULA(Dtv, E1, "skod")
                        Muh_Borc = NULD(Dtv, E1, "sborc")
                        Muh_Alacak = NULD(Dtv, E1, "salacak")
                        HPS.F_HP_bakiye_sil(Muh_Ad, Muh_Borc, Muh_Alacak)
                    Next
                    ' MUHASEBE HAREKETLERİ SİLİNİR
                    SQL_1 = "DELETE FROM " & KUL.tper & "muhdet"
                    ' The voucher's lines, its header and its notes are removed with the same
                    ' a_tur/a_id pair used for mizmas and mizdet.
                    SQL_1 = SQL_1 & " WHERE a_tur = " & Ust_Tur & " AND a_id = " & Val(Ust_ID) & ""
                    SQL_KOS(SQL_1)

                    SQL_1 = "DELETE FROM " & KUL.tper & "muhmas"
                    SQL_1 = SQL_1 & " WHERE a_tur = " & Ust_Tur & " AND a_id = " & Val(Ust_ID) & ""
                    SQL_KOS(SQL_1)

                    SQL_1 = "DELETE FROM " & KUL.tper & "nots"
                    SQL_1 = SQL_1 & " WHERE a_tur = " & Ust_Tur & " AND a_id = " & Val(Ust_ID) & ""
                    SQL_KOS(SQL_1)

                    ' Runs after the deletes, with the type and id converted back to numbers, e.g.
                    ' "45" to 45 and "120" to 120.
                    EntegreEvrakDuzelt(CInt(Ust_Tur), CLng(Ust_ID))

                End If
            End If
        Next

        ' Reached only when the loop finishes; the early exits above skip it.
        FARE(Me, 0)

        MKUTU("Secilen Evrakların Muhasebe Entegrasyonu İptal Edildi", "T", "Bilgi")
        ' Clicks SimpleButton1 in code so its handler runs again after the cancellation.
        SimpleButton1.PerformClick()

    End Sub

    ''' <summary>
    ''' Space flips a_sec on XGrid1's current row: True becomes False, anything else becomes True.
    ''' SW is True only while the cell is written.
    ''' </summary>
    Private Sub XGrid1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Space Then
            If XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_sec") = True Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "a_sec", False)
                SW = False
            Else
                SW = True
                XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "a_sec", True)
                SW = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Space toggle of a_sec, for XGrid2's current row.
    ''' </summary>
    Private Sub XGrid2_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid2.XGrid_KeyDown
        If e.KeyCode = Keys.Space Then
            If XGrid2.X_NULA(XGrid2.X_Secili_Satir, "a_sec") = True Then
                SW = True
                XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "a_sec", False)
                SW = False
            Else
                SW = True
                XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "a_sec", True)
                SW = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Space toggle of a_sec, for XGrid3's current row.
    ''' </summary>
    Private Sub XGrid3_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid3.XGrid_KeyDown
        If e.KeyCode = Keys.Space Then
            If XGrid3.X_NULA(XGrid3.X_Secili_Satir, "a_sec") = True Then
                SW = True
                XGrid3.GridView1.SetRowCellValue(XGrid3.X_Secili_Satir, "a_sec", False)
                SW = False
            Else
                SW = True
                XGrid3.GridView1.SetRowCellValue(XGrid3.X_Secili_Satir, "a_sec", True)
                SW = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Space toggle of a_sec, for XGrid4's current row.
    ''' </summary>
    Private Sub XGrid4_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid4.XGrid_KeyDown
        If e.KeyCode = Keys.Space Then
            If XGrid4.X_NULA(XGrid4.X_Secili_Satir, "a_sec") = True Then
                SW = True
                XGrid4.GridView1.SetRowCellValue(XGrid4.X_Secili_Satir, "a_sec", False)
                SW = False
            Else
                SW = True
                XGrid4.GridView1.SetRowCellValue(XGrid4.X_Secili_Satir, "a_sec", True)
                SW = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Space toggle of a_sec, for XGrid5's current row.
    ''' </summary>
    Private Sub XGrid5_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid5.XGrid_KeyDown
        If e.KeyCode = Keys.Space Then
            If XGrid5.X_NULA(XGrid5.X_Secili_Satir, "a_sec") = True Then
                SW = True
                XGrid5.GridView1.SetRowCellValue(XGrid5.X_Secili_Satir, "a_sec", False)
                SW = False
            Else
                SW = True
                XGrid5.GridView1.SetRowCellValue(XGrid5.X_Secili_Satir, "a_sec", True)
                SW = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right click anywhere opens ContextMenuStrip1 at the click point, with coordinates taken
    ''' relative to XGrid13. Any other button toggles a_sec only when the focused column is a_sec.
    ''' </summary>
    Private Sub XGrid13_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid13.XGrid_RowCellClick
        Dim SatirNo As Integer
        Dim Kolon_Adi As String = ""

        ' With no focused column the name stays empty, so a click does not toggle the flag.
        Try : Kolon_Adi = XGrid13.GridView1.FocusedColumn.Name : Catch ex As Exception : End Try
        If e.Button = MouseButtons.Right Then
            Dim p As New Point(e.X, e.Y)
            ContextMenuStrip1.Show(XGrid13, p)
        Else
            If Kolon_Adi = "a_sec" Then
                If e.CellValue = True Then
                    SW = True
                    ' The row comes from the clicked cell's RowHandle, not from the focused row.
                    SatirNo = e.RowHandle : XGrid13.GridView1.SetRowCellValue(SatirNo, "a_sec", False)
                    SW = False
                Else
                    SW = True
                    SatirNo = e.RowHandle : XGrid13.GridView1.SetRowCellValue(SatirNo, "a_sec", True)
                    SW = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rows already integrated (mf_tur not 0) turn red. A row marked "X" in hataal or hataug turns
    ''' green instead, because the later checks overwrite the colour. For example, mf_tur 45 with
    ''' hataal "X" ends green.
    ''' </summary>
    Private Sub XGrid13_XGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid13.XGrid_RowCellStyle
        If XGrid13.X_NULN(e.RowHandle, "mf_tur") <> 0 Then e.Appearance.BackColor = Color.Red : e.Appearance.ForeColor = Color.Black
        If XGrid13.X_NULA(e.RowHandle, "hataal") = "X" Then e.Appearance.BackColor = Color.Green : e.Appearance.ForeColor = Color.Black
        If XGrid13.X_NULA(e.RowHandle, "hataug") = "X" Then e.Appearance.BackColor = Color.Green : e.Appearance.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same click handling as XGrid13: a right click opens ContextMenuStrip1 over XGrid14, and a
    ''' click on a_sec toggles the flag of the clicked row.
    ''' </summary>
    Private Sub XGrid14_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid14.XGrid_RowCellClick
        Dim SatirNo As Integer
        Dim Kolon_Adi As String = ""

        Try : Kolon_Adi = XGrid14.GridView1.FocusedColumn.Name : Catch ex As Exception : End Try
        If e.Button = MouseButtons.Right Then
            Dim p As New Point(e.X, e.Y)
            ContextMenuStrip1.Show(XGrid14, p)
        Else
            If Kolon_Adi = "a_sec" Then
                If e.CellValue = True Then
                    SW = True
                    SatirNo = e.RowHandle : XGrid14.GridView1.SetRowCellValue(SatirNo, "a_sec", False)
                    SW = False
                Else
                    SW = True
                    SatirNo = e.RowHandle : XGrid14.GridView1.SetRowCellValue(SatirNo, "a_sec", True)
                    SW = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same colouring as XGrid13, except that the second error column checked is hatauc instead of
    ''' hataug.
    ''' </summary>
    Private Sub XGrid14_XGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid14.XGrid_RowCellStyle
        If XGrid14.X_NULN(e.RowHandle, "mf_tur") <> 0 Then e.Appearance.BackColor = Color.Red : e.Appearance.ForeColor = Color.Black
        If XGrid14.X_NULA(e.RowHandle, "hataal") = "X" Then e.Appearance.BackColor = Color.Green : e.Appearance.ForeColor = Color.Black
        If XGrid14.X_NULA(e.RowHandle, "hatauc") = "X" Then e.Appearance.BackColor = Color.Green : e.Appearance.ForeColor = Color.Black
    End Sub
End Class
