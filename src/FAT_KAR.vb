' The window is a read-only report that works in one pass: Load defines the grid columns and the
' title, then Hesapla runs one query, works out each line and binds the result, so nothing is
' recalculated afterwards. The public fields are read only inside that pass, so the caller has to
' set them before the form is shown. Each grid column is bound by name, and the last four names
' are columns that Hesapla adds to the query result itself.
Imports eyaz.eyazdll4

''' <summary>
''' Profit of one sales document: each line's net sale (quantity times unit price less the
''' line's discount) against its cost (quantity times the stock card's purchase price), and the
''' totals. The caller names the document (F_TUR, F_ID), the table of its lines (TABLO), its
''' kind (TUR, "FATURA" or "IRSALIYE") and the form it came from (FATX or IRSX).
''' </summary>
Public Class FAT_KAR
    Public FATX As Form
    Public IRSX As Form
    ''' <summary>
    ''' F_ID and F_TUR are matched against DET.a_id and DET.a_tur, so both are needed to pick the
    ''' lines of one document.
    ''' </summary>
    Public F_ID As Long = 0
    Public F_TUR As Long = 0
    ''' <summary>
    ''' When left empty, Hesapla uses KUL.tper &amp; "stkcdet". The value is placed straight into
    ''' the SQL text, so it must name a table with the DET columns that the query reads.
    ''' </summary>
    Public TABLO As String = ""
    Public TUR As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FAT_KAR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        ' The fourth argument of each call is the data property name, and it must match a column
        ' of the table that Hesapla binds.
        DGV1.X_Kolon_Ekle("T", 0, "Stok Kodu", "a_kod", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Stok Adı", "a_adi", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Miktar", "a_mik", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Birim Fiyat", "a_brmfiy", 80, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Net Satış", "net", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Alış Fiyatı", "a_afiyat", 80, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Maliyet", "maliyet", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 7, "Kâr", "kar", 90, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 8, "Kâr %", "kar_oran", 60, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
        ' TUR only chooses the title, and the query is the same for both kinds.
        If TUR = "IRSALIYE" Then Me.Text = "İrsaliye Kârlılığı" Else Me.Text = "Fatura Kârlılığı"
        Hesapla()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Hesapla()
        Dim DT As DataTable
        Dim SQL As String = ""
        Dim Net As Double = 0, Maliyet As Double = 0
        Dim T_Net As Double = 0, T_Maliyet As Double = 0
        If TABLO = "" Then TABLO = KUL.tper & "stkcdet"
        SQL = "SELECT DET.a_sira, STOK.a_kod, STOK.a_adi, DET.a_mik, DET.a_brmfiy, DET.a_isktut, STOK.a_afiyat"
        SQL &= " FROM " & TABLO & " AS DET INNER JOIN " & KUL.tfrm & "stok AS STOK ON DET.a_stok_id = STOK.a_id"
        SQL &= " WHERE DET.a_tur = @TUR AND DET.a_id = @ID ORDER BY DET.a_sira"
        Try
            ' When the query fails, the message is shown and the method returns before binding, so
            ' the grid and the total labels stay empty.
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@TUR", F_TUR, "@ID", F_ID)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        ' These columns are added after the fill, so they start empty in every row and the loop
        ' below fills them.
        DT.Columns.Add("net", GetType(Double))
        DT.Columns.Add("maliyet", GetType(Double))
        DT.Columns.Add("kar", GetType(Double))
        DT.Columns.Add("kar_oran", GetType(Double))
        For I As Integer = 0 To DT.Rows.Count - 1
            ' For example, quantity 3 at 10.00 with a discount of 2.00 gives a net of 28.00. A
            ' purchase price of 6.00 gives a cost of 18.00, so the profit is 10.00 and the profit
            ' rate is 55.56.
            Net = NULD(DT, I, "a_mik") * NULD(DT, I, "a_brmfiy") - NULD(DT, I, "a_isktut")
            Maliyet = NULD(DT, I, "a_mik") * NULD(DT, I, "a_afiyat")
            DT.Rows(I)("net") = Math.Round(Net, 2)
            DT.Rows(I)("maliyet") = Math.Round(Maliyet, 2)
            DT.Rows(I)("kar") = Math.Round(Net - Maliyet, 2)
            ' A line whose cost is zero shows a rate of 0 instead of being divided by zero.
            DT.Rows(I)("kar_oran") = If(Maliyet = 0, 0, Math.Round((Net - Maliyet) / Maliyet * 100, 2))
            ' The totals add up the unrounded values, so they can differ by a cent from the sum of
            ' the rounded values shown in the rows.
            T_Net += Net
            T_Maliyet += Maliyet
        Next
        DGV1.DataSource = DT
        Label1.Text = Format(T_Net, "##,##0.00")
        Label2.Text = Format(T_Maliyet, "##,##0.00")
        ' The percentage is added only when the total cost is not zero, in the same way as the
        ' rate on each row.
        Label3.Text = Format(T_Net - T_Maliyet, "##,##0.00") & If(T_Maliyet = 0, "", "  (% " & Format((T_Net - T_Maliyet) / T_Maliyet * 100, "##,##0.00") & ")")
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    Private Sub FAT_KAR_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
