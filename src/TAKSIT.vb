Imports eyaz
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR

Partial Public Class TAKSIT
    Inherits System.Windows.Forms.Form

    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents L_BORC_TOPLAMI As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Count of rows loaded by taksit_oku, and the value SATIR_EKLE writes into the sira column of
    ''' new rows.
    ''' </summary>
    Public eb_sira As Int64
    Public KASA_ID As Int64
    ''' <summary>
    ''' Reference date for the average maturity; it is converted to Date implicitly, so it must hold
    ''' text that parses as a date.
    ''' </summary>
    Public EV_TARIH As String
    ''' <summary>
    ''' Set to True only while this class writes grid cells itself, and reset to False right after
    ''' each batch of writes.
    ''' </summary>
    Public SW As Boolean
    ''' <summary>
    ''' Reloads the plan from the takdet table, ordered by a_gun, replacing every grid row. Start
    ''' date, down payment and maturity difference are read from the first row only; the later rows
    ''' only add grid lines.
    ''' </summary>
    Public Sub taksit_oku()
        Dim mevcut As String = ""
        Dim T1 As DataTable
        Dim SIRA As Integer = 0
        mevcut = ""
        T1 = New DataTable
        mevcut = "SELECT a_tur, a_id, a_sira, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_odenen, a_vadefark"
        mevcut = mevcut & " FROM " & KUL.tper & "takdet "
        mevcut = mevcut & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
        mevcut = mevcut & " ORDER BY a_gun"
        T1 = SQL_TABLO(mevcut, "T", False, False, False)
        ' Selecting all rows and deleting them empties the grid, so repeated loads never stack
        ' rows.
        XGrid1.GridView1.SelectAll()
        XGrid1.GridView1.DeleteSelectedRows()
        eb_sira = 0
        For SIRA = 0 To T1.Rows.Count - 1
            eb_sira = eb_sira + 1
            If eb_sira = 1 Then
                TbTarih1.TextBox1.Text = KTAR(Trim(NULA(T1, SIRA, "a_tbtarih")))
                TN_Pesin.TextBox1.Text = Format(NULD(T1, SIRA, "a_pesinat"), "###,###.00")
                ' The Tag keeps the unformatted number, since the Text holds thousands separators.
                TN_Pesin.TextBox1.Tag = NULD(T1, SIRA, "a_pesinat")

                L_Vade_Farki.Text = Format(NULD(T1, SIRA, "a_vadefark"), "###,###.00")
                L_Vade_Farki.Tag = NULD(T1, SIRA, "a_vadefark")

            End If
            SW = True
            XGrid1.GridView1.AddNewRow()
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "sira", eb_sira)
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_gun", NULN(T1, SIRA, "a_gun"))
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_ttarih", KTAR(Trim(NULA(T1, SIRA, "a_ttarih"))))
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_borcu", NULD(T1, SIRA, "a_borcu"))
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_odenen", NULD(T1, SIRA, "a_odenen"))
            SW = False
        Next

        ' Refreshes the totals and the average maturity from the rows just written.
        Toplam_Hesapla()

        Try
            ' The installment count follows the number of rows loaded; TAKSIT_Load later sets it
            ' back to 1.
            TN_TakSay.TextBox1.Text = XGrid1.GridView1.RowCount
        Catch ex As Exception
            TN_TakSay.TextBox1.Text = "0"
        End Try

    End Sub
    ''' <summary>
    ''' Weighted average maturity: each amount is multiplied by its day distance from EV_TARIH, and
    ''' the sum is divided by the total amount. The down payment counts with the date in TbTarih2.
    ''' Example: no down payment, 1000 due at day 30 and 1000 at day 60 gives 90000 / 2000 = 45
    ''' days.
    ''' </summary>
    Public Sub Ortalama_Vade_Hesapla()
        Dim Vade As Date
        Dim Tarih As Date
        Dim VadeDeger As Double = 0
        Dim VadeGun As Int64 = 0
        Dim GR_Top As Double = 0
        Dim BK_Top As Double = 0

        Vade = EV_TARIH
        If TN_Pesin.D_Deger <> 0 Then
            Tarih = TbTarih2.TextBox1.Text
            VadeDeger = TN_Pesin.D_Deger
            VadeGun = DateDiff(DateInterval.Day, Vade, Tarih)
            GR_Top = GR_Top + (VadeDeger * VadeGun)
            BK_Top = BK_Top + VadeDeger
        End If

        For i As Integer = 0 To XGrid1.RowCount - 1
            Tarih = NULA(XGrid1, i, "a_ttarih")
            VadeDeger = NULD(XGrid1, i, "a_borcu")
            VadeGun = DateDiff(DateInterval.Day, Vade, Tarih)
            GR_Top = GR_Top + (VadeDeger * VadeGun)
            BK_Top = BK_Top + VadeDeger
        Next

        ' An empty grid shows zero even when a down payment exists. A zero amount total would
        ' otherwise divide by zero.
        If XGrid1.RowCount <= 0 OrElse BK_Top = 0 Then
            L_ORT_VGUN.Text = "0"
            L_ORT_VTAR.Text = "../../...."
        Else
            ' Assigning the Double quotient to Int64 rounds it to a whole number of days.
            VadeGun = GR_Top / BK_Top
            L_ORT_VGUN.Text = VadeGun
            L_ORT_VTAR.Text = DateAdd(DateInterval.Day, VadeGun, Vade)
        End If

    End Sub
    ''' <summary>
    ''' Sums the a_borcu and a_odenen columns into the labels. The remaining total is the
    ''' installment total minus the paid total. It always ends by recomputing the average maturity,
    ''' so any caller gets both.
    ''' </summary>
    Public Sub Toplam_Hesapla()
        Dim SIRA As Integer
        Dim T_TOP As Double = 0
        Dim O_TOP As Double = 0

        L_Tak_Top.Text = "0"
        L_Odeme_Top.Text = "0"
        L_Ode_Top.Text = "0"
        L_Kal_Top.Text = "0"

        For SIRA = 0 To XGrid1.RowCount - 1
            T_TOP = T_TOP + XGrid1.X_NULD(SIRA, "a_borcu")
            O_TOP = O_TOP + XGrid1.X_NULD(SIRA, "a_odenen")
        Next

        L_Tak_Top.Text = Format(T_TOP, "###,###.00")
        L_Odeme_Top.Text = Format(O_TOP, "###,###.00")
        ' L_Odeme_Top and L_Ode_Top both show the paid total; Button2_Click reads L_Odeme_Top to
        ' block changes to a plan with payments.
        L_Ode_Top.Text = Format(O_TOP, "###,###.00")
        L_Kal_Top.Text = Format(T_TOP - O_TOP, "###,###.00")

        Ortalama_Vade_Hesapla()
    End Sub
    ''' <summary>
    ''' Splits the debt over the rows by the day of the month chosen in ComboBox1. It only rewrites
    ''' rows that already exist, so their number comes from the grid, not from the installment
    ''' count. Every row's paid amount is reset to zero.
    ''' </summary>
    Public Sub TAKSIT_BOL_GUN()


        Dim ILK_BAS As String = ""
        Dim ILK_TARIH As String = ""
        Dim ESK_TARIH As String = ""
        Dim AY_SAY As Int64
        Dim TUT As Double
        Dim PESIN As Double
        Dim SON_TUT As Double
        Dim GUN_SAY As Int64
        Dim SIRA As Int32
        Dim SON_TARIH As Date
        Dim BAS_TARIH As Date

        Dim YENI_TAKSIT_SAYISI As Int32

        Dim SATIRLARIN_TOPLAMI As Double = 0
        Dim KALAN_TAKSIT_C As Double = 0

        ILK_BAS = TbTarih1.TextBox1.Text
        AY_SAY = Val(ComboBox1.Text)

        YENI_TAKSIT_SAYISI = TN_TakSay.L_Deger

        TUT = Val(V_SIL(L_BORC_TOPLAMI.Text))
        PESIN = TN_Pesin.D_Deger

        ' Amount to spread: debt total minus down payment plus maturity difference.
        TUT = TUT - PESIN
        TUT = TUT + Val(V_SIL(L_Vade_Farki.Text))

        ' A typed installment amount takes priority; otherwise the amount is divided evenly by the
        ' installment count.
        If TN_TakTut.D_Deger <> 0 Then
            SON_TUT = TN_TakTut.D_Deger
        Else
            SON_TUT = TUT / YENI_TAKSIT_SAYISI
        End If

        ' The first two characters of the dd.MM.yyyy start text are its day. If the start day is
        ' past the chosen day, the text is passed to AY_ARTTIR with the combo value. Otherwise
        ' only the day is replaced, zero-padded: start day 05 with day 7 chosen gives "07"
        ' followed by the original ".MM.yyyy".
        If Val(ILK_BAS.Substring(0, 2)) > Val(ComboBox1.Text) Then
            ILK_BAS = AY_ARTTIR(ILK_BAS, AY_SAY)
        Else
            If Val(ComboBox1.Text) < 10 Then
                ILK_BAS = "0" & ComboBox1.Text & ILK_BAS.Substring(2, 8)
            Else
                ILK_BAS = ComboBox1.Text & ILK_BAS.Substring(2, 8)
            End If
        End If

        ILK_TARIH = ILK_BAS
        ESK_TARIH = ILK_TARIH

        GUN_SAY = 0
        SON_TARIH = ILK_TARIH
        BAS_TARIH = TbTarih1.TextBox1.Text
        ' Day count from the start date to the first due date.
        GUN_SAY = GUN_SAY + DateDiff(DateInterval.Day, BAS_TARIH, SON_TARIH)

        SW = True
        ' SIRA is still zero here, so this writes row 0, which the loop below writes again.
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_gun", GUN_SAY)
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_ttarih", ILK_TARIH)
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_borcu", SON_TUT)
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_odenen", 0)
        SW = False

        ' Each pass stamps the current due date and its day distance from the start date. It then
        ' moves both date variables on through AY_ARTTIR for the next row.
        For SIRA = 0 To XGrid1.RowCount - 1

            SON_TARIH = ESK_TARIH
            BAS_TARIH = TbTarih1.TextBox1.Text
            GUN_SAY = DateDiff(DateInterval.Day, BAS_TARIH, SON_TARIH)

            SW = True
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_gun", GUN_SAY)
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_ttarih", ILK_TARIH)
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_borcu", SON_TUT)
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_odenen", 0)
            SW = False

            ESK_TARIH = AY_ARTTIR(ILK_TARIH, AY_SAY)
            ILK_TARIH = ESK_TARIH

            SATIRLARIN_TOPLAMI = SATIRLARIN_TOPLAMI + SON_TUT
            KALAN_TAKSIT_C = TUT - SATIRLARIN_TOPLAMI

        Next
        Toplam_Hesapla()

        Dim DD_T As Double = 0
        Dim DD_O As Double = 0
        Dim DD_O_F As Double = 0

        ' Any gap between L_BORC_TOPLAMI plus L_Vade_Farki and the down payment plus the remaining
        ' total is added to the last row. L_Kal_Top is read back as formatted text, so the gap is
        ' measured at two decimals. This target includes L_Vade_Farki, as TUT above did.
        DD_T = Val(V_SIL(L_BORC_TOPLAMI.Text)) + Val(V_SIL(L_Vade_Farki.Text))
        DD_O = Val(V_SIL(L_Kal_Top.Text))
        DD_O_F = DD_T - ((TN_Pesin.D_Deger + DD_O))

        ' Example: three rows at a typed 333.33 against a debt of 1000 leave 999.99, so the 0.01
        ' gap lifts the last row to 333.34 and the totals are redone.
        If DD_O_F <> 0 Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(XGrid1.RowCount - 1, "a_borcu", XGrid1.X_NULD(XGrid1.RowCount - 1, "a_borcu") + DD_O_F)
            SW = False
            Toplam_Hesapla()
        End If

    End Sub
    ''' <summary>
    ''' Splits the debt over the existing rows at a fixed step of days taken from TextBox2. Row i
    ''' (from zero) falls (i+1) steps after the start date: a step of 30 gives days 30, 60 and 90.
    ''' Unlike TAKSIT_BOL_GUN, the maturity difference is not added to the amount.
    ''' </summary>
    Public Sub TAKSIT_BOL_GUN_SAY()

        Dim ILK_BAS As String = ""
        Dim ILK_TARIH As String = ""
        Dim AY_SAY As Int64
        Dim TUT As Double
        Dim PESIN As Double
        Dim SON_TUT As Double
        Dim GUN_SAY As Int64
        Dim SIRA As Int32
        Dim SON_TARIH As Date
        Dim BAS_TARIH As Date

        Dim YENI_TAKSIT_SAYISI As Int32

        Dim KALAN_TAKSIT_C As Double
        Dim SATIRLARIN_TOPLAMI As Double

        ILK_BAS = TbTarih1.TextBox1.Text
        AY_SAY = Val(TextBox2.Text)

        YENI_TAKSIT_SAYISI = TN_TakSay.L_Deger

        TUT = Val(V_SIL(L_BORC_TOPLAMI.Text))
        PESIN = TN_Pesin.D_Deger
        TUT = TUT - PESIN

        If TN_TakTut.D_Deger <> 0 Then
            SON_TUT = TN_TakTut.D_Deger
        Else
            SON_TUT = TUT / YENI_TAKSIT_SAYISI
        End If

        ILK_TARIH = ILK_BAS

        GUN_SAY = 0
        SON_TARIH = ILK_TARIH
        BAS_TARIH = TbTarih1.TextBox1.Text

        SW = True
        ' SIRA is zero and GUN_SAY is zero, so row 0 gets the start date; the loop overwrites it.
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_gun", GUN_SAY)
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_ttarih", ILK_TARIH)
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_borcu", SON_TUT)
        XGrid1.GridView1.SetRowCellValue(SIRA, "a_odenen", 0)
        SW = False

        For SIRA = 0 To XGrid1.RowCount - 1

            SON_TARIH = ILK_TARIH
            BAS_TARIH = TbTarih1.TextBox1.Text
            ' Days add up per row and each date is the start date plus the running total, so month
            ' lengths do not shift the step.
            GUN_SAY = GUN_SAY + AY_SAY
            ILK_TARIH = DateAdd(DateInterval.Day, GUN_SAY, BAS_TARIH)

            SW = True
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_gun", GUN_SAY)
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_ttarih", ILK_TARIH)
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_borcu", SON_TUT)
            XGrid1.GridView1.SetRowCellValue(SIRA, "a_odenen", 0)
            SW = False

            SATIRLARIN_TOPLAMI = SATIRLARIN_TOPLAMI + SON_TUT
            KALAN_TAKSIT_C = TUT - SATIRLARIN_TOPLAMI

        Next

        ' With a typed amount, what the rows leave uncovered goes to the last row. Example: 1000
        ' to spread, 300 typed, three rows leaves 100, so the last row becomes 400.
        If TN_TakTut.D_Deger <> 0 Then
            If KALAN_TAKSIT_C <> 0 Then

                SW = True
                XGrid1.GridView1.SetRowCellValue(XGrid1.RowCount - 1, "a_borcu", XGrid1.X_NULD(XGrid1.RowCount - 1, "a_borcu") + KALAN_TAKSIT_C)
                SW = False

            End If
        End If

        Toplam_Hesapla()

        Dim DD_T As Double = 0
        Dim DD_O As Double = 0
        Dim DD_O_F As Double = 0

        ' Unlike TAKSIT_BOL_GUN, this target excludes the maturity difference, so the rows plus
        ' the down payment are matched to the bare debt total.
        DD_T = Val(V_SIL(L_BORC_TOPLAMI.Text))
        DD_O = Val(V_SIL(L_Kal_Top.Text))
        DD_O_F = DD_T - ((TN_Pesin.D_Deger + DD_O))

        If DD_O_F <> 0 Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(XGrid1.RowCount - 1, "a_borcu", XGrid1.X_NULD(XGrid1.RowCount - 1, "a_borcu") + DD_O_F)
            SW = False
            Toplam_Hesapla()
        End If

    End Sub
    ''' <summary>
    ''' Appends ADET blank rows dated at the start date with zero day and amounts. It then focuses
    ''' the day cell of the last row so editing can begin there. With ADET zero or less no row is
    ''' added, but focus still moves.
    ''' </summary>
    Public Sub SATIR_EKLE(ByVal ADET As Int32)
        Dim ADIM As Int32
        For ADIM = 1 To ADET
            SW = True
            XGrid1.GridView1.AddNewRow()
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "sira", eb_sira)
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_gun", 0)
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_ttarih", TbTarih1.TextBox1.Text)
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_borcu", 0)
            XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_odenen", 0)
            SW = False
        Next
        XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount - 1
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("a_gun")
    End Sub
    ''' <summary>
    ''' Defines the five bound columns. Their names must match the field names every other method
    ''' reads and writes through SetRowCellValue and X_NULD. Grid columns are added with
    ''' X_Kolon_Ekle before the table is bound as the data source.
    ''' </summary>
    Public Sub XGrid1_Olustur()
        Dim data As DataTable = New DataTable()
        data.Columns.Add("sira", GetType(Int64))
        data.Columns.Add("a_gun", GetType(Int64))
        data.Columns.Add("a_ttarih", GetType(Date))
        data.Columns.Add("a_borcu", GetType(Double))
        data.Columns.Add("a_odenen", GetType(Double))

        Dim kfont As New System.Drawing.Font("Arial", 8.0!, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 0, "Sıra", "sira", 20, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kfont)
        XGrid1.X_Kolon_Ekle("HM", 1, "Gün", "a_gun", 80, 3, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kfont)
        XGrid1.X_Kolon_Ekle("TAR", 2, "Tarih", "a_ttarih", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kfont)
        XGrid1.X_Kolon_Ekle("HM", 3, "Taksit Tutarı", "a_borcu", 120, 20, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kfont)
        XGrid1.X_Kolon_Ekle("HM", 4, "Ödenen Tutarı", "a_odenen", 120, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, kfont)

        XGrid1.X_Tasarim_Yukle()

        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25

        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        ' Multi-select in cell mode is what lets SelectAll followed by DeleteSelectedRows clear
        ' the grid elsewhere.
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()

        XGrid1.DataSource = data
    End Sub
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Closing disposes the form outright.
        Me.Dispose()
    End Sub
    Private Sub TAKSIT_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Any exception from setting focus is ignored.
            TbTarih1.Focus()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TAKSIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mevcut As String = ""
        Dim T1 As DataTable

        ' The grid must exist before taksit_oku writes rows into it.
        XGrid1_Olustur()
        ' Each input is passed the controls after and before it in the order start date, count,
        ' down payment, amount, Button1.
        TbTarih1.Yukle2("BasTar", TN_TakSay, TbTarih1, Color.Blue, Color.WhiteSmoke, Color.Blue, Color.White, 10, TTAR.TARIH, Me)
        TN_TakSay.Yukle2("TN_TakSay", TN_Pesin, TbTarih1, Color.Blue, Color.WhiteSmoke, Color.Blue, Color.White, 20, 1, Me)
        TN_Pesin.Yukle2("TN_Pesin", TN_TakTut, TN_TakSay, Color.Blue, Color.WhiteSmoke, Color.Blue, Color.White, 20, "", Me)
        TN_TakTut.Yukle2("TN_TakTut", Button1, TN_Pesin, Color.Blue, Color.WhiteSmoke, Color.Blue, Color.White, 20, "", Me)


        ComboBox2.Items.Clear()
        ' Payment source choices; index 0, 1 and 2 are the ones the down-payment lookup below
        ' selects.
        ComboBox2.Items.Add("Yok")
        ComboBox2.Items.Add("Kasa")
        ComboBox2.Items.Add("Banka")
        ComboBox2.SelectedIndex = 0

        ComboBox1.Items.Clear()
        ' ComboBox1 offers the day numbers 1 to 31 used by TAKSIT_BOL_GUN.
        For i As Int32 = 1 To 31
            ComboBox1.Items.Add(i)
        Next
        ComboBox1.SelectedIndex = 0

        taksit_oku()

        ' Without a cash register for the user the form is disposed after the message, and nothing
        ' below runs.
        If KUL.ID_KASA = 0 Then
            SORU("Dikkat!!!", "Kullanıcının Kasa Tanımları Yapılmamıştır.Lütfen Kullanıcı Tanımlarından Kullanıcıya Bir Kasa Tanıtınız.", "T")
            Me.Dispose()
            Exit Sub
        End If
        KASA_ID = KUL.ID_KASA

        Me.Text = Me.Text & "               Kasa :" & VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_adi", KASA_ID)
        Lisan_Yukle("T-SET", Me)

        TbTarih2.Enabled = True
        TN_Pesin.Enabled = True
        BT_Bul.Enabled = True
        ComboBox2.Enabled = True

        mevcut = "Select a_tur, a_id, a_tarih, a_mebla, a_kasa_id, a_banka_id"
        mevcut = mevcut & " FROM " & KUL.tper & "nakitgc"
        ' The down-payment entry is found by a key made from the record type and id, limited to
        ' types 29 and 65; only the first row returned is used.
        mevcut = mevcut & " WHERE (a_yer = N'TPK-" & Val(FTUR.Tag) & "/" & Val(K_ID.Tag) & "') AND (a_tur IN(29,65))"

        T1 = SQL_TABLO(mevcut, "T", False, False, False)

        If T1.Rows.Count > 0 Then
            Select Case NULN(T1, 0, "a_tur")
                Case 29
                    ComboBox2.SelectedIndex = 1
                    L_BanKas.Tag = NULN(T1, 0, "a_kasa_id")
                    L_BanKas.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_adi", Val(L_BanKas.Tag))
                Case 65
                    ComboBox2.SelectedIndex = 2
                    L_BanKas.Tag = NULN(T1, 0, "a_banka_id")
                    L_BanKas.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_adi", Val(L_BanKas.Tag))
                    Dim Dekontlar As New XBanka_Dekontlari
                    ' For a bank entry whose voucher is found with V18_Bloke not equal to 1, the
                    ' down payment date, amount, lookup button and source choice are locked.
                    If Dekontlar.Dekont_Bul(NULN(T1, 0, "a_tur"), NULN(T1, 0, "a_id")) = True Then
                        If Dekontlar.V18_Bloke <> 1 Then
                            TbTarih2.Enabled = False
                            TN_Pesin.Enabled = False
                            BT_Bul.Enabled = False
                            ComboBox2.Enabled = False
                        End If
                    End If
            End Select
            ' These values replace the start date and down payment shown by taksit_oku.
            TbTarih2.TextBox1.Text = NULA(T1, 0, "a_tarih")
            TN_Pesin.TextBox1.Text = Format(NULD(T1, 0, "a_mebla"), "###,###.00")
            TN_Pesin.TextBox1.Tag = NULD(T1, 0, "a_mebla")
        Else
            TN_Pesin.TextBox1.Text = "0"
            TN_Pesin.TextBox1.Tag = "0"
            ComboBox2.SelectedIndex = 0
        End If

        ' Resets the installment count to 1 after taksit_oku set it to the row count.
        TN_TakSay.TextBox1.Text = 1

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A plan with any paid amount cannot be cleared; L_Odeme_Top comes from Toplam_Hesapla.
        If Val(V_SIL(L_Odeme_Top.Text)) <> 0 Then
            SORU("Uyarı", "Ödeme yapılmış plan değiştirilemez. Önce ödemeleri iptal edin.", "T")
            Exit Sub
        End If

        XGrid1.GridView1.SelectAll()
        XGrid1.GridView1.DeleteSelectedRows()
        Toplam_Hesapla()
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Keys that filtre_s rejects are swallowed before they reach the box.
        If filtre_s(TextBox2, e.KeyChar) = False Then e.Handled = True : Exit Sub
    End Sub
    Private Sub RadioButton1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton1.KeyPress
        ' Enter moves focus from RadioButton1 to ComboBox1, and the key is marked handled so it
        ' goes no further.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ComboBox1.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves on to RadioButton2, the second step of the same chain.
            RadioButton2.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub RadioButton2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RadioButton2.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter ends the chain in TextBox2, where the day step for TAKSIT_BOL_GUN_SAY is
            ' typed.
            TextBox2.Focus()
            e.Handled = True
        End If
    End Sub

End Class
