Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bul: ComboBox1'deki sipariş türünün, TextBox1 - TextBox2 tarihleri arasındaki siparişlerini DGV1'e listeler
    ''' (işlem no TextBox4, onay ComboBox3, kapanma ComboBox6, şubeler CbM_Sube süzer); satır toplamları
    ''' sipdet'ten. Başka pencereler türü, numarayı ve tarihleri verip bunu çağırır.
    ''' </summary>
    Public Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Listele(0)
    End Sub

    ''' <summary>Düzelt: seçili (ya da Hizli_Bul'un verdiği) siparişi açar.</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        belge_duzelt()
    End Sub

    ''' <summary>
    ''' ComboBox1'deki türün Id numaralı siparişini listeler ve onu düzeltilecek kayıt yapar: ardından
    ''' Button4 (belge_duzelt) o siparişi açar.
    ''' </summary>
    Public Sub Hizli_Bul(ByVal Id As Long)
        Listele(Id)
        GTUR = Val(ComboBox1.SelectedValue & "")
        GID = Id
    End Sub

    Private Sub Listele(ByVal Id As Long)
        Dim TUR As Long = Val(ComboBox1.SelectedValue & "")
        If TUR = 0 Then ComboBox1.Focus() : Exit Sub
        Dim PRM As New List(Of Object) From {"@TUR", TUR}
        Dim SQL As String = "SELECT M.a_tur, M.a_id, M.a_kod, M.a_bno, M.a_tarih, C.a_kod AS c_kod, C.a_adi AS c_adi, M.a_tuttop, M.a_kesin, M.a_cyansit, M.a_syansit," &
            " D.Top_Kapa, D.Top_Mik, D.Top_Mik - D.Top_Kapa AS Top_Kalan, M.a_ack, S.a_adi AS a_subeadi, A.a_kod AS Depo_Kodu, A.a_adi AS Depo_Adi," &
            " C.a_fadres1 AS c_adr1, C.a_fadres2 AS c_adr2, C.a_fadres3 AS c_adr3, M.a_webonay, M.a_gelsip, M.a_fcari, M.a_fadres1, M.a_fadres2, M.a_fvda, M.a_fvno," &
            " M.a_kapat, M.a_scari, M.a_sadres1, M.a_sadres2, M.a_svda, M.a_svno, M.a_is_odesek, M.a_is_sevsek, M.a_is_ambsek, M.a_is_naksek, M.a_kdvtop" &
            " FROM " & KUL.tper & "sipmas AS M LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "sube AS S ON M.a_sube_id = S.a_id LEFT OUTER JOIN " & KUL.tfrm & "ambar AS A ON M.a_ambar_id = A.a_id" &
            " LEFT OUTER JOIN (SELECT a_tur, a_id, SUM(ISNULL(a_mik, 0)) AS Top_Mik, SUM(ISNULL(a_kapamik, 0)) AS Top_Kapa FROM " & KUL.tper & "sipdet GROUP BY a_tur, a_id) AS D" &
            " ON M.a_tur = D.a_tur AND M.a_id = D.a_id WHERE M.a_tur = @TUR"
        If Id <> 0 Then
            SQL &= " AND M.a_id = @ID" : PRM.AddRange({"@ID", Id})
        Else
            SQL &= " AND M.a_tarih BETWEEN @T1 AND @T2" : PRM.AddRange({"@T1", CDate(TextBox1.Text), "@T2", CDate(TextBox2.Text)})
            If Trim(TextBox4.Text) <> "" Then SQL &= " AND M.a_kod = @KOD" : PRM.AddRange({"@KOD", Trim(TextBox4.Text)})
            If ComboBox3.Text = XL_ONAYLI Then SQL &= " AND M.a_kesin = 1"
            If ComboBox3.Text = XL_ONAYSIZ Then SQL &= " AND ISNULL(M.a_kesin, 0) = 0"
            If ComboBox6.SelectedIndex = 1 Or ComboBox6.SelectedIndex = 3 Then SQL &= " AND M.a_kapat = 1"
            If ComboBox6.SelectedIndex = 2 Or ComboBox6.SelectedIndex = 4 Then SQL &= " AND ISNULL(M.a_kapat, 0) = 0"
            Dim L As New List(Of String)
            For Each P As String In CbM_Sube.X_Secilenler("ID").Split(","c)
                If Trim(P) = "" Then Continue For
                L.Add("@S" & L.Count) : PRM.AddRange({"@S" & (L.Count - 1), CLng(Val(P))})
            Next
            If L.Count = 0 Then
                SQL &= " AND M.a_sube_id IS NULL"
            Else
                SQL &= " AND (M.a_sube_id IN (" & String.Join(", ", L) & ") OR M.a_sube_id IS NULL)"
            End If
        End If
        SQL &= " ORDER BY M.a_tarih, M.a_id"
        FARE(Me, 1)
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray())
        FARE(Me, 0)
        toplam_bul()
        DGV1.Focus()
    End Sub

End Class
