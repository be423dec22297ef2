' Splits a detail line of a quote or order into one line per component from stok_asortidet, and
' checks barcodes typed into a form. Both asorti_ekle routines follow the same path: read the
' original detail line, read the component rows joined to their stock records, insert one new line
' per component numbered after the current highest a_sira, then rewrite the original line with the
' summed component quantity. Component lines point back to the original through a_refsira, and
' both kinds of line carry As_Id in a_asorti_id. barkodKontrol validates a textbox against the
' type chosen in a combo box, and for EAN13 and EAN8 calls ean13_ean8_Kontrol to get the check
' digit it compares with the last character.
Imports eyaz.eyazdll4
Imports System.Data.SqlClient
Imports System.Data
Imports eyaz
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors

Partial Module genel

    ''' <summary>
    ''' Works on the Teklifdet line picked out by tur, id and sira. For each stok_asortidet row
    ''' whose a_mas_id equals As_Id it inserts a new line for that component's stock, and then the
    ''' original line holds the total component quantity.
    ''' </summary>
    Public Sub asorti_ekle_Teklif(ByVal As_Id As Long, ByVal tur As Long, id As Long, sira As Long)
        Dim Sorgu As String = ""
        Dim DtAsorti As New DataTable
        Dim Dt As New DataTable
        Dim DTB As New DataTable
        Dim EBSIRA As Long = 0 'En Büyük Sıra'yı bulmak için kullanılacak
        Dim sn As Long = 0
        Dim Say As Long = 0
        ' Running sum of the component a_miktar values, written onto the original line after the
        ' loop. It stays 0 when there are no components.
        Dim AsortiStokMiktar As Double = 0

        'Eski Kayıt Bilgilerini Oku
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu += " a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, "
        Sorgu += " a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_indirim, "
        Sorgu += " a_gsisko, a_gsiskt, a_ack, a_did, a_dtut, a_dkur, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, "
        Sorgu += " a_kesin, a_perid, a_refsira, a_asorti_id, a_asorti_mik"

        Sorgu += " FROM " + KUL.tfrm + "Teklifdet"
        Sorgu += " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_sira = " & sira & ")"

        ' Only row 0 of this result is read below. Every field copied onto the component lines
        ' (dates, customer, warehouse, prices, tax, discounts, currency, unit) comes from it.
        Dt = SQL_TABLO(Sorgu, "T")

        'Asorti Bilgilerini Oku
        Sorgu = ""
        Sorgu = "SELECT  stok_asortidet.a_mas_id, stok_asortidet.a_stok_id, stok_asortidet.a_miktar, stok.a_kod, stok.a_adi, stok.a_birim, stok.a_alkdvor, stok.a_sakdvor, stok.a_aisk, stok.a_sisk, stok.a_afiyat, stok.a_sfiyat"

        Sorgu += " FROM "
        Sorgu += " " + KUL.tfrm + "stok_asortidet AS stok_asortidet INNER JOIN"
        Sorgu += " " + KUL.tfrm + "stok AS stok ON stok_asortidet.a_stok_id = stok.a_id"

        ' The inner join drops any component whose a_stok_id has no matching stok row, so such a
        ' component gets no line and adds nothing to the total.
        Sorgu += " WHERE (stok_asortidet.a_mas_id = " & As_Id & ")"

        DtAsorti = SQL_TABLO(Sorgu, "T")

        ' Runs once per component row. With no rows the loop is skipped and the UPDATE below still
        ' runs.
        For sn = 0 To DtAsorti.Rows.Count - 1

            'En Büyük Sıra'yı bul.
            Sorgu = ""
            Sorgu = "SELECT MAX(a_sira) AS EBID"
            Sorgu += " FROM " + KUL.tfrm + "Teklifdet"
            Sorgu += " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ")"

            DTB = SQL_TABLO(Sorgu, "Y")
            EBSIRA = NULN(DTB, 0, "EBID") + 1

            'TEKLİFDETAY'ı  ekle.
            Sorgu = ""
            ' An INSERT ... SELECT with no FROM inserts a single row of literal values. Numbers
            ' are concatenated straight into the text, and text fields are wrapped in N'...' with
            ' single quotes doubled by Replace.
            Sorgu = "INSERT INTO " + KUL.tfrm + "Teklifdet"
            Sorgu += " (a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, "
            Sorgu += " a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_indirim, "
            Sorgu += " a_gsisko, a_gsiskt, a_ack, a_did, a_dtut, a_dkur, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, "
            Sorgu += " a_kesin, a_perid, a_refsira, a_asorti_id, a_asorti_mik) "
            Sorgu += " Select "
            Sorgu += " " & tur & " as a_tur,"
            Sorgu += " " & id & " as a_id,"
            Sorgu += " " & EBSIRA & " as a_sira,"
            Sorgu += " N'" & TTAR.TR2UK(NULA(Dt, 0, "a_tarih")) & "' as a_tarih,"
            Sorgu += " N'" & TTAR.TR2UK(NULA(Dt, 0, "a_teslim")) & "' as a_teslim,"
            Sorgu += " " & NULN(Dt, 0, "a_cari_id") & " as a_cari_id,"
            ' Only the stock id, quantity (a_mik and later a_sbrmmik) and description come from
            ' the component. Unit price, tax, discount and total fields are copied unchanged from
            ' the original line.
            Sorgu += " " & NULN(DtAsorti, sn, "a_stok_id") & " as a_stok_id,"
            Sorgu += " " & NULN(Dt, 0, "a_ambar_id") & " as a_ambar_id,"
            Sorgu += " " & NULD(DtAsorti, sn, "a_miktar") & " as a_mik,"
            ' a_kapamik and a_kesin start at 0 on every component line.
            Sorgu += " " & 0 & " as a_kapamik,"
            Sorgu += " " & NULD(Dt, 0, "a_brmfiy") & " as a_brmfiy,"
            Sorgu += " " & NULD(Dt, 0, "a_kdv") & " as a_kdv,"
            Sorgu += " " & NULD(Dt, 0, "a_kdvtut") & " as a_kdvtut,"
            Sorgu += " " & NULD(Dt, 0, "a_isk") & " as a_isk,"
            Sorgu += " " & NULD(Dt, 0, "a_isktut") & " as a_isktut,"
            Sorgu += " " & NULD(Dt, 0, "a_tutar") & " as a_tutar,"
            Sorgu += " " & NULD(Dt, 0, "a_indirim") & " as a_indirim,"
            Sorgu += " " & NULD(Dt, 0, "a_gsisko") & " as a_gsisko,"
            Sorgu += " " & NULD(Dt, 0, "a_gsiskt") & " as a_gsiskt,"
            ' The description is the component's stock name, not the original line's a_ack.
            Sorgu += " N'" & NULA(DtAsorti, sn, "a_adi").Replace("'", "''") & "' as a_ack,"
            Sorgu += " " & NULN(Dt, 0, "a_did") & " as a_did,"
            Sorgu += " " & NULD(Dt, 0, "a_dtut") & " as a_dtut,"
            Sorgu += " " & NULD(Dt, 0, "a_dkur") & " as a_dkur,"
            Sorgu += " N'" & NULA(Dt, 0, "a_sbrm").Replace("'", "''") & "' as a_sbrm,"
            Sorgu += " " & NULD(Dt, 0, "a_sbrmcrp") & " as a_sbrmcrp,"
            Sorgu += " " & NULD(DtAsorti, sn, "a_miktar") & " as a_sbrmmik,"
            Sorgu += " " & NULD(Dt, 0, "a_sbrmfiy") & " as a_sbrmfiy,"
            Sorgu += " " & 0 & " as a_kesin,"
            Sorgu += " " & NULD(Dt, 0, "a_perid") & " as a_perid,"
            ' a_refsira holds the original line's sira, linking the component line back to it.
            ' a_asorti_mik is 1 on component lines and on the original.
            Sorgu += " " & sira & " as a_refsira,"
            Sorgu += " " & As_Id & " as a_asorti_id,"
            Sorgu += " " & 1 & " as a_asorti_mik"


            ' The outcome of SQL_KOS is not acted on. The loop continues, and this component's
            ' quantity is still added to the total.
            If SQL_KOS(Sorgu) Then

            End If

            ' For components with a_miktar 2, 3 and 5, the total becomes 10.
            AsortiStokMiktar += NULD(DtAsorti, sn, "a_miktar")
        Next

        'ANA MALZEMEYİ Düzelt
        Sorgu = "UPDATE " + KUL.tfrm + "Teklifdet"
        ' Runs after all inserts. It clears a_refsira on the original line, tags it with As_Id,
        ' and overwrites a_mik and a_sbrmmik with the component total: 10 in the example above, or
        ' 0 with no components. The original line's price and total fields are left as they were.
        Sorgu += " SET "
        Sorgu += "   a_refsira    = NULL"
        Sorgu += " , a_asorti_id  = " & As_Id & ""
        Sorgu += " , a_asorti_mik = 1 "
        Sorgu += " , a_sbrmmik    = " & AsortiStokMiktar & " "
        Sorgu += " , a_mik        = " & AsortiStokMiktar & " "
        Sorgu += " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_sira = " & sira & ")"
        If SQL_KOS(Sorgu) Then

        End If

    End Sub
    ''' <summary>
    ''' Same steps as asorti_ekle_Teklif, but on the sipdet table under the KUL.tper prefix, with
    ''' its extra order columns. The component and stock lookup still uses the KUL.tfrm prefix.
    ''' </summary>
    Public Sub asorti_ekle_Siparis(ByVal As_Id As Long, ByVal tur As Long, id As Long, sira As Long)
        Dim Sorgu As String = ""
        Dim DtAsorti As New DataTable
        Dim Dt As New DataTable
        Dim DTB As New DataTable
        Dim EBSIRA As Long = 0 'En Büyük Sıra'yı bulmak için kullanılacak
        Dim sn As Long = 0
        Dim Say As Long = 0
        Dim AsortiStokMiktar As Double = 0

        'Eski Kayıt Bilgilerini Oku
        Sorgu = ""
        Sorgu = "SELECT "
        Sorgu += " a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, "
        Sorgu += " a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_indirim, "
        Sorgu += " a_gsisko, a_gsiskt, a_ack, a_tel, a_atar, a_durum, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, "
        Sorgu += " a_did, a_dtut, a_dkur ,a_bloke, a_kesin, a_recete_id, a_perid, a_refsira, a_asorti_id, a_asorti_mik "

        Sorgu += " FROM " + KUL.tper + "sipdet"
        Sorgu += " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_sira = " & sira & ")"

        ' As in the quote version, only row 0 of this result feeds the inserted lines.
        Dt = SQL_TABLO(Sorgu, "T")

        'Asorti Bilgilerini Oku
        Sorgu = ""
        Sorgu = "SELECT  stok_asortidet.a_mas_id, stok_asortidet.a_stok_id, stok_asortidet.a_miktar, stok.a_kod, stok.a_adi, stok.a_birim, stok.a_alkdvor, stok.a_sakdvor, stok.a_aisk, stok.a_sisk, stok.a_afiyat, stok.a_sfiyat"

        Sorgu += " FROM "
        Sorgu += " " + KUL.tfrm + "stok_asortidet AS stok_asortidet INNER JOIN"
        Sorgu += " " + KUL.tfrm + "stok AS stok ON stok_asortidet.a_stok_id = stok.a_id"

        Sorgu += " WHERE (stok_asortidet.a_mas_id = " & As_Id & ")"

        DtAsorti = SQL_TABLO(Sorgu, "T")

        For sn = 0 To DtAsorti.Rows.Count - 1

            'En Büyük Sıra'yı bul.
            Sorgu = ""
            Sorgu = "SELECT MAX(a_sira) AS EBID"
            Sorgu += " FROM " + KUL.tper + "sipdet"
            Sorgu += " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ")"

            DTB = SQL_TABLO(Sorgu, "Y")
            ' Re-read on each pass so consecutive components take consecutive a_sira values after
            ' the current highest.
            EBSIRA = NULN(DTB, 0, "EBID") + 1

            'SİPARİŞDETAY'ı  ekle.
            Sorgu = ""
            Sorgu = "INSERT INTO " + KUL.tper + "sipdet"
            Sorgu += " (a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, "
            Sorgu += " a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_indirim, "
            Sorgu += " a_gsisko, a_gsiskt, a_ack, a_tel, a_atar, a_durum, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, "
            Sorgu += " a_did, a_dtut, a_dkur ,a_bloke, a_kesin, a_recete_id, a_perid, a_refsira, a_asorti_id, a_asorti_mik ) "
            Sorgu += " Select "
            Sorgu += " " & tur & " as a_tur,"
            Sorgu += " " & id & " as a_id,"
            Sorgu += " " & EBSIRA & " as a_sira,"
            Sorgu += " N'" & TTAR.TR2UK(NULA(Dt, 0, "a_tarih")) & "' as a_tarih,"
            Sorgu += " N'" & TTAR.TR2UK(NULA(Dt, 0, "a_teslim")) & "' as a_teslim,"
            Sorgu += " " & NULN(Dt, 0, "a_cari_id") & " as a_cari_id,"
            Sorgu += " " & NULN(DtAsorti, sn, "a_stok_id") & " as a_stok_id,"
            Sorgu += " " & NULN(Dt, 0, "a_ambar_id") & " as a_ambar_id,"
            Sorgu += " " & NULD(DtAsorti, sn, "a_miktar") & " as a_mik,"
            Sorgu += " " & 0 & " as a_kapamik,"
            Sorgu += " " & NULD(Dt, 0, "a_brmfiy") & " as a_brmfiy,"
            Sorgu += " " & NULD(Dt, 0, "a_kdv") & " as a_kdv,"
            Sorgu += " " & NULD(Dt, 0, "a_kdvtut") & " as a_kdvtut,"
            Sorgu += " " & NULD(Dt, 0, "a_isk") & " as a_isk,"
            Sorgu += " " & NULD(Dt, 0, "a_isktut") & " as a_isktut,"
            Sorgu += " " & NULD(Dt, 0, "a_tutar") & " as a_tutar,"
            Sorgu += " " & NULD(Dt, 0, "a_indirim") & " as a_indirim,"
            Sorgu += " " & NULD(Dt, 0, "a_gsisko") & " as a_gsisko,"
            Sorgu += " " & NULD(Dt, 0, "a_gsiskt") & " as a_gsiskt,"
            Sorgu += " N'" & NULA(DtAsorti, sn, "a_adi").Replace("'", "''") & "' as a_ack,"
            ' Each component line gets empty a_tel and a_durum, and 0 for a_bloke, a_recete_id,
            ' a_kapamik and a_kesin.
            Sorgu += " N'" & "" & "' as a_tel,"
            ' Unlike the other date fields, a_atar goes through TTAR.Deger_Oku and is placed
            ' without surrounding quotes, so its return text enters the SQL as-is.
            Sorgu += "  " & TTAR.Deger_Oku(NULA(Dt, 0, "a_atar")) & " as a_atar ,"
            Sorgu += " N'" & "" & "' as a_durum,"
            Sorgu += " N'" & NULA(Dt, 0, "a_sbrm").Replace("'", "''") & "' as a_sbrm,"
            Sorgu += " " & NULD(Dt, 0, "a_sbrmcrp") & " as a_sbrmcrp,"
            ' Like a_mik, a_sbrmmik here is taken from the component, not from the
            ' original line.
            Sorgu += " " & NULD(DtAsorti, sn, "a_miktar") & " as a_sbrmmik,"
            Sorgu += " " & NULD(Dt, 0, "a_sbrmfiy") & " as a_sbrmfiy,"
            Sorgu += " " & NULN(Dt, 0, "a_did") & " as a_did,"
            Sorgu += " " & NULD(Dt, 0, "a_dtut") & " as a_dtut,"
            Sorgu += " " & NULD(Dt, 0, "a_dkur") & " as a_dkur,"
            Sorgu += " " & 0 & " as a_bloke,"
            Sorgu += " " & 0 & " as a_kesin,"
            Sorgu += " " & 0 & " as a_recete_id,"
            Sorgu += " " & NULD(Dt, 0, "a_perid") & " as a_perid, "
            ' Links the component line back to the original order line's sira.
            Sorgu += " " & sira & " as a_refsira,"
            Sorgu += " " & As_Id & " as a_asorti_id,"
            Sorgu += " " & 1 & " as a_asorti_mik"

            If SQL_KOS(Sorgu) Then

            End If

            ' Same running total as in the quote version, later written to the original line.
            AsortiStokMiktar += NULD(DtAsorti, sn, "a_miktar")
        Next

        'ANA MALZEMEYİ Düzelt
        Sorgu = "UPDATE " + KUL.tper + "sipdet"
        ' Clears a_refsira on the original order line and sets its a_mik and a_sbrmmik to the
        ' component total.
        Sorgu += " SET "
        Sorgu += "   a_refsira    = NULL"
        Sorgu += " , a_asorti_id  = " & As_Id & ""
        Sorgu += " , a_asorti_mik = 1 "
        Sorgu += " , a_sbrmmik    = " & AsortiStokMiktar & " "
        Sorgu += " , a_mik        = " & AsortiStokMiktar & " "
        Sorgu += " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_sira = " & sira & ")"
        If SQL_KOS(Sorgu) Then

        End If

    End Sub
    ''' <summary>
    ''' Returns the check digit computed from the leading digits of barkod: the first 7 for "EAN8",
    ''' the first 12 for "EAN13". Any other TIP returns 0. The digits are weighted 3 and 1
    ''' alternately, and the result is the gap up to the next multiple of ten, with 10 turned into
    ''' 0.
    ''' </summary>
    Function ean13_ean8_Kontrol(ByVal TIP As String, barkod As String) As Byte
        Dim s As String = ""
        Dim tp As Long = 0
        Dim i As Integer = 0
        Dim CRPT As Byte = 0

        s = barkod

        Select Case TIP

            Case "EAN8"
                tp = 0
                ' EAN8 weights odd positions by 3 and even positions by 1. For "1234567",
                ' 3×(1+3+5+7)=48 plus 2+4+6=12 gives tp 60.
                For i = 1 To 7
                    If i Mod 2 = 0 Then
                        tp = tp + CDbl(Microsoft.VisualBasic.Mid(s, i, 1)) * 1
                    Else
                        tp = tp + CDbl(Microsoft.VisualBasic.Mid(s, i, 1)) * 3
                    End If

                Next i

                ' Dropping the last digit of tp and adding 1 gives the tens of the next multiple
                ' of ten above tp. For tp 60: "6" becomes 7, and 70 − 60 = 10. For a one-digit tp,
                ' Mid returns an empty string and Val gives 0, so tp 7 gives 10 − 7 = 3.
                CRPT = ((Val(Microsoft.VisualBasic.Mid(tp.ToString, 1, tp.ToString.Length - 1)) + 1) * 10) - tp

                ' 10 only comes out when tp is already a multiple of ten, where the digit is 0. So
                ' "1234567" gets check digit 0, making 12345670.
                If CRPT = 10 Then CRPT = 0

            Case "EAN13"

                tp = 0
                ' EAN13 reverses the weights: odd positions by 1, even positions by 3. For
                ' "123456789012", the odd digits sum to 26 and the even digits give 22×3=66, so tp
                ' is 92.
                For i = 1 To 12
                    If i Mod 2 = 0 Then
                        tp = tp + CDbl(Microsoft.VisualBasic.Mid(s, i, 1)) * 3
                    Else
                        tp = tp + CDbl(Microsoft.VisualBasic.Mid(s, i, 1)) * 1
                    End If

                Next i

                ' For tp 92: "9" becomes 10, and 100 − 92 = 8, so 1234567890128 is a matching
                ' barcode.
                CRPT = ((Val(Microsoft.VisualBasic.Mid(tp.ToString, 1, tp.ToString.Length - 1)) + 1) * 10) - tp

                If CRPT = 10 Then CRPT = 0

        End Select

        Return CRPT

    End Function
    ''' <summary>
    ''' Checks the textbox text against the barcode type shown in CB. On the first failed check it
    ''' shows a warning through SORU, moves focus to the textbox and returns False. A type not
    ''' listed here, or text that passes every check for its type, returns True.
    ''' </summary>
    Function barkodKontrol(ByVal txtbox As TextBox, ByVal CB As ComboBox) As Boolean

        Select Case CB.Text
            Case "PLU"
                If Not Microsoft.VisualBasic.Len(txtbox.Text) = 4 Then
                    SORU("Uyarı", "PLU için Barkod 4 basamaklı olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If
                If Not IsNumeric(txtbox.Text) Then
                    SORU("Uyarı", "PLU için Barkod nümerik olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

            Case "TERAZİ"
                ' Fails only when the length is neither 5 nor 6.
                If Not Microsoft.VisualBasic.Len(txtbox.Text) = 5 And Not Microsoft.VisualBasic.Len(txtbox.Text) = 6 Then
                    SORU("Uyarı", "TERAZİ için Barkod 5 veya 6 basamaklı olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If
                If Not IsNumeric(txtbox.Text) Then
                    SORU("Uyarı", "TERAZİ için Barkod nümerik olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

            Case "INT2of5"

                ' INT2of5 has no length rule; only the numeric test applies.
                If Not IsNumeric(txtbox.Text) Then
                    SORU("Uyarı", "Barkod nümerik olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

            Case "EAN14"
                ' EAN14 gets length and numeric tests only; no check digit is computed for it.
                If Not Microsoft.VisualBasic.Len(txtbox.Text) = 14 Then
                    SORU("Uyarı", "Barkod 14 basamaklı olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If
                If Not IsNumeric(txtbox.Text) Then
                    SORU("Uyarı", "Barkod nümerik olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

            Case "EAN13"
                If Not Microsoft.VisualBasic.Len(txtbox.Text) = 13 Then
                    SORU("Uyarı", "Barkod 13 basamaklı olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

                ' The numeric test runs before the check-digit comparison, which converts each of
                ' the leading characters with CDbl.
                If Not IsNumeric(txtbox.Text) Then
                    SORU("Uyarı", "Barkod nümerik olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

                ' Compares the computed digit with the 13th character. For example, 1234567890128
                ' passes and 1234567890127 fails.
                If Not ean13_ean8_Kontrol("EAN13", txtbox.Text) = CDbl(Microsoft.VisualBasic.Mid(txtbox.Text, 13, 1)) Then
                    SORU("Uyarı", "EAN13 formatında bir barkod olamalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

            Case "EAN8"
                If Not Microsoft.VisualBasic.Len(txtbox.Text) = 8 Then
                    SORU("Uyarı", "Barkod 8 basamaklı olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

                If Not IsNumeric(txtbox.Text) Then
                    SORU("Uyarı", "Barkod nümerik olmalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

                ' Compares the computed digit with the 8th character. For example, 12345670 passes
                ' and 12345671 fails.
                If Not ean13_ean8_Kontrol("EAN8", txtbox.Text) = CDbl(Microsoft.VisualBasic.Mid(txtbox.Text, 8, 1)) Then
                    SORU("Uyarı", "EAN8 formatında bir barkod olamalıdır.", "T")
                    txtbox.Focus()
                    Return False
                End If

        End Select
        Return True

    End Function

End Module
