Imports eyaz.eyazdll4

Partial Public Class A_DEVIR

    ''' <summary>
    ''' Lists the databases that the transfer can read from (ComboBox5) and write to (ComboBox6):
    ''' the program's own (B_SQL) first, then every target connection that tbl_firmaaktar keeps
    ''' for a firm (a_hadi, a_hsql). BAG_LISTE(n, 1) holds the name and BAG_LISTE(n, 2) the stored
    ''' connection text of item n - 1, as Button1 and the firm lists read them.
    ''' </summary>
    Private Sub A_DEVIR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim T As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT DISTINCT a_hadi, a_hsql FROM tbl_firmaaktar WHERE a_hsql IS NOT NULL AND a_hsql <> @BOS ORDER BY a_hadi", "@BOS", "")
        ReDim BAG_LISTE(T.Rows.Count + 1, 2)
        BAG_LISTE(1, 1) = "Geçerli Veritabanı"
        BAG_LISTE(1, 2) = B_SQL
        For i As Integer = 0 To T.Rows.Count - 1
            BAG_LISTE(i + 2, 1) = NULA(T, i, "a_hadi")
            BAG_LISTE(i + 2, 2) = NULA(T, i, "a_hsql")
        Next
        ComboBox5.Items.Clear()
        ComboBox6.Items.Clear()
        For i As Integer = 1 To T.Rows.Count + 1
            ComboBox5.Items.Add(BAG_LISTE(i, 1))
            ComboBox6.Items.Add(BAG_LISTE(i, 1))
        Next
        ComboBox5.SelectedIndex = 0
        ComboBox6.SelectedIndex = 0
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>The dialog's second button closes it; Devir_Basla disables it with Button1 while the transfer runs.</summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds one line to the transfer report (ListBox1) from any thread; the list is sorted, so
    ''' each line starts with the number from SatNo.
    ''' </summary>
    Public Sub SetText(ByVal [text] As String)
        If ListBox1.InvokeRequired Then
            ListBox1.Invoke(New SetTextCallback(AddressOf SetText), New Object() {[text]})
        Else
            ListBox1.Items.Add([text])
        End If
    End Sub

    ''' <summary>Shows the step now running in the form's caption, from any thread.</summary>
    Public Sub SetText2(ByVal [text] As String)
        If Me.InvokeRequired Then
            Me.Invoke(New SetTextCallback2(AddressOf SetText2), New Object() {[text]})
        Else
            Me.Text = "Devir İşlemleri : " & [text]
        End If
    End Sub

    ''' <summary>
    ''' The next line number of the report: Button1 sets LNum to 9999, so lines are numbered from
    ''' 10000 on and keep their order in the sorted list.
    ''' </summary>
    Public Function SatNo() As String
        LNum += 1
        Return LNum.ToString
    End Function

    ''' <summary>
    ''' Before the transfer: when the new firm already holds cards in YF &amp; tablo, the report says so
    ''' and ANAHTAR stops the transfer. As with the customer check beside it, card 1 (the default card
    ''' that a new firm is given, such as its cash box 01) does not count.
    ''' </summary>
    Private Sub Kontrol(ByVal tablo As String, ByVal metin As String)
        Dim RSec As DataTable = SQL_TABLO(YBAG, "SELECT COUNT(a_id) AS ADET FROM " & YF & tablo & " WHERE (a_id > 1)", "veri", False, False, False)
        If NULN(RSec, 0, "ADET") > 0 Then
            ANAHTAR = True
            SetText(SatNo() & " Devrin Yapılacağı Yeni Firmada Tanımlı " & metin & " Kayıtları Var")
        End If
    End Sub

    ''' <summary>
    ''' Copies the rows of the old database's table Kaynak (EBAG) that Sart selects into the new
    ''' database's table Hedef (YBAG), with the columns that Hedef has. Kimlikli writes the ids of an
    ''' identity column as they are. Returns the number of rows written.
    ''' </summary>
    Private Function Satir_Aktar(ByVal Kaynak As String, ByVal Hedef As String, ByVal Sart As String, ByVal metin As String, ByVal Kimlikli As Boolean, ByVal ParamArray Prm() As Object) As Long
        Dim ComA As String = Alan_Adlari(YBAG, Hedef)
        If ComA = "" Then
            SetText(SatNo() & " " & metin & " " & Hedef & " tablosu bulunamıyor.")
            Return 0
        End If
        Dim Tablo2 As DataTable
        Try
            Tablo2 = Global.SqlServer.Veritabani.Tablo(EBAG, "SELECT " & ComA & " FROM " & Kaynak & Sart, Prm)
        Catch ex As Exception
            SetText(SatNo() & " " & metin & " " & Kaynak & " okunamadı: " & ex.Message)
            Return 0
        End Try
        Dim Degerler As String = ""
        For k As Integer = 0 To Tablo2.Columns.Count - 1
            Degerler &= If(k = 0, "", ", ") & "@P" & k
        Next
        Dim Sorgu As String = "INSERT INTO " & Hedef & " (" & ComA & ") VALUES (" & Degerler & ")"
        If Kimlikli Then Sorgu = "SET IDENTITY_INSERT " & Hedef & " ON; " & Sorgu & "; SET IDENTITY_INSERT " & Hedef & " OFF"
        Dim Yazilan As Long = 0
        For Dsay As Integer = 0 To Tablo2.Rows.Count - 1
            SetText2(metin & " : " & Dsay + 1 & "/" & Tablo2.Rows.Count)
            Dim P(Tablo2.Columns.Count * 2 - 1) As Object
            For k As Integer = 0 To Tablo2.Columns.Count - 1
                P(k * 2) = "@P" & k
                P(k * 2 + 1) = Tablo2.Rows(Dsay)(k)
            Next
            Try
                Global.SqlServer.Veritabani.Calistir(YBAG, Sorgu, P)
                Yazilan += 1
            Catch ex As Exception
                SetText(SatNo() & " " & metin & " " & Hedef & " satır yazılamadı: " & ex.Message)
                Exit For
            End Try
        Next
        Return Yazilan
    End Function

    ''' <summary>Empties the new firm's table and copies the old firm's table into it (firm tables, EF to YF).</summary>
    Public Sub Aktarim(ByVal tablo As String, ByVal metin As String)
        Aktarim_Yap(tablo, metin, False)
    End Sub

    ''' <summary>The same as Aktarim for tables whose a_id is an identity column: the ids are kept.</summary>
    Public Sub Aktarim_Ident(ByVal tablo As String, ByVal metin As String)
        Aktarim_Yap(tablo, metin, True)
    End Sub

    ''' <summary>The same as Aktarim_Ident: the rows keep their ids, which other tables point at.</summary>
    Public Sub AktarimIDD(ByVal tablo As String, ByVal metin As String)
        Aktarim_Yap(tablo, metin, True)
    End Sub

    Private Sub Aktarim_Yap(ByVal tablo As String, ByVal metin As String, ByVal Kimlikli As Boolean)
        SetText2(metin & " Kartları Temizleniyor.")
        SQL_KOS(YBAG, "DELETE FROM " & YF & tablo, False)
        SetText2(metin & " Kartları Aktarılıyor.")
        Satir_Aktar(EF & tablo, YF & tablo, "", metin, Kimlikli)
    End Sub

    ''' <summary>
    ''' Gives the users the same rights on the new firm as on the old one: the new firm's rows of
    ''' tablo (tbl_userfrm) are replaced by the old firm's, with a_firma set to the new firm.
    ''' </summary>
    Private Sub Aktarim_F_Yetki(ByVal tablo As String, ByVal EskiFirma As Integer, ByVal YeniFirma As Integer)
        Dim ComA As String = Alan_Adlari(YBAG, tablo)
        If ComA = "" Then
            SetText(SatNo() & " Kullanıcı Firma Yetkileri " & tablo & " tablosu bulunamıyor.")
            Exit Sub
        End If
        Dim T As DataTable = Global.SqlServer.Veritabani.Tablo(EBAG, "SELECT " & ComA & " FROM " & tablo & " WHERE a_firma = @FIRMA", "@FIRMA", EskiFirma)
        Global.SqlServer.Veritabani.Calistir(YBAG, "DELETE FROM " & tablo & " WHERE a_firma = @FIRMA", "@FIRMA", YeniFirma)
        For i As Integer = 0 To T.Rows.Count - 1
            Dim Degerler As String = ""
            Dim P(T.Columns.Count * 2 - 1) As Object
            For k As Integer = 0 To T.Columns.Count - 1
                Degerler &= If(k = 0, "", ", ") & "@P" & k
                P(k * 2) = "@P" & k
                P(k * 2 + 1) = If(T.Columns(k).ColumnName.ToLowerInvariant = "a_firma", CObj(YeniFirma), T.Rows(i)(k))
            Next
            Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO " & tablo & " (" & ComA & ") VALUES (" & Degerler & ")", P)
        Next
        SetText(SatNo() & " Kullanıcı Firma Yetkileri Aktarıldı.")
    End Sub

    ''' <summary>The customer call notes (cari_telgor) go over to the new firm.</summary>
    Private Sub CariTelefon_Aktar()
        SQL_KOS(YBAG, "DELETE FROM " & YF & "cari_telgor", False)
        Satir_Aktar(EF & "cari_telgor", YF & "cari_telgor", "", "Cari Görüşmeler", False)
    End Sub

    ''' <summary>
    ''' Personnel entitlements (perhak): for each person and kind, the total before the transfer date
    ''' becomes one carry-over row on the new period's first day; later rows, and later payment
    ''' vouchers, go over as they are.
    ''' </summary>
    Private Sub Personel_HakOdeme_Devri()
        Dim Tarih As Date = Devir_Tarihi()
        Dim T As DataTable
        Try
            T = Global.SqlServer.Veritabani.Tablo(EBAG, "SELECT a_tur, a_pid, SUM(a_tutar) AS TOPLAM FROM " & EF & "perhak WHERE a_tarih < @TARIH GROUP BY a_tur, a_pid ORDER BY a_pid, a_tur", "@TARIH", Tarih)
        Catch ex As Exception
            SetText(SatNo() & " Personel HakEdiş " & EF & "perhak tablosu bulunamıyor.")
            Exit Sub
        End Try
        SQL_KOS(YBAG, "DELETE FROM " & YF & "perhak", False)
        For i As Integer = 0 To T.Rows.Count - 1
            SetText2("Personel HakEdiş Devri 1/2 :" & i + 1 & "/" & T.Rows.Count)
            If NULD(T, i, "TOPLAM") = 0 Then Continue For
            Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO " & YF & "perhak (a_tur, a_id, a_aciklama, a_pid, a_tarih, a_tutar) VALUES (@TUR, @ID, @ACK, @PID, @TARIH, @TUTAR)",
                                                 "@TUR", NULN(T, i, "a_tur"), "@ID", -NULN(T, i, "a_pid"), "@ACK", "Devir", "@PID", NULN(T, i, "a_pid"),
                                                 "@TARIH", TTAR.TR2UK(KUL.btar), "@TUTAR", NULD(T, i, "TOPLAM"))
        Next
        Satir_Aktar(EF & "perhak", YF & "perhak", " WHERE a_tarih >= @TARIH", "Personel HakEdiş Devri 2/2", False, "@TARIH", Tarih)
        ' The payment vouchers of the new period (31, 32, 81, as Personel_Islem_Toplu writes them); the
        ' cash movements written with them go over with the cash box's own.
        Satir_Aktar(EFd & "nakitgc", YFd & "nakitgc", " WHERE a_tur IN (31, 32, 81) AND a_tarih >= @TARIH", "Personel Ödeme Devri", False, "@TARIH", Tarih)
    End Sub

    ''' <summary>
    ''' Stock quantities: for each warehouse, the quantity of every stock moved before the transfer
    ''' date (entries less exits in stkhdet) opens the new period on one carry-over entry slip (type
    ''' 9, 'G'), or for a negative quantity on an exit slip (type 5, 'C'), numbered from 1 in the new
    ''' period. Later slips are carried by Fatura_Devir, which negates their ids, so the two never meet.
    ''' </summary>
    Private Sub Stok_Devir_Fisi()
        Dim T As DataTable = Global.SqlServer.Veritabani.Tablo(EBAG,
            "SELECT a_ambar_id, a_stok_id, SUM(CASE WHEN a_gc = 'G' THEN a_mik ELSE 0 END) - SUM(CASE WHEN a_gc = 'C' THEN a_mik ELSE 0 END) AS MIKTAR" &
            " FROM " & EFd & "stkhdet WHERE a_tarih < @TARIH GROUP BY a_ambar_id, a_stok_id ORDER BY a_ambar_id, a_stok_id", "@TARIH", Devir_Tarihi())
        Dim Fis As New Dictionary(Of String, Long)
        Dim Sira As New Dictionary(Of String, Long)
        For i As Integer = 0 To T.Rows.Count - 1
            SetText2("Stok Devir :" & i + 1 & "/" & T.Rows.Count)
            Dim Miktar As Double = NULD(T, i, "MIKTAR")
            If Miktar = 0 Then Continue For
            Dim Ambar As Long = NULN(T, i, "a_ambar_id")
            Dim Tur As Integer = If(Miktar > 0, 9, 5)
            Dim GC As String = If(Miktar > 0, "G", "C")
            Dim Anahtar As String = Tur & "/" & Ambar
            If Not Fis.ContainsKey(Anahtar) Then
                Dim M As DataTable = Global.SqlServer.Veritabani.Tablo(YBAG, "SELECT MAX(a_id) AS ENBUYUK FROM " & YFd & "stkhmas WHERE a_tur = @TUR", "@TUR", Tur)
                Fis(Anahtar) = Math.Max(NULN(M, 0, "ENBUYUK"), 0) + 1
                Sira(Anahtar) = 0
                Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO " & YFd & "stkhmas (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin)" &
                    " VALUES (@GC, @TUR, @ID, @NO, @NO, @ACK, @TARIH, 0, @AMBAR, 0, 0, 0, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT, 0, 0)",
                    "@GC", GC, "@TUR", Tur, "@ID", Fis(Anahtar), "@NO", Fis(Anahtar).ToString, "@ACK", If(Tur = 9, "Devir Giriş Fişi", "Devir Çıkış Fişi"), "@TARIH", TTAR.TR2UK(KUL.btar), "@AMBAR", Ambar,
                    "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString)
            End If
            Sira(Anahtar) += 1
            Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO " & YFd & "stkhdet (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin)" &
                " VALUES (@GC, @TUR, @ID, @SIRA, @TARIH, 0, @STOK, @AMBAR, @MIK, 0, 0, 0, 0, 0, 0, @ACK, 0, 0)",
                "@GC", GC, "@TUR", Tur, "@ID", Fis(Anahtar), "@SIRA", Sira(Anahtar), "@TARIH", TTAR.TR2UK(KUL.btar), "@STOK", NULN(T, i, "a_stok_id"), "@AMBAR", Ambar,
                "@MIK", Math.Abs(Miktar), "@ACK", If(Tur = 9, "Devir Girişi", "Devir Çıkışı"))
        Next
    End Sub

    ''' <summary>
    ''' Cash boxes: the balance of each box before the transfer date becomes its carry-over entry
    ''' (29 'G' debit or 30 'C' credit, a_yer KASA-DEVİR, id the box id negated), as the cash card
    ''' writes it; later cash movements go over as they are.
    ''' </summary>
    Private Sub Kasa_Devir_Fisi()
        Nakit_Devir("kasa", "a_kasa_id", "29, 30, 114, 115", 29, 30, "K-DEVİR001", "KASA-DEVİR", "Kasa Devir İşlemi", "Kasa Devir")
    End Sub

    ''' <summary>
    ''' The same for the bank accounts: 27 'G' / 28 'C', a_yer BANKA-DEVİR, as BANKA writes it. A card sale (65) is
    ''' left out of the balance, as the maintenance's bank totals and the bank statement leave it: its money reaches the
    ''' bank as the collection (97) that copies it.
    ''' </summary>
    Private Sub Banka_Devir_Fisi()
        Nakit_Devir("banka", "a_banka_id", "25, 26, 27, 28, 65, 66, 67, 68, 74, 77, 79, 85, 86, 90, 91, 97", 27, 28, "B-DEVİR001", "BANKA-DEVİR", "Banka Devir İşlemi", "Banka Devir")
    End Sub

    Private Sub Nakit_Devir(ByVal Kart As String, ByVal Kolon As String, ByVal Turler As String, ByVal BorcTur As Integer, ByVal AlacakTur As Integer, ByVal BelgeNo As String, ByVal Yer As String, ByVal Aciklama As String, ByVal metin As String)
        Dim Tarih As Date = Devir_Tarihi()
        SQL_KOS(YBAG, "UPDATE " & YF & Kart & " SET a_abakiye = 0, a_bbakiye = 0, a_bakiye = 0, a_bakiyetur = N''", False)
        Dim T As DataTable = Global.SqlServer.Veritabani.Tablo(EBAG,
            "SELECT " & Kolon & " AS KART, SUM(CASE WHEN a_gc = 'G' THEN a_mebla ELSE 0 END) AS BORC, SUM(CASE WHEN a_gc = 'C' THEN a_mebla ELSE 0 END) AS ALACAK" &
            " FROM " & EFd & "nakitgc WHERE a_tur IN (" & Turler & ") AND a_tur <> 65 AND a_tarih < @TARIH GROUP BY " & Kolon, "@TARIH", Tarih)
        For i As Integer = 0 To T.Rows.Count - 1
            SetText2(metin & " 1/2 :" & i + 1 & "/" & T.Rows.Count)
            Dim ID As Long = NULN(T, i, "KART")
            If ID = 0 Then Continue For
            Dim Fark As Double = NULD(T, i, "BORC") - NULD(T, i, "ALACAK")
            Global.SqlServer.Veritabani.Calistir(YBAG, "DELETE FROM " & YFd & "nakitgc WHERE a_tur IN (@BT, @AT) AND a_id = @YER AND " & Kolon & " = @ID", "@BT", BorcTur, "@AT", AlacakTur, "@YER", -ID, "@ID", ID)
            If Fark = 0 Then Continue For
            Dim Tur As Integer = If(Fark > 0, BorcTur, AlacakTur)
            Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO " & YFd & "nakitgc (a_tur, a_id, a_gc, " & Kolon & ", a_islemno, a_belgeno, a_ref_id, a_tarih, a_vtarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_did, a_dtut, a_dkur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)" &
                " VALUES (@TUR, @YER, @GC, @ID, @BNO, @BNO, 0, @TARIH, @TARIH, @ACK, @MEBLA, @YERAD, @TUR, @YER, 0, @MEBLA, 1, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT)",
                "@TUR", Tur, "@YER", -ID, "@GC", If(Fark > 0, "G", "C"), "@ID", ID, "@BNO", BelgeNo, "@TARIH", TTAR.TR2UK(KUL.btar),
                "@ACK", Aciklama & If(Fark > 0, " (Borç) ", " (Alacak) "), "@MEBLA", Math.Abs(Fark), "@YERAD", Yer,
                "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString)
            Global.SqlServer.Veritabani.Calistir(YBAG, "UPDATE " & YF & Kart & " SET a_bbakiye = @B, a_abakiye = @A, a_bakiye = @BAK, a_bakiyetur = @BT WHERE a_id = @ID",
                "@B", If(Fark > 0, Fark, 0), "@A", If(Fark < 0, -Fark, 0), "@BAK", Math.Abs(Fark), "@BT", If(Fark > 0, "B", "A"), "@ID", ID)
        Next
        Satir_Aktar(EFd & "nakitgc", YFd & "nakitgc", " WHERE a_tur IN (" & Turler & ") AND a_tarih >= @TARIH", metin & " 2/2", False, "@TARIH", Tarih)
    End Sub

    ''' <summary>
    ''' Accounting: the balance of every account before the transfer date goes into one opening
    ''' voucher (type 48, as MUH_KAPAFIS writes it) on the new period's first day; later vouchers go
    ''' over as they are.
    ''' </summary>
    Private Sub Muhasebe_Devir()
        Dim Tarih As Date = Devir_Tarihi()
        Dim T As DataTable = Global.SqlServer.Veritabani.Tablo(EBAG,
            "SELECT a_kod, SUM(a_borc) AS BORC, SUM(a_alacak) AS ALACAK FROM " & EFd & "muhdet WHERE a_tarih < @TARIH GROUP BY a_kod ORDER BY a_kod", "@TARIH", Tarih)
        If T.Rows.Count > 0 Then
            Dim F As Long = TSAY.donemMAX_FIS_MUH(YBAG, 48, 1, YFd)
            Dim TopB As Double = 0, TopA As Double = 0, Sira As Long = 0
            For i As Integer = 0 To T.Rows.Count - 1
                SetText2("Muhasebe Devir 1/2 :" & i + 1 & "/" & T.Rows.Count)
                Dim Fark As Double = Math.Round(NULD(T, i, "BORC") - NULD(T, i, "ALACAK"), 2)
                If Fark = 0 Then Continue For
                Sira += 1
                Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO " & YFd & "muhdet (a_tur, a_id, a_sira, a_tarih, a_kod, a_ack, a_borc, a_alacak, a_bloke, a_kesin) VALUES (48, @ID, @SIRA, @TARIH, @KOD, N'Açılış Kaydı', @B, @A, 0, 0)",
                    "@ID", F, "@SIRA", Sira, "@TARIH", TTAR.TR2UK(KUL.btar), "@KOD", NULA(T, i, "a_kod"), "@B", If(Fark > 0, Fark, 0), "@A", If(Fark < 0, -Fark, 0))
                If Fark > 0 Then TopB += Fark Else TopA -= Fark
            Next
            Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO " & YFd & "muhmas (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin)" &
                " VALUES (48, @ID, @NO, @NO, N'Açılış Fişi', @TARIH, 0, @B, @A, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT, 0, 0)",
                "@ID", F, "@NO", F.ToString, "@TARIH", TTAR.TR2UK(KUL.btar), "@B", TopB, "@A", TopA,
                "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString)
        End If
        Satir_Aktar(EFd & "muhmas", YFd & "muhmas", " WHERE a_tarih >= @TARIH", "Muhasebe Devir 2/2", False, "@TARIH", Tarih)
        Satir_Aktar(EFd & "muhdet", YFd & "muhdet", " WHERE a_tarih >= @TARIH", "Muhasebe Devir 2/2", False, "@TARIH", Tarih)
    End Sub

    ''' <summary>The firm's cheque/note slips of the older module (bordro, its lines and its history) go over to the new firm.</summary>
    Private Sub CekSenet_Devir()
        For Each tablo As String In New String() {"bordro", "bordrodetay", "bordroseyir"}
            Aktarim(tablo, " Çek Senet " & tablo & " ")
        Next
    End Sub

    ''' <summary>Every open cheque and note card is created again in the new period; no card is left out.</summary>
    Private Sub Yeni_CekSenet_DevirX()
        Yeni_CekSenet_Devir("")
    End Sub

    ''' <summary>Offers dated on or after the transfer date, with their lines, go over to the new firm.</summary>
    Private Sub Teklif_Devir()
        Dim Tarih As Date = Devir_Tarihi()
        SQL_KOS(YBAG, "DELETE FROM " & YF & "teklifdet", False)
        SQL_KOS(YBAG, "DELETE FROM " & YF & "teklifmas", False)
        Satir_Aktar(EF & "teklifmas", YF & "teklifmas", " WHERE a_tarih >= @TARIH", "Teklif Devir 1/2", False, "@TARIH", Tarih)
        Satir_Aktar(EF & "teklifdet", YF & "teklifdet", " WHERE EXISTS (SELECT m.a_id FROM " & EF & "teklifmas m WHERE m.a_tarih >= @TARIH AND m.a_tur = " & EF & "teklifdet.a_tur AND m.a_id = " & EF & "teklifdet.a_id)", "Teklif Devir 2/2", False, "@TARIH", Tarih)
    End Sub

    ''' <summary>Dev_Tar (dd.MM.yyyy, from Ttextbox1) as a date.</summary>
    Private Function Devir_Tarihi() As Date
        Dim Tarih As Date
        If Not Date.TryParse(Dev_Tar, New Globalization.CultureInfo("tr-TR"), Globalization.DateTimeStyles.None, Tarih) Then Tarih = Date.MinValue
        Return Tarih.Date
    End Function
End Class
