' Loads and runs the item grid of a document whose header is stored in the depistmas table with
' two warehouse ids, a branch id, dates and a total. Grid1_Yukle defines the grid columns, and the
' EYAZ_ handlers react to grid events. When the grid reports a new cell position, the line amount
' of the row just left is recalculated. T_TOPLAM_HESAPLA then recomputes every row and writes the
' grand total to Label5, which belge_toplam later saves. yeni_belge resets the form, and
' belge_kaydet validates the header and writes it for an existing record. The form fields H_Hucre,
' Button7 and KKON carry state between these calls.
Imports eyaz.eyazdll4

Partial Public Class DEPISTEK_ONAY
    Inherits System.Windows.Forms.Form

#Region "EYAZ Kullanıcı Denetimleri"
    ''' <summary>
    ''' Other methods address columns by these field names, so renaming one breaks them.
    ''' EYAZ_GridEnter also reads the column to the right by index, so "S" must stay directly after
    ''' "a_hesmik". Column 0 ("bos") is where the cursor lands on every new or next row.
    ''' </summary>
    Sub Grid1_Yukle()
        TGrid1.eyaz_Yukle(Me, False, False, False, True, True, "TGrid1")
        TGrid1.eyaz_Kolon_Ekle2("T0", 0, " ", "bos", 5, 5, "0", "", 4, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 1, "Sira", "a_sira", 5, 15, "0", "", 4, False, False, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 2, "Stok_Id", "a_stok_id", 20, 5, "0", "", 4, False, False, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 3, "Stok Kodu", "a_kod", 70, 20, "", "", 0, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 4, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 5, "Miktar", "a_miktar", 50, 10, "0", "", 4, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("R", 6, "Gönderilen", "a_hesmik", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 7, "S", "S", 50, 10, "", "", 0, True, True, False, Color.Red, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 8, "Birim", "a_birim", 70, 50, "", "", 0, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 9, "Br.Fiyat", "a_fiyat", 100, 10, "0", "##,##0.#0######", 4, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 10, "Tutar", "a_tutar", 150, 10, "0", "##,###.#0", 4, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 11, "Kapanan", "a_kapamik", 50, 10, "0", "", 4, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 12, "Kalan", "a_kalan", 50, 10, "0", "", 4, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 13, "Açıklama", "a_sack", 100, 50, "", "", 0, False, True, False, Color.Turquoise, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 14, "Önerilen Miktar", "a_oneri", 150, 10, "0", "##,###.#0", 4, False, True, False, Color.Yellow, Color.Blue)
        TGrid1.eyaz_Kolon_Ekle2("T0", 15, "PDA Sevk", "a_pdasevk", 50, 10, "0", "", 4, False, True, False, Color.Turquoise, Color.Blue)
        ' The grid starts with a single empty row, and KOLON_OKU is called only after all sixteen
        ' columns exist.
        TGrid1.DGV.RowCount = 1
        eyaz.eyazdll4.KOLON_OKU("TGrid1", TGrid1.DGV, Me)
    End Sub

    ''' <summary>
    ''' These handlers have no body, so key, focus, click and break events from EYAZ controls cause
    ''' no action on this form.
    ''' </summary>
    Public Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyPressEventArgs)

    End Sub
    Public Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyEventArgs)

    End Sub
    Public Sub EYAZ_GotFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Public Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Sub EYAZ_GridTusBas(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal H As DataGridViewCell)

    End Sub
    Public Sub EYAZ_GridKirilim(ByVal H As DataGridViewCell)

    End Sub
    Public Sub EYAZ_GridHucreClick(ByVal H As DataGridViewCell)

    End Sub
    ''' <summary>
    ''' Enter in TGrid1 moves editing to column 0. It goes to the next row, or to a newly appended
    ''' row when on the last row with a stock name, or back to the same row when that last row has
    ''' no name. Nothing moves once Button7 is disabled, which belge_kaydet treats as the finalized
    ''' state.
    ''' </summary>
    Public Sub EYAZ_GridEnter(ByVal H As DataGridViewCell)
        Dim ssql As String = ""
        Dim tablo1 As New DataTable
        Dim x_id As Double = 0
        Dim SS_Depok As String = ""
        Dim SS_Tablo As String = ""
        Dim SS_Kod As String = ""
        Dim x_miktar As Double = 0
        Dim x_fiyat As Double = 0
        Dim x_tutar As Double = 0
        Dim N_A As String = ""
        Dim TT As Double = 0
        Dim Ssira As Integer = 0
        Dim Ssatir As Integer = 0
        Ssira = H.ColumnIndex
        Ssatir = H.RowIndex
        If H.DataGridView.Parent.Name = "TGrid1" Then
            If Button7.Enabled = False Then Exit Sub
            N_A = TGrid1.DGV.Columns(Ssira).Name
            ' On the stock code column a Tab is sent, so the cursor moves past it.
            If N_A = "a_kod" Then SendKeys.Send("{TAB}")
            ' N_A becomes the next column's name, so Enter on a_hesmik (index 6) behaves like
            ' Enter on "S" (index 7). On the last column (index 15), Columns(16) throws, and the
            ' empty catch keeps the current name.
            If N_A <> "S" Then
                Try
                    N_A = TGrid1.DGV.Columns(Ssira + 1).Name
                Catch ex As Exception

                End Try
            End If

            If N_A = "S" Then
                ' For example, with 5 rows, Enter on row 2 (2 < 4) lands on column 0 of row 3.
                If Ssatir < TGrid1.DGV.RowCount - 1 Then
                    '-----------------------------------------
                    '   GIRIS TUSUNA BASILDIGINDA ISLEM YAPILIYOR
                    '-----------------------------------------
                    TGrid1.DGV.EndEdit()
                    Dim cl As DataGridViewCell = TGrid1.DGV.Item(0, Ssatir + 1)
                    TGrid1.DGV.CurrentCell = cl
                    TGrid1.DGV.BeginEdit(True)
                Else
                    ' A row is appended only when the last row has a stock name, so Enter on a
                    ' blank last row keeps the cursor there.
                    If TGrid1.DGV.Item("a_adi", Ssatir).Value <> "" Then
                        TGrid1.DGV.EndEdit()
                        TGrid1.DGV.Rows.Add()
                        Dim cl As DataGridViewCell = TGrid1.DGV.Item(0, TGrid1.DGV.Rows.Count - 1)
                        '-----------------------------------------
                        '   GIRIS TUSUNA BASILDIGINDA ISLEM YAPILIYOR
                        '-----------------------------------------
                        TGrid1.DGV.CurrentCell = cl
                        TGrid1.DGV.BeginEdit(True)
                    Else
                        TGrid1.DGV.EndEdit()
                        Dim cl As DataGridViewCell = TGrid1.DGV.Item(0, Ssatir)
                        '-----------------------------------------
                        '   GIRIS TUSUNA BASILDIGINDA ISLEM YAPILIYOR
                        '-----------------------------------------
                        TGrid1.DGV.CurrentCell = cl
                        TGrid1.DGV.BeginEdit(True)
                    End If

                End If
            End If

        End If
    End Sub
    Public Sub EYAZ_Click(ByVal Ad As String, ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    ''' <summary>
    ''' The handler reads the cell position and checks for the a_kod column, but the branch is
    ''' empty, so no key causes any change.
    ''' </summary>
    Public Sub EYAZ_GridTus(ByVal e As System.Windows.Forms.Keys, ByVal H As DataGridViewCell)
        Dim Ssira As Integer = 0
        Dim Ssatir As Integer = 0
        Dim ssql As String = ""
        Dim x_mik As Long = 0
        Dim x_fiy As Double = 0
        Dim X_CFIY As Long = 0
        Dim X_EFIY As Double = 0
        Dim N_A As String = ""
        Dim tablo1 As New DataTable
        Dim SS_Kod As String = ""
        Dim TT As Double = 0
        '-------------------------------
        Ssira = H.ColumnIndex
        Ssatir = H.RowIndex
        '--------------------------------

        '--------------------------------
        If H.DataGridView.Parent.Name = "TGrid1" Then
            If TGrid1.DGV.Columns(Ssira).Name = "a_kod" Then
            End If

            '-----------------------------------------
        End If

    End Sub

    ''' <summary>
    ''' Recalculates from H_Hucre, the cell remembered from the previous call, rather than H, so the
    ''' row just left is the one updated. H is stored at the end for the next call.
    ''' </summary>
    Public Sub EYAZ_GridHucreYeri(ByVal H As DataGridViewCell)
        Dim ssql As String = ""
        Dim tablo1 As New DataTable
        Dim N_A As String = ""
        Dim X_KALEM As String = ""
        Dim X_sec As String = ""
        Dim SS_Kod As String = ""
        Dim _miktar As Double = 0
        Dim _Fiyat As Double = 0
        Dim _Tutar As Double = 0
        Dim _Disk As Double = 0
        Dim Ssira As Integer = 0
        Dim Ssatir As Integer = 0
        Dim SatirNo As Double = 0
        Dim lsirano As Integer = 0
        Dim X_STID As Double = 0
        Dim ltutar As Double = 0
        Dim lmarka As Long = 0

        ' On the first call there is no previous cell, so the new cell is used as its own
        ' predecessor.
        If H_Hucre Is Nothing Then H_Hucre = H
        Ssira = H_Hucre.ColumnIndex
        Ssatir = H_Hucre.RowIndex
        ' While H_ARA is True, the handler returns before any recalculation and before H_Hucre is
        ' updated.
        If H_ARA = True Then Exit Sub
        If H.DataGridView.Parent.Name = "TGrid1" Then
            N_A = TGrid1.DGV.Columns(Ssira).Name
            ' Leaving the a_hesmik column commits the pending edit, so the typed value is in the
            ' cell before totals are computed.
            If N_A = "a_hesmik" Then
                TGrid1.DGV.EndEdit()
                X_KALEM = TGrid1.DGV.Item("a_kod", Ssatir).Value
            End If
            ' T_TOPLAM_HESAPLA recalculates every row again, this one included.
            T_KALEM_HESAPLA(Ssatir, "H")
            T_TOPLAM_HESAPLA()
            H_Hucre = H
        End If
    End Sub
    ''' <summary>
    ''' Both arguments are ignored; it only refreshes all amounts and the total.
    ''' </summary>
    Sub SATIR_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String)

        T_TOPLAM_HESAPLA()
    End Sub
    ''' <summary>
    ''' The line amount is quantity times unit price; for example, 3 and 12.5 give 37.5 in a_tutar.
    ''' Val stops at the first character that is not part of a number, so empty text gives 0. KDV_DH
    ''' is not used, and a negative row index returns at once.
    ''' </summary>
    Sub T_KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String)
        If SATIR < 0 Then Exit Sub
        Dim X_MIKTAR As Double = 0
        Dim X_BFIYAT As Double = 0
        Dim X_TUTAR As Double = 0

        X_MIKTAR = Val(TGrid1.DGV.Item("a_miktar", SATIR).Value)
        X_BFIYAT = Val(TGrid1.DGV.Item("a_fiyat", SATIR).Value)
        X_TUTAR = X_MIKTAR * X_BFIYAT
        TGrid1.DGV.Item("a_tutar", SATIR).Value = X_TUTAR

    End Sub
    ''' <summary>
    ''' Runs two passes. First, every line amount is recomputed. Then amounts are summed, and each
    ''' row's a_kalan is set to a_miktar minus a_kapamik; for example, 10 and 4 give 6.
    ''' </summary>
    Sub T_TOPLAM_HESAPLA()
        Dim X_SATIR As Integer
        Dim TOPLAM As Double
        For X_SATIR = 0 To TGrid1.DGV.Rows.Count - 1
            T_KALEM_HESAPLA(X_SATIR, "H")
        Next
        For X_SATIR = 0 To TGrid1.DGV.Rows.Count - 1
            TOPLAM += Val(TGrid1.DGV.Item("a_tutar", X_SATIR).Value)
            TGrid1.DGV.Item("a_kalan", X_SATIR).Value = NULD(TGrid1.DGV, X_SATIR, "a_miktar") - NULD(TGrid1.DGV, X_SATIR, "a_kapamik")
        Next
        ' The sum goes through kurus with 2 before display. The format forces at least two
        ' decimals, so 1234.5 shows as 1,234.50 with the current culture's separators.
        TOPLAM = eyaz.eyazdll4.kurus(TOPLAM, 2)
        Label5.Text = Format(TOPLAM, "##,##0.#0######")
    End Sub
    ''' <summary>
    ''' The first query lists distinct warehouses linked to a branch in KUL.YETSUBE or to no branch
    ''' at all, for CbMsGD and CbMsCD. The second lists every warehouse by name for CC_Combo and
    ''' GG_Combo. Each combo gets its own DataTable, so two combos bound the same way do not share
    ''' one selection position.
    ''' </summary>
    Sub depo_doldur()
        Dim ssql As String = ""
        Dim tablo1 As New DataTable
        Dim tablo2 As New DataTable
        Dim tablo3 As New DataTable
        Dim tablo4 As New DataTable
        Dim sat As Long = 0
        ssql = ""
        ssql = "SELECT DISTINCT Ambar.a_id, Ambar.a_adi"
        ssql = ssql & " FROM " & KUL.tfrm & "ambar AS Ambar LEFT OUTER JOIN"
        ssql = ssql & " " & KUL.tfrm & "sube_depo AS SubeDepo ON Ambar.a_id = SubeDepo.a_depoid"
        ' The IS NULL test keeps warehouses that have no sube_depo row, since the LEFT OUTER JOIN
        ' returns those with null SubeDepo columns. KUL.YETSUBE is pasted into the IN list as is.
        ssql = ssql & " WHERE (SubeDepo.a_subeid IN (" & KUL.YETSUBE & ") or SubeDepo.a_subeid is NULL)"
        tablo1 = SQL_TABLO(ssql, "T", False, False, False)
        tablo2 = SQL_TABLO(ssql, "T", False, False, False)
        CbMsGD.Ekle_Data(tablo1, "a_id", "a_adi", True)
        CbMsCD.Ekle_Data(tablo2, "a_id", "a_adi", True)
        '--------------------------
        ssql = ""
        ssql = "SELECT a_id, a_adi"
        ssql = ssql & " FROM " & KUL.tfrm & "ambar"
        ssql = ssql + " ORDER BY a_adi"
        tablo3 = SQL_TABLO(ssql, "T", False, False, False)
        tablo4 = SQL_TABLO(ssql, "T", False, False, False)

        CC_Combo.DisplayMember = "a_adi"
        CC_Combo.ValueMember = "a_id" ' kayıt
        CC_Combo.DataSource = tablo3
        GG_Combo.Items.Clear()
        GG_Combo.DisplayMember = "a_adi"
        GG_Combo.ValueMember = "a_id" ' kayıt
        GG_Combo.DataSource = tablo4

    End Sub
    ''' <summary>
    ''' Fills S_Combo and SS_Combo with the branches linked to user KUL.KOD. Each item is the Yasla
    ''' result for the name with the id appended. belge_kaydet and belge_toplam read the id back
    ''' with Mid starting at character 200, so they rely on the id sitting at that position.
    ''' </summary>
    Sub SUBE_doldur()
        Dim ssql As String = ""
        Dim stablo As New DataTable
        Dim sat As Long = 0
        Dim kultablo As New DataTable
        ssql = ""
        ssql = "SELECT     Sube.a_id, Sube.a_adi"
        ssql = ssql & " FROM " & KUL.tfrm & "sube AS Sube INNER JOIN"
        ssql = ssql & " " & KUL.tfrm & "sube_kul AS Sube_Kul ON Sube.a_id = Sube_Kul.a_subeid"
        ssql = ssql & " WHERE (Sube_Kul.a_userid =" & KUL.KOD & ")"
        ssql = ssql & " ORDER BY a_adi"
        stablo = SQL_TABLO(B_SQL, ssql, "T", False, False, False)
        S_Combo.Items.Clear()
        '-----------------------------------
        ssql = "SELECT tbl_user.a_id, tbl_user.a_kod, tbl_user.a_adi, tbl_user_grp.a_tur "
        ssql = ssql & " FROM "
        ssql = ssql & " tbl_user LEFT OUTER JOIN"
        ssql = ssql & " tbl_user_grp ON tbl_user.a_grpid = tbl_user_grp.a_id"
        ssql = ssql & " WHERE(tbl_user.a_id = " & Val(eyaz.eyazdll4.KUL.KOD) & ")"
        kultablo = SQL_TABLO(B_SQL, ssql, "T", False, False, False)
        '-----------------------------------
        If NULN(kultablo, 0, "a_tur") = 1 Then
            ' Only users whose group a_tur is 1 get this extra first entry, which then occupies
            ' index 0 ahead of the branches.
            S_Combo.Items.Add(Sozlukde_Bul("Tüm Şubeler", eyaz.eyazdll4.L_LISAN))
        End If
        For sat = 0 To stablo.Rows.Count - 1
            S_Combo.Items.Add(Yasla(NULA(stablo, sat, "a_adi"), 200, "SOL") & NULN(stablo, sat, "a_id"))
            SS_Combo.Items.Add(Yasla(NULA(stablo, sat, "a_adi"), 200, "SOL") & NULN(stablo, sat, "a_id"))
        Next

        ' Setting index 0 throws when the list is empty, and the catch leaves nothing selected.
        Try
            S_Combo.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Sums a_tutar from DGV1, not TGrid1, into Label32, with no kurus rounding.
    ''' </summary>
    Sub toplam_bul()
        Dim sat As Integer = 0
        Dim toplamtutar As Double = 0
        For sat = 0 To DGV1.Rows.Count - 1
            toplamtutar += NULD(DGV1, sat, "a_tutar")
        Next
        Label32.Text = Format(toplamtutar, "##,###.#0")
    End Sub
    ''' <summary>
    ''' KKON is set to X_YENI_KAYIT, the text belge_kaydet checks to tell a new record from an
    ''' existing one. Belge_Ac runs before K_ID is cleared, so it still receives the previous record
    ''' id.
    ''' </summary>
    Sub yeni_belge()
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        Belge_Ac("DEPISTEK_ONAY", Val(FTUR.Tag), Val(K_ID.Text), 0)
        TbTarih3.TextBox1.Text = DateTime.Now.ToShortDateString
        TextBox7.Text = ""
        TextBox7.Tag = ""
        TextBox8.Text = ""
        Label21.Text = ""
        TextBox9.Text = ""
        K_ID.Text = ""
        K_ID.Tag = ""
        TextBox7.Enabled = True
        Button10.Enabled = True
        TextBox7.Enabled = True
        Button10.Enabled = True
        Label5.Text = ""
        BFis_Kaydet.Text = XL_ONAYLA
        ' An enabled Button7 marks the document as editable; EYAZ_GridEnter and belge_kaydet both
        ' test it.
        Button7.Enabled = True
        tablo2.Clear()
        TGrid1.DGV.ReadOnly = False
        ' The current cell is set to "bos" in row 0 before Rows.Clear. It is set again after a
        ' fresh row is added, because the earlier cell belonged to a removed row.
        H_Hucre = TGrid1.DGV.Item("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre
        TGrid1.DGV.Rows.Clear()
        TGrid1.DGV.Rows.Add()
        TGrid1.Refresh()
        TGrid1.DGV.Refresh()
        TGrid1.Focus()
        H_Hucre = TGrid1.DGV.Item("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre
        ' Focus ends on TextBox7, whose text belge_kaydet checks against other records for
        ' duplicates.
        TextBox7.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' Writes the header of record K_ID back to depistmas, with a_tutar parsed from the text of
    ''' Label5 through V_SIL and Val. T_TOPLAM_HESAPLA must therefore have run for the stored total
    ''' to be current. Unlike belge_kaydet, it leaves a_statu and a_kulonay unchanged and runs no
    ''' duplicate check.
    ''' </summary>
    Sub belge_toplam()
        Dim ssql As String = ""
        ssql = ""
        ssql = "Update " & KUL.tper & "depistmas"
        ssql = ssql & " SET "
        ' Single quotes are doubled before the text is embedded in the N'...' literals.
        ssql = ssql & " a_kod      =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
        ssql = ssql & " a_bno      =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
        ssql = ssql & " a_cdepo_id = " & Val(CC_Combo.SelectedValue) & " ,"
        ssql = ssql & " a_gdepo_id = " & Val(GG_Combo.SelectedValue) & " ,"
        ' The branch id is taken from SS_Combo's text starting at character 200, where SUBE_doldur
        ' placed it.
        ssql = ssql & " a_sube_id  = " & Val(Trim(Mid(SS_Combo.Text, 200, 10))) & " ,"
        ssql = ssql & " a_tarih    = N'" & TbTarih3.TarihUk & "' ,"
        ssql = ssql & " a_starih   = N'" & TbTarih4.TarihUk & "' ,"
        ssql = ssql & " a_ack      = N'" & Replace(TextBox9.Text, "'", "''") & "' ,"
        ssql = ssql & " a_tutar    =  " & Val(V_SIL(Label5.Text)) & " ,"
        ssql = ssql & " a_muser    = " & Val(KUL.KOD) & ", "
        ssql = ssql & " a_mdate    = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        ssql = ssql & " a_mtime    = N'" & Date.Now.ToShortTimeString & "'"
        ssql = ssql + " WHERE  a_id = " & Val(K_ID.Text) & ""
        ' On failure only a warning is shown; nothing is retried.
        If SQL_KOS(ssql) = False Then
            SORU("Uyarı", "Belge kaydedilemedi tekrar deneyiniz", "T")
        End If
    End Sub
    ''' <summary>
    ''' kesin is 1 to confirm and 0 to save without confirming. Writing happens only when KKON's
    ''' text differs from X_YENI_KAYIT, meaning a record that already has an id in K_ID.
    ''' </summary>
    Sub belge_kaydet(ByVal kesin As Long)
        Dim tablo1 As New DataTable
        Dim ssql As String = ""
        Dim tablo2 As New DataTable
        Dim tablo3 As New DataTable
        Dim tablo4 As New DataTable
        Dim sat As Long = 0
        Dim sat1 As Long = 0
        Dim stc_id As Long = 0
        Dim TOPTUT As Long = 0
        Dim EKBAS As Long = 0
        Dim EKNUM As Long = 0
        Dim CSTK As Double = 0
        Dim ESTK As Double = 0

        '------------------

        '---------------
        If TGrid1.DGV.Rows.Count = 1 Then
            ' The empty-document check applies only when confirming. A single row with stock id 0
            ' blocks kesin = 1, while kesin = 0 continues.
            If NULN(TGrid1.DGV, 0, "a_stok_id") = 0 Then
                If kesin = 1 Then
                    SORU("Uyarı", "Boş belge kaydedilemez ve onaylanamaz.", "T")
                    TextBox7.Focus()
                    Exit Sub
                End If
            End If
        End If
        '--------------
        If Button7.Enabled = False Then
            ' A disabled Button7 marks a finalized document, and saving it again is refused.
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' Amounts and the Label5 total are refreshed before the header is written.
        Call T_TOPLAM_HESAPLA()
        If KKON.Text <> X_YENI_KAYIT Then
            '========================================================================
            ssql = "SELECT a_id, a_kod"
            ssql = ssql & " FROM " & KUL.tper & "depistmas"
            ' Any other record with the same a_kod blocks the save. The current record is excluded
            ' by a_id, so resaving it with its own code still passes.
            ssql = ssql & " WHERE a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"
            tablo1 = SQL_TABLO(ssql, "T", False, False, False)
            If tablo1.Rows.Count <> 0 Then
                SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
                TextBox7.Focus()
                Exit Sub
            End If
            '-----------------------------------------------
            ssql = ""
            ssql = "Update " & KUL.tper & "depistmas"
            ssql = ssql & " SET "
            ssql = ssql & " a_kod      =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
            ssql = ssql & " a_bno      =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
            ssql = ssql & " a_statu    = " & Val(ComboBox2.SelectedValue) & " ,"
            ssql = ssql & " a_cdepo_id = " & Val(CC_Combo.SelectedValue) & " ,"
            ssql = ssql & " a_gdepo_id = " & Val(GG_Combo.SelectedValue) & " ,"
            ssql = ssql & " a_sube_id  = " & Val(Trim(Mid(SS_Combo.Text, 200, 10))) & " ,"
            ssql = ssql & " a_tarih    = N'" & TbTarih3.TarihUk & "' ,"
            ssql = ssql & " a_starih   = N'" & TbTarih4.TarihUk & "' ,"
            ssql = ssql & " a_ack      = N'" & Replace(TextBox9.Text, "'", "''") & "' ,"
            ' a_kulonay becomes 1 or 0 to match kesin. Any other kesin value leaves the column out
            ' of the SET list.
            If kesin = 1 Then ssql = ssql & " a_kulonay = 1 ,"
            If kesin = 0 Then ssql = ssql & " a_kulonay = 0 ,"
            ssql = ssql & " a_muser    = " & Val(KUL.KOD) & ", "
            ssql = ssql & " a_mdate    = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            ssql = ssql & " a_mtime    = N'" & Date.Now.ToShortTimeString & "'"
            ssql = ssql + " WHERE  a_id = " & Val(K_ID.Text) & ""
            ' On failure the user is warned and focus returns to TextBox9.
            If SQL_KOS(ssql) = False Then
                SORU("Uyarı", "Belge kaydedilemedi tekrar deneyiniz", "T")
                TextBox9.Focus()
                Exit Sub
            End If
            '_______________________________________________________________________________________________________________________________________________________________

        End If

    End Sub

End Class
