' Handles the edit, delete and reset actions of the depot transfer form. Button4 re-reads the
' selected voucher header, refuses vouchers produced by other modules, fills the edit fields,
' locks the source and target depots and branches, and loads the linked account entries. Button5
' reverses each line's quantity on both depots, then deletes the voucher's detail, header, lot and
' account rows. Yenile returns the screen to new-record state. KKON.Text (old or new record) and
' B_DEKONT.Tag ("1" when linked account entries exist, "0" otherwise) carry state between these
' actions.
Imports eyaz.eyazdll4
Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the grid's selected transfer voucher for editing, or leaves the screen as it is after
    ''' a warning when the voucher may not be edited here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim SORGU As String = ""
        Dim FTABLO As New DataTable
        Dim FTABLO2 As New DataTable
        Dim FTABLO3 As New DataTable
        Dim TUR As Int64 = 0
        Dim IID As Int64 = 0
        Dim VTUR As String = ""
        Dim VID As String = ""
        Dim KIMDEN As String = ""
        Dim IX As Integer = 0

        ' Reading CurrentCell throws when no cell is selected; the Catch reports this as a missing
        ' selection.
        Try
            If DGV1.Rows.Count = 0 Then Exit Sub
            TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex(), "a_tur")
            IID = NULN(DGV1, DGV1.CurrentCell.RowIndex(), "a_id")
            KIMDEN = NULA(DGV1, DGV1.CurrentCell.RowIndex(), "a_bno")
            K_ID.Text = IID.ToString
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try

        ' A type of 0 read from the grid is treated the same as no selection.
        If TUR = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        ' The marker values "@CRM@" and "@ISTEK@" in a_bno identify vouchers owned by the CRM and
        ' transfer-request modules, so editing stops before any field is filled.
        If KIMDEN = "@CRM@" Then
            SORU("Uyarı", "Kayıt CRM modülünden oluşturulmuş. Buradan Değiştirilemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If KIMDEN = "@ISTEK@" Then
            SORU("Uyarı", "Kayıt Transfer İstek modülünden oluşturulmuş. Buradan Değiştirilemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If


        ' The header is read again from the database rather than from the grid, so a voucher
        ' deleted since the grid was loaded is caught by the empty-result check. Only the 'C'
        ' (outgoing) header is selected. TUR and IID are Int64, so only numbers reach the query
        ' text.
        SORGU = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_yer, a_yertur, a_yerid"
        SORGU &= " FROM " & KUL.tper & "stkhmas"
        SORGU &= " WHERE a_gc = N'" & "C" & "' and " & "a_tur" & " = " & TUR & " AND " & "a_id" & " = " & IID & ""

        FTABLO = SQL_TABLO(SORGU)
        If FTABLO.Rows.Count = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        ' a_yer records which module produced the voucher; PDA goods-receipt and order vouchers
        ' are refused here.
        If NULA(FTABLO, 0, "a_yer") = "PDATRANS" Then
            SORU("Uyarı", "PDA Mal Kabul Fişi ile oluşturulan kayıt buradan düzeltilemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If NULA(FTABLO, 0, "a_yer") = "SİPARİŞ" Then
            SORU("Uyarı", "Sipariş modülünden oluşturulan kayıt buradan düzeltilemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If


        TextBox5.Text = TTAR.KTAR(NULA(FTABLO, 0, "a_tarih"))
        TextBox7.Text = NULA(FTABLO, 0, "a_kod")
        TextBox8.Text = NULA(FTABLO, 0, "a_bno")
        TextBox9.Text = NULA(FTABLO, 0, "a_ack")
        K_ID.Text = NULN(FTABLO, 0, "a_id")
        ' Looks up a_adi in the maxid table by the voucher type and shows it as the series name.
        VID = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(FTABLO, 0, "a_tur"))
        ComboBox2.Text = VID
        ' KKON in red marks an existing record. Yenile switches it back to the new-record text in
        ' green and checks it before asking to clear.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red

        TabControl1.SelectedTab = TabControl1.TabPages(1)

        ' Each depot combo is enabled, set from the header (a_ambar_id for source, a_oplan_id for
        ' target), then disabled again. This keeps both depots fixed while the voucher is edited.
        CDEPO.Enabled = True
        GDEPO.Enabled = True
        CDEPO.SelectedValue = NULN(FTABLO, 0, "a_ambar_id")
        GDEPO.SelectedValue = NULN(FTABLO, 0, "a_oplan_id")
        CDEPO.Enabled = False
        GDEPO.Enabled = False
        CB_IS_CSUBE.Enabled = True
        CB_IS_GSUBE.Enabled = True

        ' Groups the detail lines by type and branch, ordered by type. Row 0 is then the type-49
        ' branch and row 1 the type-50 branch. For example, 49/branch 3 and 50/branch 7 give CSUBE
        ' = 3 and GSUBE = 7.
        SORGU = ""
        SORGU = "SELECT a_tur, a_sube_id"
        SORGU &= " FROM " & KUL.tper & "stkhdet"
        SORGU &= " WHERE a_tur IN(49,50) and a_id=" & NULN(FTABLO, 0, "a_id")
        SORGU = SORGU & " Group By a_tur,a_sube_id"
        SORGU = SORGU & " ORDER BY a_tur"

        FTABLO2 = SQL_TABLO(SORGU)
        CB_IS_CSUBE.SelectedValue = NULN(FTABLO2, 0, "a_sube_id")
        CB_IS_GSUBE.SelectedValue = NULN(FTABLO2, 1, "a_sube_id")

        CB_IS_CSUBE.Enabled = False
        CB_IS_GSUBE.Enabled = False

        ' Called with the same type and id pair used for the header query; the totals are
        ' recalculated afterwards.
        stok_fisi(TUR, IID, 0, "skod")
        GroupBox1.Visible = True
        GroupBox2.Visible = False

        ComboBox2.Enabled = False
        FIS_TOPLAM()
        TextBox8.Focus()

        ' Finds cash/account entries in nakitgc whose a_yertur/a_yerid point back to this voucher,
        ' joined to cari for the account code and name.
        SORGU = ""
        SORGU = "SELECT NGC.a_tur, NGC.a_id, NGC.a_cari_id, NGC.a_yertur, NGC.a_yerid, CAR.a_id AS C_ID, CAR.a_kod AS C_KOD, CAR.a_adi AS C_ADI"
        SORGU = SORGU & " FROM "
        SORGU = SORGU & " " & KUL.tper & "nakitgc AS NGC INNER JOIN"
        SORGU = SORGU & " " & KUL.tfrm & "cari AS CAR ON NGC.a_cari_id = CAR.a_id"
        SORGU = SORGU & " WHERE (NGC.a_yertur = " & TUR & ") AND (NGC.a_yerid = " & IID & ")"

        FTABLO3 = SQL_TABLO(SORGU)

        ' With no linked entries, both account pickers are cleared and B_DEKONT.Tag is set to "0".
        If FTABLO3.Rows.Count = 0 Then
            B_DEKONT.Tag = "0"
            HL_CarBorc.T_Kod.Text = ""
            HL_CarBorc.T_Kod.Tag = ""
            HL_CarBorc.T_Adi.Text = ""

            HL_CarAlac.T_Kod.Text = ""
            HL_CarAlac.T_Kod.Tag = ""
            HL_CarAlac.T_Adi.Text = ""

            Exit Sub
        End If

        B_DEKONT.Tag = "1"
        ' Reads the first two linked rows. Type 23 fills HL_CarAlac and type 24 fills HL_CarBorc,
        ' with the account id kept in T_Kod.Tag.
        For IX = 0 To 1
            Select Case NULN(FTABLO3, IX, "a_tur")
                Case 23
                    HL_CarAlac.T_Kod.Tag = NULN(FTABLO3, IX, "C_ID")
                    HL_CarAlac.T_Kod.Text = NULA(FTABLO3, IX, "C_KOD")
                    HL_CarAlac.T_Adi.Text = NULA(FTABLO3, IX, "C_ADI")
                Case 24
                    HL_CarBorc.T_Kod.Tag = NULN(FTABLO3, IX, "C_ID")
                    HL_CarBorc.T_Kod.Text = NULA(FTABLO3, IX, "C_KOD")
                    HL_CarBorc.T_Adi.Text = NULA(FTABLO3, IX, "C_ADI")
            End Select

        Next
    End Sub

    ''' <summary>
    ''' Sets Tag to "1", passes the form title to U_YONET.CIKART, then disposes the form.
    ''' </summary>
    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        U_YONET.CIKART("Depo Transfer İşlemleri")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves to the source depot. Handled = True stops the key from being processed further.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        If e.KeyChar = ChrW(Keys.Enter) Then
            CDEPO.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    ''' <summary>
    ''' Builds the next voucher number: MAX_FIS_DEPO for the selected series, prefixed with KUL.KOD
    ''' and "-", then left-padded with zeros to 10 characters. Example: KOD "A" and number "15" give
    ''' "A-15" (4 characters), padded to "000000A-15". A result of 10 or more characters is left
    ''' unpadded.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim SERI_ID As Int64 = Val(Trim(ComboBox2.SelectedValue.ToString))
        TextBox7.Text = TSAY.MAX_FIS_DEPO(SERI_ID, 0)
        TextBox7.Text = KUL.KOD & "-" & TextBox7.Text
        If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) & TextBox7.Text
        TextBox8.Focus()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Yenile("Button11")
    End Sub
    ''' <summary>
    ''' Shared reset routine. It does nothing when Seri_Lot_Transfer_Hata returns True. The
    ''' clear-screen question is asked only when the call comes from Button11 and the screen is
    ''' already in new-record state. From an opened old record, the screen is cleared without
    ''' asking.
    ''' </summary>
    Private Sub Yenile(ByVal Yer As String)
        If Seri_Lot_Transfer_Hata() Then Exit Sub

        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If
        End If

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        TextBox5.Text = Date.Now.ToShortDateString
        TextBox7.Text = ""
        TextBox8.Text = ""
        ' Setting SelectedIndex to 0 throws on an empty list, so the error is swallowed here.
        Try
            CDEPO.SelectedIndex = 0
        Catch ex As Exception

        End Try

        GDEPO.SelectedIndex = 0
        Try
            ' Selects the user's default depot by name. If that fails, the first depot is used.
            CDEPO.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(KUL.ID_DEPO))
        Catch ex As Exception
            CDEPO.SelectedIndex = 0
        End Try
        TextBox9.Text = ""
        K_ID.Text = ""
        ' Unlocks the fields that Button4 locked for editing.
        ComboBox2.Enabled = True
        TextBox7.Enabled = True
        Button10.Enabled = True
        CDEPO.Enabled = True
        GDEPO.Enabled = True
        CB_IS_CSUBE.Enabled = True
        CB_IS_GSUBE.Enabled = True
        ComboBox1.Focus()
        ' The lines are reloaded for the selected series with id -1453 instead of a real voucher
        ' id.
        stok_fisi(Val(ComboBox2.SelectedValue.ToString), -1453, 0, "skod")
        FIS_TOPLAM()
        ' PerformClick raises Click only on an enabled button, which is why Button10 is enabled
        ' above before a new number is generated.
        Button10.PerformClick()
        TextBox8.Focus()

        HL_CarBorc.T_Kod.Text = ""
        HL_CarBorc.T_Kod.Tag = ""
        HL_CarBorc.T_Adi.Text = ""

        HL_CarAlac.T_Kod.Text = ""
        HL_CarAlac.T_Kod.Tag = ""
        HL_CarAlac.T_Adi.Text = ""

        ' A fresh voucher starts with no linked account entries.
        B_DEKONT.Tag = "0"

    End Sub

    ''' <summary>
    ''' Deletes the selected transfer voucher after a permission check (Kayit_Silebilirmi), origin
    ''' checks and a user confirmation.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim SORGU As String = ""
        Dim VTUR As String = ""
        Dim VTURU As String = ""
        Dim FTABLO3 As New DataTable '' MİKTARLAR
        Dim FTABLO As New DataTable
        Dim IX As Int64 = 0
        Dim VNO As String = ""

        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If

        Dim RTABLO As New DataTable
        Dim GONDEREN_ID As Int64 = 0
        Dim DEPO_ID As Int64 = 0
        Dim YER As String = ""
        Try
            If DGV1.Rows.Count = 0 Then Exit Sub
            ' RowIndex() = Gridview'ın seçili satırı
            VTURU = NULN(DGV1, DGV1.CurrentCell.RowIndex(), "a_tur")
            VTUR = NULN(DGV1, DGV1.CurrentCell.RowIndex(), "a_id")
            VNO = NULA(DGV1, DGV1.CurrentCell.RowIndex(), "a_bno")
        Catch ex As Exception
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try

        If VNO = "@CRM@" Then
            SORU("Uyarı", "Kayıt CRM modülünden oluşturulmuş. Buradan Silinemez.", "T")
            TextBox1.Focus()

            Exit Sub
        End If

        If VNO = "@ISTEK@" Then
            SORU("Uyarı", "Kayıt Transfer İstek modülünden oluşturulmuş. Buradan Silinemez.", "T")
            TextBox1.Focus()

            Exit Sub
        End If


        ' Reloads the header to get the two depots and the origin, and to detect a voucher already
        ' deleted by someone else.
        SORGU = "SELECT a_tur, a_id, a_ambar_id, a_oplan_id, a_yer, a_yertur, a_yerid "
        SORGU &= " FROM " & KUL.tper & "stkhmas"
        SORGU &= " WHERE a_gc = N'" & "C" & "' and " & "a_tur" & " = " & Val(VTURU) & " AND " & "a_id" & " = " & Val(VTUR) & ""

        FTABLO = SQL_TABLO(SORGU)
        If FTABLO.Rows.Count = 0 Then
            SORU("Uyarı", "Silinmek istenilen kayıt bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' The target depot comes from a_oplan_id and the source depot from a_ambar_id, matching
        ' the assignment made in Button4.
        DEPO_ID = NULN(FTABLO, 0, "a_oplan_id")

        GONDEREN_ID = NULN(FTABLO, 0, "a_ambar_id")
        YER = NULA(FTABLO, 0, "a_yer")
        If YER = "PDATRANS" Then
            SORU("Uyarı", "PDA Mal Kabul Fişi ile oluşturulan kayıt buradan silinemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If YER = "SİPARİŞ" Then
            SORU("Uyarı", "Sipariş modülünden oluşturulan kayıt buradan silinemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        If SORU("Dikkat", "Stok işlemini silmek istiyormusunuz ? ", "HE") = XL_Hayir Then
            TextBox1.Focus()
            Exit Sub
        End If


        SORGU = ""
        ' The quantity per line is a_sbrmmik × a_sbrmcrp. For example, 3 units at 12 each gives
        ' 36.
        SORGU = "SELECT a_tur, a_id, a_stok_id, a_sbrmmik * a_sbrmcrp AS a_mik, a_sira, a_ambar_id"
        SORGU = SORGU & " FROM " & KUL.tper & "stkhdet "
        SORGU = SORGU & " WHERE a_gc = N'" & "C" & "' and " & "a_tur" & " = " & Val(VTURU) & " AND " & "a_id" & " = " & Val(VTUR) & ""

        FTABLO3 = SQL_TABLO(SORGU)
        ' Stock is reversed before the delete statements run, because the line quantities can no
        ' longer be read after the lines are deleted. Each line is reversed with "C-" on the
        ' source depot and "G-" on the target depot.
        For IX = 0 To FTABLO3.Rows.Count - 1
            BG.depo_stok_miktar(GONDEREN_ID, NULN(FTABLO3, IX, "a_stok_id"), NULD(FTABLO3, IX, "a_mik"), "C-")  '' kaynak depo
            BG.depo_stok_miktar(DEPO_ID, NULN(FTABLO3, IX, "a_stok_id"), NULD(FTABLO3, IX, "a_mik"), "G-")  '' gönderilen depo
        Next

        ' Deletes the outgoing detail lines first, then the incoming type-50 lines with the same
        ' id, then the outgoing header. The return values of SQL_KOS are not checked here.
        SORGU = "DELETE FROM " & KUL.tper & "stkhdet"
        SORGU = SORGU & " WHERE a_gc = N'" & "C" & "' and " & "a_tur" & " = " & Val(VTURU) & " AND " & "a_id" & " = " & Val(VTUR) & ""
        SQL_KOS(SORGU)


        SORGU = "DELETE FROM " & KUL.tper & "stkhdet"
        SORGU = SORGU & " WHERE a_gc = N'G' and a_tur = 50 " & " AND " & "a_id" & " = " & Val(VTUR) & ""
        SQL_KOS(SORGU)

        SORGU = "DELETE FROM " & KUL.tper & "stkhmas"
        SORGU = SORGU & " WHERE a_gc = N'" & "C" & "' and " & " a_tur" & " = " & Val(VTURU) & " AND " & "a_id" & " = " & Val(VTUR) & ""
        SQL_KOS(SORGU)

        ''partiler
        SORGU = ""
        ' Lot rows of types 49 and 50 with this id are removed from the firm-level stokparti table
        ' through SQL_KOS_2005 on B_SQL.
        SORGU &= " DELETE "
        SORGU = SORGU & " FROM " & KUL.tfrm & "stokparti"
        SORGU = SORGU & " WHERE (a_tur = 49) AND (a_id = " & Val(VTUR) & ")"
        SQL_KOS_2005(B_SQL, SORGU)

        SORGU = ""
        SORGU &= " DELETE "
        SORGU = SORGU & " FROM " & KUL.tfrm & "stokparti"
        SORGU = SORGU & " WHERE (a_tur = 50) AND (a_id = " & Val(VTUR) & ")"
        SQL_KOS_2005(B_SQL, SORGU)


        ' The linked account entries are read before deletion so their account id, amount and
        ' direction are still known.
        SORGU = ""
        SORGU = "SELECT NGC.a_gc, NGC.a_tur, NGC.a_id, NGC.a_cari_id, NGC.a_yertur, NGC.a_yerid, CAR.a_id AS C_ID, CAR.a_kod AS C_KOD, CAR.a_adi AS C_ADI, NGC.a_mebla"
        SORGU = SORGU & " FROM "
        SORGU = SORGU & " " & KUL.tper & "nakitgc AS NGC INNER JOIN"
        SORGU = SORGU & " " & KUL.tfrm & "cari AS CAR ON NGC.a_cari_id = CAR.a_id"
        SORGU = SORGU & " WHERE (NGC.a_yertur = " & Val(VTURU) & ") AND (NGC.a_yerid = " & Val(VTUR) & ")"

        RTABLO = SQL_TABLO(SORGU)

        If RTABLO.Rows.Count <> 0 Then

            ' For each of the first two rows, the cari balance is adjusted only if its nakitgc row
            ' was deleted. 'C' rows use "A-" and 'G' rows use "B-". Example: a 'C' row of 500
            ' calls cari_guncelle(account, 500, "A-").
            For IX = 0 To 1
                SORGU = "" : SORGU = "DELETE "
                SORGU = SORGU & " FROM " & KUL.tper & "nakitgc "
                SORGU = SORGU & " WHERE a_tur=" & NULN(RTABLO, IX, "a_tur") & " AND a_id=" & NULN(RTABLO, IX, "a_id") & ";"
                If SQL_KOS(SORGU) Then
                    If NULA(RTABLO, IX, "a_gc") = "C" Then BG.cari_guncelle(NULN(RTABLO, IX, "a_cari_id"), NULN(RTABLO, IX, "a_mebla"), "A-")
                    If NULA(RTABLO, IX, "a_gc") = "G" Then BG.cari_guncelle(NULN(RTABLO, IX, "a_cari_id"), NULN(RTABLO, IX, "a_mebla"), "B-")

                End If

            Next
        End If

        ' After deletion, Button2_Click runs with the same sender and arguments.
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed chain: ComboBox2 to TextBox7, TextBox7 to TextBox8, TextBox8
    ''' to TextBox5, and TextBox5 to the source depot.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox8.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Enter in the description box moves to the debit account picker.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then

            HL_CarBorc.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' F5 calls Button10_Click directly rather than through PerformClick, so a number is generated
    ''' even while Button10 is disabled.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Enter in ComboBox1 moves focus to TextBox1.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' TextBox4 and TextBox11 form a second Enter chain ending at TextBox16.
    ''' </summary>
    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox11.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress

        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox16.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox7.Focus()
            e.Handled = True
        End If
    End Sub

End Class
