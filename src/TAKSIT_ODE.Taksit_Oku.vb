' Loads a customer's installment plan into an editable payment grid, adds up its totals, and
' computes overdue days and late interest for each open installment. TAKSIT_ODE_oku drives the
' flow. It fixes the interest reference date in Label8, fills XGrid2 and the shared tablo from
' queries keyed by TextBox6.Tag, and then calls Toplam_Hesapla, which reads tablo back through
' XGrid1. Label41.Tag holds the down payment, and the loader sets it before the totals use it. The
' remaining routines build grid layouts: XGrid3 and XGrid4 through their column helper, and DG1
' through a DataGrid table style over tablo1.
Imports eyaz.eyazdll4

Partial Public Class TAKSIT_ODE
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared row store for XGrid1. TAKSIT_ODE_oku clears and refills it, SATIR_EKLEx appends to it
    ''' and Toplam_Hesapla sums it. It must already have every column these writers set, because
    ''' NewRow plus Item assignment throws for an unknown column name.
    ''' </summary>
    Public tablo As System.Data.DataTable
    ''' <summary>
    ''' Reloads everything for the customer whose ID is in TextBox6.Tag. Val turns that tag into a
    ''' number, so an empty or non-numeric tag queries ID 0. Label16 holds the interest rate, which
    ''' is applied per 30 days further down.
    ''' </summary>
    Sub TAKSIT_ODE_oku()
        Dim sorgu As String = ""
        Dim TAKSIT_DET As New DataTable
        Dim TAKSIT_DET2 As New DataTable
        Dim TAKSIT_DET3 As New DataTable
        Dim sifir As Long = 0
        Dim deg3 As DataRow
        Dim faiz As Double = 0
        ' Label8 becomes the reference date for day counts. With a non-zero rate it is this
        ' customer's newest interest posting (a_tur 24, type FAİZ) and its Tag is "1". If no
        ' posting is found, or the rate is zero, it is the value of TTAR.TARIH() and its Tag is
        ' "0".
        If Val(Label16.Text) <> 0 Then
            sorgu = ""
            sorgu = "SELECT TOP (1) a_tarih"
            sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
            sorgu = sorgu & " WHERE (a_tur = 24) AND (a_tip = N'FAİZ') AND (a_yer IN (N'CARI', N'FATURA')) AND (a_cari_id = " & Val(TextBox6.Tag) & ")"
            sorgu = sorgu & " ORDER BY a_tarih DESC"
            TAKSIT_DET2 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
            If Trim(NULA(TAKSIT_DET2, 0, "a_tarih")) <> "" Then
                Label8.Text = Trim(NULA(TAKSIT_DET2, 0, "a_tarih"))
                Label8.Tag = "1"
            Else
                Label8.Text = TTAR.TARIH()
                Label8.Tag = "0"
            End If
        Else
            Label8.Text = TTAR.TARIH()
            Label8.Tag = "0"
        End If
        sorgu = ""
        ' Lists the customer's plans, joined to maxid for the type name. The result is shown only
        ' in XGrid2.
        sorgu = "SELECT  maxid.a_adi, caritaksit.a_tutar, caritaksit.a_cari_id, caritaksit.a_tur, caritaksit.a_id"
        sorgu = sorgu & " FROM "
        sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tfrm & "caritaksit AS caritaksit INNER JOIN"
        sorgu = sorgu & " " & eyaz.eyazdll4.KUL.tper & "maxid AS maxid ON caritaksit.a_tur = maxid.a_id"
        sorgu = sorgu & " WHERE (caritaksit.a_cari_id = " & Val(TextBox6.Tag) & ")"
        TAKSIT_DET3 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
        XGrid2.DataSource = TAKSIT_DET3

        ' The down payment is kept raw in Tag for Toplam_Hesapla and formatted in Text. It must be
        ' set before the totals run below.
        Label41.Tag = Pesinat_Tutari()
        Label41.Text = Format(Val(Label41.Tag), "##,###.#0")

        ' Rows come back ordered by installment date, so the running sira number follows due-date
        ' order.
        sorgu = " SELECT a_tur, a_id, a_sira, a_cari, a_tbtarih, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno"
        sorgu = sorgu & " FROM " & eyaz.eyazdll4.KUL.tper & "takdet"
        sorgu = sorgu & " WHERE a_cari = " & Val(TextBox6.Tag) & ""
        sorgu = sorgu & " ORDER BY a_ttarih"
        TAKSIT_DET = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)

        ' The table is rebuilt from scratch: eb_sira restarts at 1, and any a_sodenen values typed
        ' into the old rows are lost.
        tablo.Clear()
        eb_sira = 0
        ' With no rows, say is -1 and the loop does not run.
        Dim say As Long = TAKSIT_DET.Rows.Count - 1
        For sifir = 0 To say
            eb_sira = eb_sira + 1
            deg3 = tablo.NewRow()
            deg3.Item("bos") = ""
            deg3.Item("sira") = eb_sira
            deg3.Item("a_gun") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_gun")))
            deg3.Item("a_ttarih") = TTAR.KTAR(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih")))
            deg3.Item("a_borcu") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_borcu")))
            ' a_borcu2 keeps a second copy of the debt. a_sodenen, isaret, a_ggun and a_faiz all
            ' start at zero.
            deg3.Item("a_borcu2") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_borcu")))
            deg3.Item("a_otarih") = TTAR.KTAR(Trim(NULA(TAKSIT_DET, sifir, "a_otarih")))
            deg3.Item("a_odenen") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_odenen")))
            deg3.Item("a_sodenen") = 0
            deg3.Item("a_odetur") = Trim(NULA(TAKSIT_DET, sifir, "a_odetur"))
            deg3.Item("a_kalan") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_kalan")))
            deg3.Item("a_ack") = Trim(NULA(TAKSIT_DET, sifir, "a_ack"))
            deg3.Item("a_tur") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_tur")))
            deg3.Item("a_id") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_id")))
            deg3.Item("a_sira") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_sira")))
            deg3.Item("a_fisno") = Val(Trim(NULA(TAKSIT_DET, sifir, "a_fisno")))
            deg3.Item("isaret") = 0
            deg3.Item("a_ggun") = 0
            deg3.Item("a_faiz") = 0
            ' Only an installment with a positive remaining balance gets overdue days. All others
            ' keep zero days and zero interest.
            If NULD(TAKSIT_DET, sifir, "a_kalan") > 0 Then
                If Val(Label16.Text) <> 0 Then
                    ' With Tag "0", days run from the due date to Label8's date. With Tag "1", a
                    ' due date before the last posting counts from that posting to today, so days
                    ' already charged are not counted again. A later due date counts from itself
                    ' to today, clamped at zero, and the same date gives zero days.
                    If Label8.Tag = "0" Then
                        deg3.Item("a_ggun") = DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), CDate(Label8.Text))
                    Else
                        If DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), CDate(Label8.Text)) > 0 Then
                            deg3.Item("a_ggun") = DateDiff(DateInterval.Day, CDate(Label8.Text), Now.Date)
                        Else
                            If DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), CDate(Label8.Text)) < 0 Then
                                deg3.Item("a_ggun") = DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), Now.Date)
                                If Val(deg3.Item("a_ggun")) < 0 Then
                                    deg3.Item("a_ggun") = 0
                                End If
                            Else
                                deg3.Item("a_ggun") = 0
                            End If
                        End If
                    End If
                    ' A negative count, meaning the due date is still ahead, gives no interest.
                    ' Otherwise interest = kalan/100 × rate/30 × days. For example, kalan 1000,
                    ' rate 3 and 15 days give 10 × 0.1 × 15 = 15.
                    If deg3.Item("a_ggun") < 0 Then
                        deg3.Item("a_ggun") = 0
                        deg3.Item("a_faiz") = 0
                    Else
                        deg3.Item("a_faiz") = (NULD(TAKSIT_DET, sifir, "a_kalan") / 100) * ((Val(Label16.Text) / 30) * deg3.Item("a_ggun"))
                    End If
                Else
                    ' With a zero rate, days are still computed and shown, but interest stays
                    ' zero.
                    If Label8.Tag = "0" Then
                        deg3.Item("a_ggun") = DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), CDate(Label8.Text))
                    Else
                        If DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), CDate(Label8.Text)) > 0 Then
                            deg3.Item("a_ggun") = DateDiff(DateInterval.Day, CDate(Label8.Text), Now.Date)
                        Else
                            If DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), CDate(Label8.Text)) < 0 Then
                                deg3.Item("a_ggun") = DateDiff(DateInterval.Day, CDate(Trim(NULA(TAKSIT_DET, sifir, "a_ttarih"))), Now.Date)
                                If Val(deg3.Item("a_ggun")) < 0 Then
                                    deg3.Item("a_ggun") = 0
                                End If
                            Else
                                deg3.Item("a_ggun") = 0
                            End If
                        End If
                    End If
                    If deg3.Item("a_ggun") < 0 Then
                        deg3.Item("a_ggun") = 0
                    End If
                    deg3.Item("a_faiz") = 0
                End If
            Else
                deg3.Item("a_ggun") = 0
                deg3.Item("a_faiz") = 0
            End If
            ' Keeps a running interest total over all rows, which is shown in Label22 after the
            ' loop.
            faiz = faiz + Val(deg3.Item("a_faiz"))
            tablo.Rows.Add(deg3)
        Next
        XGrid1.DataSource = tablo
        Toplam_Hesapla()

        Label22.Text = Format(faiz, "##,###.#0")
        Label22.Tag = faiz

        ' When there are rows, focus goes to the first row's a_sodenen cell so typing starts
        ' there. Otherwise focus goes to Button1.
        If eb_sira > 0 Then
            XGrid1.Focus()
            XGrid1.GridView1.FocusedRowHandle = 0
            XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("a_sodenen")
        Else
            Button1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sums the debt, paid, a_sodenen and remaining columns over tablo's row count. Each value is
    ''' read through XGrid1 by row index, and the function returns the debt total.
    ''' </summary>
    Function Toplam_Hesapla() As Double
        Toplam_Hesapla = 0
        Dim i As Integer
        Dim top1 As Double = 0
        Dim top2 As Double = 0
        Dim top3 As Double = 0
        Dim top4 As Double = 0
        Label9.Text = ""
        Label10.Text = ""
        Label11.Text = ""
        Label12.Text = ""
        ' An exception is shown in a message box and stops the loop. The labels then show the
        ' partial sums gathered up to that point.
        Try
            For i = 0 To tablo.Rows.Count - 1
                top1 = top1 + XGrid1.X_NULD(i, "a_borcu")
                top2 = top2 + XGrid1.X_NULD(i, "a_odenen")
                top3 = top3 + XGrid1.X_NULD(i, "a_sodenen")
                top4 = top4 + XGrid1.X_NULD(i, "a_kalan")
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The down payment counts as both owed and paid, so the remaining total is unchanged. For
        ' example, rows of 500 and 500 with a 200 down payment give a debt total of 1200.
        top1 = top1 + Val(Label41.Tag)
        top2 = top2 + Val(Label41.Tag)

        ' Label9 gets debt, Label10 gets paid, Label11 gets the remaining total and Label12 gets
        ' the a_sodenen total.
        Label9.Text = Format(top1, "###,###.00")
        Label10.Text = Format(top2, "###,###.00")
        Label11.Text = Format(top4, "###,###.00")
        Label12.Text = Format(top3, "###,###.00")
        Toplam_Hesapla = top1
    End Function
    ''' <summary>
    ''' Appends ADET placeholder rows with zero amounts, empty text and 31.12.1900 dates. An ADET of
    ''' 0 adds none. Every new row gets the current eb_sira, which is not advanced here, and a_tur,
    ''' a_id, a_sira and the other unlisted columns are left unset.
    ''' </summary>
    Sub SATIR_EKLEx(ByVal ADET As Integer)
        ' The array runs from 0 to ADET. Slot 0 stays unused because the loop starts at 1.
        Dim deg(ADET) As DataRow
        Dim i As Integer
        For i = 1 To ADET
            deg(i) = tablo.NewRow()
            deg(i).Item("bos") = ""
            deg(i).Item("sira") = eb_sira
            deg(i).Item("a_gun") = 0
            deg(i).Item("a_ttarih") = "31.12.1900"
            deg(i).Item("a_borcu") = 0
            deg(i).Item("a_otarih") = "31.12.1900"
            deg(i).Item("a_odenen") = 0
            deg(i).Item("a_odetur") = ""
            deg(i).Item("a_kalan") = 0
            deg(i).Item("a_ack") = ""
            tablo.Rows.Add(deg(i))
        Next
    End Sub
    ''' <summary>
    ''' Defines XGrid3's nine columns in order, bound to the fields a_otur through a_osira. All are
    ''' unsortable and share one bold font. X_Tasarim_Yukle runs only after every column has been
    ''' added.
    ''' </summary>
    Sub X_GRID3_olustur()
        Dim bF9 As New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Bold)
        XGrid3.X_Kolon_Ekle("T", 0, "Tahsil Tur_Id", "a_otur", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 1, "Tahsil Id", "a_oid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 2, "Tahsil Türü", "a_adi", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 3, "Tarih", "a_otarih", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 4, "Tutar", "a_odenen", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Red, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 5, "Evrak Tür_Id", "a_tur", 20, 5, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 6, "Evrak Id", "a_id", 20, 5, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 7, "Evrak Sıra", "a_sira", 20, 5, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Kolon_Ekle("T", 8, "Evrak Tahsil Sıra", "a_osira", 20, 5, "0", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid3.X_Tasarim_Yukle()
    End Sub
    ''' <summary>
    ''' Builds a two-column layout for XGrid4: the collection date and the Odeme_Top amount, in the
    ''' same font and style as XGrid3.
    ''' </summary>
    Sub X_GRID4_olustur()
        Dim bF9 As New System.Drawing.Font("Arial", 10, System.Drawing.FontStyle.Bold)
        XGrid4.X_Kolon_Ekle("T", 0, "Tahsil Tarihi", "a_otarih", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid4.X_Kolon_Ekle("T", 1, "Tahsil Tutarı", "Odeme_Top", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Red, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid4.X_Tasarim_Yukle()
    End Sub
    ''' <summary>
    ''' Adds ten columns to tablo1 and binds it to DG1 through a read-only table style. Columns.Add
    ''' throws on a duplicate name, so this may run only once per tablo1.
    ''' </summary>
    Sub DG1_Olustur()
        Dim dgc(9) As DataGridTextBoxColumn
        tablo1.Columns.Add("a_bos", GetType(String))
        tablo1.Columns.Add("a_tur", GetType(Double))
        tablo1.Columns.Add("a_id", GetType(Double))
        tablo1.Columns.Add("a_sira", GetType(Double))
        tablo1.Columns.Add("a_osira", GetType(Double))
        tablo1.Columns.Add("a_ttarih", GetType(String))
        tablo1.Columns.Add("a_otarih", GetType(String))
        tablo1.Columns.Add("a_odenen", GetType(Double))
        tablo1.Columns.Add("a_tutar", GetType(Double))
        tablo1.Columns.Add("a_otur", GetType(Double))
        DG1.ReadOnly = True
        Dim tablosytl As New DataGridTableStyle
        With tablosytl
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .AllowSorting = False
            .AlternatingBackColor = Color.LightSteelBlue
            .BackColor = Color.White
            .ForeColor = Color.DimGray
            .GridLineColor = Color.DimGray
            .HeaderBackColor = Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = Color.Lavender
            .SelectionBackColor = Color.DimGray
            .SelectionForeColor = Color.White
            .MappingName = ""
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With
        ' The key fields a_bos, a_tur, a_id, a_sira, a_osira and a_otur get width 0. This hides
        ' them while keeping them bound, so only the two dates and two amounts are visible.
        dgc(0) = New DataGridTextBoxColumn()
        dgc(0).HeaderText = "Boş"
        dgc(0).MappingName = "a_bos"
        dgc(0).Width = 0
        dgc(0).NullText = ""
        tablosytl.GridColumnStyles.Add(dgc(0))
        dgc(1) = New DataGridTextBoxColumn()
        dgc(1).HeaderText = "tur"
        dgc(1).MappingName = "a_tur"
        dgc(1).Width = 0
        dgc(1).NullText = ""
        tablosytl.GridColumnStyles.Add(dgc(1))
        dgc(2) = New DataGridTextBoxColumn()
        dgc(2).HeaderText = "id"
        dgc(2).MappingName = "a_id"
        dgc(2).Width = 0
        dgc(2).NullText = "0"
        tablosytl.GridColumnStyles.Add(dgc(2))
        dgc(3) = New DataGridTextBoxColumn()
        dgc(3).HeaderText = "sira"
        dgc(3).MappingName = "a_sira"
        dgc(3).Width = 0
        dgc(3).NullText = ""
        tablosytl.GridColumnStyles.Add(dgc(3))
        dgc(4) = New DataGridTextBoxColumn()
        dgc(4).HeaderText = "osira"
        dgc(4).MappingName = "a_osira"
        dgc(4).Width = 0
        dgc(4).NullText = ""
        dgc(4).Alignment = HorizontalAlignment.Right
        ' a_osira, a_odenen and a_tutar are right-aligned and shown with two decimals and
        ' thousands grouping.
        dgc(4).Format = "###,###.00"
        tablosytl.GridColumnStyles.Add(dgc(4))
        dgc(5) = New DataGridTextBoxColumn()
        dgc(5).HeaderText = "Tak.Tar."
        dgc(5).MappingName = "a_ttarih"
        dgc(5).Width = 80
        dgc(5).NullText = ""
        tablosytl.GridColumnStyles.Add(dgc(5))
        dgc(6) = New DataGridTextBoxColumn()
        dgc(6).HeaderText = "Ödenen Tar._"
        dgc(6).MappingName = "a_otarih"
        dgc(6).Width = 80
        dgc(6).NullText = ""
        tablosytl.GridColumnStyles.Add(dgc(6))
        dgc(7) = New DataGridTextBoxColumn()
        dgc(7).HeaderText = "Ödenen Tutar_"
        dgc(7).MappingName = "a_odenen"
        dgc(7).Width = 110
        dgc(7).NullText = ""
        dgc(7).Alignment = HorizontalAlignment.Right
        dgc(7).Format = "###,###.00"
        tablosytl.GridColumnStyles.Add(dgc(7))
        dgc(8) = New DataGridTextBoxColumn()
        dgc(8).HeaderText = "Taksit Tutarı_"
        dgc(8).MappingName = "a_tutar"
        dgc(8).Width = 110
        dgc(8).NullText = ""
        dgc(8).Alignment = HorizontalAlignment.Right
        dgc(8).Format = "###,###.00"
        tablosytl.GridColumnStyles.Add(dgc(8))
        dgc(9) = New DataGridTextBoxColumn()
        dgc(9).HeaderText = "Ödeme Tür Id"
        dgc(9).MappingName = "a_otur"
        dgc(9).Width = 0
        dgc(9).NullText = "0"
        tablosytl.GridColumnStyles.Add(dgc(9))

        ' The style is registered first, so the grid already has it when tablo1 is bound as the
        ' data source.
        DG1.TableStyles.Add(tablosytl)
        DG1.DataSource = tablo1
    End Sub
End Class
