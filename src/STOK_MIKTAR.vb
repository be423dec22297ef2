Imports eyaz.eyazdll4

''' <summary>
''' The quantities of one stock card (BUL_KOD, by its code) in each warehouse: what came in,
''' what went out and what is left, with the warehouse's minimum and maximum levels (stokdeg).
''' </summary>
Public Class STOK_MIKTAR

    ''' <summary>Reads the stock card and its warehouse rows; an unknown code leaves the list empty.</summary>
    Public Sub BUL_KOD(ByVal KOD As String)
        Dim DT As DataTable
        Dim SQL As String = ""
        Label1.Text = KOD
        Label2.Text = ""
        Label3.Text = ""
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_birim, a_kalan FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", KOD)
            If DT.Rows.Count = 0 Then DGV1.DataSource = Nothing : Exit Sub
            Label2.Text = NULA(DT, 0, "a_adi")
            Label3.Text = Format(NULD(DT, 0, "a_kalan"), "##,##0.###") & " " & NULA(DT, 0, "a_birim")
            SQL = "SELECT AMB.a_id, AMB.a_kod, AMB.a_adi, DEG.a_giren, DEG.a_cikan, DEG.a_kalan, DEG.a_minstok, DEG.a_maxstok"
            SQL &= " FROM " & KUL.tfrm & "stokdeg AS DEG INNER JOIN " & KUL.tfrm & "ambar AS AMB ON DEG.a_ambid = AMB.a_id"
            SQL &= " WHERE DEG.a_id = @ID ORDER BY AMB.a_kod"
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@ID", CLng(NULN(DT, 0, "a_id")))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub STOK_MIKTAR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    Private Sub STOK_MIKTAR_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>The columns are set up as the form is made, so BUL_KOD can fill the list before it is shown.</summary>
    Public Sub New()
        InitializeComponent()
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "Depo Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "Depo Kodu", "a_kod", 90, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Depo Adı", "a_adi", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Giren", "a_giren", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Çıkan", "a_cikan", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Kalan", "a_kalan", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Min.Stok", "a_minstok", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 7, "Max.Stok", "a_maxstok", 70, 20, "0", "##,##0.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
    End Sub
End Class
