' Three report routines on this form, each following the same path. Each one builds a SQL filter
' from the form's controls and reads a list of cari rows. It then works out figures for each row
' with further queries and opens an FR_Goster window that shows a .frx layout over the resulting
' DataTable. CARI_VADE fills a balance and an accumulated late amount for each cari, CARI_KREDI
' splits totals into instalment and open parts, and CARI_STOK_DETAY refills tbl_geksdet for the
' current user through DETA_EKSTRE and reports those rows. All three take TextBox5 as the cut-off
' date text and share the filter fragments, and each brackets its work with FARE(Me, 1) and
' FARE(Me, 0).
Imports eyaz.eyazdll4

Partial Public Class rapor_cari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the monthly percentage that CARI_VADE reads with Val; a value of zero stops that
    ''' report before any query runs.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' For each filtered cari, recomputes the balance from nakitgc movements up to the cut-off
    ''' date. It then matches invoices oldest-due-first against collections in date order, charging
    ''' the rate per 30 days of lateness, and stores the sum in v_tutar. A second pass subtracts
    ''' type-16 stkhmas totals and normalises the balance columns.
    ''' </summary>
    Sub CARI_VADE()
        Dim Kayit As DataTable = New DataTable
        Dim Fatura As DataTable = New DataTable
        Dim Tahsilat As DataTable = New DataTable
        Dim sql_cumlesi_string As String = ""
        Dim VADEFARKI As DataTable
        Dim CariListe As DataTable
        Dim i As Integer = 0
        Dim i1 As Integer = 0
        Dim i2 As Integer = 0
        Dim VADEFARK As Double = 0
        Dim DONUS As Integer = 0
        Dim TUTAR As Double = 0
        Dim Cikis As Boolean = False
        Dim DT As DataTable = New DataTable
        Dim Topp, Topp1, Topla As Double
        ' Val returns 0 for empty or non-numeric text too, so those are rejected as well; the
        ' check runs before FARE(Me, 1).
        If Val(TextBox7.Text) = 0 Then
            MKUTU("Vade farkı % Oranı Sıfır (0) olamaz", "T", "Uyarı")
            TextBox7.Focus()
            Exit Sub
        End If

        FARE(Me, 1)
        ' v_tutar and t_tutar start as 0.0 placeholders that the loops overwrite, and R_Tatih and
        ' R_Firma repeat the date text and firm name on every row for the report; single quotes
        ' are doubled so the text stays inside the N'...' literal.
        sql_cumlesi_string = "SELECT a_id, a_kod, a_adi, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur, 0.0 As v_tutar, 0.0 As t_tutar,  "
        sql_cumlesi_string &= " N'" & Replace(TextBox5.Text, "'", "''") & "' As R_Tatih, "
        sql_cumlesi_string &= " N'" & Replace(KUL.FIRAD, "'", "''") & "' As R_Firma "
        sql_cumlesi_string &= " FROM " & KUL.tfrm & "cari "
        ' The fragments b_a through kr_seviye are appended verbatim, so each must be empty or a
        ' complete condition that starts with its own connector.
        sql_cumlesi_string &= " WHERE(Not (a_id Is NULL))" & b_a & b_atop & risk & cari & mgr & mtur & kr_sehir & kr_seviye
        ' With branches selected, cari rows of those branches plus branch 0 and NULL are kept;
        ' with none selected, only branch 0 and NULL remain.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_subeid IN( 0," & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tfrm & "cari.a_subeid IS NULL )"
        Else
            sql_cumlesi_string &= " AND (a_subeid IN(0) OR a_subeid IS NULL )"
        End If


        Dim CL_PERSONEL As String = CB_PERSONEL.X_Secilenler("ID")
        If CL_PERSONEL.Length <> 0 Then
            ' A one-character list is a single id and becomes an equality test, except "0", which
            ' adds no filter; longer lists go into IN, e.g. "5" gives a_perid = 5 and "3,7" gives
            ' IN( 3,7 ).
            If CL_PERSONEL.Length = 1 Then
                If CL_PERSONEL.Contains("0") = False Then
                    sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_perid = " & CL_PERSONEL & " )"
                End If
            Else
                sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_perid IN( " & CL_PERSONEL & " ))"
            End If
        End If

        If G1.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup1 = N'" & Replace(G1.Text, "'", "''") & "'"
        If G2.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup2 = N'" & Replace(G2.Text, "'", "''") & "'"
        If G3.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup3 = N'" & Replace(G3.Text, "'", "''") & "'"
        If G4.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup4 = N'" & Replace(G4.Text, "'", "''") & "'"
        ' The group list only narrows the result when CheckBox1 is ticked and CGrp.SQL_IN is not
        ' empty.
        If CheckBox1.Checked = True Then
            If CGrp.SQL_IN <> "" Then sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If

        CariListe = SQL_TABLO(sql_cumlesi_string, "CARI", True, True, True)
        For i = 0 To CariListe.Rows.Count - 1
            sql_cumlesi_string = ""
            sql_cumlesi_string = "SELECT SUM(a_mebla) AS ALACAK"
            sql_cumlesi_string &= " FROM " & KUL.tper & "nakitgc"

            ' Sums type 23 and 24 movements with a_gc 'C' dated up to the cut-off; unlike the cari
            ' query, branch 0 is not added to the branch list here.
            sql_cumlesi_string &= " WHERE (a_cari_id = " & NULN(CariListe, i, "a_id") & ") AND (a_tur IN (23, 24)) AND (a_tarih <= N'" & TTAR.TR2UK(TextBox5.Text) & "') AND (a_gc = N'C')"
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sql_cumlesi_string &= " AND (" & KUL.tper & "nakitgc.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "nakitgc.a_sube_id IS NULL )"
            Else
                sql_cumlesi_string &= " AND (" & KUL.tper & "nakitgc.a_sube_id IS NULL)"
            End If

            DT = SQL_TABLO(sql_cumlesi_string)
            Topp = NULD(DT, 0, "ALACAK")


            sql_cumlesi_string = ""
            sql_cumlesi_string = "SELECT SUM(a_mebla) AS BORC"
            sql_cumlesi_string &= " FROM " & KUL.tper & "nakitgc"
            ' Same sum for a_gc 'G'; Topla below is the 'G' total minus the 'C' total.
            sql_cumlesi_string &= " WHERE (a_cari_id = " & NULN(CariListe, i, "a_id") & ") AND (a_tur IN (23, 24)) AND (a_tarih <= N'" & TTAR.TR2UK(TextBox5.Text) & "') AND (a_gc = N'G')"
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sql_cumlesi_string &= " AND (" & KUL.tper & "nakitgc.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "nakitgc.a_sube_id IS NULL )"
            Else
                sql_cumlesi_string &= " AND (" & KUL.tper & "nakitgc.a_sube_id IS NULL)"
            End If

            DT = SQL_TABLO(sql_cumlesi_string)
            Topp1 = NULD(DT, 0, "BORC")

            ' The sign of Topla picks the balance type; e.g. G 1500 and C 1000 give 500, stored in
            ' a_bbakiye with type "B", while G 400 and C 1000 give -600, stored as 600 in
            ' a_abakiye, -600 in a_bakiye and type "A".
            Topla = Topp1 - Topp
            If Topla > 0 Then
                CariListe.Rows(i).Item("a_bbakiye") = Topla
                CariListe.Rows(i).Item("a_abakiye") = 0
                CariListe.Rows(i).Item("a_bakiye") = Topla
                CariListe.Rows(i).Item("a_bakiyetur") = "B"
            End If
            If Topla < 0 Then
                CariListe.Rows(i).Item("a_bbakiye") = 0
                CariListe.Rows(i).Item("a_abakiye") = -Topla
                CariListe.Rows(i).Item("a_bakiye") = Topla
                CariListe.Rows(i).Item("a_bakiyetur") = "A"
            End If
            If Topla = 0 Then
                CariListe.Rows(i).Item("a_bbakiye") = 0
                CariListe.Rows(i).Item("a_abakiye") = 0
                CariListe.Rows(i).Item("a_bakiye") = 0
                CariListe.Rows(i).Item("a_bakiyetur") = ""
            End If


            ' Both are reset for every cari, so neither the late amount nor the stop flag carries
            ' over from the previous row.
            VADEFARK = 0
            Cikis = False
            sql_cumlesi_string = ""
            ' Invoices with a_ka 'A' due on or before the cut-off are sorted by due date, so the
            ' oldest due amounts are offset first.
            sql_cumlesi_string = "SELECT a_tur, a_id, a_vadetarihi, a_tuttop"
            sql_cumlesi_string &= " FROM " & KUL.tper & "stkhmas"
            sql_cumlesi_string &= " WHERE "
            sql_cumlesi_string &= " (a_cari_id = " & NULN(CariListe, i, "a_id") & ") AND "
            sql_cumlesi_string &= " ( "
            sql_cumlesi_string &= " a_tur = 10 OR"                '_______________perakende satış
            sql_cumlesi_string &= " a_tur = 11 OR"                '_______________toptan satış
            sql_cumlesi_string &= " a_tur = 14 OR"                '_______________iade satış
            sql_cumlesi_string &= " a_tur = 15 OR"                '_______________iade alış
            sql_cumlesi_string &= " a_tur = 70 OR"                '_______________servis
            sql_cumlesi_string &= " a_tur = 75 "                  '_______________konsinye
            sql_cumlesi_string &= " ) AND "
            sql_cumlesi_string &= " (a_ka = N'A') AND "
            sql_cumlesi_string &= " (a_vadetarihi <= N'" & TTAR.TR2UK(TextBox5.Text) & "') "
            sql_cumlesi_string &= " ORDER BY a_vadetarihi"
            Fatura = SQL_TABLO(sql_cumlesi_string, "FAT", True, True, True)

            sql_cumlesi_string = ""
            sql_cumlesi_string = "SELECT a_tur, a_id, a_yer, a_cari_id, a_tarih, a_mebla"
            sql_cumlesi_string &= " FROM " & KUL.tper & "nakitgc"
            ' Collections of type 23 with a positive amount, excluding a_yer 'FATURA', dated up to
            ' the cut-off and sorted by date so they are consumed in order.
            sql_cumlesi_string &= " WHERE (a_tur = 23) AND (a_cari_id = " & NULN(CariListe, i, "a_id") & ") AND (a_yer <> 'FATURA') AND (a_mebla > 0) "
            sql_cumlesi_string &= " AND (a_tarih <= N'" & TTAR.TR2UK(TextBox5.Text) & "') "
            sql_cumlesi_string &= " ORDER BY a_tarih"
            Tahsilat = SQL_TABLO(sql_cumlesi_string, "TAH", True, True, True)

            For i1 = 0 To Tahsilat.Rows.Count - 1
                sql_cumlesi_string = "SELECT a_yertur, a_yerid, a_durum"
                sql_cumlesi_string &= " FROM " & KUL.tfrm & "bordrodetay"
                sql_cumlesi_string &= " WHERE (a_yertur = 23) AND (a_yerid = " & NULN(Tahsilat, i1, "a_id") & ")"
                Kayit = SQL_TABLO(sql_cumlesi_string, "TAH", True, True, True)
                ' A collection whose bordrodetay status is either of these two texts has its
                ' amount set to 0, so the matching loop skips it and it never offsets an invoice.
                If NULA(Kayit, 0, "a_durum") = "Müşteriye İade" Or NULA(Kayit, 0, "a_durum") = "Karşılıksız" Then
                    Tahsilat.Rows(i1).Item("a_mebla") = 0
                End If
            Next
            '____________________________________________TAHSİLATLARI FATURALARDAN DÜŞÜYORUM

            i1 = 0
            ' Each pass works on one invoice; after a partial offset its due date is moved to that
            ' collection's date, so the next collection counts late days only from there.
            For i2 = 0 To Fatura.Rows.Count - 1
                If Cikis = True Then
                End If

                ' Repeats until the invoice amount reaches zero; once Cikis is True, the remainder
                ' is charged up to the cut-off date and the loop exits. Cikis stays True for every
                ' later invoice of this cari, so those invoices are charged straight to the
                ' cut-off date.
                Do Until NULD(Fatura, i2, "a_tuttop") = 0
                    If Cikis = True Then
                        DONUS = DateDiff(DateInterval.Day, CDate(NULA(Fatura, i2, "a_vadetarihi")), CDate(TextBox5.Text))
                        If DONUS > 0 Then
                            ' Worked example: amount 1000, rate 3 and 45 days give 1000 / 100 * (3
                            ' / 30 * 45) = 10 * 4.5 = 45.
                            VADEFARK += NULD(Fatura, i2, "a_tuttop") / 100 * (Val(TextBox7.Text) / 30 * DONUS)
                        End If
                        Exit Do
                    End If
                    For i1 = 0 To Tahsilat.Rows.Count - 1
                        ' Collections already used up or zeroed above are skipped with a Beep by
                        ' jumping to the label just before Next.
                        If NULD(Tahsilat, i1, "a_mebla") = 0 Then
                            Beep()
                            GoTo iptal
                        End If
                        ' Days from the invoice's current due date to the collection date;
                        ' collections on or before the due date add nothing.
                        DONUS = DateDiff(DateInterval.Day, CDate(NULA(Fatura, i2, "a_vadetarihi")), CDate(NULA(Tahsilat, i1, "a_tarih")))
                        If DONUS > 0 Then
                            VADEFARK += NULD(Fatura, i2, "a_tuttop") / 100 * (Val(TextBox7.Text) / 30 * DONUS)
                            Fatura.Rows(i2).Item("a_vadetarihi") = NULA(Tahsilat, i1, "a_tarih")
                        Else
                        End If

                        ' Three outcomes: a larger invoice consumes the whole collection and moves
                        ' on to the next collection; a smaller invoice is cleared and leaves the
                        ' rest of the collection for later invoices; equal amounts clear both.
                        If NULD(Fatura, i2, "a_tuttop") > NULD(Tahsilat, i1, "a_mebla") Then
                            Fatura.Rows(i2).Item("a_tuttop") = NULD(Fatura, i2, "a_tuttop") - NULD(Tahsilat, i1, "a_mebla")
                            Tahsilat.Rows(i1).Item("a_mebla") = 0
                        Else
                            If NULD(Fatura, i2, "a_tuttop") < NULD(Tahsilat, i1, "a_mebla") Then
                                Tahsilat.Rows(i1).Item("a_mebla") = NULD(Tahsilat, i1, "a_mebla") - NULD(Fatura, i2, "a_tuttop")
                                ' Remainders below 1 are dropped, e.g. 500.4 collected against a
                                ' 500 invoice leaves 0.4, which becomes 0.
                                If NULD(Tahsilat, i1, "a_mebla") < 1 Then Tahsilat.Rows(i1).Item("a_mebla") = 0
                                Fatura.Rows(i2).Item("a_tuttop") = 0
                                GoTo ciki
                            Else
                                If NULD(Fatura, i2, "a_tuttop") = NULD(Tahsilat, i1, "a_mebla") Then
                                    Tahsilat.Rows(i1).Item("a_mebla") = 0
                                    Fatura.Rows(i2).Item("a_tuttop") = 0
                                    GoTo ciki
                                End If
                            End If
                        End If
iptal:
                    Next

                    ' Reached only when every collection was passed without clearing the invoice,
                    ' which switches the next iteration to charging up to the cut-off.
                    Cikis = True
ciki:
                Loop
            Next
            ' Holds the late amount summed over all invoices of this cari.
            CariListe.Rows(i).Item("v_tutar") = VADEFARK
        Next

        ' The second pass subtracts the total of type-16 stkhmas rows due by the cut-off from each
        ' v_tutar.
        For i = 0 To CariListe.Rows.Count - 1
            sql_cumlesi_string = ""
            sql_cumlesi_string = "SELECT SUM(a_tuttop) AS toplam"
            sql_cumlesi_string &= " FROM " & KUL.tper & "stkhmas"
            sql_cumlesi_string &= " WHERE (a_tur = 16) AND (a_cari_id = " & NULN(CariListe, i, "a_id") & ")"
            sql_cumlesi_string &= " AND (a_vadetarihi <= N'" & TTAR.TR2UK(TextBox5.Text) & "') "
            VADEFARKI = SQL_TABLO(sql_cumlesi_string, "T", False, False, False)
            TUTAR = NULD(VADEFARKI, 0, "toplam")
            CariListe.Rows(i).Item("v_tutar") = CariListe.Rows(i).Item("v_tutar") - TUTAR


            'BAKIYE
            Topp = NULD(CariListe, i, "a_bbakiye")
            Topp1 = NULD(CariListe, i, "a_abakiye")

            ' Recomputed from the first-pass columns. For example, a_bbakiye 0 and a_abakiye 600
            ' give Topla -600, which is written to both a_abakiye and a_bakiye with type "A".
            Topla = Topp - Topp1
            If Topla > 0 Then
                CariListe.Rows(i).Item("a_bbakiye") = Topla
                CariListe.Rows(i).Item("a_abakiye") = 0
                CariListe.Rows(i).Item("a_bakiye") = Topla
                CariListe.Rows(i).Item("a_bakiyetur") = "B"
            End If
            If Topla < 0 Then
                CariListe.Rows(i).Item("a_bbakiye") = 0
                CariListe.Rows(i).Item("a_abakiye") = Topla
                CariListe.Rows(i).Item("a_bakiye") = Topla
                CariListe.Rows(i).Item("a_bakiyetur") = "A"
            End If
            If Topla = 0 Then
                CariListe.Rows(i).Item("a_bbakiye") = 0
                CariListe.Rows(i).Item("a_abakiye") = 0
                CariListe.Rows(i).Item("a_bakiye") = 0
                CariListe.Rows(i).Item("a_bakiyetur") = ""
            End If

        Next

        ' The list is handed to the report after both passes, so v_tutar and the balance columns
        ' already hold their final values.
        FARE(Me, 0)
        Dim FR_Goster As FR_Goster = New FR_Goster()

        FR_Goster.R_TUR = "DATA"
        FR_Goster.R_DOSYA = "cari_vade_farki.frx"
        FR_Goster.R_VERI = CariListe
        FR_Goster.R_SQL = ""
        FR_Goster.MdiParent = F_ANA
        FR_Goster.Show()

        'cari vade farkı
    End Sub
    ''' <summary>
    ''' For each filtered cari, compares the overall type-24 and type-23 nakitgc totals with the
    ''' instalment debt and payments from takdet and takdetode. The difference is reported as the
    ''' open part, and the result is shown with cari_acik_kredi.frx.
    ''' </summary>
    Sub CARI_KREDI()
        Dim sql_cumlesi_string As String = ""
        Dim Kayit As DataTable = New DataTable
        Dim CariListe, Fatura As DataTable
        Dim i, i1 As Integer
        Dim TOP_BORC, TOP_ALACAK As Double
        Dim FAT_BORC, FAT_ODEME As Double
        Dim Fasc As String
        ' RadioButton1 chooses ascending order; any other state gives descending.
        If RadioButton1.Checked = True Then
            Fasc = "ASC"
        Else
            Fasc = "DESC"
        End If

        FARE(Me, 1)
        sql_cumlesi_string = "SELECT a_id, a_kod, a_adi, 0.0 As Kredi_Borc , 0.0 As Kredi_Tahsil , 0.0 As Kredi_Bakiye , 0.0 As Acik_Borc, 0.0 As Acik_Tahsil, 0.0 As Acik_Bakiye,  "
        sql_cumlesi_string &= " 0.0 As Borc, 0.0 As Tahsil, 0.0 As Bakiye, "
        sql_cumlesi_string &= " N'" & Replace(TextBox5.Text, "'", "''") & "' As R_Tatih, "
        sql_cumlesi_string &= " N'" & Replace(KUL.FIRAD, "'", "''") & "' As R_Firma "
        sql_cumlesi_string &= " FROM " & KUL.tfrm & "cari"
        sql_cumlesi_string &= " WHERE(Not (a_id Is NULL))" & b_a & b_atop & risk & cari & mgr & mtur & kr_sehir & kr_seviye
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_subeid IN( 0," & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tfrm & "cari.a_subeid IS NULL )"
        Else
            sql_cumlesi_string &= " AND (a_subeid IN(0) OR a_subeid IS NULL )"
        End If


        Dim CL_PERSONEL As String = CB_PERSONEL.X_Secilenler("ID")
        If CL_PERSONEL.Length <> 0 Then
            If CL_PERSONEL.Length = 1 Then
                If CL_PERSONEL.Contains("0") = False Then
                    sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_perid = " & CL_PERSONEL & " )"
                End If
            Else
                sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_perid IN( " & CL_PERSONEL & " ))"
            End If
        End If

        If G1.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup1 = N'" & Replace(G1.Text, "'", "''") & "'"
        If G2.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup2 = N'" & Replace(G2.Text, "'", "''") & "'"
        If G3.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup3 = N'" & Replace(G3.Text, "'", "''") & "'"
        If G4.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup4 = N'" & Replace(G4.Text, "'", "''") & "'"
        If CheckBox1.Checked = True Then
            If CGrp.SQL_IN <> "" Then sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If
        ' ComboBox2 is compared with texts translated through Sozlukde_Bul for L_LISAN; if it
        ' matches neither, no ORDER BY is added.
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Koduna Göre", L_LISAN) Then
            sql_cumlesi_string &= " ORDER BY " & KUL.tfrm & "cari.a_kod " & Fasc
        End If
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Adına Göre", L_LISAN) Then
            sql_cumlesi_string &= " ORDER BY " & KUL.tfrm & "cari.a_adi " & Fasc
        End If

        CariListe = SQL_TABLO(sql_cumlesi_string, "CARI", True, True, True)
        For i = 0 To CariListe.Rows.Count - 1

            ' These totals have no date or branch limit; HAVING picks the single type and cari
            ' group after grouping.
            sql_cumlesi_string = "SELECT     a_tur, a_cari_id, SUM(a_mebla) AS TOPLAM"
            sql_cumlesi_string &= " FROM " & KUL.tper & "nakitgc"
            sql_cumlesi_string &= " GROUP BY a_tur, a_cari_id"
            sql_cumlesi_string &= " HAVING (a_tur = 24) AND (a_cari_id = " & NULN(CariListe, i, "a_id") & ")"
            Kayit = SQL_TABLO(sql_cumlesi_string, "BORC", True, True, True)
            TOP_BORC = NULD(Kayit, 0, "TOPLAM")

            sql_cumlesi_string = "SELECT     a_tur, a_cari_id, SUM(a_mebla) AS TOPLAM"
            sql_cumlesi_string &= " FROM " & KUL.tper & "nakitgc"
            sql_cumlesi_string &= " GROUP BY a_tur, a_cari_id"
            sql_cumlesi_string &= " HAVING (a_tur = 23) AND (a_cari_id = " & NULN(CariListe, i, "a_id") & ")"
            Kayit = SQL_TABLO(sql_cumlesi_string, "BORC", True, True, True)
            TOP_ALACAK = NULD(Kayit, 0, "TOPLAM")

            'FATURA KREDİ BORCU VE ÖDENENİ
            sql_cumlesi_string = "SELECT BRC.a_cari, BRC.a_borcu AS BORC, SUM(ODM.a_odenen) AS ODEME"
            ' The left join keeps instalments with no payment rows, so their debt is still
            ' counted.
            sql_cumlesi_string &= " FROM " & KUL.tper & "takdet AS BRC LEFT OUTER JOIN"
            sql_cumlesi_string &= " " & KUL.tper & "takdetode AS ODM ON BRC.a_tur = ODM.a_tur AND BRC.a_id = ODM.a_id AND BRC.a_sira = ODM.a_sira"
            ' One row per instalment, so two instalments of the same amount are both counted.
            sql_cumlesi_string &= " GROUP BY BRC.a_tur, BRC.a_id, BRC.a_sira, BRC.a_cari, BRC.a_borcu"
            sql_cumlesi_string &= " HAVING(BRC.a_cari = " & NULN(CariListe, i, "a_id") & ")"
            sql_cumlesi_string &= " ORDER BY BRC.a_cari"
            Fatura = SQL_TABLO(sql_cumlesi_string, "FAT", True, True, True)

            'FATURA KREDİ BORCU
            FAT_BORC = 0
            FAT_ODEME = 0
            ' Adds every instalment's debt and paid amount for this cari.
            For i1 = 0 To Fatura.Rows.Count - 1
                FAT_BORC += NULD(Fatura, i1, "BORC")

                FAT_ODEME += NULD(Fatura, i1, "ODEME")
            Next
            CariListe.Rows(i).Item("Kredi_Borc") = FAT_BORC
            CariListe.Rows(i).Item("Kredi_Tahsil") = FAT_ODEME
            CariListe.Rows(i).Item("Kredi_Bakiye") = FAT_BORC - FAT_ODEME


            '<<<<<<<<<<<<Açık Kredi Faturalar>>>>>>>>>>>>
            CariListe.Rows(i).Item("Acik_Borc") = TOP_BORC - FAT_BORC
            CariListe.Rows(i).Item("Acik_Tahsil") = TOP_ALACAK - FAT_ODEME
            ' Worked example: TOP_BORC 5000, FAT_BORC 3000, TOP_ALACAK 2500 and FAT_ODEME 1000
            ' give Acik_Borc 2000, Acik_Tahsil 1500 and Acik_Bakiye 500; with Kredi_Bakiye 2000
            ' they add up to Bakiye 2500.
            CariListe.Rows(i).Item("Acik_Bakiye") = TOP_BORC - FAT_BORC - (TOP_ALACAK - FAT_ODEME)
            '<<<<<<<<<<<<Açık Kredi Faturalar>>>>>>>>>>>>

            CariListe.Rows(i).Item("Borc") = TOP_BORC
            CariListe.Rows(i).Item("Tahsil") = TOP_ALACAK
            CariListe.Rows(i).Item("Bakiye") = TOP_BORC - TOP_ALACAK

        Next

        FARE(Me, 0)
        Dim FR_Goster As FR_Goster = New FR_Goster()

        FR_Goster.R_TUR = "DATA"
        FR_Goster.R_DOSYA = "cari_acik_kredi.frx"
        FR_Goster.R_VERI = CariListe
        FR_Goster.R_SQL = ""
        FR_Goster.MdiParent = F_ANA
        FR_Goster.Show()
    End Sub

    ''' <summary>
    ''' Clears this user's tbl_geksdet rows and calls DETA_EKSTRE for each filtered cari. It then
    ''' reads back the user's rows in a_sira order and adds the date, firm and currency columns that
    ''' r_cariekdet.frx uses.
    ''' </summary>
    Sub CARI_STOK_DETAY()
        Dim sql_cumlesi_string As String = ""
        Dim Kayit As DataTable = New DataTable
        Dim Deger1 As String

        Dim i As Integer
        FARE(Me, 1)

        sql_cumlesi_string = ""
        ' Runs first so that rows left for this user by an earlier run do not mix with the rows
        ' produced below.
        sql_cumlesi_string = "DELETE "
        sql_cumlesi_string &= " FROM tbl_geksdet "
        sql_cumlesi_string &= " WHERE a_uid = " & Val(KUL.KOD) & " "
        SQL_KOS(sql_cumlesi_string, False)

        sql_cumlesi_string = "SELECT a_id "
        sql_cumlesi_string &= " FROM " & KUL.tfrm & "cari "
        sql_cumlesi_string &= " WHERE(Not (a_id Is NULL))" & b_a & b_atop & risk & cari & mgr & mtur & kr_sehir & kr_seviye
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_subeid IN( 0," & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tfrm & "cari.a_subeid IS NULL )"
        Else
            sql_cumlesi_string &= " AND (a_subeid IN(0) OR a_subeid IS NULL )"
        End If


        Deger1 = CB_PERSONEL.X_Secilenler("ID")
        If Deger1 <> "" Then
            ' Unlike the other two routines, this filter also keeps cari rows with NULL a_perid
            ' and gives "0" no special meaning.
            sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_perid IN( " & Deger1 & " ) OR " & KUL.tfrm & "cari.a_perid IS NULL )"
        End If

        If G1.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup1 = N'" & Replace(G1.Text, "'", "''") & "'"
        If G2.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup2 = N'" & Replace(G2.Text, "'", "''") & "'"
        If G3.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup3 = N'" & Replace(G3.Text, "'", "''") & "'"
        If G4.Text <> "" Then sql_cumlesi_string &= " AND " & KUL.tfrm & "cari.a_ogrup4 = N'" & Replace(G4.Text, "'", "''") & "'"
        If CheckBox1.Checked = True Then
            If CGrp.SQL_IN <> "" Then sql_cumlesi_string &= " AND (" & KUL.tfrm & "cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If

        Kayit = SQL_TABLO(sql_cumlesi_string, "c", False, False, False)
        For i = 0 To Kayit.Rows.Count - 1
            ' The rows read back below are those present in tbl_geksdet for this user once these
            ' calls finish.
            DETA_EKSTRE(NULN(Kayit, i, "a_id"))
        Next

        sql_cumlesi_string = ""
        sql_cumlesi_string &= "SELECT TOP 100000000 "
        sql_cumlesi_string &= " a_uid, a_sira, a_tarih, a_gc, a_tur, a_id, Grup1, a_ack, a_mebla_b, a_mebla_a, a_vtarih, a_adi, a_islemno, a_belgeno, a_ckod, a_cadi, d_borc, d_alacak, a_ctime, "
        sql_cumlesi_string &= " a_yer, a_yertur, a_yerid, a_skod, a_sadi, a_mik, a_brmfiy, a_kdvtut, a_isktut, a_tutar, a_ybakiye, a_sack, a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar,"
        ' F_Btar and F_Star repeat the TextBox5 and TextBox6 dates, converted with TTAR.TR2UK, as
        ' constant columns on every row.
        sql_cumlesi_string &= " N'" & TTAR.TR2UK(TextBox5.Text) & "' As F_Btar, "
        sql_cumlesi_string &= " N'" & TTAR.TR2UK(TextBox6.Text) & "' As F_Star, "
        sql_cumlesi_string &= " N'" & Replace(KUL.FIRAD, "'", "''") & "' As F_Firma , a_sevkadres ,a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy"
        ' DovizTur labels the amounts with the CB_Doviz text when CHB_Doviz is ticked, and 'TL'
        ' otherwise.
        If CHB_Doviz.Checked = True Then
            sql_cumlesi_string &= " ,N'" & Replace(CB_Doviz.Text, "'", "''") & "' as DovizTur"
        Else
            sql_cumlesi_string &= " ,N'TL' as DovizTur"
        End If
        sql_cumlesi_string &= " FROM tbl_geksdet"
        ' Only this user's rows are read, matching the delete at the start of the routine.
        sql_cumlesi_string &= " WHERE a_uid = " & Val(KUL.KOD) & ""
        sql_cumlesi_string &= " ORDER BY a_sira"
        Kayit = SQL_TABLO(sql_cumlesi_string, "VERI", True, True, True)

        Dim FR_Goster As FR_Goster = New FR_Goster()

        FR_Goster.R_TUR = "DATA"
        FR_Goster.R_DOSYA = "r_cariekdet.frx"
        FR_Goster.R_VERI = Kayit
        FR_Goster.R_SQL = ""
        FR_Goster.MdiParent = F_ANA
        FR_Goster.Show()
        ' Here FARE(Me, 0) runs after the report window is shown, not before it as in the other
        ' two routines.
        TextBox5.Focus()
        FARE(Me, 0)
    End Sub

End Class
