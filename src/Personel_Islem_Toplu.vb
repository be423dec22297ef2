' Windows form for entering, editing, listing and deleting batches of personnel cash movements.
' One header row in personelgc_mas groups many nakitgc rows, and personelgc_det links each of
' those rows back to its header. The first tab lists headers by date range. The second tab edits
' one batch held in DTPer and bound to DGV1, with KKON.Tag holding the header id (empty or 0 for a
' new batch). Cell edits pass through DGV1_XGrid_CellValueChanged, which resolves codes to ids and
' recalculates the balance text; the SW flag makes it ignore the events raised by its own cell
' writes. Saving validates every row, writes the header, removes an edited batch's old movements
' with Odeme_Sil_Toplu and then inserts fresh ones with Odeme_Kaydet, which also posts a
' TERS_ISLEM entry for cash-box or bank payments.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4.Screen
Imports eyaz.eyazdll4
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports system.Globalization
Imports DevExpress.XtraSplashScreen

Public Class Personel_Islem_Toplu
    ''' <summary>
    ''' Rows of the batch being edited, bound to DGV1. Throughout the form, grid row handles are
    ''' used directly as indexes into this table. That holds only while the grid stays unsorted and
    ''' unfiltered, which the load handler arranges with NotSortable columns and Filtre_Kapat. In
    ''' YENI mode Personel_Getir replaces this instance with a query result, so the schema built at
    ''' load is not always the one in use.
    ''' </summary>
    Dim DTPer As New DataTable

    ''' <summary>
    ''' Returns to the list tab, refreshes the list and tries to reselect the row that was selected
    ''' before. The reselection is by index only, so after the refresh a different header may sit at
    ''' that position.
    ''' </summary>
    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        ' TAB_IZIN is raised only for the moment the code itself switches tabs and is lowered
        ' right after; the same pattern is used wherever the form changes tabs.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(0)
        TAB_IZIN = False
        Dim Satir As Integer = 0
        Try
            ' The selected-row read is wrapped in Try because it can fail on an empty grid; the
            ' fallback index is 0.
            Satir = XGrid1.X_Secili_Satir
        Catch ex As Exception
            Satir = 0
        End Try

        ' Re-runs the header query for the current date range and description filter before the
        ' row is reselected.
        Button2.PerformClick()

        Try
            XGrid1.GridView1.ClearSelection()
            XGrid1.X_Secili_Satir = Satir
            Me.XGrid1.Focus()
            ' Any failure here, for example when the list now has fewer rows than the saved index,
            ' is swallowed and the selection is simply lost.
            XGrid1.GridView1.SelectRow(Satir)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-entrancy guard for DGV1_XGrid_CellValueChanged. Code that writes cells through
    ''' SetRowCellValue sets it to True first, so the change events those writes raise return at
    ''' once instead of running lookups again. It must be reset to False afterwards, or every later
    ''' user edit is ignored.
    ''' </summary>
    Public SW As Boolean = False
    Public TAB_IZIN As Boolean = False

    ''' <summary>
    ''' Builds the three lookup tables behind the grid combos, defines the columns of both grids,
    ''' configures DGV1, fills the date filters with today and gives DTPer its column schema. It
    ''' runs once, before any batch is loaded.
    ''' </summary>
    Private Sub Personel_Islem_Toplu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Sorgu As String

        Dim DT As New DataTable

        Dim DTODT As New DataTable

        Dim DTSube As New DataTable

        Sorgu = ""
        ' Document-type lookup: maxid rows whose a_tur is 'PIFIS', with a_id exposed as a_tur so
        ' the combo's value matches the grid column of the same name.
        Sorgu = "Select  a_id as a_tur,  a_adi"
        Sorgu = Sorgu & " From " & tper & "maxid"
        Sorgu = Sorgu & " Where  a_tur = N'PIFIS'"
        Sorgu = Sorgu & " Order By a_adi"
        DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

        ' Branch lookup limited to the branches linked to the current user KOD through sube_kul.
        ' The Şube combo therefore offers only those branches.
        Sorgu = "SELECT SB.a_id as a_sube, SB.a_adi"
        Sorgu = Sorgu & " FROM "
        Sorgu = Sorgu & " " & tfrm & "sube_kul AS SBKUL INNER JOIN"
        Sorgu = Sorgu & " " & tfrm & "sube AS SB ON SBKUL.a_subeid = SB.a_id"
        Sorgu = Sorgu & " WHERE(SBKUL.a_userid = " & KOD & ")"
        DTSube = SQL_TABLO_2005(B_SQL, Sorgu, "T", X_ON, X_ON, X_ON, X_ON)

        ' Fixed payment-type lookup: 0, 1 and 2, with display names taken from Sozlukde_Bul in the
        ' current language. These three values are the only a_ode_tur codes the rest of the form
        ' handles.
        DTODT.Columns.Add("a_ode_tur", GetType(Integer))
        DTODT.Columns.Add("a_adi", GetType(String))

        DTODT.Rows.Add(0, Sozlukde_Bul("Normal", L_LISAN))
        DTODT.Rows.Add(1, Sozlukde_Bul("Kasa", L_LISAN))
        DTODT.Rows.Add(2, Sozlukde_Bul("Banka", L_LISAN))

        Dim Fondd As New Drawing.Font("Arial", 9, FontStyle.Bold)

        ' The list grid shows each header's id, date and description. Button4 reads a_id from the
        ' selected row to open that header.
        XGrid1.X_Kolon_Ekle("T", 0, " ", "a_id", 5, 5, "0", "", 4, X_ON, X_OFF, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        XGrid1.X_Kolon_Ekle("T", 3, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, X_ON, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        XGrid1.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 200, 100, "", "", 0, X_ON, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        XGrid1.X_Tasarim_Yukle()


        DGV1.X_Kolon_Ekle("T", 0, " ", "a_ngc_id", 5, 5, "0", "", 4, X_ON, X_OFF, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 1, " ", "a_gc", 5, 5, "0", "", 4, X_ON, X_OFF, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        ' "CBROO" columns are combos bound to the lookup tables built above. Belge Türü uses DT,
        ' Ödeme Türü uses DTODT and Şube uses DTSube; each stores the id column while showing
        ' a_adi.
        DGV1.X_Kolon_Ekle("CBROO", DT, 2, "Belge Türü", "a_tur", 200, 200, "", "", 0, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("TB", 3, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 100, 100, "", "", 0, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 5, "Personel_Id", "a_per_id", 20, 5, "0", "", 4, X_ON, X_OFF, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        ' The "BT" code columns take a button; pressing it raises DGV1_XGrid_But_Click. The id and
        ' name columns next to them are filled by CellValueChanged once a code is entered.
        DGV1.X_Kolon_Ekle("BT", 6, "Personel Kodu", "a_per_kod", 70, 20, "", "", 0, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 7, "Personel Adı", "a_per_adi", 150, 200, "", "", 0, X_ON, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 8, "Kalan Maas", "a_hakedis", 100, 100, "", "", 0, X_ON, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("CBROO", DTODT, 9, "Ödeme Türü", "a_ode_tur", 100, 80, "", "", 0, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 10, "KB_Id", "a_kb_id", 20, 5, "0", "", 4, X_ON, X_OFF, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("BT", 11, "Kasa/Banka Kodu", "a_kb_kod", 150, 20, "", "", 0, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 12, "Kasa/Banka Adı", "a_kb_adi", 150, 200, "", "", 0, X_ON, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("T", 13, "Tutar", "a_tutar", 150, 10, "0", "##,###.#0", 4, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        DGV1.X_Kolon_Ekle("CBROO", DTSube, 14, "Şube", "a_sube", 150, 20, "", "", 0, X_OFF, X_ON, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fondd)
        ' The narrow red S column is the end-of-row stop. Pressing Enter on it in
        ' DGV1_XGrid_KeyDown moves to the next row or adds a new one.
        DGV1.X_Kolon_Ekle("T", 15, "S", "S", 40, 40, "", "", 0, X_ON, X_ON, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, Fondd)


        DGV1.X_Tasarim_Yukle()

        DGV1.GridView1.OptionsView.ShowGroupPanel = False
        DGV1.GridView1.RowHeight = 25
        DGV1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' Multi-select in cell mode lets the Delete key in DGV1_XGrid_KeyDown act on several
        ' selected rows at once.
        DGV1.GridView1.OptionsSelection.MultiSelect = True
        DGV1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

        DGV1.Renk_Tayfi = True

        DGV1.MenuItem28.Enabled = False
        DGV1.Filtre_Kapat()

        ' Both list filter dates start at today, so the first Button2 query covers only today's
        ' headers.
        TB_TAR.TextBox1.Text = TTAR.TARIH
        TbTarih1.TextBox1.Text = TTAR.TARIH

        ' DTPer schema. The column names must match the grid field names above, because cells are
        ' read and written by name through both DTPer and DGV1.
        DTPer.Columns.Add("a_ngc_id", GetType(Integer))
        DTPer.Columns.Add("a_tur", GetType(Integer))
        DTPer.Columns.Add("a_gc", GetType(String))
        DTPer.Columns.Add("a_tarih", GetType(Date))
        DTPer.Columns.Add("a_ack", GetType(String))
        DTPer.Columns.Add("a_per_id", GetType(Integer))
        DTPer.Columns.Add("a_per_kod", GetType(String))
        DTPer.Columns.Add("a_per_adi", GetType(String))
        DTPer.Columns.Add("a_hakedis", GetType(String))
        DTPer.Columns.Add("a_ode_tur", GetType(Integer))
        DTPer.Columns.Add("a_kb_id", GetType(Integer))
        DTPer.Columns.Add("a_kb_kod", GetType(String))
        DTPer.Columns.Add("a_kb_adi", GetType(String))
        DTPer.Columns.Add("a_tutar", GetType(Double))
        DTPer.Columns.Add("a_sube", GetType(Integer))


    End Sub


    ''' <summary>
    ''' Fills DTPer for the edit tab and binds it to DGV1. "YENI" proposes one row per active
    ''' employee with a computed balance. "ESKI" rebuilds the saved rows of the header whose id is
    ''' in KKON.Tag. Any other argument leaves DTPer empty apart from the single blank row added at
    ''' the end.
    ''' </summary>
    Private Sub Personel_Getir(ByVal Y_E As String)
        Dim Sorgu As String = ""
        Dim Ix As Integer

        Dim DT2 As New DataTable
        Dim DT As New DataTable

        ' Cleared first so neither mode appends to a previous batch. In YENI mode the table is
        ' then replaced outright by the query result.
        DTPer.Rows.Clear()

        If Y_E = "YENI" Then

            Sorgu = ""
            ' Every proposed row starts as type 32 with 'C', zero amount, payment type 0 and no
            ' branch. a_ngc_id 0 marks the row as not yet saved for Odeme_Kaydet.
            Sorgu = "SELECT 0 as a_ngc_id, 32 AS a_tur, 'C' AS a_gc, GETDATE() AS a_tarih, '' AS a_ack, a_id AS a_per_id, a_kod AS a_per_kod, a_adi AS a_per_adi,'' as a_hakedis, 0 AS a_ode_tur, 0 AS a_kb_id, "
            Sorgu = Sorgu & " '' AS a_kb_kod, '' AS a_kb_adi, 0.00 AS a_tutar, 0 AS a_sube"
            Sorgu = Sorgu & " FROM " & tfrm & "personel"
            Sorgu = Sorgu & " WHERE a_statu = N'" & XL_Aktif & "'"
            DTPer = SQL_TABLO(Sorgu, "T", X_ON, X_ON, X_ON)

            ' For each employee the loop issues three SUM queries. The perhak total plus the
            ' type-81 nakitgc total is compared with the type 31/32 total. For example, 1,500 plus
            ' 500 gives 2,000; against 2,300 FARK is -300, so a_hakedis becomes 300 in the
            ' two-decimal grouped format followed by " (B)".
            For Ix = 0 To DTPer.Rows.Count - 1
                Dim KTUTAR As Double = 0
                Dim BTUTAR As Double = 0
                Dim FARK As Double = 0
                Sorgu = ""
                Sorgu = "SELECT SUM(a_tutar) AS Tutar"
                Sorgu = Sorgu + " FROM " + tfrm + "perhak"
                Sorgu = Sorgu + " WHERE (a_pid = " & NULN(DTPer, Ix, "a_per_id") & ") "
                DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)
                KTUTAR = NULD(DT, 0, "Tutar")

                Sorgu = "SELECT SUM(a_mebla) AS Tutar"
                Sorgu = Sorgu & " FROM " & tper & "nakitgc"
                Sorgu = Sorgu & " WHERE (a_tur = 81) AND (a_personel_id = " & NULN(DTPer, Ix, "a_per_id") & ") "
                DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)
                KTUTAR = KTUTAR + NULD(DT, 0, "Tutar")

                Sorgu = "SELECT SUM(a_mebla) AS Tutar"
                Sorgu = Sorgu & " FROM " & tper & "nakitgc"
                Sorgu = Sorgu & " WHERE (a_tur = 31 or a_tur = 32) AND (a_personel_id = " & NULN(DTPer, Ix, "a_per_id") & ") "
                DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)
                BTUTAR = NULD(DT, 0, "Tutar")
                FARK = KTUTAR - BTUTAR
                ' A positive difference gets " (A)" and a negative one its absolute value with "
                ' (B)". A zero difference leaves the query's empty string, and NULD is relied on
                ' to turn a SUM over no rows into 0.
                If FARK > 0 Then
                    DTPer.Rows(Ix).Item("a_hakedis") = Format(FARK, "##,###.#0") & " (A)"
                End If
                If FARK < 0 Then
                    DTPer.Rows(Ix).Item("a_hakedis") = Format(FARK * -1, "##,###.#0") & " (B)"
                End If
            Next
        End If


        ' Reads the saved detail rows of the header. The inner joins drop any detail row whose
        ' nakitgc row, maxid type or employee no longer exists.
        If Y_E = "ESKI" Then

            Sorgu = ""
            Sorgu = "SELECT  Personel_GC.a_tur, Personel_GC.a_ngc_id , NakitGC.a_gc, NakitGC.a_tarih, NakitGC.a_ack, Personel.a_id AS a_per_id, Personel.a_kod AS a_per_kod, Personel.a_adi AS a_per_adi, "
            Sorgu = Sorgu & " Personel_GC.a_hakedis, 0 AS a_ode_tur, 0 AS a_kb_id, '' AS a_kb_kod, '' AS a_kb_adi, NakitGC.a_mebla AS a_tutar, NakitGC.a_sube_id AS a_sube, NakitGC.a_odyer"
            Sorgu = Sorgu & " FROM  " & tfrm & "personelgc_det AS Personel_GC INNER JOIN"
            Sorgu = Sorgu & " " & tper & "nakitgc AS NakitGC ON Personel_GC.a_tur = NakitGC.a_tur AND Personel_GC.a_ngc_id = NakitGC.a_id INNER JOIN"
            Sorgu = Sorgu & " " & tper & "maxid AS MaxID ON NakitGC.a_tur = MaxID.a_id INNER JOIN"
            Sorgu = Sorgu & " " & tfrm & "personel AS Personel ON NakitGC.a_personel_id = Personel.a_id"
            ' Val turns an empty Tag into 0, which matches no header.
            Sorgu = Sorgu & " WHERE Personel_GC.a_mas_id=" & Val(KKON.Tag)
            DT2 = SQL_TABLO(Sorgu, "T", X_ON, X_ON, X_ON)

            ' Rows are appended one per result, so DTPer row Ix is always the row just added. That
            ' is why NULN(DTPer, Ix, ...) below reads the current row.
            For Ix = 0 To DT2.Rows.Count - 1
                DTPer.Rows.Add()
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_tur") = NULN(DT2, Ix, "a_tur")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_ngc_id") = NULN(DT2, Ix, "a_ngc_id")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_gc") = NULA(DT2, Ix, "a_gc")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_tarih") = NULA(DT2, Ix, "a_tarih")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_ack") = NULA(DT2, Ix, "a_ack")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_per_id") = NULN(DT2, Ix, "a_per_id")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_per_kod") = NULA(DT2, Ix, "a_per_kod")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_per_adi") = NULA(DT2, Ix, "a_per_adi")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_tutar") = NULD(DT2, Ix, "a_tutar")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_sube") = NULN(DT2, Ix, "a_sube")
                DTPer.Rows(DTPer.Rows.Count - 1).Item("a_hakedis") = NULA(DT2, Ix, "a_hakedis")

                ' a_odyer holds the literal text written by Odeme_Kaydet. It selects how the
                ' cash-box or bank columns are restored; any other value leaves a_ode_tur as the 0
                ' set by the query.
                Select Case NULA(DT2, Ix, "a_odyer")
                    Case "Kasa"
                        Sorgu = ""
                        Sorgu = "SELECT Kasa.a_id AS a_kb_id, Kasa.a_kod AS a_kb_kod, Kasa.a_adi AS a_kb_adi"
                        Sorgu = Sorgu & " FROM " & tper & "nakitgc AS NakitGC INNER JOIN"
                        Sorgu = Sorgu & " " & tfrm & "kasa AS Kasa ON NakitGC.a_kasa_id = Kasa.a_id"
                        ' The cash-box row is found through a_yertur and a_yerid, which point back
                        ' at the personnel movement's type and id.
                        Sorgu = Sorgu & " WHERE a_yertur=" & NULN(DT2, Ix, "a_tur") & " AND a_yerid=" & NULN(DT2, Ix, "a_ngc_id")
                        ' A type-81 movement looks for its linked row under type 29; every other
                        ' type uses 30. The bank lookup below applies no such type filter.
                        If NULN(DTPer, Ix, "a_tur") = 81 Then
                            Sorgu = Sorgu & " AND a_tur=29"
                        Else
                            Sorgu = Sorgu & " AND a_tur=30"
                        End If

                        DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_ode_tur") = 1
                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_kb_id") = NULN(DT, 0, "a_kb_id")
                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_kb_kod") = NULA(DT, 0, "a_kb_kod")
                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_kb_adi") = NULA(DT, 0, "a_kb_adi")
                    Case "Banka"
                        Sorgu = ""
                        Sorgu = "SELECT Banka.a_id AS a_kb_id, Banka.a_kod AS a_kb_kod, Banka.a_adi AS a_kb_adi"
                        Sorgu = Sorgu & " FROM " & tper & "nakitgc AS NakitGC INNER JOIN"
                        Sorgu = Sorgu & " " & tfrm & "banka AS Banka ON NakitGC.a_banka_id = Banka.a_id"
                        Sorgu = Sorgu & " WHERE a_yertur=" & NULN(DT2, Ix, "a_tur") & " AND a_yerid=" & NULN(DT2, Ix, "a_ngc_id")
                        DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_ode_tur") = 2
                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_kb_id") = NULN(DT, 0, "a_kb_id")
                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_kb_kod") = NULA(DT, 0, "a_kb_kod")
                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_kb_adi") = NULA(DT, 0, "a_kb_adi")


                    Case "Normal"
                        DTPer.Rows(DTPer.Rows.Count - 1).Item("a_ode_tur") = 0
                End Select

            Next

        End If

        ' Guarantees at least one row, so the grid always has a row to type into even when no
        ' employee or saved line is found.
        If Not (DTPer.Rows.Count > 0) Then
            DTPer.Rows.Add()
        End If

        ' Rebinding is needed because YENI mode replaced the DTPer instance the grid was bound to.
        DGV1.DataSource = DTPer

    End Sub

    ''' <summary>
    ''' Button on a code cell. Opens the A_YARDIM picker for an employee, cash box or bank, and
    ''' writes the picked code back into the cell. That write raises CellValueChanged, which fills
    ''' in the id and name.
    ''' </summary>
    Private Sub DGV1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles DGV1.XGrid_But_Click
        Dim AlanAdi As String = ""
        Dim Satir As Integer = 0
        Dim Kolon As Integer = 0

        AlanAdi = DGV1.GridView1.FocusedColumn.Name
        Satir = DGV1.Sec_Sat

        Kolon = DGV1.GridView1.FocusedColumn.ColumnHandle

        ' A row without a document type is ignored, matching CellValueChanging, which blocks
        ' editing such rows.
        If DGV1.X_NULN(Satir, "a_tur") = 0 Then Exit Sub

        If AlanAdi = "a_per_kod" Then
            Dim AYARDIM As New A_YARDIM
            AYARDIM.YUKLE("PERSONEL_Y")
            AYARDIM.ShowDialog()
            ' An empty KOD means the picker was closed without a choice, so the cell keeps its
            ' value.
            If AYARDIM.KOD <> "" Then DGV1.GridView1.SetRowCellValue(Satir, "a_per_kod", AYARDIM.KOD)
            AYARDIM.Dispose()
        End If

        If AlanAdi = "a_kb_kod" Then
            ' Payment type 0 has no cash box or bank, so no picker opens. Type 2 loads the bank
            ' list and type 1 the cash-box list.
            If DGV1.X_NULN(Satir, "a_ode_tur") = 0 Then Exit Sub
            Dim AYARDIM As New A_YARDIM
            If DGV1.X_NULN(Satir, "a_ode_tur") = 2 Then AYARDIM.YUKLE("BANKA_Y")
            If DGV1.X_NULN(Satir, "a_ode_tur") = 1 Then AYARDIM.YUKLE("KASA_Y")
            AYARDIM.ShowDialog()
            If AYARDIM.KOD <> "" Then DGV1.GridView1.SetRowCellValue(Satir, "a_kb_kod", AYARDIM.KOD)
            AYARDIM.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Central reaction to cell edits. A type change sets a_gc, a code change resolves the employee
    ''' or cash box/bank, and a payment-type change clears the cash-box/bank fields. Each branch
    ''' wraps its own writes in SW so the nested change events they raise do nothing.
    ''' </summary>
    Private Sub DGV1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV1.XGrid_CellValueChanged
        Dim Alan As String = ""
        Dim Kolon As Integer = 0
        Dim Satir As Integer = 0
        Dim DT As New DataTable
        Kolon = e.Column.ColumnHandle
        Satir = e.RowHandle
        ' Negative handles, such as a row still being added, are clamped to 0. The handle is then
        ' used as a DTPer index.
        If Satir < 0 Then Satir = 0
        Alan = e.Column.Name

        ' Nested calls caused by this handler's own SetRowCellValue writes, or by
        ' TbTarih2_LostFocus, stop here.
        If SW = True Then Exit Sub

        ' Types 31 and 32 set a_gc to "G" and type 81 to "C"; any other type leaves a_gc as it
        ' was.
        If Alan = "a_tur" Then
            SW = True
            Select Case NULN(DTPer, Satir, "a_tur")
                Case 31, 32
                    DGV1.GridView1.SetRowCellValue(Satir, "a_gc", "G")
                Case 81
                    DGV1.GridView1.SetRowCellValue(Satir, "a_gc", "C")
            End Select
            DGV1.GridView1.SetRowCellValue(Satir, "a_bid", 0)
            SW = False
        End If

        If Alan = "a_per_kod" Then
            ' The entered code is matched exactly after doubling single quotes, so a quote in the
            ' code cannot end the SQL string literal.
            DT = SQL_TABLO("SELECT a_id,a_kod,a_adi FROM " & tfrm & "personel WHERE a_kod=N'" & Replace(DGV1.X_NULA(Satir, "a_per_kod"), "'", "''") & "'", "T", X_OFF, X_OFF, X_OFF)
            SW = True
            If DT.Rows.Count <> 0 Then
                ' SetRowCellValue writes through to the bound DTPer row, so the balance queries
                ' below read the new a_per_id from DTPer.
                DGV1.GridView1.SetRowCellValue(Satir, "a_per_id", NULN(DT, 0, "a_id"))
                DGV1.GridView1.SetRowCellValue(Satir, "a_per_adi", NULA(DT, 0, "a_adi"))
                Dim KTUTAR As Double = 0
                Dim BTUTAR As Double = 0
                Dim FARK As Double = 0
                Dim Sorgu2 As String
                Dim DT2 As New DataTable
                Sorgu2 = ""
                ' Same three-query balance rule as Personel_Getir's YENI mode, recomputed for the
                ' newly chosen employee.
                Sorgu2 = "SELECT SUM(a_tutar) AS Tutar"
                Sorgu2 = Sorgu2 + " FROM " + tfrm + "perhak"
                Sorgu2 = Sorgu2 + " WHERE (a_pid = " & NULN(DTPer, Satir, "a_per_id") & ") "
                DT2 = SQL_TABLO(Sorgu2, "T", X_OFF, X_OFF, X_OFF)
                KTUTAR = NULD(DT2, 0, "Tutar")

                Sorgu2 = "SELECT SUM(a_mebla) AS Tutar"
                Sorgu2 = Sorgu2 & " FROM " & tper & "nakitgc"
                Sorgu2 = Sorgu2 & " WHERE (a_tur = 81) AND (a_personel_id = " & NULN(DTPer, Satir, "a_per_id") & ") "
                DT2 = SQL_TABLO(Sorgu2, "T", X_OFF, X_OFF, X_OFF)
                KTUTAR = KTUTAR + NULD(DT2, 0, "Tutar")

                Sorgu2 = "SELECT SUM(a_mebla) AS Tutar"
                Sorgu2 = Sorgu2 & " FROM " & tper & "nakitgc"
                Sorgu2 = Sorgu2 & " WHERE (a_tur = 31 or a_tur = 32) AND (a_personel_id = " & NULN(DTPer, Satir, "a_per_id") & ") "
                DT2 = SQL_TABLO(Sorgu2, "T", X_OFF, X_OFF, X_OFF)
                BTUTAR = NULD(DT2, 0, "Tutar")
                FARK = KTUTAR - BTUTAR
                ' Reset first so a zero difference clears an older balance text. These writes go
                ' straight to DTPer rather than through the grid and raise no cell event.
                DTPer.Rows(Satir).Item("a_hakedis") = ""
                If FARK > 0 Then
                    DTPer.Rows(Satir).Item("a_hakedis") = Format(FARK, "##,###.#0") & " (A)"
                End If
                If FARK < 0 Then
                    DTPer.Rows(Satir).Item("a_hakedis") = Format(FARK * -1, "##,###.#0") & " (B)"
                End If

            Else
                ' An unknown employee code clears the code, id and name together, leaving a_per_id
                ' at 0, which B_EKLE rejects.
                MKUTU("Personel Kodu Hatalıdır", "T", "Uyarı")
                DGV1.GridView1.SetRowCellValue(Satir, "a_per_kod", "")
                DGV1.GridView1.SetRowCellValue(Satir, "a_per_id", 0)
                DGV1.GridView1.SetRowCellValue(Satir, "a_per_adi", "")
            End If
            SW = False
        End If

        ' Changing the payment type always clears the cash-box/bank code, id and name, so a code
        ' cannot stay attached to the wrong kind of account.
        If Alan = "a_ode_tur" Then
            SW = True
            DGV1.GridView1.SetRowCellValue(Satir, "a_kb_kod", "")
            DGV1.GridView1.SetRowCellValue(Satir, "a_kb_id", 0)
            DGV1.GridView1.SetRowCellValue(Satir, "a_kb_adi", "")
            SW = False
        End If
        If Alan = "a_kb_kod" Then
            ' The lookup table follows the payment type: 1 searches kasa and 2 searches banka. For
            ' type 0 neither runs and DT stays the empty table declared at the top, so the
            ' not-found branch runs.
            If DGV1.X_NULN(Satir, "a_ode_tur") = 1 Then DT = SQL_TABLO("SELECT a_id,a_kod,a_adi FROM " & tfrm & "kasa WHERE a_kod=N'" & Replace(DGV1.X_NULA(Satir, "a_kb_kod"), "'", "''") & "'", "T", X_OFF, X_OFF, X_OFF)
            If DGV1.X_NULN(Satir, "a_ode_tur") = 2 Then DT = SQL_TABLO("SELECT a_id,a_kod,a_adi FROM " & tfrm & "banka WHERE a_kod=N'" & Replace(DGV1.X_NULA(Satir, "a_kb_kod"), "'", "''") & "'", "T", X_OFF, X_OFF, X_OFF)
            If DT.Rows.Count <> 0 Then
                SW = True
                DGV1.GridView1.SetRowCellValue(Satir, "a_kb_id", NULN(DT, 0, "a_id"))
                DGV1.GridView1.SetRowCellValue(Satir, "a_kb_adi", NULA(DT, 0, "a_adi"))
                SW = False
            Else
                ' An invalid code shows a warning and clears all three fields under SW, so
                ' clearing the code does not trigger another lookup.
                MKUTU("Kasa/Banka Kodu Hatalıdır", "T", "Uyarı")
                SW = True
                DGV1.GridView1.SetRowCellValue(Satir, "a_kb_kod", "")
                DGV1.GridView1.SetRowCellValue(Satir, "a_kb_id", 0)
                DGV1.GridView1.SetRowCellValue(Satir, "a_kb_adi", "")
                SW = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Stops editing before a value is taken. Every column except a_tur is locked while the row has
    ''' no type, and the cash-box/bank code is also locked while the payment type is 0.
    ''' </summary>
    Private Sub DGV1_XGrid_CellValueChanging(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV1.XGrid_CellValueChanging


        If e.Column.Name <> "a_tur" Then

            If DGV1.X_NULN(e.RowHandle, "a_tur") = 0 Then
                DGV1.GridView1.HideEditor()
            End If
            If DGV1.X_NULN(e.RowHandle, "a_ode_tur") = 0 Then
                If e.Column.Name = "a_kb_kod" Then DGV1.GridView1.HideEditor()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Save. It first checks every row and stops at the first problem. It then creates a new header
    ''' or updates the existing one and writes the movement rows. KKON.Tag decides which path runs:
    ''' 0 or empty means a new batch.
    ''' </summary>
    Private Sub B_EKLE_Click(sender As Object, e As EventArgs) Handles B_EKLE.Click

        Dim Sorgu As String = ""
        Dim DT As New DataTable
        Dim DTA As New DataTable
        Dim DEGER1 As String = ""

        Dim Kont As Integer = 0
        Dim IX As Integer = 0

        For IX = 0 To DTPer.Rows.Count - 1
            If NULN(DTPer, IX, "a_tur") = 0 Then
                ' The row number in these messages is the zero-based DTPer index, so the first
                ' grid row is reported as 0.
                MKUTU("Satır No :" & IX & vbNewLine & "Personel İşlem Türü Hatalı", "T", "Uyarı")
                Exit Sub
            End If
            If NULN(DTPer, IX, "a_per_id") = 0 Then
                MKUTU("Satır No :" & IX & vbNewLine & "Personel Şeçilmemiştir", "T", "Uyarı")
                Exit Sub
            End If
            ' Cash-box rows need a chosen cash box, must pass KasaBanka_Yetki_Kontrol for that
            ' box, and must pass Kasa_Islem_Kontrol for the row's date. Bank rows only need a
            ' chosen bank.
            If NULN(DTPer, IX, "a_ode_tur") = 1 Then
                If NULN(DTPer, IX, "a_kb_id") = 0 Then
                    MKUTU("Satır No :" & IX & vbNewLine & "Kasa Şeçilmemiştir", "T", "Uyarı")
                    Exit Sub
                End If
                If KasaBanka_Yetki_Kontrol("Kasa", NULN(DTPer, IX, "a_kb_id")) = False Then Exit Sub
                If Kasa_Islem_Kontrol(NULN(DTPer, IX, "a_kb_id"), 0, 0, X_YENI_KAYIT, NULA(DTPer, IX, "a_tarih")) = False Then Exit Sub
            End If
            If NULN(DTPer, IX, "a_ode_tur") = 2 Then
                If NULN(DTPer, IX, "a_kb_id") = 0 Then
                    MKUTU("Satır No :" & IX & vbNewLine & "Banka Şeçilmemiştir", "T", "Uyarı")
                    Exit Sub
                End If
            End If
            ' A zero amount is rejected. NULN is applied to the Double column here.
            If NULN(DTPer, IX, "a_tutar") = 0 Then
                MKUTU("Satır No :" & IX & vbNewLine & "Tutar Hatalıdır", "T", "Uyarı")
                Exit Sub
            End If


            If NULN(DTPer, IX, "a_odetur") = 1 Then
                If Kasa_Islem_Kontrol(NULN(DTPer, IX, "a_kb_id"), 0, 0, X_YENI_KAYIT, NULA(DTPer, IX, "a_tarih")) = False Then Exit Sub
            End If

            ' The accounting-period date check runs only when MaliDonemKontrolPrm is 1.
            If MaliDonemKontrolPrm = 1 Then
                If MaliDonemKontrol(NULA(DTPer, IX, "a_tarih")) = False Then Exit Sub
            End If

        Next


        Dim CX As Integer = 0

        ' Val of an empty or "0" Tag is 0, which is the new-batch path. The label SATIR below is
        ' the target of the retry GoTo.
        If Val(KKON.Tag) = 0 Then
