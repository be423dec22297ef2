' Stands in for the maker's library eyaz (module eyazdll4): the session KUL, the date helpers TTAR and the number
' counters max_id (TSAY), written from the program's callers.
Imports System.Globalization
Imports SqlServer

Namespace eyaz
    Partial Public Module eyazdll4

        ''' <summary>The session: the user, the firm and period with their table prefixes, the user's rights (PRM_) for that firm.</summary>
        Public Class KUL
            Public Shared KOD As String = ""
            Public Shared ADI As String = ""
            ''' <summary>The id of this sign-in's row in tbl_kul_io (genel.Giris_Cikis).</summary>
            Public Shared TPID As String = ""
            Public Shared FIRMA As String = ""
            Public Shared FIRAD As String = ""
            Public Shared FIRMA_Yetkili As String = ""
            Public Shared FIRMA_Telefon As String = ""
            Public Shared FIRMA_EFatura As Integer
            Public Shared DONEM As String = ""
            Public Shared DONAD As String = ""
            ''' <summary>Start and end of the period, dd.MM.yyyy.</summary>
            Public Shared btar As String = ""
            Public Shared star As String = ""
            ''' <summary>Table prefixes of the firm (tbl_001_) and of its period (tbl_001_01_).</summary>
            Public Shared tfrm As String = ""
            Public Shared tper As String = ""
            ''' <summary>Prefixes and connection of the transfer (backup) firm; empty when none.</summary>
            Public Shared yfrm As String = ""
            Public Shared yper As String = ""
            Public Shared Y_SQL As String = ""
            Public Shared ID_DEPO As Long
            Public Shared ID_SUBE As Long
            Public Shared ID_KASA As Long
            Public Shared ID_BANKA As Long
            ''' <summary>The branches the user may see, a comma list beginning with 0.</summary>
            Public Shared YETSUBE As String = "0"
            Public Shared PERSONEL_ID As Long
            Public Shared PERSONEL_KOD As String = ""
            Public Shared PERSONEL_ADI As String = ""
            Public Shared PRM_Faliyet As String = ""
            Public Shared PRM_belgeuser As String = ""
            Public Shared PRM_BelgeOnay As String = ""
            Public Shared PRM_BelgeIptal As String = ""
            Public Shared PRM_Silme As String = ""
            Public Shared PRM_Uyari As String = ""
            Public Shared PRM_SFiyon As Integer
            Public Shared PRM_prnbas As String = ""
            Public Shared PRM_prnson As String = ""
            Public Shared PRM_RaporIP As String = ""
            Public Shared PRM_RaporDB As String = ""
            Public Shared PRM_Tipi As String = ""
            Public Shared PRM_EHa_iisk As String = ""
            Public Shared PRM_EHa_ikdv As String = ""
            Public Shared PRM_EHa_ifiyat As String = ""
            Public Shared PRM_EHa_fisk As String = ""
            Public Shared PRM_EHa_fkdv As String = ""
            Public Shared PRM_EHa_ffiyat As String = ""
            Public Shared PRM_EHa_degdepo As String = ""
            Public Shared PRM_EHa_degtari As String = ""
            Public Shared PRM_EHa_degkasa As String = ""
            Public Shared PRM_EHa_degbank As String = ""
            Public Shared PRM_EHa_SIPKURGUNCELLE As Boolean
        End Class

        ''' <summary>Dates: the screens show dd.MM.yyyy, SQL gets yyyy-MM-dd.</summary>
        Public Class TTAR
            Private Shared ReadOnly Bicimler() As String = {"dd.MM.yyyy", "d.M.yyyy", "dd.MM.yyyy HH:mm:ss", "d.M.yyyy H:mm:ss", "dd.MM.yyyy HH:mm", "d.M.yyyy H:mm",
                "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm",
                "ddMMyyyy", "yyyyMMdd", "dd.MM.yy", "d.M.yy"}

            ''' <summary>Reads a date in any of the forms the program writes; False when it is none.</summary>
            Public Shared Function Coz(ByVal deger As Object, ByRef sonuc As Date) As Boolean
                If deger Is Nothing OrElse IsDBNull(deger) Then Return False
                If TypeOf deger Is Date Then sonuc = CDate(deger) : Return True
                Dim s As String = CStr(deger).Trim.Replace("'", "")
                If s = "" Then Return False
                If Date.TryParseExact(s, Bicimler, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, sonuc) Then Return True
                ' other forms (such as ToShortDateString gives) as the running culture writes them
                If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, sonuc) Then Return True
                If Date.TryParse(s, CultureInfo.GetCultureInfo("tr-TR"), DateTimeStyles.AllowWhiteSpaces, sonuc) Then Return True
                Return Date.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, sonuc)
            End Function

            ''' <summary>Today as the text dd.MM.yyyy, untyped: callers write it as text and hand it to DateAdd/DateDiff as a date.</summary>
            Public Shared Function TARIH() As Object
                Return Date.Today.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
            End Function

            Public Shared ReadOnly Property TAR As String
                Get
                    Return CStr(TARIH())
                End Get
            End Property

            ''' <summary>Now, HH:mm:ss.</summary>
            Public Shared Function SAAT() As String
                Return Date.Now.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
            End Function

            ''' <summary>A date as the screens show it to yyyy-MM-dd (with HH:mm:ss when it has a time) for SQL; text that is no date is returned as it is.</summary>
            Public Shared Function TR2UK(ByVal tarih As Object) As String
                Dim d As Date
                If Not Coz(tarih, d) Then
                    If tarih Is Nothing OrElse IsDBNull(tarih) Then Return ""
                    Return CStr(tarih)
                End If
                Return d.ToString(If(d.TimeOfDay = TimeSpan.Zero, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"), CultureInfo.InvariantCulture)
            End Function

            ''' <summary>yyyy-MM-dd (or any date) to dd.MM.yyyy.</summary>
            Public Shared Function UK2TR(ByVal tarih As Object) As String
                Return KTAR(tarih)
            End Function

            ''' <summary>A date (with or without time) to dd.MM.yyyy; "" when it is none.</summary>
            Public Shared Function KTAR(ByVal tarih As Object) As String
                Dim d As Date
                If Not Coz(tarih, d) Then Return ""
                Return d.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
            End Function

            ''' <summary>A date as a SQL value: 'yyyy-MM-dd' or NULL.</summary>
            Public Shared Function Deger_Oku(ByVal tarih As Object) As String
                Dim d As Date
                If Not Coz(tarih, d) Then Return "NULL"
                Return "'" & d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
            End Function

            ''' <summary>The date as dd.MM.yyyy when it is one, else "".</summary>
            Public Shared Function tarih_kontrol(ByVal tarih As Object) As String
                Return KTAR(tarih)
            End Function

            Public Shared Function SENE(ByVal tarih As Object) As Integer
                Dim d As Date
                If Not Coz(tarih, d) Then Return 0
                Return d.Year
            End Function

            Public Shared Function AY(ByVal tarih As Object) As Integer
                Dim d As Date
                If Not Coz(tarih, d) Then Return 0
                Return d.Month
            End Function

            Public Shared Function GUN(ByVal tarih As Object) As Integer
                Dim d As Date
                If Not Coz(tarih, d) Then Return 0
                Return d.Day
            End Function

            ''' <summary>The year as yyyy, the month and day as two digits.</summary>
            Public Shared Function S_SENE(ByVal tarih As Object) As String
                Return SENE(tarih).ToString("0000")
            End Function

            Public Shared Function S_AY(ByVal tarih As Object) As String
                Return AY(tarih).ToString("00")
            End Function

            Public Shared Function S_GUN(ByVal tarih As Object) As String
                Return GUN(tarih).ToString("00")
            End Function

            ''' <summary>The number of the last day of a month.</summary>
            Public Shared Function AY_SONU_BUL(ByVal ay As Object, ByVal sene As Object) As Integer
                Dim a As Integer = CInt(Val(ay)), s As Integer = CInt(Val(sene))
                If a < 1 OrElse a > 12 OrElse s < 1 Then Return 0
                Return Date.DaysInMonth(s, a)
            End Function

            ''' <summary>The first (hangi 1) or last (hangi 2) day of a month, yyyy-MM-dd.</summary>
            Public Shared Function AY_ILKSONGUN_BUL(ByVal sene As Object, ByVal ay As Object, ByVal hangi As Integer) As String
                Dim a As Integer = CInt(Val(ay)), s As Integer = CInt(Val(sene))
                If a < 1 OrElse a > 12 OrElse s < 1 Then Return ""
                Dim d As New Date(s, a, If(hangi = 2, Date.DaysInMonth(s, a), 1))
                Return d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            End Function
        End Class

        ''' <summary>
        ''' Number counters. A card counter lives in the firm's maxid table (a_tur 'KART', a_id the counter's number,
        ''' a_max the last number given); a document counter in the period's maxid row of its type (a_id = type, a_max).
        ''' n = 1 takes the next number, n = 0 only shows it.
        ''' </summary>
        Public Class max_id
            ' card counters: name -> a_id of the firm's maxid row (22 is the payment types, as FIRMA sets it)
            Private Shared ReadOnly Kartlar As String() = {"", "Stok", "Cari", "Ambar", "Banka", "doviz", "Meslek", "Bolum", "Gorev", "OZELGUN",
                "OTV", "faturatur", "harekettur", "stoktur", "MESAJTIP", "MESAJSABLON", "psablon", "idsinif", "TEK_OZEL", "TEK_DURUM", "SUBE",
                "HPLAN", "odetur", "YAZAR", "YAYIN_EVI", "malitablo", "malitablo_for", "malitablobil", "malitablo_mas", "malitablo_masbil",
                "CekGirBord", "CekCikCari", "SenetGirBord", "SenetCikBord"}

            ' the firm's table whose ids a card counter gives ("": none known)
            Private Shared ReadOnly Kart_Tablolari As String() = {"", "stok", "cari", "ambar", "banka", "", "meslek", "bolum", "gorev", "ozelgun",
                "otv", "faturatur", "harekettur", "stoktur", "mesajtip", "mesajsablon", "psablon", "idsinif", "tekozmas", "tekdur", "sube",
                "muhpln", "odetur", "yazar", "yayinevi", "malitablo", "maliformul", "", "", "",
                "", "", "", ""}

            Private Shared Function Kart(ByVal ad As String, ByVal n As Integer) As Long
                Dim i As Integer = Array.IndexOf(Kartlar, ad)
                Return Sayac(B_SQL, KUL.tfrm & "maxid", i, "KART", n, If(Kart_Tablolari(i) = "", "", KUL.tfrm & Kart_Tablolari(i)))
            End Function

            ''' <summary>
            ''' The counter row (a_id, a_tur) of a maxid table: n = 1 raises a_max by one and returns it; n = 0 returns a_max + 1.
            ''' A counter never gives an id that veri_tablo (the table it numbers, when known; veri_sart narrows it to the
            ''' counter's document type) already holds, nor one under en_az.
            ''' </summary>
            Friend Shared Function Sayac(ByVal baglanti As String, ByVal tablo As String, ByVal id As Long, ByVal tur As String, ByVal n As Integer,
                                         Optional ByVal veri_tablo As String = "", Optional ByVal veri_sart As String = "", Optional ByVal en_az As Long = 0) As Long
                Dim dolu As Long = 0
                If veri_tablo <> "" Then
                    Try
                        dolu = CLng(Sayi(Veritabani.Deger(baglanti, "SELECT MAX(a_id) FROM " & veri_tablo & veri_sart, "@ID", id)))
                    Catch ex As Exception
                    End Try
                End If
                Try
                    Using bag = Veritabani.Ac(baglanti)
                        Using tx = bag.BeginTransaction
                            Dim kart As Boolean = (tur = "KART")
                            Dim sart As String = " WHERE a_id = @ID" & If(kart, " AND a_tur = @TUR", "")
                            Dim prm As Object() = If(kart, New Object() {"@ID", id, "@TUR", tur}, New Object() {"@ID", id})
                            Dim k = Veritabani.Komut(bag, "SELECT a_max FROM " & tablo & sart, prm)
                            k.Transaction = tx
                            Dim o As Object = k.ExecuteScalar
                            Dim varmi As Boolean = o IsNot Nothing
                            Dim yeni As Long = Math.Max(Math.Max(CLng(Sayi(o)), dolu) + 1, en_az)
                            If n <> 0 Then
                                Dim u As Common.DbCommand
                                If varmi Then
                                    u = Veritabani.Komut(bag, "UPDATE " & tablo & " SET a_max = @MAX" & sart, New Object() {"@MAX", yeni}.Concat(prm).ToArray)
                                Else
                                    u = Veritabani.Komut(bag, "INSERT INTO " & tablo & " (a_id, a_tur, a_max) VALUES (@ID, @TUR, @MAX)", "@ID", id, "@TUR", tur, "@MAX", yeni)
                                End If
                                u.Transaction = tx
                                u.ExecuteNonQuery()
                            End If
                            tx.Commit()
                            Return yeni
                        End Using
                    End Using
                Catch ex As Exception
                    Hata_Yaz(baglanti, "maxid " & tablo & " " & id & " " & tur, ex, False)
                    Return 0
                End Try
            End Function

            ' the period's table that holds each group's documents
            Private Shared ReadOnly Fis_Tablolari As New Dictionary(Of String, String) From {
                {"SC", "stkhmas"}, {"SCFAT", "stkcmas"}, {"SCIRS", "stkcmas"}, {"SG", "stkhmas"}, {"SGFAT", "stkgmas"}, {"SGIRS", "stkgmas"},
                {"SIPFIS", "sipmas"}, {"BANKA", "nakitgc"}, {"KASA", "nakitgc"}, {"CH", "nakitgc"}, {"PERSONEL", "nakitgc"}, {"MUH", "muhmas"},
                {"URETGC", "uretimgc"}, {"DEPO", "depistmas"}, {"VIR", "virmas"}, {"SMM", "smm"}, {"IDEF", "idefter"}}

            Private Function Fis(ByVal grup As String, ByVal tur As Object, ByVal n As Integer) As Long
                Dim veri As String = ""
                If Fis_Tablolari.ContainsKey(grup) Then veri = KUL.tper & Fis_Tablolari(grup)
                Return Sayac(B_SQL, KUL.tper & "maxid", CLng(Val(tur)), grup, n, veri, " WHERE a_tur = @ID")
            End Function

            Public Function MAX_Stok(ByVal n As Integer) As Long
                Return Kart("Stok", n)
            End Function
            Public Function MAX_Cari(ByVal n As Integer) As Long
                Return Kart("Cari", n)
            End Function
            Public Function MAX_Ambar(ByVal n As Integer) As Long
                Return Kart("Ambar", n)
            End Function
            Public Function MAX_Banka(ByVal n As Integer) As Long
                Return Kart("Banka", n)
            End Function
            Public Function MAX_doviz(ByVal n As Integer) As Long
                Return Kart("doviz", n)
            End Function
            Public Function MAX_Meslek(ByVal n As Integer) As Long
                Return Kart("Meslek", n)
            End Function
            Public Function MAX_Bolum(ByVal n As Integer) As Long
                Return Kart("Bolum", n)
            End Function
            Public Function MAX_Gorev(ByVal n As Integer) As Long
                Return Kart("Gorev", n)
            End Function
            Public Function MAX_OZELGUN(ByVal n As Integer) As Long
                Return Kart("OZELGUN", n)
            End Function
            Public Function MAX_OTV(ByVal n As Integer) As Long
                Return Kart("OTV", n)
            End Function
            Public Function MAX_faturatur(ByVal n As Integer) As Long
                Return Kart("faturatur", n)
            End Function
            Public Function MAX_harekettur(ByVal n As Integer) As Long
                Return Kart("harekettur", n)
            End Function
            Public Function MAX_stoktur(ByVal n As Integer) As Long
                Return Kart("stoktur", n)
            End Function
            Public Function MAX_MESAJTIP(ByVal n As Integer) As Long
                Return Kart("MESAJTIP", n)
            End Function
            Public Function MAX_MESAJSABLON(ByVal n As Integer) As Long
                Return Kart("MESAJSABLON", n)
            End Function
            Public Function MAX_psablon(ByVal n As Integer) As Long
                Return Kart("psablon", n)
            End Function
            Public Function MAX_idsinif(ByVal n As Integer) As Long
                Return Kart("idsinif", n)
            End Function
            Public Function MAX_TEK_OZEL(ByVal n As Integer) As Long
                Return Kart("TEK_OZEL", n)
            End Function
            Public Function MAX_TEK_DURUM(ByVal n As Integer) As Long
                Return Kart("TEK_DURUM", n)
            End Function
            Public Function MAX_SUBE(ByVal n As Integer) As Long
                Return Kart("SUBE", n)
            End Function
            Public Function MAX_HPLAN(ByVal n As Integer) As Long
                Return Kart("HPLAN", n)
            End Function
            Public Function MAX_odetur(ByVal n As Integer) As Long
                Return Kart("odetur", n)
            End Function
            Public Function MAX_YAZAR(ByVal n As Integer) As Long
                Return Kart("YAZAR", n)
            End Function
            Public Function MAX_YAYIN_EVI(ByVal n As Integer) As Long
                Return Kart("YAYIN_EVI", n)
            End Function
            Public Function MAX_malitablo(ByVal n As Integer) As Long
                Return Kart("malitablo", n)
            End Function
            Public Function MAX_malitablo_for(ByVal n As Integer) As Long
                Return Kart("malitablo_for", n)
            End Function
            Public Function MAX_malitablobil(ByVal n As Integer) As Long
                Return Kart("malitablobil", n)
            End Function
            Public Function MAX_malitablo_mas(ByVal n As Integer) As Long
                Return Kart("malitablo_mas", n)
            End Function
            Public Function MAX_malitablo_masbil(ByVal n As Integer) As Long
                Return Kart("malitablo_masbil", n)
            End Function
            Public Function MAX_CekGirBord(ByVal n As Integer) As Long
                Return Kart("CekGirBord", n)
            End Function
            Public Function MAX_CekCikCari(ByVal n As Integer) As Long
                Return Kart("CekCikCari", n)
            End Function
            Public Function MAX_SenetGirBord(ByVal n As Integer) As Long
                Return Kart("SenetGirBord", n)
            End Function
            Public Function MAX_SenetCikBord(ByVal n As Integer) As Long
                Return Kart("SenetCikBord", n)
            End Function

            ' document numbers: one counter per document type (the period's maxid row of that type)
            Public Function MAX_FIS_SC(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("SC", tur, n)
            End Function
            Public Function MAX_FIS_SG(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("SG", tur, n)
            End Function
            Public Function MAX_FIS_SCFAT(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("SCFAT", tur, n)
            End Function
            Public Function MAX_FIS_SGFAT(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("SGFAT", tur, n)
            End Function
            Public Function MAX_FIS_SCIRS(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("SCIRS", tur, n)
            End Function
            Public Function MAX_FIS_SGIRS(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("SGIRS", tur, n)
            End Function
            ''' <summary>An order number; onek names another period's tables ("": the session's).</summary>
            Public Function MAX_FIS_SIP(ByVal tur As Object, ByVal n As Integer, Optional ByVal onek As String = "") As Long
                If onek Is Nothing OrElse onek = "" Then Return Fis("SIPFIS", tur, n)
                Return Sayac(B_SQL, onek & "maxid", CLng(Val(tur)), "SIPFIS", n, onek & "sipmas", " WHERE a_tur = @ID")
            End Function
            Public Function MAX_FIS_BANKA(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("BANKA", tur, n)
            End Function
            Public Function MAX_FIS_BANKACS(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("BANKA", tur, n)
            End Function
            Public Function MAX_FIS_KASA(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("KASA", tur, n)
            End Function
            Public Function MAX_FIS_CH(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("CH", tur, n)
            End Function
            Public Function MAX_FIS_PERSONEL(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("PERSONEL", tur, n)
            End Function
            Public Function MAX_FIS_MUH(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("MUH", tur, n)
            End Function
            Public Function MAX_FIS_URETGC(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("URETGC", tur, n)
            End Function
            Public Function MAX_FIS_DIST(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("DIST", tur, n)
            End Function
            Public Function MAX_FIS_IDEF(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("IDEF", tur, n)
            End Function
            Public Function MAX_FIS_DEPO(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("DEPO", tur, n)
            End Function
            Public Function MAX_FIS_VIR(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("VIR", tur, n)
            End Function
            Public Function MAX_FIS_SMM(ByVal tur As Object, ByVal n As Integer) As Long
                Return Fis("SMM", tur, n)
            End Function

            ''' <summary>The accounting voucher counter of another period: its connection and its table prefix.</summary>
            Public Function donemMAX_FIS_MUH(ByVal baglanti As String, ByVal tur As Object, ByVal n As Integer, ByVal onek As String) As Long
                Return Sayac(baglanti, onek & "maxid", CLng(Val(tur)), "MUH", n)
            End Function
        End Class

        ''' <summary>The counters of the session's firm and period.</summary>
        Public TSAY As New max_id

    End Module
End Namespace
