' Saves the user card on the KULLANICI form into tbl_user and into its per-firm tables tbl_userfrm
' and tbl_userfy. B_KAYIT_Click first requires code, name and password, then uses KKON's text to
' choose an insert or an update of tbl_user. For a new user the id comes from MAX_Kullanici, and
' for an existing one it comes from K_ID. Both branches then replace the user's tbl_userfrm row
' for the current firm KUL.FIRMA, and all of the user's tbl_userfy rows, from the selection in
' ListBox1. Every statement is built as text, with strings passed through SqlMetin into N'...'
' literals, numbers through Val, and reference ids read from the text boxes' Tag.
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports eyaz.eyazdll4

Partial Public Class KULLANICI
    Inherits Form

#Region "KAYIT"
    ''' <summary>
    ''' Doubles each single quote so the value stays inside its N'...' literal: it's becomes it''s.
    ''' </summary>
    Private Shared Function SqlMetin(ByVal deger As String) As String
        Return Replace(deger, "'", "''")
    End Function

    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim i_max As Double = 0
        Dim k_k As Integer = 0

        ' Code, name and password are checked in that order, and each failure focuses its box and
        ' stops before any SQL runs.
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesi boş olmamalıdır.", "T")
            TextBox1.Focus()

            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "İsim hanesi boş olmamalıdır.", "T")
            TextBox2.Focus()

            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" Then
            SORU("Uyarı", "Boş şifre verilemez", "T")
            TextBox3.Focus()

            Exit Sub
        End If

        ' KKON's text picks the branch; text matching neither the new nor the old record state
        ' saves nothing.
        If KKON.Text = X_YENI_KAYIT Then

            SQL = ""
            SQL = "SELECT a_id, a_kod, a_adi, a_sifre"
            SQL = SQL & " FROM tbl_user"
            SQL = SQL & " WHERE a_kod = N'" & SqlMetin(TextBox1.Text) & "'"

            DT = SQL_TABLO(SQL, "T", False, False, False)

            ' Any existing row with this code stops the insert, since no row is being edited yet.
            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            End If
            'max ID
            i_max = MAX_Kullanici()
            'Kayıt
            SQL = ""
            ' INSERT ... SELECT matches values to columns by position; the "as" names below are
            ' only labels, so adding a column means adding its value at the same place in the
            ' list.
            SQL = "INSERT INTO tbl_user(a_id, a_kod, a_adi, a_sifre, a_depoid, a_kasaid, a_bankaid, a_tipi, a_rip, a_onay, a_uyar, a_silme, a_sfiyon, a_sfbseri,"
            SQL = SQL & "  a_sfbno, a_sibseri, a_sibno, a_prnbas, a_prnson, a_iisk, a_ikdv, a_ifiyat, a_fisk, a_fkdv, a_ffiyat, a_bbkod, "
            SQL = SQL & " a_afbseri, a_afbno , a_sekler, a_sduzelt, a_ssiler, a_cekler, a_cduzelt, a_csiler, "
            SQL = SQL & " a_perid, a_frmdiz, a_otoyedek, a_yedekfiyat, a_grpid, a_sube_id, a_firma_id, a_tebseri, a_tebno, a_sipseri, a_sipbno, a_aifbseri, a_aiffbno, a_akpas)"
            SQL = SQL & " Select " & i_max & " as a_id,"
            SQL = SQL & " N'" & SqlMetin(TextBox1.Text) & "' as a_kod, "
            SQL = SQL & " N'" & SqlMetin(TextBox2.Text) & "' as a_adi, "
            SQL = SQL & " N'" & SqlMetin(TextBox3.Text) & "' as a_sire,"
            ' Here the depot, cash box and bank Tags go in as N'...' literals; the tbl_userfrm
            ' insert and the update pass the same Tags through Val.
            SQL = SQL & " N'" & TextBox4.Tag & "' as a_depoid,"
            SQL = SQL & " N'" & TextBox5.Tag & "' as a_kasaid,"
            SQL = SQL & " N'" & TextBox6.Tag & "' as a_bankaid,"
            SQL = SQL & " N'" & SqlMetin(ComboBox1.Text) & "' as a_tipi,"
            SQL = SQL & " N'" & SqlMetin(TextBox7.Text) & "' as a_rip,"
            SQL = SQL & " N'" & SqlMetin(ComboBox2.Text) & "' as a_onay,"
            SQL = SQL & " N'" & SqlMetin(ComboBox3.Text) & "' as a_uyar,"
            SQL = SQL & " N'" & SqlMetin(ComboBox4.Text) & "' as a_silme,"

            ' Stored index is one less than the combo's for any selection after the first: index 3
            ' stores 2 and index 1 stores 0, while index 0 stores 0 and no selection (-1) stores
            ' -1. The tbl_userfrm insert and the update repeat this mapping.
            If ComboBox5.SelectedIndex > 0 Then
                SQL = SQL & " " & ComboBox5.SelectedIndex - 1 & " as a_sfiyon,"
            Else
                SQL = SQL & " " & ComboBox5.SelectedIndex & " as a_sfiyon,"
            End If

            SQL = SQL & " N'" & SqlMetin(TextBox8.Text) & "' as a_sfbseri,"
            ' Val turns the box text into a number, so an empty box gives 0 and "12a" gives 12.
            SQL = SQL & "  " & Val(TextBox9.Text) & " as a_sfbno,"
            SQL = SQL & " N'" & SqlMetin(TextBox10.Text) & "' as a_sibseri,"
            SQL = SQL & "  " & Val(TextBox11.Text) & " as a_sibno,"
            SQL = SQL & "  N'" & SqlMetin(TextBox12.Text) & "' as a_prnbas,"
            SQL = SQL & "  N'" & SqlMetin(ComboBox6.Text) & "' as a_prnson, "
            SQL = SQL & " N'" & SqlMetin(ComboBox7.Text) & "' as a_iisk,"
            SQL = SQL & " N'" & SqlMetin(ComboBox8.Text) & "' as a_ikdv,"
            SQL = SQL & " N'" & SqlMetin(ComboBox9.Text) & "' as a_ifiyat,"
            SQL = SQL & " N'" & SqlMetin(ComboBox10.Text) & "' as a_fisk,"
            SQL = SQL & " N'" & SqlMetin(ComboBox11.Text) & "' as a_fkdv,"
            SQL = SQL & " N'" & SqlMetin(ComboBox12.Text) & "' as a_ffiyat, "
            SQL = SQL & " N'" & SqlMetin(TextBox13.Text) & "' as a_bbkod, "
            SQL = SQL & " N'" & SqlMetin(TextBox14.Text) & "' as a_afbseri,"
            SQL = SQL & "  " & Val(TextBox15.Text) & " as a_afbno, "
            SQL = SQL & " N'" & SqlMetin(ComboBox13.Text) & "' as a_sekler,"
            SQL = SQL & " N'" & SqlMetin(ComboBox14.Text) & "' as a_sduzelt,"
            SQL = SQL & " N'" & SqlMetin(ComboBox15.Text) & "' as a_ssiler,"
            SQL = SQL & " N'" & SqlMetin(ComboBox16.Text) & "' as a_cekler,"
            SQL = SQL & " N'" & SqlMetin(ComboBox17.Text) & "' as a_cduzelt,"
            SQL = SQL & " N'" & SqlMetin(ComboBox18.Text) & "' as a_csiler, "
            ' Staff, group, branch and firm ids come from the boxes' Tag, not from their visible
            ' text.
            SQL = SQL & "  " & Val(TextBox16.Tag) & " as a_perid, "
            SQL = SQL & " N'" & SqlMetin(ComboBox19.Text) & "' as a_frmdiz, "
            SQL = SQL & " N'" & SqlMetin(ComboBox20.Text) & "' as a_otoyedek, "
            SQL = SQL & " N'" & SqlMetin(ComboBox21.Text) & "' as a_yedekfiyat, "
            SQL = SQL & "  " & Val(TextBox19.Tag) & " as a_grpid, "
            SQL = SQL & "  " & Val(TextBox20.Tag) & " as a_sube_id, "
            SQL = SQL & "  " & Val(T_Gs.Tag) & " as a_firma_id, "
            SQL = SQL & " N'" & SqlMetin(TextBox28.Text) & "' as a_tebseri,"
            SQL = SQL & "  " & Val(TextBox27.Text) & " as a_tebno,"
            SQL = SQL & " N'" & SqlMetin(TextBox30.Text) & "' as a_sipseri,"
            SQL = SQL & "  " & Val(TextBox29.Text) & " as a_sipbno, "
            SQL = SQL & " N'" & SqlMetin(TextBox32.Text) & "' as a_aifbseri,"
            SQL = SQL & "  " & Val(TextBox31.Text) & " as a_aiffbno, "
            SQL = SQL & " N'" & SqlMetin(ComboBox29.Text) & "' as a_akpas"
            ' In this branch only the tbl_user insert's result is tested: on failure the method
            ' stops with KKON still new, and the later statements are run without checking their
            ' results.
            If SQL_KOS(SQL, False) = True Then

                ' The raw combo index is kept here, not the shifted value written to a_sfiyon.
                KUL.PRM_SFiyon = ComboBox5.SelectedIndex

                SQL = ""
                ' Delete-then-insert replaces the user's row for the current firm only; rows for
                ' other firms stay as they are.
                SQL = "DELETE FROM tbl_userfrm"
                SQL = SQL & " WHERE (a_userid = " & i_max & ") AND (a_firma = " & Val(KUL.FIRMA) & ")"
                SQL_KOS(SQL, False)

                SQL = ""
                SQL = "INSERT INTO tbl_userfrm"
                SQL = SQL & " (a_userid, a_firma, a_depoid, a_kasaid, a_bankaid, a_perid, "
                ' Beyond the tbl_user settings this row also takes a_onaylar (ComboBox26),
                ' a_degdepo to a_degtari (ComboBox22 to 25), a_sfisbno (TextBox17), a_sfisseri
                ' (TextBox18), a_sube_id (TextBox20.Tag), a_degsube (ComboBox27) and a_degdevir
                ' (ComboBox28), in that order in the values below.
                SQL = SQL & " a_onay, a_onaylar, a_uyar, a_silme, a_sfiyon, a_sfbseri, a_sfbno, a_sibseri, a_sibno, a_prnbas, a_prnson, a_iisk, a_ikdv, a_ifiyat, a_fisk, a_fkdv, a_ffiyat, a_bbkod, a_afbseri, a_afbno , a_sekler, a_sduzelt, a_ssiler, a_cekler, a_cduzelt, a_csiler, a_frmdiz, a_otoyedek, a_yedekfiyat, "
                SQL = SQL & " a_degdepo, a_degkasa, a_degbank, a_degtari,a_sfisbno,a_sfisseri, a_sube_id, a_degsube, a_degdevir, a_tebseri, a_tebno , a_sipseri, a_sipbno, a_aifbseri, a_aiffbno)"
                SQL = SQL & " VALUES(" & i_max & ", " & Val(KUL.FIRMA) & ", " & Val(TextBox4.Tag) & ", " & Val(TextBox5.Tag) & ", " & Val(TextBox6.Tag) & " , " & Val(TextBox16.Tag) & " , "
                SQL = SQL & " N'" & SqlMetin(ComboBox2.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox26.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox3.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox4.Text) & "' ,"
                If ComboBox5.SelectedIndex > 0 Then
                    SQL = SQL & " " & ComboBox5.SelectedIndex - 1 & " ,"
                Else
                    SQL = SQL & " " & ComboBox5.SelectedIndex & " ,"
                End If
                SQL = SQL & " N'" & SqlMetin(TextBox8.Text) & "' ,"
                SQL = SQL & "  " & Val(TextBox9.Text) & " ,"
                SQL = SQL & " N'" & SqlMetin(TextBox10.Text) & "' ,"
                SQL = SQL & "  " & Val(TextBox11.Text) & " ,"
                SQL = SQL & "  N'" & SqlMetin(TextBox12.Text) & "' ,"
                SQL = SQL & "  N'" & SqlMetin(ComboBox6.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox7.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox8.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox9.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox10.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox11.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox12.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(TextBox13.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(TextBox14.Text) & "' ,"
                SQL = SQL & "  " & Val(TextBox15.Text) & " , "
                SQL = SQL & " N'" & SqlMetin(ComboBox13.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox14.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox15.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox16.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox17.Text) & "' ,"
                SQL = SQL & " N'" & SqlMetin(ComboBox18.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox19.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox20.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox21.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox22.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox23.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox24.Text) & "' , "
                SQL = SQL & " N'" & SqlMetin(ComboBox25.Text) & "',"
                SQL = SQL & " " & Val(TextBox17.Text) & ", "
                SQL = SQL & " N'" & SqlMetin(TextBox18.Text) & "',  "
                SQL = SQL & " " & Val(TextBox20.Tag) & ", "
                SQL = SQL & " N'" & SqlMetin(ComboBox27.Text) & "', "
                SQL = SQL & " N'" & SqlMetin(ComboBox28.Text) & "', "
                SQL = SQL & " N'" & SqlMetin(TextBox28.Text) & "' ,"
                SQL = SQL & "  " & Val(TextBox27.Text) & " ,"
                SQL = SQL & " N'" & SqlMetin(TextBox30.Text) & "' ,"
                SQL = SQL & "  " & Val(TextBox29.Text) & ", "
                SQL = SQL & " N'" & SqlMetin(TextBox32.Text) & "' ,"
                SQL = SQL & "  " & Val(TextBox31.Text) & " "
                SQL = SQL & ")"
                SQL_KOS(SQL, True)

                SQL = ""
                ' All of the user's tbl_userfy rows are removed, whatever their firm, and then one
                ' row is added for each selected list item.
                SQL = "DELETE FROM tbl_userfy"
                SQL = SQL & " WHERE a_userid = " & i_max & ""

                SQL_KOS(SQL, False)



                For k_k = 0 To ListBox1.Items.Count - 1
                    If ListBox1.GetSelected(k_k) = True Then

                        SQL = ""
                        SQL = "INSERT INTO tbl_userfy (a_userid, a_firma)"
                        ' The firm number is read from the item's text starting at character 80
                        ' (Mid counts from 1, and the length Len just takes the rest), and Val
                        ' stops at the first non-numeric character, so each item must carry its
                        ' number at that position.
                        SQL = SQL & " VALUES(" & i_max & ", " & Val(Mid(ListBox1.Items(k_k), 80, Len(ListBox1.Items(k_k)))) & ")"

                        SQL_KOS(SQL, False)

                    End If
                Next k_k
            Else
                Exit Sub
            End If
            ' Switching KKON to the old-record state and storing the new id in K_ID makes the next
            ' save an update of this row rather than a second insert.
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            'son kayıt idsini label içine aldık
            K_ID.Text = i_max
            SORU("Bilgi", "Kayıt Eklendi.", "T")

            ' Raises B_BUL's click after the success message, with the saved code still in
            ' TextBox1.
            B_BUL.PerformClick()
            TextBox1.Focus()

            Exit Sub
        End If

        If KKON.Text = X_ESKI_KAYIT Then

            SQL = "SELECT a_id, a_kod"
            SQL = SQL & " FROM tbl_user"
            ' The code must be unique among rows other than this one, so keeping the same code is
            ' allowed.
            SQL = SQL & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & SqlMetin(TextBox1.Text) & "'"
            DT = SQL_TABLO(SQL, "T", False, False, False)
            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            End If

            SQL = ""
            ' Sets every tbl_user column the insert writes except a_id, keyed by K_ID.
            SQL = "UPDATE tbl_user "
            SQL = SQL & " SET "
            SQL = SQL & " a_kod   = N'" & SqlMetin(TextBox1.Text) & "',"
            SQL = SQL & " a_adi   = N'" & SqlMetin(TextBox2.Text) & "',"
            SQL = SQL & " a_sifre = N'" & SqlMetin(TextBox3.Text) & "',"
            SQL = SQL & " a_tipi  = N'" & SqlMetin(ComboBox1.Text) & "' ,"
            SQL = SQL & " a_rip   = N'" & SqlMetin(TextBox7.Text) & "' ,"
            SQL = SQL & " a_onay  = N'" & SqlMetin(ComboBox2.Text) & "' ,"
            SQL = SQL & " a_uyar  = N'" & SqlMetin(ComboBox3.Text) & "' ,"
            SQL = SQL & " a_silme = N'" & SqlMetin(ComboBox4.Text) & "' ,"

            SQL = SQL & " a_otoyedek   = N'" & SqlMetin(ComboBox20.Text) & "' ,"
            SQL = SQL & " a_yedekfiyat = N'" & SqlMetin(ComboBox21.Text) & "' ,"


            SQL = SQL & " a_iisk = N'" & SqlMetin(ComboBox7.Text) & "' ,"
            SQL = SQL & " a_ikdv = N'" & SqlMetin(ComboBox8.Text) & "' ,"
            SQL = SQL & " a_ifiyat = N'" & SqlMetin(ComboBox9.Text) & "' ,"
            SQL = SQL & " a_fisk = N'" & SqlMetin(ComboBox10.Text) & "' ,"
            SQL = SQL & " a_fkdv = N'" & SqlMetin(ComboBox11.Text) & "' ,"
            SQL = SQL & " a_ffiyat = N'" & SqlMetin(ComboBox12.Text) & "' ,"

            SQL = SQL & " a_akpas  = N'" & SqlMetin(ComboBox29.Text) & "',"

            SQL = SQL & " a_sekler  = N'" & SqlMetin(ComboBox13.Text) & "' ,"
            SQL = SQL & " a_sduzelt = N'" & SqlMetin(ComboBox14.Text) & "' ,"
            SQL = SQL & " a_ssiler  = N'" & SqlMetin(ComboBox15.Text) & "' ,"
            SQL = SQL & " a_cekler  = N'" & SqlMetin(ComboBox16.Text) & "' ,"
            SQL = SQL & " a_cduzelt = N'" & SqlMetin(ComboBox17.Text) & "' ,"
            SQL = SQL & " a_csiler  = N'" & SqlMetin(ComboBox18.Text) & "' ,"
            SQL = SQL & " a_frmdiz  = N'" & SqlMetin(ComboBox19.Text) & "' ,"

            SQL = SQL & " a_perid   = " & Val(TextBox16.Tag) & " , "
            SQL = SQL & " a_grpid   = " & Val(TextBox19.Tag) & " , "

            SQL = SQL & " a_bbkod = N'" & SqlMetin(TextBox13.Text) & "' ,"
            If ComboBox5.SelectedIndex > 0 Then
                SQL = SQL & " a_sfiyon =" & ComboBox5.SelectedIndex - 1 & " ,"
            Else
                SQL = SQL & " a_sfiyon =" & ComboBox5.SelectedIndex & " ,"
            End If
            SQL = SQL & " a_sfbseri = N'" & SqlMetin(TextBox8.Text) & "' ,"
            SQL = SQL & " a_sfbno =  " & Val(TextBox9.Text) & " ,"
            SQL = SQL & " a_sibseri = N'" & SqlMetin(TextBox10.Text) & "' ,"
            SQL = SQL & " a_sibno = " & Val(TextBox11.Text) & " ,"
            SQL = SQL & " a_afbseri = N'" & SqlMetin(TextBox14.Text) & "' ,"
            SQL = SQL & " a_afbno =  " & Val(TextBox15.Text) & " ,"
            SQL = SQL & " a_tebseri = N'" & SqlMetin(TextBox28.Text) & "' ,"
            SQL = SQL & " a_tebno   =  " & Val(TextBox27.Text) & " , "
            SQL = SQL & " a_prnbas = N'" & SqlMetin(TextBox12.Text) & "' ,"
            SQL = SQL & " a_prnson = N'" & SqlMetin(ComboBox6.Text) & "' ,"
            SQL = SQL & " a_firma_id =  " & Val(T_Gs.Tag) & " , "
            SQL = SQL & " a_sube_id = " & Val(TextBox20.Tag) & ","
            SQL = SQL & " a_depoid  = " & Val(TextBox4.Tag) & " ,"
            SQL = SQL & " a_kasaid  = " & Val(TextBox5.Tag) & " ,"
            SQL = SQL & " a_bankaid = " & Val(TextBox6.Tag) & " ,"

            SQL = SQL & " a_sipseri = N'" & SqlMetin(TextBox30.Text) & "' ,"
            SQL = SQL & " a_sipbno  = " & Val(TextBox29.Text) & ", "
            SQL = SQL & " a_aifbseri = N'" & SqlMetin(TextBox32.Text) & "' ,"
            SQL = SQL & " a_aiffbno  = " & Val(TextBox31.Text) & " "
            SQL = SQL & " WHERE tbl_user.a_id = " & Val(K_ID.Text) & ""

            ' Each statement from here to the tbl_userfrm insert is checked, and a failure stops
            ' the method without the success message; the tbl_userfy statements that follow are
            ' not checked.
            If SQL_KOS(SQL, False) = False Then Exit Sub

            KUL.PRM_SFiyon = ComboBox5.SelectedIndex

            SQL = ""
            SQL = "DELETE FROM tbl_userfrm"
            SQL = SQL & " WHERE (a_userid = " & Val(K_ID.Text) & ") AND (a_firma = " & Val(KUL.FIRMA) & ")"
            If SQL_KOS(SQL, False) = False Then Exit Sub

            SQL = ""
            SQL = "INSERT INTO tbl_userfrm"
            SQL = SQL & " (a_userid, a_firma, a_depoid, a_kasaid, a_bankaid, a_perid, "
            SQL = SQL & " a_onay, a_onaylar, a_uyar, a_silme, a_sfiyon, a_sfbseri, a_sfbno, a_sibseri, a_sibno, a_prnbas, a_prnson, a_iisk, a_ikdv, a_ifiyat, a_fisk, a_fkdv, a_ffiyat, a_bbkod, a_afbseri, a_afbno , a_sekler, a_sduzelt, a_ssiler, a_cekler, a_cduzelt, a_csiler, a_frmdiz, a_otoyedek, a_yedekfiyat, "
            SQL = SQL & " a_degdepo, a_degkasa, a_degbank, a_degtari ,a_sfisbno,a_sfisseri, a_sube_id, a_degsube, a_degdevir, a_tebseri, a_tebno, a_sipseri, a_sipbno, a_aifbseri, a_aiffbno )"
            ' Same values and column order as the insert branch, with the user id taken from K_ID
            ' instead of the new id.
            SQL = SQL & " VALUES(" & Val(K_ID.Text) & ", " & Val(KUL.FIRMA) & ", " & Val(TextBox4.Tag) & ", " & Val(TextBox5.Tag) & ", " & Val(TextBox6.Tag) & " , " & Val(TextBox16.Tag) & " , "
            SQL = SQL & " N'" & SqlMetin(ComboBox2.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox26.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox3.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox4.Text) & "' ,"
            If ComboBox5.SelectedIndex > 0 Then
                SQL = SQL & " " & ComboBox5.SelectedIndex - 1 & " ,"
            Else
                SQL = SQL & " " & ComboBox5.SelectedIndex & " ,"
            End If
            SQL = SQL & " N'" & SqlMetin(TextBox8.Text) & "' ,"
            SQL = SQL & "  " & Val(TextBox9.Text) & " ,"
            SQL = SQL & " N'" & SqlMetin(TextBox10.Text) & "' ,"
            SQL = SQL & "  " & Val(TextBox11.Text) & " ,"
            SQL = SQL & " N'" & SqlMetin(TextBox12.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox6.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox7.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox8.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox9.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox10.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox11.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox12.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(TextBox13.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(TextBox14.Text) & "' ,"
            SQL = SQL & "  " & Val(TextBox15.Text) & " , "
            SQL = SQL & " N'" & SqlMetin(ComboBox13.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox14.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox15.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox16.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox17.Text) & "' ,"
            SQL = SQL & " N'" & SqlMetin(ComboBox18.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox19.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox20.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox21.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox22.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox23.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox24.Text) & "' , "
            SQL = SQL & " N'" & SqlMetin(ComboBox25.Text) & "' , "
            SQL = SQL & " " & Val(TextBox17.Text) & ", "
            SQL = SQL & " N'" & SqlMetin(TextBox18.Text) & "',  "
            SQL = SQL & " " & Val(TextBox20.Tag) & ", "
            SQL = SQL & " N'" & SqlMetin(ComboBox27.Text) & "', "
            SQL = SQL & " N'" & SqlMetin(ComboBox28.Text) & "', "
            SQL = SQL & " N'" & SqlMetin(TextBox28.Text) & "' ,"
            SQL = SQL & "  " & Val(TextBox27.Text) & " ,"
            SQL = SQL & " N'" & SqlMetin(TextBox30.Text) & "' ,"
            SQL = SQL & "  " & Val(TextBox29.Text) & ", "
            SQL = SQL & " N'" & SqlMetin(TextBox32.Text) & "' ,"
            SQL = SQL & "  " & Val(TextBox31.Text) & " "
            SQL = SQL & ")"
            If SQL_KOS(SQL, True) = False Then Exit Sub

            SQL = ""
            SQL = "DELETE FROM tbl_userfy"
            SQL = SQL & " WHERE a_userid = " & Val(K_ID.Text) & ""
            SQL_KOS(SQL, False)

            For k_k = 0 To ListBox1.Items.Count - 1

                If ListBox1.GetSelected(k_k) = True Then

                    SQL = ""
                    SQL = "INSERT INTO tbl_userfy (a_userid, a_firma)"
                    SQL = SQL & " VALUES(" & Val(K_ID.Text) & ", " & Val(Mid(ListBox1.Items(k_k), 80, Len(ListBox1.Items(k_k)))) & ")"

                    SQL_KOS(SQL, False)

                End If
            Next k_k

            ' KKON and the entries stay as they are, so a further save updates the same row again.
            SORU("Bilgi", "Kayıt Güncellendi.", "T")

            TextBox1.Focus()
            Exit Sub
        End If

    End Sub
#End Region

End Class
