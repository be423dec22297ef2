' Saves and reloads a production plan master record and its dated detail rows on this form. Enter
' on the list grid either selects a row or starts editing. Yenile resets the editor to a new
' record, and B_KAYDET_Click validates the form, checks that the code is unique, then inserts and
' fills a new master row or updates an existing one and saves its details through Detay_Kaydet.
' KKON.Tag is the shared state: "0" means a new record, and any other value is the master id that
' every update, detail insert and total recalculation uses. Table names are written with the
' tbl_001_01_ and tbl_001_ prefixes and swapped for KUL.tper and KUL.tfrm before each statement
' runs; the longer prefix is replaced first so the shorter replacement does not consume it.
Imports eyaz

Partial Public Class URETIM_PLANLAMA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter is marked handled so the grid does not process it too. It goes to the select action
    ''' while B_SEC is enabled, and to the edit button otherwise. Escape sends focus back to the
    ''' date box.
    ''' </summary>
    Sub XGrid1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            If B_SEC.Enabled Then
                e.Handled = True
                B_SEC_Click(sender, e)
            Else
                e.Handled = True
                B_DUZELT.PerformClick()
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            TbTarih1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Confirmation is asked only when Yer is "B_YENI" and KKON.Text equals X_YENI_KAYIT; any other
    ''' caller resets without asking. KKON.Tag goes back to "0", so the next save takes the insert
    ''' path.
    ''' </summary>
    Private Sub Yenile(ByVal Yer As String)
        If Yer = "B_YENI" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then
                    Exit Sub
                End If
            End If
        End If
        KKON.Text = "YENİ KAYIT"
        KKON.Tag = "0"
        KKON.ForeColor = System.Drawing.Color.Green
        B_KAYDET.Visible = True
        TM_KOD.Metin.Text = ""
        TM_ADI.Metin.Text = ""
        TB_TAR.TextBox1.Text = TTAR.TARIH
        TB_CID.Metin.Text = ""
        TB_CID.Metin.Tag = ""
        LB_CID.Text = ""
        TB_UAID.Metin.Text = ""
        TB_UAID.Metin.Tag = ""
        LB_UAID.Text = ""
        TN_MIKTAR.TextBox1.Text = ""
        ' The depot selectors and recipe picker are locked after a record is first saved, so a new
        ' record has to unlock them.
        G_depo.Enabled = True
        C_depo.Enabled = True
        TB_UAID.Enabled = True
        BT_UAID.Enabled = True
        Label6.Text = "0"
        Label7.Text = "0"
        ' The detail grid is loaded with -1 instead of a real id and made read-only, so no detail
        ' rows can be entered until the master row exists.
        DETAY_YUKLE(-1)
        XGrid2.GridView1.OptionsBehavior.ReadOnly = True
        TM_KOD.Focus()
    End Sub
    Public Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        Yenile("B_YENI")
    End Sub
    Public Sub B_KAYDET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYDET.Click
        Dim SQLIFADE As String = ""
        Dim TBL_KONTR As New DataTable
        Dim TBL_KONTR2 As New DataTable
        Dim SIFRE As String = ""
        Dim SIFRE_KONTROL_SAYAC As Integer = 0
        ' The checks run in order (code, recipe id held in the Tag, date), and the first one that
        ' fails shows its message and stops the save.
        If TM_KOD.Metin.Text = "" Then MKUTU("Plan Kodu Boş Olamaz.", "T", "Uyarı") : Exit Sub
        If Val(TB_UAID.Metin.Tag) = 0 Then MKUTU("Üretim Reçetesi Boş Olamaz.", "T", "Uyarı") : Exit Sub
        ' Both forms the masked date box shows when empty are rejected.
        If TB_TAR.TextBox1.Text = "__.__.____" Or TB_TAR.TextBox1.Text = "  .  .    " Then MKUTU("Geçerli Bir Tarih Giriniz", "T", "Uyarı") : TB_TAR.Focus() : Exit Sub
        If Val(KKON.Tag) = 0 Then 'YENI KAYIT
            SQLIFADE = "SELECT a_id, a_key"
            SQLIFADE += " FROM tbl_001_urtplmas"
            SQLIFADE += " WHERE (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            ' The tbl_001_01_ replacement must run before the tbl_001_ one, or the period prefix
            ' would be lost inside the company prefix.
            SQLIFADE = SQLIFADE.Replace("tbl_001_01_", KUL.tper) : SQLIFADE = SQLIFADE.Replace("tbl_001_", KUL.tfrm)
            TBL_KONTR2 = SQL_TABLO_2005(B_SQL, SQLIFADE, "T", False, False, False, False)
            If TBL_KONTR2.Rows.Count <> 0 Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
            Else
                ' A new row is first inserted with only a random 10-character a_key, and
                ' SCOPE_IDENTITY in the same batch returns its id. If no id comes back, the loop
                ' retries with a fresh key. The counter is checked after each failed attempt and
                ' reaches 11 before exceeding 10, so up to 11 inserts are tried before giving up.
                Do
                    SIFRE_KONTROL_SAYAC += 1
                    SIFRE = sifre_uret(10)
                    SQLIFADE = ""
                    SQLIFADE = "INSERT INTO tbl_001_urtplmas "
                    SQLIFADE += " ("
                    SQLIFADE += " a_key "
                    SQLIFADE += " )"
                    SQLIFADE += " VALUES "
                    SQLIFADE += " ("
                    SQLIFADE += " N'" & SIFRE & "' "
                    SQLIFADE += " )"
                    SQLIFADE += " SELECT SCOPE_IDENTITY() AS DEGER "
                    SQLIFADE = SQLIFADE.Replace("tbl_001_01_", KUL.tper) : SQLIFADE = SQLIFADE.Replace("tbl_001_", KUL.tfrm)
                    TBL_KONTR = SQL_TABLO_2005(B_SQL, SQLIFADE, "T", False, False, False, False)
                    If TBL_KONTR.Rows.Count <> 0 Then
                        ' Guncelle with "YENI" fills every field of the placeholder row, including
                        ' creation user and time, a_gerceklesen as 0 and a_kalan equal to the
                        ' planned amount.
                        If Guncelle(NULN(TBL_KONTR, 0, "DEGER"), "YENI") = True Then
                            KKON.Text = "ESKİ KAYIT"
                            KKON.ForeColor = System.Drawing.Color.Red
                            ' From here on KKON.Tag holds the new id, so later saves take the
                            ' update branch.
                            KKON.Tag = NULN(TBL_KONTR, 0, "DEGER")
                            G_depo.Enabled = False
                            C_depo.Enabled = False
                            TB_UAID.Enabled = False
                            BT_UAID.Enabled = False
                            ' Details are not written on this path. The grid becomes editable, and
                            ' rows entered now are written by the next save through Detay_Kaydet.
                            DETAY_YUKLE(Val(KKON.Tag))
                            XGrid2.GridView1.OptionsBehavior.ReadOnly = False
                            MKUTU("Kayıt Eklendi.", "T", "Bilgi")
                        Else
                            MKUTU("Kayıt Ekleme Başarısız.", "T", "Hata")
                        End If
                        Exit Do
                    Else
                        If SIFRE_KONTROL_SAYAC > 10 Then
                            MKUTU("Kayıt Ekleme Başarısız. (X10)", "T", "Hata") : Exit Sub
                        End If
                    End If
                Loop
            End If
        Else 'ESKİ KAYIT
            ' The uniqueness check leaves out the record's own id, so saving without changing the
            ' code passes.
            SQLIFADE = "SELECT a_id, a_key"
            SQLIFADE += " FROM tbl_001_urtplmas"
            SQLIFADE += " WHERE (a_id <> " & Val(KKON.Tag) & ")"
            SQLIFADE += " AND (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            SQLIFADE = SQLIFADE.Replace("tbl_001_01_", KUL.tper) : SQLIFADE = SQLIFADE.Replace("tbl_001_", KUL.tfrm)
            TBL_KONTR2 = SQL_TABLO_2005(B_SQL, SQLIFADE, "T", False, False, False, False)
            If TBL_KONTR2.Rows.Count <> 0 Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
            Else
                ' The master is updated first. Detay_Kaydet then rewrites a_miktar, a_gerceklesen
                ' and a_kalan from the detail totals, and the grid is reloaded so new rows get
                ' their database ids.
                If Guncelle(Val(KKON.Tag), "ESKI") Then
                    Detay_Kaydet()
                    DETAY_YUKLE(Val(KKON.Tag))
                    MKUTU("Kayıt Güncellendi.", "T", "Bilgi")
                Else
                    MKUTU("Kayıt Güncelleme Başarısız.", "T", "Hata")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks every row of the detail grid. Rows with a_id 0 are inserted, and rows with a nonzero
    ''' a_id are rewritten only when a_rev is nonzero. Afterwards the master totals are recomputed
    ''' from the database.
    ''' </summary>
    Sub Detay_Kaydet()
        Dim SQLIFADE As String = ""
        Dim TABLO As New DataTable
        Dim i As Long = 0
        Dim SIFRE As String = ""
        Dim EMIRiD As Long = 0
        For i = 0 To XGrid2.RowCount - 1
            If XGrid2.X_NULN(i, "a_id") = 0 Then
                ' New rows without a date are skipped through the SONA label.
                If XGrid2.X_NULA(i, "TAR") = "" Then GoTo SONA
                SQLIFADE = ""
                SQLIFADE = "INSERT INTO tbl_001_urtpldet "
                SQLIFADE += " ("
                ' a_planlanan, a_fark and a_emir_id start as 0. The production order can only be
                ' created after the insert, because Uretim_Emri_Ekle receives the new detail id.
                SQLIFADE += " a_key, a_masid, a_tarih, a_aciklama, a_planlanan, a_gerceklesen, a_fark, a_cuser, a_cdate, a_muser, a_mdate, a_emir_id "
                SQLIFADE += " )"
                SQLIFADE += " VALUES "
                SQLIFADE += " ("
                SQLIFADE += " N'" & "" & "', "
                SQLIFADE += "   " & Val(KKON.Tag) & " , "
                SQLIFADE += " N'" & TTAR.TR2UK(XGrid2.X_NULA(i, "TAR")).Replace("'", "''") & "', "
                SQLIFADE += " N'" & XGrid2.X_NULA(i, "ACIKLAMA").Replace("'", "''") & "', "
                SQLIFADE += "   " & 0 & " , "
                SQLIFADE += "   " & XGrid2.X_NULD(i, "GERCEK") & " , "
                SQLIFADE += "   " & 0 & " , "
                SQLIFADE += "   " & Val(KUL.KOD) & " , "
                SQLIFADE += " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString & "', "
                SQLIFADE += "   " & Val(KUL.KOD) & " , "
                SQLIFADE += " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & Now.ToShortTimeString & "', "
                SQLIFADE += "   " & 0 & "  "
                SQLIFADE += " )"
                SQLIFADE += " SELECT SCOPE_IDENTITY() AS DEGER "
                SQLIFADE = SQLIFADE.Replace("tbl_001_01_", KUL.tper) : SQLIFADE = SQLIFADE.Replace("tbl_001_", KUL.tfrm)
                TABLO = SQL_TABLO_2005(B_SQL, SQLIFADE, "T", False, False, False, False)
                If TABLO.Rows.Count <> 0 Then
                    ' The order is built from the recipe, both depots and the row's date,
                    ' description and realised quantity. The id it returns is then written back
                    ' onto the detail row.
                    EMIRiD = Uretim_Emri_Ekle(Val(TB_UAID.Metin.Tag), Val(G_depo.SelectedValue), Val(C_depo.SelectedValue), XGrid2.X_NULA(i, "TAR"), XGrid2.X_NULA(i, "ACIKLAMA"), XGrid2.X_NULD(i, "GERCEK"), NULN(TABLO, 0, "DEGER"))
                    SQLIFADE = ""
                    SQLIFADE = "UPDATE tbl_001_urtpldet"
                    SQLIFADE += " SET "
                    SQLIFADE += " a_emir_id     =  " & EMIRiD & " "
                    SQLIFADE += " WHERE a_id = " & NULN(TABLO, 0, "DEGER") & " "
                    SQLIFADE = SQLIFADE.Replace("tbl_001_01_", KUL.tper) : SQLIFADE = SQLIFADE.Replace("tbl_001_", KUL.tfrm)
                    SQL_KOS_2005(B_SQL, SQLIFADE, False)
                End If
            Else
                ' A changed row drops its old production order (EMIRID) and creates a new one with
                ' the current values, so the order always matches the row.
                If XGrid2.X_NULN(i, "a_rev") <> 0 Then
                    Uretim_Emri_Sil(XGrid2.X_NULN(i, "EMIRID"))
                    EMIRiD = Uretim_Emri_Ekle(Val(TB_UAID.Metin.Tag), Val(G_depo.SelectedValue), Val(C_depo.SelectedValue), XGrid2.X_NULA(i, "TAR"), XGrid2.X_NULA(i, "ACIKLAMA"), XGrid2.X_NULD(i, "GERCEK"), XGrid2.X_NULN(i, "a_id"))
                    SQLIFADE = ""
                    SQLIFADE = "UPDATE tbl_001_urtpldet"
                    SQLIFADE += " SET "
                    ' An empty date on a changed row falls back to the current date from
                    ' TTAR.TARIH.
                    If XGrid2.X_NULA(i, "TAR") <> "" Then
                        SQLIFADE += " a_tarih       = '" & TTAR.TR2UK(XGrid2.X_NULA(i, "TAR")).Replace("'", "''") & "', "
                    Else
                        SQLIFADE += " a_tarih       = '" & TTAR.TR2UK(TTAR.TARIH) & "', "
                    End If
                    SQLIFADE += " a_emir_id     =  " & EMIRiD & ", "
                    SQLIFADE += " a_gerceklesen =  " & XGrid2.X_NULD(i, "GERCEK") & ", "
                    SQLIFADE += " a_aciklama    = '" & XGrid2.X_NULA(i, "ACIKLAMA").Replace("'", "''") & "' "
                    SQLIFADE += " WHERE a_id = " & XGrid2.X_NULN(i, "a_id") & " "
                    SQLIFADE = SQLIFADE.Replace("tbl_001_01_", KUL.tper) : SQLIFADE = SQLIFADE.Replace("tbl_001_", KUL.tfrm)
                    SQL_KOS_2005(B_SQL, SQLIFADE, False)
                End If
            End If
SONA:
        Next i
        ' Sums a_gerceklesen over all detail rows of this master, filtered through HAVING on the
        ' grouped a_masid, so rows already in the database count as well as rows just written.
        SQLIFADE = "SELECT     a_masid, SUM(a_gerceklesen) AS toplam"
        SQLIFADE += " FROM " & KUL.tfrm & "urtpldet"
        SQLIFADE += " GROUP BY a_masid"
        SQLIFADE += " HAVING(a_masid = " & Val(KKON.Tag) & ")"
        TABLO = SQL_TABLO_2005(B_SQL, SQLIFADE, "T", False, False, False, False)
        SQLIFADE = ""
        SQLIFADE = "UPDATE " & KUL.tfrm & "urtplmas"
        SQLIFADE += " SET "
        ' a_kalan is the planned amount minus that sum. For example, a plan of 100 with details of
        ' 30 and 45 gives a_gerceklesen 75 and a_kalan 25.
        SQLIFADE += "  a_miktar                    = " & TN_MIKTAR.D_Deger() & "  "
        SQLIFADE += " ,a_gerceklesen               = " & NULD(TABLO, 0, "toplam") & "  "
        SQLIFADE += " ,a_kalan                     = " & TN_MIKTAR.D_Deger() - NULD(TABLO, 0, "toplam") & "  "
        SQLIFADE += " WHERE (a_id = " & Val(KKON.Tag) & ")"
        SQL_KOS_2005(B_SQL, SQLIFADE, False)
        ' The labels show the same realised and remaining values that were just written to the
        ' master row.
        Label6.Text = NULD(TABLO, 0, "toplam")
        Label7.Text = TN_MIKTAR.D_Deger() - NULD(TABLO, 0, "toplam")
    End Sub
    ''' <summary>
    ''' With Tag "BF" the form is disposed. Otherwise it returns to the first tab, re-runs the
    ''' search with B_BUL and restores the previously selected list row. If reading the selection
    ''' fails it falls back to row 0, and a failed restore leaves the selection as it is.
    ''' </summary>
    Public Sub B_KAPAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAPAT.Click
        If Me.Tag = "BF" Then
            Me.Tag = "0"
            Me.Dispose()
        Else
            ' TAB_IZIN is true only while this tab change is made in code.
            TAB_IZIN = True
            TabControl1.SelectedTab = TabControl1.TabPages(0)
            TAB_IZIN = False
            Dim Result_Rows As Integer = 0
            Try
                Result_Rows = XGrid1.X_Secili_Satir
            Catch ex As Exception
                Result_Rows = 0
            End Try
            B_BUL.PerformClick()
            Try
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = Result_Rows
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(Result_Rows)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Returns the master row for ID, with its fields aliased (KOD, ADI, TAR and so on) plus the
    ''' cari code and name and the recipe code and description. The left joins keep the row when the
    ''' cari or recipe is missing. The tbl_user joins add no selected columns.
    ''' </summary>
    Function Kayit_Oku(ByVal ID As Long) As DataTable
        Dim SQLIFADE As String = ""
        Dim YENITABLO As New DataTable
        SQLIFADE = ""
        SQLIFADE = "SELECT "
        SQLIFADE += " tbl_001_urtplmas.a_id As a_id"
        SQLIFADE += " ,tbl_001_urtplmas.a_key As a_key"
        SQLIFADE += " ,tbl_001_urtplmas.a_kod As KOD"
        SQLIFADE += " ,tbl_001_urtplmas.a_adi As ADI"
        SQLIFADE += " ,tbl_001_urtplmas.a_tarih As TAR"
        SQLIFADE += " ,tbl_001_urtplmas.a_cid As CID"
        SQLIFADE += " ,CARI.a_kod As CARKOD"
        SQLIFADE += " ,CARI.a_adi As CARADI"
        SQLIFADE += " ,tbl_001_urtplmas.a_uaid As UAID"
        SQLIFADE += " ,AGAC.a_kod As AGKOD"
        SQLIFADE += " ,AGAC.a_ack As AGADI"
        SQLIFADE += " ,tbl_001_urtplmas.a_miktar As MIKTAR"
        SQLIFADE += " ,tbl_001_urtplmas.a_gerceklesen As GERCEK"
        SQLIFADE += " ,tbl_001_urtplmas.a_kalan As KALAN"
        SQLIFADE += " ,tbl_001_urtplmas.a_cuser As CUSER"
        SQLIFADE += " ,tbl_001_urtplmas.a_cdate As CDATE"
        SQLIFADE += " ,tbl_001_urtplmas.a_muser As MUSER"
        SQLIFADE += " ,tbl_001_urtplmas.a_mdate As MDATE"
        SQLIFADE += " ,tbl_001_urtplmas.a_ugdepoid "
        SQLIFADE += " ,tbl_001_urtplmas.a_ucdepoid "
        SQLIFADE += " ,tbl_001_urtplmas.a_kesin "
        SQLIFADE += " FROM tbl_001_urtplmas"
        SQLIFADE += " LEFT OUTER JOIN tbl_001_cari AS CARI ON tbl_001_urtplmas.a_cid = CARI.a_id "
        ' This table uses the tbl_001_01_ prefix, so it is renamed with KUL.tper, while the others
        ' get KUL.tfrm. tbl_user has no prefix and stays unchanged.
        SQLIFADE += " LEFT OUTER JOIN tbl_001_01_uagacmas AS AGAC ON tbl_001_urtplmas.a_uaid = AGAC.a_id "
        SQLIFADE += " LEFT OUTER JOIN tbl_user AS TBL_EUSER ON tbl_001_urtplmas.a_cuser = TBL_EUSER.a_id "
        SQLIFADE += " LEFT OUTER JOIN tbl_user AS TBL_GUSER ON tbl_001_urtplmas.a_muser = TBL_GUSER.a_id "
        SQLIFADE += " WHERE (tbl_001_urtplmas.a_id = " & ID & ")"
        SQLIFADE = SQLIFADE.Replace("tbl_001_01_", KUL.tper) : SQLIFADE = SQLIFADE.Replace("tbl_001_", KUL.tfrm)
        ' The query is bracketed by FARE(Me, 1) before and FARE(Me, 0) after.
        FARE(Me, 1)
        YENITABLO = SQL_TABLO_2005(B_SQL, SQLIFADE, "T", False, False, False, False)
        FARE(Me, 0)
        Return YENITABLO
    End Function
    ''' <summary>
    ''' Writes every form field onto row Id and returns the result of SQL_KOS_2005. a_key is
    ''' overwritten with an empty string, so the random key only serves to create the row, and
    ''' a_kesin is reset to 0 on every save.
    ''' </summary>
    Public Function Guncelle(ByVal Id As Long, ByVal YENI_ESKI As String) As Boolean
        Dim SQLS As String = ""
        SQLS = ""
        SQLS = "UPDATE tbl_001_urtplmas"
        SQLS += " SET "
        SQLS += "  a_key   = N'" & "" & "' "
        SQLS += " ,a_kod                      = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "'  "
        SQLS += " ,a_adi                      = N'" & TM_ADI.Metin.Text.Replace("'", "''") & "'  "
        SQLS += " ,a_tarih                    = N'" & TB_TAR.TarihUk & "'  "
        SQLS += " ,a_cid                       = " & Val(TB_CID.Metin.Tag) & "  "
        SQLS += " ,a_uaid                      = " & Val(TB_UAID.Metin.Tag) & "  "
        SQLS += " ,a_miktar                    = " & TN_MIKTAR.D_Deger() & "  "
        SQLS += " ,a_ugdepoid                  = " & Val(G_depo.SelectedValue) & "  "
        SQLS += " ,a_ucdepoid                  = " & Val(C_depo.SelectedValue) & "  "
        SQLS += " ,a_kesin                     = " & 0 & "  "
        ' Only "YENI" sets the creation user and time and starts a_gerceklesen at 0 and a_kalan at
        ' the full amount. Any other value touches only the modifier fields and leaves the totals
        ' to Detay_Kaydet.
        If YENI_ESKI = "YENI" Then
            SQLS += " ,a_gerceklesen               = " & 0 & "  "
            SQLS += " ,a_kalan                     = " & TN_MIKTAR.D_Deger() & "  "
            SQLS += " ,a_cuser                     = " & Val(KUL.KOD) & "  "
            SQLS += " ,a_cdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
            SQLS += " ,a_muser                     = " & Val(KUL.KOD) & "  "
            SQLS += " ,a_mdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        Else
            SQLS += " ,a_muser                     = " & Val(KUL.KOD) & "  "
            SQLS += " ,a_mdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        End If
        SQLS += " WHERE (a_id = " & Id & ")"
        SQLS = SQLS.Replace("tbl_001_01_", KUL.tper) : SQLS = SQLS.Replace("tbl_001_", KUL.tfrm)
        Return SQL_KOS_2005(B_SQL, SQLS, True)
    End Function
End Class
