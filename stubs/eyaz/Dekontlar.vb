' Stand-in for the eyaz library's account classes: the customer, cash and bank vouchers (rows of the period's
' nakitgc), the customer card reader (XCari.Cari_Kartlar), the price finder (X_Fiyat_Bilgi) and the package
' line dialog (PAKET_SERBEST), written from the program's callers.
Namespace eyaz

    Partial Public Module eyazdll4

        ''' <summary>
        ''' A voucher of the period's nakitgc, keyed by its type (a_tur) and number (a_id). The V fields are its
        ''' columns; Dekont_Ekle writes it under a new number, Dekont_Bul reads one back. Writing, changing and
        ''' removing a voucher move its accounts' balances too (Bakiye_Isle): the callers do not.
        ''' </summary>
        Public MustInherit Class XDekont
            Public V00_id As Long
            Public V00_tur As Long
            Public V00_TurAdi As String = ""
            Public V01_Cari_Id As Long
            Public V01_Kasa_Id As Long
            Public V01_Banka_Id As Long
            Public V01_VBanka_Id As Long
            Public V02_IslemNosu As String = ""
            Public V03_BelgeNosu As String = ""
            Public V04_RefId As Long
            Public V05_Tarihi As String = ""
            Public V05_VadeTarihi As String = ""
            Public V05_TahsilTarihi As String = ""
            Public V06_Aciklama As String = ""
            Public V07_Tutar As Double
            Public V08_IslemYeri As String = ""
            Public V09_YerTur As Long
            Public V10_YerId As Long
            Public V11_Dovid As Long
            Public V12_Dovkur As Double = 1
            Public V13_Dovtut As Double
            Public V14_MasMer As Long
            Public V14_MasYer As Long
            Public V15_SubeId As Long
            Public V16_VadeTarihi As String = ""
            Public V16_Cekim_Turu As String = ""
            Public V16_Cekim_Tur As Long
            Public V17_Cekim_Taksit As Long
            Public V17_BelgeTipi As String = ""
            Public V18_Bloke As Long
            Public V19_VardiyaId As Long
            Public V20_HesapPlanID As Long
            Public Hata_text As String = ""

            ''' <summary>Money in (G) for debit notes, collections and card sales; out (C) for the others.</summary>
            Protected Overridable Function GC_Bul(ByVal tur As Long) As String
                Select Case tur
                    Case 24, 27, 29, 65, 90, 108, 114 : Return "G"
                    Case Else : Return "C"
                End Select
            End Function

            Protected Overridable Function Alanlar(ByVal tur As Long, ByVal id As Long, ByVal yeni As Boolean) As Dictionary(Of String, Object)
                Dim vade As String = If(V16_VadeTarihi <> "", V16_VadeTarihi, If(V05_VadeTarihi <> "", V05_VadeTarihi, V05_Tarihi))
                Dim a As New Dictionary(Of String, Object) From {
                    {"a_islemno", If(V02_IslemNosu = "", tur & "-" & id, V02_IslemNosu)}, {"a_belgeno", V03_BelgeNosu}, {"a_ref_id", V04_RefId},
                    {"a_tarih", Kayit.Tarih(V05_Tarihi)}, {"a_vtarih", Kayit.Tarih(vade)}, {"a_ack", V06_Aciklama}, {"a_mebla", V07_Tutar},
                    {"a_yer", V08_IslemYeri}, {"a_yertur", V09_YerTur}, {"a_yerid", V10_YerId},
                    {"a_did", V11_Dovid}, {"a_dkur", If(V12_Dovkur = 0, 1, V12_Dovkur)}, {"a_dtut", If(V13_Dovtut = 0, V07_Tutar, V13_Dovtut)},
                    {"a_masmer", V14_MasMer}, {"a_masyer", V14_MasYer}, {"a_sube_id", V15_SubeId}, {"a_tip", V17_BelgeTipi}, {"a_hplan_id", V20_HesapPlanID}}
                If yeni Then
                    a("a_tur") = tur : a("a_id") = id : a("a_gc") = GC_Bul(tur)
                End If
                Kayit.Damga(a, yeni)
                Return a
            End Function

            ''' <summary>Posts (isaret "+") or takes back ("-") the voucher of type tur on its accounts' balances.</summary>
            Protected Overridable Sub Bakiye_Isle(ByVal tur As Long, ByVal isaret As String)
            End Sub

            ''' <summary>The type of the customer's own movement (23 credit, 24 debit) that voucher type tur carries; 0 for none.</summary>
            Protected Overridable Function Cari_Turu(ByVal tur As Long) As Long
                Return 0
            End Function

            ''' <summary>
            ''' Writes anew the customer's movement of voucher (tur, id), linked to it by a_yertur / a_yerid, as the statements
            ''' and the maintenance read the customer: the old one goes, and unless sil, V01_Cari_Id's takes its place. A card
            ''' sale (65) is linked the other way, as the bank slip and the maintenance read it: its a_kkt_mas is the number of
            ''' its 23 voucher, which carries the sale's own a_yertur / a_yerid and is written under the sale's own number.
            ''' </summary>
            Private Sub Cari_Hareketi(ByVal tur As Long, ByVal id As Long, ByVal sil As Boolean)
                Dim ct As Long = Cari_Turu(tur)
                If ct = 0 Then Return
                If tur = 65 Then
                    Kayit.Sil(eyazdll4.KUL.tper & "nakitgc", "a_tur = 23 AND a_id IN (SELECT a_kkt_mas FROM " & eyazdll4.KUL.tper & "nakitgc WHERE a_tur = 65 AND a_id = @I)", "@I", id)
                Else
                    Kayit.Sil(eyazdll4.KUL.tper & "nakitgc", "a_tur IN (23, 24) AND a_yertur = @T AND a_yerid = @I", "@T", tur, "@I", id)
                End If
                If sil OrElse V01_Cari_Id = 0 Then Return
                Dim a = MyClass.Alanlar(tur, id, True)
                a("a_tur") = ct : a("a_id") = If(tur = 65, id, Kayit.Yeni_No(ct)) : a("a_gc") = GC_Bul(ct)
                a("a_cari_id") = V01_Cari_Id
                If tur = 65 Then
                    Kayit.Guncelle(eyazdll4.KUL.tper & "nakitgc", New Dictionary(Of String, Object) From {{"a_kkt_mas", a("a_id")}}, "a_tur = 65 AND a_id = @I", "@I", id)
                Else
                    a("a_yertur") = tur : a("a_yerid") = id
                End If
                Kayit.Ekle(eyazdll4.KUL.tper & "nakitgc", a)
            End Sub

            ''' <summary>
            ''' Writes the voucher under the next number of type tur; the number, or 0 with Hata_text. A card sale (65) takes
            ''' the next number free in both 65 and 23, for its customer voucher too.
            ''' </summary>
            Public Function Dekont_Ekle(ByVal tur As Long) As Long
                Hata_text = ""
                Try
                    Dim id As Long = If(tur = 65, Kayit.Ortak_No(65, 23), Kayit.Yeni_No(tur))
                    If id = 0 Then Hata_text = "Dekont numarası alınamadı." : Return 0
                    Kayit.Ekle(eyazdll4.KUL.tper & "nakitgc", Alanlar(tur, id, True))
                    V00_tur = tur : V00_id = id
                    Cari_Hareketi(tur, id, False)
                    Bakiye_Isle(tur, "+")
                    Return id
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return 0
                End Try
            End Function

            ''' <summary>Reads voucher (tur, id) into the V fields.</summary>
            Public Function Dekont_Bul(ByVal tur As Long, ByVal id As Long) As Boolean
                Try
                    Dim t = Kayit.Oku("SELECT * FROM " & eyazdll4.KUL.tper & "nakitgc WHERE a_tur = @T AND a_id = @I", "@T", tur, "@I", id)
                    If t.Rows.Count = 0 Then Return False
                    Dim d = Function(k As String) eyazdll4.NULA(t, 0, k)
                    Dim n = Function(k As String) eyazdll4.NULD(t, 0, k)
                    V00_tur = tur : V00_id = id
                    V00_TurAdi = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "harekettur", "a_id", "a_adi", tur)
                    V01_Cari_Id = CLng(n("a_cari_id")) : V01_Kasa_Id = CLng(n("a_kasa_id")) : V01_Banka_Id = CLng(n("a_banka_id"))
                    V02_IslemNosu = d("a_islemno") : V03_BelgeNosu = d("a_belgeno") : V04_RefId = CLng(n("a_ref_id"))
                    V05_Tarihi = eyazdll4.TTAR.KTAR(Kayit.Hucre(t, "a_tarih")) : V05_VadeTarihi = eyazdll4.TTAR.KTAR(Kayit.Hucre(t, "a_vtarih"))
                    V16_VadeTarihi = V05_VadeTarihi
                    V06_Aciklama = d("a_ack") : V07_Tutar = n("a_mebla") : V08_IslemYeri = d("a_yer")
                    V09_YerTur = CLng(n("a_yertur")) : V10_YerId = CLng(n("a_yerid"))
                    V11_Dovid = CLng(n("a_did")) : V12_Dovkur = n("a_dkur") : V13_Dovtut = n("a_dtut")
                    V14_MasMer = CLng(n("a_masmer")) : V14_MasYer = CLng(n("a_masyer")) : V15_SubeId = CLng(n("a_sube_id"))
                    V17_BelgeTipi = d("a_tip") : V18_Bloke = CLng(n("a_bloke")) : V20_HesapPlanID = CLng(n("a_hplan_id"))
                    Return True
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return False
                End Try
            End Function

            ''' <summary>Writes the V fields over voucher (tur, id); the balances drop the old amounts and take the new.</summary>
            Public Function Dekont_Duzelt(ByVal tur As Long, ByVal id As Long) As Boolean
                Try
                    Dim Eski = CType(MemberwiseClone(), XDekont)
                    If Not Eski.Dekont_Bul(tur, id) Then Return False
                    If Kayit.Guncelle(eyazdll4.KUL.tper & "nakitgc", Alanlar(tur, id, False), "a_tur = @T AND a_id = @I", "@T", tur, "@I", id) = 0 Then Return False
                    Cari_Hareketi(tur, id, False)
                    Eski.Bakiye_Isle(tur, "-") : Bakiye_Isle(tur, "+")
                    Return True
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return False
                End Try
            End Function

            ''' <summary>Removes voucher (tur, id) and takes it back from the balances.</summary>
            Public Function Dekont_Sil(ByVal tur As Long, ByVal id As Long) As Boolean
                Try
                    If Not Dekont_Bul(tur, id) Then Return False
                    Cari_Hareketi(tur, id, True)
                    If Kayit.Sil(eyazdll4.KUL.tper & "nakitgc", "a_tur = @T AND a_id = @I", "@T", tur, "@I", id) = 0 Then Return False
                    Bakiye_Isle(tur, "-")
                    Return True
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>Customer cards and customer vouchers (23 credit, 24 debit).</summary>
        Public Class XCari

            ''' <summary>A customer card of the firm's cari table, found by its id.</summary>
            Public Class Cari_Kartlar
                Public ID As Long
                Public Cari_Hesap_Kodu As String = ""
                Public Cari_Hesap_Adi As String = ""
                Public Firma_Unvani_1 As String = ""
                Public Firma_Unvani_2 As String = ""
                Public Fatura_Adres_1Satiri As String = ""
                Public Fatura_Adres_2Satiri As String = ""
                Public Fatura_Adres_3Satiri As String = ""
                Public Fatura_Adresi_Sehir As String = ""
                Public Fatura_Adresi_Telefonu As String = ""
                Public Fatura_Adresi_Fax As String = ""
                Public Fatura_Adresi_Gsm As String = ""
                Public Vergi_Dairesi As String = ""
                Public Vergi_Numarasi As String = ""
                Public Vade_Gun_Opsiyonu_Alis As Double
                Public Vade_Gun_Opsiyonu_Satis As Double

                Public Function Kayit_Bul_ID(ByVal Id As Object) As Boolean
                    Try
                        Return Doldur(Kayit.Oku("SELECT * FROM " & eyazdll4.KUL.tfrm & "cari WHERE a_id = @I", "@I", CLng(Val(Id))))
                    Catch ex As Exception
                        Return False
                    End Try
                End Function

                Public Function Kayit_Bul_KOD(ByVal Kod As Object) As Boolean
                    Try
                        Return Doldur(Kayit.Oku("SELECT * FROM " & eyazdll4.KUL.tfrm & "cari WHERE a_kod = @K", "@K", CStr(Kod)))
                    Catch ex As Exception
                        Return False
                    End Try
                End Function

                Private Function Doldur(ByVal t As DataTable) As Boolean
                    Try
                        If t.Rows.Count = 0 Then ID = 0 : Return False
                        Dim d = Function(k As String) eyazdll4.NULA(t, 0, k)
                        ID = CLng(eyazdll4.NULN(t, 0, "a_id"))
                        Cari_Hesap_Kodu = d("a_kod") : Cari_Hesap_Adi = d("a_adi")
                        Firma_Unvani_1 = d("a_unvan1") : Firma_Unvani_2 = d("a_unvan2")
                        Fatura_Adres_1Satiri = d("a_fadres1") : Fatura_Adres_2Satiri = d("a_fadres2") : Fatura_Adres_3Satiri = d("a_fadres3")
                        Fatura_Adresi_Sehir = d("a_fsehir") : Fatura_Adresi_Telefonu = d("a_ftel") : Fatura_Adresi_Fax = d("a_ffax") : Fatura_Adresi_Gsm = d("a_fgsm")
                        Vergi_Dairesi = d("a_vd") : Vergi_Numarasi = d("a_vn")
                        Vade_Gun_Opsiyonu_Alis = eyazdll4.NULD(t, 0, "a_vguna") : Vade_Gun_Opsiyonu_Satis = eyazdll4.NULD(t, 0, "a_vguns")
                        Return True
                    Catch ex As Exception
                        Return False
                    End Try
                End Function
            End Class

            ''' <summary>A customer voucher: V01_Cari_Id's account.</summary>
            Public Class XCari_Hesap_Dekontlari
                Inherits XDekont
                Protected Overrides Function Alanlar(ByVal tur As Long, ByVal id As Long, ByVal yeni As Boolean) As Dictionary(Of String, Object)
                    Dim a = MyBase.Alanlar(tur, id, yeni)
                    a("a_cari_id") = V01_Cari_Id
                    Return a
                End Function

                ''' <summary>A debit note (G) debits the customer, a credit note credits it.</summary>
                Protected Overrides Sub Bakiye_Isle(ByVal tur As Long, ByVal isaret As String)
                    BG.cari_guncelle(V01_Cari_Id, V07_Tutar, If(GC_Bul(tur) = "G", "B", "A") & isaret)
                End Sub
            End Class
        End Class

        ''' <summary>A bank voucher (65 card sale, 66 ...): V01_Banka_Id's account, against V01_Cari_Id.</summary>
        Public Class XBanka_Dekontlari
            Inherits XDekont
            Protected Overrides Function Alanlar(ByVal tur As Long, ByVal id As Long, ByVal yeni As Boolean) As Dictionary(Of String, Object)
                Dim a = MyBase.Alanlar(tur, id, yeni)
                a("a_banka_id") = V01_Banka_Id : a("a_cari_id") = V01_Cari_Id : a("a_bloke") = V18_Bloke
                If V05_TahsilTarihi <> "" Then a("a_ttarih") = Kayit.Tarih(V05_TahsilTarihi)
                Return a
            End Function

            ''' <summary>
            ''' Money in (G) debits the bank and credits the customer; money out the other way round. A card sale (65) and a
            ''' blocked voucher reach the bank only when collected, as the maintenance's bank totals leave them out; a
            ''' commission (66) is the bank's alone.
            ''' </summary>
            Protected Overrides Sub Bakiye_Isle(ByVal tur As Long, ByVal isaret As String)
                Dim G As Boolean = GC_Bul(tur) = "G"
                If V18_Bloke = 0 AndAlso tur <> 65 Then BG.banka_guncelle(V01_Banka_Id, V07_Tutar, If(G, "B", "A") & isaret)
                If V01_Cari_Id <> 0 AndAlso tur <> 66 Then BG.cari_guncelle(V01_Cari_Id, V07_Tutar, If(G, "A", "B") & isaret)
            End Sub

            ''' <summary>Money in credits the customer (23), money out debits it (24); a commission (66) is the bank's alone.</summary>
            Protected Overrides Function Cari_Turu(ByVal tur As Long) As Long
                Return If(tur = 66, 0, If(GC_Bul(tur) = "G", 23, 24))
            End Function

            ''' <summary>Removes card sale voucher 65 number id.</summary>
            Public Function XBANKA_SIL_65(ByVal Id As Long) As Boolean
                Return Dekont_Sil(65, Id)
            End Function
        End Class

        ''' <summary>A cash voucher (29 collection, 30 payment): V01_Kasa_Id's box, against V01_Cari_Id.</summary>
        Public Class XKasa_Dekontlari
            Inherits XDekont
            Protected Overrides Function Alanlar(ByVal tur As Long, ByVal id As Long, ByVal yeni As Boolean) As Dictionary(Of String, Object)
                Dim a = MyBase.Alanlar(tur, id, yeni)
                a("a_kasa_id") = V01_Kasa_Id : a("a_cari_id") = V01_Cari_Id
                If V01_Banka_Id <> 0 Then a("a_banka_id") = V01_Banka_Id
                Return a
            End Function

            ''' <summary>A collection (G) debits the cash box and credits the customer; a payment the other way round.</summary>
            Protected Overrides Sub Bakiye_Isle(ByVal tur As Long, ByVal isaret As String)
                Dim G As Boolean = GC_Bul(tur) = "G"
                BG.kasa_guncelle(V01_Kasa_Id, V07_Tutar, If(G, "B", "A") & isaret)
                If V01_Cari_Id <> 0 Then BG.cari_guncelle(V01_Cari_Id, V07_Tutar, If(G, "A", "B") & isaret)
            End Sub

            ''' <summary>A collection credits the customer (23), a payment debits it (24).</summary>
            Protected Overrides Function Cari_Turu(ByVal tur As Long) As Long
                Return If(GC_Bul(tur) = "G", 23, 24)
            End Function
        End Class

        ''' <summary>A cash voucher given column by column (VERI.Knn_column): collection (29) or payment (30).</summary>
        Public Class Kasa_Dekont
            Public Class Kasa_Veri
                Public K04_a_kasa_id As Long
                Public K05_a_cari_id As Long
                Public K10_a_ref_id As Long
                Public K11_a_tarih As String = ""
                Public K12_a_ack As String = ""
                Public K13_a_mebla As Double
                Public K15_a_yer As String = ""
                Public K16_a_yerid As Long
                Public K17_a_yertur As Long
                Public Sub Temizle()
                    K04_a_kasa_id = 0 : K05_a_cari_id = 0 : K10_a_ref_id = 0 : K11_a_tarih = "" : K12_a_ack = ""
                    K13_a_mebla = 0 : K15_a_yer = "" : K16_a_yerid = 0 : K17_a_yertur = 0
                End Sub
            End Class
            Public VERI As New Kasa_Veri
            Public Son_Id As Long

            Private Function Yaz(ByVal tur As Long, ByVal yer As String) As Boolean
                Dim d As New XKasa_Dekontlari With {.V01_Kasa_Id = VERI.K04_a_kasa_id, .V01_Cari_Id = VERI.K05_a_cari_id, .V04_RefId = VERI.K10_a_ref_id,
                    .V05_Tarihi = VERI.K11_a_tarih, .V06_Aciklama = VERI.K12_a_ack, .V07_Tutar = VERI.K13_a_mebla,
                    .V08_IslemYeri = If(VERI.K15_a_yer = "", yer, VERI.K15_a_yer), .V09_YerTur = VERI.K17_a_yertur, .V10_YerId = VERI.K16_a_yerid}
                Son_Id = d.Dekont_Ekle(tur)
                Return Son_Id <> 0
            End Function

            Public Function EKLE_Kasa_Tahsilat_Fisi(ByVal Yer As String) As Boolean
                Return Yaz(29, Yer)
            End Function

            Public Function EKLE_Kasa_Tediye_Fisi(ByVal Yer As String) As Boolean
                Return Yaz(30, Yer)
            End Function
        End Class

        ''' <summary>
        ''' Finds the price of Fil_STB's stock for a sale (SAT) or purchase (AL): the price list Fil_F_List_Id
        ''' (the firm's flisted rows valid on Fil_Isl_Tarih), else the card's price; results in the RET_ fields.
        ''' </summary>
        Public Class X_Fiyat_Bilgi
            Public Fil_AL_SAT As String = "SAT"
            Public Fil_Tur As Long
            Public Fil_F_List_Id As Long
            Public Fil_Cari_Id As Long
            Public Fil_Cari_Kod As String = ""
            Public Fil_Sube_Id As Long
            Public Fil_Isl_Tarih As String = ""
            Public Fil_STB As eyazdll4.STOK_BILGI
            Public RET_Fiyat As Double
            Public RET_Isk1 As Double
            Public RET_Isk2 As Double
            Public RET_Isk3 As Double
            Public RET_Isk4 As Double
            Public RET_Isk5 As Double
            Public RET_Isk6 As Double
            Public RET_DovizID As Long
            Public RET_DovizKur As Double = 1

            Public Function X_Fiyat_Getir() As Double
                RET_Fiyat = 0 : RET_Isk1 = 0 : RET_Isk2 = 0 : RET_Isk3 = 0 : RET_Isk4 = 0 : RET_Isk5 = 0 : RET_Isk6 = 0
                RET_DovizID = 0 : RET_DovizKur = 1
                If Fil_STB Is Nothing Then Return 0
                Dim satis As Boolean = UCase(Fil_AL_SAT) <> "AL"
                Dim k = Fil_STB.SKART
                If Fil_F_List_Id <> 0 Then
                    Try
                        Dim sql As String = "SELECT d.* FROM " & eyazdll4.KUL.tfrm & "flisted d INNER JOIN " & eyazdll4.KUL.tfrm & "flistem m ON d.a_mid = m.a_id" &
                            " WHERE m.a_id = @L AND d.a_stok_id = @S"
                        Dim prm As New List(Of Object) From {"@L", Fil_F_List_Id, "@S", k.S00_id}
                        Dim t As Date
                        If eyazdll4.TTAR.Coz(Fil_Isl_Tarih, t) Then
                            sql &= " AND (m.a_btarih IS NULL OR m.a_btarih <= @T) AND (m.a_starih IS NULL OR m.a_starih >= @T)"
                            prm.AddRange({"@T", t.Date})
                        End If
                        Dim l = Kayit.Oku(sql, prm.ToArray)
                        If l.Rows.Count > 0 Then
                            RET_Fiyat = eyazdll4.NULD(l, 0, "a_fiyat")
                            RET_Isk1 = eyazdll4.NULD(l, 0, "a_isk1") : RET_Isk2 = eyazdll4.NULD(l, 0, "a_isk2") : RET_Isk3 = eyazdll4.NULD(l, 0, "a_isk3")
                            RET_Isk4 = eyazdll4.NULD(l, 0, "a_isk4") : RET_Isk5 = eyazdll4.NULD(l, 0, "a_isk5") : RET_Isk6 = eyazdll4.NULD(l, 0, "a_isk6")
                            RET_DovizID = CLng(eyazdll4.NULN(l, 0, "a_did"))
                            If RET_DovizID <> 0 Then RET_DovizKur = eyazdll4.doviz_kuru(RET_DovizID, Fil_Isl_Tarih)
                            Return RET_Fiyat
                        End If
                    Catch ex As Exception
                    End Try
                End If
                RET_Fiyat = If(satis, k.S06_sfiyat, k.S05_afiyat)
                RET_Isk1 = If(satis, k.S10_sisk, k.S09_aisk)
                RET_DovizID = If(satis, k.S06_01_sfdovid, k.S05_01_afdovid)
                If RET_DovizID <> 0 Then RET_DovizKur = eyazdll4.doviz_kuru(RET_DovizID, Fil_Isl_Tarih)
                Return RET_Fiyat
            End Function
        End Class

        ''' <summary>
        ''' The dialog for the quantity and unit of a package line of a document ("IRS" waybill/invoice lines in
        ''' stkhdet, "SIP" order lines in sipdet); ONAY tells whether the line was changed.
        ''' </summary>
        Public Class PAKET_SERBEST
            Inherits Form
            Public ONAY As Boolean
            Public XTUR As Long
            Public XID As Long
            Private ReadOnly Belge As String
            Private ReadOnly Sira As Long
            Private ReadOnly Stok_Id As Long
            Private ReadOnly Miktar As New Tsayi With {.Location = New Point(110, 44), .Size = New Size(120, 22)}
            Private ReadOnly Birim As New TextBox With {.Location = New Point(110, 74), .Size = New Size(120, 22)}

            Public Sub New(ByVal Belge_Tur As String, ByVal Tur As Integer, ByVal Id As Long, ByVal Satir_Sira As Long, ByVal Stok As Long,
                           ByVal Stok_Adi As String, ByVal Yeni As Boolean)
                Belge = UCase(Belge_Tur) : XTUR = Tur : XID = Id : Sira = Satir_Sira : Stok_Id = Stok
                Text = "Paket Satırı"
                FormBorderStyle = FormBorderStyle.FixedDialog
                StartPosition = FormStartPosition.CenterParent
                ClientSize = New Size(340, 150)
                MaximizeBox = False : MinimizeBox = False
                Controls.Add(New Label With {.Text = Stok_Adi, .Location = New Point(12, 12), .AutoSize = True})
                Controls.Add(New Label With {.Text = "Miktar", .Location = New Point(12, 47), .AutoSize = True})
                Controls.Add(New Label With {.Text = "Birim", .Location = New Point(12, 77), .AutoSize = True})
                Controls.Add(Miktar) : Controls.Add(Birim)
                Dim tamam As New Button With {.Text = "Tamam", .Location = New Point(160, 112), .Size = New Size(80, 26)}
                Dim vazgec As New Button With {.Text = "Vazgeç", .Location = New Point(246, 112), .Size = New Size(80, 26), .DialogResult = DialogResult.Cancel}
                AddHandler tamam.Click, AddressOf Kaydet
                Controls.Add(tamam) : Controls.Add(vazgec)
                AcceptButton = tamam : CancelButton = vazgec
                Try
                    Dim t = Kayit.Oku("SELECT a_sbrmmik, a_mik, a_sbrm FROM " & Tablo() & " WHERE a_tur = @T AND a_id = @I AND a_sira = @S", "@T", XTUR, "@I", XID, "@S", Sira)
                    Miktar.Deger_Ata(If(eyazdll4.NULD(t, 0, "a_sbrmmik") = 0, eyazdll4.NULD(t, 0, "a_mik"), eyazdll4.NULD(t, 0, "a_sbrmmik")))
                    Birim.Text = eyazdll4.NULA(t, 0, "a_sbrm")
                Catch ex As Exception
                End Try
            End Sub

            Private Function Tablo() As String
                Return eyazdll4.KUL.tper & If(Belge = "SIP", "sipdet", "stkhdet")
            End Function

            ''' <summary>Writes the new quantity and unit; the amounts follow the quantity.</summary>
            Private Sub Kaydet(ByVal sender As Object, ByVal e As EventArgs)
                Try
                    Dim m As Double = Miktar.D_Deger
                    Dim t = Kayit.Oku("SELECT a_mik, a_sbrmcrp, a_tutar, a_kdvtut, a_isktut FROM " & Tablo() & " WHERE a_tur = @T AND a_id = @I AND a_sira = @S", "@T", XTUR, "@I", XID, "@S", Sira)
                    Dim eski As Double = eyazdll4.NULD(t, 0, "a_mik")
                    Dim carp As Double = If(eyazdll4.NULD(t, 0, "a_sbrmcrp") = 0, 1, eyazdll4.NULD(t, 0, "a_sbrmcrp"))
                    Dim oran As Double = If(eski = 0, 0, m * carp / eski)
                    Dim a As New Dictionary(Of String, Object) From {{"a_sbrmmik", m}, {"a_mik", m * carp}, {"a_sbrm", Birim.Text},
                        {"a_tutar", eyazdll4.NULD(t, 0, "a_tutar") * oran}, {"a_kdvtut", eyazdll4.NULD(t, 0, "a_kdvtut") * oran}, {"a_isktut", eyazdll4.NULD(t, 0, "a_isktut") * oran}}
                    ONAY = Kayit.Guncelle(Tablo(), a, "a_tur = @T AND a_id = @I AND a_sira = @S", "@T", XTUR, "@I", XID, "@S", Sira) > 0
                    DialogResult = DialogResult.OK
                Catch ex As Exception
                    eyazdll4.MKUTU("Satır değiştirilemedi: " & ex.Message, "T", "Uyarı")
                End Try
            End Sub
        End Class

    End Module

End Namespace
