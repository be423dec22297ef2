' Prints the note loaded in the form, once it is approved. The "Kare Barkod" choice opens a report
' straight from the grid data and stops there. Every other output choice first stages the note in
' tbl_fatklm for the current user and then hands it to a printer batch file, a screen batch file,
' a graphic .frx report or a report picker. Staging runs in a fixed order: the print counter is
' raised, lot numbers and linked document numbers are packed into five text buckets each, and the
' user's old staged rows for the note are deleted. Then one row is inserted per grid line that has
' a stock id, the VAT routine runs, and the chosen address is written onto the staged rows. The
' graphic report reads those rows back filtered by a_gc, type, id and user, so all staging steps
' must finish before it is built.
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_SAT

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim t As New DataTable
        Dim t1 As New DataTable
        Dim sinif As New sinifmatbu
        Dim txt As String = ""
        Dim tm As New DataTable
        Dim i As Integer = 0
        Dim t1d As Integer = 0
        Dim tbarkod As New DataTable
        Dim tdet As New DataTable
        Dim tdets As New DataTable
        Dim belgeno As String
        Dim belgeno1 As String
        Dim belgeno2 As String
        Dim belgeno3 As String
        Dim belgeno4 As String
        Dim lotno As String = ""
        Dim lotno1 As String = ""
        Dim lotno2 As String = ""
        Dim lotno3 As String = ""
        Dim lotno4 As String = ""
        ' Assigning the division to an Integer rounds it, with halves going to the even number: 23
        ' grid rows give 2.3 → 2, 25 give 2.5 → 2 and 35 give 3.5 → 4. The array and the loop
        ' below then hold adr_fatloop + 1 entries, for example 3 for 23 rows.
        Dim adr_fatloop As Integer = XGrid1.Rows.Count / 10
        Dim barkodizi(adr_fatloop) As String
        Dim tbarkodizi As New DataTable
        tbarkodizi.Columns.Add("a_id", GetType(String))
        tbarkodizi.Columns.Add("a_barkod", GetType(String))

        belgeno = ""
        belgeno1 = ""
        belgeno2 = ""
        belgeno3 = ""
        belgeno4 = ""

        ' While Button7 is still enabled the note is treated as unapproved, and the method stops
        ' before any counter, staged row or report is touched.
        If Button7.Enabled Then
            SORU("Uyarı", "Onaylanmamış İrsaliye yazdırılamaz.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' Output modes are picked by comparing the combo text with the label Sozlukde_Bul returns
        ' for L_LISAN. This mode leaves before the print counter is raised and before tbl_fatklm
        ' is touched, giving the report the company row for KUL.FIRMA plus the strings
        ' KareBarkodOlustur put into barkodizi from the grid data.
        If ComboBox4.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then
            tbarkod = XGrid1.DataSource

            KareBarkodOlustur(barkodizi, tbarkod)

            ' Each array slot becomes one row keyed by its index, 0 through adr_fatloop.
            For i = 0 To adr_fatloop
                tbarkodizi.Rows.Add(i, barkodizi(i))
            Next

            txt = ""
            txt = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            txt = txt & " FROM tbl_firma"
            txt = txt & " WHERE(a_id = " & Val(KUL.FIRMA) & ")"

            tbarkod = SQL_TABLO(txt, "T", False, False, False)

            Dim Y16 As New FR_Goster
            Y16.R_TUR = "DATA1"
            Y16.R_VERI = tbarkod
            Y16.R_VERI1 = tbarkodizi
            Y16.R_DOSYA = "r_karebarkod.frx"
            Y16.R_SQL = ""

            Y16.MdiParent = F_ANA
            Y16.Show()
            Exit Sub
        End If

        ' With no currency chosen, sinif keeps its own defaults; otherwise Dov_Adi gets a_kod and
        ' Dov_Krs gets a_abrm from the tbl_doviz row for the selected id.
        If Val(ComboBox7.SelectedValue) <> 0 Then
            txt = ""
            txt = "SELECT a_id, a_kod, a_adi, a_abrm, a_bsay, a_tur, a_sd, a_cuser, a_muser, a_bloke "
            txt += " FROM tbl_doviz"
            txt = txt & " WHERE a_id = " & Val(ComboBox7.SelectedValue) & ""
            tbarkod = SQL_TABLO(txt, "T", False, False, False)
            sinif.Dov_Adi = NULA(tbarkod, 0, "a_kod")
            sinif.Dov_Krs = NULA(tbarkod, 0, "a_abrm")
        End If

        Dim kul_par As New Kul_Param
        ' This call runs before the reprint question, so it happens even when the user cancels
        ' there.
        kul_par.Ekle_Guncelle(Val(KUL.KOD), "SATIRS_Yazdir", "SATIRS", ComboBox4.Text, 0, 0, "")

        txt = ""
        txt = "SELECT a_tur, a_id, a_yazsay"
        txt = txt & " FROM " & KUL.tper & "stkhmas"
        txt = txt & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        tbarkod = SQL_TABLO(txt, "T", False, False, False)

        ' a_yazsay counts earlier prints; when it is above zero the user must confirm, and
        ' answering No leaves the count unchanged.
        If NULN(tbarkod, 0, "a_yazsay") > 0 Then
            If SORU("Uyarı", Sozlukde_Bul("İrsaliye ", L_LISAN) & NULN(tbarkod, 0, "a_yazsay") & Sozlukde_Bul(" kez yazdırılmış. Tekrar Yazdırılsın mı ? ", L_LISAN), "HE") = XL_Hayir Then
                TextBox9.Focus()
                Exit Sub
            End If
        End If

        ' The counter is raised here, before any output step runs, for every mode except Kare
        ' Barkod; a stored 2 becomes 3 whether or not a report is then shown.
        txt = "Update " & KUL.tper & "stkhmas"
        txt = txt & " SET a_yazsay = " & NULN(tbarkod, 0, "a_yazsay") + 1
        txt = txt & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        SQL_KOS(txt, False)


            Dim tt As String
            tt = ""
            ' tt is written as a_gc on every staged row and filters the delete and the address
            ' updates; a type not listed leaves it as initialised above.
            Select Case Val(FTUR.Tag)
                Case 40, 41, 42 : tt = "C"
                Case 43, 44 : tt = "G"
                Case 69, 94, 95, 96 : tt = "C"
            End Select

        lotno = ""
        lotno1 = ""
        lotno2 = ""
        lotno3 = ""
        lotno4 = ""

        ' Lot rows come from stokparti for this note's type and id, in the order the query returns
        ' them.
        txt = "SELECT a_tur, a_id, a_sira, a_stok_id, a_lotno, a_giren, a_cikan, a_sonkultar, a_cari_id, a_depo_id, a_tarih, a_b1, a_b2, a_b3, a_b4, a_b5"
        txt = txt & " FROM " & KUL.tfrm & "stokparti"
        txt = txt & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"

        tdets = SQL_TABLO(txt, "T", False, False, False)
        ' Each lot goes to the first of five buckets whose current length plus the lot's length is
        ' under 79, with the comma added with it not counted. So 70 + 8 = 78 passes and leaves the
        ' bucket at 79 characters. A short lot can still land in an earlier bucket after a longer
        ' one moved on, and a lot that fits no bucket is dropped.
        For i = 0 To tdets.Rows.Count - 1
            If lotno.Length + Len(NULA(tdets, i, "a_lotno")) < 79 Then
                lotno = lotno & "," & NULA(tdets, i, "a_lotno")
            Else
                If lotno1.Length + Len(NULA(tdets, i, "a_lotno")) < 79 Then
                    lotno1 = lotno1 & "," & NULA(tdets, i, "a_lotno")
                Else
                    If lotno2.Length + Len(NULA(tdets, i, "a_lotno")) < 79 Then
                        lotno2 = lotno2 & "," & NULA(tdets, i, "a_lotno")
                    Else
                        If lotno3.Length + Len(NULA(tdets, i, "a_lotno")) < 79 Then
                            lotno3 = lotno3 & "," & NULA(tdets, i, "a_lotno")
                        Else
                            If lotno4.Length + Len(NULA(tdets, i, "a_lotno")) < 79 Then
                                lotno4 = lotno4 & "," & NULA(tdets, i, "a_lotno")
                            End If
                        End If
                    End If
                End If
            End If
        Next
        ' A non-empty bucket begins with the separator from its first append; Mid from position 2
        ' to the end removes only that character, and empty buckets are left as they are.
        If Mid(lotno, 1, 1) = "," Then lotno = Mid(lotno, 2, Len(lotno))
        If Mid(lotno1, 1, 1) = "," Then lotno1 = Mid(lotno1, 2, Len(lotno1))
        If Mid(lotno2, 1, 1) = "," Then lotno2 = Mid(lotno2, 2, Len(lotno2))
        If Mid(lotno3, 1, 1) = "," Then lotno3 = Mid(lotno3, 2, Len(lotno3))
        If Mid(lotno4, 1, 1) = "," Then lotno4 = Mid(lotno4, 2, Len(lotno4))

            txt = ""
            ' Finds detail lines of other document types whose a_fattur and a_fatid point at this
            ' note, together with the a_bno of their headers.
            txt = "SELECT stkhdet.a_tur, stkhdet.a_id, stkhdet.a_fattur, stkhdet.a_fatid, stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
            txt += " FROM "
            txt = txt & " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
            txt = txt & " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
            txt += " WHERE "
            txt = txt & " (stkhdet.a_tur <> " & Val(FTUR.Tag) & ") "
            txt = txt & " AND (stkhdet.a_fattur = " & Val(FTUR.Tag) & ") "
            txt = txt & " AND (stkhdet.a_fatid = " & Val(K_ID.Text) & ")"

            tdet = SQL_TABLO(txt, "T", False, False, False)
            ' Unlike the lot packing, only the bucket's length before the append is tested, so a
            ' bucket at 79 characters still takes a whole number and can pass 80. Numbers that
            ' come after the fifth bucket is full are dropped.
            For t1d = 0 To tdet.Rows.Count - 1
                If belgeno.Length < 80 Then
                    ' Each bucket's first append puts a "-" in front, which is removed after the
                    ' loop the way the lot strings are stripped. One entry is added per matching detail
                    ' line, so a document linked by three lines shows its number three times.
                    belgeno = belgeno & "-" & NULA(tdet, t1d, "a_bno")
                Else
                    If belgeno1.Length < 80 Then
                        belgeno1 = belgeno1 & "-" & NULA(tdet, t1d, "a_bno")
                    Else
                        If belgeno2.Length < 80 Then
                            belgeno2 = belgeno2 & "-" & NULA(tdet, t1d, "a_bno")
                        Else
                            If belgeno3.Length < 80 Then
                                belgeno3 = belgeno3 & "-" & NULA(tdet, t1d, "a_bno")
                            Else
                                If belgeno4.Length < 80 Then
                                    belgeno4 = belgeno4 & "-" & NULA(tdet, t1d, "a_bno")
                                End If
                            End If
                        End If
                    End If
                End If
            Next

        belgeno = belgeno & ""
        If Mid(belgeno, 1, 1) = "-" Then belgeno = Mid(belgeno, 2, Len(belgeno))
        If Mid(belgeno1, 1, 1) = "-" Then belgeno1 = Mid(belgeno1, 2, Len(belgeno1))
        If Mid(belgeno2, 1, 1) = "-" Then belgeno2 = Mid(belgeno2, 2, Len(belgeno2))
        If Mid(belgeno3, 1, 1) = "-" Then belgeno3 = Mid(belgeno3, 2, Len(belgeno3))
        If Mid(belgeno4, 1, 1) = "-" Then belgeno4 = Mid(belgeno4, 2, Len(belgeno4))

        ' Clears this user's earlier staged rows for the note so that a reprint does not pile up
        ' duplicates; rows staged by other users for the same note are kept.
        txt = ""
        txt = "DELETE FROM tbl_fatklm"
        txt = txt & " WHERE (a_gc = N'" & tt & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_user = " & KUL.KOD & ")"
        SQL_KOS(txt, False)

        ' Only grid rows with a non-zero sid are staged. a_sira takes the grid index i, not the
        ' grid's sira, so skipped rows leave gaps: staging rows 0 and 2 with row 1 empty gives
        ' a_sira 0 and 2.
        For i = 0 To XGrid1.Rows.Count - 1
            If NULN(XGrid1, i, "sid") <> 0 Then

                txt = ""
                txt += " SELECT a_durum, a_atar, a_ack"
                txt = txt & " FROM " & KUL.tper & "stkcdet "
                txt = txt & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULN(XGrid1, i, "sira") & ")"

                ' a_ack from this result is used in the insert; status and status date are copied
                ' by the update that follows it.
                tm = SQL_TABLO(txt)

                txt = ""
                ' Note-level values are repeated on every staged line: the date, the ids from
                ' TextBox19.Tag and TextBox12.Tag, and all ten bucket strings. Quotes in grid text
                ' and buckets are doubled, but in a_ack they are replaced by an acute accent.
                ' a_bloke also receives i, and a_kesin, a_did, a_dtut and a_dkur are fixed at 1,
                ' 0, 0 and 0.
                txt = "INSERT INTO tbl_fatklm "
                txt += " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, "
                txt += "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4,"
                txt += "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_fatfiyat, a_slot1, a_slot2, a_slot3, a_slot4, a_slot5 )"
                txt += " VALUES ("
                txt = txt & "'" & tt & "', "
                txt = txt & Val(FTUR.Tag) & ", "
                txt = txt & Val(K_ID.Text) & ", "
                txt = txt & i & ", "
                txt = txt & NULN(XGrid1, i, "sirano") & ", "
                txt = txt & KUL.KOD & ", "
                txt = txt & "'" + TTAR.TR2UK(TextBox5.Text) & "', "
                txt = txt & Val(TextBox19.Tag) & ", "
                txt = txt & NULN(XGrid1, i, "sid") & ", "
                txt = txt & Val(TextBox12.Tag) & ", "
                txt = txt & NULD(XGrid1, i, "smik") & ", "
                txt = txt & NULD(XGrid1, i, "sfiyat") & ", "
                txt = txt & NULD(XGrid1, i, "skdvo") & ", "
                txt = txt & NULD(XGrid1, i, "tut_kdv") & ", "
                txt = txt & NULD(XGrid1, i, "sisko") & ", "
                txt = txt & NULD(XGrid1, i, "tut_isk") & ", "
                txt = txt & NULD(XGrid1, i, "stutar") & ", "
                txt = txt & "'" & NULA(tm, 0, "a_ack").Replace("'", "´") & "', "
                txt = txt & i & ", "
                txt += "1, "
                txt += "0, "
                txt += "0, "
                txt += "0, "
                txt = txt & "'" + belgeno.Replace("'", "''") + "',"
                txt = txt & "'" + belgeno1.Replace("'", "''") + "',"
                txt = txt & "'" + belgeno2.Replace("'", "''") + "',"
                txt = txt & "'" + belgeno3.Replace("'", "''") + "',"
                txt = txt & "'" + belgeno4.Replace("'", "''") + "',"
                txt = txt & "'" & NULA(XGrid1, i, "sabirim").Replace("'", "''") & "', "
                txt = txt & NULD(XGrid1, i, "sbrmcarp") & ", "
                txt = txt & NULD(XGrid1, i, "sbrmmik") & ", "
                txt = txt & NULD(XGrid1, i, "sbrmfiy") & ", "

                txt = txt & NULD(XGrid1, i, "a_fatfiyat") & ", "
                txt = txt & "'" + lotno.Replace("'", "''") + "',"
                txt = txt & "'" + lotno1.Replace("'", "''") + "',"
                txt = txt & "'" + lotno2.Replace("'", "''") + "',"
                txt = txt & "'" + lotno3.Replace("'", "''") + "',"
                txt = txt & "'" + lotno4.Replace("'", "''") + "' "

                txt += " ) "

                SQL_KOS(txt, False)

                ' Must follow the insert because it targets the row just written: @SIRA is the
                ' staged index i, while @DSIRA is the grid's own sira, used to find the source
                ' stkcdet line. Values are passed as parameters to Veritabani.Calistir rather than
                ' joined into the text.
                txt = "UPDATE tbl_fatklm SET a_durum = D.a_durum, a_atar = D.a_atar"
                txt = txt & " FROM tbl_fatklm INNER JOIN " & KUL.tper & "stkcdet AS D ON D.a_tur = tbl_fatklm.a_tur AND D.a_id = tbl_fatklm.a_id AND D.a_sira = @DSIRA"
                txt = txt & " WHERE tbl_fatklm.a_gc = @GC AND tbl_fatklm.a_tur = @TUR AND tbl_fatklm.a_id = @ID AND tbl_fatklm.a_user = @USER AND tbl_fatklm.a_sira = @SIRA"
                Global.SqlServer.Veritabani.Calistir(B_SQL, txt, "@DSIRA", NULN(XGrid1, i, "sira"), "@GC", tt, "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@USER", Val(KUL.KOD), "@SIRA", i)

            End If
        Next

        ' Runs once, after the loop has staged every line, with the note's type and id.
        kdv_matrahlari(Val(FTUR.Tag), Val(K_ID.Text))

        ' A zero selection takes the a_f address fields of the cari record in TextBox19.Tag,
        ' labelled 'Geçerli Adres'. Any other value selects the cari_adres row of that record
        ' whose a_sira equals the selection, using its own a_adi as the label.
        If Val(ADRES_SEVK.SelectedValue) = 0 Then
            txt = "SELECT a_id, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_fpkod, a_fulke, a_vn, a_vd"
            txt = txt & " FROM " & KUL.tfrm & "cari"
            txt = txt & " WHERE(a_id = " & Val(TextBox19.Tag) & ")"
            tbarkod = SQL_TABLO(txt, "c", False, False, False)

            txt = ""
            txt = "UPDATE tbl_fatklm "
            txt += " SET "
            txt += " a_adr_adi    = N'Geçerli Adres', "
            txt = txt & " a_adr_adres1 = N'" & NULA(tbarkod, 0, "a_fadres1").Replace("'", "''") & "', "
            txt = txt & " a_adr_adres2 = N'" & NULA(tbarkod, 0, "a_fadres2").Replace("'", "''") & "', "
            txt = txt & " a_adr_adres3 = N'" & NULA(tbarkod, 0, "a_fadres3").Replace("'", "''") & "', "
            txt = txt & " a_adr_tel    = N'" & NULA(tbarkod, 0, "a_ftel").Replace("'", "''") & "', "
            txt = txt & " a_adr_fax    = N'" & NULA(tbarkod, 0, "a_ffax").Replace("'", "''") & "', "
            txt = txt & " a_adr_gsm    = N'" & NULA(tbarkod, 0, "a_fgsm").Replace("'", "''") & "', "
            txt = txt & " a_adr_pkod   = N'" & NULA(tbarkod, 0, "a_fpkod").Replace("'", "''") & "', "
            txt = txt & " a_adr_ulke   = " & NULN(tbarkod, 0, "a_fulke") & " , "
            ' The country id is stored as a number, and its a_adi from tbl_ULKE, fetched through
            ' VT_BILGI, fills the text column.
            txt = txt & " a_adr_ulkes  = N'" & Replace(VT_BILGI("tbl_ULKE", "a_id", "a_adi", NULN(tbarkod, 0, "a_fulke")), "'", "''") & "', "
            txt = txt & " a_adr_sehir  = N'" & NULA(tbarkod, 0, "a_fsehir").Replace("'", "''") & "', "
            txt = txt & " a_adr_email  = N'" & NULA(tbarkod, 0, "a_femail").Replace("'", "''") & "', "
            txt = txt & " a_adr_web    = N'" & NULA(tbarkod, 0, "a_fweb").Replace("'", "''") & "', "
            txt = txt & " a_adr_vdaire = N'" & NULA(tbarkod, 0, "a_vd").Replace("'", "''") & "', "
            txt = txt & " a_adr_vnosu  = N'" & NULA(tbarkod, 0, "a_vn").Replace("'", "''") & "' "
            ' Filtered by user and note, so the address lands only on this note's rows of this user.
            txt = txt & " WHERE (a_gc = N'" & tt & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_user = " & KUL.KOD & ")"

            SQL_KOS(txt, False)
        Else

            txt = ""
            txt = "SELECT a_id, a_sira, a_adi, a_adres1, a_adres2, a_adres3, a_tel, a_fax, a_gsm, a_pkod, a_ulke, a_sehir, a_email, a_web, a_vdaire, a_vnosu"
            txt = txt & " FROM " & KUL.tfrm & "cari_adres"
            txt = txt & " WHERE (a_id = " & Val(TextBox19.Tag) & ") AND (a_sira = " & Val(ADRES_SEVK.SelectedValue) & ")"

            tbarkod = SQL_TABLO(txt, "c", False, False, False)

            txt = ""
            txt = "UPDATE tbl_fatklm "
            txt += " SET "
            txt = txt & " a_adr_adi    = N'" & NULA(tbarkod, 0, "a_adi").Replace("'", "''") & "', "
            txt = txt & " a_adr_adres1 = N'" & NULA(tbarkod, 0, "a_adres1").Replace("'", "''") & "', "
            txt = txt & " a_adr_adres2 = N'" & NULA(tbarkod, 0, "a_adres2").Replace("'", "''") & "', "
            txt = txt & " a_adr_adres3 = N'" & NULA(tbarkod, 0, "a_adres3").Replace("'", "''") & "', "
            txt = txt & " a_adr_tel    = N'" & NULA(tbarkod, 0, "a_tel").Replace("'", "''") & "', "
            txt = txt & " a_adr_fax    = N'" & NULA(tbarkod, 0, "a_fax").Replace("'", "''") & "', "
            txt = txt & " a_adr_gsm    = N'" & NULA(tbarkod, 0, "a_gsm").Replace("'", "''") & "', "
            txt = txt & " a_adr_pkod   = N'" & NULA(tbarkod, 0, "a_pkod").Replace("'", "''") & "', "
            txt = txt & " a_adr_ulke   = " & NULN(tbarkod, 0, "a_ulke") & " , "
            txt = txt & " a_adr_ulkes  = N'" & Replace(VT_BILGI("tbl_ULKE", "a_id", "a_adi", NULN(tbarkod, 0, "a_ulke")), "'", "''") & "', "
            txt = txt & " a_adr_sehir  = N'" & NULA(tbarkod, 0, "a_sehir").Replace("'", "''") & "', "
            txt = txt & " a_adr_email  = N'" & NULA(tbarkod, 0, "a_email").Replace("'", "''") & "', "
            txt = txt & " a_adr_web    = N'" & NULA(tbarkod, 0, "a_web").Replace("'", "''") & "', "
            txt = txt & " a_adr_vdaire = N'" & NULA(tbarkod, 0, "a_vdaire").Replace("'", "''") & "', "
            txt = txt & " a_adr_vnosu  = N'" & NULA(tbarkod, 0, "a_vnosu").Replace("'", "''") & "' "
            txt = txt & " WHERE (a_gc = N'" & tt & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_user = " & KUL.KOD & ")"

            SQL_KOS(txt, False)
        End If

        ' sinif is created fresh on each click, so this flag is only switched on here and is never
        ' carried over from an earlier print.
        If CheckBox1.Checked Then sinif.satir_birlestir = True


        If ComboBox4.Text = Sozlukde_Bul("Yazıcı", L_LISAN) Then
            ' Dir with a bare file name checks the current directory, so a sirsyaz.bat placed
            ' there is used in place of yaz.bat.
            If Dir("sirsyaz.bat") <> "" Then
                sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "sirsyaz.bat")
            Else
                sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "yaz.bat")
            End If
        End If

        If ComboBox4.Text = Sozlukde_Bul("Ekran", L_LISAN) Then
            sinif.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "ekran.bat")
        End If

        ' Collects the distinct a_bno values (GROUP BY) of stkcmas headers that this note's
        ' stkcdet lines point at, joined with " - ". Headers A1 and B2 give "A1 - B2", and with no
        ' linked headers a_faturanolari is empty.
        If ComboBox4.Text = Sozlukde_Bul("Grafik", L_LISAN) Then
            Dim baz As String = ""


            txt = ""
            txt = "SELECT "
            txt += " MAS.a_bno "
            txt += " FROM "
            txt = txt & " " & KUL.tper & "stkcdet AS DET INNER JOIN"
            txt = txt & " " & KUL.tper & "stkcmas AS MAS ON DET.a_fattur = MAS.a_tur AND DET.a_fatid = MAS.a_id "
            txt = txt & " WHERE (DET.a_tur = " & Val(FTUR.Tag) & ") AND (DET.a_id = " & Val(K_ID.Text) & ")"
            txt += " GROUP BY MAS.a_bno"

            tbarkod = SQL_TABLO(txt, "TABLO", True, True, True)
            For i = 0 To tbarkod.Rows.Count - 1
                baz = baz & NULA(tbarkod, i, "a_bno")
                If i <> tbarkod.Rows.Count - 1 Then baz = baz + " - "
            Next

            txt = ""
            ' Reads the staged rows back joined to the header, maxid, cari and stok. Because the
            ' joins are inner joins, a staged line whose stock or cari row is missing drops out.
            ' Only this user's rows are returned, ordered by the staged index.
            txt = "SELECT " & KUL.tper & "stkhmas.a_gc, "
            txt = txt & " " & KUL.tper & "stkhmas.a_tur, "
            txt = txt & " " & KUL.tper & "stkhmas.a_id, "
            txt = txt & " " & KUL.tper & "maxid.a_adi AS e_adi, "
            txt = txt & " " & KUL.tper & "stkhmas.a_kod AS e_kodu, "
            txt = txt & " " & KUL.tper & "stkhmas.a_bno AS e_belgeno, "
            txt = txt & " " & KUL.tper & "stkhmas.a_ack AS e_aciklama,"
            txt = txt & " " & KUL.tper & "stkhmas.a_tarih AS e_tarih, "
            txt = txt & " " & KUL.tper & "stkhmas.a_giskonto AS e_genelisk,"
            txt = txt & " " & KUL.tper & "stkhmas.a_isktop AS e_satisktop, "
            txt = txt & " " & KUL.tper & "stkhmas.a_kdvtop AS e_satkdvtop, "
            txt = txt & " " & KUL.tper & "stkhmas.a_tuttop AS e_sattuttop, "
            txt = txt & " " & KUL.tper & "stkhmas.a_otvtop AS e_otvtoplam, "
            txt = txt & " " & KUL.tper & "stkhmas.a_sipno AS e_sipno, "
            txt = txt & " " & KUL.tfrm & "cari.a_kod AS m_kodu, "
            txt = txt & " " & KUL.tper & "stkhmas.a_fcari, "
            txt = txt & " " & KUL.tper & "stkhmas.a_fadres1, "
            txt = txt & " " & KUL.tper & "stkhmas.a_fadres2, "
            txt = txt & " " & KUL.tper & "stkhmas.a_fvno, "
            txt = txt & " " & KUL.tper & "stkhmas.a_fvda,"
            txt = txt & " " & KUL.tfrm & "cari.a_adi AS m_adi, "
            txt = txt & " " & KUL.tfrm & "cari.a_aadi AS m_altedi, "
            txt = txt & " " & KUL.tfrm & "cari.a_ilgili AS m_ilgili, "
            txt = txt & " " & KUL.tfrm & "cari.a_unvan1 AS m_unvan1, "
            txt = txt & " " & KUL.tfrm & "cari.a_unvan2 AS m_unvan2, "
            txt = txt & " " & KUL.tfrm & "cari.a_fadres1 AS m_fadres1, "
            txt = txt & " " & KUL.tfrm & "cari.a_fadres2 AS m_fadres2, "
            txt = txt & " " & KUL.tfrm & "cari.a_fadres3 AS m_fadres3, "
            txt = txt & " " & KUL.tfrm & "cari.a_ftel AS m_ftel, "
            txt = txt & " " & KUL.tfrm & "cari.a_ffax AS m_ffax, "
            txt = txt & " " & KUL.tfrm & "cari.a_fgsm AS m_fgsm, "
            txt = txt & " " & KUL.tfrm & "cari.a_fsehir AS m_fsehir, "
            txt = txt & " " & KUL.tfrm & "cari.a_femail AS m_femail, "
            txt = txt & " " & KUL.tfrm & "cari.a_fweb AS m_fweb, "
            txt = txt & " " & KUL.tfrm & "cari.a_sadres1 AS m_sadres1, "
            txt = txt & " " & KUL.tfrm & "cari.a_sadres2 AS m_sadres2, "
            txt = txt & " " & KUL.tfrm & "cari.a_sadres3 AS m_sadres3, "
            txt = txt & " " & KUL.tfrm & "cari.a_stel AS m_stel, "
            txt = txt & " " & KUL.tfrm & "cari.a_sgsm AS m_sgsm, "
            txt = txt & " " & KUL.tfrm & "cari.a_ssehir AS m_ssehir, "
            txt = txt & " " & KUL.tfrm & "cari.a_semail AS m_semail, "
            txt = txt & " " & KUL.tfrm & "cari.a_sfax AS m_sfax, "
            txt = txt & " " & KUL.tfrm & "cari.a_sweb AS m_sweb, "
            txt = txt & " " & KUL.tfrm & "cari.a_vn AS m_verginosu, "
            txt = txt & " " & KUL.tfrm & "cari.a_vd AS m_vergidairesi, "
            txt = txt & " " & KUL.tfrm & "cari.a_ack AS m_aciklama, "
            txt = txt & " " & KUL.tfrm & "cari.a_barkod AS m_barkod, "
            txt = txt & " " & KUL.tfrm & "cari.a_bakiye AS m_bakiye, "
            txt = txt & " " & KUL.tfrm & "cari.a_bakiyetur AS m_bakiyetur, "
            txt = txt & " " & KUL.tfrm & "stok.a_kod AS s_kod, "
            txt = txt & " " & KUL.tfrm & "stok.a_adi AS s_adi, "
            txt = txt & " " & KUL.tfrm & "stok.a_aadi AS s_aadi, "
            txt = txt & " " & KUL.tfrm & "stok.a_birim AS s_birim, "
            txt += " tbl_fatklm.a_sirano AS sk_sirano, "
            txt += " tbl_fatklm.a_mik AS sk_mik, "
            txt += " tbl_fatklm.a_brmfiy AS sk_brmfiy, "
            txt += " tbl_fatklm.a_kdv AS sk_kdvoran, "
            txt += " tbl_fatklm.a_kdvtut AS sk_kdvtut, "
            txt += " tbl_fatklm.a_isk AS sk_satiriskoran, "
            txt += " tbl_fatklm.a_isk1 AS sk_satiriskoran2, "
            txt += " tbl_fatklm.a_isk2 AS sk_satiriskoran3, "
            txt += " tbl_fatklm.a_isktut AS sk_satirisktut, "
            txt += " tbl_fatklm.a_tutar AS sk_satirtutari, "
            txt = txt & " " & KUL.tfrm & "stok.a_barkod AS s_barkod,"
            txt += " GETDATE() AS Tarih,"
            txt += " tbl_fatklm.a_mik * tbl_fatklm.a_brmfiy AS Tutar,"
            txt = txt & " " & KUL.tper & "stkhmas.a_tuttop  - " & KUL.tper & "stkhmas.a_kdvtop as Kdv_Haric_Toplam,"
            txt += " tbl_fatklm.a_irsaliyeler, "
            txt += " tbl_fatklm.a_irsaliyeler1, "
            txt += " tbl_fatklm.a_irsaliyeler2, "
            txt += " tbl_fatklm.a_irsaliyeler3, "
            txt += " tbl_fatklm.a_irsaliyeler4,"

            txt = txt & " " & KUL.tper & "stkhmas.a_vadetarihi AS e_vadetarih, "
            txt = txt & " " & KUL.tper & "stkhmas.a_irsaliye AS e_irsaliyeno, "
            txt = txt & " " & KUL.tper & "stkhmas.a_irsaliyetar,"
            txt += " tbl_fatklm.a_ack AS sk_aciklama, "
            txt += " tbl_fatklm.a_durum AS sk_durum, "
            txt += " tbl_fatklm.a_atar AS sk_durumtarihi,"
            txt = txt & " " & KUL.tper & "stkhmas.a_kdvtevora As Tevkifat_Orani, "
            txt = txt & " " & KUL.tper & "stkhmas.a_kdvtevtut As Tevkifat_Tutari,"
            txt = txt & " " & KUL.tper & "stkhmas.a_kdvtop + " & KUL.tper & "stkhmas.a_kdvtevtut As e_asilkdvtut,"
            txt += " tbl_fatklm.a_ko1 As KDV_ORAN1,"
            txt += " tbl_fatklm.a_km1 As KDV_MATRAH1,"
            txt += " tbl_fatklm.a_kt1 As KDV_TUTAR1,"
            txt += " tbl_fatklm.a_ko2 As KDV_ORAN2,"
            txt += " tbl_fatklm.a_km2 As KDV_MATRAH2,"
            txt += " tbl_fatklm.a_kt2 As KDV_TUTAR2,"
            txt += " tbl_fatklm.a_ko3 As KDV_ORAN3,"
            txt += " tbl_fatklm.a_km3 As KDV_MATRAH3,"
            txt += " tbl_fatklm.a_kt3 As KDV_TUTAR3,"
            txt += " tbl_fatklm.a_ko4 As KDV_ORAN4,"
            txt += " tbl_fatklm.a_km4 As KDV_MATRAH4,"
            txt += " tbl_fatklm.a_kt4 As KDV_TUTAR4,"
            txt += " tbl_fatklm.a_ko5 As KDV_ORAN5,"
            txt += " tbl_fatklm.a_km5 As KDV_MATRAH5,"
            txt += " tbl_fatklm.a_kt5 As KDV_TUTAR5,"
            txt += " tbl_fatklm.a_aratoplam As Fatura_Ara_Toplam,"
            txt += " tbl_fatklm.a_sbrm As Islem_Birimi, "
            txt += " tbl_fatklm.a_sbrmcrp As Islem_Birim_Carpani, "
            txt += " tbl_fatklm.a_sbrmmik As Islem_Birim_Miktari, "
            txt += " tbl_fatklm.a_sbrmfiy As Islem_Birim_Fiyati,"
            ' Removes VAT from the unit price: a_brmfiy 118 with a_kdv 18 gives 118 / 1.18 = 100.
            txt += " tbl_fatklm.a_brmfiy / ((100 + tbl_fatklm.a_kdv)/100) AS Kdv_Haric_BrmFiy, "
            txt += " tbl_fatklm.a_tutar / tbl_fatklm.a_mik  AS Kdv_Haric_BrmFiy2, "
            txt += " tbl_fatklm.a_tutar - tbl_fatklm.a_kdvtut As Kdv_Haric_SatirTutari,"
            txt += " tbl_fatklm.a_tutar / tbl_fatklm.a_mik  AS Kdv_Haric_BrmFiy2,"
            txt += " tbl_fatklm.a_otvy  AS Otv_Yuzde,"
            txt += " tbl_fatklm.a_otvt  AS Otv_Tutar,"
            txt += " tbl_fatklm.a_oivy  AS Oiv_Yuzde,"
            txt += " tbl_fatklm.a_oivt  AS Oiv_Tutar,"
            txt += " tbl_fatklm.a_fatfiyat  AS a_fatfiyat,"

            txt += " tbl_fatklm.a_slot1,"
            txt += " tbl_fatklm.a_slot2,"
            txt += " tbl_fatklm.a_slot3,"
            txt += " tbl_fatklm.a_slot4,"
            txt += " tbl_fatklm.a_slot5,"

            txt += " tbl_fatklm.a_adr_adi, "
            txt += " tbl_fatklm.a_adr_adres1 , "
            txt += " tbl_fatklm.a_adr_adres2 , "
            txt += " tbl_fatklm.a_adr_adres3 , "
            txt += " tbl_fatklm.a_adr_tel , "
            txt += " tbl_fatklm.a_adr_fax , "
            txt += " tbl_fatklm.a_adr_gsm , "
            txt += " tbl_fatklm.a_adr_pkod , "
            txt += " tbl_fatklm.a_adr_ulke , "
            txt += " tbl_fatklm.a_adr_ulkes , "
            txt += " tbl_fatklm.a_adr_sehir , "
            txt += " tbl_fatklm.a_adr_email , "
            txt += " tbl_fatklm.a_adr_web  , "
            txt += " tbl_fatklm.a_adr_vdaire , "
            txt += " tbl_fatklm.a_adr_vnosu  ,"


            txt = txt & " '" & baz.Replace("'", "''") & "' as a_faturanolari"
            txt = txt & " FROM  " & KUL.tper & "stkhmas INNER JOIN "
            txt = txt & " " & KUL.tper & "maxid ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "maxid.a_id INNER JOIN "
            txt = txt & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhmas.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN "
            txt = txt & " tbl_fatklm ON " & KUL.tper & "stkhmas.a_gc = tbl_fatklm.a_gc AND " & KUL.tper & "stkhmas.a_tur = tbl_fatklm.a_tur AND "
            txt = txt & " " & KUL.tper & "stkhmas.a_id = tbl_fatklm.a_id INNER JOIN "
            txt = txt & " " & KUL.tfrm & "stok ON tbl_fatklm.a_stok_id = " & KUL.tfrm & "stok.a_id "
            txt = txt & " WHERE     (" & KUL.tper & "stkhmas.a_tur = " & Val(FTUR.Tag) & ") AND (" & KUL.tper & "stkhmas.a_id = " & Val(K_ID.Text) & ") AND (tbl_fatklm.a_user = " & KUL.KOD & ") "
            txt += " ORDER BY tbl_fatklm.a_sira"

            ' The same query runs twice so R_VERI and R_VERI1 each get their own table. The report
            ' file is chosen by type, so type 40 opens r_irs_sat_40.frx.
            t = SQL_TABLO(txt, "VERI", True, True, True)
            t1 = SQL_TABLO(txt, "VERI", True, True, True)
            Dim F12 As New FR_Goster
            F12.R_TUR = "DATA1"
            F12.R_DOSYA = "r_irs_sat_" & Val(FTUR.Tag) & ".frx"
            F12.R_VERI = t
            F12.R_VERI1 = t1
            F12.R_SQL = ""
            F12.MdiParent = F_ANA
            F12.Show()

            FARE(Me, 0)
        End If

        ' The report picker receives the type plus 1000 as X_SINIF (40 → 1040), along with the
        ' plain type and id.
        If ComboBox4.Text = Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then
            FARE(Me, 0)
            Dim F9 As New Fr_rapor_Sec
            F9.X_SINIF = Val(FTUR.Tag) + 1000
            F9.X_Tur = Val(FTUR.Tag)
            F9.X_Id = Val(K_ID.Text)
            F9.Show()
        Else

        End If

    End Sub

End Class
