' Builds and shows the stock reports of this form. Button1 matches the translated report name in
' ComboBox4 and calls one builder for each report family. Each builder puts together SQL from the
' table prefixes KUL.tper and KUL.tfrm, the shared filter strings and the helper filters. Values
' for those filters go into a list that holds parameter names and values in turn. The builder then
' hands either the query or a table it has already filled to Rapor_Goster, which runs the query if
' needed, adds company and date columns, and opens the report file in an FR_Goster child of
' genel.F_ANA. Several builders work on the rows in code first, computing prices, running balances
' or average costs.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_stok
    Inherits System.Windows.Forms.Form

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it and frees its controls.
        Me.Dispose()
    End Sub

    ''' <summary>Raporla: kriter süzgeçleri kurar, ComboBox4'te seçilen raporun hazırlayıcısını çalıştırır.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The builders read filter strings such as stok, grup, hareket and depo_har, so kriter
        ' must run before any of them.
        kriter()
        ' Each case text goes through Sozlukde_Bul, so the match works in the current language. If
        ' no case matches, nothing is shown.
        Select Case ComboBox4.Text
            ' Hareketler and Detaylar share one query and differ only in report file and sort
            ' order.
            Case Sozlukde_Bul("Stok Hareketleri", L_LISAN) : R_Stok_Hareketleri("r_stokhar.frx")
            Case Sozlukde_Bul("Stok Detayları", L_LISAN) : R_Stok_Hareketleri("r_stokdetay.frx")
            Case Sozlukde_Bul("Stok Toplamları", L_LISAN) : R_Stok_Toplamlari()
            Case Sozlukde_Bul("Stok Toplamları Depolu", L_LISAN) : R_Stok_Toplamlari_Depolu("r_stoktopdep.frx")
            Case Sozlukde_Bul("Stok Toplamları Depolu Geniş", L_LISAN) : R_Stok_Toplamlari_Depolu("r_stoktopdepg.frx")
            Case Sozlukde_Bul("Stok Kart Listesi", L_LISAN) : R_Stok_Kart_Listesi()
            Case Sozlukde_Bul("Stok Kart Listesi Özel", L_LISAN) : R_Stok_Kart_Listesi(True)
            Case Sozlukde_Bul("Stok Sayım Raporu", L_LISAN) : R_Stok_Sayim()
            ' Both names lead to the same call and to r_stokenv.frx.
            Case Sozlukde_Bul("Stok Envanter", L_LISAN), Sozlukde_Bul("Stok Envanter Depolu Geniş", L_LISAN) : R_Stok_Envanter(False)
            Case Sozlukde_Bul("Stok Envanter İki Tarih Arası", L_LISAN) : R_Stok_Envanter(True)
            Case Sozlukde_Bul("Minimum  Altındaki Stoklar", L_LISAN) : R_Stok_Min_Max(True)
            Case Sozlukde_Bul("Maksimum Üstündeki Stoklar", L_LISAN) : R_Stok_Min_Max(False)
            Case Sozlukde_Bul("Stok Fiyat Listesi", L_LISAN) : R_Stok_Fiyat_Listesi()
            Case Sozlukde_Bul("Stok Fiyat Etiketi", L_LISAN) : R_Stok_Fiyat_Etiketi()
            Case Sozlukde_Bul("Stok Envanter Depolu", L_LISAN) : R_Stok_Envanter_Depolu(False)
            Case Sozlukde_Bul("Stok Envanter Gruplu Depolu", L_LISAN) : R_Stok_Envanter_Depolu(True)
            Case Sozlukde_Bul("Stok Durum Raporu (Günlük)", L_LISAN) : R_Stok_Durum(False)
            Case Sozlukde_Bul("Stok Durum Raporu (Aylık)", L_LISAN) : R_Stok_Durum(True)
            Case Sozlukde_Bul("Stok Toplamı KDVsiz", L_LISAN) : R_Stok_Toplami_KDVsiz()
            ' These four reports share one average-cost calculation limited to the date range.
            ' Only the weighted-average report below takes every movement up to the end date.
            Case Sozlukde_Bul("Stok Değer Raporu", L_LISAN) : R_Stok_Ortalama(True, "r_stokdeger.frx")
            Case Sozlukde_Bul("Stok Çıkışı Kar/Zarar", L_LISAN) : R_Stok_Ortalama(True, "r_stokcikkar.frx")
            Case Sozlukde_Bul("Stok Maliyet Raporu", L_LISAN) : R_Stok_Ortalama(True, "r_stokmalrap.frx")
            Case Sozlukde_Bul("Stok Brüt Karlılık Raporu", L_LISAN) : R_Stok_Ortalama(True, "r_stokbrutkar.frx")
            Case Sozlukde_Bul("Stok Değeri Ağırlıklı Ortalama", L_LISAN) : R_Stok_Ortalama(False, "r_stokagort.frx")
            Case Sozlukde_Bul("Stok Ekstra Raporu", L_LISAN) : R_Stok_Hareketleri("r_stokekstre.frx")
            Case Sozlukde_Bul("Stok Giriş/Çıkış Miktarları", L_LISAN) : R_Stok_Giris_Cikis(False)
            Case Sozlukde_Bul("Stok Miktarları İki Tarih Arası", L_LISAN) : R_Stok_Giris_Cikis(True)
            Case Sozlukde_Bul("Stok Maliyetlendirme Raporu", L_LISAN) : R_Maliyetlendirme()
            Case Sozlukde_Bul("Stok Yeterlilik", L_LISAN) : R_Stok_Yeterlilik()
            ' This report uses the Maliyet procedure one row at a time instead of a single query.
            Case Sozlukde_Bul("Satış Kar/Zarar Raporu", L_LISAN) : Satis_Kar_Zarar_Hesapla()
        End Select
    End Sub

    ''' <summary>Stok kartının süzgeçleri (kriter): kod, ad, tür, birim, durum, yazar kasa ismi, gruplar.</summary>
    Private Function Kart_Suzgec() As String
        ' Callers add this after WHERE (1 = 1). The card filters are applied in a fixed order, and
        ' the group filters come last.
        Return stok & stokadi & stokaadi & sturu & sbirimi & durum & ykkisim & grup & grup2 & grup3 & grup4 & grup5 & grup6
    End Function

    ''' <summary>ComboBox3'te seçilen karşılaştırma: alan, TextBox4'teki miktarla (parametre @MIK) karşılaştırılır.</summary>
    Private Function Miktar_Suzgec(ByVal Alan As String, ByVal Prm As List(Of Object)) As String
        ' Op stays empty when ComboBox3 shows none of the six translated comparison texts.
        Dim Op As String = ""
        Select Case ComboBox3.Text
            Case Sozlukde_Bul("Eşit", L_LISAN) : Op = "="
            Case Sozlukde_Bul("Küçük", L_LISAN) : Op = "<"
            Case Sozlukde_Bul("Büyük", L_LISAN) : Op = ">"
            Case Sozlukde_Bul("Küçük Eşit", L_LISAN) : Op = "<="
            Case Sozlukde_Bul("Büyük Eşit", L_LISAN) : Op = ">="
            Case Sozlukde_Bul("Eşit Değil", L_LISAN) : Op = "<>"
        End Select
        ' Without an operator, no parameter is added, so @MIK is only in the list when the query
        ' uses it.
        If Op = "" Then Return ""
        ' The list holds each name followed by its value. Val turns non-numeric text into 0.
        Prm.AddRange({"@MIK", Val(TextBox4.Text)})
        ' For example, "Büyük" with 5 in TextBox4 gives " AND (ISNULL(<Alan>, 0) > @MIK)" with
        ' @MIK = 5, so a null quantity is compared as 0.
        Return " AND (ISNULL(" & Alan & ", 0) " & Op & " @MIK)"
    End Function

    ''' <summary>Şube süzgeci (maliyetlendirme gibi): seçilen şubeler ya da şubesiz hareketler.</summary>
    Private Function Sube_Suzgec(ByVal Alan As String, ByVal Prm As List(Of Object)) As String
        Dim L As New List(Of String)
        ' The selected branch IDs come as one comma-separated string. Blank pieces are skipped.
        For Each P As String In CbM_Sube.X_Secilenler("ID").Split(","c)
            If Trim(P) = "" Then Continue For
            ' Parameter names are numbered by position, so "3,7" gives @SUBE0 = 3 and @SUBE1 = 7.
            L.Add("@SUBE" & L.Count) : Prm.Add(L(L.Count - 1)) : Prm.Add(CLng(Val(P)))
        Next
        ' With nothing selected, only movements that have no branch are kept.
        If L.Count = 0 Then Return " AND (" & Alan & " IS NULL)"
        ' Movements with a null branch are always kept next to the selected branches. For example:
        ' " AND (x IN (@SUBE0, @SUBE1) OR x IS NULL)".
        Return " AND (" & Alan & " IN (" & String.Join(", ", L) & ") OR " & Alan & " IS NULL)"
    End Function

    Private Function Siralama() As String
        ' Only the translated "Stok Adına Göre" text sorts by name; anything else sorts by code.
        ' The column carries the KUL.tfrm prefix, so the query must name the stok table without an
        ' alias.
        If ComboBox2.Text = Sozlukde_Bul("Stok Adına Göre", L_LISAN) Then Return KUL.tfrm & "stok.a_adi"
        Return KUL.tfrm & "stok.a_kod"
    End Function

    ''' <summary>Sorgunun satırlarını rapor dosyasıyla FR_Goster'e verir; başlığa firma ve tarihler eklenir.</summary>
    Private Sub Rapor_Goster(ByVal SQL As String, ByVal Prm As List(Of Object), ByVal Dosya As String, Optional ByVal VERI As DataTable = Nothing)
        FARE(Me, 1)
        ' The query runs only when no table is passed in. Builders that fill their own table pass
        ' an empty SQL string, which is then ignored.
        If VERI Is Nothing Then VERI = SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray())
        VERI.TableName = "VERI"
        ' Every row gets the company name and the raw text of both date boxes, so the report can
        ' print them in its header.
        VERI.Columns.Add("firma", GetType(String)) : VERI.Columns.Add("itar", GetType(String)) : VERI.Columns.Add("star", GetType(String))
        For Each R As DataRow In VERI.Rows
            R("firma") = KUL.FIRAD : R("itar") = TbTarih1.TextBox1.Text : R("star") = TbTarih2.TextBox1.Text
        Next
        Dim F As New FR_Goster
        ' The report gets its data only from VERI.
        F.R_TUR = "DATA" : F.R_DOSYA = Dosya : F.R_VERI = VERI : F.R_SQL = ""
        F.MdiParent = genel.F_ANA : F.Show()
        FARE(Me, 0)
    End Sub

    ''' <summary>Stok Hareketleri / Stok Detayları: tarih aralığındaki giriş çıkış satırları, depo, miktar, fiyat, kdv, iskonto, tutar.</summary>
    Private Sub R_Stok_Hareketleri(ByVal Dosya As String)
        ' P is the prefix for movement tables and F is the prefix for card, depot and stock-level
        ' tables.
        Dim P As String = KUL.tper, F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        ' A direction of 'G' counts as incoming and any other value as outgoing. For example, a
        ' row with a_gc 'G' and a_mik 8 shows a_giren 8 and a_cikan 0.
        Dim SQL As String = "SELECT " & P & "stkhdet.a_tarih, " & P & "maxid.a_adi AS evrak_adi, " & P & "stkhmas.a_bno, " & P & "stkhdet.a_gc, " & F & "ambar.a_adi AS depo_adi," &
            " " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE 0 END AS a_giren," &
            " CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN 0 ELSE " & P & "stkhdet.a_mik END AS a_cikan," &
            " " & P & "stkhdet.a_brmfiy, " & P & "stkhdet.a_kdv, " & P & "stkhdet.a_isk, " & P & "stkhdet.a_tutar, " & P & "stkhdet.a_dtut, " & P & "stkhdet.a_dkur" &
            " FROM " & P & "stkhdet INNER JOIN " & P & "stkhmas ON " & P & "stkhdet.a_tur = " & P & "stkhmas.a_tur AND " & P & "stkhdet.a_id = " & P & "stkhmas.a_id" &
            " INNER JOIN " & F & "stok ON " & P & "stkhdet.a_stok_id = " & F & "stok.a_id" &
            " LEFT JOIN " & P & "maxid ON " & P & "stkhdet.a_tur = " & P & "maxid.a_id AND " & P & "stkhdet.a_gc = " & P & "maxid.a_gc" &
            " LEFT JOIN " & F & "ambar ON " & P & "stkhdet.a_ambar_id = " & F & "ambar.a_id" &
            " WHERE (1 = 1)" & tar_stkhdet & depo_har & Kart_Suzgec() & hareket & Sube_Suzgec(P & "stkhdet.a_sube_id", Prm)
        ' Tür listesinde yalnız fatura, irsaliye ve transfer türleri var: hepsi seçilince, hiç seçilmemiş gibi hiçbir tür
        ' (stok fişleri de) dışarıda kalmaz.
        If CbMs2.Enabled AndAlso CbMs2.X_Secilen_Adet < CbMs2.X_Toplam_Adet Then
            ' The type IDs become numbered parameters @TUR0, @TUR1 and so on, the same way as the
            ' branch filter.
            Dim L As New List(Of String)
            For Each T As String In CbMs2.X_Secilenler("ID").Split(","c)
                If Trim(T) = "" Then Continue For
                L.Add("@TUR" & L.Count) : Prm.Add(L(L.Count - 1)) : Prm.Add(CLng(Val(T)))
            Next
            ' If the split leaves no IDs, no type filter is added.
            If L.Count > 0 Then SQL &= " AND (" & P & "stkhdet.a_tur IN (" & String.Join(", ", L) & "))"
        End If
        ' The currency filter applies only when the currency panel is visible and its checkbox is
        ' ticked.
        If Pnl_Doviz.Visible AndAlso CHB_Doviz.Checked Then
            SQL &= " AND (" & P & "stkhdet.a_did = @DID)"
            Prm.AddRange({"@DID", CLng(Val(CB_Doviz.SelectedValue))})
        End If
        If Dosya = "r_stokdetay.frx" Then
            ' The detail report groups rows by direction first, then by depot, then in the chosen
            ' card order and date.
            SQL &= " ORDER BY " & P & "stkhdet.a_gc DESC, " & F & "ambar.a_adi, " & Siralama() & ", " & P & "stkhdet.a_tarih"
        Else
            SQL &= " ORDER BY " & Siralama() & ", " & P & "stkhdet.a_tarih"
        End If
        Rapor_Goster(SQL, Prm, Dosya)
    End Sub

    ''' <summary>Stok Toplamları: kartların şu anki giren, çıkan, kalan miktarları.</summary>
    Private Sub R_Stok_Toplamlari()
        ' The card's stored giren, cikan and kalan totals are read directly, so the date boxes
        ' have no effect here.
        Dim F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim, " & F & "stok.a_grup1, " & F & "stok.a_grup2," &
            " " & F & "stok.a_giren, " & F & "stok.a_cikan, " & F & "stok.a_kalan, " & F & "stok.a_yazar, " & F & "stok.a_yayinevi" &
            " FROM " & F & "stok WHERE (1 = 1)" & Kart_Suzgec() & hareket & Miktar_Suzgec(F & "stok.a_kalan", Prm) &
            " ORDER BY " & Siralama()
        Rapor_Goster(SQL, Prm, "r_stoktop.frx")
    End Sub

    ''' <summary>Stok Toplamları Depolu (Geniş): depo bazında (stokdeg) giren, çıkan, kalan miktarlar.</summary>
    Private Sub R_Stok_Toplamlari_Depolu(ByVal Dosya As String)
        Dim F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        ' stokdeg gives one row per card per depot, so one card can show once for each depot.
        ' hareketdepo is used here in place of hareket.
        Dim SQL As String = "SELECT " & F & "ambar.a_adi AS depo_adi, " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " " & F & "stok.a_grup1, " & F & "stok.a_grup2, " & F & "stok.a_grup3, " & F & "stok.a_grup4, " & F & "stok.a_yazar, " & F & "stok.a_yayinevi," &
            " " & F & "stokdeg.a_giren, " & F & "stokdeg.a_cikan, " & F & "stokdeg.a_kalan" &
            " FROM " & F & "stokdeg INNER JOIN " & F & "stok ON " & F & "stokdeg.a_id = " & F & "stok.a_id" &
            " INNER JOIN " & F & "ambar ON " & F & "stokdeg.a_ambid = " & F & "ambar.a_id" &
            " WHERE (1 = 1)" & depo1 & Kart_Suzgec() & hareketdepo & Miktar_Suzgec(F & "stokdeg.a_kalan", Prm) &
            " ORDER BY " & F & "ambar.a_adi, " & Siralama()
        Rapor_Goster(SQL, Prm, Dosya)
    End Sub

    ''' <summary>Stok Kart Listesi: seçilen kartların kimlik, grup, birim ve fiyat bilgileri.</summary>
    Private Sub R_Stok_Kart_Listesi(Optional ByVal Ozel As Boolean = False)
        ' The quantity filter on the card's a_kalan is added only for the "Özel" list.
        Dim F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT a_kod, a_adi, a_aadi, a_tur, a_birim, a_barkod, a_grup1, a_grup2, a_grup3, a_grup4, a_grup5, a_grup6," &
            " a_afiyat, a_sfiyat, a_alkdvor, a_sakdvor, a_akpas, a_kalan" &
            " FROM " & F & "stok WHERE (1 = 1)" & Kart_Suzgec() & hareket & If(Ozel, Miktar_Suzgec(F & "stok.a_kalan", Prm), "") & " ORDER BY " & Siralama()
        Rapor_Goster(SQL, Prm, "r_stokkart.frx")
    End Sub

    ''' <summary>Stok Envanter: elde kalan miktar (İki Tarih Arası'nda aralıktaki hareketlerden), ComboBox10'da seçilen fiyatla değerlenir.</summary>
    Private Sub R_Stok_Envanter(ByVal IkiTarih As Boolean)
        ' The order of these column names must match the entries of ComboBox10, because the
        ' selected index picks the price column.
        Dim Alanlar() As String = {"a_afiyat", "a_sfiyat", "a_ofiyat1", "a_ofiyat2", "a_ofiyat3", "a_ofiyat4", "a_ofiyat5", "a_ofiyat6",
                                   "a_mailkgilkc", "a_masongilkc", "a_maagort", "a_mauretim", "a_mayuragort"}
        ' With no selection the index is -1, and Math.Max turns it into 0, so a_afiyat is used.
        Dim Alan As String = Alanlar(Math.Max(0, ComboBox10.SelectedIndex))
        Dim F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT a_kod, a_adi, a_birim, a_grup1, a_kalan, " & Alan & " AS a_fiyat" &
            " FROM " & F & "stok WHERE (1 = 1)" & Kart_Suzgec() & hareket & Miktar_Suzgec(F & "stok.a_kalan", Prm) & " ORDER BY " & Siralama()
        ' The date-range version replaces the card-balance query with one built from movements.
        If IkiTarih Then
            Dim P As String = KUL.tper
            ' The net quantity is incoming minus outgoing within the range only, with no balance
            ' carried in from before the first date.
            Dim Kalan As String = "SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE -" & P & "stkhdet.a_mik END)"
            Prm.AddRange({"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)})
            SQL = "SELECT " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim, " & F & "stok.a_grup1, " & Kalan & " AS a_kalan, " & F & "stok." & Alan & " AS a_fiyat" &
                " FROM " & P & "stkhdet INNER JOIN " & F & "stok ON " & P & "stkhdet.a_stok_id = " & F & "stok.a_id" &
                " WHERE (" & P & "stkhdet.a_tarih >= @BTAR AND " & P & "stkhdet.a_tarih <= @STAR)" & depo_har & Kart_Suzgec() & hareket &
                " GROUP BY " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim, " & F & "stok.a_grup1, " & F & "stok." & Alan &
                " HAVING (1 = 1)" & Miktar_Suzgec(Kalan, Prm) & " ORDER BY " & Siralama()
        End If
        Dim VERI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray())
        VERI.Columns.Add("a_brmfiy", GetType(Double)) : VERI.Columns.Add("a_tutar", GetType(Double))
        For i As Integer = 0 To VERI.Rows.Count - 1
            ' Val reads the price through its text, so a null price becomes 0.
            VERI.Rows(i)("a_brmfiy") = Val(NULA(VERI, i, "a_fiyat"))
            ' For example, a quantity of 4 at price 2.5 gives a_tutar kurus(10, 2).
            VERI.Rows(i)("a_tutar") = kurus(NULD(VERI, i, "a_kalan") * Val(NULA(VERI, i, "a_fiyat")), 2)
        Next
        ' a_fiyat is dropped once its value is copied into a_brmfiy, so the report sees only the
        ' new columns.
        VERI.Columns.Remove("a_fiyat")
        Rapor_Goster("", Prm, If(IkiTarih, "r_stokenvtar.frx", "r_stokenv.frx"), VERI)
    End Sub

    ''' <summary>Minimum altındaki / maksimum üstündeki stoklar: depo bazında kalanı sınırı aşan kartlar.</summary>
    Private Sub R_Stok_Min_Max(ByVal Minimum As Boolean)
        Dim F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT " & F & "ambar.a_adi AS depo_adi, " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " " & F & "stokdeg.a_minstok, " & F & "stokdeg.a_maxstok, " & F & "stokdeg.a_kalan" &
            " FROM " & F & "stokdeg INNER JOIN " & F & "stok ON " & F & "stokdeg.a_id = " & F & "stok.a_id" &
            " INNER JOIN " & F & "ambar ON " & F & "stokdeg.a_ambid = " & F & "ambar.a_id WHERE (1 = 1)" & depo1 & stok & stokadi & ykkisim
        If Minimum Then
            ' Nulls count as 0, so a card with no minimum is listed only when its depot balance is
            ' negative.
            SQL &= " AND (ISNULL(" & F & "stokdeg.a_kalan, 0) < ISNULL(" & F & "stokdeg.a_minstok, 0))"
        Else
            ' A card with no positive maximum is never listed. For example, maximum 50 with
            ' balance 60 is listed, but maximum 0 is not.
            SQL &= " AND (ISNULL(" & F & "stokdeg.a_maxstok, 0) > 0) AND (ISNULL(" & F & "stokdeg.a_kalan, 0) > " & F & "stokdeg.a_maxstok)"
        End If
        SQL &= " ORDER BY " & F & "ambar.a_adi, " & Siralama()
        Rapor_Goster(SQL, Prm, If(Minimum, "r_stokmin.frx", "r_stokmax.frx"))
    End Sub

    ''' <summary>Stok Sayım Raporu: tarih aralığındaki sayım fişlerinin satırları (depo, mevcut, sayılan, fark), seçilen depolar ve gruplar.</summary>
    Private Sub R_Stok_Sayim()
        Dim P As String = KUL.tper, F As String = KUL.tfrm
        ' The date parameters go into the list when it is created, because the WHERE clause always
        ' uses them.
        Dim Prm As New List(Of Object) From {"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)}
        Dim SQL As String = "SELECT " & P & "stsaymas.a_tarih, " & P & "stsaymas.a_id, " & P & "stsaymas.a_bno, " & F & "ambar.a_adi AS depo_adi, " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " " & P & "stsaydet.a_mevcut, " & P & "stsaydet.a_sayilan, " & P & "stsaydet.a_miktar, " & P & "stsaydet.a_fiyat, " & P & "stsaydet.a_tutar" &
            " FROM " & P & "stsaydet INNER JOIN " & P & "stsaymas ON " & P & "stsaydet.a_id = " & P & "stsaymas.a_id" &
            " INNER JOIN " & F & "stok ON " & P & "stsaydet.a_stok_id = " & F & "stok.a_id" &
            " LEFT JOIN " & F & "ambar ON " & P & "stsaymas.a_depo_id = " & F & "ambar.a_id" &
            " WHERE (" & P & "stsaymas.a_tarih >= @BTAR AND " & P & "stsaymas.a_tarih <= @STAR)" & depo1 & grup & grup2 & grup3 & grup4 & grup5 & grup6 &
            " ORDER BY " & P & "stsaymas.a_tarih, " & P & "stsaymas.a_id, " & P & "stsaydet.a_sira"
        Rapor_Goster(SQL, Prm, "r_stok_say.frx")
    End Sub

    ''' <summary>Stok Fiyat Listesi: kartların alış, satış ve özel fiyatları (STOK_FIYAT'ın listesiyle aynı sütunlar).</summary>
    Private Sub R_Stok_Fiyat_Listesi()
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT a_kod, a_adi, a_birim, a_afiyat, a_sfiyat, a_ofiyat1, a_ofiyat2, a_ofiyat3" &
            " FROM " & KUL.tfrm & "stok WHERE (1 = 1)" & Kart_Suzgec() & hareket & " ORDER BY " & Siralama()
        Rapor_Goster(SQL, Prm, "r_stokfiyat.frx")
    End Sub

    ''' <summary>
    ''' Stok Giriş/Çıkış Miktarları: tarih aralığında depo ve stok bazında toplam giriş, çıkış, kalan. Devirli
    ''' (Stok Miktarları İki Tarih Arası) ilk tarihten önceki giriş - çıkışı devir olarak ekler.
    ''' </summary>
    Private Sub R_Stok_Giris_Cikis(ByVal Devirli As Boolean)
        Dim P As String = KUL.tper, F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Prm.AddRange({"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)})
        Dim Mik As String = "CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE -" & P & "stkhdet.a_mik END"
        Dim Aralik As String = P & "stkhdet.a_tarih >= @BTAR AND " & P & "stkhdet.a_tarih <= @STAR"
        ' Every movement up to the end date is fetched. a_devir adds up the part before the first
        ' date, a_giren and a_cikan cover only the range, and a_kalan adds up everything fetched.
        Dim SQL As String = "SELECT " & F & "ambar.a_adi AS depo_adi, " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " SUM(CASE WHEN " & P & "stkhdet.a_tarih < @BTAR THEN " & Mik & " ELSE 0 END) AS a_devir," &
            " SUM(CASE WHEN " & Aralik & " AND " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE 0 END) AS a_giren," &
            " SUM(CASE WHEN " & Aralik & " AND " & P & "stkhdet.a_gc <> N'G' THEN " & P & "stkhdet.a_mik ELSE 0 END) AS a_cikan," &
            " SUM(" & Mik & ") AS a_kalan" &
            " FROM " & P & "stkhdet INNER JOIN " & F & "stok ON " & P & "stkhdet.a_stok_id = " & F & "stok.a_id" &
            " LEFT JOIN " & F & "ambar ON " & P & "stkhdet.a_ambar_id = " & F & "ambar.a_id" &
            " WHERE (" & P & "stkhdet.a_tarih <= @STAR)" & depo_har & Kart_Suzgec() & hareket
        ' Without carry-over, earlier movements are cut out, so a_devir is 0 and a_kalan equals
        ' giren minus cikan. For example, +10 before the range, then 5 in and 3 out within it,
        ' gives 10, 5, 3, 12 with carry-over and 0, 5, 3, 2 without.
        If Not Devirli Then SQL &= " AND (" & P & "stkhdet.a_tarih >= @BTAR)"
        SQL &= " GROUP BY " & F & "ambar.a_adi, " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim" &
            " ORDER BY " & F & "ambar.a_adi, " & Siralama()
        Rapor_Goster(SQL, Prm, If(Devirli, "r_stokmik.frx", "r_stokgc.frx"))
    End Sub

    ''' <summary>Stok Maliyetlendirme Raporu: maliyetlendirme tbl_gmaliyet'i kullanıcı için doldurur, satırları gösterilir.</summary>
    Private Sub R_Maliyetlendirme()
        maliyetlendirme()
        ' An empty costing method ends here without showing a report.
        If ComboBox7.Text = "" Then Exit Sub
        ' Rows in tbl_gmaliyet are kept per user, so the query reads only the current user's rows.
        Dim Prm As New List(Of Object) From {"@KUL", CLng(Val(KUL.KOD))}
        Dim SQL As String = "SELECT S.a_kod, S.a_adi, G.a_sira, G.a_girtar, G.a_girmik, G.a_girbrmfiy, G.a_girtutar, G.a_ciktar, G.a_cikmik," &
            " G.a_cikbrmfiy, G.a_ciktutar, G.a_kalan, G.a_kalanbrmfiy, G.a_kalantutar" &
            " FROM tbl_gmaliyet AS G INNER JOIN " & KUL.tfrm & "stok AS S ON G.a_stokid = S.a_id" &
            " WHERE G.a_kulkod = @KUL ORDER BY S.a_kod, G.a_sira"
        Rapor_Goster(SQL, Prm, "r_stokmaliyet.frx")
    End Sub

    ''' <summary>Stok Fiyat Etiketi: kartların etiket bilgileri (STOK_FETIKET'in sütunlarıyla r_fetiket.frx).</summary>
    Private Sub R_Stok_Fiyat_Etiketi()
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT a_kod, a_adi, a_barkod, a_birim, a_sfiyat FROM " & KUL.tfrm & "stok WHERE (1 = 1)" & Kart_Suzgec() & hareket & " ORDER BY " & Siralama()
        ' The same card filters are used as in the price list, but only the label columns are
        ' returned.
        Rapor_Goster(SQL, Prm, "r_fetiket.frx")
    End Sub

    ''' <summary>Stok Envanter Depolu (Gruplu): depo ve alış KDV oranı bazında kalan miktarın alış fiyatıyla maliyeti.</summary>
    Private Sub R_Stok_Envanter_Depolu(ByVal Gruplu As Boolean)
        Dim F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        ' The value is worked out in SQL from the depot balance and the purchase price, with nulls
        ' counted as 0.
        Dim SQL As String = "SELECT " & F & "ambar.a_adi AS depo_adi, " & F & "stok.a_alkdvor, " & F & "stok.a_grup1, " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " " & F & "stokdeg.a_kalan, " & F & "stok.a_afiyat, ISNULL(" & F & "stokdeg.a_kalan, 0) * ISNULL(" & F & "stok.a_afiyat, 0) AS a_tutar" &
            " FROM " & F & "stokdeg INNER JOIN " & F & "stok ON " & F & "stokdeg.a_id = " & F & "stok.a_id" &
            " INNER JOIN " & F & "ambar ON " & F & "stokdeg.a_ambid = " & F & "ambar.a_id" &
            " WHERE (1 = 1)" & depo1 & Kart_Suzgec() & hareketdepo & Miktar_Suzgec(F & "stokdeg.a_kalan", Prm) &
            " ORDER BY " & F & "ambar.a_adi, " & F & "stok.a_alkdvor, " & If(Gruplu, F & "stok.a_grup1, ", "") & Siralama()
        Rapor_Goster(SQL, Prm, If(Gruplu, "r_stokenvdepg.frx", "r_stokenvdep.frx"))
    End Sub

    ''' <summary>
    ''' Stok Durum Raporu: seçilen stokların gün (Aylık'ta ay) bazında giriş, çıkış ve ilk tarihten önceki devirle
    ''' yürüyen kalanı.
    ''' </summary>
    Private Sub R_Stok_Durum(ByVal Aylik As Boolean)
        Dim P As String = KUL.tper, F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Prm.AddRange({"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)})
        ' The filter string is built once, so @MIK is added to the list at most once even though
        ' both queries below use it.
        Dim Suzgec As String = depo_har & Kart_Suzgec() & Miktar_Suzgec(F & "stok.a_kalan", Prm)
        Dim Mik As String = "CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE -" & P & "stkhdet.a_mik END"
        Dim Tablolar As String = " FROM " & P & "stkhdet INNER JOIN " & F & "stok ON " & P & "stkhdet.a_stok_id = " & F & "stok.a_id"
        ' Devir gives each code's net quantity from all movements before the first date.
        Dim Devir As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT " & F & "stok.a_kod, SUM(" & Mik & ") AS a_devir" & Tablolar &
            " WHERE (" & P & "stkhdet.a_tarih < @BTAR)" & Suzgec & " GROUP BY " & F & "stok.a_kod", Prm.ToArray())
        ' Gunler gives each code's daily totals within the range, ordered by code and date. The
        ' loop below depends on that order to keep equal codes and periods next to each other.
        Dim Gunler As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim, " & P & "stkhdet.a_tarih," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE 0 END) AS a_giren," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN 0 ELSE " & P & "stkhdet.a_mik END) AS a_cikan" & Tablolar &
            " WHERE (" & P & "stkhdet.a_tarih >= @BTAR AND " & P & "stkhdet.a_tarih <= @STAR)" & Suzgec &
            " GROUP BY " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim, " & P & "stkhdet.a_tarih ORDER BY " & F & "stok.a_kod, " & P & "stkhdet.a_tarih", Prm.ToArray())
        Dim VERI As New DataTable
        For Each K As String In {"a_kod", "a_adi", "a_birim", "a_donem"} : VERI.Columns.Add(K, GetType(String)) : Next
        For Each K As String In {"a_devir", "a_giren", "a_cikan", "a_kalan"} : VERI.Columns.Add(K, GetType(Double)) : Next
        Dim R As DataRow = Nothing, Kalan As Double = 0
        For i As Integer = 0 To Gunler.Rows.Count - 1
            Dim Kod As String = NULA(Gunler, i, "a_kod")
            ' The monthly report formats dates as month and year, so all days of one month merge
            ' into one row.
            Dim Donem As String = CDate(Gunler.Rows(i)("a_tarih")).ToString(If(Aylik, "MM.yyyy", "dd.MM.yyyy"))
            If R Is Nothing OrElse CStr(R("a_kod")) <> Kod OrElse CStr(R("a_donem")) <> Donem Then
                ' When the code changes, the running balance restarts from that code's carry-over,
                ' or from 0 if Devir has no row for it.
                If R Is Nothing OrElse CStr(R("a_kod")) <> Kod Then
                    Kalan = 0
                    ' The code is escaped for the DataTable.Select filter, so a quote in a code
                    ' does not break the expression.
                    For Each D As DataRow In Devir.Select("a_kod = '" & Kod.Replace("'", "''") & "'") : Kalan = Val(D("a_devir").ToString) : Next
                End If
                ' A new row's a_devir is the balance on entering the period, so in later periods
                ' it carries over the previous period's closing balance.
                R = VERI.Rows.Add(Kod, NULA(Gunler, i, "a_adi"), NULA(Gunler, i, "a_birim"), Donem, Kalan, 0, 0, Kalan)
            End If
            R("a_giren") = CDbl(R("a_giren")) + NULD(Gunler, i, "a_giren")
            R("a_cikan") = CDbl(R("a_cikan")) + NULD(Gunler, i, "a_cikan")
            ' For example, carry-over 10, then day one with 5 in and 2 out gives a_kalan 13, and
            ' day two with 4 out gives 9. As a monthly row, the same data gives devir 10, giren 5,
            ' cikan 6 and kalan 9.
            Kalan += NULD(Gunler, i, "a_giren") - NULD(Gunler, i, "a_cikan")
            R("a_kalan") = Kalan
        Next
        ' Codes with no movement inside the range get no row, even when they have a carry-over.
        Rapor_Goster("", Prm, If(Aylik, "r_stokdurumay.frx", "r_stokdurumgun.frx"), VERI)
    End Sub

    ''' <summary>Stok Toplamı KDVsiz: tarih aralığında stok bazında giriş ve çıkış miktarı ile KDV'siz tutarları.</summary>
    Private Sub R_Stok_Toplami_KDVsiz()
        Dim P As String = KUL.tper, F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Prm.AddRange({"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)})
        ' Nulls in either amount count as 0, so a missing VAT amount leaves the full amount.
        Dim Net As String = "ISNULL(" & P & "stkhdet.a_tutar, 0) - ISNULL(" & P & "stkhdet.a_kdvtut, 0)"
        Dim SQL As String = "SELECT " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE 0 END) AS a_giren," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & Net & " ELSE 0 END) AS a_gtutar," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN 0 ELSE " & P & "stkhdet.a_mik END) AS a_cikan," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN 0 ELSE " & Net & " END) AS a_ctutar" &
            " FROM " & P & "stkhdet INNER JOIN " & F & "stok ON " & P & "stkhdet.a_stok_id = " & F & "stok.a_id" &
            " WHERE (" & P & "stkhdet.a_tarih >= @BTAR AND " & P & "stkhdet.a_tarih <= @STAR)" & depo_har & Kart_Suzgec() & hareket &
            " GROUP BY " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim ORDER BY " & Siralama()
        Rapor_Goster(SQL, Prm, "r_stokkdvsiz.frx")
    End Sub

    ''' <summary>
    ''' Ortalama maliyet raporları: her stoğun girişlerinin KDV'siz tutarından ortalama birim maliyeti, çıkışların
    ''' maliyeti ve KDV'siz satış tutarı, kar ve kalanın maliyeti. Aralikli değilse son tarihe kadarki tüm hareketler.
    ''' </summary>
    Private Sub R_Stok_Ortalama(ByVal Aralikli As Boolean, ByVal Dosya As String)
        Dim P As String = KUL.tper, F As String = KUL.tfrm
        Dim Prm As New List(Of Object)
        Prm.AddRange({"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)})
        Dim Net As String = "ISNULL(" & P & "stkhdet.a_tutar, 0) - ISNULL(" & P & "stkhdet.a_kdvtut, 0)"
        Dim SQL As String = "SELECT " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & P & "stkhdet.a_mik ELSE 0 END) AS a_giren," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN " & Net & " ELSE 0 END) AS a_gtutar," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN 0 ELSE " & P & "stkhdet.a_mik END) AS a_cikan," &
            " SUM(CASE WHEN " & P & "stkhdet.a_gc = N'G' THEN 0 ELSE " & Net & " END) AS a_ctutar" &
            " FROM " & P & "stkhdet INNER JOIN " & F & "stok ON " & P & "stkhdet.a_stok_id = " & F & "stok.a_id" &
            " WHERE (" & P & "stkhdet.a_tarih <= @STAR)" & If(Aralikli, " AND (" & P & "stkhdet.a_tarih >= @BTAR)", "") &
            depo_har & Kart_Suzgec() & hareket & Miktar_Suzgec(F & "stok.a_kalan", Prm) &
            " GROUP BY " & F & "stok.a_kod, " & F & "stok.a_adi, " & F & "stok.a_birim ORDER BY " & Siralama()
        Dim VERI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray())
        For Each K As String In {"a_ortfiy", "a_cmaliyet", "a_kar", "a_kalan", "a_kmaliyet"} : VERI.Columns.Add(K, GetType(Double)) : Next
        For i As Integer = 0 To VERI.Rows.Count - 1
            Dim Ort As Double = 0
            ' The average unit cost is net incoming amount divided by incoming quantity, passed
            ' through kurus with 4. With no incoming quantity it stays 0, which also avoids
            ' dividing by zero.
            If NULD(VERI, i, "a_giren") <> 0 Then Ort = kurus(NULD(VERI, i, "a_gtutar") / NULD(VERI, i, "a_giren"), 4)
            VERI.Rows(i)("a_ortfiy") = Ort
            ' For example, 10 in for 100 gives an average of 10. Then 4 out for 60 gives
            ' a_cmaliyet 40, a_kar 20, a_kalan 6 and a_kmaliyet 60.
            VERI.Rows(i)("a_cmaliyet") = kurus(NULD(VERI, i, "a_cikan") * Ort, 2)
            VERI.Rows(i)("a_kar") = kurus(NULD(VERI, i, "a_ctutar") - NULD(VERI, i, "a_cikan") * Ort, 2)
            ' This a_kalan comes from the fetched movements, so for range reports it covers only
            ' the range.
            VERI.Rows(i)("a_kalan") = NULD(VERI, i, "a_giren") - NULD(VERI, i, "a_cikan")
            VERI.Rows(i)("a_kmaliyet") = kurus((NULD(VERI, i, "a_giren") - NULD(VERI, i, "a_cikan")) * Ort, 2)
        Next
        Rapor_Goster("", Prm, Dosya, VERI)
    End Sub

End Class
