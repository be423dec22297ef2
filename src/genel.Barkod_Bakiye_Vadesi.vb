' Builds barcode label rows and computes weighted average due dates for account balances, with two
' data-only structures alongside. Barkod_Bas reads one stock item from the stok table joined with
' stokdeg and appends one copy of it to DT for each label requested, and Yazdir then shows a
' report over DT, so Ekle calls have to come before Yazdir. Cari_Bakiye_Vadesi is driven by
' setting Cari_ID and calling Hesapla. Hesapla reads nakitgc rows with a_tur 24 and then with
' a_tur 23, weights each amount by its days past due, and combines the two passes into a net
' balance. The results stay in Friend fields, which read-only properties expose until the next
' Hesapla resets them.
Partial Module genel

    Partial Public Class Barkod_Bas

        ''' <summary>
        ''' Appends Adet identical rows to DT, each copying row 0 of the stock query and tagged with
        ''' the caller's tur, id and sira. With Adet of 0 or less the loop never runs and DT is left
        ''' unchanged, although the query still executes.
        ''' </summary>
        Public Sub Ekle(ByVal S_ID As Long, ByVal Adet As Long, ByVal tur As Long, ByVal id As Long, ByVal sira As Long, DepoId As Integer)

            Dim acd As Long = 0

            Dim SQLs As String = ""
            Dim DTST As New DataTable

            SQLs = ""
            ' The select list holds more columns than the loop copies; only the columns read below
            ' by name reach DT.
            SQLs = "SELECT Stok.a_id, Stok.a_kod, Stok.a_adi, Stok.a_aadi, Stok.a_birim, Stok.a_tur, Stok.a_ekod, Stok.a_eadi, Stok.a_okod," &
            " Stok.a_barkod, Stok.a_1birim, Stok.a_1brmcar, Stok.a_2birim, Stok.a_2brmcar, Stok.a_alkdvor, Stok.a_sakdvor, "
            SQLs = SQLs & " Stok.a_aisk, Stok.a_sisk, Stok.a_acik, Stok.a_giren, Stok.a_cikan, Stok.a_kalan, Stok.a_afiyat, Stok.a_sfiyat," &
            " Stok.a_flkul, Stok.a_afliste, Stok.a_sfliste, Stok.a_cuser, Stok.a_cdate, Stok.a_ctime, Stok.a_muser, Stok.a_mdate, "
            SQLs = SQLs & " Stok.a_mtime, Stok.a_bloke, Stok.a_grup1, Stok.a_grup2, Stok.a_grup3, Stok.a_aon, Stok.a_son," &
            " Stok.a_afkurid, Stok.a_sfkurid, Stok.a_fcarp, Stok.a_yazar, Stok.a_yayinevi, Stok.a_malim, Stok.a_muretim_giris, "
            SQLs = SQLs & " Stok.a_malim_iade, Stok.a_mdiger_giris, Stok.a_malim_indirim, Stok.a_msatis, Stok.a_msarf, Stok.a_mfire," &
            " Stok.a_msatis_iade, Stok.a_msatis_indirim, Stok.a_mdiger_cikis, Stok.a_otvid, Stok.a_kresim, Stok.a_bresim, "
            SQLs = SQLs & " Stok.a_ofiyat1, Stok.a_ofiyat2, Stok.a_ofiyat3, Stok.a_ofiyat4, Stok.a_ofiyat5, Stok.a_ofiyat6," &
            " Stok.a_ofkurid1, Stok.a_ofkurid2, Stok.a_ofkurid3, Stok.a_ofkurid4, Stok.a_ofkurid5, Stok.a_ofkurid6, Stok.a_puan, Stok.a_tplu, "
            SQLs = SQLs & " Stok.a_ykasa, Stok.a_bartip, Stok.a_marka, Stok.a_model, Stok.a_raf, Stok.a_grup4, Stok.a_grup5, Stok.a_grup6," &
            " Stok.a_intpfiyat, Stok.a_intvfiyat, Stok.a_akpas, Stok.a_pesfkurid, Stok.a_vadfkurid, Stok.a_mailkgilkc, "
            SQLs = SQLs & " Stok.a_mailkgilkctar, Stok.a_masongilkc, Stok.a_masongilkctar, Stok.a_mayuragort," &
            " Stok.a_mayuragorttar, Stok.a_1brmbar, Stok.a_1brmfiy, Stok.a_1brmkurid, Stok.a_2brmbar, Stok.a_2brmfiy," &
            " Stok.a_2brmkurid, Stok.a_bilgi1, "
            SQLs = SQLs & " Stok.a_bilgi2, Stok.a_bilgi3, Stok.a_bilgi4, Stok.a_bilgi5, Stok.a_bilgi6, Stok.a_bilgi7, Stok.a_bilgi8," &
            " Stok.a_bilgi9, Stok.a_bilgi10, Stok.a_bilgi11, Stok.a_bilgi12, Stok.a_bilgi13, Stok.a_bilgi14, Stok.a_bilgi15, Stok.a_bilgi16, "
            SQLs = SQLs & " Stok.a_bilgi17, Stok.a_bilgi18, Stok.a_bilgi19, Stok.a_bilgi20,"
            SQLs = SQLs & " Stok.a_xen, Stok.a_xboy, Stok.a_xyuk, Stok.a_xagir, Stok.a_xrenk, Stok.a_xursur, Stok.a_kdvdh, Stok.a_renk, Stok.a_beden, Stok.a_kavala, Stok.a_renkadi, Stok.a_reftip," &
            " Stok.a_ofiyisk1, Stok.a_ofiyisk2, Stok.a_ofiyisk3, Stok.a_ofiyisk4, Stok.a_ofiyisk5, Stok.a_ofiyisk6, Stok.a_1brmbartip, Stok.a_2brmbartip, Stok.a_intpfisk, Stok.a_intvfisk"
            ' With a depot, the rack comes from that depot's stokdeg row. Without one, an empty
            ' literal keeps an a_deporaf column in the result so the copy below still finds it.
            If DepoId <> 0 Then
                SQLs = SQLs & ", Depo.a_Raf AS a_deporaf"
            Else
                SQLs = SQLs & " ,'' as a_deporaf"
            End If

            SQLs = SQLs & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stok  AS Stok "
            ' Because this is an INNER JOIN, a stock item with no stokdeg row returns no row. When
            ' DepoId is 0 the query can return one row per stokdeg row of the item.
            SQLs = SQLs & " INNER JOIN " & eyaz.eyazdll4.KUL.tfrm & "stokdeg AS Depo ON Stok.a_id = Depo.a_id"
            SQLs = SQLs & " WHERE  (Stok.a_id = " & S_ID & ")"
            If DepoId <> 0 Then
                SQLs = SQLs & " AND  (Depo.a_ambid = " & DepoId & ")"

            End If
            ' Every label copies row 0 of this result, and the query has no ORDER BY, so with
            ' several matching rows the row used follows the database's row order.
            DTST = eyaz.eyazdll4.SQL_TABLO(SQLs, "T", False, False, False)


            ' One row per requested label, so Adet 3 adds three rows with the same stock data.
            For acd = 1 To Adet

                Dim ROW10 As DataRow = DT.NewRow
                ROW10("a_ftur") = tur
                ROW10("a_fid") = id
                ROW10("a_fsira") = sira
                ' Numbering from the current row count keeps a_sira continuous across Ekle calls:
                ' if DT already holds 5 rows, a call with Adet 3 numbers its rows 6, 7 and 8.
                ROW10("a_sira") = DT.Rows.Count + 1
                ROW10("a_deporaf") = eyaz.eyazdll4.NULA(DTST, 0, "a_deporaf")
                ROW10("a_id") = eyaz.eyazdll4.NULN(DTST, 0, "a_id")
                ROW10("a_kod") = eyaz.eyazdll4.NULA(DTST, 0, "a_kod")
                ROW10("a_adi") = eyaz.eyazdll4.NULA(DTST, 0, "a_adi")
                ROW10("a_aadi") = eyaz.eyazdll4.NULA(DTST, 0, "a_aadi")
                ROW10("a_birim") = eyaz.eyazdll4.NULA(DTST, 0, "a_birim")
                ROW10("a_tur") = eyaz.eyazdll4.NULA(DTST, 0, "a_tur")
                ROW10("a_ekod") = eyaz.eyazdll4.NULA(DTST, 0, "a_ekod")
                ROW10("a_eadi") = eyaz.eyazdll4.NULA(DTST, 0, "a_eadi")
                ROW10("a_okod") = eyaz.eyazdll4.NULA(DTST, 0, "a_okod")
                ROW10("a_barkod") = eyaz.eyazdll4.NULA(DTST, 0, "a_barkod")
                ROW10("a_1birim") = eyaz.eyazdll4.NULA(DTST, 0, "a_1birim")
                ROW10("a_1brmcar") = eyaz.eyazdll4.NULD(DTST, 0, "a_1brmcar")
                ROW10("a_2birim") = eyaz.eyazdll4.NULA(DTST, 0, "a_2birim")
                ROW10("a_2brmcar") = eyaz.eyazdll4.NULD(DTST, 0, "a_2brmcar")
                ROW10("a_alkdvor") = eyaz.eyazdll4.NULD(DTST, 0, "a_alkdvor")
                ROW10("a_sakdvor") = eyaz.eyazdll4.NULD(DTST, 0, "a_sakdvor")

                ROW10("a_aisk") = eyaz.eyazdll4.NULD(DTST, 0, "a_aisk")
                ROW10("a_sisk") = eyaz.eyazdll4.NULD(DTST, 0, "a_sisk")
                ROW10("a_acik") = eyaz.eyazdll4.NULA(DTST, 0, "a_acik")
                ROW10("a_giren") = eyaz.eyazdll4.NULD(DTST, 0, "a_giren")
                ROW10("a_cikan") = eyaz.eyazdll4.NULD(DTST, 0, "a_cikan")
                ROW10("a_kalan") = eyaz.eyazdll4.NULD(DTST, 0, "a_kalan")
                ROW10("a_afiyat") = eyaz.eyazdll4.NULD(DTST, 0, "a_afiyat")
                ROW10("a_sfiyat") = eyaz.eyazdll4.NULD(DTST, 0, "a_sfiyat")
                ROW10("a_grup1") = eyaz.eyazdll4.NULA(DTST, 0, "a_grup1")
                ROW10("a_grup2") = eyaz.eyazdll4.NULA(DTST, 0, "a_grup2")
                ROW10("a_grup3") = eyaz.eyazdll4.NULA(DTST, 0, "a_grup3")
                ROW10("a_ofiyat1") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyat1")
                ROW10("a_ofiyat2") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyat2")
                ROW10("a_ofiyat3") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyat3")
                ROW10("a_ofiyat4") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyat4")
                ROW10("a_ofiyat5") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyat5")
                ROW10("a_ofiyat6") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyat6")
                ROW10("a_puan") = eyaz.eyazdll4.NULD(DTST, 0, "a_puan")
                ROW10("a_tplu") = eyaz.eyazdll4.NULA(DTST, 0, "a_tplu")
                ROW10("a_ykasa") = eyaz.eyazdll4.NULA(DTST, 0, "a_ykasa")
                ROW10("a_bartip") = eyaz.eyazdll4.NULA(DTST, 0, "a_bartip")
                ROW10("a_marka") = eyaz.eyazdll4.NULA(DTST, 0, "a_marka")
                ROW10("a_model") = eyaz.eyazdll4.NULA(DTST, 0, "a_model")
                ROW10("a_raf") = eyaz.eyazdll4.NULA(DTST, 0, "a_raf")
                ROW10("a_grup4") = eyaz.eyazdll4.NULA(DTST, 0, "a_grup4")
                ROW10("a_grup5") = eyaz.eyazdll4.NULA(DTST, 0, "a_grup5")
                ROW10("a_grup6") = eyaz.eyazdll4.NULA(DTST, 0, "a_grup6")
                ROW10("a_intpfiyat") = eyaz.eyazdll4.NULD(DTST, 0, "a_intpfiyat")
                ROW10("a_intvfiyat") = eyaz.eyazdll4.NULD(DTST, 0, "a_intvfiyat")
                ROW10("a_1brmbar") = eyaz.eyazdll4.NULA(DTST, 0, "a_1brmbar")
                ROW10("a_1brmfiy") = eyaz.eyazdll4.NULD(DTST, 0, "a_1brmfiy")
                ROW10("a_2brmbar") = eyaz.eyazdll4.NULA(DTST, 0, "a_2brmbar")
                ROW10("a_2brmfiy") = eyaz.eyazdll4.NULD(DTST, 0, "a_2brmfiy")

                ROW10("a_xen") = eyaz.eyazdll4.NULA(DTST, 0, "a_xen")
                ROW10("a_xboy") = eyaz.eyazdll4.NULA(DTST, 0, "a_xboy")
                ROW10("a_xyuk") = eyaz.eyazdll4.NULA(DTST, 0, "a_xyuk")
                ROW10("a_xagir") = eyaz.eyazdll4.NULA(DTST, 0, "a_xagir")
                ROW10("a_xrenk") = eyaz.eyazdll4.NULA(DTST, 0, "a_xrenk")
                ROW10("a_xursur") = eyaz.eyazdll4.NULA(DTST, 0, "a_xursur")
                ROW10("a_kdvdh") = eyaz.eyazdll4.NULA(DTST, 0, "a_kdvdh")
                ROW10("a_renk") = eyaz.eyazdll4.NULA(DTST, 0, "a_renk")
                ROW10("a_beden") = eyaz.eyazdll4.NULA(DTST, 0, "a_beden")
                ROW10("a_kavala") = eyaz.eyazdll4.NULA(DTST, 0, "a_kavala")
                ROW10("a_renkadi") = eyaz.eyazdll4.NULA(DTST, 0, "a_renkadi")
                ROW10("a_reftip") = eyaz.eyazdll4.NULA(DTST, 0, "a_reftip")
                ROW10("a_bilgi1") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi1")
                ROW10("a_bilgi2") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi2")
                ROW10("a_bilgi3") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi3")
                ROW10("a_bilgi4") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi4")
                ROW10("a_bilgi5") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi5")
                ROW10("a_bilgi6") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi6")
                ROW10("a_bilgi7") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi7")
                ROW10("a_bilgi8") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi8")
                ROW10("a_bilgi9") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi9")
                ROW10("a_bilgi10") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi10")
                ROW10("a_ofiyisk1") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyisk1")
                ROW10("a_ofiyisk2") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyisk2")
                ROW10("a_ofiyisk3") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyisk3")
                ROW10("a_ofiyisk4") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyisk4")
                ROW10("a_ofiyisk5") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyisk5")
                ROW10("a_ofiyisk6") = eyaz.eyazdll4.NULD(DTST, 0, "a_ofiyisk6")

                ROW10("a_1brmbartip") = eyaz.eyazdll4.NULA(DTST, 0, "a_1brmbartip")
                ROW10("a_2brmbartip") = eyaz.eyazdll4.NULA(DTST, 0, "a_2brmbartip")
                ROW10("a_bilgi11") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi11")
                ROW10("a_bilgi12") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi12")
                ROW10("a_bilgi13") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi13")
                ROW10("a_bilgi14") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi14")
                ROW10("a_bilgi15") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi15")
                ROW10("a_bilgi16") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi16")
                ROW10("a_bilgi17") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi17")
                ROW10("a_bilgi18") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi18")
                ROW10("a_bilgi19") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi19")
                ROW10("a_bilgi20") = eyaz.eyazdll4.NULA(DTST, 0, "a_bilgi20")
                ROW10("a_intpfisk") = eyaz.eyazdll4.NULD(DTST, 0, "a_intpfisk")
                ROW10("a_intvfisk") = eyaz.eyazdll4.NULD(DTST, 0, "a_intvfisk")
                ' The row is added inside the loop, so the next iteration's DT.Rows.Count already
                ' includes it.
                DT.Rows.Add(ROW10)


            Next

        End Sub
        ''' <summary>
        ''' Shows the stok_bar_1 label report over DT as a non-modal child window of F_ANA. Nothing
        ''' here clears DT, so repeated Ekle calls keep adding to what the next Yazdir shows.
        ''' </summary>
        Public Sub Yazdir()
            Dim F As New FR_Goster

            F.R_TUR = "DATA1"
            F.R_DOSYA = "stok_bar_1.frx"
            F.R_VERI = DT
            F.R_VERI1 = DT
            F.R_SQL = ""
            F.MdiParent = F_ANA
            F.Show()

        End Sub

    End Class

    ''' <summary>
    ''' The caller sets Cari_ID, calls Hesapla, then reads the properties. Hesapla clears every
    ''' result at its start, so the properties only hold values from the latest call.
    ''' </summary>
    Public Class Cari_Bakiye_Vadesi
        ''' <summary>
        ''' A value of 0 makes Hesapla show a message and stop. -1453 makes both queries cover every
        ''' row with a_cari_id above 0, and any other value filters to that single account.
        ''' </summary>
        Friend Cari_ID As Long = 0
        ReadOnly Property Cari_IDD As Long
            Get
                Return Cari_ID
            End Get
        End Property
        ''' <summary>
        ''' Net balance after Hesapla, holding its absolute value rounded to 4 decimals; the sign is
        ''' moved into BA_TUR.
        ''' </summary>
        Friend T_BAKI As Double = 0
        ReadOnly Property Toplam_BAKIYE As Double
            Get
                Return T_BAKI
            End Get
        End Property
        ''' <summary>
        ''' Copy of the plain a_tur 24 total, taken before T_BORC is multiplied by its day count.
        ''' </summary>
        Friend G_BORC As Double = 0
        ReadOnly Property Toplam_Borc As Double
            Get
                Return G_BORC
            End Get
        End Property
        ''' <summary>
        ''' Working sum of the a_tur 24 amounts. By the end of Hesapla it holds that sum times
        ''' B_VADE's day count, which is why no property exposes it.
        ''' </summary>
        Friend T_BORC As Double = 0
        ''' <summary>
        ''' Amount-weighted average days past due of the a_tur 24 rows. Storing the Double quotient
        ''' in a Long rounds it to the nearest whole day, with halves going to the even number.
        ''' </summary>
        Friend B_OGUN As Long = 0
        ReadOnly Property Borc_OrtalamaGun As Long
            Get
                Return B_OGUN
            End Get
        End Property
        ''' <summary>
        ''' The current date minus B_OGUN days, stored as text in the current culture's date format;
        ''' Hesapla reads it back later with CDate.
        ''' </summary>
        Friend B_VADE As String = ""
        ReadOnly Property Borc_Vade As String
            Get
                Return B_VADE
            End Get
        End Property
        Friend G_ALAC As Double = 0
        ReadOnly Property Toplam_Alacak As Double
            Get
                Return G_ALAC
            End Get
        End Property
        ''' <summary>
        ''' Same role as T_BORC for the a_tur 23 rows, and it is likewise rescaled late in Hesapla.
        ''' </summary>
        Friend T_ALAC As Double = 0
        Friend A_OGUN As Long = 0
        ReadOnly Property Alacak_OrtalamaGun As Long
            Get
                Return A_OGUN
            End Get
        End Property
        Friend A_VADE As String = ""
        ReadOnly Property Alacak_Vade As String
            Get
                Return A_VADE
            End Get
        End Property
        ''' <summary>
        ''' Net average days: the difference of the two rescaled sums divided by the signed net
        ''' amount.
        ''' </summary>
        Friend BA_OGUN As Long = 0
        ReadOnly Property Bakiye_OrtalamaGun As Long
            Get
                Return BA_OGUN
            End Get
        End Property
        Friend BA_VADE As String = ""
        ReadOnly Property Bakiye_Vade As String
            Get
                Return BA_VADE
            End Get
        End Property
        ''' <summary>
        ''' B when the rounded balance is positive, A when negative, and empty when it rounds to
        ''' zero.
        ''' </summary>
        Friend BA_TUR As String = ""

        ReadOnly Property Bakiye_Tur As String
            Get
                Return BA_TUR
            End Get
        End Property

        ''' <summary>
        ''' Days from A_VADE to B_VADE, positive when the a_tur 24 average date is the later one;
        ''' Vade_Fark returns it as text.
        ''' </summary>
        Friend V_Fark As Integer = 0
        ReadOnly Property Vade_Fark As String
            Get
                Vade_Fark = V_Fark
                Return Vade_Fark
            End Get
        End Property

        ''' <summary>
        ''' Runs the same pass twice: over a_tur 24 rows into the B_ fields, and over a_tur 23 rows
        ''' into the A_ fields. Each pass computes sum(amount × days overdue) / sum(amount). The two
        ''' passes are then combined into the BA_ fields.
        ''' </summary>
        Public Sub Hesapla()
            Dim SQLs As String = ""
            Dim vade As Long = 0
            Dim GECIKME As Long = 0
            Dim VALUE As Double = 0
            Dim GECIKMEtoplam As Long = 0
            Dim AGIRTOPLAM As Double = 0

            ' Resetting first means a call that stops at the Cari_ID check leaves zeros and empty
            ' dates, not the previous account's results.
            T_BAKI = 0
            T_BORC = 0
            B_OGUN = 0
            B_VADE = ""

            T_ALAC = 0
            A_OGUN = 0
            A_VADE = ""

            BA_OGUN = 0
            BA_VADE = ""
            BA_TUR = ""

            G_BORC = 0
            G_ALAC = 0

            V_Fark = 0

            Dim DT As New DataTable
            Dim DTS As New DataTable
            Dim DT1 As New DataTable

            If Cari_ID = 0 Then
                eyaz.eyazdll4.MKUTU("Lütfen bir cari hesap belirtiniz.", "T", "Bilgi")
                Exit Sub
            End If

            If Cari_ID <> 0 Then '-1453 ise tüm cariler demek

                GECIKMEtoplam = 0
                AGIRTOPLAM = 0
                T_BORC = 0
                B_OGUN = 0
                B_VADE = ""


                ' Gecikme and Agirlik start as constant placeholder columns, so each row can be
                ' given its own days and weight below. Rows come back oldest a_tarih first.
                SQLs = "SELECT        "

                SQLs = SQLs & " NGC.a_tur, "
                SQLs = SQLs & " NGC.a_id, "
                SQLs = SQLs & " NGC.a_cari_id, "
                SQLs = SQLs & " MAXID.a_adi ,"
                SQLs = SQLs & " NGC.a_tarih, "
                SQLs = SQLs & " NGC.a_vtarih, "
                SQLs = SQLs & " NGC.a_ack, "
                SQLs = SQLs & " NGC.a_mebla, "
                SQLs = SQLs & " NGC.a_yer, "
                SQLs = SQLs & " NGC.a_yerid, "
                SQLs = SQLs & " NGC.a_yertur, "
                SQLs = SQLs & " 0 AS Gecikme, "
                SQLs = SQLs & " 0.00 AS Agirlik "
                SQLs = SQLs & " FROM  "
                SQLs = SQLs & " " & eyaz.eyazdll4.KUL.tper & "nakitgc AS NGC LEFT OUTER JOIN"
                SQLs = SQLs & " " & eyaz.eyazdll4.KUL.tper & "maxid AS MAXID ON NGC.a_yertur = MAXID.a_id"

                If Cari_ID = -1453 Then
                    SQLs = SQLs & " WHERE (NGC.a_cari_id >0 ) AND (NGC.a_tur = 24)"
                Else
                    SQLs = SQLs & " WHERE (NGC.a_cari_id = " & Cari_ID & ") AND (NGC.a_tur = 24)"
                End If
                SQLs = SQLs & " ORDER BY NGC.a_tarih"

                DTS = eyaz.eyazdll4.SQL_TABLO(SQLs, "T", True, True, True)

                Dim i As Integer

                For i = 0 To DTS.Rows.Count - 1
                    Try


                        ' A missing or non-date due date falls back to the transaction date, and
                        ' the Catch does the same if reading it throws. Either way, the day count
                        ' then runs from a_tarih.
                        If Not IsDate(eyaz.eyazdll4.NULA(DTS, i, "a_vtarih")) Then
                            DTS.Rows(i).Item("a_vtarih") = DTS.Rows(i).Item("a_tarih")
                        End If
                    Catch ex As Exception
                        DTS.Rows(i).Item("a_vtarih") = DTS.Rows(i).Item("a_tarih")
                    End Try
                    ' Days from the due date to the date given by TTAR.TARIH(). Past due dates
                    ' give positive counts, and future ones give negative counts that pull the
                    ' average down. The week arguments have no effect on a day interval.
                    GECIKME = DateDiff(DateInterval.Day, CDate(eyaz.eyazdll4.NULA(DTS, i, "a_vtarih")), CDate(eyaz.eyazdll4.TTAR.TARIH()), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    ' The weight is amount times days, so 100 due 10 days ago weighs 1000.
                    VALUE = eyaz.eyazdll4.NULD(DTS, i, "a_mebla") * GECIKME
                    DTS.Rows(i).Item("Gecikme") = GECIKME
                    DTS.Rows(i).Item("Agirlik") = VALUE

                    GECIKMEtoplam = GECIKMEtoplam + GECIKME
                    AGIRTOPLAM = AGIRTOPLAM + VALUE
                    T_BORC = T_BORC + eyaz.eyazdll4.NULD(DTS, i, "a_mebla")
                Next

                ' Example: 100 due 10 days ago and 300 due 2 days ago give 1600 over 400, so
                ' B_OGUN is 4 and B_VADE falls four days before the current date. A zero total
                ' skips the division, and B_VADE then equals the current date.
                If T_BORC = 0 Then
                    B_OGUN = 0
                Else
                    B_OGUN = AGIRTOPLAM / T_BORC
                End If
                B_VADE = DateAdd(DateInterval.Day, B_OGUN * -1, CDate(eyaz.eyazdll4.TTAR.TARIH()))

                ' Saved before T_BORC is rescaled below, so Toplam_Borc reports the plain sum.
                G_BORC = T_BORC

                ' The accumulators are cleared so the a_tur 23 pass starts from zero instead of
                ' adding onto the first pass.
                GECIKMEtoplam = 0
                AGIRTOPLAM = 0
                T_ALAC = 0
                A_OGUN = 0
                A_VADE = ""

                ' Same query as the first pass except for the a_tur filter.
                SQLs = "SELECT        "

                SQLs = SQLs & " NGC.a_tur, "
                SQLs = SQLs & " NGC.a_id, "
                SQLs = SQLs & " NGC.a_cari_id, "
                SQLs = SQLs & " MAXID.a_adi, "
                SQLs = SQLs & " NGC.a_tarih, "
                SQLs = SQLs & " NGC.a_vtarih, "
                SQLs = SQLs & " NGC.a_ack, "
                SQLs = SQLs & " NGC.a_mebla, "
                SQLs = SQLs & " NGC.a_yer, "
                SQLs = SQLs & " NGC.a_yerid, "
                SQLs = SQLs & " NGC.a_yertur, "
                SQLs = SQLs & " 0 AS Gecikme, "
                SQLs = SQLs & " 0.00 AS Agirlik "
                SQLs = SQLs & " FROM  "
                SQLs = SQLs & " " & eyaz.eyazdll4.KUL.tper & "nakitgc AS NGC LEFT OUTER JOIN"
                SQLs = SQLs & " " & eyaz.eyazdll4.KUL.tper & "maxid AS MAXID ON NGC.a_yertur = MAXID.a_id"

                If Cari_ID = -1453 Then
                    SQLs = SQLs & " WHERE (NGC.a_cari_id >0 ) AND (NGC.a_tur = 23)"
                Else
                    SQLs = SQLs & " WHERE (NGC.a_cari_id = " & Cari_ID & ") AND (NGC.a_tur = 23)"
                End If

                SQLs = SQLs & " ORDER BY NGC.a_tarih"

                DT1 = eyaz.eyazdll4.SQL_TABLO(SQLs, "T", True, True, True)

                ' Same per-row logic as the first loop, with the totals going to T_ALAC.
                For i = 0 To DT1.Rows.Count - 1
                    Try


                        If Not IsDate(eyaz.eyazdll4.NULA(DT1, i, "a_vtarih")) Then
                            DT1.Rows(i).Item("a_vtarih") = DT1.Rows(i).Item("a_tarih")
                        End If
                    Catch ex As Exception
                        DT1.Rows(i).Item("a_vtarih") = DT1.Rows(i).Item("a_tarih")
                    End Try
                    GECIKME = DateDiff(DateInterval.Day, CDate(eyaz.eyazdll4.NULA(DT1, i, "a_vtarih")), CDate(eyaz.eyazdll4.TTAR.TARIH()), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    VALUE = eyaz.eyazdll4.NULD(DT1, i, "a_mebla") * GECIKME
                    DT1.Rows(i).Item("Gecikme") = GECIKME
                    DT1.Rows(i).Item("Agirlik") = VALUE

                    GECIKMEtoplam = GECIKMEtoplam + GECIKME
                    AGIRTOPLAM = AGIRTOPLAM + VALUE
                    T_ALAC = T_ALAC + eyaz.eyazdll4.NULD(DT1, i, "a_mebla")
                Next
                ' A_OGUN and A_VADE follow the same formula and zero-total rule as B_OGUN and
                ' B_VADE.
                If T_ALAC = 0 Then
                    A_OGUN = 0
                Else
                    A_OGUN = AGIRTOPLAM / T_ALAC
                End If
                A_VADE = DateAdd(DateInterval.Day, A_OGUN * -1, CDate(eyaz.eyazdll4.TTAR.TARIH()))

                ' Saved before T_ALAC is rescaled below, so Toplam_Alacak reports the plain sum.
                G_ALAC = T_ALAC

                'bakiye bul 
                T_BAKI = T_BORC - T_ALAC

                ' vade reads B_VADE back, which recovers B_OGUN as a day count when the text
                ' parses to the same date. T_BORC thus becomes the amount times the rounded
                ' average days.
                vade = DateDiff(DateInterval.Day, CDate(B_VADE), CDate(eyaz.eyazdll4.TTAR.TARIH()), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                T_BORC = T_BORC * vade
                vade = DateDiff(DateInterval.Day, CDate(A_VADE), CDate(eyaz.eyazdll4.TTAR.TARIH()), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                T_ALAC = T_ALAC * vade

                ' Example: 400 at 4 days against 100 at 10 days gives T_BAKI 300 and BA_OGUN (1600
                ' − 1000) / 300 = 2. The reverse case, 100 at 10 days against 400 at 4 days, gives
                ' (1000 − 1600) / −300 = 2 as well. A balance that rounds to 0 skips the division.
                If Not Math.Round(T_BAKI, 4) = 0 Then

                    BA_OGUN = ((T_BORC) - (T_ALAC)) / T_BAKI

                Else
                    BA_OGUN = 0
                End If

                ' DateAdd throws when the result leaves the Date range, which a huge BA_OGUN from
                ' a very small balance can cause; Bakiye_Vade is then left empty.
                Try

                    BA_VADE = DateAdd(DateInterval.Day, BA_OGUN * -1, CDate(eyaz.eyazdll4.TTAR.TARIH()))
                Catch ex As Exception
                    BA_VADE = ""
                End Try

                ' Rounding here keeps tiny floating remainders from deciding BA_TUR.
                T_BAKI = Math.Round(T_BAKI, 4)

                If T_BAKI > 0 Then
                    BA_TUR = "B"
                End If
                ' Negated so Toplam_BAKIYE is never negative after this point, with the direction
                ' carried by BA_TUR.
                If T_BAKI < 0 Then
                    T_BAKI = T_BAKI * -1
                    BA_TUR = "A"
                End If

                ' With the example above, A_VADE ten days back and B_VADE four days back give 6.
                ' Both dates are parsed back from text with CDate.
                V_Fark = DateDiff(DateInterval.Day, CDate(A_VADE), CDate(B_VADE), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

            End If

        End Sub


    End Class

    ''' <summary>
    ''' Plain field container with no logic; as a Structure it is copied field by field on
    ''' assignment.
    ''' </summary>
    Public Structure LisansBilgisi
        Dim LisansKodu As String
        Dim LisansSifresi As String
        Dim TerminalSayisi As Integer

        Dim TerminalAdi As String
        Dim FirmaAdi As String
        Dim LisansTarihi As String
        Dim BayiAdi As String
        Dim BayiAdresi As String

        Dim LisansID As String
        Dim LisansPaketBilgisi As String
    End Structure

    ''' <summary>
    ''' Pairs a Control with a Boolean flag in public fields; like any Structure, it is copied on
    ''' assignment, so changing a copy leaves the original unchanged.
    ''' </summary>
    Public Structure TabIndexItem
        Public kontrol As Control
        Public handler As Boolean
    End Structure
End Module
