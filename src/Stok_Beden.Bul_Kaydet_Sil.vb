' Search, pick, add, edit and delete handlers for the tbl_001_stokbeden records shown in XGrid1,
' with each action built as SQL text and run through B_SQL. B_BUL builds a filtered SELECT from
' the chosen field, operator and search text, and B_SIL re-runs it after a delete so the grid
' shows the change. The entry tab shares state through KKON: its Tag is "0" for a new record and
' the saved row's a_id otherwise, and B_KAYDET reads it to choose between insert and update.
' Yenile resets that state. Each TM_BEDn control keeps its last saved text in Metin.Tag; Yenile
' clears these and a successful update refreshes them. Most queries name tables with the tbl_001_
' prefix and swap it for KUL.tper or KUL.tfrm before running.
Imports eyaz.eyazdll4

Partial Public Class Stok_Beden
    Inherits System.Windows.Forms.Form

    Public Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL_Metin As String = ""
        Dim SQL_TABLO_1 As New DataTable

        Dim SQL_Alan As String = ""
        Dim SQL_ESIT As String = ""
        Dim SQL_ARA_SAG As String = ""

        ' SQL_Alan is the selected value of CB_Alanlar and goes into the WHERE clause as a column
        ' expression, so the list's values must be column expressions valid for this query.
        SQL_Alan = CType(CB_Alanlar.SelectedValue, String)

        ' Maps the criterion text to a SQL operator. Only the Like case sets SQL_ARA_SAG, which
        ' turns it into a starts-with match; the other operators compare against the search text
        ' exactly as typed.
        Select Case CB_Kriter.Text
            Case "Benzer"
                SQL_ESIT = "Like"
                SQL_ARA_SAG = "%"
            Case "Eşit"
                SQL_ESIT = "="
            Case "Eşit Değil"
                SQL_ESIT = "<>"
            Case "Büyük"
                SQL_ESIT = ">"
            Case "Küçük"
                SQL_ESIT = "<"
            Case "Büyük Eşit"
                SQL_ESIT = ">="
            Case "Küçük Eşit"
                SQL_ESIT = "<="
        End Select

        SQL_Metin = ""
        SQL_Metin = "SELECT "
        ' a_id and a_key keep their own names as aliases, and B_SIL reads "a_id" from the selected
        ' grid row; the other columns get short uppercase captions.
        SQL_Metin += " tbl_001_stokbeden.a_id As a_id"
        SQL_Metin += " ,tbl_001_stokbeden.a_key As a_key"
        SQL_Metin += " ,tbl_001_stokbeden.a_kod As KOD"
        SQL_Metin += " ,tbl_001_stokbeden.a_adi As ADI"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed1 As BED1"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed2 As BED2"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed3 As BED3"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed4 As BED4"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed5 As BED5"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed6 As BED6"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed7 As BED7"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed8 As BED8"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed9 As BED9"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed10 As BED10"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed11 As BED11"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed12 As BED12"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed13 As BED13"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed14 As BED14"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed15 As BED15"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed16 As BED16"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed17 As BED17"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed18 As BED18"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed19 As BED19"
        SQL_Metin += " ,tbl_001_stokbeden.a_bed20 As BED20"
        SQL_Metin += " ,tbl_001_stokbeden.a_cuser As CUSER"
        SQL_Metin += " ,tbl_001_stokbeden.a_cdate As CDATE"
        SQL_Metin += " ,tbl_001_stokbeden.a_muser As MUSER"
        SQL_Metin += " ,tbl_001_stokbeden.a_mdate As MDATE"
        SQL_Metin += " FROM tbl_001_stokbeden"
        SQL_Metin += " LEFT OUTER JOIN tbl_user AS TBL_EUSER ON tbl_001_stokbeden.a_cuser = TBL_EUSER.a_id "
        SQL_Metin += " LEFT OUTER JOIN tbl_user AS TBL_GUSER ON tbl_001_stokbeden.a_muser = TBL_GUSER.a_id "
        ' The search text is wrapped as an N'...' Unicode literal with single quotes doubled. For
        ' example, field a_kod, criterion Like and text O'B give WHERE (a_kod Like N'O''B%').
        SQL_Metin += " WHERE (" & SQL_Alan & " " & SQL_ESIT & " N'" & Tm_Arama.Metin.Text.Replace("'", "''") & SQL_ARA_SAG & "')"

        ' Order matters: the longer tbl_001_01_ prefix is replaced first, because replacing
        ' tbl_001_ first would turn its start into KUL.tfrm and leave 01_ behind.
        SQL_Metin = SQL_Metin.Replace("tbl_001_01_", KUL.tper)
        SQL_Metin = SQL_Metin.Replace("tbl_001_", KUL.tfrm)
        ' FARE is called with 1 before the query and with 0 after the grid is updated, bracketing
        ' the work.
        FARE(Me, 1)
        SQL_TABLO_1 = SQL_TABLO_2005(B_SQL, SQL_Metin, "T")
        XGrid1.DataSource = SQL_TABLO_1
        ' Focus goes to the grid when rows came back, so Enter or a double click can act on them,
        ' and back to the search box when nothing matched.
        If SQL_TABLO_1.Rows.Count > 0 Then
            XGrid1.GridView1.Focus()
        Else
            Tm_Arama.Metin.Focus()
        End If
        FARE(Me, 0)
    End Sub

    Public Sub B_SEC_Click(sender As Object, e As EventArgs) Handles B_SEC.Click
        ' Tag "1" marks a selection. Hiding instead of disposing keeps the form and its grid
        ' reachable by any code holding a reference, unlike B_CIKIS, which sets "0" and disposes.
        Me.Tag = "1"
        Me.Visible = False
    End Sub

    Public Sub B_EKLE_Click(sender As Object, e As EventArgs) Handles B_EKLE.Click
        ' TAB_IZIN is raised only around this programmatic switch to the second tab and is lowered
        ' right after it.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
        TAB_IZIN = False
        ' Passing "B_EKLE" skips the clear-screen confirmation that Yenile asks for only when
        ' called for B_YENI.
        Yenile("B_EKLE")
        TM_KOD.Focus()
    End Sub

    Public Sub B_DUZELT_Click(sender As Object, e As EventArgs) Handles B_DUZELT.Click
        Duzelt_Incele("D", 0)
    End Sub

    Public Sub B_INCELE_Click(sender As Object, e As EventArgs) Handles B_INCELE.Click
        Duzelt_Incele("I", 0)
    End Sub

    Public Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
    End Sub

    Public Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL_Metin As String = ""
        Dim SQL_TABLO_KONTROL As New DataTable
        Dim SIL_KAYIT_ID As Long = 0

        Try
            ' A missing selection and an unreadable a_id both end up as 0, which is treated as no
            ' record chosen.
            SIL_KAYIT_ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            SIL_KAYIT_ID = 0
        End Try

        If SIL_KAYIT_ID = 0 Then
            MKUTU("Silinmek istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If
        ' The row is read again by id, so a record removed since the last search is reported
        ' instead of deleted.
        SQL_TABLO_KONTROL = Kayit_Oku(SIL_KAYIT_ID)
        If SQL_TABLO_KONTROL.Rows.Count = 0 Then
            MKUTU("Silinmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If

        SQL_Metin = ""
        ' Deletion is blocked while any row in the stok table points to this record through
        ' a_bedenid. This query builds the table name from KUL.tfrm directly.
        SQL_Metin = "SELECT a_id, a_kod, a_adi,  a_bedenid, a_beden"
        SQL_Metin += " FROM " & KUL.tfrm & "stok"
        SQL_Metin += " WHERE(a_bedenid = " & SIL_KAYIT_ID & ")"
        SQL_TABLO_KONTROL = SQL_TABLO(SQL_Metin, "t")
        If SQL_TABLO_KONTROL.Rows.Count <> 0 Then
            MKUTU("Kullanılan bir kayıt silinemez.", "T", "Uyarı")
            Exit Sub
        End If

        ' The user is asked to confirm only after both checks pass; answering XL_Hayir leaves
        ' everything unchanged.
        If MKUTU("Kaydı Silmek İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        SQL_Metin = ""
        SQL_Metin = "DELETE "
        SQL_Metin += " FROM tbl_001_stokbeden"
        SQL_Metin += " WHERE (a_id = " & SIL_KAYIT_ID & ")"
        SQL_Metin = SQL_Metin.Replace("tbl_001_01_", KUL.tper)
        SQL_Metin = SQL_Metin.Replace("tbl_001_", KUL.tfrm)
        If SQL_KOS_2005(B_SQL, SQL_Metin, True) = True Then
            MKUTU("Kayıt Silindi.", "T", "Bilgi")
        Else
            MKUTU("Kayıt Silinemedi.", "T", "Hata")
        End If
        ' The grid is refreshed with the current search criteria whether or not the delete
        ' succeeded.
        B_BUL.PerformClick()
    End Sub

    Public Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Me.Tag = "0"
        Me.Dispose()
    End Sub

    Public Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' B_SEC.Enabled decides the mode: picking the row when selection is allowed, editing it
        ' otherwise.
        If B_SEC.Enabled = True Then
            B_SEC_Click(sender, e)
        Else
            B_DUZELT_Click(sender, e)
        End If
    End Sub

    Public Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        ' Enter is flagged as handled in both modes before its action runs, and Escape only moves
        ' focus back to the search box.
        If e.KeyCode = Keys.Enter Then
            If B_SEC.Enabled = True Then
                e.Handled = True
                B_SEC_Click(sender, e)
            Else
                e.Handled = True
                B_DUZELT.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            Tm_Arama.Focus()
        End If
    End Sub

    Public Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        Yenile("B_YENI")
    End Sub

    Private Sub Yenile(ByVal Yer As String)
        ' The confirmation is asked only when called for B_YENI and only while the screen already
        ' shows X_YENI_KAYIT. When called for B_EKLE, or while an existing record is open, the
        ' fields are cleared without asking.
        If Yer = "B_YENI" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If
        End If
        KKON.Text = X_YENI_KAYIT
        ' Tag "0" is what sends the next B_KAYDET into the insert branch.
        KKON.Tag = "0"
        KKON.ForeColor = Color.Green
        B_KAYDET.Visible = True

        TM_KOD.Metin.Text = ""
        TM_ADI.Metin.Text = ""
        TM_BED1.Metin.Text = ""
        TM_BED2.Metin.Text = ""
        TM_BED3.Metin.Text = ""
        TM_BED4.Metin.Text = ""
        TM_BED5.Metin.Text = ""
        TM_BED6.Metin.Text = ""
        TM_BED7.Metin.Text = ""
        TM_BED8.Metin.Text = ""
        TM_BED9.Metin.Text = ""
        TM_BED10.Metin.Text = ""
        TM_BED11.Metin.Text = ""
        TM_BED12.Metin.Text = ""
        TM_BED13.Metin.Text = ""
        TM_BED14.Metin.Text = ""
        TM_BED15.Metin.Text = ""
        TM_BED16.Metin.Text = ""
        TM_BED17.Metin.Text = ""
        TM_BED18.Metin.Text = ""
        TM_BED19.Metin.Text = ""
        TM_BED20.Metin.Text = ""

        ' Each Metin.Tag holds that BED value as last saved, so clearing them means a new record
        ' starts with no saved values.
        TM_BED1.Metin.Tag = ""
        TM_BED2.Metin.Tag = ""
        TM_BED3.Metin.Tag = ""
        TM_BED4.Metin.Tag = ""
        TM_BED5.Metin.Tag = ""
        TM_BED6.Metin.Tag = ""
        TM_BED7.Metin.Tag = ""
        TM_BED8.Metin.Tag = ""
        TM_BED9.Metin.Tag = ""
        TM_BED10.Metin.Tag = ""
        TM_BED11.Metin.Tag = ""
        TM_BED12.Metin.Tag = ""
        TM_BED13.Metin.Tag = ""
        TM_BED14.Metin.Tag = ""
        TM_BED15.Metin.Tag = ""
        TM_BED16.Metin.Tag = ""
        TM_BED17.Metin.Tag = ""
        TM_BED18.Metin.Tag = ""
        TM_BED19.Metin.Tag = ""
        TM_BED20.Metin.Tag = ""

        TM_KOD.Focus()
    End Sub

    Public Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        Dim SQL_Metin As String = ""
        Dim SQL_TABLO_1 As New DataTable
        Dim SQL_TABLO_KONTROL As New DataTable

        Dim B_SIFRE As String = ""
        Dim S_KONTROL As Integer = 0
        Dim KONTROL_BED As Boolean = False

        ' Only an exactly empty code is rejected here; unlike the BED checks below, no Trim is
        ' applied.
        If TM_KOD.Metin.Text = "" Then
            MKUTU("Kodu Boş Olamaz.", "T", "Uyarı")
            Exit Sub
        End If

        ' At least one of the twenty BED fields must contain non-blank text. A field holding only
        ' spaces does not count.
        If Trim(TM_BED1.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED2.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED3.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED4.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED5.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED6.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED7.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED8.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED9.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED10.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED11.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED12.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED13.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED14.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED15.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED16.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED17.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED18.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED19.Metin.Text) <> "" Then KONTROL_BED = True
        If Trim(TM_BED20.Metin.Text) <> "" Then KONTROL_BED = True

        If KONTROL_BED = False Then
            MKUTU("En Az Bir Beden Değeri Girmelisiniz.", "T", "Uyarı")
            TM_BED1.Focus()
            Exit Sub
        End If

        ' Val of KKON.Tag is 0 for a new record, as set by Yenile, and the row's a_id otherwise,
        ' which selects insert or update.
        If Val(KKON.Tag) = 0 Then
            '  Ekleme --------------------------------------
            SQL_Metin = "SELECT a_id, a_key"
            SQL_Metin += " FROM tbl_001_stokbeden"
            ' A code that already exists on any row is rejected before anything is inserted.
            SQL_Metin += " WHERE (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            SQL_Metin = SQL_Metin.Replace("tbl_001_01_", KUL.tper)
            SQL_Metin = SQL_Metin.Replace("tbl_001_", KUL.tfrm)
            SQL_TABLO_KONTROL = SQL_TABLO_2005(B_SQL, SQL_Metin, "T")
            If SQL_TABLO_KONTROL.Rows.Count <> 0 Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
                Exit Sub
            End If

            ' Each pass inserts a row holding only a fresh a_key from sifre_uret(10) and reads
            ' back its new a_id through SCOPE_IDENTITY as DEGER. An empty result is retried.
            ' S_KONTROL counts passes, so empty results on passes 1 to 10 retry silently, and an
            ' empty result on pass 11 shows the error and stops.
            Do
                S_KONTROL += 1
                B_SIFRE = sifre_uret(10)
                SQL_Metin = ""
                SQL_Metin = "INSERT INTO tbl_001_stokbeden "
                SQL_Metin += " ("
                SQL_Metin += " a_key "
                SQL_Metin += " )"
                SQL_Metin += " VALUES "
                SQL_Metin += " ("
                SQL_Metin += " N'" & B_SIFRE & "' "
                SQL_Metin += " )"
                SQL_Metin += " SELECT SCOPE_IDENTITY() AS DEGER "
                SQL_Metin = SQL_Metin.Replace("tbl_001_01_", KUL.tper)
                SQL_Metin = SQL_Metin.Replace("tbl_001_", KUL.tfrm)
                SQL_TABLO_1 = SQL_TABLO_2005(B_SQL, SQL_Metin, "T")
                If SQL_TABLO_1.Rows.Count = 0 Then
                    If S_KONTROL > 10 Then
                        MKUTU("Kayıt Ekleme Başarısız. (X10)", "T", "Hata")
                        Exit Sub
                    End If
                Else
                    ' Guncelle is given the new a_id so it can write the rest of the form's values
                    ' into the inserted row.
                    If Guncelle(NULN(SQL_TABLO_1, 0, "DEGER")) = True Then
                        ' Switching KKON to X_ESKI_KAYIT with the new a_id in Tag makes a second
                        ' save update this row instead of inserting another. With Chb_Sgir
                        ' checked, B_YENI then clears the form without asking, because KKON no
                        ' longer shows X_YENI_KAYIT.
                        KKON.Text = X_ESKI_KAYIT
                        KKON.ForeColor = Color.Red
                        KKON.Tag = NULN(SQL_TABLO_1, 0, "DEGER")
                        If Chb_Sgir.Checked Then
                            B_YENI.PerformClick()
                        Else
                            MKUTU("Kayıt Eklendi.", "T", "Bilgi")
                        End If
                    Else
                        ' The message shows only when Guncelle reports failure after the row was
                        ' inserted. The loop exits either way. The bare inserted row is removed first.
                        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stokbeden WHERE a_id = @ID", "@ID", NULN(SQL_TABLO_1, 0, "DEGER"))
                        MKUTU("Kayıt Ekleme Başarısız.", "T", "Hata")
                    End If
                    ' Reached after any pass that returned a row, success or not, so the loop ends
                    ' on the first insert that yields an id.
                    Exit Sub
                End If
            Loop
        Else
            '  DÜZELTME --------------------------------
            If KULLANIM_KONTROL(TM_BED1) = True Then
                ' Each of the twenty BED controls is passed to KULLANIM_KONTROL in order. The
                ' first one reported as used stops the update with its number in the message,
                ' before the code check and Guncelle run.
                MKUTU("Beden 1 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED2) = True Then
                MKUTU("Beden 2 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED3) = True Then
                MKUTU("Beden 3 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED4) = True Then
                MKUTU("Beden 4 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED5) = True Then
                MKUTU("Beden 5 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED6) = True Then
                MKUTU("Beden 6 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED7) = True Then
                MKUTU("Beden 7 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED8) = True Then
                MKUTU("Beden 8 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED9) = True Then
                MKUTU("Beden 9 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED10) = True Then
                MKUTU("Beden 10 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED11) = True Then
                MKUTU("Beden 11 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED12) = True Then
                MKUTU("Beden 12 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED13) = True Then
                MKUTU("Beden 13 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED14) = True Then
                MKUTU("Beden 14 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED15) = True Then
                MKUTU("Beden 15 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED16) = True Then
                MKUTU("Beden 16 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED17) = True Then
                MKUTU("Beden 17 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED18) = True Then
                MKUTU("Beden 18 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED19) = True Then
                MKUTU("Beden 19 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            If KULLANIM_KONTROL(TM_BED20) = True Then
                MKUTU("Beden 20 Kullanılmış Değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If

            SQL_Metin = "SELECT a_id, a_key"
            SQL_Metin += " FROM tbl_001_stokbeden"
            ' The duplicate-code check excludes the record's own a_id, so keeping the same code
            ' passes. For example, editing id 7 with code A1 fails only if another row has A1.
            SQL_Metin += " WHERE (a_id <> " & Val(KKON.Tag) & ") AND (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            SQL_Metin = SQL_Metin.Replace("tbl_001_01_", KUL.tper)
            SQL_Metin = SQL_Metin.Replace("tbl_001_", KUL.tfrm)
            SQL_TABLO_KONTROL = SQL_TABLO_2005(B_SQL, SQL_Metin, "T")
            If SQL_TABLO_KONTROL.Rows.Count <> 0 Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
                Exit Sub
            End If

            ' Guncelle updates the row whose a_id is held in KKON.Tag.
            If Guncelle(Val(KKON.Tag)) = True Then
                If Chb_Sgir.Checked Then
                    B_YENI.PerformClick()
                Else
                    ' Copying each Text into Metin.Tag records these values as the saved ones for
                    ' later edits. With Chb_Sgir checked, the form is cleared instead and Yenile
                    ' empties these Tags.
                    TM_BED1.Metin.Tag = TM_BED1.Metin.Text
                    TM_BED2.Metin.Tag = TM_BED2.Metin.Text
                    TM_BED3.Metin.Tag = TM_BED3.Metin.Text
                    TM_BED4.Metin.Tag = TM_BED4.Metin.Text
                    TM_BED5.Metin.Tag = TM_BED5.Metin.Text
                    TM_BED6.Metin.Tag = TM_BED6.Metin.Text
                    TM_BED7.Metin.Tag = TM_BED7.Metin.Text
                    TM_BED8.Metin.Tag = TM_BED8.Metin.Text
                    TM_BED9.Metin.Tag = TM_BED9.Metin.Text
                    TM_BED10.Metin.Tag = TM_BED10.Metin.Text
                    TM_BED11.Metin.Tag = TM_BED11.Metin.Text
                    TM_BED12.Metin.Tag = TM_BED12.Metin.Text
                    TM_BED13.Metin.Tag = TM_BED13.Metin.Text
                    TM_BED14.Metin.Tag = TM_BED14.Metin.Text
                    TM_BED15.Metin.Tag = TM_BED15.Metin.Text
                    TM_BED16.Metin.Tag = TM_BED16.Metin.Text
                    TM_BED17.Metin.Tag = TM_BED17.Metin.Text
                    TM_BED18.Metin.Tag = TM_BED18.Metin.Text
                    TM_BED19.Metin.Tag = TM_BED19.Metin.Text
                    TM_BED20.Metin.Tag = TM_BED20.Metin.Text
                    MKUTU("Kayıt Güncellendi.", "T", "Bilgi")
                End If
            Else
                MKUTU("Kayıt Güncelleme Başarısız.", "T", "Hata")
            End If
        End If
    End Sub
End Class
