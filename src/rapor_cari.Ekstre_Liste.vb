' Builds the data for the account reports and opens them in the report viewer. Secili_Cariler
' turns the criteria strings into a list of matching account ids, which Ekstre_Tablo and
' CARI_HES_LIS then use. Those criteria strings must already be built: Button1_Click calls
' kriter() before dispatching. Each report method sets the busy cursor, and Rapor_Ac resets it
' after showing the viewer. DETA_EKSTRE works on its own: it writes one account's statement,
' including invoice lines, into the per-user table tbl_geksdet. Statement methods read the period
' from TextBox5 and TextBox6.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_cari

    ''' <summary>
    ''' Ölçütlere (kriter: bakiye, risk, kod aralığı, tür, grup, şehir, seviye; şube ve personel seçimleri)
    ''' uyan carilerin kimlikleri, koda göre.
    ''' </summary>
    Private Function Secili_Cariler() As DataTable
        ' The criteria fragments are appended exactly as kriter() left them.
        Dim Sql As String = "SELECT a_id FROM " & KUL.tfrm & "cari WHERE (NOT (a_id IS NULL))" & b_a & b_atop & risk & cari & mgr & mtur & kr_sehir & kr_seviye
        ' Branch 0 and a NULL branch are always included. With no branch selected, only those
        ' remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            Sql &= " AND (" & KUL.tfrm & "cari.a_subeid IN(0, " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tfrm & "cari.a_subeid IS NULL )"
        Else
            Sql &= " AND (a_subeid IN(0) OR a_subeid IS NULL )"
        End If
        Dim SE As String = CB_PERSONEL.X_Secilenler("ID")
        ' Accounts with no staff assigned stay in the list even when staff are selected.
        If SE <> "" Then Sql &= " AND (" & KUL.tfrm & "cari.a_perid IN( " & SE & " ) OR " & KUL.tfrm & "cari.a_perid IS NULL )"
        Return SQL_TABLO(Sql & " ORDER BY a_kod", "c", False, False, False)
    End Function

    ''' <summary>
    ''' Seçili carilerin TextBox5 - TextBox6 arasındaki hareketleri (nakitgc: G borç, C alacak) tarih sırasıyla;
    ''' Bakiyeli ise her carinin başına dönem öncesi devir satırı ve her satıra yürüyen bakiye (a_ybakiye).
    ''' </summary>
    Private Function Ekstre_Tablo(ByVal Bakiyeli As Boolean) As DataTable
        ' Both boxes must hold text that CDate can parse, otherwise an exception is thrown.
        Dim T1 As Date = CDate(TextBox5.Text), T2 As Date = CDate(TextBox6.Text)
        Dim SONUC As DataTable = Nothing
        For Each R As DataRow In Secili_Cariler().Rows
            Dim CID As Long = CLng(Val(R("a_id") & ""))
            ' Only a_tur 23 and 24 movements are read. A 'G' amount goes to the debit column and a
            ' 'C' amount to the credit column. a_ybakiye starts as 0.0 so the column already
            ' exists with a numeric type for the running balance.
            Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT C.a_kod AS a_ckod, C.a_adi AS a_cadi, N.a_tarih, N.a_vtarih, N.a_tur, MX.a_adi, N.a_islemno," &
                " N.a_belgeno, N.a_ack, CASE WHEN N.a_gc = N'G' THEN N.a_mebla ELSE 0 END AS a_mebla_b, CASE WHEN N.a_gc = N'C' THEN N.a_mebla ELSE 0 END AS a_mebla_a," &
                " 0.0 AS a_ybakiye FROM " & KUL.tper & "nakitgc AS N INNER JOIN " & KUL.tfrm & "cari AS C ON N.a_cari_id = C.a_id" &
                " LEFT OUTER JOIN " & KUL.tper & "maxid AS MX ON N.a_tur = MX.a_id WHERE N.a_cari_id = @C AND N.a_tur IN (23, 24) AND N.a_tarih BETWEEN @T1 AND @T2 ORDER BY N.a_tarih, N.a_ctime, N.a_id",
                "@C", CID, "@T1", T1, "@T2", T2)
            Dim BAK As Double = 0
            If Bakiyeli Then
                Dim DV As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(CASE WHEN a_gc = N'G' THEN a_mebla ELSE 0 END) AS B, SUM(CASE WHEN a_gc = N'C' THEN a_mebla ELSE 0 END) AS A" &
                    " FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @C AND a_tur IN (23, 24) AND a_tarih < @T1", "@C", CID, "@T1", T1)
                ' The opening balance is debits minus credits before T1. For example, B 1000 and A
                ' 400 give 600.
                BAK = NULD(DV, 0, "B") - NULD(DV, 0, "A")
                Dim D As DataRow = DT.NewRow
                D("a_ckod") = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CID) : D("a_cadi") = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CID)
                D("a_tarih") = T1 : D("a_ack") = Sozlukde_Bul("Devir", L_LISAN)
                D("a_mebla_b") = NULD(DV, 0, "B") : D("a_mebla_a") = NULD(DV, 0, "A") : D("a_ybakiye") = BAK
                ' The carry-forward row is dated T1 and placed at index 0, so the loop starts at
                ' 1. From an opening of 600, a debit of 200 gives 800, and a following credit of
                ' 500 gives 300.
                DT.Rows.InsertAt(D, 0)
                For I As Integer = 1 To DT.Rows.Count - 1
                    BAK += CDbl(DT.Rows(I)("a_mebla_b")) - CDbl(DT.Rows(I)("a_mebla_a"))
                    DT.Rows(I)("a_ybakiye") = BAK
                Next
            End If
            ' Merge appends each account's rows to the first account's table. In the Bakiyeli
            ' case, an account with no movements still adds its carry-forward row.
            If SONUC Is Nothing Then SONUC = DT Else SONUC.Merge(DT)
        Next
        ' With no matching accounts, a table with no rows is still returned, named VERI and
        ' carrying the header columns.
        If SONUC Is Nothing Then SONUC = New DataTable
        SONUC.TableName = "VERI"
        ' The period bounds and the firm name are copied onto every row for the report header.
        SONUC.Columns.Add("F_Btar", GetType(String)) : SONUC.Columns.Add("F_Star", GetType(String)) : SONUC.Columns.Add("F_Firma", GetType(String))
        For Each R As DataRow In SONUC.Rows
            R("F_Btar") = TextBox5.Text : R("F_Star") = TextBox6.Text : R("F_Firma") = KUL.FIRAD
        Next
        Return SONUC
    End Function

    Private Sub Rapor_Ac(ByVal VERI As DataTable, ByVal Dosya As String)
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA" : FR.R_DOSYA = Dosya : FR.R_VERI = VERI : FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        ' This resets the busy cursor that the calling report method set before building its data.
        FARE(Me, 0)
    End Sub

    ''' <summary>Cari Hesap Ekstresi: dönem hareketleri, borç / alacak.</summary>
    Sub CARI_HES_EKST()
        FARE(Me, 1)
        Rapor_Ac(Ekstre_Tablo(False), "r_cariek.frx")
    End Sub

    ''' <summary>Cari Hesap Ekstresi Bakiyeli: devir satırı ve yürüyen bakiye ile.</summary>
    Sub CARI_HES_EKST_BAKI()
        FARE(Me, 1)
        Rapor_Ac(Ekstre_Tablo(True), "r_cariek_yek2.frx")
    End Sub

    ''' <summary>Çoklu Cari Hesap Ekstresi Bakiyeli: ölçütlere uyan her cari için devirli, bakiyeli ekstre, döviz seçiliyse döviz raporuyla.</summary>
    Sub COK_CARI_HES_EKS_BAKI()
        FARE(Me, 1)
        ' The data is the same either way. CHB_Doviz only chooses the report file.
        Rapor_Ac(Ekstre_Tablo(True), If(CHB_Doviz.Checked, "r_cariek_yek2d.frx", "r_cariek_yek2.frx"))
    End Sub

    ''' <summary>Cari Hesap Listesi: ölçütlere uyan carilerin kimlik, adres, iletişim, vergi ve bakiye bilgileri.</summary>
    Sub CARI_HES_LIS()
        FARE(Me, 1)
        Dim IDLER As New List(Of String)
        For Each R As DataRow In Secili_Cariler().Rows
            IDLER.Add(CLng(Val(R("a_id") & "")).ToString)
        Next
        ' A "0" entry keeps the IN list non-empty when no account matches.
        If IDLER.Count = 0 Then IDLER.Add("0")
        ' Quotes in the firm name are doubled so it stays inside the N'' literal.
        Dim VERI As DataTable = SQL_TABLO("SELECT a_kod, a_adi, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_fsehir, a_ftel, a_fgsm, a_femail, a_vd, a_vn," &
            " a_htur, a_hgrp, a_risklim, a_bbakiye, a_abakiye, a_bakiye, a_bakiyetur, N'" & KUL.FIRAD.Replace("'", "''") & "' AS F_Firma" &
            " FROM " & KUL.tfrm & "cari WHERE a_id IN (" & String.Join(", ", IDLER) & ") ORDER BY a_kod", "VERI", True, True, True)
        Rapor_Ac(VERI, "r_carilis.frx")
    End Sub

    ''' <summary>
    ''' Carinin (Cari_Id) dönem hareketlerini fatura satırlarıyla birlikte kullanıcının ekstre tablosuna
    ''' (tbl_geksdet) ekler: faturalı hareketin her stok satırı ayrı satırdır (rapor_ekstre.DETA_EKSTRE'deki
    ''' bağ), sıra tabloda sürer, d_borc / d_alacak dönem öncesi devir, a_ybakiye yürüyen bakiye.
    ''' </summary>
    Sub DETA_EKSTRE(ByVal Cari_Id As Long)
        Dim T1 As Date = CDate(TextBox5.Text), T2 As Date = CDate(TextBox6.Text)
        Dim DV As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(CASE WHEN a_gc = N'G' THEN a_mebla ELSE 0 END) AS B, SUM(CASE WHEN a_gc = N'C' THEN a_mebla ELSE 0 END) AS A" &
            " FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @C AND a_tur IN (23, 24) AND a_tarih < @T1", "@C", Cari_Id, "@T1", T1)
        Dim BAK As Double = NULD(DV, 0, "B") - NULD(DV, 0, "A")
        ' Numbering continues after this user's highest a_sira. A NULL becomes "" and Val gives 0,
        ' so the first row gets 1.
        Dim SIRA As Long = CLng(Val(SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_sira) FROM tbl_geksdet WHERE a_uid = @U", "@U", Val(KUL.KOD)) & ""))
        ' Stock lines are joined only when a_yer is 'FATURA'. An invoice with three lines returns
        ' three rows, while other movements come once with NULL stock fields. SD.a_sira keeps the
        ' invoice lines in order.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT GC.a_tarih, GC.a_gc, GC.a_tur, GC.a_id, GC.a_ack, GC.a_mebla, GC.a_vtarih, MX.a_adi, GC.a_islemno, GC.a_belgeno," &
            " C.a_kod AS ckod, C.a_adi AS cadi, GC.a_ctime, GC.a_yer, GC.a_yertur, GC.a_yerid, S.a_kod AS skod, S.a_adi AS sadi, SD.a_sira AS ssira, SD.a_mik, SD.a_brmfiy," &
            " SD.a_kdvtut, SD.a_isktut, SD.a_tutar, SD.a_ack AS sack, SD.a_sbrm, SD.a_sbrmcrp, SD.a_sbrmmik, SD.a_sbrmfiy, C.a_grup1" &
            " FROM " & KUL.tper & "nakitgc AS GC INNER JOIN " & KUL.tfrm & "cari AS C ON GC.a_cari_id = C.a_id" &
            " LEFT OUTER JOIN " & KUL.tper & "maxid AS MX ON GC.a_tur = MX.a_id" &
            " LEFT OUTER JOIN " & KUL.tper & "stkhdet AS SD ON GC.a_yer = N'FATURA' AND GC.a_yertur = SD.a_fattur AND GC.a_yerid = SD.a_fatid" &
            " LEFT OUTER JOIN " & KUL.tfrm & "stok AS S ON SD.a_stok_id = S.a_id" &
            " WHERE GC.a_cari_id = @C AND GC.a_tur IN (23, 24) AND GC.a_tarih BETWEEN @T1 AND @T2 ORDER BY GC.a_tarih, GC.a_ctime, GC.a_tur, GC.a_id, SD.a_sira",
            "@C", Cari_Id, "@T1", T1, "@T2", T2)
        Dim SonHareket As String = ""
        For Each R As DataRow In DT.Rows
            ' A movement with several invoice lines counts toward the balance once, on its first line.
            Dim Hareket As String = R("a_tur") & "/" & R("a_id")
            Dim B As Double = 0, A As Double = 0
            ' The sort puts every line of one movement ("23/15", for example) next to each other,
            ' so comparing with the previous key is enough. Later lines get B and A of 0 but still
            ' carry the current BAK.
            If Hareket <> SonHareket Then
                If R("a_gc") & "" = "G" Then B = Val(R("a_mebla") & "") Else A = Val(R("a_mebla") & "")
                BAK += B - A
                SonHareket = Hareket
            End If
            ' Every row, including the extra invoice lines, takes the next sequence number.
            SIRA += 1
            ' d_borc and d_alacak repeat the pre-period totals on every inserted row.
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_geksdet (a_uid, a_sira, a_tarih, a_gc, a_tur, a_id, grup1, a_ack, a_mebla_b, a_mebla_a, a_vtarih, a_adi," &
                " a_islemno, a_belgeno, a_ckod, a_cadi, d_borc, d_alacak, a_ctime, a_yer, a_yertur, a_yerid, a_skod, a_sadi, a_mik, a_brmfiy, a_kdvtut, a_isktut, a_tutar," &
                " a_ybakiye, a_sack, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) VALUES (@U, @SIRA, @TAR, @GC, @TUR, @ID, @GRUP, @ACK, @B, @A, @VTAR, @ADI, @NO, @BNO, @CKOD, @CADI," &
                " @DB, @DA, @SAAT, @YER, @YTUR, @YID, @SKOD, @SADI, @MIK, @FIY, @KDV, @ISK, @TUT, @BAK, @SACK, @SBRM, @SCRP, @SMIK, @SFIY)",
                "@U", Val(KUL.KOD), "@SIRA", SIRA, "@TAR", R("a_tarih"), "@GC", R("a_gc"), "@TUR", R("a_tur"), "@ID", R("a_id"), "@GRUP", R("a_grup1"),
                "@ACK", R("a_ack"), "@B", B, "@A", A, "@VTAR", R("a_vtarih"), "@ADI", R("a_adi"), "@NO", R("a_islemno"), "@BNO", R("a_belgeno"),
                "@CKOD", R("ckod"), "@CADI", R("cadi"), "@DB", NULD(DV, 0, "B"), "@DA", NULD(DV, 0, "A"), "@SAAT", R("a_ctime"), "@YER", R("a_yer"),
                "@YTUR", R("a_yertur"), "@YID", R("a_yerid"), "@SKOD", R("skod"), "@SADI", R("sadi"), "@MIK", R("a_mik"), "@FIY", R("a_brmfiy"),
                "@KDV", R("a_kdvtut"), "@ISK", R("a_isktut"), "@TUT", R("a_tutar"), "@BAK", BAK, "@SACK", R("sack"), "@SBRM", R("a_sbrm"),
                "@SCRP", R("a_sbrmcrp"), "@SMIK", R("a_sbrmmik"), "@SFIY", R("a_sbrmfiy"))
        Next
    End Sub

End Class
