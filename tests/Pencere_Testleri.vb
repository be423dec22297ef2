''' <summary>A look-up that ends by hiding itself gives its windows back: the document and the main window take the next click.</summary>
Public Class Pencere_Testleri
    <Fact>
    Public Sub Stok_secimi_bitince_pencereler_tiklanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim F As New GALBEREX.FATURA_TEK
                            ' As an MDI child of the main window, the invoice and F_ANA are the
                            ' two windows the look-up must give back.
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            ' The handler is registered before the click that opens STOK_Y; it
                            ' searches by the stock's name and picks it, which ends the look-up.
                            Arayuz.Acilinca(Of GALBEREX.STOK_Y)(Sub(S)
                                                                    S.TextBox1.Text = "Test Stok " & KOD
                                                                    S.XBUL.PerformClick()
                                                                    S.XSEC.PerformClick()
                                                                End Sub)
                            F.B_STOK.PerformClick()
                            Assert.Equal(KOD, F.TextBox3.Text)
                            ' DoEvents lets pending messages run before Enabled is checked on both
                            ' windows.
                            Application.DoEvents()
                            Assert.True(F.Enabled)
                            Assert.True(GALBEREX.genel.F_ANA.Enabled)
                            F.Close()
                        End Sub)
    End Sub
End Class
