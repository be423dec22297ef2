' Runs a stock search: it builds one SELECT over the stock table (prefixed by eyaz.KUL.tfrm)
' joined to publisher, author and two copies of the user table, from whichever filter controls are
' set, and binds the result to XGrid1. Each active filter adds one parenthesised condition to
' Filtre1, with AND in front once Filtre1 already holds text, so the order of the blocks changes
' only the order of the conditions. The filter text is stored in Button1.Tag, and the search stops
' with a warning when no filter produced any text. After loading, a Boolean a_sec column is added,
' and when parameter 112 is 1 a second query per row fills ten account-name columns that the main
' query only reserved. The caption and Label30 then show the row count.
Partial Public Class FIYAT_DUZELT
    Inherits Form

    ''' <summary>
    ''' Doubles every single quote so the value stays one string literal between N'...' quotes; for
    ''' example O'Neil becomes O''Neil. The % and _ characters are left as they are, so they still
    ''' act as wildcards inside LIKE.
    ''' </summary>
    Private Shared Function SqlKacis(ByVal Deger As String) As String
        Return Replace(Deger, "'", "''")
    End Function

    ''' <summary>
    ''' Builds the SELECT list, then Filtre1 from the form's controls, then the ORDER BY, and then
    ''' loads and binds the rows. It exits early in two places: when the document-type filter is on
    ''' with no types selected, and when no condition was produced at all.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Sorgu1 As String = ""
        Dim Filtre1 As String = ""
        Dim Filtre2 As String = ""
        Dim tablo1 As New DataTable
        Dim Veri1 As String = ""
        Dim Veri2 As String = ""
        Dim Veri3 As String = ""
        Dim Veri4 As String = ""
        Dim Veri5 As String = ""
        Dim Veri6 As String = ""
        Dim Veri7 As String = ""
        Dim Veri8 As String = ""
        Dim i As Long = 0
        Dim Tab1 As New DataTable
        Dim SYaz2 As Long = 0
        Dim FilBLTUR As String = ""
        Sorgu1 = ""
        ' The constant columns bos (a blank) and sira (0) come first in every row; nothing in this
        ' method changes them.
        Sorgu1 = "SELECT "
        Sorgu1 = Sorgu1 & " ' ' As bos, "
        Sorgu1 = Sorgu1 & " 0 As sira, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_id, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_kod, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_barkod, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_adi, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_birim, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_alkdvor, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_sakdvor, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_afiyat, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_sfiyat, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyat1, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyat2, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyat3, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyat4, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyat5, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyat6, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_okod, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_tplu, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ykasa, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_kalan, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_grup1,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_grup2,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_grup3,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_grup4,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_grup5,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_grup6,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_grup7,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_raf,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_cuser,  "
        ' tbl_user is joined twice, once plainly on a_cuser for the creator's name (a_cname) and
        ' once as Usr on a_muser for the last modifier's name (a_mname), so the two names need
        ' separate aliases.
        Sorgu1 = Sorgu1 & " tbl_user.a_adi As a_cname ,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_cdate,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ctime,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_muser,  "
        Sorgu1 = Sorgu1 & " Usr.a_adi As a_mname ,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_mdate,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_mtime,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_aisk,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_sisk,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_intpfiyat,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_intvfiyat,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_puan,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "yazar.a_adi as YAZADI , "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "yayinevi.a_adi as YAYADI,  "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyisk1, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyisk2, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyisk3, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyisk4, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyisk5, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ofiyisk6, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_barkod, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_1brmbar, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_model, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_marka,"
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_2brmbar,"
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_intpfisk, "
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_intvfisk,"
        ' No ELSE branch, so a_uretim 1 shows eyaz.XL_Evet, 0 shows eyaz.XL_Hayir, and any other
        ' value, NULL included, shows NULL.
        Sorgu1 = Sorgu1 & "   Uretim = CASE " & eyaz.KUL.tfrm & "stok.a_uretim WHEN 1 THEN '" & eyaz.XL_Evet & "' WHEN 0 THEN '" & eyaz.XL_Hayir & "' END, "
        ' These ten empty columns hold the places that the parameter-112 loop later fills with
        ' account names. DataRow.Item throws for a column name the table does not have, so the
        ' loop depends on them being selected here.
        Sorgu1 = Sorgu1 & " '' as a_malimadi,"
        Sorgu1 = Sorgu1 & " '' as a_msatis,"
        Sorgu1 = Sorgu1 & " '' as a_malim_iade,"
        Sorgu1 = Sorgu1 & " '' as a_muretim_girisadi,"
        Sorgu1 = Sorgu1 & " '' as a_mdiger_girisadi,"
        Sorgu1 = Sorgu1 & " '' as a_msarfadi,"
        Sorgu1 = Sorgu1 & " '' as a_mfireadi,"
        Sorgu1 = Sorgu1 & " '' as a_msatis_iadeadi,"
        Sorgu1 = Sorgu1 & " '' as a_mafiyatfarkiadi,"
        Sorgu1 = Sorgu1 & " '' as a_msfiyatfarkiadi,"
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_ykfiydeg,"
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_intyay,"
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_webyay,"
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_int_sfiyat,"
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_int_pfiyat,"
        ' The last column has no trailing comma because FROM follows directly.
        Sorgu1 = Sorgu1 & " " & eyaz.KUL.tfrm & "stok.a_baskiyili"
        Sorgu1 = Sorgu1 & " FROM " & eyaz.KUL.tfrm & "stok "
        ' The outer joins keep stock rows that have no publisher, author or user; those name
        ' columns come back NULL.
        Sorgu1 = Sorgu1 & " LEFT OUTER JOIN " & eyaz.KUL.tfrm & "yayinevi ON " & eyaz.KUL.tfrm & "stok.a_yayinevi = " & eyaz.KUL.tfrm & "yayinevi.a_id "
        Sorgu1 = Sorgu1 & " LEFT OUTER JOIN " & eyaz.KUL.tfrm & "yazar ON " & eyaz.KUL.tfrm & "stok.a_yazar = " & eyaz.KUL.tfrm & "yazar.a_id"
        Sorgu1 = Sorgu1 & " LEFT OUTER JOIN tbl_user ON " & eyaz.KUL.tfrm & "stok.a_cuser = tbl_user.a_id "
        Sorgu1 = Sorgu1 & " LEFT OUTER JOIN tbl_user As Usr ON " & eyaz.KUL.tfrm & "stok.a_muser = Usr.a_id "
        ' WHERE is always appended, so the empty-filter check further down has to stop before a
        ' query ending in a bare WHERE is run.
        Sorgu1 = Sorgu1 & " WHERE "
        ' This is the first filter, so it sets Filtre1 directly without testing for an earlier
        ' condition. BETWEEN is inclusive at both ends and compares codes as text.
        If CheckBox1.Checked = True Then
            Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_kod BETWEEN N'" & SqlKacis(TextBox1.Text) & "' AND N'" & SqlKacis(TextBox2.Text) & "') "
        End If
        ' Web-publishing filter. "Tümü" and any unlisted combo text add nothing. "Pasif" counts
        ' NULL as not published as well as 0.
        If CheckBox25.Checked = True Then
            If Filtre1 = "" Then
                Select Case ComboBox20.Text
                    Case "Tümü"
                    Case "Aktif"
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_webyay = 1) "
                    Case "Pasif"
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_webyay = 0 or " & eyaz.KUL.tfrm & "stok.a_webyay IS NULL) "
                End Select
            Else
                Select Case ComboBox20.Text
                    Case "Tümü"
                    Case "Aktif"
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_webyay = 1) "
                    Case "Pasif"
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_webyay = 0 or " & eyaz.KUL.tfrm & "stok.a_webyay IS NULL) "
                End Select
            End If
        End If
        ' Same three-way choice as the web filter, applied to a_intyay with ComboBox27.
        If CheckBox26.Checked = True Then
            If Filtre1 = "" Then
                Select Case ComboBox27.Text
                    Case "Tümü"
                    Case "Aktif"
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_intyay = 1) "
                    Case "Pasif"
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_intyay = 0 or " & eyaz.KUL.tfrm & "stok.a_intyay IS NULL) "
                End Select
            Else
                Select Case ComboBox27.Text
                    Case "Tümü"
                    Case "Aktif"
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_intyay = 1) "
                    Case "Pasif"
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_intyay = 0 or " & eyaz.KUL.tfrm & "stok.a_intyay IS NULL) "
                End Select
            End If
        End If
        ' Barcode range: both bounds are inclusive text comparisons, as with the code range.
        If CheckBox2.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_barkod BETWEEN N'" & SqlKacis(TextBox3.Text) & "' AND N'" & SqlKacis(TextBox4.Text) & "') "
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_barkod BETWEEN N'" & SqlKacis(TextBox3.Text) & "' AND N'" & SqlKacis(TextBox4.Text) & "') "
            End If
        End If
        ' Exact match on the a_okod column.
        If CheckBox3.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_okod = N'" & SqlKacis(TextBox5.Text) & "')"
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_okod = N'" & SqlKacis(TextBox5.Text) & "')"
            End If
        End If
        ' Prefix match on the name: TextBox6 "Kit" becomes LIKE N'Kit%'. An empty box matches
        ' every name.
        If CheckBox4.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_adi LIKE N'" & SqlKacis(TextBox6.Text) & "%') "
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_adi LIKE N'" & SqlKacis(TextBox6.Text) & "%') "
            End If
        End If
        ' The condition is on the joined publisher row, so stock with no publisher (NULL after the
        ' outer join) is excluded once this box is ticked. The author filter below behaves the
        ' same way.
        If CheckBox6.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "yayinevi.a_kod = N'" & SqlKacis(TextBox8.Text) & "') "
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "yayinevi.a_kod = N'" & SqlKacis(TextBox8.Text) & "') "
            End If
        End If
        If CheckBox7.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "yazar.a_kod = N'" & SqlKacis(TextBox9.Text) & "') "
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "yazar.a_kod = N'" & SqlKacis(TextBox9.Text) & "') "
            End If
        End If
        ' ComboBox15 picks the discount column, ComboBox16's text is inserted as the comparison
        ' operator, and TNsayi2.D_Deger supplies the number. For example "Satış İskontosu", ">"
        ' and 10 give (…stok.a_sisk > 10). Case texts must match the item text exactly, including
        ' the double spaces in the last two; text that matches no case adds nothing.
        If CheckBox23.Checked = True Then
            Select Case ComboBox15.Text
                Case "Satış İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_sisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_sisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "Alış İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_aisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_aisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "Özel Fiyat (1) İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_ofiyisk1 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_ofiyisk1 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "Özel Fiyat (2) İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_ofiyisk2 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_ofiyisk2 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "Özel Fiyat (3) İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_ofiyisk3 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_ofiyisk3 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "Özel Fiyat (4) İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_ofiyisk4 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_ofiyisk4 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "Özel Fiyat (5) İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_ofiyisk5 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_ofiyisk5 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "Özel Fiyat (6) İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_ofiyisk6 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_ofiyisk6 " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "İntr.Peş.Fiy.  İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_intpfisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_intpfisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
                Case "İntr.Vad.Fiy.  İskontosu"
                    If Filtre1 = "" Then
                        Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_intvfisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    Else
                        Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_intvfisk " & ComboBox16.Text & " " & TNsayi2.D_Deger & ") "
                    End If
            End Select
        End If
        ' Each of the four group levels adds its own condition unless its text equals
        ' eyaz.XL_Tumu. Filtre1 is tested again before each level because an earlier level may
        ' have been skipped: with G1 at Tumu and G2 at "X", the G2 condition becomes the first one
        ' and gets no AND.
        If CheckBox9.Checked = True Then
            If Filtre1 = "" Then
                If SGruplar1.G1.Text <> eyaz.XL_Tumu Then
                    Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_grup1 =N'" & SqlKacis(Trim(SGruplar1.G1.Text)) & "')"
                End If
            Else
                If SGruplar1.G1.Text <> eyaz.XL_Tumu Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_grup1 =N'" & SqlKacis(Trim(SGruplar1.G1.Text)) & "')"
            End If
            If Filtre1 = "" Then
                If SGruplar1.G2.Text <> eyaz.XL_Tumu Then Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_grup2 =N'" & SqlKacis(Trim(SGruplar1.G2.Text)) & "')"

            Else
                If SGruplar1.G2.Text <> eyaz.XL_Tumu Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_grup2 =N'" & SqlKacis(Trim(SGruplar1.G2.Text)) & "')"
            End If
            If Filtre1 = "" Then
                If SGruplar1.G3.Text <> eyaz.XL_Tumu Then Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_grup3 =N'" & SqlKacis(Trim(SGruplar1.G3.Text)) & "')"
            Else
                If SGruplar1.G3.Text <> eyaz.XL_Tumu Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_grup3 =N'" & SqlKacis(Trim(SGruplar1.G3.Text)) & "')"
            End If
            If Filtre1 = "" Then
                If SGruplar1.G4.Text <> eyaz.XL_Tumu Then Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_grup4 =N'" & SqlKacis(Trim(SGruplar1.G4.Text)) & "')"
            Else
                If SGruplar1.G4.Text <> eyaz.XL_Tumu Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_grup4 =N'" & SqlKacis(Trim(SGruplar1.G4.Text)) & "')"
            End If
        End If
        If CheckBox10.Checked = True Then
            ' The combo text is compared with eyaz.Sozlukde_Bul's translation for eyaz.L_LISAN, so
            ' the match follows the form's language. Both bounds pass through eyaz.TTAR.TR2UK
            ' before they are quoted, and the range is inclusive.
            If ComboBox6.Text = eyaz.Sozlukde_Bul("Ekleme Tarihi", eyaz.L_LISAN) Then
                If Filtre1 = "" Then
                    Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_cdate Between N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' and N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "')"
                Else
                    Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_cdate Between N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' and N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "')"
                End If
            End If
            ' Same date range as above, applied to the modification date a_mdate instead of the
            ' creation date.
            If ComboBox6.Text = eyaz.Sozlukde_Bul("Düzeltme Tarihi", eyaz.L_LISAN) Then
                If Filtre1 = "" Then
                    Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_mdate Between N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' and N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "')"
                Else
                    Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_mdate Between N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' and N'" & SqlKacis(eyaz.TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "')"
                End If
            End If
        End If
        ' ComboBox9 picks the price column and ComboBox10 supplies the operator. Val reads only
        ' the leading number of TextBox12, so "12,5" gives 12 and non-numeric text gives 0.
        If CheckBox11.Checked = True Then
            If ComboBox9.Text = eyaz.Sozlukde_Bul("Alış Fiyatı", eyaz.L_LISAN) Then
                Filtre2 = "a_afiyat"
            End If
            If ComboBox9.Text = eyaz.Sozlukde_Bul("Satış Fiyatı", eyaz.L_LISAN) Then
                Filtre2 = "a_sfiyat"
            End If
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok." & Filtre2 & " " & ComboBox10.Text & " " & Val(TextBox12.Text) & ")"
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok." & Filtre2 & " " & ComboBox10.Text & " " & Val(TextBox12.Text) & ")"
            End If
        End If
        ' Compares a_grup5 with the text of Label27, and below a_grup6 with Label28, not with text
        ' boxes.
        If CheckBox15.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_grup5 =N'" & SqlKacis(Label27.Text) & "')"
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_grup5 =N'" & SqlKacis(Label27.Text) & "')"
            End If
        End If
        If CheckBox16.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_grup6 =N'" & SqlKacis(Label28.Text) & "')"
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_grup6 =N'" & SqlKacis(Label28.Text) & "')"
            End If
        End If
        ' The author and publisher ids are taken from the text boxes' Tag values and inserted
        ' unquoted as numbers.
        If CheckBox18.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_yazar =" & TextBox10.Tag & ")"
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_yazar =" & TextBox10.Tag & ")"
            End If
        End If
        If CheckBox19.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_yayinevi =" & TextBox15.Tag & ")"
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_yayinevi =" & TextBox15.Tag & ")"
            End If
        End If
        If CheckBox20.Checked = True Then
            ' The SelectedValue 2 means no production filter; any other value is compared directly
            ' with a_uretim.
            If CB_Uretim1.SelectedValue <> 2 Then
                If Filtre1 = "" Then
                    Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_uretim = " & CB_Uretim1.SelectedValue & ")"
                Else
                    Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_uretim =" & CB_Uretim1.SelectedValue & ")"
                End If
            End If
        End If
        ' Points filter: ComboBox21 supplies the operator and TNsayi1.D_Deger the value, built the
        ' same way as the discount filter.
        If CheckBox21.Checked = True Then
            If Filtre1 = "" Then
                Filtre1 = " (" & eyaz.KUL.tfrm & "stok.a_puan " & ComboBox21.Text & " " & TNsayi1.D_Deger & ")"
            Else
                Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tfrm & "stok.a_puan " & ComboBox21.Text & " " & TNsayi1.D_Deger & ")"
            End If
        End If
        If CheckBox22.Checked = True Then
            ' X_Secilenler("ID") returns the text placed inside IN( ). When it is empty the method
            ' warns and returns here, before Button1.Tag is set, so the Tag keeps the filter from
            ' the previous search.
            FilBLTUR = CbMs1.X_Secilenler("ID")
            If FilBLTUR <> "" Then
                ' The movement tables use the eyaz.KUL.tper prefix, unlike the stock table, which
                ' uses tfrm.
                FilBLTUR = " AND (" & eyaz.KUL.tper & "stkhdet.a_tur IN( " & FilBLTUR & "))"
            Else
                eyaz.SORU("Uyarı", "Belge türleri bulunamıyor", "T")
                CbMs1.Focus()
                Return
            End If
            ' Keeps only stock ids that have movement lines in stkhdet whose header in stkhmas
            ' matches on a_gc, a_tur and a_id, dated between TbTarih2 and TbTarih3 inclusive. The
            ' document number, warehouse and account conditions apply only when set. GROUP BY
            ' lists each stock id once.
            If Filtre1 = "" Then
                Filtre1 = Filtre1 & " " & eyaz.KUL.tfrm & "stok.a_id IN "

                Filtre1 = Filtre1 & " ("

                Filtre1 = Filtre1 & " Select " & eyaz.KUL.tper & "stkhdet.a_stok_id FROM " & eyaz.KUL.tper & "stkhdet "
                Filtre1 = Filtre1 & " INNER JOIN " & eyaz.KUL.tper & "stkhmas ON " & eyaz.KUL.tper & "stkhdet.a_gc = " & eyaz.KUL.tper & "stkhmas.a_gc "
                Filtre1 = Filtre1 & " AND " & eyaz.KUL.tper & "stkhdet.a_tur = " & eyaz.KUL.tper & "stkhmas.a_tur  "
                Filtre1 = Filtre1 & " AND " & eyaz.KUL.tper & "stkhdet.a_id =" & eyaz.KUL.tper & "stkhmas.a_id"
                Filtre1 = Filtre1 & " WHERE  "
                Filtre1 = Filtre1 & " ( " & eyaz.KUL.tper & "stkhdet.a_tarih Between '" & TbTarih2.TarihUk & "' and '" & TbTarih3.TarihUk & "') "
                If TextBox19.Text <> "" Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tper & "stkhmas.a_bno = N'" & SqlKacis(TextBox19.Text) & "')"
                If CbMs2.X_Secilenler("ID") <> "" Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tper & "stkhdet.a_ambar_id IN (" & CbMs2.X_Secilenler("ID") & "))"
                Filtre1 = Filtre1 & " " & FilBLTUR
                ' Val of the Tag is 0 for an empty or non-numeric Tag, and 0 means no account
                ' filter.
                If Val(HL_LISTE3.T_Kod.Tag) <> 0 Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tper & "stkhdet.a_cari_id=" & Val(HL_LISTE3.T_Kod.Tag) & ")"
                Filtre1 = Filtre1 & " GROUP BY " & eyaz.KUL.tper & "stkhdet.a_stok_id"
                Filtre1 = Filtre1 & " )"
            Else
                ' This branch puts the account and type conditions in the opposite order from the
                ' branch above; they are all joined with AND, so the result is the same.
                Filtre1 = Filtre1 & " AND " & eyaz.KUL.tfrm & "stok.a_id IN "

                Filtre1 = Filtre1 & " ("
                Filtre1 = Filtre1 & " Select " & eyaz.KUL.tper & "stkhdet.a_stok_id FROM " & eyaz.KUL.tper & "stkhdet"
                Filtre1 = Filtre1 & " INNER JOIN " & eyaz.KUL.tper & "stkhmas ON " & eyaz.KUL.tper & "stkhdet.a_gc = " & eyaz.KUL.tper & "stkhmas.a_gc "
                Filtre1 = Filtre1 & " AND " & eyaz.KUL.tper & "stkhdet.a_tur = " & eyaz.KUL.tper & "stkhmas.a_tur  "
                Filtre1 = Filtre1 & " AND " & eyaz.KUL.tper & "stkhdet.a_id =" & eyaz.KUL.tper & "stkhmas.a_id"
                Filtre1 = Filtre1 & " WHERE  "
                Filtre1 = Filtre1 & " (" & eyaz.KUL.tper & "stkhdet.a_tarih Between '" & TbTarih2.TarihUk & "' and '" & TbTarih3.TarihUk & "') "
                If TextBox19.Text <> "" Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tper & "stkhmas.a_bno = N'" & SqlKacis(TextBox19.Text) & "')"
                If CbMs2.X_Secilenler("ID") <> "" Then Filtre1 = Filtre1 & "  AND (" & eyaz.KUL.tper & "stkhdet.a_ambar_id IN (" & CbMs2.X_Secilenler("ID") & "))"
                If Val(HL_LISTE3.T_Kod.Tag) <> 0 Then Filtre1 = Filtre1 & " AND (" & eyaz.KUL.tper & "stkhdet.a_cari_id=" & Val(HL_LISTE3.T_Kod.Tag) & ")"
                Filtre1 = Filtre1 & " " & FilBLTUR
                Filtre1 = Filtre1 & " GROUP BY " & eyaz.KUL.tper & "stkhdet.a_stok_id"
                Filtre1 = Filtre1 & " )"
            End If

        End If
        ' Keeps stock that has at least one of the selected attribute ids, because IN acts as an
        ' OR. Nothing is added when no attribute is selected, even with the box ticked.
        If CheckBox24.Checked = True Then
            If CbM_OzNitelik.X_Secilenler("ID") <> "" Then
                If Filtre1 = "" Then
                    Filtre1 = " " & eyaz.KUL.tfrm & "stok.a_id IN "

                    Filtre1 = Filtre1 & " (SELECT  a_stok_id"
                    Filtre1 = Filtre1 & " FROM " & eyaz.KUL.tfrm & "stok_oznitelikveri"
                    Filtre1 = Filtre1 & " WHERE  (a_nit_id IN (" & CbM_OzNitelik.X_Secilenler("ID") & ")))"
                Else
                    Filtre1 = Filtre1 & " AND " & eyaz.KUL.tfrm & "stok.a_id IN "

                    Filtre1 = Filtre1 & " (SELECT        a_stok_id"
                    Filtre1 = Filtre1 & " FROM " & eyaz.KUL.tfrm & "stok_oznitelikveri"
                    Filtre1 = Filtre1 & " WHERE  (a_nit_id IN (" & CbM_OzNitelik.X_Secilenler("ID") & ")))"

                End If

            End If
        End If
        ' This filter has no check box and depends only on ComboBox26, so choosing Aktif or Pasif
        ' alone is enough to pass the empty-filter check. The column is compared with the XL_Aktif
        ' or XL_Pasif text itself.
        If ComboBox26.Text <> eyaz.XL_Tumu Then
            If Filtre1 = "" Then
                If ComboBox26.Text = eyaz.XL_Aktif Then Filtre1 = " " & eyaz.KUL.tfrm & "stok.a_akpas = '" & eyaz.XL_Aktif & "' "
                If ComboBox26.Text = eyaz.XL_Pasif Then Filtre1 = " " & eyaz.KUL.tfrm & "stok.a_akpas = '" & eyaz.XL_Pasif & "' "
            Else
                If ComboBox26.Text = eyaz.XL_Aktif Then Filtre1 = Filtre1 & " AND " & eyaz.KUL.tfrm & "stok.a_akpas = '" & eyaz.XL_Aktif & "' "
                If ComboBox26.Text = eyaz.XL_Pasif Then Filtre1 = Filtre1 & " AND " & eyaz.KUL.tfrm & "stok.a_akpas = '" & eyaz.XL_Pasif & "' "
            End If
        End If
        ' Stores the bare condition text, without WHERE or ORDER BY, before the empty check, so an
        ' empty search leaves "" in the Tag.
        Button1.Tag = Filtre1

        If Filtre1 = "" Then
            eyaz.SORU("Uyarı", "Lütfen bir filtre seçiniz", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        Sorgu1 = Sorgu1 & " " & Filtre1
        ' Select Case uses the first translated label that equals ComboBox13's text. If no label
        ' matches, no ORDER BY is added and the row order is left to the database.
        Select Case ComboBox13.Text
            Case eyaz.Sozlukde_Bul("Stok Adı", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_adi"
            Case eyaz.Sozlukde_Bul("Stok Kodu", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_kod"
            Case eyaz.Sozlukde_Bul("Stok Barkodu", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_barkod"
            Case eyaz.Sozlukde_Bul("Stok Özel Kodu", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_okod"
            Case eyaz.Sozlukde_Bul("Stok Ana Grubu", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_grup1"
            Case eyaz.Sozlukde_Bul("Stok Birimi", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_birim"
            Case eyaz.Sozlukde_Bul("Alış Kdv Oranı", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_alkdvor"
            Case eyaz.Sozlukde_Bul("Satış Kdv Oranı", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_sakdvor"
            Case eyaz.Sozlukde_Bul("Alış Fiyatı", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_afiyat"
            Case eyaz.Sozlukde_Bul("Satış Fiyatı", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_sfiyat"
            Case eyaz.Sozlukde_Bul("Ö.Fiyat1", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_ofiyat1"
            Case eyaz.Sozlukde_Bul("Ö.Fiyat2", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_ofiyat2"
            Case eyaz.Sozlukde_Bul("Ö.Fiyat3", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_ofiyat3"
            Case eyaz.Sozlukde_Bul("Ö.Fiyat4", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_ofiyat4"
            Case eyaz.Sozlukde_Bul("Ö.Fiyat5", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_ofiyat5"
            Case eyaz.Sozlukde_Bul("Ö.Fiyat6", eyaz.L_LISAN) : Sorgu1 = Sorgu1 & " ORDER BY " & eyaz.KUL.tfrm & "stok.a_ofiyat6"
        End Select
        ' FARE is called with 1 here and with 0 after binding, around the loading work.
        eyaz.FARE(Me, 1)
        tablo1 = eyaz.SQL_TABLO(Sorgu1, "stok", False, True, False)
        ' a_sec is added after loading and set to False in every row, so each row starts
        ' unselected instead of holding DBNull.
        tablo1.Columns.Add("a_sec", GetType(Boolean))
        For i = 0 To tablo1.Rows.Count - 1
            tablo1.Rows(i).Item("a_sec") = False
        Next
        ' The parameter is read through Val, so only a value that reads as 1 turns the lookup on.
        ' It runs one query per loaded row, so 500 rows mean 500 extra queries.
        If Val(eyaz.Parametre(-1, "112")) = 1 Then
            Dim J As Integer = 0
            Dim Tb1 As New DataTable
            For J = 0 To tablo1.Rows.Count - 1
                Sorgu1 = ""
                ' Each name is the account code, a space and the account name. The muhpln aliases
                ' are numbered out of step with the columns, so follow the ON clauses: for example
                ' muhpln10 joins a_muretim_giris and feeds a_muretim_girisadi.
                Sorgu1 = "SELECT muhpln1.a_kod + ' ' + muhpln1.a_adi AS a_malimadi, muhpln2.a_kod + ' ' + muhpln2.a_adi AS a_msatis, muhpln3.a_kod + ' ' + muhpln3.a_adi AS a_malim_iade, "
                Sorgu1 = Sorgu1 & " muhpln6.a_kod + ' ' + muhpln6.a_adi AS a_mdiger_girisadi, muhpln4.a_kod + ' ' + muhpln4.a_adi AS a_msarfadi, muhpln5.a_kod + ' ' + muhpln5.a_adi AS a_mfireadi,"
                Sorgu1 = Sorgu1 & " muhpln7.a_kod + ' ' + muhpln7.a_adi AS a_msatis_iadeadi, muhpln8.a_kod + ' ' + muhpln8.a_adi AS a_mafiyatfarkiadi, "
                Sorgu1 = Sorgu1 & " muhpln9.a_kod + ' ' + muhpln9.a_adi AS a_msfiyatfarkiadi, muhpln10.a_kod + ' ' + muhpln10.a_adi AS a_muretim_girisadi"
                Sorgu1 = Sorgu1 & " FROM " & eyaz.KUL.tfrm & "stok AS stok LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln10 ON stok.a_muretim_giris = muhpln10.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln1 ON stok.a_malim = muhpln1.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln2 ON stok.a_msatis = muhpln2.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln3 ON stok.a_malim_iade = muhpln3.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln6 ON stok.a_mdiger_giris = muhpln6.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln4 ON stok.a_msarf = muhpln4.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln5 ON stok.a_mfire = muhpln5.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln7 ON stok.a_msatis_iade = muhpln7.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln8 ON stok.a_mafiyatfarki = muhpln8.a_kod LEFT OUTER JOIN"
                Sorgu1 = Sorgu1 & "  " & eyaz.KUL.tfrm & "muhpln AS muhpln9 ON stok.a_msfiyatfarki = muhpln9.a_kod"
                ' The row is picked by the a_id read from the current row of tablo1, and only row
                ' 0 of the result is copied back below.
                Sorgu1 = Sorgu1 & " WHERE stok.a_id=" & eyaz.NULN(tablo1, J, "a_id")
                Tb1 = eyaz.SQL_TABLO(Sorgu1, "T", False, False, False)
                tablo1.Rows(J).Item("a_malimadi") = eyaz.NULA(Tb1, 0, "a_malimadi")
                tablo1.Rows(J).Item("a_msatis") = eyaz.NULA(Tb1, 0, "a_msatis")
                tablo1.Rows(J).Item("a_malim_iade") = eyaz.NULA(Tb1, 0, "a_malim_iade")
                tablo1.Rows(J).Item("a_mdiger_girisadi") = eyaz.NULA(Tb1, 0, "a_mdiger_girisadi")
                tablo1.Rows(J).Item("a_msarfadi") = eyaz.NULA(Tb1, 0, "a_msarfadi")
                tablo1.Rows(J).Item("a_mfireadi") = eyaz.NULA(Tb1, 0, "a_mfireadi")
                tablo1.Rows(J).Item("a_msatis_iadeadi") = eyaz.NULA(Tb1, 0, "a_msatis_iadeadi")
                tablo1.Rows(J).Item("a_mafiyatfarkiadi") = eyaz.NULA(Tb1, 0, "a_mafiyatfarkiadi")
                tablo1.Rows(J).Item("a_msfiyatfarkiadi") = eyaz.NULA(Tb1, 0, "a_msfiyatfarkiadi")
                tablo1.Rows(J).Item("a_muretim_girisadi") = eyaz.NULA(Tb1, 0, "a_muretim_girisadi")
            Next
        End If
        ' Binding happens after a_sec and the account names are filled, so the grid shows the
        ' final values.
        XGrid1.DataSource = tablo1
        XGrid1.Focus()
        XGrid1.Focus()
        eyaz.FARE(Me, 0)
        ' The caption is the translated title plus the count, for example " (42)"; Label30 gets
        ' the same count as text.
        Text = eyaz.Sozlukde_Bul("Hızlı Fiyat-Bilgi Değişikliği", eyaz.L_LISAN) & " (" & tablo1.Rows.Count & ")"
        Label30.Text = tablo1.Rows.Count

    End Sub

End Class
