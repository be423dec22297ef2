' Lists customer account rows from the prefixed cari table into XGrid1 using the filters chosen on
' the form, prints a similar list through a report viewer, and acts on the rows selected in the
' grid. Button1_Click is the central query: it builds a SELECT whose WHERE clause always exists,
' appends an AND clause for each active filter, and binds the result to the grid. Button3 queues
' SMS rows in tbl_smsgon. Buttons 4 to 6 each write one field to every selected row, matched by
' a_kod, then call Button1_Click again so the grid shows the new values. T_Sec and T_Secme select
' or clear the rows these actions work on.
Imports DevExpress.XtraEditors
Imports eyaz

Partial Public Class CARI_BILGI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts any value to text and doubles each single quote, so that O'Neil becomes O''Neil and
    ''' stays inside the N'...' literals this class builds. Every free-text value placed in a quoted
    ''' literal goes through here; numeric values go through Val instead.
    ''' </summary>
    Private Function SQL_Temiz(ByVal Deger As Object) As String
        Return Replace(CStr(Deger), "'", "''")
    End Function

    ''' <summary>
    ''' Builds and runs the filtered list query, then shows the row count in Label2. The SQL is
    ''' assembled in a fixed order: column list, joins, a base WHERE, then one " AND (...)" fragment
    ''' per active filter, then ORDER BY.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        Dim WR_HL As String = ""

        Dim TB_ALI As String = ""
        Dim STI As String = ""

        ' The selected IDs come back as text that is placed directly inside IN (...). An empty
        ' selection becomes "0", so the clause reads IN (0) rather than the invalid IN ().
        TB_ALI = Trim(CbMs1.X_Secilenler("ID"))
        STI = Trim(CbMs2.X_Secilenler("ID"))
        If TB_ALI = "" Then TB_ALI = "0"
        If STI = "" Then STI = "0"

        FARE(Me, 1) : Button1.Enabled = False

        ' With index 0, both code boxes must be filled, and the filter is a code range (for
        ' example, codes between 100 and 199). With any other index, only the first box is used,
        ' and its Tag is matched against a_ref_cari_id.
        If Val(CB_Cari.SelectedIndex) = 0 Then
            If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then WR_HL = " AND (" + KUL.tfrm + "cari.a_kod BETWEEN N'" & SQL_Temiz(HL_Cari1.T_Kod.Text) & "' AND N'" & SQL_Temiz(HL_Cari2.T_Kod.Text) & "')"
        Else
            If HL_Cari1.T_Kod.Text <> "" Then WR_HL = " AND (" + KUL.tfrm + "cari.a_ref_cari_id ='" & SQL_Temiz(HL_Cari1.T_Kod.Tag) & "')"
        End If

        SQL = ""
        ' The two empty-string columns bos and sira lead every returned row. The joins below alias
        ' tbl_user twice, so the creating user's name appears as C_Adi and the modifying user's
        ' name as M_Adi.
        SQL = "SELECT '' As bos, '' As sira, " + KUL.tfrm + "cari.a_id, " + KUL.tfrm + "cari.a_kod, " + KUL.tfrm + "cari.a_adi, " + KUL.tfrm + "cari.a_ftel, " + KUL.tfrm + "cari.a_fgsm, " + KUL.tfrm + "cari.a_htur, " + KUL.tfrm + "cari.a_hgrp, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vn, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vd, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_aadi, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_ilgili, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_unvan1, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_unvan2, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fadres1, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fadres2, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fadres3, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fsehir, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_femail, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fweb, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_risklim, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_iskmeb, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_iskoran, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_barkod, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vguna, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vguns, "

        SQL = SQL & " " + KUL.tfrm + "cari.a_cdate, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_mdate, tbl_user.a_adi AS C_Adi, tbl_user_1.a_adi AS M_Adi, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_akpas, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_crisklim, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_srisklim, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_abakiye, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_bbakiye, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_bakiye, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_bakiyetur ,"
        SQL = SQL & " " + KUL.tfrm + "cari.a_puancarp "
        SQL = SQL & " FROM " + KUL.tfrm + "cari "
        SQL = SQL & " LEFT OUTER JOIN tbl_user tbl_user_1 ON " + KUL.tfrm + "cari.a_muser = tbl_user_1.a_id LEFT OUTER JOIN"
        SQL = SQL & " tbl_user ON " + KUL.tfrm + "cari.a_cuser = tbl_user.a_id"
        ' When checked, only accounts that have stkhmas rows matching the chosen types, date range
        ' and storage IDs are kept. GROUP BY returns each a_cari_id once for the IN list.
        If CheckBox1.Checked = True Then

            SQL = SQL & " WHERE (" + KUL.tfrm + "cari.a_id IN( "
            SQL = SQL & " SELECT " + KUL.tper + "stkhmas.a_cari_id "
            SQL = SQL & " FROM  " + KUL.tper + "stkhmas"

            SQL = SQL & " WHERE  "
            SQL = SQL & " (" + KUL.tper + "stkhmas.a_tur IN (" & TB_ALI & "))  "
            SQL = SQL & " AND (" + KUL.tper + "stkhmas.a_tarih Between N'" & TbTarih2.TarihUk & "' AND N'" & TbTarih3.TarihUk & "') "
            SQL = SQL & " AND (" + KUL.tper + "stkhmas.a_ambar_id IN (" & STI & "))"
            SQL = SQL & " GROUP BY " + KUL.tper + "stkhmas.a_cari_id"

            SQL = SQL & " ))"

        Else
            ' This always-true condition exists so that every later fragment can begin with " AND"
            ' whether or not the stkhmas subquery was added.
            SQL = SQL & " WHERE (" + KUL.tfrm + "cari.a_id > 0 )"
        End If

        SQL = SQL & WR_HL

        ' The date filter applies only when CheckBox10 is on. The text of ComboBox6 is compared
        ' with the Sozlukde_Bul results to choose whether creation dates or modification dates are
        ' filtered.
        If CheckBox10.Checked = True Then
            Select Case ComboBox6.Text

                Case Sozlukde_Bul("Ekleme Tarihi", L_LISAN)
                    SQL = SQL & " AND (" + KUL.tfrm + "cari.a_cdate BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
                    ' The user ID is read from characters 200 to 209 of the combo text. For
                    ' example, an item with a name padded to 199 characters followed by "17"
                    ' yields Val("17") = 17, while text that is too short yields 0.
                    If K_Combo.SelectedIndex <> 0 Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_cuser = " & Val(Trim(Mid(Me.K_Combo.Text, 200, 10))) & ")"

                Case Sozlukde_Bul("Düzeltme Tarihi", L_LISAN)
                    SQL = SQL & " AND (" + KUL.tfrm + "cari.a_mdate BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
                    If K_Combo.SelectedIndex <> 0 Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_muser = " & Val(Trim(Mid(Me.K_Combo.Text, 200, 10))) & ")"

            End Select
        End If
        If ComboBox1.Text <> Sozlukde_Bul("Tüm Hesap Türleri", L_LISAN) Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_htur = N'" & SQL_Temiz(Me.ComboBox1.Text) & "')"
        If ComboBox2.Text <> Sozlukde_Bul("Tüm Hesap Grupları", L_LISAN) Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_hgrp = N'" & SQL_Temiz(Me.ComboBox2.Text) & "')"
        ' The salesperson ID is taken from characters 101 to 110 of the item text. This follows
        ' the same fixed-position layout as K_Combo.
        If ComboBox5.Text <> Sozlukde_Bul("Tüm Satış Elemanları", L_LISAN) Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_perid = " & Val(Trim(Mid(Me.ComboBox5.Text, 101, 10))) & ")"

        ' When branches are selected, accounts with no branch (a null a_subeid) are still
        ' included. When no branch is selected, only accounts with no branch are returned.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQL = SQL & " AND (" + KUL.tfrm + "cari.a_subeid IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " + KUL.tfrm + "cari.a_subeid IS NULL )"
        Else
            SQL = SQL & " AND (" + KUL.tfrm + "cari.a_subeid IS NULL)"
        End If

        SQL = SQL & " ORDER BY " + KUL.tfrm + "cari.a_adi"

        TBL = eyaz.SQL_TABLO(SQL, "TABLO", False, True, False)
        XGrid1.DataSource = TBL : Label2.Text = TBL.Rows.Count

        Button1.Enabled = True : FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Builds a report dataset similar to the one in Button1_Click, but it applies only the date,
    ''' user and account-type filters. The date filter is used whenever ComboBox6 matches an option,
    ''' without checking CheckBox10.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim TBL As New DataTable
        Dim SQL As String = ""
        FARE(Me, 1) : Button2.Enabled = False


        SQL = ""
        SQL = "SELECT '' As bos, '' As sira, " + KUL.tfrm + "cari.a_id, " + KUL.tfrm + "cari.a_kod, " + KUL.tfrm + "cari.a_adi, " + KUL.tfrm + "cari.a_ftel, " + KUL.tfrm + "cari.a_fgsm, " + KUL.tfrm + "cari.a_htur, " + KUL.tfrm + "cari.a_hgrp, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vn, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vd, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_aadi, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_ilgili, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_unvan1, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_unvan2, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fadres1, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fadres2, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fadres3, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_femail, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_fweb, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_risklim, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_iskmeb, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_iskoran, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_barkod, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vguna, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_vguns, "

        SQL = SQL & " " + KUL.tfrm + "cari.a_cdate, "
        SQL = SQL & " " + KUL.tfrm + "cari.a_mdate, tbl_user.a_adi AS C_Adi, tbl_user_1.a_adi AS M_Adi, "

        ' These constant columns repeat the company and the filter captions on every row, so the
        ' report can print them from the data itself.
        SQL = SQL & " N'" & SQL_Temiz(KUL.FIRAD) & "' As Belge_Firma, "
        SQL = SQL & " N'" & SQL_Temiz(ComboBox6.Text) & "' As Belge_TarTur, "
        SQL = SQL & " N'" & SQL_Temiz(ComboBox1.Text) & "' As Belge_CariTur, "
        SQL = SQL & " N'" & SQL_Temiz(Ttextbox1.TText) & "' As Belge_BTar, "
        SQL = SQL & " N'" & SQL_Temiz(Ttextbox2.TText) & "' As Belge_STar, "
        SQL = SQL & " N'" & SQL_Temiz(Trim(Mid(Me.K_Combo.Text, 1, 200))) & "' As Belge_User "

        SQL = SQL & " FROM " + KUL.tfrm + "cari LEFT OUTER JOIN"
        SQL = SQL & " tbl_user tbl_user_1 ON " + KUL.tfrm + "cari.a_muser = tbl_user_1.a_id LEFT OUTER JOIN"
        SQL = SQL & " tbl_user ON " + KUL.tfrm + "cari.a_cuser = tbl_user.a_id"

        Select Case ComboBox6.Text

            Case Sozlukde_Bul("Ekleme Tarihi", L_LISAN)
                SQL = SQL & " WHERE (" + KUL.tfrm + "cari.a_cdate BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
                If K_Combo.SelectedIndex <> 0 Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_cuser = " & Val(Trim(Mid(Me.K_Combo.Text, 200, 10))) & ")"

            Case Sozlukde_Bul("Düzeltme Tarihi", L_LISAN)
                SQL = SQL & " WHERE (" + KUL.tfrm + "cari.a_mdate BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
                If K_Combo.SelectedIndex <> 0 Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_muser = " & Val(Trim(Mid(Me.K_Combo.Text, 200, 10))) & ")"

            ' When ComboBox6 matches neither date option, no date filter is applied, and the
            ' always-true condition keeps the later AND valid.
            Case Else
                SQL = SQL & " WHERE (" + KUL.tfrm + "cari.a_id > 0 )"

        End Select
        If ComboBox1.Text <> Sozlukde_Bul("Tüm Hesap Türleri", L_LISAN) Then SQL = SQL & "  AND (" + KUL.tfrm + "cari.a_htur = N'" & SQL_Temiz(Me.ComboBox1.Text) & "')"

        SQL = SQL & " ORDER BY " + KUL.tfrm + "cari.a_adi"

        FARE(Me, 0)
        TBL = SQL_TABLO(SQL, "VERI", True, True, True)

        Dim track1 As New FR_Goster
        ' The viewer receives the finished table in R_VERI with an empty R_SQL, so it displays
        ' this data rather than running its own query.
        track1.R_TUR = "DATA" : track1.R_DOSYA = "r_caribil.frx" : track1.R_VERI = TBL
        track1.R_SQL = ""
        track1.MdiParent = genel.F_ANA
        track1.Show()


        FARE(Me, 0)
        Ttextbox1.Focus()
        Button2.Enabled = True

        Return

    End Sub

    ''' <summary>
    ''' For each selected grid row, adds one tbl_smsgon entry tagged with the current KUL.KOD. A row
    ''' is skipped if its mobile number, name or code is empty.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim K As Integer = 0
        Dim ADI As String = ""
        Dim Tel As String = ""
        Dim ID As String = ""
        Dim SQL As String = ""


        For K = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(K).Selected = True Then
                ' Continue For skips the INSERT for this row. Values left over from an earlier row
                ' are never used, because all three are reassigned before the next INSERT.
                If NULA(XGrid1, K, "a_fgsm") <> "" Then Tel = NULA(XGrid1, K, "a_fgsm") Else Continue For
                If NULA(XGrid1, K, "a_adi") <> "" Then ADI = NULA(XGrid1, K, "a_adi") Else Continue For
                If NULA(XGrid1, K, "a_kod") <> "" Then ID = NULA(XGrid1, K, "a_kod") Else Continue For

                SQL = ""
                SQL = "INSERT INTO tbl_smsgon"
                SQL = SQL & " (a_kulid, a_kod, a_adi, a_gsm)"
                SQL = SQL & " VALUES (" & Val(KUL.KOD) & ", N'" & SQL_Temiz(ID) & "', N'" & SQL_Temiz(ADI) & "', N'" & SQL_Temiz(Tel) & "')"

                SQL_KOS(SQL)

            End If
        Next K

        ' This message is shown after the loop even when no row qualified.
        SORU("Dikkat!!!", "Mesajlar Oluşturuldu!!SMS Modülünden gönderebilirsiniz.", "T")

    End Sub

    ''' <summary>
    ''' Selects or clears every grid row; Button15 and Button16 call these before the SMS and
    ''' bulk-update actions.
    ''' </summary>
    Public Sub T_Sec()
        Me.XGrid1.GridView1.SelectAll()
    End Sub
    Public Sub T_Secme()
        Me.XGrid1.GridView1.ClearSelection()
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        T_Sec()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        T_Secme()
    End Sub

    ''' <summary>
    ''' Sets a_htur to the text of ComboBox3 on every selected row after the user confirms. ADET
    ''' counts only the statements for which SQL_KOS returned True.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim SQL As String
        Dim K As Integer = 0
        Dim ADET As Long = 0

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then ComboBox3.Focus() : Exit Sub
        FARE(Me, 1)

        For K = 0 To XGrid1.Rows.Count - 1

            If XGrid1.Rows(K).Selected = True Then

                SQL = ""
                SQL = "Update " + KUL.tfrm + "cari "
                SQL = SQL & " SET "
                SQL = SQL & " a_htur = N'" & SQL_Temiz(Me.ComboBox3.Text) & "' "
                ' Rows are matched by a_kod, so every cari row sharing that code is changed by one
                ' statement, and ADET still counts it once.
                SQL = SQL & " WHERE(a_kod = N'" & SQL_Temiz(NULA(XGrid1, K, "a_kod")) & "')"
                If SQL_KOS(SQL, False) = True Then ADET = ADET + 1

            End If
        Next K
        FARE(Me, 0)

        SORU("Uyarı", Sozlukde_Bul("Toplu Güncelleme tamamlandı ", L_LISAN) & CStr(ADET) & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        ComboBox3.Focus()
        ' Reruns the list query so the grid and the count reflect the updated values. The current
        ' filters are reused.
        Button1_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Works the same way as Button4_Click, but writes the text of ComboBox4 into a_hgrp.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim SQL As String
        Dim K As Integer = 0
        Dim ADET As Long = 0

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then ComboBox4.Focus() : Exit Sub
        FARE(Me, 1)

        For K = 0 To XGrid1.Rows.Count - 1

            If XGrid1.Rows(K).Selected = True Then

                SQL = ""
                SQL = "Update " + KUL.tfrm + "cari "
                SQL = SQL & " SET "
                SQL = SQL & " a_hgrp = N'" & SQL_Temiz(Me.ComboBox4.Text) & "' "
                SQL = SQL & " WHERE(a_kod = N'" & SQL_Temiz(NULA(XGrid1, K, "a_kod")) & "')"
                If SQL_KOS(SQL, False) = True Then ADET = ADET + 1

            End If
        Next K
        FARE(Me, 0)

        SORU("Uyarı", Sozlukde_Bul("Toplu Güncelleme tamamlandı ", L_LISAN) & CStr(ADET) & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        ComboBox4.Focus()
        Button1_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Works the same way as Button4_Click, but writes a numeric salesperson ID into a_perid.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim SQL As String
        Dim K As Integer = 0
        Dim ADET As Long = 0

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then ComboBox7.Focus() : Exit Sub
        FARE(Me, 1)

        For K = 0 To XGrid1.Rows.Count - 1

            If XGrid1.Rows(K).Selected = True Then

                SQL = ""
                SQL = "Update " + KUL.tfrm + "cari "
                SQL = SQL & " SET "
                ' The ID is read from characters 101 to 110 of ComboBox7, as in the ComboBox5
                ' filter. If that slice holds no digits, Val returns 0, and 0 is written.
                SQL = SQL & " a_perid = " & Val(Trim(Mid(Me.ComboBox7.Text, 101, 10))) & " "
                SQL = SQL & " WHERE(a_kod = N'" & SQL_Temiz(NULA(XGrid1, K, "a_kod")) & "')"
                If SQL_KOS(SQL, False) = True Then ADET = ADET + 1

            End If
        Next K
        FARE(Me, 0)

        SORU("Uyarı", Sozlukde_Bul("Toplu Güncelleme tamamlandı ", L_LISAN) & CStr(ADET) & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        ComboBox7.Focus()
        Button1_Click(sender, e)

    End Sub

End Class
