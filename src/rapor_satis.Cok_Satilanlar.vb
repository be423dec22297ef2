' Builds sales reports from stock lines, their headers and items, turning the form's date,
' document type, warehouse and branch choices into a parameterised WHERE clause. Each report
' starts a fresh parameter list. IN_Liste and Satis_Suzgec extend that list while the SQL text
' grows, and the report then hands both to Rapor_Goster or runs the query itself. Rapor_Goster
' fills the table, adds heading columns through Baslik_Ekle and opens the report file in a child
' viewer of the main form.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form

    ''' <summary>Personel süzgeci: CbMs_Personel'de seçilen kimlikler (persatgrup ve persatgrupgun doldurur).</summary>
    Dim PER As String = ""
    ''' <summary>Rapor tablolarının SQL_TABLO bayrakları: hepsi açık.</summary>
    Dim T As Boolean = True

    ''' <summary>Virgüllü kimlik listesini parametrelere çevirir: "3, 5" → "@P0, @P1".</summary>
    Private Function IN_Liste(ByVal Idler As String, ByVal Ad As String, ByVal Prm As List(Of Object)) As String
        ' Prm holds names and values alternately, so each id adds two entries. Ler.Count numbers
        ' the names within one call, and Ad keeps separate calls apart. For example "3, ,5" with
        ' Ad "DEPO" returns "@DEPO0, @DEPO1" and appends "@DEPO0", 3, "@DEPO1", 5.
        Dim Ler As New List(Of String)
        For Each P As String In Idler.Split(","c)
            If Trim(P) = "" Then Continue For
            Dim N As String = "@" & Ad & Ler.Count
            ' Val reads only a leading number, so a non-numeric entry becomes 0.
            Ler.Add(N) : Prm.Add(N) : Prm.Add(CLng(Val(P)))
        Next
        ' With no usable ids the clause becomes IN (NULL), which matches no row.
        If Ler.Count = 0 Then Return "NULL"
        Return String.Join(", ", Ler)
    End Function

    ''' <summary>
    ''' Satış satırlarının ortak süzgeci (stkhdet D, stkhmas M, stok S): belge türü (seçim yoksa satış
    ''' faturaları), tarih aralığı, depo ve şube.
    ''' </summary>
    Private Function Satis_Suzgec(ByVal Prm As List(Of Object), Optional ByVal Turler As String = "") As String
        Dim W As String = " WHERE M.a_tarih BETWEEN @BTAR AND @STAR"
        ' The dates are added here, so SQL built around this filter can also use @BTAR and @STAR,
        ' as the subquery in encoksat_dep does.
        Prm.AddRange({"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)})
        ' A list passed by the caller comes first, then the chosen document types, and with none
        ' chosen the types from SatisFatGetir.
        If Turler = "" Then Turler = CbM_Belge.X_Secilenler("ID")
        If Turler = "" Then Turler = SatisFatGetir()
        W &= " AND D.a_fattur IN (" & IN_Liste(Turler, "TUR", Prm) & ")"
        If CbM_Depo.X_Secilenler("ID") <> "" Then W &= " AND D.a_ambar_id IN (" & IN_Liste(CbM_Depo.X_Secilenler("ID"), "DEPO", Prm) & ")"
        ' Chosen branches still keep headers without a branch. With none chosen, only headers
        ' without a branch remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            W &= " AND (M.a_sube_id IN (" & IN_Liste(CbM_Sube.X_Secilenler("ID"), "SUBE", Prm) & ") OR M.a_sube_id IS NULL)"
        Else
            W &= " AND (M.a_sube_id IS NULL)"
        End If
        Return W
    End Function

    ''' <summary>
    ''' {0} takes KUL.tfrm and {1} takes KUL.tper, and Hareket_Tablo puts the line table's prefix in
    ''' front. Lines match their header on a_gc, a_tur and a_id together.
    ''' </summary>
    Private Const HAREKET As String = "stkhdet AS D INNER JOIN {1}stkhmas AS M ON D.a_gc = M.a_gc AND D.a_tur = M.a_tur AND D.a_id = M.a_id" &
        " INNER JOIN {0}stok AS S ON D.a_stok_id = S.a_id"

    Private Function Hareket_Tablo() As String
        Return KUL.tper & String.Format(HAREKET, KUL.tfrm, KUL.tper)
    End Function

    ' Raporun başlığı: firma adı ve tarih aralığı sütunları.
    Private Sub Baslik_Ekle(ByVal VERI As DataTable)
        ' Every row gets the same firm name and the dates as typed. An empty result gets the
        ' columns but no values.
        VERI.Columns.Add("firma", GetType(String)) : VERI.Columns.Add("itar", GetType(String)) : VERI.Columns.Add("star", GetType(String))
        For Each R As DataRow In VERI.Rows
            R("firma") = KUL.FIRAD : R("itar") = TbTarih1.TextBox1.Text : R("star") = TbTarih2.TextBox1.Text
        Next
    End Sub

    Private Sub Rapor_Goster(ByVal SQL As String, ByVal Prm As List(Of Object), ByVal Dosya As String)
        FARE(Me, 1)
        Dim VERI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray())
        VERI.TableName = "VERI"
        Baslik_Ekle(VERI)
        Dim F As New FR_Goster
        F.R_TUR = "DATA" : F.R_DOSYA = Dosya : F.R_VERI = VERI : F.R_SQL = ""
        F.MdiParent = genel.F_ANA : F.Show()
        FARE(Me, 0)
        TbTarih1.Focus()
    End Sub

    ''' <summary>En Çok Satılanlar: dönemde satılan stoklar, satış miktarına göre çoktan aza.</summary>
    Sub encoksat()
        Dim Prm As New List(Of Object)
        ' Rows are grouped by code, name and unit, and the summed quantity sets the order, largest
        ' first.
        Dim SQL As String = "SELECT S.a_kod, S.a_adi, S.a_birim, SUM(D.a_mik) AS a_mik, SUM(D.a_tutar) AS a_tutar" &
            " FROM " & Hareket_Tablo() & Satis_Suzgec(Prm) &
            " GROUP BY S.a_kod, S.a_adi, S.a_birim ORDER BY SUM(D.a_mik) DESC"
        Rapor_Goster(SQL, Prm, "r_encoksat.frx")
    End Sub

    ''' <summary>En Çok Satılanlar + Depo Girişleri: satış miktarının yanında aynı dönemdeki giriş (G) miktarı.</summary>
    Sub encoksat_dep()
        Dim Prm As New List(Of Object)
        ' The subquery sums entry (G) lines of the item by the line's own date, with no document,
        ' warehouse or branch filter, and is NULL for an item with none. It refers to S.a_id,
        ' which is why S.a_id is in the GROUP BY.
        Dim SQL As String = "SELECT S.a_kod, S.a_adi, S.a_birim, SUM(D.a_mik) AS a_mik, SUM(D.a_tutar) AS a_tutar," &
            " (SELECT SUM(G.a_mik) FROM " & KUL.tper & "stkhdet AS G WHERE G.a_gc = N'G' AND G.a_stok_id = S.a_id AND G.a_tarih BETWEEN @BTAR AND @STAR) AS a_girmik" &
            " FROM " & Hareket_Tablo() & Satis_Suzgec(Prm) &
            " GROUP BY S.a_id, S.a_kod, S.a_adi, S.a_birim ORDER BY SUM(D.a_mik) DESC"
        Rapor_Goster(SQL, Prm, "r_encoksatdep.frx")
    End Sub

    ''' <summary>Stok Alış Satış Miktarları: her stoğun dönemdeki giriş (alış) ve çıkış (satış) miktarı ve tutarı.</summary>
    Sub Stok_Alis_Satis()
        Dim Prm As New List(Of Object)
        ' No document type or branch filter applies, so every movement in range is counted and
        ' split by a_gc into G and C columns.
        Prm.AddRange({"@BTAR", CDate(TbTarih1.TextBox1.Text), "@STAR", CDate(TbTarih2.TextBox1.Text)})
        Dim W As String = " WHERE M.a_tarih BETWEEN @BTAR AND @STAR"
        If CbM_Depo.X_Secilenler("ID") <> "" Then W &= " AND D.a_ambar_id IN (" & IN_Liste(CbM_Depo.X_Secilenler("ID"), "DEPO", Prm) & ")"
        Dim SQL As String = "SELECT S.a_kod, S.a_adi, S.a_birim," &
            " SUM(CASE WHEN D.a_gc = N'G' THEN D.a_mik ELSE 0 END) AS alis_mik, SUM(CASE WHEN D.a_gc = N'G' THEN D.a_tutar ELSE 0 END) AS alis_tutar," &
            " SUM(CASE WHEN D.a_gc = N'C' THEN D.a_mik ELSE 0 END) AS satis_mik, SUM(CASE WHEN D.a_gc = N'C' THEN D.a_tutar ELSE 0 END) AS satis_tutar" &
            " FROM " & Hareket_Tablo() & W & " GROUP BY S.a_kod, S.a_adi, S.a_birim ORDER BY S.a_kod"
        Rapor_Goster(SQL, Prm, "r_stokalsat.frx")
    End Sub

    ''' <summary>
    ''' İade Edilebilecek Ürünler: dönemde cariye satılan her stoğun satış miktarı, o cariden geri alınan (iade
    ''' türleri 12, 13; iade raporundaki gibi) miktar ve kalan, iade edilebilir miktar.
    ''' </summary>
    Sub iade_mallar()
        Dim Prm As New List(Of Object)
        ' Returns come from lines with a_fattur 12 or 13 for the same item and customer, with no
        ' date limit, so earlier returns also lower the remainder.
        Dim SQL As String = "SELECT C.a_kod AS cari_kod, C.a_adi AS cari_adi, S.a_kod, S.a_adi, S.a_birim, SUM(D.a_mik) AS satis_mik," &
            " (SELECT SUM(I.a_mik) FROM " & KUL.tper & "stkhdet AS I WHERE I.a_fattur IN (12, 13) AND I.a_stok_id = S.a_id AND I.a_cari_id = M.a_cari_id) AS iade_mik" &
            " FROM " & Hareket_Tablo() & " INNER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id" & Satis_Suzgec(Prm) &
            " GROUP BY C.a_kod, C.a_adi, S.a_id, S.a_kod, S.a_adi, S.a_birim, M.a_cari_id ORDER BY C.a_kod, S.a_kod"
        Dim VERI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray())
        VERI.Columns.Add("kalan_mik", GetType(Double))
        ' Walking backwards keeps RemoveAt from shifting rows not yet visited. For example, sold
        ' 10 and returned 4 keeps the row with kalan_mik 6, while sold 5 and returned 5 removes
        ' it.
        For i As Integer = VERI.Rows.Count - 1 To 0 Step -1
            Dim K As Double = NULD(VERI, i, "satis_mik") - NULD(VERI, i, "iade_mik")
            If K <= 0 Then VERI.Rows.RemoveAt(i) Else VERI.Rows(i)("kalan_mik") = K
        Next
        VERI.TableName = "VERI"
        Baslik_Ekle(VERI)
        Dim F As New FR_Goster
        F.R_TUR = "DATA" : F.R_DOSYA = "r_iademal.frx" : F.R_VERI = VERI : F.R_SQL = ""
        F.MdiParent = genel.F_ANA : F.Show()
        TbTarih1.Focus()
    End Sub

    ''' <summary>Stok Gruplu Müşteri Satışları: birinci stok grubu ve cari kırılımında satış miktarı ve tutarı.</summary>
    Sub Stok_Grup_SatMus()
        Dim Prm As New List(Of Object)
        ' Items sharing a first group are summed into one row per customer.
        Dim SQL As String = "SELECT S.a_grup1 AS grup, C.a_kod AS cari_kod, C.a_adi AS cari_adi, SUM(D.a_mik) AS a_mik, SUM(D.a_tutar) AS a_tutar" &
            " FROM " & Hareket_Tablo() & " INNER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id" & Satis_Suzgec(Prm) &
            " GROUP BY S.a_grup1, C.a_kod, C.a_adi ORDER BY S.a_grup1, C.a_kod"
        Rapor_Goster(SQL, Prm, "r_stkgrpsatmus.frx")
    End Sub

End Class
