' Rebuilds derived data from movement rows, building SQL as strings, reading through SQL_TABLO and
' writing through SQL_KOS. Depo_Transfer_Baglantilari checks the pairing between type 49 and type
' 50 stock detail rows and calls D_trans_create for each type 49 id whose type 50 rows are missing
' or differ in count. kasa_hesapla and cari_hesapla total the nakitgc amounts of every card into
' its balance columns, reporting progress on pb1, TLOG and TextBox1. stok_depo_hesapla writes
' per-warehouse totals of one stock into stokdeg. stok_depo_hesapla_Ana sums stored stokdeg rows
' of linked stocks, so those rows must be recalculated first.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors.Controls

Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in three passes whose order matters: orphan cleanup, then pruning of unmatched type 50
    ''' rows, then a per-id row-count comparison. Pruning first means every type 50 row left has a
    ''' type 49 row with the same a_id and a_sira, so the final count comparison measures type 50
    ''' rows against a matching type 49 set.
    ''' </summary>
    Sub Depo_Transfer_Baglantilari()
        Dim SQL As String
        Dim dt_mas As New DataTable
        Dim i As Long = 0

        Dim dt_49 As New DataTable
        Dim dt_50 As New DataTable

        Dim dr_detay() As DataRow

        Dim adet As Long

        SQL = ""
        SQL = "SELECT det.a_tur, det.a_id"
        SQL = SQL & " FROM  "
        SQL = SQL & " " & KUL.tper & "stkhdet AS det LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tper & "stkhmas AS mas ON det.a_tur = mas.a_tur AND det.a_id = mas.a_id"
        ' The LEFT OUTER JOIN with mas.a_id IS NULL keeps only type 49 ids that have detail rows
        ' in stkhdet but no header in stkhmas, one row per id because of the GROUP BY.
        SQL = SQL & " WHERE (det.a_tur = 49) AND (mas.a_id IS NULL)"
        SQL = SQL & " GROUP BY det.a_tur, det.a_id"
        dt_mas = SQL_TABLO(SQL, "T", False)
        For i = 0 To dt_mas.Rows.Count - 1
            ' Both the type 49 and the type 50 detail rows of an orphan id are deleted, so no type
            ' 50 rows survive for a pair whose type 49 side has lost its header.
            SQL = "DELETE "
            SQL = SQL & " FROM " & KUL.tper & "stkhdet"
            SQL = SQL & " WHERE "
            SQL = SQL & " a_tur = 49 AND"
            SQL = SQL & " a_id  = " & NULN(dt_mas, i, "a_id") & " "
            SQL_KOS(SQL, False)

            SQL = "DELETE "
            SQL = SQL & " FROM " & KUL.tper & "stkhdet"
            SQL = SQL & " WHERE "
            SQL = SQL & " a_tur = 50 AND"
            SQL = SQL & " a_id  = " & NULN(dt_mas, i, "a_id") & " "
            SQL_KOS(SQL, False)
        Next

        SQL = ""
        SQL = "SELECT a_id, a_sira"
        SQL = SQL & " FROM " & KUL.tper & "stkhdet"
        SQL = SQL & " WHERE(a_tur = 50)"
        SQL = SQL & " GROUP BY a_id, a_sira"
        dt_50 = SQL_TABLO(SQL, "T", False)

        SQL = ""
        SQL = "SELECT a_id, a_sira"
        SQL = SQL & " FROM " & KUL.tper & "stkhdet"
        SQL = SQL & " WHERE(a_tur = 49)"
        SQL = SQL & " GROUP BY a_id, a_sira"
        dt_49 = SQL_TABLO(SQL, "T", False)

        ' A type 50 (a_id, a_sira) pair with no type 49 row at the same a_id and a_sira is
        ' deleted. For example, if id 12 has type 49 rows at sira 1 and 2 and type 50 rows at sira
        ' 1, 2 and 3, only sira 3 of type 50 is removed.
        For i = 0 To dt_50.Rows.Count - 1
            dr_detay = dt_49.Select("a_id = " & NULN(dt_50, i, "a_id") & " AND a_sira = " & NULN(dt_50, i, "a_sira") & "")
            If dr_detay.Length = 0 Then
                SQL = ""
                SQL = "DELETE "
                SQL = SQL & " FROM " & KUL.tper & "stkhdet"
                SQL = SQL & " WHERE (a_tur = 50) AND (a_id = " & NULN(dt_50, i, "a_id") & ") AND (a_sira = " & NULN(dt_50, i, "a_sira") & ") "
                SQL_KOS(SQL, False)
            End If
        Next

        ' Counts regenerated ids for the closing message.
        adet = 0
        ' Recounts rows per id after the deletions above. dt_49 and dt_50 are reused, so the
        ' earlier (a_id, a_sira) lists are gone from here on.
        SQL = "SELECT a_tur, a_id, COUNT(1) AS adet"
        SQL = SQL & " FROM " & KUL.tper & "stkhdet"
        SQL = SQL & " WHERE(a_tur = 49)"
        SQL = SQL & " GROUP BY a_tur, a_id"
        dt_49 = SQL_TABLO(SQL, "T", False)

        SQL = "SELECT a_tur, a_id, COUNT(1) AS adet"
        SQL = SQL & " FROM " & KUL.tper & "stkhdet"
        SQL = SQL & " WHERE(a_tur = 50)"
        SQL = SQL & " GROUP BY a_tur, a_id"
        dt_50 = SQL_TABLO(SQL, "T", False)

        ' A type 49 id is regenerated through D_trans_create when it has no type 50 group at all
        ' or when the row counts differ. For example, id 7 with 3 type 49 rows and 2 type 50 rows
        ' is regenerated and counted, while 3 and 3 is left alone.
        For i = 0 To dt_49.Rows.Count - 1
            dr_detay = dt_50.Select("a_id = " & NULN(dt_49, i, "a_id") & "")
            If dr_detay.Length = 0 Then
                D_trans_create(NULN(dt_49, i, "a_tur"), NULN(dt_49, i, "a_id"))
                adet = adet + 1
            Else
                If Val(dr_detay(0)("adet")) <> NULD(dt_49, i, "adet") Then
                    D_trans_create(NULN(dt_49, i, "a_tur"), NULN(dt_49, i, "a_id"))
                    adet = adet + 1
                End If
            End If
        Next
        ' The count in the message covers both the missing-group case and the count-mismatch case.
        N_TextEkle(TextBox1, "Toplam " & adet & " Adet Depo Transfer Fiş Bağlantısı Yenilendi. Stok Toplamlarını Hesaplatınız.")
    End Sub

    ''' <summary>
    ''' For every kasa card, replaces the stored balance fields with totals recomputed from the
    ''' nakitgc rows tied to it through a_kasa_id, one card at a time with two SUM queries per card.
    ''' </summary>
    Sub kasa_hesapla()
        Dim SQL As String
        Dim dt_kasa As New DataTable
        Dim dt_hesap As New DataTable
        Dim kasa_ID As Long
        Dim k_ID As Long
        Dim bbakiye As Double
        Dim abakiye As Double
        Dim bakiye As Double
        Dim bakiyetur As String
        Dim gbakiye As Double
        Dim cbakiye As Double

        Dim ss_adet As Long = 0
        Dim kk_sayac As Long = 0
        Dim k_sayac As Long = 0
        Dim hs_sayac As Long = 0

        kasa_ID = 0
        N_Value(pb1, 0)

        'kasa kartlar 
        SQL = "SELECT COUNT(a_id) AS ADET"
        ' The first query only counts cards. The count sizes the progress bar and is shown as the
        ' total in the status text before the detail rows are loaded.
        SQL = SQL & " FROM " & KUL.tfrm & "kasa"
        dt_kasa = SQL_TABLO(SQL, "T", False)
        kasa_ID = NULN(dt_kasa, 0, "ADET")
        ss_adet = NULN(dt_kasa, 0, "ADET")

        ' With zero cards, only a message is written and no update runs.
        If kasa_ID = 0 Then
            N_TextEkle(TextBox1, "Kasa kart bilgisi bulunamadı")
        Else
            ' The bar maximum is clamped to 32000, but the status text still shows the real count
            ' from ss_adet. With 40000 cards, the text reaches 40000/40000 while the bar stops
            ' short.
            If kasa_ID > 32000 Then kasa_ID = 32000
            ' A failure while setting the bar range is swallowed, so the balance recalculation
            ' still runs.
            Try
                N_MinMax(pb1, 0, kasa_ID)
            Catch ex As Exception

            End Try

            SQL = ""
            SQL = "SELECT a_id, a_kod, a_adi, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur"
            SQL = SQL & " FROM " & KUL.tfrm & "kasa"
            dt_kasa = SQL_TABLO(SQL, "T", False)
            For k_sayac = 0 To dt_kasa.Rows.Count - 1
                kk_sayac = kk_sayac + 1
                N_Text(TLOG, "Kasa Bakiyeleri Hesaplanıyor.: " & kk_sayac & "/" & ss_adet)
                k_ID = NULN(dt_kasa, k_sayac, "a_id")

                bbakiye = NULD(dt_kasa, k_sayac, "a_bbakiye")
                abakiye = NULD(dt_kasa, k_sayac, "a_abakiye")
                bakiye = NULD(dt_kasa, k_sayac, "a_bakiye")
                bakiyetur = NULA(dt_kasa, k_sayac, "a_bakiyetur")

                gbakiye = 0
                cbakiye = 0

                SQL = ""
                ' Rows with a_gc 'G' are summed here and stored in a_bbakiye. Rows with 'C' are
                ' summed next and stored in a_abakiye.
                SQL = SQL & " SELECT SUM(a_mebla) AS G_TOP"
                SQL = SQL & " FROM " & KUL.tper & "nakitgc"
                SQL = SQL & " WHERE (a_gc = N'G') AND (a_kasa_id = " & k_ID & ")"
                dt_hesap = SQL_TABLO(SQL, "T", False)
                gbakiye = NULD(dt_hesap, 0, "G_TOP")

                SQL = ""
                SQL = SQL & " SELECT SUM(a_mebla) AS C_TOP"
                SQL = SQL & " FROM " & KUL.tper & "nakitgc"
                SQL = SQL & " WHERE (a_gc = N'C') AND (a_kasa_id = " & k_ID & ")"
                dt_hesap = SQL_TABLO(SQL, "T", False)
                cbakiye = NULD(dt_hesap, 0, "C_TOP")

                'kasa karta yazdır
                bbakiye = gbakiye
                abakiye = cbakiye

                ' The sign decides a_bakiyetur, and the stored a_bakiye is never negative. G 150
                ' and C 200 give -50, stored as 50 with 'A'. G 200 and C 150 give 50 with 'B'.
                ' Equal totals give 0 with an empty type.
                bakiye = gbakiye - cbakiye
                If bakiye < 0 Then
                    bakiyetur = "A"
                    bakiye = bakiye * (-1)
                Else
                    If bakiye > 0 Then bakiyetur = "B"
                    If bakiye = 0 Then bakiyetur = ""
                End If

                SQL = ""
                SQL = SQL & " Update " & KUL.tfrm & "kasa "
                SQL = SQL & " SET a_abakiye = " & abakiye & ", a_bbakiye = " & bbakiye & ", a_bakiye = " & bakiye & ", a_bakiyetur = N'" & bakiyetur & "'"
                SQL = SQL & " WHERE(a_id = " & k_ID & ")"
                SQL_KOS(SQL)

                ' The guard keeps the bar value below 32000, matching the clamp on the maximum.
                If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
            Next
            N_TextEkle(TextBox1, "Kasa kart toplamları hesaplandı.")
            N_Value(pb1, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same balance routine as kasa_hesapla, applied to cari cards. Here nakitgc rows are matched
    ''' on a_cari_id and split by a_tur instead of a_gc, and each card's nakitgc rows are also
    ''' adjusted after its balance is written.
    ''' </summary>
    Sub cari_hesapla()
        Dim SQL As String
        Dim dt_cari As New DataTable
        Dim dt_hesap As New DataTable
        Dim cari_ID As Long
        Dim c_ID As Long
        Dim bbakiye As Double
        Dim abakiye As Double
        Dim bakiye As Double
        Dim bakiyetur As String
        Dim gbakiye As Double
        Dim cbakiye As Double

        Dim ss_adet As Long = 0
        Dim kk_sayac As Long = 0
        Dim c_sayac As Long = 0

        cari_ID = 0
        N_Value(pb1, 0)

        'cari kartlar 
        SQL = "SELECT COUNT(a_id) AS ADET"
        SQL = SQL & " FROM " & KUL.tfrm & "cari"
        dt_cari = SQL_TABLO(SQL, "T", False)
        cari_ID = NULN(dt_cari, 0, "ADET")
        ss_adet = NULN(dt_cari, 0, "ADET")

        If cari_ID = 0 Then
            N_TextEkle(TextBox1, "Cari kart bilgisi bulunamadı")
        Else
            If cari_ID > 32000 Then cari_ID = 32000
            Try
                N_MinMax(pb1, 0, cari_ID)
            Catch ex As Exception

            End Try

            SQL = ""
            SQL = "SELECT a_id, a_kod, a_adi, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur"
            SQL = SQL & " FROM " & KUL.tfrm & "cari"
            dt_cari = SQL_TABLO(SQL, "T", False)

            kk_sayac = 0
            For c_sayac = 0 To dt_cari.Rows.Count - 1
                kk_sayac = kk_sayac + 1
                N_Text(TLOG, "Cari Bakiye Hesaplanıyor " & kk_sayac & "/" & ss_adet)
                c_ID = NULN(dt_cari, c_sayac, "a_id")

                bbakiye = NULD(dt_cari, c_sayac, "a_bbakiye")
                abakiye = NULD(dt_cari, c_sayac, "a_abakiye")
                bakiye = NULD(dt_cari, c_sayac, "a_bakiye")
                bakiyetur = NULA(dt_cari, c_sayac, "a_bakiyetur")

                gbakiye = 0
                cbakiye = 0

                SQL = ""
                SQL = SQL & " SELECT SUM(a_mebla) AS G_TOP"
                SQL = SQL & " FROM " & KUL.tper & "nakitgc"
                ' Type 24 totals feed a_bbakiye and type 23 totals feed a_abakiye. The balance is
                ' the type 24 sum minus the type 23 sum, with the same sign rule as the kasa
                ' balances.
                SQL = SQL & " WHERE (a_tur = 24) AND (a_cari_id = " & c_ID & ")"
                dt_hesap = SQL_TABLO(SQL, "T", False)
                gbakiye = NULD(dt_hesap, 0, "G_TOP")

                SQL = ""
                SQL = SQL & " SELECT SUM(a_mebla) AS C_TOP"
                SQL = SQL & " FROM " & KUL.tper & "nakitgc"
                SQL = SQL & " WHERE (a_tur = 23) AND (a_cari_id = " & c_ID & ")"
                dt_hesap = SQL_TABLO(SQL, "T", False)
                cbakiye = NULD(dt_hesap, 0, "C_TOP")

                'cari karta yazdır
                bbakiye = gbakiye
                abakiye = cbakiye

                bakiye = gbakiye - cbakiye
                If bakiye < 0 Then
                    bakiyetur = "A"
                    bakiye = bakiye * (-1)
                Else
                    If bakiye > 0 Then bakiyetur = "B"
                    If bakiye = 0 Then bakiyetur = ""
                End If

                SQL = ""
                SQL = SQL & " Update " & KUL.tfrm & "cari "
                SQL = SQL & " SET a_abakiye = " & abakiye & ", a_bbakiye = " & bbakiye & ", a_bakiye = " & bakiye & ", a_bakiyetur = N'" & bakiyetur & "'"
                SQL = SQL & " WHERE(a_id = " & c_ID & ")"
                SQL_KOS(SQL)

                ' After the card is written, its type 23 and 24 rows whose a_did is NULL or 0 get
                ' a_did 0, a_dtut copied from a_mebla and a_dkur 1. Rows with any other a_did are
                ' left unchanged. This statement runs through SQL_KOS_2005 with B_SQL rather than
                ' SQL_KOS.
                SQL = "UPDATE " & KUL.tper & "nakitgc"
                SQL = SQL & " SET "
                SQL = SQL & "    a_did = 0 "
                SQL = SQL & " , a_dtut = a_mebla "
                SQL = SQL & " , a_dkur = 1"
                SQL = SQL & " WHERE (a_tur IN (23, 24)) "
                SQL = SQL & " AND (a_cari_id = " & c_ID & ") "
                SQL = SQL & " AND (a_did IS NULL OR a_did = 0)"
                SQL_KOS_2005(B_SQL, SQL, False)

                If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
            Next
            N_TextEkle(TextBox1, "Cari kart toplamları hesaplandı.")
            N_Value(pb1, 0)
        End If
    End Sub

    ''' <summary>
    ''' For one stock id, writes a stokdeg row for each ambar row, with movement totals from
    ''' stkhdet. G rows are summed into a_giren, C rows into a_cikan, and their difference goes into
    ''' a_kalan. Every warehouse is visited, so one with no movement still gets a row written.
    ''' </summary>
    Sub stok_depo_hesapla(ByVal s_id As Long)
        Dim SQL As String
        Dim dt_ambar As New DataTable
        Dim dt_hesap As New DataTable
        Dim dt_depo As New DataTable
        Dim i As Long

        SQL = ""
        SQL = "SELECT a_id, a_kod"
        SQL = SQL & " FROM " & KUL.tfrm & "ambar"
        dt_ambar = SQL_TABLO(SQL, "T", False)

        Dim a_ID As Long
        Dim giren As Double
        Dim cikan As Double
        For i = 0 To dt_ambar.Rows.Count - 1
            a_ID = NULN(dt_ambar, i, "a_id")

            SQL = ""
            SQL = "SELECT  SUM(a_mik) AS GTOP"
            SQL = SQL & " FROM " & KUL.tper & "stkhdet"
            SQL = SQL & " WHERE (a_gc = N'G') AND (a_stok_id = " & s_id & ") AND (a_ambar_id = " & a_ID & ")"
            dt_hesap = SQL_TABLO(SQL, "T", False)
            giren = NULD(dt_hesap, 0, "GTOP")

            SQL = ""
            SQL = "SELECT  SUM(a_mik) AS CTOP"
            SQL = SQL & " FROM " & KUL.tper & "stkhdet"
            SQL = SQL & " WHERE (a_gc = N'C') AND (a_stok_id = " & s_id & ") AND (a_ambar_id = " & a_ID & ")"
            dt_hesap = SQL_TABLO(SQL, "T", False)
            cikan = NULD(dt_hesap, 0, "CTOP")

            ' Rounding to 5 decimals removes floating-point residue from summed quantities before
            ' they are stored and subtracted. For example, sums of 10.000000001 and 4 are stored
            ' as 10 and 4, with a_kalan 6.
            giren = Math.Round(giren, 5)
            cikan = Math.Round(cikan, 5)

            SQL = ""
            SQL = "Select a_id FROM " & KUL.tfrm & "stokdeg"
            SQL = SQL & " WHERE   (a_ambid = " & a_ID & ") AND (a_id = " & s_id & ")"
            dt_depo = SQL_TABLO(SQL, "T", False)
            ' The existing row is chosen by comparing the first returned a_id with s_id. On a
            ' match the row is updated in place; otherwise a new row is inserted.
            If NULN(dt_depo, 0, "a_id") = s_id Then
                SQL = ""
                SQL = "Update " & KUL.tfrm & "stokdeg "
                SQL = SQL & " SET  a_giren = " & giren & ", a_cikan = " & cikan & ", a_kalan = " & giren - cikan & ""
                SQL = SQL & " WHERE   (a_ambid = " & a_ID & ") AND (a_id = " & s_id & ")"
                SQL_KOS(SQL, False)
            Else
                ' New rows get a_minstok 0, a_maxstok 1, a_onem 'A' and a_bloke 0. KUL.KOD goes
                ' into both a_cuser and a_muser, and the current date and time go into both stamp
                ' pairs, with the date passed through TTAR.TR2UK.
                SQL = "INSERT INTO " & KUL.tfrm & "stokdeg"
                SQL = SQL & " (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
                SQL = SQL & " VALUES ("
                SQL = SQL & " " & a_ID & ", "
                SQL = SQL & " " & s_id & ", "
                SQL = SQL & " 0, "
                SQL = SQL & " 1, "
                SQL = SQL & " " & giren & ", "
                SQL = SQL & " " & cikan & ", "
                SQL = SQL & " " & giren - cikan & ", "
                SQL = SQL & " 'A', "
                SQL = SQL & " " & KUL.KOD & ", "
                SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "', "
                SQL = SQL & " " & KUL.KOD & ", "
                SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "', "
                SQL = SQL & " 0)"
                SQL_KOS(SQL, False)
            End If
        Next
    End Sub

    ''' <summary>
    ''' For one stock id, fills its stokdeg rows warehouse by warehouse from the stored stokdeg
    ''' totals of other stocks whose stok row has a_reftip 'T' and a_refstokid equal to s_id, not
    ''' from stkhdet movements. Because it sums stored a_giren and a_cikan, those linked stocks'
    ''' rows must already be current, for example by running stok_depo_hesapla on each of them
    ''' first.
    ''' </summary>
    Sub stok_depo_hesapla_Ana(ByVal s_id As Long)
        Dim SQL As String
        Dim dt_ambar As New DataTable
        Dim dt_hesap As New DataTable
        Dim dt_depo As New DataTable
        Dim i As Long

        SQL = ""
        SQL = "SELECT a_id, a_kod"
        SQL = SQL & " FROM " & KUL.tfrm & "ambar"
        dt_ambar = SQL_TABLO(SQL, "T", False)


        Dim a_ID As Long
        Dim giren As Double
        Dim cikan As Double
        For i = 0 To dt_ambar.Rows.Count - 1
            a_ID = NULN(dt_ambar, i, "a_id")

            SQL = "SELECT SUM(a_giren) AS GIR, SUM(a_cikan) AS CIK"
            SQL = SQL & " FROM " & KUL.tfrm & "stokdeg"
            ' For example, if stocks 31 and 32 both refer to s_id 30 and in one warehouse hold
            ' a_giren 5 and 7 and a_cikan 2 and 1, stock 30 gets a_giren 12, a_cikan 3 and a_kalan
            ' 9 there.
            SQL = SQL & " WHERE (a_id IN (SELECT a_id FROM " & KUL.tfrm & "stok WHERE (a_reftip = N'T') AND (a_refstokid = " & s_id & ")))"
            SQL = SQL & " AND (a_ambid = " & a_ID & ")"
            dt_hesap = SQL_TABLO(SQL, "T", False)
            giren = NULD(dt_hesap, 0, "GIR")
            cikan = NULD(dt_hesap, 0, "CIK")

            giren = Math.Round(giren, 5)
            cikan = Math.Round(cikan, 5)

            SQL = ""
            SQL = "Select a_id FROM " & KUL.tfrm & "stokdeg"
            SQL = SQL & " WHERE   (a_ambid = " & a_ID & ") AND (a_id = " & s_id & ")"
            dt_depo = SQL_TABLO(SQL, "T", False)
            ' Same update-or-insert step and insert defaults as in stok_depo_hesapla, so both
            ' methods leave stokdeg rows in the same shape.
            If NULN(dt_depo, 0, "a_id") = s_id Then
                SQL = ""
                SQL = "Update " & KUL.tfrm & "stokdeg "
                SQL = SQL & " SET  a_giren = " & giren & ", a_cikan = " & cikan & ", a_kalan = " & giren - cikan & ""
                SQL = SQL & " WHERE   (a_ambid = " & a_ID & ") AND (a_id = " & s_id & ")"
                SQL_KOS(SQL, False)
            Else
                SQL = "INSERT INTO " & KUL.tfrm & "stokdeg"
                SQL = SQL & " (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
                SQL = SQL & " VALUES ("
                SQL = SQL & " " & a_ID & ", "
                SQL = SQL & " " & s_id & ", "
                SQL = SQL & " 0, "
                SQL = SQL & " 1, "
                SQL = SQL & " " & giren & ", "
                SQL = SQL & " " & cikan & ", "
                SQL = SQL & " " & giren - cikan & ", "
                SQL = SQL & " 'A', "
                SQL = SQL & " " & KUL.KOD & ", "
                SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "', "
                SQL = SQL & " " & KUL.KOD & ", "
                SQL = SQL & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "', "
                SQL = SQL & " N'" & DateTime.Now.ToShortTimeString & "', "
                SQL = SQL & " 0)"
                SQL_KOS(SQL, False)
            End If
        Next
    End Sub

End Class
