' Stands in for the maker's library eyaz (module eyazdll4): document numbers and locks, the deletion log, record
' information, barcodes and VAT bases for printing, written from the program's callers.
Imports System.Globalization
Imports SqlServer

Namespace eyaz
    Partial Public Module eyazdll4

        ''' <summary>The parameters are read from tbl_parametre each time they are asked for, so there is nothing to load.</summary>
        Public Sub Eyaz_Prm_Init(ByVal kullanici As Object)
        End Sub

        ''' <summary>A stored connection text as a connection string: "server;database;user;password" is spelled out, a full string stays.</summary>
        Public Function sql_con_Text(ByVal tur As Object, ByVal metin As String) As String
            If metin Is Nothing OrElse metin = "" OrElse metin.Contains("=") Then Return metin
            Dim p() As String = metin.Split(";"c)
            If p.Length < 4 Then Return metin
            Return "Data Source=" & p(0) & ";Initial Catalog=" & p(1) & ";User ID=" & p(2) & ";Password=" & p(3)
        End Function

        '---------------------------------------------------------------- belge numaraları
        ''' <summary>The next document number of a type: the last number kept on the period's maxid row (a_belgeno) with its trailing number raised; "" when none is kept.</summary>
        Public Function X_Belge_No(ByVal tur As Object) As String
            Dim son As String = NULA(Sorgu("SELECT a_belgeno FROM " & KUL.tper & "maxid WHERE a_id = @ID", "@ID", CLng(Sayi(tur))), 0, "a_belgeno")
            If son = "" Then Return ""
            Return Sonraki(son)
        End Function

        ''' <summary>Keeps a number as the type's last document number; with 0 the number X_Belge_No gave is taken as used.</summary>
        Public Sub X_Belge_No_Duzelt(ByVal tur As Object, Optional ByVal belge_no As Object = 0)
            Dim no As String = Metin(belge_no)
            If no = "" OrElse no = "0" Then no = X_Belge_No(tur)
            If no = "" Then Exit Sub
            Kos("UPDATE " & KUL.tper & "maxid SET a_belgeno = @NO WHERE a_id = @ID", "@NO", no, "@ID", CLng(Sayi(tur)))
        End Sub

        ''' <summary>A text with its trailing number raised by one, keeping its width (A0009 -> A0010).</summary>
        Private Function Sonraki(ByVal s As String) As String
            Dim i As Integer = s.Length
            While i > 0 AndAlso Char.IsDigit(s(i - 1))
                i -= 1
            End While
            Dim sayi As String = s.Substring(i)
            If sayi = "" Then Return s & "1"
            Return s.Substring(0, i) & (CDec(sayi) + 1).ToString.PadLeft(sayi.Length, "0"c)
        End Function

        '---------------------------------------------------------------- belge kilitleri (tfrm kilit)
        ''' <summary>Locks a document for the user; False (with a message) when another user holds it.</summary>
        Public Function Belge_Kilitle(ByVal form As String, ByVal tur As Object, ByVal id As Object, ByVal sira As Object) As Boolean
            Dim t As DataTable = Kilit_Oku(form, tur, id, sira)
            Dim ben As Long = CLng(Val(KUL.KOD))
            For i As Integer = 0 To t.Rows.Count - 1
                If CLng(NULN(t, i, "a_user")) <> ben Then
                    MKUTU("Bu belge " & VT_BILGI("tbl_user", "a_id", "a_adi", CLng(NULN(t, i, "a_user"))) & " tarafından kullanılıyor.", "T", "Uyarı")
                    Return False
                End If
            Next
            If t.Rows.Count > 0 Then Return True
            Return Kos("INSERT INTO " & KUL.tfrm & "kilit (a_form, a_tur, a_id, a_sira, a_user, a_tarih, a_saat) VALUES (@FORM, @TUR, @ID, @SIRA, @USER, @TARIH, @SAAT)",
                       "@FORM", form, "@TUR", CLng(Sayi(tur)), "@ID", CLng(Sayi(id)), "@SIRA", CLng(Sayi(sira)), "@USER", ben, "@TARIH", Date.Today, "@SAAT", TTAR.SAAT())
        End Function

        ''' <summary>Frees the user's lock on a document.</summary>
        Public Function Belge_Ac(ByVal form As String, ByVal tur As Object, ByVal id As Object, ByVal sira As Object) As Boolean
            Return Kos("DELETE FROM " & KUL.tfrm & "kilit WHERE a_form = @FORM AND a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA AND a_user = @USER",
                       "@FORM", form, "@TUR", CLng(Sayi(tur)), "@ID", CLng(Sayi(id)), "@SIRA", CLng(Sayi(sira)), "@USER", CLng(Val(KUL.KOD)))
        End Function

        ''' <summary>True when another user holds the document.</summary>
        Public Function Belge_Kilitli_mi(ByVal form As String, ByVal tur As Object, ByVal id As Object, ByVal sira As Object) As Boolean
            Dim t As DataTable = Kilit_Oku(form, tur, id, sira)
            For i As Integer = 0 To t.Rows.Count - 1
                If CLng(NULN(t, i, "a_user")) <> CLng(Val(KUL.KOD)) Then Return True
            Next
            Return False
        End Function

        Private Function Kilit_Oku(ByVal form As String, ByVal tur As Object, ByVal id As Object, ByVal sira As Object) As DataTable
            Return Sorgu("SELECT a_user FROM " & KUL.tfrm & "kilit WHERE a_form = @FORM AND a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA",
                         "@FORM", form, "@TUR", CLng(Sayi(tur)), "@ID", CLng(Sayi(id)), "@SIRA", CLng(Sayi(sira)))
        End Function

        '---------------------------------------------------------------- kayıt bilgisi, silme kaydı
        ''' <summary>Who made and last changed a record and when: "K" a card (by a_id), "H" a document (by a_tur and a_id); the times where the table keeps them apart (a_ctime, a_mtime).</summary>
        Public Sub INFO_GORSER(ByVal tablo As String, ByVal tip As String, ByVal tur As Object, ByVal id As Object)
            Dim sql As String = "SELECT * FROM " & tablo & " WHERE a_id = @ID"
            Dim t As DataTable
            If UCase(tip) = "H" Then
                t = Sorgu(sql & " AND a_tur = @TUR", "@ID", CLng(Sayi(id)), "@TUR", CLng(Sayi(tur)))
            Else
                t = Sorgu(sql, "@ID", CLng(Sayi(id)))
            End If
            If t.Rows.Count = 0 Then MKUTU("Kayıt bulunamadı.", "T", "Bilgi") : Exit Sub
            MKUTU("Oluşturan : " & Kullanici_Adi(NULA(t, 0, "a_cuser")) & "  " & TTAR.KTAR(NULA(t, 0, "a_cdate")) & " " & NULA(t, 0, "a_ctime") & vbCrLf &
                  "Değiştiren : " & Kullanici_Adi(NULA(t, 0, "a_muser")) & "  " & TTAR.KTAR(NULA(t, 0, "a_mdate")) & " " & NULA(t, 0, "a_mtime"), "T", "Kayıt Bilgisi")
        End Sub

        Private Function Kullanici_Adi(ByVal id As String) As String
            If Val(id) = 0 Then Return id
            Dim ad As String = VT_BILGI("tbl_user", "a_id", "a_adi", CLng(Val(id)))
            Return If(ad = "", id, ad)
        End Function

        ''' <summary>Writes a deleted or cancelled document to the firm's record log (kaylog, which A_KAYLOG lists) with the user, the day and the time.</summary>
        Public Sub Sil_Log(ByVal modul As String, ByVal islem As String, ByVal tur As Object, ByVal id As Object, ByVal kod As String, ByVal belge_no As String, ByVal tur_adi As String, ByVal aciklama As String)
            Kos("INSERT INTO " & KUL.tfrm & "kaylog (a_sistem, a_islem, a_tur, a_id, a_kod, a_belge, a_adi, a_notlar, a_userid, a_starih, a_ssaat) VALUES (@MODUL, @ISLEM, @TUR, @ID, @KOD, @BNO, @TURADI, @ACK, @USER, @TARIH, @SAAT)",
                "@MODUL", modul, "@ISLEM", islem, "@TUR", CLng(Sayi(tur)), "@ID", CLng(Sayi(id)), "@KOD", Metin(kod), "@BNO", Metin(belge_no),
                "@TURADI", Metin(tur_adi), "@ACK", Metin(aciklama), "@USER", CLng(Val(KUL.KOD)), "@TARIH", Date.Today, "@SAAT", Date.Now.ToString("HH:mm:ss"))
        End Sub

        ''' <summary>The customer may be used: its card exists, is not blocked (a_bloke) and not passive (a_akpas); else a message and False.</summary>
        Public Function CariIslemKontrol(ByVal cari_id As Object, ByVal tur As Object) As Boolean
            Dim t As DataTable = Sorgu("SELECT a_kod, a_adi, a_bloke, a_akpas FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", CLng(Sayi(cari_id)))
            If t.Rows.Count = 0 Then MKUTU("Cari kart bulunamadı.", "T", "Uyarı") : Return False
            If NULN(t, 0, "a_bloke") <> 0 OrElse NULA(t, 0, "a_akpas") = XL_Pasif Then
                MKUTU(NULA(t, 0, "a_kod") & " " & NULA(t, 0, "a_adi") & " carisi ile işlem yapılamaz.", "T", "Uyarı")
                Return False
            End If
            Return True
        End Function

        '---------------------------------------------------------------- barkod
        ''' <summary>A new in-store EAN-13 (prefix 2) that no stock card of the firm uses yet.</summary>
        Public Function BARKOD_URET(ByVal tip As String) As String
            Dim r As New Random
            For deneme As Integer = 1 To 1000
                Dim govde As String = "2" & r.Next(0, 1000000).ToString("000000") & r.Next(0, 100000).ToString("00000")
                Dim toplam As Integer = 0
                For i As Integer = 0 To 11
                    toplam += CInt(govde.Substring(i, 1)) * If(i Mod 2 = 0, 1, 3)
                Next
                Dim kod As String = govde & ((10 - toplam Mod 10) Mod 10).ToString
                If Sorgu("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_barkod = @KOD OR a_kod = @KOD", "@KOD", kod).Rows.Count = 0 Then Return kod
            Next
            Return ""
        End Function

        '---------------------------------------------------------------- yazdırma
        ''' <summary>
        ''' The VAT bases of a document's print rows (tbl_fatklm of the user): up to five rates with their base (a_kmN,
        ''' the line totals without VAT) and VAT (a_ktN), written onto every row of the document; a_aratoplam is the sum of the bases.
        ''' </summary>
        Public Sub kdv_matrahlari(ByVal tur As Object, ByVal id As Object)
            Dim prm() As Object = {"@TUR", CLng(Sayi(tur)), "@ID", CLng(Sayi(id)), "@USER", CLng(Val(KUL.KOD))}
            Dim t As DataTable = Sorgu("SELECT a_kdv, SUM(a_tutar - COALESCE(a_kdvtut, 0)) AS matrah, SUM(a_kdvtut) AS kdv FROM tbl_fatklm" &
                                       " WHERE a_tur = @TUR AND a_id = @ID AND a_user = @USER GROUP BY a_kdv ORDER BY a_kdv", prm)
            Dim sql As String = "UPDATE tbl_fatklm SET "
            Dim deger As New List(Of Object)(prm)
            Dim ara As Double = 0
            For i As Integer = 1 To 5
                Dim satir As Integer = i - 1
                sql &= "a_ko" & i & " = @KO" & i & ", a_km" & i & " = @KM" & i & ", a_kt" & i & " = @KT" & i & ", "
                deger.AddRange({"@KO" & i, NULD(t, satir, "a_kdv"), "@KM" & i, kurus(NULD(t, satir, "matrah"), 2), "@KT" & i, kurus(NULD(t, satir, "kdv"), 2)})
                ara += NULD(t, satir, "matrah")
            Next
            sql &= "a_aratoplam = @ARA WHERE a_tur = @TUR AND a_id = @ID AND a_user = @USER"
            deger.AddRange({"@ARA", kurus(ara, 2)})
            Kos(sql, deger.ToArray)
        End Sub

    End Module
End Namespace
