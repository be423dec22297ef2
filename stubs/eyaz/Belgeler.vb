' Stand-in for the eyaz library's document classes (X_Fatura, X_DepoTransfer, X_Siparis) and the column
' kinds of XGrid (X_Kolon_Tur), written from the program's callers: a document writes its header to the
' period's *mas table and its lines to the *det table, the tables the program's forms read back.
Namespace eyaz

    Partial Public Module eyazdll4

        ''' <summary>Kinds of a grid column's text, given where X_Kolon_Ekle takes the alignment.</summary>
        Public Class X_Kolon_Tur
            Public Enum Text
                AlfaNumeric = DataGridViewContentAlignment.MiddleLeft
                Numeric = DataGridViewContentAlignment.MiddleRight
            End Enum
        End Class

        ''' <summary>The header of an invoice or a stock document.</summary>
        Public Class Belge_Basligi
            Public Fatura_Turu As Long
            Public Evrak_Turu As Long
            Public Acik_Kapali As String = "A"
            Public Aciklaması As String = ""
            Public Adres_Id As Long
            Public Belge_Nosu As String = ""
            Public Cari_Id As Long
            Public Cikti_Turu As String = ""
            Public Depo_Id As Long
            Public Depo_Id_Ters As Long
            Public Giris_Depo_Id As Long
            Public Cikis_Depo_Id As Long
            Public Doviz_Id As Long
            Public Doviz_Kuru As Double = 1
            Public Fatura_Baglantisi As Long
            Public Fatura_Cari_Adi As String = ""
            Public Fatura_Cari_AdresSat1 As String = ""
            Public Fatura_Cari_AdresSat2 As String = ""
            Public Fatura_Cari_VergiDairesi As String = ""
            Public Fatura_Cari_VergiNo As String = ""
            Public Fatura_Grup_Turu As Long
            Public Fiyat_Listesi_Id As Long
            Public Genel_Iskontosu As Double
            Public Irsaliye_Nosu As String = ""
            Public Irsaliye_Tarihi As String = ""
            Public Islem_Nosu As String = ""
            Public Islem_Yeri As String = ""
            Public Islem_Yeri_Id As Long
            Public Islem_Yeri_Tur As Long
            Public Kapama_Taksit_Sayisi As Long
            Public Kapama_Turu As Long
            Public Kapama_Yeri As Long
            Public Kdv_Tevkifat_Orani As Double
            Public Komisyon_Tutari As Double
            Public Ozel_Iletisim_Vergi_Orani As Double
            Public Personel_Id As Long
            Public Puan_Kapama_Taksit_Sayisi As Long
            Public Puan_Kapama_Turu As Long
            Public Puan_Kapama_Yeri As Long
            Public Siparis_Nosu As String = ""
            Public Sube_Id As Long
            Public Tarihi As String = ""
            Public Vade_Tarihi As String = ""
            Public Vardiya_Id As Long
        End Class

        ''' <summary>One line of an invoice or a stock document.</summary>
        Public Class Belge_Satiri
            Public Satir_Sirasi As Long
            Public Satir_Sira_No As Long
            Public Stok_Id As Long
            Public Depo_Id As Long
            Public Fatura_Cikti As String = ""
            Public Fatura_Fiyat As Double
            Public Masref_Merkezi As Long
            Public Masref_Yeri As Long
            Public Satir_Aciklamasi As String = ""
            Public Satir_Doviz_Id As Long
            Public Satir_Doviz_Kuru As Double = 1
            Public Satir_Durum_Tarihi As String = ""
            Public Satir_Durumu As String = ""
            Public Satir_Genel_İskonto_Orani As Double
            Public Satir_Genel_İskonto_Tutari As Double
            Public Satir_Iskonto_1_Oran As Double
            Public Satir_Iskonto_2_Oran As Double
            Public Satir_Iskonto_3_Oran As Double
            Public Satir_Iskonto_4_Oran As Double
            Public Satir_Iskonto_5_Oran As Double
            Public Satir_Iskonto_6_Oran As Double
            Public Satir_Islem_Birim_Fiyati As Double
            Public Satir_Islem_Birim_Miktari As Double
            Public Satir_Islem_Birimi As String = ""
            Public Satir_Birim_Carpani As Double = 1
            Public Satir_Kdv_Orani As Double
            Public Satir_Ozel_Iletisim_Vergi_Orani As Double
            Public Satir_Ozel_Tuketim_Vergisi_Orani As Double
            Public Satir_Personel_Id As Long
            Public Satir_Bagli_Satir_Id As Long
            Public Satir_Asorti_Id As Long
            Public Satir_Asorti_Miktari As Double
            Public Siparis_Turu As Long
            Public Siparis_Id As Long
            Public Siparis_Sira As Long
            ' worked out by Hesapla
            Public Satir_Tutari As Double
            Public Satir_Iskonto_Tutari As Double
            Public Satir_Kdv_Tutari As Double
            Public Satir_Otv_Tutari As Double
            Public Satir_Oiv_Tutari As Double

            ''' <summary>Amount, discounts (one after the other), special taxes and VAT of the line.</summary>
            Public Sub Hesapla()
                Dim brut As Double = Satir_Islem_Birim_Miktari * Satir_Islem_Birim_Fiyati
                Dim net As Double = brut
                For Each o In {Satir_Iskonto_1_Oran, Satir_Iskonto_2_Oran, Satir_Iskonto_3_Oran, Satir_Iskonto_4_Oran, Satir_Iskonto_5_Oran, Satir_Iskonto_6_Oran}
                    net -= net * o / 100
                Next
                Satir_Genel_İskonto_Tutari = net * Satir_Genel_İskonto_Orani / 100
                net -= Satir_Genel_İskonto_Tutari
                Satir_Iskonto_Tutari = Math.Round(brut - net, 2)
                Satir_Otv_Tutari = Math.Round(net * Satir_Ozel_Tuketim_Vergisi_Orani / 100, 2)
                Satir_Oiv_Tutari = Math.Round(net * Satir_Ozel_Iletisim_Vergi_Orani / 100, 2)
                Satir_Tutari = Math.Round(net, 2)
                Satir_Kdv_Tutari = Math.Round((net + Satir_Otv_Tutari) * Satir_Kdv_Orani / 100, 2)
            End Sub
        End Class

        ''' <summary>What the invoice and stock document classes share: the header, the lines and writing them to stkhmas/stkhdet.</summary>
        Public MustInherit Class X_Stok_Belgesi(Of TSatir As {Belge_Satiri, New})
            Protected Baslik As New Belge_Basligi
            Protected ReadOnly Satirlar As New List(Of TSatir)
            ''' <summary>Why the last write failed.</summary>
            Public Hata_text As String = ""
            ''' <summary>The id of the document last written or found.</summary>
            Public Belge_Id As Long
            ''' <summary>The tables of the document: "stkh" (stkhmas/stkhdet, with a_gc), or "stkc"/"stkg" where the program's document forms keep their type.</summary>
            Protected Kok As String = "stkh"

            Protected MustOverride ReadOnly Property Tur As Long

            ''' <summary>Stock goes out (C) on sales and transfers out, in (G) on purchases and returns from customers.</summary>
            Protected Shared Function GC_Bul(ByVal tur As Long) As String
                Select Case tur
                    Case 12, 13, 15, 50, 52 : Return "G"
                    Case Else : Return "C"
                End Select
            End Function

            Protected Function Mas_Alanlari(ByVal gc As String, ByVal id As Long, ByVal depo As Long, ByVal yeni As Boolean) As Dictionary(Of String, Object)
                Dim b = Baslik
                Dim isk As Double = 0, kdv As Double = 0, tut As Double = 0, otv As Double = 0
                For Each s In Satirlar
                    s.Hesapla()
                    isk += s.Satir_Iskonto_Tutari : kdv += s.Satir_Kdv_Tutari : tut += s.Satir_Tutari : otv += s.Satir_Otv_Tutari
                Next
                Dim a As New Dictionary(Of String, Object) From {
                    {"a_gc", gc}, {"a_tur", Tur}, {"a_id", id}, {"a_kod", If(b.Islem_Nosu = "", Tur & "-" & id, b.Islem_Nosu)}, {"a_bno", b.Belge_Nosu},
                    {"a_ack", b.Aciklaması}, {"a_tarih", Kayit.Tarih(b.Tarihi)}, {"a_vadetarihi", Kayit.Tarih(If(b.Vade_Tarihi = "", b.Tarihi, b.Vade_Tarihi))},
                    {"a_cari_id", b.Cari_Id}, {"a_ambar_id", depo}, {"a_sube_id", b.Sube_Id},
                    {"a_isktop", isk}, {"a_kdvtop", kdv}, {"a_otvtop", otv}, {"a_tuttop", tut + kdv + otv}, {"a_giskonto", b.Genel_Iskontosu},
                    {"a_kdvtevora", b.Kdv_Tevkifat_Orani}, {"a_kdvtevtut", Math.Round(kdv * b.Kdv_Tevkifat_Orani / 10, 2)},
                    {"a_fcari", b.Fatura_Cari_Adi}, {"a_fadres1", b.Fatura_Cari_AdresSat1}, {"a_fadres2", b.Fatura_Cari_AdresSat2},
                    {"a_fvda", b.Fatura_Cari_VergiDairesi}, {"a_fvno", b.Fatura_Cari_VergiNo},
                    {"a_irsaliye", b.Irsaliye_Nosu}, {"a_irsaliyetar", Kayit.Tarih(b.Irsaliye_Tarihi)}, {"a_sipno", b.Siparis_Nosu},
                    {"a_ciktur", b.Cikti_Turu}, {"a_katur", b.Kapama_Turu}, {"a_kayer", b.Kapama_Yeri}, {"a_fattur", b.Fatura_Grup_Turu},
                    {"a_bloke", 0}, {"a_kesin", 0}}
                Kayit.Damga(a, yeni)
                Return a
            End Function

            Protected Function Det_Alanlari(ByVal s As TSatir, ByVal gc As String, ByVal id As Long, ByVal sira As Integer, ByVal depo As Long) As Dictionary(Of String, Object)
                s.Hesapla()
                Dim carp As Double = If(s.Satir_Birim_Carpani = 0, 1, s.Satir_Birim_Carpani)
                ' a line's amount is its total with ÖTV and VAT, as the program's document forms write it (tut_top)
                Dim tutar As Double = Math.Round(s.Satir_Tutari + s.Satir_Otv_Tutari + s.Satir_Kdv_Tutari, 2)
                Dim a As New Dictionary(Of String, Object) From {
                    {"a_gc", gc}, {"a_tur", Tur}, {"a_id", id}, {"a_sira", sira}, {"a_tarih", Kayit.Tarih(Baslik.Tarihi)},
                    {"a_cari_id", Baslik.Cari_Id}, {"a_stok_id", s.Stok_Id}, {"a_ambar_id", If(s.Depo_Id = 0, depo, s.Depo_Id)}, {"a_sube_id", Baslik.Sube_Id},
                    {"a_mik", s.Satir_Islem_Birim_Miktari * carp}, {"a_brmfiy", s.Satir_Islem_Birim_Fiyati / carp},
                    {"a_sbrm", s.Satir_Islem_Birimi}, {"a_sbrmcrp", carp}, {"a_sbrmmik", s.Satir_Islem_Birim_Miktari}, {"a_sbrmfiy", s.Satir_Islem_Birim_Fiyati},
                    {"a_kdv", s.Satir_Kdv_Orani}, {"a_kdvtut", s.Satir_Kdv_Tutari}, {"a_otv", s.Satir_Ozel_Tuketim_Vergisi_Orani}, {"a_otvtut", s.Satir_Otv_Tutari},
                    {"a_oivy", s.Satir_Ozel_Iletisim_Vergi_Orani}, {"a_oivt", s.Satir_Oiv_Tutari},
                    {"a_isk", s.Satir_Iskonto_1_Oran}, {"a_isk1", s.Satir_Iskonto_2_Oran}, {"a_isk2", s.Satir_Iskonto_3_Oran}, {"a_isk3", s.Satir_Iskonto_4_Oran},
                    {"a_isk4", s.Satir_Iskonto_5_Oran}, {"a_isk5", s.Satir_Iskonto_6_Oran}, {"a_isktut", s.Satir_Iskonto_Tutari},
                    {"a_gsisko", s.Satir_Genel_İskonto_Orani}, {"a_gsiskt", s.Satir_Genel_İskonto_Tutari}, {"a_tutar", tutar},
                    {"a_ack", s.Satir_Aciklamasi}, {"a_durum", s.Satir_Durumu}, {"a_atar", Kayit.Tarih(s.Satir_Durum_Tarihi)}, {"a_perid", s.Satir_Personel_Id},
                    {"a_did", s.Satir_Doviz_Id}, {"a_dkur", s.Satir_Doviz_Kuru}, {"a_dtut", If(s.Satir_Doviz_Kuru = 0, 0, Math.Round(tutar / s.Satir_Doviz_Kuru, 2))},
                    {"a_masmer", s.Masref_Merkezi}, {"a_masyer", s.Masref_Yeri}, {"a_fatfiyat", s.Fatura_Fiyat}, {"a_fateh", s.Fatura_Cikti},
                    {"a_reftur", s.Siparis_Turu}, {"a_refsira", If(s.Satir_Bagli_Satir_Id = 0, CObj(DBNull.Value), s.Satir_Bagli_Satir_Id)}, {"a_bloke", 0}, {"a_kesin", 0},
                    {"a_fattur", Tur}, {"a_fatid", id}, {"a_sirano", If(s.Satir_Sira_No = 0, sira, s.Satir_Sira_No)}}
                Return a
            End Function

            ''' <summary>Writes the header and lines of one side (G or C) of the document.</summary>
            Protected Sub Taraf_Yaz(ByVal gc As String, ByVal id As Long, ByVal depo As Long, ByVal yeni As Boolean, Optional ByVal kok As String = Nothing, Optional ByVal kesin As Integer = 0)
                If kok Is Nothing Then kok = Me.Kok
                Dim mas As String = eyazdll4.KUL.tper & kok & "mas", det As String = eyazdll4.KUL.tper & kok & "det"
                ' stkhmas/stkhdet hold both sides of a document under a_gc; the document tables have no a_gc
                Dim sart As String = If(kok = "stkh", "a_gc = @G AND ", "") & "a_tur = @T AND a_id = @I"
                If yeni Then
                    Dim a = Mas_Alanlari(gc, id, depo, True)
                    a("a_kesin") = kesin
                    If kok <> "stkh" Then a("a_ka") = Baslik.Acik_Kapali
                    Kayit.Ekle(mas, a)
                Else
                    Dim a = Mas_Alanlari(gc, id, depo, False)
                    a.Remove("a_kesin")
                    Kayit.Guncelle(mas, a, sart, "@G", gc, "@T", Tur, "@I", id)
                    Kayit.Sil(det, sart, "@G", gc, "@T", Tur, "@I", id)
                End If
                Dim sira As Integer = 0
                For Each s In Satirlar
                    sira += 1
                    If s.Satir_Sirasi = 0 Then s.Satir_Sirasi = sira
                    Dim a = Det_Alanlari(s, gc, id, CInt(s.Satir_Sirasi), depo)
                    a("a_kesin") = kesin
                    Kayit.Ekle(det, a)
                Next
            End Sub

            ''' <summary>Reads document (tur, id) back: header into the header fields, lines into the line list.</summary>
            Protected Function Oku(ByVal tur As Long, ByVal id As Long) As Boolean
                Dim m = Kayit.Oku("SELECT * FROM " & eyazdll4.KUL.tper & Kok & "mas WHERE a_tur = @T AND a_id = @I" & If(Kok = "stkh", " ORDER BY a_gc", ""), "@T", tur, "@I", id)
                If m.Rows.Count = 0 Then Return False
                Baslik = New Belge_Basligi With {
                    .Fatura_Turu = tur, .Evrak_Turu = tur, .Islem_Nosu = eyazdll4.NULA(m, 0, "a_kod"), .Belge_Nosu = eyazdll4.NULA(m, 0, "a_bno"),
                    .Aciklaması = eyazdll4.NULA(m, 0, "a_ack"), .Tarihi = eyazdll4.TTAR.KTAR(Kayit.Hucre(m, "a_tarih")),
                    .Vade_Tarihi = eyazdll4.TTAR.KTAR(Kayit.Hucre(m, "a_vadetarihi")), .Cari_Id = CLng(eyazdll4.NULN(m, 0, "a_cari_id")),
                    .Depo_Id = CLng(eyazdll4.NULN(m, 0, "a_ambar_id")), .Sube_Id = CLng(eyazdll4.NULN(m, 0, "a_sube_id")),
                    .Genel_Iskontosu = eyazdll4.NULD(m, 0, "a_giskonto"), .Kdv_Tevkifat_Orani = eyazdll4.NULD(m, 0, "a_kdvtevora")}
                Dim gc As String = If(Kok = "stkh", eyazdll4.NULA(m, 0, "a_gc"), "")
                Dim d = Kayit.Oku("SELECT * FROM " & eyazdll4.KUL.tper & Kok & "det WHERE " & If(Kok = "stkh", "a_gc = @G AND ", "") & "a_tur = @T AND a_id = @I ORDER BY a_sira", "@G", gc, "@T", tur, "@I", id)
                Satirlar.Clear()
                For i0 As Integer = 0 To d.Rows.Count - 1
                    Dim i As Integer = i0
                    Dim n = Function(k As String) eyazdll4.NULD(d, i, k)
                    Dim s As New TSatir With {
                        .Satir_Sirasi = CLng(n("a_sira")), .Stok_Id = CLng(n("a_stok_id")), .Depo_Id = CLng(n("a_ambar_id")),
                        .Satir_Islem_Birimi = eyazdll4.NULA(d, i, "a_sbrm"), .Satir_Birim_Carpani = If(n("a_sbrmcrp") = 0, 1, n("a_sbrmcrp")),
                        .Satir_Islem_Birim_Miktari = If(n("a_sbrmmik") = 0, n("a_mik"), n("a_sbrmmik")), .Satir_Islem_Birim_Fiyati = If(n("a_sbrmfiy") = 0, n("a_brmfiy"), n("a_sbrmfiy")),
                        .Satir_Kdv_Orani = n("a_kdv"), .Satir_Ozel_Tuketim_Vergisi_Orani = n("a_otv"), .Satir_Ozel_Iletisim_Vergi_Orani = n("a_oivy"),
                        .Satir_Iskonto_1_Oran = n("a_isk"), .Satir_Iskonto_2_Oran = n("a_isk1"), .Satir_Iskonto_3_Oran = n("a_isk2"),
                        .Satir_Iskonto_4_Oran = n("a_isk3"), .Satir_Iskonto_5_Oran = n("a_isk4"), .Satir_Iskonto_6_Oran = n("a_isk5"),
                        .Satir_Genel_İskonto_Orani = n("a_gsisko"), .Satir_Aciklamasi = eyazdll4.NULA(d, i, "a_ack"), .Satir_Durumu = eyazdll4.NULA(d, i, "a_durum"),
                        .Satir_Personel_Id = CLng(n("a_perid")), .Satir_Doviz_Id = CLng(n("a_did")), .Satir_Doviz_Kuru = If(n("a_dkur") = 0, 1, n("a_dkur")),
                        .Masref_Merkezi = CLng(n("a_masmer")), .Masref_Yeri = CLng(n("a_masyer")), .Fatura_Fiyat = n("a_fatfiyat"),
                        .Siparis_Turu = CLng(n("a_reftur")), .Satir_Bagli_Satir_Id = CLng(n("a_refsira")), .Satir_Sira_No = CLng(n("a_sirano"))}
                    s.Hesapla()
                    Satirlar.Add(s)
                Next
                Belge_Id = id
                Return True
            End Function

            Protected Function Belge_Sil_(ByVal id As Long) As Boolean
                Try
                    Kayit.Sil(eyazdll4.KUL.tper & Kok & "det", "a_tur = @T AND a_id = @I", "@T", Tur, "@I", id)
                    Kayit.Sil(eyazdll4.KUL.tper & Kok & "mas", "a_tur = @T AND a_id = @I", "@T", Tur, "@I", id)
                    Return True
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>
        ''' An invoice, waybill or slip: Fatura_Baslik and Fatura_Satirlari, written under Fatura_Turu where the program's
        ''' document forms keep that type (the maxid group: SCFAT/SCIRS in stkcmas/stkcdet, SGFAT/SGIRS in stkgmas/stkgdet,
        ''' others in stkhmas/stkhdet); approving it writes the stock movement and, for an invoice, the customer's entry.
        ''' </summary>
        Public Class X_Fatura
            Inherits X_Stok_Belgesi(Of X_Fatura.Veri_Detay)

            Public Class Veri_Detay
                Inherits Belge_Satiri
            End Class

            Public ReadOnly Property Fatura_Baslik As Belge_Basligi
                Get
                    Return Baslik
                End Get
            End Property

            Public ReadOnly Property Fatura_Satirlari As List(Of Veri_Detay)
                Get
                    Return Satirlar
                End Get
            End Property

            Protected Overrides ReadOnly Property Tur As Long
                Get
                    Return Baslik.Fatura_Turu
                End Get
            End Property

            ''' <summary>The maxid group of the type (SCFAT, SCIRS, SGFAT, SGIRS or "") and its stock direction (G/C).</summary>
            Private Grup As String = ""
            Private Yon As String = ""

            ''' <summary>Finds the group, direction and tables of type tur.</summary>
            Private Sub Tur_Oku(ByVal tur As Long)
                Dim m = Kayit.Oku("SELECT a_tur, a_gc FROM " & eyazdll4.KUL.tper & "maxid WHERE a_id = @T AND a_tur IN ('SCFAT', 'SCIRS', 'SGFAT', 'SGIRS')", "@T", tur)
                Grup = eyazdll4.NULA(m, 0, "a_tur")
                Yon = If(eyazdll4.NULA(m, 0, "a_gc") = "", GC_Bul(tur), eyazdll4.NULA(m, 0, "a_gc"))
                Kok = If(Grup = "", "stkh", If(Grup.StartsWith("SG"), "stkg", "stkc"))
            End Sub

            ''' <summary>Lines taken from an order: the link in sipbag and the quantity closed on the order's line, as the program's forms write them.</summary>
            Private Sub Siparis_Bagla(ByVal id As Long)
                For Each s In Satirlar
                    If s.Siparis_Id = 0 Then Continue For
                    Kayit.Ekle(eyazdll4.KUL.tper & "sipbag", New Dictionary(Of String, Object) From {
                        {"a_siptur", s.Siparis_Turu}, {"a_sipid", s.Siparis_Id}, {"a_sipsira", s.Siparis_Sira}, {"a_fistur", Tur}, {"a_fisid", id}, {"a_fissira", s.Satir_Sirasi}})
                    Global.SqlServer.Veritabani.Calistir(eyazdll4.B_SQL, "UPDATE " & eyazdll4.KUL.tper & "sipdet SET a_kapamik = COALESCE(a_kapamik, 0) + @MIK WHERE a_tur = @T AND a_id = @I AND a_sira = @S",
                        "@MIK", s.Satir_Islem_Birim_Miktari * If(s.Satir_Birim_Carpani = 0, 1, s.Satir_Birim_Carpani), "@T", s.Siparis_Turu, "@I", s.Siparis_Id, "@S", s.Siparis_Sira)
                Next
            End Sub

            Public Sub Fatura_Satir_Ekle(ByVal Satir As Veri_Detay)
                Satirlar.Add(Satir)
            End Sub

            ''' <summary>Works out the amounts of line Sira (its place in Fatura_Satirlari).</summary>
            Public Sub Fatura_Satir_Hesapla(ByVal Sira As Integer)
                If Sira >= 0 AndAlso Sira < Satirlar.Count Then Satirlar(Sira).Hesapla()
            End Sub

            ''' <summary>Writes the invoice under a new number of its type; the number, or 0 with Hata_text.</summary>
            Public Function Fatura_Ekle() As Long
                Hata_text = ""
                Try
                    If Tur = 0 Then Hata_text = "Fatura türü verilmedi." : Return 0
                    Tur_Oku(Tur)
                    Dim id As Long = Kayit.Yeni_No(Tur)
                    If id = 0 Then Hata_text = "Fatura numarası alınamadı." : Return 0
                    Taraf_Yaz(Yon, id, Baslik.Depo_Id, True)
                    Siparis_Bagla(id)
                    Belge_Id = id
                    Return id
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return 0
                End Try
            End Function

            ''' <summary>Rewrites the invoice last written or found with its header and lines as they are now.</summary>
            Public Function Fatura_Guncelle() As Boolean
                Try
                    Tur_Oku(Tur)
                    Taraf_Yaz(Yon, Belge_Id, Baslik.Depo_Id, False)
                    Return True
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Marks the document final (a_kesin 1); a document of the stkc/stkg tables is copied into the stock movement
            ''' (stkhmas/stkhdet) with its quantities added to the stock and depot, as the program's forms approve theirs;
            ''' an invoice (not a waybill) gets its customer movement in nakitgc and the customer's balance.
            ''' </summary>
            Public Function Fatura_Onayla() As Boolean
                Try
                    Tur_Oku(Tur)
                    Global.SqlServer.Veritabani.Calistir(eyazdll4.B_SQL, "UPDATE " & eyazdll4.KUL.tper & Kok & "mas SET a_kesin = 1 WHERE a_tur = @T AND a_id = @I", "@T", Tur, "@I", Belge_Id)
                    Global.SqlServer.Veritabani.Calistir(eyazdll4.B_SQL, "UPDATE " & eyazdll4.KUL.tper & Kok & "det SET a_kesin = 1 WHERE a_tur = @T AND a_id = @I", "@T", Tur, "@I", Belge_Id)
                    If Kok <> "stkh" Then
                        Taraf_Yaz(Yon, Belge_Id, Baslik.Depo_Id, True, "stkh", 1)
                        For Each s In Satirlar
                            Dim mik As Double = s.Satir_Islem_Birim_Miktari * If(s.Satir_Birim_Carpani = 0, 1, s.Satir_Birim_Carpani)
                            eyazdll4.BG.stok_miktar(s.Stok_Id, mik, Yon & "+")
                            eyazdll4.BG.depo_stok_miktar(If(s.Depo_Id = 0, Baslik.Depo_Id, s.Depo_Id), s.Stok_Id, mik, Yon & "+")
                        Next
                        If Not Grup.EndsWith("FAT") Then Return True
                    End If
                    Dim toplam = Kayit.Oku("SELECT a_tuttop FROM " & eyazdll4.KUL.tper & Kok & "mas WHERE a_tur = @T AND a_id = @I", "@T", Tur, "@I", Belge_Id)
                    Dim t As New eyazdll4.TERS_ISLEM With {.T03_T_ID = Baslik.Cari_Id, .T04_ISLEM_NO = Baslik.Islem_Nosu, .T05_BELGE_NO = Baslik.Belge_Nosu,
                        .T06_REF_ID = Baslik.Cari_Id, .T07_TARIH = Baslik.Tarihi, .T08_ACK = Baslik.Aciklaması, .T09_MEBLA = eyazdll4.NULD(toplam, 0, "a_tuttop"),
                        .T10_YER = "FATURA", .T11_YER_ID = Belge_Id, .T12_YER_TUR = Tur, .T13_TIP = "FATURA", .T14_VTARIH = Baslik.Vade_Tarihi,
                        .T15_D_ID = Baslik.Doviz_Id, .T17_D_KUR = Baslik.Doviz_Kuru, .T18_SUBE_ID = Baslik.Sube_Id}
                    If Baslik.Cari_Id <> 0 AndAlso t.EKLE(Tur) AndAlso Kok <> "stkh" Then
                        eyazdll4.BG.cari_guncelle(Baslik.Cari_Id, t.T09_MEBLA, If(Yon = "C", "B+", "A+"))
                    End If
                    Return True
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return False
                End Try
            End Function

            Public Function Fatura_Bul(ByVal Tur As Long, ByVal Id As Long) As Boolean
                Try
                    Tur_Oku(Tur)
                    Return Oku(Tur, Id)
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return False
                End Try
            End Function

            Public Function Fatura_Sil(ByVal Id As Long) As Boolean
                Tur_Oku(Tur)
                Return Belge_Sil_(Id)
            End Function
        End Class

        ''' <summary>A stock transfer between depots (Evrak_Turu): the out side from Cikis_Depo_Id and the in side to Giris_Depo_Id.</summary>
        Public Class X_DepoTransfer
            Inherits X_Stok_Belgesi(Of X_DepoTransfer.Belge_Detay)

            Public Class Belge_Detay
                Inherits Belge_Satiri
            End Class

            Public ReadOnly Property Belge_Baslik As Belge_Basligi
                Get
                    Return Baslik
                End Get
            End Property

            Public ReadOnly Property Belge_Satirlari As List(Of Belge_Detay)
                Get
                    Return Satirlar
                End Get
            End Property

            Protected Overrides ReadOnly Property Tur As Long
                Get
                    Return Baslik.Evrak_Turu
                End Get
            End Property

            Public Sub Belge_Baslik_Temizle()
                Baslik = New Belge_Basligi
            End Sub

            Public Sub Belge_Satirlari_Temizle()
                Satirlar.Clear()
            End Sub

            ''' <summary>Writes both sides under a new number of its type; the number, or 0 with Hata_text.</summary>
            Public Function Belge_Ekle() As Long
                Hata_text = ""
                Try
                    If Tur = 0 Then Hata_text = "Evrak türü verilmedi." : Return 0
                    Dim id As Long = Kayit.Yeni_No(Tur)
                    If id = 0 Then Hata_text = "Evrak numarası alınamadı." : Return 0
                    Taraf_Yaz("C", id, Baslik.Cikis_Depo_Id, True)
                    Taraf_Yaz("G", id, Baslik.Giris_Depo_Id, True)
                    Belge_Id = id
                    Return id
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return 0
                End Try
            End Function

            Public Function Belge_Sil(ByVal Id As Long) As Boolean
                Return Belge_Sil_(Id)
            End Function
        End Class

        ''' <summary>An order: Siparis_Baslik and its lines, written to the period's sipmas/sipdet under Mas_Tur.</summary>
        Public Class X_Siparis
            Public Class Veri_SipMas
                Public Mas_Tur As Long
                Public Aciklamasi As String = ""
                Public Ambalaj_Sekli As String = ""
                Public Belge_Nosu As String = ""
                Public Bloke As Long
                Public Cari_Id As Long
                Public Cariye_Yansit As String = "H"
                Public Cikis_Depo_Id As Long
                Public Depo_Id As Long
                Public Doviz_Id As Long
                Public Doviz_Kuru As Double = 1
                Public Fiyat_Liste_Id As Long
                Public Gelen_Siparis As Long
                Public Genel_Iskonto_Yuzde As Double
                Public Islem_Nosu As String = ""
                Public Islem_Yer_Id As Long
                Public Islem_Yer_Tur As Long
                Public Islem_Yeri As String = ""
                Public Kayit_Tarihi As String = ""
                Public Kdv_Tevkifat_Oran As Double
                Public Nakliye_Sekli As String = ""
                Public Odeme_Sekli As String = ""
                Public Sevkiyat_Sekli As String = ""
                Public Siparis_Alis_Turu As Long
                Public Stoga_Yansit As String = "H"
                Public Sube_Id As Long
                Public Teslim_Tarihi As String = ""
                Public Vade_Tarihi As String = ""
                Public Web_Onay As Long
            End Class

            Public Class Veri_SipDet
                Public Aciklama As String = ""
                Public Asorti_Id As Long
                Public Asorti_Miktar As Double
                Public Atama_Tarihi As String = ""
                Public Barkod As String = ""
                Public Bloke As Long
                Public Depo_Id As Long
                Public Doviz_Id As Long
                Public Doviz_Kuru As Double = 1
                Public Durum As String = ""
                Public Genel_Iskonto_Orani As Double
                Public Indirim As Double
                Public Iskonto_Orani As Double
                Public Islem_Birim_Fiyati As Double
                Public Islem_Birim_Miktari As Double
                Public Islem_Birimi As String = ""
                Public Kdv_Orani As Double
                Public Ozellik_Diger As String = ""
                Public Ozellik_Ebat As String = ""
                Public Ozellik_Kagit As String = ""
                Public Ozellik_Keski As String = ""
                Public Ozellik_Musellit As String = ""
                Public Ozellik_Renk As String = ""
                Public Ozellik_Selefon As String = ""
                Public Ozellik_Yapistirma As String = ""
                Public Personel_Id As Long
                Public Recete_Id As Long
                Public Referans_Sira As Long
                Public Siparis_Tarihi As String = ""
                Public Stok_Id As Long
                Public Telefon As String = ""
            End Class

            Public Siparis_Baslik As New Veri_SipMas
            Public ReadOnly Siparis_Satirlari As New List(Of Veri_SipDet)
            Public Hata_text As String = ""

            ''' <summary>
            ''' Brings order line (tur, id, sira) in a foreign currency to the rate of the date: an untouched line is
            ''' priced again in place (its sira is returned); a line partly delivered keeps the delivered quantity and
            ''' its rest becomes a new last line at the new rate (0 is returned); -1 when the line cannot be changed.
            ''' </summary>
            Public Shared Function KurGuncelle(ByVal Tur As Object, ByVal Id As Object, ByVal Tarih As Object, ByVal Sira As Object) As Integer
                Try
                    Dim tablo As String = eyazdll4.KUL.tper & "sipdet"
                    Dim t = Kayit.Oku("SELECT * FROM " & tablo & " WHERE a_tur = @T AND a_id = @I AND a_sira = @S", "@T", CLng(Val(Tur)), "@I", CLng(Val(Id)), "@S", CLng(Val(Sira)))
                    If t.Rows.Count <> 1 Then Return -1
                    Dim did As Long = CLng(eyazdll4.NULN(t, 0, "a_did"))
                    Dim eskikur As Double = eyazdll4.NULD(t, 0, "a_dkur")
                    If did = 0 OrElse eskikur = 0 Then Return CInt(Val(Sira))
                    Dim kur As Double = eyazdll4.doviz_kuru(did, Tarih)
                    If kur = 0 Then Return -1
                    Dim oran As Double = kur / eskikur
                    Dim mik As Double = eyazdll4.NULD(t, 0, "a_mik"), kapa As Double = eyazdll4.NULD(t, 0, "a_kapamik")
                    Dim a As New Dictionary(Of String, Object)
                    For Each k In {"a_brmfiy", "a_sbrmfiy", "a_tutar", "a_kdvtut", "a_isktut", "a_gsiskt"}
                        If t.Columns.Contains(k) Then a(k) = eyazdll4.NULD(t, 0, k) * oran
                    Next
                    a("a_dkur") = kur
                    If kapa <= 0 Then
                        Kayit.Guncelle(tablo, a, "a_tur = @T AND a_id = @I AND a_sira = @S", "@T", CLng(Val(Tur)), "@I", CLng(Val(Id)), "@S", CLng(Val(Sira)))
                        Return CInt(Val(Sira))
                    End If
                    If kapa >= mik Then Return -1
                    ' the delivered part stays; the rest moves to a new line
                    Dim kalan As Double = mik - kapa
                    Dim yeni As New Dictionary(Of String, Object)
                    For Each c As DataColumn In t.Columns
                        yeni(c.ColumnName) = t.Rows(0)(c)
                    Next
                    Dim pay As Double = kapa / mik
                    Dim eski As New Dictionary(Of String, Object) From {{"a_mik", kapa}, {"a_sbrmmik", eyazdll4.NULD(t, 0, "a_sbrmmik") * pay}}
                    For Each k In {"a_tutar", "a_kdvtut", "a_isktut", "a_gsiskt", "a_dtut"}
                        If t.Columns.Contains(k) Then eski(k) = eyazdll4.NULD(t, 0, k) * pay
                    Next
                    Kayit.Guncelle(tablo, eski, "a_tur = @T AND a_id = @I AND a_sira = @S", "@T", CLng(Val(Tur)), "@I", CLng(Val(Id)), "@S", CLng(Val(Sira)))
                    Dim m = Kayit.Oku("SELECT MAX(a_sira) AS M FROM " & tablo & " WHERE a_tur = @T AND a_id = @I", "@T", CLng(Val(Tur)), "@I", CLng(Val(Id)))
                    yeni("a_sira") = CLng(eyazdll4.NULN(m, 0, "M")) + 1
                    yeni("a_mik") = kalan : yeni("a_kapamik") = 0
                    yeni("a_sbrmmik") = eyazdll4.NULD(t, 0, "a_sbrmmik") * (1 - pay)
                    For Each k In {"a_tutar", "a_kdvtut", "a_isktut", "a_gsiskt"}
                        If yeni.ContainsKey(k) Then yeni(k) = CDbl(a(k)) * (1 - pay)
                    Next
                    If yeni.ContainsKey("a_dtut") Then yeni("a_dtut") = eyazdll4.NULD(t, 0, "a_dtut") * (1 - pay)
                    yeni("a_brmfiy") = a("a_brmfiy") : yeni("a_dkur") = kur
                    If yeni.ContainsKey("a_sbrmfiy") Then yeni("a_sbrmfiy") = a("a_sbrmfiy")
                    Kayit.Ekle(tablo, yeni)
                    Return 0
                Catch ex As Exception
                    Return -1
                End Try
            End Function

            Public Sub Siparis_Satir_Ekle(ByVal Satir As Veri_SipDet)
                Siparis_Satirlari.Add(Satir)
            End Sub

            ''' <summary>Writes the order under a new number of its type; the number, or 0 with Hata_text.</summary>
            Public Function Siparis_Ekle() As Long
                Hata_text = ""
                Dim b = Siparis_Baslik
                Try
                    If b.Mas_Tur = 0 Then Hata_text = "Sipariş türü verilmedi." : Return 0
                    Dim id As Long = Kayit.Yeni_No(b.Mas_Tur)
                    If id = 0 Then Hata_text = "Sipariş numarası alınamadı." : Return 0
                    Dim isk As Double = 0, kdv As Double = 0, tut As Double = 0, sira As Integer = 0
                    For Each s In Siparis_Satirlari
                        sira += 1
                        Dim brut As Double = s.Islem_Birim_Miktari * s.Islem_Birim_Fiyati
                        Dim iskt As Double = Math.Round(brut * s.Iskonto_Orani / 100 + s.Indirim, 2)
                        Dim net As Double = brut - iskt
                        net -= net * s.Genel_Iskonto_Orani / 100
                        Dim kdvt As Double = Math.Round(net * s.Kdv_Orani / 100, 2)
                        isk += iskt : kdv += kdvt : tut += net
                        Dim a As New Dictionary(Of String, Object) From {
                            {"a_tur", b.Mas_Tur}, {"a_id", id}, {"a_sira", sira}, {"a_tarih", Kayit.Tarih(If(s.Siparis_Tarihi = "", b.Kayit_Tarihi, s.Siparis_Tarihi))},
                            {"a_teslim", Kayit.Tarih(b.Teslim_Tarihi)}, {"a_cari_id", b.Cari_Id}, {"a_stok_id", s.Stok_Id}, {"a_ambar_id", If(s.Depo_Id = 0, b.Depo_Id, s.Depo_Id)},
                            {"a_mik", s.Islem_Birim_Miktari}, {"a_kapamik", 0}, {"a_brmfiy", s.Islem_Birim_Fiyati}, {"a_kdv", s.Kdv_Orani}, {"a_kdvtut", kdvt},
                            {"a_isk", s.Iskonto_Orani}, {"a_isktut", iskt}, {"a_tutar", Math.Round(net, 2)}, {"a_indirim", s.Indirim}, {"a_gsisko", s.Genel_Iskonto_Orani},
                            {"a_ack", s.Aciklama}, {"a_tel", s.Telefon}, {"a_atar", Kayit.Tarih(s.Atama_Tarihi)}, {"a_durum", s.Durum},
                            {"a_sbrm", s.Islem_Birimi}, {"a_sbrmcrp", 1}, {"a_sbrmmik", s.Islem_Birim_Miktari}, {"a_sbrmfiy", s.Islem_Birim_Fiyati},
                            {"a_did", s.Doviz_Id}, {"a_dkur", s.Doviz_Kuru}, {"a_dtut", If(s.Doviz_Kuru = 0, 0, Math.Round(net / s.Doviz_Kuru, 2))},
                            {"a_bloke", s.Bloke}, {"a_kesin", 0}, {"a_recete_id", s.Recete_Id}, {"a_perid", s.Personel_Id}, {"a_refsira", s.Referans_Sira},
                            {"a_asorti_id", s.Asorti_Id}, {"a_asorti_mik", s.Asorti_Miktar}}
                        Kayit.Ekle(eyazdll4.KUL.tper & "sipdet", a)
                    Next
                    Dim m As New Dictionary(Of String, Object) From {
                        {"a_tur", b.Mas_Tur}, {"a_id", id}, {"a_kod", If(b.Islem_Nosu = "", b.Mas_Tur & "-" & id, b.Islem_Nosu)}, {"a_bno", b.Belge_Nosu},
                        {"a_ack", b.Aciklamasi}, {"a_tarih", Kayit.Tarih(b.Kayit_Tarihi)}, {"a_teslim", Kayit.Tarih(b.Teslim_Tarihi)},
                        {"a_cari_id", b.Cari_Id}, {"a_ambar_id", b.Depo_Id}, {"a_cambar_id", b.Cikis_Depo_Id}, {"a_sube_id", b.Sube_Id},
                        {"a_giskonto", b.Genel_Iskonto_Yuzde}, {"a_isktop", isk}, {"a_kdvtop", kdv}, {"a_tuttop", Math.Round(tut + kdv, 2)},
                        {"a_is_odesek", b.Odeme_Sekli}, {"a_is_naksek", b.Nakliye_Sekli}, {"a_is_sevsek", b.Sevkiyat_Sekli}, {"a_is_ambsek", b.Ambalaj_Sekli},
                        {"a_cyansit", b.Cariye_Yansit}, {"a_bloke", b.Bloke}, {"a_kesin", 0}}
                    Kayit.Damga(m, True)
                    Kayit.Ekle(eyazdll4.KUL.tper & "sipmas", m)
                    Return id
                Catch ex As Exception
                    Hata_text = ex.Message
                    Return 0
                End Try
            End Function
        End Class

    End Module

End Namespace
