Imports eyaz.eyazdll4

''' <summary>The purchase waybill (IRSALIYE_AL): lines taken from a given order through its order panel.</summary>
Public Class Irsaliye_Al_Testleri

    ''' <summary>A given order (34) listed by the order panel (Button17) is taken in by Button21: the line keeps its stock code, the waybill saves and approves into stock and the order line is closed.</summary>
    <Fact>
    Public Sub Verilen_siparis_siparis_panelinden_irsaliyeye_aktarilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(10, 30)
                            Dim SID As Long = Siparis_Ac(34, Cari, Stok, 4, 30)

                            ' Should the line lose its code, approval asks to open a new stock card: the card is closed unsaved.
                            Arayuz.Acilinca(Of GALBEREX.STOK_A)(Sub(K) K.Close())
                            Dim A As New GALBEREX.IRSALIYE_AL
                            A.MdiParent = GALBEREX.genel.F_ANA
                            A.Show()
                            A.ComboBox2.SelectedValue = 43
                            A.Button3.PerformClick()
                            A.TextBox8.Text = Oturum.Kod("B")
                            A.TextBox19.Text = Cari
                            A.TextBox19_LostFocus(A.TextBox19, EventArgs.Empty)
                            A.Button17.PerformClick()
                            A.ComboBox5.SelectedIndex = 1
                            For i As Integer = 0 To A.DGV2.Rows.Count - 1
                                If NULN(A.DGV2, i, "a_id") = SID Then A.DGV2.Rows(i).Selected = True
                            Next
                            A.Button21.PerformClick()
                            Assert.Equal(Stok, A.XGrid1.X_NULA(0, "skod"))
                            A.Button7.PerformClick()
                            A.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(A.K_ID.Text)
                            Assert.False(A.Button7.Enabled)
                            A.Close()
                            Assert.DoesNotContain(Oturum.Mesajlar, Function(m) m.StartsWith("Stok kaydı bulunamadı"))
                            Dim D = Oturum.Tablo("SELECT a_mik, a_brmfiy FROM " & KUL.tper & "stkhdet WHERE a_tur = 43 AND a_id = @I", "@I", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(4.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(30.0, NULD(D, 0, "a_brmfiy"), 2)
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 34 AND a_id = @I", "@I", SID), 0, "a_kapamik"), 2)
                        End Sub)
    End Sub
End Class
