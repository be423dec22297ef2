Imports eyaz.eyazdll4

''' <summary>The periods (F_MDONEM): a firm that has a period cannot open a second one; a new firm's first period creates its tables.</summary>
Public Class F_MDONEM_Testleri
    Private Shared Sub Donem_Ac(ByVal F As GALBEREX.F_MDONEM, ByVal FIRMA As Integer, ByVal AD As String)
        F.ComboBox1.SelectedValue = FIRMA
        F.Button1.PerformClick()
        F.TextBox5.Text = AD
        F.Button6.PerformClick()
    End Sub

    Private Shared Function Tablo_Var(ByVal AD As String) As Boolean
        Return Oturum.Tablo("SELECT table_name FROM information_schema.tables WHERE LOWER(table_name) = LOWER(@T)", "@T", AD).Rows.Count = 1
    End Function

    <Fact>
    Public Sub Donemi_olan_firma_ikinci_donem_acamaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.F_MDONEM
                            F.Show()
                            Donem_Ac(F, 1, "İkinci Dönem")
                            Assert.Equal(1, Oturum.Tablo("SELECT a_sira FROM tbl_peryot WHERE a_id = 1").Rows.Count)
                            Assert.Contains("Birden fazla mali dönem açılamaz.", Oturum.Mesajlar)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Yeni_firmanin_ilk_donemi_tablolarini_kurar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ID As Integer = CInt(NULN(Oturum.Tablo("SELECT MAX(a_id) AS m FROM tbl_firma"), 0, "m")) + 1
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_firma (a_id, a_kod, a_adi, a_peryot, a_bloke, a_efatura) VALUES (@ID, @KOD, @AD, 0, 0, 0)",
                                                                 "@ID", ID, "@KOD", ID.ToString("000"), "@AD", "Deneme Firma " & ID)
                            Dim F As New GALBEREX.F_MDONEM
                            F.Show()
                            Donem_Ac(F, ID, "Yeni Dönem")
                            Dim P As DataTable = Oturum.Tablo("SELECT a_sira, a_adi FROM tbl_peryot WHERE a_id = @ID", "@ID", ID)
                            Assert.Equal(1, P.Rows.Count)
                            Assert.Equal(1.0, NULN(P, 0, "a_sira"))
                            Assert.True(Tablo_Var("tbl_" & ID.ToString("000") & "_01_nakitgc"))
                            Assert.True(Tablo_Var("tbl_" & ID.ToString("000") & "_cari"))
                            Assert.Equal(1, F.ListBox1.Items.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
