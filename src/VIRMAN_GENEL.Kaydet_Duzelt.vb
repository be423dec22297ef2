' Saves, reloads and displays transfer vouchers: a header row in the cvirmanmas table and its
' detail lines in cvirmandet, both named with the KUL.tfrm table prefix. KKON.Tag holds the header
' id and selects the path: 0 means a new voucher, otherwise the existing one is edited.
' Duzelt_Incele reads a header through Kayit_Oku, fills the form and loads the lines through
' DETAY_YUKLE. B_KAYDET_Click checks that the code is unique, inserts an empty header when needed
' and then writes every field through Guncelle. B_KAPAT_Click returns to the list tab and reruns
' the search.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR

Partial Public Class VIRMAN_GENEL
    Inherits System.Windows.Forms.Form

#Region "BUTONLAR"
    ''' <summary>
    ''' Saving never starts without a code. The code must also be unique across headers, excluding
    ''' the header being edited.
    ''' </summary>
    Public Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        Dim SQL As String = ""
        Dim GTABLO1 As New DataTable
        Dim GTABLO2 As New DataTable
        Dim KAY_GTY As String = ""
        Dim KAY_SAY As Integer = 0

        If TM_KOD.Metin.Text = "" Then
            MKUTU("Kodu Boş Olamaz.", "T", "Uyarı")
            Exit Sub
        End If
        ' A Tag of 0 means no header row exists yet, so one is inserted first and then filled in
        ' by Guncelle.
        If Val(KKON.Tag) = 0 Then
            SQL = "SELECT a_id, a_key"
            SQL = SQL & " FROM tbl_001_cvirmanmas"
            SQL = SQL & " WHERE (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            ' The longer "tbl_001_01_" pattern is replaced before its own prefix "tbl_001_". In
            ' the reverse order it would be rewritten with KUL.tfrm. Here only "tbl_001_" occurs,
            ' so the table becomes KUL.tfrm & "cvirmanmas".
            SQL = SQL.Replace("tbl_001_01_", KUL.tper)
            SQL = SQL.Replace("tbl_001_", KUL.tfrm)

            GTABLO2 = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
            If GTABLO2.Rows.Count <> 0 Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
                Exit Sub
            End If
            ' Each attempt inserts a row holding only a fresh 10-character key and reads back its
            ' identity. An empty result is retried. Attempts 1 to 10 retry, and the 11th failure
            ' stops with an error, so there are at most 11 inserts.
            Do
                KAY_SAY = KAY_SAY + 1
                KAY_GTY = sifre_uret(10)

                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "cvirmanmas "
                SQL = SQL & " ("
                SQL = SQL & " a_key "
                SQL = SQL & " )"
                SQL = SQL & " VALUES "
                SQL = SQL & " ("
                SQL = SQL & " N'" & KAY_GTY & "' "
                SQL = SQL & " )"
                SQL = SQL & " SELECT SCOPE_IDENTITY() AS DEGER "
                GTABLO1 = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
                If GTABLO1.Rows.Count = 0 Then
                    If KAY_SAY > 10 Then
                        MKUTU("Kayıt Ekleme Başarısız. (X10)", "T", "Hata")
                        Exit Sub
                    End If
                Else
                    ' The inserted row is still a bare key. Guncelle in "YENI" mode writes the
                    ' form values and the creation user and date into it.
                    Dim dendeger As Boolean = Guncelle(NULN(GTABLO1, 0, "DEGER"), "YENI")
                    If dendeger = True Then
                        KKON.Text = "ESKİ KAYIT"
                        KKON.ForeColor = Color.Red
                        ' Storing the new id here sends the next click on Save down the edit path
                        ' instead of inserting again.
                        KKON.Tag = NULN(GTABLO1, 0, "DEGER")
                        ' With Chb_Sgir checked, the form moves straight to a blank new entry
                        ' through B_YENI. No confirmation message is shown in that case.
                        If Chb_Sgir.Checked = True Then
                            B_YENI.PerformClick()
                            Exit Sub
                        Else
                            XGrid2.GridView1.OptionsBehavior.Editable = True
                            MKUTU("Kayıt Eklendi.", "T", "Bilgi")
                        End If
                    Else
                        MKUTU("Kayıt Ekleme Başarısız.", "T", "Hata")
                    End If
                    Exit Do
                End If
            Loop
        Else
            SQL = "SELECT a_id, a_key"
            SQL = SQL & " FROM " & KUL.tfrm & "cvirmanmas"
            ' Excluding the current id lets a voucher be saved again under its own unchanged code.
            SQL = SQL & " WHERE (a_id <> " & Val(KKON.Tag) & ")"
            SQL = SQL & " AND (a_kod = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "')"
            GTABLO2 = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
            If GTABLO2.Rows.Count <> 0 Then
                MKUTU("Kodu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
                Exit Sub
            End If

            ' "ESKI" mode leaves the approval, accounting link and creator fields as they are.
            Dim dendeger As Boolean = Guncelle(Val(KKON.Tag), "ESKI")
            If dendeger = True Then
                If Chb_Sgir.Checked = True Then
                    B_YENI.PerformClick()
                    Exit Sub
                Else
                    MKUTU("Kayıt Güncellendi.", "T", "Bilgi")
                End If
            Else
                MKUTU("Kayıt Güncelleme Başarısız.", "T", "Hata")
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Tag of "BF" closes the form outright. Any other value goes back to the list and restores
    ''' the selection.
    ''' </summary>
    Public Sub B_KAPAT_Click(sender As Object, e As EventArgs) Handles B_KAPAT.Click
        Dim SATIRNO As Integer = 0
        If Me.Tag = "BF" Then
            Me.Tag = "0"
            Dispose()
        Else
            ' TAB_IZIN is set only around the programmatic tab change and cleared right after it.
            TAB_IZIN = True
            TabControl1.SelectedTab = TabControl1.TabPages(0)
            TAB_IZIN = False

            ' The selected row index is saved before B_BUL refreshes the grid, then reselected. If
            ' the list has changed, any failure while reselecting is ignored.
            SATIRNO = 0
            Try
                SATIRNO = XGrid1.X_Secili_Satir
            Catch ex As Exception
                SATIRNO = 0
            End Try
            B_BUL.PerformClick()
            Try
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = SATIRNO
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(SATIRNO)
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region
#Region "KAYIT"
    ''' <summary>
    ''' Returns the header row with column aliases (KOD, ACK, TAR, BTUT, ATUT, ONAY, ...) that
    ''' Duzelt_Incele reads by name. The result is empty when the id does not exist. No columns are
    ''' selected from the two tbl_user joins.
    ''' </summary>
    Public Function Kayit_Oku(ByVal ID As Long) As DataTable
        Dim SQL As String = ""
        Dim GTABLO1 As New DataTable

        SQL = ""
        SQL = "SELECT "
        SQL = SQL & "  " & KUL.tfrm & "cvirmanmas.a_id As a_id"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_key As a_key"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_kod As KOD"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_adi As ACK"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_tarih As TAR"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_borc As BTUT"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_alacak As ATUT"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_onay As ONAY"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_muhtur As MUHTUR"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_muhid As MUHID"

        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_did As DID"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_dkur As DKUR"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_dtut As DTUT"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_dtuta As DTUTA"

        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_cuser As CUSER"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_cdate As CDATE"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_muser As MUSER"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_mdate As MDATE"
        SQL = SQL & " FROM " & KUL.tfrm & "cvirmanmas"
        SQL = SQL & " LEFT OUTER JOIN tbl_user AS TBL_EUSER ON " & KUL.tfrm & "cvirmanmas.a_cuser = TBL_EUSER.a_id "
        SQL = SQL & " LEFT OUTER JOIN tbl_user AS TBL_GUSER ON " & KUL.tfrm & "cvirmanmas.a_muser = TBL_GUSER.a_id "
        SQL = SQL & " WHERE (" & KUL.tfrm & "cvirmanmas.a_id = " & ID & ")"

        ' FARE(Me, 1) and FARE(Me, 0) bracket the query.
        FARE(Me, 1)
        GTABLO1 = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)
        FARE(Me, 0)

        Return GTABLO1
    End Function
    ''' <summary>
    ''' Writes the form into header Id. Lines are touched only by copying the header date onto them.
    ''' The result is the outcome of the header update alone.
    ''' </summary>
    Public Function Guncelle(ByVal Id As Long, ByVal YENI_ESKI As String) As Boolean
        Dim SQL As String = ""
        SQL = ""
        ' Every detail line of the voucher gets the header date from TB_TAR, so lines follow a
        ' changed voucher date.
        SQL = "UPDATE " & KUL.tfrm & "cvirmandet"
        SQL = SQL & " SET "
        SQL = SQL & " a_tarih    = N'" & TB_TAR.TarihUk & "'  "
        SQL = SQL & " WHERE (a_masid = " & Id & ")"
        SQL_KOS_2005(B_SQL, SQL, True)


        SQL = ""
        SQL = "UPDATE " & KUL.tfrm & "cvirmanmas"
        SQL = SQL & " SET "
        ' a_key is emptied, which clears the temporary random key set by the insert in
        ' B_KAYDET_Click.
        SQL = SQL & "  a_key   = N'' "
        SQL = SQL & " ,a_kod                      = N'" & TM_KOD.Metin.Text.Replace("'", "''") & "'  "
        SQL = SQL & " ,a_adi                      = N'" & TM_ACK.Metin.Text.Replace("'", "''") & "'  "
        SQL = SQL & " ,a_tarih                    = N'" & TB_TAR.TarihUk & "'  "
        SQL = SQL & " ,a_borc                      = " & V_SIL(L_Borc.Text) & "  "
        SQL = SQL & " ,a_alacak                    = " & V_SIL(L_Alacak.Text) & "  "
        ' Only new headers get approval, a_muhtur and a_muhid reset to 0.
        If YENI_ESKI = "YENI" Then
            SQL = SQL & " ,a_onay                      = " & 0 & "  "
            SQL = SQL & " ,a_muhtur                    = " & 0 & "  "
            SQL = SQL & " ,a_muhid                     = " & 0 & "  "
        End If
        ' The currency fields are always written with a_did 0 and a_dkur 1. The a_dtut and a_dtuta
        ' amounts copy the debit and credit totals.
        SQL = SQL & " ,a_did                       = " & 0 & "  "
        SQL = SQL & " ,a_dkur                      = " & 1 & "  "
        SQL = SQL & " ,a_dtut                      = " & V_SIL(L_Borc.Text) & "  "
        SQL = SQL & " ,a_dtuta                     = " & V_SIL(L_Alacak.Text) & "  "
        ' Creator and creation time are written only for new headers. The modifier and
        ' modification time are written on every save.
        If YENI_ESKI = "YENI" Then
            SQL = SQL & " ,a_cuser                     = " & Val(KUL.KOD) & "  "
            SQL = SQL & " ,a_cdate                    = N'" & TR2UK(TARIH()) & " " & SAAT() & "'  "
        End If
        SQL = SQL & " ,a_muser                     = " & Val(KUL.KOD) & "  "
        SQL = SQL & " ,a_mdate                    = N'" & TR2UK(TARIH()) & " " & SAAT() & "'  "
        SQL = SQL & " WHERE (a_id = " & Id & ")"
        Return SQL_KOS_2005(B_SQL, SQL, True)
    End Function
#End Region
#Region "DUZELT"
    ''' <summary>
    ''' DI "D" opens the voucher for editing with Save visible. Any other value shows it read-only.
    ''' An ID of 0 falls back to the row selected in XGrid1.
    ''' </summary>
    Public Sub Duzelt_Incele(ByVal DI As String, ByVal ID As Long)
        Dim SQL As String = ""
        Dim ATABLO As New DataTable
        Dim GTABLO1 As New DataTable
        Dim BAKIYE As Double = 0

        If ID = 0 Then
            Try
                ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Catch ex As Exception
                ID = 0
            End Try
        End If
        If ID = 0 Then
            MKUTU("Düzeltilmek / İncelenmek  istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If

        ATABLO = Kayit_Oku(ID)
        If ATABLO.Rows.Count = 0 Then
            MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If

        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        If DI = "D" Then
            B_KAYDET.Visible = True
        Else
            B_KAYDET.Visible = False
        End If

        KKON.Text = "ESKİ KAYIT"
        KKON.ForeColor = Color.Red
        KKON.Tag = NULN(ATABLO, 0, "a_id")
        TM_KOD.Metin.Text = NULA(ATABLO, 0, "KOD")
        TM_ACK.Metin.Text = NULA(ATABLO, 0, "ACK")
        TB_TAR.TextBox1.Text = NULA(ATABLO, 0, "TAR")

        ' The totals are shown formatted, so a debit of 1500 is displayed as "1,500.00".
        L_Borc.Text = Format(NULD(ATABLO, 0, "BTUT"), "##,###.#0")
        L_Alacak.Text = Format(NULD(ATABLO, 0, "ATUT"), "##,###.#0")

        BAKIYE = 0
        ' The balance is debit minus credit and is shown as a positive amount with a side letter.
        ' With 1500 debit and 400 credit it is 1,100.00 "B". With 200 and 500 it is 300.00 "A".
        ' When the two are equal it shows "0" with no letter.
        BAKIYE = NULD(ATABLO, 0, "BTUT") - NULD(ATABLO, 0, "ATUT")
        L_Bakiye.Text = "0"
        L_BakiyeT.Text = ""
        If BAKIYE > 0 Then
            L_Bakiye.Text = Format(BAKIYE, "##,###.#0")
            L_BakiyeT.Text = "B"
        End If
        If BAKIYE < 0 Then
            BAKIYE = BAKIYE * -1
            L_Bakiye.Text = Format(BAKIYE, "##,###.#0")
            L_BakiyeT.Text = "A"
        End If

        TM_KOD.Focus()

        ' Detail lines are loaded for the id now stored in KKON.Tag.
        DETAY_YUKLE(Val(KKON.Tag))

        XGrid2.GridView1.OptionsBehavior.Editable = True
        ' An approved voucher is locked: Panel7 is disabled, the lines grid is read-only and the
        ' button offers to cancel approval. An unapproved one stays editable.
        If DOGRU_YANLIS_T(NULN(ATABLO, 0, "ONAY")) Then
            BFis_Kaydet.Text = "&Onay İptal"

            Panel7.Enabled = False
            XGrid2.GridView1.OptionsBehavior.Editable = False
        Else
            BFis_Kaydet.Text = "&Onayla"
            Panel7.Enabled = True
            XGrid2.GridView1.OptionsBehavior.Editable = True
        End If
    End Sub
    ''' <summary>
    ''' Loads the detail lines of header ID into XGrid2. a_ref_tur is joined to maxid for a display
    ''' name. The masyer join needs both a matching a_masmer parent and a matching a_masyer id. The
    ''' MUH_ columns are fixed placeholders of 0 and ''.
    ''' </summary>
    Public Sub DETAY_YUKLE(ByVal ID As Long)
        Dim SQL As String = ""
        Dim GTABLO As New DataTable

        SQL = ""
        SQL = "SELECT "
        SQL = SQL & "  " & KUL.tfrm & "cvirmandet.a_id As a_id"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_key As a_key"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_masid As a_masid"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_ref_tur As REFTUR"
        SQL = SQL & " ," & KUL.tfrm & "maxid.a_adi As a_mod_adi"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_ref_id As REFID"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_kod As KOD"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_adi As ADI"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_vtarih As VTARIH"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_aciklama As ACK"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_borc As BTUTAR"
        SQL = SQL & " ," & KUL.tfrm & "cvirmandet.a_alacak As ATUTAR"

        SQL = SQL & " ," & KUL.tfrm & "masmer.a_id As  Mas_ID"
        SQL = SQL & " ," & KUL.tfrm & "masmer.a_kod As Mas_Kod"
        SQL = SQL & " ," & KUL.tfrm & "masmer.a_adi As Mas_Adi"

        SQL = SQL & " ," & KUL.tfrm & "masyer.a_id As  MasYer_ID"
        SQL = SQL & " ," & KUL.tfrm & "masyer.a_kod As MasYer_Kod"
        SQL = SQL & " ," & KUL.tfrm & "masyer.a_adi As MasYer_Adi"
        SQL = SQL & " , 0 As MUH_ID"
        SQL = SQL & " , '' As MUH_KOD"
        SQL = SQL & " , '' As MUH_ADI"
        SQL = SQL & " FROM " & KUL.tfrm & "cvirmandet"
        SQL = SQL & " LEFT OUTER JOIN " & KUL.tfrm & "maxid ON " & KUL.tfrm & "cvirmandet.a_ref_tur = " & KUL.tfrm & "maxid.a_id "
        SQL = SQL & " LEFT OUTER JOIN " & KUL.tfrm & "masmer ON " & KUL.tfrm & "cvirmandet.a_masmer = " & KUL.tfrm & "masmer.a_id "
        SQL = SQL & " LEFT OUTER JOIN " & KUL.tfrm & "masyer ON " & KUL.tfrm & "cvirmandet.a_masmer = " & KUL.tfrm & "masyer.a_merid AND"
        SQL = SQL & "  " & KUL.tfrm & "cvirmandet.a_masyer = " & KUL.tfrm & "masyer.a_id "
        SQL = SQL & " WHERE(" & KUL.tfrm & "cvirmandet.a_masid = " & ID & ")"


        FARE(Me, 1)
        GTABLO = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, False)
        XGrid2.DataSource = GTABLO
        ' An empty voucher gets one new blank row so lines can be typed in at once.
        If XGrid2.RowCount = 0 Then
            XGrid2.GridView1.AddNewRow()
        End If
        FARE(Me, 0)

    End Sub

#End Region

End Class
