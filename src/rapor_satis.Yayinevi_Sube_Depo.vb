' Builds three sales summaries for the report form and hands each to an FR_Goster window as a
' DataTable, along with the button, key and picker handlers around them. Yayin_Evi_Satis sums
' stkhdet line quantities and amounts per publisher, then fills in each row's percentage of the
' totals in memory. topl_sat_Sube and topl_sat_Depo sum stkhmas header totals per branch or
' warehouse. They then run one payment query per result row over faturakapat, split the result by
' a_etur into T_PUAN, T_KASA and T_BANKA, and leave the remainder in T_ACIK. Button1_Click picks
' the report by comparing ComboBox4.Text with translated names and wraps the call in FARE(Me, 1)
' and FARE(Me, 0).
Imports eyaz.eyazdll4

Partial Public Class rapor_satis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Publisher summary: each filter becomes an SQL fragment, one grouped query runs, and each
    ''' publisher's share of the total amount and quantity is computed before r_satyaygrp.frx opens.
    ''' Every fragment is either empty or starts with AND, so the fragments can be appended one
    ''' after another behind the date and branch conditions.
    ''' </summary>
    Sub Yayin_Evi_Satis()


        Dim i As Integer = 0
        Dim Ts As Double = 0
        Dim Tms As Double = 0


        Dim _TBL As New DataTable
        Dim SQLSTR As String
        Dim FTKODSTR As String
        Dim G0STR As String
        Dim G1STR As String = ""
        Dim G2STR As String = ""
        Dim G3STR As String = ""
        Dim G4STR As String = ""

        Dim G5STR As String = ""
        Dim G6STR As String = ""

        Dim HZKODSTR As String = ""


        ' The X_Secilenler("ID") text goes inside IN(...) unchanged. With no document type
        ' selected, the list comes from SatisFatGetir() instead, so both branches add a condition
        ' on a_fattur.
        FTKODSTR = CbM_Belge.X_Secilenler("ID")
        If FTKODSTR = "" Then
            G0STR = " AND ("
            G0STR += "dbo." + KUL.tper + "stkhdet.a_fattur IN( " + SatisFatGetir() + "))"

        Else
            G0STR = " AND (dbo." + KUL.tper + "stkhdet.a_fattur IN ( " + FTKODSTR + "))"

        End If

        Dim AmbarlarStr As String
        AmbarlarStr = ""
        ' The warehouse filter is optional: with nothing selected no condition is added, and lines
        ' from every warehouse count.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            AmbarlarStr = "AND (" + KUL.tper + "stkhdet.a_ambar_id IN( " + CbM_Depo.X_Secilenler("ID") + "))"
        Else
            AmbarlarStr = ""
        End If

        ' XL_Tumu in a group box means that level adds no condition. Otherwise the text is
        ' trimmed, each single quote is doubled, and the result is wrapped as an N'...' literal,
        ' so the text Kid's becomes N'Kid''s'.
        If SGruplar1.G1.Text = XL_Tumu Then
            G1STR = ""
        Else
            G1STR = " AND (" + KUL.tfrm + "stok.a_grup1 =N" + CHR(39) + Replace(Trim(SGruplar1.G1.Text), "'", "''") + CHR(39) + ")"
        End If

        If SGruplar1.G2.Text = XL_Tumu Then
            G2STR = ""
        Else
            G2STR = " AND (" + KUL.tfrm + "stok.a_grup2 =N" + CHR(39) + Replace(Trim(SGruplar1.G2.Text), "'", "''") + CHR(39) + ")"
        End If

        If SGruplar1.G3.Text = XL_Tumu Then
            G3STR = ""
        Else
            G3STR = " AND (" + KUL.tfrm + "stok.a_grup3 =N" + CHR(39) + Replace(Trim(SGruplar1.G3.Text), "'", "''") + CHR(39) + ")"
        End If

        If SGruplar1.G4.Text = XL_Tumu Then
            G4STR = ""
        Else
            G4STR = " AND (" + KUL.tfrm + "stok.a_grup4 =N" + CHR(39) + Replace(Trim(SGruplar1.G4.Text), "'", "''") + CHR(39) + ")"
        End If

        ' Groups 5 and 6 come from TextBox8 and TextBox9, which the Button3 and Button6 pickers
        ' fill; an empty box means no filter. Unlike groups 1 to 4, this text is not trimmed, so
        ' surrounding spaces become part of the compared value.
        If Me.TextBox8.Text <> "" Then
            G5STR = " AND (" + KUL.tfrm + "stok.a_grup5 =N" + CHR(39) + Replace(TextBox8.Text, "'", "''") + CHR(39) + ")"
        Else
            G5STR = ""
        End If

        If Me.TextBox9.Text <> "" Then
            G6STR = " AND (" + KUL.tfrm + "stok.a_grup6 =N" + CHR(39) + Replace(TextBox9.Text, "'", "''") + CHR(39) + ")"
        Else
            G6STR = ""
        End If


        HZKODSTR = ""
        ' The customer filter uses the numeric value of CARI.T_Kod.Tag; 0, including any text Val
        ' cannot read as a number, means all customers. CStr(Val(...)) puts the number, not the
        ' raw tag text, into the SQL.
        If Val(CARI.T_Kod.Tag) <> 0 Then
            HZKODSTR = "AND (" + KUL.tper + "stkhdet.a_cari_id = " + CStr(Val(CARI.T_Kod.Tag)) + ")"
        Else
            HZKODSTR = ""

        End If

        Call FARE(Me, 1)

        SQLSTR = ""

        ' Yuzde_Tut and Yuzde_Mik come back as constant 0.0 columns, so the DataTable already has
        ' them when the loops below overwrite them row by row.
        SQLSTR += "SELECT  TOP 10000000  " + KUL.tfrm + "yayinevi.a_kod, " + KUL.tfrm + "yayinevi.a_adi, SUM(" + KUL.tper + "stkhdet.a_mik) AS Miktar, SUM(" + KUL.tper + "stkhdet.a_tutar) AS Tutar, "
        SQLSTR += " 0.0 As Yuzde_Tut, 0.0 As Yuzde_Mik "
        ' The joins run from yayinevi to stok to stkhdet as right outer joins, so a stkhdet line
        ' is kept even when it has no publisher; such lines group under a NULL a_kod and a_adi.
        ' Any stok condition added below, such as a group filter, still drops lines whose stock
        ' row is missing.
        SQLSTR += " FROM " + KUL.tfrm + "yayinevi RIGHT OUTER JOIN"
        SQLSTR += " " + KUL.tfrm + "stok ON " + KUL.tfrm + "yayinevi.a_id = " + KUL.tfrm + "stok.a_yayinevi RIGHT OUTER JOIN"
        SQLSTR += " " + KUL.tper + "stkhdet ON " + KUL.tfrm + "stok.a_id = " + KUL.tper + "stkhdet.a_stok_id"

        ' Both date texts go through TTAR.TR2UK and are inserted as N'...' literals; BETWEEN
        ' includes both end dates.
        SQLSTR += " WHERE (" + KUL.tper + "stkhdet.a_tarih BETWEEN N'" + TTAR.TR2UK(TbTarih1.TextBox1.Text) + "' AND N'" + TTAR.TR2UK(TbTarih2.TextBox1.Text) + "')"

        ' With branches selected, lines of those branches and lines with no branch both count.
        ' With none selected, only lines with no branch count, not all branches.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQLSTR = SQLSTR + " AND (" + KUL.tper + "stkhdet.a_sube_id IN( " + CbM_Sube.X_Secilenler("ID") + ") OR " + KUL.tper + "stkhdet.a_sube_id IS NULL )"
        Else
            SQLSTR = SQLSTR + " AND (" + KUL.tper + "stkhdet.a_sube_id IS NULL)"
        End If

        ' The AD selection goes into IN(...) as given, with no quoting added here, so X_Secilenler
        ' must already supply a valid SQL list.
        If CbMs1.X_Secilenler("AD") <> "" Then
            SQLSTR = SQLSTR + " AND (" + KUL.tfrm + "stok.a_reftip IN(" + CbMs1.X_Secilenler("AD") + "))"

        End If

        ' Fragments are appended in this order, each after a separating space; empty fragments add
        ' only spaces, which SQL ignores.
        SQLSTR = SQLSTR + " " + G0STR
        SQLSTR = SQLSTR + " " + AmbarlarStr
        SQLSTR = SQLSTR + " " + G1STR
        SQLSTR = SQLSTR + " " + G2STR
        SQLSTR = SQLSTR + " " + G3STR
        SQLSTR = SQLSTR + " " + G4STR
        SQLSTR = SQLSTR + " " + G5STR
        SQLSTR = SQLSTR + " " + G6STR
        SQLSTR = SQLSTR + " " + HZKODSTR


        SQLSTR += " GROUP BY " + KUL.tfrm + "yayinevi.a_kod, " + KUL.tfrm + "yayinevi.a_adi"


        ' Publishers are ranked by total amount, highest first, with total quantity breaking ties.
        SQLSTR = SQLSTR + " ORDER BY SUM(" + KUL.tper + "stkhdet.a_tutar) DESC, SUM(" + KUL.tper + "stkhdet.a_mik) DESC"


        _TBL = SQL_TABLO(SQLSTR, "VERI", True, True, True)


        Ts = 0 : Tms = 0
        ' Two passes are needed because both totals must be complete before any share can be
        ' computed. Example: amounts 300 and 100 give Ts = 400, so the Yuzde_Tut values become 75
        ' and 25.
        For i = 0 To _TBL.Rows.Count - 1

            Ts += NULD(_TBL, i, "Tutar")
            Tms += NULD(_TBL, i, "Miktar")


        Next i

        For i = 0 To _TBL.Rows.Count - 1

            ' A zero total gives 0 for every share instead of dividing by zero; when the total is
            ' non-zero, the shares in one column add up to 100.
            _TBL.Rows(i)("Yuzde_Tut") = If(Ts = 0, 0.0, 100 * NULD(_TBL, i, "Tutar") / Ts)
            _TBL.Rows(i)("Yuzde_Mik") = If(Tms = 0, 0.0, 100 * NULD(_TBL, i, "Miktar") / Tms)

        Next i


        ' Unlike the two total reports, this method does not call FARE(Me, 0) itself;
        ' Button1_Click makes that call after it returns.
        Dim fr As New FR_Goster
        fr.R_TUR = "DATA"
        fr.R_DOSYA = "r_satyaygrp.frx"
        fr.R_VERI = _TBL
        fr.R_SQL = ""
        fr.MdiParent = F_ANA
        fr.Show()

    End Sub


    ''' <summary>
    ''' Branch totals: one grouped query gives discount, VAT and amount totals per branch from
    ''' stkhmas headers, then each result row gets its own payment query and open amount. The same
    ''' Bt table is passed to the report twice.
    ''' </summary>
    Sub topl_sat_Sube()


        Dim Bt As New DataTable
        Dim Pt As New DataTable
        Dim SQLSTR As String
        Dim SQLSTR1 As String
        Dim SUBSTR As String
        Dim FTUR As String
        Dim j As Integer = 0
        Dim i As Integer = 0


        FTUR = CbM_Belge.X_Secilenler("ID")
        If FTUR = "" Then
            ' FTUR tests SHM.a_tur on headers, where Yayin_Evi_Satis tests stkhdet.a_fattur on
            ' lines; the same document-type selection feeds both.
            FTUR = " AND (SHM.a_tur IN( " + SatisFatGetir() + "))"
        Else
            FTUR = " AND (SHM.a_tur IN ( " + FTUR + "))"

        End If

        SUBSTR = CbM_Sube.X_Secilenler("ID")
        If SUBSTR <> "" Then
            ' Same branch rule as the publisher report: the selected branches plus headers with no
            ' branch, or only headers with no branch.
            SUBSTR = " AND (SHM.a_sube_id IN( " + SUBSTR + ") OR SHM.a_sube_id IS NULL)"
        Else
            SUBSTR = " AND (SHM.a_sube_id IS NULL)"
        End If


        Call FARE(Me, 1)

        SQLSTR = ""

        ' The four T_ columns start at 0.00 and are filled in the loop below, where T_ACIK becomes
        ' TUT minus the three payment columns.
        SQLSTR = "SELECT SUBE.a_id, SUBE.a_kod, SUBE.a_adi, SUM(SHM.a_isktop) AS ISK, SUM(SHM.a_kdvtop) AS KDV, SUM(SHM.a_tuttop) AS TUT, 0.00 AS T_ACIK, 0.00 AS T_KASA, 0.00 AS T_BANKA, 0.00 AS T_PUAN"
        SQLSTR += " FROM "
        ' LEFT OUTER JOIN keeps headers whose branch is NULL or not found; they group into one row
        ' with a NULL a_id, a_kod and a_adi.
        SQLSTR += " " + KUL.tper + "stkhmas AS SHM LEFT OUTER JOIN"
        SQLSTR += " " + KUL.tfrm + "sube AS SUBE ON SHM.a_sube_id = SUBE.a_id"
        SQLSTR += " WHERE (SHM.a_tarih BETWEEN N'" + TbTarih1.TarihUk + "' AND N'" + TbTarih2.TarihUk + "')"
        SQLSTR += " " + FTUR
        SQLSTR += " " + SUBSTR

        SQLSTR += " GROUP BY SUBE.a_id, SUBE.a_kod, SUBE.a_adi"

        Bt = SQL_TABLO(SQLSTR, "T", False, True, False)

        ' One payment query runs per result row, each repeating the date and document-type
        ' conditions, so ten branch rows cost eleven queries in all.
        For j = 0 To Bt.Rows.Count - 1

            SQLSTR1 = ""
            SQLSTR1 = "SELECT   FATKAPA.a_etur, SUM(FATKAPA.a_tutar) AS TAH"
            SQLSTR1 += " FROM "
            SQLSTR1 += " " + KUL.tper + "stkhmas AS SHM INNER JOIN"
            ' faturakapat rows are matched to headers by both type and id (a_ftur with a_tur,
            ' a_fid with a_id), then summed per a_etur.
            SQLSTR1 += " " + KUL.tper + "faturakapat AS FATKAPA ON SHM.a_tur = FATKAPA.a_ftur AND SHM.a_id = FATKAPA.a_fid"
            SQLSTR1 += " WHERE (SHM.a_tarih BETWEEN N'" + TbTarih1.TarihUk + "' AND N'" + TbTarih2.TarihUk + "')"
            SQLSTR1 += " " + FTUR
            ' The group row without a branch comes back with a NULL a_id. This test treats an a_id
            ' of 0 as that row and matches headers with no branch, rather than comparing the
            ' branch to 0.
            If NULN(Bt, j, "a_id") = 0 Then
                SQLSTR1 += " AND (SHM.a_sube_id IS NULL) "
            Else
                SQLSTR1 += " AND (SHM.a_sube_id = " + CStr(NULN(Bt, j, "a_id")) + ") "
            End If

            SQLSTR1 += " GROUP BY FATKAPA.a_etur"
            Pt = SQL_TABLO(SQLSTR1, "T", False, False, False)

            For i = 0 To Pt.Rows.Count - 1

                ' Only a_etur values 23, 29 and 65 are counted. Other values are read but add to
                ' no column, so they remain part of T_ACIK.
                Select Case NULN(Pt, i, "a_etur")
                    Case 23 '"PUAN KULLANIM" 
                        Bt.Rows(j)("T_PUAN") = NULD(Bt, j, "T_PUAN") + NULD(Pt, i, "TAH")
                    Case 29 '"KASA tahsilat" 
                        Bt.Rows(j)("T_KASA") = NULD(Bt, j, "T_KASA") + NULD(Pt, i, "TAH")
                    Case 65 '"BANKaya intaribi"
                        Bt.Rows(j)("T_BANKA") = NULD(Bt, j, "T_BANKA") + NULD(Pt, i, "TAH")
                    Case Else


                End Select


            Next

            ' T_ACIK is what the payments leave of TUT. Example: TUT 1000 with T_KASA 600, T_BANKA
            ' 300 and T_PUAN 0 gives T_ACIK 100; payments above TUT make it negative.
            Bt.Rows(j)("T_ACIK") = NULD(Bt, j, "TUT") - (NULD(Bt, j, "T_PUAN") + NULD(Bt, j, "T_KASA") + NULD(Bt, j, "T_BANKA"))

        Next

        Call FARE(Me, 0)

        Dim fr As New FR_Goster
        ' R_TUR is "DATA1", and Bt is set as both R_VERI and R_VERI1.
        fr.R_TUR = "DATA1"
        fr.R_DOSYA = "r_satis_topsub.frx"
        fr.R_VERI = Bt
        fr.R_VERI1 = Bt
        fr.R_SQL = ""
        fr.MdiParent = F_ANA
        fr.Show()


        TbTarih1.Focus()

        Exit Sub




    End Sub

    ''' <summary>
    ''' Warehouse totals: the same steps as topl_sat_Sube, grouped by the stkhmas a_ambar_id joined
    ''' to ambar instead of by branch, and opening r_satis_topdep.frx.
    ''' </summary>
    Sub topl_sat_Depo()


        Dim Bt As New DataTable
        Dim Pt As New DataTable
        Dim SQLSTR As String
        Dim SQLSTR1 As String
        Dim DEPSTR As String
        Dim FTUR As String
        Dim j As Integer = 0
        Dim i As Integer = 0


        DEPSTR = ""
        FTUR = CbM_Belge.X_Secilenler("ID")
        If FTUR = "" Then
            FTUR = " AND (SHM.a_tur IN( " + SatisFatGetir() + "))"
        Else
            FTUR = " AND (SHM.a_tur IN ( " + FTUR + "))"

        End If

        ' Unlike the branch report, there is no NULL rule: with no warehouse selected every header
        ' counts, and with some selected only those count.
        If CbM_Depo.X_Secilenler("ID") <> "" Then
            DEPSTR = " AND (SHM.a_ambar_id IN( " + CbM_Depo.X_Secilenler("ID") + "))"
        Else
            DEPSTR = ""
        End If

        Call FARE(Me, 1)

        SQLSTR = ""

        SQLSTR = "SELECT AMBAR.a_id, AMBAR.a_kod, AMBAR.a_adi, SUM(SHM.a_isktop) AS ISK, SUM(SHM.a_kdvtop) AS KDV, SUM(SHM.a_tuttop) AS TUT, 0.00 AS T_ACIK, 0.00 AS T_KASA, 0.00 AS T_BANKA, 0.00 AS T_PUAN"
        SQLSTR += " FROM "
        SQLSTR += " " + KUL.tper + "stkhmas AS SHM LEFT OUTER JOIN"
        SQLSTR += " " + KUL.tfrm + "ambar AS AMBAR ON SHM.a_ambar_id = AMBAR.a_id"
        SQLSTR += " WHERE (SHM.a_tarih BETWEEN N'" + TbTarih1.TarihUk + "' AND N'" + TbTarih2.TarihUk + "')"
        SQLSTR += " " + FTUR
        SQLSTR += " " + DEPSTR

        SQLSTR += " GROUP BY AMBAR.a_id, AMBAR.a_kod, AMBAR.a_adi"

        Bt = SQL_TABLO(SQLSTR, "T", False, True, False)

        For j = 0 To Bt.Rows.Count - 1

            SQLSTR1 = ""
            SQLSTR1 = "SELECT   FATKAPA.a_etur, SUM(FATKAPA.a_tutar) AS TAH"
            SQLSTR1 += " FROM "
            SQLSTR1 += " " + KUL.tper + "stkhmas AS SHM INNER JOIN"
            SQLSTR1 += " " + KUL.tper + "faturakapat AS FATKAPA ON SHM.a_tur = FATKAPA.a_ftur AND SHM.a_id = FATKAPA.a_fid"
            SQLSTR1 += " WHERE (SHM.a_tarih BETWEEN N'" + TbTarih1.TarihUk + "' AND N'" + TbTarih2.TarihUk + "')"
            SQLSTR1 += " " + FTUR
            ' Each row's a_id goes as is into an equality test on SHM.a_ambar_id, so payments are
            ' gathered per warehouse row.
            SQLSTR1 += " AND (SHM.a_ambar_id = " + CStr(NULN(Bt, j, "a_id")) + ") "


            SQLSTR1 += " GROUP BY FATKAPA.a_etur"
            Pt = SQL_TABLO(SQLSTR1, "T", False, False, False)

            For i = 0 To Pt.Rows.Count - 1

                Select Case NULN(Pt, i, "a_etur")
                    Case 23 '"PUAN KULLANIM" 
                        Bt.Rows(j)("T_PUAN") = NULD(Bt, j, "T_PUAN") + NULD(Pt, i, "TAH")
                    Case 29 '"KASA tahsilat" 
                        Bt.Rows(j)("T_KASA") = NULD(Bt, j, "T_KASA") + NULD(Pt, i, "TAH")
                    Case 65 '"BANKaya intaribi"
                        Bt.Rows(j)("T_BANKA") = NULD(Bt, j, "T_BANKA") + NULD(Pt, i, "TAH")
                    Case Else


                End Select


            Next

            ' The open amount is computed here the same way as in the branch report.
            Bt.Rows(j)("T_ACIK") = NULD(Bt, j, "TUT") - (NULD(Bt, j, "T_PUAN") + NULD(Bt, j, "T_KASA") + NULD(Bt, j, "T_BANKA"))

        Next

        Call FARE(Me, 0)

        Dim fr As New FR_Goster
        fr.R_TUR = "DATA1"
        fr.R_DOSYA = "r_satis_topdep.frx"
        fr.R_VERI = Bt
        fr.R_VERI1 = Bt
        fr.R_SQL = ""
        fr.MdiParent = F_ANA
        fr.Show()


        TbTarih1.Focus()

        Exit Sub




    End Sub


    ''' <summary>
    ''' Each If compares ComboBox4.Text with the Sozlukde_Bul translation of a Turkish key for the
    ''' current L_LISAN, so these keys must match the texts the list was filled with. The tests are
    ''' not chained with ElseIf: every test runs, and only one report runs because each key is
    ''' different.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        Call FARE(Me, 1)




        If ComboBox4.Text = Sozlukde_Bul("Ürün Satış ve Tahsilat Dağılımı", L_LISAN) Then Call Urun_Satis_Tahsil()
        If ComboBox4.Text = Sozlukde_Bul("Müşteri Brüt Karlılık Durumu", L_LISAN) Then Call musteri_kar()

        If ComboBox4.Text = Sozlukde_Bul("Günlük Gruplu Satışlar", L_LISAN) Then Call grp_sat()
        If ComboBox4.Text = Sozlukde_Bul("Günlük KVDli Satışlar", L_LISAN) Then Call kdv_sat()
        If ComboBox4.Text = Sozlukde_Bul("Günlük Toplam Satışlar Depolu", L_LISAN) Then Call topl_sat_Depo()
        If ComboBox4.Text = Sozlukde_Bul("Günlük Toplam Satışlar Şubeli", L_LISAN) Then Call topl_sat_Sube()

        If ComboBox4.Text = Sozlukde_Bul("Günlük Detaylı Satışlar", L_LISAN) Then Call topl_detsat()
        If ComboBox4.Text = Sozlukde_Bul("En Çok Satılanlar", L_LISAN) Then Call encoksat()
        If ComboBox4.Text = Sozlukde_Bul("En Çok Satılanlar + Depo Girişleri", L_LISAN) Then Call encoksat_dep()
        If ComboBox4.Text = Sozlukde_Bul("Satılmayanlar", L_LISAN) Then Call satilmayan()
        If ComboBox4.Text = Sozlukde_Bul("Günlük Satılan Ürünler", L_LISAN) Then Call satmal()
        If ComboBox4.Text = Sozlukde_Bul("Günlük Satılan Ürünler Gruplu Liste", L_LISAN) Then Call satmalgrp()
        If ComboBox4.Text = Sozlukde_Bul("Banka Bazında Satışlar", L_LISAN) Then Call bankasatis()
        If ComboBox4.Text = Sozlukde_Bul("Stok Alış Satış Miktarları", L_LISAN) Then Call Stok_Alis_Satis()

        If ComboBox4.Text = Sozlukde_Bul("İade Edilen Ürünler", L_LISAN) Then Call iade()
        If ComboBox4.Text = Sozlukde_Bul("Personel Satış Listesi", L_LISAN) Then Call perlis()
        If ComboBox4.Text = Sozlukde_Bul("Personel Satış Detayları", L_LISAN) Then Call persatdet()
        If ComboBox4.Text = Sozlukde_Bul("Personel Satış Detayları Faturalı", L_LISAN) Then Call persatdetfat()
        If ComboBox4.Text = Sozlukde_Bul("Personel Satış Toplamları", L_LISAN) Then Call persattop()
        If ComboBox4.Text = Sozlukde_Bul("Personel Satışları Müşteri Gruplu", L_LISAN) Then Call persatgrup()
        If ComboBox4.Text = Sozlukde_Bul("Personel Satışları Müşteri + Gün Gruplu", L_LISAN) Then Call persatgrupgun()
        If ComboBox4.Text = Sozlukde_Bul("Yayın Evi Satış Toplamları", L_LISAN) Then Call Yayin_Evi_Satis()
        If ComboBox4.Text = Sozlukde_Bul("Yazar Satış Toplamları", L_LISAN) Then Call Yazar_satis()
        If ComboBox4.Text = Sozlukde_Bul("Ödeme Türüne Göre Satışlar", L_LISAN) Then Call odesatis()
        If ComboBox4.Text = Sozlukde_Bul("İade Edilebilecek Ürünler", L_LISAN) Then Call iade_mallar()

        If ComboBox4.Text = Sozlukde_Bul("Stok Gruplu Müşteri Satışları", L_LISAN) Then Call Stok_Grup_SatMus()
        If ComboBox4.Text = Sozlukde_Bul("İskontolu Satışlar Raporu", L_LISAN) Then Call Satis_Iskonto()

        If ComboBox4.Text = Sozlukde_Bul("Satış Ciro Raporu", L_LISAN) Then Call Satis_Ciro()

        ' FARE(Me, 0) runs after whichever report ran, including reports that already call it
        ' themselves.
        Call FARE(Me, 0)

        TbTarih1.Focus()

    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click

        ' Dispose closes the form. Report windows opened from it are MDI children of F_ANA, not of
        ' this form, so they stay open.
        Me.Dispose()

    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress

        ' Enter in ComboBox2 moves focus to TbTarih1, and e.Handled stops the key from being
        ' processed further.
        If e.KeyChar = ChrW(13) Then
            Call TbTarih1.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress



        ' Enter in ComboBox4 moves focus to ComboBox2, which makes the chain ComboBox4, ComboBox2,
        ' TbTarih1.
        If e.KeyChar = ChrW(13) Then
            Call ComboBox2.Focus()
            e.Handled = True
        End If


    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged

        GIZLE_GOSTER()


    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then e.Handled = True


    End Sub

    Private Sub ComboBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            CbM_Depo.Focus()
        End If

    End Sub

    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            CbMs_Personel.Focus()
        End If
    End Sub

    Private Sub ComboBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox8.KeyPress
        ' Enter moves focus from ComboBox8 to TextBox1, and from TextBox1 on to YAYINCI.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            TextBox1.Focus()
        End If

    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            YAYINCI.Focus()
        End If
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Birlikte is set before Calistir so that the refresh runs with the new checkbox state.
        SGruplar1.Birlikte = CheckBox2.Checked
        SGruplar1.Calistir()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' KOD is cleared before the modal dialog opens and read after it closes. An empty KOD from
        ' the dialog empties TextBox8, which removes the group 5 filter from Yayin_Evi_Satis.
        Dim frm1 As New STOK_GRUP5
        frm1.KOD = ""
        frm1.ShowDialog()
        TextBox8.Text = frm1.KOD
        frm1.Dispose()
        TextBox8.Focus()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Same pattern for group 6, with HangiForm set to "StokGrup6" before the dialog opens;
        ' TextBox9 feeds the group 6 filter.
        Dim frm1 As New STOK_GRUP6
        frm1.HangiForm = "StokGrup6"
        frm1.KOD = ""
        frm1.ShowDialog()
        TextBox9.Text = frm1.KOD
        frm1.Dispose()
        TextBox9.Focus()
    End Sub


End Class
