' Builds report queries on the document master table, runs each through SQL_TABLO_2005 on B_SQL
' and binds the results to grids. The filters come from the form's controls: a date range, an
' optional creation-time window, a type list and a branch list. Acik_Hesap_Satis fills two grids,
' one for documents whose closings leave more than 1 still open and one for documents with no
' closing rows at all. poset_ortalama groups totals by branch and type, then works out each row's
' average in memory before binding. Both methods read the same controls and use Sube_Sifir_Secili
' to decide whether documents without a branch pass the branch filter.
Imports eyaz
Partial Public Class Rapor_Grafik
    Inherits System.Windows.Forms.Form

    Public Sub Acik_Hesap_Satis()
        Dim Sql As String = ""
        Dim DT As New DataTable
        Dim DT2 As New DataTable
        Dim E_TURLER As String = ""
        Dim E_SUBE As String = ""
        ' X_Secilenler("ID") returns the selected IDs as text, which is pasted into IN (...)
        ' lists; an empty result skips that filter.
        E_SUBE = CbMs1.X_Secilenler("ID")
        E_TURLER = CbMs2.X_Secilenler("ID")
        Sql = ""
        '*********************************************************************************************************
        Sql = "SELECT   MAS.a_tur, MAS.a_id, MAS.a_kod, MAS.a_bno, MAS.a_tarih, CAR.a_kod AS CAR_KOD, CAR.a_adi AS CAR_ADI, DEPO.a_adi AS DEPO_ADI, "
        ' KALAN is the document total minus its summed closings, rounded to 2 places. A document
        ' with no closing rows gets a NULL sum through the LEFT JOIN, so its KALAN is NULL and
        ' HAVING drops it; the second query covers those documents.
        Sql += " tbl_user.a_adi AS KULLANICI, MAS.a_tuttop, SUM(KAP.a_tutar) AS KAPANAN, ROUND(MAS.a_tuttop - SUM(KAP.a_tutar), 2) AS KALAN"
        Sql += " FROM "
        ' KUL.tper and KUL.tfrm are prefixes joined onto the table names, so they decide which
        ' tables the query reads.
        Sql += " " & KUL.tper & "stkhmas AS MAS INNER JOIN"
        Sql += " tbl_user ON MAS.a_cuser = tbl_user.a_id LEFT OUTER JOIN"
        Sql += " " & KUL.tper & "faturakapat AS KAP ON MAS.a_tur = KAP.a_ftur AND MAS.a_id = KAP.a_fid LEFT OUTER JOIN"
        Sql += " " & KUL.tfrm & "ambar AS DEPO ON MAS.a_ambar_id = DEPO.a_id LEFT OUTER JOIN"
        Sql += " " & KUL.tfrm & "cari AS CAR ON MAS.a_cari_id = CAR.a_id"
        Sql += " WHERE "
        Sql &= " (MAS.a_tarih BETWEEN '" & Ttextbox1.TarihUk() & "' AND '" & Ttextbox2.TarihUk() & "') "
        If CheckBox2.Checked = True Then
            ' The time window applies only while CheckBox2 is checked. Single quotes are doubled
            ' so the typed text stays inside its literal.
            Sql &= " AND (MAS.a_ctime BETWEEN '" & TbSaat1.TextBox1.Text.Replace("'", "''") & "' AND '" & TbSaat2.TextBox1.Text.Replace("'", "''") & "')"
        End If
        If E_TURLER <> "" Then Sql += " AND (MAS.a_tur IN (" & E_TURLER & ")) "
        If E_SUBE <> "" Then
            ' This parenthesis is closed by one of the two branches below, which keeps the
            ' NULL-branch OR inside the AND group.
            Sql += " AND (MAS.a_sube_id IN (" & E_SUBE & ") "
            ' When the selected ID list contains the ID 0, documents with no branch are taken in as
            ' well.
            If Sube_Sifir_Secili(E_SUBE) Then
                Sql += " OR MAS.a_sube_id IS NULL)"
            Else
                Sql += " )"
            End If
        End If
        Sql += " GROUP BY MAS.a_tur, MAS.a_id, MAS.a_kod, MAS.a_bno, MAS.a_tarih, CAR.a_kod, CAR.a_adi, DEPO.a_adi, MAS.a_tuttop, tbl_user.a_adi"
        ' Only documents with more than 1 left after rounding are kept. For example, a total of
        ' 100.00 with closings of 98.50 leaves 1.50 and is shown, while closings of 99.20 leave
        ' 0.80 and the row is dropped.
        Sql += " HAVING(ROUND(MAS.a_tuttop - SUM(KAP.a_tutar), 2) > 1)"

        DT = SQL_TABLO_2005(B_SQL, Sql, "A", False, False, False, False)
        XGrid9.DataSource = DT

        '*********************************************************************************************************
        Sql = ""
        Sql = "SELECT     MAS.a_tur, MAS.a_id, MAS.a_kod, MAS.a_bno, MAS.a_tarih, CAR.a_kod AS CAR_KOD, CAR.a_adi AS CAR_ADI, DEPO.a_adi AS DEPO_ADI, "
        ' KAPANAN and KALAN are fixed here because the WHERE clause keeps only documents with no
        ' matching closing row.
        Sql += " tbl_user.a_adi AS KULLANICI, MAS.a_tuttop, SUM(0) AS KAPANAN, ROUND(MAS.a_tuttop - 0, 2) AS KALAN"
        Sql += " FROM "
        Sql += " " & KUL.tper & "stkhmas AS MAS INNER JOIN"
        Sql += " tbl_user ON MAS.a_cuser = tbl_user.a_id LEFT OUTER JOIN"
        Sql += " " & KUL.tper & "faturakapat AS KAP ON MAS.a_tur = KAP.a_ftur AND MAS.a_id = KAP.a_fid LEFT OUTER JOIN"
        Sql += " " & KUL.tfrm & "ambar AS DEPO ON MAS.a_ambar_id = DEPO.a_id LEFT OUTER JOIN"
        Sql += " " & KUL.tfrm & "cari AS CAR ON MAS.a_cari_id = CAR.a_id"
        Sql += " WHERE "
        Sql &= " (MAS.a_tarih BETWEEN '" & Ttextbox1.TarihUk() & "' AND '" & Ttextbox2.TarihUk() & "') "
        If CheckBox2.Checked = True Then
            Sql &= " AND (MAS.a_ctime BETWEEN '" & TbSaat1.TextBox1.Text.Replace("'", "''") & "' AND '" & TbSaat2.TextBox1.Text.Replace("'", "''") & "')"
        End If
        ' After the LEFT JOIN, NULL key columns from KAP mark documents that have no closing row.
        Sql += " AND (KAP.a_ftur IS NULL) "
        Sql += " AND (KAP.a_fid IS NULL)"
        If E_TURLER <> "" Then Sql += " AND (MAS.a_tur IN (" & E_TURLER & ")) "
        If E_SUBE <> "" Then Sql += " AND (MAS.a_sube_id IN (" & E_SUBE & ") OR MAS.a_sube_id IS NULL)"
        Sql += " GROUP BY MAS.a_tur, MAS.a_id, MAS.a_kod, MAS.a_bno, MAS.a_tarih, CAR.a_kod, CAR.a_adi, DEPO.a_adi, MAS.a_tuttop, tbl_user.a_adi, ROUND(MAS.a_tuttop - 0, 2)"
        Sql += " HAVING(ROUND(MAS.a_tuttop - 0, 2) > 1)"
        DT2 = SQL_TABLO_2005(B_SQL, Sql, "A", False, False, False, False)
        XGrid11.DataSource = DT2
    End Sub
    Public Sub poset_ortalama()
        Dim Sql As String = ""
        Dim DT As New DataTable
        Dim DT2 As New DataTable
        Dim i As Integer
        i = 0

        Dim E_TURLER As String = ""
        Dim E_SUBE As String = ""
        E_SUBE = CbMs1.X_Secilenler("ID")
        E_TURLER = CbMs2.X_Secilenler("ID")
        Sql = ""
        '*********************************************************************************************************
        Sql = "SELECT sube.a_id, sube.a_adi, StkHMas.a_tur, Maxid.a_adi AS Fis_Adi, SUM(1) AS adet, 0.00 AS Ort, "
        ' Maxid.a_deger decides which column gets the sum: -1 fills toplam, 1 fills itoplam, and
        ' any other value leaves both NULL.
        Sql += " CASE Maxid.a_deger WHEN - 1 THEN SUM(StkhMas.a_tuttop) END AS toplam, "
        Sql += " CASE Maxid.a_deger WHEN 1 THEN SUM(StkhMas.a_tuttop) END AS itoplam"
        Sql += " FROM " & KUL.tper & "maxid AS Maxid INNER JOIN"
        Sql += " " & KUL.tper & "stkhmas AS StkHMas ON Maxid.a_id = StkHMas.a_tur LEFT OUTER JOIN"
        Sql += " " & KUL.tfrm & "sube AS sube ON StkHMas.a_sube_id = sube.a_id"
        Sql += " WHERE "
        If E_TURLER <> "" Then
            ' Types 12, 13 and 88 are always included, whether or not other types are selected.
            Sql += "  (StkHMas.a_tur IN (" & E_TURLER & ",12, 13, 88)) AND"
        Else
            Sql += "  (StkHMas.a_tur IN (12, 13, 88)) AND"
        End If
        Sql += " (StkHMas.a_tarih BETWEEN '" & Ttextbox1.TarihUk() & "' AND '" & Ttextbox2.TarihUk() & "') "
        If CheckBox2.Checked = True Then
            Sql &= " AND (StkhMas.a_ctime BETWEEN '" & TbSaat1.TextBox1.Text.Replace("'", "''") & "' AND '" & TbSaat2.TextBox1.Text.Replace("'", "''") & "')"
        End If
        If E_SUBE <> "" Then
            Sql += " AND (sube.a_id IN (" & E_SUBE & ")"
            If Sube_Sifir_Secili(E_SUBE) Then
                ' Picking ID 0 also admits rows whose branch did not join, because the LEFT JOIN
                ' leaves sube.a_id NULL for them.
                Sql += " OR (sube.a_id IS NULL))"
            Else
                Sql += " )"
            End If
        End If
        Sql += " GROUP BY sube.a_id, sube.a_adi, StkHMas.a_tur, Maxid.a_adi, Maxid.a_deger"
        Sql += " ORDER BY sube.a_adi"
        DT = SQL_TABLO_2005(B_SQL, Sql, "A", False, False, False, False)
        For i = 0 To DT.Rows.Count - 1
            Select Case NULN(DT, i, "a_tur")
                Case 12, 13, 88
                    ' Types 12, 13 and 88 average itoplam and all other types average toplam, each
                    ' divided by the row's document count. For example, an itoplam of 450 with an
                    ' adet of 3 gives 150.
                    DT.Rows(i)("Ort") = NULD(DT, i, "itoplam") / NULD(DT, i, "adet")
                Case Else
                    DT.Rows(i)("Ort") = NULD(DT, i, "toplam") / NULD(DT, i, "adet")
            End Select

        Next
        XGrid6.DataSource = DT
    End Sub
    ''' <summary>
    ''' Returns True when any comma-separated item, once spaces and single quotes are trimmed, is
    ''' exactly "0". For example, "3, '0'" gives True and "10,20" gives False.
    ''' </summary>
    Private Function Sube_Sifir_Secili(ByVal liste As String) As Boolean
        For Each s As String In liste.Split(","c)
            If s.Trim().Trim("'"c).Trim() = "0" Then Return True
        Next
        Return False
    End Function
End Class
