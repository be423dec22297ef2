Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' What the document forms share: the invoice line calculation that FATURA_SAT, FATURA_SAT_BAR and
''' FATURA_AL call through their T_KALEM_HESAPLA, the look-ups of a document's process number, a date
''' as an SQL parameter and the message that the order and invoice forms leave on the message board.
''' </summary>
Module Belge_Ortak

    ''' <summary>
    ''' It follows the waybill forms' T_KALEM_HESAPLA (IRSALIYE_SAT) and adds what an invoice line
    ''' carries beyond a waybill line: the ÖİV (oivy, oivt) and the unit price with VAT (sbrmfykdv).
    ''' Recalculates row SATIR of grid G. With KDV_DH "D" the price includes VAT and is divided by
    ''' 1 + rate, "H" leaves it as it is. CA is the column just edited: for "otvt" the ÖTV amount
    ''' typed is kept and its rate derived from it, as on the waybill forms.
    ''' </summary>
    Public Sub Fatura_Kalem_Hesapla(ByVal G As XGrid, ByVal SATIR As Integer, ByVal KDV_DH As String, ByVal CA As String, ByVal BASAMAK As Integer)
        Dim S_MIK, S_FIYAT, KATSAY, KDVOR, KDVTUT, ISKOR, ISKTUT, GISKORANI, GISKTUT As Double
        Dim OTVTUT, OTVORAN, OIVTUT, OIVORAN, MALTUT, TOPTUT, INDIRIM, araisktoptut, araisktut As Double
        Dim ISKORx(4) As Double
        Dim i As Integer

        With G.GridView1
            ' A row with no stock id is zeroed; multiplier and rate are set to 1 so that later
            ' divisions by them give zero.
            If G.X_NULN(SATIR, "sid") = 0 Then
                For Each k As String In New String() {"stutar", "tut_kdv", "tut_isk", "tut_top", "otvt", "oivt", "smik", "sfiyat", "skdvo", "sisko", "otvy", "oivy", "sbrmmik", "sbrmfiy", "sbrmfykdv", "a_indirim", "sdovtur", "sdovtut"}
                    .SetRowCellValue(SATIR, k, 0)
                Next
                .SetRowCellValue(SATIR, "sbrmcarp", 1)
                .SetRowCellValue(SATIR, "sdovkur", 1)
                .SetRowCellValue(SATIR, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
                Exit Sub
            End If

            If G.X_NULD(SATIR, "sdovkur") = 0 Then .SetRowCellValue(SATIR, "sdovkur", 1)
            If G.X_NULD(SATIR, "sbrmcarp") = 0 Then .SetRowCellValue(SATIR, "sbrmcarp", 1)

            ' Base quantity = unit quantity x multiplier; base price = unit price / multiplier.
            .SetRowCellValue(SATIR, "smik", G.X_NULD(SATIR, "sbrmmik") * G.X_NULD(SATIR, "sbrmcarp"))
            .SetRowCellValue(SATIR, "sfiyat", G.X_NULD(SATIR, "sbrmfiy") / G.X_NULD(SATIR, "sbrmcarp"))
            .SetRowCellValue(SATIR, "sbrmfiy", kurus(G.X_NULD(SATIR, "sbrmfiy"), BASAMAK))

            S_MIK = G.X_NULD(SATIR, "smik")
            S_FIYAT = G.X_NULD(SATIR, "sfiyat")
            KDVOR = G.X_NULD(SATIR, "skdvo")
            ISKOR = G.X_NULD(SATIR, "sisko")
            OTVORAN = G.X_NULD(SATIR, "otvy")
            OIVORAN = G.X_NULD(SATIR, "oivy")
            INDIRIM = G.X_NULD(SATIR, "a_indirim")
            GISKORANI = G.X_NULD(SATIR, "a_gsisko")
            For i = 0 To 4
                ISKORx(i) = G.X_NULD(SATIR, "sisko" & (i + 1))
            Next

            KATSAY = 1.0# + (KDVOR / 100.0#)
            If KDV_DH = "D" Then S_FIYAT = S_FIYAT / KATSAY

            TOPTUT = S_MIK * S_FIYAT
            araisktoptut = TOPTUT
            TOPTUT = kurus(TOPTUT, 2)

            ' a_indirim, a fixed discount amount, becomes the sisko percentage and is cleared.
            If INDIRIM <> 0 AndAlso TOPTUT <> 0 Then
                If KDV_DH = "D" Then
                    ISKOR = INDIRIM / (TOPTUT * KATSAY / 100.0#)
                Else
                    ISKOR = INDIRIM / (TOPTUT / 100.0#)
                End If
                .SetRowCellValue(SATIR, "a_indirim", 0)
                .SetRowCellValue(SATIR, "sisko", ISKOR)
            End If
            ISKTUT = kurus(TOPTUT / 100.0# * ISKOR, 2)
            araisktut = TOPTUT - ISKTUT

            ' Chained discounts sisko1..sisko5, each on what is left after the earlier ones.
            For i = 0 To 4
                ISKTUT = kurus(ISKTUT + (araisktut / 100.0# * ISKORx(i)), 2)
                araisktut = TOPTUT - ISKTUT
            Next

            ' The general discount applies to what is left after the line discounts.
            GISKTUT = kurus(araisktut / 100.0# * GISKORANI, 2)
            .SetRowCellValue(SATIR, "a_gsiskt", GISKTUT)
            araisktut = TOPTUT - (ISKTUT + GISKTUT)

            ' ÖTV of type "Fiyat" is a fixed amount per unit; its percentage is derived back.
            If G.X_NULA(SATIR, "a_otvturu") = "Fiyat" Then
                ST_KART.BUL(G.X_NULN(SATIR, "sid"))
                OTVTUT = S_MIK * ST_KART.SKART.S58_a_xagir * Val(VT_BILGI(KUL.tfrm & "otv", "a_id", "a_mebla", Val(ST_KART.SKART.S15_otv)))
                If araisktut <> 0 Then OTVORAN = OTVTUT * 100.0# / araisktut
                .SetRowCellValue(SATIR, "otvy", OTVORAN)
            ElseIf CA = "otvt" Then
                OTVTUT = G.X_NULD(SATIR, "otvt")
                If araisktut <> 0 Then OTVORAN = OTVTUT * 100.0# / araisktut
                .SetRowCellValue(SATIR, "otvy", OTVORAN)
            Else
                OTVTUT = kurus(araisktut / 100.0# * OTVORAN, 2)
            End If

            ' ÖİV is worked out on the discounted net like ÖTV.
            OIVTUT = kurus(araisktut / 100.0# * OIVORAN, 2)

            ' ÖTV joins the gross; ÖTV and ÖİV both join the VAT base.
            TOPTUT = TOPTUT + OTVTUT
            araisktoptut = araisktoptut + OTVTUT + OIVTUT
            KDVTUT = kurus((araisktoptut - (ISKTUT + GISKTUT)) / 100.0# * KDVOR, 2)

            ' Line total = gross with ÖTV + ÖİV + VAT - all discounts.
            MALTUT = TOPTUT + OIVTUT + KDVTUT - (ISKTUT + GISKTUT)

            .SetRowCellValue(SATIR, "stutar", TOPTUT)
            .SetRowCellValue(SATIR, "tut_kdv", KDVTUT)
            .SetRowCellValue(SATIR, "tut_isk", ISKTUT + GISKTUT)
            .SetRowCellValue(SATIR, "tut_top", MALTUT)
            .SetRowCellValue(SATIR, "otvt", OTVTUT)
            .SetRowCellValue(SATIR, "oivt", OIVTUT)
            .SetRowCellValue(SATIR, "sdovtut", MALTUT / G.X_NULD(SATIR, "sdovkur"))

            ' Unit price with everything on it, as the loaded lines show it (a_tutar / a_mik).
            If S_MIK <> 0 Then
                .SetRowCellValue(SATIR, "sbrmfykdv", kurus(MALTUT / S_MIK, BASAMAK))
            Else
                .SetRowCellValue(SATIR, "sbrmfykdv", 0)
            End If

            ' The unit price in currency is only kept when the quantity and the rate are positive.
            If S_MIK > 0 And G.X_NULD(SATIR, "sdovkur") > 0 Then
                .SetRowCellValue(SATIR, "sdovtutharic", kurus(G.X_NULD(SATIR, "sbrmfiy") / G.X_NULD(SATIR, "sdovkur"), 2))
            Else
                .SetRowCellValue(SATIR, "sdovtutharic", 0.0#)
            End If
        End With
    End Sub

    ''' <summary>A date typed in a box as an SQL parameter: yyyy-MM-dd, or NULL when the box holds no date.</summary>
    Public Function Tarih_Prm(ByVal metin As String) As Object
        If TTAR.tarih_kontrol(metin) = "" Then Return DBNull.Value
        Return TTAR.TR2UK(metin)
    End Function

    ''' <summary>The process number (a_kod) of sales document (TUR, ID), from stkcmas; "" when there is none.</summary>
    Public Function ID_TO_KOD_SCM(ByVal TUR As Long, ByVal ID As Long) As String
        Return NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod FROM " & KUL.tper & "stkcmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID), 0, "a_kod")
    End Function

    ''' <summary>The process number (a_kod) of purchase document (TUR, ID), from stkgmas; "" when there is none.</summary>
    Public Function ID_TO_KOD_SGM(ByVal TUR As Long, ByVal ID As Long) As String
        Return NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID), 0, "a_kod")
    End Function

    ''' <summary>Leaves a message for user KIME on the message board (tbl_mpano, that A_MPANO reads).</summary>
    Public Sub Mesaj_Gonder(ByVal KIME As Long, ByVal MESAJ As String)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_mpano (a_tarih, a_gonderen, a_alici, a_mesaj, a_okundu) VALUES (@TARIH, @GONDEREN, @ALICI, @MESAJ, 0)",
            "@TARIH", Now, "@GONDEREN", CLng(Val(KUL.KOD)), "@ALICI", KIME, "@MESAJ", MESAJ)
    End Sub

End Module
