' Posts vouchers (dekont) for the record open on this form, sends printing to the report chosen in
' ComboBox3, and opens a few helper views. B_DEKONT_Click first removes every nakitgc row linked
' to the record's type/id pair and reverses its account effect through BG.cari_guncelle. It then
' inserts a debit row, a credit row, or both, using the amount shown in Label29. SimpleButton1
' fills each grid row with the remaining stock held in the two selected warehouses, and
' KareBarkodYazdir gathers the firm details and barcode text for the r_karebarkod.frx report.
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs delete-then-insert so that clicking again replaces the earlier vouchers instead of
    ''' adding more. Reversal codes mirror the insert codes: 'C' rows are undone with "A-" against
    ''' the "A+" used when they are created, and 'G' rows with "B-" against "B+".
    ''' </summary>
    Private Sub B_DEKONT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_DEKONT.Click
        Dim dt As New DataTable
        Dim Sql_Kom As String = ""

        Dim xi As Integer = 0
        Dim X_FT As Long = 0
        Dim X_FID As Long = 0
        Dim N_DekonNo As Long = 0

        ' X_FT and X_FID form the key that links vouchers to this record through a_yertur/a_yerid.
        ' Val yields 0 for empty or non-numeric text, so a record without an id stops at the check
        ' below.
        X_FT = Val(ComboBox2.SelectedValue.ToString)
        X_FID = Val(K_ID.Text)

        If X_FID = 0 Then
            MKUTU("Kayıt Tamamlanmadan Dekont Oluşturulamaz.", "T", "Bilgi")
            Exit Sub
        End If

        Sql_Kom = ""
        ' The INNER JOIN returns only rows whose a_cari_id matches a cari record, so only those
        ' rows are deleted and reversed here.
        Sql_Kom = "SELECT NGC.a_gc, NGC.a_tur, NGC.a_id, NGC.a_cari_id, NGC.a_yertur, NGC.a_yerid, CAR.a_id AS C_ID, CAR.a_kod AS C_KOD, CAR.a_adi AS C_ADI, NGC.a_mebla"
        Sql_Kom = Sql_Kom + " FROM "
        Sql_Kom = Sql_Kom + " " + KUL.tper + "nakitgc AS NGC INNER JOIN"
        Sql_Kom = Sql_Kom + " " + KUL.tfrm + "cari AS CAR ON NGC.a_cari_id = CAR.a_id"
        Sql_Kom = Sql_Kom + " WHERE (NGC.a_yertur = " & X_FT & ") AND (NGC.a_yerid = " & X_FID & ")"

        dt = SQL_TABLO(Sql_Kom, "T", False, False, False)
        ' Rows.Count is converted to Boolean, so any nonzero count enters the loop.
        If dt.Rows.Count Then
            xi = 0
            Do While xi <= dt.Rows.Count - 1
                Sql_Kom = ""
                Sql_Kom = "DELETE "
                Sql_Kom = Sql_Kom + " FROM " & KUL.tper & "nakitgc "
                ' Each stored row is deleted by its own a_tur/a_id pair, one statement per row.
                Sql_Kom = Sql_Kom + " WHERE a_tur=" & NULN(dt, xi, "a_tur") & " AND a_id=" & NULN(dt, xi, "a_id") & ";"
                ' The account balance is reversed only when SQL_KOS reports that the delete
                ' succeeded, so a failed delete leaves both the row and the balance unchanged.
                If SQL_KOS(Sql_Kom) Then
                    If NULA(dt, xi, "a_gc") = "C" Then BG.cari_guncelle(NULN(dt, xi, "a_cari_id"), NULN(dt, xi, "a_mebla"), "A-")
                    If NULA(dt, xi, "a_gc") = "G" Then BG.cari_guncelle(NULN(dt, xi, "a_cari_id"), NULN(dt, xi, "a_mebla"), "B-")
                End If

                xi = xi + 1
            Loop
        End If

        ' The account id is taken from the Tag of HL_CarBorc.T_Kod. A zero or empty Tag skips the
        ' debit voucher.
        If Val(HL_CarBorc.T_Kod.Tag) Then
            ' The number for type 24 becomes a_id and is also built into a_islemno/a_belgeno; for
            ' example, 57 gives '24-57'.
            N_DekonNo = TSAY.MAX_FIS_CH(24, 1)

            Sql_Kom = ""
            ' INSERT ... SELECT of literals writes a single row. a_mebla and a_dtut both take the
            ' Label29 amount, with a_did 0 and a_dkur 1.
            Sql_Kom = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_did, a_dtut, a_dkur, a_masmer, a_masyer, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_vtarih, a_tip, a_cka, a_ckasa_id )"
            Sql_Kom = Sql_Kom + " SELECT "
            Sql_Kom = Sql_Kom + " " & 24 & " AS a_tur, "
            Sql_Kom = Sql_Kom + " " & N_DekonNo & " AS a_id, "
            Sql_Kom = Sql_Kom + " N'G' AS a_gc, "
            Sql_Kom = Sql_Kom + " " & Val(HL_CarBorc.T_Kod.Tag) & " AS a_cari_id, "
            Sql_Kom = Sql_Kom + " N'24-" & N_DekonNo & "' AS a_islemno, "
            Sql_Kom = Sql_Kom + " N'24-" & N_DekonNo & "' AS a_belgeno, "
            Sql_Kom = Sql_Kom + "  " & Val(HL_CarBorc.T_Kod.Tag) & "  AS a_ref_id, "
            ' The date text from TextBox5 passes through TTAR.TR2UK and then TIRNAK_TEM before it
            ' is quoted. TextBox9 and TextBox11 get the same TIRNAK_TEM wrapping.
            Sql_Kom = Sql_Kom + " N'" & TIRNAK_TEM(TTAR.TR2UK(TextBox5.Text).ToString) & "' AS a_tarih, "
            Sql_Kom = Sql_Kom + " N'" & TIRNAK_TEM(TextBox9.Text) & "' AS a_ack, "
            Sql_Kom = Sql_Kom + " " & Val(V_SIL(Label29.Text)) & " AS a_mebla, "
            Sql_Kom = Sql_Kom + " 'CARI' AS a_yer, "
            Sql_Kom = Sql_Kom + " " & X_FT & " AS a_yertur, "
            Sql_Kom = Sql_Kom + " " & X_FID & " AS a_yerid, "
            Sql_Kom = Sql_Kom + " " & 0 & " AS a_did, "
            Sql_Kom = Sql_Kom + " " & Val(V_SIL(Label29.Text)) & " AS a_dtut, "
            Sql_Kom = Sql_Kom + " " & 1 & " AS a_dkur, "
            Sql_Kom = Sql_Kom + " " & 0 & " AS a_masmer, "
            Sql_Kom = Sql_Kom + " " & 0 & " AS a_masyer, "
            Sql_Kom = Sql_Kom + " N'" & KUL.KOD & "' AS a_cuser, "
            Sql_Kom = Sql_Kom + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            Sql_Kom = Sql_Kom + " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            Sql_Kom = Sql_Kom + " N'" & KUL.KOD & "' AS a_muser, "
            Sql_Kom = Sql_Kom + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            Sql_Kom = Sql_Kom + " N'" & Date.Now.ToShortTimeString & "' AS a_mtime,"
            Sql_Kom = Sql_Kom + " N'" & TIRNAK_TEM(TTAR.TR2UK(TextBox11.Text).ToString) & "' AS a_vtarih,"
            Sql_Kom = Sql_Kom + " N'" & "" & "' AS a_tip,"
            Sql_Kom = Sql_Kom + " N'" & "A" & "' AS a_cka,"
            Sql_Kom = Sql_Kom + "  " & 0 & " AS a_ckasa_id;"
            If SQL_KOS(Sql_Kom) Then
                ' "B+" is applied to the debit account only after the insert succeeds, which
                ' matches the "B-" reversal used above for 'G' rows.
                BG.cari_guncelle(Val(HL_CarBorc.T_Kod.Tag), Val(V_SIL(Label29.Text)), "B+")
            End If

            MKUTU("Borç dekontu kaydedildi", "T", "Bilgi")

        End If
        ' Mirrors the debit block with type 23, a_gc 'C' and "A+" on HL_CarAlac's account. When
        ' both accounts are set, one click creates two vouchers, each with its own number.
        If Val(HL_CarAlac.T_Kod.Tag) Then
            N_DekonNo = TSAY.MAX_FIS_CH(23, 1)

            Sql_Kom = ""
            Sql_Kom = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_did, a_dtut, a_dkur, a_masmer, a_masyer, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_vtarih, a_tip, a_cka, a_ckasa_id )"
            Sql_Kom = Sql_Kom + " SELECT "
            Sql_Kom = Sql_Kom + " " & 23 & " AS a_tur, "
            Sql_Kom = Sql_Kom + " " & N_DekonNo & " AS a_id, "
            Sql_Kom = Sql_Kom + " N'C' AS a_gc, "
            Sql_Kom = Sql_Kom + " " & Val(HL_CarAlac.T_Kod.Tag) & " AS a_cari_id, "
            Sql_Kom = Sql_Kom + " N'23-" & N_DekonNo & "' AS a_islemno, "
            Sql_Kom = Sql_Kom + " N'23-" & N_DekonNo & "' AS a_belgeno, "
            Sql_Kom = Sql_Kom + "  " & Val(HL_CarAlac.T_Kod.Tag) & "  AS a_ref_id, "
            Sql_Kom = Sql_Kom + " N'" & TIRNAK_TEM(TTAR.TR2UK(TextBox5.Text).ToString) & "' AS a_tarih, "
            Sql_Kom = Sql_Kom + " N'" & TIRNAK_TEM(TextBox9.Text) & "' AS a_ack, "
            Sql_Kom = Sql_Kom + " " & Val(V_SIL(Label29.Text)) & " AS a_mebla, "
            Sql_Kom = Sql_Kom + " 'CARI' AS a_yer, "
            Sql_Kom = Sql_Kom + " " & X_FT & " AS a_yertur, "
            Sql_Kom = Sql_Kom + " " & X_FID & " AS a_yerid, "
            Sql_Kom = Sql_Kom + " " & 0 & " AS a_did, "
            Sql_Kom = Sql_Kom + " " & Val(V_SIL(Label29.Text)) & " AS a_dtut, "
            Sql_Kom = Sql_Kom + " " & 1 & " AS a_dkur, "
            Sql_Kom = Sql_Kom + " " & 0 & " AS a_masmer, "
            Sql_Kom = Sql_Kom + " " & 0 & " AS a_masyer, "
            Sql_Kom = Sql_Kom + " N'" & KUL.KOD & "' AS a_cuser, "
            Sql_Kom = Sql_Kom + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            Sql_Kom = Sql_Kom + " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
            Sql_Kom = Sql_Kom + " N'" & KUL.KOD & "' AS a_muser, "
            Sql_Kom = Sql_Kom + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            Sql_Kom = Sql_Kom + " N'" & Date.Now.ToShortTimeString & "' AS a_mtime,"
            Sql_Kom = Sql_Kom + " N'" & TIRNAK_TEM(TTAR.TR2UK(TextBox11.Text).ToString) & "' AS a_vtarih,"
            Sql_Kom = Sql_Kom + " N'" & "" & "' AS a_tip,"
            Sql_Kom = Sql_Kom + " N'" & "A" & "' AS a_cka,"
            Sql_Kom = Sql_Kom + "  " & 0 & " AS a_ckasa_id;"
            If SQL_KOS(Sql_Kom) Then
                BG.cari_guncelle(Val(HL_CarAlac.T_Kod.Tag), Val(V_SIL(Label29.Text)), "A+")
            End If

            MKUTU("Alacak dekontu kaydedildi", "T", "Bilgi")

        End If
    End Sub

    ''' <summary>
    ''' Opens STOK_MIKTAR for the stock code in the selected grid row. An empty code opens nothing,
    ''' and any exception is caught and ignored.
    ''' </summary>
    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click
        Dim SKODU As String = ""
        Try
            SKODU = XDG2.X_NULA(XDG2.X_Secili_Satir, "skod")
            If SKODU <> "" Then
                Dim FRM As New STOK_MIKTAR
                FRM.BUL_KOD(SKODU)
                FRM.ShowDialog()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The ComboBox3 text is compared with labels translated through Sozlukde_Bul for the L_LISAN
    ''' language, so the choice matches only when the text equals the translated label. Text that
    ''' matches none of the labels prints nothing.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        If ComboBox3.Text = Sozlukde_Bul("İrsaliye", L_LISAN) Then
            Irsaliye_Yaz()
        ElseIf ComboBox3.Text = Sozlukde_Bul("Transfer Fişi", L_LISAN) Then
            Yazdir()
        ElseIf ComboBox3.Text = Sozlukde_Bul("Gruplu Transfer Fişi", L_LISAN) Then
            GrupluYazdir()
        ElseIf ComboBox3.Text = Sozlukde_Bul("Özel Transfer Fişi", L_LISAN) Then
            OzelYazdir()
        ElseIf ComboBox3.Text = Sozlukde_Bul("Barkod", L_LISAN) Then
            BarkodYazdir()
        ElseIf ComboBox3.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then
            KareBarkodYazdir()
        Else

            Exit Sub
        End If
    End Sub

    Private Sub KareBarkodYazdir()
        Dim A As String
        Dim X_TABLO As New DataTable
        ' Assigning Rows.Count / 10, a Double, to an Integer rounds half to even: 25 rows gives
        ' 2.5, which becomes 2, while 35 rows gives 3.5, which becomes 4.
        Dim KB_SAYI As Integer = XDG2.Rows.Count / 10
        Dim i As Integer
        ' A VB array declared with upper bound KB_SAYI holds KB_SAYI + 1 elements. With 0 rows it
        ' still holds one element, so the loop below always adds at least one row.
        Dim KB(KB_SAYI) As String
        Dim KBTABLO As New DataTable
        KBTABLO.Columns.Add("a_id", GetType(String))
        KBTABLO.Columns.Add("a_barkod", GetType(String))

        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmeyen belge yazdrılamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' The grid's DataSource is passed to KareBarkodOlustur together with KB. The loop then
        ' copies every KB element, with its index as a_id, into KBTABLO.
        X_TABLO = XDG2.DataSource
        KareBarkodOlustur(KB, X_TABLO)

        For i = 0 To KB_SAYI
            KBTABLO.Rows.Add(i, KB(i))
        Next

        A = ""
        ' X_TABLO is reused for the firm row chosen by KUL.FIRMA. Unlike the other tables,
        ' tbl_firma is named here without a KUL prefix.
        A = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
        A = A + " FROM tbl_firma"
        A = A + " WHERE(a_id = " + CStr(Val(KUL.FIRMA)) + ")"
        X_TABLO = SQL_TABLO(A, "T", False, False, False)

        ' The firm data goes to the report in R_VERI and the barcode table in R_VERI1. The report
        ' opens non-modally as an MDI child of F_ANA.
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA1"
        FR.R_VERI = X_TABLO
        FR.R_VERI1 = KBTABLO
        FR.R_DOSYA = "r_karebarkod.frx"
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
    End Sub

    ''' <summary>
    ''' For each grid row, stokdeg is queried twice: a_kalan for GDEPO goes into sdgmik and a_kalan
    ''' for CDEPO goes into sdcmik. With N rows this means 2N queries.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim A As String = ""
        Dim dt As New DataTable
        Dim xi As Integer = 0
        For xi = 0 To XDG2.Rows.Count - 1
            A = ""
            A = "SELECT a_ambid, a_id, a_kalan"
            A = A + " FROM " + KUL.tfrm + "stokdeg"
            A = A + " WHERE (a_ambid = " + Val(Trim(GDEPO.SelectedValue.ToString)).ToString + ") AND (a_id = " + NULN(XDG2, xi, "sid").ToString + ")"
            dt = SQL_TABLO(A, "T", False, False, False)
            ' SW is set to 1 only while each cell is written by code and is set back to 0 right
            ' after.
            SW = 1
            XDG2.GridView1.SetRowCellValue(xi, "sdgmik", NULD(dt, 0, "a_kalan"))
            SW = 0

            A = ""
            A = "SELECT a_ambid, a_id, a_kalan"
            A = A + " FROM " + KUL.tfrm + "stokdeg"
            A = A + " WHERE (a_ambid = " + Val(Trim(CDEPO.SelectedValue.ToString)).ToString + ") AND (a_id = " + NULN(XDG2, xi, "sid").ToString + ")"
            dt = SQL_TABLO(A, "T", False, False, False)
            SW = 1
            XDG2.GridView1.SetRowCellValue(xi, "sdcmik", NULD(dt, 0, "a_kalan"))
            SW = 0

        Next xi
    End Sub

    ''' <summary>
    ''' Requires a saved record, then opens Stok_Yeterlilik as a modal dialog with module "STKH" and
    ''' the same type/id pair that the vouchers use.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş Belgede Stok Yeterliliği Sorgulanamaz.", "T")
            Exit Sub
        End If

        Dim FRM As New Stok_Yeterlilik
        FRM.MODUL = "STKH"
        FRM.XTUR = Val(ComboBox2.SelectedValue.ToString)
        FRM.XID = Val(K_ID.Text)
        FRM.ShowDialog()
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' Shows GRP_DOku at a fixed 207x100 size and brings it in front of the other controls.
        ' SimpleButton5 hides it again.
        GRP_DOku.Size = New System.Drawing.Size(207, 100)
        GRP_DOku.BringToFront()
        GRP_DOku.Visible = True
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        GRP_DOku.Visible = False
    End Sub
End Class
