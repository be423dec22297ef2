' Stands in for the maker's library eyaz (module eyazdll4): the stock card reader (ST_KART), balances (BG), exchange
' rates, prices and stock levels, written from the program's callers; the tables are the firm's (KUL.tfrm) and period's.
Imports System.Globalization
Imports SqlServer

Namespace eyaz
    Partial Public Module eyazdll4

        ''' <summary>The fields of one stock card as the program reads them (Snn_ the card's columns).</summary>
        Public Class STOK_KART
            Public S00_id As Long
            Public S01_kod As String = ""
            Public S02_adi As String = ""
            Public S03_birim As String = ""
            Public S03_1birim As String = ""
            Public S05_afiyat As Double
            Public S05_01_afdovid As Long
            Public S06_sfiyat As Double
            Public S06_01_sfdovid As Long
            Public S07_alkdvor As Double
            Public S08_sakdvor As Double
            Public S09_aisk As Double
            Public S10_sisk As Double
            Public S14_tur As String = ""
            Public S15_otv As Double
            Public S16_fliste As String = ""
            Public S17_afliste As String = ""
            Public S18_sfliste As String = ""
            Public S21_oivy As Double
            Public S22_selo As Long
            Public S24_a_1birim As String = ""
            Public S25_a_1brmcar As Double
            Public S27_a_1brmfiy As Double
            Public S29_a_2birim As String = ""
            Public S30_a_2brmcar As Double
            Public S32_a_2brmfiy As Double
            Public S43_a_refstokid As Long
            Public S43_a_reftip As String = ""
            Public S44_a_EK_birim As String = ""
            Public S45_a_EK_brmcar As Double
            Public S47_a_EK_brmfiy As Double
            Public S58_a_xagir As Double
            ''' <summary>Which column the searched text was found in: a_kod, a_barkod, a_1brmbar, a_2brmbar or a_lotadi.</summary>
            Public S99_Nerede_Buldun As String = ""
            ''' <summary>The unit of the found code.</summary>
            Public S99_0_Bul_Brm As String = ""
            ''' <summary>The quantity a lot barcode stands for (0: none).</summary>
            Public S100_BarMik As Double
            Public S101_asorti_id As Long
            Public S102_a_opsgun As Double
        End Class

        ''' <summary>Finds a stock card of the session's firm by its code or one of its barcodes and keeps it in SKART.</summary>
        Public Class STOK_BILGI
            Public SKART As New STOK_KART
            Public Tablo As New DataTable

            ''' <summary>True when the text is a stock code, a barcode (main, first or second unit) or a lot barcode; a number (a line's sid) is the card's id.</summary>
            Public Function BUL(ByVal kod As Object) As Boolean
                Dim k As String = Metin(kod).Trim
                SKART = New STOK_KART
                If k = "" Then Return False
                If TypeOf kod Is Long OrElse TypeOf kod Is Integer OrElse TypeOf kod Is Double Then Return Ara("a_id", CLng(kod))
                If Ara("a_kod", k) Then Return True
                Return BUL_BARKOD(k)
            End Function

            ''' <summary>As BUL, through the barcodes only.</summary>
            Public Function BUL_BARKOD(ByVal kod As Object) As Boolean
                Dim k As String = Metin(kod).Trim
                SKART = New STOK_KART
                If k = "" Then Return False
                For Each kolon As String In {"a_barkod", "a_1brmbar", "a_2brmbar"}
                    If Ara(kolon, k) Then Return True
                Next
                Dim lot As DataTable = Sorgu("SELECT a_sid, a_birim, a_bcarp FROM " & KUL.tfrm & "stoklot WHERE a_lotadi = @KOD", "@KOD", k)
                If lot.Rows.Count = 0 Then Return False
                If Not Ara("a_id", NULN(lot, 0, "a_sid")) Then Return False
                SKART.S99_Nerede_Buldun = "a_lotadi"
                If NULA(lot, 0, "a_birim") <> "" Then SKART.S99_0_Bul_Brm = NULA(lot, 0, "a_birim")
                SKART.S100_BarMik = NULN(lot, 0, "a_bcarp")
                Return True
            End Function

            ''' <summary>As BUL by the way the screen looks codes up: 1 barcodes only, 2 the stock code only, else both.</summary>
            Public Function BUL_BARKOD(ByVal kod As Object, ByVal tur As Integer) As Boolean
                Select Case tur
                    Case 1 : Return BUL_BARKOD(kod)
                    Case 2
                        SKART = New STOK_KART
                        Dim k As String = Metin(kod).Trim
                        Return k <> "" AndAlso Ara("a_kod", k)
                    Case Else : Return BUL(kod)
                End Select
            End Function

            Private Function Ara(ByVal kolon As String, ByVal deger As Object) As Boolean
                Tablo = Sorgu("SELECT * FROM " & KUL.tfrm & "stok WHERE " & kolon & " = @KOD", "@KOD", deger)
                If Tablo.Rows.Count = 0 Then Return False
                Doldur(Tablo)
                SKART.S99_Nerede_Buldun = kolon
                Select Case kolon
                    Case "a_1brmbar" : SKART.S99_0_Bul_Brm = SKART.S24_a_1birim
                    Case "a_2brmbar" : SKART.S99_0_Bul_Brm = SKART.S29_a_2birim
                    Case Else : SKART.S99_0_Bul_Brm = SKART.S03_birim
                End Select
                Return True
            End Function

            Private Sub Doldur(ByVal t As DataTable)
                With SKART
                    .S00_id = CLng(NULN(t, 0, "a_id"))
                    .S01_kod = NULA(t, 0, "a_kod")
                    .S02_adi = NULA(t, 0, "a_adi")
                    .S03_birim = NULA(t, 0, "a_birim")
                    .S03_1birim = NULA(t, 0, "a_1birim")
                    .S05_afiyat = NULD(t, 0, "a_afiyat")
                    .S05_01_afdovid = CLng(NULN(t, 0, "a_afkurid"))
                    .S06_sfiyat = NULD(t, 0, "a_sfiyat")
                    .S06_01_sfdovid = CLng(NULN(t, 0, "a_sfkurid"))
                    .S07_alkdvor = NULD(t, 0, "a_alkdvor")
                    .S08_sakdvor = NULD(t, 0, "a_sakdvor")
                    .S09_aisk = NULD(t, 0, "a_aisk")
                    .S10_sisk = NULD(t, 0, "a_sisk")
                    .S14_tur = NULA(t, 0, "a_tur")
                    .S15_otv = NULD(t, 0, "a_otvid")
                    .S16_fliste = NULA(t, 0, "a_fliste")
                    .S17_afliste = NULA(t, 0, "a_afliste")
                    .S18_sfliste = NULA(t, 0, "a_sfliste")
                    .S21_oivy = NULD(t, 0, "a_oivy")
                    .S22_selo = CLng(NULN(t, 0, "a_selo"))
                    .S24_a_1birim = NULA(t, 0, "a_1birim")
                    .S25_a_1brmcar = NULD(t, 0, "a_1brmcar")
                    .S27_a_1brmfiy = NULD(t, 0, "a_1brmfiy")
                    .S29_a_2birim = NULA(t, 0, "a_2birim")
                    .S30_a_2brmcar = NULD(t, 0, "a_2brmcar")
                    .S32_a_2brmfiy = NULD(t, 0, "a_2brmfiy")
                    .S43_a_refstokid = CLng(NULN(t, 0, "a_refstokid"))
                    .S43_a_reftip = NULA(t, 0, "a_reftip")
                    .S44_a_EK_birim = NULA(t, 0, "a_ekbirim")
                    .S45_a_EK_brmcar = NULD(t, 0, "a_ekbrmcar")
                    .S47_a_EK_brmfiy = NULD(t, 0, "a_ekbrmfiy")
                    .S58_a_xagir = NULD(t, 0, "a_xagir")
                    .S101_asorti_id = CLng(NULN(t, 0, "a_asorti_id"))
                    .S102_a_opsgun = NULD(t, 0, "a_opsgun")
                End With
            End Sub
        End Class

        ''' <summary>The stock card last found by the forms.</summary>
        Public ST_KART As New STOK_BILGI

        ''' <summary>The card's columns of a stock code as a one-row table (empty when there is no such card).</summary>
        Public Function Kart_Bilgisi_LST(ByVal kart As STOK_BILGI, ByVal kod As String) As DataTable
            If kart.BUL(kod) Then Return kart.Tablo
            Return New DataTable("T")
        End Function

        ''' <summary>Runs a parameterised query on B_SQL; an empty table on an error.</summary>
        Friend Function Sorgu(ByVal sql As String, ByVal ParamArray prm() As Object) As DataTable
            Try
                Return Veritabani.Tablo(B_SQL, sql, prm)
            Catch ex As Exception
                Hata_Yaz(B_SQL, sql, ex, False)
                Return New DataTable("T")
            End Try
        End Function

        Friend Function Kos(ByVal sql As String, ByVal ParamArray prm() As Object) As Boolean
            Try
                Veritabani.Calistir(B_SQL, sql, prm)
                Return True
            Catch ex As Exception
                Hata_Yaz(B_SQL, sql, ex, False)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Balances: "A+" / "A-" add to or take from a card's credit total (a_abakiye), "B+" / "B-" its debit total
        ''' (a_bbakiye); a_bakiye and a_bakiyetur then show the difference ("B" debit, "A" credit). Stock quantities:
        ''' "G" in (a_giren), "C" out (a_cikan), a_kalan = in - out.
        ''' </summary>
        Public Class BG
            Private Shared Function Bakiye(ByVal baglanti As String, ByVal onek As String, ByVal tablo As String, ByVal id As Object, ByVal tutar As Object, ByVal islem As String) As Boolean
                If islem Is Nothing OrElse islem.Length < 2 Then Return False
                Dim kolon As String = If(islem.Substring(0, 1).ToUpperInvariant = "A", "a_abakiye", "a_bbakiye")
                Dim t As Double = Sayi(tutar) * If(islem.Substring(1, 1) = "-", -1, 1)
                Dim sql As String = "UPDATE " & onek & tablo & " SET " & kolon & " = COALESCE(" & kolon & ", 0) + @TUTAR WHERE a_id = @ID"
                Try
                    Veritabani.Calistir(baglanti, sql, "@TUTAR", t, "@ID", CLng(Sayi(id)))
                    sql = "UPDATE " & onek & tablo & " SET a_bakiye = ABS(COALESCE(a_bbakiye, 0) - COALESCE(a_abakiye, 0))," &
                        " a_bakiyetur = CASE WHEN COALESCE(a_bbakiye, 0) > COALESCE(a_abakiye, 0) THEN 'B' WHEN COALESCE(a_bbakiye, 0) < COALESCE(a_abakiye, 0) THEN 'A' ELSE '' END WHERE a_id = @ID"
                    Veritabani.Calistir(baglanti, sql, "@ID", CLng(Sayi(id)))
                    Return True
                Catch ex As Exception
                    Hata_Yaz(baglanti, sql, ex, False)
                    Return False
                End Try
            End Function

            Public Shared Function cari_guncelle(ByVal id As Object, ByVal tutar As Object, ByVal islem As String) As Boolean
                Return Bakiye(B_SQL, KUL.tfrm, "cari", id, tutar, islem)
            End Function
            ''' <summary>The same on another database (baglanti) and firm (onek, such as tbl_002_), as the transfer to a new period writes it.</summary>
            Public Shared Function cari_guncelle(ByVal baglanti As String, ByVal onek As String, ByVal id As Object, ByVal tutar As Object, ByVal islem As String) As Boolean
                Return Bakiye(baglanti, onek, "cari", id, tutar, islem)
            End Function
            Public Shared Function kasa_guncelle(ByVal id As Object, ByVal tutar As Object, ByVal islem As String) As Boolean
                Return Bakiye(B_SQL, KUL.tfrm, "kasa", id, tutar, islem)
            End Function
            Public Shared Function banka_guncelle(ByVal id As Object, ByVal tutar As Object, ByVal islem As String) As Boolean
                Return Bakiye(B_SQL, KUL.tfrm, "banka", id, tutar, islem)
            End Function

            Private Shared Function Miktar_Yaz(ByVal tablo As String, ByVal sart As String, ByVal miktar As Object, ByVal islem As String, ByVal ParamArray prm() As Object) As Boolean
                If islem Is Nothing OrElse islem.Length < 2 Then Return False
                Dim kolon As String = If(islem.Substring(0, 1).ToUpperInvariant = "G", "a_giren", "a_cikan")
                Dim m As Double = Sayi(miktar) * If(islem.Substring(1, 1) = "-", -1, 1)
                Return Kos("UPDATE " & tablo & " SET " & kolon & " = COALESCE(" & kolon & ", 0) + @MIK" & sart, New Object() {"@MIK", m}.Concat(prm).ToArray) AndAlso
                    Kos("UPDATE " & tablo & " SET a_kalan = COALESCE(a_giren, 0) - COALESCE(a_cikan, 0)" & sart, prm)
            End Function

            ''' <summary>The total quantity on the stock card.</summary>
            Public Shared Function stok_miktar(ByVal stok_id As Object, ByVal miktar As Object, ByVal islem As String) As Boolean
                Return Miktar_Yaz(KUL.tfrm & "stok", " WHERE a_id = @ID", miktar, islem, "@ID", CLng(Sayi(stok_id)))
            End Function

            ''' <summary>The quantity of a stock in one warehouse (stokdeg); the row is made when the warehouse has none yet.</summary>
            Public Shared Function depo_stok_miktar(ByVal depo_id As Object, ByVal stok_id As Object, ByVal miktar As Object, ByVal islem As String) As Boolean
                Dim d As Long = CLng(Sayi(depo_id)), s As Long = CLng(Sayi(stok_id))
                Dim t As DataTable = Sorgu("SELECT a_id FROM " & KUL.tfrm & "stokdeg WHERE a_ambid = @DEPO AND a_id = @ID", "@DEPO", d, "@ID", s)
                If t.Rows.Count = 0 Then
                    Kos("INSERT INTO " & KUL.tfrm & "stokdeg (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_bloke) VALUES (@DEPO, @ID, 0, 0, 0, 0, 0, 'A', 0)", "@DEPO", d, "@ID", s)
                End If
                Return Miktar_Yaz(KUL.tfrm & "stokdeg", " WHERE a_ambid = @DEPO AND a_id = @ID", miktar, islem, "@DEPO", d, "@ID", s)
            End Function

            ''' <summary>The total of a cheque/note slip (the firm's bordro: a_tur its kind such as "ÇÇC", a_toplam), "+" adds, "-" takes away.</summary>
            Public Shared Function bordro_guncelle(ByVal tur As Object, ByVal id As Object, ByVal tutar As Object, ByVal islem As String) As Boolean
                Dim t As Double = Sayi(tutar) * If(islem = "-", -1, 1)
                Return Kos("UPDATE " & KUL.tfrm & "bordro SET a_toplam = COALESCE(a_toplam, 0) + @TUTAR WHERE a_tur = @TUR AND a_id = @ID", "@TUTAR", t, "@TUR", Metin(tur), "@ID", CLng(Sayi(id)))
            End Function
        End Class

        ''' <summary>A warehouse's quantity of a stock would pass its level: "Max" after adding miktar above a_maxstok, "Min" after taking it below a_minstok.</summary>
        Public Function Stok_Min_Max(ByVal depo_id As Object, ByVal stok_id As Object, ByVal miktar As Object, ByVal yon As String) As Boolean
            Dim t As DataTable = Sorgu("SELECT a_kalan, a_minstok, a_maxstok FROM " & KUL.tfrm & "stokdeg WHERE a_ambid = @DEPO AND a_id = @ID", "@DEPO", CLng(Sayi(depo_id)), "@ID", CLng(Sayi(stok_id)))
            If t.Rows.Count = 0 Then Return False
            Dim kalan As Double = NULD(t, 0, "a_kalan")
            If UCase(yon) = "MAX" Then
                Return NULD(t, 0, "a_maxstok") > 0 AndAlso kalan + Sayi(miktar) > NULD(t, 0, "a_maxstok")
            End If
            Return kalan - Sayi(miktar) < NULD(t, 0, "a_minstok")
        End Function

        ''' <summary>A movement of miktar in ("G") or out ("C") would take the warehouse's stock past its level.</summary>
        Public Function STOK_SEVIYE(ByVal stok_id As Object, ByVal depo_id As Object, ByVal gc As String, ByVal miktar As Object) As Boolean
            Return Stok_Min_Max(depo_id, stok_id, miktar, If(UCase(gc) = "G", "Max", "Min"))
        End Function

        ''' <summary>The selling rate (tbl_dovkur.a_spsatis) of a currency on or before a date; 1 for the local currency or no rate.</summary>
        Public Function doviz_kuru(ByVal doviz_id As Object, ByVal tarih As Object) As Double
            Return Kur_Getir(doviz_id, tarih, "S")
        End Function

        ''' <summary>A currency's rate on or before a date: "S" selling (a_spsatis), "A" buying (a_spalis); 1 when none.</summary>
        Public Function Kur_Getir(ByVal doviz_id As Object, ByVal tarih As Object, ByVal tur As String) As Double
            Dim d As Long = CLng(Sayi(doviz_id))
            If d <= 0 Then Return 1
            Dim gun As Date
            If Not TTAR.Coz(tarih, gun) Then gun = Date.Today
            Dim kolon As String = If(UCase(tur) = "A", "a_spalis", "a_spsatis")
            Dim t As DataTable = Sorgu("SELECT " & kolon & " AS a_kur FROM tbl_dovkur WHERE a_did = @DID AND a_tarih <= @TARIH ORDER BY a_tarih DESC", "@DID", d, "@TARIH", gun.Date)
            Dim k As Double = NULD(t, 0, "a_kur")
            Return If(k = 0, 1, k)
        End Function

        ''' <summary>
        ''' A stock's price of a kind (the leading number of the XL_FiyatNN texts): card prices, the last or average
        ''' sale/purchase price from the period's movements (optionally for one customer), the special prices and costs.
        ''' </summary>
        Public Function FIYAT_BUL_X(ByVal tip As Object, ByVal stok_kod As String, Optional ByVal cari_kod As String = "", Optional ByVal tarih As Object = Nothing,
                                    Optional ByVal depo As Long = -1, Optional ByVal b1 As Object = 0, Optional ByVal doviz As String = "TL", Optional ByVal b2 As Object = 0) As Double
            Dim kart As New STOK_BILGI
            If Not kart.BUL(stok_kod) Then Return 0
            Dim t As DataTable = kart.Tablo
            Dim n As Integer = CInt(Val(tip))
            Select Case n
                Case 0 : Return NULD(t, 0, "a_sfiyat")
                Case 1 : Return NULD(t, 0, "a_afiyat")
                Case 8 : Return NULD(t, 0, "a_sfiyat") * (1 + NULD(t, 0, "a_fcarp") / 100)
                Case 9 : Return NULD(t, 0, "a_afiyat") * (1 + NULD(t, 0, "a_fcarp") / 100)
                Case 16 To 21 : Return NULD(t, 0, "a_ofiyat" & (n - 15))
                Case 28 : Return NULD(t, 0, "a_mailkgilkc")
                Case 29 : Return NULD(t, 0, "a_masongilkc")
                Case 30 : Return NULD(t, 0, "a_mayuragort")
                Case 31 : Return NULD(t, 0, "a_mauretim")
                Case 32 : Return NULD(t, 0, "a_maagort")
            End Select
            ' movement prices: even kinds are sales (out), odd kinds purchases (in); 22 to 25 the other way round
            Dim gc As String = If((n Mod 2 = 0) <> (n >= 22 AndAlso n <= 25), "C", "G")
            Dim sart As String = " WHERE a_stok_id = @ID AND a_gc = @GC"
            Dim prm As New List(Of Object) From {"@ID", kart.SKART.S00_id, "@GC", gc}
            If n = 4 OrElse n = 5 OrElse n = 14 OrElse n = 15 Then
                sart &= " AND a_cari_id = @CARI"
                prm.AddRange({"@CARI", CLng(Sayi(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", cari_kod)))})
            End If
            Dim gun As Date
            If TTAR.Coz(tarih, gun) Then sart &= " AND a_tarih <= @TARIH" : prm.AddRange({"@TARIH", gun.Date})
            Dim sql As String
            Select Case n
                Case 6, 7, 22, 23 : sql = "SELECT SUM(a_tutar - COALESCE(a_kdvtut, 0)) / NULLIF(SUM(a_mik), 0) AS F FROM " & KUL.tper & "stkhdet" & sart
                Case 24, 25 : sql = "SELECT SUM(a_tutar) / NULLIF(SUM(a_mik), 0) AS F FROM " & KUL.tper & "stkhdet" & sart
                Case 12, 13, 14, 15 : sql = "SELECT (a_tutar - COALESCE(a_kdvtut, 0)) / NULLIF(a_mik, 0) AS F FROM " & KUL.tper & "stkhdet" & sart & " ORDER BY a_tarih DESC, a_id DESC"
                Case 10, 11 : sql = "SELECT a_brmfiy * (1 + COALESCE(@FC, 0) / 100) AS F FROM " & KUL.tper & "stkhdet" & sart & " ORDER BY a_tarih DESC, a_id DESC" : prm.AddRange({"@FC", NULD(t, 0, "a_fcarp")})
                Case Else : sql = "SELECT a_brmfiy AS F FROM " & KUL.tper & "stkhdet" & sart & " ORDER BY a_tarih DESC, a_id DESC"
            End Select
            Return NULD(Sorgu(sql, prm.ToArray), 0, "F")
        End Function

        ''' <summary>The cost of a stock on a date: the weighted average of its purchases up to then (the kind is not told apart here).</summary>
        Public Function Maliyet(ByVal stok_id As Object, ByVal tur As Integer, ByVal tarih As Object, ByVal depo As Object) As Double
            Dim kod As String = VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", CLng(Sayi(stok_id)))
            Return FIYAT_BUL_X(7, kod, "", tarih, CLng(Sayi(depo)))
        End Function

        ''' <summary>1 for True, 0 for False, as bit columns take them.</summary>
        Public Function DOGRU_YANLIS(ByVal deger As Boolean) As Integer
            Return If(deger, 1, 0)
        End Function

        ''' <summary>Copies a table's rows into a grid laid out with its columns (each named as the table's column), so the grid's own rows can still be added and removed.</summary>
        Public Sub DGV_Data_Yukle(ByVal izgara As DataGridView, ByVal tablo As DataTable)
            izgara.DataSource = Nothing
            izgara.Rows.Clear()
            For Each r As DataRow In tablo.Rows
                Dim i As Integer = izgara.Rows.Add()
                For Each k As DataGridViewColumn In izgara.Columns
                    If tablo.Columns.Contains(k.Name) Then izgara.Item(k.Index, i).Value = r(k.Name)
                Next
            Next
        End Sub

    End Module
End Namespace
