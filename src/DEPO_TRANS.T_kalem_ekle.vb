' Adds one stock line to a warehouse transfer slip on the DEPO_TRANS form. It looks up the stock
' card for the given code, prices it, and writes a matched pair of stock movement rows: an
' outgoing row for the source warehouse and an incoming row for the target warehouse. Both rows
' share the same document id and sequence number. Before writing, it may first save a new document
' header, refuses a transfer into the same warehouse, and warns when the stock is already on the
' slip. Afterwards it refreshes the slip and recalculates totals, and the card loaded by ST_KART
' feeds every quantity, unit and price.
Imports eyaz.eyazdll4

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Stok_Kod drives the lookup; Satir and Kolon are passed through unchanged to stok_fisi
    ''' at the end.
    ''' </summary>
    Private Sub T_kalem_ekle(ByVal Satir As Long, ByVal Stok_Kod As String, ByVal Kolon As String)

        Dim SQL As String = ""
        Dim Sira As Long = 0
        Dim Sayas As Long = 0
        Dim Tut As Double = 0
        Dim CDEP As Long = 0
        Dim GDEP As Long = 0
        Dim rec As Double = 0

        Dim ds As New DataTable
        Dim iItem As Long = 0
        Dim BIRIMFIYAT As Double = 0
        Dim ANAKODU As String = ""
        Dim FFGMIKT As Double = 0
        Dim TEMPMIKT As Double = 0

        ' The lookup must succeed before any SKART field is read, since everything below reads the
        ' card it loaded; on failure nothing is written.
        If ST_KART.BUL(Stok_Kod) = False Then
            MKUTU("Stok Kartı Bulunamadı", "T", "Uyarı")
            Exit Sub
        End If


        ANAKODU = ST_KART.SKART.S01_kod
        ' ComboBox4's index is shifted down by one before being passed as the price selector, so
        ' index 0 becomes -1.
        iItem = Trim(Str(ComboBox4.SelectedIndex - 1))
        ' The base unit price comes from FIYAT_BUL_X for the main code and the date in TextBox5;
        ' the unit cases below may rescale or replace it.
        BIRIMFIYAT = FIYAT_BUL_X(iItem, ANAKODU, "", TextBox5.Text)
        ' 29.04.2018 - PAS PAKET ive sadece BARMİK varsa onundan düş

        If ST_KART.SKART.S100_BarMik <> 0 Then
            TEMPMIKT = ST_KART.SKART.S100_BarMik
            FFGMIKT = ST_KART.SKART.S100_BarMik
        Else
            TEMPMIKT = 1
            FFGMIKT = 1
        End If


        ' In new-record state the header is saved through EVRAK_EKLE before any detail row,
        ' because K_ID is written as a_id below. Declining or a failed save stops here with focus
        ' on TextBox7.
        If KKON.Text = X_YENI_KAYIT Then
            Dim CEVAP As String = SORU("Dikkat", "Yeni belgeyi kaydetmek istiyormusunuz ? ", "EH")
            If CEVAP = XL_Evet Then
                'EVRAK TANIMI UYGUNMU
                If EVRAK_EKLE() = True Then
                    'TANIM YAPILDI EKLENDI
                Else
                    TextBox7.Focus()
                    Exit Sub
                End If
            Else
                TextBox7.Focus()
                Exit Sub
            End If
        End If


        ' ####################################################
        ' STOK HAREKETLERİNE YAZ.
        ' ####################################################
        Dim Irsaliye_Ref As String = ""

        ' For cards with reference type "A", both quantities are zeroed, so the rows carry zero
        ' quantity and zero amount, with a_reftur set.
        If ST_KART.SKART.S43_a_reftip = "A" Then
            TEMPMIKT = 0
            FFGMIKT = 0
            Irsaliye_Ref = "RBK"
        End If


        'ÇIKIŞ DEPO
        CDEP = Val(Trim(CDEPO.SelectedValue.ToString))
        'GİRİŞ DEPO
        GDEP = Val(Trim(GDEPO.SelectedValue.ToString))
        ' Equal warehouses abort before anything is deleted or inserted.
        If CDEP = GDEP Then
            SORU("Uyarı", "Giriş Deposu ve Çıkış Deposu aynı depo olamaz.", "T")
            CDEPO.Focus()
            Exit Sub
        End If

        'Kodu varmı diye bakmamız gerekiyor.
        For Sayas = 0 To XDG2.RowCount - 1
            If XDG2.X_NULN(Sayas, "sid") = Val(ST_KART.SKART.S00_id) Then
                Dim CVP As String = SORU("Uyarı", Sozlukde_Bul("Bu stok zaten fişde var. Miktar = ", L_LISAN) & XDG2.X_NULN(Sayas, "smik") & Sozlukde_Bul(" devam edilsin mi ?", L_LISAN), "HE")
                If CVP = XL_Hayir Then
                    XDG2.Focus() : Exit Sub
                End If
                Exit For
            End If
        Next
        ' Both rows below use this one sequence value, which pairs the outgoing and incoming rows
        ' of the same line.
        Sira = max_det_id(ComboBox2.SelectedValue.ToString, K_ID.Text)

        '*************************************************************
        ' **** STOK  HAREKETLERİ OLUŞTURULUR
        '*************************************************************
        'CIKIS
        SQL = ""

        ' Any existing outgoing row (type 49) at this document and sequence is removed first,
        ' ignoring the result, so the INSERT cannot leave two rows with the same key.
        SQL = "DELETE "
        SQL &= " FROM " & KUL.tper & "stkhdet"
        SQL &= " WHERE a_gc = N'C' and a_tur = " & 49 & " and a_id = " & Val(K_ID.Text) & " and a_sira = " & Sira & ""
        If SQL_KOS(SQL) = True Then
        End If


        SQL = ""
        SQL = "INSERT INTO " & KUL.tper & "stkhdet"
        SQL = SQL & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sube_id, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, "
        SQL = SQL & " a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, "
        SQL = SQL & " a_ack, a_bloke, a_kesin, a_reftur) "
        SQL = SQL & " Select "
        SQL = SQL & " 'C' as a_gc,"
        SQL = SQL & " " & 49 & " as a_tur,"
        SQL = SQL & " " & Val(K_ID.Text) & " as a_id,"
        SQL = SQL & " " & 49 & " as a_fattur,"
        SQL = SQL & " " & Val(K_ID.Text) & " as a_fatid,"
        SQL = SQL & " " & Sira & " as a_sira,"
        ' The branch is written as NULL when the selected value is zero or not numeric.
        If Val(CB_IS_CSUBE.SelectedValue) <> 0 Then
            SQL = SQL & " " & Val(CB_IS_CSUBE.SelectedValue) & " as a_sube_id,"
        Else
            SQL = SQL & " NULL as a_sube_id,"
        End If

        ' S99_Nerede_Buldun names the unit field that matched the code; the price is multiplied by
        ' that unit's factor and FFGMIKT = TEMPMIKT × factor. Example: base price 2.5, second-unit
        ' factor 12, no BarMik gives TEMPMIKT 1, a_sbrmfiy 30, a_mik 12 and a_tutar 30.
        Select Case ST_KART.SKART.S99_Nerede_Buldun
            Case "a_1brmbar"
                BIRIMFIYAT = BIRIMFIYAT * ST_KART.SKART.S25_a_1brmcar
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S24_a_1birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & ST_KART.SKART.S25_a_1brmcar & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
                FFGMIKT = TEMPMIKT * ST_KART.SKART.S25_a_1brmcar

            Case "a_2brmbar"
                BIRIMFIYAT = BIRIMFIYAT * ST_KART.SKART.S30_a_2brmcar
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S29_a_2birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & ST_KART.SKART.S30_a_2brmcar & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
                FFGMIKT = TEMPMIKT * ST_KART.SKART.S30_a_2brmcar

            Case "a_lotadi"
                ' For the extra unit the price is rebuilt from the card's extra-unit price divided
                ' by its factor, replacing the FIYAT_BUL_X result.
                BIRIMFIYAT = ST_KART.SKART.S47_a_EK_brmfiy / ST_KART.SKART.S45_a_EK_brmcar
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S44_a_EK_birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & ST_KART.SKART.S45_a_EK_brmcar & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
                FFGMIKT = TEMPMIKT * ST_KART.SKART.S45_a_EK_brmcar

            Case Else
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S03_birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & 1 & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
                FFGMIKT = TEMPMIKT * 1

        End Select

        SQL = SQL & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
        SQL = SQL & " 0 as a_cari_id,"
        SQL = SQL & " " & ST_KART.SKART.S00_id & " as a_stok_id,"
        SQL = SQL & " " & CDEP & " as a_ambar_id,"
        SQL = SQL & " " & FFGMIKT & " as a_mik,"
        SQL = SQL & " " & BIRIMFIYAT & " as a_brmfiy,"
        SQL = SQL & " 0 as a_kdv,"
        SQL = SQL & " 0 as a_kdvtut,"
        SQL = SQL & " " & 0 & " as a_isk,"
        SQL = SQL & " " & 0 & " as a_isktut,"
        ' a_tutar uses the matched-unit quantity TEMPMIKT, while a_mik stores the base-unit
        ' quantity FFGMIKT.
        SQL = SQL & " " & (BIRIMFIYAT * TEMPMIKT) & " as a_tutar,"
        SQL = SQL & " N'" & "" & "' as a_ack,"
        SQL = SQL & " 0 as a_bloke,"
        SQL = SQL & " 0 as a_kesin,"
        SQL = SQL & " N'" & Irsaliye_Ref & "' as a_reftur ;"
        ' The warehouse quantity call runs only when the insert reports success; the outgoing side
        ' passes CDEP with "C+".
        If SQL_KOS(SQL, 1) = True Then
            BG.depo_stok_miktar(CDEP, ST_KART.SKART.S00_id, FFGMIKT, "C+")
        End If

        'GİRİŞ
        SQL = ""

        ' Same replace-then-insert pattern for the incoming row, type 50, at the same Sira.
        SQL = "DELETE "
        SQL &= " FROM " & KUL.tper & "stkhdet"
        SQL &= " WHERE  a_gc = N'G' and a_tur = " & 50 & " and a_id = " & Val(K_ID.Text) & "  and a_sira = " & Sira & ""
        If SQL_KOS(SQL) = True Then
        End If

        SQL = ""
        SQL = "INSERT INTO " & KUL.tper & "stkhdet"
        SQL = SQL & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sube_id, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin,a_reftur) "
        SQL = SQL & " Select "
        SQL = SQL & " 'G' as a_gc,"
        SQL = SQL & " " & 50 & " as a_tur,"
        SQL = SQL & " " & Val(K_ID.Text) & " as a_id,"
        SQL = SQL & " " & 50 & " as a_fattur,"
        SQL = SQL & " " & Val(K_ID.Text) & " as a_fatid,"
        SQL = SQL & " " & Sira & " as a_sira,"
        If Val(CB_IS_GSUBE.SelectedValue) <> 0 Then
            SQL = SQL & " " & Val(CB_IS_GSUBE.SelectedValue) & " as a_sube_id,"
        Else
            SQL = SQL & " NULL as a_sube_id,"
        End If

        ' This block does not rescale BIRIMFIYAT for the two barcode units; it reuses the value
        ' already multiplied in the outgoing block, so both rows carry the same unit price. The
        ' lot case recomputes the same quotient, and FFGMIKT is reused as is.
        Select Case ST_KART.SKART.S99_Nerede_Buldun
            Case "a_1brmbar"
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S24_a_1birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & ST_KART.SKART.S25_a_1brmcar & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
            Case "a_2brmbar"
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S29_a_2birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & ST_KART.SKART.S30_a_2brmcar & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
            Case "a_lotadi"
                BIRIMFIYAT = ST_KART.SKART.S47_a_EK_brmfiy / ST_KART.SKART.S45_a_EK_brmcar
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S44_a_EK_birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & ST_KART.SKART.S45_a_EK_brmcar & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
            Case Else
                SQL = SQL & " " & TEMPMIKT & " as a_sbrmmik, "
                SQL = SQL & " '" & Replace(ST_KART.SKART.S03_birim, "'", "''") & "' as a_sbrm, "
                SQL = SQL & " " & 1 & " as a_sbrmcrp, "
                SQL = SQL & " " & BIRIMFIYAT & " as a_sbrmfiy, "
        End Select

        SQL = SQL & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
        SQL = SQL & " 0 as a_cari_id,"
        SQL = SQL & " " & ST_KART.SKART.S00_id & " as a_stok_id,"
        SQL = SQL & " " & GDEP & " as a_ambar_id,"
        SQL = SQL & " " & FFGMIKT & " as a_mik,"
        SQL = SQL & " " & BIRIMFIYAT & " as a_brmfiy,"
        SQL = SQL & " 0 as a_kdv,"
        SQL = SQL & " 0 as a_kdvtut,"
        SQL = SQL & " " & 0 & " as a_isk,"
        SQL = SQL & " " & 0 & " as a_isktut,"
        SQL = SQL & " " & (BIRIMFIYAT * TEMPMIKT) & " as a_tutar,"
        SQL = SQL & " N'" & "" & "' as a_ack,"
        SQL = SQL & " 0 as a_bloke,"
        SQL = SQL & " 0 as a_kesin ,"
        SQL = SQL & " N'" & Irsaliye_Ref & "' as a_reftur"

        ' The incoming side passes GDEP with "G+", again only after a successful insert.
        If SQL_KOS(SQL, 1) = True Then
            BG.depo_stok_miktar(GDEP, ST_KART.SKART.S00_id, FFGMIKT, "G+")
        End If

        ' Refreshes the slip using the document type from ComboBox2 and K_ID, passing Satir and
        ' Kolon on.
        stok_fisi(Val(ComboBox2.SelectedValue.ToString), Val(K_ID.Text), Satir, Kolon)


        ' Totals are recomputed after both inserts have been attempted, whether or not they
        ' reported success.
        T_TOPLAM_HESAPLA()

    End Sub

End Class
