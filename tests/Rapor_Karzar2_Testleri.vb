' Drives the profit and loss table form rapor_karzar2. Tablo_Ac creates a table under a given name
' with Button3, TextBox2 and Button7 and returns the open form for the caller to close. One test
' finds the table through the list (Button8, TextBox1, Button2). Another plants an account, a
' trial balance row and a table line straight in the database before calculating with
' SimpleButton4. The last opens a formula line with Düzelt and then starts a new table.
Imports eyaz.eyazdll4

''' <summary>The profit and loss tables (rapor_karzar2): a saved table header is found by its name; Hesapla fills an account line from the trial balance.</summary>
Public Class Rapor_Karzar2_Testleri
    Private Shared Function Tablo_Ac(ByVal ADI As String) As GALBEREX.rapor_karzar2
        Dim F As New GALBEREX.rapor_karzar2
        F.Show()
        F.Button3.PerformClick()
        F.TextBox2.Text = ADI
        F.Button7.PerformClick()
        Return F
    End Function

    ''' <summary>
    ''' The search by the new name must give exactly one row, and that row must carry the name.
    ''' </summary>
    <Fact>
    Public Sub Kaydedilen_tablo_Bul_ile_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ADI As String = Oturum.Kod("GT")
                            Dim F = Tablo_Ac(ADI)
                            F.Button8.PerformClick()
                            F.TextBox1.Text = ADI
                            F.Button2.PerformClick()
                            Dim T As DataTable = F.XGrid1.DataSource
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(ADI, NULA(T, 0, "a_adi"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Hesapla_hesap_satirina_mizan_borcunu_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The code must be all digits because it later goes through CLng into
                            ' a_hesid; "79" plus HHmmssf gives nine, so 14:03:27.5 becomes
                            ' 791403275.
                            Dim KOD As String = "79" & Date.Now.ToString("HHmmssf")
                            ' The account id is MAX + 1, read before the insert below and reused
                            ' as the trial balance row's a_kod.
                            Dim HID As Long = CLng(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS n FROM " & KUL.tfrm & "muhpln").Rows(0)(0))
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "muhpln (a_id, a_kod, a_adi, a_tur, a_calis) VALUES (@ID, @KOD, N'Test', N'T', N'E')", "@ID", HID, "@KOD", KOD)
                            ' The trial balance row points at the account by its id, with debit
                            ' 120 and credit 20, dated today.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "mizdet (a_tur, a_id, a_sira, a_kod, a_borc, a_alacak, a_tarih) VALUES (45, -1, 1, @HID, 120, 20, @T)", "@HID", HID, "@T", Date.Today)
                            Dim F = Tablo_Ac(Oturum.Kod("GT"))
                            Dim MID As Long = Val(F.KKON.Tag)
                            ' Line −7 is an account line of kind Borç Bakiyesi that points at the
                            ' account's numeric code in a_hesid. Its amounts start at 0, so any
                            ' nonzero result comes from the calculation.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "malitablo (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul) VALUES (@MID, -7, 1, N'99.1', N'Test', 0, 0, N'Hesap', N'Borç Bakiyesi', @HES, N' ')",
                                                                  "@MID", MID, "@HES", CLng(KOD))
                            F.SimpleButton4.PerformClick()
                            ' The debit balance is 120 − 20 = 100, written to a_caridon of line
                            ' −7.
                            Assert.Equal(100.0, NULD(Oturum.Tablo("SELECT a_caridon FROM " & KUL.tfrm & "malitablo WHERE a_mid = @MID AND a_id = -7", "@MID", MID), 0, "a_caridon"), 2)
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>Düzelt on a formula line of the new table lists its terms; back on the list, Yeni starts a table with that list empty.</summary>
    <Fact>
    Public Sub Formul_terimleri_listelenir_yeni_tabloda_bosalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Tablo_Ac(Oturum.Kod("GT"))
                            ' Exit For stops at the first formula line, so that is the line opened
                            ' for editing.
                            For i As Integer = 0 To F.XGrid2.RowCount - 1
                                If F.XGrid2.X_NULA(i, "a_hestur") = "Formül" Then F.XGrid2.GridView1.FocusedRowHandle = i : Exit For
                            Next
                            F.DüzeltToolStripMenuItem.PerformClick()
                            ' The new table's formula line must already list more than one term.
                            Assert.True(F.XGrid5.GridView1.RowCount > 1)
                            ' Button8 goes back to the list and Button3 starts a new table, after
                            ' which XGrid5 must be empty.
                            F.Button8.PerformClick()
                            F.Button3.PerformClick()
                            Assert.Equal(0, F.XGrid5.GridView1.RowCount)
                            F.Close()
                        End Sub)
    End Sub
End Class
