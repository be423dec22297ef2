' Lists sales invoice headers that match the form's filter controls, binds them to the grid and
' handles the form's teardown. Button2_Click builds one SQL string: a fixed column list and joins,
' then a date range, a branch condition and optional filters, each appended with AND. The query
' text is written to V_SQL, then run through SQL_TABLO between FARE(Me, 1) and FARE(Me, 0). On
' close, a visible FTUR cancels the close, and on dispose the Panel3 height is saved as a user
' parameter.
Imports eyaz.eyazdll4
Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so user text can sit inside a '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function Tirnak_Kacir(ByVal metin As String) As String
        Return Replace(metin, "'", "''")
    End Function

    Public Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim sc As String = ""


        Dim dtbl As New DataTable
        Dim Where_Add As String = ""
        ' The selected IDs from CbMs1 go unquoted into an IN list on a_tur; with nothing selected,
        ' focus moves to CbMs1 and no query runs.
        Where_Add = CbMs1.X_Secilenler("ID")
        If Where_Add <> "" Then
            Where_Add = " AND " & KUL.tper & "stkcmas.a_tur IN( " & Where_Add & ")"
        Else
            CbMs1.Focus()
            Exit Sub
        End If

        ' The aliases (c_id, c_kod, Belge_Tur, a_tahtut, Kul_Adi and others) become the column
        ' names of the bound DataTable.
        sc = "SELECT " & KUL.tper & "stkcmas.a_tur,"
        sc = sc & " " & KUL.tper & "stkcmas.a_id,"
        sc = sc & " " & KUL.tper & "stkcmas.a_kod,"
        sc = sc & " " & KUL.tper & "stkcmas.a_bno,"
        sc = sc & " " & KUL.tper & "stkcmas.a_tarih,"
        sc = sc & " " & KUL.tper & "stkcmas.a_cari_id as c_id,"
        sc = sc & " " & KUL.tfrm & "cari.a_kod as c_kod,"
        sc = sc & " " & KUL.tfrm & "cari.a_adi as c_adi,"
        sc = sc & " " & KUL.tper & "stkcmas.a_tuttop, "
        sc = sc & " " & KUL.tper & "stkcmas.a_kesin,"
        sc = sc & " " & KUL.tper & "stkcmas.a_ka, "
        sc = sc & " " & KUL.tper & "stkcmas.a_kdvtop, "
        sc = sc & " " & KUL.tper & "maxid.a_adi AS Belge_Tur, "
        sc = sc & " " & KUL.tper & "stkcmas.a_ack, "
        sc = sc & " " & KUL.tper & "stkcmas.a_fcari, "
        sc = sc & " " & KUL.tfrm & "sube.a_adi As a_subeadi, "
        sc = sc & " kapama.a_tahtut ,"
        sc = sc & " " & KUL.tper & "stkhmas.a_yazsay,"
        sc = sc & " " & KUL.tper & "stkcmas.a_cuser, "
        sc = sc & " tbl_user.a_adi As Kul_Adi, "
        sc = sc & " " & KUL.tper & "stkcmas.a_cdate, "
        sc = sc & " " & KUL.tper & "stkcmas.a_ctime ,"
        sc = sc & " " & KUL.tfrm & "faturatur.a_adi as a_fattur  ,"
        sc = sc & " tbl_doviz.a_adi as a_dovadi, "
        sc = sc & " " & KUL.tper & "stkcmas.a_dtut, "
        sc = sc & " " & KUL.tper & "stkcmas.a_dkur,"
        sc = sc & " " & KUL.tper & "stkcmas.a_isktop,"
        sc = sc & " " & KUL.tper & "stkcmas.a_efat,"
        sc = sc & " " & KUL.tper & "stkcmas.a_yurtdisi"


        sc = sc & " FROM " & KUL.tper & "stkcmas "
        sc = sc & " LEFT OUTER JOIN"
        ' Sums faturakapat.a_tutar per (a_ftur, a_fid) before joining, so each invoice meets at
        ' most one total; invoices with no closing rows get a NULL a_tahtut.
        sc = sc & " ("
        sc = sc & " SELECT a_ftur, a_fid, SUM(a_tutar) AS a_tahtut"
        sc = sc & " FROM " & KUL.tper & "faturakapat"
        sc = sc & " GROUP BY a_ftur, a_fid"
        sc = sc & " ) AS kapama ON " & KUL.tper & "stkcmas.a_tur = kapama.a_ftur AND " & KUL.tper & "stkcmas.a_id = kapama.a_fid "
        sc = sc & " LEFT OUTER JOIN " & KUL.tfrm & "cari ON " & KUL.tper & "stkcmas.a_cari_id = " & KUL.tfrm & "cari.a_id "
        sc = sc & " LEFT OUTER JOIN " & KUL.tfrm & "sube ON " & KUL.tper & "stkcmas.a_sube_id = " & KUL.tfrm & "sube.a_id "
        ' This is the only INNER JOIN, so invoices whose a_tur has no maxid row are left out of
        ' the list.
        sc = sc & " INNER JOIN " & KUL.tper & "maxid ON " & KUL.tper & "stkcmas.a_tur = " & KUL.tper & "maxid.a_id "
        ' hk_veri adds no columns; it is joined so the ComboBox20 filter below can test
        ' a_hk6_sira.
        sc = sc & " LEFT OUTER JOIN " & KUL.tfrm & "hk_veri ON " & KUL.tper & "stkcmas.a_tur = " & KUL.tfrm & "hk_veri.a_tur AND " & KUL.tper & "stkcmas.a_id = " & KUL.tfrm & "hk_veri.a_id"
        sc = sc & " LEFT OUTER JOIN tbl_user ON " & KUL.tper & "stkcmas.a_cuser = tbl_user.a_id "
        sc = sc & " LEFT OUTER JOIN " & KUL.tper & "stkhmas ON " & KUL.tper & "stkcmas.a_tur = " & KUL.tper & "stkhmas.a_tur AND " & KUL.tper & "stkcmas.a_id = " & KUL.tper & "stkhmas.a_id "
        sc = sc & " LEFT OUTER JOIN " & KUL.tfrm & "faturatur ON " & KUL.tper & "stkcmas.a_fattur = " & KUL.tfrm & "faturatur.a_id"
        sc = sc & " LEFT OUTER JOIN  tbl_doviz ON " & KUL.tper & "stkcmas.a_did = tbl_doviz.a_id"
        ' The WHERE is safe to leave open because every Select Case branch appends a date
        ' condition.
        sc = sc & " WHERE "

        ' CB_Tarih is matched against the translated labels. Unknown text falls back to the
        ' record-date range. Record date uses TbTarih1/2, while entry and update dates use
        ' TbTarih3/4, and all of them take TbSaat1/TbSaat2 for the times.
        Select Case CB_Tarih.Text
            Case Sozlukde_Bul("Kayıt Tarihi", L_LISAN)
                sc = sc & " " & KUL.tper & "stkcmas.a_tarih + " & KUL.tper & "stkcmas.a_ctime Between "
                sc = sc & " '" & Tirnak_Kacir(TbTarih1.TarihUk & " " & TbSaat1.TextBox1.Text) & "'  And  '" & Tirnak_Kacir(TbTarih2.TarihUk & " " & TbSaat2.TextBox1.Text) & "'"
            Case Sozlukde_Bul("Ekleme Tarihi", L_LISAN)
                sc = sc & " " & KUL.tper & "stkcmas.a_cdate + " & KUL.tper & "stkcmas.a_ctime Between "
                sc = sc & " '" & Tirnak_Kacir(TbTarih3.TarihUk & " " & TbSaat1.TextBox1.Text) & "'  And  '" & Tirnak_Kacir(TbTarih4.TarihUk & " " & TbSaat2.TextBox1.Text) & "'"
            Case Sozlukde_Bul("Güncellenme Tarihi", L_LISAN)
                sc = sc & " " & KUL.tper & "stkcmas.a_mdate + " & KUL.tper & "stkcmas.a_mtime Between "
                sc = sc & " '" & Tirnak_Kacir(TbTarih3.TarihUk & " " & TbSaat1.TextBox1.Text) & "'  And  '" & Tirnak_Kacir(TbTarih4.TarihUk & " " & TbSaat2.TextBox1.Text) & "'"
            Case Else
                sc = sc & " " & KUL.tper & "stkcmas.a_tarih + " & KUL.tper & "stkcmas.a_ctime Between "
                sc = sc & " '" & Tirnak_Kacir(TbTarih1.TarihUk & " " & TbSaat1.TextBox1.Text) & "'  And  '" & Tirnak_Kacir(TbTarih2.TarihUk & " " & TbSaat2.TextBox1.Text) & "'"
        End Select

        ' Branch filter: none selected gives only rows with NULL a_sube_id, all selected gives the
        ' chosen IDs plus NULL, and a partial selection gives only the chosen IDs.
        If CbM_Sube.X_Secilen_Adet = 0 Then
            sc = sc & " AND (" & KUL.tper & "stkcmas.a_sube_id IS NULL)"
        ElseIf CbM_Sube.X_Secilen_Adet = CbM_Sube.X_Toplam_Adet Then
            sc = sc & " AND (" & KUL.tper & "stkcmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "stkcmas.a_sube_id IS NULL )"
        Else
            sc = sc & " AND (" & KUL.tper & "stkcmas.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & "))"
        End If

        sc = sc & " " & Where_Add
        ' Customer code and name are prefix matches: text "AB" becomes LIKE N'AB%'.
        If TextBox28.Text <> "" Then
            sc = sc & " AND " & KUL.tfrm & "cari.a_kod Like N'" & Tirnak_Kacir(TextBox28.Text) & "%'"
        End If
        If TextBox29.Text <> "" Then
            sc = sc & " AND " & KUL.tfrm & "cari.a_adi Like N'" & Tirnak_Kacir(TextBox29.Text) & "%'"
        End If
        If Trim(TextBox4.Text) <> "" Then
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_kod = N'" & Tirnak_Kacir(TextBox4.Text) & "')"
        End If
        If Trim(TextBox11.Text) <> "" Then
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_bno = N'" & Tirnak_Kacir(TextBox11.Text) & "')"
        End If
        If Trim(TextBox14.Text) <> "" Then
            ' The customer ID comes from TextBox14.Tag, not its text. The address condition is
            ' added only when Label87.Tag reads as nonzero.
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_cari_id = " & Val(TextBox14.Tag) & ")"
            If Val(Label87.Tag) <> 0 Then
                sc = sc & "  AND (" & KUL.tper & "stkcmas.a_adresid = " & Val(Label87.Tag) & ")"
            End If
        End If
        ' For ComboBox3, the approved value filters a_kesin = 1, the unapproved value filters 0,
        ' and any other text adds no condition.
        If ComboBox3.Text = XL_ONAYLI Then
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_kesin = 1 )"
        End If
        If ComboBox3.Text = XL_ONAYSIZ Then
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_kesin = 0 )"
        End If

        If ComboBox7.Text <> XL_Tumu Then
            ' Val reads only the leading number of ComboBox8's text, e.g. "3 Export" gives 3.
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_fattur = " & Val(ComboBox8.Text) & ")"
        End If

        If Me.D_Combo.SelectedValue <> 0 Then
            sc += "  AND (" & KUL.tper & "stkcmas.a_ambar_id = " & D_Combo.SelectedValue & ")"
        End If

        ' Index 0 means no user filter. Otherwise the user ID is read from characters 200–209 of
        ' the combo text, trimmed and passed through Val.
        If Me.K_Combo.SelectedIndex <> 0 Then
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_cuser = " & Val(Trim(Mid(K_Combo.Text, 200, 10))) & ")"
        End If

        If ComboBox20.Text <> XL_Tumu Then
            sc = sc & " AND (" & KUL.tfrm & "hk_veri.a_hk6_sira = " & Val(ComboBox20.Text) & ")"
        End If

        If Trim(TextBox32.Text) <> "" Then
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_fcari Like N'" & Tirnak_Kacir(TextBox32.Text) & "%')"
        End If
        If Trim(TextBox33.Text) <> "" Then
            sc = sc & "  AND (" & KUL.tper & "stkcmas.a_ack Like N'" & Tirnak_Kacir(TextBox33.Text) & "%')"
        End If

        ' The final SQL is shown in V_SQL before it runs.
        V_SQL.Text = sc
        FARE(Me, 1)
        dtbl = SQL_TABLO(sc, KUL.tper & "stkcmas", False, False, False)
        DGV1.DataSource = dtbl
        ' The title shows the row count, e.g. 12 rows give "Satış Faturaları (12)" translated;
        ' totals are computed only after the grid is bound.
        Me.Text = Sozlukde_Bul("Satış Faturaları", L_LISAN) & " (" & dtbl.Rows.Count & ")"
        FARE(Me, 0)
        toplam_bul()
        DGV1.Focus()
    End Sub

    Private Sub FATURA_SAT_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Dim KR As New Kul_Param
        ' Stores Panel3.Height for user KUL.KOD under key "SFAR_PAN3_SIZE" in group "FATURA".
        KR.Ekle_Guncelle(Val(KUL.KOD), "SFAR_PAN3_SIZE", "FATURA", "", Panel3.Height, Panel3.Height, "")
    End Sub

    Private Sub FATURA_SAT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While FTUR is shown, the close is cancelled and Button8 is clicked instead. Only a real
        ' close calls U_YONET.CIKART with "Satış Faturası".
        If FTUR.Visible = True Then
            e.Cancel = True
            Button8.PerformClick()
        Else
            U_YONET.CIKART("Satış Faturası")
        End If
    End Sub

    Private Sub FATURA_SAT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub

End Class
