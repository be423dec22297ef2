' Lists the open orders of one account and kind, then merges the selected ones into the earliest
' of them. TextBox1 takes the account code and keeps its id in Tag, which the lookup (F3) or
' TextBox1_LostFocus fills. XBUL_Click reads that id and fills DGV1 with the orders, sorted by
' date and id. XBIRLES_Click takes the selected ids in grid order and keeps the first as the
' target. For each other order it moves the links and lines and adds the totals, then deletes that
' order's header. TUR sets the kind in every query and in the window title.
Imports eyaz.eyazdll4

''' <summary>
''' Merges orders of one account: TUR 33 received orders, 34 given orders. The open orders
''' (a_kapat 0) of the account are listed; the selected ones are joined into the earliest of
''' them. Their lines move under it, numbered after its own, with their links to documents
''' (sipbag) and offers (teklifbag), their totals are added to its totals and their headers go.
''' </summary>
Public Class SIPARIS_BIR
    Public TUR As Integer = 33

    Private Function Baslik() As String
        If TUR = 34 Then Return "Verilen Sipariş Birleştir" Else Return "Alınan Sipariş Birleştir"
    End Function

    Private Sub SIPARIS_BIR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Yzta9 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Me.Text = Baslik()
        DGV1.X_Kolon_Ekle("T", 0, "Sipariş Id", "a_id", 60, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 1, "İşlem No", "a_kod", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 2, "Belge No", "a_bno", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 3, "Tarih", "a_tarih", 80, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 4, "Teslim Tarihi", "a_teslim", 80, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 5, "Toplam", "a_tuttop", 100, 20, "0", "##,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Kolon_Ekle("T", 6, "Açıklama", "a_ack", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzta9)
        DGV1.X_Tasarim_Yukle()
        ' The orders to merge are the selected rows.
        DGV1.GridView1.OptionsSelection.MultiSelect = True
        ' Tag holds the chosen account's id; while it is 0, XBUL_Click refuses to list and asks
        ' for an account.
        TextBox1.Tag = 0
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub SIPARIS_BIR_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Baslik depends on TUR, so the name removed matches the window's kind.
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART(Baslik())
    End Sub

    ''' <summary>The account's open orders of this kind, earliest first.</summary>
    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        Dim SQL As String = ""
        ' Val turns an empty or non-numeric Tag into 0, which counts as no account.
        If CLng(Val(TextBox1.Tag)) = 0 Then SORU("Uyarı", "Cari Hesap Seçiniz.", "T") : TextBox1.Focus() : Exit Sub
        SQL = "SELECT a_id, a_kod, a_bno, a_tarih, a_teslim, a_tuttop, a_ack FROM " & KUL.tper & "sipmas"
        ' Sorting by a_id after a_tarih keeps orders of the same date in a fixed order, which
        ' decides which order becomes the merge target.
        SQL &= " WHERE a_tur = @TUR AND a_cari_id = @CARI AND COALESCE(a_kapat, 0) = 0 ORDER BY a_tarih, a_id"
        Try
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@TUR", TUR, "@CARI", CLng(Val(TextBox1.Tag)))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub XBIRLES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBIRLES.Click
        Dim Secilen As New List(Of Long)
        Dim Hedef As Long = 0
        Dim Ek As Long = 0
        Dim Top As DataTable
        For I As Integer = 0 To DGV1.Rows.Count - 1
            ' Ids are collected in grid row order; fewer than two selections stop before the
            ' question is asked.
            If DGV1.X_IsRowSelected(I) Then Secilen.Add(CLng(DGV1.X_NULN(I, "a_id")))
        Next
        If Secilen.Count < 2 Then SORU("Uyarı", "Birleştirilecek en az iki sipariş seçiniz.", "T") : Exit Sub
        If SORU("Soru ?", Secilen.Count & Sozlukde_Bul(" sipariş birleştirilsin mi ?", L_LISAN), "EH") <> XL_Evet Then Exit Sub
        ' The list is earliest first, so the first selected order takes the others.
        Hedef = Secilen(0)
        FARE(Me, 1)
        Try
            For Each Kaynak As Long In Secilen.Skip(1)
                Ek = CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_sira) FROM " & KUL.tper & "sipdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", Hedef), 0).ToString))
                ' Document links are shifted by the same Ek before the lines move, so each still
                ' points at the line it pointed at. Ek must be read before the sipdet update, or
                ' the maximum would include the source's own lines.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipbag SET a_sipid = @HEDEF, a_sipsira = a_sipsira + @EK WHERE a_siptur = @TUR AND a_sipid = @KAYNAK",
                    "@HEDEF", Hedef, "@EK", Ek, "@TUR", TUR, "@KAYNAK", Kaynak)
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "teklifbag SET a_fisid = @HEDEF, a_fissira = a_fissira + @EK WHERE a_fistur = @TUR AND a_fisid = @KAYNAK",
                    "@HEDEF", Hedef, "@EK", Ek, "@TUR", TUR, "@KAYNAK", Kaynak)
                ' A line's a_refsira points at another line of the same order, so it moves with the numbering.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipdet SET a_id = @HEDEF, a_sira = a_sira + @EK," &
                    " a_refsira = CASE WHEN a_refsira > 0 THEN a_refsira + @EK ELSE a_refsira END WHERE a_tur = @TUR AND a_id = @KAYNAK",
                    "@HEDEF", Hedef, "@EK", Ek, "@TUR", TUR, "@KAYNAK", Kaynak)
                ' The source totals are read here, before its header is deleted at the end of the
                ' loop.
                Top = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tuttop, a_kdvtop, a_isktop, a_dtut FROM " & KUL.tper & "sipmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", Kaynak)
                ' COALESCE lets a NULL target total count as 0; for example, a target total of 100
                ' and a source total of 40 give 140.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipmas SET a_tuttop = COALESCE(a_tuttop, 0) + @TUTTOP, a_kdvtop = COALESCE(a_kdvtop, 0) + @KDVTOP," &
                    " a_isktop = COALESCE(a_isktop, 0) + @ISKTOP, a_dtut = COALESCE(a_dtut, 0) + @DTUT WHERE a_tur = @TUR AND a_id = @ID",
                    "@TUTTOP", NULD(Top, 0, "a_tuttop"), "@KDVTOP", NULD(Top, 0, "a_kdvtop"), "@ISKTOP", NULD(Top, 0, "a_isktop"), "@DTUT", NULD(Top, 0, "a_dtut"),
                    "@TUR", TUR, "@ID", Hedef)
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "sipmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", Kaynak)
            Next
        Catch ex As Exception
            ' On error the loop stops; sources handled before it are already merged, and the list
            ' is reloaded to show the orders as they now stand.
            FARE(Me, 0)
            MKUTU(ex.Message, "T", "Hata")
            XBUL_Click(sender, e)
            Exit Sub
        End Try
        FARE(Me, 0)
        MKUTU(Sozlukde_Bul("Siparişler birleştirildi.", L_LISAN), "T", Sozlukde_Bul("Bilgi", L_LISAN))
        XBUL_Click(sender, e)
    End Sub

    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Close()
    End Sub

    ''' <summary>F3 opens the account lookup; Enter lists the account's orders.</summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim FRM As New CARI_Y
            FRM.ShowDialog()
            If FRM.KOD <> "" Then
                TextBox1.Text = FRM.KOD
                TextBox1.Tag = FRM.ID
                Label2.Text = FRM.ADI
                XBUL_Click(sender, e)
            End If
            FRM.Dispose()
        ElseIf e.KeyCode = Keys.Enter Then
            e.Handled = True
            TextBox1_LostFocus(sender, e)
            XBUL_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        ' Resolves the typed code to its id and name; the Enter key calls this first so Tag
        ' matches the text before listing.
        TextBox1.Tag = CLng(Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox1.Text)))
        Label2.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox1.Text)
    End Sub
End Class
