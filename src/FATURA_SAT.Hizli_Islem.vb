' Quick-action handlers of the sales invoice form, working directly on the database: reads go
' through SQL_TABLO, writes through SQL_KOS, and table names get the KUL.tper prefix.
' H_Islem_Click dispatches on the numeric value of H_Combo to helper routines, dialogs and grid
' layout commands. Kare_BarkoddanOku and Depo_Guncelle both end by calling stok_fisi for the
' current document type and id, so changes written in SQL reach the grid only through that call.
' Taksit_Yazdir fills tbl_gtaktahsil under type 73 and the current user's id, then passes the same
' pair to sinifmatbu for printing. The menu handler and Depo_Guncelle both rewrite a_ambar_id on
' detail rows from a header warehouse.
Imports MySql.Data.MySqlClient
Imports eyaz.eyazdll4
Imports System.Data.OleDb

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports ELisansController

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    'YAZDIRMA MABATI
    ''' <summary>
    ''' For each selected invoice in DGV1, copies the header warehouse from stkcmas onto the lines
    ''' of stkhdet, stkgdet and stkcdet. Stock totals are not recalculated here, so the closing
    ''' message tells the user to run the totals service.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        Dim sIN As Integer = 0

        Dim sk As String = ""
        Dim t1 As DataTable
        t1 = New DataTable

        Dim ly_tur As Long = 0
        Dim ly_id As Long = 0

        Dim YNI_DEPOID As Long = 0

        Dim sayi As Long = 0

        ' Nothing is changed unless the user confirms; answering XL_Hayir leaves before any row is
        ' touched.
        If MKUTU("Dikkat. Seçmiş olduğunuz faturaların satır depo bilgileri güncellenecektir.", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        ' Visits every grid row but acts only on selected ones; each is identified by its a_tur
        ' and a_id pair, which keys both the header table and the three detail tables.
        For sIN = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(sIN).Selected = True Then
                ly_tur = NULN(DGV1, sIN, "a_tur")
                ly_id = NULN(DGV1, sIN, "a_id")
                sk = "SELECT a_tur, a_id, a_ambar_id"
                sk = sk & " FROM " & KUL.tper & "stkcmas"
                sk = sk & " WHERE (a_tur = " & ly_tur & ") AND (a_id = " & ly_id & ")"
                t1 = SQL_TABLO(sk, "t", False, False, False)
                ' The header's a_ambar_id becomes the one warehouse written to every matching
                ' detail row of this invoice below.
                YNI_DEPOID = NULN(t1, 0, "a_ambar_id")
                sk = ""
                ' First pass: detail rows that belong to the invoice itself, matched on their own
                ' a_tur and a_id.
                sk = "UPDATE " & KUL.tper & "stkhdet"
                sk = sk & " SET a_ambar_id = " & YNI_DEPOID & ""
                sk = sk & " WHERE (a_tur = " & ly_tur & ") AND (a_id = " & ly_id & ")"
                SQL_KOS(sk, False)

                sk = ""
                sk = "UPDATE " & KUL.tper & "stkgdet"
                sk = sk & " SET a_ambar_id = " & YNI_DEPOID & ""
                sk = sk & " WHERE (a_tur = " & ly_tur & ") AND (a_id = " & ly_id & ")"
                SQL_KOS(sk, False)

                sk = ""
                sk = "UPDATE " & KUL.tper & "stkcdet"
                sk = sk & " SET a_ambar_id = " & YNI_DEPOID & ""
                sk = sk & " WHERE (a_tur = " & ly_tur & ") AND (a_id = " & ly_id & ")"
                SQL_KOS(sk, False)

                'FATURA

                sk = ""
                ' Second pass: detail rows of other documents that point to this invoice through
                ' a_fattur and a_fatid, so they take the same warehouse.
                sk = "UPDATE " & KUL.tper & "stkhdet"
                sk = sk & " SET a_ambar_id = " & YNI_DEPOID & ""
                sk = sk & " WHERE (a_fattur = " & ly_tur & ") AND (a_fatid = " & ly_id & ")"
                SQL_KOS(sk, False)

                sk = ""
                sk = "UPDATE " & KUL.tper & "stkgdet"
                sk = sk & " SET a_ambar_id = " & YNI_DEPOID & ""
                sk = sk & " WHERE (a_fattur = " & ly_tur & ") AND (a_fatid = " & ly_id & ")"
                SQL_KOS(sk, False)

                sk = ""
                sk = "UPDATE " & KUL.tper & "stkcdet"
                sk = sk & " SET a_ambar_id = " & YNI_DEPOID & ""
                sk = sk & " WHERE (a_fattur = " & ly_tur & ") AND (a_fatid = " & ly_id & ")"
                SQL_KOS(sk, False)
                ' sayi grows once per selected grid row, so it counts invoices processed.
                sayi += 1
            End If

        Next
        MKUTU(Sozlukde_Bul("Toplam ", L_LISAN) & sayi & Sozlukde_Bul(" adet fatura satırı depo bilgisi değişti.", L_LISAN) & vbNewLine & Sozlukde_Bul(" Hizmetler - Toplamları Hesapla - Stok Toplamlarını Hesaplatınız.", L_LISAN), "T", "Bilgi")

    End Sub

    ''' <summary>
    ''' Cancelling Selecting keeps the current tab whenever TAB_IZIN is False, so user tab changes
    ''' depend entirely on that flag.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        If TAB_IZIN = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub H_Islem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles H_Islem.Click
        ' Val reads only the leading number of the combo text, e.g. text starting with 2 opens the
        ' stock movement window; text with no leading number gives 0, no case matches and nothing
        ' happens.
        Select Case Val(H_Combo.Text)
            Case Is = 1
                HIZ_DETAYBILGI()
            Case Is = 2
                ' Passes the selected line's stock id, the customer id held in TextBox19.Tag, the
                ' document type and date, then shows the window before asking it to load
                ' movements.
                F_STOKHRK.Stok_ID = NULN(XGrid1, XGrid1.X_Secili_Satir, "sid")
                F_STOKHRK.Lbl_Stok.Text = NULA(XGrid1, XGrid1.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
                F_STOKHRK.Cari_ID = Val(TextBox19.Tag)
                F_STOKHRK.FTUR = Val(FTUR.Tag)
                F_STOKHRK.Tarih = TextBox5.Text
                F_STOKHRK.Visible = True
                F_STOKHRK.HareketBulGetir()
            Case Is = 3
                HIZ_SIPARISLER()
            Case Is = 4
                HIZ_IRSALIYEBAGLA()
            Case Is = 5
                HIZ_SEC_SIL()
            Case Is = 6
                HIZ_TAKSITLISATIS()
            Case Is = 7
                HIZ_EKNOTLAR()
            Case Is = 8
                XGrid1.X_Tasarim_Kaydet()
                SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
                TextBox9.Focus()
            Case Is = 9
                If SORU("Uyarı", "Tablo Kolon Ayarları Silinsin mi", "EH") = XL_Evet Then
                    XGrid1.X_Tasarim_Sil()
                End If
            Case Is = 10
                ' ContextMenu4 opens anchored at the button's top-left corner.
                Dim pp2 As New System.Drawing.Point(0, 0)
                ContextMenu4.Show(CType(H_Islem, Control), pp2)
            Case Is = 11
                GP7_AC()
            Case Is = 12
                Taksit_Yazdir()
            Case Is = 13
                HIZ_TEKLIFLER()
            Case Is = 14
                Kare_BarkoddanOku()
            Case Is = 15
                LStok_Yeterlilik()
            Case Is = 16
                ' Reuses the GRP_DOku panel as a small popup placed over the combo.
                With GRP_DOku
                    .Location = H_Combo.Location
                    .Size = New Size(207, 100)
                    .BringToFront()
                    .Visible = True
                End With
            Case Is = 17
                Dim frm As New Kdv_Matrah_Goster
                frm.IDD = Val(K_ID.Text)
                frm.TUR = Val(FTUR.Tag)
                ' Frm tells the dialog which form opened it.
                frm.Frm = "FAT_SAT"
                frm.ShowDialog()
        End Select
    End Sub
    Private Sub Kare_BarkoddanOku()
        ' Guard order: an unsaved new record is rejected first, then a locked document, judged by
        ' Button7 being disabled.
        If KKON.Text = X_YENI_KAYIT Then
            MKUTU("Belge Kaydedilmeden Stok Eklenemez.", "T", "Uyarı") : Exit Sub
        End If
        If Button7.Enabled = False Then
            MKUTU("Onaylı Belgeye Stok Eklenemez.", "T", "Uyarı") : Exit Sub
        End If
        Dim xg As New KareBarkodOku
        ' The dialog receives document type, date, id, customer and warehouse as text in its own
        ' fields.
        xg.F_TUR.Text = Val(FTUR.Tag)
        xg.F_Tarih.Text = TextBox5.Text
        xg.F_ID.Text = K_ID.Text
        xg.F_CARI.Text = Val(TextBox19.Tag)
        xg.F_Ambar.Text = Val(TextBox12.Tag)
        xg.ShowDialog()
        xg.Dispose()

        ' After the dialog closes, the lines are reloaded for this document and both line and
        ' document totals are recomputed, so whatever the dialog wrote is picked up.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

        T_TOPLAM_HESAPLA()
        belge_toplam()
    End Sub
    ''' <summary>
    ''' Builds a print buffer of one customer's installment schedule: each takdet row in a date
    ''' window becomes a tbl_gtaktahsil row, carrying today's payment total, today's cash receipt
    ''' number and up to 100 open-balance texts, and the buffer is then printed.
    ''' </summary>
    Public Sub Taksit_Yazdir()
        Dim say As Long = 0

        Dim T_tur As Long = 73
        Dim T_id As Long = 0

        Dim m_odeme As Double = 0

        Dim FLD As Long = 0

        Dim sk As String = ""

        Dim odeme As New DataTable

        Dim hesap As New DataTable
        Dim m_odeme_islem_no As String = ""
        ' Index 0 is not used; slots 1 to 100 map to columns a_t1 to a_t100.
        Dim T_tutar(110) As String
        ' The user's code is the buffer key, so the delete and inserts below touch only this
        ' user's rows.
        T_id = Val(KUL.KOD)
        hesap.Columns.Add("bos", GetType(String))
        hesap.Columns.Add("sira", GetType(String))
        hesap.Columns.Add("a_gun", GetType(Short))
        hesap.Columns.Add("a_ttarih", GetType(String))
        hesap.Columns.Add("a_borcu", GetType(Double))

        hesap.Columns.Add("a_otarih", GetType(String))
        hesap.Columns.Add("a_odenen", GetType(Double))
        hesap.Columns.Add("a_sodenen", GetType(Double))
        hesap.Columns.Add("a_odetur", GetType(String))
        hesap.Columns.Add("a_kalan", GetType(Double))

        hesap.Columns.Add("a_ack", GetType(String))
        hesap.Columns.Add("a_tur", GetType(Double))
        hesap.Columns.Add("a_id", GetType(Double))
        hesap.Columns.Add("a_sira", GetType(Double))
        hesap.Columns.Add("isaret", GetType(Double))
        hesap.Columns.Add("a_fisno", GetType(Double))

        sk = " SELECT a_tur, a_id, a_sira, a_cari, a_tbtarih, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno"
        sk = sk & " FROM " & KUL.tper & "takdet"
        sk = sk & " WHERE a_cari = " & Val(TextBox19.Tag) & ""
        ' The window runs from 1 January of last year to 31 December two years ahead, i.e. for
        ' current year Y from 01.01.(Y-1) to 31.12.(Y+2), converted by TR2UK for the query.
        sk = sk & " AND a_ttarih Between  N'" & TTAR.TR2UK("01.01." & DateTime.Now.Year - 1) & "' And N'" & TTAR.TR2UK("31.12." & DateTime.Now.Year + 2) & "'"
        sk = sk & " ORDER BY a_ttarih"

        odeme = SQL_TABLO(sk, "T", False, False, False)
        Dim r As DataRow
        hesap.Clear()
        ' eb_sira is not declared locally; resetting it here gives the buffered rows a 1-based
        ' sequence.
        eb_sira = 0
        For FLD = 0 To odeme.Rows.Count - 1
            eb_sira = eb_sira + 1
            r = hesap.NewRow()
            r("bos") = ""
            r("sira") = eb_sira
            ' Numeric cells go through Val, so non-numeric text becomes 0; date cells go through
            ' KTAR.
            r("a_gun") = Val(Trim(NULA(odeme, FLD, "a_gun")))
            r("a_ttarih") = TTAR.KTAR(Trim(NULA(odeme, FLD, "a_ttarih")))
            r("a_borcu") = Val(Trim(NULA(odeme, FLD, "a_borcu")))
            r("a_otarih") = TTAR.KTAR(Trim(NULA(odeme, FLD, "a_otarih")))
            r("a_odenen") = Val(Trim(NULA(odeme, FLD, "a_odenen")))
            r("a_sodenen") = 0
            r("a_odetur") = Trim(NULA(odeme, FLD, "a_odetur"))
            r("a_kalan") = Val(Trim(NULA(odeme, FLD, "a_kalan")))
            r("a_ack") = Trim(NULA(odeme, FLD, "a_ack"))
            r("a_tur") = Val(Trim(NULA(odeme, FLD, "a_tur")))
            r("a_id") = Val(Trim(NULA(odeme, FLD, "a_id")))
            r("a_sira") = Val(Trim(NULA(odeme, FLD, "a_sira")))
            r("a_fisno") = Val(Trim(NULA(odeme, FLD, "a_fisno")))
            r("isaret") = 0

            hesap.Rows.Add(r)
        Next
        sk = ""
        ' Clears this user's earlier buffer first; otherwise rows from a previous run with more
        ' installments would stay and be printed too.
        sk = "DELETE FROM tbl_gtaktahsil"
        sk = sk & " WHERE (a_tur = 73) AND (a_id = " & Val(KUL.KOD) & ")"
        SQL_KOS(sk, False)

        sk = ""
        ' Sums this customer's installment payments dated today; filtering on one date and
        ' grouping by it leaves at most one row.
        sk = "SELECT " & KUL.tper & "takdetode.a_otarih, SUM(" & KUL.tper & "takdetode.a_odenen) AS Odeme_Top"
        sk = sk & " FROM " & KUL.tper & "takdetode INNER JOIN"
        sk = sk & " " & KUL.tper & "takdet ON " & KUL.tper & "takdetode.a_tur = " & KUL.tper & "takdet.a_tur AND " & KUL.tper & "takdetode.a_id = " & KUL.tper & "takdet.a_id AND "
        sk = sk & " " & KUL.tper & "takdetode.a_sira = " & KUL.tper & "takdet.a_sira"
        sk = sk & " WHERE(" & KUL.tper & "takdet.a_cari = " & Val(TextBox19.Tag) & ")"
        sk = sk & " AND (" & KUL.tper & "takdetode.a_otarih = N'" & TTAR.TR2UK(TTAR.TARIH()) & "')"
        sk = sk & " GROUP BY " & KUL.tper & "takdetode.a_otarih"
        sk = sk & " ORDER BY " & KUL.tper & "takdetode.a_otarih"

        odeme = SQL_TABLO(sk, "TABLO", False, False, False)
        m_odeme = NULD(odeme, 0, "Odeme_Top")

        sk = ""
        ' Ordering by a_id descending makes row 0 today's latest TAKSIT cash entry for this
        ' customer; its a_islemno is later stored in a_fisno.
        sk = "Select a_islemno"
        sk = sk & " FROM " & KUL.tper & "nakitgc"
        sk = sk & " WHERE (a_cari_id = " & Val(TextBox19.Tag) & ") "
        sk = sk & " AND (a_yer = N'TAKSIT') "
        sk = sk & " AND (a_yertur = 24) "
        sk = sk & " AND (a_tarih = N'" & TTAR.TR2UK(TTAR.TARIH()) & "') "
        sk = sk & " AND (a_tur = 23)"
        sk = sk & " ORDER BY a_id DESC"

        odeme = SQL_TABLO(sk, "TABLO", False, False, False)
        m_odeme_islem_no = NULA(odeme, 0, "a_islemno")
        say = 1
        Do
            T_tutar(say) = ""
            say = say + 1
        Loop Until say > 100

        sk = ""
        sk = "SELECT a_tur, a_cari, a_ttarih, a_kalan"
        sk = sk & " FROM " & KUL.tper & "takdet"
        sk = sk & " WHERE   (a_cari = " & Val(TextBox19.Tag) & ") AND (a_kalan > 0)"
        sk = sk & " ORDER BY a_ttarih"

        ' Open installments only (a_kalan > 0), oldest due date first.
        odeme = SQL_TABLO(sk, "BORC", False, False, False)
        For FLD = 0 To odeme.Rows.Count - 1
            ' Only the first 100 open installments fit and the rest are skipped; each slot holds
            ' the due date plus the remaining amount right-aligned to 10 characters, e.g. 1234.5
            ' formats as 1,234.50 under an English culture.
            If (FLD + 1) > 100 Then
            Else
                T_tutar(FLD + 1) = NULA(odeme, FLD, "a_ttarih") & "  " & Yasla(Format(NULD(odeme, FLD, "a_kalan"), "##,###.#0"), "10", "SAG")

            End If
        Next

        ' One insert per schedule row with a_sira = FLD + 1; user, customer, cash box, company,
        ' today's date, today's payment, the receipt number, Label5's balance and all 100
        ' open-balance texts repeat on every row.
        For FLD = 0 To hesap.Rows.Count - 1
            sk = ""
            sk = "INSERT INTO tbl_gtaktahsil (a_tur, a_id, a_sira, a_user, a_cid, a_kid, a_fid, a_tarih, "
            sk = sk & " a_eborc, a_odeme, a_tkalan, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_sodenen, "
            sk = sk & " a_odetur, a_kalan, a_ack, a_topode, a_fisno, "
            sk = sk & " a_t1, a_t2, a_t3, a_t4, a_t5, a_t6, a_t7, a_t8, a_t9, a_t10, "
            sk = sk & " a_t11, a_t12, a_t13, a_t14, a_t15, a_t16, a_t17, a_t18, a_t19, a_t20,"
            sk = sk & " a_t21, a_t22, a_t23, a_t24, a_t25, a_t26, a_t27, a_t28, a_t29, a_t30,"
            sk = sk & " a_t31, a_t32, a_t33, a_t34, a_t35, a_t36, a_t37, a_t38, a_t39, a_t40,"
            sk = sk & " a_t41, a_t42, a_t43, a_t44, a_t45, a_t46, a_t47, a_t48, a_t49, a_t50,"
            sk = sk & " a_t51, a_t52, a_t53, a_t54, a_t55, a_t56, a_t57, a_t58, a_t59, a_t60,"
            sk = sk & " a_t61, a_t62, a_t63, a_t64, a_t65, a_t66, a_t67, a_t68, a_t69, a_t70,"
            sk = sk & " a_t71, a_t72, a_t73, a_t74, a_t75, a_t76, a_t77, a_t78, a_t79, a_t80,"
            sk = sk & " a_t81, a_t82, a_t83, a_t84, a_t85, a_t86, a_t87, a_t88, a_t89, a_t90,"
            sk = sk & " a_t91, a_t92, a_t93, a_t94, a_t95, a_t96, a_t97, a_t98, a_t99, a_t100)"
            sk = sk & " Values ( "
            sk = sk & " " & T_tur & " ,"
            sk = sk & " " & T_id & " ,"
            sk = sk & " " & FLD + 1 & " ,"
            sk = sk & " " & Val(KUL.KOD) & " ,"
            sk = sk & " " & Val(TextBox19.Tag) & " ,"
            sk = sk & " " & KUL.ID_KASA & " ,"
            sk = sk & " " & Val(KUL.FIRMA) & " ,"
            sk = sk & " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' ,"
            sk = sk & " " & 0 & " ,"
            sk = sk & " " & m_odeme & " ,"
            sk = sk & " " & Val(V_SIL(Label5.Text)) & " ,"
            sk = sk & " " & NULN(hesap, FLD, "a_gun") & " ,"
            sk = sk & " N'" & TTAR.TR2UK(NULA(hesap, FLD, "a_ttarih")) & "' ,"
            sk = sk & " " & NULD(hesap, FLD, "a_borcu") & " ,"
            sk = sk & " N'" & TTAR.TR2UK(NULA(hesap, FLD, "a_otarih")) & "' ,"
            sk = sk & " " & NULD(hesap, FLD, "a_odenen") & " ,"
            sk = sk & " " & NULD(hesap, FLD, "a_sodenen") & " ,"
            ' Single quotes in text values are doubled so they stay inside the N'...' literals.
            sk = sk & " N'" & Replace(NULA(hesap, FLD, "a_odetur"), "'", "''") & "' ,"
            sk = sk & " " & NULD(hesap, FLD, "a_kalan") & " ,"
            sk = sk & " N'" & Replace(NULA(hesap, FLD, "a_ack"), "'", "''") & "', "
            sk = sk & " " & m_odeme & " ,"
            sk = sk & " N'" & Replace(m_odeme_islem_no, "'", "''") & "', "
            say = 1
            ' Slots 1 to 99 each end with a comma; slot 100 is appended separately so the value
            ' list closes without a trailing comma.
            Do
                sk = sk & " N'" & T_tutar(say) & "', "
                say = say + 1
            Loop Until say > 99
            sk = sk & " N'" & T_tutar(100) & "' "
            sk = sk & " )"
            SQL_KOS(sk, False)
        Next

        Dim FTR As New sinifmatbu
        ' Prints the rows just written, addressed by the same type 73 and user id.
        FTR.YAZDIR(T_tur, T_id, "yaz.bat")

    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DGV1.XGrid_DoubleClick
        ' Double-click and Enter both open the current row through Button4_Click; Insert goes to
        ' Button3_Click.
        Button4_Click(sender, e)

    End Sub

    Private Sub DGV1_XGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV1.XGrid_KeyDown

        Select Case e.KeyCode
            Case Keys.Enter
                Button4_Click(sender, e)
            Case Keys.Insert
                Button3_Click(sender, e)

        End Select

    End Sub

    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        ' ContextMenu3 opens only on a right-click over a read-only column, so right-clicking an
        ' editable cell shows nothing from here.
        If e.Button = MouseButtons.Right Then
            If e.Column.OptionsColumn.AllowEdit = False Then
                Dim pp As New System.Drawing.Point(e.X, e.Y)
                ContextMenu3.Show(CType(DGV1, Control), pp)
            End If
        End If

    End Sub

    Public Sub Depo_Guncelle()
        Dim sk As String
        Dim depo_farkli As Boolean = False
        Dim i1 As Integer = 0

        ' Does nothing on a locked document or when no header warehouse is set in TextBox12.Tag
        ' (value 0).
        If Button7.Enabled = False Then Exit Sub
        If Val(TextBox12.Tag) = 0 Then Exit Sub

        'ilk depo id lerini karşılaştır
        For i1 = 0 To XGrid1.Rows.Count - 1
            If NULN(XGrid1, i1, "a_ambar_id") <> 0 Then
                If NULN(XGrid1, i1, "a_ambar_id") <> Val(TextBox12.Tag) Then
                    depo_farkli = True
                End If
            End If
        Next
        'farlı varsa sor
        If depo_farkli = True Then
            If SORU("Uyarı", Sozlukde_Bul("Fiş Deposu ile Satır Depolarında Fark Var. Satır Depoları Güncellensin mi?", L_LISAN), "HE") = XL_Hayir Then Exit Sub
            'tablo boşaltılacak guncelle devam et
            For i1 = 0 To XGrid1.Rows.Count - 1
                sk = ""
                sk = "Update " & KUL.tper & "stkcdet"
                sk = sk & " SET "

                sk = sk & " a_ambar_id =  " & Val(TextBox12.Tag) & " "

                sk = sk & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & NULN(XGrid1, i1, "sira")
                ' The result of SQL_KOS is not acted on, so the reload below runs whether or not
                ' each update succeeded.
                If SQL_KOS(sk) Then

                End If
            Next

            ' The in-memory table and grid rows are emptied before stok_fisi is called for the
            ' same document, which keeps old rows from sitting beside the reloaded ones.
            tablo.Rows.Clear()
            XGrid1.GridView1.SelectAll()
            XGrid1.GridView1.DeleteSelectedRows()
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))


        End If
    End Sub

End Class
