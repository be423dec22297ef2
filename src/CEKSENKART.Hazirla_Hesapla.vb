' Prepares the cheque and note card form, keeps its local-currency and foreign-currency amounts in
' step, and wires its lookup buttons, grids and shortcut keys. HAZIRLAN runs first: it reads the
' operation type ISTUR, either loads an existing card through Duzelt_Incele or starts a new
' record, and sets which action buttons are enabled from XISLEM. GIZLE_GOSTER then enables only
' the fields that fit the card group held in FTUR.Tag. HESAPLA is the shared amount calculator
' that the currency list and the lost-focus handlers of the three amount fields call. Other
' handlers open child forms for payment place, cash or bank account, payroll, collection and new
' cards, passing the current card id held in KKON.Tag.
Imports eyaz.eyazdll4

Partial Public Class CEKSENKART
    Inherits System.Windows.Forms.Form

    Public Sub HAZIRLAN()
        ' Sets up the form for the operation type in ISTUR. When KRTID already names a card it
        ' only loads that card and returns, so the button setup for XISLEM and the CHK.BUL_ID call
        ' at the end are skipped on that path.
        Dim SQLSTR As String = ""
        Dim T As New DataTable
        Dim T1 As New DataTable
        Dim XUR As Long = 0
        '*********
        '  FTUR.Tag : islem turunu temsil eder
        '*********
        SQLSTR = "SELECT   a_id, a_grp, a_adi, a_durumid, a_cs"
        SQLSTR &= " FROM " & KUL.tper & "csistur"
        SQLSTR &= " WHERE(a_id = " & ISTUR & ")"
        T = SQL_TABLO_2005(B_SQL, SQLSTR)
        ' FTUR.Tag first takes the a_cs value of the operation type; for types 1 to 4 and 37 to 40
        ' it is overwritten below with the card group id.
        FTUR.Tag = NULA(T, 0, "a_cs")

        If KRTID <> 0 Then
            Duzelt_Incele(BRD_D_I, KRTID)
            Exit Sub
        End If

        ' Only types 1 to 4 and 37 to 40 start a new record here; types 12, 22 and 34 only reveal
        ' the collection group, and every other listed type does nothing in this block.
        Select Case ISTUR
            Case 1, 2, 3, 4, 37, 38, 39, 40
                ' Types 37 to 40 share the card groups of 1 to 4, so each is reduced by 36 before
                ' the group lookup; for example ISTUR 39 reads group 3.
                XUR = ISTUR
                If XUR = 37 Then XUR = 1
                If XUR = 38 Then XUR = 2
                If XUR = 39 Then XUR = 3
                If XUR = 40 Then XUR = 4
                SQLSTR = ""
                SQLSTR = "SELECT a_id, a_adi, a_cs"
                SQLSTR &= " FROM " & KUL.tper & "cskrtgrp"
                SQLSTR &= " WHERE a_id = " & XUR & ""
                T1 = SQL_TABLO_2005(B_SQL, SQLSTR)
                ' After this line FTUR.Tag holds the group id from 1 to 4 that GIZLE_GOSTER tests,
                ' and L_CSTUR shows the group's a_cs value.
                FTUR.Tag = NULN(T1, 0, "a_id")
                FTUR.Text = Sozlukde_Bul(NULA(T1, 0, "a_adi"), L_LISAN)
                L_CSTUR.Text = NULA(T1, 0, "a_cs")

                ' TAB_IZIN is true only while the tab is switched in code and is cleared straight
                ' after, so it holds for this one switch alone.
                TAB_IZIN = True
                TabControl1.SelectedTab = TabControl1.TabPages(1)
                TAB_IZIN = False

                Yeni_Kayit()
                TB_VTAR.Focus()
                Me.Tag = "BF"
                ' Fills the debtor name, tax office, tax number and identity number of the new
                ' card from the X values already set on the form; the identity number is trimmed.
                TM_BORCLU.Metin.Text = XBORCLUSU
                TM_VDA.Metin.Text = XVDAIRE
                TM_VNO.Metin.Text = XVNOSU
                TN_TCNO.Metin.Text = Trim(XTCNO)

                GIZLE_GOSTER()
                TB_VTAR.Focus()
                ' Clicking B_F5 fills the portfolio number with the next id after the highest one
                ' in cskart, so each new card opens with a number already proposed.
                B_F5.PerformClick()
            Case 5, 41
            Case 6, 42
            Case 7
            Case 8
            Case 9
            Case 10
            Case 11
            Case 12
                GrpB_Tahsil.Visible = True
            Case 13
            Case 14
            Case 15
            Case 16
            Case 17
            Case 18
            Case 19
            Case 20
            Case 21
            Case 22
                GrpB_Tahsil.Visible = True
            Case 23
            Case 24
            Case 25
            Case 26
            Case 27
            Case 28
            Case 29
            Case 30
            Case 31
            Case 32
            Case 33
            Case 34
                GrpB_Tahsil.Visible = True
            Case 35
            Case 36
            Case 43
        End Select



        ' Each mode enables only the buttons it needs; in SEC mode B_BUL is also clicked so the
        ' list is loaded as soon as the form opens.
        Select Case XISLEM
            Case "EKLE"
                B_SEC.Enabled = False
                B_DUZELT.Enabled = False
                B_INCELE.Enabled = False
                B_YAZDIR.Enabled = False
                B_BRDAC.Enabled = False
            Case "SEC"
                B_SEC.Enabled = True
                B_DUZELT.Enabled = False
                B_INCELE.Enabled = True
                B_YAZDIR.Enabled = False
                B_BRDAC.Enabled = False
                B_BUL.PerformClick()
            Case "DUZELT"
                B_SEC.Enabled = False
                B_DUZELT.Enabled = True
                B_INCELE.Enabled = False
                B_YAZDIR.Enabled = False
                B_BRDAC.Enabled = True
            Case "INCELE"
                B_SEC.Enabled = False
                B_DUZELT.Enabled = False
                B_INCELE.Enabled = True
                B_YAZDIR.Enabled = False
                B_BRDAC.Enabled = True

        End Select

        TB_VTAR.Focus()
        CHK.BUL_ID(XCARID)

    End Sub

    ''' <summary>
    ''' Enables the fields of one card group at a time and sets where the Enter key moves next.
    ''' Group 1 uses the bank, branch, account and IBAN fields, group 3 uses the bank picker, and
    ''' groups 2 and 4 use the guarantor and stamp count fields. A group other than these four
    ''' leaves every field as it was.
    ''' </summary>
    Public Sub GIZLE_GOSTER()
        'Teminat Tutar Alın
        If Val(FTUR.Tag) = 1 Or Val(FTUR.Tag) = 37 Then
            TB_BANKID.Enabled = False
            BT_BANKID.Enabled = False
            LB_BANKID.Enabled = False
            TM_KEFIL1.Enabled = False
            TM_KEFIL2.Enabled = False
            TN_PULADET.Enabled = False
            ' Enter on the amount moves to the bank name because bank details are the next fields
            ' to fill for this group.
            TN_TUTAR.ENT_GIT = TM_BANKA


            TM_BANKA.Enabled = True
            TM_SUBESI.Enabled = True
            TM_HESABI.Enabled = True
            TM_IBAN.Enabled = True
        End If

        'Teminat Senedi
        If Val(FTUR.Tag) = 2 Or Val(FTUR.Tag) = 38 Then
            TB_BANKID.Enabled = False
            BT_BANKID.Enabled = False
            LB_BANKID.Enabled = False
            TM_KEFIL1.Enabled = True
            TM_KEFIL2.Enabled = True
            TN_PULADET.Enabled = True
            TN_PULADET.ENT_GIT = B_KAYDET
            TM_BANKA.Enabled = False
            TM_SUBESI.Enabled = False
            TM_HESABI.Enabled = False
            TM_IBAN.Enabled = False

        End If

        If Val(FTUR.Tag) = 3 Or Val(FTUR.Tag) = 39 Then
            'Kendi Çeki
            TB_BANKID.Enabled = True
            BT_BANKID.Enabled = True
            LB_BANKID.Enabled = True
            TB_BANKID.ENT_GIT = B_KAYDET
            TM_KEFIL1.Enabled = False
            TM_KEFIL2.Enabled = False
            TN_PULADET.Enabled = False
            ' For own cheques Enter goes from the amount to the bank picker and from there to
            ' save.
            TN_TUTAR.ENT_GIT = TB_BANKID
            TM_BANKA.Enabled = False
            TM_SUBESI.Enabled = False
            TM_HESABI.Enabled = False
            TM_IBAN.Enabled = False
        End If

        If Val(FTUR.Tag) = 4 Or Val(FTUR.Tag) = 40 Then
            ' Borç Senedi
            TB_BANKID.Enabled = False
            BT_BANKID.Enabled = False
            LB_BANKID.Enabled = False
            TM_KEFIL1.Enabled = True
            TM_KEFIL2.Enabled = True
            TN_PULADET.Enabled = True
            TN_PULADET.ENT_GIT = B_KAYDET
            TM_BANKA.Enabled = False
            TM_SUBESI.Enabled = False
            TM_HESABI.Enabled = False
            TM_IBAN.Enabled = False
        End If
    End Sub

    Private Sub CB_DOVID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_DOVID.SelectedIndexChanged
        ' A currency id of 0 means the local currency, so the rate is fixed at 1 and locked; any
        ' other currency is enabled and given the rate that Kur_Getir returns for that currency
        ' and the issue date in TB_TANTAR, with "S" as the third argument.
        If Val(CB_DOVID.SelectedValue) = 0 Then
            TN_DOVKUR.Enabled = False
            TN_DOVKUR.TextBox1.Text = "1"
        Else
            TN_DOVKUR.Enabled = True
            TN_DOVKUR.TextBox1.Text = Kur_Getir(CLng(Val(CB_DOVID.SelectedValue)), TB_TANTAR.TextBox1.Text, "S")

        End If
        HESAPLA("KUR")

    End Sub

    ''' <summary>
    ''' Recalculates one amount from the other two; Yer names the field that just changed. "KUR" and
    ''' "DOV" recompute the local amount as foreign amount times rate, and "TL" recomputes the
    ''' foreign amount as local amount divided by rate. For example a foreign amount of 100 at a
    ''' rate of 30.5 gives 3,050, and 3,050 at a rate of 30.5 gives back 100; each result is passed
    ''' through kurus before it is written.
    ''' </summary>
    Public Sub HESAPLA(ByVal Yer As String)
        ' In local currency both amounts must match, so a non-zero local amount is copied into the
        ' foreign amount, and otherwise the foreign amount is copied back into the local amount.
        If Val(CB_DOVID.SelectedValue) = 0 Then
            TN_DOVKUR.TextBox1.Text = "1"
            If TN_TUTAR.D_Deger <> 0 Then
                TN_DOVTUT.TextBox1.Text = TN_TUTAR.TextBox1.Text
            Else
                TN_TUTAR.TextBox1.Text = TN_DOVTUT.TextBox1.Text
            End If

        End If

        Select Case Yer
            Case "KUR"
                TN_TUTAR.TextBox1.Text = kurus(TN_DOVTUT.D_Deger * TN_DOVKUR.D_Deger)
            Case "DOV"
                TN_TUTAR.TextBox1.Text = kurus(TN_DOVTUT.D_Deger * TN_DOVKUR.D_Deger)
            Case "TL"
                ' With a rate of zero the division is skipped and the foreign amount stays as it
                ' was.
                If TN_DOVKUR.D_Deger <> 0 Then TN_DOVTUT.TextBox1.Text = kurus(TN_TUTAR.D_Deger / TN_DOVKUR.D_Deger)
        End Select
    End Sub

    ''' <summary>
    ''' Each amount field calls HESAPLA with its own tag when it loses focus, so the value the user
    ''' just typed is kept and the other one is recalculated.
    ''' </summary>
    Private Sub TN_DOVKUR_xEYAZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TN_DOVKUR.xEYAZ_LostFocus
        HESAPLA("KUR")
    End Sub

    Private Sub TN_DOVTUT_xEYAZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TN_DOVTUT.xEYAZ_LostFocus
        HESAPLA("DOV")
    End Sub

    Private Sub TN_TUTAR_xEYAZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TN_TUTAR.xEYAZ_LostFocus
        HESAPLA("TL")
    End Sub

    Private Sub TM_PNOSU_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM_PNOSU.Load

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' KOD is cleared before the dialog opens, so an empty KOD afterwards means nothing was
        ' chosen and the payment place is left unchanged.
        Dim FS As New ODEME_YERI
        FS.KOD = ""
        FS.ShowDialog()
        If FS.KOD <> "" Then
            TM_ODEYER.Metin.Text = FS.KOD
        End If
        FS.Dispose()
        TM_ODEYER.Focus()
    End Sub

    Private Sub TM_PNOSU_xEYAZ_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TM_PNOSU.xEYAZ_GotFocus

    End Sub

    ''' <summary>
    ''' F5 proposes the next number after the highest card id, F6 puts in a generated EAN13 barcode,
    ''' and F7 passes the current text to Kod_URET_2005 together with the cskart table and its
    ''' a_portno column.
    ''' </summary>
    Private Sub TM_PNOSU_xEYAZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TM_PNOSU.xEYAZ_KeyDown
        If e.KeyCode = Keys.F5 Then
            TM_PNOSU.Metin.Text = NULN(SQL_TABLO_2005(B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & KUL.tper & "cskart"), 0, "EB") + 1
        End If
        If e.KeyCode = Keys.F6 Then
            TM_PNOSU.Metin.Text = BARKOD_URET("EAN13")
        End If
        If e.KeyCode = Keys.F7 Then
            TM_PNOSU.Metin.Text = Kod_URET_2005(B_SQL, TM_PNOSU.Metin.Text, KUL.tper & "cskart", "a_portno")
        End If
    End Sub

    ''' <summary>
    ''' Adds up the TUTAR column of the selected grid rows only and shows the total with thousands
    ''' separators and two decimals; for example selected amounts of 1,000 and 234.5 show as
    ''' 1,234.50.
    ''' </summary>
    Public Sub toplam_bul()
        Dim sayac As Integer = 0
        Dim tutar As Double = 0
        For sayac = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(sayac).Selected Then
                tutar = tutar + XGrid1.X_NULD(sayac, "TUTAR")
            End If
        Next
        Label7.Text = Format(tutar, "##,###.#0")
    End Sub

    ''' <summary>
    ''' The grid's focus, click and mouse events and the select-all and clear buttons all recompute
    ''' the total, so the label follows the selection.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        toplam_bul()
    End Sub

    Private Sub XGrid1_XGrid_FocusedColumnChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        toplam_bul()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        XGrid1.GridView1.SelectAll()
        toplam_bul()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        XGrid1.GridView1.ClearSelection()
        toplam_bul()

    End Sub

    Private Sub XGrid1_XGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        toplam_bul()
    End Sub

    Private Sub XGrid1_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        toplam_bul()
    End Sub

    Private Sub B_F5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_F5.Click
        TM_PNOSU.Metin.Text = NULN(SQL_TABLO_2005(B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & KUL.tper & "cskart"), 0, "EB") + 1
    End Sub

    Private Sub TM_ODEYER_xEYAZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TM_ODEYER.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            SimpleButton1.PerformClick()
        End If
    End Sub

    Private Sub XGrid2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid2.Load

    End Sub

    ''' <summary>
    ''' Reads the payroll id of the selected row in XGrid2; if no row is selected or reading it
    ''' throws, the id counts as 0 and a warning is shown instead of a form.
    ''' </summary>
    Private Sub B_BRDAC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BRDAC.Click
        Dim XBRDID As Long = 0
        Try
            XBRDID = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "BrdId")
        Catch ex As Exception
            XBRDID = 0
        End Try
        If XBRDID = 0 Then
            MKUTU("Bordrosu Açılacak Evrak Seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If
        Dim FS As New CEKSENBOMAS
        ' The payroll form opens without blocking and is then loaded in "D" mode for the chosen
        ' payroll.
        FS.Show()
        FS.Duzelt_Incele("D", XBRDID)
    End Sub

    Private Sub XGrid2_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid2.XGrid_DoubleClick
        B_BRDAC.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the lookup for cash accounts or bank accounts, depending on which radio button is
    ''' checked; the chosen id goes into L_KasBank.Tag and "code / name" into its text. An empty KOD
    ''' means the lookup was closed without a choice, and with neither option checked nothing
    ''' happens.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If RadioButton1.Checked = True Then
            Dim FRM As New A_YARDIM
            FRM.YUKLE("KASA_Y")
            FRM.ShowDialog()
            If FRM.KOD <> "" Then
                L_KasBank.Tag = Val(FRM.ID)
                L_KasBank.Text = FRM.KOD & " / " & FRM.ADI
            End If
            FRM.Dispose()
        ElseIf RadioButton2.Checked Then
            Dim FRM As New A_YARDIM
            FRM.YUKLE("BANKA_Y")
            FRM.ShowDialog()
            If FRM.KOD <> "" Then
                L_KasBank.Tag = Val(FRM.ID)
                L_KasBank.Text = FRM.KOD & " / " & FRM.ADI
            End If
            FRM.Dispose()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Switching between cash and bank clears the chosen account, so an id of one kind is never
    ''' kept under the other.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        L_KasBank.Tag = 0
        L_KasBank.Text = ""
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        L_KasBank.Tag = 0
        L_KasBank.Text = ""
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Looks for other cards that share this debtor, and returns True and shows the result group
    ''' when any are found. All three of debtor, identity number and tax number must be filled in,
    ''' and only operation types 1 and 2 are searched; in every other case the result is False.
    ''' </summary>
    Public Function Emniyet_Bul() As Boolean
        Dim SQLSTR As String = ""
        Dim T As New DataTable
        Emniyet_Bul = False
        If Trim(TM_BORCLU.Metin.Text) <> "" And Trim(TN_TCNO.Metin.Text) <> "" And Trim(TM_VNO.Metin.Text) <> "" Then
            If Val(ISTUR) = 1 Or Val(ISTUR) = 2 Then
                '*******************
                '   islem türü çek ise
                '*******************
                SQLSTR = ""
                SQLSTR = "SELECT "
                SQLSTR &= " cskart.a_borclu, "
                SQLSTR &= " cskart.a_tcnosu, "
                SQLSTR &= " cskart.a_vnosu, "
                SQLSTR &= " cskart.a_id, "
                SQLSTR &= " cskrtgrp.a_adi AS b_tur, "
                SQLSTR &= " cari.a_kod AS c_kod, "
                SQLSTR &= " cari.a_adi AS c_adi, "
                SQLSTR &= " cskart.a_vadetar, "
                SQLSTR &= " cskart.a_tanzimtar, "
                SQLSTR &= " cskart.a_portno, "
                SQLSTR &= " cskart.a_serino, "
                SQLSTR &= " cskart.a_tutar "
                SQLSTR &= " FROM "
                SQLSTR &= " " & KUL.tper & "cskart AS cskart INNER JOIN"
                SQLSTR &= " " & KUL.tper & "cskrtgrp AS cskrtgrp ON cskart.a_grpid = cskrtgrp.a_id INNER JOIN"
                SQLSTR &= " " & KUL.tfrm & "cari AS cari ON cskart.a_cid = cari.a_id"
                SQLSTR &= " WHERE "
                ' The current card is left out by its id in KKON.Tag, and a card matches when any
                ' of the three fields starts with the typed text, so "ABC" also matches "ABC Ltd".
                ' Apostrophes are doubled so that the text stays inside its SQL quotes.
                SQLSTR &= " (cskart.a_id <> " & Val(KKON.Tag) & ") AND ("
                SQLSTR &= " (cskart.a_borclu LIKE N'" & Replace(Trim(TM_BORCLU.Metin.Text), "'", "''") & "%') OR"
                SQLSTR &= " (cskart.a_tcnosu LIKE N'" & Replace(Trim(TN_TCNO.Metin.Text), "'", "''") & "%') OR"
                SQLSTR &= " (cskart.a_vnosu LIKE N'" & Replace(Trim(TM_VNO.Metin.Text), "'", "''") & "%'))"
                T = SQL_TABLO_2005(B_SQL, SQLSTR)
                XGrid3.DataSource = T
                If T.Rows.Count <> 0 Then
                    GroupBox1.Visible = True
                    Emniyet_Bul = True
                Else
                    Emniyet_Bul = False
                End If
            End If
        Else
            Emniyet_Bul = False
        End If

    End Function

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' The result group is shown before the search, so it stays visible even when nothing
        ' matches.
        GroupBox1.Visible = True
        Emniyet_Bul()
    End Sub

    Private Sub B_PTAHSIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_PTAHSIL.Click
        Dim SQLSTR As String = ""
        Dim t As New DataTable

        ' A card that has not been saved yet has an id of 0 and cannot be collected, so the click
        ' does nothing.
        If Val(KKON.Tag) = 0 Then
            Exit Sub
        End If


        '*****************************
        '  SON DURUM KONTROLÜ
        '*****************************
        SQLSTR = ""
        ' Takes only the newest operation of the card, the one with the highest csislem id, so the
        ' check uses the card's current status and not an older one.
        SQLSTR = "SELECT  TOP 1 cskart.a_id, csislem.a_durum, csislem.a_id as islem_id, csbmas.a_tur"
        SQLSTR &= " FROM         "
        SQLSTR &= " " & KUL.tper & "cskart AS cskart INNER JOIN"
        SQLSTR &= " " & KUL.tper & "csislem AS csislem ON cskart.a_id = csislem.a_kartid INNER JOIN"
        SQLSTR &= " " & KUL.tper & "csbmas AS csbmas ON csislem.a_masid = csbmas.a_id"
        SQLSTR &= " WHERE (cskart.a_id = " & Val(KKON.Tag) & ")"
        SQLSTR &= " ORDER BY csislem.a_id DESC"

        t = SQL_TABLO_2005(B_SQL, SQLSTR)
        Select Case NULN(t, 0, "a_durum")
            ' Collection is allowed only in statuses 8, 9 and 10, which the warning below calls
            ' bounced, returned and protested; the card id, that operation's id and the payroll
            ' type are handed to the collection form.
            Case 8, 9, 10
                Dim FRM As New CEKSENTAH
                FRM.CS_Kart_Id = CLng(Val(KKON.Tag))
                FRM.CS_Islem_Id = NULN(t, 0, "islem_id")
                FRM.CS_Mas_Tur = NULN(t, 0, "a_tur")
                FRM.ShowDialog()
                FRM.Dispose()
            Case Else
                MKUTU("Sadece Karşılıksız / İade Edildi / Protestolu Durumlarında Geçerlidir.", "T", "Uyarı")
                Exit Sub

        End Select

    End Sub

    Private Sub B_DEVIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_DEVIR.Click
        ' Opens the menu at the top-left corner of the button; each menu item starts a new card of
        ' one type.
        Dim p As New Point(0, 0)
        ContextMenu1.Show(B_DEVIR, p)
    End Sub

    Private Sub SU_MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem3.Click
        ' Opens the card entry form as a new record of group 3, waits until it closes, and then
        ' clicks B_BUL so the list shows the card just added. The other three menu items do the
        ' same for groups 4, 1 and 2.
        Dim FRM As New CEKSENKART_D
        FRM.FTUR.Text = "Kendi Çekimiz"
        FRM.FTUR.Tag = "3"
        FRM.KKON.Text = "YENİ KAYIT"
        FRM.KKON.Tag = "0"
        FRM.KKON.ForeColor = Color.Green
        FRM.ShowDialog()
        FRM.Dispose()
        B_BUL.PerformClick()
    End Sub

    Private Sub SU_MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem4.Click
        Dim FRM As New CEKSENKART_D
        FRM.FTUR.Text = "Borç Senedimiz"
        FRM.FTUR.Tag = "4"
        FRM.KKON.Text = "YENİ KAYIT"
        FRM.KKON.Tag = "0"
        FRM.KKON.ForeColor = Color.Green
        FRM.ShowDialog()
        FRM.Dispose()
        B_BUL.PerformClick()
    End Sub

    Private Sub SU_MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem1.Click
        Dim FRM As New CEKSENKART_D
        FRM.FTUR.Text = "Müşteri Çeki"
        FRM.FTUR.Tag = "1"
        FRM.KKON.Text = "YENİ KAYIT"
        FRM.KKON.Tag = "0"
        FRM.KKON.ForeColor = Color.Green
        FRM.ShowDialog()
        FRM.Dispose()
        B_BUL.PerformClick()
    End Sub

    Private Sub SU_MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SU_MenuItem2.Click
        Dim FRM As New CEKSENKART_D
        FRM.FTUR.Text = "Müşteri Senedi"
        FRM.FTUR.Tag = "2"
        FRM.KKON.Text = "YENİ KAYIT"
        FRM.KKON.Tag = "0"
        FRM.KKON.ForeColor = Color.Green
        FRM.ShowDialog()
        FRM.Dispose()
        B_BUL.PerformClick()
    End Sub

End Class
