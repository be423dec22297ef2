' Drives the GALBEREX.F_MDONEM period form by setting its controls and clicking its buttons inside
' Arayuz.Calistir after Oturum.Ac. It then checks tbl_peryot, information_schema and
' Oturum.Mesajlar to see what the form did. Yeni_Firma inserts a firm card with no period, and
' Donem_Ac opens a period for it. Tablo_Var confirms that the tables named after the firm's code
' exist.
Imports eyaz.eyazdll4

''' <summary>The periods (F_MDONEM): a firm that has a period cannot open a second one; a new firm's first period creates its tables.</summary>
Public Class F_MDONEM_Testleri
    ''' <summary>
    ''' Picks the firm by id in ComboBox1 and clicks Button1, then types the period name into
    ''' TextBox5 and clicks Button6. The tests then read tbl_peryot directly to see the result.
    ''' </summary>
    Private Shared Sub Donem_Ac(ByVal F As GALBEREX.F_MDONEM, ByVal FIRMA As Integer, ByVal AD As String)
        F.ComboBox1.SelectedValue = FIRMA
        F.Button1.PerformClick()
        F.TextBox5.Text = AD
        F.Button6.PerformClick()
    End Sub

    Private Shared Function Tablo_Var(ByVal AD As String) As Boolean
        ' Both sides go through LOWER, so the match ignores case. The check needs exactly one row,
        ' so a name found in more than one schema counts as missing.
        Return Oturum.Tablo("SELECT table_name FROM information_schema.tables WHERE LOWER(table_name) = LOWER(@T)", "@T", AD).Rows.Count = 1
    End Function

    ''' <summary>A firm card with no period; gives its id.</summary>
    Private Shared Function Yeni_Firma() As Integer
        ' The new id is one above the highest a_id. With firms 1 to 7 present, the firm gets id 8
        ' and code "008", the same three digits its table names use.
        Dim ID As Integer = CInt(NULN(Oturum.Tablo("SELECT MAX(a_id) AS m FROM tbl_firma"), 0, "m")) + 1
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_firma (a_id, a_kod, a_adi, a_peryot, a_bloke, a_efatura) VALUES (@ID, @KOD, @AD, 0, 0, 0)",
                                             "@ID", ID, "@KOD", ID.ToString("000"), "@AD", "Deneme Firma " & ID)
        Return ID
    End Function

    <Fact>
    Public Sub Donemi_olan_firma_ikinci_donem_acamaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.F_MDONEM
                            F.Show()
                            ' Firm 1 must already have a period in the session's database, so this
                            ' second opening is refused.
                            Donem_Ac(F, 1, "İkinci Dönem")
                            ' Exactly one row for firm 1 afterwards shows that the refusal left no
                            ' new period behind.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_sira FROM tbl_peryot WHERE a_id = 1").Rows.Count)
                            Assert.Contains("Birden fazla mali dönem açılamaz.", Oturum.Mesajlar)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Yeni_firmanin_ilk_donemi_tablolarini_kurar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ID As Integer = Yeni_Firma()
                            Dim F As New GALBEREX.F_MDONEM
                            F.Show()
                            Donem_Ac(F, ID, "Yeni Dönem")
                            Dim P As DataTable = Oturum.Tablo("SELECT a_sira, a_adi FROM tbl_peryot WHERE a_id = @ID", "@ID", ID)
                            Assert.Equal(1, P.Rows.Count)
                            ' A firm's first period is numbered 1 in a_sira.
                            Assert.Equal(1.0, NULN(P, 0, "a_sira"))
                            ' For firm 8 these checks look for tbl_008_01_nakitgc (first period
                            ' prefix) and tbl_008_cari (firm prefix).
                            Assert.True(Tablo_Var("tbl_" & ID.ToString("000") & "_01_nakitgc"))
                            Assert.True(Tablo_Var("tbl_" & ID.ToString("000") & "_cari"))
                            ' The form's list shows the new period without a reload.
                            Assert.Equal(1, F.ListBox1.Items.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A period chosen in the list opens in the editor (Düzelt) with its dates, is saved with a new name and end, and Sil removes it.</summary>
    <Fact>
    Public Sub Donem_duzeltilir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ID As Integer = Yeni_Firma()
                            Dim F As New GALBEREX.F_MDONEM
                            F.Show()
                            Donem_Ac(F, ID, "Yeni Dönem")
                            F.ListBox1.SelectedIndex = 0
                            F.Button8.PerformClick()
                            ' Button8 opens the selected period in the editor. TextBox6 shows its
                            ' start as dd.MM.yyyy, 1 January of the current year.
                            Assert.Equal("01.01." & Now.Year, F.TextBox6.Text)
                            F.TextBox5.Text = "Kısa Dönem"
                            F.TextBox7.Text = "30.06." & Now.Year
                            F.Button6.PerformClick()
                            Dim P As DataTable = Oturum.Tablo("SELECT a_sira, a_adi, a_myilson FROM tbl_peryot WHERE a_id = @ID", "@ID", ID)
                            Assert.Equal(1, P.Rows.Count)
                            Assert.Equal("Kısa Dönem", NULA(P, 0, "a_adi"))
                            ' Still one row, now with the new name and a 30 June end, so the save
                            ' updated the period in place instead of adding one.
                            Assert.Equal(New Date(Now.Year, 6, 30), CDate(P.Rows(0)("a_myilson")))
                            F.ListBox1.SelectedIndex = 0
                            F.Button9.PerformClick()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_sira FROM tbl_peryot WHERE a_id = @ID", "@ID", ID).Rows.Count)
                            ' After Button9 both the table and the form's list must be empty.
                            Assert.Equal(0, F.ListBox1.Items.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
