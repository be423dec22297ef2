' Lets the user enter sized variants of a reference stock item in an editable grid, then finds or
' creates the matching stock record and keeps its sale price in the database. Grid_Kolon_Yukle
' must run first, because it defines the grid columns, builds the bound VERI table and adds the
' first empty row. Fiyat_Bilgi_Yukle stores the price-list filters that are used when a reference
' code is entered. Cell edits flow through XGrid1_XGrid_CellValueChanged, which recomputes volume,
' price and amount, calls Stok_Bul to match or insert a stock row, and writes price changes back
' to the stok table. The SW flag is raised around programmatic cell writes so that these writes do
' not re-enter the change handler.
Imports DevExpress.LookAndFeel
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports eyaz
Imports ELisansController

Public Class STOK_BOYGIR
    ''' <summary>
    ''' Row store bound to the grid; its column names must match the grid field names used in every
    ''' SetRowCellValue and X_NUL* call.
    ''' </summary>
    Public VERI As New DataTable
    ''' <summary>
    ''' While True, XGrid1_XGrid_CellValueChanged returns at once, so cell values set from code do
    ''' not start another recalculation or database lookup.
    ''' </summary>
    Public SW As Boolean = False
    ''' <summary>
    ''' Set only by B_KAYIT_Click; it stays False when the form is closed with B_CIK.
    ''' </summary>
    Public AKTAR As Boolean = False

    ''' <summary>
    ''' Price-list filter values kept by Fiyat_Bilgi_Yukle and copied into X_Fiyat_Bilgi when a
    ''' reference code is resolved.
    ''' </summary>
    Public XALSAT As String = ""
    Public XFTUR As Int64 = 0
    Public XFLISTID As Int64 = 0
    Public XCARI_ID As Int64 = 0
    Public XCARI_KOD As String = ""
    Public XSUBE_ID As Int64 = 0
    Public XTARIH As String = ""

    ''' <summary>
    ''' Writes the row's volume in cubic metres into "m3", using the dimension columns captioned in
    ''' cm; for example 100 × 200 × 50 = 1,000,000 cm³, and divided by 1,000,000 that gives 1 m³.
    ''' </summary>
    Public Sub metrekup_hesapla(ByVal satir As Integer)
        Dim hesap As Double = 0
        Dim kullanilmayan As Double = 0
        Dim en As Double = 0
        Dim boy As Double = 0
        Dim yuk As Double = 0

        en = XGrid1.X_NULD(satir, "a_xen")
        boy = XGrid1.X_NULD(satir, "a_xboy")
        yuk = XGrid1.X_NULD(satir, "a_xyuk")
        hesap = en * boy * yuk / 1000000
        XGrid1.GridView1.SetRowCellValue(satir, "m3", hesap)
    End Sub

    ''' <summary>
    ''' Only stores the values; nothing is queried until a refkod cell changes, so this must be
    ''' called before the user enters reference codes for the price lookup to use the intended list,
    ''' customer, branch and date.
    ''' </summary>
    Public Sub Fiyat_Bilgi_Yukle(ByVal YALSAT As String, ByVal YFTUR As Int64, ByVal YFLISTID As Int64, ByVal YCARI_ID As Int64, ByVal YCARI_KOD As String, ByVal YSUBE_ID As Int64, ByVal YTARIH As String)
        Me.XALSAT = YALSAT
        Me.XFTUR = YFTUR
        Me.XFLISTID = YFLISTID
        Me.XCARI_ID = YCARI_ID
        Me.XCARI_KOD = YCARI_KOD
        Me.XSUBE_ID = YSUBE_ID
        Me.XTARIH = YTARIH
    End Sub

    ''' <summary>
    ''' Appends one grid row that is prefilled from an existing stock item and its reference item,
    ''' with the quantity and price passed in by the caller.
    ''' </summary>
    Public Sub Grid_Stok_Yukle(ByVal Stok_Id As Integer, ByVal miktar As Double, ByVal fiyat As Double)
        Dim SQLDEGER As String = ""
        Dim TBLSTK As New DataTable

        SQLDEGER = ""
        ' Self-join on stok, where stok_1 is the item that a_refstokid points to and supplies the
        ' refid/refkod/refadi columns; m3, miktar and fiyat are placeholders of 0 in the result.
        SQLDEGER = "SELECT stok.a_id, "
        SQLDEGER += " stok_1.a_id AS refid, "
        SQLDEGER += " stok_1.a_kod AS refkod,"
        SQLDEGER += " stok_1.a_adi AS refadi, "
        SQLDEGER += " stok.a_xen, "
        SQLDEGER += " stok.a_xboy, "
        SQLDEGER += " stok.a_xyuk, "
        SQLDEGER += " 0 AS m3, "
        SQLDEGER += " stok.a_kod, "
        SQLDEGER += " stok.a_adi, "
        SQLDEGER += " stok.a_fcarp, "
        SQLDEGER += " 0 AS miktar, "
        SQLDEGER += " 0 AS fiyat"
        SQLDEGER += " FROM " + eyaz.KUL.tfrm + "stok AS stok LEFT OUTER JOIN"
        SQLDEGER += " " + eyaz.KUL.tfrm + "stok AS stok_1 ON stok.a_refstokid = stok_1.a_id"
        SQLDEGER += " WHERE(STOK.a_id = " & Stok_Id & ")"
        FARE(Me, 1)
        TBLSTK = eyaz.SQL_TABLO(SQLDEGER, "T", True, True, True)
        FARE(Me, 0)

        ' The new row is appended and then filled by index RowCount - 1, which assumes that the
        ' appended row is the last one.
        XGrid1.GridView1.AddNewRow()
        XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")
        ' Raised before the writes so that setting refkod and the dimensions does not start the
        ' lookup in XGrid1_XGrid_CellValueChanged that a user edit would trigger.
        SW = True
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_id", NULN(TBLSTK, 0, "a_id"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "refid", NULN(TBLSTK, 0, "refid"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "refkod", NULA(TBLSTK, 0, "refkod"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "refadi", NULA(TBLSTK, 0, "refadi"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_xen", NULD(TBLSTK, 0, "a_xen"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_xboy", NULD(TBLSTK, 0, "a_xboy"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_xyuk", NULD(TBLSTK, 0, "a_xyuk"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_kod", NULA(TBLSTK, 0, "a_kod"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_adi", NULA(TBLSTK, 0, "a_adi"))
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "miktar", miktar)
        ' The supplied price goes into the calculated unit price column; rbrmfiyat and tutar stay
        ' unset for rows added this way.
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "hbrmfiyat", fiyat)
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "a_fcarp", NULD(TBLSTK, 0, "a_fcarp"))
        Dim DEN As Double = 0 : Dim DBO As Double = 0 : Dim DYU As Double = 0 : Dim DHC As Double = 0
        ' Same cm³-to-m³ rule as metrekup_hesapla, applied to the fetched values instead of grid
        ' cells.
        DEN = NULD(TBLSTK, 0, "a_xen") : DBO = NULD(TBLSTK, 0, "a_xboy") : DYU = NULD(TBLSTK, 0, "a_xyuk") : DHC = DEN * DBO * DYU / 1000000
        XGrid1.GridView1.SetRowCellValue(XGrid1.GridView1.RowCount - 1, "m3", DHC)
        ' Lowered only after every cell is written, so later user edits are handled again.
        SW = False

    End Sub

    ''' <summary>
    ''' Call once before any other grid work: the Columns.Add calls on VERI throw if the columns
    ''' already exist.
    ''' </summary>
    Public Sub Grid_Kolon_Yukle()
        Dim rehberfont As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        ' Fifteen grid columns with the same field names as the fifteen VERI columns below; "BT"
        ' columns (refkod, a_kod) are the ones whose button and F3 handling opens F_STOK.
        XGrid1.X_Kolon_Ekle("T", 0, "Stok Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("T", 1, "RefStok Id", "refid", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("BT", 2, "Ref.Stk.Kodu", "refkod", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("T", 3, "Ref.Stk.Adi", "refadi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("HM", 4, "En cm", "a_xen", 70, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("HM", 5, "Boy cm", "a_xboy", 70, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("HM", 6, "Yükseklik cm", "a_xyuk", 70, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("T", 7, "M3", "m3", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("BT", 8, "Stok Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("T", 9, "Stok Adı", "a_adi", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("HM", 10, "Miktar", "miktar", 70, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("HM", 11, "F.Çarpan", "a_fcarp", 70, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("T", 12, "Ref.Brm.Fiy", "rbrmfiyat", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("HM", 13, "Hes.Brm.Fiy", "hbrmfiyat", 70, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        XGrid1.X_Kolon_Ekle("T", 14, "Tutar", "tutar", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, rehberfont)
        ' Design settings are applied after all columns exist and before the data source is bound.
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.OptionsView.EnableAppearanceEvenRow = True
        XGrid1.GridView1.RowHeight = 25

        ' The column order here differs from the grid order (a_fcarp is last here and twelfth in
        ' the grid); binding is by name, so only the names have to match.
        VERI.Columns.Add("a_id", GetType(Integer))
        VERI.Columns.Add("refid", GetType(Integer))
        VERI.Columns.Add("refkod", GetType(String))
        VERI.Columns.Add("refadi", GetType(String))
        VERI.Columns.Add("a_xen", GetType(Double))
        VERI.Columns.Add("a_xboy", GetType(Double))
        VERI.Columns.Add("a_xyuk", GetType(Double))
        VERI.Columns.Add("m3", GetType(Double))
        VERI.Columns.Add("a_kod", GetType(String))
        VERI.Columns.Add("a_adi", GetType(String))
        VERI.Columns.Add("miktar", GetType(Double))
        VERI.Columns.Add("rbrmfiyat", GetType(Double))
        VERI.Columns.Add("hbrmfiyat", GetType(Double))
        VERI.Columns.Add("tutar", GetType(Double))
        VERI.Columns.Add("a_fcarp", GetType(Double))
        XGrid1.DataSource = VERI

        ' Leaves one empty row focused on refkod, so the user can start by typing or picking a
        ' reference code.
        XGrid1.GridView1.AddNewRow()
        XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")
    End Sub
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Prices the row from its volume and reference unit price, then links the row to a stock item
    ''' of the same reference whose dimensions match in any order, creating that item when none
    ''' exists.
    ''' </summary>
    Public Sub Stok_Bul(ByVal satir As Integer)
        Dim SQLDEGER As String = ""
        Dim TBLSTK As New DataTable
        Dim REF As Integer = 0
        Dim M3FIY As Double = 0
        Dim BRMFIY As Double = 0
        Dim TUTAR As Double = 0
        Dim UST As String = ""
        Dim ALT As String = ""
        Dim ALAN As String = ""
        Dim TABLO2 As String = ""
        Dim STKNO As Integer = 0
        Dim HACIM As Double = 0

        ' M3FIY and HACIM both read the same "m3" cell: one is used for pricing and the other for
        ' the volume filter in the query.
        REF = XGrid1.X_NULN(satir, "refid")
        M3FIY = XGrid1.X_NULD(satir, "m3")
        BRMFIY = XGrid1.X_NULD(satir, "rbrmfiyat")
        HACIM = XGrid1.X_NULD(satir, "m3")

        ' A zero or negative volume gives an amount of 0 instead of a negative or zero-volume
        ' price; for example, 0.006 m³ at 1000 per m³ gives 6.
        If M3FIY <= 0 Then
            TUTAR = 0
        Else
            TUTAR = BRMFIY * M3FIY
        End If

        ' The volume price goes into both the amount and the calculated unit price columns; the
        ' a_fcarp percentage is not applied here.
        XGrid1.GridView1.SetRowCellValue(satir, "tutar", TUTAR)
        XGrid1.GridView1.SetRowCellValue(satir, "hbrmfiyat", TUTAR)

        SQLDEGER = ""
        ' Candidate variants are stock items whose a_refstokid is the row's reference.
        SQLDEGER = "SELECT a_id, a_kod, a_adi, a_sfiyat, a_refstokid, a_xen, a_xboy, a_xyuk, a_xen * a_xboy * a_xyuk / 1000000 AS hacim, a_fcarp"
        SQLDEGER += " FROM " + eyaz.KUL.tfrm + "stok"
        SQLDEGER += " WHERE (a_refstokid = " & REF & ")"
        ' Each stored dimension must be one of the row's three values, and the volume must also be
        ' equal, so a stored 30 × 20 × 10 matches a row entered as 10 × 20 × 30.
        SQLDEGER += " AND (a_xen IN (" & XGrid1.X_NULD(satir, "a_xen") & ", " & XGrid1.X_NULD(satir, "a_xboy") & ", " & XGrid1.X_NULD(satir, "a_xyuk") & ")) "
        SQLDEGER += " AND (a_xboy IN (" & XGrid1.X_NULD(satir, "a_xen") & ", " & XGrid1.X_NULD(satir, "a_xboy") & ", " & XGrid1.X_NULD(satir, "a_xyuk") & ")) "
        SQLDEGER += " AND (a_xyuk IN (" & XGrid1.X_NULD(satir, "a_xen") & ", " & XGrid1.X_NULD(satir, "a_xboy") & ", " & XGrid1.X_NULD(satir, "a_xyuk") & ")) "
        SQLDEGER += " AND (a_xen * a_xboy * a_xyuk / 1000000 = " & HACIM & ")"
        TBLSTK = eyaz.SQL_TABLO(SQLDEGER, "T", True, True, True)

        ' If several items match, the first returned row is used.
        If TBLSTK.Rows.Count > 0 Then
            XGrid1.GridView1.SetRowCellValue(satir, "a_id", NULN(TBLSTK, 0, "a_id"))
            XGrid1.GridView1.SetRowCellValue(satir, "a_kod", NULA(TBLSTK, 0, "a_kod"))
            XGrid1.GridView1.SetRowCellValue(satir, "a_adi", NULA(TBLSTK, 0, "a_adi"))
            XGrid1.GridView1.SetRowCellValue(satir, "miktar", 1)
            ' The row takes the factor stored on the matched item, so the UPDATE below writes that
            ' same factor back together with the new sale price.
            XGrid1.GridView1.SetRowCellValue(satir, "a_fcarp", NULD(TBLSTK, 0, "a_fcarp"))

            SQLDEGER = ""
            SQLDEGER = "UPDATE " + eyaz.KUL.tfrm + "stok SET "
            SQLDEGER += " a_sfiyat = " & TUTAR & ","
            SQLDEGER += " a_fcarp  = " & XGrid1.X_NULD(satir, "a_fcarp") & ""
            SQLDEGER += " WHERE a_id = " & NULN(TBLSTK, 0, "a_id") & ""
            ' The result is not acted on; the grid row is already filled whether or not the update
            ' succeeds.
            If SQL_KOS(SQLDEGER, True) = True Then
            End If
        Else
            ' The name has the form "<refadi> en X boy X yuk" with spaces, and the code has the
            ' form "<refkod> enXboyXyuk" without spaces, so for code ABC and 10, 20, 30 the code
            ' becomes "ABC 10X20X30".
            ALT = XGrid1.X_NULA(satir, "refadi") + " " & XGrid1.X_NULD(satir, "a_xen") & " X " & XGrid1.X_NULD(satir, "a_xboy") & " X " & XGrid1.X_NULD(satir, "a_xyuk")
            UST = XGrid1.X_NULA(satir, "refkod") + " " & XGrid1.X_NULD(satir, "a_xen") & "X" & XGrid1.X_NULD(satir, "a_xboy") & "X" & XGrid1.X_NULD(satir, "a_xyuk")
            ' The code is cut to its first 30 characters; the name is not shortened.
            If UST.Length > 30 Then
                UST = Mid(UST, 1, 30)
            End If
            SQLDEGER = ""
            ' Re-reads the reference item so the new variant inherits its type, tax rates, groups,
            ' tax flag, brand and model.
            SQLDEGER = "SELECT a_id, a_birim, a_tur, a_alkdvor, a_sakdvor, a_grup1, a_grup2, a_grup3, a_grup4, a_grup5, a_grup6, a_kdvdh, a_marka, a_model"
            SQLDEGER += " FROM " + eyaz.KUL.tfrm + "stok"
            SQLDEGER += " WHERE(a_id = " & REF & ")"
            TBLSTK = eyaz.SQL_TABLO(SQLDEGER, "T", True, True, True)

            ALAN = " a_id, a_kod, a_adi, a_birim, a_tur, a_ekod, a_eadi, a_okod, "
            ALAN += " a_1birim, a_1brmcar, a_2birim, a_2brmcar,a_alkdvor, a_sakdvor, "
            ALAN += " a_acik, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, "
            ALAN += " a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, "
            ALAN += " a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, "
            ALAN += " a_flkul, a_afliste, a_sfliste, a_aisk, a_sisk, a_aadi, a_barkod, "
            ALAN += " a_grup1, a_grup2, a_grup3, a_grup4, a_grup5, a_grup6, a_aon, a_son, a_yazar, a_yayinevi, "
            ALAN += " a_puan, a_tplu, a_ykasa, a_bartip, a_akpas, a_kdvdh, "
            ALAN += " a_xen, a_xboy, a_xyuk, a_marka, a_model, a_refstokid, a_reftip, a_fcarp"
            TABLO2 = eyaz.KUL.tfrm + "stok"
            ' The new item id is taken before the insert and reused for the warehouse rows and the
            ' grid.
            STKNO = TSAY.MAX_Stok(1)

            SQLDEGER = ""
            ' INSERT … SELECT with constants only, one value per name in ALAN and in the same
            ' order, so adding a field means editing both lists at the same position.
            SQLDEGER = "INSERT INTO " + TABLO2 + "(" + ALAN + ")"
            SQLDEGER += " Select " & STKNO & " as a_id, "
            SQLDEGER += " N'" & Replace(UST, "'", "''") & "' as a_kod,"
            SQLDEGER += " N'" & Replace(ALT, "'", "''") & "' as a_adi,"
            SQLDEGER += " N'ADET' as a_birim,"
            SQLDEGER += " '" & Replace(NULA(TBLSTK, 0, "a_tur"), "'", "''") & "' as a_tur,"
            SQLDEGER += " '' as a_ekod,"
            SQLDEGER += " '' as a_eadi,"
            SQLDEGER += " '' as a_okod,"
            SQLDEGER += " '' as a_1birim,"
            SQLDEGER += " " & 0 & " as a_1brmcar,"
            SQLDEGER += " '' as a_2birim,"
            SQLDEGER += " " & 0 & " as a_2brmcar,"
            SQLDEGER += " " & NULD(TBLSTK, 0, "a_alkdvor") & " as a_alkdvor,"
            SQLDEGER += " " & NULD(TBLSTK, 0, "a_sakdvor") & " as a_sakdvor,"
            SQLDEGER += " '' as a_acik,"
            SQLDEGER += " N'" + KUL.KOD + "' as a_cuser,"
            SQLDEGER += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQLDEGER += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQLDEGER += " N'" + KUL.KOD + "' as a_muser,"
            SQLDEGER += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQLDEGER += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            SQLDEGER += " 0 as a_giren,"
            SQLDEGER += " 0 as a_cikan,"
            SQLDEGER += " 0 as a_kalan,"
            SQLDEGER += " 0 as a_afiyat,"
            ' The new item's sale price is the volume-based amount worked out at the top of this
            ' method.
            SQLDEGER += " " & TUTAR & " as a_sfiyat,"
            SQLDEGER += " 0 as a_ofiyat1,"
            SQLDEGER += " 0 as a_ofiyat2,"
            SQLDEGER += " 0 as a_ofiyat3,"
            SQLDEGER += " 0 as a_ofiyat4,"
            SQLDEGER += " 0 as a_ofiyat5,"
            SQLDEGER += " 0 as a_ofiyat6,"
            SQLDEGER += " 'H' as a_flkul,"
            SQLDEGER += " " & 0 & " as a_afliste,"
            SQLDEGER += " " & 0 & " as a_sfliste,"
            SQLDEGER += " " & 0 & " as a_aisk,"
            SQLDEGER += " " & 0 & " as a_sisk,"
            SQLDEGER += " N'" & Replace(ALT, "'", "''") & "' as a_aadi,"
            ' The generated code is also stored as the barcode.
            SQLDEGER += " N'" & Replace(UST, "'", "''") & "' as a_barkod,"
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_grup1"), "'", "''") & "' as a_grup1,"
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_grup2"), "'", "''") & "' as a_grup2,"
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_grup3"), "'", "''") & "' as a_grup3,"
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_grup4"), "'", "''") & "' as a_grup4,"
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_grup5"), "'", "''") & "' as a_grup5,"
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_grup6"), "'", "''") & "' as a_grup6,"
            SQLDEGER += "  " & 1 & "  as a_aon,"
            SQLDEGER += "  " & 0 & "  as a_son,"
            SQLDEGER += "  0  as a_yazar,"
            SQLDEGER += "  0  as a_yayinevi,"
            SQLDEGER += "  0  as a_puan,"
            SQLDEGER += " N'' as a_tplu,"
            SQLDEGER += " N'' as a_ykasa,"
            SQLDEGER += " N'' as a_bartip, "
            SQLDEGER += " N'" + XL_Aktif + "' As a_akpas, "
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_kdvdh"), "'", "''") & "' as a_kdvdh, "
            SQLDEGER += " " & XGrid1.X_NULD(satir, "a_xen") & " as a_xen,"
            SQLDEGER += " " & XGrid1.X_NULD(satir, "a_xboy") & " as a_xboy,"
            SQLDEGER += " " & XGrid1.X_NULD(satir, "a_xyuk") & " as a_xyuk,"
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_marka"), "'", "''") & "' As a_marka, "
            SQLDEGER += " N'" & Replace(NULA(TBLSTK, 0, "a_model"), "'", "''") & "' As a_model, "
            ' Links the new item to its reference item, which is what the variant search above
            ' filters on the next time.
            SQLDEGER += " " & XGrid1.X_NULN(satir, "refid") & " as a_refstokid,"
            SQLDEGER += "  N'S' as a_reftip, "
            SQLDEGER += " " & XGrid1.X_NULD(satir, "a_fcarp") & " as a_fcarp"

            ' Warehouse rows and the grid update happen only when the insert reports success, so a
            ' failed insert leaves the row without a stock id.
            If SQL_KOS(SQLDEGER, True) = True Then
                stok_ambar(STKNO)
                XGrid1.GridView1.SetRowCellValue(satir, "a_id", STKNO)
                XGrid1.GridView1.SetRowCellValue(satir, "a_kod", UST)
                XGrid1.GridView1.SetRowCellValue(satir, "a_adi", ALT)
                XGrid1.GridView1.SetRowCellValue(satir, "miktar", 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creates one zero-quantity stock-level row per warehouse for a new stock id, with minimum 0,
    ''' maximum 1 and a_bloke 0.
    ''' </summary>
    Private Sub stok_ambar(ByVal stk As Double)
        Dim SQLDEGER As String = ""
        Dim TBL As New DataTable
        Dim I As Integer = 0
        Dim ID As Long = 0
        SQLDEGER = ""
        SQLDEGER = "SELECT a_id, a_kod, a_adi"
        SQLDEGER += " FROM " + eyaz.KUL.tfrm + "ambar "
        TBL = eyaz.SQL_TABLO(SQLDEGER, "T", False, False, False)

        ' No warehouses means no rows are inserted; the result of each insert is not checked.
        For I = 0 To TBL.Rows.Count - 1
            ID = NULN(TBL, I, "a_id")

            SQLDEGER = "INSERT INTO " + eyaz.KUL.tfrm + "stokdeg"
            SQLDEGER += " (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
            SQLDEGER += " VALUES ("
            SQLDEGER += " " & ID & ", "
            SQLDEGER += " " & stk & ", "
            SQLDEGER += " 0, "
            SQLDEGER += " 1, "
            SQLDEGER += " 0, "
            SQLDEGER += " 0, "
            SQLDEGER += " 0, "
            SQLDEGER += " '" & "A" & "', "
            SQLDEGER += " " + KUL.KOD + ", "
            SQLDEGER += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString.ToString) & "', "
            SQLDEGER += " N'" & Date.Now.ToShortTimeString & "', "
            SQLDEGER += " " + KUL.KOD + ", "
            SQLDEGER += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString.ToString) & "', "
            SQLDEGER += " N'" & Date.Now.ToShortTimeString & "', "
            SQLDEGER += " 0)"
            SQL_KOS(SQLDEGER, False)
        Next
    End Sub
    ''' <summary>
    ''' Cell button handler for the two code columns: it opens F_STOK modally and writes the picked
    ''' code into the current row.
    ''' </summary>
    Private Sub XGrid1_XGrid_But_Click(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        Dim kolon As String = ""
        kolon = XGrid1.GridView1.FocusedColumn.Name
        If kolon = "refkod" Then
            F_STOK.ShowDialog()
            ' Only a dialog that closes with Tag "SEC" changes the cell; cancelling leaves the
            ' cell as it was.
            If F_STOK.Tag = "SEC" Then
                ' A picked item with a non-zero REFID is itself a variant, so the cell is cleared
                ' instead of filled; only base items are accepted as codes.
                If Val(F_STOK.REFID) = 0 Then
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "refkod", F_STOK.KOD)
                Else
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "refkod", "")
                End If
            End If
        End If

        ' Same pick rule for the stock code column, which XGrid1_XGrid_CellValueChanged does not
        ' react to.
        If kolon = "a_kod" Then
            F_STOK.ShowDialog()
            If F_STOK.Tag = "SEC" Then
                If Val(F_STOK.REFID) = 0 Then
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_kod", F_STOK.KOD)
                Else
                    XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "a_kod", "")
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Central recalculation: each edited column chooses one branch, and every branch raises SW
    ''' while it writes cells, so its own writes do not call this handler again.
    ''' </summary>
    Private Sub XGrid1_XGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        Dim kolon As String = ""
        Dim tutar As Double = 0
        Dim fiyat As Double = 0
        Dim miktar As Double = 0
        Dim brmfiyat As Double = 0
        Dim m3 As Double = 0
        ' Programmatic writes, from Grid_Stok_Yukle or from a branch below, end here.
        If SW = True Then Exit Sub
        Dim SQLDEGER As String = ""
        kolon = e.Column.Name
        ' Reference code entered: it resolves the code, loads the reference price and, when the
        ' dimensions are already filled, matches or creates the variant.
        If kolon = "refkod" Then
            SW = True
            ' An unknown code leaves refid, refadi and rbrmfiyat as they were.
            If eyaz.ST_KART.BUL(XGrid1.X_NULA(e.RowHandle, "refkod")) Then
                ' Only a card without its own reference is used, which matches the REFID check in
                ' the pick dialogs.
                If eyaz.ST_KART.SKART.S43_a_refstokid = 0 Then
                    ' The price lookup uses the filters stored by Fiyat_Bilgi_Yukle together with
                    ' the card just found.
                    Dim FB As New X_Fiyat_Bilgi
                    FB.Fil_AL_SAT = XALSAT
                    FB.Fil_Tur = XFTUR
                    FB.Fil_F_List_Id = XFLISTID
                    FB.Fil_Cari_Id = XCARI_ID
                    FB.Fil_Cari_Kod = XCARI_KOD
                    FB.Fil_Sube_Id = XSUBE_ID
                    FB.Fil_Isl_Tarih = XTARIH
                    FB.Fil_STB = eyaz.ST_KART
                    FB.X_Fiyat_Getir()
                    ' The local named m3 holds the returned unit price, which is stored as the
                    ' reference unit price per m³.
                    m3 = FB.RET_Fiyat
                    XGrid1.GridView1.SetRowCellValue(e.RowHandle, "refid", eyaz.ST_KART.SKART.S00_id)
                    XGrid1.GridView1.SetRowCellValue(e.RowHandle, "refadi", eyaz.ST_KART.SKART.S02_adi)
                    XGrid1.GridView1.SetRowCellValue(e.RowHandle, "rbrmfiyat", m3)

                    ' Stok_Bul runs only when a reference id and all three dimensions are above
                    ' zero, so a partly entered row is not matched or inserted.
                    If XGrid1.X_NULN(e.RowHandle, "refid") > 0 And XGrid1.X_NULN(e.RowHandle, "a_xen") > 0 And XGrid1.X_NULN(e.RowHandle, "a_xboy") > 0 And XGrid1.X_NULN(e.RowHandle, "a_xyuk") > 0 Then
                        Stok_Bul(e.RowHandle)
                    End If
                End If
            End If
            SW = False
        End If

        ' Any dimension change recomputes the volume first, because Stok_Bul reads "m3" both for
        ' the price and for the volume filter.
        If kolon = "a_xen" Or kolon = "a_xboy" Or kolon = "a_xyuk" Then
            SW = True
            metrekup_hesapla(e.RowHandle)

            If XGrid1.X_NULN(e.RowHandle, "refid") > 0 And XGrid1.X_NULN(e.RowHandle, "a_xen") > 0 And XGrid1.X_NULN(e.RowHandle, "a_xboy") > 0 And XGrid1.X_NULN(e.RowHandle, "a_xyuk") > 0 Then
                Stok_Bul(e.RowHandle)
            End If
            SW = False
            Exit Sub
        End If
        ' Factor change: unit price = m³ × reference price, raised by a_fcarp percent; for example
        ' 0.006 × 1000 = 6, with a factor of 10 that is 6 + 6/100 × 10 = 6.6, and a quantity of 2
        ' gives 13.2.
        If kolon = "a_fcarp" Then
            SW = True
            fiyat = XGrid1.X_NULD(e.RowHandle, "m3") * XGrid1.X_NULD(e.RowHandle, "rbrmfiyat")
            fiyat += fiyat / 100 * XGrid1.X_NULD(e.RowHandle, "a_fcarp")
            miktar = XGrid1.X_NULD(e.RowHandle, "miktar")
            tutar = miktar * fiyat
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, "hbrmfiyat", fiyat)
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, "tutar", tutar)

            ' The new sale price and factor are stored on the linked stock item, identified by the
            ' row's a_id.
            SQLDEGER = ""
            SQLDEGER = "Update " + eyaz.KUL.tfrm + "stok"
            SQLDEGER += " SET "
            SQLDEGER += " a_sfiyat = " & fiyat & ","
            SQLDEGER += " a_fcarp  = " & XGrid1.X_NULD(e.RowHandle, "a_fcarp") & ""
            SQLDEGER += " WHERE(a_id = " & XGrid1.X_NULN(e.RowHandle, "a_id") & ")"
            SQL_KOS(SQLDEGER, False)

            SW = False
            Exit Sub
        End If
        ' Quantity or unit price edited by hand: the amount is the price times the quantity, or 0
        ' when the quantity is zero or negative, and the hand-entered unit price becomes the
        ' item's sale price.
        If kolon = "miktar" Or kolon = "hbrmfiyat" Then
            SW = True
            miktar = XGrid1.X_NULD(e.RowHandle, "miktar")
            fiyat = XGrid1.X_NULD(e.RowHandle, "hbrmfiyat")
            If miktar <= 0 Then
                tutar = 0
            Else
                tutar = fiyat * miktar

            End If

            XGrid1.GridView1.SetRowCellValue(e.RowHandle, "tutar", tutar)
            SQLDEGER = ""
            SQLDEGER = "Update " + eyaz.KUL.tfrm + "stok"
            SQLDEGER += " SET "
            SQLDEGER += " a_sfiyat = " & fiyat & ","
            SQLDEGER += " a_fcarp  = " & XGrid1.X_NULD(e.RowHandle, "a_fcarp") & ""
            SQLDEGER += " WHERE(a_id = " & XGrid1.X_NULN(e.RowHandle, "a_id") & ")"
            SQL_KOS(SQLDEGER, False)

            SW = False
            Exit Sub
        Else
            ' Reached by any other column and by the refkod branch after it finishes, since that
            ' branch does not exit early.
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Grid-level keys: Insert adds a row and F3 opens the reference picker;
    ''' XGrid1_XGrid_Text_KeyDown repeats this for the in-cell editor.
    ''' </summary>
    Private Sub XGrid1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        Dim kolon As String = ""
        kolon = XGrid1.GridView1.FocusedColumn.Name

        If e.KeyCode = Keys.Insert Then
            ' A new row is added only when the last row already has a stock name, so at most one
            ' unfinished row exists at the end; otherwise focus and selection go back to that last
            ' row.
            If XGrid1.X_NULA(XGrid1.RowCount - 1, "a_adi") <> "" Then
                XGrid1.GridView1.AddNewRow()
                XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")
            Else
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")

            End If
        End If
        ' F3 applies the same pick rules as the cell button, but only in the reference code
        ' column.
        If e.KeyCode = Keys.F3 Then
            If kolon = "refkod" Then
                F_STOK.ShowDialog()
                If F_STOK.Tag = "SEC" Then
                    If Val(F_STOK.REFID) = 0 Then
                        XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "refkod", F_STOK.KOD)
                    Else
                        XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "refkod", "")
                    End If
                End If
            End If


        End If
    End Sub
    ''' <summary>
    ''' Hides the form instead of disposing it, so the form and its VERI rows stay reachable, with
    ''' AKTAR marking that the entries were confirmed.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        AKTAR = True
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Copy of the grid KeyDown handling for key presses inside an active cell editor.
    ''' </summary>
    Private Sub XGrid1_XGrid_Text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        Dim kolon As String = ""
        kolon = XGrid1.GridView1.FocusedColumn.Name
        If e.KeyCode = Keys.Insert Then
            If XGrid1.X_NULA(XGrid1.RowCount - 1, "a_adi") <> "" Then
                XGrid1.GridView1.AddNewRow()
                XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")
            Else
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")
            End If
        End If
        If e.KeyCode = Keys.F3 Then
            If kolon = "refkod" Then
                F_STOK.ShowDialog()
                If F_STOK.Tag = "SEC" Then
                    If Val(F_STOK.REFID) = 0 Then
                        XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "refkod", F_STOK.KOD)
                    Else
                        XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "refkod", "")
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load
    End Sub
    ''' <summary>
    ''' Puts keyboard focus into the grid each time the form is activated, so typing goes straight
    ''' to the cells.
    ''' </summary>
    Private Sub STOK_BOYGIR_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        XGrid1.Focus()
        XGrid1.GridView1.Focus()
    End Sub
    Private Sub STOK_BOYGIR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Deletes the row recorded in X_Secili_Satir and moves focus back to the reference code
    ''' column.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        XGrid1.GridView1.DeleteRow(XGrid1.X_Secili_Satir)
        XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")

        ' Keeps at least one editable row, so the grid is never left without a row to type into.
        If XGrid1.Rows.Count = 0 Then
            XGrid1.GridView1.AddNewRow()
            XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
            XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("refkod")
        End If
    End Sub
    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub
    Private Sub XGrid1_XGrid_Text_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XGrid1.XGrid_Text_KeyPress
    End Sub
    ''' <summary>
    ''' Paints a dimension cell red when the row's size is not found among the standard sizes of the
    ''' reference item's a_grup6 group.
    ''' </summary>
    Private Sub XGrid1_XGrid_RowCellStyle(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        Dim S_STB As String = ""
        Dim gv As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView) ' Grid View 
        ' The check runs a database query for each dimension cell that is styled, so it repeats on
        ' every repaint of those three columns.
        If e.Column.FieldName = "a_xen" Or e.Column.FieldName = "a_xboy" Or e.Column.FieldName = "a_xyuk" Then
            Dim EN As Double = Val(gv.GetRowCellDisplayText(e.RowHandle, gv.Columns("a_xen")))
            Dim BOY As Double = Val(gv.GetRowCellDisplayText(e.RowHandle, gv.Columns("a_xboy")))
            Dim YUK As Double = Val(gv.GetRowCellDisplayText(e.RowHandle, gv.Columns("a_xyuk")))
            Dim SQLDEGER As String = ""
            Dim TBOYUT As New DataTable
            ' The group comes from the reference item (refid), not from the matched variant in
            ' a_id.
            S_STB = VT_BILGI(KUL.tfrm + "stok", "a_id", "a_grup6", Val(gv.GetRowCellDisplayText(e.RowHandle, gv.Columns("refid"))))
            SQLDEGER = "SELECT DET.a_en, DET.a_boy, DET.a_yuk"
            SQLDEGER += " FROM         "
            SQLDEGER += " " + KUL.tfrm + "stokstdboydet AS DET INNER JOIN"
            SQLDEGER += " " + KUL.tfrm + "stokstdboymas AS MAS ON DET.a_masid = MAS.a_id"
            SQLDEGER += " WHERE (MAS.a_grup6 = N'" & Replace(S_STB, "'", "''") & "') AND "
            ' Same any-order rule as in Stok_Bul: each standard dimension must be one of the three
            ' entered values, and the products must be equal.
            SQLDEGER += " (DET.a_en  IN (" & EN & ", " & BOY & ", " & YUK & ")) AND "
            SQLDEGER += " (DET.a_boy IN (" & EN & ", " & BOY & ", " & YUK & ")) AND "
            SQLDEGER += " (DET.a_yuk IN (" & EN & ", " & BOY & ", " & YUK & ")) AND "
            ' The product is compared in raw cm³ here, without the /1,000,000 used elsewhere,
            ' because both sides are in the same unit.
            SQLDEGER += " (DET.a_en * DET.a_boy * DET.a_yuk = " & EN * BOY * YUK & ")"
            TBOYUT = eyaz.SQL_TABLO(SQLDEGER, "t", False, False, False)
            ' No matching standard size, including the case where the group is empty or no rows
            ' are found, gives the red background; a match leaves the default appearance.
            If TBOYUT.Rows.Count = 0 Then
                e.Appearance.BackColor = Color.Red
            End If
        End If
    End Sub
End Class
