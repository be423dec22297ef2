' Lists, creates, inspects and deletes debt-instalment restructuring records for one current
' account, whose id, code, name and debt are put into the public fields before the form is shown.
' Load builds the grid, fills the labels, picks entry or review mode from TaksitIncele, and then
' always runs the list query. Saving inserts a row, then Guncelle fills it and posts a pair of
' account vouchers (types 23 and 24), storing their ids back on the row. The type-24 voucher's id
' is the key that the TAKSIT plan form, the payment check and the delete cascade all use. Tab
' changes happen only through code that raises TAB_IZIN around the switch.
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz
Imports eyaz.eyazdll4

Public Class Cari_Borc_Taksit
    Public SW As Boolean = False
    ''' <summary>
    ''' Gate read by TabControl1_Selecting: every programmatic tab switch in this form sets it True,
    ''' changes SelectedTab, and resets it to False, so clicks on the tab headers are cancelled.
    ''' </summary>
    Public TAB_IZIN As Boolean = False
    ''' <summary>
    ''' Filters the list query and is written into a_cari_id and both vouchers by Guncelle; it must
    ''' be set before Load, because Load runs the list query.
    ''' </summary>
    Public CariIDD As Long = 0
    Public CariKOD As String = ""
    Public CariAdi As String = ""
    ''' <summary>
    ''' Used as the row's a_tutar, as both voucher amounts and as the debt total handed to TAKSIT;
    ''' Duzelt_Incele shows a stored amount in Lbl_Borc but leaves this field unchanged.
    ''' </summary>
    Public CariBorc As Double = 0
    ''' <summary>
    ''' Zero opens the form straight on the entry tab with the plan button off; any other value
    ''' disables adding and enables the plan button.
    ''' </summary>
    Public TaksitIncele As Integer = 0
    ''' <summary>
    ''' Each activation puts focus back on the search button.
    ''' </summary>
    Private Sub Cari_Borc_Taksit_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        B_BUL.Focus()
    End Sub
    ''' <summary>
    ''' Cancels any tab change made while TAB_IZIN is False, which covers every change started from
    ''' the tab headers.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        If Not TAB_IZIN Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Column field names must match the aliases of the SELECT in B_BUL_Click and Kayit_Oku (a_id,
    ''' TAR, TUTAR, BFisID and so on), since the grid binds by these names and X_NULN reads a_id by
    ''' name. X_Tasarim_Yukle runs only after all fourteen columns are defined.
    ''' </summary>
    Public Sub Cari_Borc_Taksit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Fnt As New Font("Arial", 8, FontStyle.Bold)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 2, "Cari ID", "a_cari_id", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '----------------------------------------------------------------------------------------------------------------- 
        XGrid1.X_Kolon_Ekle("T", 3, "Tarih", "TAR", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 4, "Tutar", "TUTAR", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 5, "Açıklama", "ACK", 200, 300, "", "", 0, True, True, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 6, "BFis_ID", "BFisID", 80, 15, "0", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 7, "BFis_Tur", "BFisTur", 80, 15, "0", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 8, "AFis_ID", "AFisID", 80, 15, "0", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 9, "AFis_Tur", "AFisTur", 80, 15, "0", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 10, "Ekleyen Id", "CUSER", 80, 15, "0", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 11, "Ekleme Tarihi", "CDATE", 90, 15, "", "dd.MM.yyyy", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 12, "Güncelleyen Id", "MUSER", 80, 15, "0", "", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 13, "Güncelleme Tarihi", "MDATE", 90, 15, "", "dd.MM.yyyy", 0, True, False, Color.White, Color.Black, Windows.Forms.DataGridViewColumnSortMode.Automatic, Fnt)
        '-----------------------------------------------------------------------------------------------------------------
        XGrid1.X_Tasarim_Yukle()
        '-----------------------------------------------------------------------------------------------------------------
        TB_TAR.Yukle2("TAR", B_KAYDET, Lbl_Kod, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, TTAR.TARIH, Me)
        '-----------------------------------------------------------------------------------------------------------------
        LbL_AraKod.Text = CariKOD
        ' Lbl_Kod was handed to TB_TAR.Yukle2 just above, together with B_KAYDET, so the date box
        ' is wired to these controls before they are filled.
        Lbl_Kod.Text = CariKOD
        '-----------------------------------------------------------------------------------------------------------------
        Lbl_AraAd.Text = CariAdi
        LBl_AD.Text = CariAdi
        '-----------------------------------------------------------------------------------------------------------------
        Lbl_Borc.Text = Format(CariBorc, "##,###.#0")
        '-----------------------------------------------------------------------------------------------------------------
        If TaksitIncele = 0 Then
            ' Switches to the entry tab through the TAB_IZIN gate and focuses Lbl_Kod.
            B_EKLE_Click(sender, e)
            SimpleButton1.Enabled = False
        Else
            ' Review mode: no new record can be added from here, but the plan button is available.
            B_EKLE.Enabled = False
            SimpleButton1.Enabled = True
        End If
        '-----------------------------------------------------------------------------------------------------------------
        Dim BESMSG As String = ""
        ' Runs in both modes, so the grid always holds the current account's plans on load.
        B_BUL_Click(sender, e)
        '-----------------------------------------------------------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Enter triggers the same search as the button; e.Handled stops further processing of the key.
    ''' </summary>
    Private Sub Tm_Arama_xEYAZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            B_BUL_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Loads every instalment row of CariIDD into the grid. The table prefix replacements run
    ''' longest-first: "tbl_001_01_" is replaced before "tbl_001_", because the shorter pattern is a
    ''' prefix of the longer. In the reverse order, "tbl_001_01_x" would become KUL.tfrm &amp;
    ''' "01_x" and never get KUL.tper.
    ''' </summary>
    Public Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim MSG As String = ""
        Dim Dtx As New DataTable
        '--------------------------------------------------------------------------------------------------------------------------
        MSG = ""
        MSG = "SELECT "
        MSG &= " tbl_001_cari_borc_taksit.a_id As a_id"
        MSG &= " ,tbl_001_cari_borc_taksit.a_key As a_key"
        MSG &= " ,tbl_001_cari_borc_taksit.a_cari_id As a_cari_id"
        MSG &= " ,tbl_001_cari_borc_taksit.a_tarih As TAR"
        MSG &= " ,tbl_001_cari_borc_taksit.a_tutar As TUTAR"
        MSG &= " ,tbl_001_cari_borc_taksit.a_ack As ACK"
        MSG &= " ,tbl_001_cari_borc_taksit.a_bfisid As BFisID"
        MSG &= " ,tbl_001_cari_borc_taksit.a_bfistur As BFisTur"
        MSG &= " ,tbl_001_cari_borc_taksit.a_afisid As AFisID"
        MSG &= " ,tbl_001_cari_borc_taksit.a_afistur As AFisTur"
        MSG &= " ,tbl_001_cari_borc_taksit.a_cuser As CUSER"
        MSG &= " ,tbl_001_cari_borc_taksit.a_cdate As CDATE"
        MSG &= " ,tbl_001_cari_borc_taksit.a_muser As MUSER"
        MSG &= " ,tbl_001_cari_borc_taksit.a_mdate As MDATE"
        MSG &= " FROM tbl_001_cari_borc_taksit"
        MSG &= " LEFT OUTER JOIN tbl_user AS TBL_EUSER ON tbl_001_cari_borc_taksit.a_cuser = TBL_EUSER.a_id "
        MSG &= " LEFT OUTER JOIN tbl_user AS TBL_GUSER ON tbl_001_cari_borc_taksit.a_muser = TBL_GUSER.a_id "
        MSG &= " WHERE (tbl_001_cari_borc_taksit.a_cari_id = " & CariIDD & ")"
        MSG = MSG.Replace("tbl_001_01_", KUL.tper)
        MSG = MSG.Replace("tbl_001_", KUL.tfrm)
        ' FARE with 1 and 0 brackets the query; the code below depends on the 0 call coming after
        ' the grid is rebound.
        FARE(Me, 1)
        Dtx = SQL_TABLO_2005(B_SQL, MSG, "T", False, False, False, False)
        '--------------------------------------------------------------------------------------------------------------------------
        XGrid1.DataSource = Dtx
        ' Focus moves into the grid only when there is a row to land on.
        If Dtx.Rows.Count > 0 Then
            XGrid1.GridView1.Focus()
        End If
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Hides the form with Tag "1" and does not dispose it, so the form object and its Tag stay
    ''' available after it closes; B_CIKIS_Click uses Tag "0" and disposes.
    ''' </summary>
    Public Sub B_SEC_Click(sender As Object, e As EventArgs)
        Me.Tag = "1"
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Opens the entry tab through the TAB_IZIN gate; the fields are not reset here.
    ''' </summary>
    Public Sub B_EKLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_EKLE.Click
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        Lbl_Kod.Focus()
    End Sub
    Public Sub B_INCELE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_INCELE.Click
        Duzelt_Incele("I", 0)
    End Sub
    Public Sub B_YAZDIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YAZDIR.Click
        ' Print preview needs the printing library; without it the user gets a message and nothing
        ' is shown.
        If Not XGrid1.GridControl1.IsPrintingAvailable Then
            MessageBox.Show("DevExpress.XtraPrinting Kütüpanesi Bulunamadı", "Hata")
            Return
        End If
        XGrid1.GridControl1.ShowPrintPreview()
    End Sub
    ''' <summary>
    ''' Deletes the selected plan in this order: selection check, reload from the database, payment
    ''' check, bank-slip check, user confirmation, and then the cascade of dependent records. Every
    ''' refusal exits before anything is deleted.
    ''' </summary>
    Public Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim MSG As String = ""
        Dim Dtx As New DataTable
        Dim Dty As New DataTable
        Dim ID As Long = 0
        '-----------------------------------------------------------------------------------------------------------------------------------
        Try
            ' A failure while reading the selected row, for example on an empty grid, falls
            ' through as id 0 and is reported as no selection.
            ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ID = 0
        End Try
        If ID = 0 Then
            MKUTU("Silinmek istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        Dtx = Kayit_Oku(ID)
        If Dtx.Rows.Count = 0 Then
            MKUTU("Silinmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        MSG = ""
        ' Sums the paid amounts of the instalment details tied to the type-24 voucher; any
        ' positive total blocks deletion.
        MSG = "SELECT sum( a_odenen) as toplam"
        MSG &= " FROM " & KUL.tper & "takdet "
        MSG &= " WHERE (a_tur = " & NULN(Dtx, 0, "BFisTur") & ") AND (a_id = " & NULN(Dtx, 0, "BFisID") & ")"
        Dty = SQL_TABLO(MSG, "T", False, False, False)
        If NULN(Dty, 0, "toplam") > 0 Then
            MKUTU("Ödeme yapılmış plan silinemez. Önce ödemeleri iptal edin", "T", "Uyarı")
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        MSG = "Select a_tur, a_id, a_tarih, a_kasa_id, a_banka_id"
        MSG &= " FROM " & KUL.tper & "nakitgc"
        MSG &= " WHERE (a_yer = N'TPK-" & NULN(Dtx, 0, "BFisTur") & "/" & NULN(Dtx, 0, "BFisID") & "') AND (a_tur IN(29,65))"
        Dty = SQL_TABLO(MSG, "T", False, False, False)
        If Dty.Rows.Count > 0 Then
            If NULN(Dty, 0, "a_tur") = 65 Then
                Dim Dnt As New XBanka_Dekontlari
                If Dnt.Dekont_Bul(NULN(Dty, 0, "a_tur"), NULN(Dty, 0, "a_id")) Then
                    If Dnt.V18_Bloke <> 1 Then
                        MKUTU("Tahsilatı Yapılan Banka İşlemi Silinemez.", "T", "Bilgi")
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' The confirmation comes after all checks, so nothing is removed unless the user agrees
        ' and the plan is deletable.
        If MKUTU("Kaydı Silmek İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        'Cari_Borc_Taksit_Listesi için
        MSG = ""
        ' Instalment details are removed first; the caritaksit rows, TPK and TVF entries and
        ' agenda records are deleted only if this DELETE succeeds.
        MSG = "DELETE FROM " & KUL.tper & "takdet"
        MSG &= " WHERE (a_tur = " & NULN(Dtx, 0, "BFisTur") & ") AND (a_id = " & NULN(Dtx, 0, "BFisID") & ")"
        If SQL_KOS(MSG, False) Then
            '-----------------------------------------------------------------------------------------------------------------------------------
            MSG = ""
            ' This table takes the KUL.tfrm prefix, while takdet and nakitgc take KUL.tper.
            MSG = "DELETE FROM " & KUL.tfrm & "caritaksit"
            MSG &= " WHERE (a_tur = " & NULN(Dtx, 0, "BFisTur") & ") AND (a_id = " & NULN(Dtx, 0, "BFisID") & ")"
            SQL_KOS(MSG, False)
            '-----------------------------------------------------------------------------------------------------------------------------------
            MSG = "Select a_tur, a_id, a_tarih, a_kasa_id, a_banka_id"
            MSG &= " FROM " & KUL.tper & "nakitgc"
            MSG &= " WHERE (a_yer = N'TPK-" & NULN(Dtx, 0, "BFisTur") & "/" & NULN(Dtx, 0, "BFisID") & "') AND (a_tur IN(29,65))"
            Dty = SQL_TABLO(MSG, "T", False, False, False)
            If Dty.Rows.Count > 0 Then
                If NULN(Dty, 0, "a_tur") = 29 Then
                    Dim Dnt As New XKasa_Dekontlari
                    Dnt.Dekont_Sil(NULN(Dty, 0, "a_tur"), NULN(Dty, 0, "a_id"))
                End If
                If NULN(Dty, 0, "a_tur") = 65 Then
                    Dim Dnt As New XBanka_Dekontlari
                    Dnt.Dekont_Sil(NULN(Dty, 0, "a_tur"), NULN(Dty, 0, "a_id"))
                End If
            End If
            ' A separate TVF-keyed type-24 entry is removed through the account voucher class.
            MSG = "Select a_tur, a_id, a_kasa_id"
            MSG &= " FROM " & KUL.tper & "nakitgc"
            MSG &= " WHERE (a_yer = N'TVF-" & NULN(Dtx, 0, "BFisTur") & "/" & NULN(Dtx, 0, "BFisID") & "') AND (a_tur = 24)"
            Dty = SQL_TABLO(MSG, "T", False, False, False)
            If Dty.Rows.Count > 0 Then
                Dim CKH As New XCari.XCari_Hesap_Dekontlari
                CKH.Dekont_Sil(NULN(Dty, 0, "a_tur"), NULN(Dty, 0, "a_id"))
            End If
            ' Agenda entries are keyed by the type-24 voucher's type and id, converted to Integer.
            Ajanda_Kayit_Sil(CInt(NULN(Dtx, 0, "BFisTur")), CInt(NULN(Dtx, 0, "BFisID")))
            '-----------------------------------------------------------------------------------------------------------------------------------
        End If

        '-----------------------------------------------------------------------------------------------------------------------------------
        Dim CK As New XCari.XCari_Hesap_Dekontlari
        ' Both vouchers posted by Guncelle are deleted: the B pair (type 24) and the A pair (type
        ' 23). This and the row delete below run whether or not the takdet DELETE succeeded.
        CK.Dekont_Sil(NULN(Dtx, 0, "BFisTur"), NULN(Dtx, 0, "BFisID"))
        Dim CH As New XCari.XCari_Hesap_Dekontlari
        CH.Dekont_Sil(NULN(Dtx, 0, "AFisTur"), NULN(Dtx, 0, "AFisID"))
        '-----------------------------------------------------------------------------------------------------------------------------------  
        MSG = ""
        ' Deletes the plan row itself by its id, then refreshes the list.
        MSG = "DELETE "
        MSG &= " FROM tbl_001_cari_borc_taksit"
        MSG &= " WHERE (a_id = " & ID & ")"
        MSG = MSG.Replace("tbl_001_01_", KUL.tper)
        MSG = MSG.Replace("tbl_001_", KUL.tfrm)
        If SQL_KOS_2005(B_SQL, MSG, True) Then
            MKUTU("Kayıt Silindi.", "T", "Bilgi")
        Else
            MKUTU("Kayıt Silinemedi.", "T", "Hata")
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        B_BUL.PerformClick()
    End Sub
    ''' <summary>
    ''' Tag "0" marks the form as closed without a selection before it is disposed.
    ''' </summary>
    Public Sub B_CIKIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIKIS.Click
        Me.Tag = "0"
        Dispose()
    End Sub
    ''' <summary>
    ''' A double-click opens the selected record for review.
    ''' </summary>
    Public Sub XGrid1_XGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid1.XGrid_DoubleClick
        B_INCELE_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Enter in the grid does the same as a double-click; e.Handled stops the grid's own Enter
    ''' handling.
    ''' </summary>
    Public Sub XGrid1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            B_INCELE.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Saves only a new record: KKON.Tag is 0 until a save or Duzelt_Incele stores an id there, so
    ''' a second click on an old record does nothing.
    ''' </summary>
    Public Sub B_KAYDET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYDET.Click
        Dim MSG As String = ""
        Dim Dtx As New DataTable
        Dim Dty As New DataTable
        Dim ISEKEY As String = ""
        ' Counts insert attempts; the check below gives up when Flag exceeds 10, which is after
        ' the 11th attempt that returns no row.
        Dim Flag As Integer = 0
        '-----------------------------------------------------------------------------------------------------------------------------------
        If Val(KKON.Tag) = 0 Then
            Do
                Flag += 1
                ' Each attempt inserts a row holding a fresh 10-character key; Guncelle clears
                ' a_key again.
                ISEKEY = sifre_uret(10)
                '-----------------------------------------------------------------------------------------------------------------------------------
                MSG = ""
                MSG = "INSERT INTO tbl_001_cari_borc_taksit "
                MSG &= " ("
                MSG &= " a_key "
                MSG &= " )"
                MSG &= " VALUES "
                MSG &= " ("
                MSG &= " N'" & ISEKEY & "' "
                MSG &= " )"
                ' SCOPE_IDENTITY in the same batch returns the identity of the row just inserted
                ' in this scope, and it is read back as DEGER.
                MSG &= " SELECT SCOPE_IDENTITY() AS DEGER "
                MSG = MSG.Replace("tbl_001_01_", KUL.tper)
                MSG = MSG.Replace("tbl_001_", KUL.tfrm)
                Dtx = SQL_TABLO_2005(B_SQL, MSG, "T", False, False, False, False)
                '-----------------------------------------------------------------------------------------------------------------------------------
                If Dtx.Rows.Count = 0 Then
                    If Flag > 10 Then
                        MKUTU("Kayıt Ekleme Başarısız. (X10)", "T", "Hata")
                        Exit Sub
                    Else
                        Continue Do
                    End If
                Else
                    ' On success the id goes into KKON.Tag and KKON reads "ESKİ KAYIT", so
                    ' B_KAPAT_Click returns to the list instead of closing, and B_KAYDET_Click
                    ' ignores further clicks.
                    If Guncelle(NULN(Dtx, 0, "DEGER"), "YENI") Then
                        KKON.Text = "ESKİ KAYIT"
                        KKON.ForeColor = Color.Red
                        KKON.Tag = NULN(Dtx, 0, "DEGER")
                        MKUTU("Kayıt Eklendi.", "T", "Bilgi")
                        B_KAYDET.Enabled = False
                        SimpleButton1.Enabled = True
                        ' Opens the TAKSIT plan form at once, using the type-24 voucher id that
                        ' Guncelle has just written to Lbl_BFisID.
                        SimpleButton1.PerformClick()
                    Else
                        MKUTU("Kayıt Ekleme Başarısız.", "T", "Hata")
                    End If
                    Exit Sub
                End If
                '-----------------------------------------------------------------------------------------------------------------------------------
            Loop
        End If
    End Sub
    ''' <summary>
    ''' On a new record, or when Tag is "BF", the form closes with Tag "0". Otherwise it returns to
    ''' the list tab, refreshes it, and tries to reselect the row that was selected before.
    ''' </summary>
    Public Sub B_KAPAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAPAT.Click
        ' After a successful save KKON.Text is "ESKİ KAYIT", so this branch applies only while the
        ' record is still unsaved.
        If KKON.Text = X_YENI_KAYIT Then
            Me.Tag = "0"
            Dispose()
            Exit Sub
        End If
        '----------------------------------------------------------
        If Me.Tag = "BF" Then
            Me.Tag = "0"
            Dispose()
            Exit Sub
        End If
        '----------------------------------------------------------
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TAB_IZIN = False
        '----------------------------------------------------------
        Dim ROW As Integer = 0
        Try
            ROW = XGrid1.X_Secili_Satir
        Catch ex As Exception
            ROW = 0
        End Try
        '----------------------------------------------------------
        B_BUL.PerformClick()
        '----------------------------------------------------------
        Try
            XGrid1.GridView1.ClearSelection()
            XGrid1.X_Secili_Satir = ROW
            XGrid1.Focus()
            XGrid1.GridView1.SelectRow(ROW)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs the same SELECT as B_BUL_Click, filtered by a_id instead of account, so B_SIL_Click and
    ''' Duzelt_Incele can read the BFisID, BFisTur, AFisID, AFisTur, TAR, TUTAR and ACK aliases from
    ''' row 0.
    ''' </summary>
    Public Function Kayit_Oku(ByVal ID As Long) As DataTable
        Dim MSG As String = ""
        Dim Dtx As New DataTable
        '--------------------------------------------------------------------------------------------------------------------------
        MSG = ""
        MSG = "SELECT "
        MSG &= " tbl_001_cari_borc_taksit.a_id As a_id"
        MSG &= " ,tbl_001_cari_borc_taksit.a_key As a_key"
        MSG &= " ,tbl_001_cari_borc_taksit.a_cari_id As a_cari_id"
        MSG &= " ,tbl_001_cari_borc_taksit.a_tarih As TAR"
        MSG &= " ,tbl_001_cari_borc_taksit.a_tutar As TUTAR"
        MSG &= " ,tbl_001_cari_borc_taksit.a_ack As ACK"
        MSG &= " ,tbl_001_cari_borc_taksit.a_bfisid As BFisID"
        MSG &= " ,tbl_001_cari_borc_taksit.a_bfistur As BFisTur"
        MSG &= " ,tbl_001_cari_borc_taksit.a_afisid As AFisID"
        MSG &= " ,tbl_001_cari_borc_taksit.a_afistur As AFisTur"
        MSG &= " ,tbl_001_cari_borc_taksit.a_cuser As CUSER"
        MSG &= " ,tbl_001_cari_borc_taksit.a_cdate As CDATE"
        MSG &= " ,tbl_001_cari_borc_taksit.a_muser As MUSER"
        MSG &= " ,tbl_001_cari_borc_taksit.a_mdate As MDATE"
        MSG &= " FROM tbl_001_cari_borc_taksit"
        MSG &= " LEFT OUTER JOIN tbl_user AS TBL_EUSER ON tbl_001_cari_borc_taksit.a_cuser = TBL_EUSER.a_id "
        MSG &= " LEFT OUTER JOIN tbl_user AS TBL_GUSER ON tbl_001_cari_borc_taksit.a_muser = TBL_GUSER.a_id "
        MSG &= " WHERE (tbl_001_cari_borc_taksit.a_id = " & ID & ")"
        MSG = MSG.Replace("tbl_001_01_", KUL.tper)
        MSG = MSG.Replace("tbl_001_", KUL.tfrm)
        FARE(Me, 1)
        Dtx = SQL_TABLO_2005(B_SQL, MSG, "T", False, False, False, False)
        FARE(Me, 0)
        '--------------------------------------------------------------------------------------------------------------------------
        Return Dtx
    End Function
    ''' <summary>
    ''' Fills the row created by B_KAYDET_Click, then posts a reverse voucher (type 23) and a
    ''' restructuring voucher (type 24), both for CariBorc on the entry date. It writes their ids
    ''' back to the row through the labels. Only the first UPDATE decides the result.
    ''' </summary>
    Public Function Guncelle(ByVal Id As Long, ByVal YENI_ESKI As String) As Boolean
        Dim MSG As String = ""
        '--------------------------------------------------------------------------------------------------------------------------
        MSG = ""
        MSG = "UPDATE tbl_001_cari_borc_taksit"
        MSG &= " SET "
        ' Clears the temporary key written at insert time.
        MSG &= "  a_key   = N'' "
        MSG &= " ,a_cari_id =   " & CariIDD & "  "
        MSG &= " ,a_tarih   = N'" & TB_TAR.TarihUk & "'  "
        MSG &= " ,a_ack     = N'" & TIRNAK_TEM(TextBox9.Text) & "'  "
        MSG &= " ,a_tutar   =   " & CariBorc & "  "
        ' Creator and modifier fields both get the current user and the same timestamp.
        MSG &= " ,a_cuser   =   " & Val(KUL.KOD) & "  "
        MSG &= " ,a_cdate   = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        MSG &= " ,a_muser   =   " & Val(KUL.KOD) & "  "
        MSG &= " ,a_mdate   = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        MSG &= " WHERE (a_id = " & Id & ")"
        MSG = MSG.Replace("tbl_001_01_", KUL.tper)
        MSG = MSG.Replace("tbl_001_", KUL.tfrm)
        If SQL_KOS_2005(B_SQL, MSG, True) Then
            Dim CKE As New XCari.XCari_Hesap_Dekontlari
            ' The voucher amount and the currency amount are both CariBorc at rate 1, and the due
            ' date equals the entry date.
            CKE.V01_Cari_Id = CariIDD : CKE.V02_IslemNosu = "" : CKE.V03_BelgeNosu = "" : CKE.V04_RefId = 0 : CKE.V05_Tarihi = TB_TAR.TextBox1.Text : CKE.V06_Aciklama = "Borç Taksit Yapılandırma Ters Hareketi" : CKE.V07_Tutar = CariBorc : CKE.V08_IslemYeri = "BORCYAP" : CKE.V09_YerTur = 0 : CKE.V10_YerId = 0 : CKE.V11_Dovid = 0 : CKE.V12_Dovkur = 1 : CKE.V13_Dovtut = CariBorc : CKE.V14_MasMer = 0 : CKE.V14_MasYer = 0 : CKE.V15_SubeId = 0 : CKE.V16_VadeTarihi = TB_TAR.TextBox1.Text
            ' Dekont_Ekle returns the new voucher id; the A label pair holds the type-23 voucher,
            ' which B_SIL_Click later deletes from AFisTur/AFisID.
            Lbl_AFisID.Text = CKE.Dekont_Ekle(23)
            Lbl_AFisTur.Text = "23"
            Dim CK As New XCari.XCari_Hesap_Dekontlari
            CK.V01_Cari_Id = CariIDD : CK.V02_IslemNosu = "" : CK.V03_BelgeNosu = "" : CK.V04_RefId = 0 : CK.V05_Tarihi = TB_TAR.TextBox1.Text : CK.V06_Aciklama = "Borç Taksit Yapılandırma Hareketi" : CK.V07_Tutar = CariBorc : CK.V08_IslemYeri = "BORCYAP" : CK.V09_YerTur = 0 : CK.V10_YerId = 0 : CK.V11_Dovid = 0 : CK.V12_Dovkur = 1 : CK.V13_Dovtut = CariBorc : CK.V14_MasMer = 0 : CK.V14_MasYer = 0 : CK.V15_SubeId = 0 : CK.V16_VadeTarihi = TB_TAR.TextBox1.Text
            ' The type-24 voucher is the one TAKSIT, takdet, caritaksit and the agenda are keyed
            ' to.
            Lbl_BFisID.Text = CK.Dekont_Ekle(24)
            Lbl_BFisTur.Text = "24"
            '-------------------------------------------------------------------------------------------------------------------------------------
            MSG = ""
            ' Stores both voucher ids and types on the row; Val turns the label text back into
            ' numbers.
            MSG = "UPDATE tbl_001_cari_borc_taksit"
            MSG &= " SET "
            MSG &= " a_bfisid  = " & Val(Lbl_BFisID.Text) & ","
            MSG &= " a_bfistur = " & Val(Lbl_BFisTur.Text) & ","
            MSG &= " a_afisid  = " & Val(Lbl_AFisID.Text) & ","
            MSG &= " a_afistur = " & Val(Lbl_AFisTur.Text) & ""
            MSG &= " WHERE (a_id = " & Id & ")"
            MSG = MSG.Replace("tbl_001_01_", KUL.tper)
            MSG = MSG.Replace("tbl_001_", KUL.tfrm)
            SQL_KOS(MSG, False)
            Return True
            '-------------------------------------------------------------------------------------------------------------------------------------     
        Else
            Return False
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
    End Function
    ''' <summary>
    ''' Fills the entry tab from a stored record for review. When ID is 0, the grid's selected row
    ''' supplies it, and a missing selection or missing row stops with a message.
    ''' </summary>
    Public Sub Duzelt_Incele(ByVal DI As String, ByVal ID As Long)
        Dim MSG As String = ""
        Dim DT As New DataTable
        Dim DT2 As New DataTable
        '-----------------------------------------------------------------------------------------------------------------------------------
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
        '-----------------------------------------------------------------------------------------------------------------------------------  
        DT = Kayit_Oku(ID)
        If DT.Rows.Count = 0 Then
            MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False

        ' Hiding save and storing the id in KKON.Tag keep an existing record from being saved
        ' again; the id also serves LinkLabel1 and SimpleButton1.
        B_KAYDET.Visible = False
        SimpleButton1.Enabled = True
        KKON.Text = "ESKİ KAYIT"
        KKON.ForeColor = Color.Red
        KKON.Tag = NULN(DT, 0, "a_id")

        TB_TAR.TextBox1.Text = NULA(DT, 0, "TAR")
        Lbl_Borc.Text = Format(NULD(DT, 0, "TUTAR"), "##,###.#0")
        TextBox9.Text = NULA(DT, 0, "ACK")
        ' The voucher labels are restored so that SimpleButton1 opens the plan of this record's
        ' type-24 voucher.
        Lbl_BFisID.Text = NULN(DT, 0, "BFisID")
        Lbl_BFisTur.Text = NULN(DT, 0, "BFisTur")
        Lbl_AFisID.Text = NULN(DT, 0, "AFisID")
        Lbl_AFisTur.Text = NULN(DT, 0, "AFisTur")

        TB_TAR.Focus()

    End Sub
    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub
    ''' <summary>
    ''' Opens the TAKSIT plan form as a modal dialog for the type-24 voucher in Lbl_BFisID; for id
    ''' 150, for example, K_ID reads "B150" and its Tag holds 150. Account, name, CariBorc, branch
    ''' and both date boxes are copied in first.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim BB As New TAKSIT
        BB.EV_TARIH = TB_TAR.TextBox1.Text
        BB.TbTarih1.TextBox1.Text = TB_TAR.TextBox1.Text
        BB.K_ID.Text = "B" & Val(Lbl_BFisID.Text)
        BB.K_ID.Tag = Val(Lbl_BFisID.Text)
        BB.FTUR.Text = "Cari Hesap Borç Dekontu"
        BB.FTUR.Tag = 24
        BB.Label3.Text = CariKOD
        BB.Label3.Tag = CariIDD
        BB.Label5.Text = CariAdi
        BB.L_BORC_TOPLAMI.Text = CariBorc
        BB.TbTarih2.TextBox1.Text = TB_TAR.TextBox1.Text
        BB.LBL_SUBEID.Text = KUL.ID_SUBE
        BB.ShowDialog()
    End Sub

    ''' <summary>Kayıt Bilgisi: who made and last changed the instalment plan open (its id in KKON.Tag), and when.</summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The table name uses the KUL.tfrm prefix, the same one the "tbl_001_" replacements apply
        ' to this table.
        INFO_GORSER(KUL.tfrm & "cari_borc_taksit", "K", 0, Val(KKON.Tag & ""))
    End Sub

End Class
