Imports eyaz.eyazdll4

''' <summary>The cheque / note card list (CEKSENKART): Bul finds the cards by the chosen field and condition.</summary>
Public Class Ceksenkart_Testleri

    ''' <summary>
    ''' "Benzer" finds the serial numbers that begin with the typed text; "Eşit" on the amount compares
    ''' the typed text as a number, the amount column's own type; "+" totals every card found.
    ''' </summary>
    <Fact>
    Public Sub Kartlar_secilen_alan_ve_kosula_gore_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Seri As String = Oturum.Kod("CS")
                            Dim Tutar As Double = 100000 + (Date.Now.Ticks Mod 800000)
                            For Each Kart In {New Object() {Seri & "1", Tutar}, New Object() {Seri & "2", Tutar + 1}, New Object() {"X" & Seri, Tutar}}
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_tur, a_serino, a_tutar, a_vadetar) VALUES (N'MC', @SERI, @TUT, @VADE)",
                                    "@SERI", Kart(0), "@TUT", Kart(1), "@VADE", Date.Today)
                            Next
                            Dim F As New GALBEREX.CEKSENKART
                            F.Show()
                            F.CB_Alanlar.SelectedValue = KUL.tper & "cskart.a_serino"
                            F.CB_Kriter.Text = "Benzer"
                            F.Tm_Arama.Metin.Text = Seri
                            F.B_BUL.PerformClick()
                            Assert.Equal(2, F.XGrid1.RowCount)
                            Assert.Equal(Seri & "1", F.XGrid1.X_NULA(0, "SERINO"))
                            ' "+" selects both cards and totals them.
                            F.Button1.PerformClick()
                            Assert.Equal(Format(Tutar * 2 + 1, "##,###.#0"), F.Label7.Text)

                            F.CB_Alanlar.SelectedValue = KUL.tper & "cskart.a_tutar"
                            F.CB_Kriter.Text = "Eşit"
                            F.Tm_Arama.Metin.Text = Tutar.ToString
                            F.B_BUL.PerformClick()
                            Assert.Equal(2, F.XGrid1.RowCount)
                            Assert.Equal("2", F.Label8.Text)
                            F.Close()
                        End Sub)
    End Sub
End Class
