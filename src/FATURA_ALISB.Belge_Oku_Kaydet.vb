' Loads, totals and saves purchase-invoice documents held in the stkgmas header table and stkgdet
' line table, keyed by document type (FTUR.Tag) and id (K_ID). belge_oku finds a header by its
' code, fills the form, locks the document and loads its lines. If no header matches, it starts a
' new document that keeps the typed code. TOPLAM_HESAPLA turns the line grid into the total
' labels, and belge_kaydet and belge_toplam write those labels back. belge_yansit posts or
' reverses the total on the account through TERS_ISLEM, but only for type 17.
Imports eyaz.eyazdll4

Partial Public Class FATURA_ALISB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so that form text can sit inside the N'...' literals built by the
    ''' queries below, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SQL_TIRNAK(deger As String) As String
        Return Replace(deger, "'", "''")
    End Function

#Region "Belge Yansıt"
    ''' <summary>
    ''' Looks up a header by type and code (TextBox7). It fills the fields, sets K_ID.Text and
    ''' K_ID.Tag to the header id, and sets the form's read-only or editable state from a_kesin. It
    ''' always ends by recomputing totals.
    ''' </summary>
    Sub belge_oku()
        Dim sorgu As String = ""
        Dim BTABLO As New DataTable
        Dim ET As String = ""
        Dim KESIN As Long = 0

        ' Belge_Ac runs with the id that is on the form before the lookup, which is 0 or the
        ' previous document for a fresh code.
        Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)

        sorgu = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka"
        sorgu = sorgu & " FROM " & KUL.tper & "stkgmas"
        sorgu = sorgu & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & SQL_TIRNAK(TextBox7.Text) & "'"

        BTABLO = SQL_TABLO(sorgu, "T", False, False, False)
        If BTABLO.Rows.Count <> 0 Then
            TextBox5.Text = TTAR.KTAR(Trim(NULA(BTABLO, 0, "a_tarih")))
            TextBox7.Text = Trim(NULA(BTABLO, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(BTABLO, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(BTABLO, 0, "a_ack"))
            ' CARI and DEPO are form-level fields that belge_yansit and belge_kaydet read later,
            ' so they must be set here as well as in the control tags.
            TextBox19.Tag = (Trim(NULA(BTABLO, 0, "a_cari_id")))
            CARI = Trim(NULA(BTABLO, 0, "a_cari_id"))
            TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
            Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
            TextBox10.Tag = (Trim(NULA(BTABLO, 0, "a_oplan_id")))
            TextBox10.Text = VT_BILGI(KUL.tfrm & "odepln", "a_id", "a_kod", Val(TextBox10.Tag))
            Label24.Text = VT_BILGI(KUL.tfrm & "odepln", "a_id", "a_adi", Val(TextBox10.Tag))
            TextBox12.Tag = (Trim(NULA(BTABLO, 0, "a_ambar_id")))
            DEPO = Trim(NULA(BTABLO, 0, "a_ambar_id"))
            TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
            TextBox15.Text = Trim(NULA(BTABLO, 0, "a_fcari").ToString)
            TextBox16.Text = Trim(NULA(BTABLO, 0, "a_fadres1").ToString)
            TextBox17.Text = Trim(NULA(BTABLO, 0, "a_fadres2").ToString)
            TextBox18.Text = Trim(NULA(BTABLO, 0, "a_fvno").ToString)
            TextBox21.Text = Trim(NULA(BTABLO, 0, "a_fvda").ToString)

            K_ID.Text = Trim(NULA(BTABLO, 0, "a_id").ToString)
            K_ID.Tag = K_ID.Text
            KESIN = NULN(BTABLO, 0, "a_kesin")
            ' TextBox14 is filled again from CARI after bilgi_yaz, so the values read from the
            ' header win over whatever bilgi_yaz may set.
            bilgi_yaz()

            TextBox14.Tag = (Trim(Str(CARI)))
            TextBox14.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CARI)
            Label10.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)
            ' Belge_Kilitle and stok_fisi need the id just loaded into K_ID. stok_fisi fills the
            ' line table that TOPLAM_HESAPLA reads at the end of this method.
            Belge_Kilitle("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            ' A nonzero a_kesin marks an approved document. The save button then offers to cancel
            ' approval, and the general discount box (TextBox20) and Button7 are disabled.
            If KESIN <> 0 Then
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
            ' yeni_belge resets the form, so the typed code is saved and put back. The user can
            ' then create a document under that code.
            ET = TextBox7.Text
            yeni_belge()
            TextBox7.Text = ET
        End If
        TOPLAM_HESAPLA()
        TextBox7.Focus()

    End Sub

    ''' <summary>
    ''' Writes only the totals, the free-text invoice fields and the modify stamp for the current
    ''' type and id. It leaves account, warehouse, date and a_kesin unchanged, unlike belge_kaydet.
    ''' </summary>
    Sub belge_toplam()

        Dim sorgu As String = ""
        sorgu = "Update " & KUL.tper & "stkgmas"
        sorgu = sorgu & " SET "
        sorgu = sorgu & " a_kod =  N'" & SQL_TIRNAK(TextBox7.Text) & "', "
        sorgu = sorgu & " a_bno =  N'" & SQL_TIRNAK(TextBox7.Text) & "', "
        sorgu = sorgu & " a_ack =  N'" & SQL_TIRNAK(TextBox9.Text) & "', "
        sorgu = sorgu & " a_ciktur  = N'" & "" & "',"
        ' Val reads only a leading number, so the formatted label texts produced by TOPLAM_HESAPLA
        ' go through V_SIL before conversion.
        sorgu = sorgu & " a_giskonto = " & Val(V_SIL(TextBox20.Text)) & ", "
        sorgu = sorgu & " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
        sorgu = sorgu & " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
        sorgu = sorgu & " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
        sorgu = sorgu & " a_fcari = N'" & SQL_TIRNAK(TextBox15.Text) & "',"
        sorgu = sorgu & " a_fadres1 = N'" & SQL_TIRNAK(TextBox16.Text) & "',"
        sorgu = sorgu & " a_fadres2 = N'" & SQL_TIRNAK(TextBox17.Text) & "',"
        sorgu = sorgu & " a_fvno = N'" & SQL_TIRNAK(TextBox18.Text) & "',"
        sorgu = sorgu & " a_fvda = N'" & SQL_TIRNAK(TextBox21.Text) & "',"

        sorgu = sorgu & " a_muser = " & Val(KUL.KOD) & ", "
        sorgu = sorgu & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        sorgu = sorgu & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        sorgu = sorgu & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
        SQL_KOS(sorgu)

    End Sub

    ''' <summary>
    ''' kesin 1 adds a TERS_ISLEM record and raises the account balance by Label5's total ("A+").
    ''' kesin 0 deletes the record for this document and lowers the balance ("A-"). The balance
    ''' changes only when EKLE or ISLEM_SIL returns True, and nothing happens for any type other
    ''' than 17.
    ''' </summary>
    Sub belge_yansit(kesin As Long)
        Dim MUHURUN As New TERS_ISLEM
        Dim NULATABLO As New DataTable
        MUHURUN.T03_T_ID = CARI
        MUHURUN.T04_ISLEM_NO = (TextBox7.Text)
        MUHURUN.T05_BELGE_NO = TextBox8.Text
        MUHURUN.T06_REF_ID = Val(CARI)
        MUHURUN.T07_TARIH = TextBox5.Text
        MUHURUN.T08_ACK = TextBox9.Text
        MUHURUN.T09_MEBLA = Val(V_SIL(Label5.Text))
        MUHURUN.T10_YER = "FATURA"
        MUHURUN.T11_YER_ID = K_ID.Text
        MUHURUN.T12_YER_TUR = Val(FTUR.Tag)
        MUHURUN.T13_TIP = "FATURA"
        If kesin = 1 Then
            If Val(FTUR.Tag) = 17 Then
                If MUHURUN.EKLE(Val(FTUR.Tag)) = True Then
                    BG.cari_guncelle(Val(CARI), Val(V_SIL(Label5.Text)), "A+")
                End If
            End If
        End If

        If kesin = 0 Then
            If Val(FTUR.Tag) = 17 Then
                ' The delete uses K_ID.Tag, the id set when the document was loaded by belge_oku,
                ' while the record built above carries K_ID.Text.
                If MUHURUN.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Tag)) = True Then
                    BG.cari_guncelle(Val(CARI), Val(V_SIL(Label5.Text)), "A-")
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Recomputes totals first so the labels saved below match the grid. New documents are handed
    ''' entirely to EVRAK_EKLE, and a False result stops the save.
    ''' </summary>
    Sub belge_kaydet(kesin As Long)
        Dim tablo As New DataTable
        Dim sorgu As String = ""
        TOPLAM_HESAPLA()
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then
                Exit Sub
            End If
        Else

            ' For an existing document, the code must not belong to another header of the same
            ' type. The a_id <> condition excludes this document itself.
            sorgu = "SELECT a_tur, a_id, a_kod"
            sorgu = sorgu & " FROM " & KUL.tper & "stkgmas"
            sorgu = sorgu & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & SQL_TIRNAK(Me.TextBox7.Text) & "' AND a_id <> " & Val(K_ID.Text) & ";"
            tablo = SQL_TABLO(sorgu, "T", False, False, False)
            If tablo.Rows.Count <> 0 Then
                SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
                TextBox7.Focus()
                Exit Sub
            End If
            sorgu = ""
            sorgu = "Update " & KUL.tper & "stkgmas"
            sorgu = sorgu & " SET "
            sorgu = sorgu & " a_kod =  N'" & SQL_TIRNAK(TextBox7.Text) & "', "
            sorgu = sorgu & " a_bno =  N'" & SQL_TIRNAK(TextBox7.Text) & "', "
            sorgu = sorgu & " a_ack =  N'" & SQL_TIRNAK(TextBox9.Text) & "', "
            sorgu = sorgu & " a_cari_id = " & Val(TextBox14.Tag) & ", "
            sorgu = sorgu & " a_ambar_id = " & DEPO & ", "
            sorgu = sorgu & " a_oplan_id = " & Val(TextBox10.Tag) & ", "
            sorgu = sorgu & " a_tarih = N'" & SQL_TIRNAK(TTAR.TR2UK(TextBox5.Text)) & "', "

            sorgu = sorgu & " a_giskonto = " & Val(V_SIL(TextBox20.Text)) & ", "

            sorgu = sorgu & " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
            sorgu = sorgu & " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
            sorgu = sorgu & " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
            sorgu = sorgu & " a_ciktur = N'" & "" & "', "
            sorgu = sorgu & " a_muser = " & Val(KUL.KOD) & ", "
            ' The approval flag passed in is written to the header here and to the lines below.
            ' The header's a_ka is set to "A", and a_katur, a_kayer and a_taksay are reset to 0.
            sorgu = sorgu & " a_kesin = " & (kesin) & ", "
            sorgu = sorgu & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            sorgu = sorgu & " a_mtime = N'" & Date.Now.ToShortTimeString & "',"
            sorgu = sorgu & " a_ka = N'" & "A" & "',"

            sorgu = sorgu & " a_fcari = N'" & SQL_TIRNAK(TextBox15.Text) & "',"
            sorgu = sorgu & " a_fadres1 = N'" & SQL_TIRNAK(TextBox16.Text) & "',"
            sorgu = sorgu & " a_fadres2 = N'" & SQL_TIRNAK(TextBox17.Text) & "',"
            sorgu = sorgu & " a_fvno = N'" & SQL_TIRNAK(TextBox18.Text) & "',"
            sorgu = sorgu & " a_fvda = N'" & SQL_TIRNAK(TextBox21.Text) & "',"

            sorgu = sorgu & " a_katur = " & 0 & ","
            sorgu = sorgu & " a_kayer = " & 0 & ","
            sorgu = sorgu & " a_taksay = " & 0 & ""
            sorgu = sorgu & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
            ' Lines are updated only after the header update succeeds. They take the same account,
            ' warehouse, approval flag and date, matched on the header's type and id.
            If SQL_KOS(sorgu) = True Then
                sorgu = ""
                sorgu = "Update " & KUL.tper & "stkgdet"
                sorgu = sorgu & " SET "
                sorgu = sorgu & " a_cari_id = " & Val(TextBox14.Tag) & ", "
                sorgu = sorgu & " a_ambar_id = " & DEPO & ", "
                sorgu = sorgu & " a_kesin = " & (kesin) & ", "
                sorgu = sorgu & " a_tarih = N'" & SQL_TIRNAK(TTAR.TR2UK(TextBox5.Text)) & "' "
                sorgu = sorgu & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                SQL_KOS(sorgu)


            End If
        End If
    End Sub

