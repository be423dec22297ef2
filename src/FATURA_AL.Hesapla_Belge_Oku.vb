' Loads, lists and totals purchase invoices on the stkgmas/stkgdet tables. belge_oku finds a
' header by process number and belge_duzelt finds it from the selected list row; both take the
' document lock and pass the row to Belge_Goster. Belge_Goster fills the header controls, reloads
' the lines with stok_fisi and then calls T_TOPLAM_HESAPLA, which sums the XGrid1 line columns
' into the totals labels. Button2_Click builds a parameterized list query into DGV1 and then calls
' toplam_bul. FTUR.Tag (type), K_ID (id) and KKON (new or saved record) are the shared state that
' every step reads.
Imports eyaz
Imports eyaz.eyazdll4

' Members of the purchase invoice that its other pieces (and IRSALIYE_AL, SIPARIS) call: as on the
' sales invoice (FATURA_SAT), on the purchase tables stkgmas/stkgdet and this form's own controls.
Partial Public Class FATURA_AL

    ''' <summary>Recalculates one line; see Belge_Ortak.Fatura_Kalem_Hesapla.</summary>
    Public Sub T_KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String, ByVal CA As String)
        Fatura_Kalem_Hesapla(XGrid1, SATIR, KDV_DH, CA, BASAMAK)
    End Sub

    ''' <summary>
    ''' Sums the lines into the totals panel, as FATURA_SAT.T_TOPLAM_HESAPLA does: Label43 gross,
    ''' Label17 line discounts, Label73 general discount, Label33 net, Label77/KDVT_TUT withholding,
    ''' Label51 ÖTV, Label12 VAT, Label26 ÖİV, Label5 grand total, Label75 the total in currency.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim ktt, kiskt, kt, otvt, ktt1, OIVT, TEVet, ATT As Double
        Dim C1 As Integer
        Dim YKT As Double = 0
        Dim YTT As Double = 0

        ' Each column is summed over every grid row, so with no rows all totals stay 0 and the
        ' labels show zeros.
        For C1 = 0 To XGrid1.Rows.Count - 1
            ktt += XGrid1.X_NULD(C1, "tut_kdv")
            kiskt += XGrid1.X_NULD(C1, "tut_isk")
            kt += XGrid1.X_NULD(C1, "tut_top")
            otvt += XGrid1.X_NULD(C1, "otvt")
            OIVT += XGrid1.X_NULD(C1, "oivt")
            ATT += XGrid1.X_NULD(C1, "a_gsiskt")
        Next

        ' KDVT_OR percent of the VAT is withheld and comes off both the VAT and the grand total.
        TEVet = ktt / 100 * Val(KDVT_OR.Text)
        ' Example: line VAT 180 with KDVT_OR 50 gives TEVet 90, so VAT becomes 90 and a grand
        ' total of 1180 becomes 1090.
        ktt = ktt - TEVet
        kt = kt - TEVet

        ' With parameter 027 at zero the rounding difference is recalculated from the grid.
        If Val(Parametre(-1, "027")) = 0 Then
            KDVT_YUV.Text = KDV_Yuvarlama_Farki(CType(XGrid1.DataSource, DataTable))
        End If
        ' The rounding difference is added to both VAT and the grand total. It is either
        ' recalculated above or kept from the stored invoice's a_kdvyuv that Belge_Goster put into
        ' KDVT_YUV.
        ktt = ktt + Val(KDVT_YUV.Text)
        kt = kt + Val(KDVT_YUV.Text)
        ' Net is the grand total less VAT and ÖİV. For example, kt 1090, ktt 90 and OIVT 0 give
        ' 1000.
        ktt1 = kt - ktt - OIVT
        ' Label13 turns red whenever withholding or a rounding difference has changed the totals.
        If (TEVet <> 0) Or (Val(KDVT_YUV.Text) <> 0) Then
            Label13.BackColor = Color.Red
        Else
            Label13.BackColor = Color.DimGray
        End If

        ' Rounding to 2 decimals happens only after every derived value is computed, so ktt1 is
        ' built from unrounded inputs.
        TEVet = kurus(TEVet, 2)
        ktt = kurus(ktt, 2)
        kt = kurus(kt, 2)
        ktt1 = kurus(ktt1, 2)
        kiskt = kurus(kiskt, 2)
        otvt = kurus(otvt, 2)
        OIVT = kurus(OIVT, 2)
        Label77.Text = Format(TEVet, "##,##0.#0######")
        KDVT_TUT.Text = Format(TEVet, "##,##0.#0######")
        ' kiskt is shown less the general discount ATT, and ATT appears alone in Label73, so the
        ' two labels together equal the summed tut_isk.
        Label17.Text = Format(kiskt - ATT, "##,##0.#0######")
        Label73.Text = Format(ATT, "##,##0.#0######")
        Label12.Text = Format(ktt, "##,##0.#0######")
        Label5.Text = Format(kt, "##,##0.#0######")
        Label33.Text = Format(ktt1, "##,##0.#0######")
        Label51.Text = Format(otvt, "##,##0.#0######")
        Label26.Text = Format(OIVT, "##,##0.#0######")
        ' Gross is net plus all discounts. For example, net 1000 with 50 of discounts gives 1050.
        Label43.Text = Format(ktt1 + kiskt, "##,##0.#0######")
        ' The currency total is read back from the formatted Label5 text through V_SIL and Val. A
        ' zero rate leaves Label75 as it was, for example the stored a_dtut that Belge_Goster
        ' showed. Example: 1090 at a rate of 27.25 gives 40.00.
        If Tsayi1.D_Deger <> 0 Then Label75.Text = Format(Val(V_SIL(Label5.Text)) / Tsayi1.D_Deger, "##,##0.#0")
        Try
            L_SATSAY.Text = XGrid1.Rows.Count
        Catch ex As Exception
            L_SATSAY.Text = "0"
        End Try

        ' Parameter 100: the due date is the line-amount weighted average of the items' option days.
        If Val(Parametre(-1, "100")) = 1 Then
            For C1 = 0 To XGrid1.Rows.Count - 1
                YKT = YKT + (NULD(XGrid1, C1, "sopsgun") * NULD(XGrid1, C1, "stutar"))
                YTT = YTT + NULD(XGrid1, C1, "stutar")
            Next
            ' If every stutar is zero, the weighted average would divide by zero, so the due date
            ' is left unchanged.
            If YTT = 0 Then Exit Sub
            ' Example: lines of 100 at 30 days and 300 at 60 days give 21000 / 400 = 52.5. CInt
            ' rounds half to even, giving 52 days added to the invoice date.
            TextBox16.Text = DateAdd(DateInterval.Day, CInt(YKT / YTT), CDate(TextBox5.Text))
        End If
    End Sub

    ''' <summary>Fills the movement-code list (H.Kod, ComboBox14) of the chosen supplier for the selected document types.</summary>
    Public Sub HOK6_Yukle()
        Dim YDT As DataTable
        ' WhereT is the comma list of the selected type IDs and goes straight into IN(...). With
        ' nothing selected, the combo keeps its old items because the exit comes before Clear.
        Dim WhereT As String = CbMs1.X_Secilenler("ID")
        If WhereT = "" Then Exit Sub
        ComboBox14.Items.Clear()
        ' The first item, XL_Tumu, means no filter, and Button2_Click skips the HK6 condition
        ' while it is chosen.
        ComboBox14.Items.Add(XL_Tumu)
        YDT = SQL_TABLO("SELECT a_tur, a_cid, a_sira, a_deger FROM " & KUL.tfrm & "hk_ad6 WHERE (a_tur IN(" & WhereT & ")) AND (a_cid = " & Val(TextBox14.Tag) & ")", "T", False, False, False)
        For SAY As Integer = 0 To YDT.Rows.Count - 1
            ' Each item starts with a_sira, which Button2_Click reads back with Val to filter on
            ' hk_veri.a_hk6_sira.
            ComboBox14.Items.Add(NULN(YDT, SAY, "a_sira") & " " & NULA(YDT, SAY, "a_deger"))
        Next
        ComboBox14.SelectedIndex = 0
    End Sub

    ''' <summary>The next free process number for this purchase invoice type (Drm as in TSAY.MAX_FIS_SGFAT).</summary>
    Private Sub IslemNoGetir(ByVal Drm As Long)
        ' For a new record, the returned number also becomes the record id in K_ID.
        TextBox7.Text = TSAY.MAX_FIS_SGFAT(Val(FTUR.Tag), Drm)
        If KKON.Text = X_YENI_KAYIT Then
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
        End If
        ' Left-pads the number with zeros to 10 characters, so 123 becomes 0000000123, and longer
        ' numbers stay as they are. K_ID has already received the unpadded value.
        If TextBox7.Text.Length < 10 Then
            TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) + TextBox7.Text
        End If
    End Sub

    ''' <summary>
    ''' Lists the purchase invoices that the filters of the list tab select (FATURA_SAT's Bul on
    ''' stkgmas). Other forms set the type, number and dates and call it to open an invoice's list.
    ''' </summary>
    Public Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim sc As String
        Dim dtbl As DataTable
        Dim Where_Add As String = CbMs1.X_Secilenler("ID")
        Dim P As String = KUL.tper & "stkgmas"
        ' Without any selected type, no query runs and focus goes back to the type selector.
        If Where_Add = "" Then
            CbMs1.Focus()
            Exit Sub
        End If

        sc = "SELECT " & P & ".a_tur, " & P & ".a_id, " & P & ".a_kod, " & P & ".a_bno, " & P & ".a_tarih,"
        sc &= " " & P & ".a_cari_id as c_id, " & KUL.tfrm & "cari.a_kod as c_kod, " & KUL.tfrm & "cari.a_adi as c_adi,"
        sc &= " " & P & ".a_tuttop, " & P & ".a_kesin, " & P & ".a_ka, " & P & ".a_kdvtop, " & KUL.tper & "maxid.a_adi AS Belge_Tur,"
        sc &= " " & P & ".a_ack, " & P & ".a_fcari, " & KUL.tfrm & "sube.a_adi As a_subeadi, kapama.a_tahtut,"
        sc &= " " & P & ".a_cuser, tbl_user.a_adi As Kul_Adi, " & P & ".a_cdate, " & P & ".a_ctime,"
        sc &= " " & KUL.tfrm & "faturatur.a_adi as a_fattur, tbl_doviz.a_adi as a_dovadi, " & P & ".a_dtut, " & P & ".a_dkur, " & P & ".a_isktop, " & P & ".a_efat"
        sc &= " FROM " & P
        ' kapama totals the faturakapat amounts per invoice. The LEFT join keeps invoices with no
        ' such rows, and their a_tahtut is NULL.
        sc &= " LEFT OUTER JOIN (SELECT a_ftur, a_fid, SUM(a_tutar) AS a_tahtut FROM " & KUL.tper & "faturakapat GROUP BY a_ftur, a_fid) AS kapama ON " & P & ".a_tur = kapama.a_ftur AND " & P & ".a_id = kapama.a_fid"
        sc &= " LEFT OUTER JOIN " & KUL.tfrm & "cari ON " & P & ".a_cari_id = " & KUL.tfrm & "cari.a_id"
        sc &= " LEFT OUTER JOIN " & KUL.tfrm & "sube ON " & P & ".a_sube_id = " & KUL.tfrm & "sube.a_id"
        ' This INNER join drops any invoice whose type has no maxid row.
        sc &= " INNER JOIN " & KUL.tper & "maxid ON " & P & ".a_tur = " & KUL.tper & "maxid.a_id"
        sc &= " LEFT OUTER JOIN " & KUL.tfrm & "hk_veri ON " & P & ".a_tur = " & KUL.tfrm & "hk_veri.a_tur AND " & P & ".a_id = " & KUL.tfrm & "hk_veri.a_id"
        sc &= " LEFT OUTER JOIN tbl_user ON " & P & ".a_cuser = tbl_user.a_id"
        sc &= " LEFT OUTER JOIN " & KUL.tfrm & "faturatur ON " & P & ".a_fattur = " & KUL.tfrm & "faturatur.a_id"
        sc &= " LEFT OUTER JOIN tbl_doviz ON " & P & ".a_did = tbl_doviz.a_id"
        sc &= " WHERE " & P & ".a_tur IN(" & Where_Add & ")"

        Dim prm As New List(Of Object)
        ' The date column is chosen by matching CB_Tarih's translated text. Creation and update
        ' dates use TbTarih3/4, and any other choice filters a_tarih with TbTarih1/2.
        Select Case CB_Tarih.Text
            Case Sozlukde_Bul("Ekleme Tarihi", L_LISAN)
                sc &= " AND " & P & ".a_cdate Between @T1 And @T2"
                prm.AddRange({"@T1", TbTarih3.TarihUk, "@T2", TbTarih4.TarihUk})
            Case Sozlukde_Bul("Güncellenme Tarihi", L_LISAN)
                sc &= " AND " & P & ".a_mdate Between @T1 And @T2"
                prm.AddRange({"@T1", TbTarih3.TarihUk, "@T2", TbTarih4.TarihUk})
            Case Else
                sc &= " AND " & P & ".a_tarih Between @T1 And @T2"
                prm.AddRange({"@T1", TbTarih1.TarihUk, "@T2", TbTarih2.TarihUk})
        End Select

        ' With no branch selected, only invoices without a branch are listed. With all selected,
        ' those without a branch are added as well. A partial selection lists only the chosen
        ' branches.
        If CbM_Sube.X_Secilen_Adet = 0 Then
            sc &= " AND (" & P & ".a_sube_id IS NULL)"
        ElseIf CbM_Sube.X_Secilen_Adet = CbM_Sube.X_Toplam_Adet Then
            sc &= " AND (" & P & ".a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & P & ".a_sube_id IS NULL )"
        Else
            sc &= " AND (" & P & ".a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & "))"
        End If
        ' Account code and name are prefix matches because a trailing % is appended.
        If TextBox28.Text <> "" Then sc &= " AND " & KUL.tfrm & "cari.a_kod Like @CKOD" : prm.AddRange({"@CKOD", TextBox28.Text & "%"})
        If TextBox29.Text <> "" Then sc &= " AND " & KUL.tfrm & "cari.a_adi Like @CADI" : prm.AddRange({"@CADI", TextBox29.Text & "%"})
        If Trim(TextBox4.Text) <> "" Then sc &= " AND (" & P & ".a_kod = @KOD)" : prm.AddRange({"@KOD", TextBox4.Text})
        If Trim(TextBox11.Text) <> "" Then sc &= " AND (" & P & ".a_bno = @BNO)" : prm.AddRange({"@BNO", TextBox11.Text})
        ' The filter uses the id in TextBox14.Tag, while the typed text only switches the filter
        ' on.
        If Trim(TextBox14.Text) <> "" Then sc &= " AND (" & P & ".a_cari_id = @CARI)" : prm.AddRange({"@CARI", Val(TextBox14.Tag)})
        If ComboBox3.Text = XL_ONAYLI Then sc &= " AND (" & P & ".a_kesin = 1 )"
        If ComboBox3.Text = XL_ONAYSIZ Then sc &= " AND (" & P & ".a_kesin = 0 )"
        ' The condition checks ComboBox7's text, but the value comes from Val of ComboBox8's text.
        If ComboBox7.Text <> XL_Tumu Then sc &= " AND (" & P & ".a_fattur = @FATTUR)" : prm.AddRange({"@FATTUR", Val(ComboBox8.Text)})
        If Val(D_Combo.SelectedValue) <> 0 Then sc &= " AND (" & P & ".a_ambar_id = @AMBAR)" : prm.AddRange({"@AMBAR", Val(D_Combo.SelectedValue)})
        ' The user id is taken from characters 200 to 209 of the selected combo text.
        If K_Combo.SelectedIndex > 0 Then sc &= " AND (" & P & ".a_cuser = @CUSER)" : prm.AddRange({"@CUSER", Val(Trim(Mid(K_Combo.Text, 200, 10)))})
        If ComboBox14.Text <> "" AndAlso ComboBox14.Text <> XL_Tumu Then sc &= " AND (" & KUL.tfrm & "hk_veri.a_hk6_sira = @HK6)" : prm.AddRange({"@HK6", Val(ComboBox14.Text)})

        ' V_SQL keeps the final SQL text; the parameter values are not included in it.
        V_SQL.Text = sc
        FARE(Me, 1)
        dtbl = Global.SqlServer.Veritabani.Tablo(B_SQL, sc, prm.ToArray)
        DGV1.DataSource = dtbl
        Me.Text = Sozlukde_Bul("Alış Faturaları", L_LISAN) & " (" & dtbl.Rows.Count & ")"
        FARE(Me, 0)
        ' toplam_bul reads DGV1 rows, so it must run after DataSource is set.
        toplam_bul()
        DGV1.Focus()
    End Sub

    ''' <summary>Offers to move every line to the document's warehouse (TextBox12.Tag) when a line differs, then reloads the lines.</summary>
    Public Sub Depo_Guncelle()
        Dim depo_farkli As Boolean = False
        ' Nothing is changed while Button7 is disabled, as it is for an approved invoice, or when
        ' the header has no warehouse.
        If Button7.Enabled = False Then Exit Sub
        If Val(TextBox12.Tag) = 0 Then Exit Sub
        For i1 As Integer = 0 To XGrid1.Rows.Count - 1
            ' Lines with warehouse 0 are not treated as different.
            If NULN(XGrid1, i1, "a_ambar_id") <> 0 AndAlso NULN(XGrid1, i1, "a_ambar_id") <> Val(TextBox12.Tag) Then depo_farkli = True
        Next
        If depo_farkli = False Then Exit Sub
        If SORU("Uyarı", Sozlukde_Bul("Fiş Deposu ile Satır Depolarında Fark Var. Satır Depoları Güncellensin mi?", L_LISAN), "HE") = XL_Hayir Then Exit Sub
        For i1 As Integer = 0 To XGrid1.Rows.Count - 1
            ' One UPDATE runs per grid row, keyed by type, K_ID.Text and the line's sira. The
            ' reload below uses K_ID.Tag, which Belge_Goster and IslemNoGetir set equal to
            ' K_ID.Text.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkgdet SET a_ambar_id = @AMBAR WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA",
                "@AMBAR", Val(TextBox12.Tag), "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", NULN(XGrid1, i1, "sira"))
        Next
        ' The grid and its table are emptied before stok_fisi reloads the lines, so the new
        ' warehouses come from the database.
        tablo.Rows.Clear()
        XGrid1.GridView1.SelectAll()
        XGrid1.GridView1.DeleteSelectedRows()
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Tag))
    End Sub

    ''' <summary>Shows the header of a read invoice (dtb row 0) and locks or frees the header inputs by its approval.</summary>
    Private Sub Belge_Goster(ByVal dtb As DataTable)
        ' A nonzero a_kesin marks an approved invoice, and this drives the lock-down at the end.
        Dim aKesin As Long = NULN(dtb, 0, "a_kesin")
        FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(dtb, 0, "a_tur"))
        FTUR.Tag = NULN(dtb, 0, "a_tur")
        Try
            ' Any error while selecting the branch is ignored, so the rest of the header still
            ' loads.
            CB_IS_SUBE.SelectedValue = NULN(dtb, 0, "a_sube_id")
        Catch ex As Exception
        End Try
        L_FLISTE.Tag = NULN(dtb, 0, "a_fl_id")
        L_FLISTE.Text = VT_BILGI(KUL.tfrm & "flistem", "a_id", "a_adi", NULN(dtb, 0, "a_fl_id"))
        TextBox3.Text = Trim(NULA(dtb, 0, "a_irsaliye"))
        TextBox6.Text = TTAR.KTAR(Trim(NULA(dtb, 0, "a_irsaliyetar")))
        TextBox16.Text = TTAR.KTAR(Trim(NULA(dtb, 0, "a_vadetarihi")))
        TextBox5.Text = TTAR.KTAR(Trim(NULA(dtb, 0, "a_tarih")))
        TextBox7.Text = Trim(NULA(dtb, 0, "a_kod"))
        TextBox8.Text = Trim(NULA(dtb, 0, "a_bno"))
        TextBox9.Text = Trim(NULA(dtb, 0, "a_ack"))
        TextBox19.Tag = Trim(NULA(dtb, 0, "a_cari_id"))
        TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
        TextBox12.Tag = Trim(NULA(dtb, 0, "a_ambar_id"))
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
        ' Only type 22 shows a_giskonto in TextBox20.
        If Val(FTUR.Tag) = 22 Then TextBox20.Text = NULD(dtb, 0, "a_giskonto")
        Label73.Text = Format(NULD(dtb, 0, "a_kalisktop"), "##,##0.#0######")
        Try
            ComboBox17.SelectedValue = NULN(dtb, 0, "a_did")
        Catch ex As Exception
        End Try
        ' A stored rate of 0 is shown as 1.
        Tsayi1.TextBox1.Text = If(NULD(dtb, 0, "a_dkur") = 0, 1, NULD(dtb, 0, "a_dkur"))
        Label75.Text = Format(NULD(dtb, 0, "a_dtut"), "##,##0.#0######")
        TextBox15.Text = Trim(NULA(dtb, 0, "a_fcari"))
        TextBox10.Text = Trim(NULA(dtb, 0, "a_fadres1"))
        TextBox17.Text = Trim(NULA(dtb, 0, "a_fadres2"))
        TextBox18.Text = Trim(NULA(dtb, 0, "a_fvno"))
        TextBox21.Text = Trim(NULA(dtb, 0, "a_fvda"))
        Label51.Text = Format(NULD(dtb, 0, "a_otvtop"), "##,##0.#0######")
        Label26.Text = Format(NULD(dtb, 0, "a_oivt"), "##,##0.#0######")
        ' The stored rounding difference and withholding rate are used again when T_TOPLAM_HESAPLA
        ' recomputes the totals at the end, which rewrites the labels set here.
        KDVT_YUV.Text = NULD(dtb, 0, "a_kdvyuv")
        KDVT_OR.Text = NULD(dtb, 0, "a_kdvtevora")
        KDVT_TUT.Text = Format(NULD(dtb, 0, "a_kdvtevtut"), "##,##0.#0######")
        Label77.Text = KDVT_TUT.Text
        ComboBox8.Text = NULA(dtb, 0, "a_fattur")
        ' ComboBox6 follows the index that ComboBox8 took from matching the stored a_fattur text.
        ComboBox6.SelectedIndex = ComboBox8.SelectedIndex
        K_ID.Text = NULN(dtb, 0, "a_id")
        K_ID.Tag = K_ID.Text
        ' After this, checks against X_YENI_KAYIT treat the form as holding a saved invoice.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red

        ' An approved invoice turns the save button into withdraw-approval and locks the header.
        Dim Acik As Boolean = (aKesin = 0)
        BFis_Kaydet.Text = If(Acik, XL_ONAYLA, XL_ONAYIPTAL)
        Button7.Enabled = Acik
        TextBox20.Enabled = Acik
        TextBox19.Enabled = Acik
        TextBox8.Enabled = Acik
        Button14.Enabled = Acik
        TextBox12.Enabled = Acik
        Button12.Enabled = Acik
        Button10.Enabled = Acik
        ' The process number stays read-only whether the invoice is approved or open.
        TextBox7.ReadOnly = True
        ' Lines must load before T_TOPLAM_HESAPLA, which sums the grid.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
    End Sub

    ''' <summary>
    ''' Reads the invoice whose process number is in TextBox7 (kontrol 1 first takes its lock, as
    ''' FATURA_SAT.belge_oku does). An unknown number starts a new document that keeps the number.
    ''' </summary>
    Sub belge_oku(ByVal kontrol As Long)
        Dim ds1 As DataTable
        Dim ff As String
        ' The invoice is found by type and process number (a_kod), not by id.
        ds1 = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_kod = @KOD", "@TUR", Val(FTUR.Tag), "@KOD", TextBox7.Text)
        ' Locking runs only when kontrol is 1 and the invoice exists. A lock held by someone else
        ' stops the read with a warning, and a failed lock attempt exits without a message.
        If kontrol = 1 AndAlso ds1.Rows.Count <> 0 Then
            If Belge_Kilitli_mi("FATURA", Val(FTUR.Tag), NULN(ds1, 0, "a_id"), 0) = True Then
                SORU("Dikkat", "Belge başkaları tarafından kullanılıyor.", "T")
                TextBox7.Focus()
                Exit Sub
            End If
            If Belge_Kilitle("FATURA", Val(FTUR.Tag), NULN(ds1, 0, "a_id"), 0) = False Then Exit Sub
        End If
        If ds1.Rows.Count <> 0 Then
            Belge_Goster(ds1)
        Else
            ' The typed number is saved before yeni_belge runs and restored afterwards, so an
            ' unknown number starts a new document under that number.
            ff = TextBox7.Text
            yeni_belge("Belge_Oku")
            TextBox7.Text = ff
            T_TOPLAM_HESAPLA()
        End If
        TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' Opens the invoice selected in the list (DGV1) for editing, as FATURA_SAT.belge_duzelt does:
    ''' re-reads its header, takes the document lock and shows it with its lines.
    ''' </summary>
    Sub belge_duzelt()
        Dim dtb As DataTable
        Dim tur, iid As Long
        ' The current lines are cleared before any check, so the grid stays empty even if a later
        ' check exits.
        tablo.Rows.Clear()
        stok_fisi(-1, -1)
        Try
            ' With no current cell, the index access throws and the catch reports that nothing is
            ' selected.
            tur = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            iid = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TbTarih1.TextBox1.Focus()
            Exit Sub
        End Try
        ' The header is re-read by type and id, so an invoice deleted since the list was built is
        ' reported.
        dtb = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", tur, "@ID", iid)
        If dtb.Rows.Count = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı. Başka bir kullanıcı silmiş olabilir.", "T")
            TbTarih1.TextBox1.Focus()
            Exit Sub
        End If
        ' The lock is checked and then taken before anything is shown; either failure returns
        ' focus to the list date box.
        If Belge_Kilitli_mi("FATURA", tur, iid, 0) Then
            SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor.", "T")
            TbTarih1.TextBox1.Focus()
            Exit Sub
        End If
        If Not Belge_Kilitle("FATURA", tur, iid, 0) Then
            TbTarih1.TextBox1.Focus()
            Exit Sub
        End If
        Belge_Goster(dtb)
        ' The document page is shown; an approved invoice's lines stay read-only.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        XGrid1.GridView1.OptionsBehavior.Editable = (NULN(dtb, 0, "a_kesin") = 0)
        ' Permissions are applied after the grid's editable flag is set.
        KULLANICI_DE_YETKI()
        TextBox7.Focus()
    End Sub

End Class
