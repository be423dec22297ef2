' Shows a stock item's prices in a grid and passes the chosen one back through the form's
' controls. DOLDUR builds a DataTable of 22 rows, one per price kind 0 to 21, each priced by
' FIYAT_BUL_X from the stock code, account code and date label, and binds it to GridFiyat. Moving
' the grid focus copies that row's name, TL price, currency and currency price into text boxes and
' looks up the currency code in tbl_doviz to set DovizID. The form is hidden rather than closed,
' so a caller can still read those controls and DovizID afterward.
Imports eyaz.eyazdll4


Public Class STOKFIYAT
    ''' <summary>
    ''' Card lookup object used by DOLDUR; its SKART fields are read only after BUL succeeds for the
    ''' code in S_KODU.
    ''' </summary>
    Public ST_KART2 As New eyaz.eyazdll4.STOK_BILGI()
    ''' <summary>
    ''' Currency id of the focused grid row, taken from tbl_doviz.a_id on each focus change; stays 0
    ''' until a row is focused.
    ''' </summary>
    Public DovizID As Integer = 0

    ''' <summary>
    ''' Rebuilds the price grid for the item in S_KODU. S_KODU, C_KODU and Label2 must be filled
    ''' first, because every FIYAT_BUL_X call reads them.
    ''' </summary>
    Sub DOLDUR()
        Dim FiyatFAF As Double = 0
        Dim FiyatFASF As Double = 0

        ' The list lookups run only when BUL finds the card and its S16_fliste flag is "E". The
        ' sale lookup uses S18_sfliste with "S", and the purchase lookup uses S17_afliste with
        ' "A".
        If (ST_KART2.BUL(S_KODU.Text) = True) Then
            If ST_KART2.SKART.S16_fliste = "E" Then
                FiyatFASF = FIYAT_BUL_Liste(Val(ST_KART2.SKART.S18_sfliste), Val(ST_KART2.SKART.S00_id), "S")
                FiyatFAF = FIYAT_BUL_Liste(Val(ST_KART2.SKART.S17_afliste), Val(ST_KART2.SKART.S00_id), "A")
            End If
        End If

        ' Grouping, filtering, sorting and quick column hiding are all switched off, so the rows
        ' stay in the fixed 0 to 21 order built below.
        GridFiyat.GridView1.OptionsView.ShowGroupPanel = False
        GridFiyat.GridView1.OptionsView.ShowFooter = False
        GridFiyat.GridView1.OptionsCustomization.AllowFilter = False
        GridFiyat.GridView1.OptionsCustomization.AllowGroup = False
        GridFiyat.GridView1.OptionsCustomization.AllowSort = False
        GridFiyat.GridView1.OptionsCustomization.AllowQuickHideColumns = False

        'Font Tanımlandı
        Dim normFont = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        GridFiyat.X_Kolon_Ekle("T", Nothing, "Fiyat Adı", "FiyatAdi", 250, 250, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, normFont)
        ' The format "#,##0.0000" with 4 decimals shows 1234.5 as 1,234.5000. The Dvz column uses
        ' the same setting.
        GridFiyat.X_Kolon_Ekle("T", Nothing, "TL Fiyat", "TL", 80, 80, 0, "#,##0.0000", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, normFont)
        GridFiyat.X_Kolon_Ekle("T", Nothing, "Döviz Adı", "Doviz", 60, 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, normFont)
        GridFiyat.X_Kolon_Ekle("T", Nothing, "Doviz Fiyat", "Dvz", 80, 80, 0, "#,##0.0000", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, normFont)

        Lisan_Yukle("T-SET", Me)
        ' DovID, DovAdi and DovFiyat start as 0, "TL" and 0. They are shared by all 22 FIYAT_BUL_X
        ' calls and are not reset between rows.
        Dim DovID As Integer = 0
        Dim DovAdi As String = "TL"
        Dim DovFiyat As Double = 0

        Dim dt As DataTable = New DataTable()
        dt.Columns.Add("FiyatAdi", GetType(String))
        dt.Columns.Add("TL", GetType(Double))
        dt.Columns.Add("Doviz", GetType(String))
        dt.Columns.Add("Dvz", GetType(Double))

        ' Arguments are evaluated left to right, so this row's Doviz and Dvz cells read DovAdi and
        ' DovFiyat after its FIYAT_BUL_X call has run. The -1 argument is the same for every row.
        dt.Rows.Add("0 Kart Satış Fiyatı", FIYAT_BUL_X("0", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("1 Kart Alış Fiyatı", FIYAT_BUL_X("1", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("2 Son Satış Fiyatı", FIYAT_BUL_X("2", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("3 Son Alış Fiyatı", FIYAT_BUL_X("3", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("4 Bu cariye Son Satış Fiyatı", FIYAT_BUL_X("4", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("5 Bu Cariden Son Alış Fiyatı", FIYAT_BUL_X("5", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("6 Ortalama Satış Fiyatı", FIYAT_BUL_X("6", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("7 Ortalama Alış Fiyatı", FIYAT_BUL_X("7", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("8 Kart Satış Fiyatı + %Fiyat Çarpan", FIYAT_BUL_X("8", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("9 Kart Alış Fiyatı  + %Fiyat Çarpan", FIYAT_BUL_X("9", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("10 Son Satış Fiyatı + %Fiyat Çarpan", FIYAT_BUL_X("10", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("11 Son Alış Fiyatı  + %Fiyat Çarpan", FIYAT_BUL_X("11", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("12 Son Satış Net Fiyat", FIYAT_BUL_X("12", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("13 Son Alış Net Fiyat", FIYAT_BUL_X("13", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("14 Bu cariye Son Satış Net Fiyat", FIYAT_BUL_X("14", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("15 Bu Cariden Son Alış Net Fiyat", FIYAT_BUL_X("15", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("16 Özel Fiyat 1", FIYAT_BUL_X("16", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("17 Özel Fiyat 2", FIYAT_BUL_X("17", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("18 Özel Fiyat 3", FIYAT_BUL_X("18", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("19 Özel Fiyat 4", FIYAT_BUL_X("19", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("20 Özel Fiyat 5", FIYAT_BUL_X("20", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        dt.Rows.Add("21 Özel Fiyat 6", FIYAT_BUL_X("21", S_KODU.Text, C_KODU.Text, Label2.Text, -1, DovID, DovAdi, DovFiyat), DovAdi, DovFiyat)
        GridFiyat.DataSource = dt
    End Sub

    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        ' Blanks the name and price before hiding, so a caller reading them after the form hides
        ' finds empty text.
        FIYAT_ADI.Text = ""
        FIYAT.Text = ""
        Me.Visible = False
    End Sub

    Private Sub STOKFIYAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Label2 holds this date and is passed to every FIYAT_BUL_X call. If DOLDUR runs before
        ' Load, those calls get Label2's earlier text instead.
        Label2.Text = TTAR.TARIH()
    End Sub
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs)
        Button1.PerformClick()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Visible = False
    End Sub


    ''' <summary>
    ''' Enter hides the form and keeps the current selection. Escape takes the path that blanks the
    ''' name and price first. Both mark the key handled so it goes no further.
    ''' </summary>
    Private Sub ListBox1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Button1_Click(sender, e)
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            BFis_Kaydet_Click(sender, e)
        Else

        End If
    End Sub

    Private Sub GridFiyat_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridFiyat.XGrid_FocusedRowChanged

        ' Reads the focused row through NULA and NULD by column name. These names must match the
        ' DataTable columns built in DOLDUR.
        FIYAT_ADI.Text = NULA(GridFiyat, GridFiyat.GridView1.FocusedRowHandle, "FiyatAdi")
        FIYAT.Text = NULA(GridFiyat, GridFiyat.GridView1.FocusedRowHandle, "TL")

        DovizTuru.Text = NULA(GridFiyat, GridFiyat.GridView1.FocusedRowHandle, "Doviz")
        DovizBFiyat.Text = NULD(GridFiyat, GridFiyat.GridView1.FocusedRowHandle, "Dvz").ToString

        Dim Doviz As New DataTable
        ' Doubles backslashes and single quotes before placing the code inside the SQL literal.
        ' For example, O'X becomes O''X, so the quote does not end the string early.
        Dim sorgu As String = "SELECT a_id from tbl_doviz where a_kod='" & DovizTuru.Text.Replace("\", "\\").Replace("'", "''") & "'"
        Doviz = SQL_TABLO(sorgu)
        ' DovizID comes from the first row of the lookup result.
        DovizID = NULD(Doviz, 0, "a_id")

    End Sub

    ''' <summary>
    ''' Double-clicking the grid takes the same path as Button1, hiding the form with the focused
    ''' row's values in place.
    ''' </summary>
    Private Sub GridFiyat_DoubleClick(sender As Object, e As EventArgs) Handles GridFiyat.DoubleClick
        Button1.PerformClick()
    End Sub

End Class
