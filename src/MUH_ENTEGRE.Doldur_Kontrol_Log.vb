' Fills selection combo boxes on the form from lookup tables and copies ledger rows without an
' account link into a log table. SABLON_DOLDUR and SUBE_DOLDUR bind ComboBox5 and ComboBox3 to
' query DataTables, while FAT_TURDOL fills ComboBox3 item by item, so whichever of those two runs
' last decides its contents. MUH_KONTROL_LOG first clears certain account links in tbl_gmuhent,
' then logs every unlinked row in a date range.
Imports eyaz.eyazdll4

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting index 0 sits in a Try because an empty template table leaves nothing to select, and
    ''' that would otherwise raise.
    ''' </summary>
    Sub SABLON_DOLDUR()
        Dim KOD As String = ""
        Dim DT As New DataTable
        KOD = ""

        KOD = "SELECT a_id, a_adi"
        KOD = KOD & " FROM " & KUL.tfrm & "muhentsabl"
        KOD = KOD & " ORDER BY a_adi"

        DT = SQL_TABLO(KOD, "DT", False, False, False)

        ComboBox5.DisplayMember = "a_adi"
        ComboBox5.ValueMember = "a_id"
        ComboBox5.DataSource = DT

        Try
            ComboBox5.SelectedIndex = 0
        Catch ex As Exception

        End Try

    End Sub
    Sub SUBE_DOLDUR()
        Dim KOD As String = ""
        Dim DT As New DataTable

        KOD = ""
        KOD = "SELECT a_id, a_adi"
        KOD = KOD & " FROM " & KUL.tfrm & "sube"
        KOD = KOD & " ORDER BY a_adi"
        DT = SQL_TABLO(KOD, "DT", False, False, False)

        ' The "0" row is appended after the sorted rows, so it is always last; with 3 branches the
        ' table has 4 rows and index 3 selects this all-branches entry.
        DT.Rows.Add("0", "Tüm Şubeler")

        ComboBox3.DataSource = DT
        ComboBox3.SelectedIndex = DT.Rows.Count - 1

    End Sub
    Sub FAT_TURDOL()

        Dim KOD As String
        Dim SDT As New DataTable

        KOD = "SELECT a_id, a_adi"
        KOD = KOD & " FROM " & KUL.tfrm & "faturatur"
        KOD = KOD & " ORDER BY a_id"
        SDT = SQL_TABLO(KOD, "DT", False, False, False)

        ComboBox3.Items.Clear()

        ' The id is appended after the name as formatted by Yasla with width 100, so "Tüm
        ' Faturalar" carries id 0.
        ComboBox3.Items.Add(Yasla("Tüm Faturalar", 100, "SOL") & "0")

        For i As Int64 = 0 To SDT.Rows.Count - 1
            ComboBox3.Items.Add(Yasla(NULA(SDT, i, "a_adi"), 100, "SOL") & NULN(SDT, i, "a_id"))
        Next

        ComboBox3.SelectedIndex = 0

    End Sub
    Sub MUH_KONTROL_LOG(ByVal BTAR As String, ByVal STAR As String)
        Dim SDT As New DataTable
        Dim KOD As String = ""

        ' GROUP BY yields each account id once, limited to muhpln accounts whose a_tur is 'A'.
        KOD = "SELECT tbl_gmuhent.a_mhid, " & KUL.tfrm & "muhpln.a_kod"
        KOD = KOD & " FROM tbl_gmuhent INNER JOIN"
        KOD = KOD & " " & KUL.tfrm & "muhpln ON tbl_gmuhent.a_mhid = " & KUL.tfrm & "muhpln.a_id"
        KOD = KOD & " WHERE (" & KUL.tfrm & "muhpln.a_tur = N'A')"
        KOD = KOD & " GROUP BY tbl_gmuhent.a_mhid, " & KUL.tfrm & "muhpln.a_kod"

        SDT = SQL_TABLO(KOD, "DT", False, False, False)

        ' Clearing these ids to 0 must happen before the next query, which selects a_mhid = 0, so
        ' the cleared rows are logged as well.
        For i As Int64 = 0 To SDT.Rows.Count - 1

            KOD = ""
            KOD = "Update tbl_gmuhent"
            KOD = KOD & " SET a_mhid = 0, a_mhkod = N''"
            KOD = KOD & " WHERE(a_mhid = " & NULN(SDT, i, "a_mhid") & ")"

            SQL_KOS(KOD, False)

        Next

        KOD = ""
        KOD = "SELECT a_sira, a_mftur, a_tur, a_id, a_tarih, a_mhid, a_mhkod, a_ack, a_borc, a_alacak, a_kdv, a_ktip, a_kid"
        KOD = KOD & " FROM tbl_gmuhent"
        ' BETWEEN includes both the start and end dates, after TR2UK conversion and quote
        ' doubling.
        KOD = KOD & " WHERE (tbl_gmuhent.a_mhid = 0) AND (tbl_gmuhent.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(BTAR), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(STAR), "'", "''") & "')"

        SDT = SQL_TABLO(KOD, "DT", False, False, False)

        ' One INSERT per row: text and date values are quoted with single quotes doubled, numeric
        ' ones are written unquoted.
        For i As Int64 = 0 To SDT.Rows.Count - 1
            KOD = ""
            KOD = "INSERT INTO tbl_gmuhentlog"
            KOD = KOD & " (a_sira, a_mftur, a_tur, a_id, a_tarih, a_mhid, a_mhkod, a_ack, a_borc, a_alacak, a_kdv, a_ktip, a_kid)"
            KOD = KOD & " VALUES"
            KOD = KOD & "("


            KOD = KOD & NULN(SDT, i, "a_sira") & ", "
            KOD = KOD & "'" & Replace(NULA(SDT, i, "a_mftur"), "'", "''") & "', "
            KOD = KOD & NULN(SDT, i, "a_tur") & ", "
            KOD = KOD & NULN(SDT, i, "a_id") & ", "
            KOD = KOD & "'" & Replace(TTAR.TR2UK(NULA(SDT, i, "a_tarih")), "'", "''") & "', "
            KOD = KOD & NULN(SDT, i, "a_mhid") & ", "
            KOD = KOD & "'" & Replace(NULA(SDT, i, "a_mhkod"), "'", "''") & "', "
            KOD = KOD & "'" & Replace(NULA(SDT, i, "a_ack"), "'", "''") & "', "
            KOD = KOD & NULD(SDT, i, "a_borc") & ", "
            KOD = KOD & NULD(SDT, i, "a_alacak") & ", "
            KOD = KOD & NULD(SDT, i, "a_kdv") & ", "
            KOD = KOD & "'" & Replace(NULA(SDT, i, "a_ktip"), "'", "''") & "', "
            KOD = KOD & NULN(SDT, i, "a_kid") & " "
            KOD = KOD & ")"

            SQL_KOS(KOD, False)

        Next

    End Sub

End Class
