' Two stock reports that work out their figures row by row in code. maliyetlendirme rebuilds the
' current user's rows in tbl_gmaliyet. It pairs each stock's entry and exit movements by a
' per-stock sequence number, then spreads the remaining quantity over the entry rows in an order
' set by the costing method in ComboBox7. R_Stok_Yeterlilik builds an in-memory table with one
' quantity column per warehouse plus open-order figures, and passes it with the warehouse list and
' a one-row caption table to FR_Goster. Both append filter fragments held on the form (stok, grup,
' sturu and the like) to their SQL, so whatever those hold at call time narrows the result.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors

Partial Public Class rapor_stok
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in three passes over tbl_gmaliyet, all keyed by KUL.KOD so users do not share rows. It
    ''' writes entries, attaches each exit to the entry with the same per-stock sequence number,
    ''' then fills the a_kalan columns. Nothing is returned; the results stay in the table.
    ''' </summary>
    Public Sub maliyetlendirme()
        Dim tbl_stok As New DataTable, tbl_giris As New DataTable, tbl_cikis As New DataTable, tbl_gm As New DataTable
        Dim sorgu As String
        ' fifo and lifo are only per-stock sequence counters for the entry and exit passes;
        ' neither one picks the costing method, which is read from ComboBox7 later.
        Dim fifo As Long = 0, lifo As Long = 0
        ' An empty ComboBox7 stops the method before the delete below, so this user's earlier
        ' tbl_gmaliyet rows survive.
        If Me.ComboBox7.Text = "" Then
            SORU("Dikkat!!", "T", "Maliyetlendirme Sistemi seçilmemiştir.Lütfen Seçim Yapınız.")
            Me.ComboBox7.Focus()
            Exit Sub
        End If

        Dim satir As Long = 0, loop1 As Long = 0, loop2 As Long = 0, sonid1 As Long = 0, sonid2 As Long = 0
        Dim t_girmik As Double = 0, t_girbrmfiy As Double = 0, t_cikmik As Double = 0, t_cikbrmfiy As Double = 0, t_kalmik As Double = 0, t_kalbrmfiy As Double = 0, sat As Long = 0

        sorgu = ""
        ' Clears only this user's earlier run. The rank lookups in the exit pass depend on there
        ' being no older rows for KUL.KOD.
        sorgu = "DELETE FROM tbl_gmaliyet"
        sorgu &= " WHERE(a_kulkod = " & KUL.KOD & ")"
        SQL_KOS(sorgu)

        sorgu = ""
        sorgu = "SELECT " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhdet.a_stok_id, " & KUL.tper & "stkhdet.a_mik, " & KUL.tper & "stkhdet.a_brmfiy, " & KUL.tper & "maxid.a_deger"
        sorgu &= " FROM " & KUL.tper & "stkhdet INNER JOIN " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id AND " & KUL.tper & "stkhdet.a_gc = " & KUL.tper & "maxid.a_gc INNER JOIN"
        sorgu &= " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        ' maxid.a_deger = 1 selects entry movements by their type and direction, and type 50 is
        ' left out. The appended strings are filter fragments kept on the form.
        sorgu &= " WHERE (" & KUL.tper & "maxid.a_deger = 1) AND (" & KUL.tper & "stkhdet.a_tur <> 50) " & tar_stkhdet & sturu & depo_har & stok & stokadi & stokaadi & grup & grup2 & grup3 & grup4 & grup5 & grup6 & ""
        ' With branches chosen, movements of those branches and movements with no branch both
        ' count; with none chosen, only movements with no branch count.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            sorgu &= " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & Me.CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
        Else
            sorgu &= " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
        End If
        ' Ordering by stock and then date lets the counter below restart for each stock and number
        ' its entries oldest first.
        sorgu &= " ORDER BY " & KUL.tper & "stkhdet.a_stok_id, " & KUL.tper & "stkhdet.a_tarih"
        tbl_stok = SQL_TABLO(sorgu, "T", False, False, False)
        If tbl_stok.Rows.Count > 0 Then
            fifo = 0
            For loop1 = 0 To tbl_stok.Rows.Count - 1
                ' Seeding sonid1 from the first row makes that row count as a continuation, so the
                ' counter goes from 0 to 1.
                If loop1 = 0 Then sonid1 = NULN(tbl_stok, loop1, "a_stok_id")

                sonid2 = NULN(tbl_stok, loop1, "a_stok_id")
                ' Example: stock rows A, A, B get sequence numbers 1, 2, 1.
                If sonid2 <> sonid1 Then fifo = 1 Else fifo = fifo + 1

                sorgu = ""
                sorgu = "INSERT INTO tbl_gmaliyet"
                sorgu &= " (a_kulkod, a_stokid, a_sira, a_girtar, a_girmik, a_girbrmfiy, a_girtutar)"
                ' The total is computed from the unit price already rounded to 4 places and is
                ' then rounded to 2, so stored price and total agree: 3 units at 1.23456 store
                ' 1.2346 and 3.70.
                sorgu &= " VALUES(" & KUL.KOD & ", " & NULN(tbl_stok, loop1, "a_stok_id") & ", " & fifo & ", N'" & TTAR.TR2UK(NULA(tbl_stok, loop1, "a_tarih")) & "', " & NULD(tbl_stok, loop1, "a_mik") & ", " & kurus(NULD(tbl_stok, loop1, "a_brmfiy"), 4) & ", " & kurus(NULD(tbl_stok, loop1, "a_mik") * kurus(NULD(tbl_stok, loop1, "a_brmfiy"), 4), 2) & ")"
                SQL_KOS(sorgu)
                sonid1 = NULN(tbl_stok, loop1, "a_stok_id")
            Next loop1

            ' The exit pass runs only inside the entry branch, so when no entries match, no exit
            ' is written either. Here a_deger = -1 selects exits, and type 49 is left out.
            sorgu = "SELECT " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhdet.a_stok_id, " & KUL.tper & "stkhdet.a_mik, " & KUL.tper & "stkhdet.a_brmfiy, " & KUL.tper & "maxid.a_deger"
            sorgu &= " FROM " & KUL.tper & "stkhdet INNER JOIN " & KUL.tper & "maxid ON " & KUL.tper & "stkhdet.a_tur = " & KUL.tper & "maxid.a_id AND " & KUL.tper & "stkhdet.a_gc = " & KUL.tper & "maxid.a_gc INNER JOIN"
            sorgu &= " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
            sorgu &= " WHERE (" & KUL.tper & "maxid.a_deger = -1) AND (" & KUL.tper & "stkhdet.a_tur <> 49) " & tar_stkhdet & sturu & depo_har & stok & stokadi & stokaadi & grup & grup2 & grup3 & grup4 & grup5 & grup6 & ""
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sorgu &= " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & Me.CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
            Else
                sorgu &= " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
            End If
            sorgu &= " ORDER BY " & KUL.tper & "stkhdet.a_stok_id, " & KUL.tper & "stkhdet.a_tarih"
            tbl_stok = SQL_TABLO(sorgu, "T", False, False, False)
            If tbl_stok.Rows.Count > 0 Then
                lifo = 0
                For loop1 = 0 To tbl_stok.Rows.Count - 1
                    If loop1 = 0 Then sonid1 = NULN(tbl_stok, loop1, "a_stok_id")

                    sonid2 = NULN(tbl_stok, loop1, "a_stok_id")
                    ' Exits of each stock are numbered by date in the same way, so the nth exit is
                    ' matched to the row of the nth entry.
                    If sonid2 <> sonid1 Then lifo = 1 Else lifo = lifo + 1

                    sorgu = ""
                    sorgu = "SELECT a_kulkod, a_stokid, a_sira"
                    sorgu &= " FROM tbl_gmaliyet"
                    sorgu &= " WHERE (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stok_id") & ") AND (a_sira = " & lifo & ")"
                    tbl_giris = SQL_TABLO(sorgu, "T", False, False, False)
                    ' A matching row gets the exit columns written onto it, which pairs that exit
                    ' with the entry of the same rank; for example, a stock's second exit fills
                    ' the row whose a_sira is 2.
                    If tbl_giris.Rows.Count > 0 Then
                        sorgu = ""
                        sorgu = " Update tbl_gmaliyet"
                        sorgu &= " SET a_ciktar = N'" & TTAR.TR2UK(NULA(tbl_stok, loop1, "a_tarih")) & "', a_cikmik = " & NULD(tbl_stok, loop1, "a_mik") & ", a_cikbrmfiy = " & kurus(NULD(tbl_stok, loop1, "a_brmfiy"), 4) & ", a_ciktutar = " & kurus(NULD(tbl_stok, loop1, "a_mik") * kurus(NULD(tbl_stok, loop1, "a_brmfiy"), 4), 2) & ""
                        sorgu &= " WHERE (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stok_id") & ") AND (a_sira = " & lifo & ")"
                        SQL_KOS(sorgu, False)
                        sonid1 = NULN(tbl_stok, loop1, "a_stok_id")
                        GoTo atla
                    Else
                        ' An exit at rank 1 with no entry row is not stored. This skip leaves
                        ' sonid1 unchanged, which affects how the next row is numbered.
                        If lifo = 1 Then GoTo atla
                        ' An exit whose rank is higher than the stock's entry count gets its own
                        ' row that holds only exit columns.
                        sorgu = ""
                        sorgu = "INSERT INTO tbl_gmaliyet"
                        sorgu &= " (a_kulkod, a_stokid, a_sira, a_ciktar, a_cikmik, a_cikbrmfiy, a_ciktutar)"
                        sorgu &= " VALUES(" & KUL.KOD & ", " & NULN(tbl_stok, loop1, "a_stok_id") & ", " & lifo & ", N'" & TTAR.TR2UK(NULA(tbl_stok, loop1, "a_tarih")) & "', " & NULD(tbl_stok, loop1, "a_mik") & ", " & kurus(NULD(tbl_stok, loop1, "a_brmfiy"), 4) & ", " & kurus(NULD(tbl_stok, loop1, "a_mik") * kurus(NULD(tbl_stok, loop1, "a_brmfiy"), 4), 2) & ")"
                        SQL_KOS(sorgu, False)
                        sonid1 = NULN(tbl_stok, loop1, "a_stok_id")
                    End If
atla:
                Next loop1
            End If
        End If

        ' These are reset once, before the loop. t_girmik and t_cikmik are then overwritten for
        ' each stock by the SUM queries, which return one row even when nothing matches.
        sat = 0
        t_girmik = 0
        t_girbrmfiy = 0
        loop2 = 0
        satir = 0
        t_cikmik = 0
        t_cikbrmfiy = 0
        t_kalmik = 0
        t_kalbrmfiy = 0

        sorgu = ""
        ' Returns one row for each stock that got any entry or exit row in this run.
        sorgu = "Select a_stokid"
        sorgu &= " FROM tbl_gmaliyet"
        sorgu &= " WHERE(a_kulkod = " & KUL.KOD & ")"
        sorgu &= " GROUP BY a_stokid"
        tbl_stok = SQL_TABLO(sorgu, "T", False, False, False)
        If tbl_stok.Rows.Count > 0 Then
            For loop1 = 0 To tbl_stok.Rows.Count - 1
                'Toplam Giriş
                sorgu = ""
                sorgu = "SELECT SUM(a_girmik) AS girtop"
                sorgu &= " FROM tbl_gmaliyet"
                ' Only rows with an entry date are counted, so rows that hold only an exit add
                ' nothing to the entry total.
                sorgu &= " WHERE  (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stokid") & ") AND (NOT (a_girtar IS NULL))"
                tbl_giris = SQL_TABLO(sorgu, "T", False, False, False)
                If tbl_giris.Rows.Count > 0 Then
                    t_girmik = NULD(tbl_giris, 0, "girtop")
                End If

                'Toplam Çıkış
                sorgu = ""
                sorgu = "SELECT SUM(a_cikmik) AS ciktop"
                sorgu &= " FROM tbl_gmaliyet"
                sorgu &= " WHERE  (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stokid") & ") AND (NOT (a_ciktar IS NULL))"
                tbl_cikis = SQL_TABLO(sorgu, "T", False, False, False)
                If tbl_cikis.Rows.Count > 0 Then
                    t_cikmik = NULD(tbl_cikis, 0, "ciktop")
                End If

                ' Example: entries of 10 and 20 with exits totalling 25 leave 5 to place.
                t_kalmik = t_girmik - t_cikmik
                ' If the stock is used up or issued beyond its entries, every row of it gets zero
                ' remaining and the entry walk is skipped.
                If t_kalmik <= 0 Then
                    t_kalmik = 0 : t_kalbrmfiy = 0
                    sorgu = ""
                    sorgu = "Update tbl_gmaliyet"
                    sorgu &= " SET a_kalan = 0, a_kalanbrmfiy = 0, a_kalantutar = 0"
                    sorgu &= " WHERE (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stokid") & ")"
                    SQL_KOS(sorgu, False)
                    GoTo stk_alma
                End If

                sorgu = ""
                sorgu &= " SELECT a_sira, a_girtar, a_girmik, a_girbrmfiy, a_girtutar"
                sorgu &= " FROM tbl_gmaliyet"
                sorgu &= " WHERE (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stokid") & ") AND (NOT (a_girtar IS NULL))"
                ' Under first-in-first-out the stock still on hand is the newest, so entries are
                ' walked newest first; under last-in-first-out the oldest stock remains, so the
                ' order is ascending. If ComboBox7 holds neither translated text, no ORDER BY is
                ' added.
                If ComboBox7.Text = Sozlukde_Bul("İlk Giren İlk Çıkar", L_LISAN) Then sorgu &= " ORDER BY a_girtar DESC"
                If ComboBox7.Text = Sozlukde_Bul("Son Giren İlk Çıkar", L_LISAN) Then sorgu &= " ORDER BY a_girtar"
                tbl_giris = SQL_TABLO(sorgu, "T", False, False, False)

                If tbl_giris.Rows.Count > 0 Then
                    For loop2 = 0 To tbl_giris.Rows.Count - 1
                        sat = NULD(tbl_giris, loop2, "a_sira")
                        t_girmik = NULD(tbl_giris, loop2, "a_girmik")
                        t_girbrmfiy = NULD(tbl_giris, loop2, "a_girbrmfiy")
                        ' Trace with 5 left in first-in-first-out order: a newest entry of 20 at
                        ' 6.00 meets 20 >= 5, so that row gets a_kalan 5, a_kalanbrmfiy 6 and
                        ' a_kalantutar 30, and the walk ends. Entry rows that are not reached are
                        ' not updated. Unlike in the insert pass, this total is not rounded.
                        If t_girmik >= t_kalmik Then
                            sorgu = ""
                            sorgu = "Update tbl_gmaliyet"
                            sorgu &= " SET a_kalan = " & t_kalmik & ", a_kalanbrmfiy = " & t_girbrmfiy & ", a_kalantutar = " & t_kalmik * t_girbrmfiy & ""
                            sorgu &= " WHERE (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stokid") & ") and (a_sira = " & sat & ")"
                            SQL_KOS(sorgu, False)
                            t_kalmik = 0

                            GoTo stk_alma
                        Else
                            ' The whole entry is still on hand, so it is marked as fully remaining
                            ' and the rest carries on to the next entry; for example, 25 left
                            ' against an entry of 20 leaves 5 for the next one.
                            t_kalmik = t_kalmik - t_girmik
                            sorgu = ""
                            sorgu = "Update tbl_gmaliyet"
                            sorgu &= " SET a_kalan = " & t_girmik & ", a_kalanbrmfiy = " & t_girbrmfiy & ", a_kalantutar = " & t_girmik * t_girbrmfiy & ""
                            sorgu &= " WHERE (a_kulkod = " & KUL.KOD & ") AND (a_stokid = " & NULN(tbl_stok, loop1, "a_stokid") & ") and (a_sira = " & sat & ")"
                            SQL_KOS(sorgu, False)
                        End If
                    Next loop2

                End If
stk_alma:
            Next loop1
        End If
    End Sub

    ''' <summary>
    ''' Builds one report row for each filtered stock card. Each row holds per-warehouse balances,
    ''' their total, the open amounts of order types 33 and 34, and a shortfall figure. It then
    ''' opens r_stokyet.frx in FR_Goster. The work runs between FARE(Me, 1) and FARE(Me, 0).
    ''' </summary>
    Public Sub R_Stok_Yeterlilik()
        Dim sorgu As String = ""
        Dim tbl_dep As New DataTable, tbl_stk1 As New DataTable, tbl_stk As New DataTable, tbl_fat As New DataTable, tbl_kalan As New DataTable, tbl_verilsip As New DataTable
        Dim top_kalan As Double = 0, v_alsip As Double = 0, v_netsat As Double = 0, v_verilen As Double = 0

        Dim i As Integer = 0, loop1 As Integer = 0
        Dim dr As DataRow

        Dim son As String = ""
        Dim FR_Goster As FR_Goster

        Call FARE(Me, 1)
        sorgu = ""
        sorgu = "SELECT a_id, a_adi "
        sorgu &= " FROM " & KUL.tfrm & "ambar"
        sorgu &= " ORDER BY a_kod"
        ' The order of warehouses here sets the order of the a_depo_ columns and of tbl_dep as
        ' passed to the report.
        tbl_dep = SQL_TABLO(sorgu, "T", False, False, False)

        son = ""
        tbl_stk1.Columns.Add("a_id", GetType(Long))
        tbl_stk1.Columns.Add("a_kod", GetType(String))
        tbl_stk1.Columns.Add("a_adi", GetType(String))

        For i = 0 To tbl_dep.Rows.Count - 1
            ' Each warehouse gets a column named from its id; for example, id 7 gives a_depo_7.
            ' The row loop below fills the column by the same name.
            tbl_stk1.Columns.Add("a_depo_" & NULN(tbl_dep, i, "a_id"), GetType(Double))
            ' Builds a SELECT of literal warehouse names aliased to the same column names, so
            ' tbl_fat is a single row whose a_depo_7 cell holds the name of warehouse 7. Single
            ' quotes are doubled so a name containing an apostrophe stays a valid literal.
            If son = "" Then son = "N'" & Replace(NULA(tbl_dep, i, "a_adi"), "'", "''") & "' As " & "a_depo_" & NULN(tbl_dep, i, "a_id") Else son = son & ", N'" & Replace(NULA(tbl_dep, i, "a_adi"), "'", "''") & "' As " & "a_depo_" & NULN(tbl_dep, i, "a_id")
        Next
        son = "SELECT " & son

        tbl_fat = SQL_TABLO(son, "DEPOLAR", False, False, False)

        tbl_stk1.Columns.Add("a_topmik", GetType(Double))
        tbl_stk1.Columns.Add("a_alsip", GetType(Double))
        tbl_stk1.Columns.Add("a_netsat", GetType(Double))
        tbl_stk1.Columns.Add("a_versip", GetType(Double))
        tbl_stk1.Columns.Add("a_verger", GetType(Double))
        tbl_stk1.Columns.Add("a_grup1", GetType(String))
        tbl_stk1.Columns.Add("a_grup2", GetType(String))
        tbl_stk1.Columns.Add("a_grup3", GetType(String))
        tbl_stk1.Columns.Add("a_grup4", GetType(String))
        tbl_stk1.Columns.Add("a_grup5", GetType(String))
        tbl_stk1.Columns.Add("a_grup6", GetType(String))
        tbl_stk1.Columns.Add("a_1birim", GetType(String))
        tbl_stk1.Columns.Add("a_2birim", GetType(String))
        tbl_stk1.Columns.Add("a_1brmcar", GetType(Double))
        tbl_stk1.Columns.Add("a_2brmcar", GetType(Double))

        sorgu = ""
        sorgu = "SELECT  a_id, a_kod, a_adi,   a_1birim, a_1brmcar, a_2birim, a_grup1, a_grup2, a_grup3, a_grup4, a_grup5, a_grup6,a_2brmcar"
        sorgu &= " FROM dbo." & KUL.tfrm & "stok"
        ' The a_id IS NOT NULL condition gives the appended filter fragments a WHERE clause to
        ' extend.
        sorgu &= " WHERE(Not (a_id Is NULL))" & stok & grup & grup2 & grup3 & grup4 & grup5 & grup6
        sorgu &= " " & hareket & sturu & stokadi & stokaadi & ykkisim

        If CbMs1.X_Secilenler("AD") <> "" Then sorgu &= " AND (" & KUL.tfrm & "stok.a_reftip IN(" & CbMs1.X_Secilenler("AD") & "))"

        ' ComboBox3 picks how the card's a_kalan is compared with TextBox4. Val reads the leading
        ' number of the text and gives 0 when there is none, so an empty box compares against 0.
        ' Any other ComboBox3 text adds no condition.
        Select Case ComboBox3.Text
            Case Sozlukde_Bul("Eşit", L_LISAN)
                sorgu &= " AND (dbo." & KUL.tfrm & "stok.a_kalan = " & Val(TextBox4.Text) & ")"
            Case Sozlukde_Bul("Küçük", L_LISAN)
                sorgu &= " AND (dbo." & KUL.tfrm & "stok.a_kalan < " & Val(TextBox4.Text) & ")"
            Case Sozlukde_Bul("Büyük", L_LISAN)
                sorgu &= " AND (dbo." & KUL.tfrm & "stok.a_kalan > " & Val(TextBox4.Text) & ")"
            Case Sozlukde_Bul("Küçük Eşit", L_LISAN)
                sorgu &= " AND (dbo." & KUL.tfrm & "stok.a_kalan <= " & Val(TextBox4.Text) & ")"
            Case Sozlukde_Bul("Büyük Eşit", L_LISAN)
                sorgu &= " AND (dbo." & KUL.tfrm & "stok.a_kalan >= " & Val(TextBox4.Text) & ")"
            Case Sozlukde_Bul("Eşit Değil", L_LISAN)
                sorgu &= " AND (dbo." & KUL.tfrm & "stok.a_kalan <> " & Val(TextBox4.Text) & ")"
            Case Else
                sorgu &= ""
        End Select

        tbl_stk = SQL_TABLO(sorgu, "T", False, False, False)

        For loop1 = 0 To tbl_stk.Rows.Count - 1

            dr = tbl_stk1.NewRow
            dr.Item("a_id") = NULN(tbl_stk, loop1, "a_id")
            dr.Item("a_kod") = NULA(tbl_stk, loop1, "a_kod")
            dr.Item("a_adi") = NULA(tbl_stk, loop1, "a_adi")

            dr.Item("a_grup1") = NULA(tbl_stk, loop1, "a_grup1")
            dr.Item("a_grup2") = NULA(tbl_stk, loop1, "a_grup2")
            dr.Item("a_grup3") = NULA(tbl_stk, loop1, "a_grup3")
            dr.Item("a_grup4") = NULA(tbl_stk, loop1, "a_grup4")
            dr.Item("a_grup5") = NULA(tbl_stk, loop1, "a_grup5")
            dr.Item("a_grup6") = NULA(tbl_stk, loop1, "a_grup6")

            dr.Item("a_1birim") = NULA(tbl_stk, loop1, "a_1birim")
            dr.Item("a_2birim") = NULA(tbl_stk, loop1, "a_2birim")
            dr.Item("a_1brmcar") = NULD(tbl_stk, loop1, "a_1brmcar")
            dr.Item("a_2brmcar") = NULD(tbl_stk, loop1, "a_2brmcar")

            top_kalan = 0

            ' This runs one query per warehouse for each stock; 50 stocks and 4 warehouses make
            ' 200 reads.
            For i = 0 To tbl_dep.Rows.Count - 1
                sorgu = ""
                sorgu = "Select a_kalan"
                sorgu &= " FROM " & KUL.tfrm & "stokdeg"
                sorgu &= " WHERE (a_ambid = " & NULN(tbl_dep, i, "a_id") & ") AND (a_id = " & NULN(tbl_stk, loop1, "a_id") & ")"
                tbl_kalan = SQL_TABLO(sorgu, "T", False, False, False)
                dr.Item("a_depo_" & NULN(tbl_dep, i, "a_id")) = NULD(tbl_kalan, 0, "a_kalan")
                top_kalan = top_kalan + NULD(tbl_kalan, 0, "a_kalan")
            Next

            dr.Item("a_topmik") = top_kalan

            ' Outstanding quantity on type 33 order lines for this stock: ordered quantity minus
            ' closed quantity, summed over all lines.
            sorgu = "SELECT SUM(a_mik) AS a_mik, SUM(a_kapamik) AS a_kapamik, SUM(a_mik - a_kapamik) AS a_kalan"
            sorgu &= " FROM " & KUL.tper & "sipdet AS sipdet"
            sorgu &= " WHERE (a_tur = 33) AND (a_stok_id = " & NULN(tbl_stk, loop1, "a_id") & ")"
            tbl_verilsip = SQL_TABLO(sorgu, "T", False, False, False)
            v_alsip = NULD(tbl_verilsip, 0, "a_kalan")

            sorgu = "SELECT SUM(a_mik) AS a_mik, SUM(a_kapamik) AS a_kapamik, SUM(a_mik - a_kapamik) AS a_kalan"
            sorgu &= " FROM " & KUL.tper & "sipdet AS sipdet"
            sorgu &= " WHERE (a_tur = 34) AND (a_stok_id = " & NULN(tbl_stk, loop1, "a_id") & ")"
            tbl_verilsip = SQL_TABLO(sorgu, "T", False, False, False)
            v_verilen = NULD(tbl_verilsip, 0, "a_kalan")

            ' Worked case: 10 on hand, 25 outstanding on type 33 and 4 on type 34 give an a_netsat
            ' of -15 and an a_verger of 15 - 4 = 11. When a_netsat is zero or more, a_verger is 0.
            ' When the type 34 amount is larger than the shortfall, a_verger goes negative.
            v_netsat = top_kalan - v_alsip
            dr.Item("a_alsip") = v_alsip
            dr.Item("a_netsat") = v_netsat
            dr.Item("a_versip") = v_verilen
            If v_netsat < 0 Then
                v_netsat = v_netsat * -1
                dr.Item("a_verger") = v_netsat - v_verilen
            Else
                dr.Item("a_verger") = 0
            End If

            tbl_stk1.Rows.Add(dr)
        Next loop1


        ' The report receives the stock rows, the warehouse list and the caption row. It is shown
        ' non-modally as a child of genel.F_ANA, so this method returns while the report is still
        ' open.
        FR_Goster = New FR_Goster
        FR_Goster.R_TUR = "DATA2"
        FR_Goster.R_DOSYA = "r_stokyet.frx"

        FR_Goster.R_VERI = tbl_stk1
        FR_Goster.R_VERI1 = tbl_dep
        FR_Goster.R_VERI2 = tbl_fat
        FR_Goster.R_SQL = ""
        FR_Goster.MdiParent = genel.F_ANA
        FR_Goster.Show()

        Call FARE(Me, 0)

    End Sub

End Class
