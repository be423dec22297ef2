' Computes the money values of the lines of an offer-type document held in XGrid1, and keeps the
' matching detail table in step when lines are added or removed. T_KALEM_HESAPLA fills one grid
' row's amount, discount, VAT, total and foreign-currency cells from its quantity, unit price and
' percentages. T_TOPLAM_HESAPLA then sums those cells over all rows into the form's total labels.
' Secilenleri_Ekle inserts chosen stock cards as new detail records, and HIZ_Secsil deletes
' selected lines. Both finish by calling T_TOPLAM_HESAPLA and belge_toplam so the totals follow
' the changed lines.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KDV_DH selects how sfiyat is read: "D" treats it as VAT-inclusive and strips the VAT before
    ''' computing, "H" takes it as net. The results are written back into the same row, so the
    ''' method must run again whenever an input cell of the row changes.
    ''' </summary>
    Public Sub T_KALEM_HESAPLA(SATIR As Integer, KDV_DH As String)
        Dim ISK1 As Double
        Dim ISK2 As Double
        Dim ISK3 As Double
        Dim ISK4 As Double
        Dim ISK5 As Double
        Dim ISK6 As Double
        Dim GSISK As Double
        Dim GSISKTU As Double = 0
        Dim GSISKY As Double
        Dim B1 As Double
        Dim B2 As Double
        Dim B3 As Double
        Dim B4 As Double
        Dim B5 As Double
        Dim B6 As Double
        Dim B7 As Double
        Dim B7KDV As Double
        Dim B9 As Double
        Dim KDV_KATSAYI As Double

        If SATIR < 0 Then Exit Sub
        ' A row with no stock id is treated as empty: its value cells are cleared, and the
        ' multiplier and rate cells are set to 1 so later divisions by them stay defined.
        If XGrid1.X_NULN(SATIR, "sid") = 0 Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "smik", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "skdvo", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmmik", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)
            Exit Sub
        End If
        ' A zero currency rate or unit multiplier is replaced by 1 before use, so the divisions
        ' below never divide by zero.
        If XGrid1.X_NULD(SATIR, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)
        If XGrid1.X_NULD(SATIR, "sbrmcarp") = 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
        ' Converts the entered unit quantity and unit price to the base unit, e.g. 2 boxes of 12
        ' at 24 per box give smik 24 and sfiyat 2.
        XGrid1.GridView1.SetRowCellValue(SATIR, "smik", NULD(XGrid1, SATIR, "sbrmmik") * NULD(XGrid1, SATIR, "sbrmcarp"))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", NULD(XGrid1, SATIR, "sbrmfiy") / NULD(XGrid1, SATIR, "sbrmcarp"))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", kurus(NULD(XGrid1, SATIR, "sbrmfiy"), BASAMAK))
        B1 = XGrid1.X_NULD(SATIR, "smik")
        B2 = XGrid1.X_NULD(SATIR, "sfiyat")
        B3 = XGrid1.X_NULD(SATIR, "skdvo")
        ISK1 = XGrid1.X_NULD(SATIR, "sisko")
        ISK2 = XGrid1.X_NULD(SATIR, "sisko1")
        ISK3 = XGrid1.X_NULD(SATIR, "sisko2")
        ISK4 = XGrid1.X_NULD(SATIR, "sisko3")
        ISK5 = XGrid1.X_NULD(SATIR, "sisko4")
        ISK6 = XGrid1.X_NULD(SATIR, "sisko5")
        GSISK = XGrid1.X_NULD(SATIR, "a_indirim")
        GSISKY = XGrid1.X_NULD(SATIR, "a_gsisko")
        If KDV_DH = "H" Then B2 = B2
        ' Example: sfiyat 120 with 20% VAT gives KDV_KATSAYI 1.2 and a net price of 100.
        If KDV_DH = "D" Then
            KDV_KATSAYI = 1 + (B3 / 100)
            B2 = B2 / KDV_KATSAYI
        End If
        B4 = B1 * B2
        B9 = B4
        B4 = kurus(B4, 2)
        If GSISK = 0 Then
            B5 = (B4 / 100) * ISK1
            B5 = kurus(B5, 2)
            B6 = B4 - B5
        Else
            ' A fixed discount amount (a_indirim) is turned into a first-step percentage. With "D"
            ' it is measured against the VAT-inclusive amount: B4 100, KDV_KATSAYI 1.2, a_indirim
            ' 12 gives ISK1 = 12 / 1.2 = 10%.
            If KDV_DH = "D" AndAlso B4 <> 0 Then ISK1 = (GSISK) / (B4 * KDV_KATSAYI / 100)
            If KDV_DH = "H" AndAlso B4 <> 0 Then ISK1 = (GSISK) / (B4 / 100)
            B5 = (B4 / 100) * ISK1
            B5 = kurus(B5, 2)
            B6 = B4 - B5
            ' The amount is cleared and the derived percentage stored in sisko, so later
            ' recalculations of the row use the percentage. The amount is not cleared when B4 is
            ' zero, since no percentage could be derived.
            If B4 <> 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", ISK1)
        End If
        ' The five further discounts cascade: each one applies to what is left after the earlier
        ' ones. Example: B4 100, sisko 10 and sisko1 10 give 10 + 9 = 19 in total, leaving 81.
        ' Rounding to two places after every step keeps the sum equal to the per-step amounts.
        B5 = B5 + ((B6 / 100) * ISK2)
        B5 = kurus(B5, 2)
        B6 = B4 - B5
        B5 = B5 + ((B6 / 100) * ISK3)
        B5 = kurus(B5, 2)
        B6 = B4 - B5
        B5 = B5 + ((B6 / 100) * ISK4)
        B5 = kurus(B5, 2)
        B6 = B4 - B5
        B5 = B5 + ((B6 / 100) * ISK5)
        B5 = kurus(B5, 2)
        B6 = B4 - B5
        B5 = B5 + ((B6 / 100) * ISK6)
        B5 = kurus(B5, 2)
        B6 = B4 - B5
        ' The general discount percentage a_gsisko applies last, to the net left after all line
        ' discounts. Its amount goes to a_gsiskt, which T_TOPLAM_HESAPLA sums separately.
        If GSISKY <> 0 Then
            GSISKTU = (B6 / 100) * GSISKY
            GSISKTU = kurus(GSISKTU, 2)
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", GSISKTU)
        Else
            GSISKTU = 0
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", GSISKTU)
        End If
        B6 = B4 - (B5 + GSISKTU)
        ' VAT is charged on the amount after every discount, including the general one.
        B7 = (((B9 - (B5 + GSISKTU)) / 100) * B3)
        B7 = kurus(B7, 2)
        B7KDV = B4 + B7 - (B5 + GSISKTU)

        XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", B4)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", B7)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", B5 + GSISKTU)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", B7KDV)
        ' a_kdvsiztut is the line total without VAT, i.e. the amount minus all discounts.
        XGrid1.GridView1.SetRowCellValue(SATIR, "a_kdvsiztut", (B7KDV - B7))

        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", NULD(XGrid1, SATIR, "sbrmfiy") / NULD(XGrid1, SATIR, "sdovkur"))
        ' The foreign-currency total is the line total divided by the row's rate, then rounded to
        ' two places.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", B7KDV / NULD(XGrid1, SATIR, "sdovkur"))

        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", kurus(NULD(XGrid1, SATIR, "sdovtut"), 2))


    End Sub

    ''' <summary>
    ''' Only rows with a stock id count. The labels show at least two and at most eight decimals
    ''' through the "##,##0.#0######" format.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()

        Dim B1 As Double
        Dim B2 As Double
        Dim B3 As Double = 0
        Dim B9 As Integer
        Dim GISK As Double
        Dim BINDIRIM As Boolean = False

        For B9 = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULN(B9, "sid") <> 0 Then

                B1 = B1 + XGrid1.X_NULD(B9, "tut_kdv")
                B2 = B2 + XGrid1.X_NULD(B9, "tut_isk")
                B3 = B3 + XGrid1.X_NULD(B9, "tut_top")
                ' SW is forced to True only while skalan (quantity minus skar) is written, and its
                ' previous value is restored afterwards.
                BINDIRIM = SW
                SW = True
                XGrid1.GridView1.SetRowCellValue(B9, "skalan", NULD(XGrid1, B9, "smik") - NULD(XGrid1, B9, "skar"))
                SW = BINDIRIM
                GISK = GISK + XGrid1.X_NULD(B9, "a_gsiskt")
            End If
        Next


        ' KDVT_OR is a percentage of the summed VAT that is taken out of both the VAT and the
        ' grand total. Example: VAT 200 at 50 gives B5 100, leaving VAT 100 and a grand total 100
        ' lower.
        Dim B5 = (B1 / 100) * Val(KDVT_OR.Text)
        B1 = B1 - B5
        B3 = B3 - B5
        Dim B6 = B3 - B1   '  KDVLI KDVSIZ FARK

        B2 = kurus(B2, 2)
        B1 = kurus(B1, 2)
        B3 = kurus(B3, 2)
        B6 = kurus(B6, 2)
        ' tut_isk already includes each row's general discount, so it is subtracted here and shown
        ' on its own in L_GISKTOP.
        L_KISKTOP.Text = Format((B2 - GISK), "##,##0.#0######")
        L_KDVTOP.Text = Format((B1), "##,##0.#0######")
        L_GNLTOP.Text = Format((B3), "##,##0.#0######")
        L_ARATOP.Text = Format((B6), "##,##0.#0######")  '  KDVLI KDVSIZ FARK
        ' A zero divisor field is reset to "1" before the grand total is divided by it.
        If Tsayi1.D_Deger = 0 Then Tsayi1.TextBox1.Text = "1"
        ' The grand total is read back from its formatted label, with V_SIL applied before Val.
        Label70.Text = Format((Val(V_SIL(L_GNLTOP.Text)) / Tsayi1.D_Deger), "##,##0.#0")
        ' Total discounts plus the net amount give the amount before any discount.
        L_TOP.Text = Format((B2 + B6), "##,##0.#0######")
        L_GISKTOP.Text = Format((GISK), "##,##0.#0######")
        Label97.Text = Format((B5), "##,##0.#0######")
        KDVT_TUT.Text = Format((B5), "##,##0.#0######")
    End Sub


    ''' <summary>
    ''' Records whose a_refsira points at the line are deleted along with it, within the current
    ''' document type (FTUR.Tag) and document id (K_ID).
    ''' </summary>
    Public Sub T_kalem_sil(Satir As Integer, Sira_Id As Integer)
        Dim SQLSTR As String = ""


        SQLSTR = ""
        SQLSTR = "DELETE FROM " + KUL.tfrm + "Teklifdet"
        SQLSTR += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND  (a_sira = " & Sira_Id & " or a_refsira =" & Sira_Id & " )"
        If SQL_KOS(SQLSTR) = True Then
        End If
    End Sub

    ''' <summary>
    ''' Each selected row of DGV that matches a stock card by a_kod becomes a new detail record with
    ''' quantity 1 and a unit multiplier of 1. Rows with no matching card are skipped and use no
    ''' sequence number.
    ''' </summary>
    Public Sub Secilenleri_Ekle(ByRef DGV As eyaz.XGrid)
        Dim SQLSTR As String = ""
        Dim SKNO As Integer = 0
        Dim DT As New DataTable

        Dim DTOP2 As Double = 0
        Dim DTOP1 As Double = 0

        Dim Did As Long
        Dim Dkur As Double
        Dim Dtut As Double
        Dim FIYAT, RET_FIYAT As Double
        Dim DIR As Integer = 0
        Dim SFIYAT As Double
        Dim DSN As New X_Fiyat_Bilgi


        DIR = XGrid1.X_Secili_Satir
        SQLSTR = ""
        SQLSTR = "SELECT MAX(a_sira) AS EB_ID"
        SQLSTR += " FROM " + KUL.tfrm + "Teklifdet"
        SQLSTR += " WHERE " + _
            "(a_tur = " & Val(FTUR.Tag) & ") AND " + _
            "(a_id = " & Val(K_ID.Text) & ")"
        DT = SQL_TABLO(SQLSTR, "T", False, False, False)

        ' New lines are numbered on from the highest a_sira already stored for this document.
        SKNO = NULN(DT, 0, "EB_ID") + 1
        For Each i As Integer In DGV.GridView1.GetSelectedRows
            FIYAT = 0
            With ST_KART
                If .BUL(NULA(DGV, i, "a_kod")) = True Then
                    ' Type 39 prices from the sales side with the card's sales VAT rate, and type
                    ' 38 from the purchase side with its purchase VAT rate. Both use the price
                    ' list, account, branch and document date shown on the form.
                    If Val(FTUR.Tag) = 39 Then
                        DSN.Fil_AL_SAT = "SAT"
                        DSN.Fil_Tur = 39
                        DSN.Fil_F_List_Id = Val(L_FLISTE.Tag)
                        DSN.Fil_Cari_Id = Val(TextBox19.Tag)
                        DSN.Fil_Cari_Kod = TextBox19.Text
                        DSN.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                        DSN.Fil_Isl_Tarih = TextBox5.Text
                        DSN.Fil_STB = ST_KART
                        DSN.X_Fiyat_Getir()
                        FIYAT = DSN.RET_Fiyat
                        SFIYAT = Val(ST_KART.SKART.S08_sakdvor)
                    End If

                    If Val(FTUR.Tag) = 38 Then
                        DSN.Fil_AL_SAT = "AL"
                        DSN.Fil_Tur = 38
                        DSN.Fil_F_List_Id = Val(L_FLISTE.Tag)
                        DSN.Fil_Cari_Id = Val(TextBox19.Tag)
                        DSN.Fil_Cari_Kod = TextBox19.Text
                        DSN.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                        DSN.Fil_Isl_Tarih = TextBox5.Text
                        DSN.Fil_STB = ST_KART
                        DSN.X_Fiyat_Getir()
                        FIYAT = DSN.RET_Fiyat
                        SFIYAT = Val(ST_KART.SKART.S07_alkdvor)
                    End If

                    RET_FIYAT = FIYAT

                    RET_FIYAT = RET_FIYAT
                    ' For quantity 1 the net amount equals the price rounded to two places, and
                    ' DTOP2 is its VAT. Example: price 50 at 18% gives DTOP2 9.
                    DTOP1 = 1 * RET_FIYAT
                    DTOP1 = kurus(DTOP1, 2)
                    DTOP2 = DTOP1 / 100 * SFIYAT
                    DTOP2 = kurus(DTOP2, 2)
                    If Val(FTUR.Tag) = 38 Then
                        Did = ST_KART.SKART.S05_01_afdovid
                        ' The rate is taken for the card's currency on the document date, and the
                        ' VAT-inclusive amount is divided by it.
                        Dkur = doviz_kuru(ST_KART.SKART.S05_01_afdovid, TextBox5.Text)
                        Dtut = (DTOP1 + DTOP2) / Dkur
                    ElseIf Val(FTUR.Tag) = 39 Then
                        Did = ST_KART.SKART.S06_01_sfdovid
                        Dkur = doviz_kuru(ST_KART.SKART.S06_01_sfdovid, TextBox5.Text)
                        Dtut = (DTOP1 + DTOP2) / Dkur
                    End If
                    SQLSTR = ""
                    SQLSTR = "INSERT INTO " + KUL.tfrm + "Teklifdet"
                    SQLSTR += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik,"
                    SQLSTR += " a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_kesin, "
                    SQLSTR += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_perid, a_did, a_dtut,a_dkur) "

                    SQLSTR += " Select "
                    SQLSTR += " " & Val(FTUR.Tag) & " as a_tur,"
                    SQLSTR += " " & Val(K_ID.Text) & " as a_id,"
                    SQLSTR += " " & SKNO & " as a_sira,"
                    SQLSTR += " " & SKNO & " as a_sirano,"
                    ' Dates are converted with TTAR.TR2UK, then backslashes and single quotes are
                    ' doubled before being placed in the N'' literals.
                    SQLSTR += " N'" & Replace(Replace(TTAR.TR2UK(TextBox5.Text), "\", "\\"), "'", "''") & "' as a_tarih,"
                    SQLSTR += " N'" & Replace(Replace(TTAR.TR2UK(TextBox3.Text), "\", "\\"), "'", "''") & "' as a_teslim,"
                    SQLSTR += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    SQLSTR += " " & NULN(DGV, i, "a_id") & " as a_stok_id,"
                    SQLSTR += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    SQLSTR += " " & 1 & " as a_mik,"
                    SQLSTR += " " & 0 & " as a_kapamik,"
                    SQLSTR += " " & RET_FIYAT & " as a_brmfiy,"
                    SQLSTR += " " & SFIYAT & " as a_kdv,"
                    SQLSTR += " " & DTOP2 & " as a_kdvtut,"
                    SQLSTR += " " & DSN.RET_Isk1 & " as a_isk,"
                    SQLSTR += " " & 0 & " as a_isktut,"
                    SQLSTR += " " & DTOP1 & " as a_tutar,"
                    SQLSTR += " N'" & Replace(ST_KART.SKART.S02_adi, "'", "''") & "' as a_ack,"
                    SQLSTR += " 0 as a_kesin,"
                    SQLSTR += " N'" & Replace(ST_KART.SKART.S03_birim, "'", "''") & "' as a_sbrm,"
                    SQLSTR += " " & 1 & " as a_sbrmcrp,"
                    SQLSTR += " " & 1 & " as a_sbrmmik,"
                    SQLSTR += " " & 1 * RET_FIYAT & " as a_sbrmfiy,"
                    SQLSTR += " " & Val(ComboBox14.SelectedValue) & " as a_perid,"
                    SQLSTR += " " & Did & " as a_did,"
                    SQLSTR += " " & Dtut & " as a_dtut,"
                    SQLSTR += " " & Dkur & " as a_dkur "

                    If SQL_KOS(SQLSTR) = True Then
                    End If
                    SKNO = SKNO + 1
                End If
            End With
        Next
        ' The totals are recomputed only after stok_fisi, and the row that was selected before the
        ' insert is selected again, with focus on the skod column.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))


        T_TOPLAM_HESAPLA()
        belge_toplam()
        XGrid1.GridView1.ClearSelection()
        XGrid1.Focus()
        XGrid1.GridView1.SelectRow(DIR)
        XGrid1.X_Secili_Satir = DIR
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub

    Public Sub HIZ_Secsil()

        ' A disabled Button7 marks a finalized document, which is left unchanged.
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        If SORU("Dikkat", "Seçilen satırlar Fişden çıkartılacaktır", "HE") = XL_Hayir Then
            TextBox7.Focus()
            Exit Sub
        End If

        Dim TEMS As Integer = 0
        Dim PKSTR As String = ""
        Dim DTPK As New DataTable

        Dim degis_sw As Boolean = False

        ' Selected rows with a zero skar are deleted from the table. Rows with a non-zero skar are
        ' unselected, so DeleteSelectedRows below keeps them in the grid.
        For X As Integer = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(X).Selected = True Then
                If NULD(XGrid1, X, "skar") = 0 Then
                    Call T_kalem_sil(X, XGrid1.X_NULN(X, "sira"))
                Else
                    XGrid1.GridView1.UnselectRow(X)
                End If
            End If
        Next

        XGrid1.GridView1.DeleteSelectedRows()

        ' An empty grid gets a fresh new row so that line entry can go on.
        If XGrid1.Rows.Count <= 0 Then XGrid1.GridView1.AddNewRow()
        T_TOPLAM_HESAPLA()
        belge_toplam()
        XGrid1.Focus()
    End Sub

End Class
