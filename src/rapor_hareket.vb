' A Windows form that builds one of two stock-movement reports for a date range and opens the
' result in an FR_Goster window. On load, the movement-type, staff and option combo boxes are
' filled from the database and from translated labels. On the button click, kriter first turns the
' type and staff choices into SQL fragments stored in the durum and personel fields. The click
' handler then appends those fragments and a branch filter to the query and sends the resulting
' table to a report layout file. ComboBox5 holds staff names and ComboBox3 their ids, kept aligned
' by index.
Imports eyaz.eyazdll4

Public Class rapor_hareket
    Public r_dosya As String
    ''' <summary>
    ''' SQL fragment for the movement-type filter, rebuilt by kriter on every report run and
    ''' appended to both report queries.
    ''' </summary>
    Public durum As String
    ''' <summary>
    ''' SQL fragment for the staff filter, empty when all staff are chosen; only the shipment report
    ''' query appends it.
    ''' </summary>
    Public personel As String


    Private Sub rapor_hareket_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call form_ilkle()
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        Me.Location = New Point(0, 0)
        Call Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Must run before any query is assembled, because Button1_Click reads durum and personel
    ''' immediately afterwards.
    ''' </summary>
    Public Sub kriter()

        ' Choosing "all" still restricts rows to statuses listed in the harekettur table, so a
        ' movement whose status is missing from that table never appears.
        If ComboBox4.Text = XL_Tumu Then
            durum = " AND (" & KUL.tper & "stkhdet.a_durum IN(SELECT a_adi FROM " & KUL.tfrm & "harekettur))"
        Else
            ' Single quotes are doubled so a status name containing an apostrophe stays inside the
            ' N'...' literal.
            durum = " AND (" & KUL.tper & "stkhdet.a_durum = N'" & Replace(ComboBox4.Text, "'", "''") & "')"
        End If

        If ComboBox5.Text = XL_Tumu Then

            personel = ""
        Else
            ' Reads the id from ComboBox3, which ComboBox5_SelectedIndexChanged keeps at the same
            ' index; Val returns 0 for text that is not numeric.
            personel = "AND (dbo." & KUL.tper & "stkhdet.a_perid = " & Val(Trim(ComboBox3.Text)) & ")"
        End If


    End Sub


    ''' <summary>
    ''' Fills two parallel lists: index 0 pairs the "all" entry with id "0", and each later index
    ''' pairs a staff name with its id, e.g. the second active person alphabetically sits at index 2
    ''' in both.
    ''' </summary>
    Public Sub personel_yukle()
        Dim sorgu As String
        Dim tablo As New DataTable
        ComboBox5.Items.Clear()
        ComboBox3.Items.Clear()
        sorgu = ""
        sorgu = "Select a_adi, a_id"
        sorgu = sorgu & " FROM " & KUL.tfrm & "personel"
        ' Only staff whose a_statu equals XL_Aktif are offered.
        sorgu = sorgu & " WHERE a_statu = N'" & XL_Aktif & "'"
        sorgu = sorgu & " ORDER BY a_adi"
        tablo = SQL_TABLO(sorgu)

        ComboBox5.Items.Add(XL_Tumu)
        ComboBox3.Items.Add("0")
        Dim sy As Integer = 0

        If tablo.Rows.Count > 0 Then
            For sy = 0 To tablo.Rows.Count - 1
                ComboBox5.Items.Add(NULA(tablo, sy, "a_adi"))
                ComboBox3.Items.Add(NULA(tablo, sy, "a_id"))
            Next
        End If

    End Sub
    ''' <summary>
    ''' Fills the movement-type list with "all" first, then every harekettur name in alphabetical
    ''' order.
    ''' </summary>
    Public Sub hareket_yukle()
        Dim sorgu As String
        Dim tablo As New DataTable
        ComboBox4.Items.Clear()

        sorgu = ""
        sorgu = "Select a_adi"
        sorgu = sorgu & " FROM " & KUL.tfrm & "harekettur"
        sorgu = sorgu & " ORDER BY a_adi"
        tablo = SQL_TABLO(sorgu)

        ComboBox4.Items.Add(XL_Tumu)
        Dim sy As Integer = 0

        If tablo.Rows.Count > 0 Then
            For sy = 0 To tablo.Rows.Count - 1
                ComboBox4.Items.Add(NULA(tablo, sy, "a_adi"))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Labels pass through Sozlukde_Bul, and Button1_Click compares against the same calls, so the
    ''' choices still match when the language changes.
    ''' </summary>
    Public Sub form_ilkle()
        Call hareket_yukle()
        Call personel_yukle()

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Stok Adına Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Müşteri Adına Göre", L_LISAN))

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Hareket Durumu", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Sevkiyat Raporu", L_LISAN))

        ' Both dates default to today, giving a single-day range until the user edits them.
        TextBox5.Text = Now.ToShortDateString
        TextBox6.Text = Now.ToShortDateString
        ComboBox4.Text = XL_Tumu
        ComboBox5.Text = XL_Tumu
        ComboBox2.Text = Sozlukde_Bul("Müşteri Adına Göre", L_LISAN)
        ComboBox1.Text = Sozlukde_Bul("Sevkiyat Raporu", L_LISAN)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim tablo As New DataTable
        Dim sorgu As String = ""
        Call kriter()

        ' Selects the report by comparing the translated label; when neither label matches, no
        ' query runs and focus returns to the start date.
        If ComboBox1.Text = Sozlukde_Bul("Hareket Durumu", L_LISAN) Then
            sorgu = ""
            ' itar and star repeat the dates exactly as typed, so the report can print them; the
            ' WHERE clause uses the TTAR.TR2UK-converted form instead.
            sorgu = sorgu & "SELECT TOP 100000000 " & KUL.tper & "stkhdet.a_tarih, " & KUL.tper & "stkhdet.a_atar, " & KUL.tper & "stkhdet.a_durum, " & KUL.tfrm & "cari.a_kod AS carikod, " & KUL.tfrm & "cari.a_adi AS cariadi,"
            sorgu = sorgu & " " & KUL.tfrm & "stok.a_kod AS stokkod, " & KUL.tfrm & "stok.a_adi AS stokadi, " & KUL.tper & "stkhdet.a_mik, " & KUL.tfrm & "stok.a_birim, " & _
            "N'" & KUL.FIRAD & "' AS firma, N'" & Replace(TextBox5.Text, "'", "''") & "' AS itar, N'" & Replace(TextBox6.Text, "'", "''") & "' AS star, " & KUL.tper & "stkhdet.a_durum AS hdrm"
            sorgu = sorgu & " FROM " & KUL.tper & "stkhdet INNER JOIN"
            sorgu = sorgu & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkhdet.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
            sorgu = sorgu & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
            ' durum sits inside the WHERE parentheses, and this branch ignores the staff filter.
            sorgu = sorgu & " WHERE (" & KUL.tper & "stkhdet.a_atar BETWEEN N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox6.Text), "'", "''") & "' " & durum & ")"

            ' Rows with no branch are always kept; selected branch ids widen the set through the
            ' IN list, and with no selection only branch-less rows remain.
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sorgu = sorgu & " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
            Else
                sorgu = sorgu & " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
            End If

            ' Sorts by date, then by customer or stock name; if ComboBox2 matches neither label,
            ' the query has no ORDER BY.
            If ComboBox2.Text = Sozlukde_Bul("Müşteri Adına Göre", L_LISAN) Then
                sorgu = sorgu & "ORDER BY " & KUL.tper & "stkhdet.a_atar, " & KUL.tfrm & "cari.a_adi"
            End If

            If ComboBox2.Text = Sozlukde_Bul("Stok Adına Göre", L_LISAN) Then
                sorgu = sorgu & "ORDER BY " & KUL.tper & "stkhdet.a_atar, " & KUL.tfrm & "stok.a_adi"
            End If

            tablo = SQL_TABLO(sorgu, "VERI", True, True, True)

            ' Hands the table and the layout file r_hareketdurum.frx to FR_Goster, shown as a
            ' child window of F_ANA.
            Dim frm_char = New FR_Goster
            frm_char.R_TUR = "DATA"
            frm_char.R_DOSYA = "r_hareketdurum.frx"
            frm_char.R_VERI = tablo
            frm_char.R_SQL = ""
            frm_char.MdiParent = F_ANA
            frm_char.Show()

        ElseIf ComboBox1.Text = Sozlukde_Bul("Sevkiyat Raporu", L_LISAN) Then
            sorgu = ""
            ' The shipment report adds customer address, city and phone columns, the staff name,
            ' the movement id and a_ack.
            sorgu = sorgu & "SELECT TOP 100000000 " & KUL.tfrm & "cari.a_adi, " & KUL.tper & "stkhdet.a_atar, " & KUL.tper & "stkhdet.a_durum, " & KUL.tfrm & "cari.a_fadres1, " & KUL.tfrm & "cari.a_fadres2, " & _
            KUL.tfrm & "cari.a_fadres3, "
            sorgu = sorgu & " " & KUL.tfrm & "cari.a_fsehir, " & KUL.tfrm & "cari.a_ftel, " & KUL.tfrm & "stok.a_adi AS stokadi, " & KUL.tper & "stkhdet.a_mik, " & KUL.tfrm & "stok.a_birim, "
            sorgu = sorgu & " " & KUL.tfrm & "personel.a_adi AS peradi, " & KUL.tper & "stkhdet.a_id, N'" & KUL.FIRAD & "' AS firma, N'" & Replace(TextBox5.Text, "'", "''") & "' AS itar, N'" & Replace(TextBox6.Text, "'", "''") & "' AS star, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "cari.a_fgsm, "
            sorgu = sorgu & KUL.tper & "stkhdet.a_ack"
            sorgu = sorgu & " FROM dbo." & KUL.tper & "stkhdet INNER JOIN"
            sorgu = sorgu & " dbo." & KUL.tfrm & "cari ON dbo." & KUL.tper & "stkhdet.a_cari_id = dbo." & KUL.tfrm & "cari.a_id INNER JOIN"
            ' The LEFT OUTER JOIN keeps movements whose a_perid matches no staff row, returning a
            ' null peradi.
            sorgu = sorgu & " dbo." & KUL.tfrm & "stok ON dbo." & KUL.tper & "stkhdet.a_stok_id = dbo." & KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
            sorgu = sorgu & " dbo." & KUL.tfrm & "personel ON dbo." & KUL.tper & "stkhdet.a_perid = dbo." & KUL.tfrm & "personel.a_id"
            ' The staff and type fragments are appended after the date parentheses, so both must
            ' begin with AND.
            sorgu = sorgu & " WHERE (" & KUL.tper & "stkhdet.a_atar BETWEEN N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox6.Text), "'", "''") & "')" & personel & durum

            If CbM_Sube.X_Secilenler("ID") <> "" Then
                sorgu = sorgu & " AND (" & KUL.tper & "stkhdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkhdet.a_sube_id IS NULL )"
            Else
                sorgu = sorgu & " AND (" & KUL.tper & "stkhdet.a_sube_id IS NULL)"
            End If
            ' Orders by movement id rather than by date, unlike the other report.
            sorgu = sorgu & " ORDER BY " & KUL.tper & "stkhdet.a_id"
            tablo = SQL_TABLO(sorgu, "VERI", True, True, True)

            ' Uses the layout r_montaj.frx with the same display steps as the other report.
            Dim frm_char = New FR_Goster
            frm_char.R_TUR = "DATA"
            frm_char.R_DOSYA = "r_montaj.frx"
            frm_char.R_VERI = tablo
            frm_char.R_SQL = ""
            frm_char.MdiParent = F_ANA
            frm_char.Show()

        Else
            TextBox5.Focus()
        End If

    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing the form both closes it and releases its controls.
        Me.Dispose()
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Enter moves focus from the start date to the end date, then to the report button; the
        ' key is still passed to KeyPress_DATE.
        If e.KeyChar = Chr(13) Then
            TextBox6.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        KeyDown_DATE(TextBox6, e)
    End Sub


    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = Chr(13) Then
            Button1.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox6, e)
    End Sub

    Private Sub ComboBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter chains focus from ComboBox4 to ComboBox2, then on to TextBox5.
    ''' </summary>
    Private Sub ComboBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            ComboBox2.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        ' On leaving the field, its text is replaced by whatever tarih_mi returns for it.
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        TextBox6.Text = tarih_mi(TextBox6)
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Keeps the id list on the same index as the name list, so kriter reads the id that
        ' belongs to the chosen name.
        ComboBox3.SelectedIndex = ComboBox5.SelectedIndex
    End Sub
End Class
