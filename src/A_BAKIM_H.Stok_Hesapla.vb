' Recalculates the entered, exited and remaining quantity totals of every stock card in two
' passes, and handles the buttons, loading and closing of this maintenance form. The first pass
' covers cards whose a_reftip is not 'A'. It sums 'G' and 'C' movement quantities from the
' period's stkhdet table, leaving out types 49 and 50, and writes the totals back to the card. The
' second pass covers 'A' cards and adds up the totals that the first pass just wrote on their 'T'
' cards, so the passes must run in this order. pb1 and TLOG show progress, and TextBox1 collects
' the result messages.
Imports eyaz.eyazdll4
Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    Sub stok_hesapla()
        Dim sorgu As String
        Dim toplam As Long

        Dim stok_tbl As New DataTable
        Dim gc_tbl As New DataTable
        Dim gc2_tbl As New DataTable

        toplam = 0
        N_Value(pb1, 0)

        'stok listesi okunuyor.
        sorgu = "SELECT COUNT(a_id) AS ADET"
        sorgu = sorgu + " FROM " & KUL.tfrm & "stok "
        sorgu = sorgu + " WHERE a_reftip <> N'A' "
        stok_tbl = SQL_TABLO(sorgu, "T", False, False, False)
        ' The count is only used to size the progress bar. If it is zero, the routine exits here,
        ' so the 'A' pass below is skipped as well.
        toplam = NULN(stok_tbl, 0, "ADET")

        If toplam = 0 Then
            N_TextEkle(TextBox1, "Stok kart bilgisi bulunamadı")
            Exit Sub
        End If

        ' The progress bar range is capped at 32000. With 50000 cards the maximum is 32000, while
        ' the loop still processes all 50000 rows.
        If toplam > 32000 Then toplam = 32000

        ' Errors from setting the range are swallowed so the recalculation still runs.
        Try
            N_MinMax(pb1, 0, toplam)
        Catch ex As Exception
        End Try

        Dim stok_id As Int64
        Dim giren, cikan, kalan As Double
        Dim Mtop, Btop, Perakende_mik As Double
        Dim dd As Double
        Dim aa, bb As Long


        sorgu = "SELECT a_id, a_kod, a_adi, a_giren, a_cikan, a_kalan"
        sorgu = sorgu + " FROM " & KUL.tfrm & "stok "
        sorgu = sorgu + " WHERE a_reftip <> N'A' "
        stok_tbl = SQL_TABLO(sorgu, "T", False, False, False)

        bb = stok_tbl.Rows.Count - 1
        For aa = 0 To bb
            N_Text(TLOG, "Serbest + Tali Stok Rakamları Hesaplanıyor " & aa & "/" & bb)

            stok_id = NULN(stok_tbl, aa, "a_id")
            giren = NULD(stok_tbl, aa, "a_giren")
            cikan = NULD(stok_tbl, aa, "a_cikan")
            kalan = NULD(stok_tbl, aa, "a_kalan")

            Mtop = 0
            Btop = 0
            Perakende_mik = 0

            ' The per-depot recalculation for this card runs before its overall totals are
            ' rebuilt.
            Call stok_depo_hesapla(stok_id)

            sorgu = ""
            sorgu = "SELECT SUM(a_mik) AS G_TOP"
            sorgu = sorgu + " FROM " & KUL.tper & "stkhdet"
            ' 'G' rows are entries and 'C' rows (next query) are exits. Types 49 and 50 are
            ' excluded from both sums alike.
            sorgu = sorgu + " WHERE (a_tur <> 50) AND (a_tur <> 49) AND (a_gc = N'G') AND (a_stok_id = " & stok_id & ")"
            gc_tbl = SQL_TABLO(sorgu, "T", False, False, False)
            Mtop = NULD(gc_tbl, 0, "G_TOP")

            sorgu = ""
            sorgu = "SELECT SUM(a_mik) AS C_TOP"
            sorgu = sorgu + " FROM " & KUL.tper & "stkhdet"
            sorgu = sorgu + " WHERE (a_tur <> 50) AND (a_tur <> 49) AND (a_gc = N'C') AND (a_stok_id = " & stok_id & ")"
            gc2_tbl = SQL_TABLO(sorgu, "T", False, False, False)
            Btop = NULD(gc2_tbl, 0, "C_TOP")

            ' Both sums are rounded to 5 decimals before subtracting. For example, 10.000001
            ' entered and 3.5 exited give a_giren 10, a_cikan 3.5 and a_kalan 6.5.
            Mtop = System.Math.Round(Mtop, 5)
            Btop = System.Math.Round(Btop, 5)

            'hesaplama
            dd = Mtop - Btop

            sorgu = ""
            sorgu = sorgu + " Update " & KUL.tfrm & "stok "
            ' The stored totals are replaced outright rather than adjusted, so the new values do
            ' not depend on the old ones.
            sorgu = sorgu + " SET a_giren = " & Mtop & ", a_cikan = " & Btop & ", a_kalan = " & dd & ""
            sorgu = sorgu + " WHERE(a_id = " & stok_id & ")"

            SQL_KOS(sorgu, False)

            ' This increments the bar only while it stays below 32000. When the range is capped,
            ' the bar stops at 31999 even though the loop continues.
            If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
        Next

        toplam = 0
        N_Value(pb1, 0)

        sorgu = "SELECT COUNT(a_id) AS ADET"
        sorgu = sorgu + " FROM " & KUL.tfrm & "stok "
        ' Second pass: only 'A' cards, whose totals come from their 'T' cards instead of from
        ' movement rows.
        sorgu = sorgu + " WHERE a_reftip = N'A' "
        stok_tbl = SQL_TABLO(sorgu, "T", False, False, False)
        toplam = NULN(stok_tbl, 0, "ADET")

        If toplam = 0 Then
            N_TextEkle(TextBox1, "Stok kart bilgisi bulunamadı")
            Exit Sub
        End If

        If toplam > 32000 Then toplam = 32000

        Try
            N_MinMax(pb1, 0, toplam)
        Catch ex As Exception
        End Try

        sorgu = "SELECT a_id, a_kod, a_adi, a_giren, a_cikan, a_kalan"
        sorgu = sorgu + " FROM " & KUL.tfrm & "stok "
        sorgu = sorgu + " WHERE a_reftip = N'A' "
        stok_tbl = SQL_TABLO(sorgu, "T", False, False, False)

        bb = stok_tbl.Rows.Count - 1
        For aa = 0 To bb
            N_Text(TLOG, "Ana Stok Rakamları Hesaplanıyor " & aa & "/" & bb)

            stok_id = NULN(stok_tbl, aa, "a_id")
            giren = NULD(stok_tbl, aa, "a_giren")
            cikan = NULD(stok_tbl, aa, "a_cikan")
            kalan = NULD(stok_tbl, aa, "a_kalan")

            Mtop = 0
            Btop = 0
            Perakende_mik = 0

            Call stok_depo_hesapla_Ana(stok_id)

            sorgu = "SELECT SUM(a_giren) AS GIR, SUM(a_cikan) AS CIK"
            sorgu = sorgu + " FROM " & KUL.tfrm & "stok"
            ' This sums a_giren and a_cikan over the 'T' cards whose a_refstokid points to this
            ' card. Those columns were rewritten by the first pass. A card with 2 'T' cards
            ' holding 5/2 and 3/1 gets 8 entered, 3 exited and 5 remaining.
            sorgu = sorgu + " WHERE (a_reftip = N'T') AND (a_refstokid = " & stok_id & ")"
            gc_tbl = SQL_TABLO(sorgu, "T", False, False, False)
            Mtop = NULD(gc_tbl, 0, "GIR")
            Btop = NULD(gc_tbl, 0, "CIK")

            Mtop = System.Math.Round(Mtop, 5)
            Btop = System.Math.Round(Btop, 5)

            'hesaplama
            dd = Mtop - Btop

            sorgu = ""
            sorgu = sorgu + " Update " & KUL.tfrm & "stok "
            sorgu = sorgu + " SET a_giren = " & Mtop & ", a_cikan = " & Btop & ", a_kalan = " & dd & ""
            sorgu = sorgu + " WHERE(a_id = " & stok_id & ")"

            SQL_KOS(sorgu, False)

            If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
        Next

        ' This is reached only when both passes found cards.
        N_TextEkle(TextBox1, "Stok miktar toplamları hesaplandı.")
        N_Value(pb1, 0)

    End Sub
    Sub kart_id_yenile()
        Dim sinifdb As New eyaz.eyazdll4.sinifdb
        ' The KUL.tfrm prefix passed here is the same one the stok queries above use.
        sinifdb.kart_id_max(KUL.tfrm)
    End Sub
    Sub islem_id_yenile()
        Dim sinifdb As New eyaz.eyazdll4.sinifdb
        ' KUL.tper is the same prefix the stkhdet movement queries use.
        sinifdb.islem_id_max(KUL.tper)
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' B_CIK's Tag is set before the form is disposed directly, without going through the
        ' FormClosing check below.
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' This clears both log boxes and unticks every option checkbox, including CheckBox19xx.
        TLOG.Text = ""
        TextBox1.Text = ""
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False
        CheckBox10.Checked = False
        CheckBox11.Checked = False
        CheckBox12.Checked = False
        CheckBox13.Checked = False
        CheckBox14.Checked = False
        CheckBox15.Checked = False
        CheckBox16.Checked = False
        CheckBox17.Checked = False
        CheckBox18.Checked = False
        CheckBox19.Checked = False
        CheckBox19xx.Checked = False
        CheckBox20.Checked = False
        CheckBox21.Checked = False
        CheckBox22.Checked = False
        CheckBox23.Checked = False
        CheckBox24.Checked = False
        CheckBox25.Checked = False
        CheckBox26.Checked = False
        CheckBox27.Checked = False
    End Sub

    Private Sub BAKIM_H_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any close request is cancelled unless the form's own Tag is "1".
        If Me.Tag <> "1" Then
            e.Cancel = True
        End If
    End Sub

    Private Sub BAKIM_H_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub

End Class
