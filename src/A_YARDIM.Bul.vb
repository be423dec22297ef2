' Runs a filtered lookup for a help/search form. It builds a SQL WHERE clause from the search
' controls, runs "Select ALANS From TABLO" with that clause and shows the rows in DGV1. The click
' handler works in four stages. First, KEY and ComboBox1 choose the column. Second, ComboBox4,
' CheckBox1 and TextBox1 give the comparison, and together these form the user's search condition.
' Third, KEY adds fixed filters that use ComboBox2 and form-level values such as sube_id,
' depar_id, KUL.YETSUBE, Ana_Grup and urt_cik_Sid, so those must hold their values before the
' button is clicked. Fourth, the HPLAN_Y key gets a closing account-type condition and an ORDER
' BY.
Imports System.Data.SqlClient
Imports System.Data.DataTable
Imports System.Data.DataSet

Imports eyaz.eyazdll4

Partial Public Class A_YARDIM
    Inherits Form

    ''' <summary>
    ''' Every path ends by running a query, even with no search input, so clicking with empty fields
    ''' lists the rows allowed by the fixed filters only.
    ''' </summary>
    Private Sub XBUL_Click(sender As Object, e As EventArgs) Handles XBUL.Click
        ' sqlsrg gathers the clause text. It stays empty only when the user search condition was
        ' not built, and that decides at 403 whether the fixed filters start a fresh WHERE or are
        ' joined with AND.
        Dim sqlsrg As String = ""
        ' st holds the SQL operator, and sart_alan and bash_simgesi are the text placed before and
        ' after the search value inside the quoted literal.
        Dim st As String = ""
        ' alns first holds the column name picked for the search. From 521 on it is reused to hold
        ' the whole SELECT statement.
        Dim alns As String = ""
        Dim sart_alan As String = ""
        Dim bash_simgesi As String = ""
        ' The empty table here is replaced by whatever SQL_TABLO returns at 526.
        Dim dt As New DataTable
        Dim dtx As New DataSet

        ' A null SelectedItem is replaced by an empty string, so a combo with nothing chosen
        ' counts as empty. All three inputs (field, operator and text) must be filled, or the user
        ' condition is skipped entirely.
        If ComboBox1.GetItemText(If(ComboBox1.SelectedItem, "")).ToString <> "" Then
            If ComboBox4.GetItemText(If(ComboBox4.SelectedItem, "")).ToString <> "" Then
                ' Trim makes text made only of spaces count as empty, so it adds no search
                ' condition.
                If Trim(TextBox1.Text) <> "" Then

                    ' Column captions are matched against Sozlukde_Bul translations of "Kodu" and
                    ' "Adı" for L_LISAN, so ComboBox1 must hold the same translated strings. If no
                    ' caption matches, alns stays empty and the condition has no column.
                    Select Case KEY
                        Case "PuantajGrup_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        ' Bank columns are qualified with "KART.", so whatever TABLO names for
                        ' this key must expose that name. Otherwise the reference fails or is
                        ' ambiguous.
                        Case "BANKA_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "KART.a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "KART.a_adi"
                            End Select

                        Case "KASA_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        ' For this key the name caption searches a_sipadi rather than a_adi.
                        Case "AGAC_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_sipadi"
                            End Select

                        Case "AMBAR_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "AVUKAT_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "Birim_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "Departman_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "SUBE_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        ' From this key through KULLANICI_Y and TEK_DURUM_Y, the caption is read
                        ' from ComboBox1.Text rather than from the selected item. With an editable
                        ' combo, a typed caption can therefore match even when no item is
                        ' selected.
                        Case "DOVIZ_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "FATURATUR_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "FIRMA_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "FLISTE_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "HAREKETTUR_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "ID_DEPAR_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "idsinif_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "KARTOTEKS_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "ODEMEPL_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "HPLAN_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        ' The personnel columns are qualified with KUL.tfrm followed by
                        ' "personel.", so the search column carries the same prefixed table name.
                        Case "PERSONEL_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = KUL.tfrm & "personel.a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = KUL.tfrm & "personel.a_adi"
                            End Select

                        Case "KULLANICI_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "ODETUR_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "OTV_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "TEK_DURUM_Y"
                            Select Case ComboBox1.Text
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "TEK_OZEL_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "ULKE_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "YAYIN_EVI_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "YAZAR_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select
                        Case "MAS_MER_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "MAS_YER_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "OZELGUN_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "PSABLON_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "STOKTUR_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "STOKTUR1_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "STOKTUR2_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "STOKTUR3_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        ' Postcodes offer three searchable fields (code, address and city) instead
                        ' of the usual code and name pair.
                        Case "POSTAKODU_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adres", L_LISAN)
                                    alns = "a_adres"
                                Case Sozlukde_Bul("Şehir", L_LISAN)
                                    alns = "a_sehir"
                            End Select

                        Case "Meslek_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "Bölüm_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select

                        Case "Görev_Y"
                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select
                        ' Any KEY not listed above falls back to the common a_kod / a_adi pair.
                        Case Else

                            Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                                Case Sozlukde_Bul("Kodu", L_LISAN)
                                    alns = "a_kod"
                                Case Sozlukde_Bul("Adı", L_LISAN)
                                    alns = "a_adi"
                            End Select
                    End Select

                    ' Each operator caption sets the operator and the wildcard text around the
                    ' value. Example: Benzer with CheckBox1 checked and text "ab" gives Like
                    ' N'%ab%' (contains). With the box unchecked it gives Like N'ab%' (begins
                    ' with).
                    Select Case ComboBox4.GetItemText(ComboBox4.SelectedItem).ToString
                        Case Sozlukde_Bul("Eşit", L_LISAN)
                            sart_alan = ""
                            st = "="
                            bash_simgesi = ""
                        Case Sozlukde_Bul("Benzer", L_LISAN)
                            ' CheckBox1 matters only for the Benzer operator. It adds the leading
                            ' % that turns a prefix match into a contains match.
                            If CheckBox1.Checked = True Then
                                sart_alan = "%"
                            Else
                                sart_alan = ""
                            End If
                            st = "Like"
                            bash_simgesi = "%"
                        Case Sozlukde_Bul("Eşit Değil", L_LISAN)
                            sart_alan = ""
                            st = "<>"
                            bash_simgesi = ""
                        Case Sozlukde_Bul("Büyük", L_LISAN)
                            sart_alan = ""
                            st = ">"
                            bash_simgesi = ""
                        Case Sozlukde_Bul("Küçük", L_LISAN)
                            sart_alan = ""
                            st = "<"
                            bash_simgesi = ""
                    End Select

                    ' The search text has each single quote doubled so it stays inside the N'...'
                    ' Unicode literal. Example: Eşit on Kodu with text O'Brien gives " Where a_kod
                    ' = N'O''Brien'".
                    Select Case KEY
                        Case "Birim_Y"
                            ' Units are also limited to the current sube_id and depar_id. These
                            ' numbers are put straight into the text, so both must already hold
                            ' numeric values.
                            sqlsrg = " Where a_subeid = " & sube_id & " and a_depid = " & depar_id & " and " & alns & " " & st & " N'" & sart_alan & TextBox1.Text.Replace("'", "''") & bash_simgesi & "'"
                        Case "Departman_Y"
                            ' Departments are also limited to the current sube_id.
                            sqlsrg = " Where a_subeid = " & sube_id & " and " & alns & " " & st & "  N'" & sart_alan & TextBox1.Text.Replace("'", "''") & bash_simgesi & "'"
                        Case "AMBAR_Y"
                            ' The user's allowed branch list KUL.YETSUBE, or rows with no branch,
                            ' is combined with the search condition. The search part is wrapped in
                            ' parentheses so the OR cannot swallow it.
                            sqlsrg = " Where (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) AND (" & alns & " " & st & " N'" & sart_alan & TextBox1.Text.Replace("'", "''") & bash_simgesi & "')"
                        Case "KASA_Y"
                            sqlsrg = " Where (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) AND (" & alns & " " & st & " N'" & sart_alan & TextBox1.Text.Replace("'", "''") & bash_simgesi & "')"
                        Case "BANKA_Y"
                            sqlsrg = " Where (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) AND (" & alns & " " & st & " N'" & sart_alan & TextBox1.Text.Replace("'", "''") & bash_simgesi & "')"
                        Case "PERSONEL_Y"
                            sqlsrg = " Where (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) AND (" & alns & " " & st & " N'" & sart_alan & TextBox1.Text.Replace("'", "''") & bash_simgesi & "')"
                        Case Else
                            ' Any other key gets only the search condition, with no extra scoping.
                            sqlsrg = " Where " & alns & " " & st & " N'" & sart_alan & TextBox1.Text.Replace("'", "''") & bash_simgesi & "'"
                    End Select

                End If
            End If
        End If

        ' Stage three. With no user condition, the fixed filters must open their own WHERE.
        ' Otherwise, in the Else branch, they are appended with AND.
        If sqlsrg = "" Then
            Select Case KEY
                Case "MAS_YER_Y"
                    ' Places are restricted to the current masmer_id.
                    sqlsrg = " Where a_merid =" & masmer_id & ""
                Case "AGAC_Y"
                    ' Tree rows are limited to the URETIM_TUR list. A status filter is added
                    ' unless ComboBox2 shows XL_Tumu, and a_cari_id is added only when urt_cik_Sid
                    ' is not zero.
                    sqlsrg = " Where a_isleyis IN(" & URETIM_TUR & ")"
                    If ComboBox2.Text <> XL_Tumu Then
                        sqlsrg += " AND a_sipdur= N'" & ComboBox2.Text.Replace("'", "''") & "'"
                    End If
                    If urt_cik_Sid <> 0 Then sqlsrg += " AND a_cari_id = " & urt_cik_Sid & ""
                Case "Birim_Y"
                    sqlsrg = " Where a_subeid = " & sube_id & " and a_depid = " & depar_id & ""
                Case "Departman_Y"
                    sqlsrg = " Where a_subeid = " & sube_id & ""
                ' For the account plan, nothing is written here. When an account type is chosen, a
                ' bare " WHERE" is left for the condition added at 514.
                Case "HPLAN_Y" 'hesap planı
                    If ComboBox2.Text = XL_Tumu Then
                        ' Appending an empty string leaves the clause empty, so the "all" choice
                        ' only gets the ORDER BY at 517.
                        sqlsrg += ""
                    Else
                        sqlsrg = " WHERE"
                    End If
                Case "STOKTUR_Y"
                    ' sqlsrg is always empty at this point, so these lines start the clause.
                    ' XL_Aktif filters a_akpas=1, XL_Pasif filters a_akpas=0, and any other
                    ' ComboBox2 text adds no filter.
                    If ComboBox2.Text = XL_Aktif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=1" Else sqlsrg += " AND a_akpas=1"
                    ElseIf ComboBox2.Text = XL_Pasif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=0" Else sqlsrg += " AND a_akpas=0"
                    End If

                Case "STOKTUR1_Y"
                    ' A nonzero group starts the clause, and the active/passive test then either
                    ' starts it or appends to it. Example: Ana_Grup "5" with XL_Aktif gives "
                    ' Where a_gid = 5 AND a_akpas=1".
                    If Val(Ana_Grup) <> 0 Then
                        sqlsrg = " Where a_gid = " & Val(Ana_Grup) & ""
                    End If
                    If ComboBox2.Text = XL_Aktif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=1" Else sqlsrg += " AND a_akpas=1"
                    ElseIf ComboBox2.Text = XL_Pasif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=0" Else sqlsrg += " AND a_akpas=0"
                    End If

                Case "STOKTUR2_Y"
                    ' The second-level filter is added only when both group values are nonzero. If
                    ' either is zero, only the active/passive test can add a condition.
                    If Val(Ana_Grup) <> 0 And Val(Alt_Grup) <> 0 Then
                        sqlsrg = " Where a_gid = " & Val(Ana_Grup) & " AND a_gid1 = " & Val(Alt_Grup) & ""
                    End If
                    If ComboBox2.Text = XL_Aktif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=1" Else sqlsrg += " AND a_akpas=1"
                    ElseIf ComboBox2.Text = XL_Pasif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=0" Else sqlsrg += " AND a_akpas=0"
                    End If

                Case "STOKTUR3_Y"
                    ' All three group levels are always filtered here, even when Val returns 0. So
                    ' sqlsrg is never empty afterwards, and the active/passive filter is always
                    ' joined with AND.
                    sqlsrg = " Where a_gid = " & Val(Ana_Grup) & " AND a_gid1 = " & Val(Alt_Grup) & " AND a_gid2 = " & Val(Alt_Grup1) & ""
                    If ComboBox2.Text = XL_Aktif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=1" Else sqlsrg += " AND a_akpas=1"
                    ElseIf ComboBox2.Text = XL_Pasif Then
                        If sqlsrg = "" Then sqlsrg = " WHERE a_akpas=0" Else sqlsrg += " AND a_akpas=0"
                    End If
                Case "KASA_Y"
                    ' Cash boxes are limited to the allowed branches or to rows with no branch.
                    sqlsrg = " Where (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) "
                Case "BANKA_Y"
                    sqlsrg = " Where (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) "
                    ' The status value is ComboBox2's position minus one. Example: index 1 gives
                    ' a_akpas= 0 and index 2 gives a_akpas= 1, so the items after the "all" entry
                    ' must keep that order.
                    If ComboBox2.Text <> XL_Tumu Then sqlsrg += " AND a_akpas= " & Val(ComboBox2.SelectedIndex) - 1 & ""
                Case "PERSONEL_Y"
                    ' Choosing a status filters a_statu by the combo's text, with quotes doubled,
                    ' next to the branch restriction. The "all" choice keeps only the branch
                    ' restriction.
                    If ComboBox2.Text <> XL_Tumu Then
                        sqlsrg = " WHERE (a_statu  = N'" & ComboBox2.Text.Replace("'", "''") & "') AND (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) "
                    Else
                        sqlsrg = " Where (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) "
                    End If
                Case Else
                    ' A single space makes the statement "Select ... From TABLO " with no filter.
                    sqlsrg = " "
            End Select
        Else
            ' Here a user condition already exists, so every fixed filter is added with AND in the
            ' same way as the fresh-clause branch above.
            Select Case KEY
                Case "MAS_YER_Y"
                    sqlsrg &= " AND  a_merid =" & masmer_id & ""
                Case "AGAC_Y"
                    sqlsrg += " AND a_isleyis IN ( " & URETIM_TUR & ")"
                    If ComboBox2.Text <> XL_Tumu Then
                        sqlsrg += " AND a_sipdur= N'" & ComboBox2.Text.Replace("'", "''") & "'"
                    End If
                    If urt_cik_Sid <> 0 Then sqlsrg += " AND a_cari_id = " & urt_cik_Sid & ""
                Case "HPLAN_Y"
                    If ComboBox2.Text = XL_Tumu Then
                        ' For the "all" choice the clause is left as is. Any other choice adds a
                        ' trailing AND that the 514 condition completes.
                        sqlsrg = sqlsrg
                    Else
                        sqlsrg += " AND"
                    End If
                Case "STOKTUR_Y"
                    ' The line continuation makes this a single-line If whose Else holds a second
                    ' single-line If, so at most one of the two filters is appended.
                    If ComboBox2.Text = XL_Aktif Then sqlsrg += " AND a_akpas=1" _
                    Else If ComboBox2.Text = XL_Pasif Then sqlsrg += " AND a_akpas=0"
                Case "STOKTUR1_Y"
                    ' Appends the main group filter only when Ana_Grup converts to a nonzero
                    ' number.
                    If Val(Ana_Grup) <> 0 Then sqlsrg += " AND a_gid = " & Val(Ana_Grup) & ""
                    If ComboBox2.Text = XL_Aktif Then sqlsrg += " AND a_akpas=1" _
                    Else If ComboBox2.Text = XL_Pasif Then sqlsrg += " AND a_akpas=0"
                Case "STOKTUR2_Y"
                    If Val(Ana_Grup) <> 0 And Val(Alt_Grup) <> 0 Then sqlsrg += " AND a_gid = " & Val(Ana_Grup) & " AND a_gid1 = " & Val(Alt_Grup) & ""
                    If ComboBox2.Text = XL_Aktif Then sqlsrg += " AND a_akpas=1" _
                    Else If ComboBox2.Text = XL_Pasif Then sqlsrg += " AND a_akpas=0"
                Case "STOKTUR3_Y"
                    ' The three group levels are appended unconditionally, just as at 451.
                    sqlsrg += " AND a_gid = " & Val(Ana_Grup) & " AND a_gid1 = " & Val(Alt_Grup) & " AND a_gid2 = " & Val(Alt_Grup1) & ""
                    If ComboBox2.Text = XL_Aktif Then sqlsrg += " AND a_akpas=1" _
                    Else If ComboBox2.Text = XL_Pasif Then sqlsrg += " AND a_akpas=0"
                Case "KASA_Y"
                    sqlsrg += " AND (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) "
                Case "BANKA_Y"
                    sqlsrg += " AND (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) "
                    ' This uses the same index-minus-one mapping as 461.
                    If ComboBox2.Text <> XL_Tumu Then sqlsrg += " AND a_akpas= " & Val(ComboBox2.SelectedIndex) - 1 & ""
                Case "PERSONEL_Y"
                    sqlsrg += " AND (a_sube_id IN (" & KUL.YETSUBE & ") OR a_sube_id IS NULL) "
            End Select
        End If

        ' Stage four, for the account plan only. Example: Benzer on Kodu with "12", CheckBox1
        ' unchecked and LX_MUHANAHESAP chosen gives " Where a_kod Like N'12%' AND a_tur = N'A'
        ' ORDER BY a_kod".
        Select Case KEY
            Case "HPLAN_Y"
                ' LX_MUHANAHESAP selects a_tur 'A' and LX_MUHTALIHESAP selects 'T'. The text has
                ' no leading AND because 421 or 485 already ended the clause with WHERE or AND.
                If ComboBox2.Text = LX_MUHANAHESAP Then sqlsrg += " a_tur = N'A'" _
                Else If ComboBox2.Text = LX_MUHTALIHESAP Then sqlsrg += " a_tur = N'T'"
                If sqlsrg = "" Then sqlsrg = " "
                ' Account plan results are always sorted by code. Other keys get no ORDER BY here.
                sqlsrg += " ORDER BY a_kod"

        End Select

        ' alns is cleared and reused to hold the full statement.
        alns = ""
        ' ALANS gives the selected column list and TABLO the source. The clause starts with a
        ' space, so it joins onto the table name directly.
        alns = "Select " & ALANS & ""
        alns &= " From " & TABLO
        alns &= sqlsrg
        ' FARE is given 1 before the query runs and 0 once the grid has been bound.
        FARE(Me, 1)
        ' SQL_TABLO gets the statement, TABLO and three False flags. The table it returns is bound
        ' directly to DGV1.
        dt = SQL_TABLO(alns, TABLO, False, False, False)
        DGV1.DataSource = dt
        FARE(Me, 0)
        ' When nothing matches, focus goes back to the search box so the user can change the text
        ' and search again.
        If dt.Rows.Count = 0 Then TextBox1.Focus()
    End Sub


End Class
