' Opens a session inside Arayuz.Calistir, makes one stock and two orders of it that differ only in
' customer, then drives rapor_sip through its controls. The report output is read from the last
' FR_Goster among the main form's MDI children. The same form runs twice: first with the customer
' code filled in, then again after both multi-select combos are cleared, and each run is checked
' by its row count.
Imports eyaz.eyazdll4

''' <summary>The order report (rapor_sip): the customer code box narrows the list to that customer's orders, captioned with the chosen warehouses.</summary>
Public Class Rapor_Sip_Testleri

    <Fact>
    Public Sub Cari_kodu_listeyi_o_carinin_siparislerine_suzer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 10)
                            Dim Cari As String = Cari_Ac()
                            ' The two orders share every argument except the customer, so the
                            ' single row expected later shows that the customer code drops the
                            ' other customer's order.
                            Siparis_Ac(33, Cari, Stok, 4, 10)
                            Siparis_Ac(33, Cari_Ac(), Stok, 4, 10)
                            Dim F As New GALBEREX.rapor_sip
                            F.Show()
                            F.ComboBox4.Text = Sozlukde_Bul("Alınan Siparişler", L_LISAN)
                            F.TextBox5.Text = Cari
                            Birak(F.TextBox5)
                            F.Button1.PerformClick()
                            ' Each run opens a new FR_Goster child of F_ANA, and the last one of
                            ' that type is taken as the report just produced.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(Cari, NULA(R.R_VERI, 0, "ckod"))
                            ' Depo_Adi must equal the AD values of the CBM_Depo rows whose DR is
                            ' True, joined with ", "; two checked warehouses named A and B would
                            ' give "A, B".
                            Assert.Equal(String.Join(", ", F.CBM_Depo.X_Liste().Select("DR = True").Select(Function(x) CStr(x("AD")))), NULA(R.R_VERI, 0, "Depo_Adi"))
                            ' with no exit or entry type chosen the report is still produced
                            R.Close()
                            F.CbMs1.X_Temizle() : F.CbMs2.X_Temizle()
                            F.Button1.PerformClick()
                            Assert.Equal(1, GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI.Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
