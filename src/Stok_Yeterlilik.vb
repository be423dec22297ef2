' Builds a stock sufficiency view for the stocks of one document or one stock card, chosen by
' MODUL, XTUR and XID before the form loads. Yukle reads the warehouse list and adds one quantity
' column per warehouse. For each stock it then runs three lookups through DegerOkuGetir on one
' shared connection: per-warehouse stock, open a_tur 33 order quantity and open a_tur 34 order
' quantity. From these it derives the net sellable and to-be-ordered figures. Moving the focus in
' the stock grid calls Detay, which fills the two lower grids with the open order lines of the
' focused stock.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz.eyazdll4
Public Class Stok_Yeterlilik

    ''' <summary>
    ''' Picks which query Yukle uses to collect the stocks: "SIPARIS", "GIRIS", "STKH" and "CIKIS"
    ''' read a document detail table, and "STOK" reads one stock card. Any other value leaves the
    ''' list empty. It must be set before the form loads, because Load calls Yukle.
    ''' </summary>
    Public MODUL As String = ""
    ''' <summary>
    ''' Document type and document id used to filter the detail rows in Yukle. In the "STOK" case
    ''' XTUR is ignored and XID is matched against the stock's own a_id.
    ''' </summary>
    Public XTUR As Long = 0
    Public XID As Long = 0

    ''' <summary>
    ''' Disposing the form closes it and releases its grids.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills XGrid2 with a_tur 33 order lines and XGrid3 with a_tur 34 order lines for one stock.
    ''' The two queries differ only in that type filter. The select aliases (a_kod, c_id, a_kalan,
    ''' a_detack and the rest) must match the field names given to X_Kolon_Ekle in Yukle, or those
    ''' columns stay blank.
    ''' </summary>
    Public Sub Detay(S_ID As Long)
        Dim MsgData As String = ""
        Dim DAlis As New DataTable
        Dim DSatis As New DataTable

        MsgData = ""
        MsgData = "SELECT sipmas.a_kod, sipmas.a_bno, sipmas.a_ack, sipmas.a_tarih, cari.a_id AS c_id, cari.a_kod AS c_kod, cari.a_adi AS c_adi, sipdet.a_mik, sipdet.a_kapamik, "
        MsgData += " sipdet.a_mik - sipdet.a_kapamik AS a_kalan, sipdet.a_ack as a_detack"
        MsgData += " FROM "
        MsgData += " " + KUL.tper + "sipdet AS sipdet INNER JOIN"
        MsgData += " " + KUL.tper + "sipmas AS sipmas ON sipdet.a_tur = sipmas.a_tur AND sipdet.a_id = sipmas.a_id INNER JOIN"
        MsgData += " " + KUL.tfrm + "cari AS cari ON sipmas.a_cari_id = cari.a_id"
        ' Only lines that still have quantity outstanding are listed. A line with a_mik 10 and
        ' a_kapamik 10 is dropped, while 10 and 4 shows a_kalan 6.
        MsgData += " WHERE   (sipdet.a_stok_id = " & S_ID & ")" & " AND (sipdet.a_mik - sipdet.a_kapamik > 0)" & " AND (sipdet.a_tur = 33)"
        DAlis = SQL_TABLO(MsgData, "T", False, False, False)
        XGrid2.DataSource = DAlis

        MsgData = ""
        MsgData = "SELECT sipmas.a_kod, sipmas.a_bno, sipmas.a_ack, sipmas.a_tarih, cari.a_id AS c_id, cari.a_kod AS c_kod, cari.a_adi AS c_adi, sipdet.a_mik, sipdet.a_kapamik, "
        MsgData += " sipdet.a_mik - sipdet.a_kapamik AS a_kalan, sipdet.a_ack as a_detack"
        MsgData += " FROM "
        MsgData += " " + KUL.tper + "sipdet AS sipdet INNER JOIN"
        MsgData += " " + KUL.tper + "sipmas AS sipmas ON sipdet.a_tur = sipmas.a_tur AND sipdet.a_id = sipmas.a_id INNER JOIN"
        MsgData += " " + KUL.tfrm + "cari AS cari ON sipmas.a_cari_id = cari.a_id"
        ' The same query as above, but restricted to a_tur 34, the type the "Açık Verilen
        ' Siparişler" grid and the VerSip lookup also use.
        MsgData += " WHERE   (sipdet.a_stok_id = " & S_ID & ")" & " AND (sipdet.a_mik - sipdet.a_kapamik > 0)" & " AND (sipdet.a_tur = 34)"
        DSatis = SQL_TABLO(MsgData, "T", False, False, False)
        XGrid3.DataSource = DSatis
    End Sub
    ''' <summary>
    ''' Sets up all three grids, builds an in-memory table with one column per warehouse, and fills
    ''' one row per stock. The stock grid is bound only at the end, after every row has been added.
    ''' </summary>
    Public Sub Yukle()
        Dim MsgData As String = ""
        Dim DD As New DataTable   'STOK LİSTESİ 
        Dim D_Geri As New DataTable
        Dim D_Alinan As New DataTable  'Alınan Sipariş sayısı
        Dim D_Verilen As New DataTable  'Verilen sipariş sayısı
        Dim DUY As New DataTable
        Dim V_Alinan As Double = 0
        Dim V_Verilen As Double = 0
        Dim V_Toplam As Double = 0
        Dim V_Net As Double = 0
        Dim S As Integer = 0
        Dim N As Integer = 0

        Dim GR As DataRow

        Dim FontAlis As New Font("Arial", 8, FontStyle.Bold)
        ' Field names here are the aliases produced by Detay's queries, so the grid layout and the
        ' SQL must change together.
        XGrid2.X_Kolon_Ekle("T", 0, "işlem Nosu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 1, "Belge Nosu", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 2, "Fiş Açıklaması", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 3, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 4, "Cari Id", "c_id", 5, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 5, "Cari Kodu", "c_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 6, "Cari Adı", "c_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 7, "Miktar", "a_mik", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 8, "Kapanan", "a_kapamik", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 9, "Kalan", "a_kalan", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)
        XGrid2.X_Kolon_Ekle("T", 10, "Satır Açıklaması", "a_detack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontAlis)

        XGrid2.GridView1.GroupPanelText = "Açık Alınan Siparişler Listesi"
        XGrid2.X_Tasarim_Yukle()

        Dim FontVerilen As New Font("Arial", 8, FontStyle.Bold)
        XGrid3.X_Kolon_Ekle("T", 0, "işlem Nosu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 1, "Belge Nosu", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 2, "Fiş Açıklaması", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 3, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 4, "Cari Id", "c_id", 5, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 5, "Cari Kodu", "c_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 6, "Cari Adı", "c_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 7, "Miktar", "a_mik", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 8, "Kapanan", "a_kapamik", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 9, "Kalan", "a_kalan", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)
        XGrid3.X_Kolon_Ekle("T", 10, "Satır Açıklaması", "a_detack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontVerilen)

        XGrid3.GridView1.GroupPanelText = "Açık Verilen Siparişler Listesi"
        XGrid3.X_Tasarim_Yukle()

        'AMBARLARI OKU-------------------------------------------------------
        MsgData = ""
        ' The warehouse list is ordered by a_id, and both loops below walk it in that order. The
        ' table columns and the grid columns therefore line up one to one.
        MsgData = "SELECT a_id, a_adi "
        MsgData += " FROM " + KUL.tfrm + "ambar"
        MsgData += " ORDER BY a_id"
        D_Geri = SQL_TABLO(MsgData, "T", False, False, False)

        'DataTable Oluştur
        DD.Columns.Add("a_id", GetType(Long))
        DD.Columns.Add("a_kod", GetType(String))
        DD.Columns.Add("a_adi", GetType(String))
        ' Each warehouse gets a Double column named "a_depo_" plus its id, for example "a_depo_3"
        ' for warehouse 3. The per-stock loop finds a warehouse's cell by rebuilding this name.
        For S = 0 To D_Geri.Rows.Count - 1
            DD.Columns.Add("a_depo_" & NULN(D_Geri, S, "a_id"), GetType(Double))
        Next
        DD.Columns.Add("a_topmik", GetType(Double))
        DD.Columns.Add("a_alsip", GetType(Double))
        DD.Columns.Add("a_netsat", GetType(Double))
        DD.Columns.Add("a_versip", GetType(Double))
        DD.Columns.Add("a_verger", GetType(Double))

        Dim FontStok As New Font("Arial", 8, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 0, "Stok Id", "a_id", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        XGrid1.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)

        ' Warehouse columns take grid positions 3 onward, after id, code and name.
        For S = 0 To D_Geri.Rows.Count - 1
            XGrid1.X_Kolon_Ekle("T", S + 3, NULA(D_Geri, S, "a_adi"), "a_depo_" & NULN(D_Geri, S, "a_id"), 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        Next
        ' After the loop, S equals the warehouse count. With 3 warehouses, the warehouse columns
        ' sit at 3–5 and the summary columns get positions 7 to 11.
        XGrid1.X_Kolon_Ekle("T", S + 4, "Envanter", "a_topmik", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        XGrid1.X_Kolon_Ekle("T", S + 5, "Alınan Sip.", "a_alsip", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        XGrid1.X_Kolon_Ekle("T", S + 6, "Net Satılabilir", "a_netsat", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        XGrid1.X_Kolon_Ekle("T", S + 7, "Verilen Sip.", "a_versip", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        XGrid1.X_Kolon_Ekle("T", S + 8, "Verilmesi Gereken", "a_verger", 100, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, Windows.Forms.DataGridViewColumnSortMode.Automatic, FontStok)
        XGrid1.GridView1.GroupPanelText = "Stok Yeterlilik Listesi"
        XGrid1.X_Tasarim_Yukle()

        ' Every branch returns the same three columns (a_id, a_kod, a_adi), which the row loop
        ' reads. GROUP BY collapses a stock that appears on several lines of the document into one
        ' row.
        Select Case MODUL
            Case "SIPARIS"
                MsgData = ""
                MsgData = "SELECT stok.a_id, stok.a_kod, stok.a_adi"
                MsgData += " FROM "
                MsgData += " " + KUL.tper + "sipdet AS sipdet INNER JOIN"
                MsgData += " " + KUL.tfrm + "stok AS stok ON sipdet.a_stok_id = stok.a_id"
                ' XTUR and XID select a single document's detail lines, so the view covers only
                ' the stocks on that document.
                MsgData += " WHERE (sipdet.a_tur = " & XTUR & ") AND (sipdet.a_id = " & XID & ")"
                MsgData += " GROUP BY stok.a_id, stok.a_kod, stok.a_adi"
                DUY = SQL_TABLO(MsgData, "T", False, False, False)
            Case "GIRIS"
                MsgData = ""
                MsgData = "SELECT stok.a_id, stok.a_kod, stok.a_adi"
                MsgData += " FROM "
                MsgData += " " + KUL.tper + "stkgdet AS stkgdet INNER JOIN"
                MsgData += " " + KUL.tfrm + "stok AS stok ON stkgdet.a_stok_id = stok.a_id"
                MsgData += " WHERE (stkgdet.a_tur = " & XTUR & ") AND (stkgdet.a_id = " & XID & ")"
                MsgData += " GROUP BY stok.a_id, stok.a_kod, stok.a_adi"
                DUY = SQL_TABLO(MsgData, "T", False, False, False)
            Case "STKH"
                MsgData = ""
                MsgData = "SELECT stok.a_id, stok.a_kod, stok.a_adi"
                MsgData += " FROM "
                MsgData += " " + KUL.tper + "stkhdet AS stkgdet INNER JOIN"
                MsgData += " " + KUL.tfrm + "stok AS stok ON stkgdet.a_stok_id = stok.a_id"
                MsgData += " WHERE (stkgdet.a_tur = " & XTUR & ") AND (stkgdet.a_id = " & XID & ")"
                MsgData += " GROUP BY stok.a_id, stok.a_kod, stok.a_adi"
                DUY = SQL_TABLO(MsgData, "T", False, False, False)
            Case "CIKIS"
                MsgData = ""
                MsgData = "SELECT stok.a_id, stok.a_kod, stok.a_adi"
                MsgData += " FROM "
                MsgData += " " + KUL.tper + "stkcdet AS stkcdet INNER JOIN"
                MsgData += " " + KUL.tfrm + "stok AS stok ON stkcdet.a_stok_id = stok.a_id"
                MsgData += " WHERE (stkcdet.a_tur = " & XTUR & ") AND (stkcdet.a_id = " & XID & ")"
                MsgData += " GROUP BY stok.a_id, stok.a_kod, stok.a_adi"
                DUY = SQL_TABLO(MsgData, "T", False, False, False)
            ' No grouping is needed here, since at most the one stock card with this id is
            ' returned.
            Case "STOK"
                MsgData = ""
                MsgData = "SELECT a_id, a_kod, a_adi"
                MsgData += " FROM "
                MsgData += " " + KUL.tfrm + "stok "
                MsgData += " WHERE (a_id = " & XID & ")"
                DUY = SQL_TABLO(MsgData, "T", False, False, False)
        End Select

        ' One connection is opened here and passed to every DegerOkuGetir call, so each stock's
        ' three lookups reuse it instead of opening their own.
        Dim conn As New SqlClient.SqlConnection(B_SQL)
        conn.Open()
        ' One output row per stock. Each stock costs three queries, so the load time grows with
        ' the number of stocks in DUY.
        For N = 0 To DUY.Rows.Count - 1
            GR = DD.NewRow
            GR.Item("a_id") = NULN(DUY, N, "a_id")
            GR.Item("a_kod") = NULA(DUY, N, "a_kod")
            GR.Item("a_adi") = NULA(DUY, N, "a_adi")
            V_Toplam = 0
            ' The "Depo" lookup returns one row per stock-and-warehouse entry, giving the
            ' remaining quantity a_kalan and the warehouse id a_ambid.
            D_Alinan = DegerOkuGetir("Depo", NULN(DUY, N, "a_id"), conn)
            For S = 0 To D_Alinan.Rows.Count - 1
                ' Stock values are matched to warehouses by id. Each stokdeg row fills the column
                ' named after its a_ambid.
                If DD.Columns.Contains("a_depo_" & NULN(D_Alinan, S, "a_ambid")) Then
                    GR.Item("a_depo_" & NULN(D_Alinan, S, "a_ambid")) = NULD(D_Alinan, S, "a_kalan")
                End If
                ' The total includes every returned row, even one whose warehouse has no column.
                ' Such quantities count toward Envanter without appearing in any warehouse cell.
                V_Toplam += NULD(D_Alinan, S, "a_kalan")
            Next
            GR.Item("a_topmik") = V_Toplam
            D_Alinan = DegerOkuGetir("AlSip", NULN(DUY, N, "a_id"), conn)
            ' The SUM query always yields exactly one row, so row 0 is read. When the stock has no
            ' such order lines, its a_kalan is NULL.
            V_Alinan = NULD(D_Alinan, 0, "a_kalan")
            D_Verilen = DegerOkuGetir("VerSip", NULN(DUY, N, "a_id"), conn)
            V_Verilen = NULD(D_Verilen, 0, "a_kalan")
            ' Net sellable is stock on hand minus open a_tur 33 quantity. For example, 10 on hand
            ' and 15 open gives -5.
            V_Net = V_Toplam - V_Alinan
            GR.Item("a_alsip") = V_Alinan
            GR.Item("a_netsat") = V_Net
            GR.Item("a_versip") = V_Verilen
            ' Only a shortfall creates a need. With V_Net -5, the value becomes 5, and with
            ' V_Verilen 2 the result is 3. With V_Verilen 7 the result is -2, because nothing
            ' clamps it. A zero or positive net always stores 0.
            If V_Net < 0 Then
                V_Net = V_Net * (-1)
                GR.Item("a_verger") = V_Net - V_Verilen
            Else
                GR.Item("a_verger") = 0
            End If


            DD.Rows.Add(GR)
        Next
        conn.Close()

        ' Binding happens after all rows are added, so the grid receives the finished table.
        XGrid1.DataSource = DD
    End Sub

    ''' <summary>
    ''' Runs one of three fixed queries for a stock on the caller's open connection and returns the
    ''' result as a DataTable. The connection is not opened or closed here, so the caller must keep
    ''' it open across calls.
    ''' </summary>
    Private Function DegerOkuGetir(Veri As String, Stok_ID As Long, SqlCon As SqlClient.SqlConnection) As DataTable
        Dim SDA As New SqlClient.SqlDataAdapter
        Dim DD As New DataSet
        Dim MsgData As String = ""
        Dim DT As DataTable
        DT = New DataTable
        Select Case Veri
            Case "Depo"
                MsgData = ""
                MsgData = "Select a_kalan, a_ambid"
                MsgData += " FROM " + KUL.tfrm + "stokdeg"
                MsgData += " WHERE  (a_id = " & Stok_ID & ")"
                MsgData += " ORDER BY a_ambid"
            Case "AlSip"
                MsgData = "SELECT SUM(a_mik) AS a_mik, SUM(a_kapamik) AS a_kapamik, SUM(a_mik - a_kapamik) AS a_kalan"
                MsgData += " FROM " + KUL.tper + "sipdet AS sipdet"
                MsgData += " WHERE (a_tur = 33) AND (a_stok_id = " & Stok_ID & ")"
            Case "VerSip"
                MsgData = "SELECT SUM(a_mik) AS a_mik, SUM(a_kapamik) AS a_kapamik, SUM(a_mik - a_kapamik) AS a_kalan"
                MsgData += " FROM " + KUL.tper + "sipdet AS sipdet"
                MsgData += " WHERE (a_tur = 34) AND (a_stok_id = " & Stok_ID & ")"
        End Select
        ' The adapter uses the already open SqlCon. Fill leaves an open connection open, which
        ' lets Yukle reuse it for the next stock.
        SDA = New SqlClient.SqlDataAdapter(MsgData, SqlCon)
        Try
            ' A CommandTimeout of 0 lets the query run with no time limit.
            SDA.SelectCommand.CommandTimeout = 0
            SDA.Fill(DD, Veri)
            ' The default view is made read-only, so a control bound to this table cannot add,
            ' edit or delete rows.
            DD.Tables(Veri).DefaultView.AllowDelete = False
            DD.Tables(Veri).DefaultView.AllowNew = False
            DD.Tables(Veri).DefaultView.AllowEdit = False
            DT = DD.Tables(Veri)
        Catch ex As Exception
            MKUTU("Hata : " & ex.Message, "T", "Uyarı")
        End Try

        ' When the query fails, the user is told and the empty table created above is returned.
        ' An unknown Veri leaves the command text empty, so it ends the same way.
        Return DT
    End Function

    ''' <summary>
    ''' Yukle runs once when the form loads, between calls to FARE with 1 and with 0.
    ''' </summary>
    Private Sub Stok_Yeterlilik_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FARE(Me, 1)
        Yukle()
        FARE(Me, 0)
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

    ''' <summary>
    ''' Changing the focused column re-reads the details for the focused stock row. Any exception is
    ''' swallowed, so a failed read leaves the lower grids as they were.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Dim Stok_ID As Long = 0
        Try
            Stok_ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Detay(Stok_ID)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This is the main way the detail grids follow the stock list. Each focus move passes the
    ''' focused row's a_id to Detay, which runs two queries.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Dim Stok_ID As Long = 0
        Try
            Stok_ID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
            Detay(Stok_ID)
        Catch ex As Exception
        End Try
    End Sub
End Class
