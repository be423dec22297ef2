' A maintenance form for one code-and-name table, whose name is KUL.tfrm followed by HAREKETTUR
' and is set on Load. A lookup, started by Enter then B_BUL, by F5, or by a pick in the A_YARDIM
' dialog, fills K_ID and the name box and sets KKON to the new-record or existing-record text.
' B_KAYIT and B_SIL read KKON and K_ID to decide between insert, update and delete. Saving stamps
' user, date and time audit columns. Deleting is refused while the name is still used as a_durum
' in the stkgdet or stkcdet tables.
Imports eyaz.eyazdll4

Public Class HAREKETTUR
    ''' <summary>
    ''' Stays empty until the Load handler sets it, and every query except the report's concatenates
    ''' it as the table name.
    ''' </summary>
    Public TABLO As String = ""

    Public Const ALANLAR As String = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter only moves focus to B_BUL; setting Handled stops the text box from processing the
        ' key itself.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Also called directly by B_ARA_Click and by F5, so it must work with any sender and event
    ''' args.
    ''' </summary>
    Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim sorgu As String = ""
        Dim TBL As New DataTable
        K_ID.Tag = ""

        If Trim(TextBox1.Text) = "" Then
            ' An empty code is replaced by the value from TSAY.MAX_harekettur(0) and no lookup
            ' runs; the form is set to the new-record state.
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
            TextBox1.Text = TSAY.MAX_harekettur(0)
        Else
            sorgu = ""
            sorgu = "Select a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            sorgu = sorgu & " From " & TABLO
            ' Quotes are doubled inside the Unicode literal, so a code A'1 becomes N'A''1'.
            sorgu = sorgu & " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            TBL = SQL_TABLO(sorgu, "T", False, False, False)

            ' Only row 0 is read; its a_id goes to K_ID, which the save and delete handlers later
            ' put into their WHERE clauses.
            If TBL.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
                K_ID.Text = NULN(TBL, 0, "a_id")
                TextBox2.Text = Trim(NULA(TBL, 0, "a_adi"))
            Else
                KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
                K_ID.Text = ""
                TextBox2.Text = ""
            End If
            TextBox2.Focus()
        End If
    End Sub
    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim CEK As New A_YARDIM
        CEK.YUKLE("HAREKETTUR_Y")
        CEK.ShowDialog()
        ' An empty KOD means the dialog closed without a choice, so no lookup runs.
        If CEK.KOD <> "" Then
            TextBox1.Text = CEK.KOD
            B_BUL_Click(sender, e)
        End If
        CEK.Dispose()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Branches on KKON, which reflects the last lookup rather than the current text, so duplicate
    ''' codes are checked again before writing.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim sorgu As String = ""
        Dim TABLO_TR As New DataTable
        Dim YENI_ID As Double = 0

        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus() : Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus() : Exit Sub
        End If

        ' Rows with id 1 or 2 are protected; a new record has an empty K_ID, so this only blocks
        ' edits to existing rows.
        If K_ID.Text = "1" Or K_ID.Text = "2" Then
            SORU("Dikkat", "Bu kayıt Sistem Tarafından Açılmıştır Değiştiremezsiniz!!!", "T")
            Exit Sub
        End If

        If KKON.Text = X_YENI_KAYIT Then
            sorgu = ""
            sorgu = "SELECT a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            sorgu = sorgu & " FROM " & TABLO
            sorgu = sorgu & " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            TABLO_TR = SQL_TABLO(sorgu, "T", False, False, False)
            ' Any existing row with this code stops the insert; this catches a code typed after
            ' the last lookup.
            If TABLO_TR.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            End If

            ' The id comes from TSAY.MAX_harekettur(1), while the empty-code lookup fills the code
            ' box from TSAY.MAX_harekettur(0).
            YENI_ID = TSAY.MAX_harekettur(1)

            sorgu = ""
            sorgu = "INSERT INTO " & TABLO & "(a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            sorgu = sorgu & " Select " & YENI_ID & " as a_id,"
            sorgu = sorgu & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
            sorgu = sorgu & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
            sorgu = sorgu & " N'" & KUL.KOD & "' as a_cuser,"
            ' On insert the creation and modification columns get the same user, date and time;
            ' dates go through TTAR.TR2UK before storage.
            sorgu = sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_cdate,"
            sorgu = sorgu & " N'" & DateTime.Now.ToShortTimeString & "' as a_ctime,"
            sorgu = sorgu & " N'" & KUL.KOD & "' as a_muser,"
            sorgu = sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_mdate,"
            sorgu = sorgu & " N'" & DateTime.Now.ToShortTimeString & "' as a_mtime"
            ' If the insert fails, the form keeps its entries so the user can retry.
            If SQL_KOS(sorgu) = False Then
                Exit Sub
            End If
            ' When TextBox3 holds 1, the form is hidden with its values still in place instead of
            ' being cleared for the next entry.
            If (TextBox3.Text = 1) Then
                Me.Visible = False
                Exit Sub
            End If
            ' temizle leaves KKON alone, which still reads X_YENI_KAYIT here, so the form is ready
            ' for another new record.
            temizle()
            TextBox1.Focus() : Exit Sub

        ElseIf KKON.Text = X_ESKI_KAYIT Then
            sorgu = ""
            sorgu = "SELECT a_id, a_kod"
            sorgu = sorgu & " FROM " & TABLO
            ' Excluding the row's own a_id lets a record keep its code. Example: editing id 7 with
            ' code K1 conflicts only if some other id also has K1.
            sorgu = sorgu & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            TABLO_TR = SQL_TABLO(sorgu, "T", False, False, False)
            If TABLO_TR.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                Exit Sub
            End If

            sorgu = ""
            ' Only code, name and the modification audit columns change; creation columns keep
            ' their inserted values.
            sorgu = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
            sorgu = sorgu & "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"
            sorgu = sorgu & " a_muser = N'" & KUL.KOD & "',"
            sorgu = sorgu & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            sorgu = sorgu & " a_mtime = N'" & DateTime.Now.ToShortTimeString & "'"
            sorgu = sorgu & " WHERE a_id=" & K_ID.Text & ""

            SQL_KOS(sorgu)

            If (TextBox3.Text = 1) Then
                Me.Visible = False
                Exit Sub
            End If
            temizle()
            ' After an update the state must be reset explicitly, because KKON still read
            ' X_ESKI_KAYIT.
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            TextBox1.Focus() : Exit Sub

        Else
            ' When KKON is in neither state, nothing is written.
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Checks run in order: delete permission, a looked-up id, usage in both detail tables,
    ''' protected ids, then user confirmation.
    ''' </summary>
    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim sorgu As String = "", TBL5 As New DataTable

        If Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub

        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            TextBox1.Focus() : Exit Sub
        End If

        ' Usage is matched on the name in TextBox2, not the code, against a_durum in the
        ' KUL.tper-prefixed detail table.
        sorgu = "Select a_durum"
        sorgu = sorgu & " FROM " & KUL.tper & "stkgdet"
        sorgu = sorgu & " WHERE (a_durum = N'" & Replace(TextBox2.Text, "'", "''") & "')"
        TBL5 = SQL_TABLO(sorgu, "T", False, False, False)
        If TBL5.Rows.Count <> 0 Then
            SORU("Uyarı", "Kullanımda olan bir kaydı silemezsiniz.", "T")
            TextBox1.Focus() : Exit Sub
        End If

        sorgu = "Select a_durum"
        sorgu = sorgu & " FROM " & KUL.tper & "stkcdet"
        sorgu = sorgu & " WHERE (a_durum = N'" & Replace(TextBox2.Text, "'", "''") & "')"
        TBL5 = SQL_TABLO(sorgu, "T", False, False, False)
        If TBL5.Rows.Count <> 0 Then
            SORU("Uyarı", "Kullanımda olan bir kaydı silemezsiniz.", "T")
            TextBox1.Focus() : Exit Sub
        End If

        If K_ID.Text = "1" Or K_ID.Text = "2" Then
            SORU("Dikkat", "Bu kayıt Sistem Tarafından Açılmıştır Değiştiremezsiniz!!!", "T")
            TextBox1.Focus() : Exit Sub
        End If

        ' After a delete KKON usually reads X_ESKI_KAYIT, so B_YENI_Click clears the form without
        ' asking.
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then
            sorgu = ""
            sorgu = "Delete From " & TABLO
            sorgu = sorgu & " Where a_id = " & K_ID.Text & ""
            SQL_KOS(sorgu)
            B_YENI_Click(sender, e)

        End If
    End Sub
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' U_YONET.CIKART receives the same title here and in the FormClosing handler.
        B_CIK.Tag = "1"
        U_YONET.CIKART("Stok Hareket Durum Tanımları")
        Me.Dispose()
    End Sub
    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        ' A confirmation is asked only in the new-record state; an existing record is cleared
        ' straight away.
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        K_ID.Text = "" : TextBox1.Text = "" : TextBox2.Text = ""
        TextBox1.Focus()
    End Sub
    Private Sub HAREKETTUR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Stok Hareket Durum Tanımları")
    End Sub
    Private Sub HAREKETTUR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must run before any lookup or save, since the queries build on TABLO.
        TABLO = KUL.tfrm & "HAREKETTUR"
        ' Lets the form receive key events before its controls do.
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    Sub temizle()
        ' Resets only the three fields; callers set KKON themselves where needed.
        TextBox1.Text = "" : TextBox2.Text = "" : K_ID.Text = ""
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_KAYIT.Focus()
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F5 runs the lookup and F3 opens the search dialog, then returns focus to the code box.
        Select Case e.KeyCode
            Case Keys.F5 : B_BUL_Click(sender, e)
            Case Keys.F3 : B_ARA_Click(sender, e) : TextBox1.Focus()
            Case Else
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sorgu As String
        Dim TBL As New DataTable
        Dim RAPOR As FR_Goster
        sorgu = ""
        ' The firm name is added as a constant column on every row, with its quotes doubled, so
        ' the report can print it.
        sorgu = sorgu & "SELECT a_kod, a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma"
        ' Reads every row of the same table, addressed with the dbo schema and no filter.
        sorgu = sorgu & " FROM dbo." & KUL.tfrm & "HAREKETTUR"
        TBL = SQL_TABLO(sorgu, "VERI", True, True, True)

        RAPOR = New FR_Goster
        RAPOR.R_TUR = "DATA"
        RAPOR.R_DOSYA = "r_HAREKETTUR.frx"
        RAPOR.R_VERI = TBL
        RAPOR.R_SQL = ""
        ' The report opens as a non-modal child of genel.F_ANA, so this form stays usable.
        RAPOR.MdiParent = genel.F_ANA
        RAPOR.Show() : FARE(Me, 0) : TextBox2.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns an empty K_ID into 0, so the call still runs when no record is loaded.
        INFO_GORSER(KUL.tfrm & "HAREKETTUR", "K", 0, Val(K_ID.Text))
    End Sub
End Class
