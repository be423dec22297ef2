' Builds a yearly VAT report by invoice type, splitting purchase and sales documents by VAT rate
' and month. Loading the form fills two multi-select lists from the maxid table and defines the
' columns of the shared DTD table. Button2 then queries stkhdet for the chosen year, writes a
' fixed-width text report into ListBox1, draws one line series per rate in each chart and refills
' DTD. Button1 hands DTD, with a firm and user header row, to a report viewer, so it shows
' whatever the last Button2 run produced. Load must run before Button2, because DTD has no columns
' until then.
Imports eyaz.eyazdll4
Public Class rapor_kdv

    ''' <summary>
    ''' Holds one row per rate and month for the report viewer: type (AL or SAT), rate, month name,
    ''' net base and VAT. Its columns are added in rapor_kdv_Load, and its rows are replaced on each
    ''' Button2 run.
    ''' </summary>
    Dim DTD As New DataTable
    ''' <summary>
    ''' Dispose closes the form and releases its resources.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' For each VAT rate found in the year, the purchase block is written before the sales block,
    ''' so the list alternates by rate. The two general totals sections come after all rates.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        Dim vsor As String
        Dim satir As String
        Dim VTABLO1 As New DataTable
        Dim VTABLO2 As New DataTable
        Dim SAY As Integer = 0
        Dim SAY1 As Integer = 0
        Dim SAY2 As Integer = 0
        Dim KDV As Double
        Dim s_matrah As Double
        Dim s_kdv As Double
        ' Index 0 is unused in all three arrays, since months run from 1 to 12. In the second
        ' dimension, 1 holds the net base and 2 holds the VAT.
        Dim AYLISTE(12) As String
        ' ALMATRAHKDV and SATMATRAHKDV add up each month across all rates and feed the general
        ' totals at the end.
        Dim ALMATRAHKDV(12, 2) As Double
        Dim SATMATRAHKDV(12, 2) As Double



        ' TAB and TAB1 collect one chart row per rate and month for purchases and sales. They are
        ' never cleared inside this click, so by the last rate they hold twelve rows for every
        ' rate.
        Dim TAB As New DataTable
        Dim TAB1 As New DataTable

        Dim STUR As String = ""
        Dim ATUR As String = ""

        TAB.Columns.Add("a_deger", GetType(System.Double))
        TAB.Columns.Add("a_kdv", GetType(Integer))
        TAB.Columns.Add("a_ay", GetType(String))

        TAB1.Columns.Add("a_deger", GetType(System.Double))
        TAB1.Columns.Add("a_kdv", GetType(Integer))
        TAB1.Columns.Add("a_ay", GetType(String))

        AYLISTE(1) = "Ocak"
        AYLISTE(2) = "Şubat"
        AYLISTE(3) = "Mart"
        AYLISTE(4) = "Nisan"
        AYLISTE(5) = "Mayıs"
        AYLISTE(6) = "Haziran"
        AYLISTE(7) = "Temmuz"
        AYLISTE(8) = "Agustos"
        AYLISTE(9) = "Eylül"
        AYLISTE(10) = "Ekim"
        AYLISTE(11) = "Kasım"
        AYLISTE(12) = "Aralık"


        ' X_Secilenler returns the selected IDs as text, which is pasted directly into the SQL IN
        ' lists below. Empty text means nothing was chosen in that list.
        STUR = CbMs1.X_Secilenler("ID")
        ATUR = CbMs2.X_Secilenler("ID")

        ' At least one list must have a selection, because otherwise the IN clause would be empty.
        If STUR = "" And ATUR = "" Then
            MKUTU("Lütfen Evrak Türü Seçiniz", "T", "Uyarı")
            Exit Sub
        End If


        vsor = ""
        vsor = "Select a_kdv"
        vsor = vsor & " FROM " & KUL.tper & "stkhdet "
        ' Val turns the year text into a number. Text that does not start with digits becomes 0,
        ' which matches no records.
        vsor = vsor & " WHERE(Year(a_tarih) = " & Val(TextBox1.Text) & ")"
        vsor &= " AND a_fattur IN("

        ' When both lists have selections, they are joined by a comma into one IN list. For
        ' example, sales 3,4 and purchases 7 give IN( 3,4 ,7 ). With only one selection, that text
        ' alone fills the list.
        If STUR <> "" Then

            vsor = vsor & " " & STUR
            If ATUR <> "" Then
                vsor = vsor & " ," & ATUR & " )"
            Else
                vsor = vsor & " " & ATUR & " )"

            End If

        Else

            If ATUR <> "" Then
                vsor = vsor & " " & ATUR & ")"

            End If

        End If
        ' Grouping by a_kdv yields each distinct VAT rate used in the year by any selected type.
        ' Each rate drives one pass of the loop below.
        vsor &= " GROUP BY a_kdv"

        VTABLO1 = SQL_TABLO(vsor, "T", False, False, False)
        ListBox1.Items.Clear()
        ' DTD keeps its columns but loses earlier rows, so a rerun does not duplicate the data
        ' sent to the viewer.
        DTD.Rows.Clear()
        For SAY1 = 0 To VTABLO1.Rows.Count - 1

            ' A rate from the combined query may have no purchase records. Its purchase block is
            ' still written, with empty sums.
            If ATUR <> "" Then
                KDV = NULD(VTABLO1, SAY1, "a_kdv")
                ListBox1.Items.Add("            %" & KDV & " lik Kdv Alış Faturaları")
                ListBox1.Items.Add("")

                ListBox1.Items.Add("      AY                MATRAH                  KDV      ")
                ListBox1.Items.Add("--------------- ------------------------- ---------------")
                s_matrah = 0
                s_kdv = 0
                For SAY = 1 To 12
                    vsor = ""
                    ' a_tutar is treated as including VAT, so the net base shown is Matrah minus
                    ' Kdv. For example, sums of 1180 and 180 give a base of 1,000.00 and VAT of
                    ' 180.00. Only records whose a_refsira is NULL are summed.
                    vsor = "SELECT SUM(a_kdvtut) AS Kdv, SUM(a_tutar) AS Matrah"
                    vsor = vsor & " FROM " & KUL.tper & "stkhdet "
                    vsor = vsor & " WHERE  a_fattur IN(" & ATUR & ") AND (MONTH(a_tarih) = " & SAY & ") AND (YEAR(a_tarih) = " & Val(TextBox1.Text) & ") AND (a_kdv = " & KDV & ")"
                    vsor &= " AND (a_refsira IS NULL)"
                    VTABLO2 = SQL_TABLO(vsor, "T", False, False, False)
                    ' An aggregate without GROUP BY returns one row even for a month with no
                    ' matching records. That row has NULL sums, which are read through NULD.
                    If VTABLO2.Rows.Count <> 0 Then
                        satir = ""
                        satir = Yasla(AYLISTE(SAY), 15, "SOL") & " "
                        satir = satir & Yasla(Format(kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2), "###,##0.00"), 25, "SAG") & " "
                        satir = satir & Yasla(Format(kurus(NULD(VTABLO2, 0, "Kdv"), 2), "###,##0.00"), 15, "SAG") & " "

                        ListBox1.Items.Add(satir)
                        s_matrah = s_matrah + kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2)
                        s_kdv += kurus(NULD(VTABLO2, 0, "Kdv"), 2)
                        ' Adds into this month's slot across all rates, which feeds the purchase
                        ' general totals.
                        ALMATRAHKDV(SAY, 1) += kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2)
                        ALMATRAHKDV(SAY, 2) += kurus(NULD(VTABLO2, 0, "Kdv"), 2)
                        ' s_matrah and s_kdv are running totals for this rate, while each DTD row
                        ' holds the amounts of that month alone.
                        DTD.Rows.Add("AL", KDV, AYLISTE(SAY), kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2), kurus(NULD(VTABLO2, 0, "Kdv"), 2))

                    Else
                        satir = ""
                        satir = Yasla(AYLISTE(SAY), 15, "SOL") & " "
                        ListBox1.Items.Add(satir)
                    End If
                    ' A chart row is added for every month, including months that took the else
                    ' branch, so each rate's series gets twelve points.
                    TAB.Rows.Add()
                    TAB.Rows(TAB.Rows.Count - 1)("a_ay") = AYLISTE(SAY)
                    TAB.Rows(TAB.Rows.Count - 1)("a_kdv") = KDV
                    TAB.Rows(TAB.Rows.Count - 1)("a_deger") = NULD(VTABLO2, 0, "Kdv")

                Next

                ' The chart is rebuilt on every rate's pass, for all rates in VTABLO1. Rates not
                ' yet processed get empty series, and the pass for the last rate leaves the full
                ' chart.
                ChartControl2.Series.Clear()


                For SAY = 0 To VTABLO1.Rows.Count - 1

                    ' Each series is named by its rate and filled with the TAB rows whose a_kdv
                    ' matches. The label and number options apply to the whole series.
                    Dim CITEM As New DevExpress.XtraCharts.Series(NULA(VTABLO1, SAY, "a_kdv"), DevExpress.XtraCharts.ViewType.Line)
                    For SAY2 = 0 To TAB.Rows.Count - 1
                        If NULA(TAB, SAY2, "a_kdv") = NULA(VTABLO1, SAY, "a_kdv") Then
                            CITEM.Points.Add(New DevExpress.XtraCharts.SeriesPoint(NULA(TAB, SAY2, "a_ay"), NULD(TAB, SAY2, "a_deger")))

                            CITEM.Label.Visible = True

                            CITEM.Label.TextColor = Color.Black
                            CITEM.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                            CITEM.PointOptions.ValueNumericOptions.Precision = 2

                        End If
                    Next

                    ChartControl2.Series.Add(CITEM)
                Next

                ListBox1.Items.Add("---------------------------------------------------------")
                ' These totals cover only the current rate, because s_matrah and s_kdv were reset
                ' at the start of its block.
                ListBox1.Items.Add("Matrah Toplamı : " & Yasla(Format(kurus(s_matrah, 2), "###,##0.00"), 25, "SAG"))
                ListBox1.Items.Add("Kdv    Toplamı : " & Yasla(Format(kurus(s_kdv, 2), "###,##0.00"), 25, "SAG"))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("")
                ListBox1.Items.Add("")

                ListBox1.Items.Add("")


            End If

            ' The sales block mirrors the purchase block, using STUR, TAB1, ChartControl1 and
            ' SATMATRAHKDV instead.
            If STUR <> "" Then
                KDV = NULD(VTABLO1, SAY1, "a_kdv")
                ListBox1.Items.Add("            %" & KDV & " lik Kdv Satış Faturaları")
                ListBox1.Items.Add("")

                ListBox1.Items.Add("      AY                MATRAH                  KDV      ")
                ListBox1.Items.Add("--------------- ------------------------- ---------------")
                s_matrah = 0
                s_kdv = 0
                For SAY = 1 To 12
                    vsor = ""
                    vsor = "SELECT SUM(a_kdvtut) AS Kdv, SUM(a_tutar) AS Matrah"
                    vsor = vsor & " FROM " & KUL.tper & "stkhdet "
                    vsor = vsor & " WHERE  (a_fattur IN(" & STUR & ")) AND (MONTH(a_tarih) = " & SAY & ") AND (YEAR(a_tarih) = " & Val(TextBox1.Text) & ") AND (a_kdv = " & KDV & ")"
                    vsor &= " AND (a_refsira IS NULL)"
                    VTABLO2 = SQL_TABLO(vsor, "T", False, False, False)
                    If VTABLO2.Rows.Count <> 0 Then
                        satir = ""
                        satir = Yasla(AYLISTE(SAY), 15, "SOL") & " "
                        satir = satir & Yasla(Format(kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2), "###,##0.00"), 25, "SAG") & " "
                        satir = satir & Yasla(Format(kurus(NULD(VTABLO2, 0, "Kdv"), 2), "###,##0.00"), 15, "SAG") & " "

                        ListBox1.Items.Add(satir)
                        s_matrah = s_matrah + kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2)
                        s_kdv += kurus(NULD(VTABLO2, 0, "Kdv"), 2)
                        SATMATRAHKDV(SAY, 1) += kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2)
                        SATMATRAHKDV(SAY, 2) += kurus(NULD(VTABLO2, 0, "Kdv"), 2)
                        DTD.Rows.Add("SAT", KDV, AYLISTE(SAY), kurus(NULD(VTABLO2, 0, "Matrah") - NULD(VTABLO2, 0, "Kdv"), 2), kurus(NULD(VTABLO2, 0, "Kdv"), 2))

                    Else
                        satir = ""
                        satir = Yasla(AYLISTE(SAY), 15, "SOL") & " "
                        ListBox1.Items.Add(satir)
                    End If
                    TAB1.Rows.Add()
                    TAB1.Rows(TAB1.Rows.Count - 1)("a_ay") = AYLISTE(SAY)
                    TAB1.Rows(TAB1.Rows.Count - 1)("a_kdv") = KDV
                    TAB1.Rows(TAB1.Rows.Count - 1)("a_deger") = NULD(VTABLO2, 0, "Kdv")

                Next

                ChartControl1.Series.Clear()


                For SAY = 0 To VTABLO1.Rows.Count - 1

                    Dim CITEM As New DevExpress.XtraCharts.Series(NULA(VTABLO1, SAY, "a_kdv"), DevExpress.XtraCharts.ViewType.Line)
                    For SAY2 = 0 To TAB1.Rows.Count - 1
                        If NULA(TAB1, SAY2, "a_kdv") = NULA(VTABLO1, SAY, "a_kdv") Then
                            CITEM.Points.Add(New DevExpress.XtraCharts.SeriesPoint(NULA(TAB1, SAY2, "a_ay"), NULD(TAB1, SAY2, "a_deger")))

                            CITEM.Label.Visible = True

                            CITEM.Label.TextColor = Color.Black
                            CITEM.PointOptions.ValueNumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
                            CITEM.PointOptions.ValueNumericOptions.Precision = 2

                        End If
                    Next

                    ChartControl1.Series.Add(CITEM)
                Next

                ListBox1.Items.Add("---------------------------------------------------------")
                ListBox1.Items.Add("Matrah Toplamı : " & Yasla(Format(kurus(s_matrah, 2), "###,##0.00"), 25, "SAG"))
                ListBox1.Items.Add("Kdv    Toplamı : " & Yasla(Format(kurus(s_kdv, 2), "###,##0.00"), 25, "SAG"))
                ListBox1.Items.Add("")
                ListBox1.Items.Add("")
                ListBox1.Items.Add("")

                ' Chr(12) is the form-feed character and is placed after each rate's sales block.
                ' The purchase block ends with a blank item instead.
                ListBox1.Items.Add(Chr(12))

            End If

        Next



        ' General totals read the month arrays, which already sum all rates. Each month row passes
        ' its value through kurus with 2, while the grand total adds the raw array values and
        ' applies kurus once when printed.
        If ATUR <> "" Then
            s_matrah = 0
            s_kdv = 0
            ListBox1.Items.Add("  ALIŞ FATURALARI GENEL TOPLAMI                          ")
            ListBox1.Items.Add("")

            ListBox1.Items.Add("      AY                MATRAH                  KDV      ")
            ListBox1.Items.Add("--------------- ------------------------- ---------------")


            For SAY = 1 To 12

                satir = ""
                satir = Yasla(AYLISTE(SAY), 15, "SOL") & " "
                satir = satir & Yasla(Format(kurus(ALMATRAHKDV(SAY, 1), 2), "###,##0.00"), 25, "SAG") & " "
                satir = satir & Yasla(Format(kurus(ALMATRAHKDV(SAY, 2), 2), "###,##0.00"), 15, "SAG") & " "

                s_matrah = s_matrah + ALMATRAHKDV(SAY, 1)
                s_kdv = s_kdv + ALMATRAHKDV(SAY, 2)
                ListBox1.Items.Add(satir)

            Next

            ListBox1.Items.Add("---------------------------------------------------------")
            ListBox1.Items.Add("Matrah Toplamı : " & Yasla(Format(kurus(s_matrah, 2), "###,##0.00"), 25, "SAG"))
            ListBox1.Items.Add("Kdv    Toplamı : " & Yasla(Format(kurus(s_kdv, 2), "###,##0.00"), 25, "SAG"))
            ListBox1.Items.Add("")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("")

        End If

        ' Same layout as the purchase general totals, read from SATMATRAHKDV and ending with a
        ' form feed.
        If STUR <> "" Then
            s_matrah = 0
            s_kdv = 0
            ListBox1.Items.Add("  SATIŞ FATURALARI GENEL TOPLAMI                          ")
            ListBox1.Items.Add("")

            ListBox1.Items.Add("      AY                MATRAH                  KDV      ")
            ListBox1.Items.Add("--------------- ------------------------- ---------------")


            For SAY = 1 To 12

                satir = ""
                satir = Yasla(AYLISTE(SAY), 15, "SOL") & " "
                satir = satir & Yasla(Format(kurus(SATMATRAHKDV(SAY, 1), 2), "###,##0.00"), 25, "SAG") & " "
                satir = satir & Yasla(Format(kurus(SATMATRAHKDV(SAY, 2), 2), "###,##0.00"), 15, "SAG") & " "

                s_matrah = s_matrah + SATMATRAHKDV(SAY, 1)
                s_kdv = s_kdv + SATMATRAHKDV(SAY, 2)
                ListBox1.Items.Add(satir)

            Next

            ListBox1.Items.Add("---------------------------------------------------------")
            ListBox1.Items.Add("Matrah Toplamı : " & Yasla(Format(kurus(s_matrah, 2), "###,##0.00"), 25, "SAG"))
            ListBox1.Items.Add("Kdv    Toplamı : " & Yasla(Format(kurus(s_kdv, 2), "###,##0.00"), 25, "SAG"))
            ListBox1.Items.Add("")
            ListBox1.Items.Add("")
            ListBox1.Items.Add("")
            ListBox1.Items.Add(Chr(12))

        End If


    End Sub

    ''' <summary>
    ''' Sends the DTD rows from the last Button2 run to the viewer with report file r_kdv.frx.
    ''' VTABLO2 is a one-row header table with the firm name and user name taken from KUL. Before
    ''' any Button2 run, DTD has columns but no rows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim VTABLO2 As New DataTable
        VTABLO2.Columns.Add("a_firma", GetType(System.String))
        VTABLO2.Columns.Add("a_kul", GetType(System.String))
        VTABLO2.Rows.Add(KUL.FIRAD, KUL.ADI)

        Dim DFR As New FR_Goster
        DFR.R_TUR = "DATA1"
        DFR.R_DOSYA = "r_kdv.frx"
        DFR.R_VERI = DTD
        DFR.R_VERI1 = VTABLO2
        DFR.R_SQL = ""
        DFR.MdiParent = F_ANA
        DFR.Show()
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' DTD's columns are defined here, once per form instance. They must match the five values
    ''' Button2 adds to each row.
    ''' </summary>
    Private Sub rapor_kdv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim vSQLSORGU As String
        vSQLSORGU = ""
        Dim TAB As New DataTable
        Dim TAB1 As New DataTable
        Dim SAY As Integer = 0
        DTD.Columns.Add("a_tur", GetType(System.String))
        DTD.Columns.Add("a_kdvor", GetType(Integer))
        DTD.Columns.Add("a_ay", GetType(System.String))
        DTD.Columns.Add("a_matrah", GetType(System.Double))
        DTD.Columns.Add("a_kdv", GetType(System.Double))

        Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)


        ' Fills the year box with a default value from TTAR.
        TextBox1.Text = TTAR.SENE(TTAR.TARIH())

        ' Both lists come from maxid rows of types SCFAT and SGFAT. Rows with a_deger = -1 fill
        ' CbMs1, whose selection drives the sales sections, and rows with a_deger = 1 fill CbMs2
        ' for the purchase sections. a_id is the value placed into the SQL, and a_adi is the text
        ' shown.
        vSQLSORGU = "Select a_gc, a_id, a_kod, a_adi"
        vSQLSORGU = vSQLSORGU & " From " & KUL.tper & "maxid"
        vSQLSORGU &= " Where  a_tur IN (N'SCFAT',N'SGFAT') AND a_deger=-1"
        vSQLSORGU &= " Order By a_adi"

        TAB = SQL_TABLO(vSQLSORGU, "T", False, False, False)

        CbMs1.Ekle_Data(TAB, "a_id", "a_adi", True)


        vSQLSORGU = "Select a_gc, a_id, a_kod, a_adi"
        vSQLSORGU = vSQLSORGU & " From " & KUL.tper & "maxid"
        vSQLSORGU &= " WHERE     (a_tur IN (N'SCFAT', N'SGFAT')) AND (a_deger = 1)"
        vSQLSORGU &= " Order By a_adi"
        TAB1 = SQL_TABLO(vSQLSORGU, "T", False, False, False)

        CbMs2.Ekle_Data(TAB1, "a_id", "a_adi", True)

    End Sub

End Class
