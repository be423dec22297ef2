Imports eyaz.eyazdll4

''' <summary>The accounting integration (MUH_ENTEGRE): a listed document opens in its own window.</summary>
Public Class Muh_Entegre_Testleri
    <Fact>
    Public Sub Listelenen_kasa_fisi_kaynak_belgede_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("M")
                            Oturum.Cari_Ac(KOD)
                            Dim K As New GALBEREX.KASA_ISLEM
                            K.Show()
                            K.ComboBox4.SelectedValue = 29L
                            K.TextBox6.Text = KOD
                            K.Button10.PerformClick()
                            K.TextBox1.Text = "33"
                            K.Button9.PerformClick()
                            K.Close()
                            Dim ID As Long = NULN(Oturum.Tablo("SELECT N.a_id FROM " & KUL.tper & "nakitgc N INNER JOIN " & KUL.tfrm & "cari C ON N.a_cari_id = C.a_id WHERE C.a_kod = @KOD AND N.a_tur = 29", "@KOD", KOD), 0, "a_id")

                            Dim F As New GALBEREX.MUH_ENTEGRE
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.ComboBox6.SelectedIndex = 2
                            F.TbTarih1.TextBox1.Text = "01.01.2000" : F.TbTarih2.TextBox1.Text = "31.12.2099"
                            F.ComboBox3.SelectedValue = 0
                            F.SimpleButton1.PerformClick()
                            Dim T As DataTable = F.XGrid3.DataSource
                            Dim S As Integer = T.Rows.IndexOf(T.Select("a_tur = 29 AND a_id = " & ID)(0))
                            F.XGrid3.GridView1.FocusedRowHandle = S
                            F.XGrid3.X_Secili_Satir = S
                            F.TSM_Kaynak.PerformClick()
                            Dim A As GALBEREX.KASA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.KASA_ISLEM)().Last()
                            Assert.Equal(X_ESKI_KAYIT, A.KKON.Text)
                            Assert.Equal(KOD, A.TextBox6.Text)
                            F.Close()
                        End Sub)
    End Sub
End Class
