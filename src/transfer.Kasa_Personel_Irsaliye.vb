Imports eyaz.eyazdll4

Partial Public Class transfer

    ''' <summary>
    ''' Writes row Satir of T into Tablo on Baglanti, column by column as parameters; Degisen gives
    ''' the columns whose value changes on the way, and Kimlik names an identity column that the
    ''' target numbers itself (left out). Returns the new identity, or 1 when there is none, and 0
    ''' when the insert fails.
    ''' </summary>
    Private Shared Function Satir_Yaz(ByVal Baglanti As String, ByVal Tablo As String, ByVal T As DataTable, ByVal Satir As Integer, ByVal Degisen As Dictionary(Of String, Object), Optional ByVal Kimlik As String = "") As Long
        Dim Alanlar As New List(Of String), Degerler As New List(Of String), Prm As New List(Of Object)
        For k As Integer = 0 To T.Columns.Count - 1
            Dim Ad As String = T.Columns(k).ColumnName
            If Ad.ToLowerInvariant = Kimlik Then Continue For
            Alanlar.Add(Ad)
            Degerler.Add("@P" & k)
            Prm.Add("@P" & k)
            Prm.Add(If(Degisen.ContainsKey(Ad.ToLowerInvariant), Degisen(Ad.ToLowerInvariant), T.Rows(Satir)(k)))
        Next
        Dim SQL As String = "INSERT INTO " & Tablo & " (" & String.Join(", ", Alanlar) & ") VALUES (" & String.Join(", ", Degerler) & ")"
        Try
            If Kimlik = "" Then
                Return If(Global.SqlServer.Veritabani.Calistir(Baglanti, SQL, Prm.ToArray) > 0, 1, 0)
            End If
            Dim Sonuc As DataTable = Global.SqlServer.Veritabani.Tablo(Baglanti, SQL & "; SELECT SCOPE_IDENTITY() AS DEGER", Prm.ToArray)
            Return NULN(Sonuc, 0, "DEGER")
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Partial Public Class Kasa_Islem_Kopyala
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        Public Yeni_ID As Long = 0

        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        ''' <summary>As in the other copy classes: set KB_SQL and HB_SQL before calling Init.</summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub
    End Class

    Partial Public Class Stok_Kopyala
        ''' <summary>Copies KB_SQL and HB_SQL into XKB_SQL and XHB_SQL, so set both before calling.</summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub
    End Class

    Partial Public Class Kasa_Kopyala
        ''' <summary>
        ''' Copies the cash box with id Id into the backup company, as Kopyala_Banka does a bank: a
        ''' box with the same code and name there is taken as it is (zet_Sonuc 1, its fields brought
        ''' up to date), the same code under another name is a clash (2), otherwise the box is added
        ''' under the next free id with its balances at zero (0). Its ledger account is copied too
        ''' when parameter 101 is set, else left at 0.
        ''' </summary>
        Public Function Kopyala_Kasa(ByVal Id As Long) As Boolean
            Dim Kaynak As DataTable = Global.SqlServer.Veritabani.Tablo(KB_SQL, "SELECT * FROM " & KUL.tfrm & "kasa WHERE a_id = @ID", "@ID", Id)
            If Kaynak.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbNewLine & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbNewLine & " ID : " & Id
                Return False
            End If

            Dim Hedef As DataTable = Global.SqlServer.Veritabani.Tablo(HB_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.yfrm & "kasa WHERE a_kod = @KOD", "@KOD", NULA(Kaynak, 0, "a_kod"))
            If Hedef.Rows.Count > 0 Then
                Yeni_ID = NULN(Hedef, 0, "a_id")
                zet_Islem = False
                If NULA(Kaynak, 0, "a_adi") = NULA(Hedef, 0, "a_adi") Then
                    zet_Sonuc = 1
                    zet_Bilgi = "Kayıt Zaten Var.."
                    Call Yedek_Kayit_Guncelle("kasa", Id, Yeni_ID)
                Else
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                    zet_Bilgi = zet_Bilgi & vbNewLine & " ID  : " & NULA(Hedef, 0, "a_id")
                    zet_Bilgi = zet_Bilgi & vbNewLine & " Kod : " & NULA(Hedef, 0, "a_kod")
                    zet_Bilgi = zet_Bilgi & vbNewLine & " Adi : " & NULA(Hedef, 0, "a_adi")
                End If
                Return False
            End If

            Dim s As Long = NULN(Global.SqlServer.Veritabani.Tablo(HB_SQL, "SELECT MAX(a_id) AS MX FROM " & KUL.yfrm & "kasa"), 0, "MX") + 1
            Dim Degisen As New Dictionary(Of String, Object) From {
                {"a_id", s}, {"a_abakiye", 0}, {"a_bbakiye", 0}, {"a_bakiye", 0}, {"a_bakiyetur", ""}}
            If Kaynak.Columns.Contains("a_hpid") Then
                If Val(Parametre(-1, "101")) = 0 OrElse NULN(Kaynak, 0, "a_hpid") = 0 Then
                    Degisen("a_hpid") = 0
                Else
                    Dim MUHKOP As New Muhasebe_Kopyala
                    MUHKOP.KB_SQL = KB_SQL
                    MUHKOP.HB_SQL = HB_SQL
                    MUHKOP.Init()
                    MUHKOP.Kopyala_Hesap(NULN(Kaynak, 0, "a_hpid"), "")
                    If MUHKOP.Yeni_ID = 0 Then
                        Yeni_ID = 0
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = MUHKOP.zet_Bilgi
                        Return False
                    End If
                    Degisen("a_hpid") = MUHKOP.Yeni_ID
                End If
            End If

            zet_Islem = Satir_Yaz(HB_SQL, KUL.yfrm & "kasa", Kaynak, 0, Degisen) <> 0
            If zet_Islem Then
                Yeni_ID = s
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."
            Else
                Yeni_ID = -1
                zet_Sonuc = 2
                zet_Bilgi = "SQL ekleme işlemi başarısız."
            End If
            Return zet_Islem
        End Function
    End Class

    Partial Public Class XCSBordro_Kopyala
        ''' <summary>As in the other copy classes: set KB_SQL and HB_SQL before calling Init.</summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub
    End Class

    Partial Public Class Personel_Islem_Kopyala
        ''' <summary>
        ''' Copies one personnel voucher (nakitgc, types 31, 32, 81, as Personel_Islem_Toplu writes them)
        ''' into the backup period, as Cari_Islem_Kopyala does a customer voucher: the person is found
        ''' there by code (or copied), the voucher gets the next personnel number there, and a cash box or
        ''' bank movement written with it (a_yertur / a_yerid pointing at it) goes along, its box or
        ''' account copied and its balance updated. zet_Sonuc: 0 copied, 2 failed, 99 refused.
        ''' </summary>
        Public Function Fisi_Yedekle(ByVal Tur As Long, ByVal Id As Long) As Boolean
            Dim vFis As DataTable = Global.SqlServer.Veritabani.Tablo(KB_SQL, "SELECT * FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id)
            If vFis.Rows.Count = 0 Then
                Yeni_ID = -1
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı." & vbNewLine & " Başka bir kullanıcı bu kaydı silmiş olabilir." & vbNewLine & " ID : " & Id
                Return False
            End If
            Dim yFis As DataTable = Global.SqlServer.Veritabani.Tablo(HB_SQL, "SELECT a_id FROM " & KUL.yper & "nakitgc WHERE a_tur = @TUR AND a_islemno = @NO", "@TUR", Tur, "@NO", NULA(vFis, 0, "a_islemno"))
            If yFis.Rows.Count <> 0 Then
                If SORU("Uyarı", "Yedeklenmek istenilen işlem numarası tekrarlıyor. Yinede Yedeklemek İstiyor musunuz?", "HE") = XL_Hayir Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 99
                    zet_Bilgi = "İşlem No Tekrarı " & vbCrLf & "Kullanıcı Tarafından Yedekleme İptal Edildi."
                    Return False
                End If
            End If

            ' The person: the backup's card with the same code, else a copy of the card.
            Dim Kart As DataTable = Global.SqlServer.Veritabani.Tablo(KB_SQL, "SELECT * FROM " & KUL.tfrm & "personel WHERE a_id = @ID", "@ID", NULN(vFis, 0, "a_personel_id"))
            If Kart.Rows.Count = 0 Then
                Yeni_ID = -1
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Personel kartı bulunamadı." & vbNewLine & " ID : " & NULN(vFis, 0, "a_personel_id")
                Return False
            End If
            Dim PID As Long = NULN(Global.SqlServer.Veritabani.Tablo(HB_SQL, "SELECT a_id FROM " & KUL.yfrm & "personel WHERE a_kod = @KOD", "@KOD", NULA(Kart, 0, "a_kod")), 0, "a_id")
            If PID = 0 Then
                PID = NULN(Global.SqlServer.Veritabani.Tablo(HB_SQL, "SELECT MAX(a_id) AS MX FROM " & KUL.yfrm & "personel"), 0, "MX") + 1
                If Satir_Yaz(HB_SQL, KUL.yfrm & "personel", Kart, 0, New Dictionary(Of String, Object) From {{"a_id", PID}}) = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Personel kartı yedeklenemedi."
                    Return False
                End If
            End If

            ' The cash box or bank movement written with the voucher, and its card in the backup.
            Dim Bagli As DataTable = Global.SqlServer.Veritabani.Tablo(KB_SQL, "SELECT * FROM " & KUL.tper & "nakitgc WHERE a_yertur = @TUR AND a_yerid = @ID AND NOT (a_tur = @TUR AND a_id = @ID)", "@TUR", Tur, "@ID", Id)
            Dim Odyer As String = NULA(vFis, 0, "a_odyer")
            Dim KBID As Long = 0
            If Bagli.Rows.Count > 0 AndAlso (Odyer = "Kasa" OrElse Odyer = "Banka") Then
                Dim Sonuc As Long, Bilgi As String = ""
                If Odyer = "Kasa" Then
                    Dim K As New Kasa_Kopyala
                    K.KB_SQL = KB_SQL : K.HB_SQL = HB_SQL : K.Init()
                    K.Kopyala_Kasa(NULN(Bagli, 0, "a_kasa_id"))
                    KBID = K.Yeni_ID : Sonuc = If(K.zet_Islem, 0, K.zet_Sonuc) : Bilgi = K.zet_Bilgi
                Else
                    Dim B As New Banka_Kopyala
                    B.KB_SQL = KB_SQL : B.HB_SQL = HB_SQL : B.Init()
                    B.Kopyala_Banka(NULN(Bagli, 0, "a_banka_id"))
                    KBID = B.Yeni_ID : Sonuc = If(B.zet_Islem, 0, B.zet_Sonuc) : Bilgi = B.zet_Bilgi
                End If
                If Sonuc <> 0 AndAlso Sonuc <> 1 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = Odyer & " " & vbCrLf & Bilgi
                    Return False
                End If
            End If

            ' Numbers are taken in the backup period, as the other copies take them.
            Dim ESKI_B_SQL As String = B_SQL, ESKI_tfrm As String = KUL.tfrm, ESKI_tper As String = KUL.tper
            B_SQL = HB_SQL : KUL.tfrm = KUL.yfrm : KUL.tper = KUL.yper
            Try
                Dim Yeni_No As Long = TSAY.MAX_FIS_PERSONEL(Tur, 1)
                Dim Degisen As New Dictionary(Of String, Object) From {{"a_id", Yeni_No}, {"a_yerid", Yeni_No}, {"a_personel_id", PID}, {"a_ref_id", PID}, {"a_odid", KBID}}
                If Satir_Yaz(HB_SQL, KUL.yper & "nakitgc", vFis, 0, Degisen) = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Return False
                End If
                If KBID <> 0 Then
                    For i As Integer = 0 To Bagli.Rows.Count - 1
                        Dim BTur As Long = NULN(Bagli, i, "a_tur")
                        Dim BNo As Long = If(Odyer = "Kasa", TSAY.MAX_FIS_KASA(BTur, 1), TSAY.MAX_FIS_BANKA(BTur, 1))
                        Dim BDegisen As New Dictionary(Of String, Object) From {{"a_id", BNo}, {"a_yerid", Yeni_No}, {"a_ref_id", PID}, {"a_personel_id", PID}, {If(Odyer = "Kasa", "a_kasa_id", "a_banka_id"), KBID}}
                        If Satir_Yaz(HB_SQL, KUL.yper & "nakitgc", Bagli, i, BDegisen) <> 0 Then
                            Dim Yon As String = If(NULA(Bagli, i, "a_gc") = "G", "B+", "A+")
                            If Odyer = "Kasa" Then BG.kasa_guncelle(KBID, NULD(Bagli, i, "a_mebla"), Yon) Else BG.banka_guncelle(KBID, NULD(Bagli, i, "a_mebla"), Yon)
                        End If
                    Next
                End If
                Yeni_ID = Yeni_No
                zet_Islem = True
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."
                Return True
            Finally
                B_SQL = ESKI_B_SQL : KUL.tfrm = ESKI_tfrm : KUL.tper = ESKI_tper
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Copies one cheque/note card (cskart) of the current period into the backup period, for the
    ''' batch copy XCSBordro_Kopyala. A card with the same portfolio number there is taken as it is
    ''' (zet_Sonuc 1); otherwise the card is added, its customer copied first, and Yeni_ID is the id
    ''' it gets there (0).
    ''' </summary>
    Public Class XCSKart_Kopyala
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        Public Yeni_ID As Long = 0

        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

        Public Function Kopyala_Kart(ByVal Id As Long) As Boolean
            Dim Kaynak As DataTable = Global.SqlServer.Veritabani.Tablo(KB_SQL, "SELECT * FROM " & KUL.tper & "cskart WHERE a_id = @ID", "@ID", Id)
            If Kaynak.Rows.Count = 0 Then
                Yeni_ID = 0
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı." & vbNewLine & " ID : " & Id
                Return False
            End If

            Dim Hedef As DataTable = Global.SqlServer.Veritabani.Tablo(HB_SQL, "SELECT a_id FROM " & KUL.yper & "cskart WHERE a_portno = @PORT", "@PORT", NULA(Kaynak, 0, "a_portno"))
            If Hedef.Rows.Count > 0 Then
                Yeni_ID = NULN(Hedef, 0, "a_id")
                zet_Islem = False
                zet_Sonuc = 1
                zet_Bilgi = "Kayıt Zaten Var.."
                Return False
            End If

            Dim Degisen As New Dictionary(Of String, Object)
            If NULN(Kaynak, 0, "a_cid") <> 0 Then
                Dim xCari_Kop As New Cari_Kopyala
                xCari_Kop.KB_SQL = KB_SQL
                xCari_Kop.HB_SQL = HB_SQL
                xCari_Kop.Init()
                xCari_Kop.Kopyala_Cari(NULN(Kaynak, 0, "a_cid"))
                If xCari_Kop.zet_Islem = False AndAlso xCari_Kop.zet_Sonuc <> 1 Then
                    Yeni_ID = 0
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = xCari_Kop.zet_Bilgi
                    Return False
                End If
                Degisen("a_cid") = xCari_Kop.Yeni_ID
            End If

            Yeni_ID = Satir_Yaz(HB_SQL, KUL.yper & "cskart", Kaynak, 0, Degisen, "a_id")
            zet_Islem = Yeni_ID <> 0
            zet_Sonuc = If(zet_Islem, 0, 2)
            zet_Bilgi = If(zet_Islem, "Kayıt Başarı İle Eklendi.", "SQL ekleme işlemi başarısız.")
            Return zet_Islem
        End Function
    End Class

    ''' <summary>
    ''' Copies one waybill (header and lines) into the backup period, as Sip_Kopyala does an
    ''' order: the header gets the next waybill number there and the customer, warehouse and
    ''' branch ids that the caller has already copied (Cid, Did, Sube); each line's stock id is
    ''' mapped through KK ("sid" to "sidnew"). Notes follow, and the serial/lot links when Seri_Lot.
    ''' </summary>
    Private Shared Function Irsaliye_Kopyala(ByVal KB_SQL As String, ByVal HB_SQL As String, ByVal Grup As String, ByVal Tur As Long, ByVal Id As Long, ByVal Cid As Long, ByVal Did As Long, ByVal KK As DataTable, ByVal Seri_Lot As Boolean, ByVal Sube As Long, ByRef Yeni_ID As Long, ByRef zet_Sonuc As Long, ByRef zet_Bilgi As String) As Boolean
        Dim Mas As String = If(Grup = "SG", "stkgmas", "stkcmas")
        Dim Det As String = If(Grup = "SG", "stkgdet", "stkcdet")
        Dim Tablo As DataTable = Global.SqlServer.Veritabani.Tablo(KB_SQL, "SELECT * FROM " & KUL.tper & Mas & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id)
        If Tablo.Rows.Count = 0 Then
            Yeni_ID = Id
            zet_Sonuc = 2
            zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı." & vbNewLine & " Başka bir kullanıcı bu kaydı silmiş olabilir." & vbNewLine & "Tur : " & Tur & vbNewLine & " ID : " & Id
            Return False
        End If
        Dim tblx As DataTable = Global.SqlServer.Veritabani.Tablo(HB_SQL, "SELECT a_id FROM " & KUL.yper & Mas & " WHERE a_tur = @TUR AND a_bno = @BNO", "@TUR", Tur, "@BNO", NULA(Tablo, 0, "a_bno"))
        If tblx.Rows.Count > 0 Then
            If SORU("Uyarı", "Aynı belge nosunu sahip bir kayıt var. Kaydı yinede yedekleyelim mi?", "HE") = XL_Hayir Then
                Yeni_ID = 0
                zet_Sonuc = 3
                zet_Bilgi = "Kullanıcı yedekleme isteğini sonlandırdı. Belge nosu tekrarlıyordu."
                Return False
            End If
        End If

        ' The number is taken in the target period, as Sip_Kopyala takes it.
        Dim ESKI_B_SQL As String = B_SQL, ESKI_tfrm As String = KUL.tfrm, ESKI_tper As String = KUL.tper
        B_SQL = HB_SQL : KUL.tfrm = KUL.yfrm : KUL.tper = KUL.yper
        Dim Yeni_No As Long = If(Grup = "SG", TSAY.MAX_FIS_SGIRS(Tur, 1), TSAY.MAX_FIS_SCIRS(Tur, 1))
        B_SQL = ESKI_B_SQL : KUL.tfrm = ESKI_tfrm : KUL.tper = ESKI_tper

        Dim Degisen As New Dictionary(Of String, Object) From {{"a_id", Yeni_No}, {"a_cari_id", Cid}, {"a_ambar_id", Did}, {"a_sube_id", Sube}}
        If Satir_Yaz(HB_SQL, KUL.yper & Mas, Tablo, 0, Degisen) = 0 Then
            Yeni_ID = -1
            zet_Sonuc = 2
            zet_Bilgi = "SQL ekleme işlemi başarısız."
            Return False
        End If

        Dim Satirlar As DataTable = Global.SqlServer.Veritabani.Tablo(KB_SQL, "SELECT * FROM " & KUL.tper & Det & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Tur, "@ID", Id)
        Dim Satir_Hata As Boolean = False
        For kt As Integer = 0 To Satirlar.Rows.Count - 1
            Dim SatirDegisen As New Dictionary(Of String, Object)(Degisen)
            Dim Stok As String = NULA(Satirlar, kt, "a_stok_id")
            If KK IsNot Nothing Then
                For st As Integer = 0 To KK.Rows.Count - 1
                    If NULA(KK, st, "sid") = Stok Then
                        SatirDegisen("a_stok_id") = NULN(KK, st, "sidnew")
                        Exit For
                    End If
                Next
            End If
            If Satir_Yaz(HB_SQL, KUL.yper & Det, Satirlar, kt, SatirDegisen) = 0 Then Satir_Hata = True
        Next

        EK_NOT_KOPYALA(Tur, Id, Yeni_No)
        If Seri_Lot AndAlso Not SERI_LOT_KOPYALA(Tur, Id, Yeni_No, KK) Then Satir_Hata = True

        Yeni_ID = Yeni_No
        If Satir_Hata Then
            zet_Sonuc = 2
            zet_Bilgi = "Belge satırları eklenemedi. Yeni İşlem No : " & Yeni_No
            Return False
        End If
        zet_Sonuc = 0
        zet_Bilgi = "Yeni İşlem No : " & Yeni_No
        Return True
    End Function

    Partial Public Class AIRS_Kopyala
        ''' <summary>Copies a purchase waybill (stkgmas / stkgdet) into the backup period.</summary>
        Public Function Kopyala_AIRS(ByVal Tur As Long, ByVal Id As Long, ByVal Cid As Long, ByVal Did As Long, ByVal KK As DataTable, ByVal Seri_Lot As Boolean, ByVal Sube As Long) As Boolean
            zet_Islem = Irsaliye_Kopyala(KB_SQL, HB_SQL, "SG", Tur, Id, Cid, Did, KK, Seri_Lot, Sube, Yeni_ID, zet_Sonuc, zet_Bilgi)
            Return zet_Islem
        End Function
    End Class

    ''' <summary>The same for a sales waybill (stkcmas / stkcdet).</summary>
    Public Class SIRS_Kopyala
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        Public Yeni_ID As Long = 0
        Public KB_SQL As String = "", HB_SQL As String = ""

        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

        Public Function Kopyala_SIRS(ByVal Tur As Long, ByVal Id As Long, ByVal Cid As Long, ByVal Did As Long, ByVal KK As DataTable, ByVal Seri_Lot As Boolean, ByVal Sube As Long) As Boolean
            zet_Islem = Irsaliye_Kopyala(KB_SQL, HB_SQL, "SC", Tur, Id, Cid, Did, KK, Seri_Lot, Sube, Yeni_ID, zet_Sonuc, zet_Bilgi)
            Return zet_Islem
        End Function
    End Class
End Class
