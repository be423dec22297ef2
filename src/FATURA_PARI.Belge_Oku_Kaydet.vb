' Loads, recalculates and saves a document whose header row lives in the stkcmas table and whose
' lines live in stkcdet, both prefixed by KUL.tper. belge_oku finds the header by type (FTUR.Tag)
' and code (TextBox7), fills the form, loads the lines through stok_fisi and sets KKON to the
' existing-record text. belge_kaydet later reads KKON to choose between EVRAK_EKLE and an UPDATE
' of the header and lines. TOPLAM_HESAPLA writes the totals into Label17, Label12 and Label5,
' which the save and posting routines parse back, so it must run before those labels are read.
' State shared across calls sits in form controls and in the fields CARI and DEPO.
Imports eyaz.eyazdll4

Partial Public Class FATURA_PARI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside an N'...' SQL literal. For example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function TIRNAK_KORU(ByVal METIN As String) As String
        Return Replace(METIN, "'", "''")
    End Function

    ''' <summary>
    ''' Recomputes every grid line, then sums the grid's results and shows the rounded totals. The
    ''' labels it fills are the values that belge_toplam, belge_kaydet and belge_yansit later store
    ''' or post.
    ''' </summary>
    Sub TOPLAM_HESAPLA()

        Dim FIILI_MALHIZMET As Double = 0
        Dim TOPLAM_ISK As Double = 0
        Dim TOPLAM_KDV As Double = 0
        Dim TOPLAM_ARA As Double = 0
        Dim TOPLAM_GEN As Double = 0
        Dim TOPLAM_BRUT_ISK As Double = 0
        Dim TOPLAM_CARI As Double = 0
        Dim TOPLAM_HAREKET As Double = 0
        Dim TOPLAM_BAKIYE As Double = 0
        Dim FIILI_HIZMET As Double = 0

        For i As Long = 0 To tablo.Rows.Count - 1
            ' Document types 10 and 12 pass "D" to KALEM_HESAPLA and every other type passes "H",
            ' so the same grid is calculated in two modes depending on FTUR.Tag.
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                Call KALEM_HESAPLA(i, "D")
            Else
                Call KALEM_HESAPLA(i, "H")

            End If

        Next

        ' Reads the values KALEM_HESAPLA has just placed in DG2 columns 18, 19 and 20. Both loops
        ' use tablo's row count, so the grid is expected to show exactly tablo's rows.
        For i As Long = 0 To tablo.Rows.Count - 1
            TOPLAM_KDV += DG2.Item(i, 18)
            TOPLAM_ISK += DG2.Item(i, 19)
            TOPLAM_GEN += DG2.Item(i, 20)
        Next

        ' This net figure is taken before the TextBox20 amount is subtracted, so that amount
        ' lowers only the grand total. For example, column sums of 1180 (col 20) and 180 (col 18)
        ' with 50 in TextBox20 give Label34 = 1000 and Label5 = 1130.
        FIILI_MALHIZMET = TOPLAM_GEN - TOPLAM_KDV
        TOPLAM_GEN = TOPLAM_GEN - Val(V_SIL(TextBox20.Text))

        TOPLAM_ISK = kurus(TOPLAM_ISK, 2)
        TOPLAM_KDV = kurus(TOPLAM_KDV, 2)
        TOPLAM_GEN = kurus(TOPLAM_GEN, 2)
        FIILI_MALHIZMET = kurus(FIILI_MALHIZMET, 2)


        Label17.Text = Format(TOPLAM_ISK, "###,###.00")
        Label12.Text = Format(TOPLAM_KDV, "###,###.00")
        Label5.Text = Format(TOPLAM_GEN, "###,###.00")
        Label34.Text = Format(FIILI_MALHIZMET, "###,###.00")


    End Sub


    ''' <summary>
    ''' Recalculates all lines and totals through TOPLAM_HESAPLA rather than only the given row.
    ''' </summary>
    Sub SATIR_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String)

        TOPLAM_HESAPLA()

    End Sub

    Sub belge_oku()
        Dim SQL_S As String = ""
        Dim BTABLO As New DataTable
        Dim UR As String = ""
        Dim KES As Long = 0
        ' Belge_Ac is called with the current K_ID before the lookup, and Belge_Kilitle is called
        ' with the found id afterwards.
        Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
        SQL_S =
         "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka"
        SQL_S = SQL_S & " FROM " & KUL.tper & "stkcmas"
        ' Matches the header only on type and the code typed in TextBox7, so it reads the first
        ' row if several share that code.
        SQL_S = SQL_S & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = " & "N'" & TIRNAK_KORU(TextBox7.Text) & "'"
        BTABLO = SQL_TABLO(SQL_S, "T", False, False, False)


        If BTABLO.Rows.Count <> 0 Then

            TextBox5.Text = TTAR.KTAR(Trim(NULA(BTABLO, 0, "a_tarih")))
            TextBox7.Text = Trim(NULA(BTABLO, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(BTABLO, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(BTABLO, 0, "a_ack"))
            ' CARI and DEPO keep the raw ids so later saves and postings can use them without
            ' reading the text boxes again.
            TextBox19.Tag = Trim(NULA(BTABLO, 0, "a_cari_id"))
            CARI = Trim(NULA(BTABLO, 0, "a_cari_id"))
            TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
            Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))

            TextBox10.Tag = Trim(NULA(BTABLO, 0, "a_oplan_id"))
            TextBox10.Text = VT_BILGI(KUL.tfrm & "odepln", "a_id", "a_kod", Val(TextBox10.Tag))
            Label24.Text = VT_BILGI(KUL.tfrm & "odepln", "a_id", "a_adi", Val(TextBox10.Tag))

            TextBox12.Tag = Trim(NULA(BTABLO, 0, "a_ambar_id"))
            DEPO = Trim(NULA(BTABLO, 0, "a_ambar_id"))
            TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))

            TextBox15.Text = Trim(NULA(BTABLO, 0, "a_fcari"))
            TextBox16.Text = Trim(NULA(BTABLO, 0, "a_fadres1"))
            TextBox17.Text = Trim(NULA(BTABLO, 0, "a_fadres2"))
            TextBox18.Text = Trim(NULA(BTABLO, 0, "a_fvno"))
            TextBox21.Text = Trim(NULA(BTABLO, 0, "a_fvda"))

            ' K_ID.Tag keeps the loaded id separately from K_ID.Text. belge_yansit uses the Tag
            ' when it deletes the posted entry.
            K_ID.Text = Trim(NULA(BTABLO, 0, "a_id"))
            K_ID.Tag = K_ID.Text
            KES = NULN(BTABLO, 0, "a_kesin")

            bilgi_yaz()

            ' The customer box TextBox14 is filled from CARI after bilgi_yaz. belge_kaydet saves
            ' a_cari_id from TextBox14.Tag.
            TextBox14.Tag = Trim(Str(CARI))
            TextBox14.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CARI)
            Label10.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)

            Belge_Kilitle("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            ' Marking the form as an existing record makes belge_kaydet take the UPDATE path
            ' instead of EVRAK_EKLE.
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            ' A nonzero a_kesin locks Button7 and TextBox20 and switches the save button's
            ' caption. Zero re-enables them.
            If KES <> 0 Then
                BFis_Kaydet.Text = XL_ONAYIPTAL
                Button7.Enabled = False
                TextBox20.Enabled = False
                GIZLE(False)
            Else
                BFis_Kaydet.Text = XL_ONAYLA
                Button7.Enabled = True
                TextBox20.Enabled = True
                GIZLE(True)
            End If
        Else

            ' yeni_belge resets the form, so the typed code is kept and put back. This lets a code
            ' that was not found start a new document.
            Dim HH As String = TextBox7.Text

            yeni_belge()

            TextBox7.Text = HH
        End If
        TOPLAM_HESAPLA()
        TextBox7.Focus()


    End Sub


    ''' <summary>
    ''' Writes only the header's text fields and the totals currently shown in the labels. It leaves
    ''' cari, warehouse, date and a_kesin untouched.
    ''' </summary>
    Sub belge_toplam()
        Dim SQL_S As String = ""

        SQL_S = "Update " & KUL.tper & "stkcmas"
        SQL_S = SQL_S & " SET "
        SQL_S = SQL_S & " a_kod =  N'" & TIRNAK_KORU(TextBox7.Text) & "', "
        ' a_bno is given the same TextBox7 value as a_kod here, not the TextBox8 value that
        ' belge_oku shows.
        SQL_S = SQL_S & " a_bno =  N'" & TIRNAK_KORU(TextBox7.Text) & "', "
        SQL_S = SQL_S & " a_ack =  N'" & TIRNAK_KORU(TextBox9.Text) & "', "
        SQL_S = SQL_S & " a_ciktur  = N'" & "',"
        ' Val stops at the first character it cannot read, so the formatted label and box texts go
        ' through V_SIL first.
        SQL_S = SQL_S & " a_giskonto = " & Val(V_SIL(TextBox20.Text)) & ", "
        SQL_S = SQL_S & " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
        SQL_S = SQL_S & " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
        SQL_S = SQL_S & " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
        SQL_S = SQL_S & " a_fcari = N'" & TIRNAK_KORU(TextBox15.Text) & "',"
        SQL_S = SQL_S & " a_fadres1 = N'" & TIRNAK_KORU(TextBox16.Text) & "',"
        SQL_S = SQL_S & " a_fadres2 = N'" & TIRNAK_KORU(TextBox17.Text) & "',"
        SQL_S = SQL_S & " a_fvno = N'" & TIRNAK_KORU(TextBox18.Text) & "',"
        SQL_S = SQL_S & " a_fvda = N'" & TIRNAK_KORU(TextBox21.Text) & "',"
        SQL_S = SQL_S & " a_muser = " & Val(KUL.KOD) & ", "
        SQL_S = SQL_S & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        SQL_S = SQL_S & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        SQL_S = SQL_S & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""


        SQL_KOS(SQL_S)


    End Sub

    ''' <summary>
    ''' Posts or removes the document's amount on the customer account, but only for type 12. kesin
    ''' = 1 adds the TERS_ISLEM record and applies "A+". kesin = 0 deletes it and applies "A-". The
    ''' account is updated only when the add or delete returns True.
    ''' </summary>
    Sub belge_yansit(ByVal kesin As Long)
        Dim TI As New TERS_ISLEM
        Dim tbl As New DataTable


        TI.T03_T_ID = CARI
        TI.T04_ISLEM_NO = TextBox7.Text
        TI.T05_BELGE_NO = TextBox8.Text
        TI.T06_REF_ID = Val(CARI)
        ' CDate and CLng raise an exception on text they cannot convert, and these lines run
        ' before the type is checked.
        TI.T07_TARIH = CDate(TextBox5.Text)
        TI.T08_ACK = TextBox9.Text
        TI.T09_MEBLA = Val(V_SIL(Label5.Text))
        TI.T10_YER = "FATURA"
        TI.T11_YER_ID = CLng(K_ID.Text)
        TI.T12_YER_TUR = Val(FTUR.Tag)
        TI.T13_TIP = "FATURA"
        If kesin = 1 Then

            If Val(FTUR.Tag) = 12 Then
                If TI.EKLE(Val(FTUR.Tag)) = True Then BG.cari_guncelle(Val(CARI), Val(V_SIL(Label5.Text)), "A+")
            End If
        End If
        If kesin = 0 Then

            If Val(FTUR.Tag) = 12 Then
                If TI.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Tag)) = True Then BG.cari_guncelle(Val(CARI), Val(V_SIL(Label5.Text)), "A-")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Totals are recalculated first so the labels written below match the grid.
    ''' </summary>
    Sub belge_kaydet(kesin As Long)
        Dim BTABLO As New DataTable
        Dim SQL_S As String = ""
        TOPLAM_HESAPLA()


        If KKON.Text = X_YENI_KAYIT Then


            ' For a new record the insert is left to EVRAK_EKLE. If it returns False nothing else
            ' happens, and the stkcdet update below does not run on this path.
            If EVRAK_EKLE() = False Then
                Exit Sub
            End If

        Else

            SQL_S =
                "SELECT a_tur, a_id, a_kod"
            SQL_S = SQL_S & " FROM " & KUL.tper & "stkcmas"
            ' Rejects the save if another document of the same type already uses this code. The
            ' current record is excluded by a_id.
            SQL_S = SQL_S & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & TIRNAK_KORU(TextBox7.Text) & "' AND a_id <> " & Val(K_ID.Text) & ";"
            BTABLO = SQL_TABLO(SQL_S, "T", False, False, False)


            If BTABLO.Rows.Count <> 0 Then
                SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
                TextBox7.Focus()
                Exit Sub
            End If


            SQL_S = ""

            SQL_S = "Update " & KUL.tper & "stkcmas"
            SQL_S = SQL_S & " SET "
            SQL_S = SQL_S & " a_kod =  N'" & TIRNAK_KORU(TextBox7.Text) & "', "
            SQL_S = SQL_S & " a_bno =  N'" & TIRNAK_KORU(TextBox7.Text) & "', "
            SQL_S = SQL_S & " a_ack =  N'" & TIRNAK_KORU(TextBox9.Text) & "', "
            SQL_S = SQL_S & " a_cari_id = " & Val(TextBox14.Tag) & ", "
            SQL_S = SQL_S & " a_ambar_id = " & DEPO & ", "
            ' The payment plan shown on the form is saved with the invoice.
            SQL_S = SQL_S & " a_oplan_id = " & Val(TextBox10.Tag) & ", "
            SQL_S = SQL_S & " a_tarih = N'" & TIRNAK_KORU(TTAR.TR2UK(TextBox5.Text)) & "', "
            SQL_S = SQL_S & " a_giskonto = " & Val(V_SIL(TextBox20.Text)) & ", "
            SQL_S = SQL_S & " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
            SQL_S = SQL_S & " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
            SQL_S = SQL_S & " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
            SQL_S = SQL_S & " a_ciktur = N'" & "', "
            SQL_S = SQL_S & " a_muser = " & Val(KUL.KOD) & ", "
            ' a_kesin stores the approval flag passed in, together with a_ka = 'A' and zeroed
            ' a_katur, a_kayer and a_taksay.
            SQL_S = SQL_S & " a_kesin = " & kesin & ", "
            SQL_S = SQL_S & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            SQL_S = SQL_S & " a_mtime = N'" & Date.Now.ToShortTimeString & "',"
            SQL_S = SQL_S & " a_ka = N'A',"
            SQL_S = SQL_S & " a_fcari = N'" & TIRNAK_KORU(TextBox15.Text) & "',"
            SQL_S = SQL_S & " a_fadres1 = N'" & TIRNAK_KORU(TextBox16.Text) & "',"
            SQL_S = SQL_S & " a_fadres2 = N'" & TIRNAK_KORU(TextBox17.Text) & "',"
            SQL_S = SQL_S & " a_fvno = N'" & TIRNAK_KORU(TextBox18.Text) & "',"
            SQL_S = SQL_S & " a_fvda = N'" & TIRNAK_KORU(TextBox21.Text) & "',"
            SQL_S = SQL_S & " a_katur = " & 0 & ","
            SQL_S = SQL_S & " a_kayer = " & 0 & ","
            SQL_S = SQL_S & " a_taksay = " & 0 & ""
            SQL_S = SQL_S & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
            ' Lines are updated only after the header update reports success. This keeps every
            ' stkcdet row of the document on the same cari, warehouse, approval flag and date as
            ' the header.
            If SQL_KOS(SQL_S) = True Then

                SQL_S = ""

                SQL_S = "Update " & KUL.tper & "stkcdet"
                SQL_S = SQL_S & " SET "
                SQL_S = SQL_S & " a_cari_id = " & Val(TextBox14.Tag) & ", "
                SQL_S = SQL_S & " a_ambar_id = " & DEPO & ", "

                SQL_S = SQL_S & " a_kesin = " & kesin & ", "
                SQL_S = SQL_S & " a_tarih = N'" & TIRNAK_KORU(TTAR.TR2UK(TextBox5.Text)) & "' "

                SQL_S = SQL_S & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                SQL_KOS(SQL_S)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends ADET blank lines to tablo. The array is filled from index 1 to ADET, and ADET = 0
    ''' adds nothing. Every row from one call gets the current eb_sira for both sira and sirano,
    ''' because eb_sira is not changed here.
    ''' </summary>
    Sub SATIR_EKLE(ByVal ADET As Integer)
        Dim swRows(ADET) As DataRow
        Dim i As Integer

        ' TextBox13 is hidden while rows are added, then shown and focused again afterwards.
        TextBox13.Visible = False

        For i = 1 To ADET
            swRows(i) = tablo.NewRow
            swRows(i).Item("bos") = ""
            swRows(i).Item("sira") = eb_sira
            swRows(i).Item("sirano") = eb_sira
            swRows(i).Item("sid") = ""
            swRows(i).Item("skod") = ""
            swRows(i).Item("sadi") = ""
            swRows(i).Item("smik") = 0
            swRows(i).Item("sbrm") = ""
            swRows(i).Item("sfiyat") = 0
            swRows(i).Item("skdvo") = 0
            swRows(i).Item("sisko") = 0
            swRows(i).Item("stutar") = 0
            swRows(i).Item("sisktut") = 0
            swRows(i).Item("skdvtut") = 0
            swRows(i).Item("sdovtur") = ""
            swRows(i).Item("sdovtut") = 0
            swRows(i).Item("sdovkur") = 0
            tablo.Rows.Add(swRows(i))
        Next

        TextBox13.Visible = True
        TextBox13.Focus()

    End Sub
End Class
