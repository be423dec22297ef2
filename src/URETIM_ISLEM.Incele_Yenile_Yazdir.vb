' Event handlers for a production entry form. They load a uretimgc record into the edit fields,
' either from the grid's current row or by its transaction number. They also clear the fields for
' a new entry, pick a uagacmas record by code, print the selected record and open a report.
' Editing state is shared through KKON, whose text is X_ESKI_KAYIT for a loaded record and
' X_YENI_KAYIT for a new one, and through which key fields are enabled. Button4_Click,
' Button10_Click and Yenile each set overlapping groups of controls, so a new field usually needs
' handling in all three. Enter keys move focus along fixed chains, and F3, F5 and grid keys call
' the click handlers directly.
Imports eyaz.eyazdll4

Partial Public Class URETIM_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these controls.
    ''' </summary>
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Loads the record selected in DGV1 for editing. The row's a_id and a_tur together key the
    ''' uretimgc query, and the found row fills the edit fields before the form switches to
    ''' existing-record mode.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim SQL As String = "", TAR As New DataTable
        Dim PER As New DataTable
        Dim _YONTEM As Integer = 0
        Dim XID, xtur As Long

        ' Reading the current row fails when no cell is selected, so any exception here is
        ' reported as no selection and the handler stops before querying.
        Try
            K_ID.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
            xtur = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try

        SQL = ""
        SQL = "SELECT  a_tur, a_id, a_gc, a_cari_id, a_id, a_kasa_id, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih,"
        SQL += " a_ack, a_mebla, a_yer, a_yerid, a_per_id , a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
        SQL += " , a_planid, a_onay, a_gdepo, a_cdepo"
        SQL += " FROM " & KUL.tper & "uretimgc "
        ' Both key values enter the SQL as numbers; K_ID goes through Val, so non-numeric text
        ' becomes 0 rather than text in the query.
        SQL += " WHERE a_tur=" & xtur & " AND a_id=" & Val(K_ID.Text) & ";"
        TAR = SQL_TABLO(SQL, "t", False, False, False)

        If TAR.Rows.Count <> 0 Then

            ' XID keys the uagacmas lookups by id; the later lookups key by the code read back
            ' from that record.
            XID = NULA(TAR, 0, "a_ref_id")
            TextBox5.Text = TTAR.KTAR(Trim(NULA(TAR, 0, "a_tarih")))
            TextBox7.Text = Trim(NULA(TAR, 0, "a_islemno"))
            TextBox8.Text = Trim(NULA(TAR, 0, "a_belgeno"))
            TextBox9.Text = Trim(NULA(TAR, 0, "a_ack"))
            TNsayi10.TextBox1.Text = NULD(TAR, 0, "a_mebla")
            K_ID.Text = Trim(NULA(TAR, 0, "a_id"))
            L_PLNID.Text = NULN(TAR, 0, "a_planid")

            ' The type name comes from maxid by a_tur, and Tag keeps the loaded value alongside
            ' the displayed one.
            ComboBox4.Text = VT_BILGI(KUL.tper + "maxid", "a_id", "a_adi", NULN(TAR, 0, "a_tur"))
            ComboBox4.Tag = ComboBox4.Text

            TextBox6.Text = VT_BILGI_D(KUL.tper + "uagacmas", "a_id", "a_kod", XID)
            TextBox6.Tag = TextBox6.Text
            Label23.Text = VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_adet", TextBox6.Text)
            ' The second amount is a_mebla times a_adet; for example, a_mebla 5 and a_adet 4 give
            ' 20. Val means a non-numeric a_adet counts as 0.
            TNsayi11.TextBox1.Text = NULD(TAR, 0, "a_mebla") * Val(Label23.Text)

            ' Tag takes D_Deger only after the text box was set above, so it records the loaded
            ' amount.
            TNsayi10.Tag = TNsayi10.D_Deger
            Label13.Text = VT_BILGI_D(KUL.tper + "uagacmas", "a_id", "a_sipadi", XID)

            ' Only 0 and 1 set Label18. Any other a_isleyis leaves Label18's previous text and
            ' Tag, the same rule as in Button7_Click and TextBox6_LostFocus.
            _YONTEM = Val(VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_isleyis", TextBox6.Text))
            If _YONTEM = 0 Then
                Label18.Text = Sozlukde_Bul("Parçadan Bütüne", L_LISAN)
                Label18.Tag = 0
            End If
            If _YONTEM = 1 Then
                Label18.Text = Sozlukde_Bul("Bütünden Parçaya", L_LISAN)
                Label18.Tag = 1
            End If

            G_depo.SelectedValue = NULN(TAR, 0, "a_gdepo")
            C_depo.SelectedValue = NULN(TAR, 0, "a_cdepo")
            CB_Personel.SelectedValue = NULN(TAR, 0, "a_per_id")

            ' An approved record (a_onay = 1) gets the cancel-approval caption on Button9 and
            ' disables SimpleButton3; every other value shows the approve caption and enables it.
            If NULN(TAR, 0, "a_onay") = 1 Then
                Button9.Text = XL_ONAYIPTAL
                SimpleButton3.Enabled = False
            Else
                Button9.Text = XL_ONAYLA
                SimpleButton3.Enabled = True
            End If

        End If

        ' This block runs whether or not a row was found. It marks the form as an existing record,
        ' shows the second tab and locks number, lookup button and type; unlike Button10_Click,
        ' TextBox6 and Button7 keep their state.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        TextBox7.Enabled = False
        Button10.Enabled = False
        ComboBox4.Enabled = False

        TextBox8.Focus()

    End Sub

    ''' <summary>
    ''' Closes the form: Tag is set to "1", U_YONET.CIKART is called with the form title, and the
    ''' form is disposed last, so no control may be used after it.
    ''' </summary>
    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        U_YONET.CIKART("Üretim Kayıt İşlemleri")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog limited to URETIM_TUR "0,1" and copies the chosen code and name into
    ''' TextBox6 and Label13.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim F As New A_YARDIM
        Dim yntm As Integer = 0
        F.YUKLE("AGAC_Y")
        F.URETIM_TUR = "0,1"
        F.ShowDialog()
        ' An empty KOD means nothing was chosen, so every field keeps its value.
        If F.KOD = "" Then
        Else
            TextBox6.Text = F.KOD
            Label13.Text = F.ADI

            ' Method and quantity are read by the returned code, since the dialog supplies only
            ' code and name.
            yntm = Val(VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_isleyis", TextBox6.Text))
            Label23.Text = VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_adet", TextBox6.Text)

            If yntm = 0 Then
                Label18.Text = Sozlukde_Bul("Parçadan Bütüne", L_LISAN)
                Label18.Tag = 0
            End If
            If yntm = 1 Then
                Label18.Text = Sozlukde_Bul("Bütünden Parçaya", L_LISAN)
                Label18.Tag = 1
            End If

        End If
        ' The dialog is disposed in both branches after its modal use.
        F.Dispose()
        TextBox6.Focus()
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        ' Leaving TextBox3 shows the a_sipadi of the uagacmas record with that code.
        Label6.Text = VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_sipadi", TextBox3.Text)
    End Sub

    Private Sub Button7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.LostFocus

    End Sub

    ''' <summary>
    ''' Re-reads name, method and quantity whenever TextBox6 loses focus, so a typed code gets the
    ''' same labels as a picked one; Label13 is overwritten even after Button7_Click filled it.
    ''' </summary>
    Private Sub TextBox6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus

        Dim yntm As Integer = 0
        Label13.Text = VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_sipadi", TextBox6.Text)

        yntm = Val(VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_isleyis", TextBox6.Text))
        Label23.Text = VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_adet", TextBox6.Text)

        If yntm = 0 Then
            Label18.Text = Sozlukde_Bul("Parçadan Bütüne", L_LISAN)
            Label18.Tag = 0
        End If
        If yntm = 1 Then
            Label18.Text = Sozlukde_Bul("Bütünden Parçaya", L_LISAN)
            Label18.Tag = 1
        End If
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        ' KeyPress_DATE sees every key first. Enter then jumps to the entry depot and is marked
        ' handled so the box does no further Enter processing.
        KeyPress_DATE(TextBox5, e)
        If e.KeyChar = ChrW(13) Then
            G_depo.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    ''' <summary>
    ''' Looks up the number in TextBox7: an empty box gets a newly generated number. Otherwise the
    ''' matching uretimgc row of the selected type with a_yer 'URETIM' is loaded, or the form stays
    ''' open for a new entry.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Dim islm_tur As Long = 0, sql As String = ""
        Dim TAR As New DataTable
        Dim XID As Long = 0
        Dim ID As Long = 0

        ' The operation type comes from ComboBox4's selected value, not its text.
        islm_tur = Val(Trim(ComboBox4.SelectedValue.ToString))

        If TextBox7.Text = "" Then
            TextBox7.Text = TSAY.MAX_FIS_URETGC(islm_tur, 0)
            If TextBox7.Text.Length < 10 Then
                ' Generated numbers are left-padded with zeros to 10 characters; for example,
                ' "123" has length 3, gets 7 zeros and becomes "0000000123". Longer numbers are
                ' kept as they are.
                TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) + TextBox7.Text
            End If
        Else

            sql = ""
            sql = "SELECT  a_tur, a_id, a_gc, a_cari_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            sql += " , a_planid "
            sql += " FROM " & KUL.tper + "uretimgc "
            ' Single quotes are doubled so the number stays inside the N'...' literal. a_yer
            ' limits matches to rows recorded as URETIM.
            sql += " WHERE a_tur=" & islm_tur & " AND a_islemno=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_yer = N'URETIM';"
            TAR = SQL_TABLO(sql, "T", False, False, False)

            ' Unlike Button4_Click, this load does not set depots, personnel, approval state,
            ' method or Label23.
            If TAR.Rows.Count <> 0 Then

                ID = Val(Trim(NULA(TAR, 0, "a_ref_id")))'a_ref_id alanı a_tur=63 
                'olan fişler için a_agacmas kaydının id
                'aldığını gösteriyor..
                TextBox5.Text = TTAR.KTAR(Trim(NULA(TAR, 0, "a_tarih")))
                TextBox7.Text = Trim(NULA(TAR, 0, "a_islemno"))
                TextBox8.Text = Trim(NULA(TAR, 0, "a_belgeno"))
                TextBox9.Text = Trim(NULA(TAR, 0, "a_ack"))
                TNsayi10.TextBox1.Text = NULD(TAR, 0, "a_mebla")
                K_ID.Text = Trim(NULA(TAR, 0, "a_id"))
                L_PLNID.Text = NULN(TAR, 0, "a_planid")

                ComboBox4.Text = VT_BILGI(KUL.tper + "maxid", "a_id", "a_adi", NULN(TAR, 0, "a_tur"))
                ComboBox4.Tag = ComboBox4.Text

                TextBox6.Text = VT_BILGI_D(KUL.tper + "uagacmas", "a_id", "a_kod", ID)
                TextBox6.Tag = TextBox6.Text

                TNsayi10.Tag = TNsayi10.D_Deger
                Label13.Text = VT_BILGI_D(KUL.tper + "uagacmas", "a_id", "a_sipadi", ID)

                ' A found record also locks TextBox6 and Button7, so neither its key nor its
                ' uagacmas code can change.
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                GroupBox1.Visible = True
                GroupBox2.Visible = False
                TextBox6.Enabled = False
                TextBox7.Enabled = False
                Button7.Enabled = False
                Button10.Enabled = False
                ComboBox4.Enabled = False
            Else
                ' When nothing matches, all key fields are enabled so the typed number can start a
                ' new record.
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                GroupBox1.Visible = True
                GroupBox2.Visible = False
                TextBox6.Enabled = True
                TextBox7.Enabled = True
                Button7.Enabled = True
                Button10.Enabled = True
                ComboBox4.Enabled = True
            End If

            ' Focus moves only after a lookup; generating a number leaves both focus and mode
            ' unchanged.
            TextBox8.Focus()
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Yenile("Button11")
    End Sub

    ''' <summary>
    ''' Resets the edit fields to new-record defaults. The caller name decides whether confirmation
    ''' is asked first.
    ''' </summary>
    Private Sub Yenile(ByVal Yer As String)

        ' Only the "Button11" caller on a form already in new mode is asked. A loaded record, or
        ' any other caller, is cleared without a question.
        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then
                    Exit Sub
                End If
            End If
        End If

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        SimpleButton3.Enabled = True
        ' The date restarts as today in short date format, the same text tarih_mi later checks on
        ' leaving the box.
        TextBox5.Text = Date.Now.ToShortDateString
        TextBox6.Text = ""
        TextBox6.Tag = ""
        Label13.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TNsayi10.TextBox1.Text = "0"
        TNsayi10.Tag = ""
        L_PLNID.Text = "0"
        ' K_ID is emptied so no record id remains from an earlier load.
        K_ID.Text = ""
        Label23.Text = "0"
        TNsayi11.TextBox1.Text = "0"

        TextBox6.Enabled = True
        TextBox7.Enabled = True
        Button7.Enabled = True
        ComboBox4.Enabled = True
        Button10.Enabled = True
        Button9.Enabled = True
        TNsayi10.Enabled = True
        TNsayi11.Enabled = True

        Label18.Text = ""
        ' Tag goes back to 0 even though the text is blank, which matches the Tag that method 0
        ' sets.
        Label18.Tag = 0

        TextBox7.Focus()
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Enter moves to Button10 instead of running the lookup; F5 in TextBox7_KeyDown runs it
        ' directly.
        If e.KeyChar = ChrW(13) Then
            Button10.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' TextBox6 is skipped when locked, as it is after Button10_Click loads a record.
            If TextBox6.Enabled = True Then
                TextBox6.Focus()
            Else
                TextBox5.Focus()
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox7.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(13) Then
            TNsayi10.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F5 runs the same lookup as Button10, passing the key event through as its arguments.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Filter fields form their own Enter chain: TextBox3, ComboBox3, TextBox4, then TextBox1.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = ChrW(13) Then
            ComboBox3.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' F3 runs Button1_Click and then returns focus to TextBox3.
        If e.KeyCode = Keys.F3 Then
            Button1_Click(sender, e)
            TextBox3.Focus()
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox4.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = ChrW(13) Then
            TextBox1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter on Button2 moves to the grid, where Enter and Insert have their own actions.
    ''' </summary>
    Private Sub Button2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = ChrW(13) Then
            DGV1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F3 opens the picker and refocuses TextBox6, so leaving it later runs TextBox6_LostFocus
    ''' again.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button7_Click(sender, e)
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        ' Each date box's text is replaced on leaving by what tarih_mi returns for it.
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub

    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' Passes the uretimgc table name, "H", the selected type and the record id from K_ID.
        INFO_GORSER(KUL.tper + "uretimgc", "H", Val(Trim(ComboBox4.SelectedValue.ToString)), Val(K_ID.Text))

    End Sub

    ''' <summary>
    ''' Prints the record under the grid's current cell.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim XID As Long = 0
        Dim XTUR As Long = 0
        Dim Ytl As sinifmatbu
        Try
            XID = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")'seçili olan satırlara göre bu form da
            'hareketlerini yazdır butonu yazılmış.
            XTUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
        Catch ex As Exception
            SORU("Uyarı", "Yazdırılmak istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        ' A new sinifmatbu is created for each click and given type, id and "yaz.bat".
        Ytl = New sinifmatbu
        Ytl.YAZDIR(XTUR, XID, "yaz.bat")

    End Sub
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the help page URETISL.html.
        YARDIM_CAGIR("URETISL.html")
    End Sub

    ''' <summary>
    ''' Builds the data table for report r_uretger01.frx from the uagacmas record whose code is in
    ''' TextBox6 and shows it in an FR_Goster window inside F_ANA.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim SQL As String = "", VERI As New DataTable
        Dim DEPO_TUR, KAY_ID, STK_ID As Long

        DEPO_TUR = Val(G_depo.SelectedValue)
        KAY_ID = Val(Trim(ComboBox4.SelectedValue.ToString))
        ' The record id is resolved from the code, so the report follows the typed code even if it
        ' differs from the loaded record.
        STK_ID = Val(VT_BILGI(KUL.tper + "uagacmas", "a_kod", "a_id", TextBox6.Text))

        SQL = ""
        SQL = "SELECT "
        ' The leading columns are constants built from form fields and repeat on every row. Quotes
        ' in them are doubled for the N'...' literals.
        SQL += " N'" & Replace(KUL.FIRAD, "'", "''") & "' As F_Adi , "
        ' Depot names are cut to their first 80 characters by Mid before trimming.
        SQL += " N'" & Replace(Trim(Mid(G_depo.Text, 1, 80)), "'", "''") & "' As F_Depo_Adi , "
        SQL += " N'" & Replace(Trim(Mid(G_depo.Text, 1, 80)), "'", "''") & "' As G_Depo_Adi , "
        SQL += " N'" & Replace(Trim(Mid(C_depo.Text, 1, 80)), "'", "''") & "' As C_Depo_Adi , "
        SQL += " N'" & Replace(TextBox5.Text, "'", "''") & "' As F_Is_Tar , "
        ' D_Deger goes into the SQL unquoted as a number.
        SQL += " " & TNsayi10.D_Deger & " As F_Miktar , "
        SQL += " N'" & Replace(TextBox9.Text, "'", "''") & "' As F_Aciklama , "
        SQL += " M.a_tur, M.a_id, D.a_sira, D.a_stok_id, S.a_kod, S.a_adi, M.a_kod AS EVRAK_KOD, M.a_bno, M.a_ack, M.a_sipadi, M.a_bastar, M.a_testar, M.a_adet, M.a_ebat, "
        SQL += " M.a_renk, M.a_sipal, M.a_sipdur, M.a_sipozel1, M.a_sipozel2, M.a_sipozel3, M.a_tarih, M.a_cari_id, M.a_ambar_id, M.a_oplan_id, M.a_giskonto, M.a_isktop, "
        SQL += " M.a_kdvtop, M.a_tuttop, M.a_cuser, M.a_cdate, M.a_ctime, M.a_muser, M.a_mdate, M.a_mtime, M.a_bloke, M.a_kesin, M.a_otour, M.a_subeid, "
        SQL += " D.a_tarih AS DET_TARIH, D.a_cari_id AS DET_CARI_ID, D.a_ambar_id AS DET_AMBAR_ID, D.a_mik, D.a_brmfiy, D.a_kdv, D.a_kdvtut, D.a_isk, D.a_isktut, D.a_tutar, "
        SQL += " D.a_ack AS DET_ACIKLAMA, D.a_bloke AS DET_BLOKE, D.a_kesin AS DET_KESIN, D.a_did, D.a_dtut, D.a_dkur, S.a_aadi, S.a_birim, S.a_tur AS STOK_TUR, S.a_okod, "
        SQL += " S.a_barkod, S.a_1birim, S.a_1brmcar, S.a_2birim, S.a_2brmcar, S.a_alkdvor, S.a_sakdvor, S.a_aisk, S.a_sisk, S.a_acik, S.a_giren, S.a_cikan, S.a_kalan, S.a_afiyat, "
        SQL += " S.a_sfiyat, S.a_grup1, S.a_grup2, S.a_grup3, S.a_ofiyat1, S.a_ofiyat2, S.a_ofiyat3, S.a_ofiyat4, S.a_ofiyat5, S.a_ofiyat6, S.a_puan, S.a_tplu, S.a_ykasa, S.a_bartip, "
        SQL += " S.a_marka, S.a_model, S.a_raf, S.a_grup4, S.a_grup5, S.a_grup6, S.a_intpfiyat, S.a_intvfiyat, S.a_akpas, S.a_mailkgilkc, S.a_mailkgilkctar, S.a_masongilkc, "
        SQL += " S.a_masongilkctar, S.a_mayuragort, S.a_mayuragorttar, S.a_mauretim, S.a_mauretimtar, SD.a_ambid, SD.a_minstok, SD.a_maxstok, SD.a_giren AS DEP_GIR, "
        SQL += " SD.a_cikan AS DEP_CIK, SD.a_kalan AS DEP_KAL, N.a_not"
        SQL += " FROM "
        ' Inner joins keep only detail lines whose stock item has a stokdeg row; the LEFT join on
        ' nots keeps rows without a note.
        SQL += " " & KUL.tper + "uagacmas AS M INNER JOIN"
        SQL += " " & KUL.tper + "uagacdet AS D ON M.a_tur = D.a_tur AND M.a_id = D.a_id INNER JOIN"
        SQL += " " & KUL.tfrm + "stok AS S ON D.a_stok_id = S.a_id INNER JOIN"
        SQL += " " & KUL.tfrm + "stokdeg AS SD ON S.a_id = SD.a_id LEFT OUTER JOIN"
        SQL += " " & KUL.tper + "nots AS N ON M.a_tur = N.a_tur AND M.a_id = N.a_id"
        ' Stock rows are limited to the depot chosen in G_depo, and the uagacmas type is fixed at
        ' 63.
        SQL += " WHERE (M.a_tur = " & 63 & ") AND (M.a_id = " & STK_ID & ") AND (SD.a_ambid = " & DEPO_TUR & ")"
        ' Rows follow the detail order in a_sira.
        SQL += " ORDER BY D.a_sira"

        VERI = SQL_TABLO(SQL, "VERI", True, True, True)

        Dim Y_N As New FR_Goster()

        ' R_TUR "DATA" with an empty R_SQL passes the report the prepared table rather than a
        ' query.
        Y_N.R_TUR = "DATA"
        Y_N.R_DOSYA = "r_uretger01.frx"
        Y_N.R_VERI = VERI
        Y_N.R_SQL = ""
        Y_N.MdiParent = F_ANA
        Y_N.Show()
        FARE(Me, 0)
        TextBox1.Focus()

    End Sub

    Private Sub DGV1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.Load

    End Sub

    ''' <summary>
    ''' In the grid, Enter opens the selected record through Button4_Click and Insert runs
    ''' Button3_Click.
    ''' </summary>
    Private Sub DGV1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Button4_Click(sender, e)
            Case Keys.Insert
                Button3_Click(sender, e)
        End Select
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub

End Class
