' Computes order line and document totals on the SIPARIS form grid, writes and deletes order
' detail rows in the sipdet table, fills a depot combo and sets up a listing grid. T_KALEM_HESAPLA
' works out one grid row's quantity, unit price, cascaded discounts, VAT and totals and writes
' them back into that row's cells. T_TOPLAM_HESAPLA then sums those cells over all rows with a
' nonzero sid and shows the results in labels. Secilenleri_Ekle inserts one sipdet row per
' selected item with quantity 1, then calls stok_fisi, T_TOPLAM_HESAPLA and Belge_toplam in that
' order. SQL text is built by string concatenation, with single quotes doubled in text values.
Imports System.Drawing.Printing
Imports eyaz
Imports eyaz.eyazdll4
Imports EyazWorks
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz.ELisansExtensions
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTreeList.Columns
Imports GALBEREX.ELisansExtension
Imports eyaz.E_Belge
Imports ELisansController


Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KDV_DH selects how sfiyat is read: "D" treats it as VAT-inclusive and strips VAT before any
    ''' discount, "H" uses it as is. Results go straight into grid cells, and unit-based cells
    ''' (sbrmmik, sbrmcarp, sbrmfiy) drive smik and sfiyat on every call.
    ''' </summary>
    Public Sub T_KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String)
        Dim m_KDV As Double
        Dim m_BF As Double
        Dim m_XPY As Double
        Dim m_MIK As Double
        Dim m_FYT As Double
        Dim m_KDO As Double
        Dim m_ISK As Double
        Dim m_ISS As Double
        Dim m_ISP As Double
        Dim m_ISD As Double
        Dim m_IST As Double
        Dim m_IS6 As Double
        Dim m_IS7 As Double
        Dim m_IS8 As Double
        Dim m_IS9 As Double
        Dim m_GEN_ISK_TUT As Double
        Dim m_STUTAR As Double

        Dim m_UST As Double
        Dim m_ISKONTO_TUT As Double
        Dim m_TUTAR As Double

        Dim m_TUT_KDV As Double
        Dim m_GEN_TOP As Double

        m_GEN_ISK_TUT = 0
        m_KDV = 0
        m_BF = 0
        m_MIK = 0
        m_FYT = 0
        m_KDO = 0
        m_ISK = 0
        m_ISS = 0
        m_ISP = 0
        m_ISD = 0
        m_IST = 0
        m_IS6 = 0
        m_IS7 = 0
        m_IS8 = 0
        m_IS9 = 0
        m_STUTAR = 0
        m_UST = 0
        m_ISKONTO_TUT = 0
        m_TUTAR = 0
        m_TUT_KDV = 0
        m_GEN_TOP = 0
        ' A negative row index, such as no focused row, leaves the grid untouched.
        If SATIR < 0 Then Exit Sub
        ' A row without a stock id is treated as empty, so every amount is zeroed. The multiplier
        ' and exchange rate cells are set to 1 rather than 0 because they are later used as
        ' divisors.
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
        ' Replaces a zero rate or unit multiplier with 1 before the divisions below and at the end
        ' of the method.
        If XGrid1.X_NULD(SATIR, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)
        If XGrid1.X_NULD(SATIR, "sbrmcarp") = 0 Then XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
        ' Converts unit-based entry to base quantities. For example, 3 boxes of 12 at 24 per box
        ' gives smik 36 and sfiyat 2.
        XGrid1.GridView1.SetRowCellValue(SATIR, "smik", NULD(XGrid1, SATIR, "sbrmmik") * NULD(XGrid1, SATIR, "sbrmcarp"))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", NULD(XGrid1, SATIR, "sbrmfiy") / NULD(XGrid1, SATIR, "sbrmcarp"))
        ' sbrmfiy is rounded to BASAMAK digits only after sfiyat has been derived from the
        ' unrounded value.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", eyaz.eyazdll4.kurus(NULD(XGrid1, SATIR, "sbrmfiy"), BASAMAK))

        m_MIK = XGrid1.X_NULD(SATIR, "smik")
        m_BF = XGrid1.X_NULD(SATIR, "sfiyat")
        m_KDV = XGrid1.X_NULD(SATIR, "skdvo")
        m_ISK = XGrid1.X_NULD(SATIR, "sisko")
        m_ISS = XGrid1.X_NULD(SATIR, "sisko1")
        m_ISP = XGrid1.X_NULD(SATIR, "sisko2")
        m_ISD = XGrid1.X_NULD(SATIR, "sisko3")
        m_IST = XGrid1.X_NULD(SATIR, "sisko4")
        m_IS6 = XGrid1.X_NULD(SATIR, "sisko5")
        m_GEN_ISK_TUT = XGrid1.X_NULD(SATIR, "a_indirim")
        m_IS9 = XGrid1.X_NULD(SATIR, "a_gsisko")
        If KDV_DH = "H" Then
            m_BF = m_BF
        End If
        ' A VAT-inclusive price is reduced to net. For example, 118 with skdvo 18 gives 118 / 1.18
        ' = 100. m_XPY is set only here, so it stays 0 on the "H" path.
        If KDV_DH = "D" Then
            m_XPY = 1 + m_KDV / 100
            m_BF = m_BF / m_XPY
        End If

        m_STUTAR = m_MIK * m_BF    'miktar*birim fiyat
        ' m_UST keeps the unrounded gross so that the VAT base later is not affected by this
        ' rounding.
        m_UST = m_STUTAR
        m_STUTAR = eyaz.eyazdll4.kurus(m_STUTAR, 2)
        ' a_indirim holds a discount amount that overrides the sisko percentage. It is ignored
        ' when the gross is 0, which also avoids dividing by zero below.
        If m_GEN_ISK_TUT = 0 OrElse m_STUTAR = 0 Then
            m_ISKONTO_TUT = m_STUTAR / 100 * m_ISK
            m_ISKONTO_TUT = eyaz.eyazdll4.kurus(m_ISKONTO_TUT, 2)
            m_TUTAR = m_STUTAR - m_ISKONTO_TUT
        Else
            If KDV_DH = "D" Then
                ' Turns the amount into a percentage of the gross. On the "D" path the amount is
                ' taken as VAT-inclusive: stutar 200 at 18% gives 236 / 100 = 2.36, and 11.8 /
                ' 2.36 = 5.
                m_ISK = m_GEN_ISK_TUT / (m_STUTAR * m_XPY / 100)
            End If
            If KDV_DH = "H" Then
                ' With "H", stutar 200 and a_indirim 10 give 10 / 2 = 5 percent.
                m_ISK = m_GEN_ISK_TUT / (m_STUTAR / 100)
            End If
            m_ISKONTO_TUT = m_STUTAR / 100 * m_ISK
            m_ISKONTO_TUT = eyaz.eyazdll4.kurus(m_ISKONTO_TUT, 2)
            m_TUTAR = m_STUTAR - m_ISKONTO_TUT
            ' Clears the amount and stores the derived percentage in sisko, so the next call takes
            ' the percentage path and the conversion happens only once.
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", m_ISK)
        End If

        ' Each further discount applies to what remains after the previous ones and is rounded at
        ' every step. For example, 100 with 10% then 5% gives 10, then 10 + 4.5 = 14.5.
        m_ISKONTO_TUT = m_ISKONTO_TUT + (m_TUTAR / 100 * m_ISS)
        m_ISKONTO_TUT = eyaz.eyazdll4.kurus(m_ISKONTO_TUT, 2)
        m_TUTAR = m_STUTAR - m_ISKONTO_TUT

        m_ISKONTO_TUT = m_ISKONTO_TUT + (m_TUTAR / 100 * m_ISP)
        m_ISKONTO_TUT = eyaz.eyazdll4.kurus(m_ISKONTO_TUT, 2)
        m_TUTAR = m_STUTAR - m_ISKONTO_TUT

        m_ISKONTO_TUT = m_ISKONTO_TUT + (m_TUTAR / 100 * m_ISD)
        m_ISKONTO_TUT = eyaz.eyazdll4.kurus(m_ISKONTO_TUT, 2)
        m_TUTAR = m_STUTAR - m_ISKONTO_TUT

        m_ISKONTO_TUT = m_ISKONTO_TUT + (m_TUTAR / 100 * m_IST)
        m_ISKONTO_TUT = eyaz.eyazdll4.kurus(m_ISKONTO_TUT, 2)
        m_TUTAR = m_STUTAR - m_ISKONTO_TUT

        m_ISKONTO_TUT = m_ISKONTO_TUT + (m_TUTAR / 100 * m_IS6)
        m_ISKONTO_TUT = eyaz.eyazdll4.kurus(m_ISKONTO_TUT, 2)
        m_TUTAR = m_STUTAR - m_ISKONTO_TUT
        ' a_gsisko is a percentage taken from the amount left after all line discounts. The
        ' resulting amount is stored in a_gsiskt, or 0 when no rate is set, and T_TOPLAM_HESAPLA
        ' sums that cell.
        If m_IS9 <> 0 Then
            m_GEN_ISK_TUT = (m_STUTAR - m_ISKONTO_TUT) / 100 * m_IS9
            m_GEN_ISK_TUT = eyaz.eyazdll4.kurus(m_GEN_ISK_TUT, 2)
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", m_GEN_ISK_TUT)
        Else
            m_GEN_ISK_TUT = 0
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", m_GEN_ISK_TUT)
        End If

        m_TUTAR = m_STUTAR - (m_ISKONTO_TUT + m_GEN_ISK_TUT)

        ' The VAT base uses the unrounded gross less all discounts, so it can differ by a fraction
        ' from the rounded stutar used in m_GEN_TOP.
        m_TUT_KDV = ((m_UST - (m_ISKONTO_TUT + m_GEN_ISK_TUT)) / 100) * m_KDV   'kdv tutarı
        m_TUT_KDV = eyaz.eyazdll4.kurus(m_TUT_KDV, 2)
        ' Line total equals net plus VAT minus all discounts. For example, 200 net with 20
        ' discount at 18% gives VAT 32.4 and a total of 212.4.
        m_GEN_TOP = (m_STUTAR + m_TUT_KDV) - (m_ISKONTO_TUT + m_GEN_ISK_TUT)

        XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", m_STUTAR)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", m_TUT_KDV)
        ' tut_isk includes the general discount, and T_TOPLAM_HESAPLA subtracts a_gsiskt back out
        ' for Label17.
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", m_ISKONTO_TUT + m_GEN_ISK_TUT)  'iskonto tutarı 

        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", m_GEN_TOP)
        ' Foreign currency values are local values divided by sdovkur. sdovtut is then read back
        ' from the cell and rounded to 2 digits.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", NULD(XGrid1, SATIR, "sbrmfiy") / NULD(XGrid1, SATIR, "sdovkur"))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", m_GEN_TOP / NULD(XGrid1, SATIR, "sdovkur"))
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", eyaz.eyazdll4.kurus(NULD(XGrid1, SATIR, "sdovtut"), 2))
    End Sub

    ''' <summary>
    ''' Totals only rows with a nonzero sid, matching the empty-row rule in T_KALEM_HESAPLA, so each
    ''' row's cells should be recalculated first.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim IMATRAH As Double
        Dim IISK As Double
        Dim IISK_GEN As Double
        Dim IKDV As Double
        Dim ITOP As Double
        Dim I_KALAN As Double
        Dim I_IND As Double
        Dim SW1 As Boolean
        IMATRAH = 0
        IISK = 0
        IISK_GEN = 0
        IKDV = 0
        ITOP = 0
        I_KALAN = 0
        SW1 = False
        For I As Integer = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULN(I, "sid") <> 0 Then
                ' IMATRAH accumulates the tut_kdv cell of each row, not stutar.
                IMATRAH = IMATRAH + XGrid1.X_NULD(I, "tut_kdv")
                IISK = IISK + XGrid1.X_NULD(I, "tut_isk")
                ITOP = ITOP + XGrid1.X_NULD(I, "tut_top")
                ' The form-level SW flag is set True only around this cell write and is then
                ' restored to its earlier value, so code reading SW sees True during the write.
                SW1 = SW
                SW = True
                ' skalan equals smik minus skar.
                XGrid1.GridView1.SetRowCellValue(I, "skalan", NULD(XGrid1, I, "smik") - NULD(XGrid1, I, "skar"))
                SW = SW1
                IISK_GEN = IISK_GEN + XGrid1.X_NULD(I, "a_gsiskt")
            End If
        Next

        ' KDVT_OR gives a percentage of the summed VAT (Val yields 0 for non-numeric text), which
        ' is removed from both the VAT sum and the total. For example, VAT 36, total 236 and 50
        ' give I_IND 18, IMATRAH 18, ITOP 218 and I_KALAN 200.
        I_IND = IMATRAH / 100 * Val(KDVT_OR.Text)
        IMATRAH = IMATRAH - I_IND
        ITOP = ITOP - I_IND
        I_KALAN = ITOP - (IMATRAH)

        IISK = eyaz.eyazdll4.kurus(IISK, 2)
        IMATRAH = eyaz.eyazdll4.kurus(IMATRAH, 2)
        ITOP = eyaz.eyazdll4.kurus(ITOP, 2)
        I_KALAN = eyaz.eyazdll4.kurus(I_KALAN, 2)

        ' Label17 shows line discounts without the general discount, and Label49 shows all
        ' discounts plus I_KALAN.
        Label17.Text = Format(IISK - IISK_GEN, "##,##0.#0######")
        Label12.Text = Format(IMATRAH, "##,##0.#0######")  'matrah toplam
        Label5.Text = Format(ITOP, "##,##0.#0######")     'genel toplam
        Label44.Text = Format(I_KALAN, "##,##0.#0######")
        Label49.Text = Format(IISK + I_KALAN, "##,##0.#0######")
        Label51.Text = Format(IISK_GEN, "##,##0.#0######")
        Label97.Text = Format(I_IND, "##,##0.#0######")
        KDVT_TUT.Text = Format(I_IND, "##,##0.#0######")

        ' Parses the already formatted Label5 text back into a number, so Label5 must be set
        ' first. Label92 then shows it divided by Tsayi1.D_Deger with two decimals.
        Label92.Text = Format(Val(V_SIL(Label5.Text)) / Tsayi1.D_Deger, "##,##0.#0")
    End Sub

    ''' <summary>
    ''' Deletes the detail row numbered Satirx of the current document, identified by FTUR.Tag and
    ''' K_ID, together with any rows whose a_refsira points to it. The result of SQL_KOS is not
    ''' checked.
    ''' </summary>
    Public Sub T_kalem_sil(ByVal z As Long, ByVal Satirx As Integer)
        Dim SLN As String = ""
        SLN = ""
        SLN = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "sipdet"
        SLN = SLN & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text)
        SLN = SLN & " AND (a_sira = " & Satirx & " OR a_refsira = " & Satirx & ")"
        If SQL_KOS(SLN) = True Then
        End If
    End Sub

    ''' <summary>
    ''' Writes each selected row of DGV as a new detail line of the current document, then refreshes
    ''' totals and restores the main grid's selection.
    ''' </summary>
    Public Sub Secilenleri_Ekle(ByRef DGV As XGrid)
        Dim I As Integer
        Dim SLN As String = ""
        Dim SY As Integer = 0
        Dim ISAY As Integer = 0
        Dim DT0 As New DataTable
        Dim m_BF As Double = 0
        Dim DT As New DataTable
        Dim m_TUTAR As Double = 0
        Dim m_STUTAR As Double = 0
        Dim m_KDVTUT As Double = 0
        Dim m_KDV As Double = 0
        Dim X_SRA As Integer = 0
        Dim m_NT_TUT As Double = 0
        Dim m_BRUT_TUT As Double = 0

        Dim X_Bilgi As New eyaz.X_Fiyat_Bilgi

        SLN = ""
        ' New lines are numbered after the highest existing a_sira of this document, and each
        ' successful lookup increases the number by 1.
        SLN = "SELECT MAX(a_sira) AS EB_ID"
        SLN = SLN & " FROM " & eyaz.eyazdll4.KUL.tper & "sipdet"
        SLN = SLN & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        DT0 = eyaz.eyazdll4.SQL_TABLO(SLN, "T", False, False, False)
        ISAY = NULN(DT0, 0, "EB_ID") + 1
        ' Remembers the selected row so it can be reselected after the grid is reloaded below.
        X_SRA = XGrid1.X_Secili_Satir
        For I = 0 To DGV.Rows.Count - 1
            If DGV.Rows(I).Selected Then
                m_BF = 0
                ' Items whose a_kod is not found by ST_KART.BUL are skipped and take no sequence
                ' number. ST_KART is then positioned on the found card, and its name, unit and VAT
                ' rates are read from it.
                If eyaz.eyazdll4.ST_KART.BUL(NULA(DGV, I, "a_kod")) = True Then
                    ' Type 33 prices with "SAT" and the card's sales VAT rate, and type 34 with
                    ' "AL" and the purchase VAT rate. For any other type the price stays 0.
                    If Val(FTUR.Tag) = 33 Then
                        '=========FİYAT BİLGİSİ============================
                        X_Bilgi.Fil_AL_SAT = "SAT"
                        X_Bilgi.Fil_Tur = 33
                        X_Bilgi.Fil_F_List_Id = Val(L_FLISTE.Tag)
                        X_Bilgi.Fil_Cari_Id = Val(TextBox19.Tag)
                        X_Bilgi.Fil_Cari_Kod = TextBox19.Text
                        X_Bilgi.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                        X_Bilgi.Fil_Isl_Tarih = TextBox5.Text
                        X_Bilgi.Fil_STB = eyaz.eyazdll4.ST_KART
                        X_Bilgi.X_Fiyat_Getir()
                        m_BF = X_Bilgi.RET_Fiyat
                        m_KDV = Val(eyaz.eyazdll4.ST_KART.SKART.S08_sakdvor)
                    End If
                    If Val(FTUR.Tag) = 34 Then
                        '=========FİYAT BİLGİSİ============================
                        X_Bilgi.Fil_AL_SAT = "AL"
                        X_Bilgi.Fil_Tur = 34
                        X_Bilgi.Fil_F_List_Id = Val(L_FLISTE.Tag)
                        X_Bilgi.Fil_Cari_Id = Val(TextBox19.Tag)
                        X_Bilgi.Fil_Cari_Kod = TextBox19.Text
                        X_Bilgi.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
                        X_Bilgi.Fil_Isl_Tarih = TextBox5.Text
                        X_Bilgi.Fil_STB = eyaz.eyazdll4.ST_KART
                        X_Bilgi.X_Fiyat_Getir()
                        m_BF = X_Bilgi.RET_Fiyat
                        m_KDV = Val(eyaz.eyazdll4.ST_KART.SKART.S07_alkdvor)
                    End If
                    ' Quantity is fixed at 1, so net equals the unit price. VAT is taken from the
                    ' rounded net: 50 at 18% gives 9.
                    m_NT_TUT = m_BF * 1  'miktar*birim fiyat
                    m_TUTAR = m_NT_TUT
                    m_NT_TUT = eyaz.eyazdll4.kurus(m_NT_TUT, 2)
                    m_KDVTUT = ((m_NT_TUT) / 100) * m_KDV   'kdv tutarı
                    m_KDVTUT = eyaz.eyazdll4.kurus(m_KDVTUT, 2)
                    SLN = ""
                    SLN = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "sipdet"
                    SLN = SLN & " (a_tur, a_id, a_sira,a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik,"
                    SLN = SLN & "  a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_tel, a_atar, a_durum, "
                    SLN = SLN & " a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_perid) "
                    SLN = SLN & " Select "
                    SLN = SLN & " " & Val(FTUR.Tag) & " as a_tur,"
                    SLN = SLN & " " & Val(K_ID.Text) & " as a_id,"
                    SLN = SLN & " " & ISAY & " as a_sira,"
                    SLN = SLN & " " & ISAY & " as a_sirano,"
                    ' Dates are converted with TTAR.TR2UK before insertion, and the delivery date
                    ' from TextBox3 also fills a_atar through Deger_Oku.
                    SLN = SLN & " N'" & Replace(eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                    SLN = SLN & " N'" & Replace(eyaz.eyazdll4.TTAR.TR2UK(TextBox3.Text), "'", "''") & "' as a_teslim,"
                    SLN = SLN & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    SLN = SLN & " " & NULN(DGV, I, "a_id") & " as a_stok_id,"
                    SLN = SLN & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    SLN = SLN & " " & 1 & " as a_mik,"
                    SLN = SLN & " " & 0 & " as a_kapamik,"
                    SLN = SLN & " " & m_BF & " as a_brmfiy,"
                    SLN = SLN & " " & m_KDV & " as a_kdv,"
                    SLN = SLN & " " & m_KDVTUT & " as a_kdvtut,"
                    ' Only the first discount from the price lookup is stored. a_isktut is 0 and
                    ' a_tutar holds the amount before that discount.
                    SLN = SLN & " " & X_Bilgi.RET_Isk1 & " as a_isk,"
                    SLN = SLN & " " & 0 & " as a_isktut,"
                    SLN = SLN & " " & m_NT_TUT & " as a_tutar,"
                    SLN = SLN & " N'" & Replace(eyaz.eyazdll4.ST_KART.SKART.S02_adi, "'", "''") & "' as a_ack,"
                    SLN = SLN & " N'" & "" & "' as a_tel,"
                    SLN = SLN & "  " & eyaz.eyazdll4.TTAR.Deger_Oku(TextBox3.Text) & " as a_atar,"
                    SLN = SLN & " N'" & "" & "' as a_durum,"
                    SLN = SLN & " " & 0 & " as a_bloke,"
                    SLN = SLN & " " & 0 & " as a_kesin,"
                    SLN = SLN & " N'" & Replace(eyaz.eyazdll4.ST_KART.SKART.S03_birim, "'", "''") & "' as a_sbrm,"
                    SLN = SLN & " " & 1 & " as a_sbrmcrp,"
                    SLN = SLN & " " & 1 & " as a_sbrmmik,"
                    SLN = SLN & " " & m_BF & " as a_sbrmfiy,"
                    SLN = SLN & " " & Val(ComboBox14.SelectedValue) & " as a_perid"
                    If SQL_KOS(SLN) = True Then
                    End If
                    ISAY = ISAY + 1
                End If
            End If
        Next
        ' Order matters here: the detail is reloaded by stok_fisi before the row totals are summed
        ' and the document total is computed.
        Call stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        Call T_TOPLAM_HESAPLA()
        Call Belge_toplam()
        XGrid1.GridView1.ClearSelection()
        XGrid1.Focus()

        ' Reselects the remembered row and moves focus to the skod column for further entry.
        XGrid1.GridView1.SelectRow(X_SRA)
        XGrid1.X_Secili_Satir = X_SRA
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")

    End Sub

    ''' <summary>
    ''' Loads depots ordered by name into D_Combo and appends a row with id 0 for "all depots", with
    ''' its caption translated through Sozlukde_Bul. Selecting the last item makes that appended row
    ''' the default.
    ''' </summary>
    Sub depo_doldur()
        Dim SR As String = ""
        Dim DT As New DataTable
        Dim DT2 As New DataTable
        Dim I As Long = 0
        SR = ""
        SR = "SELECT a_id, a_adi"
        SR = SR & " FROM " & eyaz.eyazdll4.KUL.tfrm & "ambar"
        SR = SR & " ORDER BY a_adi"
        DT = SQL_TABLO(SR, "T", False, False, False)
        DT2 = SQL_TABLO(SR, "T", False, False, False)
        DT.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", eyaz.eyazdll4.L_LISAN))
        DT2.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", eyaz.eyazdll4.L_LISAN))
        D_Combo.ValueMember = "a_id"
        D_Combo.DisplayMember = "a_adi"
        D_Combo.DataSource = DT
        D_Combo.SelectedIndex = D_Combo.Items.Count - 1
    End Sub


    Sub Grid2_Olustur()

    End Sub

    ''' <summary>
    ''' Defines the DG3 order list columns with a shared bold font and fixed colors. Column
    ''' positions and widths come from each call. X_Tasarim_Yukle runs after all columns exist, then
    ''' the view caption is shown.
    ''' </summary>
    Sub Grid3_Olustur()
        Dim DGF As New Font("Arial", 8, FontStyle.Bold)
        Call DG3.X_Kolon_Ekle("T", 0, "Tarih", "tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 1, "Barkod", "skod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 2, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 3, "Miktar", "miktar", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 4, "Kapanan", "kapanan", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 5, "Kalan", "kalan", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        ' BrmFiy is the only column given a numeric format, using the same pattern as the total
        ' labels.
        Call DG3.X_Kolon_Ekle("T", 6, "BrmFiy", "BrmFiy", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 7, "Telefon", "a_tel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 8, "Açıklaması", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)

        Call DG3.X_Kolon_Ekle("T", 9, "Cari Kodu", "ckod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 11, "Cari Adı", "cadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 11, "Yazar Adı", "yazar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 12, "Yayıncı Adı", "yayinevi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)
        Call DG3.X_Kolon_Ekle("T", 13, "Belge Genel Açıklaması", "GACK", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, DGF)

        Call DG3.X_Tasarim_Yukle()
        DG3.GridView1.OptionsView.ShowViewCaption = True
        DG3.GridView1.ViewCaption = "Sipariş Listesi"

    End Sub


End Class
