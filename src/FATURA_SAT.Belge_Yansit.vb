' Keeps an invoice form's saved header and its account movement in step with what the form shows.
' belge_toplam writes the on-screen party, warehouse, currency and total figures into the stkcmas
' header row. belge_yansit fills a TERS_ISLEM record from the same controls and either adds it
' (kesin = 1) or deletes it (kesin = 0), then adjusts the party balance through BG.cari_guncelle
' with a code chosen by the invoice type in FTUR.Tag. Belge_Yansit_Yedekle runs the add path for a
' given id and amount. The shared state is the form controls themselves, so they must hold the
' invoice's values before any of these routines is called.
Imports DevExpress
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports eyaz.eyazdll4


Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one UPDATE from the form and runs it through SQL_KOS; it returns nothing, so the
    ''' caller gets no sign of whether a row matched.
    ''' </summary>
    Sub belge_toplam()
        Dim SORGUCUM As String = ""

        SORGUCUM = "" : SORGUCUM = "Update " & KUL.tper & "stkcmas"
        SORGUCUM = SORGUCUM + " SET "
        ' Each single quote in the text is doubled so the value stays inside its N'...' literal.
        SORGUCUM = SORGUCUM + " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
        SORGUCUM = SORGUCUM + " a_bno =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
        SORGUCUM = SORGUCUM + " a_ack =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
        ' Ids come from control Tags through Val, so an empty or non-numeric Tag is written as 0.
        SORGUCUM = SORGUCUM + " a_cari_id = " & Val(TextBox19.Tag) & ", "
        SORGUCUM = SORGUCUM + " a_ambar_id = " & Val(TextBox12.Tag) & ", "
        SORGUCUM = SORGUCUM + " a_did  = " & Val(ComboBox23.SelectedValue) & ", "
        SORGUCUM = SORGUCUM + " a_dkur = " & Tsayi1.D_Deger & ", "
        ' Totals are read back from label text after V_SIL; Val stops at the first character it
        ' cannot parse, and text with no leading number gives 0.
        SORGUCUM = SORGUCUM + " a_dtut = " & Val(V_SIL(Label92.Text)) & ", "
        SORGUCUM = SORGUCUM + " a_kalisktop = " & Val(V_SIL(Label94.Text)) & ", "
        SORGUCUM = SORGUCUM + " a_otvtop = " & Val(V_SIL(Label51.Text)) & ", "
        SORGUCUM = SORGUCUM + " a_oivt   = " & Val(V_SIL(Label76.Text)) & ", "
        SORGUCUM = SORGUCUM + " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
        SORGUCUM = SORGUCUM + " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
        SORGUCUM = SORGUCUM + " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
        SORGUCUM = SORGUCUM + " a_fcari = N'" & Replace(TextBox15.Text, "'", "''") & "',"
        SORGUCUM = SORGUCUM + " a_fadres1 = N'" & Replace(TextBox16.Text, "'", "''") & "',"
        SORGUCUM = SORGUCUM + " a_fadres2 = N'" & Replace(TextBox17.Text, "'", "''") & "',"
        SORGUCUM = SORGUCUM + " a_fvno = N'" & Replace(TextBox18.Text, "'", "''") & "',"
        SORGUCUM = SORGUCUM + " a_fvda = N'" & Replace(TextBox21.Text, "'", "''") & "',"
        ' The modifying user, date and time are re-stamped on every save from the current clock.
        SORGUCUM = SORGUCUM + " a_muser = " & Val(KUL.KOD) & ", "
        SORGUCUM = SORGUCUM + " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        SORGUCUM = SORGUCUM + " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        ' Only the header whose type equals FTUR.Tag and whose id equals K_ID.Text is updated; if
        ' K_ID.Text is not numeric, Val yields 0.
        SORGUCUM = SORGUCUM + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text)
        SQL_KOS(SORGUCUM)

    End Sub

    ''' <summary>
    ''' Runs the instalment check only when kesin is 1, passing the type, K_ID.Tag, party id,
    ''' invoice total and date text; any other value does nothing.
    ''' </summary>
    Public Sub belge_kredi(ByVal kesin As Int64)
        Dim SORGUCUM As String = ""
        Dim RESULT As Integer = 0

        Dim kay As New TERS_ISLEM
        Dim ds, Ds2 As New DataTable

        Dim Avarmi As Int64 = 0

        If kesin = 1 Then
            Taksit_Tutar_Kontrol(Val(FTUR.Tag), Val(K_ID.Tag), Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), TextBox5.Text)
        End If

    End Sub


    ''' <summary>
    ''' Posts an account movement for an explicit id and amount, with the record number made from
    ''' YID and both the party and the reference set to Ycari.
    ''' </summary>
    Public Sub Belge_Yansit_Yedekle(ByVal YID As Int64, ByVal Ycari As Int64, ByVal YKasa As Int64, ByVal YBanka As Int64, ByVal YTaksit As Int64, ByVal Tutar As Double)
        Dim T_NO As String = ""

        T_NO = Trim(Str(YID))
        ' Left-pads to ten digits: YID 42 gives " 42" from Str, "42" after Trim, then
        ' "0000000042"; numbers of ten or more characters are kept as they are.
        If Len(T_NO) < 10 Then T_NO = New String("0"c, 10 - Len(T_NO)) & T_NO

        Dim kay As New TERS_ISLEM

        kay.T03_T_ID = Ycari
        kay.T04_ISLEM_NO = T_NO
        kay.T05_BELGE_NO = TextBox8.Text
        kay.T06_REF_ID = Ycari
        kay.T07_TARIH = TextBox5.Text
        kay.T08_ACK = TextBox9.Text
        kay.T09_MEBLA = Tutar
        kay.T10_YER = "FATURA"
        kay.T11_YER_ID = YID
        kay.T12_YER_TUR = Val(FTUR.Tag)
        kay.T13_TIP = "FATURA"
        kay.T14_VTARIH = TextBox24.Text

        ' Unlike belge_yansit, a failed EKLE shows no message here and leaves the balance
        ' untouched.
        If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 11 Or Val(FTUR.Tag) = 14 Or Val(FTUR.Tag) = 16 Or Val(FTUR.Tag) = 70 Then
            If kay.EKLE(Val(FTUR.Tag)) = True Then
                BG.cari_guncelle(Ycari, Tutar, "B+")
            End If
        End If

        If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
            If kay.EKLE(Val(FTUR.Tag)) = True Then
                BG.cari_guncelle(Ycari, Tutar, "A+")
            End If
        End If

    End Sub

    ''' <summary>
    ''' kesin = 1 adds the invoice's movement and raises the balance, kesin = 0 deletes it and
    ''' lowers the balance, and any other value changes nothing.
    ''' </summary>
    Public Sub belge_yansit(ByVal kesin As Int64)
        Dim kay As New TERS_ISLEM
        Dim ds, Ds2 As New DataTable
        Dim SORGUCUM As String

        kay.T03_T_ID = Val(TextBox19.Tag)
        kay.T04_ISLEM_NO = TextBox7.Text
        kay.T05_BELGE_NO = TextBox8.Text
        kay.T06_REF_ID = Val(TextBox19.Tag)
        kay.T07_TARIH = TextBox5.Text
        kay.T08_ACK = TextBox9.Text
        kay.T09_MEBLA = Val(V_SIL(Label5.Text))
        kay.T10_YER = "FATURA"
        kay.T11_YER_ID = K_ID.Text
        kay.T12_YER_TUR = Val(FTUR.Tag)
        kay.T13_TIP = "FATURA"
        kay.T14_VTARIH = TextBox24.Text
        kay.T15_D_ID = Val(ComboBox23.SelectedValue)
        kay.T16_D_TUT = Val(V_SIL(Label92.Text))

        ' With no foreign amount the movement is booked in local terms: for a total of 500, D_ID
        ' becomes 0, D_TUT 500 and the rate 1.
        If kay.T16_D_TUT = 0 Then
            kay.T15_D_ID = 0
            kay.T16_D_TUT = kay.T09_MEBLA
            kay.T17_D_KUR = 1
        Else
            ' The rate is derived rather than read: a total of 3000 against a foreign amount of
            ' 100 gives 30.
            kay.T17_D_KUR = kay.T09_MEBLA / kay.T16_D_TUT
        End If


        kay.T18_SUBE_ID = Val(CB_IS_SUBE.SelectedValue)


        SORGUCUM = ""
        SORGUCUM = "SELECT a_tur, a_id, a_cari, a_pesinat"
        SORGUCUM = SORGUCUM + " FROM " & KUL.tper & "takdet"
        SORGUCUM = SORGUCUM + " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        ds = SQL_TABLO(SORGUCUM, "T", False, False, False)


        If kesin = 1 Then

            ' The type lists for "B+" and "A+" do not overlap, so at most one movement is added
            ' per call, and types in neither list post nothing.
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 11 Or Val(FTUR.Tag) = 14 Or Val(FTUR.Tag) = 16 Or Val(FTUR.Tag) = 70 Then
                If kay.EKLE(Val(FTUR.Tag)) = True Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), "B+")
                Else
                    SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Eklenemedi.", "T")
                End If
            End If

            If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
                If kay.EKLE(Val(FTUR.Tag)) = True Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), "A+")
                Else
                    SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Eklenemedi.", "T")
                End If
            End If

            If Val(FTUR.Tag) = 75 Then

            End If

        End If

        ' The reversal uses the total currently in Label5, so the balance only returns to its
        ' earlier value if that label still shows the amount that was posted.
        If kesin = 0 Then

            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 11 Or Val(FTUR.Tag) = 14 Or Val(FTUR.Tag) = 16 Or Val(FTUR.Tag) = 70 Then
                SORGUCUM = ""
                SORGUCUM = "SELECT a_tur, a_id, a_bloke, a_yertur, a_yerid"
                SORGUCUM = SORGUCUM + " FROM " & KUL.tper & "nakitgc"
                SORGUCUM = SORGUCUM + " WHERE (a_tur = 65) AND (a_yertur = " & Val(FTUR.Tag) & ") AND (a_yerid = " & Val(K_ID.Text) & ")"
                Ds2 = SQL_TABLO(SORGUCUM, "T", False, False, False)
                If kay.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Tag)) = True Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), "B-")
                Else
                    SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Silinemedi.", "T")
                End If
            End If

            If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
                If kay.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Tag)) = True Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), "A-")
                Else
                    SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Silinemedi.", "T")
                End If
            End If

            If Val(FTUR.Tag) = 75 Then

            End If


        End If

    End Sub

End Class
