Imports eyaz.eyazdll4

''' <summary>
''' The document kinds of the accounting integration beside cash, bank and cheques: each kind's
''' listing (Bul) and the voucher lines of one listed document (account code, debit, credit, and what
''' the error list names when the code is no account). Belge_Kontrol marks and lists the lines with
''' no account as BANKA_KONTROL does; Belge_Muhasebeles stages the lines in tbl_gmuhent as
''' KASA_MUHASEBELES does and MUH_MUHASEBELESTIR posts them into a mahsup voucher (45), which marks
''' the source table (Muhasebelestir_Isaretle). Every document's lines balance: the last line of an
''' invoice takes what its stock and VAT lines leave of its total (the template's VAT rounding account).
''' </summary>
Partial Public Class MUH_ENTEGRE

    ''' <summary>One line of a document's voucher.</summary>
    Private Class Fis_Satiri
        Public Kod As String, Borc As Double, Alacak As Double
        Public Hata As String, HTur As String, HId As Long, HKod As String, HAdi As String
    End Class

    ''' <summary>A line of Tutar on the debit (Borcmu) or credit side; a negative amount goes to the other side.</summary>
    Private Shared Function Satir(ByVal Kod As String, ByVal Tutar As Double, ByVal Borcmu As Boolean, ByVal Hata As String, ByVal HTur As String, ByVal HId As Long, ByVal HKod As String, ByVal HAdi As String) As Fis_Satiri
        If Tutar < 0 Then Tutar = -Tutar : Borcmu = Not Borcmu
        Tutar = kurus(Tutar, 2)
        Return New Fis_Satiri With {.Kod = Trim(Kod), .Borc = If(Borcmu, Tutar, 0), .Alacak = If(Borcmu, 0, Tutar), .Hata = Hata, .HTur = HTur, .HId = HId, .HKod = HKod, .HAdi = HAdi}
    End Function

    ''' <summary>The chosen integration template's (ComboBox5) row of a tbl_me_ table.</summary>
    Private Function Sablon(ByVal Tablo As String) As DataTable
        Return Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM tbl_me_" & Tablo & " WHERE a_fid = @F AND a_sabid = @S", "@F", CInt(Val(KUL.FIRMA)), "@S", CInt(Val(ComboBox5.SelectedValue & "")))
    End Function

    ''' <summary>
    ''' Purchase (XGrid1) and sales (XGrid2) invoices and their returns, and production in and out
    ''' (XGrid13, XGrid14), approved (stkhmas), with the customer's accounts; the type's name comes
    ''' from the period's document types (maxid).
    ''' </summary>
    Private Sub Fatura_Listele(ByVal G As eyaz.XGrid, ByVal Turler As String, ByVal ParamArray Hatalar() As String)
        Dim F As String = KUL.tfrm, P As String = KUL.tper
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT M.a_tur, M.a_id, M.mf_tur, M.mf_id, T.a_adi, T.a_adi AS m_adi, M.a_kod, M.a_bno, ISNULL(NULLIF(M.a_bno, N''), M.a_kod) AS m_bno," &
            " M.a_tarih, M.a_ack, M.a_ack AS m_ack, M.a_cari_id AS c_id, C.a_kod AS c_kod, C.a_adi AS c_adi, C.a_hpid, HA.a_kod AS aliskod, HA.a_adi AS alisadi," &
            " C.a_hpidsat, HS.a_kod AS satiskod, HS.a_adi AS satisadi, M.a_tuttop, M.a_kdvtop, M.a_isktop, M.a_giskonto, M.a_ka, M.a_kdvtevora, M.a_kdvtevtut, M.a_kdvyuv," &
            " M.a_did, M.a_dkur, M.a_yurtdisi, M.a_vadetarihi, M.a_vadetarihi AS m_vtar, N'' AS EFatBelgeNo, T.a_adi AS a_maxadi, M.a_tuttop AS a_tutar, M.a_bno AS a_belgeno" &
            " FROM " & P & "stkhmas AS M LEFT OUTER JOIN " & P & "maxid AS T ON T.a_id = M.a_tur" &
            " LEFT OUTER JOIN " & F & "cari AS C ON C.a_id = M.a_cari_id LEFT OUTER JOIN " & F & "muhpln AS HA ON HA.a_id = C.a_hpid LEFT OUTER JOIN " & F & "muhpln AS HS ON HS.a_id = C.a_hpidsat" &
            " WHERE M.a_tur IN (" & Turler & ")" & Liste_Sart(Prm, "M.a_tarih", "M.a_sube_id", "M.mf_tur") &
            " ORDER BY M.a_tarih, M.a_tur, M.a_id"
        G.DataSource = Liste_Al(SQL, Prm, Hatalar)
    End Sub

    ''' <summary>
    ''' An invoice's lines: the customer takes the total (sales: the buyer's account, purchases: the
    ''' seller's), each stock line its amount before VAT and discount on the stock card's (else the
    ''' template's) sales, export sales, purchase or return account and its discount on the discount
    ''' account, each VAT rate its VAT on the template's calculated (sales) or deductible (purchases)
    ''' VAT account of that rate, normal or return; what is left goes to the VAT rounding account.
    ''' Returns (12, 13, 20) post the other way round.
    ''' </summary>
    Private Function Fatura_Satirlari(ByVal G As eyaz.XGrid, ByVal X As Integer, ByVal Satis As Boolean) As List(Of Fis_Satiri)
        Dim L As New List(Of Fis_Satiri)
        Dim Tur As Integer = CInt(G.X_NULN(X, "a_tur"))
        Dim Iade As Boolean = If(Satis, Tur = 12 Or Tur = 13, Tur = 20)
        Dim CariBorc As Boolean = (Satis <> Iade)
        Dim ME_C As DataTable = Sablon("cari"), ME_S As DataTable = Sablon("stokfis"), ME_F As DataTable = Sablon("fatura")
        L.Add(Satir(If(Satis, If(Trim(G.X_NULA(X, "aliskod")) <> "", G.X_NULA(X, "aliskod"), NULA(ME_C, 0, "a_alici")), If(Trim(G.X_NULA(X, "satiskod")) <> "", G.X_NULA(X, "satiskod"), NULA(ME_C, 0, "a_satici"))), G.X_NULD(X, "a_tuttop"), CariBorc,
                    "hata", "Cari", CLng(G.X_NULN(X, "c_id")), G.X_NULA(X, "c_kod"), G.X_NULA(X, "c_adi")))

        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_stok_id, S.a_kod, S.a_adi, S.a_msatis, S.a_mydsatis, S.a_msatis_iade, S.a_msatis_indirim," &
            " S.a_malim, S.a_malim_iade, S.a_malim_indirim, D.a_kdv, D.a_kdvtut, D.a_isktut, D.a_tutar" &
            " FROM " & KUL.tper & "stkhdet AS D LEFT OUTER JOIN " & KUL.tfrm & "stok AS S ON S.a_id = D.a_stok_id WHERE D.a_tur = @TUR AND D.a_id = @ID ORDER BY D.a_sira",
            "@TUR", Tur, "@ID", CLng(G.X_NULN(X, "a_id")))
        Dim Kdvler As New Dictionary(Of Double, Double)
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim Hesap, Indirim As String
            If Satis Then
                Hesap = If(Iade, If(Trim(NULA(DT, I, "a_msatis_iade")) <> "", NULA(DT, I, "a_msatis_iade"), NULA(ME_S, 0, "a_satisiade")),
                        If(G.X_NULN(X, "a_yurtdisi") <> 0, If(Trim(NULA(DT, I, "a_mydsatis")) <> "", NULA(DT, I, "a_mydsatis"), NULA(ME_S, 0, "a_ydsatis")), If(Trim(NULA(DT, I, "a_msatis")) <> "", NULA(DT, I, "a_msatis"), NULA(ME_S, 0, "a_satis"))))
                Indirim = If(Trim(NULA(DT, I, "a_msatis_indirim")) <> "", NULA(DT, I, "a_msatis_indirim"), NULA(ME_S, 0, "a_satisindirim"))
            Else
                Hesap = If(Iade, If(Trim(NULA(DT, I, "a_malim_iade")) <> "", NULA(DT, I, "a_malim_iade"), NULA(ME_S, 0, "a_alisiade")), If(Trim(NULA(DT, I, "a_malim")) <> "", NULA(DT, I, "a_malim"), NULA(ME_S, 0, "a_ticarimal")))
                Indirim = If(Trim(NULA(DT, I, "a_malim_indirim")) <> "", NULA(DT, I, "a_malim_indirim"), NULA(ME_S, 0, "a_alisindirim"))
            End If
            Dim Isk As Double = NULD(DT, I, "a_isktut"), Net As Double = NULD(DT, I, "a_tutar") - NULD(DT, I, "a_kdvtut")
            L.Add(Satir(Hesap, Net + Isk, Not CariBorc, "hatas", "Stok", NULN(DT, I, "a_stok_id"), NULA(DT, I, "a_kod"), NULA(DT, I, "a_adi")))
            L.Add(Satir(Indirim, Isk, CariBorc, "hatas", "Stok", NULN(DT, I, "a_stok_id"), NULA(DT, I, "a_kod"), NULA(DT, I, "a_adi")))
            Dim Oran As Double = NULD(DT, I, "a_kdv")
            Kdvler(Oran) = If(Kdvler.ContainsKey(Oran), Kdvler(Oran), 0) + NULD(DT, I, "a_kdvtut")
        Next

        Dim On_Ek As String = If(Satis, "a_hkdv", "a_ikdv")
        For Each K As KeyValuePair(Of Double, Double) In Kdvler
            Dim Hesap As String = ""
            For N As Integer = 1 To 5
                If NULA(ME_F, 0, On_Ek & N) <> "" AndAlso NULD(ME_F, 0, On_Ek & N) = K.Key Then Hesap = NULA(ME_F, 0, On_Ek & N & If(Iade, "i", "h")) : Exit For
            Next
            L.Add(Satir(Hesap, K.Value, Not CariBorc, "hatak", "Kdv", CLng(K.Key), "% " & K.Key, "KDV Oranı"))
        Next
        ' what the rounded lines leave unbalanced goes to the VAT rounding account
        L.Add(Satir(NULA(ME_F, 0, On_Ek & "yuv"), L.Sum(Function(S) S.Borc - S.Alacak), False, "hatav", "Kdv", 0, "", "KDV Yuvarlaması"))
        Return L
    End Function

    ''' <summary>
    ''' Debit / credit notes (23, 24: XGrid6) and personnel transactions (31, 32, 81: XGrid12) of the
    ''' period's nakitgc, with the customer's, the row's own (a_hplan_id), the cash box's and the bank's accounts; a cash or
    ''' bank voucher's own customer movement (linked to it by a_yertur / a_yerid) posts with that voucher, not here.
    ''' </summary>
    Private Sub Nakit_Listele(ByVal G As eyaz.XGrid, ByVal Turler As String, ByVal ParamArray Hatalar() As String)
        Dim F As String = KUL.tfrm, P As String = KUL.tper
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT N.a_tur, N.a_id, N.mf_tur, N.mf_id, T.a_adi, T.a_adi AS a_maxadi, T.a_adi AS m_adi, N.a_islemno, N.a_belgeno, ISNULL(NULLIF(N.a_belgeno, N''), N.a_islemno) AS m_bno," &
            " N.a_tarih, N.a_ack, N.a_ack AS m_ack, N.a_vtarih, N.a_vtarih AS m_vtar, N.a_gc, N.a_mebla, N.a_did, N.a_dkur, N.a_odyer," &
            " N.a_cari_id AS c_id, C.a_kod AS cari_kod, C.a_adi AS cari_adi, C.a_hpid, HA.a_kod AS aliskod, HA.a_adi AS alisadi, C.a_hpidsat, HS.a_kod AS satiskod, HS.a_adi AS satisadi," &
            " N.a_personel_id, PE.a_kod, PE.a_adi AS per_adi, N.a_hplan_id AS a_normal_id, HN.a_kod AS a_normal_muhkod, HN.a_adi AS a_normal_adi," &
            " K.a_id AS a_kasa_id, K.a_kod AS a_kasa_kod, K.a_adi AS a_kasa_adi, K.a_hpid AS a_kasa_muhid, HK.a_kod AS a_kasa_muhkod, HK.a_adi AS a_kasa_muhadi," &
            " B.a_id AS a_banka_id, B.a_kod AS a_banka_kod, B.a_adi AS a_banka_adi, B.a_hpid AS a_banka_muhid, HB.a_kod AS a_banka_muhkod, HB.a_adi AS a_banka_muhadi" &
            " FROM " & P & "nakitgc AS N LEFT OUTER JOIN " & P & "maxid AS T ON T.a_id = N.a_tur" &
            " LEFT OUTER JOIN " & F & "cari AS C ON C.a_id = N.a_cari_id LEFT OUTER JOIN " & F & "muhpln AS HA ON HA.a_id = C.a_hpid LEFT OUTER JOIN " & F & "muhpln AS HS ON HS.a_id = C.a_hpidsat" &
            " LEFT OUTER JOIN " & F & "personel AS PE ON PE.a_id = N.a_personel_id LEFT OUTER JOIN " & F & "muhpln AS HN ON HN.a_id = N.a_hplan_id" &
            " LEFT OUTER JOIN " & F & "kasa AS K ON K.a_id = (CASE WHEN N.a_odyer = N'Kasa' THEN N.a_odid ELSE N.a_kasa_id END) LEFT OUTER JOIN " & F & "muhpln AS HK ON HK.a_id = K.a_hpid" &
            " LEFT OUTER JOIN " & F & "banka AS B ON B.a_id = (CASE WHEN N.a_odyer = N'Banka' THEN N.a_odid ELSE N.a_banka_id END) LEFT OUTER JOIN " & F & "muhpln AS HB ON HB.a_id = B.a_hpid" &
            " WHERE N.a_tur IN (" & Turler & ")" & Liste_Sart(Prm, "N.a_tarih", "N.a_sube_id", "N.mf_tur") &
            " AND (N.a_tur NOT IN (23, 24) OR ISNULL(N.a_yertur, 0) IN (0, 23, 24))" &
            " ORDER BY N.a_tarih, N.a_tur, N.a_id"
        Dim DT As DataTable = Liste_Al(SQL, Prm, Hatalar)
        ' the personnel grid shows the person's name under a_adi
        If G Is XGrid12 Then
            For Each R As DataRow In DT.Rows
                R("a_adi") = R("per_adi")
            Next
        End If
        G.DataSource = DT
    End Sub

    ''' <summary>
    ''' A note's or personnel transaction's two lines. A credit note (23) credits the customer's buyer
    ''' account, a debit note (24) debits its seller account (as the cash kinds take them), against the
    ''' row's own account. A personnel payment (31, 32) debits the template's net wages account and a
    ''' collection (81) credits it, against the cash box, the bank or the row's own account (a_odyer).
    ''' </summary>
    Private Function Nakit_Satirlari(ByVal G As eyaz.XGrid, ByVal X As Integer) As List(Of Fis_Satiri)
        Dim L As New List(Of Fis_Satiri)
        Dim Tur As Integer = CInt(G.X_NULN(X, "a_tur")), Tutar As Double = G.X_NULD(X, "a_mebla")
        Dim Normal As Fis_Satiri
        If Tur = 23 Or Tur = 24 Then
            Dim ME_C As DataTable = Sablon("cari")
            L.Add(Satir(If(Tur = 24, If(Trim(G.X_NULA(X, "satiskod")) <> "", G.X_NULA(X, "satiskod"), NULA(ME_C, 0, "a_satici")), If(Trim(G.X_NULA(X, "aliskod")) <> "", G.X_NULA(X, "aliskod"), NULA(ME_C, 0, "a_alici"))), Tutar, Tur = 24,
                        "hata", "Cari", CLng(G.X_NULN(X, "c_id")), G.X_NULA(X, "cari_kod"), G.X_NULA(X, "cari_adi")))
            Normal = Satir(G.X_NULA(X, "a_normal_muhkod"), Tutar, Tur <> 24, "hatai", "İşlem", CLng(G.X_NULN(X, "a_id")), G.X_NULA(X, "m_bno"), G.X_NULA(X, "m_adi"))
        Else
            L.Add(Satir(NULA(Sablon("bordro"), 0, "a_net"), Tutar, Tur <> 81, "hatap", "Personel", CLng(G.X_NULN(X, "a_personel_id")), G.X_NULA(X, "a_kod"), G.X_NULA(X, "a_adi")))
            Normal = Satir(G.X_NULA(X, "a_normal_muhkod"), Tutar, Tur = 81, "hatan", "İşlem", CLng(G.X_NULN(X, "a_id")), G.X_NULA(X, "m_bno"), G.X_NULA(X, "m_adi"))
            If G.X_NULA(X, "a_odyer") = "Kasa" Then Normal = Satir(If(Trim(G.X_NULA(X, "a_kasa_muhkod")) <> "", G.X_NULA(X, "a_kasa_muhkod"), NULA(Sablon("kasa"), 0, "a_gvmal")), Tutar, Tur = 81, "hatak", "Kasa", CLng(G.X_NULN(X, "a_kasa_id")), G.X_NULA(X, "a_kasa_kod"), G.X_NULA(X, "a_kasa_adi"))
            If G.X_NULA(X, "a_odyer") = "Banka" Then Normal = Satir(If(Trim(G.X_NULA(X, "a_banka_muhkod")) <> "", G.X_NULA(X, "a_banka_muhkod"), NULA(Sablon("banka"), 0, "a_carihesap")), Tutar, Tur = 81, "hatab", "Banka", CLng(G.X_NULN(X, "a_banka_id")), G.X_NULA(X, "a_banka_kod"), G.X_NULA(X, "a_banka_adi"))
        End If
        L.Add(Normal)
        Return L
    End Function

    ''' <summary>The self-employment receipts received (smm, XGrid7) with the issuer's (customer's) accounts.</summary>
    Private Sub Smm_Listele()
        Dim F As String = KUL.tfrm, P As String = KUL.tper
        Dim Prm As New List(Of Object)
        Dim SQL As String = "SELECT M.a_tur, M.a_id, M.mf_tur, M.mf_id, T.a_adi, T.a_adi AS m_adi, M.a_islemno, M.a_belgeno, ISNULL(NULLIF(M.a_belgeno, N''), M.a_islemno) AS m_bno," &
            " M.a_tarih, M.a_ack, M.a_ack AS m_ack, M.a_cid AS c_id, C.a_kod AS cari_kod, C.a_adi AS cari_adi, C.a_hpid, HA.a_kod AS aliskod, HA.a_adi AS alisadi," &
            " C.a_hpidsat, HS.a_kod AS satiskod, HS.a_adi AS satisadi, M.a_mebla, M.a_gvs, M.a_kdv, M.a_ykdv, M.a_net" &
            " FROM " & P & "smm AS M LEFT OUTER JOIN " & P & "maxid AS T ON T.a_id = M.a_tur" &
            " LEFT OUTER JOIN " & F & "cari AS C ON C.a_id = M.a_cid LEFT OUTER JOIN " & F & "muhpln AS HA ON HA.a_id = C.a_hpid LEFT OUTER JOIN " & F & "muhpln AS HS ON HS.a_id = C.a_hpidsat" &
            " WHERE 1 = 1" & Liste_Sart(Prm, "M.a_tarih", "", "M.mf_tur") &
            " ORDER BY M.a_tarih, M.a_tur, M.a_id"
        XGrid7.DataSource = Liste_Al(SQL, Prm, "hata", "hatak", "hatag")
    End Sub

    ''' <summary>
    ''' A receipt's lines: the gross fee on the template's expense account (a_gyg) and its VAT on the
    ''' deductible VAT account of its rate debited, the income tax withheld on the template's taxes
    ''' payable account (a_ovf) and the rest on the issuer's seller account credited.
    ''' </summary>
    Private Function Smm_Satirlari(ByVal X As Integer) As List(Of Fis_Satiri)
        Dim L As New List(Of Fis_Satiri)
        Dim ME_M As DataTable = Sablon("smm"), ME_F As DataTable = Sablon("fatura")
        Dim Mebla As Double = XGrid7.X_NULD(X, "a_mebla"), Kdv As Double = XGrid7.X_NULD(X, "a_kdv"), Gvs As Double = XGrid7.X_NULD(X, "a_gvs")
        Dim Kdv_Hesap As String = ""
        For N As Integer = 1 To 5
            If NULA(ME_F, 0, "a_ikdv" & N) <> "" AndAlso NULD(ME_F, 0, "a_ikdv" & N) = XGrid7.X_NULD(X, "a_ykdv") Then Kdv_Hesap = NULA(ME_F, 0, "a_ikdv" & N & "h") : Exit For
        Next
        L.Add(Satir(NULA(ME_M, 0, "a_gyg"), Mebla, True, "hatag", "İşlem", CLng(XGrid7.X_NULN(X, "a_id")), XGrid7.X_NULA(X, "m_bno"), XGrid7.X_NULA(X, "m_adi")))
        L.Add(Satir(Kdv_Hesap, Kdv, True, "hatak", "Kdv", CLng(XGrid7.X_NULN(X, "a_ykdv")), "% " & XGrid7.X_NULA(X, "a_ykdv"), "KDV Oranı"))
        L.Add(Satir(NULA(ME_M, 0, "a_ovf"), Gvs, False, "hatag", "İşlem", CLng(XGrid7.X_NULN(X, "a_id")), XGrid7.X_NULA(X, "m_bno"), XGrid7.X_NULA(X, "m_adi")))
        L.Add(Satir(If(Trim(XGrid7.X_NULA(X, "satiskod")) <> "", XGrid7.X_NULA(X, "satiskod"), NULA(Sablon("cari"), 0, "a_satici")), Mebla + Kdv - Gvs, False, "hata", "Cari", CLng(XGrid7.X_NULN(X, "c_id")), XGrid7.X_NULA(X, "cari_kod"), XGrid7.X_NULA(X, "cari_adi")))
        Return L
    End Function

    ''' <summary>
    ''' A production slip's lines, one pair a stock line: in (51) the stock's purchase account is debited
    ''' against its production-in account (the template's production account), out (52) its consumption
    ''' account (the template's) is debited against its purchase account.
    ''' </summary>
    Private Function Uretim_Satirlari(ByVal G As eyaz.XGrid, ByVal X As Integer, ByVal Giris As Boolean) As List(Of Fis_Satiri)
        Dim L As New List(Of Fis_Satiri)
        Dim ME_S As DataTable = Sablon("stokfis")
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_stok_id, S.a_kod, S.a_adi, S.a_malim, S.a_muretim_giris, S.a_msarf, D.a_tutar - ISNULL(D.a_kdvtut, 0) AS a_net" &
            " FROM " & KUL.tper & "stkhdet AS D LEFT OUTER JOIN " & KUL.tfrm & "stok AS S ON S.a_id = D.a_stok_id WHERE D.a_tur = @TUR AND D.a_id = @ID ORDER BY D.a_sira",
            "@TUR", CInt(G.X_NULN(X, "a_tur")), "@ID", CLng(G.X_NULN(X, "a_id")))
        For I As Integer = 0 To DT.Rows.Count - 1
            Dim Stok As Fis_Satiri = Satir(If(Trim(NULA(DT, I, "a_malim")) <> "", NULA(DT, I, "a_malim"), NULA(ME_S, 0, "a_ticarimal")), NULD(DT, I, "a_net"), Giris, "hataal", "Stok", NULN(DT, I, "a_stok_id"), NULA(DT, I, "a_kod"), NULA(DT, I, "a_adi"))
            L.Add(Stok)
            If Giris Then
                L.Add(Satir(If(Trim(NULA(DT, I, "a_muretim_giris")) <> "", NULA(DT, I, "a_muretim_giris"), NULA(ME_S, 0, "a_uretim")), NULD(DT, I, "a_net"), False, "hataug", "Stok", Stok.HId, Stok.HKod, Stok.HAdi))
            Else
                L.Add(Satir(If(Trim(NULA(DT, I, "a_msarf")) <> "", NULA(DT, I, "a_msarf"), NULA(ME_S, 0, "a_sarf")), NULD(DT, I, "a_net"), True, "hatauc", "Stok", Stok.HId, Stok.HKod, Stok.HAdi))
            End If
        Next
        Return L
    End Function

    ''' <summary>
    ''' Currency revaluation (XGrid11): per account, the voucher lines in the currency of ComboBox3 in
    ''' the date range, their local and foreign totals and balances, and the difference between the
    ''' foreign balance at the rate of the last date (tbl_dovkur, shown in TN_DovizKur) and the local
    ''' balance; the last revaluation voucher posted to the account (mf_id) is the row's posting.
    ''' </summary>
    Private Sub Doviz_Listele()
        Dim Kur As Double = Kur_Getir(CLng(Val(ComboBox3.SelectedValue)), TbTarih2.TextBox1.Text, "S")
        TN_DovizKur.TextBox1.Text = Kur
        Dim Fark As String = "ROUND(X.bakiyed * @KUR - X.bakiye, 2)"
        Dim SQL As String = "SELECT X.*, ABS(X.bakiye) AS top_bakiye, CASE WHEN X.bakiye < 0 THEN N'Alacak' ELSE N'Borç' END AS top_bakiyetur," &
            " ABS(X.bakiyed) AS top_bakiyed, CASE WHEN X.bakiyed < 0 THEN N'Alacak' ELSE N'Borç' END AS top_bakiyedtur, @KUR AS a_dkur," &
            " " & Fark & " AS m_fark, ABS(" & Fark & ") AS a_fark, CASE WHEN " & Fark & " < 0 THEN N'Zarar' ELSE N'Kar' END AS a_farktur," &
            " CASE WHEN X.mf_id IS NULL THEN 0 ELSE 45 END AS mf_tur, @TAR AS a_tarih, N'Döviz Değerleme' AS m_adi, N'Döviz Değerleme' AS m_ack" &
            " FROM (SELECT H.a_id, H.a_kod AS a_hkod, H.a_kod AS m_bno, H.a_adi, V.a_kod AS a_tur, SUM(D.a_borc) AS top_borc, SUM(D.a_alacak) AS top_alacak," &
            " SUM(D.a_borc - D.a_alacak) AS bakiye, SUM(D.a_dtut) AS top_borcd, SUM(D.a_dtuta) AS top_alacakd, SUM(D.a_dtut - D.a_dtuta) AS bakiyed," &
            " MAX(CASE WHEN D.a_tur = 45 AND D.a_dtut = 0 AND D.a_dtuta = 0 AND D.a_borc + D.a_alacak <> 0 AND D.a_ack LIKE @ACK THEN D.a_id END) AS mf_id" &
            " FROM " & KUL.tper & "muhdet AS D INNER JOIN " & KUL.tfrm & "muhpln AS H ON H.a_id = D.a_kod LEFT OUTER JOIN tbl_doviz AS V ON V.a_id = D.a_did" &
            " WHERE D.a_did = @DID AND D.a_tarih BETWEEN @T1 AND @T2 GROUP BY H.a_id, H.a_kod, H.a_adi, V.a_kod) AS X ORDER BY X.a_hkod"
        Dim Prm As New List(Of Object)({"@KUR", Kur, "@TAR", TbTarih2.TextBox1.Text, "@DID", CInt(Val(ComboBox3.SelectedValue)),
                                       "@T1", Tarih_Prm(TbTarih1.TextBox1.Text), "@T2", Tarih_Prm(TbTarih2.TextBox1.Text), "@ACK", "%Döviz Değerleme"})
        XGrid11.DataSource = Liste_Al(SQL, Prm, "hatak", "hataz")
    End Sub

    ''' <summary>
    ''' An account's revaluation: a rise in its value is debited to it and credited to the template's
    ''' exchange profit account, a fall credited to it and debited to the exchange loss account.
    ''' </summary>
    Private Function Doviz_Satirlari(ByVal X As Integer) As List(Of Fis_Satiri)
        Dim ME_K As DataTable = Sablon("kambiyo"), Fark As Double = XGrid11.X_NULD(X, "m_fark")
        Dim Hata As String = If(Fark > 0, "hatak", "hataz")
        Return New List(Of Fis_Satiri) From {
            Satir(XGrid11.X_NULA(X, "a_hkod"), Fark, True, Hata, "Hesap", CLng(XGrid11.X_NULN(X, "a_id")), XGrid11.X_NULA(X, "a_hkod"), XGrid11.X_NULA(X, "a_adi")),
            Satir(NULA(ME_K, 0, If(Fark > 0, "a_kar", "a_zarar")), Fark, False, Hata, "Kambiyo", 0, "", If(Fark > 0, "Kambiyo Karı", "Kambiyo Zararı"))}
    End Function

    ''' <summary>
    ''' The revaluation lines posted on the ticked accounts (still in no currency, with the description
    ''' the posting writes) take the currency of ComboBox3 with no foreign amount, so the account's next
    ''' revaluation starts from its revalued local balance and the listing finds its voucher.
    ''' </summary>
    Private Sub Doviz_Satirlarini_Isle()
        For X As Integer = 0 To XGrid11.X_RowCount - 1
            If Islenecek(XGrid11, X) Then
                For Each T As String In {"muhdet", "mizdet"}
                    Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & T & " SET a_did = @DID, a_dtut = 0, a_dtuta = 0 WHERE a_tur = 45 AND a_did = 0 AND a_kod = @HID AND a_ack LIKE @ACK",
                                                         "@DID", CInt(Val(ComboBox3.SelectedValue)), "@HID", CLng(XGrid11.X_NULN(X, "a_id")), "@ACK", "%Döviz Değerleme")
                Next
            End If
        Next
    End Sub

    ''' <summary>The lines of the kind chosen in ComboBox6 for a row of its grid, or Nothing for the kinds that have their own check and staging.</summary>
    Private Function Belge_Satirlari() As Func(Of Integer, List(Of Fis_Satiri))
        Select Case ComboBox6.Text
            Case Sozlukde_Bul("Alış Faturaları + İadeleri", L_LISAN) : Return Function(X) Fatura_Satirlari(XGrid1, X, False)
            Case Sozlukde_Bul("Satış Faturaları + İadeleri", L_LISAN) : Return Function(X) Fatura_Satirlari(XGrid2, X, True)
            Case Sozlukde_Bul("Borç / Alacak Dekontları", L_LISAN) : Return Function(X) Nakit_Satirlari(XGrid6, X)
            Case Sozlukde_Bul("Personel İşlemleri", L_LISAN) : Return Function(X) Nakit_Satirlari(XGrid12, X)
            Case Sozlukde_Bul("Alınan Serbest Meslek Makbuzu", L_LISAN) : Return Function(X) Smm_Satirlari(X)
            Case Sozlukde_Bul("Üretimden Giriş", L_LISAN) : Return Function(X) Uretim_Satirlari(XGrid13, X, True)
            Case Sozlukde_Bul("Üretime Çıkış", L_LISAN) : Return Function(X) Uretim_Satirlari(XGrid14, X, False)
            Case Sozlukde_Bul("Döviz Değerleme", L_LISAN) : Return Function(X) Doviz_Satirlari(X)
        End Select
        Return Nothing
    End Function

    ''' <summary>A ticked row that this run posts (with the first ComboBox7 option, not one posted before).</summary>
    Private Function Islenecek(ByVal G As eyaz.XGrid, ByVal X As Integer) As Boolean
        If G.X_NULA(X, "a_sec") <> True Then Return False
        Return Not (ComboBox7.SelectedIndex = 0 AndAlso G.X_NULN(X, "mf_tur") <> 0)
    End Function

    ''' <summary>Marks each posted row whose line has no account (or a main account) and lists the card in DGV_Hata, as BANKA_KONTROL does.</summary>
    Private Sub Belge_Kontrol(ByVal G As eyaz.XGrid, ByVal Satirlar As Func(Of Integer, List(Of Fis_Satiri)))
        For X As Integer = 0 To G.X_RowCount - 1
            If Islenecek(G, X) Then
                For Each S As Fis_Satiri In Satirlar(X)
                    If (S.Borc <> 0 Or S.Alacak <> 0) AndAlso (S.Kod = "" OrElse genel.MuhPlnVarYok(S.Kod) = "") Then
                        SW = True
                        G.GridView1.SetRowCellValue(X, S.Hata, "X")
                        SW = False
                        Hata_Ekle(S.HTur, S.HId, S.HKod, S.HAdi)
                    End If
                Next
            End If
        Next
        If DT_Hata.Rows.Count <> 0 Then
            DGV_Hata.DataSource = DT_Hata
            Panel5.Visible = True
        Else
            Panel5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Stages each posted row's lines in tbl_gmuhent (mahsup, MA) through one FIS_ISLE, as
    ''' KASA_MUHASEBELES does, and with the first ComboBox8 option posts the row's voucher at once.
    ''' </summary>
    Private Sub Belge_Muhasebeles(ByVal G As eyaz.XGrid, ByVal Satirlar As Func(Of Integer, List(Of Fis_Satiri)))
        Dim SinF As New sinifmuh.FIS_ISLE : SinF.BILGI_TEMIZLE()
        SinF.BILGI.P01_MSAY = NULN(SQL_TABLO("SELECT MAX(a_sira) AS EB FROM tbl_gmuhent", "DT", False, False, False), 0, "EB") + 1
        For X As Integer = 0 To G.X_RowCount - 1
            If Islenecek(G, X) Then
                Dim ACIKLAMA As String = G.X_NULA(X, "m_bno") & " Belge Numaralı " & G.X_NULA(X, "m_adi")
                For Each S As Fis_Satiri In Satirlar(X)
                    If S.Borc = 0 And S.Alacak = 0 Then Continue For
                    SinF.BILGI.P02_MTUR = "MA" : SinF.BILGI.P13_ACKTUR = 1
                    SinF.BILGI.P03_a_tur = CLng(G.X_NULN(X, "a_tur"))
                    SinF.BILGI.P04_a_id = CLng(G.X_NULN(X, "a_id"))
                    SinF.BILGI.P05_a_tar = G.X_NULA(X, "a_tarih")
                    SinF.BILGI.P05_a_vtar = G.X_NULA(X, "m_vtar")
                    SinF.BILGI.P11_BELGENO = G.X_NULA(X, "m_bno")
                    SinF.BILGI.P12_CARIADI = G.X_NULA(X, "m_adi")
                    SinF.BILGI.P17_FISACK = G.X_NULA(X, "m_ack")
                    SinF.BILGI.P07_MUHKOD = S.Kod
                    If HPS.F_HP_BUL(S.Kod) = True Then SinF.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else SinF.BILGI.P06_MUHID = 0
                    SinF.BILGI.P09_MBORC = S.Borc : SinF.BILGI.P10_MALAC = S.Alacak
                    SinF.BILGI.P15_AKTIP = UCase(S.HTur) : SinF.BILGI.P16_AKID = S.HId
                    SinF.BILGI.P18_DID = CLng(G.X_NULN(X, "a_did"))
                    SinF.BILGI.P19_DKUR = G.X_NULD(X, "a_dkur")
                    SinF.BILGI.P01_MSAY = SinF.BILGI.P01_MSAY + 1
                    SinF.FISE_EKLE(ComboBox4.SelectedIndex)
                Next
                If ComboBox8.SelectedIndex = 0 Then MUH_MUHASEBELESTIR(G.X_NULA(X, "a_tarih"), G.X_NULA(X, "a_tarih"), ACIKLAMA)
            End If
        Next
    End Sub

    ''' <summary>
    ''' A document's own posting call (GELEN_YER: FAT_AL, FAT_SAT, BANKA, CEKSEN) chooses its kind;
    ''' Liste_Sart then keeps the listing to that one document (GELEN_IDD, GELEN_TUR) and Liste_Al ticks it.
    ''' </summary>
    Private Sub Gelen_Yer_Sec()
        Dim Sira As Integer = Array.IndexOf({"FAT_AL", "FAT_SAT", "", "BANKA", "CEKSEN"}, GELEN_YER)
        If GELEN_YER = "" OrElse Sira < 0 Then Exit Sub
        ComboBox6.SelectedIndex = Sira
        If GELEN_TAR <> "" Then TbTarih1.TextBox1.Text = GELEN_TAR : TbTarih2.TextBox1.Text = GELEN_TAR
    End Sub
End Class
