' Lets the current user pick one of the companies linked to them, then loads that company's
' working session into the shared KUL object before opening the main form. The Load handler fills
' ListBox1, and Button4 (reached with Enter from the list) checks the choice against tbl_firma and
' passes code, id, period and name to PRG_GIRIS. PRG_GIRIS reads the company, its period, the
' per-user company settings, an optional active transfer source and the user's branches in that
' order. The table prefixes it builds from the period lookup are used by the queries after it, so
' that lookup must succeed first.
Imports System.Data
Imports eyaz.eyazdll4
Public Class FIRMA_DEG
    ''' <summary>
    ''' FKK is the code shown in the window titles, FKOD the company id, DKOD the period number and
    ''' FAD the company name. Both buttons are disabled first so the user cannot start a second load
    ''' while this one runs.
    ''' </summary>
    Public Sub PRG_GIRIS(ByVal FKK As String, ByVal FKOD As Long, ByVal DKOD As Long, ByVal FAD As String)
        Dim stsql As String
        Dim tbl1 As New DataTable
        Dim tbl2 As New DataTable
        Dim tblY As New DataTable
        Button4.Enabled = False
        Button3.Enabled = False
        ' KUL.FIRMA must be set before the tbl_userfrm query below, which filters on
        ' Val(KUL.FIRMA); set later, that query would read the previously chosen company.
        KUL.FIRMA = FKOD
        KUL.FIRAD = FAD
        '------------------------------------------------------------------
        stsql = ""
        stsql = "SELECT a_faliyet, a_tel , a_atel, a_yetkili,a_efatura"
        stsql = stsql & " FROM tbl_firma"
        stsql = stsql & " WHERE a_id = " & FKOD & ""
        tbl2 = SQL_TABLO(stsql, "T", False, False, False)
        ' The company's activity, contact, phone and e-invoice flag are stored from row 0 before
        ' the period is checked, so they stay overwritten even if the period is not found.
        KUL.PRM_Faliyet = NULA(tbl2, 0, "a_faliyet")
        KUL.FIRMA_Yetkili = NULA(tbl2, 0, "a_yetkili")
        KUL.FIRMA_Telefon = NULA(tbl2, 0, "a_atel") & " " & NULA(tbl2, 0, "a_tel")
        KUL.FIRMA_EFatura = NULN(tbl2, 0, "a_efatura")
        '------------------------------------------------------------------
        stsql = ""
        stsql = stsql & " SELECT a_id, a_sira, a_adi, a_myilbas, a_myilson"
        stsql = stsql & " FROM tbl_peryot "
        stsql = stsql & " WHERE (a_id = " & FKOD & ") AND (a_sira = " & DKOD & ")"
        tbl1 = SQL_TABLO(stsql, "T", False, False, False)
        ' No row means this company has no period with number DKOD; nothing further is loaded and
        ' the form stays open for another choice.
        If tbl1.Rows.Count = 0 Then
            SORU("Uyarı", "Lütfen bir firma ve çalışma dönemi seçiniz.", "T")
            ListBox1.Focus()
            Button4.Enabled = True
            Button3.Enabled = True
        Else
            '------------------------------------------------------------------
            Dim S1 As String = FKOD
            Dim S2 As String = DKOD
            ' Pads the ids to fixed widths for the table prefixes: FKOD 7 and DKOD 1 give "007"
            ' and "01", so tfrm is "tbl_007_" and tper is "tbl_007_01_". Longer values are kept as
            ' they are, e.g. 1234 stays "1234".
            If S1.Length < 3 Then
                S1 = New String("0", 3 - S1.Length) & S1
            End If
            If S2.Length < 2 Then
                S2 = New String("0", 2 - S2.Length) & S2
            End If
            KUL.DONEM = S2 ' Veri tabanının dönem bölümünü hafızaya al
            '------------------------------------------------------------------
            KUL.DONAD = Trim(NULA(tbl1, 0, "a_adi"))
            ' The period's start and end dates go through TTAR.KTAR and are then trimmed.
            KUL.btar = Trim(TTAR.KTAR(NULA(tbl1, 0, "a_myilbas")))
            KUL.star = Trim(TTAR.KTAR(NULA(tbl1, 0, "a_myilson")))
            KUL.tfrm = "tbl_" & S1 & "_"
            KUL.tper = "tbl_" & S1 & "_" & S2 & "_"
            '------------------------------------------------------------------
            stsql = ""
            stsql = "SELECT a_userid, a_firma, a_depoid, a_kasaid, a_bankaid, a_perid, "
            stsql = stsql & " a_onay, a_onaylar, (SELECT a_rip FROM tbl_user WHERE tbl_user.a_id = tbl_userfrm.a_userid) AS a_rip, (SELECT a_tipi FROM tbl_user WHERE tbl_user.a_id = tbl_userfrm.a_userid) AS a_tipi, a_silme, a_uyar, a_sfiyon, a_sfbseri, a_sfbno, a_sibseri, a_sibno, a_prnbas, a_prnson, "
            stsql = stsql & " a_iisk, a_ikdv, a_ifiyat, a_fisk, a_fkdv, a_ffiyat, a_bbkod, a_sekler, a_sduzelt, a_ssiler, "
            stsql = stsql & " a_cekler, a_cduzelt, a_csiler, a_frmdiz, a_afbseri, a_afbno, a_otoyedek, a_yedekfiyat"
            stsql = stsql & " FROM tbl_userfrm"
            ' Reads the settings row for this user and this company; every KUL.PRM_ and KUL.ID_
            ' value below comes from row 0 of this result.
            stsql = stsql & " WHERE (a_userid = " & Val(KUL.KOD) & ") AND (a_firma = " & Val(KUL.FIRMA) & ")"
            tbl2 = SQL_TABLO(stsql, "T", False, False, False)
            KUL.ID_BANKA = NULN(tbl2, 0, "a_bankaid")
            KUL.ID_DEPO = NULN(tbl2, 0, "a_depoid")
            KUL.ID_KASA = NULN(tbl2, 0, "a_kasaid")
            KUL.PRM_BelgeIptal = NULA(tbl2, 0, "a_onay")
            KUL.PRM_BelgeOnay = NULA(tbl2, 0, "a_onaylar")
            KUL.PRM_RaporIP = NULA(tbl2, 0, "a_rip")
            KUL.PRM_Tipi = NULA(tbl2, 0, "a_tipi")
            KUL.PRM_Uyari = NULA(tbl2, 0, "a_uyar")
            KUL.PRM_Silme = NULA(tbl2, 0, "a_silme")
            KUL.PRM_SFiyon = NULN(tbl2, 0, "a_sfiyon")
            KUL.PRM_prnbas = NULA(tbl2, 0, "a_prnbas")
            KUL.PRM_prnson = NULA(tbl2, 0, "a_prnson")
            KUL.PRM_EHa_iisk = NULA(tbl2, 0, "a_iisk")
            KUL.PRM_EHa_ikdv = NULA(tbl2, 0, "a_ikdv")
            KUL.PRM_EHa_ifiyat = NULA(tbl2, 0, "a_ifiyat")
            KUL.PRM_EHa_fisk = NULA(tbl2, 0, "a_fisk")
            KUL.PRM_EHa_fkdv = NULA(tbl2, 0, "a_fkdv")
            KUL.PRM_EHa_ffiyat = NULA(tbl2, 0, "a_ffiyat")
            ' the right to change the warehouse, date, cash box and bank of a document (KULLANICI's "Değiştirebilir")
            Dim Degisir As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_degdepo, a_degtari, a_degkasa, a_degbank FROM tbl_userfrm WHERE a_userid = @USER AND a_firma = @FIRMA", "@USER", Val(KUL.KOD), "@FIRMA", Val(KUL.FIRMA))
            KUL.PRM_EHa_degdepo = Trim(NULA(Degisir, 0, "a_degdepo"))
            KUL.PRM_EHa_degtari = Trim(NULA(Degisir, 0, "a_degtari"))
            KUL.PRM_EHa_degkasa = Trim(NULA(Degisir, 0, "a_degkasa"))
            KUL.PRM_EHa_degbank = Trim(NULA(Degisir, 0, "a_degbank"))
            ' The lookup result goes through Val and then Str, so a non-numeric result becomes
            ' "0"; Trim removes the leading space that Str adds to non-negative numbers.
            KUL.PRM_belgeuser = Trim(Str(Val(VT_BILGI("tbl_user", "a_kod", "a_id", Trim(NULA(tbl2, 0, "a_bbkod"))))))
            KUL.PERSONEL_ID = NULN(tbl2, 0, "a_perid")
            ' Personnel code and name come from the company-prefixed personnel table, so they
            ' depend on KUL.tfrm having been set above.
            KUL.PERSONEL_KOD = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_kod", NULN(tbl2, 0, "a_perid"))
            KUL.PERSONEL_ADI = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(tbl2, 0, "a_perid"))
            '-----------------------------------------------------------------
            stsql = ""
            stsql = "SELECT a_tur, a_id, a_hadi, a_hsql, a_hfadi, a_hfno, a_hfdon, a_aktif"
            stsql = stsql & " FROM tbl_firmaaktar"
            ' Only active rows of type 1 for this company are read, and only the first row
            ' returned is used.
            stsql = stsql & " WHERE  (a_tur = 1) AND (a_id = " & FKOD & ") AND (a_aktif <> 0)"
            tblY = SQL_TABLO(stsql, "T", False, False, False)
            Try
                If tblY.Rows.Count > 0 Then
                    Dim Y1 As String = NULA(tblY, 0, "a_hfno")
                    ' The transfer period is fixed at 1, so yper always ends in "_01_"; a_hfno is
                    ' padded like the company id, e.g. "12" gives yfrm "tbl_012_".
                    Dim Y2 As String = 1
                    If Y1.Length < 3 Then
                        Y1 = New String("0", 3 - Y1.Length) & Y1
                    End If
                    If Y2.Length < 2 Then
                        Y2 = New String("0", 2 - Y2.Length) & Y2
                    End If
                    KUL.yfrm = "tbl_" & Y1 & "_"
                    KUL.yper = "tbl_" & Y1 & "_" & Y2 & "_"
                    KUL.Y_SQL = NULA(tblY, 0, "a_hsql")
                    ' The stored connection text is passed through sql_con_Text together with
                    ' SQL_TUR before being kept.
                    KUL.Y_SQL = sql_con_Text(SQL_TUR, KUL.Y_SQL)
                Else
                    KUL.yfrm = ""
                    KUL.yper = ""
                    KUL.Y_SQL = ""
                End If
            Catch ex As Exception
                ' Any exception clears all three transfer fields, the same as when no row exists,
                ' so later code never sees a half-set transfer source.
                KUL.yfrm = ""
                KUL.yper = ""
                KUL.Y_SQL = ""
            End Try
            'SUBE MENU PARAMETRELERİ İÇİN-----------------------------------------------------------
            stsql = ""
            stsql = "SELECT   Sube.a_id, Sube.a_adi"
            stsql = stsql & " FROM " & KUL.tfrm & "sube_kul AS SubeKul INNER JOIN"
            stsql = stsql & " " & KUL.tfrm & "sube AS Sube ON SubeKul.a_subeid = Sube.a_id"
            stsql = stsql & " WHERE SubeKul.a_userid=" & Val(KUL.KOD)
            stsql = stsql & " ORDER BY a_id"
            tbl2 = SQL_TABLO(stsql, "T", False, False, False)
            ' The list always starts with "0", so it is never empty; with branches 3 and 5
            ' assigned to the user it becomes "0,3,5".
            KUL.YETSUBE = "0"
            For i = 0 To tbl2.Rows.Count - 1
                KUL.YETSUBE &= "," & NULA(tbl2, i, "a_id")
            Next
            '---------------------------------------------------------------------------
            genel.RAP_YOL = genel.GetProgramParametre(121, -1)
            If genel.RAP_YOL = "" Then
                genel.SetProgramParametre(121, "C:\T-SET\RAPOR\", "")
                genel.RAP_YOL = "C:\T-SET\RAPOR\"
            End If
            ' FKK is the company's a_kod, so the window title and the menu item both show code and
            ' name.
            genel.F_ANA.Text = "[Ticari Set]  LannoLix Yazılım A.Ş.    Firma : " & FKK & "  " & KUL.FIRAD
            genel.F_ANA.MenuItem266.Text = "  Firma : " & FKK & "  " & KUL.FIRAD
            genel.F_ANA.Show()
            ' The form is only hidden, not closed, so it can be shown again to switch company.
            Me.Visible = False
            ' The buttons are enabled again at the end of each branch.
            Button4.Enabled = True
            Button3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Hides the form without loading anything.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Visible = False
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub
    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click

    End Sub
    ''' <summary>
    ''' Lists only the companies joined to the current user through tbl_userfy, sorted by name; a_id
    ''' is passed as the value column, which Button4 later reads back through SelectedValue.
    ''' </summary>
    Private Sub FIRMA_DEG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim say1 As Integer = 0
        Dim stSql As String
        Dim tbl1 As New DataTable
        '------------------------------------------------------------------------------------------------
        stSql = ""
        stSql = "SELECT tbl_firma.a_id, tbl_firma.a_kod, tbl_firma.a_adi"
        stSql = stSql & " FROM tbl_firma INNER JOIN"
        stSql = stSql & " tbl_userfy ON tbl_firma.a_id = tbl_userfy.a_firma"
        stSql = stSql & " WHERE(tbl_userfy.a_userid = " & Val(KUL.KOD) & ")"
        stSql = stSql & " ORDER BY tbl_firma.a_adi"
        tbl1 = SQL_TABLO(stSql, "T", False, False, False)
        LCD_doldur(tbl1, "a_id", "a_adi", ListBox1)
        '------------------------------------------------------------------------------------------------
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' The period passed on is always 1, and the display name is taken from the list text rather
    ''' than from the database.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim FF1 As Long ' Firmanın Kodunu hafızaya alıyorum
        Dim FF2 As Long ' Donemin Kodunu hafızaya alıyorum
        Dim FF3 As String ' Firmanın adını hafızaya alıyorum
        Dim FF4 As String ' Veri Tabanına ait Firma Kodu
        Dim tbl1 As New DataTable
        Dim stSql As String
        If ListBox1.SelectedItems.Count > 0 Then
            ' Val turns a non-numeric value into 0, which finds no company row and shows the
            ' warning below.
            FF1 = Val(Trim(ListBox1.SelectedValue.ToString))
            FF2 = 1
            FF3 = ListBox1.Text
            stSql = ""
            stSql = "SELECT a_id, a_kod, a_adi"
            stSql = stSql & " FROM tbl_firma "
            stSql = stSql & " WHERE (a_id = " & FF1 & ")"
            tbl1 = SQL_TABLO(stSql, "T", False, False, False)
            If tbl1.Rows.Count = 0 Then
                SORU("Uyarı", "Firma bulunamadı", "T")
                ListBox1.Focus()
            Else
                FF4 = NULA(tbl1, 0, "a_kod")
                ' After PRG_GIRIS, Cari_Stok_Alan_Yetki runs with the user and company ids, even
                ' when PRG_GIRIS stopped at the period warning, since KUL.FIRMA is already set by
                ' then.
                PRG_GIRIS(FF4, FF1, FF2, FF3)
                Cari_Stok_Alan_Yetki(KUL.KOD, KUL.FIRMA)
            End If
        Else
            SORU("Uyarı", "Lütfen bir firma seçiniz.", "T")
            ListBox1.Focus()
        End If
    End Sub
    Private Sub ListBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox1.KeyPress
        ' Enter calls the list's click handler, which does nothing, moves focus to Button4 and
        ' marks the key as handled; the Enter itself does not press the button.
        If Asc(e.KeyChar) = 13 Then
            ListBox1_Click(sender, e)
            Button4.Focus()
            e.Handled = True
        End If
        ' Escape disposes the whole form instead of hiding it as Button3 does.
        If Asc(e.KeyChar) = 27 Then Me.Dispose()
    End Sub
    ''' <summary>
    ''' Enter runs the same selection path as clicking Button4. This handler has no Handles clause,
    ''' so it runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub ListBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then
            Button4_Click(sender, e)
            e.Handled = True
        End If
    End Sub
    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub
End Class
