' Handles the order list's context menu, the collection and customer-picker dialogs, cargo
' tracking numbers and the line grid's double-click on the order form. Most handlers build SQL
' text and run it straight against the period (KUL.tper) or firm (KUL.tfrm) tables for the order
' identified by FTUR.Tag and K_ID.Text. MenuItem2 marks the selected orders in DGV1 and then runs
' Button2's handler. The other menu items replay button clicks. ComboBox7 and KurGuncelleCheck
' lock each other so both cannot be active at once.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets a_kapat to 0 on each order selected in DGV1, one UPDATE per row keyed by that row's
    ''' a_tur and a_id, then reports how many rows it changed.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem2.Click
        Dim SQL As String = ""
        Dim RowIndex As Long = 0I
        Dim P_Sayisi As Long = 0I

        ' Answering no leaves every order unchanged.
        If MKUTU("Seçilen Siparişlerin Durumu Kapatılabilir Yapılacaktır.", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        ' Each row index is checked for selection on its own. For example, three selected rows
        ' give three UPDATE statements and a message saying 3. An empty grid skips the loop and
        ' reports 0.
        For RowIndex = 0I To DGV1.RowCount - 1
            If DGV1.Rows(RowIndex).Selected Then
                SQL = ""
                SQL = "UPDATE " & KUL.tper & "sipmas"
                SQL += " SET"
                SQL += " a_kapat = 0 "
                SQL += " WHERE "
                SQL += "     a_tur = " & DGV1.X_NULN(RowIndex, "a_tur") & ""
                SQL += " and a_id  = " & DGV1.X_NULN(RowIndex, "a_id") & ""
                Call SQL_KOS_2005(B_SQL, SQL)

                P_Sayisi += 1
            End If
        Next

        MKUTU("Toplam " & P_Sayisi & " adet sipariş durumu Kapatılabilir olarak güncellendi.")

        ' Button2's handler runs only after all updates have been sent.
        Button2.PerformClick()

    End Sub

    Private Sub DGV1_Load(sender As System.Object, e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Only a right click opens ContextMenu2, placed at the clicked point relative to DGV1. Other
    ''' buttons do nothing here.
    ''' </summary>
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim MyPoint As System.Drawing.Point = New System.Drawing.Point(e.X, e.Y)

            ContextMenu2.Show(DGV1, MyPoint)

        Else
        End If
    End Sub

    ''' <summary>
    ''' MenuItem3 to MenuItem6 only replay a button's click, so the context menu runs the same code
    ''' as Button3, Button4, Button9 and Button16.
    ''' </summary>
    Private Sub MenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem3.Click
        Button3.PerformClick()
    End Sub

    Private Sub MenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem4.Click
        Button4.PerformClick()
    End Sub

    Private Sub MenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem5.Click
        Button9.PerformClick()
    End Sub

    Private Sub MenuItem6_Click(sender As System.Object, e As System.EventArgs) Handles MenuItem6.Click
        Button16.PerformClick()
    End Sub

    Private Sub TahsilatİşlemleriToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TahsilatİşlemleriToolStripMenuItem.Click
        ' An unsaved order has no ID to close against, so the dialog is refused and focus goes
        ' back to TextBox7.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge kapatılamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' The dialog receives the order's type and ID, its customer from TextBox19.Tag, its
        ' branch, its date text and its amount from Label5.
        Dim Test As New FATURA_KAPAT
        With Test
            .Fatura_Turu = Val(FTUR.Tag)
            .Fatura_ID = Val(K_ID.Text)

            .Fatura_CariId = Val(TextBox19.Tag)
            .Fatura_SubeId = Val(CB_IS_SUBE.SelectedValue)

            .Fatura_Tarihi = TextBox5.Text

            .Fatura_Tutari = Val(V_SIL(Label5.Text))

            ' Yukle is called after every property is set and before ShowDialog, so it sees the
            ' values above.
            .Yukle()
            .ShowDialog()
        End With
        Test.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the customer name, address and tax fields from the customer picked in CARI_Y.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim sorg As String = ""
        Dim dt As New DataTable
        Dim Fikir As New CARI_Y
        Fikir.ShowDialog()
        ' An empty KOD means nothing was picked, so the fields stay as they were.
        If Fikir.KOD = "" Then
            Fikir.Dispose()
            TextBox31.Focus()
            Exit Sub
        End If
        sorg = ""
        sorg = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_vd, a_vn"
        sorg += " FROM " & KUL.tfrm & "cari"
        ' Single quotes in the code are doubled so the code stays inside the N'...' literal.
        sorg += " WHERE (a_kod = N'" & Fikir.KOD.Replace("'", "''") & "')"
        dt = SQL_TABLO(sorg, "t", False, False, False)
        If dt.Rows.Count > 0 Then
            ' Each value is cut to the field's length: 100 characters for the name and addresses,
            ' 50 for the tax number and office.
            TextBox31.Text = Mid(NULA(dt, 0I, "a_adi"), 1, 100)
            TextBox30.Text = Mid(NULA(dt, 0I, "a_fadres1"), 1, 100)
            TextBox29.Text = Mid(NULA(dt, 0I, "a_fadres2"), 1, 100)
            TextBox28.Text = Mid(NULA(dt, 0I, "a_vn"), 1, 50)
            TextBox22.Text = Mid(NULA(dt, 0I, "a_vd"), 1, 50)
        End If
        Fikir.Dispose()

        TextBox31.Focus()
    End Sub

    ''' <summary>
    ''' Posts the cargo tracking number in TextBox17 for an order that came from the web. A
    ''' non-empty number sets status 5 on the web order and its log. An empty box sets status 4
    ''' instead. Both paths then store the text in the order's a_is_sevsek.
    ''' </summary>
    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click
        Dim SQL As String = ""
        Dim WebSip As New DataTable
        Dim WebSip_Kargo As New DataTable


        ' Quotes are replaced by spaces, and the box is trimmed, before any statement is built.
        TextBox17.Text = TextBox17.Text.Replace("'", " ")
        TextBox17.Text = Trim(TextBox17.Text)

        SQL = "SELECT  a_tur, a_id, a_cari_id, a_cyansit, a_webonay, a_websipid"
        SQL += " FROM " & KUL.tper & "sipmas"
        SQL += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        WebSip = SQL_TABLO(SQL, "T", False, False, False)

        ' Orders whose a_websipid is 0 are left untouched, and no message is shown.
        If NULN(WebSip, 0I, "a_websipid") <> 0 Then
            If TextBox17.Text <> "" Then
                SQL = "UPDATE " & KUL.tfrm & "WebKopru_sipmas "
                SQL += " SET "
                SQL += "   a_statu = 5"
                SQL += " WHERE a_websip_id = " & NULN(WebSip, 0I, "a_websipid") & ""
                Call SQL_KOS_2005(B_SQL, SQL, False)

                SQL = ""
                SQL = "SELECT a_id, a_websip_id, a_statu, a_tarih"
                SQL += " FROM  " & KUL.tfrm & "WebKopru_sipmas_log "
                SQL += " WHERE a_websip_id = " & NULN(WebSip, 0I, "a_websipid") & ""
                WebSip_Kargo = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

                ' When log rows exist, only the first row's a_id is updated. Otherwise a new log
                ' row is inserted.
                If WebSip_Kargo.Rows.Count <> 0 Then
                    SQL = "UPDATE " & KUL.tfrm & "WebKopru_sipmas_log "
                    SQL += " SET "
                    SQL += "   a_statu = 5"
                    SQL += " , a_tarih = GetDate()"
                    ' The log keeps at most 50 characters. A 60-character number is stored in the
                    ' log as its first 50, while a_is_sevsek gets all 60.
                    SQL += " , a_kargotakipno = N'" & Trim(Mid(Trim(TextBox17.Text), 1, 50)) & "'"
                    SQL += " WHERE a_id = " & NULN(WebSip_Kargo, 0I, "a_id") & ""
                    Call SQL_KOS_2005(B_SQL, SQL, False)
                Else
                    SQL = ""
                    SQL = "INSERT INTO " & KUL.tfrm & "WebKopru_sipmas_log (a_websip_id, a_statu, a_tarih, a_kargotakipno)"
                    SQL += " VALUES "
                    SQL += " ( "
                    SQL += " " & NULN(WebSip, 0I, "a_websipid") & " "
                    SQL += " , 5 "
                    SQL += " , GetDate() "
                    SQL += " , N'" & Trim(Mid(Trim(TextBox17.Text), 1, 50)) & "'"
                    SQL += " ) "
                    Call SQL_KOS_2005(B_SQL, SQL, False)
                End If

                SQL = ""
                SQL = "Update " & KUL.tper & "sipmas"
                SQL += " SET "
                SQL += " a_is_sevsek = N'" & TextBox17.Text.Replace("'", " ") & "' "
                SQL += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                If SQL_KOS(SQL) Then MKUTU("Kargo Takip No İşlendi.", "T", "Bilgi")
            Else
                ' The box is empty here, so the log gets an empty tracking number and a_is_sevsek
                ' is cleared.
                SQL = "UPDATE " & KUL.tfrm & "WebKopru_sipmas "
                SQL += " SET "
                SQL += "   a_statu = 4"
                SQL += " WHERE a_websip_id = " & NULN(WebSip, 0I, "a_websipid") & ""
                Call SQL_KOS_2005(B_SQL, SQL, False)

                SQL = ""
                SQL = "SELECT a_id, a_websip_id, a_statu, a_tarih"
                SQL += " FROM  " & KUL.tfrm & "WebKopru_sipmas_log "
                SQL += " WHERE a_websip_id = " & NULN(WebSip, 0I, "a_websipid") & ""
                WebSip_Kargo = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

                If WebSip_Kargo.Rows.Count <> 0 Then
                    SQL = "UPDATE " & KUL.tfrm & "WebKopru_sipmas_log "
                    SQL += " SET "
                    SQL += "   a_statu = 4"
                    SQL += " , a_tarih = GetDate()"
                    SQL += " , a_kargotakipno = N'" & Trim(Mid(Trim(TextBox17.Text), 1, 50)) & "'"
                    SQL += " WHERE a_id = " & NULN(WebSip_Kargo, 0I, "a_id") & ""
                    Call SQL_KOS_2005(B_SQL, SQL, False)
                Else
                    SQL = ""
                    SQL = "INSERT INTO " & KUL.tfrm & "WebKopru_sipmas_log (a_websip_id, a_statu, a_tarih, a_kargotakipno)"
                    SQL += " VALUES "
                    SQL += " ( "
                    SQL += " " & NULN(WebSip, 0I, "a_websipid") & " "
                    SQL += " , 4 "
                    SQL += " , GetDate() "
                    SQL += " , N'" & Trim(Mid(Trim(TextBox17.Text), 1, 50)) & "'"
                    SQL += " ) "
                    Call SQL_KOS_2005(B_SQL, SQL, False)
                End If

                SQL = ""
                SQL = "Update " & KUL.tper & "sipmas"
                SQL += " SET "
                SQL += " a_is_sevsek = N'" & TextBox17.Text.Replace("'", " ") & "' "
                SQL += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                If SQL_KOS(SQL) Then MKUTU("Kargo Takip No İşlendi.", "T", "Bilgi")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Choosing "E" unchecks and disables KurGuncelleCheck. Any other value enables it again.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        If Me.ComboBox7.Text = "E" Then
            KurGuncelleCheck.Checked = False
            KurGuncelleCheck.Enabled = False
        Else
            KurGuncelleCheck.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking the box forces ComboBox7 to "H" and locks it. Unchecking unlocks it.
    ''' </summary>
    Private Sub KurGuncelleCheck_CheckedChanged(sender As Object, e As EventArgs) Handles KurGuncelleCheck.CheckedChanged
        If KurGuncelleCheck.Checked = True Then
            ComboBox7.Enabled = False
            ComboBox7.Text = "H"
        Else
            ComboBox7.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens PAKET_SERBEST for a line whose a_reftur is "SPK". It passes the document type, the
    ''' order ID, and the line's sira, stock ID and stock name. Other lines do nothing.
    ''' </summary>
    Private Sub XGrid1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' A negative handle means no data row has focus, so the handler returns.
        If XGrid1.GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim RH As Integer = XGrid1.GridView1.FocusedRowHandle

        Select Case XGrid1.X_NULA(RH, "a_reftur")
            Case "SPK"
                Dim Ek_Spk As New eyaz.PAKET_SERBEST("SIP", CInt(FTUR.Tag), CLng(K_ID.Text), XGrid1.X_NULN(RH, "sira"), CLng(XGrid1.X_NULN(RH, "sid")), XGrid1.X_NULA(RH, "sadi"), True)
                Ek_Spk.ShowDialog()
                Ek_Spk.Dispose()
            Case Else
                Exit Sub
        End Select

    End Sub

End Class
