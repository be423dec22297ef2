' Prints the approved receiving dispatch open on the form, identified by the type in FTUR.Tag and
' the id in K_ID.Text, in the output mode chosen in ComboBox4. In square-barcode mode it splits
' the grid into barcode chunks, shows them with the company row in r_karebarkod.frx, and stops. In
' every other mode it first saves the chosen mode as a user parameter. It then gathers linked
' document numbers and rewrites this user's tbl_fatklm staging rows from the grid. After
' kdv_matrahlari, it routes by mode to the batch printing in sinifmatbu.YAZDIR, to an FR_Goster
' report fed by a query over the staging rows, or to the report selector.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors.Filtering.Templates
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Views.Card.ViewInfo


Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs top to bottom with early exits. The approval check and the square-barcode branch return
    ''' before anything is written. Every later mode first deletes and reinserts the staging rows,
    ''' so those rows are rewritten even when ComboBox4 matches none of the mode labels.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        Dim dt_yaz As New DataTable
        Dim dt_OZIDS As New DataTable


        Dim SINIFMAT As sinifmatbu
        SINIFMAT = New sinifmatbu

        Dim sSQL As String
        Dim z As Long = 0
        Dim dt_bakiye As New DataTable

        Dim sBforma1 As String
        Dim sBforma2 As String
        Dim sBforma3 As String
        Dim sBforma4 As String
        Dim sBforma5 As String
        Dim sGC As String

        ' Assigning the Double quotient to an Integer rounds half to even, so 25 rows give 2, 35
        ' rows give 4 and 7 rows give 1. The array is declared with upper bound klmbolum, so it
        ' holds klmbolum + 1 slots.
        Dim klmbolum As Integer = XGrid1.Rows.Count / 10
        Dim SKrBrkod(klmbolum) As String

        ' Holds one row per barcode slot, its index and its text, and is passed to the
        ' square-barcode report as its second data source.
        Dim dtOzetKrBrDegs = New DataTable()
        dtOzetKrBrDegs.Columns.Add("a_id", GetType(String))
        dtOzetKrBrDegs.Columns.Add("a_barkod", GetType(String))

        ' An enabled Button7 is treated as an unapproved dispatch. The user gets a warning, focus
        ' moves to TextBox9, and nothing is printed or written.
        If Button7.Enabled Then
            SORU("Uyarı", "Onaylanmamış İrsaliye yazdırılamaz.", "T")
            TextBox9.Focus()
            Exit Sub

        End If

        ' Each mode test compares the combo text with the label Sozlukde_Bul returns for the
        ' current language L_LISAN.
        If ComboBox4.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then

            ' KareBarkodOlustur fills SKrBrkod from the grid's bound table. The loop below then
            ' copies slots 0 through klmbolum inclusive, so empty slots also become rows.
            dt_yaz = XGrid1.DataSource

            KareBarkodOlustur(SKrBrkod, dt_yaz)

            For z = 0 To klmbolum

                dtOzetKrBrDegs.Rows.Add({z, SKrBrkod(z)})

            Next

            ' Loads the company record for KUL.FIRMA, which becomes the report's main data source.
            ' dt_yaz is reused for it after the grid table has served its purpose.
            sSQL = ""
            sSQL = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            sSQL = sSQL & " FROM tbl_firma"
            sSQL = sSQL & " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
            dt_yaz = SQL_TABLO(sSQL, "T", False, False, False)

            ' The report window opens as an MDI child of F_ANA. The Exit Sub that follows skips
            ' the parameter save, the staging rows and all other modes.
            Dim FR_GSTER = New FR_Goster()
            FR_GSTER.R_TUR = "DATA1"
            FR_GSTER.R_VERI = dt_yaz
            FR_GSTER.R_VERI1 = dtOzetKrBrDegs
            FR_GSTER.R_DOSYA = "r_karebarkod.frx"
            FR_GSTER.R_SQL = ""

            FR_GSTER.MdiParent = F_ANA
            FR_GSTER.Show()

            Exit Sub
        End If

        ' A selected value that Val reads as 0 leaves the currency name and sub-unit on SINIFMAT
        ' unset. Any other id loads a_kod and a_abrm from tbl_doviz for the printing class.
        If Val(ComboBox6.SelectedValue) = 0 Then


        Else

            sSQL = ""
            sSQL = "SELECT a_id, a_kod, a_adi, a_abrm, a_bsay, a_tur, a_sd, a_cuser, a_muser, a_bloke "
            sSQL = sSQL & " FROM tbl_doviz"
            sSQL = sSQL & " WHERE a_id = " & Val(ComboBox6.SelectedValue) & ""

            dt_yaz = SQL_TABLO(sSQL, "T", False, False, False)

            SINIFMAT.Dov_Adi = NULA(dt_yaz, 0, "a_kod")
            SINIFMAT.Dov_Krs = NULA(dt_yaz, 0, "a_abrm")

        End If

        ' Remembers the chosen output mode for this user under "ALIRS_Yazdir". This runs after the
        ' square-barcode exit, so that mode is never stored here.
        Dim Parametre = New Kul_Param
        Parametre.Ekle_Guncelle(Val(KUL.KOD), "ALIRS_Yazdir", "ALIRS", ComboBox4.Text, 0, 0, "")


        sBforma1 = ""
        sBforma2 = ""
        sBforma3 = ""
        sBforma4 = ""
        sBforma5 = ""

        sGC = ""

        ' Types 40, 41, 42 and 69 map to "C", and 43, 44 and 98 map to "G". Any other type leaves
        ' sGC empty, and the delete and insert then use an empty a_gc.
        Select Case Val(FTUR.Tag)

            Case 40
                sGC = "C"
            Case 41
                sGC = "C"
            Case 42
                sGC = "C"
            Case 43
                sGC = "G"
            Case 44
                sGC = "G"
            Case 69
                sGC = "C"
            Case 98
                sGC = "G"

        End Select


        ' Finds stock movements of other types whose detail lines point back to this document
        ' through a_fattur and a_fatid, and takes their header a_bno. There is one result row per
        ' detail line, so a header with three matching lines contributes its number three times.
        sSQL = ""
        sSQL = "SELECT stkhdet.a_tur, stkhdet.a_id, stkhdet.a_fattur, stkhdet.a_fatid, stkhmas.a_kod, stkhmas.a_bno"
        sSQL = sSQL & " FROM "
        sSQL = sSQL & " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        sSQL = sSQL & " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " (stkhdet.a_tur <> " & Val(FTUR.Tag) & ") "
        sSQL = sSQL & " AND (stkhdet.a_fattur = " & Val(FTUR.Tag) & ") "
        sSQL = sSQL & " AND (stkhdet.a_fatid = " & Val(K_ID.Text) & ")"
        dt_bakiye = SQL_TABLO(sSQL, "T", False, False, False)

        ' Each number, prefixed with "-", goes into the first of the five strings still shorter
        ' than 80 characters. The length is checked before appending, so a string at 78 characters
        ' that receives "-IRS12345" ends at 87. Once all five have reached 80, further numbers are
        ' not stored.
        For z = 0 To dt_bakiye.Rows.Count - 1

            If sBforma1.Length < 80 Then
                sBforma1 = sBforma1 & "-" & NULA(dt_bakiye, z, "a_bno")

            Else

                If sBforma2.Length < 80 Then
                    sBforma2 = sBforma2 & "-" & NULA(dt_bakiye, z, "a_bno")
                Else

                    If sBforma3.Length < 80 Then
                        sBforma3 = sBforma3 & "-" & NULA(dt_bakiye, z, "a_bno")
                    Else

                        If sBforma4.Length < 80 Then
                            sBforma4 = sBforma4 & "-" & NULA(dt_bakiye, z, "a_bno")
                        Else

                            If sBforma5.Length < 80 Then
                                sBforma5 = sBforma5 & "-" & NULA(dt_bakiye, z, "a_bno")
                            End If
                        End If
                    End If
                End If
            End If
        Next


        If sBforma1 Is Nothing Then
            sBforma1 = ""
        End If

        ' Clears this user's earlier staging rows for the same direction, type and id, so printing
        ' again does not duplicate lines. Rows staged by other users are keyed by their own a_user
        ' and stay untouched.
        sSQL = ""
        sSQL = "DELETE FROM tbl_fatklm"
        sSQL = sSQL & " WHERE (a_gc = N'" & sGC & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_user = " & KUL.KOD & ")"

        SQL_KOS(sSQL, False)

        ' Only grid rows whose "sid" stock id is nonzero are staged. The grid index z becomes
        ' a_sira, which the report query later orders by, so printed lines follow grid order even
        ' when rows are skipped.
        For z = 0 To XGrid1.Rows.Count - 1
            If NULN(XGrid1, z, "sid") Then

                sSQL = ""
                sSQL = "INSERT INTO tbl_fatklm "
                sSQL = sSQL & " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, "
                sSQL = sSQL & "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4,"
                sSQL = sSQL & "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy )"
                sSQL = sSQL & " VALUES ("
                sSQL = sSQL & "'" & sGC & "', "
                sSQL = sSQL & Val(FTUR.Tag) & ", "
                sSQL = sSQL & Val(K_ID.Text) & ", "
                sSQL = sSQL & z & ", "
                sSQL = sSQL & NULN(XGrid1, z, "sirano") & ", "
                sSQL = sSQL & KUL.KOD & ", "
                ' The dispatch date is converted with TTAR.TR2UK and quoted with single quotes
                ' doubled. The cari id comes from TextBox19.Tag and the warehouse id from
                ' TextBox12.Tag.
                sSQL = sSQL & "'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "', "
                sSQL = sSQL & Val(TextBox19.Tag) & ", "
                sSQL = sSQL & NULN(XGrid1, z, "sid") & ", "

                sSQL = sSQL & Val(TextBox12.Tag) & ", "

                sSQL = sSQL & NULD(XGrid1, z, "smik") & ", "

                sSQL = sSQL & NULD(XGrid1, z, "sfiyat") & ", "

                sSQL = sSQL & NULD(XGrid1, z, "skdvo") & ", "
                sSQL = sSQL & NULD(XGrid1, z, "tut_kdv") & ", "

                sSQL = sSQL & NULD(XGrid1, z, "sisko") & ", "
                sSQL = sSQL & NULD(XGrid1, z, "tut_isk") & ", "
                sSQL = sSQL & NULD(XGrid1, z, "stutar") & ", "

                ' After a_tutar come an empty a_ack, the grid index, a_kesin set to 1, and zeros
                ' for a_did, a_dtut and a_dkur.
                sSQL = sSQL & "'', "
                sSQL = sSQL & z & ", "
                sSQL = sSQL & "1, "
                sSQL = sSQL & "0, "
                sSQL = sSQL & "0, "
                sSQL = sSQL & "0, "
                ' The same five linked-number strings are written on every staged line, so a
                ' report can read them from any row of the document.
                sSQL = sSQL & "" & "'" & Replace(sBforma1, "'", "''") & "',"
                sSQL = sSQL & "" & "'" & Replace(sBforma2, "'", "''") & "',"
                sSQL = sSQL & "" & "'" & Replace(sBforma3, "'", "''") & "',"
                sSQL = sSQL & "" & "'" & Replace(sBforma4, "'", "''") & "',"
                sSQL = sSQL & "" & "'" & Replace(sBforma5, "'", "''") & "',"
                sSQL = sSQL & "'" & Replace(NULA(XGrid1, z, "sabirim"), "'", "''") & "', "

                sSQL = sSQL & NULD(XGrid1, z, "sbrmcarp") & ", "
                sSQL = sSQL & NULD(XGrid1, z, "sbrmmik") & ", "
                sSQL = sSQL & NULD(XGrid1, z, "sbrmfiy") & ") "
                SQL_KOS(sSQL, False)

            End If

        Next

        ' Runs only after every staged row exists, with the same type and id that key those rows.
        kdv_matrahlari(Val(FTUR.Tag), Val(K_ID.Text))

        ' The line-merge flag must be set on SINIFMAT before the YAZDIR calls below to have any
        ' effect on them.
        If CheckBox1.Checked Then

            SINIFMAT.satir_birlestir = True

        End If


        ' Printer mode uses airsyaz.bat when Dir finds it under that relative name, otherwise
        ' yaz.bat. Screen mode below passes ekran.bat to the same YAZDIR call.
        If ComboBox4.Text = Sozlukde_Bul("Yazıcı", L_LISAN) Then

            If Dir("airsyaz.bat") <> "" Then

                SINIFMAT.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "airsyaz.bat")

            Else

                SINIFMAT.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "yaz.bat")

            End If

        End If
        If ComboBox4.Text = Sozlukde_Bul("Ekran", L_LISAN) Then

            SINIFMAT.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "ekran.bat")

        End If

        ' Graphic mode first reads the stkgdet lines of this document and joins them to the
        ' stkgmas headers those lines point to. Grouping by a_bno lists each referenced number
        ' once.
        If ComboBox4.Text = Sozlukde_Bul("Grafik", L_LISAN) Then


            Dim sBelgeNolari As String = ""

            sSQL = ""
            sSQL = "SELECT "
            sSQL = sSQL & " MAS.a_bno "
            sSQL = sSQL & " FROM "
            sSQL = sSQL & " " & KUL.tper & "stkgdet AS DET INNER JOIN"
            sSQL = sSQL & " " & KUL.tper & "stkgmas AS MAS ON DET.a_fattur = MAS.a_tur AND DET.a_fatid = MAS.a_id "
            sSQL = sSQL & " WHERE (DET.a_tur = " & Val(FTUR.Tag) & ") AND (DET.a_id = " & Val(K_ID.Text) & ")"
            sSQL = sSQL & " GROUP BY MAS.a_bno"
            dt_yaz = SQL_TABLO(sSQL, "TABLO", True, True, True)


            ' Numbers are joined with " - " and no separator after the last, so A1 and B2 give "A1
            ' - B2". With no rows the string stays empty.
            For z = 0 To dt_yaz.Rows.Count - 1
                sBelgeNolari = sBelgeNolari & NULA(dt_yaz, z, "a_bno")

                If z = dt_yaz.Rows.Count - 1 Then
                Else
                    sBelgeNolari = sBelgeNolari & " - "
                End If
            Next


            ' Joins the header, maxid (matched on the document type, giving its name e_adi), the
            ' cari, the staging rows and the stock cards, limited to this user's rows in a_sira
            ' order. All joins are inner, so a staged line appears only if its header a_gc equals
            ' the sGC written above and its stock and cari records exist.
            sSQL = ""

            sSQL = "SELECT " & KUL.tper & "stkhmas.a_gc, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_tur, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_id, "
            sSQL = sSQL & " " & KUL.tper & "maxid.a_adi AS e_adi, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_kod AS e_kodu, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_bno AS e_belgeno, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_ack AS e_aciklama,"
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_tarih AS e_tarih, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_giskonto AS e_genelisk,"
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_isktop AS e_satisktop, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_kdvtop AS e_satkdvtop, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_tuttop AS e_sattuttop, "

            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_otvtop AS e_otvtoplam, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_sipno AS e_sipno, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_kod AS m_kodu, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_fcari, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_fadres1, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_fadres2, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_fvno, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_fvda,"
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_adi AS m_adi, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_aadi AS m_altedi, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_ilgili AS m_ilgili, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_unvan1 AS m_unvan1, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_unvan2 AS m_unvan2, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_fadres1 AS m_fadres1, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_fadres2 AS m_fadres2, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_fadres3 AS m_fadres3, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_ftel AS m_ftel, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_ffax AS m_ffax, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_fgsm AS m_fgsm, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_fsehir AS m_fsehir, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_femail AS m_femail, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_fweb AS m_fweb, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_sadres1 AS m_sadres1, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_sadres2 AS m_sadres2, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_sadres3 AS m_sadres3, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_stel AS m_stel, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_sgsm AS m_sgsm, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_ssehir AS m_ssehir, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_semail AS m_semail, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_sfax AS m_sfax, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_sweb AS m_sweb, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_vn AS m_verginosu, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_vd AS m_vergidairesi, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_ack AS m_aciklama, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_barkod AS m_barkod, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_bakiye AS m_bakiye, "
            sSQL = sSQL & " " & KUL.tfrm & "cari.a_bakiyetur AS m_bakiyetur, "
            sSQL = sSQL & " " & KUL.tfrm & "stok.a_kod AS s_kod, "
            sSQL = sSQL & " " & KUL.tfrm & "stok.a_adi AS s_adi, "
            sSQL = sSQL & " " & KUL.tfrm & "stok.a_aadi AS s_aadi, "
            sSQL = sSQL & " " & KUL.tfrm & "stok.a_birim AS s_birim, "
            sSQL = sSQL & " tbl_fatklm.a_sirano AS sk_sirano, "
            sSQL = sSQL & " tbl_fatklm.a_mik AS sk_mik, "
            sSQL = sSQL & " tbl_fatklm.a_brmfiy AS sk_brmfiy, "
            sSQL = sSQL & " tbl_fatklm.a_kdv AS sk_kdvoran, "
            sSQL = sSQL & " tbl_fatklm.a_kdvtut AS sk_kdvtut, "
            sSQL = sSQL & " tbl_fatklm.a_isk AS sk_satiriskoran, "
            sSQL = sSQL & " tbl_fatklm.a_isk1 AS sk_satiriskoran2, "
            sSQL = sSQL & " tbl_fatklm.a_isk2 AS sk_satiriskoran3, "
            sSQL = sSQL & " tbl_fatklm.a_isktut AS sk_satirisktut, "
            sSQL = sSQL & " tbl_fatklm.a_tutar AS sk_satirtutari, "
            sSQL = sSQL & " " & KUL.tfrm & "stok.a_barkod AS s_barkod,"
            sSQL = sSQL & " GETDATE() AS Tarih,"
            ' The plain line amount is quantity times unit price, taken before discount and tax.
            sSQL = sSQL & " tbl_fatklm.a_mik * tbl_fatklm.a_brmfiy AS Tutar,"
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_tuttop  - " & KUL.tper & "stkhmas.a_kdvtop as Kdv_Haric_Toplam,"
            sSQL = sSQL & " tbl_fatklm.a_irsaliyeler, "
            sSQL = sSQL & " tbl_fatklm.a_irsaliyeler1, "
            sSQL = sSQL & " tbl_fatklm.a_irsaliyeler2, "
            sSQL = sSQL & " tbl_fatklm.a_irsaliyeler3, "
            sSQL = sSQL & " tbl_fatklm.a_irsaliyeler4,"
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_vadetarihi AS e_vadetarih, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_irsaliye AS e_irsaliyeno, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_irsaliyetar,"
            sSQL = sSQL & " tbl_fatklm.a_ack AS sk_aciklama, "
            sSQL = sSQL & " tbl_fatklm.a_durum AS sk_durum, "
            sSQL = sSQL & " tbl_fatklm.a_atar AS sk_durumtarihi,"
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_kdvtevora As Tevkifat_Orani, "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_kdvtevtut As Tevkifat_Tutari,"
            ' The original VAT is the header VAT total plus the withheld VAT amount.
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_kdvtop + " & KUL.tper & "stkhmas.a_kdvtevtut As e_asilkdvtut,"
            sSQL = sSQL & " tbl_fatklm.a_ko1 As KDV_ORAN1,"
            sSQL = sSQL & " tbl_fatklm.a_km1 As KDV_MATRAH1,"
            sSQL = sSQL & " tbl_fatklm.a_kt1 As KDV_TUTAR1,"
            sSQL = sSQL & " tbl_fatklm.a_ko2 As KDV_ORAN2,"
            sSQL = sSQL & " tbl_fatklm.a_km2 As KDV_MATRAH2,"
            sSQL = sSQL & " tbl_fatklm.a_kt2 As KDV_TUTAR2,"
            sSQL = sSQL & " tbl_fatklm.a_ko3 As KDV_ORAN3,"
            sSQL = sSQL & " tbl_fatklm.a_km3 As KDV_MATRAH3,"
            sSQL = sSQL & " tbl_fatklm.a_kt3 As KDV_TUTAR3,"
            sSQL = sSQL & " tbl_fatklm.a_ko4 As KDV_ORAN4,"
            sSQL = sSQL & " tbl_fatklm.a_km4 As KDV_MATRAH4,"
            sSQL = sSQL & " tbl_fatklm.a_kt4 As KDV_TUTAR4,"
            sSQL = sSQL & " tbl_fatklm.a_ko5 As KDV_ORAN5,"
            sSQL = sSQL & " tbl_fatklm.a_km5 As KDV_MATRAH5,"
            sSQL = sSQL & " tbl_fatklm.a_kt5 As KDV_TUTAR5,"
            sSQL = sSQL & " tbl_fatklm.a_aratoplam As Fatura_Ara_Toplam,"
            sSQL = sSQL & " tbl_fatklm.a_sbrm As Islem_Birimi, "
            sSQL = sSQL & " tbl_fatklm.a_sbrmcrp As Islem_Birim_Carpani, "
            sSQL = sSQL & " tbl_fatklm.a_sbrmmik As Islem_Birim_Miktari, "
            sSQL = sSQL & " tbl_fatklm.a_sbrmfiy As Islem_Birim_Fiyati,"
            ' Strips VAT from the unit price, so 118 at a 18 rate gives 118 / 1.18 = 100. The next
            ' column instead divides the line total by quantity, so a staged line with zero a_mik
            ' divides by zero.
            sSQL = sSQL & " tbl_fatklm.a_brmfiy / ((100 + tbl_fatklm.a_kdv)/100) AS Kdv_Haric_BrmFiy, "
            sSQL = sSQL & " tbl_fatklm.a_tutar / tbl_fatklm.a_mik  AS Kdv_Haric_BrmFiy2, "
            sSQL = sSQL & " tbl_fatklm.a_tutar - tbl_fatklm.a_kdvtut As Kdv_Haric_SatirTutari,"
            sSQL = sSQL & " tbl_fatklm.a_tutar / tbl_fatklm.a_mik  AS Kdv_Haric_BrmFiy2,"


            sSQL = sSQL & " tbl_fatklm.a_otvy  AS Otv_Yuzde,"
            sSQL = sSQL & " tbl_fatklm.a_otvt  AS Otv_Tutar,"
            sSQL = sSQL & " tbl_fatklm.a_oivy  AS Oiv_Yuzde,"
            sSQL = sSQL & " tbl_fatklm.a_oivt  AS Oiv_Tutar,"
            ' The linked document numbers are added as a constant column on every row, with quotes
            ' doubled.
            sSQL = sSQL & " '" & Replace(sBelgeNolari, "'", "''") & "' as a_faturanolari"

            sSQL = sSQL & " FROM  " & KUL.tper & "stkhmas INNER JOIN "
            sSQL = sSQL & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN "
            sSQL = sSQL & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN "
            sSQL = sSQL & " tbl_fatklm ON " & KUL.tper & "stkhmas.a_gc = tbl_fatklm.a_gc AND " & KUL.tper & "stkhmas.a_tur = tbl_fatklm.a_tur AND "
            sSQL = sSQL & " " & KUL.tper & "stkhmas.a_id = tbl_fatklm.a_id INNER JOIN "
            sSQL = sSQL & " " & KUL.tfrm & "stok ON tbl_fatklm.a_stok_id = " & KUL.tfrm & "stok.a_id "
            sSQL = sSQL & " WHERE     (" & KUL.tper & "stkhmas.a_tur = " & Val(FTUR.Tag) & ") AND (" & KUL.tper & "stkhmas.a_id = " & Val(K_ID.Text) & ") AND (tbl_fatklm.a_user = " & KUL.KOD & ") "
            sSQL = sSQL & " ORDER BY tbl_fatklm.a_sira"

            ' The same query runs twice, so the report's two data sources are separate tables with
            ' the same content. The report file is chosen by type, so type 43 opens
            ' r_irs_al_43.frx.
            dt_yaz = SQL_TABLO(sSQL, "VERI", True, True, True)
            dt_OZIDS = SQL_TABLO(sSQL, "VERI", True, True, True)


            Dim FR_GSTER = New FR_Goster()
            FR_GSTER.R_TUR = "DATA1"
            FR_GSTER.R_DOSYA = "r_irs_al_" & Val(FTUR.Tag) & ".frx"
            FR_GSTER.R_VERI = dt_yaz
            FR_GSTER.R_VERI1 = dt_OZIDS
            FR_GSTER.R_SQL = ""

            FR_GSTER.MdiParent = F_ANA
            FR_GSTER.Show()

            FARE(Me, 0)

        End If

        ' The user-defined mode opens the report selector for class type + 1000, so type 43 uses
        ' 1043, along with the document's type and id. By this point the staging rows and VAT step
        ' have already run.
        If ComboBox4.Text = Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then

            FARE(Me, 0)

            Dim FR_RAPOR_SEC_Frm = New Fr_rapor_Sec()

            FR_RAPOR_SEC_Frm.X_SINIF = Val(FTUR.Tag) + 1000
            FR_RAPOR_SEC_Frm.X_Tur = Val(FTUR.Tag)
            FR_RAPOR_SEC_Frm.X_Id = Val(K_ID.Text)
            FR_RAPOR_SEC_Frm.Show()

        Else


        End If


    End Sub


End Class
