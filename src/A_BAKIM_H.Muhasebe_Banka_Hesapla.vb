' Maintenance routines on this form rebuild stored data from its source tables. Lot rows in
' stokparti are re-filled from matching detail lines, or deleted when none exist. Accounting plan
' totals are recomputed from mizdet lines, and bank balances from nakitgc movements. A transfer's
' exit lines can also be copied as entry lines. Every query is built as text with table names
' prefixed by KUL.tfrm or KUL.tper, and run through the SQL_TABLO and SQL_KOS helpers, with
' progress shown on pb1 and log lines on TextBox1.
Option Strict Off
Option Explicit On
Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports.UserDesigner
Imports DevExpress.XtraCharts
Imports eyaz
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4
Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each stokparti row, looks for a detail line with the same a_tur, a_id, a_sira and
    ''' a_stok_id, first in stkhdet, then stkgdet, then stkcdet. The first table with a match
    ''' supplies a_cari_id, a_ambar_id (written into a_depo_id) and a_tarih. If no table matches,
    ''' the lot row is deleted and logged.
    ''' </summary>
    Sub Seri_Lot_Kontrol()
        Dim sorgu As String = ""
        Dim TBL4 As New DataTable
        Dim TBLO As New DataTable

        Dim TBL As New DataTable
        Dim tablo As New DataTable
        Dim H As Long = 0
        Dim HH As Long = 0

        sorgu = ""
        sorgu = "SELECT a_tur, a_id, a_sira, a_stok_id, a_lotno, a_giren, a_cikan, a_cari_id, a_depo_id, a_tarih, a_b1, a_b2, a_b3, a_b4, a_b5, a_partino, a_ack, a_sonkultar"
        sorgu &= " FROM " & KUL.tfrm & "stokparti"
        ' The whole lot table is read once, before the loop. Each row then costs up to three
        ' lookups and exactly one UPDATE or DELETE.
        TBL = SQL_TABLO_2005(B_SQL, sorgu, "T")

        For H = 0 To TBL.Rows.Count - 1
            sorgu = ""
            sorgu = "SELECT a_tur, a_id, a_sira, a_stok_id, a_cari_id, a_ambar_id, a_tarih"
            sorgu &= " FROM " & KUL.tper & "stkhdet"
            ' The lookup does not filter on a_lotno, so several lots on the same line all receive
            ' the same customer, warehouse and date.
            sorgu &= " WHERE (a_tur = " & NULN(TBL, H, "a_tur") & ") AND (a_id = " & NULN(TBL, H, "a_id") & ") AND (a_sira = " & NULN(TBL, H, "a_sira") & ") AND (a_stok_id = " & NULN(TBL, H, "a_stok_id") & ")"
            TBLO = SQL_TABLO_2005(B_SQL, sorgu, "T")
            ' Only row 0 of the match is used; if a key returns several detail lines, the rest are
            ' ignored.
            If TBLO.Rows.Count <> 0 Then
                sorgu = "UPDATE " & KUL.tfrm & "stokparti"
                sorgu &= " SET "
                sorgu &= "  a_cari_id = " & NULN(TBLO, 0, "a_cari_id") & " "
                sorgu &= " ,a_depo_id = " & NULN(TBLO, 0, "a_ambar_id") & " "
                ' The date is read as text and passed through TTAR.TR2UK before being placed
                ' inside the quoted literal.
                sorgu &= " ,a_tarih   = N'" & TTAR.TR2UK(NULA(TBLO, 0, "a_tarih")) & "' "
                sorgu &= " WHERE "
                sorgu &= " (a_tur = " & NULN(TBL, H, "a_tur") & ") "
                sorgu &= " AND (a_id = " & NULN(TBL, H, "a_id") & ") "
                sorgu &= " AND (a_sira = " & NULN(TBL, H, "a_sira") & ") "
                sorgu &= " AND (a_stok_id = " & NULN(TBL, H, "a_stok_id") & ")"
                ' The UPDATE narrows by lot number as well, so only this lot row changes.
                ' Apostrophes are doubled to keep the N'' literal intact, e.g. lot A'1 is sent as
                ' A''1.
                sorgu &= " AND (a_lotno = N'" & Replace(NULA(TBL, H, "a_lotno"), "'", "''") & "')"
                SQL_KOS_2005(B_SQL, sorgu, False)
            Else
                sorgu = ""
                sorgu = "SELECT a_tur, a_id, a_sira, a_stok_id, a_cari_id, a_ambar_id, a_tarih"
                sorgu &= " FROM " & KUL.tper & "stkgdet"
                sorgu &= " WHERE (a_tur = " & NULN(TBL, H, "a_tur") & ") AND (a_id = " & NULN(TBL, H, "a_id") & ") AND (a_sira = " & NULN(TBL, H, "a_sira") & ") AND (a_stok_id = " & NULN(TBL, H, "a_stok_id") & ")"
                TBL4 = SQL_TABLO_2005(B_SQL, sorgu, "T")
                ' Reached only when stkhdet had no line for this key, so stkhdet always takes
                ' precedence over stkgdet.
                If TBL4.Rows.Count <> 0 Then
                    sorgu = "UPDATE " & KUL.tfrm & "stokparti"
                    sorgu &= " SET "
                    sorgu &= "  a_cari_id = " & NULN(TBL4, 0, "a_cari_id") & " "
                    sorgu &= " ,a_depo_id = " & NULN(TBL4, 0, "a_ambar_id") & " "
                    sorgu &= " ,a_tarih   = N'" & TTAR.TR2UK(NULA(TBL4, 0, "a_tarih")) & "' "
                    sorgu &= " WHERE "
                    sorgu &= " (a_tur = " & NULN(TBL, H, "a_tur") & ") "
                    sorgu &= " AND (a_id = " & NULN(TBL, H, "a_id") & ") "
                    sorgu &= " AND (a_sira = " & NULN(TBL, H, "a_sira") & ") "
                    sorgu &= " AND (a_stok_id = " & NULN(TBL, H, "a_stok_id") & ")"
                    sorgu &= " AND (a_lotno = N'" & Replace(NULA(TBL, H, "a_lotno"), "'", "''") & "')"
                    SQL_KOS_2005(B_SQL, sorgu, False)
                Else
                    sorgu = ""
                    sorgu = "SELECT a_tur, a_id, a_sira, a_stok_id, a_cari_id, a_ambar_id, a_tarih"
                    sorgu &= " FROM " & KUL.tper & "stkcdet"
                    sorgu &= " WHERE (a_tur = " & NULN(TBL, H, "a_tur") & ") AND (a_id = " & NULN(TBL, H, "a_id") & ") AND (a_sira = " & NULN(TBL, H, "a_sira") & ") AND (a_stok_id = " & NULN(TBL, H, "a_stok_id") & ")"
                    tablo = SQL_TABLO_2005(B_SQL, sorgu, "T")
                    ' Last fallback: stkcdet is consulted only when neither stkhdet nor stkgdet
                    ' matched.
                    If tablo.Rows.Count <> 0 Then
                        sorgu = "UPDATE " & KUL.tfrm & "stokparti"
                        sorgu &= " SET "
                        sorgu &= "  a_cari_id = " & NULN(tablo, 0, "a_cari_id") & " "
                        sorgu &= " ,a_depo_id = " & NULN(tablo, 0, "a_ambar_id") & " "
                        sorgu &= " ,a_tarih   = N'" & TTAR.TR2UK(NULA(tablo, 0, "a_tarih")) & "' "
                        sorgu &= " WHERE "
                        sorgu &= " (a_tur = " & NULN(TBL, H, "a_tur") & ") "
                        sorgu &= " AND (a_id = " & NULN(TBL, H, "a_id") & ") "
                        sorgu &= " AND (a_sira = " & NULN(TBL, H, "a_sira") & ") "
                        sorgu &= " AND (a_stok_id = " & NULN(TBL, H, "a_stok_id") & ")"
                        sorgu &= " AND (a_lotno = N'" & Replace(NULA(TBL, H, "a_lotno"), "'", "''") & "')"
                        SQL_KOS_2005(B_SQL, sorgu, False)
                    Else
                        ' No detail line exists in any of the three tables, so the lot row is
                        ' removed, using the same five-column key as the updates.
                        sorgu = "DELETE "
                        sorgu &= " FROM " & KUL.tfrm & "stokparti"
                        sorgu &= " WHERE "
                        sorgu &= " (a_tur = " & NULN(TBL, H, "a_tur") & ") "
                        sorgu &= " AND (a_id = " & NULN(TBL, H, "a_id") & ") "
                        sorgu &= " AND (a_sira = " & NULN(TBL, H, "a_sira") & ") "
                        sorgu &= " AND (a_stok_id = " & NULN(TBL, H, "a_stok_id") & ")"
                        sorgu &= " AND (a_lotno = N'" & Replace(NULA(TBL, H, "a_lotno"), "'", "''") & "')"
                        SQL_KOS_2005(B_SQL, sorgu, False)
                        N_TextEkle(TextBox1, "Silinen Tur:" & NULA(TBL, H, "a_tur") & " Id:" & NULA(TBL, H, "a_id") & " Sıra:" & NULA(TBL, H, "a_sira") & " StkId:" & NULA(TBL, H, "a_stok_id") & " Lot:" & NULA(TBL, H, "a_lotno"))
                    End If
                End If
            End If
        Next
        N_TextEkle(TextBox1, "İşlem Tamamlandı.")
    End Sub

    ''' <summary>
    ''' Runs in a fixed order: orphan cleanup of mizmas/mizdet, trimming of plan codes, totals for
    ''' a_tur T accounts from mizdet, then totals for a_tur A accounts from the stored T totals. The
    ''' A pass reads what the T pass wrote, so the two loops must not be swapped.
    ''' </summary>
    Sub muhasebe_hesapla()
        Dim sorgu As String
        Dim TBL As New DataTable
        Dim TBLO As New DataTable
        Dim H As Long
        Dim KODID As Long
        Dim KOD As String
        Dim BORC As Double
        Dim ALCK As Double
        Dim BAKIYE As Double
        Dim BATUR As String = ""
        Dim KKOD As String
        Dim BTOP As Double
        Dim ATOP As Double
        Dim TBLD_ As New DataTable
        Dim H1 As Long
        Dim HS1 As String
        Dim HS2 As String
        Dim H_ As Long = 0
        Dim HH As Long = 0

        sorgu = ""
        ' The LEFT JOIN with IS NULL selects mizmas headers that have no muhmas header with the
        ' same a_tur and a_id. Each one is deleted together with all its mizdet lines.
        sorgu = "SELECT ONAY.a_tur, ONAY.a_id"
        sorgu &= " FROM "
        sorgu &= " " & KUL.tper & "mizmas AS ONAY LEFT OUTER JOIN"
        sorgu &= " " & KUL.tper & "muhmas AS ONAYSIZ ON ONAY.a_tur = ONAYSIZ.a_tur AND ONAY.a_id = ONAYSIZ.a_id"
        sorgu &= " WHERE(ONAYSIZ.a_id Is NULL)"
        TBLD_ = SQL_TABLO(sorgu)
        For H1 = 0 To TBLD_.Rows.Count - 1
            sorgu = ""
            sorgu = "DELETE "
            sorgu = sorgu & " FROM " & KUL.tper & "mizmas"
            sorgu = sorgu & " WHERE a_tur = " & NULN(TBLD_, H1, "a_tur") & " AND a_id = " & NULN(TBLD_, H1, "a_id") & ""
            SQL_KOS(sorgu, False)

            sorgu = ""
            sorgu = "DELETE "
            sorgu = sorgu & " FROM " & KUL.tper & "mizdet"
            sorgu = sorgu & " WHERE a_tur = " & NULN(TBLD_, H1, "a_tur") & " AND a_id = " & NULN(TBLD_, H1, "a_id") & ""
            SQL_KOS(sorgu, False)
        Next

        ' Removes individual mizdet lines whose a_tur, a_id and a_sira have no counterpart in
        ' muhdet, including lines whose header survived the previous step.
        sorgu = ""
        sorgu = "SELECT ONAYLI.a_tur, ONAYLI.a_id, ONAYLI.a_sira"
        sorgu &= " FROM "
        sorgu &= " " & KUL.tper & "mizdet AS ONAYLI LEFT OUTER JOIN"
        sorgu &= " " & KUL.tper & "muhdet AS ONAYSIZ ON ONAYLI.a_tur = ONAYSIZ.a_tur AND ONAYLI.a_id = ONAYSIZ.a_id AND ONAYLI.a_sira = ONAYSIZ.a_sira"
        sorgu &= " WHERE(ONAYSIZ.a_sira Is NULL)"
        TBLD_ = SQL_TABLO(sorgu)
        For H1 = 0 To TBLD_.Rows.Count - 1
            sorgu = ""
            sorgu = "DELETE "
            sorgu = sorgu & " FROM " & KUL.tper & "mizdet"
            sorgu = sorgu & " WHERE a_tur = " & NULN(TBLD_, H1, "a_tur") & " AND a_id = " & NULN(TBLD_, H1, "a_id") & " AND a_sira = " & NULN(TBLD_, H1, "a_sira") & ""
            SQL_KOS(sorgu, False)
        Next

        ' Rewrites every plan code trimmed. The prefix LIKE match and the equality on a_kod in the
        ' A pass rely on codes without surrounding spaces.
        sorgu = ""
        sorgu = "Select a_kod, a_id "
        sorgu = sorgu & " FROM " & KUL.tfrm & "muhpln"
        sorgu = sorgu & " ORDER BY a_kod"
        TBLD_ = SQL_TABLO(sorgu)
        For H1 = 0 To TBLD_.Rows.Count - 1
            HS1 = Trim(NULA(TBLD_, H1, "a_kod"))
            HS2 = NULN(TBLD_, H1, "a_id")
            sorgu = ""
            sorgu = "Update " & KUL.tfrm & "muhpln"
            sorgu = sorgu & " SET a_kod = N'" & Replace(HS1, "'", "''") & "'"
            sorgu = sorgu & " WHERE(a_id = " & HS2 & ")"
            SQL_KOS(sorgu, False)
        Next

        H_ = 0
        ' Only T accounts are counted, because only the T loop advances the progress bar. A zero
        ' count ends the routine after the cleanup has already run, so the totals stay untouched.
        sorgu = "SELECT     COUNT(a_id) AS ADET"
        sorgu = sorgu & " FROM " & KUL.tfrm & "muhpln"
        sorgu = sorgu & " WHERE (a_tur = N'T')"
        TBL = SQL_TABLO(sorgu, "T")
        H_ = NULN(TBL, 0, "ADET")
        If H_ = 0 Then
            N_TextEkle(TextBox1, "Muhasebe kart bilgisi bulunamadı")
            Exit Sub
        End If
        N_Value(pb1, 0)
        ' The bar maximum is capped at 32000, and any failure setting it is swallowed so the
        ' calculation still runs.
        If H_ > 32000 Then H_ = 32000
        Try
            N_MinMax(pb1, 0, H_)
        Catch ex As Exception
        End Try
        sorgu = "SELECT a_id, a_kod, a_tur, a_borc, a_alacak, a_bakiye, a_bakiyetur"
        sorgu = sorgu & " FROM " & KUL.tfrm & "muhpln"
        sorgu = sorgu & " WHERE (a_tur = N'T')"
        TBL = SQL_TABLO(sorgu, "T")
        For HH = 0 To TBL.Rows.Count - 1
            ' The stored values read here are overwritten below before use, so the written totals
            ' depend only on mizdet.
            KODID = NULN(TBL, HH, "a_id")
            BORC = NULD(TBL, HH, "a_borc")
            ALCK = NULD(TBL, HH, "a_alacak")
            BAKIYE = NULD(TBL, HH, "a_bakiye")
            BATUR = NULA(TBL, HH, "a_bakiyetur")
            BTOP = 0.0
            ATOP = 0.0
            ' mizdet.a_kod is compared with the plan row's a_id, not its text code. Debit and
            ' credit are summed in two separate queries against the same filter.
            sorgu = "SELECT     SUM(a_borc) AS BTOP"
            sorgu = sorgu & " FROM " & KUL.tper & "mizdet"
            sorgu = sorgu & " WHERE(a_kod = " & KODID & ")"
            TBLO = SQL_TABLO(sorgu, "T")
            BTOP = NULD(TBLO, 0, "BTOP")
            sorgu = "SELECT     SUM(a_alacak) AS ATOP"
            sorgu = sorgu & " FROM " & KUL.tper & "mizdet"
            sorgu = sorgu & " WHERE(a_kod = " & KODID & ")"
            TBLO = SQL_TABLO(sorgu, "T")
            ATOP = NULD(TBLO, 0, "ATOP")
            BORC = BTOP
            ALCK = ATOP
            ' Example: debit 1500 and credit 2000 give -500, stored as balance 500 with type A.
            ' Debit 2000 and credit 1500 give 500 with type B. Equal sums store 0 with an empty
            ' type.
            BAKIYE = BTOP - ATOP
            If BAKIYE < 0.0 Then
                BATUR = "A"
                BAKIYE = BAKIYE * -1
            ElseIf BAKIYE > 0.0 Then
                BATUR = "B"
            ElseIf BAKIYE = 0.0 Then
                BATUR = ""
            End If
            sorgu = ""
            sorgu = sorgu & " Update " & KUL.tfrm & "muhpln "
            sorgu = sorgu & " SET a_alacak = " & ALCK & ", a_borc = " & BORC & ", a_bakiye = " & BAKIYE & ", a_bakiyetur = N'" & BATUR & "'"
            sorgu = sorgu & " WHERE(a_id = " & KODID & ")"
            SQL_KOS(sorgu)
            ' The increment is skipped once the bar would reach 32000, matching the capped
            ' maximum.
            If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
        Next

        ' Each A account takes the summed debit and credit of T accounts whose code starts with
        ' its own code plus a dot. For example, 100 collects 100.01 and 100.01.001 but not 1001.
        sorgu = "SELECT a_id, a_kod, a_tur, a_borc, a_alacak, a_bakiye, a_bakiyetur"
        sorgu = sorgu & " FROM " & KUL.tfrm & "muhpln"
        sorgu = sorgu & " WHERE (a_tur = N'A')"
        TBL = SQL_TABLO(sorgu, "T")
        For HH = 0 To TBL.Rows.Count - 1
            KOD = Trim(NULA(TBL, HH, "a_kod"))
            sorgu = ""
            sorgu = "SELECT SUM(a_borc) AS B_TOP, SUM(a_alacak) AS A_TOP"
            sorgu = sorgu & " FROM " & KUL.tfrm & "muhpln "
            sorgu = sorgu & " WHERE (a_kod LIKE N'" & Replace(KOD, "'", "''") & ".%') AND (a_tur = N'T')"
            TBLO = SQL_TABLO(sorgu, "T")
            If TBLO.Rows.Count <> 0 Then
                BTOP = NULD(TBLO, 0, "B_TOP")
                ATOP = NULD(TBLO, 0, "A_TOP")
            Else
                BTOP = 0.0
                ATOP = 0.0
            End If
            BORC = BTOP
            ALCK = ATOP
            BAKIYE = BTOP - ATOP
            If BAKIYE < 0.0 Then
                BATUR = "A"
                BAKIYE = BAKIYE * -1
            ElseIf BAKIYE > 0.0 Then
                BATUR = "B"
            ElseIf BAKIYE = 0.0 Then
                BATUR = ""
            End If
            sorgu = ""
            sorgu = sorgu & " Update " & KUL.tfrm & "muhpln "
            sorgu = sorgu & " SET a_alacak = " & ALCK & ", a_borc = " & BORC & ", a_bakiye = " & BAKIYE & ", a_bakiyetur = N'" & BATUR & "'"
            ' A accounts are updated by code, not id, so rows sharing a code all receive the same
            ' totals.
            sorgu = sorgu & " WHERE(a_kod = N'" & Replace(KOD, "'", "''") & "')"
            SQL_KOS(sorgu)
        Next
        N_TextEkle(Me.TextBox1, "Muhasebe kart toplamları hesaplandı.")

        N_Value(Me.pb1, 0)
    End Sub

    ''' <summary>
    ''' Recomputes every bank's incoming total, outgoing total and balance from nakitgc movements of
    ''' type other than 65. The bar and TLOG show progress.
    ''' </summary>
    Sub banka_hesapla()
        Dim sorgu As String
        Dim TBL As New DataTable
        Dim TBLO As New DataTable
        Dim H As Long
        Dim H_ As Long = 0
        Dim H1 As Long = 0
        Dim BNKID As Long
        Dim BBKYE As Double
        Dim ABKYE As Double
        Dim BKYE As Double
        Dim BKTUR As String = ""
        Dim GTTR As Double
        Dim CKTTR As Double

        Dim HH As Long = 0
        Dim HS As Long = 0

        H_ = 0
        sorgu = "SELECT COUNT(a_id) AS ADET"
        sorgu = sorgu & " FROM " & KUL.tfrm & "banka "
        TBL = SQL_TABLO(sorgu, "T")
        H_ = NULN(TBL, 0, "ADET")
        ' H1 keeps the uncapped count for the "n/total" text, while H_ is capped below for the
        ' progress bar.
        H1 = NULN(TBL, 0, "ADET")

        If H_ = 0 Then
            N_TextEkle(TextBox1, "Banka kart bilgisi bulunamadı")
            Exit Sub
        End If
        N_Value(pb1, 0)

        If H_ > 32000 Then H_ = 32000
        Try
            N_MinMax(pb1, 0, H_)
        Catch ex As Exception
        End Try

        ' Resets a_bloke from -1 to 0 on all non-65 movements before summing. Because the sums
        ' include only a_bloke = 0, those movements become part of every bank's balance.
        sorgu = ""
        sorgu = "Update " & KUL.tper & "nakitgc"
        sorgu &= " SET a_bloke = 0"
        sorgu &= " WHERE (a_tur <> 65) AND (a_bloke = -1)"
        SQL_KOS(sorgu)

        sorgu = ""
        sorgu = "SELECT a_id, a_kod, a_adi, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur"
        sorgu = sorgu & " FROM " & KUL.tfrm & "banka"
        TBL = SQL_TABLO(sorgu, "T")
        For HH = 0 To TBL.Rows.Count - 1
            HS = HS + 1
            ' HS counts banks processed, so the label reads e.g. 3/12.
            N_Text(TLOG, "Banka Bakiyeleri Hesaplanıyor.: " & HS & "/" & H1)
            BNKID = NULN(TBL, HH, "a_id")
            BBKYE = NULD(TBL, HH, "a_bbakiye")
            ABKYE = NULD(TBL, HH, "a_abakiye")
            BKYE = NULD(TBL, HH, "a_bakiye")
            BKTUR = NULA(TBL, HH, "a_bakiyetur")
            GTTR = 0.0
            CKTTR = 0.0
            sorgu = ""
            sorgu = sorgu & " SELECT SUM(a_mebla) AS G_TOP"
            sorgu = sorgu & " FROM " & KUL.tper & "nakitgc"
            ' G movements go into a_bbakiye and C movements into a_abakiye; the balance is G minus
            ' C. Example: G 1200 and C 300 store 900 with type B.
            sorgu = sorgu & " WHERE (a_gc = N'G') AND (a_banka_id = " & BNKID & ")"
            ' The table prefix is repeated on a_tur here, which has the same effect as the
            ' unqualified column in the single-table query.
            sorgu = sorgu & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "
            sorgu = sorgu & " AND (a_bloke = 0) "
            TBLO = SQL_TABLO(sorgu, "T")
            GTTR = NULD(TBLO, 0, "G_TOP")
            sorgu = ""
            sorgu = sorgu & " SELECT SUM(a_mebla) AS C_TOP"
            sorgu = sorgu & " FROM " & KUL.tper & "nakitgc"
            sorgu = sorgu & " WHERE (a_gc = N'C') AND (a_banka_id = " & BNKID & ")"
            sorgu = sorgu & " AND (" & KUL.tper & "nakitgc.a_tur <> 65) "
            sorgu = sorgu & " AND (a_bloke = 0) "
            TBLO = SQL_TABLO(sorgu, "T")
            CKTTR = NULD(TBLO, 0, "C_TOP")
            BBKYE = GTTR
            ABKYE = CKTTR
            BKYE = GTTR - CKTTR
            If BKYE < 0.0 Then
                BKTUR = "A"
                BKYE = BKYE * -1
            ElseIf BKYE > 0.0 Then
                BKTUR = "B"
            ElseIf BKYE = 0.0 Then
                BKTUR = ""
            End If
            sorgu = ""
            sorgu = sorgu & " Update " & KUL.tfrm & "banka "
            sorgu = sorgu & " SET a_abakiye = " & ABKYE & ", a_bbakiye = " & BBKYE & ", a_bakiye = " & BKYE & ", a_bakiyetur = N'" & BKTUR & "'"
            sorgu = sorgu & " WHERE(a_id = " & BNKID & ")"
            SQL_KOS(sorgu)
            If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
        Next
        N_TextEkle(TextBox1, "Banka kart toplamları hesaplandı.")
        N_Value(pb1, 0)
    End Sub

    ''' <summary>
    ''' Deletes every stkhdet row with a_tur 50 and the given Id, whatever Tur is, then recreates
    ''' them. Running it twice therefore leaves one copy of the lines, not two.
    ''' </summary>
    Sub D_trans_create(ByVal Tur As Long, ByVal Id As Long)
        Dim sorgu As String = ""
        sorgu = "DELETE "
        sorgu &= " FROM " & KUL.tper & "stkhdet"
        sorgu &= " WHERE "
        sorgu &= " a_tur = 50 AND"
        sorgu &= " a_id  = " & Id & " "
        SQL_KOS(sorgu, False)

        sorgu = ""
        sorgu = sorgu & " INSERT INTO " & KUL.tper & "stkhdet"
        sorgu &= " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
        sorgu &= " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, "
        sorgu &= " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsisko, a_gsiskt, a_refsira, a_sube_id, a_asorti_id, a_asorti_mik, a_barkod, a_sirano)"
        ' Each C-side line of document (Tur, Id) is copied with a_gc forced to 'G' and a_tur to
        ' 50, keeping a_id, a_sira and all other columns. The SELECT list must stay in the same
        ' order as the INSERT column list, since columns are matched by position.
        sorgu &= " SELECT  'G' AS a_gc, 50 AS a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack,"
        sorgu &= " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur,"
        sorgu &= " a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsisko, a_gsiskt, a_refsira, a_sube_id, a_asorti_id, a_asorti_mik, a_barkod, a_sirano"
        sorgu &= " FROM    " & KUL.tper & "stkhdet AS det"
        sorgu &= " WHERE   (a_tur = " & Tur & ") AND (a_gc = N'C') AND (a_id = " & Id & ")"
        SQL_KOS(sorgu, False)
    End Sub
End Class
