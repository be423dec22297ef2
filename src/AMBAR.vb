' Edits warehouse (ambar) records in the company-prefixed ambar table. The user types or picks a
' code, B_BUL loads the matching row into the fields, and B_KAYIT inserts or updates that row.
' KKON.Text holds the mode that all the handlers share (X_YENI_KAYIT for a new record,
' X_ESKI_KAYIT for an existing one), and K_ID.Text holds the loaded row id. TextBox3.Tag and
' TextBox10.Tag hold the chosen branch id and account id. A successful insert also seeds stokdeg
' rows through Ambar_stok, and B_SIL removes those rows only after checks on stock movements pass.
Imports eyaz.eyazdll4

Public Class AMBAR
    ''' <summary>
    ''' Stays empty until AMBAR_Load sets it to KUL.tfrm &amp; "ambar", so the handlers that query
    ''' it depend on Load having run first.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' Shared by the lookups and by the INSERT in B_KAYIT. That INSERT maps its SELECT values to
    ''' these columns by position, so its values must keep this exact order (a_vno before a_vda).
    ''' </summary>
    Public Const ALANLAR As String = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_tip, a_subeid,a_cari_id, a_adres1, a_adres2, a_adres3, a_telefon, a_vno, a_vda"

    ''' <summary>
    ''' Doubles each single quote so the value stays one SQL literal inside N'...'. For example,
    ''' D'Or becomes D''Or.
    ''' </summary>
    Private Function TIRNAK(ByVal s As String) As String
        Return Replace(s, "'", "''")
    End Function

    ''' <summary>
    ''' One INSERT ... SELECT adds a stokdeg row for the given ambar id against every row of the
    ''' stok table. Each row starts with zero entries, exits and balance, min 0, max 1, importance
    ''' 'A' and not blocked. It is called only after a new ambar row was inserted.
    ''' </summary>
    Private Sub Ambar_stok(ByVal ambar As Double)
        Dim SQL As String = ""
        Dim R As Long = 0
        Dim TABLO As New DataTable
        Dim ID As Long = 0
        FARE(Me, 1)

        SQL = "INSERT INTO " & KUL.tfrm & "stokdeg (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
        SQL = SQL & " SELECT  "
        ' The Double id is concatenated as a number, so 7 produces "7 AS a_ambid".
        SQL = SQL & " " & ambar & " AS a_ambid, "
        SQL = SQL & " a_id, "
        SQL = SQL & " 0 AS a_minstok, "
        SQL = SQL & " 1 AS a_maxstok, "
        SQL = SQL & " 0 AS a_giren, "
        SQL = SQL & " 0 AS a_cikan, "
        SQL = SQL & " 0 AS a_kalan, "
        SQL = SQL & " 'A' AS a_onem, "
        ' The user is written here as the numeric Val(KUL.KOD), while B_KAYIT writes KUL.KOD as a
        ' quoted string.
        SQL = SQL & " " & Val(KUL.KOD) & " AS a_cuser, "
        ' The date comes from TTAR.TARIH rather than from DateTime.Now, which the ambar row itself
        ' uses.
        SQL = SQL & " '" & TTAR.TR2UK(TTAR.TARIH) & "' AS a_cdate, "
        SQL = SQL & " '" & Date.Now.ToShortTimeString & "' AS a_ctime, "
        SQL = SQL & " " & Val(KUL.KOD) & " AS a_muser, "
        SQL = SQL & " '" & TTAR.TR2UK(TTAR.TARIH) & "' AS a_mdate, "
        SQL = SQL & " '" & Date.Now.ToShortTimeString & "' AS a_mtime, "
        SQL = SQL & " 0 AS a_bloke"
        ' There is no WHERE clause, so one row is inserted for each stock item.
        SQL = SQL & " FROM " & KUL.tfrm & "stok AS S"
        SQL_KOS(SQL)

        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Enter moves focus to the search button, and marking the key handled keeps it from reaching
    ''' the text box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With an empty code, this switches to new-record mode and proposes TSAY.MAX_Ambar(0) as the
    ''' code, leaving the other fields as they are. Otherwise it loads the row whose code matches
    ''' exactly, or clears the form for a new record with that code.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        K_ID.Tag = ""
        If Trim(TextBox1.Text) = "" Then
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
            TextBox1.Text = TSAY.MAX_Ambar(0)
            Exit Sub
        End If

        SQL = ""
        SQL = "Select " & ALANLAR
        SQL = SQL & " From " & TABLO
        SQL = SQL & " Where a_kod = N'" & TIRNAK(TextBox1.Text) & "'"
        ' Only row 0 is read; B_KAYIT keeps codes unique.
        TBL = SQL_TABLO(SQL, "T", False, False, False)
        If TBL.Rows.Count <> 0 Then
            '  BUL----------------------------------------------------------------
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            ' K_ID now holds the id that B_KAYIT's UPDATE and B_SIL's checks rely on.
            K_ID.Text = NULA(TBL, 0, "a_id")
            TextBox2.Text = Trim(NULA(TBL, 0, "a_adi"))
            CDEPO.Text = NULA(TBL, 0, "a_tip")
            TextBox3.Tag = NULN(TBL, 0, "a_subeid")
            ' The displayed text is "code / name" from two VT_BILGI lookups by id, and the Tag
            ' keeps the id that is actually saved.
            TextBox3.Text = VT_BILGI(KUL.tfrm + "sube", "a_id", "a_kod", NULN(TBL, 0, "a_subeid"))
            TextBox3.Text = TextBox3.Text + " / " + VT_BILGI(KUL.tfrm + "sube", "a_id", "a_adi", NULN(TBL, 0, "a_subeid"))

            TextBox10.Tag = NULN(TBL, 0, "a_cari_id")
            TextBox10.Text = VT_BILGI(KUL.tfrm + "cari", "a_id", "a_kod", NULN(TBL, 0, "a_cari_id"))
            TextBox10.Text = TextBox10.Text + " / " + VT_BILGI(KUL.tfrm + "cari", "a_id", "a_adi", NULN(TBL, 0, "a_cari_id"))

            TextBox4.Text = NULA(TBL, 0, "a_Adres1")
            TextBox9.Text = NULA(TBL, 0, "a_Adres2")
            TextBox5.Text = NULA(TBL, 0, "a_Adres3")
            TextBox6.Text = NULA(TBL, 0, "a_telefon")
            TextBox7.Text = NULA(TBL, 0, "a_vda")
            TextBox8.Text = NULA(TBL, 0, "a_vno")

        Else
            ' YENI KAYIT---------------------------------------------------------------
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox3.Tag = ""
            TextBox10.Tag = ""
            TextBox10.Text = ""
            TextBox4.Text = ""
            TextBox9.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            ' Index 2 is the third item added in Load, XL_DEPOTALI, which is the default type.
            CDEPO.SelectedIndex = 2

        End If
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Opens the A_YARDIM lookup loaded with "AMBAR_Y". A returned code goes into TextBox1 and the
    ''' search runs. The dialog is disposed after KOD is read, because a form shown with ShowDialog
    ''' is not disposed on close.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim FRM As New A_YARDIM
        Dim DUR As String
        FRM.YUKLE("AMBAR_Y")
        FRM.ShowDialog()
        DUR = FRM.KOD
        If DUR <> "" Then
            TextBox1.Text = DUR
            B_BUL_Click(sender, e)
        End If
        FRM.Dispose()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Checks that code and name are filled and the central-depot rule holds, then either inserts
    ''' or updates depending on KKON.Text.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        Dim TBL1 As New DataTable
        Dim NUM As Double = 0
        '-Kod ve Isim Hanelerinin Bos Olup Olmadigini Kontrol Ediyoruz...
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
        If CDEPO.Text = XL_DEPOMERKEZ Then
            SQL = ""
            SQL = "SELECT " & ALANLAR
            SQL = SQL & " FROM " & TABLO
            ' At most one row may have the central type. Rows with the same code are excluded, so
            ' re-saving the current central depot under its own code passes.
            SQL = SQL & " WHERE a_kod <> N'" & TIRNAK(TextBox1.Text) & "' AND a_tip = N'" & XL_DEPOMERKEZ & "'"
            TBL1 = SQL_TABLO(SQL, "T", False, False, False)
            If TBL1.Rows.Count <> 0 Then
                SORU("Uyarı", "Sadece 1 Tane Merkez Depo Olabilir.", "T")
                TextBox2.Focus()
                Exit Sub
            End If
        End If


        '----------------------------------------------------------------------------------
        '--ISIM KARTI YENI KARTSA...
        '----------------------------------------------------------------------------------
        If KKON.Text = X_YENI_KAYIT Then


            '---ISME GORE BUL (HER ISIM BASKA OLMALIDIR--------------------------------
            SQL = ""
            ' A new record must have a name that no existing row has.
            SQL = "SELECT " & ALANLAR
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_adi = N'" & TIRNAK(TextBox2.Text) & "'"
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Aynı isimli iki farklı ambar olamaz.", "T")
                TextBox2.Focus()
                Exit Sub
            End If

            '---KODA GORE BUL (HER KOD BASKA OLMALIDIR--------------------------------
            SQL = ""
            SQL = "SELECT " & ALANLAR
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_kod = N'" & TIRNAK(TextBox1.Text) & "'"
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                TextBox1.Focus()
                Exit Sub
            End If

            ' The value returned here becomes a_id for the new row and is also passed to
            ' Ambar_stok.
            NUM = TSAY.MAX_Ambar(1)
            SQL = ""
            ' An INSERT ... SELECT with no FROM clause yields exactly one row built from the
            ' literals.
            SQL = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
            SQL = SQL & " Select " & NUM & " as a_id,"
            SQL = SQL & " N'" & TIRNAK(TextBox1.Text) & "' as a_kod,"
            SQL = SQL & " N'" & TIRNAK(TextBox2.Text) & "' as a_adi,"
            SQL = SQL & " N'" & KUL.KOD & "' as a_cuser,"
            SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_cdate,"
            SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "' as a_ctime,"
            SQL = SQL & " N'" & KUL.KOD & "' as a_muser,"
            SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_mdate,"
            SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "' as a_mtime, "
            SQL = SQL & " N'" & TIRNAK(CDEPO.Text) & "' as a_tip, "
            ' Val turns an empty Tag into 0, so "no branch" is stored as 0, the same as after
            ' SimpleButton2.
            SQL = SQL & "   " & Val(TextBox3.Tag) & "  as a_subeid,"
            SQL = SQL & "   " & Val(TextBox10.Tag) & "  as a_cari_id,"
            SQL = SQL & " N'" & TIRNAK(TextBox4.Text) & "' as a_adres1,"
            SQL = SQL & " N'" & TIRNAK(TextBox9.Text) & "' as a_adres2,"
            SQL = SQL & " N'" & TIRNAK(TextBox5.Text) & "' as a_adres3,"
            SQL = SQL & " N'" & TIRNAK(TextBox6.Text) & "' as a_telefon,"
            SQL = SQL & " N'" & TIRNAK(TextBox8.Text) & "' as a_vno,"
            SQL = SQL & " N'" & TIRNAK(TextBox7.Text) & "' as a_vda"
            ' Stock rows are seeded only if the insert reported success, but the form is cleared
            ' either way. temizle leaves KKON in new-record mode.
            If SQL_KOS(SQL) Then
                Call Ambar_stok(NUM)
            End If
            Call temizle()
            TextBox1.Focus()
            Exit Sub
        End If

        '----------------------------------------------------------------------------------
        '--ISIM KARTI ESKIKARTSA...
        '----------------------------------------------------------------------------------
        If KKON.Text = X_ESKI_KAYIT Then


            ' Both duplicate checks exclude the record's own a_id, so keeping an unchanged name or
            ' code passes.
            SQL = ""
            SQL = "SELECT a_id, a_kod"
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_id <> " & K_ID.Text & " AND a_adi = N'" & TIRNAK(TextBox2.Text) & "'"
            TBL = SQL_TABLO(SQL, "T", False, False, False)

            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Aynı isimli iki farklı ambar olamaz.", "T")
                TextBox2.Focus()
                Exit Sub
            End If

            SQL = ""
            SQL = "SELECT a_id, a_kod"
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & TIRNAK(TextBox1.Text) & "'"
            TBL = SQL_TABLO(SQL, "T", False, False, False)

            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                TextBox1.Focus()
                Exit Sub
            End If

            '--ESKI KAYIT DUZELTILIYOR.
            SQL = ""
            ' Creation user, date and time are not touched, so only the modification stamps
            ' change.
            SQL = "UPDATE " & TABLO & " SET a_kod = N'" & TIRNAK(TextBox1.Text) & "',"
            SQL = SQL & " a_adi     = N'" & TIRNAK(TextBox2.Text) & "',"
            SQL = SQL & " a_tip     = N'" & TIRNAK(CDEPO.Text) & "',"
            SQL = SQL & " a_subeid  = " & Val(TextBox3.Tag) & " ,"
            SQL = SQL & " a_muser   = N'" & KUL.KOD & "',"
            SQL = SQL & " a_mdate   = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            SQL = SQL & " a_mtime   = N'" & Date.Now.ToShortTimeString & "',"
            SQL = SQL & " a_cari_id =  " & Val(TextBox10.Tag) & " ,"
            SQL = SQL & " a_adres1  = N'" & TIRNAK(TextBox4.Text) & "',"
            SQL = SQL & " a_adres2  = N'" & TIRNAK(TextBox9.Text) & "' ,"
            SQL = SQL & " a_adres3  = N'" & TIRNAK(TextBox5.Text) & "' ,"
            SQL = SQL & " a_telefon = N'" & TIRNAK(TextBox6.Text) & "' ,"
            SQL = SQL & " a_vda     = N'" & TIRNAK(TextBox7.Text) & "',"
            SQL = SQL & " a_vno     = N'" & TIRNAK(TextBox8.Text) & "' "
            SQL = SQL & " WHERE a_id=" & K_ID.Text & ""

            ' The result is not checked: the form is cleared and reset to new-record mode either
            ' way.
            SQL_KOS(SQL)
            Call temizle()
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            TextBox1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Requires delete permission and a loaded record, and refuses if movements exist. It then asks
    ''' for confirmation, logs, deletes the ambar row and finally removes its stokdeg rows.
    ''' </summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        Dim TBL1 As New DataTable
        Dim YAZI As String = ""
        '--------------------------------------------------______________________________________
        If Not Kayit_Silebilirmi(Me) Then
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        SQL = ""
        SQL = " SELECT a_ambid, a_giren, a_cikan"
        SQL = SQL & " FROM " & KUL.tfrm & "stokdeg"
        ' Only stokdeg rows where both entries and exits are non-zero block the delete. A row with
        ' giren 5 and cikan 0 does not match here.
        SQL = SQL & " WHERE (a_ambid = " & Val(K_ID.Text) & ") AND (a_giren <> 0) AND (a_cikan <> 0)"
        TBL = SQL_TABLO(SQL, "T", False, False, False)
        If TBL.Rows.Count <> 0 Then
            SORU("Uyarı", "işlem gören depo kaydı silinemez.", "T")
            Exit Sub
        End If

        SQL = ""
        ' TOP 1 is enough because only existence matters. These three checks use the KUL.tper
        ' prefix rather than KUL.tfrm.
        SQL = "SELECT  TOP 1 a_ambar_id"
        SQL = SQL & " FROM " & KUL.tper & "stkcmas"
        SQL = SQL & " WHERE(a_ambar_id = " & Val(K_ID.Text) & ")"
        TBL1 = SQL_TABLO(SQL)
        If TBL1.Rows.Count > 0 Then
            SORU("Uyarı", "işlem gören depo kaydı silinemez.", "T")
            Exit Sub
        End If
        SQL = ""
        SQL = "SELECT  TOP 1 a_ambar_id"
        SQL = SQL & " FROM " & KUL.tper & "stkgmas"
        SQL = SQL & " WHERE(a_ambar_id = " & Val(K_ID.Text) & ")"
        TBL1 = SQL_TABLO(SQL)
        If TBL1.Rows.Count > 0 Then
            SORU("Uyarı", "işlem gören depo kaydı silinemez.", "T")
            Exit Sub
        End If
        SQL = ""
        SQL = "SELECT  TOP 1 a_ambar_id"
        SQL = SQL & " FROM " & KUL.tper & "stkhmas"
        SQL = SQL & " WHERE(a_ambar_id = " & Val(K_ID.Text) & ")"
        TBL1 = SQL_TABLO(SQL)
        If TBL1.Rows.Count > 0 Then
            SORU("Uyarı", "işlem gören depo kaydı silinemez.", "T")
            Exit Sub
        End If

        ' Continues only when the answer equals XL_Evet.
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then
            Exit Sub
        End If

        ' The code and name are read before the DELETE so that Sil_Log can still record them.
        SQL = ""
        SQL = "SELECT  a_id, a_kod, a_adi"
        SQL = SQL & " FROM " & KUL.tfrm & "ambar"
        SQL = SQL & " WHERE(a_id = " & Val(K_ID.Text) & ")"

        TBL1 = SQL_TABLO(SQL, "T", False, False, False)
        YAZI = ""
        Sil_Log("Ambar Kartı", "Silindi", 3, Val(K_ID.Text), NULA(TBL1, 0, "a_kod"), "", NULA(TBL1, 0, "a_adi"), YAZI)

        SQL = ""
        SQL = "Delete From " & TABLO & " Where a_id = " & Val(K_ID.Text) & ""
        ' The stokdeg rows are deleted only when the ambar delete succeeded.
        If SQL_KOS(SQL, False) Then
            'Ambar Sil
            SQL = ""
            SQL = " DELETE "
            SQL = SQL & " FROM " & KUL.tfrm & "stokdeg"
            SQL = SQL & " WHERE (a_ambid = " & Val(K_ID.Text) & ")"
            SQL_KOS(SQL, False)
        End If

        ' After a delete the mode is the existing-record mode, so B_YENI clears the form without
        ' prompting.
        Call B_YENI_Click(sender, e)


    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, after calling U_YONET.CIKART with the form's title,
    ''' which FormClosing also does.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        U_YONET.CIKART("Ambar Tanımları")
        Me.Visible = False
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Asks for confirmation only when already in new-record mode. From a loaded record it clears
    ''' the form straight away and resets the mode.
    ''' </summary>
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then
                Exit Sub
            End If
        End If
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""

        TextBox3.Text = ""
        TextBox3.Tag = ""

        TextBox10.Tag = ""
        TextBox10.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        CDEPO.SelectedIndex = 2
        TextBox1.Focus()
    End Sub

    Private Sub AMBAR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Ambar Tanımları")
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see keys before its controls do. The order in which the CDEPO items
    ''' are added fixes index 2 as XL_DEPOTALI, the default used elsewhere.
    ''' </summary>
    Private Sub AMBAR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TABLO = KUL.tfrm & "ambar"
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)

        CDEPO.Items.Clear()
        CDEPO.Items.Add(XL_DEPOMERKEZ)
        CDEPO.Items.Add(XL_DEPOREZERV)
        CDEPO.Items.Add(XL_DEPOTALI)
        CDEPO.SelectedIndex = 2
        ' LISAN YÜKLEMESİ
        Lisan_Yukle("T-SET", Me)

    End Sub

    ''' <summary>
    ''' Unlike B_YENI, this never prompts and does not change KKON, so callers set the mode
    ''' themselves.
    ''' </summary>
    Public Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox3.Tag = ""
        TextBox10.Tag = ""
        TextBox10.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        CDEPO.SelectedIndex = 2
        K_ID.Text = ""
    End Sub

  
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress

        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True

            TextBox4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' F5 runs the search and F3 jumps to L_1 to open the lookup; any other key leaves through Exit
    ''' Sub.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                B_BUL_Click(sender, e)
                Exit Sub
            Case Keys.F3
                GoTo L_1
        End Select
        Exit Sub
