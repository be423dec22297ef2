' Loads, edits and saves a cheque/note card on this form, and shows the card's transaction
' history. Duzelt_Incele reads the row through Kayit_Oku and fills the edit tab; it then calls
' DETAY_YUKLE to fill XGrid2 and uses that row count to decide which fields stay editable.
' Guncelle writes the form controls back with one UPDATE. Every query names tables by placeholder
' prefixes that are swapped for KUL.TPER and KUL.TFRM before it runs. The bank-account controls
' are filled either from the A_YARDIM picker or by looking up the typed code.
Imports eyaz.eyazdll4

Partial Public Class CEKSENKART
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When the form's Tag is "BF", closing disposes the whole form. Otherwise it only returns to
    ''' the list tab, refreshes the list and restores the selected row.
    ''' </summary>
    Public Sub B_KAPAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAPAT.Click
        If Me.Tag = "BF" Then
            Me.Tag = "0"
            Me.Dispose()
            Exit Sub
        End If
        ' TAB_IZIN is set to True only for this programmatic tab change and is reset right after
        ' it.
        TAB_IZIN = True : Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(0) : TAB_IZIN = False
        Dim YERI As Integer = 0
        Try
            ' The selected row index is saved before the refresh because B_BUL may rebuild the
            ' grid. If reading the index fails, row 0 is used.
            YERI = Me.XGrid1.X_Secili_Satir
        Catch ex As Exception
            YERI = 0
        End Try
        ' This runs the search button's handler, so the list is requeried with whatever filters
        ' that handler uses.
        Me.B_BUL.PerformClick()
        ' Any error while reselecting the row is swallowed, so a shorter refreshed list does not
        ' break closing.
        Try
            ' Bir SATIR seçilirse
            Me.XGrid1.GridView1.ClearSelection()
            Me.XGrid1.X_Secili_Satir = YERI
            Me.XGrid1.Focus()
            Me.XGrid1.GridView1.SelectRow(YERI)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns the card with the given a_id, joined to its bank, currency, status and card-group
    ''' names. The result has zero rows when no card has that id. Duzelt_Incele reads the column
    ''' aliases below by name, so renaming an alias breaks the form fill.
    ''' </summary>
    Public Function Kayit_Oku(ByVal ID As Long) As DataTable
        Dim SORGUSTR As String = ""
        Dim DT As New DataTable
        SORGUSTR = ""
        SORGUSTR = "SELECT "
        SORGUSTR += " tbl_001_01_cskart.a_id As a_id"
        SORGUSTR += " ,tbl_001_01_cskart.a_key As a_key"
        SORGUSTR += " ,tbl_001_01_cskart.a_tur As TUR"
        SORGUSTR += " ,tbl_001_01_cskart.a_vadetar As VTAR"
        SORGUSTR += " ,tbl_001_01_cskart.a_tanzimtar As TANTAR"
        SORGUSTR += " ,tbl_001_01_cskart.a_portno As PNOSU"
        SORGUSTR += " ,tbl_001_01_cskart.a_ilsube As ILSUBE"
        SORGUSTR += " ,tbl_001_01_cskart.a_odyeri As ODEYER"
        SORGUSTR += " ,tbl_001_01_cskart.a_serino As SERINO"
        SORGUSTR += " ,tbl_001_01_cskart.a_borclu As BORCLU"
        SORGUSTR += " ,tbl_001_01_cskart.a_kefil1 As KEFIL1"
        SORGUSTR += " ,tbl_001_01_cskart.a_kefil2 As KEFIL2"
        SORGUSTR += " ,tbl_001_01_cskart.a_tutar As TUTAR"
        SORGUSTR += " ,tbl_001_01_cskart.a_banka As BANKA"
        SORGUSTR += " ,tbl_001_01_cskart.a_sube As SUBESI"
        SORGUSTR += " ,tbl_001_01_cskart.a_hesap As HESABI"
        SORGUSTR += " ,tbl_001_01_cskart.a_puladet As PULADET"
        SORGUSTR += " ,tbl_001_01_cskart.a_bankaid As BANKID"
        SORGUSTR += " ,TBANKA.a_kod As BANKKOD"
        SORGUSTR += " ,TBANKA.a_adi As BANKADI"
        SORGUSTR += " ,tbl_001_01_cskart.a_did As DOVID"
        SORGUSTR += " ,TDOVIZ.a_kod As DOVKOD"
        SORGUSTR += " ,tbl_001_01_cskart.a_dkur As DOVKUR"
        SORGUSTR += " ,tbl_001_01_cskart.a_dtut As DOVTUT"
        SORGUSTR += " ,tbl_001_01_cskart.a_vnosu As VNO"
        SORGUSTR += " ,tbl_001_01_cskart.a_vdairesi As VDA"
        SORGUSTR += " ,tbl_001_01_cskart.a_tcnosu As TCNO"
        SORGUSTR += " ,tbl_001_01_cskart.a_iban As IBAN"
        SORGUSTR += " ,tbl_001_01_cskart.a_durum As DURUMID"
        SORGUSTR += " ,TDURUM.a_adi As DURUMU"
        SORGUSTR += " ,tbl_001_01_cskart.a_cuser As CUSER"
        SORGUSTR += " ,tbl_001_01_cskart.a_cdate As CDATE"
        SORGUSTR += " ,tbl_001_01_cskart.a_muser As MUSER"
        SORGUSTR += " ,tbl_001_01_cskart.a_mdate As MDATE"
        SORGUSTR += " ,tbl_001_01_cskart.a_grpid As KRTGRPID"
        SORGUSTR += " ,tbl_001_01_cskart.a_cid As CARI_ID"
        SORGUSTR += " ,TBL_KGRP.a_adi As KRTGRPADI"
        SORGUSTR += " ,tbl_001_01_cskart.a_devir"
        SORGUSTR += " FROM tbl_001_01_cskart"
        ' All joins are LEFT OUTER, so the card row is still returned when a referenced bank,
        ' currency, status, user or group row is missing; those name columns are then null.
        SORGUSTR += " LEFT OUTER JOIN tbl_001_banka AS TBANKA ON tbl_001_01_cskart.a_bankaid = TBANKA.a_id "
        SORGUSTR += " LEFT OUTER JOIN tbl_doviz AS TDOVIZ ON tbl_001_01_cskart.a_did = TDOVIZ.a_id "
        SORGUSTR += " LEFT OUTER JOIN tbl_001_01_csdurum AS TDURUM ON tbl_001_01_cskart.a_durum = TDURUM.a_id "
        SORGUSTR += " LEFT OUTER JOIN tbl_user AS TBL_EUSER ON tbl_001_01_cskart.a_cuser = TBL_EUSER.a_id "
        SORGUSTR += " LEFT OUTER JOIN tbl_user AS TBL_GUSER ON tbl_001_01_cskart.a_muser = TBL_GUSER.a_id "
        SORGUSTR += " LEFT OUTER JOIN tbl_001_01_cskrtgrp AS TBL_KGRP ON tbl_001_01_cskart.a_grpid = TBL_KGRP.a_id "
        SORGUSTR += " WHERE (tbl_001_01_cskart.a_id = " & ID & ")"
        ' The longer prefix must be replaced first. For example, "tbl_001_01_cskart" becomes
        ' KUL.TPER & "cskart". If the order were reversed, it would become KUL.TFRM & "01_cskart".
        SORGUSTR = SORGUSTR.Replace("tbl_001_01_", KUL.TPER)
        SORGUSTR = SORGUSTR.Replace("tbl_001_", KUL.TFRM)
        ' FARE is called with 1 before the query and with 0 after it, bracketing the database
        ' call.
        FARE(Me, 1)
        DT = SQL_TABLO_2005(B_SQL, SORGUSTR, "T")
        FARE(Me, 0)
        Return DT
    End Function

    ''' <summary>
    ''' Writes the edit controls back to the card with the given Id and returns the result of
    ''' SQL_KOS_2005. EY = "Y" also writes the account id and the creation user and time; any other
    ''' value updates only the modification fields.
    ''' </summary>
    Public Function Guncelle(ByVal Id As Long, ByVal EY As String) As Boolean
        Dim SORGUSTR As String = ""
        If EY = "Y" Then
        End If

        If EY = "E" Then
        End If
        SORGUSTR = ""
        SORGUSTR = "UPDATE tbl_001_01_cskart"
        SORGUSTR += " SET "
        ' a_key and a_ilsube are always overwritten with empty strings, whatever they held before.
        SORGUSTR += "  a_key   = N'' "
        ' Text values have single quotes doubled inside N'...' literals, so O'Neil is sent as
        ' N'O''Neil'.
        SORGUSTR += " ,a_tur                      = N'" & Me.L_CSTUR.Text.Replace("'", "''") & "'  "
        ' FTUR.Tag and L_CSTUR.Text are the card group id and its a_cs value set in Duzelt_Incele.
        ' Val turns a non-numeric tag into 0.
        SORGUSTR += " ,a_grpid                    = " & Val(Me.FTUR.Tag) & " "
        If EY = "Y" Then
            SORGUSTR += " ,a_cid                      = " & Me.XCARID & " "
        End If
        SORGUSTR += " ,a_vadetar                  = N'" & Me.TB_VTAR.TarihUk & "'  "
        SORGUSTR += " ,a_tanzimtar                = N'" & Me.TB_TANTAR.TarihUk & "'  "
        SORGUSTR += " ,a_portno                   = N'" & Me.TM_PNOSU.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_ilsube                   = N''  "
        SORGUSTR += " ,a_odyeri                   = N'" & Me.TM_ODEYER.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_serino                   = N'" & Me.TM_SERINO.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_borclu                   = N'" & Me.TM_BORCLU.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_kefil1                   = N'" & Me.TM_KEFIL1.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_kefil2                   = N'" & Me.TM_KEFIL2.Metin.Text.Replace("'", "''") & "'  "
        ' Numeric values come from the controls' D_Deger and L_Deger properties and are
        ' concatenated without quotes.
        SORGUSTR += " ,a_tutar                    = " & Me.TN_TUTAR.D_Deger & "  "
        SORGUSTR += " ,a_banka                    = N'" & Me.TM_BANKA.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_sube                     = N'" & Me.TM_SUBESI.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_hesap                    = N'" & Me.TM_HESABI.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_puladet                  = " & Me.TN_PULADET.L_Deger & "  "
        SORGUSTR += " ,a_bankaid                  = " & Val(Me.TB_BANKID.Metin.Tag) & "  "
        SORGUSTR += " ,a_did                      = " & Val(Me.CB_DOVID.SelectedValue) & "  "
        SORGUSTR += " ,a_dkur                     = " & Me.TN_DOVKUR.D_Deger & "  "
        SORGUSTR += " ,a_dtut                     = " & Me.TN_DOVTUT.D_Deger & "  "
        SORGUSTR += " ,a_vnosu                    = N'" & Me.TM_VNO.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_vdairesi                 = N'" & Me.TM_VDA.Metin.Text.Replace("'", "''") & "'  "
        SORGUSTR += " ,a_tcnosu                   = N'" & Trim(Me.TN_TCNO.Metin.Text).Replace("'", "''") & "'  "
        SORGUSTR += " ,a_iban                     = N'" & Me.TM_IBAN.Metin.Text.Replace("'", "''") & "'  "
        If EY = "Y" Then
            SORGUSTR += " ,a_cuser                    = " & Val(KUL.KOD) & "  "
            ' The timestamp is built from TTAR.TARIH passed through TR2UK, then a space, then
            ' TTAR.SAAT.
            SORGUSTR += " ,a_cdate                    = N'" & TTAR.TR2UK(TTAR.TARIH()) & " " & TTAR.SAAT & "'  "
        End If
        SORGUSTR += " ,a_muser                    = " & Val(KUL.KOD) & "  "
        SORGUSTR += " ,a_mdate                    = N'" & TTAR.TR2UK(TTAR.TARIH()) & " " & TTAR.SAAT & "'  "
        SORGUSTR += " WHERE (a_id = " & Id & ")"
        SORGUSTR = SORGUSTR.Replace("tbl_001_01_", KUL.TPER)
        SORGUSTR = SORGUSTR.Replace("tbl_001_", KUL.TFRM)
        ' The amount being saved is stored in the amount box's Tag, the same place Duzelt_Incele
        ' puts the loaded amount, so the Tag holds the last saved amount.
        Me.TN_TUTAR.TextBox1.Tag = Me.TN_TUTAR.D_Deger
        Return SQL_KOS_2005(B_SQL, SORGUSTR, True)
    End Function

    ''' <summary>
    ''' Opens the card with the given ID for editing when DI is "D", or for viewing only for any
    ''' other DI value. An ID of 0 means the card selected in XGrid1.
    ''' </summary>
    Public Sub Duzelt_Incele(ByVal DI As String, ByVal ID As Long)
        Dim SORGUSTR As String = ""
        Dim DT As New DataTable
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable
        Dim DT3 As New DataTable
        Dim DT_KARTGRUP As New DataTable
        If ID = 0 Then
            Try
                ' If no grid row is selected or its a_id cannot be read, ID stays 0 and the
                ' warning below ends the method.
                ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Catch ex As Exception
                ID = 0
            End Try
        End If
        If ID = 0 Then MKUTU("Düzeltilmek / İncelenmek  istenilen kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        DT = Kayit_Oku(ID)
        If DT.Rows.Count = 0 Then MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı") : Exit Sub
        ' A card whose a_devir is "E" is not filled into this form. It opens in a separate
        ' CEKSENKART_D dialog instead, and the method exits after that dialog.
        If NULA(DT, 0, "a_devir") = "E" Then
            SORGUSTR = "SELECT   csbmas.a_id, csbmas.a_devir, csbdet.a_kartid"
            SORGUSTR += " FROM "
            SORGUSTR += " " & KUL.TPER & "csbmas AS csbmas INNER JOIN"
            SORGUSTR += " " & KUL.TPER & "csbdet AS csbdet ON csbmas.a_id = csbdet.a_masid"
            ' This looks for a bundle master linked to this card whose a_devir is not 'E' or is
            ' null.
            SORGUSTR += " WHERE (csbdet.a_kartid = " & NULN(DT, 0, "a_id") & ") AND (csbmas.a_devir <> N'E' OR csbmas.a_devir IS NULL)"
            DT_KARTGRUP = eyaz.eyazdll4.SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SORGUSTR, "T")
            ' When such a bundle exists, the dialog opens with FormTur "GOSTER". Otherwise it
            ' opens without FormTur and the list is refreshed after the dialog closes.
            If DT_KARTGRUP.Rows.Count <> 0 Then

                Dim ESKI As New CEKSENKART_D
                ESKI.FTUR.Tag = NULN(DT, 0, "KRTGRPID")
                ESKI.FTUR.Text = VT_BILGI(KUL.TPER & "cskrtgrp", "a_id", "a_adi", Val(ESKI.FTUR.Tag))
                ESKI.KKON.Text = "ESKİ KAYIT"
                ESKI.KKON.Tag = NULN(DT, 0, "a_id")
                ESKI.FormTur = "GOSTER"
                ESKI.KKON.ForeColor = Color.Red
                ESKI.ShowDialog()
            Else
                Dim ESKI As New CEKSENKART_D
                ESKI.FTUR.Tag = NULN(DT, 0, "KRTGRPID")
                ESKI.FTUR.Text = VT_BILGI(KUL.TPER & "cskrtgrp", "a_id", "a_adi", Val(ESKI.FTUR.Tag))
                ESKI.KKON.Text = "ESKİ KAYIT"
                ESKI.KKON.Tag = NULN(DT, 0, "a_id")
                ESKI.KKON.ForeColor = Color.Red
                ESKI.ShowDialog()
                Me.B_BUL.PerformClick()
            End If
            Exit Sub
        End If
        ' Switches to the second tab, the detail tab, with the same TAB_IZIN guard used in
        ' B_KAPAT_Click.
        TAB_IZIN = True : Me.TabControl1.SelectedTab = Me.TabControl1.TabPages(1) : TAB_IZIN = False
        If DI = "D" Then Me.B_KAYDET.Visible = True Else Me.B_KAYDET.Visible = False
        KKON.Text = "ESKİ KAYIT"
        KKON.ForeColor = Color.Red
        ' These fields are enabled here, but after DETAY_YUKLE they are enabled or disabled again
        ' according to the transaction count.
        Me.CB_DOVID.Enabled = True : Me.TN_DOVKUR.Enabled = True : Me.TN_DOVTUT.Enabled = True : Me.TN_TUTAR.Enabled = True
        Me.KKON.Tag = NULN(DT, 0, "a_id")
        Me.TB_VTAR.TextBox1.Text = NULA(DT, 0, "VTAR")
        Me.TB_TANTAR.TextBox1.Text = NULA(DT, 0, "TANTAR")
        Me.TM_PNOSU.Metin.Text = NULA(DT, 0, "PNOSU")
        Me.TM_ODEYER.Metin.Text = NULA(DT, 0, "ODEYER")
        Me.TM_SERINO.Metin.Text = NULA(DT, 0, "SERINO")
        Me.TM_BORCLU.Metin.Text = NULA(DT, 0, "BORCLU")
        Me.TM_KEFIL1.Metin.Text = NULA(DT, 0, "KEFIL1")
        Me.TM_KEFIL2.Metin.Text = NULA(DT, 0, "KEFIL2")
        Me.TM_BANKA.Metin.Text = NULA(DT, 0, "BANKA")
        Me.TM_SUBESI.Metin.Text = NULA(DT, 0, "SUBESI")
        Me.TM_HESABI.Metin.Text = NULA(DT, 0, "HESABI")
        Me.TN_PULADET.TextBox1.Text = NULN(DT, 0, "PULADET")
        ' XCARID and BRDID keep any nonzero value they already had; they are filled from the card
        ' only when 0.
        If Me.XCARID = 0 Then Me.XCARID = NULN(DT, 0, "CARI_ID")
        If Me.BRDID = 0 Then
            ' BRDID is taken from the card's earliest transaction, the lowest a_id, through that
            ' row's a_masid.
            SORGUSTR = "SELECT TOP 1 a_id, a_masid, a_kartid"
            SORGUSTR += " FROM " & KUL.TPER & "csislem"
            SORGUSTR += " WHERE(a_kartid = " & NULN(DT, 0, "a_id") & ")"
            SORGUSTR += " ORDER BY a_id"
            DT1 = eyaz.eyazdll4.SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SORGUSTR, "T")
            Me.BRDID = NULN(DT1, 0, "a_masid")
        End If
        SORGUSTR = "SELECT a_id, a_kod, a_adi"
        SORGUSTR += " FROM " & KUL.TFRM & "banka"
        SORGUSTR += " WHERE (a_id = " & NULN(DT, 0, "BANKID") & ")"
        DT2 = eyaz.eyazdll4.SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SORGUSTR, "T")
        ' The bank account is read again by its id, so the code box and the label show the current
        ' code and name rather than the joined values.
        Me.TB_BANKID.Metin.Tag = NULN(DT2, 0, "a_id")
        Me.TB_BANKID.Metin.Text = NULA(DT2, 0, "a_kod")
        Me.LB_BANKID.Text = NULA(DT2, 0, "a_adi")
        Dim DT_MAXID As New DataTable
        SORGUSTR = "" : SORGUSTR = "SELECT a_id, a_adi, a_cs"
        SORGUSTR += " FROM " & KUL.TPER & "cskrtgrp"
        SORGUSTR += " WHERE a_id = " & NULN(DT, 0, "KRTGRPID") & ""
        DT_MAXID = eyaz.eyazdll4.SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SORGUSTR, "T")
        ' FTUR.Tag and L_CSTUR.Text set here are what Guncelle writes back as a_grpid and a_tur.
        ' The group name is shown through Sozlukde_Bul for L_LISAN.
        FTUR.Tag = NULN(DT_MAXID, 0, "a_id")
        FTUR.Text = Sozlukde_Bul(NULA(DT_MAXID, 0, "a_adi"), L_LISAN)
        L_CSTUR.Text = NULA(DT_MAXID, 0, "a_cs")
        Me.CB_DOVID.SelectedValue = NULN(DT, 0, "DOVID")
        Me.TN_DOVKUR.TextBox1.Text = NULD(DT, 0, "DOVKUR")
        Me.TN_DOVTUT.TextBox1.Text = NULD(DT, 0, "DOVTUT")
        Me.TN_TUTAR.TextBox1.Text = NULD(DT, 0, "TUTAR")
        ' The loaded amount is stored in the Tag as well as the Text; Guncelle updates this Tag
        ' when it saves.
        Me.TN_TUTAR.TextBox1.Tag = NULD(DT, 0, "TUTAR")
        Me.TM_VNO.Metin.Text = NULA(DT, 0, "VNO")
        Me.TM_VDA.Metin.Text = NULA(DT, 0, "VDA")
        Me.TN_TCNO.Metin.Text = Trim(NULA(DT, 0, "TCNO"))
        Me.TM_IBAN.Metin.Text = NULA(DT, 0, "IBAN")
        Me.LB_DURUM.Tag = NULN(DT, 0, "DURUMID")
        Me.LB_DURUM.Text = NULA(DT, 0, "DURUMU")

        Me.GIZLE_GOSTER()

        ' On this path the bank account cannot be changed, so the code box, its picker button and
        ' the label are disabled.
        Me.TB_BANKID.Enabled = False : Me.BT_BANKID.Enabled = False : Me.LB_BANKID.Enabled = False
        DETAY_YUKLE(Val(Me.KKON.Tag))
        ' With at most one row in the transaction grid, the currency, rate, amounts and dates stay
        ' editable. With two or more rows they are locked.
        If Me.XGrid2.RowCount <= 1 Then
            Me.CB_DOVID.Enabled = True : Me.TN_DOVKUR.Enabled = True : Me.TN_DOVTUT.Enabled = True : Me.TN_TUTAR.Enabled = True
            Me.TB_VTAR.Enabled = True : Me.TB_TANTAR.Enabled = True
        Else
            Me.CB_DOVID.Enabled = False : Me.TN_DOVKUR.Enabled = False : Me.TN_DOVTUT.Enabled = False : Me.TN_TUTAR.Enabled = False
            Me.TB_VTAR.Enabled = False : Me.TB_TANTAR.Enabled = False
        End If
        Me.TB_VTAR.Focus()
    End Sub


    ''' <summary>
    ''' Fills XGrid2 with every transaction of the given card, newest first (highest a_id first).
    ''' Each row carries its type, status, bundle code and description, account and user names.
    ''' </summary>
    Public Sub DETAY_YUKLE(ByVal Kart_Id As Long)
        Dim SORGUSTR As String = ""
        Dim DT As New DataTable
        SORGUSTR = ""
        SORGUSTR = "SELECT     "
        SORGUSTR += " islem.a_id, "
        SORGUSTR += " istur.a_adi AS Islemi, "
        SORGUSTR += " durum.a_adi AS Durumu, "
        SORGUSTR += " ana.a_kod AS BrdNosu, "
        SORGUSTR += " maxid.a_adi AS BrdAdi, "
        SORGUSTR += " ana.a_aciklama AS BrdAcik, "
        SORGUSTR += " cari.a_kod AS CarKod, "
        SORGUSTR += " cari.a_adi AS CarAdi, "
        SORGUSTR += " tbl_user.a_adi AS UsrAdi, "
        SORGUSTR += " islem.a_cdate AS KayTar,"
        SORGUSTR += " ana.a_id AS BrdId , "
        SORGUSTR += " banka.a_kod AS Bnk_Kod , "
        SORGUSTR += " banka.a_adi AS Bnk_Adi ,"
        SORGUSTR += " islem.a_ack "
        SORGUSTR += " FROM  "
        ' The INNER JOINs leave out any transaction whose type, status, bundle, bundle type or
        ' creating user row is missing. Bank and account are LEFT joins, so those two columns may
        ' be null.
        SORGUSTR += " " & KUL.TPER & "csislem AS islem INNER JOIN"
        SORGUSTR += " " & KUL.TPER & "csistur AS istur ON islem.a_isturid = istur.a_id INNER JOIN"
        SORGUSTR += " " & KUL.TPER & "csdurum AS durum ON islem.a_durum = durum.a_id INNER JOIN"
        SORGUSTR += " " & KUL.TPER & "csbmas AS ana ON islem.a_masid = ana.a_id INNER JOIN"
        SORGUSTR += " " & KUL.TPER & "maxid AS maxid ON ana.a_tur = maxid.a_id INNER JOIN"
        ' tbl_user has no prefix added, so the same user table is used whatever KUL.TPER and
        ' KUL.TFRM are.
        SORGUSTR += " tbl_user ON islem.a_cuser = tbl_user.a_id LEFT OUTER JOIN"
        SORGUSTR += " " & KUL.TFRM & "banka AS banka ON ana.a_bid = banka.a_id LEFT OUTER JOIN"
        SORGUSTR += " " & KUL.TFRM & "cari AS cari ON ana.a_cid = cari.a_id"
        SORGUSTR += " WHERE     (islem.a_kartid = " & Kart_Id & ")"
        SORGUSTR += " ORDER BY islem.a_id DESC"
        DT = SQL_TABLO_2005(B_SQL, SORGUSTR, "T")
        XGrid2.DataSource = DT
    End Sub

    ''' <summary>
    ''' Opens the A_YARDIM picker on "BANKA_Y". Only when a code comes back is the chosen id used to
    ''' load the account and fill all the bank fields.
    ''' </summary>
    Public Sub BT_BANKID_Click(sender As Object, e As EventArgs) Handles BT_BANKID.Click
        Dim SORGUSTR As String = ""
        Dim DT As New DataTable
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("BANKA_Y") : YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            Me.TB_BANKID.Metin.Tag = YARDIM.ID
            SORGUSTR = "SELECT     bhesap.a_id, bhesap.a_kod, bhesap.a_adi, banka.a_adi AS Bnk_Adi, bsube.a_adi AS BSub_Adi, bhesap.a_skod, bhesap.a_sadi, bhesap.a_iban"
            SORGUSTR += " FROM "
            SORGUSTR += " " & KUL.TFRM & "banka AS bhesap LEFT OUTER JOIN"
            SORGUSTR += " " & KUL.TFRM & "bankasube AS bsube ON bhesap.a_subid = bsube.a_id LEFT OUTER JOIN"
            SORGUSTR += " " & KUL.TFRM & "bankakart AS banka ON bhesap.a_bnkid = banka.a_id"
            ' The picker's ID is read back through Val of the Tag, and then the Tag is overwritten
            ' with the a_id the query returns.
            SORGUSTR += " WHERE    (bhesap.a_id = " & Val(Me.TB_BANKID.Metin.Tag) & ")"
            DT = SQL_TABLO_2005(B_SQL, SORGUSTR, "T")
            Me.TB_BANKID.Metin.Tag = NULN(DT, 0, "a_id")
            Me.TB_BANKID.Metin.Text = NULA(DT, 0, "a_kod")
            Me.LB_BANKID.Text = NULA(DT, 0, "a_adi")
            Me.TM_BANKA.Metin.Text = NULA(DT, 0, "Bnk_Adi")
            Me.TM_SUBESI.Metin.Text = NULA(DT, 0, "BSub_Adi")
            ' The account field joins a_skod and a_sadi with one space, for example "100" and
            ' "Main" give "100 Main".
            Me.TM_HESABI.Metin.Text = NULA(DT, 0, "a_skod") & " " & NULA(DT, 0, "a_sadi")
            Me.TM_IBAN.Metin.Text = NULA(DT, 0, "a_iban")
        End If
        ' The picker is disposed whether or not a code was chosen.
        YARDIM.Dispose()

    End Sub

    ''' <summary>
    ''' F3 in the bank code box opens the same picker as the button, then puts focus back on the
    ''' code box.
    ''' </summary>
    Public Sub TB_BANKID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_BANKID.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            Me.BT_BANKID.PerformClick()
            Me.TB_BANKID.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Every time the bank code box loses focus, the account is looked up by the typed code. All
    ''' bank fields are then overwritten from that result, so a typed code replaces values filled
    ''' earlier by the picker.
    ''' </summary>
    Public Sub TB_BANKID_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TB_BANKID.xEYAZ_LostFocus
        Dim SORGUSTR As String = ""
        Dim DT As New DataTable
        SORGUSTR = "SELECT     bhesap.a_id, bhesap.a_kod, bhesap.a_adi, banka.a_adi AS Bnk_Adi, bsube.a_adi AS BSub_Adi, bhesap.a_skod, bhesap.a_sadi, bhesap.a_iban"
        SORGUSTR += " FROM "
        SORGUSTR += " " & KUL.TFRM & "banka AS bhesap LEFT OUTER JOIN"
        SORGUSTR += " " & KUL.TFRM & "bankasube AS bsube ON bhesap.a_subid = bsube.a_id LEFT OUTER JOIN"
        SORGUSTR += " " & KUL.TFRM & "bankakart AS banka ON bhesap.a_bnkid = banka.a_id"
        SORGUSTR += " WHERE    (bhesap.a_kod =  N'" & Me.TB_BANKID.Metin.Text.Replace("'", "''") & "')"
        DT = SQL_TABLO_2005(B_SQL, SORGUSTR, "T")
        Me.TB_BANKID.Metin.Tag = NULN(DT, 0, "a_id")
        Me.TB_BANKID.Metin.Text = NULA(DT, 0, "a_kod")
        Me.LB_BANKID.Text = NULA(DT, 0, "a_adi")
        Me.TM_BANKA.Metin.Text = NULA(DT, 0, "Bnk_Adi")
        Me.TM_SUBESI.Metin.Text = NULA(DT, 0, "BSub_Adi")
        Me.TM_HESABI.Metin.Text = NULA(DT, 0, "a_skod") & " " & NULA(DT, 0, "a_sadi")
        Me.TM_IBAN.Metin.Text = NULA(DT, 0, "a_iban")
    End Sub

End Class
