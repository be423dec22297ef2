' Maintains one table of coded records. A lookup by code either loads an existing row or prepares
' the screen for a new one, and saving inserts or updates depending on that mode. The mode is
' shared state held in the controls: KKON's text is X_YENI_KAYIT or X_ESKI_KAYIT, and K_ID holds
' the loaded row's id, or is empty for a new record. OTV_Load must run first, because it sets
' TABLO and fills ComboBox1, and every query and reset depends on both. Enter moves focus along
' the fields to the save button, and F3 or F5 in the code box open the search or run the lookup.
Imports eyaz.eyazdll4

Public Class OTV
    ''' <summary>
    ''' Empty until OTV_Load sets it to KUL.tfrm followed by "OTV", so any query built from it
    ''' before the form loads has no table name.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' Shared by the lookup and the insert; the insert's SELECT supplies its literals in exactly
    ''' this column order, so adding or reordering a column here means changing B_KAYIT_Click in
    ''' step.
    ''' </summary>
    Public Const ALANLAR As String = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_tur, a_oran, a_mebla, a_indirim"
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter is marked handled so the box does not process it, and focus moves to B_BUL; the
        ' lookup itself runs only when that button is pressed.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reused by B_ARA_Click and by F5 in TextBox1. It sets the screen's mode, and B_KAYIT_Click
    ''' later relies on that mode.
    ''' </summary>
    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim DTABLO As DataTable = New DataTable
        Dim SQLCUMLE As String
        K_ID.Tag = ""
        ' An empty code skips the query and proposes TSAY.MAX_OTV(0) as the code. The remaining
        ' fields keep whatever they already held.
        If Trim(TextBox1.Text) = "" Then
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
            TextBox1.Text = TSAY.MAX_OTV(0)
            Exit Sub
        End If
        SQLCUMLE = ""
        SQLCUMLE = "Select " & ALANLAR
        SQLCUMLE = SQLCUMLE & " From " & TABLO
        SQLCUMLE = SQLCUMLE & " Where a_kod = N'" & TIRNAK(TextBox1.Text) & "'"
        DTABLO = SQL_TABLO(SQLCUMLE, "VERI", False, False, False)
        ' Only row 0 is read, so if several rows shared a code, the others would not be shown.
        If DTABLO.Rows.Count <> 0 Then 'eski kayıt
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            K_ID.Text = NULA(DTABLO, 0, "a_id")
            TextBox2.Text = Trim(NULA(DTABLO, 0, "a_adi"))
            ComboBox1.Text = NULA(DTABLO, 0, "a_tur")
            TextBox3.Text = NULD(DTABLO, 0, "a_oran")
            TextBox4.Text = NULD(DTABLO, 0, "a_mebla")
            TextBox5.Text = NULD(DTABLO, 0, "a_indirim")
            ' Reformats with group separators: TextBox4 gets up to four decimals and TextBox5
            ' exactly two, so under comma grouping 1234.5 shows as 1,234.5 and 1,234.50.
            TextBox4.Text = Format(Val(TextBox4.Text), "###,###.####")
            TextBox5.Text = Format(Val(TextBox5.Text), "###,###.00")
        Else 'yeni kayıt
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
            TextBox2.Text = ""
            ' Index 0 is the blank item added in OTV_Load, so a new record starts with no type,
            ' which the save refuses.
            ComboBox1.SelectedIndex = 0
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
        End If
        TextBox2.Focus()
    End Sub
    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim ARA As A_YARDIM = New A_YARDIM
        ARA.YUKLE("OTV_Y")
        ARA.ShowDialog()
        ' KOD is read before the dialog is disposed below; an empty KOD leaves the code box
        ' unchanged.
        If ARA.KOD <> "" Then
            TextBox1.Text = ARA.KOD
            B_BUL_Click(sender, e)
        End If
        ARA.Dispose()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Checks the code, name and type, then branches on KKON: new-record mode inserts and
    ''' existing-record mode updates. If KKON holds neither text, nothing is written.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim DTABLO As DataTable = New DataTable
        Dim SQLCUMLE As String
        Dim A_ID As Double
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus()
            Exit Sub
        End If
        If Trim(ComboBox1.Text) = "" Then
            SORU("Uyarı", "Lütfen bir tür seçiniz.", "T")
            ComboBox1.Focus()
            Exit Sub
        End If

        If KKON.Text = X_YENI_KAYIT Then 'YENİ KAYIT
            SQLCUMLE = ""
            SQLCUMLE = "SELECT " & ALANLAR
            SQLCUMLE = SQLCUMLE & " FROM " & TABLO
            SQLCUMLE = SQLCUMLE & " WHERE a_kod = N'" & TIRNAK(TextBox1.Text) & "'"
            DTABLO = SQL_TABLO(SQLCUMLE, "V", False, False, False)
            ' Any existing row with the same code blocks the insert.
            If DTABLO.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            End If
            ' The id comes from TSAY.MAX_OTV(1), not from the database, and is written explicitly
            ' as a_id.
            A_ID = TSAY.MAX_OTV(1)

            SQLCUMLE = ""
            SQLCUMLE = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
            ' INSERT ... SELECT matches values to columns by position, so these aliases only label
            ' the literals.
            SQLCUMLE = SQLCUMLE & " Select " & A_ID & " as a_id," ' otomatik arttırma
            SQLCUMLE = SQLCUMLE & " N'" & TIRNAK(TextBox1.Text) & "' as a_kod,"
            SQLCUMLE = SQLCUMLE & " N'" & TIRNAK(TextBox2.Text) & "' as a_adi,"
            ' On insert, the creating and modifying user, date and time all get the same values.
            SQLCUMLE = SQLCUMLE & " N'" & KUL.KOD & "' as a_cuser,"
            SQLCUMLE = SQLCUMLE & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_cdate,"
            SQLCUMLE = SQLCUMLE & " N'" & DateTime.Now.ToShortTimeString & "' as a_ctime,"
            SQLCUMLE = SQLCUMLE & " N'" & KUL.KOD & "' as a_muser,"
            SQLCUMLE = SQLCUMLE & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_mdate,"
            SQLCUMLE = SQLCUMLE & " N'" & DateTime.Now.ToShortTimeString & "' as a_mtime,"
            SQLCUMLE = SQLCUMLE & " N'" & ComboBox1.Text & "' as a_tur,"
            ' Val reads the leading number with '.' as the decimal point and gives 0 for empty
            ' text, so a blank field stores 0 and "12.5" stores 12.5.
            SQLCUMLE = SQLCUMLE & "  " & Val(V_SIL(TextBox3.Text)) & "  as a_oran,"
            SQLCUMLE = SQLCUMLE & "  " & Val(V_SIL(TextBox4.Text)) & "  as a_mebla,"
            SQLCUMLE = SQLCUMLE & "  " & Val(V_SIL(TextBox5.Text)) & "  as a_indirim"
            SQL_KOS(SQLCUMLE)
            ' KKON stays in new-record mode after temizle, so the next save inserts again.
            temizle()
            TextBox1.Focus()
            Exit Sub
        End If
        If KKON.Text = X_ESKI_KAYIT Then 'ESKİ KAYIT

            SQLCUMLE = ""
            SQLCUMLE = "SELECT a_id, a_kod"
            SQLCUMLE = SQLCUMLE & " FROM " & TABLO
            ' Excluding the row's own id lets an unchanged code pass this check. K_ID.Text goes
            ' into the SQL unquoted, so it has to be the numeric id set by B_BUL_Click.
            SQLCUMLE = SQLCUMLE & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & TIRNAK(TextBox1.Text) & "'"
            DTABLO = SQL_TABLO(SQLCUMLE, "V", False, False, False)
            If DTABLO.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                Exit Sub
            End If

            SQLCUMLE = ""
            ' The creation columns are left as they are; only the modifying user, date and time
            ' are refreshed.
            SQLCUMLE = "UPDATE " & TABLO & " SET a_kod = N'" & TIRNAK(TextBox1.Text) & "',"
            SQLCUMLE = SQLCUMLE & "  a_adi = N'" & TIRNAK(TextBox2.Text) & "',"
            SQLCUMLE = SQLCUMLE & "  a_tur = N'" & ComboBox1.Text & "',"
            SQLCUMLE = SQLCUMLE & "  a_oran = " & Val(V_SIL(TextBox3.Text)) & ","
            SQLCUMLE = SQLCUMLE & "  a_mebla = " & Val(V_SIL(TextBox4.Text)) & ","
            SQLCUMLE = SQLCUMLE & "  a_indirim = " & Val(V_SIL(TextBox5.Text)) & ","
            SQLCUMLE = SQLCUMLE & " a_muser = N'" & KUL.KOD & "',"
            SQLCUMLE = SQLCUMLE & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            SQLCUMLE = SQLCUMLE & " a_mtime = N'" & DateTime.Now.ToShortTimeString & "'"
            SQLCUMLE = SQLCUMLE & " WHERE a_id=" & K_ID.Text & ""
            SQL_KOS(SQLCUMLE)
            ' Returning to new-record mode with K_ID cleared means the next save of this screen
            ' inserts rather than overwriting the old row.
            temizle()
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            TextBox1.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The checks run in order before the confirmation: the permission check from
    ''' genel.Kayit_Silebilirmi, then a loaded id, then no stok row referencing the record.
    ''' </summary>
    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim DTABLO As DataTable = New DataTable
        Dim SQLCUMLE As String
        If genel.Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        SQLCUMLE = ""
        SQLCUMLE = "SELECT  a_id, a_kod, a_adi, a_otvid"
        ' The stok table carries the same KUL.tfrm prefix as TABLO, and its a_otvid column points
        ' at this table's a_id.
        SQLCUMLE = SQLCUMLE & " FROM " & KUL.tfrm & "stok"
        SQLCUMLE = SQLCUMLE & " WHERE(a_otvid = " & Val(K_ID.Text) & ")"
        DTABLO = SQL_TABLO(SQLCUMLE, "T", False, False, False)
        If DTABLO.Rows.Count <> 0 Then
            ' Only the first referencing stok row is named in the message.
            SORU("Uyarı", Sozlukde_Bul("Kod: ", L_LISAN) & NULA(DTABLO, 0, "a_kod") & vbCrLf & Sozlukde_Bul("Adı : ", L_LISAN) & NULA(DTABLO, 0, "a_adi") & vbCrLf & Sozlukde_Bul(" Silinmek istenilen ötv kaydı yukarıdaki stok tarafından kullanılıyor. Kayıt Silinemez.", L_LISAN), "T")
            TextBox2.Focus()
            Exit Sub
        End If

        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then
            SQLCUMLE = ""
            SQLCUMLE = "Delete From " & TABLO
            SQLCUMLE = SQLCUMLE & " Where a_id = " & Val(K_ID.Text) & ""
            SQL_KOS(SQLCUMLE)
            ' With an existing record loaded, KKON is not in new-record mode, so B_YENI_Click
            ' clears the screen without asking.
            B_YENI_Click(sender, e)
        End If
    End Sub
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' The form is hidden, not closed, so its instance and field contents remain.
        ' OTV_FormClosing makes the same U_YONET.CIKART call when the form really closes.
        Me.B_CIK.Tag = "1"
        U_YONET.CIKART("OTV Tanımları")
        Me.Visible = False
        TextBox1.Focus()
    End Sub

    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        ' The clear-screen question is asked only in new-record mode; an answer of XL_Hayir keeps
        ' the screen as it is.
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        ComboBox1.SelectedIndex = 0
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox1.Focus()
    End Sub
    Private Sub OTV_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        U_YONET.CIKART("OTV Tanımları")
    End Sub
    Private Sub OTV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TABLO = KUL.tfrm & "OTV"
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)

        ComboBox1.Items.Clear()
        ' The blank first item makes index 0 the "no type chosen" state that the save refuses.
        ComboBox1.Items.Add("")
        ComboBox1.Items.Add("Oran")
        ComboBox1.Items.Add("Fiyat")
        ComboBox1.SelectedIndex = 0
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Unlike B_YENI_Click, it neither asks nor changes KKON or focus, so callers set the mode
    ''' themselves.
    ''' </summary>
    Public Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        ComboBox1.SelectedIndex = 0
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        K_ID.Text = ""
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ComboBox1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' KeyDown is used so that the function keys F3 and F5 are seen; KeyPress does not report
        ' them.
        Select Case e.KeyCode
            Case Keys.F3
                B_ARA_Click(sender, e)
                TextBox1.Focus()
            Case Keys.F5
                B_BUL_Click(sender, e)
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This local DataTable hides the class field TABLO, so within this method TABLO is the
        ' query result, not the table name.
        Dim TABLO As DataTable = New DataTable
        Dim C_SQL As String
        C_SQL = ""
        ' KUL.FIRAD is added as a constant column on every row so the report can print it.
        C_SQL = C_SQL & "SELECT a_kod, a_adi, N'" & KUL.FIRAD & "' as firma"
        C_SQL = C_SQL & " FROM dbo." & KUL.tfrm & "OTV"
        TABLO = SQL_TABLO(C_SQL, "VERI", True, True, True)
        Dim Rapor_Goster As FR_Goster = New FR_Goster
        Rapor_Goster.R_TUR = "DATA"
        Rapor_Goster.R_DOSYA = "r_OTV.frx"
        Rapor_Goster.R_VERI = TABLO
        Rapor_Goster.R_SQL = ""
        Rapor_Goster.MdiParent = F_ANA
        Rapor_Goster.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val of an empty K_ID gives 0, so with no record loaded the id passed is 0.
        INFO_GORSER(KUL.tfrm & "OTV", "K", 0, CLng(Val(K_ID.Text)))
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("OTV.html")
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        ' The name goes through TIRNAK here and again in B_KAYIT_Click when the SQL is built.
        TextBox2.Text = TIRNAK(TextBox2.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_KAYIT.Focus()
        End If
        ' filtre_s runs for every key, Enter included; a rejected character is marked handled and
        ' never reaches the box.
        If filtre_s(TextBox5, e.KeyChar) = False Then e.Handled = True
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox4.Focus()
        End If
        ' The same Enter-then-filter order as TextBox5, with focus moving on to TextBox4.
        If filtre_s(TextBox3, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox5.Focus()
        End If
        ' The same Enter-then-filter order as TextBox5, with focus moving on to TextBox5.
        If filtre_s(TextBox4, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        ' Together with TextBox4_GotFocus this makes a round trip: V_SIL strips the text for
        ' editing and Format restores the display on leaving.
        TextBox4.Text = Format(Val(TextBox4.Text), "###,###.####")
    End Sub

    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = Format(Val(TextBox5.Text), "###,###.00")
    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus
        ' Strips the formatted text through V_SIL so the value is edited in its plain form.
        TextBox4.Text = V_SIL(TextBox4.Text)
    End Sub

    Private Sub TextBox5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        TextBox5.Text = V_SIL(TextBox5.Text)
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        TextBox1.Text = TIRNAK(TextBox1.Text)
    End Sub
End Class
