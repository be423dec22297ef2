Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class URETIM_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>Liste süzgecinin ürün ağacı kodu (TextBox3) için ürün ağaçları listesi (URETIM_ISLEM_KARKAS gibi; F3 de açar).</summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim cb As New A_YARDIM
        cb.YUKLE("AGAC_Y")
        cb.ShowDialog()
        If cb.KOD <> "" Then
            TextBox3.Tag = cb.ID
            TextBox3.Text = cb.KOD
            Label6.Text = cb.ADI
        End If
        cb.Dispose()
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Bul: ComboBox3'teki türün, TextBox1 - TextBox2 tarihleri arasındaki üretim fişlerini (ürün ağacı TextBox3,
    ''' işlem no TextBox4 verilmişse onlarınkini) DGV1'e listeler (URETIM_ISLEM_KARKAS.Button2_Click'in karkas
    ''' olmayan fişler için karşılığı).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If Not IsDate(TextBox1.Text) Then MKUTU("Tarih Hatalı.") : TextBox1.Focus() : Exit Sub
        If Not IsDate(TextBox2.Text) Then MKUTU("Tarih Hatalı.") : TextBox2.Focus() : Exit Sub
        Dim PRM As New List(Of Object) From {"@TUR", Val(ComboBox3.SelectedValue & ""), "@T1", CDate(TextBox1.Text), "@T2", CDate(TextBox2.Text)}
        Dim SQL As String = "SELECT U.a_id, U.a_tarih, U.a_islemno, U.a_belgeno, A.a_kod, A.a_sipadi, U.a_ack, U.a_mebla, U.a_cari_id, U.a_tur" &
            " FROM " & KUL.tper & "uretimgc AS U INNER JOIN " & KUL.tper & "uagacmas AS A ON U.a_ref_id = A.a_id" &
            " WHERE U.a_tur = @TUR AND ISNULL(U.a_personel_id, 0) <> 2 AND U.a_tarih BETWEEN @T1 AND @T2"
        If Trim(TextBox3.Text) <> "" Then SQL &= " AND A.a_kod = @KOD" : PRM.AddRange({"@KOD", Trim(TextBox3.Text)})
        If Trim(TextBox4.Text) <> "" Then SQL &= " AND U.a_islemno = @NO" : PRM.AddRange({"@NO", Trim(TextBox4.Text)})
        SQL &= " ORDER BY U.a_tarih, U.a_id"
        FARE(Me, 1)
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray())
        FARE(Me, 0)
        DGV1.Focus()
    End Sub

    ''' <summary>Yeni üretim fişi: fiş sekmesi boş olarak açılır.</summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        Yenile("Button3")
        TextBox6.Enabled = True
        TextBox7.Enabled = True
        Button10.Enabled = True
        Button9.Enabled = True
        ComboBox4.Enabled = True
        ComboBox4.Focus()
    End Sub

End Class
