' Creates a received order (type 33) with one stock line through the SIPARIS form and checks what
' was saved. The form is driven in the same order as the package test: choose the type, click the
' setup buttons, set the code and the customer, fill the first grid row and save with Button7. The
' saved id is read from K_ID and used to query sipmas and sipdet directly.
Imports eyaz.eyazdll4

''' <summary>The order (SIPARIS): a new received order with a stock line, saved into sipmas/sipdet.</summary>
Public Class Siparis_Testleri

    <Fact>
    Public Sub Alinan_siparis_kalemi_ile_kaydedilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(10, 30)
                            Dim F As New GALBEREX.SIPARIS With {.GelenIDD = 33, .MdiParent = GALBEREX.genel.F_ANA}
                            F.Show()
                            ' The type is set both through GelenIDD and the combo before the
                            ' buttons run.
                            F.ComboBox2.SelectedValue = 33
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            ' Runs the customer lookup as leaving the box would.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 30)
                            F.Button7.PerformClick()
                            ' K_ID holds the id of the order just saved.
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            ' 2 x 30 = 60, VAT 10% = 6, total 66.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_kdvtop, c.a_kod FROM " & KUL.tper & "sipmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 33 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(66.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(6.0, NULD(M, 0, "a_kdvtop"), 2)
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_kdvtut, d.a_tutar, s.a_kod FROM " & KUL.tper & "sipdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 33 AND d.a_id = @ID", "@ID", ID)
                            ' One grid row entered, so exactly one detail line.
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(6.0, NULD(D, 0, "a_kdvtut"), 2)
                            Assert.Equal(66.0, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub
End Class
