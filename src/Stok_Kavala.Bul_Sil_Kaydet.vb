' Searches, picks, adds, edits and deletes stokkavala records, each holding a code, a name and
' twenty KAV values. B_BUL filters by the field and criterion chosen in the combos and fills
' XGrid1; B_SIL reruns that search after deleting. KKON carries the mode: its Tag is "0" for a new
' record or the a_id being edited, and B_KAYDET branches on it. SQL is written with the tbl_001_
' placeholder and swapped for the KUL.tper or KUL.tfrm prefix before it runs. Me.Tag becomes "1"
' when a row is picked and "0" on exit.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports eyaz.eyazdll4
Imports MySql.Data.MySqlClient
Partial Public Class Stok_Kavala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WHERE is field, operator and quoted text. CB_Alanlar's value is already a qualified
    ''' column, the tfrm prefix plus stokkavala.a_kod for instance, so it can sit in the SQL as it
    ''' is.
    ''' </summary>
    Public Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        Dim TBLGrup1 As String = ""
        Dim TBLCins As String = ""
        Dim TBLOarada As String = ""
        TBLGrup1 = CB_Alanlar.SelectedValue
        ' A criterion text not listed here leaves TBLCins empty.
        Select Case CB_Kriter.Text
            Case "Benzer"
                TBLCins = "Like"
                ' Only Benzer appends %, so Like matches values that start with the typed text: AB
                ' becomes N'AB%', which finds AB12 but not XAB.
                TBLOarada = "%"
            Case "Eşit"
                TBLCins = "="
            Case "Eşit Değil"
                TBLCins = "<>"
            Case "Büyük"
                TBLCins = ">"
            Case "Küçük"
                TBLCins = "<"
            Case "Büyük Eşit"
                TBLCins = ">="
            Case "Küçük Eşit"
                TBLCins = "<="
        End Select
        SQL = ""
        SQL = "SELECT "
        ' The aliases KOD, ADI, KAV1 to KAV20, CUSER, CDATE, MUSER and MDATE are the names the
        ' grid columns bind to, so they must stay in step with the column setup.
        SQL = SQL & " tbl_001_stokkavala.a_id As a_id"
        SQL = SQL & " ,tbl_001_stokkavala.a_key As a_key"
        SQL = SQL & " ,tbl_001_stokkavala.a_kod As KOD"
        SQL = SQL & " ,tbl_001_stokkavala.a_adi As ADI"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav1 As KAV1"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav2 As KAV2"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav3 As KAV3"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav4 As KAV4"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav5 As KAV5"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav6 As KAV6"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav7 As KAV7"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav8 As KAV8"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav9 As KAV9"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav10 As KAV10"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav11 As KAV11"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav12 As KAV12"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav13 As KAV13"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav14 As KAV14"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav15 As KAV15"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav16 As KAV16"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav17 As KAV17"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav18 As KAV18"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav19 As KAV19"
        SQL = SQL & " ,tbl_001_stokkavala.a_kav20 As KAV20"
        SQL = SQL & " ,tbl_001_stokkavala.a_cuser As CUSER"
        SQL = SQL & " ,tbl_001_stokkavala.a_cdate As CDATE"
        SQL = SQL & " ,tbl_001_stokkavala.a_muser As MUSER"
        SQL = SQL & " ,tbl_001_stokkavala.a_mdate As MDATE"
        SQL = SQL & " FROM tbl_001_stokkavala"
        SQL = SQL & " LEFT OUTER JOIN tbl_user AS euser ON tbl_001_stokkavala.a_cuser = euser.a_id "
        SQL = SQL & " LEFT OUTER JOIN tbl_user AS muser ON tbl_001_stokkavala.a_muser = muser.a_id "
        ' Single quotes in the typed text are doubled to keep the N'...' literal closed, so O'Neil
        ' becomes N'O''Neil'.
        SQL = SQL & " WHERE (" & TBLGrup1 & " " & TBLCins & " N'" & Tm_Arama.Metin.Text.Replace("'", "''") & TBLOarada & "')"
        ' tbl_001_01_ has to be replaced before tbl_001_. The shorter pattern is its prefix, and
        ' replacing it first would leave tbl_001_01_ unrecognisable.
        SQL = SQL.Replace("tbl_001_01_", KUL.tper)
        SQL = SQL.Replace("tbl_001_", KUL.tfrm)
        FARE(Me, 1)
        TBL = SQL_TABLO_2005(B_SQL, SQL, "T")
        XGrid1.DataSource = TBL
        ' With rows, focus goes to the grid. With none, it goes back to the search box for a new
        ' entry.
        If TBL.Rows.Count > 0 Then
            XGrid1.GridView1.Focus()
        Else
            Tm_Arama.Metin.Focus()
        End If
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' The form is hidden rather than disposed, so the form object and its grid with the chosen row
    ''' stay alive.
    ''' </summary>
    Public Sub B_SEC_Click(sender As Object, e As EventArgs) Handles B_SEC.Click
        Me.Tag = "1"
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' TAB_IZIN is True only around the switch to the second tab page. Yenile gets "B_EKLE", which
    ''' clears the form without asking.
    ''' </summary>
    Public Sub B_EKLE_Click(sender As Object, e As EventArgs) Handles B_EKLE.Click
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
        TAB_IZIN = False
        Yenile("B_EKLE")
        TM_KOD.Focus()
    End Sub

    Public Sub B_DUZELT_Click(sender As Object, e As EventArgs) Handles B_DUZELT.Click
        ' B_DUZELT and B_INCELE call the same Duzelt_Incele and differ only in the first argument.
        Duzelt_Incele("D", 0)
    End Sub

    Public Sub B_INCELE_Click(sender As Object, e As EventArgs) Handles B_INCELE.Click
        Duzelt_Incele("I", 0)
    End Sub

    Public Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
    End Sub

    ''' <summary>
    ''' Deletes the selected record only after three checks pass: a row is selected, Kayit_Oku finds
    ''' it, and no stok row points to it through a_kavalaid. The first failed check shows a warning
    ''' and stops before confirmation is asked.
    ''' </summary>
    Public Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        Dim NULN As Long = 0
        Try
            ' Any exception while reading the selected a_id, for example with no row selected,
            ' becomes 0 and is treated as nothing selected.
            NULN = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            NULN = 0
        End Try
        If NULN = 0 Then
            MKUTU("Silinmek istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If
        TBL = Kayit_Oku(NULN)
        If TBL.Rows.Count = 0 Then
            MKUTU("Silinmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_kavalaid, a_kavala"
        SQL = SQL & " FROM " & KUL.tfrm & "stok"
        ' One stok row with this a_kavalaid is enough to block the delete.
        SQL = SQL & " WHERE(a_kavalaid = " & NULN & ")"
        TBL = SQL_TABLO(SQL, "t")
        ' Rows.Count is used as a condition here, so any nonzero count counts as True.
        If TBL.Rows.Count Then
            MKUTU("Kullanılan bir kayıt silinemez.", "T", "Uyarı")
            Exit Sub
        End If

        If MKUTU("Kaydı Silmek İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        SQL = ""
        SQL = "DELETE "
        SQL = SQL & " FROM tbl_001_stokkavala"
        SQL = SQL & " WHERE (a_id = " & NULN & ")"
        SQL = SQL.Replace("tbl_001_01_", KUL.tper)
        SQL = SQL.Replace("tbl_001_", KUL.tfrm)
        ' The Boolean result of SQL_KOS_2005 chooses between the two messages.
        If SQL_KOS_2005(B_SQL, SQL) = True Then
            MKUTU("Kayıt Silindi.", "T", "Bilgi")
        Else
            MKUTU("Kayıt Silinemedi.", "T", "Hata")
        End If
        ' The search reruns after both outcomes, using the criteria still in the boxes, so the
        ' grid is refreshed.
        B_BUL.PerformClick()
    End Sub

    ''' <summary>
    ''' Unlike B_SEC, this disposes the form instead of hiding it.
    ''' </summary>
    Public Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Me.Tag = "0"
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' A double-click picks the row when B_SEC is enabled and otherwise opens it for editing. Enter
    ''' in the grid follows the same rule.
    ''' </summary>
    Public Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        If B_SEC.Enabled = True Then
            B_SEC_Click(sender, e)
        Else
            B_DUZELT_Click(sender, e)
        End If
    End Sub

    Public Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        ' Handled is set before either action on Enter. Escape sends focus back to the search box.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            If B_SEC.Enabled = True Then
                e.Handled = True
                B_SEC_Click(sender, e)
            Else
                e.Handled = True
                B_DUZELT.PerformClick()
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Escape Then
            Tm_Arama.Focus()
        End If
    End Sub

    Public Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        Yenile("B_YENI")
    End Sub

    ''' <summary>
    ''' Resets the form to new-record mode. It asks first only when called with "B_YENI" while
    ''' already in new-record mode. From B_EKLE, or from edit mode, it clears at once.
    ''' </summary>
    Private Sub Yenile(Yer As String)
        If Yer = "B_YENI" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If
        End If
        KKON.Text = X_YENI_KAYIT
        ' B_KAYDET reads Tag "0" as insert mode.
        KKON.Tag = "0"
        KKON.ForeColor = Color.Green
        B_KAYDET.Visible = True
        TM_KOD.Metin.Text = ""
        TM_ADI.Metin.Text = ""
        TM_KAV1.Metin.Text = ""
        TM_KAV2.Metin.Text = ""
        TM_KAV3.Metin.Text = ""
        TM_KAV4.Metin.Text = ""
        TM_KAV5.Metin.Text = ""
        TM_KAV6.Metin.Text = ""
        TM_KAV7.Metin.Text = ""
        TM_KAV8.Metin.Text = ""
        TM_KAV9.Metin.Text = ""
        TM_KAV10.Metin.Text = ""
        TM_KAV11.Metin.Text = ""
        TM_KAV12.Metin.Text = ""
        TM_KAV13.Metin.Text = ""
        TM_KAV14.Metin.Text = ""
        TM_KAV15.Metin.Text = ""
        TM_KAV16.Metin.Text = ""
        TM_KAV17.Metin.Text = ""
        TM_KAV18.Metin.Text = ""
        TM_KAV19.Metin.Text = ""
        TM_KAV20.Metin.Text = ""
        ' Each KAV box's Tag holds the text last saved for it, and B_KAYDET refills the Tags after
        ' an update. A new record starts with all of them empty.
        TM_KAV1.Metin.Tag = ""
        TM_KAV2.Metin.Tag = ""
        TM_KAV3.Metin.Tag = ""
        TM_KAV4.Metin.Tag = ""
        TM_KAV5.Metin.Tag = ""
        TM_KAV6.Metin.Tag = ""
        TM_KAV7.Metin.Tag = ""
        TM_KAV8.Metin.Tag = ""
        TM_KAV9.Metin.Tag = ""
        TM_KAV10.Metin.Tag = ""
        TM_KAV11.Metin.Tag = ""
        TM_KAV12.Metin.Tag = ""
        TM_KAV13.Metin.Tag = ""
        TM_KAV14.Metin.Tag = ""
        TM_KAV15.Metin.Tag = ""
        TM_KAV16.Metin.Tag = ""
        TM_KAV17.Metin.Tag = ""
        TM_KAV18.Metin.Tag = ""
        TM_KAV19.Metin.Tag = ""
        TM_KAV20.Metin.Tag = ""
        TM_KOD.Focus()
    End Sub

    ''' <summary>
    ''' Validates the input, then updates the record whose a_id is in KKON.Tag, or inserts a new one
    ''' when the Tag is 0. The code must be non-empty, at least one KAV box must be non-blank after
    ''' trimming, and in both modes the code must not belong to another record.
    ''' </summary>
    Public Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        Dim TBL2 As New DataTable
        Dim NNN As String = ""
        Dim DNG As Integer = 0
        Dim KVL As Boolean = False

        ' Only an exactly empty code is rejected; unlike the KAV check, this one does not trim.
        If TM_KOD.Metin.Text = "" Then
            MKUTU("Kodu Boş Olamaz.", "T", "Uyarı")
            Exit Sub
        End If
        ' KVL becomes True as soon as any one of the twenty boxes has non-space text.
        If Trim(TM_KAV1.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV2.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV3.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV4.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV5.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV6.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV7.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV8.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV9.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV10.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV11.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV12.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV13.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV14.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV15.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV16.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV17.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV18.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV19.Metin.Text) <> "" Then KVL = True
        If Trim(TM_KAV20.Metin.Text) <> "" Then KVL = True
        If KVL = False Then
            MKUTU("En Az Bir Kavala Değeri Girmelisiniz.", "T", "Uyarı")
            TM_KAV1.Focus()
            Exit Sub
        End If
        'KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL
        '   KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL
        'KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL
        '   KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL
        'KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL
        '   KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL KONTROL
        If Val(KKON.Tag) = 0 Then
            ' Insert mode: an existing row with the same code stops the save before anything is
            ' written.
            SQL = "SELECT a_id, a_key"
            SQL = SQL & " FROM tbl_001_stokkavala"
            SQL = SQL & " WHERE (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            SQL = SQL.Replace("tbl_001_01_", KUL.tper)
            SQL = SQL.Replace("tbl_001_", KUL.tfrm)
            TBL2 = SQL_TABLO_2005(B_SQL, SQL, "T")
            If TBL2.Rows.Count Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
                Exit Sub
            End If

        Else
            ' Edit mode: the KAV boxes are checked from 1 to 20. The first one KULLANIM_KONTROL
            ' reports stops the save, and its number appears in the message.
            If KULLANIM_KONTROL(TM_KAV1) = True Then
                MKUTU("Kavala 1 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV2) = True Then
                MKUTU("Kavala 2 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV3) = True Then
                MKUTU("Kavala 3 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV4) = True Then
                MKUTU("Kavala 4 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV5) = True Then
                MKUTU("Kavala 5 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV6) = True Then
                MKUTU("Kavala 6 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV7) = True Then
                MKUTU("Kavala 7 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV8) = True Then
                MKUTU("Kavala 8 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV9) = True Then
                MKUTU("Kavala 9 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV10) = True Then
                MKUTU("Kavala 10 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV11) = True Then
                MKUTU("Kavala 11 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV12) = True Then
                MKUTU("Kavala 12 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV13) = True Then
                MKUTU("Kavala 13 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV14) = True Then
                MKUTU("Kavala 14 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV15) = True Then
                MKUTU("Kavala 15 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV16) = True Then
                MKUTU("Kavala 16 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV17) = True Then
                MKUTU("Kavala 17 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV18) = True Then
                MKUTU("Kavala 18 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV19) = True Then
                MKUTU("Kavala 19 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            If KULLANIM_KONTROL(TM_KAV20) = True Then
                MKUTU("Kavala 20 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If
            ' This is the same uniqueness check as for inserts, but the record's own a_id is
            ' excluded. Editing a_id 7 and keeping code A1 passes unless another a_id already
            ' holds A1.
            SQL = "SELECT a_id, a_key"
            SQL = SQL & " FROM tbl_001_stokkavala"
            SQL = SQL & " WHERE (a_id <> " & Val(KKON.Tag) & ") AND (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            SQL = SQL.Replace("tbl_001_01_", KUL.tper)
            SQL = SQL.Replace("tbl_001_", KUL.tfrm)
            TBL2 = SQL_TABLO_2005(B_SQL, SQL, "T")
            If TBL2.Rows.Count Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
                Exit Sub
            End If
            ' The Boolean from Guncelle chooses the message. With Chb_Sgir checked, the form goes
            ' straight to a blank new record and shows no success message.
            If Guncelle(Val(KKON.Tag)) = True Then
                If Chb_Sgir.Checked = True Then
                    B_YENI.PerformClick()
                    Exit Sub
                End If
                ' The Tags take the saved texts only after a successful update, so each one again
                ' matches what was stored.
                TM_KAV1.Metin.Tag = TM_KAV1.Metin.Text
                TM_KAV2.Metin.Tag = TM_KAV2.Metin.Text
                TM_KAV3.Metin.Tag = TM_KAV3.Metin.Text
                TM_KAV4.Metin.Tag = TM_KAV4.Metin.Text
                TM_KAV5.Metin.Tag = TM_KAV5.Metin.Text
                TM_KAV6.Metin.Tag = TM_KAV6.Metin.Text
                TM_KAV7.Metin.Tag = TM_KAV7.Metin.Text
                TM_KAV8.Metin.Tag = TM_KAV8.Metin.Text
                TM_KAV9.Metin.Tag = TM_KAV9.Metin.Text
                TM_KAV10.Metin.Tag = TM_KAV10.Metin.Text
                TM_KAV11.Metin.Tag = TM_KAV11.Metin.Text
                TM_KAV12.Metin.Tag = TM_KAV12.Metin.Text
                TM_KAV13.Metin.Tag = TM_KAV13.Metin.Text
                TM_KAV14.Metin.Tag = TM_KAV14.Metin.Text
                TM_KAV15.Metin.Tag = TM_KAV15.Metin.Text
                TM_KAV16.Metin.Tag = TM_KAV16.Metin.Text
                TM_KAV17.Metin.Tag = TM_KAV17.Metin.Text
                TM_KAV18.Metin.Tag = TM_KAV18.Metin.Text
                TM_KAV19.Metin.Tag = TM_KAV19.Metin.Text
                TM_KAV20.Metin.Tag = TM_KAV20.Metin.Text
                MKUTU("Kayıt Güncellendi.", "T", "Bilgi")
            Else
                MKUTU("Kayıt Güncelleme Başarısız.", "T", "Hata")
            End If
            ' Edit mode ends here whatever the outcome, so the insert code below runs only when
            ' the Tag was 0.
            Exit Sub
        End If

        'EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME
        '   EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME
        'EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME
        '   EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME
        'EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME
        '   EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME EKLEME
        DNG = 0
' Insert pass: a row holding only a fresh 10-character a_key is inserted. SCOPE_IDENTITY in the
' same batch returns its new a_id as DEGER, and Guncelle then fills in the rest.
D100:
        DNG = DNG + 1
        NNN = sifre_uret(10)
        SQL = ""
        SQL = "INSERT INTO tbl_001_stokkavala "
        SQL = SQL & " ("
        SQL = SQL & " a_key "
        SQL = SQL & " )"
        SQL = SQL & " VALUES "
        SQL = SQL & " ("
        SQL = SQL & " N'" & NNN & "' "
        SQL = SQL & " )"
        SQL = SQL & " SELECT SCOPE_IDENTITY() AS DEGER "
        SQL = SQL.Replace("tbl_001_01_", KUL.tper)
        SQL = SQL.Replace("tbl_001_", KUL.tfrm)
        TBL = SQL_TABLO_2005(B_SQL, SQL, "T")
        ' An empty result counts as a failed insert and triggers a retry with a new key. DNG is
        ' incremented before the DNG <= 10 test, so passes 1 to 10 retry, and the X10 message
        ' appears after the 11th failed attempt.
        If TBL.Rows.Count <> 0 Then
            ' After Guncelle succeeds, the form switches to edit mode on the new a_id, so a second
            ' save updates this row instead of inserting another.
            If Guncelle(NULN(TBL, 0, "DEGER")) = True Then
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                KKON.Tag = NULN(TBL, 0, "DEGER")
                If Chb_Sgir.Checked = True Then
                    B_YENI.PerformClick()
                    Exit Sub
                End If
                MKUTU("Kayıt Eklendi.", "T", "Bilgi")
            Else
                ' If Guncelle fails, the key-only row is deleted by its new a_id, so no
                ' half-filled record is left behind.
                SQL = "DELETE FROM tbl_001_stokkavala WHERE (a_id = " & NULN(TBL, 0, "DEGER") & ")"
                SQL = SQL.Replace("tbl_001_01_", KUL.tper)
                SQL = SQL.Replace("tbl_001_", KUL.tfrm)
                SQL_KOS_2005(B_SQL, SQL)
                MKUTU("Kayıt Ekleme Başarısız.", "T", "Hata")
            End If
        Else
            If DNG <= 10 Then
                GoTo D100
            Else
                MKUTU("Kayıt Ekleme Başarısız. (X10)", "T", "Hata")
            End If
        End If
    End Sub

End Class