#End Region
#Region "Kalem İşlemleri"
    ''' <summary>
    ''' Recalculates each line through KALEM_HESAPLA, with "D" for types 10 and 12 and "H"
    ''' otherwise. It then sums grid columns 18, 19 and 20. DG2 row n must correspond to tablo row
    ''' n, because the loops count tablo rows but read DG2.
    ''' </summary>
    Sub TOPLAM_HESAPLA()
        Dim ISK As Double
        Dim TUTAR As Double
        Dim GTOP As Double
        Dim mkdvtop As Double
        Dim KAL As Long
        For KAL = 0 To tablo.Rows.Count - 1
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                KALEM_HESAPLA(KAL, "D")
            Else
                KALEM_HESAPLA(KAL, "H")
            End If
        Next KAL
        For KAL = 0 To tablo.Rows.Count - 1
            ISK = ISK + DG2.Item(KAL, 18)
            TUTAR = TUTAR + DG2.Item(KAL, 19)
            GTOP = GTOP + DG2.Item(KAL, 20)
        Next


        ' The figure for Label34 is taken before the general discount is removed. Example: column
        ' sums 18, 100 and 118 with a discount of 10 give Label34 100 and Label5 108.
        mkdvtop = GTOP - ISK
        GTOP = GTOP - Val(V_SIL(TextBox20.Text))

        TUTAR = kurus(TUTAR, 2)
        ISK = kurus(ISK, 2)
        GTOP = kurus(GTOP, 2)
        mkdvtop = kurus(mkdvtop, 2)

        ' With "###,###.00", values under 1 show no leading zero, e.g. 0 formats as ".00".
        Label17.Text = Format(TUTAR, "###,###.00")
        Label12.Text = Format(ISK, "###,###.00")
        Label5.Text = Format(GTOP, "###,###.00")
        Label34.Text = Format(mkdvtop, "###,###.00")


    End Sub

    ''' <summary>
    ''' Both arguments are ignored; every row and total is recomputed.
    ''' </summary>
    Public Sub SATIR_HESAPLA(SATIR As Integer, KDV_DH As String)
        TOPLAM_HESAPLA()
    End Sub

    ''' <summary>
    ''' Appends ADET empty lines to tablo; ADET 0 appends none. The array has ADET+1 slots and slot
    ''' 0 is left unused. Every line added in one call gets the same eb_sira, since the value is not
    ''' changed here. TextBox13 is hidden while rows are added, then shown and focused.
    ''' </summary>
    Sub SATIR_EKLE(ADET As Integer)
        Dim rw(ADET) As DataRow
        Dim I As Integer
        TextBox13.Visible = False
        For I = 1 To ADET
            rw(I) = tablo.NewRow
            rw(I)("bos") = ""
            rw(I)("sira") = eb_sira
            rw(I)("sirano") = eb_sira
            rw(I)("sid") = ""
            rw(I)("skod") = ""
            rw(I)("sadi") = ""
            rw(I)("smik") = 0
            rw(I)("sbrm") = ""
            rw(I)("sfiyat") = 0
            rw(I)("skdvo") = 0
            rw(I)("sisko") = 0
            rw(I)("stutar") = 0
            rw(I)("sisktut") = 0
            rw(I)("skdvtut") = 0
            rw(I)("sdovtur") = ""
            rw(I)("sdovtut") = 0
            rw(I)("sdovkur") = 0
            tablo.Rows.Add(rw(I))
        Next
        TextBox13.Visible = True
        TextBox13.Focus()
    End Sub

#End Region

End Class
