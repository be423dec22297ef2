' Types transfer vouchers into VIRMAN_GENEL and its customer variant and checks cvirmanmas,
' cvirmandet, the customers' balances and their nakitgc notes. Fis_Ac is the common start: it
' saves an empty voucher under a new code, then fills one grid line per input array. Each test
' then approves with BFis_Kaydet. An unbalanced voucher must stay unapproved with a warning, and a
' second BFis_Kaydet on an approved customer voucher must take its effects back.
Imports eyaz.eyazdll4

''' <summary>The transfer voucher (VIRMAN_GENEL): its lines' debit and credit must be equal before it is approved.</summary>
Public Class Virman_Genel_Testleri

    ''' <summary>A new voucher (in F, else a new form) saved under a new code, then its lines typed: each (account type, debit, credit[, card id]).</summary>
    Private Function Fis_Ac(ByVal Satirlar As Object()(), Optional ByVal F As GALBEREX.VIRMAN_GENEL = Nothing) As GALBEREX.VIRMAN_GENEL
        ' In a single-line If, both statements after Then run only when no form was passed; a form
        ' that was passed in is used as it stands.
        If F Is Nothing Then F = New GALBEREX.VIRMAN_GENEL : F.Show()
        ' The voucher is saved under its code before any line is typed, and callers read its id
        ' from KKON.Tag afterwards.
        F.B_EKLE.PerformClick()
        F.TM_KOD.Metin.Text = Oturum.Kod("V")
        F.B_KAYDET.PerformClick()
        For i As Integer = 0 To Satirlar.Length - 1
            ' Row 0 already exists, so rows are added only from the second line on.
            If i > 0 Then F.XGrid2.GridView1.AddNewRow()
            Hucre_Yaz(F.XGrid2, i, "REFTUR", Satirlar(i)(0))
            ' A fourth element is written as REFID before the amounts; lines with three elements
            ' leave REFID unset.
            If Satirlar(i).Length > 3 Then Hucre_Yaz(F.XGrid2, i, "REFID", Satirlar(i)(3))
            Hucre_Yaz(F.XGrid2, i, "BTUTAR", Satirlar(i)(1))
            Hucre_Yaz(F.XGrid2, i, "ATUTAR", Satirlar(i)(2))
        Next
        Return F
    End Function

    Private Function Fis(ByVal ID As Long) As DataTable
        Return Oturum.Tablo("SELECT a_borc, a_alacak, a_onay FROM " & KUL.tfrm & "cvirmanmas WHERE a_id = @ID", "@ID", ID)
    End Function

    <Fact>
    Public Sub Borc_alacak_esit_fis_onaylanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Debit 100 on the first line and credit 100 on the second give equal
                            ' totals.
                            Dim F = Fis_Ac({New Object() {1, 100, 0}, New Object() {5, 0, 100}})
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.KKON.Tag)
                            F.Close()
                            Dim M = Fis(ID)
                            Assert.Equal(100.0, NULD(M, 0, "a_borc"), 2)
                            Assert.Equal(100.0, NULD(M, 0, "a_alacak"), 2)
                            ' a_onay must be 1 after the approve click, and both lines must be
                            ' stored in cvirmandet.
                            Assert.Equal(1, NULN(M, 0, "a_onay"))
                            Assert.Equal(2, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cvirmandet WHERE a_masid = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Borc_alacak_esit_olmayan_fis_onaylanmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Sorular = Oturum.Mesajlar
                            ' Debit 100 against credit 60 leaves the totals 40 apart, so approval
                            ' is refused with the message checked below.
                            Dim F = Fis_Ac({New Object() {1, 100, 0}, New Object() {5, 0, 60}})
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.KKON.Tag)
                            F.Close()
                            Assert.Contains("Borç ve alacak toplamları eşit olmayan fiş onaylanamaz.", Sorular)
                            ' The voucher row exists, but a_onay stays 0.
                            Assert.Equal(0, NULN(Fis(ID), 0, "a_onay"))
                        End Sub)
    End Sub

    ''' <summary>The customer transfer voucher from the main menu: approving moves 100 from one customer to the other (their notes and balances); withdrawing takes it back.</summary>
    <Fact>
    Public Sub Cari_virman_onayi_carileri_isler_iptali_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari_Id = Function(KOD As String) CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
                            Dim C1 As Long = Cari_Id(Belge_Yardim.Cari_Ac()), C2 As Long = Cari_Id(Belge_Yardim.Cari_Ac())
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            ' The customer voucher opens from MenuItem250 and is taken as the last
                            ' CARI_VIRMAN child of the main form.
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem250").PerformClick()
                            ' Each line carries account type 1 and a customer id: C1 is debited
                            ' 100 and C2 is credited 100.
                            Dim F = Fis_Ac({New Object() {1, 100, 0, C1}, New Object() {1, 0, 100, C2}}, A.MdiChildren.OfType(Of GALBEREX.CARI_VIRMAN)().Last())
                            Dim ID As Long = Val(F.KKON.Tag)
                            ' The left join keeps the customer row even when no note with place
                            ' CARI-VİRMAN and this voucher id exists, so balances can still be
                            ' read after withdrawal.
                            Dim Cari = Function(C As Long) Oturum.Tablo("SELECT C.a_bbakiye, C.a_abakiye, N.a_tur, N.a_mebla FROM " & KUL.tfrm & "cari AS C LEFT OUTER JOIN " & KUL.tper &
                                "nakitgc AS N ON N.a_cari_id = C.a_id AND N.a_yer = N'CARI-VİRMAN' AND N.a_yerid = @ID WHERE C.a_id = @C", "@ID", ID, "@C", C)
                            F.BFis_Kaydet.PerformClick()
                            Assert.Equal(100.0, NULD(Cari(C1), 0, "a_bbakiye"), 2)
                            Assert.Equal(24, NULN(Cari(C1), 0, "a_tur"))
                            Assert.Equal(100.0, NULD(Cari(C2), 0, "a_abakiye"), 2)
                            Assert.Equal(23, NULN(Cari(C2), 0, "a_tur"))
                            Assert.Equal(100.0, NULD(Cari(C2), 0, "a_mebla"), 2)
                            ' A second click on the approved voucher withdraws it.
                            F.BFis_Kaydet.PerformClick()
                            F.Close()
                            Assert.Equal(0, NULN(Fis(ID), 0, "a_onay"))
                            For Each C As Long In {C1, C2}
                                ' For each customer, the debit and credit balances must add up to
                                ' 0, and a_tur must read 0.
                                Assert.Equal(0.0, NULD(Cari(C), 0, "a_bbakiye") + NULD(Cari(C), 0, "a_abakiye"), 2)
                                Assert.Equal(0, NULN(Cari(C), 0, "a_tur"))
                            Next
                        End Sub)
    End Sub
End Class
