' Lays out the form's grids and fills them from SQL Server: XGrid1 gets the pending warehouse
' request lines, XGrid2 gets only the columns for the document's lines, and XGrid4 gets the order
' lines of XGrid2's focused stock. Every layout goes through Kolonlar, which reads a flat array of
' four-value groups, so each load method only lists its columns. The same part recalculates line
' amounts and the document total, totals the found documents, and deletes one stored line. It also
' fills the warehouse and branch boxes. Table names carry the KUL.tper or KUL.tfrm prefix.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class DEPISTEK
    Inherits System.Windows.Forms.Form

    ''' <summary>Kolon listesi: alan, başlık, genişlik, görünür; dörder dörder.</summary>
    Private Sub Kolonlar(ByVal G As XGrid, ByVal K() As Object, ByVal SaltOkunur As Boolean)
        Dim MF As New Font("Arial", 8, FontStyle.Bold)
        ' Each group is field, caption, width, visible, and the column index is i \ 4, so the
        ' group starting at K(8) becomes column 2. The array length must be a multiple of four, or
        ' K(i + 3) runs past the end.
        For i As Integer = 0 To K.Length - 1 Step 4
            G.X_Kolon_Ekle("T", i \ 4, CStr(K(i + 1)), CStr(K(i)), CInt(K(i + 2)), 200, "", "", 0, SaltOkunur, CBool(K(i + 3)), Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF)
        Next
        G.X_Tasarim_Yukle()
    End Sub

    ''' <summary>XGrid1: bekleyen (kapanmamış) depo istek satırları, açılışta yüklenir.</summary>
    Public Sub Grid1_Yukle()
        ' Width 0 with False keeps a_id and a_stok_id in the bound data but hidden; True goes to
        ' every column as SaltOkunur.
        Kolonlar(XGrid1, New Object() {"a_id", "Evrak Id", 0, False, "a_kod", "İşlem No", 100, True, "a_tarih", "Tarih", 90, True,
            "a_starih", "Sevk Tarihi", 90, True, "GDADI", "Giriş Depo", 120, True, "CDADI", "Çıkış Depo", 120, True,
            "a_stok_id", "Stok Id", 0, False, "STKOD", "Stok Kodu", 100, True, "STADI", "Stok Adı", 200, True,
            "a_miktar", "Miktar", 70, True, "a_kapamik", "Kapanan", 70, True, "a_kalan", "Kalan", 70, True}, True)
        ' Only lines with something left are listed, and ISNULL counts a missing amount as 0:
        ' ordered 10 with kapamik NULL gives a_kalan 10 and stays, while 10 with 10 drops out. The
        ' LEFT joins keep a request whose depot ids match no ambar row, showing an empty depot
        ' name. The INNER join to stok drops lines whose stock row is missing.
        Dim SQL As String = "SELECT DIMAS.a_id, DIMAS.a_kod, DIMAS.a_tarih, DIMAS.a_starih, GDEPO.a_adi AS GDADI, CDEPO.a_adi AS CDADI," &
            " DET.a_stok_id, STOK.a_kod AS STKOD, STOK.a_adi AS STADI, DET.a_miktar, DET.a_kapamik," &
            " ISNULL(DET.a_miktar, 0) - ISNULL(DET.a_kapamik, 0) AS a_kalan" &
            " FROM " & KUL.tper & "depistdet AS DET INNER JOIN " & KUL.tper & "depistmas AS DIMAS ON DET.a_id = DIMAS.a_id" &
            " INNER JOIN " & KUL.tfrm & "stok AS STOK ON DET.a_stok_id = STOK.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS GDEPO ON DIMAS.a_gdepo_id = GDEPO.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS CDEPO ON DIMAS.a_cdepo_id = CDEPO.a_id" &
            " WHERE ISNULL(DET.a_miktar, 0) > ISNULL(DET.a_kapamik, 0) ORDER BY DIMAS.a_tarih, DIMAS.a_id, DET.a_sira"
        XGrid1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL)
    End Sub

    ''' <summary>XGrid2: belgenin satırları; alanlar stok_fisi sorgusunun adlarıdır.</summary>
    Public Sub Grid2_Yukle()
        ' Only the columns are set here, so these field names must match whatever is bound to
        ' XGrid2, and False as SaltOkunur leaves them open for typing. The hidden a_sira is what
        ' T_kalem_sil deletes by, and a_tutar and a_kalan are written by T_TOPLAM_HESAPLA.
        Kolonlar(XGrid2, New Object() {"bos", " ", 5, True, "a_sira", "Sıra", 0, False, "a_stok_id", "Stok Id", 0, False,
            "a_kod", "Stok Kodu", 100, True, "a_adi", "Stok Adı", 200, True, "a_miktar", "Miktar", 70, True, "a_birim", "Birim", 60, True,
            "a_fiyat", "Br.Fiyat", 80, True, "a_tutar", "Tutar", 100, True, "a_kapamik", "Kapanan", 70, True, "sbrmmik", "Br.Miktar", 0, False,
            "sbrmfiy", "Br.Fiyat", 0, False, "sbrmcarp", "Çarpan", 0, False, "sabirim", "Satır Birimi", 0, False, "a_kalan", "Kalan", 70, True,
            "a_sack", "Açıklama", 150, True, "S", "S", 0, False, "a_oneri", "Önerilen", 70, True, "a_sipcari", "Sip.Cari", 0, False}, False)
    End Sub

    ''' <summary>XGrid4: seçili stoğun sipariş hareketleri (Liste_Siparis doldurur).</summary>
    Public Sub Grid4_Yukle()
        ' The fields match the SELECT of Liste_Siparis; hidden a_tur and a_id identify the order.
        Kolonlar(XGrid4, New Object() {"a_tur", "Tür", 0, False, "a_id", "Id", 0, False, "TURADI", "Sipariş Türü", 120, True,
            "a_kod", "Sipariş No", 100, True, "a_tarih", "Tarih", 90, True, "CARKOD", "Cari Kodu", 100, True, "CARADI", "Cari Adı", 200, True,
            "a_miktar", "Miktar", 70, True, "a_kapamik", "Kapanan", 70, True, "a_kalan", "Kalan", 70, True}, True)
    End Sub

    ''' <summary>
    ''' XGrid2'de seçili stoğun siparişleri: ComboBox21 alınan (çıkış, C) ya da verilen (giriş, G) siparişleri,
    ''' RadioButton1x bekleyen, RadioButton2x kapanan, RadioButton3x tümünü seçer.
    ''' </summary>
    Public Sub Liste_Siparis()
        ' Nothing is queried before Grid4_Yukle has built the columns.
        If XGrid4.GridView1.Columns.Count = 0 Then Exit Sub
        Dim STOK_ID As Long = 0
        Try
            ' Any failure reading the selected row, such as an empty grid, leaves STOK_ID at 0,
            ' and the query still runs with it.
            STOK_ID = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_stok_id")
        Catch ex As Exception
            STOK_ID = 0
        End Try
        ' Compared with the translated word, so it works in any interface language; any other
        ' text, empty included, selects C.
        Dim GC As String = If(ComboBox21.Text = Sozlukde_Bul("Verilen", L_LISAN), "G", "C")
        ' The header joins on both a_tur and a_id; the maxid row of the order's type gives its
        ' name TURADI and its direction a_gc, limited to SIPFIS types.
        Dim SQL As String = "SELECT DET.a_tur, DET.a_id, MX.a_adi AS TURADI, MAS.a_kod, MAS.a_tarih, CAR.a_kod AS CARKOD, CAR.a_adi AS CARADI," &
            " DET.a_miktar, DET.a_kapamik, ISNULL(DET.a_miktar, 0) - ISNULL(DET.a_kapamik, 0) AS a_kalan" &
            " FROM " & KUL.tper & "sipdet AS DET INNER JOIN " & KUL.tper & "sipmas AS MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id" &
            " INNER JOIN " & KUL.tper & "maxid AS MX ON MAS.a_tur = MX.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari AS CAR ON MAS.a_cari_id = CAR.a_id" &
            " WHERE MX.a_tur = N'SIPFIS' AND MX.a_gc = @GC AND DET.a_stok_id = @STOK"
        ' Bekleyen keeps lines with something left and Kapanan keeps fully closed ones, such as 5
        ' ordered with 5 closed; with neither checked, no filter is added and all lines come.
        If RadioButton1x.Checked Then SQL &= " AND ISNULL(DET.a_miktar, 0) > ISNULL(DET.a_kapamik, 0)"
        If RadioButton2x.Checked Then SQL &= " AND ISNULL(DET.a_miktar, 0) <= ISNULL(DET.a_kapamik, 0)"
        SQL &= " ORDER BY MAS.a_tarih, MAS.a_id"
        XGrid4.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@GC", GC, "@STOK", STOK_ID)
    End Sub

    ''' <summary>Her satırda tutar = miktar × fiyat ve kalan = miktar − kapanan; Label5 belge toplamı.</summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim TOPLAM As Double = 0
        ' For each row, miktar 3 and fiyat 2.5 give a_tutar 7.5, and with kapanan 1 a_kalan
        ' becomes 2. The total adds each a_tutar unrounded, and only the sum goes through kurus.
        For S As Integer = 0 To XGrid2.RowCount - 1
            Dim TUTAR As Double = XGrid2.X_NULD(S, "a_miktar") * XGrid2.X_NULD(S, "a_fiyat")
            XGrid2.GridView1.SetRowCellValue(S, "a_tutar", TUTAR)
            XGrid2.GridView1.SetRowCellValue(S, "a_kalan", XGrid2.X_NULD(S, "a_miktar") - XGrid2.X_NULD(S, "a_kapamik"))
            TOPLAM += TUTAR
        Next
        Label5.Text = Format(kurus(TOPLAM, 2), "##,##0.#0######")
    End Sub

    ''' <summary>Bulunan belgelerin (DGV1) toplam tutarı Label32'ye.</summary>
    Public Sub toplam_bul()
        Dim T As Double = 0
        ' Adds a_tutar of every DGV1 row as X_NULD reads it; with no rows the total is 0.
        For S As Integer = 0 To DGV1.RowCount - 1
            T += DGV1.X_NULD(S, "a_tutar")
        Next
        Label32.Text = Format(T, "##,###.#0")
    End Sub

    ''' <summary>Satır (grid sırası) belgeden silinir: depistdet'te o a_sira.</summary>
    Public Sub T_kalem_sil(ByVal Satir As Integer)
        ' Deletes only the stored line, keyed by K_ID (Val gives 0 for non-numeric text) and the
        ' row's a_sira. The grid line is left in place, so this must run while row Satir still
        ' holds that a_sira.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "depistdet WHERE a_id = @ID AND a_sira = @SIRA",
                                      "@ID", Val(K_ID.Text), "@SIRA", XGrid2.X_NULN(Satir, "a_sira"))
    End Sub

    ''' <summary>
    ''' Belgenin giriş/çıkış depoları (GG/CC) ve arama süzgeçleri (DG/DC, 0 = tümü): kullanıcının şubelerine
    ''' bağlı ya da şubesiz depolar; her kutu kendi tablosunu alır.
    ''' </summary>
    Public Sub depo_doldur()
        ' DISTINCT removes the repeats of a depot linked to several branches, and depots with no
        ' sube_depo row pass the NULL test. KUL.YETSUBE is spliced in as text and must be a comma
        ' list of at least one id.
        Dim SQL As String = "SELECT DISTINCT Ambar.a_id, Ambar.a_adi FROM " & KUL.tfrm & "ambar AS Ambar LEFT OUTER JOIN " & KUL.tfrm & "sube_depo AS SubeDepo" &
            " ON Ambar.a_id = SubeDepo.a_depoid WHERE (SubeDepo.a_subeid IN (" & KUL.YETSUBE & ") OR SubeDepo.a_subeid IS NULL) ORDER BY Ambar.a_adi"
        For Each CB As ComboBox In New ComboBox() {GG_Combo, CC_Combo, DG_Combo, DC_Combo}
            ' A separate table per box keeps the four selections apart, since boxes bound to one
            ' table share its current position. It also keeps the Tümü row out of GG and CC.
            Dim DT As DataTable = SQL_TABLO(SQL, "T", False, False, False)
            If CB Is DG_Combo Or CB Is DC_Combo Then
                ' The a_id 0 row at the top stands for all depots in the search filters.
                Dim R As DataRow = DT.NewRow : R("a_id") = 0 : R("a_adi") = XL_Tumu : DT.Rows.InsertAt(R, 0)
            End If
            CB.DisplayMember = "a_adi"
            CB.ValueMember = "a_id"
            CB.DataSource = DT
        Next
    End Sub

    ''' <summary>Kullanıcının şubeleri: ad 200 karaktere yaslanır, ardından a_id (Mid(…, 200, 10) okur); yönetici için önce "Tüm Şubeler" (DEPISTEK_ONAY.SUBE_doldur gibi).</summary>
    Public Sub SUBE_doldur()
        Dim ST As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT Sube.a_id, Sube.a_adi FROM " & KUL.tfrm & "sube AS Sube INNER JOIN " & KUL.tfrm &
            "sube_kul AS Sube_Kul ON Sube.a_id = Sube_Kul.a_subeid WHERE Sube_Kul.a_userid = @KUL ORDER BY Sube.a_adi", "@KUL", Val(KUL.KOD))
        Dim KT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT tbl_user_grp.a_tur FROM tbl_user LEFT OUTER JOIN tbl_user_grp ON tbl_user.a_grpid = tbl_user_grp.a_id" &
            " WHERE tbl_user.a_id = @KUL", "@KUL", Val(KUL.KOD))
        S_Combo.Items.Clear()
        SS_Combo.Items.Clear()
        ' Only a user whose group a_tur is 1 gets the all-branches entry, and only in S_Combo.
        If NULN(KT, 0, "a_tur") = 1 Then S_Combo.Items.Add(Sozlukde_Bul("Tüm Şubeler", L_LISAN))
        For S As Integer = 0 To ST.Rows.Count - 1
            ' Item text is the name aligned in 200 characters followed by the id, so Merkez with
            ' id 5 gives 200 characters and then 5.
            S_Combo.Items.Add(Yasla(NULA(ST, S, "a_adi"), 200, "SOL") & NULN(ST, S, "a_id"))
            SS_Combo.Items.Add(Yasla(NULA(ST, S, "a_adi"), 200, "SOL") & NULN(ST, S, "a_id"))
        Next
        If S_Combo.Items.Count > 0 Then S_Combo.SelectedIndex = 0
        If SS_Combo.Items.Count > 0 Then SS_Combo.SelectedIndex = 0
    End Sub

End Class
