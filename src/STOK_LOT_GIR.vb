Imports eyaz.eyazdll4

''' <summary>
''' The lots (part and lot number, amount, note, last use date) that come in with one line of a
''' document (LOT_Fis_Tur, LOT_Fis_Id, LOT_Fis_Sira) for one stock into warehouse LOT_Depo. With
''' LotKaydet, Kaydet keeps them in stokparti as entry rows (a_giren) and the window opens with
''' the rows kept before; without it, the caller reads the rows from DGV1 after the window is
''' hidden. A table handed to New (bos, a_partino, a_lotno, a_giren, a_ack, a_sonkultar, S)
''' opens the window with those rows.
''' </summary>
Public Class STOK_LOT_GIR
    Public LOT_Stok_Id As Long
    Public LOT_Stok_Kodu As String = ""
    Public LOT_Stok_Adi As String = ""
    Public LOT_Stok_Miktar As Double
    Public LOT_Fis_Tur As Long
    Public LOT_Fis_Id As Long
    Public LOT_Fis_Sira As Long
    Public LOT_Depo As Long
    Public LotKaydet As Boolean = True

    Private Tablo As DataTable

    Public Sub New(ByVal LotTablo As DataTable)
        InitializeComponent()
        Tablo = LotTablo
    End Sub

    Private Sub STOK_LOT_GIR_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim FNT As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 1, "Parti Numarası", "a_partino", 150, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 2, "Lot Nosu", "a_lotno", 150, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("HM", 3, "Giren Miktar", "a_giren", 80, 10, "0", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 100, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FNT)
        DGV1.X_Kolon_Ekle("TAR", 5, "Son Kul.Tar.", "a_sonkultar", 80, 10, "__.__.____", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 6, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, FNT)
        DGV1.X_Tasarim_Yukle()
        Yukle()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>Shows the stock and the rows: the table handed in, the rows kept in stokparti, or one blank row.</summary>
    Public Sub Yukle()
        L_KOD.Text = LOT_Stok_Kodu
        L_AD.Text = LOT_Stok_Adi
        L_MIK.Text = LOT_Stok_Miktar
        If Tablo Is Nothing Then
            Tablo = New DataTable
            For Each K As String In {"bos", "a_partino", "a_lotno", "a_ack", "S"}
                Tablo.Columns.Add(K, GetType(String))
            Next
            Tablo.Columns.Add("a_giren", GetType(Double))
            Tablo.Columns.Add("a_sonkultar", GetType(Date))
            If LotKaydet Then
                Dim SQL As String = "SELECT a_partino, a_lotno, a_giren, a_ack, a_sonkultar FROM " & KUL.tfrm & "stokparti"
                SQL &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA AND a_stok_id = @STOK ORDER BY a_lotno"
                Try
                    For Each R As DataRow In Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@TUR", LOT_Fis_Tur, "@ID", LOT_Fis_Id, "@SIRA", LOT_Fis_Sira, "@STOK", LOT_Stok_Id).Rows
                        Tablo.Rows.Add("", R("a_partino"), R("a_lotno"), R("a_ack"), "", R("a_giren"), R("a_sonkultar"))
                    Next
                Catch ex As Exception
                    MKUTU(ex.Message, "T", "Hata")
                End Try
            End If
        End If
        If Tablo.Rows.Count = 0 Then Tablo.Rows.Add()
        DGV1.DataSource = Tablo
        Toplam_Hesapla()
    End Sub

    Private Function Toplam() As Double
        Dim Miktar As Double = 0
        For Each R As DataRow In Tablo.Rows
            If R.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(R("a_giren")) Then Miktar += CDbl(R("a_giren"))
        Next
        Return Miktar
    End Function

    Private Sub Toplam_Hesapla()
        L_TMIK.Text = Format(Toplam(), "##,##0.###")
    End Sub

    ''' <summary>Rows without a lot number are dropped; the others must each have an amount.</summary>
    Private Function Satirlar_Hazir() As Boolean
        For I As Integer = Tablo.Rows.Count - 1 To 0 Step -1
            If Trim(If(Tablo.Rows(I)("a_lotno"), "").ToString) = "" Then
                Tablo.Rows.RemoveAt(I)
            ElseIf Val(If(Tablo.Rows(I)("a_giren"), 0).ToString) <= 0 Then
                MKUTU("Miktarı (0) olan Lot kayıtlarınız vardır.", "T", "Uyarı")
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' With LotKaydet the lot total must equal the line amount, and the rows replace the ones kept
    ''' for the line; without it the rows are only checked, as the caller keeps them itself.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_KAYIT.Click
        DGV1.GridView1.CloseEditor()
        If Not Satirlar_Hazir() Then Exit Sub
        Toplam_Hesapla()
        If LotKaydet = False Then
            SORU("Bilgi", "Kayıt Tamamlandı", "T")
            Exit Sub
        End If
        If Math.Round(Toplam(), 3) <> Math.Round(LOT_Stok_Miktar, 3) Then
            SORU("Uyarı", "Lot miktarı giren miktardan farklı", "T")
            DGV1.Focus()
            Exit Sub
        End If
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stokparti WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA AND a_stok_id = @STOK",
                                                 "@TUR", LOT_Fis_Tur, "@ID", LOT_Fis_Id, "@SIRA", LOT_Fis_Sira, "@STOK", LOT_Stok_Id)
            For Each R As DataRow In Tablo.Rows
                Dim SQL As String = "INSERT INTO " & KUL.tfrm & "stokparti (a_tur, a_id, a_sira, a_stok_id, a_lotno, a_partino, a_ack, a_giren, a_cikan, a_sonkultar, a_depo_id)"
                SQL &= " VALUES (@TUR, @ID, @SIRA, @STOK, @LOT, @PARTI, @ACK, @GIREN, 0, @SKT, @DEPO)"
                Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@TUR", LOT_Fis_Tur, "@ID", LOT_Fis_Id, "@SIRA", LOT_Fis_Sira, "@STOK", LOT_Stok_Id,
                                                     "@LOT", Trim(R("a_lotno").ToString), "@PARTI", If(R("a_partino"), "").ToString, "@ACK", If(R("a_ack"), "").ToString,
                                                     "@GIREN", CDbl(R("a_giren")), "@SKT", If(IsDBNull(R("a_sonkultar")), CObj(DBNull.Value), R("a_sonkultar")), "@DEPO", LOT_Depo)
            Next
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        SORU("Bilgi", "Kayıt Tamamlandı", "T")
        If Tablo.Rows.Count = 0 Then Tablo.Rows.Add()
        DGV1.DataSource = Tablo
    End Sub

    ''' <summary>Takes the current row off the list; with LotKaydet the next Kaydet removes it from stokparti.</summary>
    Private Sub B_SIL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SIL.Click
        If DGV1.CurrentCell Is Nothing OrElse Tablo.Rows.Count = 0 Then Exit Sub
        Dim I As Integer = DGV1.CurrentCell.RowIndex
        If I < 0 OrElse I >= Tablo.Rows.Count Then Exit Sub
        Tablo.Rows.RemoveAt(I)
        If Tablo.Rows.Count = 0 Then Tablo.Rows.Add()
        DGV1.DataSource = Tablo
        Toplam_Hesapla()
    End Sub

    ''' <summary>The window is hidden, not closed, so the caller can read DGV1 after ShowDialog; rows without a lot number are left out.</summary>
    Private Sub B_CIK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_CIK.Click
        DGV1.GridView1.CloseEditor()
        If Not Satirlar_Hazir() Then Exit Sub
        DGV1.DataSource = Tablo
        Me.Visible = False
    End Sub

    ''' <summary>Insert adds a row when the last one already has a lot number.</summary>
    Private Sub DGV1_XGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        If e.KeyCode <> Keys.Insert Then Exit Sub
        DGV1.GridView1.CloseEditor()
        If Tablo.Rows.Count = 0 OrElse Trim(If(Tablo.Rows(Tablo.Rows.Count - 1)("a_lotno"), "").ToString) <> "" Then
            Tablo.Rows.Add()
            DGV1.DataSource = Tablo
        End If
        DGV1.X_Secili_Satir = Tablo.Rows.Count - 1
    End Sub

    Private Sub DGV1_XGrid_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV1.XGrid_CellValueChanged
        Toplam_Hesapla()
    End Sub
End Class
