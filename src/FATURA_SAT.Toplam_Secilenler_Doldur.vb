' Computes and displays the totals of the sales document shown in XGrid1. It also writes, deletes
' and reprices stock lines in the stkcdet and stokparti tables through SQL_KOS and SQL_TABLO.
' Secilenleri_Ekle inserts each selected stock after the document's highest a_sira, then calls
' stok_fisi, T_TOPLAM_HESAPLA and belge_toplam in that order so the totals follow the new rows.
' T_kalem_sil and GP7_AC both refresh the points labels through PuanHesaplaGoster. The other
' methods fill combo boxes from lookup tables or fixed rows, and set field access from KUL
' permission flags. The line statements identify the document by FTUR.Tag and K_ID.Text.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label59 gets the points that PUAN_DUZELT returns for the grid data and the cari id held in
    ''' TextBox19.Tag. Label58 adds Label60 to that figure, and Label57 multiplies Label58 by PYTL
    ''' and PPUAN.
    ''' </summary>
    Private Sub PuanHesaplaGoster()
        Dim PP As Double = PUAN_DUZELT(XGrid1.DataSource, Val(TextBox19.Tag))
        Dim PUAN As Double = 0
        Label59.Text = Format(PP, "##,###.#0")
        ' The sum is read back from the formatted label texts, so it uses the displayed rounded
        ' values rather than PP itself; Label57 likewise reads Label58 after formatting.
        PUAN = Val(V_SIL(Label60.Text)) + Val(V_SIL(Label59.Text))
        Label58.Text = Format(PUAN, "##,###.#0")
        Label57.Text = Format(Val(V_SIL(Label58.Text)) * PYTL * PPUAN, "##,###.#0")
    End Sub


    ''' <summary>
    ''' Sums the per-row amount columns of XGrid1 and takes the withheld VAT share out of VAT and
    ''' the total. It then adds the VAT rounding difference and writes the results to the labels.
    ''' When parameter 100 is 1, it also derives an amount-weighted average due date.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim ktt As Double, kiskt As Double, kt As Double, otvt As Double, tt As Double, ktt1 As Double, Dvz As Double, OIVT As Double
        Dim YKT As Double = 0
        Dim YKIT As Double = 0
        Dim YTT As Double = 0
        Dim YCB As String = ""
        Dim YOrtVade As Integer = 0
        Dim TMToplam As Double = 0
        Dim TOPACIK As Double = 0
        Dim C1 As Integer = 0
        Dim TEVet As Double = 0
        Dim ATT As Double = 0

        ktt = 0
        kiskt = 0
        kt = 0
        Dvz = 0
        otvt = 0
        OIVT = 0
        For C1 = 0 To XGrid1.Rows.Count - 1
            ' For export documents, the tut_kdv, otvt and oivt columns contribute nothing, so VAT,
            ' ÖTV and ÖİV totals stay zero. Discount, total, currency and a_gsiskt are still
            ' summed.
            If CB_ihracat.Checked = True Then
                ktt += 0
                kiskt += XGrid1.X_NULD(C1, "tut_isk")
                kt += XGrid1.X_NULD(C1, "tut_top")
                otvt = otvt + 0
                Dvz = Dvz + (XGrid1.X_NULD(C1, "sdovtut"))
                OIVT += 0
                ATT += XGrid1.X_NULD(C1, "a_gsiskt")

            Else
                ktt = ktt + XGrid1.X_NULD(C1, "tut_kdv")
                kiskt = kiskt + XGrid1.X_NULD(C1, "tut_isk")
                kt = kt + XGrid1.X_NULD(C1, "tut_top")
                otvt = otvt + XGrid1.X_NULD(C1, "otvt")
                Dvz = Dvz + (XGrid1.X_NULD(C1, "sdovtut"))
                OIVT += XGrid1.X_NULD(C1, "oivt")
                ATT += XGrid1.X_NULD(C1, "a_gsiskt")
            End If
        Next

        ktt1 = kt - ktt - otvt
        ' TEVet is the KDVT_OR.Text percentage of the summed VAT. Example: VAT 180 with KDVT_OR 50
        ' gives TEVet 90, so VAT becomes 90 and the total drops by 90.
        TEVet = ktt / 100 * Val(KDVT_OR.Text)
        ktt = ktt - TEVet
        kt = kt - TEVet

        ' When parameter 027 is zero, KDVT_YUV is recalculated from the grid table. Otherwise the
        ' value already typed in KDVT_YUV is kept, and the next two lines still add it.
        If Val(Parametre(-1, "027")) = 0 Then
            KDVT_YUV.Text = KDV_Yuvarlama_Farki(CType(XGrid1.DataSource, DataTable))
        End If
        ktt = ktt + Val(KDVT_YUV.Text)
        kt = kt + Val(KDVT_YUV.Text)
        ' The net amount is total minus VAT minus ÖİV. Example: total 1090, VAT 90, ÖİV 0 gives
        ' 1000.
        ktt1 = kt - ktt - OIVT
        ' Label13 turns red whenever withholding or a rounding difference has changed the VAT
        ' figure.
        If (TEVet <> 0) Or (Val(KDVT_YUV.Text) <> 0) Then
            Label13.BackColor = Color.Red
        Else
            Label13.BackColor = Color.DimGray
        End If
        ' Each amount passes through kurus with 2 only after all arithmetic, so ktt1 and the label
        ' colour are derived from the unrounded amounts.
        TEVet = kurus(TEVet, 2)
        ktt = kurus(ktt, 2)
        kt = kurus(kt, 2)
        ktt1 = kurus(ktt1, 2)
        kiskt = kurus(kiskt, 2)
        otvt = kurus(otvt, 2)
        OIVT = kurus(OIVT, 2)
        Label97.Text = Format(TEVet, "##,##0.#0######")
        KDVT_TUT.Text = Format(TEVet, "##,##0.#0######")
        ' The discount label shows summed tut_isk minus summed a_gsiskt, while Label94 shows
        ' a_gsiskt on its own.
        Label17.Text = Format(kiskt - ATT, "##,##0.#0######")
        Label12.Text = Format(ktt, "##,##0.#0######")
        Label5.Text = Format(kt, "##,##0.#0######")
        Label34.Text = Format(ktt1, "##,##0.#0######")
        Label51.Text = Format(otvt, "##,##0.#0######")
        Label76.Text = Format(OIVT, "##,##0.#0######")
        ' Label74 adds the discount back onto the net amount.
        Label74.Text = Format(ktt1 + kiskt, "##,##0.#0######")
        Label94.Text = Format(ATT, "##,##0.#0######")
        ' The total is read back from Label5's text and divided by Tsayi1.D_Deger. Val yields a
        ' Double, so a zero divisor gives Infinity or NaN rather than an exception.
        Label92.Text = Format(Val(V_SIL(Label5.Text)) / Tsayi1.D_Deger, "##,##0.#0")
        Try
            L_SATSAY.Text = XGrid1.Rows.Count
        Catch ex As Exception
            L_SATSAY.Text = "0"
        End Try
        ' The average due date is sum(sopsgun × stutar) / sum(stutar). Example: rows of 30 days ×
        ' 100 and 60 days × 300 give 21000 / 400 = 52.5. Assigning that to an Integer rounds it to
        ' even, giving 52, so TextBox24 becomes the TextBox5 date plus 52 days.
        If Val(Parametre(-1, "100")) = 1 Then


            For C1 = 0 To XGrid1.Rows.Count - 1
                YKT = YKT + (NULD(XGrid1, C1, "sopsgun") * NULD(XGrid1, C1, "stutar"))
                YTT = YTT + NULD(XGrid1, C1, "stutar")
            Next
            ' A zero amount total leaves TextBox24 unchanged and avoids dividing by zero.
            If YTT = 0 Then Exit Sub
            YOrtVade = YKT / YTT
            TextBox24.Text = DateAdd(DateInterval.Day, YOrtVade, CDate(TextBox5.Text))
        End If

    End Sub
    ''' <summary>
    ''' The first delete removes the line and every row whose a_refsira points at it. Batch rows in
    ''' stokparti are deleted only if that first delete reports success, and only for the same line
    ''' number and stock id.
    ''' </summary>
    Public Sub T_kalem_sil(ByVal sira As Integer, ByVal SID As Integer, ByVal Satir As Integer)
        Dim SSQL As String
        SSQL = ""
        SSQL = "DELETE FROM " & KUL.tper & "stkcdet"
        SSQL = SSQL & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND (a_sira = " & sira & " or a_refsira =" & sira & " )"
        If SQL_KOS(SSQL) Then
            SSQL = ""
            SSQL = "DELETE FROM " & KUL.tfrm & "stokparti"
            SSQL = SSQL & " WHERE "
            SSQL = SSQL & " (a_tur = " & Val(FTUR.Tag) & ") AND "
            SSQL = SSQL & " (a_id = " & Val(K_ID.Text) & ") AND "
            SSQL = SSQL & " (a_sira = " & sira & ") AND "
            SSQL = SSQL & " (a_stok_id = " & SID & ") "
            SQL_KOS(SSQL, False)
        End If
        ' Points are recomputed whatever the deletes returned, from XGrid1.DataSource as it
        ' stands; this method does not reload the grid.
        PuanHesaplaGoster()
    End Sub
    ''' <summary>
    ''' Loads the cari's addresses sorted by name, then appends row 0 "Geçerli Adres", which
    ''' therefore appears last. Display and value members are set before the DataSource is assigned.
    ''' </summary>
    Public Sub Cari_Adres(ByVal Cari_Id As Long)
        Dim SSQL As String = ""
        Dim DT As New DataTable
        SSQL = ""
        SSQL = "SELECT a_sira, a_adi"
        SSQL = SSQL + " FROM " & KUL.tfrm & "cari_adres"
        SSQL = SSQL + " WHERE(a_id = " & Cari_Id & ")"
        SSQL = SSQL + " ORDER BY a_adi"
        DT = SQL_TABLO(SSQL, "T", True, True, True)
        DT.Rows.Add(0, "Geçerli Adres")
        Try
            ADRES_SEVK.DisplayMember = "a_adi"
            ADRES_SEVK.ValueMember = "a_sira"
        Catch ex As Exception

        End Try

        ADRES_SEVK.DataSource = DT
    End Sub
    ''' <summary>
    ''' The date field TextBox5 is editable only when PRM_EHa_degtari equals XL_Evet. The depot flag
    ''' PRM_EHa_degdepo controls TextBox12, Button12 and D_Combo together. When that flag is not
    ''' XL_Evet, D_Combo is also forced to the user's ID_DEPO.
    ''' </summary>
    Public Sub KULLANICI_DE_YETKI()
        If KUL.PRM_EHa_degtari <> XL_Evet Then
            TextBox5.ReadOnly = True
        Else
            TextBox5.ReadOnly = False
        End If
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            TextBox12.ReadOnly = True
            Button12.Enabled = False
        Else
            TextBox12.ReadOnly = False
            Button12.Enabled = True
        End If
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            D_Combo.SelectedValue = KUL.ID_DEPO
            D_Combo.Enabled = False
        Else
            D_Combo.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Refused while Button7 is enabled. Otherwise, each selected grid row writes its sfiyat into
    ''' the stok column named by Alan, for the stock with that row's sid; Alan goes into the SQL
    ''' text as given. If any exception occurs, the loop stops quietly, and ISlemS counts only the
    ''' updates issued before it.
    ''' </summary>
    Public Sub Fiyat_Guncelle(ByVal Alan As String)
        Dim SORUcevap As Integer, sorgu As String
        If Button7.Enabled = True Then
            SORU("Uyarı", "Onaylanmamış belge ile fiyatlar güncellenemez.", "T")
            Exit Sub
        End If
        Dim ISlem As String = ""
        Dim ISlemS As Integer = 0
        Dim STK_ID As Integer = 0
        Dim Bulunan As Boolean = False
        Try
            Dim sr As Integer = 0
            For sr = 0 To XGrid1.Rows.Count - 1
                If XGrid1.Rows(sr).Selected Then
                    sorgu = ""
                    sorgu = "Update " & KUL.tfrm & "stok "
                    sorgu = sorgu & " SET " &
                    Alan & " = " & NULD(XGrid1, sr, "sfiyat") & " "
                    sorgu = sorgu & " WHERE a_id = " & NULN(XGrid1, sr, "sid") & " "
                    SQL_KOS(sorgu, False)
                    ISlemS += 1
                End If
            Next
        Catch ex As Exception

        End Try
        ' Exactly one message is shown: either the nothing-selected notice or the count of updated
        ' prices.
        If ISlemS = 0 Then
            SORU("Bilgi", "Hiçbir stok fiyatı güncellenmedi. Lütfen önce güncellenecek stokları seçiniz.", "T")
        End If
        If ISlemS <> 0 Then
            SORU("Bilgi", Str(ISlemS) & " adet stok fiyatı güncellendi.", "T")
        End If
    End Sub

    ''' <summary>
    ''' Each selected row of DGV whose a_kod is found by ST_KART.BUL is priced through X_Fiyat_Bilgi
    ''' and inserted as a one-unit line. Rows not found are skipped without using up a line number.
    ''' </summary>
    Public Sub Secilenleri_Ekle(ByRef DGV As XGrid)
        Dim SSQL As String = ""

        Dim J As Integer = 0
        Dim LastSira As Integer = 0
        Dim dtSirano As New DataTable
        Dim dtGEC As New DataTable
        Dim fiyat As Double = 0
        Dim FiyatDoviz As Double = 0
        Dim Kdv As Double = 0
        Dim Tutar As Double = 0
        Dim TutarDoviz As Double = 0
        Dim KDvD As Double = 0
        Dim Kuru As Double = 0
        Dim FBIL As New X_Fiyat_Bilgi
        Dim SSR As Integer = 0

        SSR = XGrid1.X_Secili_Satir
        SSQL = ""
        SSQL = "SELECT MAX(a_sira) AS EB_ID"
        SSQL = SSQL & " FROM " & KUL.tper & "stkcdet"
        SSQL = SSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        dtSirano = SQL_TABLO(SSQL, "T", False, False, False)
        ' New lines are numbered from one above the highest a_sira already stored for this
        ' document type and id.
        LastSira = NULN(dtSirano, 0, "EB_ID") + 1

        For J = 0 To DGV.Rows.Count - 1
            If DGV.Rows(J).Selected = True Then
                FiyatDoviz = 0
                If ST_KART.BUL(NULA(DGV, J, "a_kod")) Then

                    FBIL.Fil_AL_SAT = "SAT"
                    FBIL.Fil_Tur = Val(FTUR.Tag)
                    FBIL.Fil_F_List_Id = Val(L_FLISTE.Tag)
                    FBIL.Fil_Cari_Id = Val(TextBox19.Tag)
                    FBIL.Fil_Cari_Kod = TextBox19.Text
                    FBIL.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                    FBIL.Fil_Isl_Tarih = TextBox5.Text
                    FBIL.Fil_STB = ST_KART
                    FBIL.X_Fiyat_Getir()
                    FiyatDoviz = FBIL.RET_Fiyat
                    fiyat = FiyatDoviz
                    ' For export, the card's VAT rate is set to zero on ST_KART itself, so both
                    ' a_kdv and the computed VAT become zero.
                    If CB_ihracat.Checked = True Then ST_KART.SKART.S08_sakdvor = 0
                    Dim KDVOR As Double = 0
                    ' For document types 10 and 12, the fetched price is treated as VAT-inclusive.
                    ' Example: price 118 at rate 18 becomes 100, and the VAT is 18. Other types
                    ' use the price as net.
                    If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                        KDVOR = 1 + Val(ST_KART.SKART.S08_sakdvor) / 100
                        fiyat = fiyat / KDVOR
                    Else
                        fiyat = fiyat
                    End If

                    ' KDvD is the net amount of the single unit, while a_brmfiy and a_sbrmfiy
                    ' store FiyatDoviz, the price before any VAT division.
                    KDvD = 1 * fiyat
                    KDvD = kurus(KDvD, 2)
                    Kdv = KDvD / 100 * Val(ST_KART.SKART.S08_sakdvor)
                    Kdv = kurus(Kdv, 2)
                    SSQL = ""
                    SSQL = "INSERT INTO " & KUL.tper & "stkcdet"
                    SSQL = SSQL & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, "
                    SSQL = SSQL & " a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_oivy, "
                    SSQL = SSQL & " a_oivt, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) "
                    SSQL = SSQL & " Select "
                    SSQL = SSQL & " " & Val(FTUR.Tag) & " as a_tur,"
                    SSQL = SSQL & " " & Val(K_ID.Text) & " as a_id,"
                    SSQL = SSQL & " " & LastSira & " as a_sira,"
                    SSQL = SSQL & " " & LastSira & " as a_sirano,"
                    SSQL = SSQL & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    SSQL = SSQL & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    SSQL = SSQL & " " & NULN(DGV, J, "a_id") & " as a_stok_id,"
                    SSQL = SSQL & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    SSQL = SSQL & " " & 1 & " as a_mik,"
                    SSQL = SSQL & " " & FiyatDoviz & " as a_brmfiy,"
                    SSQL = SSQL & " " & Val(ST_KART.SKART.S08_sakdvor) & " as a_kdv,"
                    SSQL = SSQL & " " & Kdv & " as a_kdvtut,"
                    ' If the price lookup gave no first discount, the card's S10_sisk is used
                    ' instead.
                    If FBIL.RET_Isk1 = 0 Then FBIL.RET_Isk1 = Val(ST_KART.SKART.S10_sisk)
                    SSQL = SSQL & " " & FBIL.RET_Isk1 & " as a_isk,"
                    SSQL = SSQL & " " & FBIL.RET_Isk2 & " as a_isk1,"
                    SSQL = SSQL & " " & FBIL.RET_Isk3 & " as a_isk2,"
                    SSQL = SSQL & " " & FBIL.RET_Isk4 & " as a_isk3,"
                    SSQL = SSQL & " " & FBIL.RET_Isk5 & " as a_isk4,"
                    SSQL = SSQL & " " & FBIL.RET_Isk6 & " as a_isk5,"
                    SSQL = SSQL & " " & 0 & " as a_isktut,"
                    SSQL = SSQL & " " & KDvD & " as a_tutar,"
                    ' Single quotes in the stock name and unit are doubled so that they stay
                    ' inside the N'...' literals.
                    SSQL = SSQL & " N'" & Replace(ST_KART.SKART.S02_adi, "'", "''") & "' as a_ack,"
                    SSQL = SSQL & " " & 0 & " as a_otv,"
                    SSQL = SSQL & " " & 0 & " as a_otvtut,"
                    SSQL = SSQL & " " & 0 & " as a_oivy,"
                    SSQL = SSQL & " " & 0 & " as a_oivt,"
                    SSQL = SSQL & " 0 as a_bloke,"
                    SSQL = SSQL & " 0 as a_kesin,"
                    ' The personnel id is read from position 201 onward of ComboBox14's text. This
                    ' matches Personel_doldur, which pads each name to 200 characters with Yasla
                    ' and then appends a_id.
                    SSQL = SSQL & " " & Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))) & " as a_perid, "
                    SSQL = SSQL & " " & Val(FTUR.Tag) & " as a_fattur,"
                    SSQL = SSQL & " " & Val(K_ID.Text) & " as a_fatid,"
                    SSQL = SSQL & " N'" & Replace(ST_KART.SKART.S03_birim, "'", "''") & "' as a_sbrm,"
                    SSQL = SSQL & " " & 1 & " as a_sbrmcrp,"
                    SSQL = SSQL & " " & 1 & " as a_sbrmmik,"
                    SSQL = SSQL & " " & FiyatDoviz & " as a_sbrmfiy"

                    If SQL_KOS(SSQL) Then

                    End If
                    ' The line number advances whether or not the insert succeeded.
                    LastSira += 1
                End If
            End If

        Next
        ' Runs once after all inserts. The totals are recomputed, and then the row selected in
        ' XGrid1 before the inserts is selected again with focus on skod.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
        belge_toplam()
        XGrid1.GridView1.ClearSelection()
        XGrid1.Focus()
        XGrid1.GridView1.SelectRow(SSR)
        XGrid1.X_Secili_Satir = SSR
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub
    ''' <summary>
    ''' When no types are ticked in CbMs1, the method exits before ComboBox20 is cleared, so the old
    ''' items stay. Otherwise XL_Tumu sits at index 0, followed by "a_sira a_deger" entries for the
    ''' cari in TextBox14.Tag.
    ''' </summary>
    Public Sub HOK6_Yukle()
        Dim SSQL As String
        Dim YDT As New DataTable
        Dim SAY As Integer = 0
        Dim WhereT As String = ""
        WhereT = CbMs1.X_Secilenler("ID")
        If WhereT <> "" Then
            WhereT = "(a_tur IN(" & WhereT & "))"
        Else
            Exit Sub
        End If
        ComboBox20.Items.Clear()
        ComboBox20.Items.Add(XL_Tumu)
        SSQL = ""
        SSQL = "SELECT a_tur, a_cid, a_sira, a_deger"
        SSQL = SSQL & " FROM " & KUL.tfrm & "hk_ad6"
        SSQL = SSQL & " WHERE " & WhereT & " AND (a_cid = " & Val(TextBox14.Tag) & ")"
        YDT = SQL_TABLO(SSQL, "T", False, False, False)

        For SAY = 0 To YDT.Rows.Count - 1
            ComboBox20.Items.Add(NULN(YDT, SAY, "a_sira") & " " & NULA(YDT, SAY, "a_deger"))
        Next
        ComboBox20.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shows GroupBox7 at a fixed size and position, then refreshes its points figures.
    ''' </summary>
    Public Sub GP7_AC()
        GroupBox7.Size = New System.Drawing.Size(324, 97)
        GroupBox7.Location = New System.Drawing.Point(268, 24)
        GroupBox7.Visible = True
        PuanHesaplaGoster()
    End Sub

    ''' <summary>
    ''' Only personnel whose status equals XL_Aktif are listed, after an empty first item. The
    ''' padded name plus id format is what Secilenleri_Ekle parses back.
    ''' </summary>
    Public Sub Personel_doldur()
        Dim Sorgu As String
        Dim DTP As New DataTable
        Sorgu = ""
        Sorgu = "SELECT a_id, a_adi"
        Sorgu &= " FROM " & KUL.tfrm & "personel"
        Sorgu &= " WHERE a_statu  = N'" & XL_Aktif & "'"
        Sorgu += " ORDER BY a_adi"
        DTP = SQL_TABLO(Sorgu, "T", False, False, False)

        ComboBox14.Items.Clear()
        ComboBox14.Items.Add("")
        For I As Long = 0 To DTP.Rows.Count - 1
            ComboBox14.Items.Add(Yasla(NULA(DTP, I, "a_adi"), 200, "SOL") & NULN(DTP, I, "a_id"))
        Next
        ComboBox14.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Users are read from tbl_user without a prefix, after a translated "all users" first item. No
    ''' item is selected here.
    ''' </summary>
    Public Sub user_doldur()
        Dim Sorgu As String
        Dim DT As New DataTable
        Sorgu = ""
        Sorgu = "SELECT a_id, a_adi"
        Sorgu &= " FROM tbl_user"
        Sorgu += " ORDER BY a_adi"
        DT = SQL_TABLO(Sorgu, "T", False, False, False)

        K_Combo.Items.Clear()
        K_Combo.Items.Add(Sozlukde_Bul("Tüm Kullanıcılar", L_LISAN))
        For i As Long = 0 To DT.Rows.Count - 1
            K_Combo.Items.Add(Yasla(NULA(DT, i, "a_adi"), 200, "SOL") & NULN(DT, i, "a_id"))
        Next

    End Sub

    ''' <summary>
    ''' The translated "all depots" row with id 0 is appended after the sorted depots and selected
    ''' as the last item. KULLANICI_DE_YETKI replaces that selection only if it runs afterwards.
    ''' </summary>
    Public Sub depo_doldur()
        Dim Sorgu As String = "", DepoDT As New DataTable, DT As New DataTable, DEFID As Long = 0
        Sorgu = ""
        Sorgu = "SELECT a_id, a_adi"
        Sorgu += " FROM " & KUL.tfrm & "ambar"
        Sorgu += " ORDER BY a_adi"
        DepoDT = SQL_TABLO(Sorgu, "T", False, False, False)
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        DepoDT.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", L_LISAN))
        DT.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", L_LISAN))

        D_Combo.ValueMember = "a_id"
        D_Combo.DisplayMember = "a_adi"
        D_Combo.DataSource = DepoDT
        D_Combo.SelectedIndex = D_Combo.Items.Count - 1
    End Sub
    ''' <summary>
    ''' Builds a fixed table of payment types with ids 1, 2, 3, 98 and 99. LCD_doldur then fills cb
    ''' from it, using a_id as the value column and a_adi as the display column.
    ''' </summary>
    Public Sub odetur_doldur(ByRef cb As ComboBox)
        Dim SSQL As String = ""
        Dim Degerler As New DataTable
        Degerler.Columns.Add("a_id", GetType(Integer))
        Degerler.Columns.Add("a_adi", GetType(String))
        Dim NewRow As DataRow
        NewRow = Degerler.NewRow()

        NewRow("a_id") = 1
        NewRow("a_adi") = "NAKİT"
        Degerler.Rows.Add(NewRow)
        NewRow = Degerler.NewRow()
        NewRow("a_id") = 2
        NewRow("a_adi") = "KREDİ KARTI TEK"
        Degerler.Rows.Add(NewRow)

        NewRow = Degerler.NewRow()
        NewRow("a_id") = 3
        NewRow("a_adi") = "KREDİ KARTI TAKSİT"
        Degerler.Rows.Add(NewRow)
        NewRow = Degerler.NewRow()
        NewRow("a_id") = 98
        NewRow("a_adi") = "DİGER BANKA KARTLARI"
        Degerler.Rows.Add(NewRow)
        NewRow = Degerler.NewRow()
        NewRow("a_id") = 99
        NewRow("a_adi") = "PUAN İLE ÖDEME"
        Degerler.Rows.Add(NewRow)
        LCD_doldur(Degerler, "a_id", "a_adi", cb)
    End Sub
End Class
