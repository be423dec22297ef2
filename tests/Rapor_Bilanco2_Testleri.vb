' Drives the balance-sheet form rapor_bilanco2 as a user would and checks its results in the
' database. Each test runs inside Arayuz.Calistir after Oturum.Ac. Each one creates a new sheet
' under a fresh name with the same Button3, TextBox2, Button7 sequence. Stored lines are read from
' malitablobil by the sheet id that the form leaves in KKON.Tag. The first test posts a voucher on
' MUHFIS before the sheet is calculated; the other two edit lines through the grid, using the
' Insert key and a reflected double click to reach the line editor.
Imports eyaz.eyazdll4

''' <summary>The balance sheet (rapor_bilanco2) on vouchers made on MUHFIS.</summary>
Public Class Rapor_Bilanco2_Testleri
    ''' <summary>
    ''' A voucher of cash 100 against capital 500; a new balance sheet takes the default lines and Hesapla gives the cash
    ''' line its debit and each section the sum of its lines (I. Dönen Varlıklar, V. Özkaynaklar).
    ''' </summary>
    <Fact>
    Public Sub Varsayilan_bilancoda_bolum_satirlarinin_toplamidir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Both accounts share one suffix from Oturum.Kod and differ only in
                            ' the prefixes 100 and 500, which are what the section checks below
                            ' rest on.
                            Dim Hesaplar = {"100", "500"}.Select(Function(U) U & "." & Oturum.Kod("")).ToArray
                            For Each Kod As String In Hesaplar
                                ' The new id is MAX(a_id) + 1 worked out inside the same INSERT,
                                ' so no separate read is needed; on an empty plan COALESCE makes
                                ' the first id 1. The code is also stored as the account's name.
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "muhpln (a_id, a_kod, a_adi, a_tur, a_calis) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, N'T', N'E' FROM " & KUL.tfrm & "muhpln", "@KOD", Kod)
                            Next
                            Dim M As New GALBEREX.MUHFIS
                            M.Show()
                            M.ComboBox2.SelectedValue = 45
                            M.Button3.PerformClick()
                            M.Button10.PerformClick()
                            ' Row 0 is added only if the voucher grid opened empty, so the writes
                            ' below find the row whether or not the form starts with a blank line.
                            If M.XGrid1.Rows.Count = 0 Then M.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(M.XGrid1, 0, "skod", Hesaplar(0))
                            ' Debit 1000 here and credit 1000 on the second account keep the
                            ' voucher balanced.
                            Hucre_Yaz(M.XGrid1, 0, "sborc", 1000)
                            ' Same guard for the second row, so the credit line lands on index 1.
                            If M.XGrid1.Rows.Count < 2 Then M.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(M.XGrid1, 1, "skod", Hesaplar(1))
                            Hucre_Yaz(M.XGrid1, 1, "salacak", 1000)
                            M.Button7.PerformClick()
                            M.BFis_Kaydet.PerformClick()
                            M.Close()

                            Dim F As New GALBEREX.rapor_bilanco2
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.Button3.PerformClick()
                            F.TextBox2.Text = Oturum.Kod("B")
                            F.Button7.PerformClick()
                            F.SimpleButton4.PerformClick()
                            ' The sheet's lines are read by its id while the form is still open;
                            ' Val turns the tag into the number passed as @M.
                            Dim T = Oturum.Tablo("SELECT a_kod, a_caridon FROM " & KUL.tfrm & "malitablobil WHERE a_mid = @M", "@M", Val(F.KKON.Tag))
                            F.Close()
                            ' Deger takes the first line with exactly that code; a code with no
                            ' line throws when the empty result is indexed.
                            Dim Deger = Function(K As String) CDbl(T.Select("a_kod = '" & K & "'")(0)("a_caridon"))
                            ' Toplam sums a_caridon over every line whose code starts with the
                            ' section code and a dot; for example, "01" sums 01.1, 01.2 and so on,
                            ' at any depth.
                            Dim Toplam = Function(K As String) T.Select("a_kod LIKE '" & K & ".%'").Sum(Function(R) CDbl(R("a_caridon")))
                            ' Only a lower bound is checked, because the line may also carry other
                            ' postings in the database besides this voucher's 1000.
                            Assert.True(Deger("01.1") >= 1000)
                            ' The third argument is xUnit's decimal precision, so the section and
                            ' the sum of its lines must agree to 2 places.
                            Assert.Equal(Toplam("01"), Deger("01"), 2)
                            Assert.True(Deger("05.1") >= 1000)
                            Assert.Equal(Toplam("05"), Deger("05"), 2)
                        End Sub)
    End Sub
    ''' <summary>
    ''' A formula line added with Insert and opened with a double click lists the lines added to its formula; the next Insert
    ''' starts a new line with that list empty.
    ''' </summary>
    <Fact>
    Public Sub Formul_terimleri_listelenir_yeni_satirda_bosalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.rapor_bilanco2
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.Button3.PerformClick()
                            F.TextBox2.Text = Oturum.Kod("B")
                            F.Button7.PerformClick()
                            ' The Insert key on the line grid starts a new line in the editor
                            ' fields below.
                            Olay_Yardim.Tus(F.XGrid2.GridControl1.Izgara, Keys.Insert)
                            ' Index 2 of CB_Tur is the kind this test saves as its formula line.
                            F.CB_Tur.SelectedIndex = 2
                            F.TM_BKod.Metin.Text = "09"
                            F.TM_BAdi.Metin.Text = "Formül"
                            F.BT_DetKaydet.PerformClick()
                            ' There is no Exit For here, so if several rows had code 09, the last
                            ' one would be focused.
                            For i As Integer = 0 To F.XGrid2.RowCount - 1
                                If F.XGrid2.X_NULA(i, "a_kod") = "09" Then F.XGrid2.GridView1.FocusedRowHandle = i
                            Next
                            ' OnDoubleClick is protected on Control, so reflection calls it on the
                            ' grid to raise DoubleClick as a real double click would, opening the
                            ' focused line.
                            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.XGrid2.GridControl1.Izgara, New Object() {EventArgs.Empty})
                            ' Each code typed into Tmetin3 and confirmed with SimpleButton3 adds
                            ' one term, so two codes must give two rows in XGrid5.
                            For Each Kod In {"01", "01.1"}
                                F.Tmetin3.Metin.Text = Kod
                                F.SimpleButton3.PerformClick()
                            Next
                            Assert.Equal(2, F.XGrid5.GridView1.RowCount)
                            ' A second Insert must clear the term list left over from the opened
                            ' line.
                            Olay_Yardim.Tus(F.XGrid2.GridControl1.Izgara, Keys.Insert)
                            Assert.Equal(0, F.XGrid5.GridView1.RowCount)
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>
    ''' An account line saved to be subtracted, opened with a double click after an added line was saved, keeps its sign
    ''' when it is saved again.
    ''' </summary>
    <Fact>
    Public Sub Cikartilan_hesap_satiri_acilip_kaydedilince_isaretini_korur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.rapor_bilanco2
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.Button3.PerformClick()
                            F.TextBox2.Text = Oturum.Kod("B")
                            F.Button7.PerformClick()
                            For Each Satir In {Tuple.Create("06", 1), Tuple.Create("07", 0)}
                                Olay_Yardim.Tus(F.XGrid2.GridControl1.Izgara, Keys.Insert)
                                F.CB_Tur.SelectedIndex = 1
                                F.TM_BKod.Metin.Text = Satir.Item1
                                F.TM_BAdi.Metin.Text = "Hesap " & Satir.Item1
                                F.CB_Islem.SelectedIndex = Satir.Item2
                                F.BT_DetKaydet.PerformClick()
                            Next
                            For i As Integer = 0 To F.XGrid2.RowCount - 1
                                If F.XGrid2.X_NULA(i, "a_kod") = "06" Then F.XGrid2.GridView1.FocusedRowHandle = i
                            Next
                            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.XGrid2.GridControl1.Izgara, New Object() {EventArgs.Empty})
                            F.BT_DetKaydet.PerformClick()
                            Dim T = Oturum.Tablo("SELECT a_isltur FROM " & KUL.tfrm & "malitablobil WHERE a_mid = @M AND a_kod = N'06'", "@M", Val(F.KKON.Tag))
                            F.Close()
                            ' Index 1 was stored as -1 in a_isltur, and that value must survive
                            ' the second save.
                            Assert.Equal(-1.0, NULD(T, 0, "a_isltur"))
                        End Sub)
    End Sub
End Class
