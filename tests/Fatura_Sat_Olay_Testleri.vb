Imports eyaz.eyazdll4

''' <summary>Sales invoice (FATURA_SAT) buttons joined since: spreading a line's value down, the invoice's customer fields.</summary>
Public Class Fatura_Sat_Olay_Testleri

    Private Function Yeni_Fatura(ByVal Cari As String) As GALBEREX.FATURA_SAT
        Dim F As New GALBEREX.FATURA_SAT
        F.Show()
        F.ComboBox2.SelectedValue = 11
        F.Button3.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Return F
    End Function

    ''' <summary>"Miktar" of the spread menu gives the focused line's quantity to it and every line below.</summary>
    <Fact>
    Public Sub Miktar_alttaki_satirlara_yayilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Yeni_Fatura(Cari_Ac())
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 10))
                            F.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(F.XGrid1, 1, "skod", Stok_Ac(20, 10))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 3)
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.Miktar_Yay.PerformClick()
                            Assert.Equal(3.0, F.XGrid1.X_NULD(1, "sbrmmik"), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Fatura Kapat" opens the payments of the saved invoice, for its number and total.</summary>
    <Fact>
    Public Sub Fatura_kapat_faturanin_tahsilatlarini_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Yeni_Fatura(Cari_Ac())
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 10))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            F.Button7.PerformClick()
                            Dim ID As Long = 0, Tutar As Double = 0
                            Acilinca(Of GALBEREX.FATURA_KAPAT)(Sub(K)
                                                                   ID = K.Fatura_ID : Tutar = K.Fatura_Tutari
                                                                   K.Close()
                                                               End Sub)
                            F.SimpleButton2.PerformClick()
                            Assert.Equal(CLng(Val(F.K_ID.Text)), ID)
                            Assert.Equal(60.0, Tutar, 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Faturadan Al" fills the invoice's customer fields from its customer, and the save writes them.</summary>
    <Fact>
    Public Sub Fatura_cari_bilgileri_cariden_alinir_ve_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F = Yeni_Fatura(Cari)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 10))
                            F.Button17.PerformClick()
                            F.Button42.PerformClick()
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            Assert.Equal("Test Cari " & Cari, NULA(Oturum.Tablo("SELECT a_fcari FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_id = @ID", "@ID", ID), 0, "a_fcari"))
                        End Sub)
    End Sub
End Class