L_1:

        B_ARA_Click(sender, e)
        TextBox1.Focus()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SQL As String
        Dim TBL As New DataTable
        SQL = ""
        ' The firm name is added as a constant column on every row for the r_ambar.frx report.
        SQL = SQL & "SELECT a_kod, a_adi, N'" & TIRNAK(KUL.FIRAD) & "' as firma"
        SQL = SQL & " FROM dbo." & KUL.tfrm & "ambar"
        TBL = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim FRM As New FR_Goster
        FRM.R_TUR = "DATA"
        FRM.R_DOSYA = "r_ambar.frx"
        FRM.R_VERI = TBL
        FRM.R_SQL = ""
        ' The report form is shown modeless as a child of F_ANA, so it is not disposed here.
        FRM.MdiParent = F_ANA
        FRM.Show()
        FARE(Me, 0)
        TextBox1.Focus()

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The current id is passed as Val(K_ID.Text), which is 0 when no record is loaded.
        INFO_GORSER(KUL.tfrm & "ambar", "K", 0, Val(K_ID.Text))
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("AMBAR.html")
    End Sub

    ''' <summary>
    ''' Copies the loaded record to the database in KUL.Y_SQL. It needs a saved record, a backup
    ''' connection and a non-zero id.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        ' Yedekleme islemi yap.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Yeni kayıtlar kaydedilmeden yedeklenemz..", "T")
            TextBox2.Focus()
            Exit Sub
        End If
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox2.Focus()
            Exit Sub
        End If
        If Val(K_ID.Text) = 0 Then
            SORU("Uyarı", "Yedeklenmek istenilen kayıt belirtilmemiş.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        Dim YEDEK As New transfer()
        Dim Yedek_Kod As New transfer.Depo_Kopyala
        ' Source and target connections are set before Init, and Init is called before
        ' Kopyala_Depo.
        Yedek_Kod.KB_SQL = B_SQL
        Yedek_Kod.HB_SQL = KUL.Y_SQL
        Yedek_Kod.Init()

        Yedek_Kod.Kopyala_Depo(Val(K_ID.Text))
        ' On failure only zet_Sonuc values 1 and 2 show zet_Bilgi; any other value shows nothing.
        ' On success the new id is shown.
        If Yedek_Kod.zet_Islem = False Then
            If Yedek_Kod.zet_Sonuc = 1 Then
                SORU("Uyarı", Yedek_Kod.zet_Bilgi, "T")
                TextBox2.Focus()
            End If
            If Yedek_Kod.zet_Sonuc = 2 Then
                SORU("Uyarı", Yedek_Kod.zet_Bilgi, "T")
                TextBox2.Focus()
            End If
        Else
            SORU("Bilgi", Sozlukde_Bul("Kayıt Yedeklendi. Yeni Id Numarası :  ", L_LISAN) & Yedek_Kod.Yeni_ID, "T")
            TextBox2.Focus()
        End If
        Exit Sub
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim frm As New Ambar_Nakil
        frm.ShowDialog()
        frm.Dispose()


    End Sub

    ''' <summary>
    ''' A picked branch sets the text to "code / name" and the Tag to its id; cancelling leaves both
    ''' as they were.
    ''' </summary>
    Private Sub B_SBBUL_Click(sender As Object, e As EventArgs) Handles B_SBBUL.Click
        Dim FRM As New A_YARDIM
        Dim DUR As String
        FRM.YUKLE("SUBE_Y")
        FRM.ShowDialog()
        DUR = FRM.KOD
        If DUR <> "" Then
            TextBox3.Text = FRM.KOD & " / " & FRM.ADI
            TextBox3.Tag = FRM.ID
        End If
        FRM.Dispose()
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as the branch picker, but for the account held in TextBox10.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim FRM As New CARI_Y
        Dim DUR As String
        FRM.ShowDialog()
        DUR = FRM.KOD
        If DUR <> "" Then
            TextBox10.Text = FRM.KOD & " / " & FRM.ADI
            TextBox10.Tag = FRM.ID
        End If
        FRM.Dispose()
        TextBox10.Focus()
    End Sub

    ''' <summary>
    ''' Up and Down arrows walk the field order TextBox2, 4, 9, 5, 6, 7, 8, the same chain that
    ''' Enter follows.
    ''' </summary>
    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBox9_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox4.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            TextBox5.Focus()
        End If
    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            TextBox5.Focus()
        End If
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox9.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            TextBox6.Focus()

        End If
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            TextBox7.Focus()
        End If
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            TextBox7.Focus()
        End If
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox6.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            TextBox8.Focus()
        End If
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            TextBox8.Focus()
        End If

    End Sub

    Private Sub TextBox8_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            TextBox8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the last field moves focus to the save button, which ends the chain.
    ''' </summary>
    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            B_KAYIT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The Tag is set to "0" so that Val gives 0 on save, the same as an empty Tag.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        TextBox3.Text = ""
        TextBox3.Tag = "0"
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        TextBox10.Text = ""
        TextBox10.Tag = "0"
    End Sub
End Class
