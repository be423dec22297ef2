' Recalculates the amounts of one row of XGrid1, totals all rows into the summary labels, and
' adds, deletes and looks up stkcdet rows keyed by FTUR.Tag and K_ID.Text. T_KALEM_HESAPLA reads a
' row's unit quantity, multiplier, price and percentage columns and writes back stutar, tut_isk,
' tut_kdv, otvt, tut_top and the currency columns. T_TOPLAM_HESAPLA only sums those written
' columns over rows with a nonzero sid, so a row must be recalculated before the totals are
' current. Secilenleri_Ekle inserts the selected rows of another grid after the highest existing
' a_sira and then refreshes the totals. Personel_doldur builds ComboBox14 items as a 200-character
' padded name followed by an id, and Secilenleri_Ekle reads that id back from position 201.
Imports eyaz

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KDV_DH chooses whether the unit price already contains the KDVOR percentage ("D") or not
    ''' ("H"), and CA names the column just edited, which decides whether the otvt amount or the
    ''' otvy rate is kept as given.
    ''' </summary>
    Public Sub T_KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String, ByVal CA As String)

        Dim S_MIK As Double = 0
        Dim S_FIYAT As Double = 0
        Dim KATSAY As Double = 0
        Dim KDVOR As Double = 0
        Dim KDVTUT As Double = 0
        Dim ISKOR As Double = 0
        Dim ISKTUT As Double = 0
        Dim GISKORANI As Double = 0
        Dim GISKTUT As Double = 0
        Dim OTVTUT As Double = 0
        Dim OTVORAN As Double = 0
        Dim MALTUT As Double = 0
        Dim TOPTUT As Double = 0
        Dim INDIRIM As Double = 0
        Dim araisktoptut As Double = 0
        Dim araisktut As Double = 0
        Dim ISKOR1 As Double = 0
        Dim ISKOR2 As Double = 0
        Dim ISKOR3 As Double = 0
        Dim ISKOR4 As Double = 0
        Dim ISKOR5 As Double = 0

        ' A row without a sid is treated as empty: every amount is cleared, sbrmcarp and sdovkur
        ' are set to 1, and the method returns before any arithmetic.
        If XGrid1.X_NULN(SATIR, "sid") = 0 Then
            With XGrid1.GridView1
                .SetRowCellValue(SATIR, "stutar", 0)
                .SetRowCellValue(SATIR, "tut_kdv", 0)
                .SetRowCellValue(SATIR, "tut_isk", 0)
                .SetRowCellValue(SATIR, "tut_top", 0)
                .SetRowCellValue(SATIR, "otvt", 0)
                .SetRowCellValue(SATIR, "smik", 0)
                .SetRowCellValue(SATIR, "sfiyat", 0)
                .SetRowCellValue(SATIR, "skdvo", 0)
                .SetRowCellValue(SATIR, "sisko", 0)
                .SetRowCellValue(SATIR, "otvy", 0)
                .SetRowCellValue(SATIR, "sbrmmik", 0)
                .SetRowCellValue(SATIR, "sbrmcarp", 1)
                .SetRowCellValue(SATIR, "sbrmfiy", 0)
                .SetRowCellValue(SATIR, "a_indirim", 0)
                .SetRowCellValue(SATIR, "sdovtur", 0)
                .SetRowCellValue(SATIR, "sdovtut", 0)
                .SetRowCellValue(SATIR, "sdovkur", 1)
                .SetRowCellValue(SATIR, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            End With
            Exit Sub
        Else
            ' Forcing sdovkur and sbrmcarp to 1 when they are zero lets the divisions further down
            ' by these two columns go ahead.
            If XGrid1.X_NULD(SATIR, "sdovkur") = 0 Then
                XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)
            End If
            If XGrid1.X_NULD(SATIR, "sbrmcarp") = 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)

            ' The entered unit quantity and price are turned into base units, e.g. sbrmmik 2,
            ' sbrmcarp 12 and sbrmfiy 120 give smik 24 and sfiyat 10.
            XGrid1.GridView1.SetRowCellValue(SATIR, "smik", NULD(XGrid1, SATIR, "sbrmmik") * NULD(XGrid1, SATIR, "sbrmcarp"))

            XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", NULD(XGrid1, SATIR, "sbrmfiy") / NULD(XGrid1, SATIR, "sbrmcarp"))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", kurus(NULD(XGrid1, SATIR, "sbrmfiy"), BASAMAK))

            S_MIK = XGrid1.X_NULD(SATIR, "smik")
            S_FIYAT = XGrid1.X_NULD(SATIR, "sfiyat")
            KDVOR = XGrid1.X_NULD(SATIR, "skdvo")
            ISKOR = XGrid1.X_NULD(SATIR, "sisko")
            OTVORAN = XGrid1.X_NULD(SATIR, "otvy")
            INDIRIM = XGrid1.X_NULD(SATIR, "a_indirim")
            GISKORANI = XGrid1.X_NULD(SATIR, "a_gsisko")
            ISKOR1 = XGrid1.X_NULD(SATIR, "sisko1")
            ISKOR2 = XGrid1.X_NULD(SATIR, "sisko2")
            ISKOR3 = XGrid1.X_NULD(SATIR, "sisko3")
            ISKOR4 = XGrid1.X_NULD(SATIR, "sisko4")
            ISKOR5 = XGrid1.X_NULD(SATIR, "sisko5")

            If KDV_DH = "H" Then
                S_FIYAT = S_FIYAT
            End If

            ' With "D" the price is reduced by the KDVOR percentage, e.g. 11.8 with KDVOR 18 gives
            ' KATSAY 1.18 and a net price of 10; KATSAY stays 0 for "H".
            If KDV_DH = "D" Then
                KATSAY = 1.0! + (KDVOR / 100.0!)
                S_FIYAT = S_FIYAT / KATSAY
            End If

            TOPTUT = S_MIK * S_FIYAT
            ' araisktoptut keeps the total before kurus is applied, and the tax base on the later
            ' KDV line is taken from it rather than from TOPTUT.
            araisktoptut = TOPTUT
            TOPTUT = kurus(TOPTUT, 2)

            ' With no a_indirim amount the percentage in sisko is applied directly, e.g. TOPTUT
            ' 240 with ISKOR 10 gives ISKTUT 24 and araisktut 216.
            If INDIRIM = 0 OrElse TOPTUT = 0 Then
                ISKTUT = TOPTUT / 100.0! * ISKOR
                ISKTUT = kurus(ISKTUT, 2)
                araisktut = TOPTUT - ISKTUT
            Else
                ' An a_indirim amount is converted into an ISKOR percentage; with "H", 30 on
                ' TOPTUT 240 gives 12.5, while with "D" the base is TOPTUT times KATSAY, so the
                ' amount is measured against the price including the percentage.
                If KDV_DH = "D" Then
                    ISKOR = INDIRIM / (TOPTUT * KATSAY / 100.0!)
                End If

                If KDV_DH = "H" Then
                    ISKOR = INDIRIM / (TOPTUT / 100.0!)
                End If

                ISKTUT = TOPTUT / 100.0! * ISKOR
                ISKTUT = kurus(ISKTUT, 2)
                araisktut = TOPTUT - ISKTUT
                ' Clearing a_indirim and saving the derived rate in sisko means the next
                ' recalculation of this row takes the percentage branch.
                XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
                XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", ISKOR)


            End If
            ' The five extra discounts cascade, each applied to what remains after the previous
            ' ones, e.g. 240 with ISKTUT 24 and sisko1 5 adds 5 percent of 216, giving 34.8 and a
            ' remainder of 205.2.
            ISKTUT = ISKTUT + (araisktut / 100.0! * ISKOR1)
            ISKTUT = kurus(ISKTUT, 2)
            araisktut = TOPTUT - ISKTUT
            ISKTUT = ISKTUT + (araisktut / 100.0! * ISKOR2)
            ISKTUT = kurus(ISKTUT, 2)
            araisktut = TOPTUT - ISKTUT
            ISKTUT = ISKTUT + (araisktut / 100.0! * ISKOR3)
            ISKTUT = kurus(ISKTUT, 2)
            araisktut = TOPTUT - ISKTUT
            ISKTUT = ISKTUT + (araisktut / 100.0! * ISKOR4)
            ISKTUT = kurus(ISKTUT, 2)
            araisktut = TOPTUT - ISKTUT
            ISKTUT = ISKTUT + (araisktut / 100.0! * ISKOR5)
            ISKTUT = kurus(ISKTUT, 2)
            araisktut = TOPTUT - ISKTUT

            ' The a_gsisko discount is taken on the amount left after all six line discounts, and
            ' a_gsiskt is written in both branches so a cleared rate also clears the stored
            ' amount.
            If GISKORANI Then
                GISKTUT = araisktut / 100.0! * GISKORANI
                GISKTUT = kurus(GISKTUT, 2)
                XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", GISKTUT)
            Else
                GISKTUT = 0
                XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", GISKTUT)
            End If

            araisktut = TOPTUT - (ISKTUT + GISKTUT)

            ' For the "Fiyat" type, the otvt amount comes from the stock card: quantity times
            ' S58_a_xagir times the a_mebla value looked up in the otv table by S15_otv, and otvy
            ' is back-computed as a percentage of the discounted total.
            If XGrid1.X_NULA(SATIR, "a_otvturu") = "Fiyat" Then
                ST_KART.BUL(XGrid1.X_NULN(SATIR, "sid"))
                OTVTUT = S_MIK * ST_KART.SKART.S58_a_xagir * VT_BILGI(KUL.tfrm & "otv", "a_id", "a_mebla", Val(ST_KART.SKART.S15_otv))

                OTVORAN = OTVTUT * 100.0# / (TOPTUT - (ISKTUT + GISKTUT))
                XGrid1.GridView1.SetRowCellValue(SATIR, "otvy", OTVORAN)
                XGrid1.GridView1.SetRowCellValue(SATIR, "otvt", OTVTUT)
            Else
                ' When otvt itself was edited the entered amount is kept and otvy is derived from
                ' it; otherwise the amount is computed from the otvy rate on the discounted total.
                Select Case CA
                    Case "otvt"
                        OTVTUT = XGrid1.X_NULD(SATIR, "otvt")
                        OTVORAN = OTVTUT * 100.0# / (TOPTUT - (ISKTUT + GISKTUT))
                        XGrid1.GridView1.SetRowCellValue(SATIR, "otvy", OTVORAN)
                    Case Else
                        OTVTUT = (TOPTUT - (ISKTUT + GISKTUT)) / 100.0! * OTVORAN
                        OTVTUT = kurus(OTVTUT, 2)
                End Select
            End If


            ' The otvt amount is added to both totals, so it belongs to the base on which KDVOR is
            ' charged on the next lines.
            TOPTUT = TOPTUT + OTVTUT
            araisktoptut = araisktoptut + OTVTUT

            KDVTUT = (araisktoptut - (ISKTUT + GISKTUT)) / 100.0! * KDVOR
            KDVTUT = kurus(KDVTUT, 2)

            ' tut_top is the gross amount plus otvt plus the KDVOR amount minus all line and
            ' a_gsisko discounts, and sdovtut is that figure divided by sdovkur.
            MALTUT = TOPTUT + KDVTUT - (ISKTUT + GISKTUT)


            XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", TOPTUT)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", KDVTUT)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", ISKTUT + GISKTUT)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", MALTUT)
            XGrid1.GridView1.SetRowCellValue(SATIR, "otvt", OTVTUT)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", MALTUT / NULD(XGrid1, SATIR, "sdovkur"))

            ' sdovtutharic is the unit price sbrmfiy divided by sdovkur, written only for a
            ' positive quantity and rate; it falls back to 0 otherwise or when the calculation
            ' throws.
            If NULD(XGrid1, SATIR, "smik") > 0 And NULD(XGrid1, SATIR, "sdovkur") > 0 Then
                Try
                    XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", NULD(XGrid1, SATIR, "sbrmfiy") / NULD(XGrid1, SATIR, "sdovkur"))
                    XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", kurus(NULD(XGrid1, SATIR, "sdovtutharic"), 2))
                Catch ex As Exception
                    XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", 0.0#)

                End Try
            Else
                XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", 0.0#)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds up the per-row amounts written by T_KALEM_HESAPLA, applies the KDVT_OR share and the
    ''' KDVT_YUV difference, and shows the results in the labels.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim KDVT As Double
        Dim ISKT As Double
        Dim MALT As Double
        Dim OTVT As Double
        Dim ISKGT As Double
        Dim SENAR As Integer

        Dim NetT As Double
        Dim KDVT_O As Double

        SENAR = 0
        For SENAR = 0 To XGrid1.Rows.Count - 1
            ' Only rows with a nonzero sid are counted, matching the rows that T_KALEM_HESAPLA
            ' fills with amounts.
            If XGrid1.X_NULN(SENAR, "sid") <> 0 Then
                KDVT = KDVT + XGrid1.X_NULD(SENAR, "tut_kdv")
                ISKT = ISKT + XGrid1.X_NULD(SENAR, "tut_isk")
                MALT = MALT + XGrid1.X_NULD(SENAR, "tut_top")
                OTVT = OTVT + XGrid1.X_NULD(SENAR, "otvt")
                ISKGT = ISKGT + XGrid1.X_NULD(SENAR, "a_gsiskt")
            End If
        Next SENAR

        NetT = MALT - KDVT - OTVT
        ' KDVT_O is the KDVT_OR.Text percentage of the summed tax and is removed from both the tax
        ' and the grand total, e.g. a KDVT of 180 with "50" takes 90 off each.
        KDVT_O = KDVT / 100.0! * Val(KDVT_OR.Text)

        KDVT = KDVT - KDVT_O
        MALT = MALT - KDVT_O

        ' For FTUR.Tag values other than 40 and 94, and only when parameter "027" is 0,
        ' KDVT_YUV.Text is refilled from KDV_Yuvarlama_Farki over the grid's DataTable; otherwise
        ' its current text is used as it stands.
        If Val(FTUR.Tag) <> 40 AndAlso Val(FTUR.Tag) <> 94 Then
            'Eğer Fatura türü 40 veya 94 değilse
            If Val(Parametre(-1, "027")) = 0 Then
                'Eğer KDV Yuvarlama İşaretli değilse
                KDVT_YUV.Text = KDV_Yuvarlama_Farki(CType(XGrid1.DataSource, DataTable))
            End If
        End If

        KDVT = KDVT + Val(KDVT_YUV.Text)
        MALT = MALT + Val(KDVT_YUV.Text)


        ' NetT is computed again here so that it includes both the KDVT_O and the KDVT_YUV
        ' adjustments.
        NetT = MALT - KDVT

        ' Label13 turns red whenever either adjustment changed the tax figure.
        If KDVT_O <> 0 Or Val(KDVT_YUV.Text) <> 0 Then
            Label13.BackColor = Color.Red
        Else
            Label13.BackColor = Color.DimGray
        End If


        KDVT_O = kurus(KDVT_O, 2)
        ISKT = kurus(ISKT, 2)
        KDVT = kurus(KDVT, 2)
        MALT = kurus(MALT, 2)
        NetT = kurus(NetT, 2)
        OTVT = kurus(OTVT, 2)


        ' The "##,##0.#0######" format shows at least two and at most eight decimals with
        ' thousands separators.
        KDVT_TUT.Text = Format(KDVT_O, "##,##0.#0######")
        Label12.Text = Format(KDVT, "##,##0.#0######")
        Label5.Text = Format(MALT, "##,##0.#0######")
        Label51.Text = Format(OTVT, "##,##0.#0######")
        Label24.Text = Format(NetT, "##,##0.#0######")
        ' tut_isk includes the a_gsiskt amount, so Label17 shows only the line discounts and
        ' Label41 shows the a_gsiskt part on its own.
        Label17.Text = Format(ISKT - ISKGT, "##,##0.#0######")
        Label41.Text = Format(ISKGT, "##,##0.#0######")

        Label46.Text = Format(ISKT + NetT, "##,##0.#0######")

        ' Label43 is computed from the text already written to Label5, passed through V_SIL,
        ' divided by Tsayi1.D_Deger().
        Label43.Text = Format(Val(V_SIL(Label5.Text)) / Tsayi1.D_Deger(), "##,##0.#0")

        Try
            L_SATSAY.Text = XGrid1.Rows.Count
        Catch ex As Exception
            L_SATSAY.Text = "0"
        End Try

    End Sub

    ''' <summary>
    ''' Sira is the stored a_sira of the row to delete and Satir is its grid row index, which is
    ''' used only to read a_reftip.
    ''' </summary>
    Public Sub T_kalem_sil(ByVal Sira As Integer, ByVal Satir As Integer)

        Dim S_IMLE As String = ""
        S_IMLE = ""
        S_IMLE = "DELETE FROM " & KUL.tper & "stkcdet"
        S_IMLE = S_IMLE & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Sira & ""
        If SQL_KOS(S_IMLE) Then

        End If

        ' When the row's a_reftip is "A", the rows whose a_refsira points at the deleted a_sira
        ' are deleted as well.
        If XGrid1.X_NULA(Satir, "a_reftip") = "A" Then
            S_IMLE = "DELETE FROM " & KUL.tper & "stkcdet"
            S_IMLE = S_IMLE & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_refsira = " & Sira & ")"
            SQL_KOS(S_IMLE, False)
        End If
    End Sub

    ''' <summary>
    ''' Binds ADRES_SEVK to the addresses of Cari_Id sorted by a_adi, with an extra row of a_sira 0
    ''' added last after the sorted rows.
    ''' </summary>
    Public Sub Cari_Adres(ByVal Cari_Id As Long)

        Dim sql As String = ""
        Dim dt As New DataTable()

        sql = ""
        sql = "SELECT a_sira, a_adi"
        sql = sql & " FROM " & KUL.tfrm & "cari_adres"
        sql = sql & " WHERE(a_id = " & Cari_Id & ")"
        sql = sql & " ORDER BY a_adi"

        dt = SQL_TABLO(sql, "T", True, True, True)

        dt.Rows.Add(0, "Geçerli Adres")

        Try
            ' DisplayMember and ValueMember are set before DataSource so that the binding uses
            ' these columns.
            ADRES_SEVK.DisplayMember = "a_adi"
            ADRES_SEVK.ValueMember = "a_sira"
        Catch ex As Exception

        End Try

        ADRES_SEVK.DataSource = dt

    End Sub

    ''' <summary>
    ''' Inserts one stkcdet row with quantity 1 for each selected row of DGV whose a_kod is found by
    ''' STB.BUL, priced through X_Fiyat_Bilgi.
    ''' </summary>
    Public Sub Secilenleri_Ekle(ByRef DGV As eyaz.XGrid)
        Dim S_IMLE As String = ""
        Dim I As Integer = 0
        Dim SIRA As Integer = 0
        Dim DT As New DataTable
        Dim DT_B As New DataTable

        Dim STB As STOK_BILGI


        Dim T_F As Double = 0
        Dim MLY As Double = 0
        Dim KDVT As Double = 0
        Dim S_F As Double = 0
        Dim K_DOVKUR As Double = 0

        Dim XX As Integer = 0

        Dim iskontolar As X_Fiyat_Bilgi = New X_Fiyat_Bilgi

        S_IMLE = ""
        ' New rows continue after the highest a_sira stored for this FTUR.Tag and K_ID.Text, and
        ' SIRA only advances for rows that were actually inserted.
        S_IMLE = "SELECT MAX(a_sira) AS EB_ID"
        S_IMLE += " FROM " & KUL.tper & "stkcdet"
        S_IMLE += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"

        DT = SQL_TABLO(S_IMLE, "T", False, False, False)
        SIRA = NULN(DT, 0, "EB_ID") + 1

        ' The currently selected row of XGrid1 is saved so it can be selected again after the
        ' refresh at the end.
        XX = XGrid1.X_Secili_Satir

        For I = 0 To DGV.Rows.Count - 1
            If DGV.Rows(I).Selected = True Then
                MLY = 0
                STB = ST_KART
                If STB.BUL(NULA(DGV, I, "a_kod")) Then
                    With iskontolar
                        ' The filters describe the document (type, price list, account in
                        ' TextBox19, branch, date in TextBox5) and the stock card, and
                        ' X_Fiyat_Getir returns the price in RET_Fiyat along with the RET_Isk
                        ' values.
                        .Fil_AL_SAT = "SAT"

                        .Fil_Tur = Val(FTUR.Tag)

                        .Fil_F_List_Id = Val(L_FLISTE.Tag)
                        .Fil_Cari_Id = Val(TextBox19.Tag)
                        .Fil_Cari_Kod = TextBox19.Text
                        .Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                        .Fil_Isl_Tarih = TextBox5.Text
                        .Fil_STB = ST_KART


                        .X_Fiyat_Getir()
                        MLY = .RET_Fiyat

                    End With

                    S_F = MLY

                    ' For FTUR.Tag 40 or 94 the price is reduced by the S08_sakdvor percentage,
                    ' e.g. 118 with 18 gives 100 and a KDVT of 18; a_brmfiy and a_sbrmfiy still
                    ' store the undivided MLY.
                    If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
                        K_DOVKUR = 1 + (Val(ST_KART.SKART.S08_sakdvor) / 100)
                        S_F = S_F / K_DOVKUR
                    Else
                        S_F = S_F
                    End If

                    T_F = 1 * S_F
                    T_F = kurus(T_F, 2)

                    KDVT = T_F / 100 * Val(ST_KART.SKART.S08_sakdvor)
                    KDVT = kurus(KDVT, 2)
                    S_IMLE = ""
                    S_IMLE = "INSERT INTO " & KUL.tper & "stkcdet"
                    S_IMLE = S_IMLE & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, "
                    S_IMLE = S_IMLE & " a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, "
                    S_IMLE = S_IMLE & " a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, "
                    S_IMLE = S_IMLE & " a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) "
                    S_IMLE = S_IMLE & " Select "
                    S_IMLE = S_IMLE & " " & Val(FTUR.Tag) & " as a_tur,"
                    S_IMLE = S_IMLE & " " & Val(K_ID.Text) & " as a_id,"
                    S_IMLE = S_IMLE & " " & SIRA & " as a_sira,"
                    S_IMLE = S_IMLE & " " & SIRA & " as a_sirano,"
                    S_IMLE = S_IMLE & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                    S_IMLE = S_IMLE & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    S_IMLE = S_IMLE & " " & NULN(DGV, I, "a_id") & " as a_stok_id,"
                    S_IMLE = S_IMLE & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    S_IMLE = S_IMLE & " " & 1 & " as a_mik,"
                    S_IMLE = S_IMLE & " " & MLY & " as a_brmfiy,"
                    S_IMLE = S_IMLE & " " & Val(ST_KART.SKART.S08_sakdvor) & " as a_kdv,"
                    S_IMLE = S_IMLE & " " & KDVT & " as a_kdvtut,"
                    ' RET_Isk1 to RET_Isk6 are shifted by one, filling a_isk and a_isk1 to a_isk5
                    ' in that order.
                    S_IMLE = S_IMLE & " " & iskontolar.RET_Isk1 & " as a_isk,"
                    S_IMLE = S_IMLE & " " & iskontolar.RET_Isk2 & " as a_isk1,"
                    S_IMLE = S_IMLE & " " & iskontolar.RET_Isk3 & " as a_isk2,"
                    S_IMLE = S_IMLE & " " & iskontolar.RET_Isk4 & " as a_isk3,"
                    S_IMLE = S_IMLE & " " & iskontolar.RET_Isk5 & " as a_isk4,"
                    S_IMLE = S_IMLE & " " & iskontolar.RET_Isk6 & " as a_isk5,"

                    S_IMLE = S_IMLE & " " & 0 & " as a_isktut,"
                    S_IMLE = S_IMLE & " " & T_F & " as a_tutar,"
                    S_IMLE = S_IMLE & " N'" & Replace(ST_KART.SKART.S02_adi, "'", "''") & "' as a_ack,"
                    S_IMLE = S_IMLE & " " & 0 & " as a_otv,"
                    S_IMLE = S_IMLE & " " & 0 & " as a_otvtut,"
                    S_IMLE = S_IMLE & " 0 as a_bloke,"
                    S_IMLE = S_IMLE & " 0 as a_kesin,"
                    ' The id is read from position 201 onward of ComboBox14.Text because
                    ' Personel_doldur pads each name to 200 characters before appending the id.
                    S_IMLE = S_IMLE & " " & Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))) & " as a_perid, "
                    S_IMLE = S_IMLE & " " & Val(FTUR.Tag) & " as a_fattur,"
                    S_IMLE = S_IMLE & " " & Val(K_ID.Text) & " as a_fatid,"
                    S_IMLE = S_IMLE & " N'" & Replace(ST_KART.SKART.S03_birim, "'", "''") & "' as a_sbrm,"
                    S_IMLE = S_IMLE & " " & 1 & " as a_sbrmcrp,"
                    S_IMLE = S_IMLE & " " & 1 & " as a_sbrmmik,"
                    S_IMLE = S_IMLE & " " & MLY & " as a_sbrmfiy"
                    If SQL_KOS(S_IMLE) Then

                    End If
                    SIRA += 1
                End If
            End If
        Next

        ' After all inserts, stok_fisi, T_TOPLAM_HESAPLA and belge_toplam are called in that
        ' order, then the saved row is reselected and the skod column is focused.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
        belge_toplam()

        XGrid1.GridView1.ClearSelection()
        XGrid1.Focus()
        XGrid1.GridView1.SelectRow(XX)
        XGrid1.X_Secili_Satir = XX
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")

    End Sub

    ''' <summary>
    ''' Fills ComboBox14 with a blank first item followed by one item per row whose a_statu equals
    ''' XL_Aktif, sorted by a_adi, and leaves the blank item selected.
    ''' </summary>
    Public Sub Personel_doldur()
        Dim sql As String = ""
        Dim dt As New DataTable()


        Dim i As Long = 0

        sql = ""
        sql = "SELECT a_id, a_adi"
        sql = sql & " FROM " & KUL.tfrm & "personel"
        sql = sql & " WHERE a_statu = N'" & XL_Aktif & "'"
        sql = sql & " ORDER BY a_adi"

        dt = SQL_TABLO(sql, "T", False, False, False)
        ComboBox14.Items.Clear()
        ComboBox14.Items.Add("")
        For i = 0 To dt.Rows.Count - 1

            ' Each item is the name padded by Yasla to 200 characters followed by the a_id, the
            ' layout Secilenleri_Ekle depends on when it reads the id back.
            ComboBox14.Items.Add(Yasla(NULA(dt, i, "a_adi"), 200, "SOL") & NULN(dt, i, "a_id"))

        Next i


        ComboBox14.SelectedIndex = 0

    End Sub
End Class
