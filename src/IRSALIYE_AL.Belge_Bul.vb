' Searches stkgmas document headers using the filter controls on the form, then binds the rows to
' DGV1's grid and recomputes totals. Button2's handler builds one SQL string in steps. A fixed
' column list and joins come first. Then WHERE clauses are added only for the filter controls that
' hold a value. Two grouped subqueries over the detail table count lines per header, so results
' can be narrowed by invoicing state, and the closing handler keeps the form open while FTUR is
' shown.
Imports eyaz.eyazdll4
Imports eyaz

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim S As String

        Dim ds As New DataSet
        Dim dt As New DataTable

        ' The types selected in CbMs1 go straight into an IN list. With none selected, the search
        ' stops and focus returns to the selector, since an empty IN ( ) would be invalid SQL.
        Dim V As String = CbMs1.X_Secilenler("ID")

        If V = "" Then
            CbMs1.Focus()
            Exit Sub
        End If

        ' Every table name is prefixed with KUL.tper or KUL.tfrm, so the query targets whichever
        ' tables those prefixes select at run time.
        S = "SELECT " & eyazdll4.KUL.tper & "stkgmas.a_tur,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_id,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_kod,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_bno,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_tarih,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_kesin,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_ack,"
        S = S & " " & eyazdll4.KUL.tfrm & "cari.a_kod as c_kod,"
        S = S & " " & eyazdll4.KUL.tfrm & "cari.a_adi as c_adi,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_tuttop, "
        S = S & " " & eyazdll4.KUL.tfrm & "sube.a_adi As a_subeadi, "

        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_fcari,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_fadres1 ,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_fadres2,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_fvno,"
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_fvda,"

        S = S & " Faturasiz.FSIZ, "
        S = S & " Faturali.FLI "

        S = S & " FROM " & eyazdll4.KUL.tper & "stkgmas "
        S = S & " INNER JOIN " & eyazdll4.KUL.tfrm & "cari ON " & eyazdll4.KUL.tper & "stkgmas.a_cari_id = " & eyazdll4.KUL.tfrm & "cari.a_id LEFT OUTER JOIN "

        ' Faturali counts detail lines whose a_fattur/a_fatid differ from their own a_tur/a_id.
        ' Faturasiz counts lines where both still match. Both are LEFT joined, so a header with no
        ' such lines gets NULL, not 0.
        S = S & " (SELECT     COUNT(a_sira) AS FLI, a_tur, a_id"
        S = S & "  FROM          " & eyazdll4.KUL.tper & "stkgdet AS " & eyazdll4.KUL.tper & "stkgdet_1"
        S = S & "  WHERE      ((a_fattur <> a_tur) OR (a_fatid <> a_id))"
        S = S & "  GROUP BY a_tur, a_id) AS Faturali ON " & eyazdll4.KUL.tper & "stkgmas.a_tur = Faturali.a_tur AND " & eyazdll4.KUL.tper & "stkgmas.a_id = Faturali.a_id LEFT OUTER JOIN"

        S = S & " (SELECT     COUNT(a_sira) AS FSIZ, a_tur, a_id"
        S = S & " FROM " & eyazdll4.KUL.tper & "stkgdet "
        S = S & " WHERE      (a_fattur = a_tur) AND (a_fatid = a_id)"
        S = S & " GROUP BY a_tur, a_id) AS Faturasiz ON " & eyazdll4.KUL.tper & "stkgmas.a_tur = Faturasiz.a_tur AND " & eyazdll4.KUL.tper & "stkgmas.a_id = Faturasiz.a_id "

        S = S & " LEFT OUTER JOIN " & eyazdll4.KUL.tfrm & "sube ON " & eyazdll4.KUL.tper & "stkgmas.a_sube_id = " & eyazdll4.KUL.tfrm & "sube.a_id "

        S = S & " WHERE "
        S = S & " " & eyazdll4.KUL.tper & "stkgmas.a_cari_id = " & eyazdll4.KUL.tfrm & "cari.a_id "
        S = S & " AND " & eyazdll4.KUL.tper & "stkgmas.a_tur IN ( " & V & " )"
        ' Both date bounds pass through TTAR.TR2UK before being quoted, and Between includes both
        ' end dates.
        S = S & " AND " & eyazdll4.KUL.tper & "stkgmas.a_tarih Between  N'" & eyazdll4.TTAR.TR2UK(TextBox1.Text) & "'  And  N'" & eyazdll4.TTAR.TR2UK(TextBox2.Text) & "'"

        ' With branches selected, headers of those branches plus headers with no branch match.
        ' With none selected, only branchless headers are returned.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            S = S & " AND (" & eyazdll4.KUL.tper & "stkgmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & eyazdll4.KUL.tper & "stkgmas.a_sube_id IS NULL )"
        Else
            S = S & " AND (" & eyazdll4.KUL.tper & "stkgmas.a_sube_id IS NULL)"
        End If

        If Trim(TextBox4.Text) <> "" Then
            ' Doubling single quotes keeps a typed apostrophe from ending the N'...' literal.
            S = S & "  AND (" & eyazdll4.KUL.tper & "stkgmas.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
        End If

        If Trim(TextBox11.Text) <> "" Then
            S = S & "  AND (" & eyazdll4.KUL.tper & "stkgmas.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
        End If

        If Trim(TextBox14.Text) <> "" Then
            ' The customer id comes from TextBox14.Tag, not its text. The filter applies only when
            ' the box's text is non-blank.
            S = S & "  AND (" & eyazdll4.KUL.tper & "stkgmas.a_cari_id = " & Val(TextBox14.Tag) & ")"
        End If

        ' A SelectedValue of 0 means no warehouse filter.
        If D_Combo.SelectedValue <> 0 Then S = S & "  AND (" & eyazdll4.KUL.tper & "stkgmas.a_ambar_id = " & D_Combo.SelectedValue & ")"

        ' Any ComboBox3 text other than these two values leaves a_kesin unfiltered.
        If ComboBox3.Text = XL_ONAYLI Then
            S = S & "  AND (" & eyazdll4.KUL.tper & "stkgmas.a_kesin = 1 )"
        End If
        If ComboBox3.Text = XL_ONAYSIZ Then
            S = S & "  AND (" & eyazdll4.KUL.tper & "stkgmas.a_kesin = 0 )"
        End If

        ' Since the counts are NULL when no lines match, "<> 0" also drops such headers. For
        ' example, a header whose 3 lines all still match themselves has FSIZ 3 and FLI NULL, so
        ' it appears only under the second option.
        If ComboBox7.Text = Sozlukde_Bul("Faturası Kesilenler", L_LISAN) Then
            S = S & "  AND (Faturali.FLI <> 0 )"
        End If
        If ComboBox7.Text = Sozlukde_Bul("Faturası Kesilmeyenler", L_LISAN) Then
            S = S & "  AND (Faturasiz.FSIZ <> 0 )"
        End If

        V_SQL.Text = S
        FARE(Me, 1)
        dt = eyazdll4.SQL_TABLO(S, eyazdll4.KUL.tper & "stkgmas", False, False, False)
        DGV1.GridControl1.DataSource = dt
        FARE(Me, 0)
        ' Totals are recomputed only after the new table is bound.
        toplam_bul()
        DGV1.Focus()

    End Sub
    Private Sub IRSALIYE_AL_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While FTUR is visible, the close is cancelled and Button8 is clicked instead, so the
        ' form stays open. Otherwise CIKART is called with the title text and closing proceeds.
        If FTUR.Visible = True Then
            e.Cancel = True
            Button8.PerformClick()
        Else


            U_YONET.CIKART("Alış İrsaliyeleri")
        End If


    End Sub
End Class
