' Builds and runs the stock search for the STOK_Y form. Up to three criterion rows, each made of a
' field combo, an operator combo and a text box, become one WHERE clause; the rows are joined by
' AND or OR as the radio buttons choose. That clause is then narrowed by stock type,
' active/passive status, dimensions, brand, model and an optional per-user grup7 list. A barcode
' typed into any row is first looked up in stoklot, so a lot barcode can also match its stock item
' by a_id. The query joins stock to the currency, publisher and author tables and is ordered by
' code, and the result table is bound to DGV1; when parameter 111 is 1, each row's account columns
' are then filled by one extra query per row. A nonzero ID skips the typed criteria and fetches
' that single stock item.
Imports eyaz.eyazdll4

Partial Public Class STOK_Y
    Inherits Form

    ''' <summary>
    ''' Doubles every single quote, so text spliced between N'...' in the queries below keeps an
    ''' apostrophe as a literal character: O'Neil becomes O''Neil. The % and _ characters are left
    ''' unchanged, so inside a LIKE comparison they still act as wildcards.
    ''' </summary>
    Private Function SQL_Guvenli(ByVal deger As String) As String
        Return Replace(deger, "'", "''")
    End Function

    ''' <summary>
    ''' With ID = 0 the form's criteria drive the search. With any other ID, the WHERE clause built
    ''' from them is replaced at the end by a single a_id match, while the grup7 restriction and the
    ''' ordering still apply. The result replaces DGV1's data source, and the window title shows the
    ''' row count.
    ''' </summary>
    Public Sub STOK_ARA(ByVal ID As Long)

        Dim aaa() As String
        Dim SORGU As String = ""
        Dim where As String = ""
        Dim alan As String = ""
        Dim OP As String = ""
        Dim YOLD As String = ""
        Dim YOLD1 As String = ""
        Dim sonu As String = ""
        Dim i As Integer = 0
        ' DT receives the stoklot barcode lookup and starts as an empty table, so the extra a_id
        ' match in the Barkod cases is skipped when no row chose Barkod.
        Dim DT As New DataTable
        Dim DTT As New DataTable
        Dim DS As New DataSet

        ' A confirmation is asked only when all three search boxes are empty and the user's
        ' PRM_Tipi is the remote ADSL type. Answering no puts focus back in TextBox1 and returns
        ' before any query runs. Other user types list everything without being asked.
        If TextBox1.Text = "" And TextBox2.Text = "" And TextBox3.Text = "" Then
            If KUL.PRM_Tipi = "Uzak İnternet (ADSL) Kullanıcısı" Then
                If SORU("Uyarı", "Tüm stokları listelemek zaman alabilir. Devam edilsin mi ?", "HE") = XL_Hayir Then
                    TextBox1.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' Barcode pre-lookup: each row whose field combo is Barkod looks up its text as an exact
        ' a_lotadi in stoklot. Each lookup overwrites DT, so when several rows choose Barkod only
        ' the last one's result survives, and later only its first row's a_sid is used.
        SORGU = ""
        '***************************************************************************************** Barkod_Search 
        SORGU = "SELECT a_sid"
        ' This partial text becomes a query only if ComboBox1 is Barkod; otherwise it is discarded
        ' when SORGU is reset after the lookups.
        SORGU &= " FROM " + KUL.tfrm + "stoklot"
        If ComboBox1.GetItemText(If(ComboBox1.SelectedItem, "")).ToString = Sozlukde_Bul("Barkod", L_LISAN) Then
            SORGU &= " WHERE a_lotadi =N'" + SQL_Guvenli(TextBox1.Text) + "'"
            DT = SQL_TABLO(SORGU, "T", False, False, False)
        End If
        If ComboBox2.GetItemText(If(ComboBox2.SelectedItem, "")).ToString = Sozlukde_Bul("Barkod", L_LISAN) Then
            SORGU = "SELECT a_sid FROM " + KUL.tfrm + "stoklot WHERE a_lotadi =N'" + SQL_Guvenli(TextBox2.Text) + "'"
            DT = SQL_TABLO(SORGU, "T", False, False, False)
        End If
        If ComboBox5.GetItemText(If(ComboBox5.SelectedItem, "")).ToString = Sozlukde_Bul("Barkod", L_LISAN) Then
            SORGU = "SELECT a_sid FROM " + KUL.tfrm + "stoklot WHERE a_lotadi =N'" + SQL_Guvenli(TextBox3.Text) + "'"
            DT = SQL_TABLO(SORGU, "T", False, False, False)
        End If

        ' SORGU is cleared so the final query starts fresh; DT keeps the barcode lookup result for
        ' the criterion rows.
        SORGU = ""

        ' Criteria are chained without inner parentheses, so SQL precedence decides the grouping.
        ' AND binds tighter than OR, so "A OR B AND C" reads as "A OR (B AND C)". The whole chain
        ' is wrapped in parentheses before the filters further down are appended.
        If RadioButton1.Checked = True Then OP = " AND "
        If RadioButton2.Checked = True Then OP = " OR "

        ' Row 1 adds a criterion only when its field combo, its operator combo and a non-blank
        ' TextBox1 are all set; if any is missing, the row is skipped and where stays empty.
        If ComboBox1.GetItemText(If(ComboBox1.SelectedItem, "")).ToString <> "" Then
            If ComboBox4.GetItemText(If(ComboBox4.SelectedItem, "")).ToString <> "" Then
                If Trim(TextBox1.Text) <> "" Then
                    ' Maps the translated field label to a column. Yayın Evi and Yazar point at
                    ' the publisher and author tables, which the main query reaches through LEFT
                    ' OUTER JOIN. Labels with no case here, such as Kombine, leave alan unchanged
                    ' and are handled by the later Select.
                    Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                        Case Sozlukde_Bul("Kodu", L_LISAN)
                            alan = KUL.tfrm + "stok.a_kod"
                        Case Sozlukde_Bul("Adı", L_LISAN)
                            alan = KUL.tfrm + "stok.a_adi"
                        Case Sozlukde_Bul("Alternatif Adı", L_LISAN)
                            alan = KUL.tfrm + "stok.a_aadi"
                        Case Sozlukde_Bul("Türü", L_LISAN)
                            alan = KUL.tfrm + "stok.a_tur"
                        Case Sozlukde_Bul("Özel Kod", L_LISAN)
                            alan = KUL.tfrm + "stok.a_okod"
                        Case Sozlukde_Bul("Grup1", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup1"
                        Case Sozlukde_Bul("Grup2", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup2"
                        Case Sozlukde_Bul("Grup3", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup3"
                        Case Sozlukde_Bul("Grup4", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup4"
                        Case Sozlukde_Bul("Grup5", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup5"
                        Case Sozlukde_Bul("Grup6", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup6"
                        Case Sozlukde_Bul("Yayın Evi", L_LISAN)
                            alan = KUL.tfrm + "yayinevi.a_adi"
                        Case Sozlukde_Bul("Yazar", L_LISAN)
                            alan = KUL.tfrm + "yazar.a_adi"
                        Case Sozlukde_Bul("Raf Yeri", L_LISAN)
                            alan = KUL.tfrm + "stok.a_raf"
                        Case Sozlukde_Bul("YK Kısım Kodu", L_LISAN)
                            alan = KUL.tfrm + "stok.a_ykasa"
                    End Select

                    ' Turns the operator label into SQL. For Benzer, YOLD1 adds a trailing %, and
                    ' sonu adds a leading % when CheckBox1 is checked: the text abc gives LIKE
                    ' N'abc%' or LIKE N'%abc%'. Every other operator compares the exact text.
                    Select Case ComboBox4.GetItemText(ComboBox4.SelectedItem).ToString
                        Case Sozlukde_Bul("Eşit", L_LISAN)
                            YOLD = "=" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Benzer", L_LISAN)
                            YOLD = "Like" : YOLD1 = "%" : If CheckBox1.Checked = True Then sonu = "%" Else sonu = ""
                        Case Sozlukde_Bul("Eşit Değil", L_LISAN)
                            YOLD = "<>" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Büyük", L_LISAN)
                            YOLD = ">" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Küçük", L_LISAN)
                            YOLD = "<" : YOLD1 = "" : sonu = ""
                    End Select

                    ' Kombine, Barkod, Akıllı Arama and Açıklama each test several columns inside
                    ' one parenthesised group; any other label compares the single column picked
                    ' into alan.
                    Select Case ComboBox1.GetItemText(ComboBox1.SelectedItem).ToString
                        Case Sozlukde_Bul("Kombine", L_LISAN)
                            ' Kombine applies the chosen operator to code, name, alternate name
                            ' and special code, joined by OR, so a match in any one of them is
                            ' enough.
                            where = " Where "
                            where &= " (" + KUL.tfrm + "stok.a_kod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "'"
                            where &= " OR " + KUL.tfrm + "stok.a_adi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "'"
                            where &= " OR " + KUL.tfrm + "stok.a_aadi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "'"
                            where &= " OR " + KUL.tfrm + "stok.a_okod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "')"
                        ' Barkod compares the main barcode and the two unit barcodes. When the
                        ' stoklot lookup found a lot, its a_sid is also matched against stok.a_id,
                        ' so a lot barcode finds its stock item.
                        Case Sozlukde_Bul("Barkod", L_LISAN)
                            where = " Where "
                            where &= " (" + KUL.tfrm + "stok.a_barkod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "'"
                            where &= " OR " + KUL.tfrm + "stok.a_1brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "'"
                            where &= " OR " + KUL.tfrm + "stok.a_2brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "'"
                            If DT.Rows.Count <> 0 Then where &= " OR " + KUL.tfrm + "stok.a_id =" & NULN(DT, 0, "a_sid")
                            where &= ")"
                        ' Akıllı Arama ignores the operator combo. Each space-separated word
                        ' becomes a group of prefix LIKE tests over code, barcode, names, special
                        ' code and the six groups, and the groups are joined by AND. For "bolt 8",
                        ' a row must have some column starting with bolt and some column starting
                        ' with 8. Consecutive spaces give an empty word, whose group is LIKE N'%'.
                        Case Sozlukde_Bul("Akıllı Arama", L_LISAN)
                            Dim textm() As String
                            textm = TextBox1.Text.Split(" "c)
                            where = " Where "
                            For i = 0 To textm.Length - 1
                                ' On the first word, where is still exactly " Where ", so no
                                ' leading AND is written.
                                If where <> " Where " Then
                                    where &= " AND "
                                End If
                                where &= " (" + KUL.tfrm + "stok.a_kod      LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_barkod LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_adi    LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_aadi   LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_okod   LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_grup1  LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_grup2  LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_grup3  LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_grup4  LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_grup5  LIKE N'" & SQL_Guvenli(textm(i)) & "%'"
                                where &= " OR " + KUL.tfrm + "stok.a_grup6  LIKE N'" & SQL_Guvenli(textm(i)) & "%')"
                            Next
                        ' Açıklama also ignores the operator combo and CheckBox1, matching the
                        ' text anywhere inside the code or a_acik.
                        Case Sozlukde_Bul("Açıklama", L_LISAN)
                            where = " Where "
                            where &= " ( " + KUL.tfrm + "stok.a_kod      LIKE N'%" & SQL_Guvenli(TextBox1.Text) & "%'"
                            where &= " OR " + KUL.tfrm + "stok.a_acik LIKE N'%" & SQL_Guvenli(TextBox1.Text) & "%')"
                        Case Else
                            ' Single-column comparison built from the pieces chosen above; the
                            ' value is always written as an N'...' string literal.
                            where = " Where " + alan + " " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox1.Text) + YOLD1 + "'"
                    End Select
                End If
            End If
        End If

        ' Row 2 is built like row 1 but recognises only Kombine and Barkod as multi-column
        ' entries. If row 1 produced nothing, this row opens the clause itself; otherwise its
        ' criterion is appended after OP.
        If ComboBox2.GetItemText(If(ComboBox2.SelectedItem, "")).ToString <> "" Then
            If ComboBox3.GetItemText(If(ComboBox3.SelectedItem, "")).ToString <> "" Then
                If Trim(TextBox2.Text) <> "" Then
                    Select Case ComboBox2.GetItemText(ComboBox2.SelectedItem).ToString
                        Case Sozlukde_Bul("Kodu", L_LISAN)
                            alan = KUL.tfrm + "stok.a_kod"
                        Case Sozlukde_Bul("Adı", L_LISAN)
                            alan = KUL.tfrm + "stok.a_adi"
                        Case Sozlukde_Bul("Alternatif Adı", L_LISAN)
                            alan = KUL.tfrm + "stok.a_aadi"
                        Case Sozlukde_Bul("Türü", L_LISAN)
                            alan = KUL.tfrm + "stok.a_tur"
                        Case Sozlukde_Bul("Özel Kod", L_LISAN)
                            alan = KUL.tfrm + "stok.a_okod"
                        Case Sozlukde_Bul("Grup1", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup1"
                        Case Sozlukde_Bul("Grup2", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup2"
                        Case Sozlukde_Bul("Grup3", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup3"
                        Case Sozlukde_Bul("Grup4", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup4"
                        Case Sozlukde_Bul("Grup5", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup5"
                        Case Sozlukde_Bul("Grup6", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup6"
                        Case Sozlukde_Bul("Yayın Evi", L_LISAN)
                            alan = KUL.tfrm + "yayinevi.a_adi"
                        Case Sozlukde_Bul("Yazar", L_LISAN)
                            alan = KUL.tfrm + "yazar.a_adi"
                        Case Sozlukde_Bul("Raf Yeri", L_LISAN)
                            alan = KUL.tfrm + "stok.a_raf"
                        Case Sozlukde_Bul("YK Kısım Kodu", L_LISAN)
                            alan = KUL.tfrm + "stok.a_ykasa"
                    End Select

                    Select Case ComboBox3.GetItemText(ComboBox3.SelectedItem).ToString
                        Case Sozlukde_Bul("Eşit", L_LISAN)
                            YOLD = "=" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Benzer", L_LISAN)
                            YOLD = "Like" : YOLD1 = "%" : If CheckBox1.Checked = True Then sonu = "%" Else sonu = ""
                        Case Sozlukde_Bul("Eşit Değil", L_LISAN)
                            YOLD = "<>" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Büyük", L_LISAN)
                            YOLD = ">" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Küçük", L_LISAN)
                            YOLD = "<" : YOLD1 = "" : sonu = ""
                    End Select
                    ' An empty where means row 1 added nothing, so this row must start with "
                    ' Where " for the prefix strip further down to work.
                    If where = "" Then

                        Select Case ComboBox2.GetItemText(ComboBox2.SelectedItem).ToString
                            Case Sozlukde_Bul("Kombine", L_LISAN)
                                where = " Where "
                                where &= " (" + KUL.tfrm + "stok.a_kod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_adi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_aadi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_okod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "')"
                            Case Sozlukde_Bul("Barkod", L_LISAN)
                                where = " Where "
                                where &= " (" + KUL.tfrm + "stok.a_barkod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_1brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_2brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                If DT.Rows.Count <> 0 Then where &= " OR " + KUL.tfrm + "stok.a_id =" & NULN(DT, 0, "a_sid")
                                where &= ")"
                            Case Else
                                where = " Where " + alan + " " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                        End Select
                    Else
                        ' Appending path: OP comes before the new group. With AND selected, both
                        ' rows must hold; with OR, either row may.
                        Select Case ComboBox2.GetItemText(ComboBox2.SelectedItem).ToString
                            Case Sozlukde_Bul("Kombine", L_LISAN)
                                where &= OP
                                where &= " (" + KUL.tfrm + "stok.a_kod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_adi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_aadi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_okod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "')"

                            Case Sozlukde_Bul("Barkod", L_LISAN)
                                where &= OP
                                where &= " (" + KUL.tfrm + "stok.a_barkod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_1brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_2brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                                If DT.Rows.Count <> 0 Then where &= " OR " + KUL.tfrm + "stok.a_id =" & NULN(DT, 0, "a_sid")
                                where &= ")"
                            Case Else
                                where = where & OP & " " & alan + " " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox2.Text) + YOLD1 + "'"
                        End Select
                    End If
                End If
            End If
        End If

        ' Row 3 repeats row 2's logic with ComboBox5, ComboBox6 and TextBox3, appending after
        ' whatever rows 1 and 2 produced.
        If ComboBox5.GetItemText(If(ComboBox5.SelectedItem, "")).ToString <> "" Then
            If ComboBox6.GetItemText(If(ComboBox6.SelectedItem, "")).ToString <> "" Then
                If Trim(TextBox3.Text) <> "" Then
                    Select Case ComboBox5.GetItemText(ComboBox5.SelectedItem).ToString
                        Case Sozlukde_Bul("Kodu", L_LISAN)
                            alan = KUL.tfrm + "stok.a_kod"
                        Case Sozlukde_Bul("Adı", L_LISAN)
                            alan = KUL.tfrm + "stok.a_adi"
                        Case Sozlukde_Bul("Alternatif Adı", L_LISAN)
                            alan = KUL.tfrm + "stok.a_aadi"
                        Case Sozlukde_Bul("Türü", L_LISAN)
                            alan = KUL.tfrm + "stok.a_tur"
                        Case Sozlukde_Bul("Özel Kod", L_LISAN)
                            alan = KUL.tfrm + "stok.a_okod"
                        Case Sozlukde_Bul("Grup1", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup1"
                        Case Sozlukde_Bul("Grup2", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup2"
                        Case Sozlukde_Bul("Grup3", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup3"
                        Case Sozlukde_Bul("Grup4", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup4"
                        Case Sozlukde_Bul("Grup5", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup5"
                        Case Sozlukde_Bul("Grup6", L_LISAN)
                            alan = KUL.tfrm + "stok.a_grup6"
                        Case Sozlukde_Bul("Yayın Evi", L_LISAN)
                            alan = KUL.tfrm + "yayinevi.a_adi"
                        Case Sozlukde_Bul("Yazar", L_LISAN)
                            alan = KUL.tfrm + "yazar.a_adi"
                        Case Sozlukde_Bul("Raf Yeri", L_LISAN)
                            alan = KUL.tfrm + "stok.a_raf"
                        Case Sozlukde_Bul("YK Kısım Kodu", L_LISAN)
                            alan = KUL.tfrm + "stok.a_ykasa"
                    End Select

                    Select Case ComboBox6.GetItemText(ComboBox6.SelectedItem).ToString
                        Case Sozlukde_Bul("Eşit", L_LISAN)
                            YOLD = "=" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Benzer", L_LISAN)
                            YOLD = "Like" : YOLD1 = "%" : If CheckBox1.Checked = True Then sonu = "%" Else sonu = ""
                        Case Sozlukde_Bul("Eşit Değil", L_LISAN)
                            YOLD = "<>" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Büyük", L_LISAN)
                            YOLD = ">" : YOLD1 = "" : sonu = ""
                        Case Sozlukde_Bul("Küçük", L_LISAN)
                            YOLD = "<" : YOLD1 = "" : sonu = ""
                    End Select
                    If where = "" Then

                        Select Case ComboBox5.GetItemText(ComboBox5.SelectedItem).ToString
                            Case Sozlukde_Bul("Kombine", L_LISAN)
                                where = " Where "
                                where &= " (" + KUL.tfrm + "stok.a_kod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_adi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_aadi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_okod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "')"
                            Case Sozlukde_Bul("Barkod", L_LISAN)
                                where = " Where "
                                where &= " (" + KUL.tfrm + "stok.a_barkod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_1brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_2brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                If DT.Rows.Count <> 0 Then where &= " OR " + KUL.tfrm + "stok.a_id =" & NULN(DT, 0, "a_sid")
                                where &= ")"
                            Case Else
                                where = " Where " + alan + " " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                        End Select
                    Else
                        Select Case ComboBox5.GetItemText(ComboBox5.SelectedItem).ToString
                            Case Sozlukde_Bul("Kombine", L_LISAN)
                                where &= OP
                                where &= " (" + KUL.tfrm + "stok.a_kod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_adi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_aadi " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_okod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "')"

                            Case Sozlukde_Bul("Barkod", L_LISAN)
                                where &= OP
                                where &= " (" + KUL.tfrm + "stok.a_barkod " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_1brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                where &= " OR " + KUL.tfrm + "stok.a_2brmbar " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                                If DT.Rows.Count <> 0 Then where &= " OR " + KUL.tfrm + "stok.a_id =" & NULN(DT, 0, "a_sid")
                                where &= ")"
                            Case Else
                                where = where & OP & " " & alan + " " + YOLD + " N'" + sonu + SQL_Guvenli(TextBox3.Text) + YOLD1 + "'"
                        End Select
                    End If
                End If
            End If
        End If
        ' Every criterion path starts where with the 7-character " Where ", so Substring(7) drops
        ' it and the rest is wrapped in parentheses. For example, " Where  (a) OR b" becomes "
        ' Where ( (a) OR b)", keeping the OR chain together before the AND filters below are
        ' added.
        If where <> "" Then where = " Where (" & where.Substring(7) & ")"
        ' Type restriction. With REFTUR empty, a_tur is limited only when STU equals XL_MALZEME.
        ' Otherwise REFTUR is inserted unchanged into IN (...), so it must already be a
        ' comma-separated list of SQL literals.
        If REFTUR = "" Then
            If STU = XL_MALZEME Then
                If where = "" Then
                    where = " Where " + KUL.tfrm + "stok.a_tur = N'" + XL_MALZEME + "'"
                Else
                    where = where & " AND " + KUL.tfrm + "stok.a_tur = N'" + XL_MALZEME + "'"
                End If
            End If
        Else
            If where = "" Then
                where = " Where " + KUL.tfrm + "stok.a_tur IN (" + REFTUR + ")"
            Else
                where = where & " AND " + KUL.tfrm + "stok.a_tur IN (" + REFTUR + ")"
            End If
        End If

        ' Status filter. When ComboBox7 shows neither XL_Tumu, XL_Aktif nor XL_Pasif, nothing is
        ' added. From here on, only the emptiness of where is tested, so the lower-case " where "
        ' used below is never stripped.
        If Not ComboBox7.Text = XL_Tumu Then
            If where = "" Then
                If ComboBox7.Text = XL_Aktif Then
                    where = " where " & KUL.tfrm & "stok.a_akpas = '" + XL_Aktif + "' "
                End If
                If ComboBox7.Text = XL_Pasif Then
                    where = " where " & KUL.tfrm & "stok.a_akpas = '" + XL_Pasif + "' "
                End If
            Else

                If ComboBox7.Text = XL_Aktif Then
                    where = where & " AND " & KUL.tfrm & "stok.a_akpas = '" & XL_Aktif & "' "
                End If
                If ComboBox7.Text = XL_Pasif Then
                    where = where & " AND " & KUL.tfrm & "stok.a_akpas = '" & XL_Pasif & "' "
                End If

            End If
        End If

        ' Dimension filters on a_xen, a_xboy and a_xyuk: a zero in a Tsayi box means no filter, so
        ' an exact match on zero cannot be requested.
        If Not Tsayi1.D_Deger() = 0 Then
            If where = "" Then
                where = " where " & KUL.tfrm & "stok.a_xen = " & Tsayi1.D_Deger() & " "
            Else
                where = where & " AND " & KUL.tfrm & "stok.a_xen = " & Tsayi1.D_Deger() & " "
            End If
        End If
        If Not Tsayi2.D_Deger() = 0 Then
            If where = "" Then
                where = " where " & KUL.tfrm & "stok.a_xboy = " & Tsayi2.D_Deger() & " "
            Else
                where = where & " AND " & KUL.tfrm & "stok.a_xboy = " & Tsayi2.D_Deger() & " "
            End If
        End If
        If Not Tsayi3.D_Deger() = 0 Then
            If where = "" Then
                where = " where " & KUL.tfrm & "stok.a_xyuk = " & Tsayi3.D_Deger() & " "
            Else
                where = where & " AND " & KUL.tfrm & "stok.a_xyuk = " & Tsayi3.D_Deger() & " "
            End If
        End If
        ' Brand and model filters match the combo text exactly; unlike the search rows, they use a
        ' plain '...' literal without the N prefix.
        If Not ComboBox18.Text = "" Then
            If where = "" Then
                where = " where " & KUL.tfrm & "stok.a_marka = '" & SQL_Guvenli(ComboBox18.Text) & "' "
            Else
                where = where & " AND " & KUL.tfrm & "stok.a_marka = '" & SQL_Guvenli(ComboBox18.Text) & "' "
            End If
        End If
        If Not ComboBox19.Text = "" Then
            If where = "" Then
                where = " where " & KUL.tfrm & "stok.a_model = '" & SQL_Guvenli(ComboBox19.Text) & "' "
            Else
                where = where & " AND " & KUL.tfrm & "stok.a_model = '" & SQL_Guvenli(ComboBox19.Text) & "' "
            End If
        End If
        If STU = "" Then
            If Not where = "" Then
                where = where
            End If
        End If

        ' With no filter at all, a_id <> 0 is used so the query always has a WHERE clause; the
        ' grup7 block below appends " AND ..." and relies on one being present.
        If where = "" Then
            where = " Where " + KUL.tfrm + "stok.a_id <> 0 "
        End If

        SORGU = ""

        ' The ten columns selected as '' exist only so the result table has columns for the
        ' account-plan loop below to write names into; without that loop they stay empty.
        SORGU = "SELECT "
        SORGU += " " + KUL.tfrm + "stok.a_kod, "
        SORGU += " " + KUL.tfrm + "stok.a_adi, "
        SORGU += " " + KUL.tfrm + "stok.a_tur, "
        SORGU += " " + KUL.tfrm + "stok.a_id, "
        SORGU += " " + KUL.tfrm + "stok.a_giren, "
        SORGU += " " + KUL.tfrm + "stok.a_cikan, "
        SORGU += " " + KUL.tfrm + "stok.a_kalan, "
        SORGU += " " + KUL.tfrm + "stok.a_barkod, "
        SORGU += " " + KUL.tfrm + "stok.a_okod, "
        SORGU += " " + KUL.tfrm + "stok.a_afiyat, "
        SORGU += " tbl_doviz_1.a_kod AS Al_Fiy_Kur, "
        SORGU += " " + KUL.tfrm + "stok.a_sfiyat, "
        SORGU += " tbl_doviz.a_kod AS Sat_Fiy_Kur, "
        SORGU += " " + KUL.tfrm + "stok.a_grup1, "
        SORGU += " " + KUL.tfrm + "stok.a_grup2, "
        SORGU += " " + KUL.tfrm + "stok.a_grup3, "
        SORGU += " " + KUL.tfrm + "yazar.a_adi AS yazar_adi, "
        SORGU += " " + KUL.tfrm + "yayinevi.a_adi AS yayin_adi, "
        SORGU += " " + KUL.tfrm + "stok.a_aadi, "
        SORGU += " " + KUL.tfrm + "stok.a_marka, "
        SORGU += " " + KUL.tfrm + "stok.a_model, "
        SORGU += " " + KUL.tfrm + "stok.a_raf, "
        SORGU += " " + KUL.tfrm + "stok.a_grup4, "
        SORGU += " " + KUL.tfrm + "stok.a_grup5, "
        SORGU += " " + KUL.tfrm + "stok.a_grup6, "
        SORGU += " " + KUL.tfrm + "stok.a_birim, "
        SORGU += " " + KUL.tfrm + "stok.a_ofiyat1, "
        SORGU += " " + KUL.tfrm + "stok.a_ofiyat2, "
        SORGU += " " + KUL.tfrm + "stok.a_ofiyat3, "
        SORGU += " " + KUL.tfrm + "stok.a_ofiyat4, "
        SORGU += " " + KUL.tfrm + "stok.a_ofiyat5, "
        SORGU += " " + KUL.tfrm + "stok.a_ofiyat6, "
        SORGU += " " + KUL.tfrm + "stok.a_renkadi, "
        SORGU += " " + KUL.tfrm + "stok.a_beden, "
        SORGU += " " + KUL.tfrm + "stok.a_kavala, "
        SORGU += " " + KUL.tfrm + "stok.a_renk, "
        SORGU += " " + KUL.tfrm + "stok.a_reftip, "
        SORGU += " " + KUL.tfrm + "stok.a_refstokid ,"
        SORGU += " " + KUL.tfrm + "stok.a_alkdvor,"
        SORGU += " " + KUL.tfrm + "stok.a_sakdvor,"
        SORGU += " '' as a_malimadi,"
        SORGU += " '' as a_msatis,"
        SORGU += " '' as a_malim_iade,"
        SORGU += " '' as a_muretim_girisadi,"
        SORGU += " '' as a_mdiger_girisadi,"
        SORGU += " '' as a_msarfadi,"
        SORGU += " '' as a_mfireadi,"
        SORGU += " '' as a_msatis_iadeadi,"
        SORGU += " '' as a_mafiyatfarkiadi,"
        SORGU += " '' as a_msfiyatfarkiadi, "
        SORGU += KUL.tfrm + "stok.a_intyay "
        SORGU += " FROM " + KUL.tfrm + "stok "
        ' tbl_doviz is joined twice, once for each price currency, and without the KUL.tfrm
        ' prefix. The LEFT OUTER JOINs keep stock rows that lack a currency, publisher or author,
        ' leaving NULL in those columns.
        SORGU += " LEFT OUTER JOIN  tbl_doviz ON " + KUL.tfrm + "stok.a_sfkurid = tbl_doviz.a_id "
        SORGU += " LEFT OUTER JOIN  tbl_doviz AS tbl_doviz_1 ON " + KUL.tfrm + "stok.a_afkurid = tbl_doviz_1.a_id LEFT OUTER JOIN"
        SORGU += " " + KUL.tfrm + "yayinevi ON " + KUL.tfrm + "stok.a_yayinevi = " + KUL.tfrm + "yayinevi.a_id LEFT OUTER JOIN"
        SORGU += " " + KUL.tfrm + "yazar ON " + KUL.tfrm + "stok.a_yazar = " + KUL.tfrm + "yazar.a_id"
        ' A nonzero ID discards every filter built above and selects only that a_id.
        If ID = 0 Then
            SORGU &= where
        Else
            where = " Where " + KUL.tfrm + "stok.a_id = " & ID & " "
            SORGU &= where
        End If

        ' When parameter 104 is nonzero, rows are limited to the a_grup7 values assigned to the
        ' current user in usergrup7; a user with rows X and Y gets AND ...a_grup7 IN( N'X', N'Y').
        ' A user with no rows gets no restriction.
        If Val(Parametre(-1, "104")) <> 0 Then
            'Grup 7-------------------------------------------
            Dim say As Integer = 0
            Dim DT3 As New DataTable
            DT3 = SQL_TABLO("SELECT a_grup7  FROM " + KUL.tfrm + "usergrup7" & " WHERE (a_userid = " & KUL.KOD & ")", "T", False, False, False)
            If DT3.Rows.Count <> 0 Then SORGU &= " AND " & KUL.tfrm & "stok.a_grup7 IN("
            For say = 0 To DT3.Rows.Count - 1
                SORGU &= " N'" & NULA(DT3, say, "a_grup7") & "'"
                ' A comma follows every value except the last.
                If Not say = DT3.Rows.Count - 1 Then SORGU &= ","
            Next
            If DT3.Rows.Count <> 0 Then SORGU &= ")"
        End If

        ' ORDER BY is appended after the grup7 AND because it must end the statement.
        SORGU &= " order by " + KUL.tfrm + "stok.a_kod"

        ' FARE is called with 1 before the main query and with 0 after the grid is bound,
        ' bracketing the query and the binding.
        FARE(Me, 1)

        DTT = SQL_TABLO(SORGU, TABLO, False, False, True)

        ' When parameter 111 is 1, each result row gets one more query. That query joins stok to
        ' muhpln ten times, once per account column, matching on muhpln.a_kod and reading code and
        ' name joined by a space. This costs one round trip per row, and only row 0 of each reply
        ' is copied into that row's reserved columns.
        If Val(Parametre(-1, "111")) = 1 Then
            Dim sayi As Integer = 0
            Dim DT1 As New DataTable
            For sayi = 0 To DTT.Rows.Count - 1
                SORGU = ""
                SORGU = "SELECT muhpln1.a_kod + ' ' + muhpln1.a_adi AS a_malimadi, muhpln2.a_kod + ' ' + muhpln2.a_adi AS a_msatis, muhpln3.a_kod + ' ' + muhpln3.a_adi AS a_malim_iade, "
                SORGU &= " muhpln6.a_kod + ' ' + muhpln6.a_adi AS a_mdiger_girisadi, muhpln4.a_kod + ' ' + muhpln4.a_adi AS a_msarfadi, muhpln5.a_kod + ' ' + muhpln5.a_adi AS a_mfireadi,"
                SORGU &= " muhpln7.a_kod + ' ' + muhpln7.a_adi AS a_msatis_iadeadi, muhpln8.a_kod + ' ' + muhpln8.a_adi AS a_mafiyatfarkiadi, "
                SORGU &= " muhpln9.a_kod + ' ' + muhpln9.a_adi AS a_msfiyatfarkiadi, muhpln10.a_kod + ' ' + muhpln10.a_adi AS a_muretim_girisadi"
                SORGU += " FROM " + KUL.tfrm + "stok AS stok LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln10 ON stok.a_muretim_giris = muhpln10.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln1 ON stok.a_malim = muhpln1.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln2 ON stok.a_msatis = muhpln2.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln3 ON stok.a_malim_iade = muhpln3.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln6 ON stok.a_mdiger_giris = muhpln6.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln4 ON stok.a_msarf = muhpln4.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln5 ON stok.a_mfire = muhpln5.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln7 ON stok.a_msatis_iade = muhpln7.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln8 ON stok.a_mafiyatfarki = muhpln8.a_kod LEFT OUTER JOIN"
                SORGU += "  " + KUL.tfrm + "muhpln AS muhpln9 ON stok.a_msfiyatfarki = muhpln9.a_kod"
                ' The a_id comes from the main result, so each reply is about the same stock row
                ' being filled.
                SORGU += " WHERE stok.a_id=" & NULN(DTT, sayi, "a_id")
                DT1 = SQL_TABLO(SORGU, "T", False, False, False)
                DTT.Rows(sayi).Item("a_malimadi") = NULA(DT1, 0, "a_malimadi")
                DTT.Rows(sayi).Item("a_msatis") = NULA(DT1, 0, "a_msatis")
                DTT.Rows(sayi).Item("a_malim_iade") = NULA(DT1, 0, "a_malim_iade")
                DTT.Rows(sayi).Item("a_mdiger_girisadi") = NULA(DT1, 0, "a_mdiger_girisadi")
                DTT.Rows(sayi).Item("a_msarfadi") = NULA(DT1, 0, "a_msarfadi")
                DTT.Rows(sayi).Item("a_mfireadi") = NULA(DT1, 0, "a_mfireadi")
                DTT.Rows(sayi).Item("a_msatis_iadeadi") = NULA(DT1, 0, "a_msatis_iadeadi")
                DTT.Rows(sayi).Item("a_mafiyatfarkiadi") = NULA(DT1, 0, "a_mafiyatfarkiadi")
                DTT.Rows(sayi).Item("a_msfiyatfarkiadi") = NULA(DT1, 0, "a_msfiyatfarkiadi")
                DTT.Rows(sayi).Item("a_muretim_girisadi") = NULA(DT1, 0, "a_muretim_girisadi")
            Next
        End If

        ' Kolon_Yukle sets up the grid columns only while the grid has none, so later searches
        ' rebind data without rebuilding columns.
        If DGV1.GridView1.Columns.Count <= 0 Then
            Kolon_Yukle()
        End If

        DGV1.DataSource = DTT

        FARE(Me, 0)

        ' The translated label and the row count form the window title; 37 rows ends the title
        ' with "37 ) ".
        Text = Sozlukde_Bul("Stok Listesi     ( Bulunan Kayıt Sayısı : ", L_LISAN) & DTT.Rows.Count & " ) "

        ' When no rows are found, focus returns to TextBox1 for a new search.
        If DTT.Rows.Count = 0 Then TextBox1.Focus()

    End Sub

End Class
