Imports eyaz.eyazdll4

''' <summary>The "Kayıt Bilgisi" links: who made the record open on the form, and when.</summary>
Public Class Kayit_Bilgisi_Testleri

    ''' <summary>The link is pressed as a user does; what the program said.</summary>
    Private Shared Function Bilgi(ByVal L As LinkLabel) As String
        Oturum.Mesajlar.Clear()
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(L, New Object() {New LinkLabelLinkClickedEventArgs(L.Links(0))})
        Return String.Join("|", Oturum.Mesajlar)
    End Function

    ''' <summary>A record of the firm's table T made by user 1 now (the tables keep the time in the date); its id.</summary>
    Private Shared Function Kayit(ByVal T As String) As Long
        Return CLng(Global.SqlServer.Veritabani.Deger(B_SQL, "INSERT INTO " & KUL.tfrm & T & " (a_key, a_cuser, a_cdate) VALUES (@KEY, 1, @TARIH); SELECT SCOPE_IDENTITY() AS DEGER", "@KEY", Oturum.Kod("K"), "@TARIH", Now))
    End Function

    ''' <summary>
    ''' A transfer voucher saved on its form, a size set, a length set and an instalment plan opened by their forms and a
    ''' production plan saved on its: each link names the user who made it and the day.
    ''' </summary>
    <Fact>
    Public Sub Kayit_bilgisi_kaydi_yapani_ve_gununu_gosterir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Beklenen As String = "Oluşturan : Sistem Yöneticisi  " & Date.Today.ToString("dd.MM.yyyy")
                            Dim V As New GALBEREX.VIRMAN_GENEL
                            V.Show()
                            V.B_EKLE.PerformClick()
                            V.TM_KOD.Metin.Text = Oturum.Kod("V")
                            V.B_KAYDET.PerformClick()
                            Assert.StartsWith(Beklenen, Bilgi(V.LinkLabel1))
                            V.Close()
                            Dim B As New GALBEREX.Stok_Beden
                            B.Show()
                            B.Duzelt_Incele("I", Kayit("stokbeden"))
                            Assert.StartsWith(Beklenen, Bilgi(B.LinkLabel1))
                            B.Close()
                            Dim K As New GALBEREX.Stok_Kavala
                            K.Show()
                            K.Duzelt_Incele("I", Kayit("stokkavala"))
                            Assert.StartsWith(Beklenen, Bilgi(K.LinkLabel1))
                            K.Close()
                            Dim T As New GALBEREX.Cari_Borc_Taksit
                            T.Show()
                            T.Duzelt_Incele("I", Kayit("cari_borc_taksit"))
                            Assert.StartsWith(Beklenen, Bilgi(T.LinkLabel1))
                            T.Close()
                            Dim AGAC As String = Oturum.Kod("A")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "uagacmas (a_tur, a_id, a_kod, a_ack) SELECT 63, COALESCE(MAX(a_id), 0) + 1, @K, @K FROM " & KUL.tper & "uagacmas", "@K", AGAC)
                            Dim U As New GALBEREX.URETIM_PLANLAMA
                            U.Show()
                            Stok_Olay_Testleri.Plan_Ekle(U, AGAC)
                            Assert.StartsWith(Beklenen, Bilgi(U.LinkLabel1))
                            U.Close()
                        End Sub)
    End Sub

    ''' <summary>A length set added on its form is made by the user who added it; saved again later, it keeps its maker and day.</summary>
    <Fact>
    Public Sub Kavala_yeniden_kaydedilince_yapani_korunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K"), ONCE As Date = Date.Today.AddDays(-3)
                            Dim SQL As String = "SELECT a_cuser, a_cdate FROM " & KUL.tfrm & "stokkavala WHERE a_kod = @K"
                            Dim K As New GALBEREX.Stok_Kavala
                            K.Show()
                            K.B_EKLE.PerformClick()
                            K.Chb_Sgir.Checked = False
                            K.TM_KOD.Metin.Text = KOD
                            K.TM_KAV1.Metin.Text = "40"
                            K.B_KAYDET.PerformClick()
                            Assert.Equal(CLng(Val(KUL.KOD)), NULN(Oturum.Tablo(SQL, "@K", KOD), 0, "a_cuser"))
                            ' made by another user three days ago
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stokkavala SET a_cuser = 2, a_cdate = @T WHERE a_kod = @K", "@T", ONCE, "@K", KOD)
                            K.B_KAYDET.PerformClick()
                            K.Close()
                            Dim T As DataTable = Oturum.Tablo(SQL, "@K", KOD)
                            Assert.Equal(2L, NULN(T, 0, "a_cuser"))
                            Assert.Equal(ONCE, CDate(T.Rows(0)("a_cdate")).Date)
                        End Sub)
    End Sub
End Class
