Imports eyaz.eyazdll4

''' <summary>The transfer voucher (VIRMAN_GENEL): its lines' debit and credit must be equal before it is approved.</summary>
Public Class Virman_Genel_Testleri

    ''' <summary>A new voucher saved under a new code, then its lines typed: each (account type, debit, credit).</summary>
    Private Function Fis_Ac(ByVal Satirlar As Object()()) As GALBEREX.VIRMAN_GENEL
        Dim F As New GALBEREX.VIRMAN_GENEL
        F.Show()
        F.B_EKLE.PerformClick()
        F.TM_KOD.Metin.Text = Oturum.Kod("V")
        F.B_KAYDET.PerformClick()
        For i As Integer = 0 To Satirlar.Length - 1
            If i > 0 Then F.XGrid2.GridView1.AddNewRow()
            Hucre_Yaz(F.XGrid2, i, "REFTUR", Satirlar(i)(0))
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
                            Dim F = Fis_Ac({New Object() {1, 100, 0}, New Object() {5, 0, 100}})
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.KKON.Tag)
                            F.Close()
                            Dim M = Fis(ID)
                            Assert.Equal(100.0, NULD(M, 0, "a_borc"), 2)
                            Assert.Equal(100.0, NULD(M, 0, "a_alacak"), 2)
                            Assert.Equal(1, NULN(M, 0, "a_onay"))
                            Assert.Equal(2, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cvirmandet WHERE a_masid = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Borc_alacak_esit_olmayan_fis_onaylanmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Sorular = Oturum.Mesajlar
                            Dim F = Fis_Ac({New Object() {1, 100, 0}, New Object() {5, 0, 60}})
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.KKON.Tag)
                            F.Close()
                            Assert.Contains("Borç ve alacak toplamları eşit olmayan fiş onaylanamaz.", Sorular)
                            Assert.Equal(0, NULN(Fis(ID), 0, "a_onay"))
                        End Sub)
    End Sub
End Class
