Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class URETIM_PLANLAMA
    Inherits System.Windows.Forms.Form

    ''' <summary>Seçim kipinde (B_SEC açık) seçili planla dönülür: pencere gizlenir, Tag "1" seçim yapıldığını söyler.</summary>
    Public Sub B_SEC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SEC.Click
        Me.Tag = "1"
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Planın (ID) gerçekleşme satırları XGrid2'ye (ID -1: boş liste, yeni satır girilebilir): tarih, açıklama,
    ''' planlanan, gerçekleşen, fark, bağlı üretim emri (EMIRID); a_rev satır değiştiğinde 1 olur ve
    ''' Detay_Kaydet o satırın emrini yeniden oluşturur.
    ''' </summary>
    Public Sub DETAY_YUKLE(ByVal ID As Long)
        If XGrid2.GridView1.Columns.Count = 0 Then
            Dim FF As New Drawing.Font("Arial", 8, FontStyle.Bold)
            XGrid2.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "0", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Kolon_Ekle("TAR", 1, "Tarih", "TAR", 90, 15, "", "dd.MM.yyyy", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Kolon_Ekle("T", 2, "Açıklama", "ACIKLAMA", 250, 200, "", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Kolon_Ekle("HMZ", 3, "Planlanan", "PLAN", 90, 15, "0", "##,##0.##", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Kolon_Ekle("HMZ", 4, "Gerçekleşen", "GERCEK", 90, 15, "0", "##,##0.##", 4, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Kolon_Ekle("HM", 5, "Fark", "FARK", 90, 15, "0", "##,##0.##", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Kolon_Ekle("T", 6, "Emir No", "EMIRID", 70, 10, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Kolon_Ekle("T", 7, "@a_rev", "a_rev", 20, 10, "0", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
            XGrid2.X_Tasarim_Yukle()
        End If
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_tarih AS TAR, a_aciklama AS ACIKLAMA, a_planlanan AS PLAN, a_gerceklesen AS GERCEK," &
            " a_fark AS FARK, a_emir_id AS EMIRID, 0 AS a_rev FROM " & KUL.tfrm & "urtpldet WHERE a_masid = @ID ORDER BY a_tarih, a_id", "@ID", ID)
        FARE(Me, 1)
        XGrid2.DataSource = DT
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Üretim emrini (uretimgc, tür 64) geri alır: emrin stok çıkış (tür 52, a_banka_id) ve giriş (tür 51,
    ''' a_kasa_id) fişlerinin miktarlarını stoktan ve depodan düşer, fişleri ve emri siler.
    ''' </summary>
    Public Sub Uretim_Emri_Sil(ByVal Emir_Id As Long)
        If Emir_Id = 0 Then Exit Sub
        Dim EM As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kasa_id, a_banka_id FROM " & KUL.tper & "uretimgc WHERE a_tur = 64 AND a_id = @ID", "@ID", Emir_Id)
        If EM.Rows.Count = 0 Then Exit Sub
        For Each F As Object() In New Object()() {New Object() {"G", 51L, NULN(EM, 0, "a_kasa_id")}, New Object() {"C", 52L, NULN(EM, 0, "a_banka_id")}}
            If CLng(F(2)) = 0 Then Continue For
            Dim PRM As Object() = {"@GC", F(0), "@TUR", F(1), "@ID", F(2)}
            Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", PRM)
            For S As Integer = 0 To D.Rows.Count - 1
                BG.stok_miktar(NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), F(0) & "-")
                BG.depo_stok_miktar(NULN(D, S, "a_ambar_id"), NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), F(0) & "-")
            Next
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", PRM)
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhmas WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", PRM)
        Next
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "uretimgc WHERE a_tur = 64 AND a_id = @ID", "@ID", Emir_Id)
    End Sub

    ''' <summary>Kayıt Bilgisi: who made and last changed the plan open (its id in KKON.Tag), and when.</summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER(KUL.tfrm & "urtplmas", "K", 0, Val(KKON.Tag & ""))
    End Sub

End Class
