' Saves, reloads and balances accounting vouchers: a header row in the `muhmas` table and detail
' lines shown in `XGrid1`. `belge_duzelt` loads the voucher picked in `DGV1`, locks it and fills
' the header controls, and `muhasebe_fisi` loads its lines. `T_TOPLAM_HESAPLA` writes the grid's
' debit and credit totals into `Label12` and `Label5`. `belge_kaydet`, `belge_toplam` and
' `EVRAK_EKLE` read those totals back from the label text through `V_SIL` and `Val`, so the totals
' must be recomputed before any save. `Button7.Enabled` is the flag for an editable voucher, and
' `KKON.Text` tells a new voucher (`X_YENI_KAYIT`) from a loaded one.
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz.eyazdll4

Partial Public Class MUHFIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills an empty debit or credit cell of the selected row with the amount that balances the
    ''' voucher. For example, totals of debit 1,000.00 and credit 750.00 put 250.00 into that row's
    ''' credit.
    ''' </summary>
    Public Sub BA_ESITLE()
        Dim KOLON As String = ""
        Dim SATIR As Int64 = 0
        Dim ACOL As Int64 = 0
        Dim SB As Double = 0 : Dim SA As Double = 0

        KOLON = XGrid1.GridView1.FocusedColumn.Name
        SATIR = XGrid1.Sec_Sat
        ACOL = XGrid1.GridView1.FocusedColumn.ColumnHandle

        ' A row needs both an account code and an account name before it can be balanced, and a
        ' confirmed voucher (`Button7` disabled) is never changed.
        If Trim(XGrid1.X_NULA(SATIR, "skod")) = "" Then Exit Sub
        If Trim(XGrid1.X_NULA(SATIR, "sadi")) = "" Then Exit Sub
        If Button7.Enabled = False Then Exit Sub

        ' It runs only when the focus is off the amount columns and the row has no amount yet, so
        ' a value the user typed is never overwritten.
        If KOLON <> "sborc" And KOLON <> "salacak" Then
            If XGrid1.X_NULD(SATIR, "sborc") = 0 Then
                If XGrid1.X_NULD(SATIR, "salacak") = 0 Then
                    ' The labels are refreshed first, so the amounts compared below match the grid
                    ' as it is now.
                    Call T_TOPLAM_HESAPLA()
                    SB = Val(V_SIL(Label12.Text))
                    SA = Val(V_SIL(Label5.Text))
                    If SB > SA Then
                        If HPS.F_HP_BUL(XGrid1.X_NULA(SATIR, "skod")) Then
                            ' An account whose `a_06_calis` is "B" may only be debited, so a
                            ' credit here is refused with a warning.
                            If HPS.BILGI.a_06_calis = "B" Then
                                SORU("Uyarı", "Seçilen hesap sadece borç işlenebilecek bir hesaptır.", "T")
                                XGrid1.Focus()
                                Exit Sub
                            End If
                        End If
                        XGrid1.GridView1.SetRowCellValue(SATIR, "salacak", SB - SA)
                    End If
                    If SB < SA Then
                        If HPS.F_HP_BUL(XGrid1.X_NULA(SATIR, "skod")) Then
                            ' An account whose `a_06_calis` is "A" may only be credited, so a
                            ' debit here is refused.
                            If HPS.BILGI.a_06_calis = "A" Then
                                SORU("Uyarı", "Seçilen hesap sadece alacak işlenebilecek bir hesaptır.", "T")
                                XGrid1.Focus()
                                Exit Sub
                            End If
                        End If
                        XGrid1.GridView1.SetRowCellValue(SATIR, "sborc", SA - SB)
                    End If
                    ' The totals are recomputed after the cell is filled, and `T_kalem_duzelt` is
                    ' then called for the changed row. When the totals were already equal, nothing
                    ' changes.
                    If SB <> SA Then
                        Call T_TOPLAM_HESAPLA()
                        Call T_kalem_duzelt(SATIR)
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes only the totals and the modification user, date and time to the header of the current
    ''' voucher. The totals come from the labels, so `T_TOPLAM_HESAPLA` must run before this.
    ''' </summary>
    Public Sub belge_toplam()
        Dim SORGU As String = ""

        SORGU = ""
        SORGU = "Update " & KUL.tper & "muhmas"
        SORGU = SORGU + " SET "
        SORGU = SORGU + " a_borc = " & Val(V_SIL(Label12.Text)) & ", "
        SORGU = SORGU + " a_alacak = " & Val(V_SIL(Label5.Text)) & ", "
        SORGU = SORGU + " a_muser = " & Val(KUL.KOD) & ", "
        SORGU = SORGU + " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        SORGU = SORGU + " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        SORGU = SORGU + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
        SQL_KOS(SORGU)
    End Sub
    ''' <summary>
    ''' A new voucher is inserted through `EVRAK_EKLE`, which always stores `a_kesin` as 0. The
    ''' `kesin` argument is written only when an existing voucher is updated.
    ''' </summary>
    Public Sub belge_kaydet(kesin As Int64)
        Dim DT As New DataTable
        Dim SORGU As String = ""

        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' The totals are recomputed so that both the insert path and the update path store the
        ' current grid sums.
        Call T_TOPLAM_HESAPLA()

        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then
                Exit Sub
            End If
        Else
            SORGU = "SELECT a_tur, a_id, a_kod"
            SORGU = SORGU + " FROM " & KUL.tper & "muhmas"
            ' The voucher number must be unique within the type. The voucher's own `a_id` is left
            ' out of the check, so keeping its number is allowed.
            SORGU = SORGU + " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"
            DT = SQL_TABLO(SORGU, "T", False, False, False)
            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Bu işlem nosu başka bir evrakta kullanılmış", "T")
                TextBox7.Focus()
                Exit Sub
            End If
            SORGU = ""
            SORGU = "Update " & KUL.tper & "muhmas"
            SORGU = SORGU + " SET "
            SORGU = SORGU + " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
            SORGU = SORGU + " a_bno =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
            SORGU = SORGU + " a_yevmno =  " & Val(TextBox3.Text) & ", "
            SORGU = SORGU + " a_tarih =  N'" & TTAR.TR2UK(TextBox5.Text).ToString & "', "
            SORGU = SORGU + " a_ack =  N'" & TIRNAK_TEM(TextBox9.Text) & "', "
            SORGU = SORGU + " a_borc = " & Val(V_SIL(Label12.Text)) & ", "
            SORGU = SORGU + " a_alacak = " & Val(V_SIL(Label5.Text)) & ", "
            SORGU = SORGU + " a_kesin = " & kesin & ", "

            SORGU = SORGU + " a_grup1 = " & Val(Txt_Grp1.Tag) & ", "
            SORGU = SORGU + " a_grup2 = " & Val(Txt_Grp2.Tag) & ", "
            SORGU = SORGU + " a_grup3 = " & Val(Txt_Grp3.Tag) & ", "
            SORGU = SORGU + " a_grup4 = " & Val(Txt_Grp4.Tag) & ", "
            SORGU = SORGU + " a_muser = " & Val(KUL.KOD) & ", "
            SORGU = SORGU + " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            SORGU = SORGU + " a_mtime = N'" & Date.Now.ToShortTimeString & "'"

            SORGU = SORGU + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
            ' The lines are updated only after the header update succeeds.
            If SQL_KOS(SORGU) = False Then
                SORU("Uyarı", "Belge kaydedilemedi tekrar deneyiniz", "T")
                TextBox9.Focus()
                Exit Sub
            End If

            ' The header date is copied to every detail row of the voucher. The result of this
            ' update is not checked.
            SORGU = ""
            SORGU = "Update " & KUL.tper & "muhdet"
            SORGU = SORGU + " SET "
            SORGU = SORGU + " a_tarih = N'" & TTAR.TR2UK(TextBox5.Text) & "' "
            SORGU = SORGU + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
            SQL_KOS(SORGU)
        End If
    End Sub

    ''' <summary>
    ''' Loads the voucher selected in `DGV1` into the edit controls, locks it, and makes the form
    ''' read-only when the voucher is confirmed.
    ''' </summary>
    Public Sub belge_duzelt()
        Dim SORGU As String = ""
        Dim DT As New DataTable
        Dim TUR As Int64
        Dim No As Int64
        Dim KESIN As Int64
        Dim DTE As New DataTable

        If DGV1.Rows.Count <= 0 Then
            Exit Sub
        End If
        Try
            ' With no current cell, `CurrentCell.RowIndex` throws, and the Catch block reports
            ' that no record is selected.
            TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
            No = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
            KESIN = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_kesin")

            SORGU = ""
            SORGU = "SELECT a_tur, a_id, a_kesin"
            SORGU = SORGU + " FROM " & KUL.tper & "muhmas"
            SORGU = SORGU + " WHERE (a_tur = " & TUR & ") AND (a_id = " & No & ")"
            DTE = SQL_TABLO(SORGU)
            ' `a_kesin` is read again from the database rather than trusted from the list, because
            ' the list may be out of date. A missing row means the voucher was deleted.
            If DTE.Rows.Count > 0 Then KESIN = NULN(DTE, 0, "a_kesin") Else SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı. Başka bir kullanıcı silmiş olabilir.", "T") : TbTarih1.Focus() : Exit Sub

        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TbTarih1.Focus() : Exit Sub
        End Try

        If No <> 0 Then
            ' A voucher held by another user is refused. A failed lock also aborts, only moving
            ' the focus.
            If Belge_Kilitli_mi("MUHFIS", TUR, No, 0) = True Then
                SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor.", "T")
                TbTarih1.Focus() : Exit Sub
            Else
                If Belge_Kilitle("MUHFIS", TUR, No, 0) = False Then TbTarih1.Focus() : Exit Sub
            End If
        End If
        K_ID.Text = No.ToString
        K_ID.Tag = K_ID.Text

        ' On a confirmed voucher the save button's caption switches to cancelling the approval,
        ' and `Button7` is disabled. `belge_kaydet` and `BA_ESITLE` check `Button7`, so they
        ' refuse changes.
        If KESIN <> 0 Then
            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False
            TextBox7.ReadOnly = True
            Button10.Enabled = False
        Else
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True
            TextBox7.ReadOnly = False
            Button10.Enabled = True
        End If

        SORGU = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_statu,"
        SORGU = SORGU + " a_grup1, a_grup2, a_grup3, a_grup4"
        SORGU = SORGU + " FROM " & KUL.tper & "muhmas"
        SORGU = SORGU + " WHERE a_tur = " & TUR & " AND a_id = " & No & ""
        DT = SQL_TABLO(SORGU, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            ' The voucher type's display name is looked up by `a_tur` in the `maxid` table, while
            ' the numeric type is kept in `FTUR.Tag` for later queries.
            FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(DT, 0, "a_tur"))
            FTUR.Tag = TUR

            TextBox5.Text = TTAR.KTAR(Trim(NULA(DT, 0, "a_tarih")))
            TextBox3.Text = Trim(NULA(DT, 0, "a_yevmno"))
            TextBox7.Text = Trim(NULA(DT, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(DT, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(DT, 0, "a_ack"))

            ' Each group control shows the looked-up name, while its `Tag` holds the id that the
            ' save queries write back.
            Txt_Grp1.Text = VT_BILGI(KUL.tfrm & "muhfisgrup01", "a_id", "a_adi", NULN(DT, 0, "a_grup1"))
            Txt_Grp1.Tag = NULN(DT, 0, "a_grup1")
            Txt_Grp2.Text = VT_BILGI(KUL.tfrm & "muhfisgrup02", "a_id", "a_adi", NULN(DT, 0, "a_grup2"))
            Txt_Grp2.Tag = NULN(DT, 0, "a_grup2")
            Txt_Grp3.Text = VT_BILGI(KUL.tfrm & "muhfisgrup03", "a_id", "a_adi", NULN(DT, 0, "a_grup3"))
            Txt_Grp3.Tag = NULN(DT, 0, "a_grup3")
            Txt_Grp4.Text = VT_BILGI(KUL.tfrm & "muhfisgrup04", "a_id", "a_adi", NULN(DT, 0, "a_grup4"))
            Txt_Grp4.Tag = NULN(DT, 0, "a_grup4")

            K_ID.Text = Trim(NULA(DT, 0, "a_id"))
            K_ID.Tag = K_ID.Text

            Call muhasebe_fisi(TUR, No)
        End If

        If KESIN <> 0 Then XGrid1.GridView1.OptionsBehavior.Editable = False Else XGrid1.GridView1.OptionsBehavior.Editable = True
        ' The form is marked as holding an existing record, so the next save takes the update path
        ' in `belge_kaydet`.
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True : GroupBox2.Visible = False
        Call T_TOPLAM_HESAPLA()
        ' When warnings are enabled, `Button20` turns red if the voucher has a row in the `nots`
        ' table.
        If KUL.PRM_Uyari = XL_Evet Then
            SORGU = "SELECT a_tur, a_id, a_not"
            SORGU = SORGU + " FROM " & KUL.tper & "nots"
            SORGU = SORGU + " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            DTE = SQL_TABLO(SORGU)
            If DTE.Rows.Count > 0 Then
                Button20.BackColor = Color.Red
            Else
                Button20.BackColor = Color.DimGray
            End If
        End If
        TextBox7.Focus()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sums debit and credit over every grid row and rounds each sum with `kurus` to 2 places. The
    ''' difference is shown with "(B)" when debit is larger and "(A)" when credit is larger. For
    ''' example, 1,200.50 against 1,000.00 shows "200.50 (B)".
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim DB As Double = 0
        Dim DA As Double = 0
        Dim FARK As Double = 0

        Dim SATIR As Int64 = 0
        Dim KDV_DH As String = ""

        For SATIR = 0 To XGrid1.Rows.Count - 1
            DB = DB + NULD(XGrid1, SATIR, "sborc")
            DA = DA + NULD(XGrid1, SATIR, "salacak")
        Next
        DB = kurus(DB, 2)
        DA = kurus(DA, 2)

        If DB - DA < 0 Then
            KDV_DH = " (A)"
            FARK = (DB - DA) * -1
        End If
        If DB - DA > 0 Then
            KDV_DH = " (B)"
            FARK = DB - DA
        End If
        If DB - DA = 0 Then
            KDV_DH = ""
            FARK = 0
        End If

        ' With the "###,###.00" format, a zero total is shown as ".00", with no leading digit.
        Label12.Text = Format(DB, "###,###.00")
        Label5.Text = Format(DA, "###,###.00")
        Label17.Text = Format(FARK, "###,###.00")
        Label17.Text = Label17.Text + KDV_DH
    End Sub
    ''' <summary>
    ''' Recomputes the row's foreign-currency amounts as the local amount divided by the rate. For
    ''' example, a debit of 3,000 at rate 30 gives 100. A zero rate is treated as 1 and written back
    ''' to the row.
    ''' </summary>
    Public Sub SATIR_HESAPLA(SATIR As Int32, KDV_DH As String)
        Dim KUR As Double = NULD(XGrid1, SATIR, "sdovkur")
        Dim SB As Double = NULD(XGrid1, SATIR, "sborc")
        Dim SA As Double = NULD(XGrid1, SATIR, "salacak")

        If KUR = 0 Then KUR = 1
        ' `SW` is held True only while the three cells are written.
        SW = True
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", KUR)
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovborc", SB / KUR)
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovalacak", SA / KUR)
        SW = False
        Call T_TOPLAM_HESAPLA()
    End Sub

    ''' <summary>
    ''' Inserts a new voucher header and returns True only when the insert succeeds. The voucher
    ''' number must be non-empty and unused within the type.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        Dim SORGU As String
        Dim DT As New DataTable

        EVRAK_EKLE = False

        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        SORGU = "SELECT a_tur, a_kod"
        SORGU = SORGU + " FROM " & KUL.tper & "muhmas"
        SORGU = SORGU + " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"
        DT = SQL_TABLO(SORGU, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        Dim TUR As Int64 = Val(FTUR.Tag)
        ' The new id comes from `TSAY.MAX_FIS_MUH` for this type. It is placed in `K_ID` before
        ' the insert, because the insert text reads it from there.
        K_ID.Text = TSAY.MAX_FIS_MUH(TUR, 1)
        K_ID.Tag = K_ID.Text

        SORGU = ""
        SORGU = "INSERT INTO " & KUL.tper & "muhmas"
        SORGU = SORGU + " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, "
        SORGU = SORGU + " a_grup1, a_grup2, a_grup3, a_grup4, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        SORGU = SORGU + " Select "
        SORGU = SORGU + " " & Val(FTUR.Tag) & " as a_tur,"
        SORGU = SORGU + " " & K_ID.Text & " as a_id,"
        SORGU = SORGU + " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        SORGU = SORGU + " N'" & Replace(TextBox8.Text, "'", "''") & "' as a_bno,"
        SORGU = SORGU + " N'" & TIRNAK_TEM(TextBox9.Text) & "' as a_ack,"
        SORGU = SORGU + " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        SORGU = SORGU + " " & Val(TextBox3.Text) & " as a_yevmno,"
        SORGU = SORGU + " " & Val(V_SIL(Label12.Text)) & " as a_borc,"
        SORGU = SORGU + " " & Val(V_SIL(Label5.Text)) & " as a_alacak,"
        ' These four group values have no alias, so they fill `a_grup1` to `a_grup4` by their
        ' position in the column list.
        SORGU = SORGU + " " & Val(Txt_Grp1.Tag) & ", "
        SORGU = SORGU + " " & Val(Txt_Grp2.Tag) & ", "
        SORGU = SORGU + " " & Val(Txt_Grp3.Tag) & ", "
        SORGU = SORGU + " " & Val(Txt_Grp4.Tag) & ", "
        SORGU = SORGU + " " & KUL.KOD & " as a_cuser,"
        SORGU = SORGU + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SORGU = SORGU + " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SORGU = SORGU + " " & KUL.KOD & " as a_muser,"
        SORGU = SORGU + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SORGU = SORGU + " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SORGU = SORGU + " 0 as a_bloke,"
        SORGU = SORGU + " 0 as a_kesin;"

        ' On success the form switches to existing-record mode and locks the new voucher for this
        ' user.
        If SQL_KOS(SORGU, True) = True Then
            KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
            EVRAK_EKLE = True

            Call Belge_Kilitle("MUHFIS", Val(FTUR.Tag), Val(K_ID.Text), 0)
        Else
            SORU("Uyarı", "Bu belge Kaydedilemedi", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
        End If
    End Function

End Class
