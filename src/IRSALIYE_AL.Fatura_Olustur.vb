' Event handlers for a partial form class. The main handler, Button27_Click, takes the record
' selected in DGV1 and builds a new stkgmas header of a mapped type from it: type 43 becomes 17
' and type 98 becomes 54. It copies the header fields from stkhmas, then repoints the record's
' still-unlinked detail rows in stkgdet and stkhdet to the new header and opens FATURA_AL on it.
' The other handlers open related dialogs, queue barcode labels, fill the five address text boxes
' from the cari table, or insert a grid row and reload. Most of them identify the current record
' through FTUR.Tag for the type and K_ID for the id.
Imports eyaz

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every validation step exits before anything is written. The new header is inserted first,
    ''' then each detail row is updated. Any SQL_KOS failure stops the sequence at that point, and
    ''' statements already run are kept.
    ''' </summary>
    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        Dim Sira As Long = 0
        Dim SQL As String
        Dim Tablo As New DataTable, Tablo2 As New DataTable
        Dim FF1 As Long = 0
        Dim Tablo0 As New DataTable
        Dim FisNo As String = ""
        Dim TK As String = ""
        Dim [IS] As String = ""
        Dim F_Tur As Long = 0
        Dim F_ID As Long = 0
        Dim G_Tur As Long = 0
        Dim G_ID As Long = 0
        Dim KNO As String = ""
        ' The text in Tmetin1 is used twice: it is checked for reuse below and written as a_bno of
        ' the new header.
        If Tmetin1.Metin.Text = "" Then
            MKUTU("Belge Nosu Boş Olamaz.", "T", "Uyarı")
            Tmetin1.Focus()
            Exit Sub
        End If

        ' If the current row can't be read (no current cell, or a column is missing), the handler
        ' exits without a message and before any query runs.
        Try
            F_Tur = Val(Trim(DGV1("a_tur", DGV1.CurrentCell.RowIndex).Value))
            F_ID = Val(Trim(DGV1("a_id", DGV1.CurrentCell.RowIndex).Value))
            [IS] = Trim(DGV1("a_tarih", DGV1.CurrentCell.RowIndex).Value)
            TK = Trim(DGV1("a_bno", DGV1.CurrentCell.RowIndex).Value)
        Catch ex As Exception
            Exit Sub
        End Try

        ' Detail rows whose a_fattur/a_fatid still equal their own a_tur/a_id are the unlinked
        ' ones. The loop further down overwrites those two columns, so a second run on the same
        ' record returns no rows and stops at the warning.
        SQL = ""
        SQL = "SELECT a_tur, a_id, a_sira, a_fattur, a_fatid, a_cari_id"
        SQL = SQL & " FROM " & KUL.tper & "stkhdet"
        SQL = SQL & " WHERE     "
        SQL = SQL & " (a_tur = " & F_Tur & ") "
        SQL = SQL & " AND (a_id = " & F_ID & ") "
        SQL = SQL & " AND (a_fattur = " & F_Tur & ") "
        SQL = SQL & " AND (a_fatid = " & F_ID & ")"

        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        If Tablo.Rows.Count = 0 Then
            MKUTU("Bu irsaliyenin tüm satırları daha önce faturalandırılmıştır.", "T", "Uyarı")
            Tmetin1.Focus()
            Exit Sub
        End If

        ' Only types 43 and 98 continue, and every other type exits without a message. The two
        ' lines below give the target type, for example 98 becomes 54.
        If F_Tur = 43 Or F_Tur = 98 Then
        Else
            Exit Sub
        End If
        If F_Tur = 43 Then G_Tur = 17
        If F_Tur = 98 Then G_Tur = 54

        If G_Tur = 0 Then Exit Sub

        ' The number is only checked for uniqueness within the target type G_Tur, so the same
        ' a_bno under another type still passes.
        SQL = "SELECT a_bno "
        SQL = SQL & " FROM " & KUL.tper & "stkgmas"
        SQL = SQL & " WHERE a_bno=N'" & Replace(Tmetin1.Metin.Text, "'", "''") & "' AND a_tur = " & G_Tur & ""
        Tablo2 = SQL_TABLO(SQL, "T", False, False, False)
        If Tablo2.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu Belge nosu başka bir evrakta kullanılmış", "T")
            Tmetin1.Focus()
            Exit Sub
        End If

        ' When parameter "098" equals 1, CariIslemKontrol receives the a_cari_id of the first
        ' unlinked detail row and the target type, and returning False cancels the whole
        ' operation.
        If Val(Parametre(-1, "098")) = 1 Then
            If Not CariIslemKontrol(NULN(Tablo, 0, "a_cari_id"), G_Tur) Then
                Exit Sub
            End If
        End If

        Try
            SQL = ""
            SQL = "SELECT a_gc, a_tur, a_id, a_kod, a_bno, a_irsaliye, a_vadetarihi, a_irsaliyetar, a_fatbag, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, "
            SQL = SQL & " a_kdvtop, a_otvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, "
            SQL = SQL & " a_personel, mf_tur, mf_id, a_fattur, a_katur, a_kayer, a_taksay, a_komtut, a_kdvtevora, a_kdvtevtut, a_yazsay, a_kdvyuv, a_yer, a_yerid, a_yertur, a_dkatur, "
            SQL = SQL & " a_dkayer, a_dtaksay, a_harpuan, a_indirtop, a_masraftop, a_oivt, a_adresid, a_sipno, a_did, a_dkur, a_dtut, a_sube_id"

            SQL = SQL & " From " & KUL.tper & "stkhmas"
            SQL = SQL & " WHERE (a_tur = " & F_Tur & ") AND (a_id = " & F_ID & ")"
            Tablo0 = SQL_TABLO(SQL, "T", False, False, False)

            ' If the header row is missing or a_fatbag isn't "0", nothing is written and control
            ' falls through to the line after the Try.
            If Tablo0.Rows.Count > 0 Then
                If NULA(Tablo0, 0, "a_fatbag") = "0" Then

                    ' The new id comes from TSAY.MAX_FIS_SCFAT for the target type. FisNo is that
                    ' id left-padded with zeros to 10 characters, so 457 becomes "0000000457"; an
                    ' id that is already 10 or more digits is left as it is.
                    FF1 = TSAY.MAX_FIS_SCFAT(G_Tur, 1)
                    FisNo = Trim(Str(FF1))
                    If FisNo.Length < 10 Then
                        FisNo = New String("0"c, 10 - FisNo.Length) + FisNo
                    End If


                    ' The account card is loaded here only so that its Vade_Gun_Opsiyonu_Alis can
                    ' set the due date in the INSERT.
                    Dim CariK As New XCari.Cari_Kartlar
                    CariK.Kayit_Bul_ID(NULN(Tablo0, 0, "a_cari_id"))

                    ' The INSERT ... SELECT has literal values and no FROM, so it adds exactly one
                    ' row. Most values are copied from the stkhmas row. These are replaced: type,
                    ' id and code; a_bno from Tmetin1; the date from TbTarih1; the creator and
                    ' modifier set to the current user and time; a_bloke and a_kesin set to 0;
                    ' a_irsaliye and its date taken from the grid row.
                    SQL = ""
                    SQL = "INSERT INTO " & KUL.tper + "stkgmas"
                    SQL = SQL & " (a_tur, a_id, a_kod, a_bno, a_ack, a_adresid, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop,"
                    SQL = SQL & " a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2,"
                    SQL = SQL & " a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, "
                    SQL = SQL & " a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_oivt, a_did, a_dkur, a_dtut, a_sube_id) "
                    SQL = SQL & " Select "
                    SQL = SQL & " " & G_Tur & " as a_tur,"
                    SQL = SQL & " " & FF1 & " as a_id,"
                    SQL = SQL & " N'" & FisNo & "' as a_kod,"
                    SQL = SQL & " N'" & Replace(Tmetin1.Metin.Text, "'", "''") & "' as a_bno,"
                    SQL = SQL & " N'" & Replace(NULA(Tablo0, 0, "a_ack"), "'", "''") & "' as a_ack,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_adresid") & " as a_adresid,"
                    SQL = SQL & " N'" & TbTarih1.TarihUk & "' as a_tarih,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_cari_id") & " as a_cari_id,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_ambar_id") & " as a_ambar_id,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_giskonto") & " as a_giskonto,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_isktop") & " as a_isktop,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_kdvtop") & " as a_kdvtop,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_tuttop") & " as a_tuttop,"
                    SQL = SQL & " " & KUL.KOD & " as a_cuser,"
                    SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_cdate,"
                    SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "' as a_ctime,"
                    SQL = SQL & " " & KUL.KOD & " as a_muser,"
                    SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "' as a_mdate,"
                    SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "' as a_mtime,"
                    SQL = SQL & " 0 as a_bloke,"
                    SQL = SQL & " 0 as a_kesin,"
                    SQL = SQL & " N'" & Replace(NULA(Tablo0, 0, "a_fcari"), "'", "''") & "' as a_fcari,"
                    SQL = SQL & " N'" & Replace(NULA(Tablo0, 0, "a_fadres1"), "'", "''") & "' as a_fadres1,"
                    SQL = SQL & " N'" & Replace(NULA(Tablo0, 0, "a_fadres2"), "'", "''") & "' as a_fadres2,"
                    SQL = SQL & " N'" & Replace(NULA(Tablo0, 0, "a_fvno"), "'", "''") & "' as a_fvno,"
                    SQL = SQL & " N'" & Replace(NULA(Tablo0, 0, "a_fvda"), "'", "''") & "' as a_fvda,"
                    SQL = SQL & " N'" & Replace(NULA(Tablo0, 0, "a_ka"), "'", "''") & "' as a_ka,"
                    SQL = SQL & " N'" & Replace(TK, "'", "''") & "' as a_irsaliye,"
                    SQL = SQL & " N'" & TTAR.TR2UK([IS]) & "' as a_irsaliyetar,"
                    ' The due date is this form's date plus the account's day count, so with 30
                    ' days a date of the 1st gives the 31st.
                    SQL = SQL & " N'" & TTAR.TR2UK(TbTarih1.X_Gun_Ekle(CariK.Vade_Gun_Opsiyonu_Alis)) & "' as a_vadetarihi,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_fattur") & " as a_fattur,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_katur") & " as a_katur,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_kayer") & " as a_kayer,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_taksay") & " as a_taksay,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_dkatur") & " as a_dkatur,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_dkayer") & " as a_dkayer,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_dtaksay") & " as a_dtaksay,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_harpuan") & " as a_harpuan,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_kdvtevora") & " as a_kdvtevora,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_kdvtevtut") & " as a_kdvtevtut,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_otvtop") & " as a_otvtop,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_kdvyuv") & " as a_kdvyuv,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_oivt") & " as a_oivt,"
                    SQL = SQL & " " & NULN(Tablo0, 0, "a_did") & " as a_did,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_dkur") & " as a_dkur,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_dtut") & " as a_dtut,"
                    SQL = SQL & " " & NULD(Tablo0, 0, "a_sube_id") & " as a_sube_id;"
                    ' If the insert fails, no detail rows are touched.
                    If Not SQL_KOS(SQL) Then
                        Exit Sub
                    End If

                    ' The same a_tur/a_id/a_sira key is used in both stkgdet and stkhdet. Each
                    ' matched row in both tables gets the new header's type and id.
                    For Sira = 0 To Tablo.Rows.Count - 1
                        'Stok hareketlerinde fatura bilgisi kaydediliyodu
                        SQL = ""
                        SQL = SQL & " UPDATE " & KUL.tper & "stkgdet"
                        SQL = SQL & " SET "
                        SQL = SQL & " a_fattur = " & G_Tur & ", "
                        SQL = SQL & " a_fatid  = " & FF1 & " "
                        SQL = SQL & " WHERE (a_tur =" & NULN(Tablo, Sira, "a_tur") & ") AND (a_id =" & NULN(Tablo, Sira, "a_id") & ") AND (a_sira =" & NULN(Tablo, Sira, "a_sira") & ")"
                        If Not SQL_KOS(SQL) Then
                            Exit Sub
                        End If

                        SQL = ""
                        SQL = SQL & " UPDATE " & KUL.tper & "stkhdet"
                        SQL = SQL & " SET "
                        SQL = SQL & " a_fattur = " & G_Tur & ", "
                        SQL = SQL & " a_fatid  = " & FF1 & " "
                        SQL = SQL & " WHERE (a_tur =" & NULN(Tablo, Sira, "a_tur") & ") AND (a_id =" & NULN(Tablo, Sira, "a_id") & ") AND (a_sira =" & NULN(Tablo, Sira, "a_sira") & ")"
                        If Not SQL_KOS(SQL) Then
                            Exit Sub
                        End If
                    Next

                    ' The permission check runs after all the writes. A user without MenuItem16
                    ' rights still ends up with the new header and relinked rows, but the form is
                    ' not opened.
                    If Not Menuye_Yetkili_mi("MenuItem16", Val(KUL.KOD)) Then
                        SORU("Uyarı", "Alış Faturaları Formuna Yetkiniz Yok.", "T")
                        Exit Sub
                    End If

                    ' The new form is shown as an MDI child of F_ANA. Its selector is set to the
                    ' target type, and the code stored for FF1 is put into TextBox4. Both of its
                    ' date boxes get this form's date, and its Button2_Click then loads the
                    ' record. If the code lookup returns blank, the form stays open without
                    ' loading anything.
                    Dim FRM As New FATURA_AL
                    FRM.MdiParent = F_ANA
                    FRM.Show()

                    'cbms_foy sec butonu tetikleniyor
                    FRM.CbMs1.X_Temizle()
                    FRM.CbMs1.X_Sec(G_Tur, True)
                    FisNo = ID_TO_KOD_SGM(G_Tur, FF1)
                    If Trim(FisNo) <> "" Then
                        FRM.TextBox4.Text = FisNo
                        FRM.TbTarih1.TextBox1.Text = TbTarih1.TextBox1.Text
                        FRM.TbTarih2.TextBox1.Text = TbTarih1.TextBox1.Text
                        FRM.Button2_Click(sender, e)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Only this path leaves GroupBox4 visible, because Exit Sub skips the line that hides
            ' it.
            MKUTU(ex.Message, "T", "Uyarı")
            Exit Sub
        End Try
        ' Reached on success and on the silent exits inside the Try.
        GroupBox4.Visible = False

    End Sub


    ''' <summary>
    ''' The dialog receives the record's type from FTUR.Tag and its id from K_ID.Tag, which differs
    ''' from the K_ID.Text used by the other handlers. It also gets the labels to display, and it is
    ''' shown modally.
    ''' </summary>
    Private Sub MenuItem11_Click(sender As Object, e As EventArgs) Handles MenuItem11.Click
        Dim Sipar_Baglanti As New SipTek_Baglanti
        Sipar_Baglanti.GelenYer = "IRSALIYE"
        Sipar_Baglanti.GelenIDD = Val(K_ID.Tag)
        Sipar_Baglanti.GelenTUR = Val(FTUR.Tag)
        Sipar_Baglanti.Lbl_BelgeNo.Text = TextBox8.Text
        Sipar_Baglanti.Lbl_Cari.Text = Label27.Text
        Sipar_Baglanti.Lbl_IslemNo.Text = TextBox7.Text
        Sipar_Baglanti.ShowDialog()
    End Sub


    ''' <summary>
    ''' Val turns a cancelled or non-numeric answer into 0, so nothing is queued. Yazdir is still
    ''' called in every case. Each selected row is queued with the same count, so entering 3 with
    ''' two rows selected queues 3 labels for each row.
    ''' </summary>
    Private Sub MenuItem16_Click(sender As Object, e As EventArgs) Handles MenuItem16.Click
        Dim Adet As String = "", BarkodAdet As Long = 0, Sira As Long = 0, STur As Long = 0
        Dim OKD As New genel.Barkod_Bas


        Adet = InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1", -1, -1)
        BarkodAdet = Val(Trim(Adet))

        If BarkodAdet > 0 Then
            For Sira = 0 To XGrid1.Rows.Count - 1
                If XGrid1.Rows(Sira).Selected = True Then
                    OKD.Ekle(XGrid1.X_NULN(Sira, "sid"), BarkodAdet, Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(Sira, "sira"), XGrid1.X_NULN(Sira, "a_ambar_id"))
                End If
            Next
        End If

        OKD.Yazdir()

    End Sub

    ''' <summary>
    ''' Unlike MenuItem16, the label count for each selected row comes from its own sbrmmik column,
    ''' and no prompt is shown.
    ''' </summary>
    Private Sub MenuItem17_Click(sender As Object, e As EventArgs) Handles MenuItem17.Click
        Dim Adet As String = "", BarkodAdet As Long = 0, Sira As Long = 0, STur As Long = 0
        Dim OKD As New genel.Barkod_Bas


        For Sira = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(Sira).Selected = True Then
                OKD.Ekle(XGrid1.X_NULN(Sira, "sid"), XGrid1.X_NULN(Sira, "sbrmmik"), Val(FTUR.Tag), Val(K_ID.Text), XGrid1.X_NULN(Sira, "sira"), XGrid1.X_NULN(Sira, "a_ambar_id"))
            End If
        Next


        OKD.Yazdir()

    End Sub
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        Button16.PerformClick()
    End Sub

    ''' <summary>
    ''' The dialog is given the current record's id and type, with Frm set to "IRS_AL".
    ''' </summary>
    Private Sub MenuItem18_Click(sender As Object, e As EventArgs) Handles MenuItem18.Click
        Dim MEK As New Kdv_Matrah_Goster
        MEK.IDD = Val(K_ID.Text)
        MEK.TUR = Val(FTUR.Tag)
        MEK.Frm = "IRS_AL"
        MEK.ShowDialog()
    End Sub

    ''' <summary>
    ''' Clears the five fields that Button42 and Button40 fill in.
    ''' </summary>
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        TextBox27.Text = ""
        TextBox26.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        GroupBox8.Visible = False
    End Sub

    ''' <summary>
    ''' Looks up the code typed in TextBox19 in the KUL.tfrm cari table. Each field is cut to its
    ''' first 50 characters with Mid. If no row matches, the fields keep their current text.
    ''' </summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        Dim SQL As String = ""
        Dim Tablo As New DataTable

        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_vd, a_vn"
        SQL = SQL & " FROM " & KUL.tfrm & "cari"
        SQL = SQL & " WHERE (a_kod = N'" & Replace(TextBox19.Text, "'", "''") & "')"

        Tablo = SQL_TABLO(SQL, "t", False, False, False)
        If Tablo.Rows.Count > 0 Then
            TextBox27.Text = Mid(NULA(Tablo, 0, "a_adi"), 1, 50)
            TextBox26.Text = Mid(NULA(Tablo, 0, "a_fadres1"), 1, 50)
            TextBox25.Text = Mid(NULA(Tablo, 0, "a_fadres2"), 1, 50)
            TextBox24.Text = Mid(NULA(Tablo, 0, "a_vn"), 1, 50)
            TextBox23.Text = Mid(NULA(Tablo, 0, "a_vd"), 1, 50)
        End If
    End Sub

    ''' <summary>
    ''' An empty KOD means nothing was picked in the dialog. Name and address are cut to 100
    ''' characters here, while Button42 cuts them to 50; the tax fields are cut to 50 in both.
    ''' </summary>
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim FRM As New CARI_Y
        Dim Tablo As New DataTable
        Dim SQL As String

        FRM.ShowDialog()

        If FRM.KOD <> "" Then
            SQL = ""
            SQL = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_vd, a_vn"
            SQL = SQL & " FROM " & KUL.tfrm & "cari"
            SQL = SQL & " WHERE (a_kod = N'" & Replace(FRM.KOD, "'", "''") & "')"

            Tablo = SQL_TABLO(SQL, "t", False, False, False)
            If Tablo.Rows.Count > 0 Then
                TextBox27.Text = Mid(NULA(Tablo, 0, "a_adi"), 1, 100)
                TextBox26.Text = Mid(NULA(Tablo, 0, "a_fadres1"), 1, 100)
                TextBox25.Text = Mid(NULA(Tablo, 0, "a_fadres2"), 1, 100)
                TextBox24.Text = Mid(NULA(Tablo, 0, "a_vn"), 1, 50)
                TextBox23.Text = Mid(NULA(Tablo, 0, "a_vd"), 1, 50)
            End If
        End If

        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after KOD has been read.
        FRM.Dispose()
        TextBox27.Focus()

    End Sub

    ''' <summary>
    ''' The panel is placed 451 pixels from Panel7's right edge, which is its 441 width plus a
    ''' 10-pixel gap. With Panel7 at 1000 pixels wide, it spans from 549 to 990.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        GroupBox8.Size = New Size(441, 169)
        GroupBox8.Location = New Point(Panel7.Width - 451, 20)
        GroupBox8.BringToFront()
        GroupBox8.Visible = True
        TextBox27.Focus()
    End Sub

    Private Sub MenuItem19_Click(sender As Object, e As EventArgs) Handles MenuItem19.Click

        Dim Sno As Long = 0
        Dim Sel As Integer = 0

        ' The insert only runs when there is more than one grid row, the record is not a new one
        ' (KKON.Text equals X_YENI_KAYIT), and Button7 is enabled.
        If XGrid1.Rows.Count > 1 Then
            If KKON.Text = X_YENI_KAYIT Then
                Exit Sub
            End If
            If Button7.Enabled = False Then
                Exit Sub
            End If


            ' Araya_Satir_Ekle receives the sirano of the selected row, along with the record's
            ' type and id.
            Sno = NULN(XGrid1, XGrid1.X_Secili_Satir, "sirano")
            Araya_Satir_Ekle(KUL.tper & "stkgdet", Sno, Val(FTUR.Tag), Val(K_ID.Text))

            ' The selected index is saved before the reload so the same position can be reselected
            ' afterwards. Any error during reselection is ignored.
            Sel = 0
            Try
                Sel = XGrid1.X_Secili_Satir
            Catch ex As Exception
                Sel = 0
            End Try

            ' The grid is reloaded from the database so that the inserted row appears.
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

            Try
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = Sel
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(Sel)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Label53_Click(sender As Object, e As EventArgs) Handles Label53.Click

    End Sub
End Class
