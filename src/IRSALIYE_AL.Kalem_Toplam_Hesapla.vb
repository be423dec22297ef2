' Computes amounts for the rows of XGrid1, sums them into the form's total labels, and adds or
' deletes stkgdet rows for the document keyed by FTUR.Tag and K_ID.Text. T_KALEM_HESAPLA writes
' one row's stutar, tut_kdv, tut_isk, tut_top, otvt, a_gsiskt and currency fields.
' T_TOPLAM_HESAPLA only reads those stored fields, so a row must be recalculated before totals are
' refreshed. Secilenleri_Ekle inserts new lines numbered after the current maximum a_sira, then
' calls stok_fisi, T_TOPLAM_HESAPLA and belge_toplam. KULLANICI_DE_YETKI and depo_doldur both set
' up D_Combo, which is filled from the ambar table.
Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recalculates one grid row in place. KDV_DH "D" means sfiyat includes the skdvo rate, and "H"
    ''' means it does not. CA "otvt" means the otvt amount is given and otvy is derived from it; any
    ''' other value derives the amount from otvy. Example with "H": sbrmmik 2, sbrmcarp 1, sbrmfiy
    ''' 60, sisko 10 and skdvo 20 give stutar 120, tut_isk 12, tut_kdv 21.6 and tut_top 129.6.
    ''' </summary>
    Public Sub T_KALEM_HESAPLA(SATIR As Integer, KDV_DH As String, CA As String)
        Dim kdvsi As Double
        Dim KDVMATRAH As Double
        Dim kdvSIFIR As Double = 0
        Dim kdvmatr As Double
        Dim MIK As Double
        Dim fiy As Double
        Dim TUT1 As Double
        Dim ISK As Double
        Dim ISKTUT As Double
        Dim KUS As Double
        Dim OTVTUT, otv As Double
        Dim GENTOP As Double
        Dim i1 As Double = 0
        Dim i2 As Double = 0
        Dim i3 As Double = 0
        Dim i4 As Double = 0
        Dim i5 As Double = 0

        ' A row with no sid is blanked. Amounts, rates and quantities go to 0, and the divisors
        ' sbrmcarp and sdovkur go to 1. sdovadi gets the value looked up from tbl_doviz for id 0.
        If XGrid1.X_NULN(SATIR, "sid") = 0 Then

            XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "otvt", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "smik", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "skdvo", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "otvy", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmmik", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovadi", eyaz.eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            Exit Sub
        End If
        ' sdovkur divides tut_top into sdovtut at the end of this method, so a zero rate is
        ' replaced by 1 first.
        If XGrid1.X_NULD(SATIR, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)
        ' A zero unit multiplier becomes 1 before sbrmfiy is divided by it.
        If XGrid1.X_NULD(SATIR, "sbrmcarp") = 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)

        ' smik and sfiyat come from the unit fields: sbrmmik 3, sbrmcarp 12 and sbrmfiy 24 give
        ' smik 36 and sfiyat 2.
        XGrid1.GridView1.SetRowCellValue(SATIR, "smik", eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmmik") * eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmcarp"))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmfiy") / eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmcarp"))
        ' sbrmfiy is rounded to BASAMAK places only after sfiyat was computed, so sfiyat still
        ' uses the unrounded value.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmfiy"), BASAMAK))

        MIK = XGrid1.X_NULD(SATIR, "smik")
        fiy = XGrid1.X_NULD(SATIR, "sfiyat")
        kdvsi = XGrid1.X_NULD(SATIR, "skdvo")
        ISK = XGrid1.X_NULD(SATIR, "sisko")
        otv = XGrid1.X_NULD(SATIR, "otvy")
        ' a_indirim is used as a discount amount, a_gsisko as a general discount rate, and sisko1
        ' to sisko5 as further rates applied one after another.
        Dim aisk As Double = XGrid1.X_NULD(SATIR, "a_indirim")
        Dim gis As Double = XGrid1.X_NULD(SATIR, "a_gsisko")
        i1 = XGrid1.X_NULD(SATIR, "sisko1")
        i2 = XGrid1.X_NULD(SATIR, "sisko2")
        i3 = XGrid1.X_NULD(SATIR, "sisko3")
        i4 = XGrid1.X_NULD(SATIR, "sisko4")
        i5 = XGrid1.X_NULD(SATIR, "sisko5")
        If KDV_DH = "H" Then ' FIYATLAR KDV HARIC
            fiy = fiy
        End If
        ' With "D" the rate is stripped as fiy / (1 + skdvo/100), so 120 with skdvo 20 gives 100.
        ' kdvSIFIR keeps that factor for the a_indirim conversion below; for any other KDV_DH it
        ' stays 0.
        If KDV_DH = "D" Then
            kdvSIFIR = (1 + kdvsi / 100)
            fiy = fiy / kdvSIFIR
        End If
        TUT1 = MIK * fiy
        ' fark keeps the unrounded gross, and the skdvo amount is later taken from it. TUT1 and
        ' the stored amounts use the value rounded to 2 places.
        Dim fark As Double = TUT1
        TUT1 = eyaz.eyazdll4.kurus(TUT1, 2)
        ' KDVMATRAH accumulates the discount amount from here on, and ISKTUT is what remains of
        ' TUT1 after it.
        If aisk = 0 Then
            KDVMATRAH = (TUT1 / 100) * ISK
            KDVMATRAH = eyaz.eyazdll4.kurus(KDVMATRAH, 2)
            ISKTUT = TUT1 - KDVMATRAH
        Else
            ' A nonzero a_indirim amount becomes a percentage of TUT1. With "D" the base is TUT1
            ' grossed up by the rate: a_indirim 20 on TUT1 200 with skdvo 20 gives 20 / 2.4 ≈
            ' 8.33% and a discount of 16.67. With "H" the same values give 10% and 20. For any
            ' other KDV_DH the stored sisko is used unchanged.
            If KDV_DH = "D" Then
                ISK = aisk / (TUT1 * kdvSIFIR / 100)
            End If
            If KDV_DH = "H" Then
                ISK = aisk / (TUT1 / 100)
            End If
            KDVMATRAH = (TUT1 / 100) * ISK
            KDVMATRAH = eyaz.eyazdll4.kurus(KDVMATRAH, 2)
            ISKTUT = TUT1 - KDVMATRAH
            ' a_indirim is cleared and the derived rate goes into sisko, so the next recalculation
            ' of this row takes the aisk = 0 path with the same percentage.
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", ISK)
        End If
        ' The sisko1 to sisko5 rates cascade: each applies to what remains after all earlier
        ' discounts, and the running total is rounded at each step. TUT1 100 with sisko 10 and
        ' sisko1 10 gives discounts of 10 and then 9, a total of 19 and a remainder of 81.
        KDVMATRAH = KDVMATRAH + (ISKTUT / 100 * i1)
        KDVMATRAH = eyaz.eyazdll4.kurus(KDVMATRAH, 2)
        ISKTUT = TUT1 - KDVMATRAH
        KDVMATRAH = KDVMATRAH + (ISKTUT / 100 * i2)
        KDVMATRAH = eyaz.eyazdll4.kurus(KDVMATRAH, 2)
        ISKTUT = TUT1 - KDVMATRAH
        KDVMATRAH = KDVMATRAH + (ISKTUT / 100 * i3)
        KDVMATRAH = eyaz.eyazdll4.kurus(KDVMATRAH, 2)
        ISKTUT = TUT1 - KDVMATRAH
        KDVMATRAH = KDVMATRAH + (ISKTUT / 100 * i4)
        KDVMATRAH = eyaz.eyazdll4.kurus(KDVMATRAH, 2)
        ISKTUT = TUT1 - KDVMATRAH
        KDVMATRAH = KDVMATRAH + (ISKTUT / 100 * i5)
        KDVMATRAH = eyaz.eyazdll4.kurus(KDVMATRAH, 2)
        ISKTUT = TUT1 - KDVMATRAH

        ' The a_gsisko rate applies to the remainder after all line discounts. Its amount is
        ' stored in a_gsiskt, as 0 when there is no rate, so T_TOPLAM_HESAPLA can sum it.
        If gis <> 0 Then
            KUS = (ISKTUT / 100 * gis)
            KUS = eyaz.eyazdll4.kurus(KUS, 2)
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", KUS)
        Else
            KUS = 0
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", KUS)
        End If
        ISKTUT = TUT1 - (KDVMATRAH + KUS)

        ' With CA "otvt" the entered amount is kept and otvy is back-computed as a percentage of
        ' the discounted amount, so 5 on 100 gives 5. Otherwise otvt is the discounted amount
        ' times otvy/100, rounded.
        Select Case CA
            Case "otvt"
                OTVTUT = XGrid1.X_NULD(SATIR, "otvt")
                otv = (OTVTUT * 100) / (TUT1 - (KDVMATRAH + KUS))
                XGrid1.GridView1.SetRowCellValue(SATIR, "otvy", otv)
            Case Else
                OTVTUT = (TUT1 - (KDVMATRAH + KUS)) / 100 * otv
                OTVTUT = eyaz.eyazdll4.kurus(OTVTUT, 2)
        End Select

        ' otvt is added to both the gross and fark, so the skdvo amount is charged on the
        ' discounted amount plus otvt.
        TUT1 = TUT1 + OTVTUT
        fark = fark + OTVTUT

        ' tut_top is gross plus otvt plus the skdvo amount, minus all discounts. stutar keeps the
        ' gross before discounts, and tut_isk includes the general discount.
        kdvmatr = (fark - (KDVMATRAH + KUS)) / 100 * kdvsi
        kdvmatr = eyaz.eyazdll4.kurus(kdvmatr, 2)
        GENTOP = TUT1 + kdvmatr - (KDVMATRAH + KUS)
        XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", TUT1)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", kdvmatr)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", KDVMATRAH + KUS)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", GENTOP)
        XGrid1.GridView1.SetRowCellValue(SATIR, "otvt", OTVTUT)
        ' sdovtut is tut_top divided by sdovkur. sdovtutharic is that amount per unit of smik,
        ' rounded to 2 places. It is 0 when smik is not positive or the division throws.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", GENTOP / eyaz.eyazdll4.NULD(XGrid1, SATIR, "sdovkur"))
        If eyaz.eyazdll4.NULD(XGrid1, SATIR, "smik") > 0 Then
            Try
                XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", eyaz.eyazdll4.NULD(XGrid1, SATIR, "sdovtut") / eyaz.eyazdll4.NULD(XGrid1, SATIR, "smik"))
                XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(XGrid1, SATIR, "sdovtutharic"), 2))
            Catch ex As Exception
                XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", 0.0)
            End Try
        Else
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", 0.0)
        End If
    End Sub

    ''' <summary>
    ''' Sums what T_KALEM_HESAPLA stored for rows with a nonzero sid, then adjusts the tut_kdv total
    ''' twice before writing labels. First, KDVT_OR percent of it is removed from both that total
    ''' and the grand total. Then the KDVT_YUV value is added to both. For example, a tut_kdv sum of
    ''' 100 with KDVT_OR 50 removes 50.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim toplamkdv As Double
        Dim toplamko As Double
        Dim toplamis As Double
        Dim toplamot As Double
        Dim toplamgis As Double
        Dim KDVISK As Double
        Dim fark As Double
        Dim isk As Integer = 0
        Dim sid As Double
        isk = 0
        For isk = 0 To XGrid1.Rows.Count() - 1
            sid = XGrid1.X_NULN(isk, "sid")
            If sid <> 0 Then
                toplamkdv = toplamkdv + XGrid1.X_NULD(isk, "tut_kdv")
                toplamko = toplamko + XGrid1.X_NULD(isk, "tut_isk")
                toplamot = toplamot + XGrid1.X_NULD(isk, "tut_top")
                toplamis = toplamis + XGrid1.X_NULD(isk, "otvt")
                toplamgis = toplamgis + XGrid1.X_NULD(isk, "a_gsiskt")
            End If
        Next
        fark = toplamot - toplamkdv - toplamis
        KDVISK = ((toplamkdv / 100) * Val(KDVT_OR.Text))
        toplamkdv = toplamkdv - KDVISK
        toplamot = toplamot - KDVISK

        ' When parameter 027 evaluates to 0, KDVT_YUV is filled from genel.KDV_Yuvarlama_Farki
        ' over the grid's DataTable. Otherwise whatever KDVT_YUV already holds is used.
        If Val(eyaz.eyazdll4.Parametre(-1, "027")) = 0 Then
            Dim DT_KAYNAK As DataTable = CType(XGrid1.DataSource, DataTable)
            KDVT_YUV.Text = genel.KDV_Yuvarlama_Farki(DT_KAYNAK)
        End If
        toplamkdv = toplamkdv + Val(KDVT_YUV.Text)
        toplamot = toplamot + Val(KDVT_YUV.Text)

        ' fark is the adjusted grand total less the adjusted tut_kdv total, so the otvt amounts
        ' stay in it.
        fark = toplamot - toplamkdv

        ' Label13 turns red whenever either adjustment is in effect.
        If KDVISK <> 0 Or Val(KDVT_YUV.Text) <> 0 Then
            Label13.BackColor = System.Drawing.Color.Red
        Else
            Label13.BackColor = System.Drawing.Color.DimGray
        End If

        ' Totals are rounded to 2 places only after both adjustments have been applied.
        KDVISK = eyaz.eyazdll4.kurus(KDVISK, 2)
        toplamko = eyaz.eyazdll4.kurus(toplamko, 2)
        toplamkdv = eyaz.eyazdll4.kurus(toplamkdv, 2)
        toplamot = eyaz.eyazdll4.kurus(toplamot, 2)
        fark = eyaz.eyazdll4.kurus(fark, 2)
        toplamis = eyaz.eyazdll4.kurus(toplamis, 2)
        KDVT_TUT.Text = Format(KDVISK, "##,##0.#0######")
        Label12.Text = Format(toplamkdv, "##,##0.#0######")
        Label5.Text = Format(toplamot, "##,##0.#0######")
        Label51.Text = Format(toplamis, "##,##0.#0######")
        Label24.Text = Format(fark, "##,##0.#0######")
        ' Label17 shows line discounts without the general discount, Label25 shows the general
        ' discount alone, and Label43 shows all discounts plus fark.
        Label17.Text = Format(toplamko - toplamgis, "##,##0.#0######")
        Label25.Text = Format(toplamgis, "##,##0.#0######")
        Label43.Text = Format(toplamko + fark, "##,##0.#0######")
        ' Label36 takes the grand total back from Label5's formatted text through V_SIL and Val,
        ' then divides it by Tsayi1.D_Deger.
        Label36.Text = Format(Val(eyaz.eyazdll4.V_SIL(Label5.Text)) / Tsayi1.D_Deger, "##,##0.#0")
        Try
            ' L_SATSAY counts every grid row, including rows with sid 0 that the sums skip.
            L_SATSAY.Text = XGrid1.Rows.Count()
        Catch ex As Exception
            L_SATSAY.Text = "0"
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the stkgdet line with a_sira equal to Sira for the current document, under the
    ''' KUL.tper table prefix. Satir is that line's grid row: when its a_reftip is "A", rows of the
    ''' same document whose a_refsira equals Sira are deleted too. The grid itself is not changed
    ''' here.
    ''' </summary>
    Public Sub T_kalem_sil(Sira As Integer, Satir As Integer)
        Dim str_sql As String = ""

        str_sql = ""
        str_sql = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "stkgdet"
        str_sql = str_sql & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Sira & ""

        If eyaz.eyazdll4.SQL_KOS(str_sql) Then
        End If

        If XGrid1.X_NULA(Satir, "a_reftip") = "A" Then

            str_sql = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "stkgdet"
            str_sql = str_sql & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_refsira = " & Sira & ")"
            eyaz.eyazdll4.SQL_KOS(str_sql, False)
        End If
    End Sub
    ''' <summary>
    ''' Adds one stkgdet line for each selected DGV row whose a_kod is found by ST_KART.BUL, and
    ''' skips the others. It then refreshes the form and restores the grid row that was selected
    ''' before.
    ''' </summary>
    Public Sub Secilenleri_Ekle(ByRef DGV As eyaz.XGrid)
        ' Seçili Stok Kartlarını Ekler.
        Dim str_sql As String = ""
        Dim sira As Integer = 0
        Dim sonsira As Integer = 0
        Dim DT_SONSIRA As DataTable = New DataTable()
        Dim FIYAT As Double = 0
        Dim DT_STOK_BILGI As DataTable = New DataTable()
        Dim TUTUZ As Double = 0
        Dim KDVTUT As Double = 0
        Dim TUTAR As Double = 0

        Dim EKLEN_SATIR As Integer = 0
        Dim SONFIYAT As Double = 0
        Dim XFiyatBilgi As eyaz.X_Fiyat_Bilgi = New eyaz.X_Fiyat_Bilgi

        EKLEN_SATIR = XGrid1.X_Secili_Satir  ' geçkin olan satırın bulunuyor

        ' Son Kalem Sırası Buluyor --------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        str_sql = ""
        ' New lines are numbered from MAX(a_sira) + 1 for this document. sonsira grows only after
        ' an insert statement is run, so skipped rows leave no gaps in the numbering.
        str_sql = "SELECT MAX(a_sira) AS EB_ID"
        str_sql = str_sql & " FROM " & eyaz.eyazdll4.KUL.tper & "stkgdet"
        str_sql = str_sql & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        DT_SONSIRA = eyaz.eyazdll4.SQL_TABLO(str_sql, "T", False, False, False)
        sonsira = eyaz.eyazdll4.NULN(DT_SONSIRA, 0, "EB_ID") + 1
        ' Son Kalem Sırası Buluyor --------------------------------------------------------------------------------------------------------------------------------------------------------------------------

        For iss1 As Integer = 0 To DGV.Rows.Count - 1
            If DGV.Rows(iss1).Selected = True Then

                FIYAT = 0
                ' Seçili Stok Kartın Kartı Bulunuyor
                DT_STOK_BILGI = eyaz.eyazdll4.Kart_Bilgisi_LST(eyaz.eyazdll4.ST_KART, eyaz.eyazdll4.NULA(DGV, iss1, "a_kod"))
                ' Seçili Stok Kartın Kartı Bulunuyor

                If eyaz.eyazdll4.ST_KART.BUL(eyaz.eyazdll4.NULA(DGV, iss1, "a_kod")) = True Then

                    ' The price lookup is for "AL" and is filtered by document type, price list
                    ' L_FLISTE, the cari in TextBox19, branch, date TextBox5 and the found stock
                    ' card. It returns the unit price and six discount rates.
                    XFiyatBilgi.Fil_AL_SAT = "AL"
                    XFiyatBilgi.Fil_Tur = Val(FTUR.Tag)
                    XFiyatBilgi.Fil_F_List_Id = Val(L_FLISTE.Tag)
                    XFiyatBilgi.Fil_Cari_Id = Val(TextBox19.Tag)
                    XFiyatBilgi.Fil_Cari_Kod = TextBox19.Text
                    XFiyatBilgi.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                    XFiyatBilgi.Fil_Isl_Tarih = TextBox5.Text
                    XFiyatBilgi.Fil_STB = eyaz.eyazdll4.ST_KART
                    XFiyatBilgi.X_Fiyat_Getir()
                    FIYAT = XFiyatBilgi.RET_Fiyat


                    TUTUZ = FIYAT
                    SONFIYAT = TUTUZ * 1
                    SONFIYAT = eyaz.eyazdll4.kurus(SONFIYAT, 2)


                    ' The line is stored with quantity 1 and unit multiplier 1. So a_tutar is the
                    ' price rounded to 2 places, and a_kdvtut is that times S07_alkdvor / 100: a
                    ' price of 50 at 18 gives 9.
                    KDVTUT = (SONFIYAT / 100) * Val(eyaz.eyazdll4.ST_KART.SKART.S07_alkdvor) ' kdv tutar
                    KDVTUT = eyaz.eyazdll4.kurus(KDVTUT, 2)
                    str_sql = ""
                    str_sql = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkgdet"
                    str_sql = str_sql & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) "
                    str_sql = str_sql & " Select "

                    str_sql = str_sql & " " & Val(FTUR.Tag) & " as a_tur,"
                    str_sql = str_sql & " " & Val(K_ID.Text) & " as a_id,"
                    str_sql = str_sql & " " & sonsira & " as a_sira,"
                    str_sql = str_sql & " " & sonsira & " as a_sirano,"
                    ' Text values are embedded as N'...' literals with their single quotes
                    ' doubled.
                    str_sql = str_sql & " N'" & Replace(eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                    str_sql = str_sql & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    str_sql = str_sql & " " & eyaz.eyazdll4.NULN(DGV, iss1, "a_id") & " as a_stok_id,"
                    str_sql = str_sql & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    str_sql = str_sql & " " & 1 & " as a_mik,"
                    str_sql = str_sql & " " & FIYAT & " as a_brmfiy,"
                    str_sql = str_sql & " " & Val(eyaz.eyazdll4.ST_KART.SKART.S07_alkdvor) & " as a_kdv,"
                    str_sql = str_sql & " " & KDVTUT & " as a_kdvtut,"
                    ' RET_Isk1 goes to a_isk, and RET_Isk2 to RET_Isk6 shift into a_isk1 to
                    ' a_isk5.
                    str_sql = str_sql & " " & XFiyatBilgi.RET_Isk1 & " as a_isk,"
                    str_sql = str_sql & " " & XFiyatBilgi.RET_Isk2 & " as a_isk1,"
                    str_sql = str_sql & " " & XFiyatBilgi.RET_Isk3 & " as a_isk2,"
                    str_sql = str_sql & " " & XFiyatBilgi.RET_Isk4 & " as a_isk3,"
                    str_sql = str_sql & " " & XFiyatBilgi.RET_Isk5 & " as a_isk4,"
                    str_sql = str_sql & " " & XFiyatBilgi.RET_Isk6 & " as a_isk5,"
                    str_sql = str_sql & " " & 0 & " as a_isktut,"
                    str_sql = str_sql & " " & SONFIYAT & " as a_tutar,"
                    str_sql = str_sql & " N'" & Replace(eyaz.eyazdll4.ST_KART.SKART.S02_adi, "'", "''") & "' as a_ack,"
                    str_sql = str_sql & " " & 0 & " as a_otv,"
                    str_sql = str_sql & " " & 0 & " as a_otvtut,"
                    str_sql = str_sql & " " & 0 & " as a_bloke,"
                    str_sql = str_sql & " " & 0 & " as a_kesin,"
                    str_sql = str_sql & " " & 0 & " as a_perid,"
                    str_sql = str_sql & " " & Val(FTUR.Tag) & " as a_fattur,"
                    str_sql = str_sql & " " & Val(K_ID.Text) & " as a_fatid,"
                    str_sql = str_sql & " N'" & Replace(eyaz.eyazdll4.ST_KART.SKART.S03_birim, "'", "''") & "' as a_sbrm,"
                    str_sql = str_sql & " " & 1 & " as a_sbrmcrp,"
                    str_sql = str_sql & " " & 1 & " as a_sbrmmik,"
                    str_sql = str_sql & " " & FIYAT & " as a_sbrmfiy;"

                    If eyaz.eyazdll4.SQL_KOS(str_sql) Then

                    End If

                    sonsira = sonsira + 1
                End If
            End If
        Next

        ' After all inserts, stok_fisi runs for this document, then totals are recomputed and
        ' belge_toplam runs. Finally, the previously selected row and the skod column get focus
        ' again.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
        belge_toplam()
        XGrid1.GridView1.ClearSelection()
        XGrid1.Focus()
        Me.XGrid1.GridView1.SelectRow(EKLEN_SATIR)
        XGrid1.X_Secili_Satir = EKLEN_SATIR

        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")


    End Sub
    ''' <summary>
    ''' When the user's PRM_EHa_degdepo is not XL_Evet, TextBox12 and Button12 are locked, and
    ''' D_Combo is fixed to KUL.ID_DEPO and disabled. TextBox12's Tag is what supplies a_ambar_id on
    ''' insert. Otherwise all of these stay editable.
    ''' </summary>
    Public Sub KULLANICI_DE_YETKI()
        If eyaz.eyazdll4.KUL.PRM_EHa_degdepo <> eyaz.eyazdll4.XL_Evet Then
            TextBox12.ReadOnly = True
            Button12.Enabled = False
        Else
            TextBox12.ReadOnly = False
            Button12.Enabled = True
        End If

        If eyaz.eyazdll4.KUL.PRM_EHa_degdepo <> eyaz.eyazdll4.XL_Evet Then
            D_Combo.SelectedValue = eyaz.eyazdll4.KUL.ID_DEPO
            D_Combo.Enabled = False
        Else
            D_Combo.Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' Fills D_Combo from the ambar table sorted by a_adi, then appends an id 0 row with the
    ''' dictionary text for "Tüm Depolarda" in the current language. That row is added last, so
    ''' selecting the final index makes it the default.
    ''' </summary>
    Public Sub depo_doldur()
        Dim str_sql As String
        Dim dt2 As DataTable = New DataTable()
        Dim dt3 As DataTable = New DataTable()
        str_sql = ""
        str_sql = "SELECT a_id, a_adi"
        str_sql = str_sql & " FROM " & eyaz.eyazdll4.KUL.tfrm & "ambar"
        str_sql = str_sql & " ORDER BY a_adi"
        dt2 = eyaz.eyazdll4.SQL_TABLO(str_sql, "T", False, False, False)
        dt3 = eyaz.eyazdll4.SQL_TABLO(str_sql, "T", False, False, False)

        dt2.Rows.Add("0", eyaz.eyazdll4.Sozlukde_Bul("Tüm Depolarda", eyaz.eyazdll4.L_LISAN))
        dt3.Rows.Add("0", eyaz.eyazdll4.Sozlukde_Bul("Tüm Depolarda", eyaz.eyazdll4.L_LISAN))

        D_Combo.ValueMember = "a_id"
        D_Combo.DisplayMember = "a_adi"

        D_Combo.DataSource = dt2
        D_Combo.SelectedIndex = D_Combo.Items.Count() - 1
    End Sub
End Class
