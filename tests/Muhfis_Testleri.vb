' Builds journal vouchers of type 45 on the MUHFIS form and checks what they write. Hesap_Ac puts
' a fresh sub-account in the chart. Fis_Gir enters a debit line and a credit line on two such
' accounts, saves with Button7 and hands the open form back. The tests then approve with
' BFis_Kaydet, read the voucher id from K_ID, and check muhmas, muhdet and mizdet through
' Oturum.Tablo or the texts gathered in Oturum.Mesajlar. Muhasebe_Testleri uses both helpers as
' well.
Imports eyaz.eyazdll4

''' <summary>The accounting voucher (MUHFIS): debit and credit lines on a journal voucher, saved into muhmas/muhdet; approval wants them equal.</summary>
Public Class Muhfis_Testleri

    ''' <summary>An account of the chart (muhpln), a sub-account so that vouchers take it.</summary>
    Friend Shared Function Hesap_Ac() As String
        ' The empty prefix passed to Oturum.Kod leaves the code as "T." followed by the time stamp
        ' and counter.
        Dim Kod As String = "T." & Oturum.Kod("")
        ' The new id is one above the table's largest, or 1 on an empty table through COALESCE.
        ' a_tur N'T' marks a sub-account; Ana_hesap_fise_islenmez shows that N'A' is refused on a
        ' voucher.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "muhpln (a_id, a_kod, a_adi, a_tur, a_calis) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @ADI, N'T', N'E' FROM " & KUL.tfrm & "muhpln",
            "@KOD", Kod, "@ADI", "Test Hesap " & Kod)
        Return Kod
    End Function

    ''' <summary>A new journal voucher (45) with a debit line and a credit line, saved; the form stays open.</summary>
    Friend Shared Function Fis_Gir(ByVal Borc As Double, ByVal Alacak As Double) As GALBEREX.MUHFIS
        Dim F As New GALBEREX.MUHFIS
        F.Show()
        F.ComboBox2.SelectedValue = 45
        ' Type 45, then Button3 and Button10, prepare a new voucher before any cell is written.
        F.Button3.PerformClick()
        F.Button10.PerformClick()
        ' A row is added only when the grid has none, so this works whether or not the form
        ' already gives a blank row.
        If F.XGrid1.Rows.Count = 0 Then F.XGrid1.GridView1.AddNewRow()
        ' Each line gets its own new account from Hesap_Ac, so the two lines never share an
        ' account.
        Hucre_Yaz(F.XGrid1, 0, "skod", Hesap_Ac())
        Hucre_Yaz(F.XGrid1, 0, "sborc", Borc)
        ' The second row is likewise added only when fewer than two exist.
        If F.XGrid1.Rows.Count < 2 Then F.XGrid1.GridView1.AddNewRow()
        Hucre_Yaz(F.XGrid1, 1, "skod", Hesap_Ac())
        Hucre_Yaz(F.XGrid1, 1, "salacak", Alacak)
        ' Button7 saves without approving; approval is left to BFis_Kaydet in the caller. Borc and
        ' Alacak are not compared here, so a caller can build an unbalanced voucher.
        F.Button7.PerformClick()
        Return F
    End Function

    ''' <summary>
    ''' Balanced 250/250 approved: the header carries both totals and a_kesin 1, and muhdet holds
    ''' the two lines with matching sums.
    ''' </summary>
    <Fact>
    Public Sub Dengeli_fis_kaydedilir_ve_onaylanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Fis_Gir(250, 250)
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            Dim M = Oturum.Tablo("SELECT a_borc, a_alacak, a_kesin FROM " & KUL.tper & "muhmas WHERE a_tur = 45 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(250.0, NULD(M, 0, "a_borc"), 2)
                            Assert.Equal(250.0, NULD(M, 0, "a_alacak"), 2)
                            Assert.Equal(1, NULN(M, 0, "a_kesin"))
                            ' COUNT of 2 matches the two lines Fis_Gir wrote, and each side sums
                            ' to 250.
                            Dim D = Oturum.Tablo("SELECT SUM(a_borc) AS borc, SUM(a_alacak) AS alacak, COUNT(*) AS adet FROM " & KUL.tper & "muhdet WHERE a_tur = 45 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(2, NULN(D, 0, "adet"))
                            Assert.Equal(250.0, NULD(D, 0, "borc"), 2)
                            Assert.Equal(250.0, NULD(D, 0, "alacak"), 2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' 250 against 200 leaves the voucher 50 out of balance. Approval must be refused with a
    ''' message, and a_kesin stays 0.
    ''' </summary>
    <Fact>
    Public Sub Dengesiz_fis_onaylanmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Sorular is the same list object that Oturum.Mesajlar fills, so texts
                            ' raised after this line appear in it.
                            Dim Sorular = Oturum.Mesajlar
                            Dim F = Fis_Gir(250, 200)
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Assert.Contains(Sorular, Function(S) S.Contains("Dengesiz fiş onaylanamaz"))
                            Assert.True(F.Button7.Enabled)
                            F.Close()
                            Assert.Equal(0, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "muhmas WHERE a_tur = 45 AND a_id = @ID", "@ID", ID), 0, "a_kesin"))
                        End Sub)
    End Sub

    ''' <summary>
    ''' Once its chart row is changed to a_tur N'A', the account is refused as soon as its code is
    ''' written into a line, with no save.
    ''' </summary>
    <Fact>
    Public Sub Ana_hesap_fise_islenmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Sorular = Oturum.Mesajlar
                            Dim Ana As String = Hesap_Ac()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "muhpln SET a_tur = N'A' WHERE a_kod = @KOD", "@KOD", Ana)
                            Dim F As New GALBEREX.MUHFIS
                            F.Show()
                            F.ComboBox2.SelectedValue = 45
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            If F.XGrid1.Rows.Count = 0 Then F.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(F.XGrid1, 0, "skod", Ana)
                            Hucre_Yaz(F.XGrid1, 0, "sborc", 100)
                            Dim ID As Long = Val(F.K_ID.Text)
                            Assert.Contains("Ana hesaplar fişe işlenemez. Lütfen bir (Tali) hesap seçiniz.", Sorular)
                            F.Close()
                            ' muhdet's a_kod holds the chart id, so the join on p.a_id lets the
                            ' check find lines by the account's code; none may exist.
                            Assert.Equal(0, Oturum.Tablo("SELECT d.a_sira FROM " & KUL.tper & "muhdet d JOIN " & KUL.tfrm & "muhpln p ON p.a_id = d.a_kod WHERE d.a_tur = 45 AND d.a_id = @ID AND p.a_kod = @KOD", "@ID", ID, "@KOD", Ana).Rows.Count)
                        End Sub)
    End Sub
    ''' <summary>
    ''' Button21 hands the voucher to an FR_Goster report window. The newest one among the main
    ''' window's MDI children is checked for file name, two rows and 300 on each side.
    ''' </summary>
    <Fact>
    Public Sub Grafik_yazdir_fisin_satirlarini_rapora_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Fis_Gir(300, 300)
                            F.BFis_Kaydet.PerformClick()
                            F.Button21.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_muhfis.frx", R.R_DOSYA)
                            Assert.Equal(2, R.R_VERI.Rows.Count)
                            Assert.Equal(300.0, CDbl(R.R_VERI.Compute("SUM(sborc)", "")), 2)
                            Assert.Equal(300.0, CDbl(R.R_VERI.Compute("SUM(salacak)", "")), 2)
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>
    ''' Two saved vouchers, 100/100 and 40/40, are selected in the list and merged into the first
    ''' with MenuItem37.
    ''' </summary>
    <Fact>
    Public Sub Secilen_fisler_ilkinde_birlestirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A = Fis_Gir(100, 100)
                            Dim IDA As Long = Val(A.K_ID.Text)
                            A.Close()
                            Dim B = Fis_Gir(40, 40)
                            Dim IDB As Long = Val(B.K_ID.Text)
                            B.Close()
                            Dim F As New GALBEREX.MUHFIS
                            F.Show()
                            ' The date range is wide enough to list every voucher the runs have
                            ' made.
                            F.TbTarih1.TextBox1.Text = "01.01.2000" : F.TbTarih2.TextBox1.Text = "31.12.2099"
                            F.Button2.PerformClick()
                            ' The selection is cleared first, so only the two vouchers matched
                            ' below are selected.
                            F.DGV1.GridView1.ClearSelection()
                            For i As Integer = 0 To F.DGV1.Rows.Count - 1
                                If NULN(F.DGV1, i, "a_tur") = 45 AndAlso (NULN(F.DGV1, i, "a_id") = IDA OrElse NULN(F.DGV1, i, "a_id") = IDB) Then F.DGV1.GridView1.SelectRow(i)
                            Next
                            F.MenuItem37.PerformClick()
                            F.Close()
                            ' On failure, everything the program said is joined into the message
                            ' to show why the second voucher is still there.
                            Assert.True(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "muhmas WHERE a_tur = 45 AND a_id = @ID", "@ID", IDB).Rows.Count = 0, String.Join("|", Oturum.Mesajlar))
                            Dim M = Oturum.Tablo("SELECT a_borc, a_alacak FROM " & KUL.tper & "muhmas WHERE a_tur = 45 AND a_id = @ID", "@ID", IDA)
                            ' The merged header holds 100 + 40 = 140 on each side.
                            Assert.Equal(140.0, NULD(M, 0, "a_borc"), 2)
                            Assert.Equal(140.0, NULD(M, 0, "a_alacak"), 2)
                            Dim D = Oturum.Tablo("SELECT a_sira FROM " & KUL.tper & "muhdet WHERE a_tur = 45 AND a_id = @ID ORDER BY a_sira", "@ID", IDA)
                            Assert.Equal(4, D.Rows.Count)
                            ' Four lines with four distinct a_sira values means no two merged
                            ' lines share an order number.
                            Assert.Equal(4, D.Rows.Cast(Of DataRow)().Select(Function(R) CInt(R("a_sira"))).Distinct().Count())
                        End Sub)
    End Sub
    ''' <summary>Kdv Kartları (main menu) defines a VAT card of 18 on an account; the voucher's [F7] KDV lists it, and "KDV Ayır" splits the debit 1180 above into 1000 and a VAT line of 180 on that account.</summary>
    <Fact>
    Public Sub Kdv_karti_fiste_kdv_ayirir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KDV_KOD As String = Oturum.Kod("K")
                            Dim KDV_HESAP As String = Hesap_Ac()
                            Dim K As GALBEREX.MUH_KDV = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.MUH_KDV)("MenuItem88")
                            K.TextBox1.Text = KDV_KOD : K.B_BUL()
                            K.TextBox2.Text = "Kdv 18 " & KDV_KOD
                            ' These are Panel2's other text boxes besides code and name, in
                            ' TabIndex order. The first takes the rate and the second the VAT
                            ' account.
                            Dim Kutular = K.Panel2.Controls.OfType(Of TextBox)().Where(Function(T) T IsNot K.TextBox1 AndAlso T IsNot K.TextBox2).OrderBy(Function(T) T.TabIndex).ToList
                            Kutular(0).Text = "18" : Kutular(1).Text = KDV_HESAP
                            K.B_KAYIT.PerformClick()
                            K.Close()

                            Dim F As New GALBEREX.MUHFIS
                            F.Show()
                            F.ComboBox2.SelectedValue = 45
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            If F.XGrid1.Rows.Count = 0 Then F.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(F.XGrid1, 0, "skod", Hesap_Ac())
                            Hucre_Yaz(F.XGrid1, 0, "sborc", 1180)
                            If F.XGrid1.Rows.Count < 2 Then F.XGrid1.GridView1.AddNewRow()
                            ' Row 1 is focused, as the row where the VAT line is expected.
                            F.XGrid1.GridView1.FocusedRowHandle = 1
                            F.F7KDVToolStripMenuItem.PerformClick()
                            F.ListBox1.SelectedValue = KDV_KOD
                            ' Selecting by value and then asserting it confirms the list really
                            ' holds the new card.
                            Assert.Equal(KDV_KOD, F.ListBox1.SelectedValue)
                            F.Button1.PerformClick()
                            ' Worked out: 1180 / 1.18 = 1000 stays on the first line, and 1180 −
                            ' 1000 = 180 moves to the VAT account on row 1.
                            Assert.Equal(1000.0, F.XGrid1.X_NULD(0, "sborc"), 2)
                            Assert.Equal(KDV_HESAP, F.XGrid1.X_NULA(1, "skod"))
                            Assert.Equal(180.0, F.XGrid1.X_NULD(1, "sborc"), 2)
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>"Fiş Kopyala" copies an approved voucher unapproved: opened, given a number of its own and approved, it reaches the trial balance (mizdet).</summary>
    <Fact>
    Public Sub Kopyalanan_fis_acilip_onaylanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Fis_Gir(300, 300)
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' Button8 comes after approval. Sec then refills the list with Button2
                            ' and focuses the type-45 row with the given id.
                            F.Button8.PerformClick()
                            F.TbTarih1.TextBox1.Text = "01.01.2000" : F.TbTarih2.TextBox1.Text = "31.12.2099"
                            Dim Sec = Sub(Aranan As Long)
                                          F.Button2.PerformClick()
                                          For i As Integer = 0 To F.DGV1.Rows.Count - 1
                                              If NULN(F.DGV1, i, "a_tur") = 45 AndAlso NULN(F.DGV1, i, "a_id") = Aranan Then F.DGV1.GridView1.FocusedRowHandle = i
                                          Next
                                      End Sub
                            Sec(ID)
                            F.Button24.PerformClick()
                            ' The copy is taken as the largest type-45 id after Button24, so it
                            ' has to differ from the original.
                            Dim Kopya As Long = NULN(Oturum.Tablo("SELECT MAX(a_id) AS m FROM " & KUL.tper & "muhmas WHERE a_tur = 45"), 0, "m")
                            Assert.NotEqual(ID, Kopya)
                            Sec(Kopya)
                            ' The copy is opened with Button4 and given a fresh code in TextBox7,
                            ' then BFis_Kaydet approves it.
                            F.Button4.PerformClick()
                            F.TextBox7.Text = Oturum.Kod("K")
                            F.BFis_Kaydet.PerformClick()
                            F.Close()
                            ' Rows are ordered by a_id, so row 0 is the original and row 1 the
                            ' copy, whose id is the larger.
                            Dim M = Oturum.Tablo("SELECT a_kod, a_kesin FROM " & KUL.tper & "muhmas WHERE a_tur = 45 AND a_id IN (@A, @B) ORDER BY a_id", "@A", ID, "@B", Kopya)
                            Assert.NotEqual(NULA(M, 0, "a_kod"), NULA(M, 1, "a_kod"))
                            Assert.Equal(1, NULN(M, 1, "a_kesin"))
                            ' Once approved, the copy's two lines reach mizdet with the full 300
                            ' debit.
                            Dim D = Oturum.Tablo("SELECT SUM(a_borc) AS borc, COUNT(*) AS adet FROM " & KUL.tper & "mizdet WHERE a_tur = 45 AND a_id = @ID", "@ID", Kopya)
                            Assert.Equal(2, NULN(D, 0, "adet"))
                            Assert.Equal(300.0, NULD(D, 0, "borc"), 2)
                        End Sub)
    End Sub
End Class
