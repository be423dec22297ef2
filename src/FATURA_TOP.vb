' Turns stock-note lines that are not yet invoiced into one invoice per customer, then prints a
' range of those invoices. Button7 lists per-customer totals in DGV1, and moving the current cell
' in DGV1 lists that customer's notes in DGV2. Button2 invoices every listed customer within the
' date and number ranges, and Button1 does the same only among the notes selected in DGV2. Both
' call scm_ekle to write the header, then point each used line's a_fattur/a_fatid at the new
' invoice, which keeps that line out of later lists. Button5 prints the invoices numbered from
' TextBox4 to TextBox3, the range the last run left, by staging lines in tbl_fatklm through
' fis_bas. ComboBox1, filled by tur_doldur, holds the note type that every handler maps to an
' invoice type.
Imports eyaz.eyazdll4

Public Class FATURA_TOP
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside an N'...' SQL literal: it's becomes
    ''' it''s. Text-box and customer-card values pass through here before they are concatenated into
    ''' the SQL below.
    ''' </summary>
    Private Function Tirnak_Duzelt(ByVal deger As String) As String
        Return Replace(deger, "'", "''")
    End Function

    ''' <summary>
    ''' Proposes the next document number for type Tur from the highest a_bno in stkcmas that starts
    ''' with Kod. An all-digit highest value is simply incremented; otherwise its trailing digit run
    ''' is incremented and zero-padded back to its old width.
    ''' </summary>
    Function Belge_Kodu_URET(ByVal Kod As String, ByVal Tur As Int64) As String
        Dim Belge_Kodu = Kod
        Dim CmdString As String = ""
        Dim DT As New DataTable
        Dim Deger1 As String = ""
        Dim Deger2 As String = ""
        Dim Deger3 As String = ""
        Dim vl As Int64 = 0
        Dim k As Int64 = 0
        CmdString = ""
        ' MAX over a text column compares as text, so between "9" and "10" the highest is "9". The
        ' LIKE pattern matches every a_bno that begins with Kod.
        CmdString = "SELECT MAX(a_bno) AS eb"
        CmdString = CmdString & " FROM " & KUL.tper & "stkcmas"
        CmdString = CmdString & " WHERE (a_bno LIKE N'" & Tirnak_Duzelt(Kod) & "%') and (a_tur = " & Tur & ")"
        DT = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
        ' With no row, the prefix gets a 1 appended: Kod "A" gives "A1".
        If DT.Rows.Count = 0 Then
            Belge_Kodu = Kod & "1"
        Else
            Deger1 = eyaz.eyazdll4.NULA(DT, 0, "eb")
            ' When NULA gives an empty string for eb (no matching number), Kod comes back
            ' unchanged, with no digit appended.
            If Deger1 = "" Then
                Belge_Kodu = Kod
            Else
                Try
                    ' Val reads the leading number of the text, so "A12" gives 0 and "12A" gives
                    ' 12. A value beyond the Int64 range makes CLng throw, and vl then falls back
                    ' to 0.
                    vl = CLng(Val(Deger1))
                Catch ex As Exception
                    vl = 0
                End Try
                ' Only a value that is exactly its own digits takes this branch: "41" becomes
                ' "42". Leading zeros ("0041") or any letter send it to the suffix logic below.
                If Trim(Str(vl)) = Deger1 Then
                    vl = vl + 1
                    Belge_Kodu = Trim(Str(vl))
                Else
                    'numerik kısmı bul
                    Deger2 = ""
                    ' Walks back from the last character and collects the trailing digits into
                    ' Deger2, stopping at the first character Numerik_mi rejects: "INV0099" yields
                    ' "0099".
                    Dim ka As Int64 = Len(Deger1)
                    For k = ka To 1 Step -1
                        If Not Numerik_mi(Mid(Deger1, k, 1)) Then Exit For
                        Deger2 = Mid(Deger1, k, 1) & Deger2
                    Next k
                    ' When there are no trailing digits, a 1 is appended: "ABC" becomes "ABC1".
                    If Deger2 = "" Then
                        Belge_Kodu = Deger1 & "1"
                    Else
                        '*** numerik kısmı aşağıdaki gibi değerlendirilir ***
                        vl = CLng(Val(Deger2))
                        vl = vl + 1
                        Deger3 = Trim(Str(vl))
                        ' Pads the incremented number back to the width of the old digit run:
                        ' "0099" gives 100, which is padded to "0100".
                        If Len(Deger2) > Len(Deger3) Then Deger3 = New String("0"c, Len(Deger2) - Len(Deger3)) & Deger3
                        If Len(Deger2) > Len(Deger3) Then Belge_Kodu = Mid(Deger1, 1, Len(Deger1) - Len(Deger3)) & Deger3
                        ' Replaces the old digit run with the new one, so "INV0099" gives
                        ' "INV0100". When the increment makes the run longer, as "A999" to 1000,
                        ' the prefix "A" is kept and the result is "A1000".
                        If Len(Deger3) >= Len(Deger2) Then Belge_Kodu = Mid(Deger1, 1, Len(Deger1) - Len(Deger2)) & Deger3
                    End If
                End If
            End If
        End If
        Return Belge_Kodu
    End Function

    ''' <summary>
    ''' Loads the maxid rows with a_tur 'SCIRS', sorted by a_adi, into cb, passing a_id and a_adi to
    ''' LCD_doldur. Every handler below reads cb's SelectedValue back as the note type irs_tur.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim CmdString As String
        Dim DT As New DataTable
        CmdString = "Select a_gc, a_id, a_kod, a_adi"
        CmdString = CmdString & " From " & KUL.tper & "maxid"
        CmdString = CmdString & " Where  a_tur = N'SCIRS'"
        CmdString = CmdString & " Order By a_adi"
        DT = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
        eyaz.eyazdll4.LCD_doldur(DT, "a_id", "a_adi", cb)
    End Sub
    ''' <summary>
    ''' Prints invoice tur/id by building a per-user set of lines in tbl_fatklm, calling YAZDIR, and
    ''' then deleting that set. The set holds the invoice's own 'C' lines plus lines of other types
    ''' whose a_fattur/a_fatid point at this invoice. Each row carries five text fields that list
    ''' the linked notes as date-number pairs.
    ''' </summary>
    Public Sub fis_bas(ByVal tur As Int64, ByVal id As Int64)
        Dim DT As New DataTable
        Dim sinifmatbu1 As New sinifmatbu
        Dim CmdString As String
        Dim DT1 As New DataTable
        Dim sr01 As Int64 = 0
        Dim sr02 As Int64 = 0
        Dim sr03 As Int64 = 0
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim str3 As String = ""
        Dim str4 As String = ""
        Dim str5 As String = ""
        CmdString = ""
        ' Finds the lines linked to this invoice, meaning detail lines of another type whose
        ' a_fattur and a_fatid equal tur and id. Each comes with its header's number and date for
        ' the reference text.
        CmdString = "SELECT stkhdet.a_tur, stkhdet.a_id, stkhdet.a_fattur, stkhdet.a_fatid, stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
        CmdString = CmdString & " FROM "
        CmdString = CmdString & " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        CmdString = CmdString & " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
        CmdString = CmdString & " WHERE "
        CmdString = CmdString & " (stkhdet.a_tur <> " & tur & ") "
        CmdString = CmdString & " AND (stkhdet.a_fattur = " & tur & ") "
        CmdString = CmdString & " AND (stkhdet.a_fatid = " & id & ")"
        DT = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
        For sr01 = 0 To DT.Rows.Count - 1
            ' Fills str1 to str5 in turn. An entry is appended while the current string is under
            ' 80 characters, so a string can end past 80 by one entry; once str5 reaches 80,
            ' further rows are left out. Each entry is ",date-number", and a note with several
            ' lines appears once per line.
            If str1.Length < 80 Then
                str1 = str1 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(DT, sr01, "a_tarih")) & "-" & eyaz.eyazdll4.NULA(DT, sr01, "a_bno")
            Else
                If str2.Length < 80 Then
                    str2 = str2 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(DT, sr01, "a_tarih")) & "-" & eyaz.eyazdll4.NULA(DT, sr01, "a_bno")
                Else
                    If str3.Length < 80 Then
                        str3 = str3 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(DT, sr01, "a_tarih")) & "-" & eyaz.eyazdll4.NULA(DT, sr01, "a_bno")
                    Else
                        If str4.Length < 80 Then
                            str4 = str4 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(DT, sr01, "a_tarih")) & "-" & eyaz.eyazdll4.NULA(DT, sr01, "a_bno")
                        Else
                            If str5.Length < 80 Then
                                str5 = str5 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(DT, sr01, "a_tarih")) & "-" & eyaz.eyazdll4.NULA(DT, sr01, "a_bno")
                            End If
                        End If
                    End If
                End If
            End If
        Next sr01
        ' Drops the leading comma each string got from its first entry; empty strings stay empty.
        If Mid(str1, 1, 1) = "," Then str1 = Mid(str1, 2, Len(str1))
        If Mid(str2, 1, 1) = "," Then str2 = Mid(str2, 2, Len(str2))
        If Mid(str3, 1, 1) = "," Then str3 = Mid(str3, 2, Len(str3))
        If Mid(str4, 1, 1) = "," Then str4 = Mid(str4, 2, Len(str4))
        If Mid(str5, 1, 1) = "," Then str5 = Mid(str5, 2, Len(str5))
        ' Quoted here because the strings go into N'...' literals in the statements below.
        str1 = Tirnak_Duzelt(str1)
        str2 = Tirnak_Duzelt(str2)
        str3 = Tirnak_Duzelt(str3)
        str4 = Tirnak_Duzelt(str4)
        str5 = Tirnak_Duzelt(str5)
        CmdString = ""
        ' Clears rows left from an earlier run for the same invoice and user, so the inserts below
        ' do not add duplicates. Filtering on a_user = KUL.KOD keeps each user's staging rows
        ' apart.
        CmdString = "DELETE FROM tbl_fatklm"
        CmdString = CmdString & " WHERE (a_gc = N'C') AND (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_user = " & KUL.KOD & ")"
        eyaz.eyazdll4.SQL_KOS(CmdString, False)
        '***************************************************************
        CmdString = ""
        ' Copies the invoice's own 'C' lines with their a_sira and a_sirano unchanged, and stamps
        ' each with the user and the five reference strings.
        CmdString = "INSERT INTO tbl_fatklm (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_user, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2, a_irsaliyeler3, a_irsaliyeler4, "
        CmdString = CmdString & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)"
        CmdString = CmdString & " SELECT a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, " & KUL.KOD & " as u_id, N'" & str1 & "' as a_irsaliyeler, N'" & str2 & "' as a_irsaliyeler1, N'" & str3 & "' as a_irsaliyeler2, N'" & str4 & "' as a_irsaliyeler3, N'" & str5 & "' as a_irsaliyeler4, "
        CmdString = CmdString & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy "
        CmdString = CmdString & " FROM   " & KUL.tper & "stkhdet"
        CmdString = CmdString & " WHERE  (a_gc = N'C') AND (a_tur = " & tur & ") AND (a_id = " & id & ")"
        eyaz.eyazdll4.SQL_KOS(CmdString)
        '***************************************************************
        CmdString = ""
        ' Reads the linked lines one by one. Each is copied in the loop below under the invoice's
        ' tur and id.
        CmdString = "SELECT a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, " & KUL.KOD & " as u_id, N'" & str1 & "' as a_irsaliyeler, N'" & str2 & "' as a_irsaliyeler1, N'" & str3 & "' as a_irsaliyeler2, N'" & str4 & "' as a_irsaliyeler3, N'" & str5 & "' as a_irsaliyeler4, "
        CmdString = CmdString & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy "
        CmdString = CmdString & " FROM   " & KUL.tper & "stkhdet"
        CmdString = CmdString & " WHERE  (a_tur <> " & tur & ") AND (a_fattur = " & tur & ") AND (a_fatid = " & id & ")"
        DT1 = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
        ' Offsets each linked row's a_sira and a_sirano by 1000, 2000, and so on, one step per
        ' row, to move them away from the invoice's own numbers. For example, rows with a_sira 1
        ' and 2 become 1001 and 2002.
        sr03 = 1000
        For sr02 = 0 To DT1.Rows.Count - 1
            CmdString = ""
            CmdString = "INSERT INTO tbl_fatklm (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_user, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2, a_irsaliyeler3, a_irsaliyeler4,"
            CmdString = CmdString & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)"
            ' Rewrites a_tur and a_id to the invoice's values, so the linked lines sit under the
            ' same key as its own lines. The source row is picked by its original tur, id and
            ' sira.
            CmdString = CmdString & " SELECT a_gc, " & tur & " as a_tur, " & id & " as a_id, a_sira + " & sr03 & " as a_sira, a_sirano + " & sr03 & " as a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, " & KUL.KOD & " as u_id, N'" & str1 & "' as a_irsaliyeler, N'" & str2 & "' as a_irsaliyeler1, N'" & str3 & "' as a_irsaliyeler2, N'" & str4 & "' as a_irsaliyeler3, N'" & str5 & "' as a_irsaliyeler4, "
            CmdString = CmdString & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy"
            CmdString = CmdString & " FROM   " & KUL.tper & "stkhdet"
            CmdString = CmdString & " WHERE  (a_tur = " & eyaz.eyazdll4.NULN(DT1, sr02, "a_tur") & ") AND (a_id = " & eyaz.eyazdll4.NULN(DT1, sr02, "a_id") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT1, sr02, "a_sira") & ")"
            eyaz.eyazdll4.SQL_KOS(CmdString)
            sr03 = sr03 + 1000
        Next sr02
        ' kdv_matrahlari runs with the same tur and id after all staging inserts and before
        ' printing.
        eyaz.eyazdll4.kdv_matrahlari(tur, id)
        ' CheckBox1 sets satir_birlestir on the printer object before YAZDIR; when unchecked, the
        ' property is left as constructed.
        If CheckBox1.Checked Then sinifmatbu1.satir_birlestir = True
        sinifmatbu1.YAZDIR(tur, id, "yaz.bat")
        CmdString = ""
        ' Removes the staging rows once YAZDIR has returned, using the same filter as the delete
        ' at the start.
        CmdString = "DELETE FROM tbl_fatklm"
        CmdString = CmdString & " WHERE (a_gc = N'C') AND (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_user = " & KUL.KOD & ")"
        eyaz.eyazdll4.SQL_KOS(CmdString, False)
    End Sub
    ''' <summary>
    ''' Writes one invoice header to stkcmas, copies it to stkhmas with a_gc 'C', and posts the
    ''' amount to the customer. Gives the new id, or 0 when the header is not written.
    ''' </summary>
    Public Function scm_ekle(ByVal TUR As Int64, ByVal BNO As String, ByVal CARI As Int64, ByVal DEPO As Int64, ByVal GISK As Double, ByVal SISK As Double, ByVal KDV As Double, ByVal TUT As Double) As Int64
        Dim CmdString As String = ""
        Dim KOD As String = ""
        Dim stid As Int64 = 0
        Dim tmp1 As New eyaz.eyazdll4.TERS_ISLEM
        Dim vade As Int32 = 0
        Dim tr1 As Date
        Dim tr2 As Date
        Dim cari1 As New eyaz.XCari.Cari_Kartlar
        '*** cari kartı bul ***
        cari1.Kayit_Bul_ID(CARI)
        '*** stkcmas a_id sini bul ***
        stid = eyaz.eyazdll4.TSAY.MAX_FIS_SCFAT(TUR, 1)
        ' stid from MAX_FIS_SCFAT becomes a_id, and, zero-padded to ten digits, also a_kod: 123
        ' gives "0000000123". An id of ten or more digits is used as it is.
        KOD = Trim(Str(stid))
        If KOD.Length < 10 Then KOD = New String("0"c, 10 - KOD.Length) & KOD
        '*** stkcmas a_id sini bul son ***
        '*** vade tarihini hesapla ***
        vade = CInt(Val(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "cari", "a_id", "a_vguns", CARI)))
        ' CDate parses the text by the current culture, so TbTarih3 must hold a date in a form
        ' that culture reads.
        tr1 = CDate(Me.TbTarih3.TextBox1.Text)
        tr2 = DateAdd(DateInterval.Day, vade, tr1)
        '*** vade tarihini hesapla son ***
        CmdString = ""
        ' Writes the header as a single INSERT ... SELECT of literals. The four totals are the
        ' per-customer sums the caller passed in.
        CmdString = "INSERT INTO " & KUL.tper & "stkcmas"
        CmdString = CmdString & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_vadetarihi, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, "
        CmdString = CmdString & " a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, "
        CmdString = CmdString & " a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar) "
        CmdString = CmdString & " Select "
        CmdString = CmdString & " " & TUR & " as a_tur,"
        CmdString = CmdString & " " & stid & " as a_id,"
        CmdString = CmdString & " N'" & KOD & "' as a_kod,"
        CmdString = CmdString & " N'" & Tirnak_Duzelt(BNO) & "' as a_bno,"
        CmdString = CmdString & " N'" & Tirnak_Duzelt(Me.TextBox6.Text) & "' as a_ack,"
        CmdString = CmdString & " N'" & Me.TbTarih3.TarihUk & "' as a_tarih,"
        CmdString = CmdString & " N'" & eyaz.eyazdll4.TTAR.TR2UK(tr2.ToString) & "' as a_vadetarihi ,"
        CmdString = CmdString & " " & CARI & " as a_cari_id,"
        CmdString = CmdString & " " & DEPO & " as a_ambar_id,"
        CmdString = CmdString & " " & 0 & " as a_oplan_id,"
        CmdString = CmdString & " " & GISK & " as a_giskonto,"
        CmdString = CmdString & " " & SISK & " as a_isktop,"
        CmdString = CmdString & " " & KDV & " as a_kdvtop,"
        CmdString = CmdString & " " & TUT & " as a_tuttop,"
        CmdString = CmdString & " " & KUL.KOD & " as a_cuser,"
        ' The creation and modification stamps are both set to the current user and the current
        ' time, because the header is new.
        CmdString = CmdString & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        CmdString = CmdString & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        CmdString = CmdString & " " & KUL.KOD & " as a_muser,"
        CmdString = CmdString & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        CmdString = CmdString & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        CmdString = CmdString & " 0 as a_bloke,"
        CmdString = CmdString & " 1 as a_kesin,"
        ' The customer name and billing address are copied from the card at this moment, cut to
        ' 100 characters, with the tax number and office cut to 50. Later edits to the card
        ' therefore leave this invoice unchanged.
        CmdString = CmdString & " N'" & Tirnak_Duzelt(Mid(cari1.Cari_Hesap_Adi, 1, 100)) & "' a_fcari,"
        CmdString = CmdString & " N'" & Tirnak_Duzelt(Mid(cari1.Fatura_Adres_1Satiri, 1, 100)) & "' a_fadres1,"
        CmdString = CmdString & " N'" & Tirnak_Duzelt(Mid(cari1.Fatura_Adres_2Satiri, 1, 100)) & "' a_fadres2,"
        CmdString = CmdString & " N'" & Tirnak_Duzelt(Mid(cari1.Vergi_Numarasi, 1, 50)) & "' a_fvno,"
        CmdString = CmdString & " N'" & Tirnak_Duzelt(Mid(cari1.Vergi_Dairesi, 1, 50)) & "' a_fvda,"
        CmdString = CmdString & " 'A' as a_ka,"
        CmdString = CmdString & " N'" & 0 & "' as a_irsaliye,"
        CmdString = CmdString & " N'" & Me.TbTarih3.TarihUk & "' as a_irsaliyetar;"
        ' Only a failed header insert leads to a return of 0. If the stkhmas copy fails after this
        ' point, stid is still returned and no ledger record is made.
        If eyaz.eyazdll4.SQL_KOS(CmdString) Then
            CmdString = ""
            ' Copies the header just written into stkhmas with a_gc 'C'. Button5 and fis_bas find
            ' invoices there by a_tur and a_id.
            CmdString = "INSERT INTO " & KUL.tper & "stkhmas"
            CmdString = CmdString & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_vadetarihi, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            CmdString = CmdString & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar)"
            CmdString = CmdString & " SELECT 'C' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_vadetarihi, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            CmdString = CmdString & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar"
            CmdString = CmdString & " FROM " & KUL.tper & "stkcmas"
            CmdString = CmdString & " WHERE (a_tur = " & TUR & ") AND (a_id = " & stid & ")"
            If eyaz.eyazdll4.SQL_KOS(CmdString) Then
                ' The ledger record carries the customer id in both T03 and T06, and ties back to
                ' this invoice through T10 "FATURA", T11 stid and T12 TUR.
                tmp1.T03_T_ID = CARI
                tmp1.T04_ISLEM_NO = KOD
                tmp1.T05_BELGE_NO = BNO
                tmp1.T06_REF_ID = CARI
                tmp1.T07_TARIH = Me.TbTarih3.TarihTr
                tmp1.T08_ACK = "Satış faturası " & KOD & "  " & Me.TbTarih3.TarihTr
                tmp1.T09_MEBLA = TUT
                tmp1.T10_YER = "FATURA"
                tmp1.T11_YER_ID = stid
                tmp1.T12_YER_TUR = TUR
                ' Types 10 and 11 post TUT to the customer with "B+", and types 12 and 13 with
                ' "A+", each only when EKLE succeeds. Any other type, such as 75, calls neither
                ' EKLE nor cari_guncelle.
                If TUR = 10 Or TUR = 11 Then
                    If tmp1.EKLE(TUR) Then eyaz.eyazdll4.BG.cari_guncelle(CARI, TUT, "B+")
                ElseIf TUR = 12 Or TUR = 13 Then
                    If tmp1.EKLE(TUR) Then eyaz.eyazdll4.BG.cari_guncelle(CARI, TUT, "A+")
                End If
            End If
        Else
            stid = 0
        End If
        Return stid
    End Function
    Private Sub FATURA_TOP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub FATURA_TOP_GiveFeedback(ByVal sender As System.Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback
    End Sub

    Private Sub FATURA_TOP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Sets the customer picker's caption from Sozlukde_Bul for L_LISAN, and hands Button7 to
        ' it through T_ENT_GIT.
        Y_CARI.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Cari Kodu", eyaz.eyazdll4.L_LISAN)
        Y_CARI.T_BASLIK.Tag = "CARI_Y"
        Y_CARI.T_ENT_GIT = Me.Button7

        ' The listing range defaults to the last 15 days: TbTarih1 is today minus 15 and TbTarih2
        ' is today. TbTarih3, the invoice date that scm_ekle reads, starts at today as formatted
        ' by KTAR.
        Me.TbTarih1.TextBox1.Text = Date.Now.ToShortDateString
        Me.TbTarih2.TextBox1.Text = Date.Now.ToShortDateString
        ' DateAdd receives the date text just written, and the assignment turns its Date result
        ' back into text.
        Me.TbTarih1.TextBox1.Text = DateAdd("d", -15, Me.TbTarih1.TextBox1.Text)
        Me.TbTarih3.TextBox1.Text = eyaz.eyazdll4.TTAR.KTAR(Date.Now.ToShortDateString)

        '*** turleri combobox a yukle ***
        tur_doldur(Me.ComboBox1)

        '**************************************************************************
        '*** izgara 1
        '**************************************************************************
        Dim kfont As New Font("Arial", 8, FontStyle.Bold)
        ' The fifth argument of each Kolon_Ekle names the data column: the a_kod, a_adi, t_ and
        ' Adet names match the aliases of Button7's query. a_cari_id, hidden at width 0, is the
        ' value DGV1_CurrentCellChanged reads from the current row.
        Dim kgnk As New eyaz.eyazdll4.IZGARA2
        kgnk.Kolon_Ekle(Me.DGV1, "T", 0, "Ch.Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 1, "Ch.Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 2, "Ch.Id", "a_cari_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 3, "Depo.Id", "a_ambar_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 4, "Depo Adı", "Depo_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 5, "Genel İsk.", "t_giskonto", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 6, "İskonto", "t_isktop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 7, "Kdv", "t_kdvtop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 8, "Tutar", "t_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        kgnk.Kolon_Ekle(Me.DGV1, "T", 9, "Faturasız İrsaliye Satır Adedi", "Adet", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        '**************************************************************************
        '*** izgara 2
        '**************************************************************************
        Dim kfont2 As New Font("Arial", 8, FontStyle.Bold)
        ' DGV2's data names match the aliases of DGV1_CurrentCellChanged's query. Its hidden a_id
        ' is what Button1 collects from the selected rows.
        Dim kgnk2 As New eyaz.eyazdll4.IZGARA2
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 0, "Tur", "a_tur", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 1, "Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 2, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 3, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 4, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 5, "Tarih", "a_tarih", 100, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 6, "Ch.Id", "a_cari_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 7, "Depo.Id", "a_ambar_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 8, "İskonto", "a_isktop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 9, "Kdv", "a_kdvtop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 10, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont2)
        kgnk2.Kolon_Ekle(Me.DGV2, "T", 11, "Faturasız İrsaliye Satır Adedi", "Adet", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kfont)
        ' Lisan_Yukle runs last, after every control and grid column exists.
        Me.Location = New System.Drawing.Point(0, 0)
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Sets the button's Tag to "1", then disposes the form, which closes it.
        Me.Button6.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fat_tur As Int64
        Dim irs_tur As Int64
        Dim CmdString As String
        Dim DT As New DataTable
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable
        Dim stid As Int64
        Dim bir As Int32 = 1
        Dim son_bno As String
        Dim sr01 As Int64
        Dim sr03 As Int64
        ' SelectedValue is ComboBox1's a_id from tur_doldur. Only 40, 41, 42, 94, 95 and 96 map to
        ' an invoice type; any other value leaves fat_tur at 0, and the run goes on with that
        ' value.
        irs_tur = CLng(Val(Trim(Me.ComboBox1.SelectedValue.ToString)))
        If irs_tur = 40 Then fat_tur = 10
        If irs_tur = 41 Then fat_tur = 11
        If irs_tur = 42 Then fat_tur = 11
        If irs_tur = 94 Then fat_tur = 12
        If irs_tur = 95 Then fat_tur = 13
        If irs_tur = 96 Then fat_tur = 75
        '**************************************
        If Trim(Me.TextBox8.Text) = "" Then eyaz.eyazdll4.SORU("Uyarı", "Başlangıç belge nosu boş olamaz.", "T") : Me.TextBox8.Focus() : Exit Sub
        CmdString = ""
        CmdString = "SELECT a_tur, a_bno"
        CmdString = CmdString & " FROM " & KUL.tper & "stkcmas "
        CmdString = CmdString & " WHERE (a_tur = " & fat_tur & ") AND (a_bno = N'" & Tirnak_Duzelt(Me.TextBox8.Text) & "')"
        DT = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
        If DT.Rows.Count > 0 Then eyaz.eyazdll4.SORU("Uyarı", "Bu belge nosu kullanılmış. Lütfen kontrol ediniz.", "T") : Me.TextBox8.Focus() : DT.Dispose() : Exit Sub
        ' TextBox4 keeps the first number of this run. Together with TextBox3, set at the end, it
        ' forms the range Button5 prints.
        son_bno = Me.TextBox8.Text
        Me.TextBox4.Text = son_bno
        ' When parameter 098 is 1, CariIslemKontrol receives the picker's customer id (0 when the
        ' Tag holds none), and a False result stops the run before anything is written.
        If Val(eyaz.eyazdll4.Parametre(-1, "098")) = 1 Then
            If eyaz.eyazdll4.CariIslemKontrol(CLng(Val(Me.Y_CARI.T_Kod.Tag)), fat_tur) = False Then Exit Sub
        End If
        ' Returns one row per customer, with the sums that become that invoice's header totals.
        ' The condition a_fattur equal to the note type selects lines not yet invoiced: invoicing
        ' sets a_fattur to fat_tur, so a line matches only once.
        CmdString = "SELECT     "
        CmdString = CmdString & " stkhmas.a_cari_id, "
        CmdString = CmdString & " SUM(stkhdet.a_gsiskt) AS t_giskonto, "
        CmdString = CmdString & " SUM(stkhdet.a_isktut) AS t_isktop, "
        CmdString = CmdString & " SUM(stkhdet.a_kdvtut) AS t_kdvtop, "
        CmdString = CmdString & " SUM(stkhdet.a_tutar) AS t_tuttop "
        CmdString = CmdString & " FROM         "
        CmdString = CmdString & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        CmdString = CmdString & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id"
        CmdString = CmdString & " WHERE     "
        ' The date filter applies to the header date. The bno range applies only when both
        ' TextBox7 and TextBox9 are filled, and the customer filter only when the picker's Tag
        ' gives a non-zero id.
        CmdString = CmdString & " (stkhmas.a_tarih BETWEEN N'" & Me.TbTarih1.TarihUk & "' AND N'" & Me.TbTarih2.TarihUk & "') "
        CmdString = CmdString & " AND (stkhmas.a_tur = " & irs_tur & ") "
        If Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox9.Text) <> "" Then CmdString = CmdString & " AND (stkhmas.a_bno BETWEEN N'" & Tirnak_Duzelt(Me.TextBox7.Text) & "' AND N'" & Tirnak_Duzelt(Me.TextBox9.Text) & "')  "
        If Val(Me.Y_CARI.T_Kod.Tag) <> 0 Then CmdString = CmdString & " AND (stkhmas.a_cari_id = " & Val(Me.Y_CARI.T_Kod.Tag) & ") "
        CmdString = CmdString & " AND (stkhdet.a_fattur = " & irs_tur & ")"
        CmdString = CmdString & " GROUP BY stkhmas.a_cari_id"
        DT1 = eyaz.eyazdll4.SQL_TABLO(CmdString)
        ' The prompt shows the row count, which is the number of invoices the loop writes if no
        ' step fails.
        If eyaz.eyazdll4.SORU("Uyarı", Str(DT1.Rows.Count) & eyaz.eyazdll4.Sozlukde_Bul(" adet Fatura kesilecek onaylıyormusunuz ?", eyaz.eyazdll4.L_LISAN), "HE") = eyaz.eyazdll4.XL_Hayir Then Exit Sub
        For sr01 = 0 To DT1.Rows.Count - 1
            ' KUL.ID_DEPO does not change inside the loop, so a missing depot stops the run on the
            ' first pass, before scm_ekle writes anything.
            If KUL.ID_DEPO = 0 Then
                eyaz.eyazdll4.MKUTU("Kullanıcınızın Geçerli Deposu Tanımlanmamıştır.", "T", "Uyarı")
                Exit Sub
            End If
            ' Each customer's invoice takes the current son_bno and the user's depot. A result of
            ' 0 stops the run; invoices already written stay, and TextBox3 is left unchanged.
            stid = scm_ekle(fat_tur, son_bno, eyaz.eyazdll4.NULN(DT1, sr01, "a_cari_id"), KUL.ID_DEPO, eyaz.eyazdll4.NULD(DT1, sr01, "t_giskonto"), eyaz.eyazdll4.NULD(DT1, sr01, "t_isktop"), eyaz.eyazdll4.NULD(DT1, sr01, "t_kdvtop"), eyaz.eyazdll4.NULD(DT1, sr01, "t_tuttop"))
            If stid = 0 Then Exit Sub
            If Me.TextBox8.Text = "" Then
                eyaz.eyazdll4.X_Belge_No_Duzelt(CInt(fat_tur), 0)
                son_bno = eyaz.eyazdll4.X_Belge_No(CInt(fat_tur))
            Else
                ' Numbers after the first are the start value plus 1, 2, ...: start "500" with
                ' three customers gives 500, 501, 502. A letter prefix stays ("A500" gives A501)
                ' and the number drops leading zeros, so "0500" continues with 501.
                Dim on_ek As String = Me.TextBox8.Text.TrimEnd("0123456789".ToCharArray)
                son_bno = on_ek & CStr(Val(Mid(Me.TextBox8.Text, on_ek.Length + 1)) + bir)
                bir = bir + 1
            End If
            ' Selects this customer's uninvoiced lines for marking. It filters on the line date
            ' stkhdet.a_tarih, the same note type, and the same bno range as the totals.
            CmdString = ""
            CmdString = "SELECT   "
            CmdString = CmdString & " stkhdet.a_tur, "
            CmdString = CmdString & " stkhdet.a_id, "
            CmdString = CmdString & " stkhdet.a_sira, "
            CmdString = CmdString & " stkhdet.a_tarih, "
            CmdString = CmdString & " stkhdet.a_cari_id, "
            CmdString = CmdString & " stkhdet.a_ambar_id, "
            CmdString = CmdString & " stkhdet.a_fattur, "
            CmdString = CmdString & " stkhdet.a_fatid "
            CmdString = CmdString & " FROM " & KUL.tper & "stkhdet AS stkhdet "
            CmdString = CmdString & " INNER JOIN " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
            CmdString = CmdString & " WHERE "
            CmdString = CmdString & " (stkhdet.a_tarih BETWEEN N'" & Me.TbTarih1.TarihUk & "' AND N'" & Me.TbTarih2.TarihUk & "') "
            CmdString = CmdString & " AND (stkhdet.a_tur = " & irs_tur & ") "
            CmdString = CmdString & " AND (stkhdet.a_fattur = " & irs_tur & ") "
            CmdString = CmdString & " AND (stkhdet.a_cari_id = " & eyaz.eyazdll4.NULN(DT1, sr01, "a_cari_id") & ") "
            If Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox9.Text) <> "" Then
                CmdString = CmdString & " AND  (stkhmas.a_bno BETWEEN N'" & Tirnak_Duzelt(Me.TextBox7.Text) & "' AND N'" & Tirnak_Duzelt(Me.TextBox9.Text) & "')"
            End If
            DT2 = eyaz.eyazdll4.SQL_TABLO(CmdString)
            ' Sets a_fattur/a_fatid to the new invoice on the row with the same tur, id and sira
            ' in stkcdet, stkgdet and stkhdet. The stkhdet update is the one that removes the line
            ' from later runs and lists.
            For sr03 = 0 To DT2.Rows.Count - 1
                CmdString = ""
                CmdString = CmdString & " UPDATE " & KUL.tper & "stkcdet"
                CmdString = CmdString & " SET "
                CmdString = CmdString & " a_fattur = " & fat_tur & ", "
                CmdString = CmdString & " a_fatid  = " & stid & " "
                CmdString = CmdString & " WHERE (a_tur =" & eyaz.eyazdll4.NULN(DT2, sr03, "a_tur") & ") AND (a_id =" & eyaz.eyazdll4.NULN(DT2, sr03, "a_id") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT2, sr03, "a_sira") & ")"
                eyaz.eyazdll4.SQL_KOS(CmdString, False)
                CmdString = ""
                CmdString = CmdString & " UPDATE " & KUL.tper & "stkgdet"
                CmdString = CmdString & " SET "
                CmdString = CmdString & " a_fattur = " & fat_tur & ", "
                CmdString = CmdString & " a_fatid  = " & stid & " "
                CmdString = CmdString & " WHERE (a_tur =" & eyaz.eyazdll4.NULN(DT2, sr03, "a_tur") & ") AND (a_id =" & eyaz.eyazdll4.NULN(DT2, sr03, "a_id") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT2, sr03, "a_sira") & ")"
                eyaz.eyazdll4.SQL_KOS(CmdString, False)
                CmdString = ""
                CmdString = CmdString & " UPDATE " & KUL.tper & "stkhdet"
                CmdString = CmdString & " SET "
                CmdString = CmdString & " a_fattur = " & fat_tur & ", "
                CmdString = CmdString & " a_fatid  = " & stid & " "
                CmdString = CmdString & " WHERE (a_tur =" & eyaz.eyazdll4.NULN(DT2, sr03, "a_tur") & ") AND (a_id =" & eyaz.eyazdll4.NULN(DT2, sr03, "a_id") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT2, sr03, "a_sira") & ")"
                eyaz.eyazdll4.SQL_KOS(CmdString, False)
            Next sr03
        Next sr01
        ' son_bno now holds the number after the last invoice written. Starting at "500" with two
        ' customers writes 500 and 501 and leaves 502 here.
        Me.TextBox3.Text = son_bno
        eyaz.eyazdll4.SORU("Bilgi", "İşlem Tamamlandı", "T")
        Me.TextBox3.Focus()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim irs_tur As Int64
        Dim fat_tur As Int64
        Dim DT1 As New DataTable
        irs_tur = CLng(Val(Trim(Me.ComboBox1.SelectedValue.ToString)))
        If irs_tur = 40 Then fat_tur = 10
        If irs_tur = 41 Then fat_tur = 11
        If irs_tur = 42 Then fat_tur = 11
        If irs_tur = 96 Then fat_tur = 75
        If irs_tur = 94 Then fat_tur = 12
        If irs_tur = 95 Then fat_tur = 13
        ' Suggests the start number from X_Belge_No for the invoice type, or "1" when that returns
        ' empty. Button2 and Button1 read the number from TextBox8.
        Me.TextBox8.Text = eyaz.eyazdll4.X_Belge_No(CInt(fat_tur))
        If Me.TextBox8.Text = "" Then Me.TextBox8.Text = "1"
        Dim Sor1 As String
        ' Gives per-customer totals of uninvoiced lines, joined to the cari table for code and
        ' name, with the same type, date, bno and customer filters as Button2's totals. SUM(1)
        ' counts lines, not notes.
        Sor1 = "SELECT     "
        Sor1 = Sor1 & " Cari.a_kod, "
        Sor1 = Sor1 & " Cari.a_adi, "
        Sor1 = Sor1 & " SHM.a_cari_id, "
        Sor1 = Sor1 & " SUM(SHD.a_gsiskt) AS t_giskonto, "
        Sor1 = Sor1 & " SUM(SHD.a_isktut) AS t_isktop, "
        Sor1 = Sor1 & " SUM(SHD.a_kdvtut) AS t_kdvtop, "
        Sor1 = Sor1 & " SUM(SHD.a_tutar) AS t_tuttop, "
        Sor1 = Sor1 & " SUM(1) AS Adet"
        Sor1 = Sor1 & " FROM "
        Sor1 = Sor1 & " " & KUL.tper & "stkhmas AS SHM INNER JOIN"
        Sor1 = Sor1 & " " & KUL.tfrm & "cari AS Cari ON SHM.a_cari_id = Cari.a_id INNER JOIN"
        Sor1 = Sor1 & " " & KUL.tper & "stkhdet AS SHD ON SHM.a_tur = SHD.a_tur AND SHM.a_id = SHD.a_id"
        Sor1 = Sor1 & " WHERE     "
        Sor1 = Sor1 & " (SHM.a_tarih BETWEEN N'" & Me.TbTarih1.TarihUk & "' AND N'" & Me.TbTarih2.TarihUk & "')"
        Sor1 = Sor1 & " AND (SHM.a_tur = " & irs_tur & ") "
        Sor1 = Sor1 & " AND (SHD.a_fattur = " & irs_tur & ")"
        If Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox9.Text) <> "" Then Sor1 = Sor1 & " AND  (SHM.a_bno BETWEEN N'" & Tirnak_Duzelt(Me.TextBox7.Text) & "' AND N'" & Tirnak_Duzelt(Me.TextBox9.Text) & "')"
        If Val(Me.Y_CARI.T_Kod.Tag) <> 0 Then Sor1 = Sor1 & " AND  (SHM.a_cari_id = " & Val(Me.Y_CARI.T_Kod.Tag) & ")"
        Sor1 = Sor1 & " GROUP BY SHM.a_cari_id, Cari.a_kod, Cari.a_adi"
        DT1 = eyaz.eyazdll4.SQL_TABLO(Sor1, "T", False, False, False)
        ' DGV1_CurrentCellChanged fills DGV2 from whichever row of DGV1 becomes current.
        Me.DGV1.DataSource = DT1
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim fat_tur As Int64
        Dim irs_tur As Int64
        Dim Tsinif As New sinifmatbu
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable
        Dim CmdString As String
        Dim herangi As Int64
        Dim baslik_id As Int64
        If eyaz.eyazdll4.SORU("Uyarı", "Toplu Fatura Basım İşlemi Başlatılsın mı ?", "HE") = eyaz.eyazdll4.XL_Hayir Then Exit Sub
        ' FARE is called with 1 here and with 0 after the loop.
        eyaz.eyazdll4.FARE(Me, 1)
        irs_tur = CLng(Val(Trim(Me.ComboBox1.SelectedValue.ToString)))
        If irs_tur = 40 Then fat_tur = 10
        ' The same note-to-invoice types as Button2. Any other selection leaves fat_tur at 0.
        If irs_tur = 41 Then fat_tur = 11
        If irs_tur = 42 Then fat_tur = 11
        If irs_tur = 94 Then fat_tur = 12
        If irs_tur = 95 Then fat_tur = 13
        If irs_tur = 96 Then fat_tur = 75
        '** sırayla bak
        CmdString = ""
        ' Selects the invoice headers of type fat_tur numbered from TextBox4 to TextBox3, as
        ' Button2 or Button1 leave them. BETWEEN compares a_bno as text, so with "500" and "502",
        ' "5000" is in range and "99" is not.
        CmdString = "SELECT a_id, a_tur, a_bno"
        CmdString = CmdString & " FROM " & KUL.tper & "stkhmas "
        CmdString = CmdString & " WHERE (a_tur = " & fat_tur & ") AND (a_bno between N'" & Tirnak_Duzelt(Me.TextBox4.Text) & "' and N'" & Tirnak_Duzelt(Me.TextBox3.Text) & "')"
        DT2 = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
        For herangi = 0 To DT2.Rows.Count - 1
            CmdString = ""
            CmdString = "SELECT a_id, a_tur, a_bno"
            CmdString = CmdString & " FROM " & KUL.tper & "stkhmas "
            ' Re-reads the header by a_id, so a row that is gone since the range query is skipped.
            CmdString = CmdString & " WHERE (a_tur = " & fat_tur & ") AND (a_id = N'" & eyaz.eyazdll4.NULN(DT2, herangi, "a_id") & "')"
            DT1 = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
            If DT1.Rows.Count <> 0 Then
                baslik_id = eyaz.eyazdll4.NULN(DT1, 0, "a_id")
                ' fis_bas stages, prints and clears this invoice's lines before it returns.
                fis_bas(fat_tur, baslik_id)
                ' Busy-waits until DateDiff counts two seconds from t1, then moves on to the next
                ' invoice.
                Dim t1 As Date = Date.Now()
                Dim t2 As Date = t1
                While DateDiff(DateInterval.Second, t1, t2) < 2
                    t2 = Date.Now()
                End While
            End If
        Next
        eyaz.eyazdll4.FARE(Me, 0)
        eyaz.eyazdll4.SORU("Bilgi", "Otomatik fatura basım işlemi tamamlandı", "T")
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
    End Sub

    Private Sub TextBox6_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        ' TextBox6 is the text that scm_ekle writes to a_ack; TIRNAK is applied to it when the box
        ' loses focus.
        Me.TextBox6.Text = eyaz.eyazdll4.TIRNAK(Me.TextBox6.Text)
    End Sub
    Private Sub Button15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button15.Click
        Dim Rs As Int64 = 0
        ' Selects every row in DGV2, so Button1 invoices all the listed notes.
        For Rs = 0 To Me.DGV2.Rows.Count - 1
            Me.DGV2.Rows(CInt(Rs)).Selected = True
        Next
    End Sub
    Private Sub Button16_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button16.Click
        Dim Rs As Int64 = 0
        ' Clears the selection. DGV1_CurrentCellChanged calls this after every reload, so Button1
        ' starts with nothing selected.
        For Rs = 0 To Me.DGV2.Rows.Count - 1
            Me.DGV2.Rows(CInt(Rs)).Selected = False
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fat_tur As Int64
        Dim irs_tur As Int64
        Dim CmdString As String
        Dim DT As New DataTable
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable
        Dim stid As Int64
        Dim son_bno As String
        Dim sr01 As Int64
        Dim sr02 As Int64
        Dim sids As String = ""

        ' Maps the note type to an invoice type in the same way as Button2; an unmatched type
        ' leaves fat_tur at 0.
        irs_tur = CLng(Val(Trim(Me.ComboBox1.SelectedValue.ToString)))
        If irs_tur = 40 Then fat_tur = 10
        If irs_tur = 41 Then fat_tur = 11
        If irs_tur = 42 Then fat_tur = 11
        If irs_tur = 94 Then fat_tur = 12
        If irs_tur = 95 Then fat_tur = 13
        If irs_tur = 96 Then fat_tur = 75

        ' At least one DGV2 row must be selected. The loop below gathers the selected a_id values
        ' in grid order as a comma list such as "12,15,20".
        If Me.DGV2.SelectedRows.Count <= 0 Then eyaz.eyazdll4.SORU("Uyarı", "Faturalanacak İrsaliyeler Seçilmemiş.", "T") : Me.TextBox8.Focus() : Exit Sub

        For sr02 = 0 To Me.DGV2.Rows.Count - 1
            If Me.DGV2.Rows(CInt(sr02)).Selected Then
                If sids = "" Then
                    sids = eyaz.eyazdll4.NULN(Me.DGV2, CInt(sr02), "a_id")
                Else
                    sids = sids & "," & eyaz.eyazdll4.NULN(Me.DGV2, CInt(sr02), "a_id")
                End If
            End If
        Next sr02
        '**************************************
        If Trim(Me.TextBox8.Text) = "" Then eyaz.eyazdll4.SORU("Uyarı", "Başlangıç belge nosu boş olamaz.", "T") : Me.TextBox8.Focus() : Exit Sub
        son_bno = Me.TextBox8.Text
        Me.TextBox4.Text = son_bno
        ' Groups by customer, so selecting notes of three customers writes three invoices.
        CmdString = "SELECT     "
        CmdString = CmdString & " stkhmas.a_cari_id, "
        CmdString = CmdString & " SUM(stkhdet.a_gsiskt) AS t_giskonto, "
        CmdString = CmdString & " SUM(stkhdet.a_isktut) AS t_isktop, "
        CmdString = CmdString & " SUM(stkhdet.a_kdvtut) AS t_kdvtop, "
        CmdString = CmdString & " SUM(stkhdet.a_tutar) AS t_tuttop "
        CmdString = CmdString & " FROM         "
        CmdString = CmdString & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        CmdString = CmdString & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id"
        CmdString = CmdString & " WHERE     "
        CmdString = CmdString & " (stkhmas.a_tur = " & irs_tur & ") "
        CmdString = CmdString & " AND (stkhmas.a_id IN (" & sids & "))"
        CmdString = CmdString & " AND (stkhdet.a_fattur = " & irs_tur & ")"
        ' The totals take the same lines that are marked invoiced below: the date and note-number ranges.
        CmdString = CmdString & " AND (stkhdet.a_tarih BETWEEN N'" & Me.TbTarih1.TarihUk & "' AND N'" & Me.TbTarih2.TarihUk & "') "
        If Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox9.Text) <> "" Then CmdString = CmdString & " AND  (stkhmas.a_bno BETWEEN N'" & Tirnak_Duzelt(Me.TextBox7.Text) & "' AND N'" & Tirnak_Duzelt(Me.TextBox9.Text) & "')"
        CmdString = CmdString & " GROUP BY stkhmas.a_cari_id"
        DT1 = eyaz.eyazdll4.SQL_TABLO(CmdString)
        If eyaz.eyazdll4.SORU("Uyarı", Str(DT1.Rows.Count) & eyaz.eyazdll4.Sozlukde_Bul(" adet Fatura kesilecek onaylıyormusunuz ?", eyaz.eyazdll4.L_LISAN), "HE") = eyaz.eyazdll4.XL_Hayir Then Exit Sub
        For sr01 = 0 To DT1.Rows.Count - 1
            If eyaz.eyazdll4.KUL.ID_DEPO = 0 Then
                eyaz.eyazdll4.MKUTU("Kullanıcınızın Geçerli Deposu Tanımlanmamıştır.", "T", "Uyarı")
                Exit Sub
            End If
            ' Each customer's invoice is written by scm_ekle. Numbers after the first come from
            ' X_Belge_No, called after X_Belge_No_Duzelt, instead of a counter.
            stid = scm_ekle(fat_tur, son_bno, eyaz.eyazdll4.NULN(DT1, sr01, "a_cari_id"), eyaz.eyazdll4.KUL.ID_DEPO, eyaz.eyazdll4.NULD(DT1, sr01, "t_giskonto"), eyaz.eyazdll4.NULD(DT1, sr01, "t_isktop"), eyaz.eyazdll4.NULD(DT1, sr01, "t_kdvtop"), eyaz.eyazdll4.NULD(DT1, sr01, "t_tuttop"))
            If stid = 0 Then Exit Sub
            eyaz.eyazdll4.X_Belge_No_Duzelt(CInt(fat_tur), 0)
            son_bno = eyaz.eyazdll4.X_Belge_No(CInt(fat_tur))
            CmdString = ""
            CmdString = "SELECT   "
            CmdString = CmdString & " stkhdet.a_tur, "
            CmdString = CmdString & " stkhdet.a_id, "
            CmdString = CmdString & " stkhdet.a_sira, "
            CmdString = CmdString & " stkhdet.a_tarih, "
            CmdString = CmdString & " stkhdet.a_cari_id, "
            CmdString = CmdString & " stkhdet.a_ambar_id, "
            CmdString = CmdString & " stkhdet.a_fattur, "
            CmdString = CmdString & " stkhdet.a_fatid "
            CmdString = CmdString & " FROM " & KUL.tper & "stkhdet AS stkhdet "
            CmdString = CmdString & " INNER JOIN " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
            CmdString = CmdString & " WHERE "
            CmdString = CmdString & " (stkhdet.a_tarih BETWEEN N'" & Me.TbTarih1.TarihUk & "' AND N'" & Me.TbTarih2.TarihUk & "') "
            CmdString = CmdString & " AND (stkhdet.a_tur = " & irs_tur & ") "
            CmdString = CmdString & " AND (stkhdet.a_fattur = " & irs_tur & ") "
            CmdString = CmdString & " AND (stkhdet.a_cari_id = " & eyaz.eyazdll4.NULN(DT1, sr01, "a_cari_id") & ") "
            ' The IN list limits the marking to the selected notes. Without it, the customer's
            ' other uninvoiced lines in range would be tied to this invoice.
            CmdString = CmdString & " AND (stkhmas.a_id IN (" & sids & "))"
            If Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox9.Text) <> "" Then
                CmdString = CmdString & " AND  (stkhmas.a_bno BETWEEN N'" & Tirnak_Duzelt(Me.TextBox7.Text) & "' AND N'" & Tirnak_Duzelt(Me.TextBox9.Text) & "')"
            End If
            DT2 = eyaz.eyazdll4.SQL_TABLO(CmdString)
            ' Runs the same three updates as Button2: the rows in stkcdet, stkgdet and stkhdet
            ' with matching tur, id and sira get this invoice's type and id.
            For sr02 = 0 To DT2.Rows.Count - 1
                CmdString = ""
                CmdString = CmdString & " UPDATE " & KUL.tper & "stkcdet"
                CmdString = CmdString & " SET "
                CmdString = CmdString & " a_fattur = " & fat_tur & ", "
                CmdString = CmdString & " a_fatid  = " & stid & " "
                CmdString = CmdString & " WHERE (a_tur =" & eyaz.eyazdll4.NULN(DT2, sr02, "a_tur") & ") AND (a_id =" & eyaz.eyazdll4.NULN(DT2, sr02, "a_id") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT2, sr02, "a_sira") & ")"
                eyaz.eyazdll4.SQL_KOS(CmdString, False)
                CmdString = ""
                CmdString = CmdString & " UPDATE " & KUL.tper & "stkgdet"
                CmdString = CmdString & " SET "
                CmdString = CmdString & " a_fattur = " & fat_tur & ", "
                CmdString = CmdString & " a_fatid  = " & stid & " "
                CmdString = CmdString & " WHERE (a_tur =" & eyaz.eyazdll4.NULN(DT2, sr02, "a_tur") & ") AND (a_id =" & eyaz.eyazdll4.NULN(DT2, sr02, "a_id") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT2, sr02, "a_sira") & ")"
                eyaz.eyazdll4.SQL_KOS(CmdString, False)
                CmdString = ""
                CmdString = CmdString & " UPDATE " & KUL.tper & "stkhdet"
                CmdString = CmdString & " SET "
                CmdString = CmdString & " a_fattur = " & fat_tur & ", "
                CmdString = CmdString & " a_fatid  = " & stid & " "
                CmdString = CmdString & " WHERE (a_tur =" & eyaz.eyazdll4.NULN(DT2, sr02, "a_tur") & ") AND (a_id =" & eyaz.eyazdll4.NULN(DT2, sr02, "a_id") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(DT2, sr02, "a_sira") & ")"
                eyaz.eyazdll4.SQL_KOS(CmdString, False)
            Next sr02
        Next sr01
        ' TextBox3 gets the number X_Belge_No gave after the last invoice, which closes the range
        ' Button5 prints from TextBox4.
        Me.TextBox3.Text = son_bno
        eyaz.eyazdll4.SORU("Bilgi", "İşlem Tamamlandı", "T")
        Me.TextBox3.Focus()
    End Sub

    Private Sub DGV1_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGV1.CurrentCellChanged
        Dim CmdString As String = ""
        Dim DT As New DataTable
        Dim fat_tur As Int64
        ' fat_tur here holds the combo's note type, not an invoice type. It filters both the
        ' header type and a_fattur, so the list shows that customer's notes that still have
        ' uninvoiced lines.
        fat_tur = CLng(Val(Trim(Me.ComboBox1.SelectedValue.ToString)))
        Dim irs_tur As Int64
        If fat_tur = 40 Then irs_tur = 10
        If fat_tur = 41 Then irs_tur = 11
        Try
            CmdString = "SELECT     "
            CmdString = CmdString & " SHM.a_tur, "
            CmdString = CmdString & " SHM.a_id, "
            CmdString = CmdString & " SHM.a_kod, "
            CmdString = CmdString & " SHM.a_bno, "
            CmdString = CmdString & " SHM.a_ack, "
            CmdString = CmdString & " SHM.a_tarih, "
            CmdString = CmdString & " SHM.a_cari_id, "
            CmdString = CmdString & " SHM.a_ambar_id, "
            CmdString = CmdString & " SUM(SHD.a_isktut) AS a_isktop, "
            CmdString = CmdString & " SUM(SHD.a_kdvtut) AS a_kdvtop, "
            CmdString = CmdString & " SUM(SHD.a_tutar) AS a_tuttop, "
            CmdString = CmdString & " SUM(1) AS Adet"
            CmdString = CmdString & " FROM "
            CmdString = CmdString & " " & KUL.tper & "stkhmas AS SHM INNER JOIN"
            CmdString = CmdString & " " & KUL.tper & "stkhdet AS SHD ON SHM.a_tur = SHD.a_tur AND SHM.a_id = SHD.a_id"
            ' The WHERE clause keeps only uninvoiced lines before grouping, so the sums and Adet,
            ' the line count, cover only those lines. The date range is not applied here.
            CmdString = CmdString & " WHERE(SHD.a_fattur = " & fat_tur & ")"
            CmdString = CmdString & " GROUP BY SHM.a_tur, SHM.a_id, SHM.a_kod, SHM.a_bno, SHM.a_ack, SHM.a_tarih, SHM.a_cari_id, SHM.a_ambar_id"
            CmdString = CmdString & " HAVING "
            CmdString = CmdString & " (SHM.a_tur = " & fat_tur & ") "
            ' The customer comes from a_cari_id in DGV1's current row. With no current cell,
            ' CurrentCell is Nothing and this access throws, which sends control to the Catch.
            CmdString = CmdString & " AND (SHM.a_cari_id = " & eyaz.eyazdll4.NULN(Me.DGV1, Me.DGV1.CurrentCell.RowIndex, "a_cari_id") & ") "
            If Trim(Me.TextBox7.Text) <> "" And Trim(Me.TextBox9.Text) <> "" Then CmdString = CmdString & " AND  (SHM.a_bno BETWEEN N'" & Tirnak_Duzelt(Me.TextBox7.Text) & "' AND N'" & Tirnak_Duzelt(Me.TextBox9.Text) & "')"
            DT = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
            Me.DGV2.DataSource = DT
        Catch ex As Exception
            ' Fallback query with the same column list, filtered on zero type, customer and depot,
            ' so DGV2 is rebound to the same columns.
            CmdString = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, 0 As Adet"
            CmdString = CmdString & " FROM " & KUL.tper & "stkhmas"
            CmdString = CmdString & " WHERE "
            CmdString = CmdString & " (a_tur = " & 0 & ") "
            CmdString = CmdString & " AND (a_cari_id = " & 0 & ") "
            CmdString = CmdString & " AND (a_ambar_id = " & 0 & ")"
            DT = eyaz.eyazdll4.SQL_TABLO(CmdString, "T", False, False, False)
            Me.DGV2.DataSource = DT
        End Try
        ' Clears any selection left by the rebind, so Button1 acts only on rows chosen afterwards.
        Me.Button16.PerformClick()
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub
End Class
