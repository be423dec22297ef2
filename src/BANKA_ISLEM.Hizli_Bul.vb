' Lists bank movements for the form's grid and loads the lookup lists and derived values the entry
' fields need. HIZLI_BUL and Hareket_Ozel_Kod_Yukle build their SQL with IN_Suzgec, which adds
' each filter clause to the text and its parameters to the caller's list. Both must pass Tablo the
' same list that IN_Suzgec filled. IslemNoGetir, Taksit_Doldur and Vade_Tahsil_TarihiKontrol read
' the selected type and the bank id in Txt_BnkKod.Tag to fill or adjust fields.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class BANKA_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Banka hareketlerini listeler (DGV1): bankalar CbMs1, işlem türleri CbMs2, tarih aralığı TextBox1-2,
    ''' tahsilat durumu ComboBox9 (tahsil edilmiş / edilmemiş / tümü), şubeler CbM_Sube. Tur_No ve Id
    ''' verilirse (başka pencereden açılış) yalnız o hareket listelenir.
    ''' </summary>
    Public Sub HIZLI_BUL(ByVal Tur_No As Long, ByVal Id As Long)
        ' Holds parameter names and values in alternating order, the form IN_Suzgec appends to and
        ' Tablo receives.
        Dim PRM As New List(Of Object)
        ' a_gtutar and a_ctutar split a_mebla by a_gc, so each row has one of them at 0.
        ' a_komtutar finds the linked type 66 row for an unblocked card sale (65), or the row a
        ' type 66 entry points to through a_yertur and a_yerid.
        Dim SQL As String = "SELECT N.a_id, N.a_tur, MX.a_adi AS IslemTuru, N.a_tarih, N.a_vtarih, N.a_islemno, N.a_belgeno," &
            " B.a_adi AS BankaAdi, B.a_sadi AS BankaSubeAdi, B.a_skod, B.a_adi AS a_banka_adi, B.a_sadi, C.a_kod, C.a_adi, N.a_ack," &
            " CASE WHEN N.a_gc = N'G' THEN N.a_mebla ELSE 0 END AS a_gtutar, CASE WHEN N.a_gc = N'C' THEN N.a_mebla ELSE 0 END AS a_ctutar," &
            " (SELECT MAX(K.a_mebla) FROM " & KUL.tper & "nakitgc AS K WHERE (N.a_tur = 65 AND ISNULL(N.a_bloke, 0) = 0 AND K.a_tur = 66 AND K.a_yertur = 65 AND K.a_yerid = N.a_id)" &
            " OR (N.a_tur = 66 AND N.a_yertur <> 66 AND K.a_tur = N.a_yertur AND K.a_id = N.a_yerid)) AS a_komtutar, S.a_adi AS a_subeadi, N.a_bloke, N.a_yer, N.a_banka_id, N.a_kkt_komy, N.a_yertur," &
            " CU.a_adi AS Cusername, N.a_cdate, N.a_ctime, MU.a_adi AS Musername, N.a_mdate, N.a_mtime," &
            " H1.a_deger AS deger1, H2.a_deger AS deger2, H3.a_deger AS deger3, H4.a_deger AS deger4, H5.a_deger AS deger5" &
            " FROM " & KUL.tper & "nakitgc AS N LEFT OUTER JOIN " & KUL.tper & "maxid AS MX ON N.a_tur = MX.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "banka AS B ON N.a_banka_id = B.a_id LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON N.a_cari_id = C.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "sube AS S ON N.a_sube_id = S.a_id" &
            " LEFT OUTER JOIN tbl_user AS CU ON N.a_cuser = CU.a_id LEFT OUTER JOIN tbl_user AS MU ON N.a_muser = MU.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "hk_veri AS HV ON N.a_tur = HV.a_tur AND N.a_id = HV.a_id"
        For K As Integer = 1 To 5
            ' Each hk_adK join matches on the movement type and the order number stored in slot K,
            ' which gives columns deger1 to deger5.
            SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "hk_ad" & K & " AS H" & K & " ON HV.a_tur = H" & K & ".a_tur AND HV.a_hk" & K & "_sira = H" & K & ".a_sira"
        Next
        SQL &= " WHERE N.a_banka_id <> 0"
        ' A nonzero type or id selects that single record, and none of the date, bank, type,
        ' branch or collection filters apply.
        If Tur_No <> 0 Or Id <> 0 Then
            SQL &= " AND N.a_tur = @TUR AND N.a_id = @ID"
            PRM.AddRange({"@TUR", Tur_No, "@ID", Id})
        Else
            SQL &= " AND N.a_tarih BETWEEN @BTAR AND @STAR"
            ' A non-date in either box makes CDate throw before any query runs.
            PRM.AddRange({"@BTAR", CDate(TextBox1.Text), "@STAR", CDate(TextBox2.Text)})
            ' Each call numbers its parameters from 0, so the distinct prefixes keep the names
            ' apart, as in @BNK0, @TR0 and @SB0.
            SQL &= IN_Suzgec("N.a_banka_id", CbMs1.X_Secilenler("ID"), "BNK", PRM)
            SQL &= IN_Suzgec("N.a_tur", CbMs2.X_Secilenler("ID"), "TR", PRM)
            ' şubesiz kaydedilen fişler (a_sube_id NULL) yardım listelerindeki gibi her şubede listelenir
            Dim Sube As String = IN_Suzgec("N.a_sube_id", CbM_Sube.X_Secilenler("ID"), "SB", PRM)
            ' Substring(5) removes the leading " AND ", so " AND N.a_sube_id IN (@SB0)" becomes
            ' "N.a_sube_id IN (@SB0)", which can then be ORed with the NULL test.
            If Sube <> "" Then SQL &= " AND (" & Sube.Substring(5) & " OR N.a_sube_id IS NULL)"
            ' Index 0 shows unblocked rows and index 1 blocked ones. Any other index adds no
            ' filter.
            If ComboBox9.SelectedIndex = 0 Then SQL &= " AND ISNULL(N.a_bloke, 0) = 0"
            If ComboBox9.SelectedIndex = 1 Then SQL &= " AND ISNULL(N.a_bloke, 0) <> 0"
        End If
        SQL &= " ORDER BY N.a_tarih, N.a_tur, N.a_id"
        FARE(Me, 1)
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray())
        FARE(Me, 0)
        ' Totals are recomputed after the grid is bound to the new table.
        toplam_bul()
        DGV1.Focus()
    End Sub

    ''' <summary>Virgüllü kimlik listesi boş değilse "AND Alan IN (@P0, ...)" süzgeci.</summary>
    Private Function IN_Suzgec(ByVal Alan As String, ByVal Idler As String, ByVal Ad As String, ByVal PRM As List(Of Object)) As String
        Dim L As New List(Of String)
        For Each P As String In Idler.Split(","c)
            If Trim(P) = "" Then Continue For
            ' The number is the count before the add, so names run 0, 1, 2. For "12,7,,x" the
            ' blank entry is skipped and Val gives @T0=12, @T1=7, @T2=0.
            L.Add("@" & Ad & L.Count) : PRM.Add("@" & Ad & (L.Count - 1)) : PRM.Add(CLng(Val(P)))
        Next
        ' An empty or all-blank list gives no clause, so nothing is filtered on that column.
        If L.Count = 0 Then Return ""
        Return " AND " & Alan & " IN (" & String.Join(", ", L) & ")"
    End Function

    ''' <summary>
    ''' Seçili işlem türlerinin hareket özel kodları (hk_ad1 - hk_ad6): liste süzgeçleri CB_OHK1-6 (a_tur = sıra,
    ''' a_ad = değer) ve giriş kutuları ComboBox13, 12, 11, 10, 14, 15 (a_sira / a_deger); her listenin başında boş seçim.
    ''' </summary>
    Sub Hareket_Ozel_Kod_Yukle(ByVal Turler As String)
        Dim Suzgec() As ComboBox = {CB_OHK1, CB_OHK2, CB_OHK3, CB_OHK4, CB_OHK5, CB_OHK6}
        Dim Giris() As ComboBox = {ComboBox13, ComboBox12, ComboBox11, ComboBox10, ComboBox14, ComboBox15}
        For K As Integer = 1 To 6
            Dim PRM As New List(Of Object)
            Dim W As String = IN_Suzgec("a_tur", Turler, "T", PRM)
            ' WHERE 1 = 1 lets the optional " AND …" suffix attach directly.
            Dim SQL As String = "SELECT DISTINCT a_sira, a_deger FROM " & KUL.tfrm & "hk_ad" & K & " WHERE 1 = 1" & W & " ORDER BY a_sira"
            Dim DT As DataTable = If(W = "", New DataTable, SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray()))
            If DT.Columns.Count = 0 Then DT.Columns.Add("a_sira", GetType(Integer)) : DT.Columns.Add("a_deger", GetType(String))
            Dim S As DataTable = New DataTable
            S.Columns.Add("a_tur", GetType(Integer)) : S.Columns.Add("a_ad", GetType(String))
            S.Rows.Add(0, "")
            ' Clone copies the columns but no rows, so the blank row comes first and the imported
            ' rows follow it.
            Dim G As DataTable = DT.Clone
            G.Rows.Add(0, "")
            For Each R As DataRow In DT.Rows
                S.Rows.Add(R("a_sira"), R("a_deger"))
                G.ImportRow(R)
            Next
            Suzgec(K - 1).DataSource = S
            Giris(K - 1).DataSource = G
        Next
    End Sub

    ''' <summary>Sıradaki banka işlem numarası (türün sayacı, 10 haneye sıfırla doldurulur); yeni kayıtta K_ID de odur.</summary>
    Private Sub IslemNoGetir(ByVal Drm As Long)
        ' Appending "" turns a missing SelectedValue into an empty string, which Val reads as 0.
        TextBox7.Text = TSAY.MAX_FIS_BANKA(Val(ComboBox4.SelectedValue & ""), Drm)
        ' K_ID takes the number before padding, so it holds 42 while TextBox7 shows 0000000042.
        If KKON.Text = X_YENI_KAYIT Then
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
        End If
        ' A number already 10 or more characters long is left as it is.
        If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0"c, 10 - TextBox7.Text.Length) & TextBox7.Text
    End Sub

    ''' <summary>Seçili bankanın taksit seçenekleri (bankatakor: taksit sayısı ve komisyon oranı) ComboBox6'ya.</summary>
    Private Sub Taksit_Doldur()
        ComboBox6.DataSource = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_taksay, a_oran FROM " & KUL.tfrm & "bankatakor WHERE a_bankaid = @BNK ORDER BY a_taksay",
                                                          "@BNK", Val(Txt_BnkKod.Tag & ""))
    End Sub

    ''' <summary>
    ''' Kart tahsilatının tahsil tarihi: bankanın hesaba geçirme günü (a_hesgun) işlem tarihine eklenir; tarih
    ''' zaten ondan sonraysa olduğu gibi kalır.
    ''' </summary>
    Private Function Vade_Tahsil_TarihiKontrol(ByVal Tarih As String) As String
        If Not IsDate(Tarih) Or Not IsDate(TbTarih5.TextBox1.Text) Then Return Tarih
        Dim GUN As Integer = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_hesgun", Val(Txt_BnkKod.Tag & "")))
        ' A transaction on day 1 with a_hesgun 3 gives day 4 as the earliest date. An input of day
        ' 2 becomes day 4, while day 10 stays unchanged.
        Dim EN_ERKEN As Date = CDate(TbTarih5.TextBox1.Text).AddDays(GUN)
        ' ToShortDateString formats the result in the current culture.
        If CDate(Tarih) < EN_ERKEN Then Return EN_ERKEN.ToShortDateString
        Return Tarih
    End Function

End Class
