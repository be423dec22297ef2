Imports eyaz.eyazdll4

Partial Public Class IDEF_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kaydın tutarları: miktar izlenen departmanda tutar = birim fiyat × miktar; KDV oranı TextBox14, istisna
    ''' (ComboBox2 0 dışında) KDV'yi sıfırlar; KDV dahil (ComboBox5 "D…") tutarda KDV içinden ayrılır ve net
    ''' tutar tutardır, hariçte KDV eklenir: TextBox15 KDV tutarı, TextBox10 net tutar.
    ''' </summary>
    Sub HESAPLA()
        Dim TUTAR As Double = Val(V_SIL(TextBox16.Text))
        If TextBox12.Enabled And TextBox13.Enabled Then
            TUTAR = Val(V_SIL(TextBox12.Text)) * Val(V_SIL(TextBox13.Text))
            TextBox16.Text = Format(TUTAR, "###,###.00")
        End If
        Dim ORAN As Double = Val(V_SIL(TextBox14.Text))
        If ComboBox2.SelectedIndex > 0 Then ORAN = 0
        Dim KDV As Double, NET As Double
        If UCase(Trim(ComboBox5.Text)).StartsWith("D") Then
            NET = TUTAR
            KDV = TUTAR - TUTAR / (1 + ORAN / 100)
        Else
            KDV = TUTAR * ORAN / 100
            NET = TUTAR + KDV
        End If
        TextBox15.Text = Format(kurus(KDV, 2), "###,###.00")
        TextBox10.Text = Format(kurus(NET, 2), "###,###.00")
    End Sub

    ''' <summary>Liste süzgecinin departman kodu (TextBox3) için departman listesi (F3 de açar).</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim HFOR As New A_YARDIM
        HFOR.YUKLE("ID_DEPAR_Y")
        HFOR.ShowDialog()
        If HFOR.KOD <> "" Then
            TextBox3.Text = HFOR.KOD
            Label6.Text = HFOR.ADI
        End If
        HFOR.Dispose()
        TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Bul: türün (FTUR) TextBox1 - TextBox2 tarihleri arasındaki kayıtlarını, departman kodu TextBox3 verilmişse
    ''' yalnız o departmanınkileri DG1'e listeler (0. kolon tür, 2. kolon kayıt no: düzelt / sil onları okur).
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim PRM As New List(Of Object) From {"@TUR", Val(FTUR.Tag)}
        Dim SQL As String = "SELECT I.a_tur, I.a_kod, I.a_id, I.a_belge, I.a_tarih, D.a_kod AS dep_kod, D.a_adi AS dep_adi, I.a_isltip, I.a_aciklama," &
            " I.a_tutar, I.a_kdvtut, I.a_nettut FROM " & KUL.tper & "idefter AS I LEFT OUTER JOIN " & KUL.tfrm & "iddep AS D ON I.a_depid = D.a_id" &
            " WHERE I.a_tur = @TUR"
        If IsDate(TextBox1.Text) And IsDate(TextBox2.Text) Then
            SQL &= " AND I.a_tarih BETWEEN @T1 AND @T2" : PRM.AddRange({"@T1", CDate(TextBox1.Text), "@T2", CDate(TextBox2.Text)})
        End If
        If Trim(TextBox3.Text) <> "" Then SQL &= " AND D.a_kod = @DEP" : PRM.AddRange({"@DEP", Trim(TextBox3.Text)})
        SQL &= " ORDER BY I.a_tarih, I.a_id"
        FARE(Me, 1)
        DG1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray())
        FARE(Me, 0)
        DG1.Focus()
    End Sub

    ''' <summary>Yeni kayıt: fiş sekmesi boş olarak açılır, numara önerilir.</summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button11_Click(sender, e)
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        TextBox7.Text = ""
        Button10_Click(sender, e)
        TextBox8.Focus()
    End Sub

    ''' <summary>Liste süzgecinin tarih kutuları: tarih tuşları; Enter bir sonrakine geçer (TextBox5'teki gibi).</summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        KeyDown_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox2.KeyDown
        KeyDown_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox1.KeyPress
        KeyPress_DATE(TextBox1, e)
        If e.KeyChar = Chr(13) Then TextBox2.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress
        KeyPress_DATE(TextBox2, e)
        If e.KeyChar = Chr(13) Then TextBox3.Focus() : e.Handled = True
    End Sub

End Class