SATIR:
            CX = CX + 1
            ' A random 10-character key is stored in the new header row. Guncelle later sets a_key
            ' back to empty.
            DEGER1 = sifre_uret(10)

            Sorgu = ""
            Sorgu = "INSERT INTO tbl_001_personelgc_mas "
            Sorgu = Sorgu & " ("
            Sorgu = Sorgu & " a_key "
            Sorgu = Sorgu & " )"
            Sorgu = Sorgu & " VALUES "
            Sorgu = Sorgu & " ("
            Sorgu = Sorgu & " N'" & DEGER1 & "' "
            Sorgu = Sorgu & " )"
            ' The INSERT and SCOPE_IDENTITY run as one batch, so the same statement returns the
            ' new header id.
            Sorgu = Sorgu & " SELECT SCOPE_IDENTITY() AS DEGER "
            ' tbl_001_01_ must be replaced before tbl_001_ because the shorter prefix is contained
            ' in the longer one. In the other order, tbl_001_01_x would become the tfrm prefix
            ' followed by 01_x.
            Sorgu = Sorgu.Replace("tbl_001_01_", tper)
            Sorgu = Sorgu.Replace("tbl_001_", tfrm)
            DT = SQL_TABLO_2005(B_SQL, Sorgu, "T", X_OFF, X_OFF, X_OFF, X_OFF)

            ' An empty result counts as a failed insert and goes to the retry branch below. A
            ' returned id goes straight to Guncelle, which fills in the header's date, description
            ' and user fields.
            If DT.Rows.Count <> 0 Then
                If Guncelle(NULN(DT, 0, "DEGER"), "YENI") = True Then

                    KKON.Text = "ESKİ KAYIT"
                    KKON.ForeColor = Color.Red
                    ' The Tag must hold the new header id before Odeme_Kaydet runs, because each
                    ' personelgc_det row takes its a_mas_id from Val(KKON.Tag).
                    KKON.Tag = NULN(DT, 0, "DEGER")

                    Odeme_Kaydet()

                    MKUTU("Kayıt Eklendi.", "T", "Bilgi")

                Else
                    MKUTU("Kayıt Ekleme Başarısız.", "T", "Hata")
                End If

            Else
                ' CX counts attempts. It reaches 11 before the check exceeds 10, so at most 11
                ' inserts are tried before giving up.
                If CX > 10 Then
                    MKUTU("Kayıt Ekleme Başarısız. (X10)", "T", "Hata")
                    Exit Sub
                Else
                    GoTo SATIR
                End If

            End If
        Else

            ' Editing a saved batch: update the header, remove all of the batch's existing
            ' movements and their cash-box/bank effects, and then insert every row again.
            ' Odeme_Kaydet skips rows whose nakitgc row still exists, so only rows removed here or
            ' newly added get inserted.
            If Guncelle(Val(KKON.Tag), "ESKI") = True Then
                Odeme_Sil_Toplu(Val(KKON.Tag))
                Odeme_Kaydet()
                MKUTU("Kayıt Güncellendi.", "T", "Bilgi")
            Else
                MKUTU("Kayıt Güncelleme Başarısız.", "T", "Hata")
            End If

        End If


    End Sub

    ''' <summary>
    ''' Writes the edit tab's date and description into the header row Id, clears a_key and stamps
    ''' the modifying user and time. With "YENI" it also stamps the creating user and time. Returns
    ''' the success flag from SQL_KOS_2005.
    ''' </summary>
    Function Guncelle(ByVal Id As Long, ByVal YENI_ESKI As String) As Boolean
        Dim Sorgu As String = ""
        Sorgu = ""
        Sorgu = "UPDATE tbl_001_personelgc_mas"
        Sorgu = Sorgu & " SET "
        Sorgu = Sorgu & "  a_key   = N'' "
        ' The date comes from TbTarih2.TarihUk and the description has single quotes doubled
        ' before being placed in the literal.
        Sorgu = Sorgu & " ,a_tarih                    = N'" & TbTarih2.TarihUk & "'  "
        Sorgu = Sorgu & " ,a_ack                      = N'" & Replace(TextBox1.Text, "'", "''") & "'  "
        If YENI_ESKI = "YENI" Then
            Sorgu = Sorgu & " ,a_cuser                     = " & Val(KOD) & "  "
            Sorgu = Sorgu & " ,a_cdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        End If
        Sorgu = Sorgu & " ,a_muser                     = " & Val(KOD) & "  "
        Sorgu = Sorgu & " ,a_mdate                    = N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
        Sorgu = Sorgu & " WHERE (a_id = " & Id & ")"

        ' The same prefix replacement as in B_EKLE, in the same order, for the same reason.
        Sorgu = Sorgu.Replace("tbl_001_01_", tper)
        Sorgu = Sorgu.Replace("tbl_001_", tfrm)

        Return SQL_KOS_2005(B_SQL, Sorgu, X_ON)

    End Function

    ''' <summary>
    ''' Inserts one nakitgc row and one personelgc_det row for each DTPer row not already stored,
    ''' and writes the new id back into a_ngc_id. Cash-box or bank rows also get a TERS_ISLEM entry
    ''' and a kasa_guncelle or banka_guncelle call. It relies on KKON.Tag already holding the header
    ''' id.
    ''' </summary>
    Private Sub Odeme_Kaydet()

        Dim Ix As Integer = 0

        Dim Sorgu As String = 0
        Dim FM_ID As Long = 0


        For Ix = 0 To DTPer.Rows.Count - 1

            ' A row with a nonzero a_ngc_id whose nakitgc row still exists is skipped. After
            ' Odeme_Sil_Toplu has removed the batch, the lookup finds nothing and the row is
            ' inserted again under a new id.
            If NULN(DTPer, Ix, "a_ngc_id") <> 0 Then
                Dim DTV As New DataTable
                DTV = SQL_TABLO("SELECT a_id FROM " & tper & "nakitgc WHERE a_tur=" & NULN(DTPer, Ix, "a_tur") & " AND a_id=" & NULN(DTPer, Ix, "a_ngc_id"), "T", X_OFF, X_OFF, X_OFF)
                If DTV.Rows.Count <> 0 Then Continue For
            End If

            ' The new movement id comes from TSAY.MAX_FIS_PERSONEL for the row's type. The same
            ' FM_ID is reused as a_id, as a_yerid and in the "PTI-" document numbers.
            FM_ID = TSAY.MAX_FIS_PERSONEL(NULN(DTPer, Ix, "a_tur"), 1)

            Sorgu = ""
            Sorgu = "INSERT INTO " & tper & "nakitgc ( a_tur, a_id, a_gc, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_vtarih, a_ack, a_mebla, a_yer, a_yerid, a_odyer,"
            Sorgu = Sorgu & "  a_odid, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            Sorgu = Sorgu & " SELECT "
            Sorgu = Sorgu & " " & NULN(DTPer, Ix, "a_tur") & " AS a_tur, "
            Sorgu = Sorgu & " " & FM_ID & " AS a_id, "
            Sorgu = Sorgu & " N'" & NULA(DTPer, Ix, "a_gc") & "' AS a_gc, "
            Sorgu = Sorgu & " " & NULN(DTPer, Ix, "a_per_id") & " AS a_personel_id, "
            ' Both the transaction number and the document number are "PTI-" followed by FM_ID,
            ' for example PTI-1042 for id 1042. TERS_ISLEM gets the same strings further down.
            Sorgu = Sorgu & " N'PTI-" & FM_ID & "' AS a_islemno, "
            Sorgu = Sorgu & " N'PTI-" & FM_ID & "' AS a_belgeno, "
            Sorgu = Sorgu & "  " & NULN(DTPer, Ix, "a_per_id") & "  AS a_ref_id, "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(NULA(DTPer, Ix, "a_tarih")) & "' AS a_tarih, "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(NULA(DTPer, Ix, "a_tarih")) & "' AS a_vtarih, "
            Sorgu = Sorgu & " N'" & Replace(NULA(DTPer, Ix, "a_ack"), "'", "''") & "' AS a_ack, "
            Sorgu = Sorgu & " " & NULD(DTPer, Ix, "a_tutar") & " AS a_mebla, "
            Sorgu = Sorgu & " 'PERSONEL' AS a_yer, "
            Sorgu = Sorgu & " " & FM_ID & " AS a_yerid, "

            ' a_odyer stores the literal text Normal, Kasa or Banka. Personel_Getir's ESKI mode
            ' matches on exactly these strings to restore the payment type.
            Select Case NULN(DTPer, Ix, "a_ode_tur")
                Case 0
                    Sorgu = Sorgu & " N'Normal' AS a_odyer, "
                Case 1
                    Sorgu = Sorgu & " N'Kasa' AS a_odyer, "
                Case 2
                    Sorgu = Sorgu & " N'Banka' AS a_odyer, "
            End Select

            Sorgu = Sorgu & " " & NULN(DTPer, Ix, "a_kb_id") & " AS a_odid, "
            ' A branch value of 0 is stored as SQL NULL rather than as branch 0.
            If NULN(DTPer, Ix, "a_sube") = 0 Then
                Sorgu = Sorgu & "  Null As a_sube_id, "
            Else
                Sorgu = Sorgu & "  " & NULN(DTPer, Ix, "a_sube") & " as a_sube_id, "
            End If

            Sorgu = Sorgu & " N'" & KOD & "' AS a_cuser, "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString()).ToString & "' AS a_cdate, "
            Sorgu = Sorgu & " N'" & DateTime.Now.ToShortTimeString() & "' AS a_ctime, "
            Sorgu = Sorgu & " N'" & KOD & "' AS a_muser, "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString()).ToString & "' AS a_mdate, "
            Sorgu = Sorgu & " N'" & DateTime.Now.ToShortTimeString() & "' AS a_mtime;"

            ' The detail row and everything after it are written only when the nakitgc insert
            ' succeeds. A failed insert leaves that DTPer row unsaved with a_ngc_id still 0.
            If SQL_KOS(Sorgu) Then
                Sorgu = ""
                Sorgu = "INSERT INTO " & tfrm & "personelgc_det"
                Sorgu = Sorgu & " (a_mas_id,a_tur,a_ngc_id,a_hakedis,a_cuser,a_cdate"
                Sorgu = Sorgu & " ,a_muser,a_mdate)"
                Sorgu = Sorgu & " VALUES ("
                ' The detail row ties the movement, by type and FM_ID, to the header in KKON.Tag
                ' and keeps the balance text shown when the row was saved.
                Sorgu = Sorgu & " " & Val(KKON.Tag) & ","
                Sorgu = Sorgu & " " & NULN(DTPer, Ix, "a_tur") & ","
                Sorgu = Sorgu & " " & FM_ID & ","
                Sorgu = Sorgu & " N'" & NULA(DTPer, Ix, "a_hakedis") & "',"
                Sorgu = Sorgu & " " & Val(KOD) & " , "
                Sorgu = Sorgu & " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "' , "
                Sorgu = Sorgu & " " & Val(KOD) & ", "
                Sorgu = Sorgu & " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'  "
                Sorgu = Sorgu & ")"
                SQL_KOS(Sorgu, X_OFF)

                ' The stored id is written back so that a second save of the same batch skips this
                ' row through the existence check above.
                DTPer.Rows(Ix).Item("a_ngc_id") = FM_ID

                ' Only cash-box (1) or bank (2) rows produce a TERS_ISLEM entry, carrying the
                ' account id, the same numbers, date, text, amount, the PERSONEL source with
                ' FM_ID, and the branch.
                If NULN(DTPer, Ix, "a_ode_tur") <> 0 Then
                    Dim TIS As New TERS_ISLEM

                    TIS.T03_T_ID = NULN(DTPer, Ix, "a_kb_id")
                    TIS.T04_ISLEM_NO = "PTI-" & FM_ID
                    TIS.T05_BELGE_NO = "PTI-" & FM_ID
                    TIS.T06_REF_ID = NULN(DTPer, Ix, "a_per_id")
                    TIS.T07_TARIH = NULA(DTPer, Ix, "a_tarih")
                    TIS.T08_ACK = NULA(DTPer, Ix, "a_ack")
                    TIS.T09_MEBLA = NULD(DTPer, Ix, "a_tutar")
                    TIS.T10_YER = "PERSONEL"
                    TIS.T11_YER_ID = FM_ID
                    TIS.T12_YER_TUR = NULN(DTPer, Ix, "a_tur")

                    Select Case NULN(DTPer, Ix, "a_ode_tur")
                        Case 0
                            TIS.ODE_TUR = "Normal"
                        Case 1
                            TIS.ODE_TUR = "Kasa"
                        Case 2
                            TIS.ODE_TUR = "Banka"
                    End Select
                    TIS.T18_SUBE_ID = NULN(DTPer, Ix, "a_sube")

                    ' The follow-up call runs only after TIS.EKLE reports success. Type 81 passes
                    ' "B+" and every other type passes "A+". Odeme_Sil_Toplu and Satir_Sil pass
                    ' "B-" and "A-" in the same split.
                    If TIS.EKLE(NULN(DTPer, Ix, "a_tur")) = True Then
                        If (NULN(DTPer, Ix, "a_tur")) <> 81 Then
                            If NULN(DTPer, Ix, "a_ode_tur") = 1 Then BG.kasa_guncelle(NULN(DTPer, Ix, "a_kb_id"), NULD(DTPer, Ix, "a_tutar"), "A+")
                            If NULN(DTPer, Ix, "a_ode_tur") = 2 Then BG.banka_guncelle(NULN(DTPer, Ix, "a_kb_id"), NULD(DTPer, Ix, "a_tutar"), "A+")
                        Else
                            If NULN(DTPer, Ix, "a_ode_tur") = 1 Then BG.kasa_guncelle(NULN(DTPer, Ix, "a_kb_id"), NULD(DTPer, Ix, "a_tutar"), "B+")
                            If NULN(DTPer, Ix, "a_ode_tur") = 2 Then BG.banka_guncelle(NULN(DTPer, Ix, "a_kb_id"), NULD(DTPer, Ix, "a_tutar"), "B+")
                        End If
                    End If


                End If

            End If

        Next

    End Sub


    ''' <summary>
    ''' Removes every movement of header IDD. For each detail row it reads the payment place,
    ''' account and amount, finds the row linked through a_yertur/a_yerid, and calls the balance
    ''' routine with the minus marker. It then deletes the movement, the linked row and the detail
    ''' row. A header row in personelgc_mas is left in place.
    ''' </summary>
    Private Sub Odeme_Sil_Toplu(ByVal IDD As Long)
        Dim Sorgu As String
        Dim DT As New DataTable
        Dim Ix As Integer
        Dim TTT As Integer
        Dim TID As Long

        Dim ODT As String = ""
        Dim OID As Long = 0
        Dim NID As Long = 0
        Dim TUR As Long = 0
        Dim Tutar As Double = 0

        Dim DTT As New DataTable

        Sorgu = ""
        Sorgu = "SELECT a_tur,a_ngc_id"
        Sorgu = Sorgu & " FROM " & tfrm & "personelgc_det"
        Sorgu = Sorgu & " WHERE a_mas_id=" & IDD
        ' The detail rows define which movements belong to the header; the nakitgc rows are
        ' reached only through their a_tur and a_ngc_id.
        DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

        For Ix = 0 To DT.Rows.Count - 1

            NID = NULN(DT, Ix, "a_ngc_id")
            TUR = NULN(DT, Ix, "a_tur")
            Sorgu = ""
            Sorgu = "select  a_odyer, a_odid, a_mebla"
            Sorgu = Sorgu & " from " & tper & "nakitgc"
            Sorgu = Sorgu & " where a_tur = " & TUR & " and a_id = " & NID & ""
            DTT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

            ' If the movement row is missing, these reads fall back to NULA/NULD defaults and no
            ' cash-box or bank branch below matches.
            ODT = NULA(DTT, 0, "a_odyer")
            OID = NULN(DTT, 0, "a_odid")
            Tutar = NULD(DTT, 0, "a_mebla")

            Sorgu = ""
            ' The linked row's type and id are kept in TTT and TID for the second DELETE.
            Sorgu = "select a_tur, a_id, a_tarih , a_odyer, a_odid, a_mebla"
            Sorgu = Sorgu & " from " & tper & "nakitgc"
            Sorgu = Sorgu & " where a_yertur = " & TUR & " and a_yerid = " & NID & ""
            DTT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)
            If DTT.Rows.Count <> 0 Then
                TTT = Trim(NULA(DTT, 0, "a_tur"))
                TID = Trim(NULA(DTT, 0, "a_id"))
            End If

            ' Type 81 uses "B-" and all other types use "A-", reversing the "B+"/"A+" that
            ' Odeme_Kaydet applied. The payment place is compared with the Sozlukde_Bul text for
            ' Kasa and Banka.
            If TUR <> 81 Then
                If ODT = Sozlukde_Bul("Kasa", L_LISAN) Then
                    ' When Kasa_Islem_Kontrol rejects the linked cash-box row, Continue For skips
                    ' this movement completely: no balance change and no deletes.
                    If Kasa_Islem_Kontrol(0, NULN(DTT, 0, "a_id"), NULN(DTT, 0, "a_tur"), X_ESKI_KAYIT, NULA(DTT, 0, "a_tarih")) = False Then Continue For
                    BG.kasa_guncelle(OID, Tutar, "A-")
                End If
                If ODT = Sozlukde_Bul("Banka", L_LISAN) Then
                    BG.banka_guncelle(OID, Tutar, "A-")
                End If
            Else
                If ODT = Sozlukde_Bul("Kasa", L_LISAN) Then
                    If Kasa_Islem_Kontrol(0, NULN(DTT, 0, "a_id"), NULN(DTT, 0, "a_tur"), X_ESKI_KAYIT, NULA(DTT, 0, "a_tarih")) = False Then Continue For
                    BG.kasa_guncelle(OID, Tutar, "B-")
                End If
                If ODT = Sozlukde_Bul("Banka", L_LISAN) Then
                    BG.banka_guncelle(OID, Tutar, "B-")
                End If
            End If

            ' The movement is deleted first. The linked row and the detail row are deleted only
            ' when that succeeds, and their own results are not checked.
            Sorgu = ""
            Sorgu = "DELETE "
            Sorgu = Sorgu & " FROM " & tper & "nakitgc "
            Sorgu = Sorgu & " WHERE a_tur=" & TUR & " AND a_id=" & NID & ";"
            If SQL_KOS(Sorgu) Then
                ' The linked row is deleted only when both its type and id were found to be
                ' nonzero.
                If TTT <> 0 And TID <> 0 Then
                    Sorgu = ""
                    Sorgu = "DELETE "
                    Sorgu = Sorgu & " FROM " & tper & "nakitgc "
                    Sorgu = Sorgu & " WHERE a_tur=" & TTT & " AND a_id=" & TID & ";"
                    If SQL_KOS(Sorgu) Then

                    End If
                End If

                Sorgu = ""
                Sorgu = "DELETE "
                Sorgu = Sorgu & " FROM " & tfrm & "personelgc_det "
                Sorgu = Sorgu & " WHERE a_tur=" & TUR & " AND a_ngc_id=" & NID & ";"
                If SQL_KOS(Sorgu) Then

                End If

            End If

        Next


    End Sub

    ''' <summary>
    ''' Single-row form of Odeme_Sil_Toplu for movement ISLEM of type TUR, used by the Delete key on
    ''' a saved batch. Returns False when Kasa_Islem_Kontrol rejects the row or the main DELETE
    ''' fails, and True otherwise, so the caller drops the grid row only after the database rows are
    ''' gone.
    ''' </summary>
    Private Function Satir_Sil(ByVal TUR As Long, ByVal ISLEM As Long) As Boolean
        Dim Sorgu As String
        Dim DT As New DataTable
        Dim Ix As Integer
        Dim TTT As Integer
        Dim TID As Long

        Dim ODT As String = ""
        Dim OID As Long = 0
        Dim Tutar As Double = 0

        Dim DTT As New DataTable

        Sorgu = ""
        Sorgu = "SELECT  a_odyer, a_odid, a_mebla"
        Sorgu = Sorgu & " from " & tper & "nakitgc"
        Sorgu = Sorgu & " where a_tur = " & TUR & " and a_id = " & ISLEM & ""
        DTT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

        ODT = NULA(DTT, 0, "a_odyer")
        ' Ix is never assigned in this function and stays 0, so these reads take the first row
        ' just like the a_odyer read.
        OID = NULN(DTT, Ix, "a_odid")
        Tutar = NULD(DTT, Ix, "a_mebla")

        Sorgu = ""
        Sorgu = "select a_tur, a_id, a_tarih , a_odyer, a_odid, a_mebla"
        Sorgu = Sorgu & " from " & tper & "nakitgc"
        Sorgu = Sorgu & " where a_yertur = " & TUR & " and a_yerid = " & ISLEM & ""
        DTT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)
        If DTT.Rows.Count <> 0 Then
            TTT = Trim(NULA(DTT, 0, "a_tur"))
            TID = Trim(NULA(DTT, 0, "a_id"))
        End If

        ' The same sign rule as Odeme_Sil_Toplu: "B-" for type 81 and "A-" for the rest, with the
        ' cash-box date check able to stop the whole removal.
        If TUR <> 81 Then
            If ODT = Sozlukde_Bul("Kasa", L_LISAN) Then
                If Kasa_Islem_Kontrol(0, NULN(DTT, 0, "a_id"), NULN(DTT, 0, "a_tur"), X_ESKI_KAYIT, NULA(DTT, 0, "a_tarih")) = False Then Return False
                BG.kasa_guncelle(OID, Tutar, "A-")
            End If
            If ODT = Sozlukde_Bul("Banka", L_LISAN) Then
                BG.banka_guncelle(OID, Tutar, "A-")
            End If
        Else
            If ODT = Sozlukde_Bul("Kasa", L_LISAN) Then
                If Kasa_Islem_Kontrol(0, NULN(DTT, 0, "a_id"), NULN(DTT, 0, "a_tur"), X_ESKI_KAYIT, NULA(DTT, 0, "a_tarih")) = False Then Return False
                BG.kasa_guncelle(OID, Tutar, "B-")
            End If
            If ODT = Sozlukde_Bul("Banka", L_LISAN) Then
                BG.banka_guncelle(OID, Tutar, "B-")
            End If
        End If

        Sorgu = ""
        Sorgu = "DELETE "
        Sorgu = Sorgu & " FROM " & tper & "nakitgc "
        Sorgu = Sorgu & " WHERE a_tur=" & TUR & " AND a_id=" & ISLEM & ";"
        ' Only the main DELETE decides the result. The linked-row and detail-row deletes run after
        ' it and their outcomes are ignored.
        If SQL_KOS(Sorgu) Then
            Sorgu = ""
            Sorgu = "DELETE "
            Sorgu = Sorgu & " FROM " & tper & "nakitgc "
            Sorgu = Sorgu & " WHERE a_tur=" & TTT & " AND a_id=" & TID & ";"
            If SQL_KOS(Sorgu) Then

            End If

            Sorgu = ""
            Sorgu = "DELETE "
            Sorgu = Sorgu & " FROM " & tfrm & "personelgc_det "
            Sorgu = Sorgu & " WHERE a_tur=" & TUR & " AND a_ngc_id=" & ISLEM & ";"
            If SQL_KOS(Sorgu) Then

            End If
        Else
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Keyboard handling on the grid. Enter on the S column moves on or adds a row, Delete removes
    ''' selected rows, Insert adds a row, and F3 on a code column opens the same pickers as the cell
    ''' buttons.
    ''' </summary>
    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Dim ColInx As Integer = 0
        Dim RowInx As Integer = 0
        Dim AlanAdi As String = ""
        Dim DT As New DataTable

        ColInx = DGV1.CurrentCell.ColIndex
        RowInx = DGV1.CurrentCell.RowIndex
        Dim SANALANADI As String = ""
        SANALANADI = DGV1.GridView1.FocusedColumn.Name
        If e.KeyCode = Keys.Enter Then
            If SANALANADI = "S" Then
                ' Enter only advances when the row has an employee. Otherwise focus stays on the
                ' same row and returns to the type column.
                If DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_per_id") <> 0 Then

                    ' On the last row a new row is added; on any other row the selection moves to
                    ' the next row. Either way focus lands on a_tur, where entry of a row starts.
                    If DGV1.GridView1.RowCount - 1 = DGV1.CurrentCell.RowIndex Then
                        DGV1.GridView1.AddNewRow()
                        DGV1.GridView1.FocusedRowHandle = DGV1.GridView1.RowCount
                        DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
                    Else
                        DGV1.GridView1.ClearSelection()
                        DGV1.Focus()
                        DGV1.GridView1.SelectRow(DGV1.CurrentCell.RowIndex + 1)
                        DGV1.X_Secili_Satir = DGV1.CurrentCell.RowIndex + 1
                        DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
                    End If
                Else
                    DGV1.GridView1.ClearSelection()
                    DGV1.Focus()
                    DGV1.GridView1.SelectRow(DGV1.CurrentCell.RowIndex)
                    DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
                End If
            End If
        End If

        ' Asks for confirmation before deleting all selected rows.
        If e.KeyCode = Keys.Delete Then
            If MKUTU("Seçilen Satırları Silmek istiyormusunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub

            Dim I As Integer = 0
            ' The loop walks backwards so RemoveAt does not shift the indexes of rows not yet
            ' visited. A new batch only loses grid rows; a saved batch first removes the database
            ' rows through Satir_Sil and keeps any row for which that returns False.
            For I = DTPer.Rows.Count - 1 To 0 Step -1
                If DGV1.Rows(I).Selected = True Then
                    If Val(KKON.Tag) = 0 Then
                        DTPer.Rows.RemoveAt(I)
                    Else
                        If Satir_Sil(NULN(DTPer, I, "a_tur"), NULN(DTPer, I, "a_ngc_id")) = True Then
                            DTPer.Rows.RemoveAt(I)
                        End If

                    End If
                End If
            Next
            ' As in Personel_Getir, the table is never left without a row.
            If Not (DTPer.Rows.Count > 0) Then
                DTPer.Rows.Add()

            End If
        End If

        If e.KeyCode = Keys.Insert Then
            ' A new row is added only when the last row already has an employee or the grid is
            ' empty. Otherwise the empty last row is selected instead, so blank rows do not pile
            ' up.
            If DGV1.X_NULD(DGV1.RowCount - 1, "a_per_id") <> 0 Or DGV1.RowCount <= 0 Then

                DGV1.GridView1.AddNewRow()
                DGV1.GridView1.FocusedRowHandle = DGV1.GridView1.RowCount
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
            Else
                DGV1.GridView1.ClearSelection()
                DGV1.X_Secili_Satir = DGV1.GridView1.RowCount - 1
                DGV1.Focus()
                DGV1.GridView1.SelectRow(DGV1.GridView1.RowCount - 1)
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
            End If
        End If
        ' F3 opens the picker only on a code column. The chosen code raises CellValueChanged like
        ' a typed one.
        If SANALANADI = "a_per_kod" Then
            If e.KeyCode = Keys.F3 Then
                Dim AYARDIM As New A_YARDIM
                AYARDIM.YUKLE("PERSONEL_Y")
                AYARDIM.ShowDialog()
                If AYARDIM.KOD <> "" Then DGV1.GridView1.SetRowCellValue(RowInx, "a_per_kod", AYARDIM.KOD)
                AYARDIM.Dispose()
            End If
        End If

        If SANALANADI = "a_kb_kod" Then
            If e.KeyCode = Keys.F3 Then
                ' As with the button, payment type 0 opens no picker.
                If DGV1.X_NULN(RowInx, "a_ode_tur") = 0 Then Exit Sub
                Dim AYARDIM As New A_YARDIM
                If DGV1.X_NULN(RowInx, "a_ode_tur") = 2 Then AYARDIM.YUKLE("BANKA_Y")
                If DGV1.X_NULN(RowInx, "a_ode_tur") = 1 Then AYARDIM.YUKLE("KASA_Y")
                AYARDIM.ShowDialog()
                If AYARDIM.KOD <> "" Then DGV1.GridView1.SetRowCellValue(RowInx, "a_kb_kod", AYARDIM.KOD)
                AYARDIM.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The same Insert and F3 handling as DGV1_XGrid_KeyDown, for keys pressed while a cell editor
    ''' has focus. Here Insert does not also check for an empty grid.
    ''' </summary>
    Private Sub DGV1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_Text_KeyDown
        Dim RowInx As Integer = 0
        Dim AlanAdi As String = ""

        RowInx = DGV1.CurrentCell.RowIndex
        AlanAdi = DGV1.GridView1.FocusedColumn.Name

        If e.KeyCode = Keys.Insert Then
            If DGV1.X_NULD(DGV1.RowCount - 1, "a_per_id") <> 0 Then
                DGV1.GridView1.AddNewRow()
                DGV1.GridView1.FocusedRowHandle = DGV1.GridView1.RowCount
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
            Else
                DGV1.GridView1.ClearSelection()
                DGV1.X_Secili_Satir = DGV1.GridView1.RowCount - 1
                DGV1.Focus()
                DGV1.GridView1.SelectRow(DGV1.GridView1.RowCount - 1)
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
            End If
        End If

        If AlanAdi = "a_per_kod" Then
            If e.KeyCode = Keys.F3 Then
                Dim AYARDIM As New A_YARDIM
                AYARDIM.YUKLE("PERSONEL_Y")
                AYARDIM.ShowDialog()
                If AYARDIM.KOD <> "" Then DGV1.GridView1.SetRowCellValue(RowInx, "a_per_kod", AYARDIM.KOD)
                AYARDIM.Dispose()
            End If
        End If

        If AlanAdi = "a_kb_kod" Then
            If e.KeyCode = Keys.F3 Then
                If DGV1.X_NULN(RowInx, "a_ode_tur") = 0 Then Exit Sub
                Dim AYARDIM As New A_YARDIM
                If DGV1.X_NULN(RowInx, "a_ode_tur") = 2 Then AYARDIM.YUKLE("BANKA_Y")
                If DGV1.X_NULN(RowInx, "a_ode_tur") = 1 Then AYARDIM.YUKLE("KASA_Y")
                AYARDIM.ShowDialog()
                If AYARDIM.KOD <> "" Then DGV1.GridView1.SetRowCellValue(RowInx, "a_kb_kod", AYARDIM.KOD)
                AYARDIM.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The context-menu items below each copy one column's value from the selected row to it and
    ''' every row beneath it through Degeri_Yay, with the column chosen by the third argument from 1
    ''' to 6.
    ''' </summary>
    Private Sub BelgeTürüToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BelgeTürüToolStripMenuItem.Click
        Degeri_Yay(DGV1.X_Secili_Satir, DGV1.X_NULD(DGV1.X_Secili_Satir, "a_tur"), 1)
    End Sub

    ''' <summary>
    ''' Copies Deger into one column for rows Satir through the last row. Yer picks the column: 1
    ''' a_tur, 2 a_ack, 3 a_ode_tur, 4 a_kb_kod, 5 a_sube, 6 a_tutar. For example, with row 2
    ''' selected in a five-row grid, rows 2, 3 and 4 change and rows 0 and 1 keep their values.
    ''' </summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal Yer As Integer)
        ' SW is not set here, so every write raises CellValueChanged. Copying a type resets a_gc,
        ' copying a payment type clears each row's cash-box/bank fields, and copying a code runs a
        ' lookup per row.
        For I As Integer = Satir To DGV1.Rows.Count - 1
            Select Case Yer
                Case 1
                    DGV1.GridView1.SetRowCellValue(I, "a_tur", CDbl(Deger))
                Case 2
                    DGV1.GridView1.SetRowCellValue(I, "a_ack", CStr(Deger))
                Case 3
                    DGV1.GridView1.SetRowCellValue(I, "a_ode_tur", CInt(Deger))
                Case 4
                    DGV1.GridView1.SetRowCellValue(I, "a_kb_kod", CStr(Deger))
                Case 5
                    DGV1.GridView1.SetRowCellValue(I, "a_sube", CInt(Deger))
                Case 6
                    DGV1.GridView1.SetRowCellValue(I, "a_tutar", CDbl(Deger))
            End Select
        Next
        ' Focus then returns to the source row and to the column that was copied.
        DGV1.GridView1.FocusedRowHandle = Satir
        Select Case Yer
            Case 1
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tur")
            Case 2
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_ack")
            Case 3
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_ode_tur")
            Case 4
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_kb_kod")
            Case 5
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_sube")
            Case 6
                DGV1.GridView1.FocusedColumn = DGV1.GridView1.Columns("a_tutar")
        End Select
    End Sub


    ''' <summary>
    ''' A right click shows the copy menu at the click point, but only on columns that cannot be
    ''' edited.
    ''' </summary>
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        With e
            If .Button = Windows.Forms.MouseButtons.Right Then
                If Not .Column.OptionsColumn.AllowEdit Then
                    Dim p As New Point(.X, .Y)
                    ContextMenuStrip1.Show(DGV1, p)
                End If
            End If
        End With
    End Sub

    Private Sub AçıklanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AçıklanaToolStripMenuItem.Click
        Degeri_Yay(DGV1.X_Secili_Satir, DGV1.X_NULA(DGV1.X_Secili_Satir, "a_ack"), 2)
    End Sub

    Private Sub ÖdemeTürüToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖdemeTürüToolStripMenuItem.Click
        Degeri_Yay(DGV1.X_Secili_Satir, DGV1.X_NULD(DGV1.X_Secili_Satir, "a_ode_tur"), 3)
    End Sub

    Private Sub KasaBankaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KasaBankaToolStripMenuItem.Click
        Degeri_Yay(DGV1.X_Secili_Satir, DGV1.X_NULA(DGV1.X_Secili_Satir, "a_kb_kod"), 4)
    End Sub

    Private Sub ŞubeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ŞubeToolStripMenuItem.Click
        Degeri_Yay(DGV1.X_Secili_Satir, DGV1.X_NULD(DGV1.X_Secili_Satir, "a_sube"), 5)
    End Sub

    Private Sub TutarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TutarToolStripMenuItem.Click
        Degeri_Yay(DGV1.X_Secili_Satir, DGV1.X_NULD(DGV1.X_Secili_Satir, "a_tutar"), 6)
    End Sub


    ''' <summary>
    ''' Closes the form by disposing it.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Lists headers whose date lies between the two filter dates, both ends included. When
    ''' TextBox4 is not empty it also requires the description to contain that text.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim DT As New DataTable
        Dim Sorgu As String

        Sorgu = ""
        Sorgu = "SELECT a_id,a_tarih,a_ack"
        Sorgu = Sorgu & " FROM " & tfrm & "personelgc_mas"
        Sorgu = Sorgu & " WHERE a_tarih BETWEEN N'" & TTAR.TR2UK(TB_TAR.TextBox1.Text) & "' AND N'" & TTAR.TR2UK(TbTarih1.TextBox1.Text) & "'"
        ' Single quotes are doubled before the search text goes into the LIKE pattern.
        If TextBox4.Text <> "" Then Sorgu = Sorgu & " AND a_ack LIKE N'%" & Replace(TextBox4.Text, "'", "''") & "%'"
        DT = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

        XGrid1.DataSource = DT
    End Sub

    ''' <summary>
    ''' Opens the edit tab on an empty new batch by running Button11, then puts focus on the date
    ''' field.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
        TAB_IZIN = False
        Button11.PerformClick()
        TB_TAR.Focus()
    End Sub

    ''' <summary>
    ''' Resets the edit tab for a new batch: empty Tag, today's date and no description. It then
    ''' proposes one row per active employee.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        KKON.Text = X_YENI_KAYIT
        KKON.Tag = ""
        KKON.ForeColor = Color.Green
        TbTarih2.TextBox1.Text = TTAR.TARIH
        TextBox1.Text = ""
        DTPer.Rows.Clear()

        Personel_Getir("YENI")
    End Sub


    ''' <summary>
    ''' Opens the header selected in the list for editing: reads its date and description, stores
    ''' its id in KKON.Tag and loads its saved rows with Personel_Getir("ESKI").
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim Sorgu As String = ""
        Dim DT As New DataTable
        Dim DTA As New DataTable

        Dim FID As Long = 0

        If FID = 0 Then
            Try
                ' A failed read of the selected row counts as no selection.
                FID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Catch
                FID = 0
            End Try
        End If

        If FID = 0 Then
            MKUTU("Düzeltilmek / İncelenmek  istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If

        Sorgu = ""
        Sorgu = "SELECT        a_tarih, a_ack, a_id"
        Sorgu = Sorgu & " FROM " & tfrm & "personelgc_mas"
        Sorgu = Sorgu & " WHERE a_id=" & FID
        DT = SQL_TABLO(Sorgu, "f", X_OFF, X_OFF, X_OFF)

        If DT.Rows.Count = 0 Then
            MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If

        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages.Item(1)
        TAB_IZIN = False

        ' The header is checked to exist before the tab switches and any edit state is replaced.
        DTPer.Rows.Clear()
        TbTarih2.TextBox1.Text = NULA(DT, 0, "a_tarih")
        TextBox1.Text = NULA(DT, 0, "a_ack")

        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        KKON.Tag = NULN(DT, 0, "a_id")

        Personel_Getir("ESKI")

        TB_TAR.Focus()

    End Sub

    ''' <summary>
    ''' Deletes the selected header after confirmation: its movements go first through
    ''' Odeme_Sil_Toplu, then the header row itself, and the list is refreshed.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim Sorgu As String
        Dim DT As New DataTable
        If XGrid1.RowCount() < 0 Then Exit Sub

        If SORU("Dikkat", "Personel işlemini silmek istiyormusunuz ? ", "HE") = XL_Hayir Then Exit Sub

        Dim FID As Long
        Try
            FID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch
            FID = 0
        End Try
        ' Without a valid selected id nothing is deleted.
        If FID = 0 Then Return

        ' Movements must be removed while the header's detail rows still exist, because
        ' Odeme_Sil_Toplu finds the movements through them.
        Odeme_Sil_Toplu(FID)

        Sorgu = ""
        Sorgu = "DELETE " & tfrm & "personelgc_mas"
        Sorgu = Sorgu & " WHERE a_id=" & FID
        If SQL_KOS(Sorgu, X_OFF) Then
            MKUTU("Kayıt Silindi", "T", "Bilgi")
        Else
            MKUTU("Kayıt Silinemedi", "T", "Uyarı")
        End If

        ' Refreshes the list so the deleted header disappears.
        Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' A double click on the list opens the header just like Button4.
    ''' </summary>
    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        Button4.PerformClick()

    End Sub

    Private Sub TbTarih2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbTarih2.KeyPress

    End Sub

    ''' <summary>
    ''' When the header date field loses focus, its date is copied into every row's a_tarih. SW is
    ''' held True meanwhile so no row lookup runs. An empty masked value, in either of the two blank
    ''' patterns, leaves the rows untouched.
    ''' </summary>
    Private Sub TbTarih2_LostFocus(sender As Object, e As EventArgs) Handles TbTarih2.xEYAZ_LostFocus
        If TbTarih2.TextBox1.Text = "__.__.____" Or TbTarih2.TextBox1.Text = "  .  .    " Then Exit Sub
        SW = True
        For IX As Integer = 0 To DGV1.Rows.Count - 1
            DGV1.GridView1.SetRowCellValue(IX, "a_tarih", TbTarih2.TextBox1.Text)
        Next
        SW = False
    End Sub

    ''' <summary>
    ''' For each grid row, checks that the stored nakitgc movement exists and hands its type and id
    ''' to transfer.Personel_Islem_Kopyala.Fisi_Yedekle. That call uses the company connection B_SQL
    ''' and the second connection KUL.Y_SQL. One message line per row is collected and all are shown
    ''' together at the end.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim Sorgu As String
        Dim DTD As New DataTable
        Dim FID As Long = 0
        Dim TUR As Integer = 0
        Dim Sonuc As String = ""
        ' Without a second connection string nothing is attempted.
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        Dim Ix As Integer

        For Ix = 0 To DGV1.Rows.Count - 1

            FID = DGV1.X_NULN(Ix, "a_ngc_id")
            TUR = DGV1.X_NULN(Ix, "a_tur")

            Sorgu = ""
            Sorgu = "SELECT a_tur, a_id, a_islemno, a_belgeno, a_yerid, a_yertur, a_personel_id, a_odyer, a_mebla, a_sube_id"
            Sorgu = Sorgu & " FROM " & tper & "nakitgc"
            Sorgu = Sorgu & " WHERE (a_tur = " & TUR & ") AND (a_id = " & FID & ")"
            DTD = SQL_TABLO(Sorgu, "T", X_OFF, X_OFF, X_OFF)

            ' The first row with no stored movement, such as an unsaved row with a_ngc_id 0, adds
            ' an error line and ends the loop, so later rows are not processed.
            If DTD.Rows.Count = 0 Then
                Sonuc = Sonuc & "Satır  : " & Ix + 1 & " " &
                        "Hata: Yedeklenmek istenilen kayıt bulunamadı" & vbNewLine
                Exit For
            End If

            ' A new copier is created and initialised for every row with both connection strings.
            Dim Q As New transfer.Personel_Islem_Kopyala
            Q.KB_SQL = B_SQL
            Q.HB_SQL = KUL.Y_SQL
            Q.Init()
            Q.Fisi_Yedekle(TUR, FID)

            ' On failure, result codes 1 and 2 both add the copier's message. On success the new
            ' id reported by the copier is listed.
            If Q.zet_Islem = False Then
                If Q.zet_Sonuc = 1 Then Sonuc = Sonuc & "Satır  : " & Ix + 1 & " Hata :" &
                                Q.zet_Bilgi & vbNewLine
                If Q.zet_Sonuc = 2 Then Sonuc = Sonuc & "Satır  : " & Ix + 1 & " Hata :" &
                                Q.zet_Bilgi & vbNewLine
            Else
                Sonuc = Sonuc & "Satır  : " & Ix + 1 & " Kayıt Yedeklendi. Yeni Id Numarası :  " & Q.Yeni_ID & vbNewLine
            End If

        Next

        ' All collected lines are shown in a single message box after the loop.
        MKUTU(Sonuc, "T", "Uyarı")


    End Sub
End Class
