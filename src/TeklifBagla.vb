' Copies open quote lines from the tfrm Teklifdet table into the detail table of the document open
' in the form. TUR picks the table: stkgdet for 17, stkcdet for 11 and sipdet for 33 and 34.
' stok_fisi fills XGrid1 with the account's top-level quote lines that still have a remaining
' quantity. Button3_Click inserts each selected row at the next a_sira and records the link
' through Teklif_Baglanti_Ekle. When the stock's a_reftip is "A", it calls Detay_Ekle to copy that
' line's child rows right after it, and Son_Sira then moves the counter past them. Target keys,
' date, account, a_ambar_id and a_sube_id are read from the form's controls at click time.
Imports System.Data
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL
Imports System.Windows.Forms

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid

''' <summary>
''' Every insert in this form reads the target document's keys and header values from controls at
''' the moment a button is clicked: F_ID, TUR, TextBox5, TextBox19.Tag, TextBox12.Tag and SubeTxt.
''' Their contents at that moment decide where and how lines are written.
''' </summary>
Public Class TeklifBagla

    ''' <summary>
    ''' Hides the dialog without closing it, so the form instance and its loaded grid remain in
    ''' memory. A caller can show it again or call the public stok_fisi to refresh it.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Returns the highest a_sira of the open document in the given detail table.
    ''' </summary>
    Private Function Son_Sira(ByVal Tablo As String) As Long
        ' The table name is appended after tper, and the filter uses the open document's F_ID and
        ' TUR. That is the same key every insert here writes into a_id and a_tur, so the maximum
        ' covers all lines of the open document, including children Detay_Ekle has just added.
        Dim TBL As DataTable = SQL_TABLO("SELECT MAX(a_sira) as EB FROM " & tper & Tablo & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text, "T", False, False, False)
        ' Button3_Click assigns this to Sira and then adds one, so the next parent lands after the
        ' last child. Example: parent at 5, two children at 6 and 7; Son_Sira returns 7 and the
        ' next selected line gets 8.
        Return NULN(TBL, 0, "EB")
    End Function

    ''' <summary>
    ''' Copies the child lines of one quote line into the open document. FisTur, FisID and FisSira
    ''' identify the parent quote line by its a_tur, a_id and a_sira. MasSira is the a_sira the
    ''' parent received in the target table and becomes each child's a_refsira, so the children stay
    ''' attached to the copied parent. It numbers children from the current maximum a_sira, so the
    ''' caller must insert the parent first and resynchronise its own counter with Son_Sira
    ''' afterwards.
    ''' </summary>
    Private Sub Detay_Ekle(ByVal FisTur As Integer, ByVal FisID As Long, ByVal FisSira As Integer, ByVal MasSira As Long)
        Dim SQL_Kod As String
        Dim SQL_Tablo As New DataTable()
        Dim Dos_No As String = ""
        Dim sat As Integer = 0
        Dim Alt_No As String = ""
        Dim TBL As New DataTable
        Dim Sira As Long = 0
        ' Same select list as stok_fisi without a_sirano and without a_isk1..a_isk5. The child
        ' inserts below write fixed zeros to a_isk1 and a_isk2 or leave those columns out.
        SQL_Kod = "SELECT "
        SQL_Kod = SQL_Kod & " '' As bos , "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tur, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_id, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sira as sira, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_stok_id as sid, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_mik as smik, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kapamik as skar, "
        ' skalan is the quantity still open on the quote line: a_mik 10 with a_kapamik 4 gives 6,
        ' and that 6 becomes a_mik of the copied child.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_mik - " & tfrm & "Teklifdet.a_kapamik as skalan, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_brmfiy as sfiyat, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kdv as skdvo, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kdvtut as skdvtut, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isk as sisko, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isktut as sisktut, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tutar as stutar, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kdvtut as tut_kdv, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isktut as tut_isk, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tutar as tut_top, "
        ' Net amount before tax, for example a_tutar 118 with a_kdvtut 18 gives 100. The inserts
        ' in this method do not read it.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tutar  - " & tfrm & "Teklifdet.a_kdvtut as a_kdvsiztut, "
        SQL_Kod = SQL_Kod & " 0 As sidnew , "
        SQL_Kod = SQL_Kod & " '' As S , "
        SQL_Kod = SQL_Kod & " '' As bos , "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_ack as sack, "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_kod as skod, "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_adi as sadi, "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_birim as sbrm, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrm as sabirim, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrmcrp as sbrmcarp, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrmmik as sbrmmik, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrmfiy as sbrmfiy, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_indirim, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_gsisko, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_gsiskt, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_did as sdovtur, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_dkur as sdovkur, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_dtut as sdovtut, "
        SQL_Kod = SQL_Kod & " " & " tbl_doviz.a_kod as sdovadi , "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_grpid as tekgrupid, "
        SQL_Kod = SQL_Kod & " " & tfrm & "teklifgrup.a_adi as tekgrupadi,"
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_pozno as pozkod,"
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_perid as perid , "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_reftip  "
        ' The INNER JOIN drops quote lines whose a_stok_id has no row in the stok table, so such
        ' children are not copied. The two LEFT JOINs only add currency and group names and keep
        ' rows that have neither.
        SQL_Kod = SQL_Kod & " FROM " & tfrm & "Teklifdet INNER JOIN"
        SQL_Kod = SQL_Kod & " " & tfrm & "stok ON " & tfrm & "Teklifdet.a_stok_id = " & tfrm & "stok.a_id LEFT OUTER JOIN"
        SQL_Kod = SQL_Kod & " tbl_doviz ON " & tfrm & "Teklifdet.a_did = tbl_doviz.a_id LEFT OUTER JOIN"
        SQL_Kod = SQL_Kod & " " & tfrm & "teklifgrup  ON " & tfrm & "Teklifdet.a_grpid =" & tfrm & "teklifgrup.a_id"

        SQL_Kod = SQL_Kod & " WHERE "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_id = " & FisID & " AND "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tur = " & FisTur & " AND "
        ' Matching a_refsira to the parent's a_sira selects the children of that one parent within
        ' the same quote (a_id, a_tur). No remaining-quantity condition is applied, so a child
        ' whose skalan is 0 is still copied with a_mik 0.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_refsira = " & FisSira & " AND "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_stok_id = " & tfrm & "stok.a_id  "

        ' Paired with FARE(Me, 0) at the end of this method.
        FARE(Me, 1)
        ' The result feeds every branch below. If it has no rows, each loop runs zero times and
        ' nothing is inserted.
        SQL_Tablo = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", True, True, True)
        Alt_No = A_ISLEMNO.Text
        Dos_No = A_BELGENO.Text

        ' TUR.Text is a string compared with a Double, so Visual Basic compares the values
        ' numerically. Only one of the four type blocks in this method can match the open
        ' document.
        If TUR.Text = 17.0 Then
            SQL_Kod = ""
            ' The child counter starts one above the document's current maximum. That maximum
            ' already includes the parent the caller just inserted at MasSira, so the children
            ' follow directly after it.
            SQL_Kod = "SELECT MAX(a_sira) as EB"
            SQL_Kod = SQL_Kod & " FROM " & tper & "stkgdet"
            SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
            TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
            Sira = NULN(TBL, 0, "EB") + 1

            ' One INSERT ... SELECT of literal values per child row. Line values come from the
            ' child's quote data, while a_tarih, a_cari_id, a_ambar_id and a_sube_id come from the
            ' form, the same as for the parent.
            For sat = 0 To SQL_Tablo.Rows.Count - 1
                SQL_Kod = ""
                SQL_Kod = "INSERT INTO " & tper & "stkgdet"

                'Ana Kısım

                SQL_Kod = SQL_Kod & " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, " &
                    " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira)"
                SQL_Kod = SQL_Kod & " Select "
                SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                ' TextBox5 holds the document date. It is passed through TTAR.TR2UK and quoted as
                ' an N'' literal, and every child gets the same value.
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                ' Account and a_ambar_id come from the Tag of TextBox19 and TextBox12. Val turns a
                ' non-numeric Tag into 0 instead of raising an error.
                SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL_Kod = SQL_Kod & " " & NULN(SQL_Tablo, sat, "sid") & " as a_stok_id,"
                SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                ' a_mik receives the child's remaining quantity, not its original a_mik.
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skalan") & " as a_mik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sfiyat") & " as a_brmfiy,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skdvo") & " as a_kdv,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_kdv") & " as a_kdvtut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sisko") & " as a_isk,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_isk1,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_isk2,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_isk") & " as a_isktut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_top") & " as a_tutar,"
                ' For types 17 and 11 the line description is the stock name sadi, not the quote
                ' line's own sack text. Apostrophes are doubled so a name containing one stays
                ' inside the N'' literal.
                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sadi"), "'", "''") & "' as a_ack,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_otv,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_otvtut,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_perid,"
                ' a_fattur and a_fatid repeat the open document's own TUR and F_ID.
                SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_fattur,"
                SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_fatid,"

                'Ana Kısım

                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmcarp") & " as a_sbrmcrp,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmmik") & " as a_sbrmmik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmfiy") & " as a_sbrmfiy,"
                ' SubeTxt.Text is placed into the SQL unquoted, so it has to hold a number. Unlike
                ' the type-33 block, an empty value is not replaced by NULL here.
                SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id ,"
                ' Links the child to the parent copy: MasSira is the parent's new a_sira,
                ' mirroring how a_refsira tied the child to its parent in Teklifdet.
                SQL_Kod = SQL_Kod & " " & MasSira & " as a_refsira "

                ' Sira advances only when SQL_KOS reports success. A failed insert leaves its
                ' number for the next child, so no gap appears.
                If SQL_KOS(SQL_Kod) Then Sira = Sira + 1
            Next
        ElseIf TUR.Text = 11.0 Then

            ' Type 11 repeats the type-17 logic against stkcdet with the same columns and values.
            ' Keep the two blocks in step when editing either one.
            SQL_Kod = ""
            SQL_Kod = "SELECT MAX(a_sira) as EB"
            SQL_Kod = SQL_Kod & " FROM " & tper & "stkcdet"
            SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
            TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
            Sira = NULN(TBL, 0, "EB") + 1

            ' Same per-child loop as the stkgdet block, numbered from the stkcdet maximum read
            ' just above.
            For sat = 0 To SQL_Tablo.Rows.Count - 1
                SQL_Kod = ""
                SQL_Kod = "INSERT INTO " & tper & "stkcdet"

                'Ana Kısım

                SQL_Kod = SQL_Kod & " (a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, " &
                    " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira)"
                SQL_Kod = SQL_Kod & " Select "
                SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL_Kod = SQL_Kod & " " & NULN(SQL_Tablo, sat, "sid") & " as a_stok_id,"
                SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skalan") & " as a_mik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sfiyat") & " as a_brmfiy,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skdvo") & " as a_kdv,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_kdv") & " as a_kdvtut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sisko") & " as a_isk,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_isk1,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_isk2,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_isk") & " as a_isktut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_top") & " as a_tutar,"
                ' Same as type 17: the stock name sadi becomes a_ack.
                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sadi"), "'", "''") & "' as a_ack,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_otv,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_otvtut,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_perid,"
                SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_fattur,"
                SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_fatid,"

                'Ana Kısım

                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmcarp") & " as a_sbrmcrp,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmmik") & " as a_sbrmmik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmfiy") & " as a_sbrmfiy,"
                ' Written as typed, with no NULL fallback, as in the type-17 block.
                SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id ,"
                SQL_Kod = SQL_Kod & " " & MasSira & " as a_refsira "

                ' Advances only on success, as above.
                If SQL_KOS(SQL_Kod) Then Sira = Sira + 1
            Next
        End If

        ' Type 33 writes to sipdet. Its column list adds a_teslim, a_kapamik, a_tel, a_atar and
        ' a_durum, and it omits a_isk1, a_isk2, a_otv, a_otvtut, a_perid, a_fattur and a_fatid.
        If TUR.Text = 33.0 Then

            SQL_Kod = ""
            SQL_Kod = "SELECT MAX(a_sira) as EB"
            SQL_Kod = SQL_Kod & " FROM " & tper & "sipdet"
            SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
            TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
            Sira = NULN(TBL, 0, "EB") + 1

            For sat = 0 To SQL_Tablo.Rows.Count - 1


                SQL_Kod = ""
                SQL_Kod = "INSERT INTO " & tper & "sipdet"
                SQL_Kod = SQL_Kod & " ("
                SQL_Kod = SQL_Kod & " a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, "
                SQL_Kod = SQL_Kod & " a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, A_ACK, a_tel, a_atar, a_durum, a_bloke, a_kesin, "
                SQL_Kod = SQL_Kod & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira"
                SQL_Kod = SQL_Kod & " ) "
                SQL_Kod = SQL_Kod & " Select "
                SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                ' a_teslim and, further down, a_atar get the same converted document date as
                ' a_tarih.
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_teslim,"
                SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL_Kod = SQL_Kod & " " & NULN(SQL_Tablo, sat, "sid") & " as a_stok_id,"
                SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skalan") & " as a_mik,"
                ' The new sipdet line starts with nothing closed, so its whole a_mik is open in
                ' the target.
                SQL_Kod = SQL_Kod & " " & 0 & " as a_kapamik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sfiyat") & " as a_brmfiy,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skdvo") & " as a_kdv,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_kdv") & " as a_kdvtut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sisko") & " as a_isk,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_isk") & " as a_isktut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_top") & " as a_tutar,"
                ' Here, unlike types 17 and 11, a_ack comes from the quote line's own sack text.
                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sack"), "'", "''") & "' as a_ack,"
                ' a_tel is an empty string and a_durum a single space, not NULL.
                SQL_Kod = SQL_Kod & " N'" & "' as a_tel,"
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_atar,"
                SQL_Kod = SQL_Kod & " N'" & " ' as a_durum,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"

                'Ana Kısım

                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmcarp") & " as a_sbrmcrp,"
                ' For type 33, a_sbrmmik is set to skalan, the remaining quantity. Type 34 copies
                ' the quote's sbrmmik instead.
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skalan") & " as a_sbrmmik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmfiy") & " as a_sbrmfiy, "

                ' A branch value that Val reads as 0 (empty or non-numeric) is written as NULL.
                ' Any other value is placed into the SQL as typed.
                If Val(SubeTxt.Text) <> 0 Then
                    SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id ,"
                Else
                    SQL_Kod = SQL_Kod & " " & "NULL as a_sube_id ,"
                End If
                SQL_Kod = SQL_Kod & " " & MasSira & " as a_refsira "

                ' Same success-only advance. The extra False argument is passed to SQL_KOS only in
                ' the sipdet blocks.
                If SQL_KOS(SQL_Kod, False) Then Sira = Sira + 1
            Next
        End If

        ' Type 34 also targets sipdet with the same columns as type 33. It differs by taking
        ' a_sbrmmik from the quote's sbrmmik and by writing SubeTxt.Text without the NULL
        ' fallback.
        If TUR.Text = 34.0 Then

            SQL_Kod = ""
            SQL_Kod = "SELECT MAX(a_sira) as EB"
            SQL_Kod = SQL_Kod & " FROM " & tper & "sipdet"
            SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
            TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
            Sira = NULN(TBL, 0, "EB") + 1

            For sat = 0 To SQL_Tablo.Rows.Count - 1


                SQL_Kod = ""
                SQL_Kod = "INSERT INTO " & tper & "sipdet"
                SQL_Kod = SQL_Kod & " (a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_tel, a_atar, a_durum, a_bloke, a_kesin, " &
                    " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira"
                SQL_Kod = SQL_Kod & " )"

                SQL_Kod = SQL_Kod & " Select "
                SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_teslim,"
                SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                SQL_Kod = SQL_Kod & " " & NULN(SQL_Tablo, sat, "sid") & " as a_stok_id,"
                SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skalan") & " as a_mik,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_kapamik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sfiyat") & " as a_brmfiy,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "skdvo") & " as a_kdv,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_kdv") & " as a_kdvtut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sisko") & " as a_isk,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_isk") & " as a_isktut,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "tut_top") & " as a_tutar,"
                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sack"), "'", "''") & "' as a_ack,"
                SQL_Kod = SQL_Kod & " N'" & "' as a_tel,"
                SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_atar,"
                SQL_Kod = SQL_Kod & " N'" & " ' as a_durum,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"

                'Ana Kısım

                SQL_Kod = SQL_Kod & " N'" & Replace(NULA(SQL_Tablo, sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmcarp") & " as a_sbrmcrp,"
                ' sbrmmik here is the quote line's own value, not the remaining quantity used for
                ' a_mik.
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmmik") & " as a_sbrmmik,"
                SQL_Kod = SQL_Kod & " " & NULD(SQL_Tablo, sat, "sbrmfiy") & " as a_sbrmfiy, "

                ' No NULL fallback in this block, so an empty SubeTxt leaves no value before the
                ' comma.
                SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id ,"
                SQL_Kod = SQL_Kod & " " & MasSira & " as a_refsira "

                ' Advances only when the insert succeeds.
                If SQL_KOS(SQL_Kod, False) Then Sira = Sira + 1
            Next
        End If
        ' Matches FARE(Me, 1) above and runs whether or not any type block matched.
        FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Copies each selected grid row with a positive remaining quantity into the open document.
    ''' Rows are taken in grid order and numbered consecutively from the current maximum a_sira plus
    ''' one. For stock with a_reftip "A", Detay_Ekle inserts that row's children right after it, and
    ''' the counter resumes after them. If TUR is not 17, 11, 33 or 34, no block runs and only the
    ''' reload at the end happens.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim SQL_Kod As String
        Dim Dos_No As String = ""
        Dim sat As Integer = 0
        Dim Alt_No As String = ""
        Dim TBL As New DataTable
        Dim Sira As Long = 0

        Alt_No = A_ISLEMNO.Text
        Dos_No = A_BELGENO.Text
        ' Type 17 is handled in this If. Types 11, 33 and 34 are separate Ifs inside the Else,
        ' each with its own counter and loop.
        If TUR.Text = 17.0 Then
            SQL_Kod = ""
            SQL_Kod = "SELECT MAX(a_sira) as EB"
            SQL_Kod = SQL_Kod & " FROM " & tper & "stkgdet"
            SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
            TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
            ' Sira is read once before the loop and then carried in memory. It is re-read from the
            ' database only after Detay_Ekle has added children.
            Sira = NULN(TBL, 0, "EB") + 1

            ' Walks every row index and lets X_IsRowSelected decide which rows are copied.
            For sat = 0 To XGrid1.Rows.Count - 1
                If XGrid1.X_IsRowSelected(sat) = True Then
                    ' The empty Then branch skips rows whose remaining quantity is zero or
                    ' negative. stok_fisi lists only positive rows, and this repeats that rule on
                    ' the grid value at click time.
                    If NULD(XGrid1, sat, "skalan") <= 0 Then
                    Else

                        SQL_Kod = ""
                        ' Compared with Detay_Ekle, this insert adds a_sirano and a_isk1..a_isk5
                        ' and writes no a_refsira, so the row becomes a top-level line in the
                        ' target.
                        SQL_Kod = "INSERT INTO " & tper & "stkgdet"

                        'Ana Kısım
                        SQL_Kod = SQL_Kod & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5,"
                        SQL_Kod = SQL_Kod & " a_isktut, a_tutar, A_ACK, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                        SQL_Kod = SQL_Kod & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id)"
                        SQL_Kod = SQL_Kod & " Select "
                        SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                        SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                        ' a_sira and a_sirano get the same number. a_sira is what Son_Sira and the
                        ' MAX queries read back.
                        SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                        SQL_Kod = SQL_Kod & " " & Sira & " as a_sirano,"
                        SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                        SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                        ' Grid values are read by field name through X_NULN, X_NULD and X_NULA.
                        ' These names are the ones given in TeklifBagla_Load, which equal the
                        ' aliases of the stok_fisi query, so a renamed alias must be renamed here
                        ' too.
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULN(sat, "sid") & " as a_stok_id,"
                        SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                        ' a_mik is the remaining quantity skalan, for example 6 for a quote line
                        ' with a_mik 10 and a_kapamik 4.
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skalan") & " as a_mik,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sfiyat") & " as a_brmfiy,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skdvo") & " as a_kdv,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_kdv") & " as a_kdvtut,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko") & " as a_isk,"
                        ' sisko1..sisko5 exist in the grid only because stok_fisi selects
                        ' a_isk1..a_isk5 under those aliases.
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko1") & " as a_isk1,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko2") & " as a_isk2,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko3") & " as a_isk3,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko4") & " as a_isk4,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko5") & " as a_isk5,"

                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_isk") & " as a_isktut,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_top") & " as a_tutar,"
                        ' As in Detay_Ekle, types 17 and 11 describe the line by the stock name
                        ' sadi, while types 33 and 34 use the line text sack.
                        SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sadi"), "'", "''") & "' as a_ack,"
                        SQL_Kod = SQL_Kod & " " & 0 & " as a_otv,"
                        SQL_Kod = SQL_Kod & " " & 0 & " as a_otvtut,"
                        SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                        SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"
                        SQL_Kod = SQL_Kod & " " & 0 & " as a_perid,"
                        SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_fattur,"
                        SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_fatid,"
                        SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmcarp") & " as a_sbrmcrp,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmmik") & " as a_sbrmmik,"
                        SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmfiy") & " as a_sbrmfiy,"
                        ' a_sube_id closes the column list here, so it carries no trailing comma,
                        ' unlike in Detay_Ekle where a_refsira follows.
                        SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id "
                        ' The link and the child copy run only after the parent insert succeeds,
                        ' because both refer to the parent's new a_sira held in Sira.
                        If SQL_KOS(SQL_Kod) Then
                            ' Passes the quote line's key (a_tur, a_id and sira from the grid
                            ' row), the new line's key (TUR.Text, F_ID.Text and Sira) and the
                            ' quantity copied.
                            Teklif_Baglanti_Ekle(NULN(XGrid1, sat, "a_tur"), NULN(XGrid1, sat, "a_id"), NULN(XGrid1, sat, "sira"), TUR.Text, F_ID.Text, Sira, XGrid1.X_NULD(sat, "skalan"))
                            ' VT_BILGI is asked for a_reftip of the row's stock in the tfrm stok
                            ' table. Only the value "A" triggers copying of child lines.
                            If VT_BILGI(tfrm & "stok", "a_id", "a_reftip", XGrid1.X_NULN(sat, "sid")) = "A" Then
                                ' Sira is passed as MasSira, so the children's a_refsira points at
                                ' the parent just inserted.
                                Detay_Ekle(XGrid1.X_NULN(sat, "a_tur"), XGrid1.X_NULN(sat, "a_id"), XGrid1.X_NULN(sat, "sira"), Sira)
                                ' Detay_Ekle numbered the children with its own counter, so Sira
                                ' is re-read from the table. The increment below then gives the
                                ' next free number.
                                Sira = Son_Sira("stkgdet")
                            End If
                            ' Reached after every successful insert, with or without children. A
                            ' failed insert keeps Sira unchanged and skips both the link and the
                            ' child copy.
                            Sira = Sira + 1
                        End If

                    End If
                End If
            Next

        Else

            ' Same flow for type 11 against stkcdet. The table name read for the counter and
            ' passed to Son_Sira has to match the insert table.
            If TUR.Text = 11.0 Then
                SQL_Kod = ""
                SQL_Kod = "SELECT MAX(a_sira) as EB"
                SQL_Kod = SQL_Kod & " FROM " & tper & "stkcdet"
                SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
                TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
                Sira = NULN(TBL, 0, "EB") + 1

                For sat = 0 To XGrid1.Rows.Count - 1
                    If XGrid1.X_IsRowSelected(sat) = True Then
                        ' Same skip of rows with no positive remaining quantity.
                        If NULD(XGrid1, sat, "skalan") <= 0 Then
                        Else

                            SQL_Kod = ""
                            SQL_Kod = "INSERT INTO " & tper & "stkcdet"

                            'Ana Kısım

                            SQL_Kod = SQL_Kod & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, "
                            SQL_Kod = SQL_Kod & " a_isk1, a_isk2, a_isk3, a_isk4, a_isk5,a_isktut, a_tutar, A_ACK, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                            SQL_Kod = SQL_Kod & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id)"
                            SQL_Kod = SQL_Kod & " Select "
                            SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                            SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                            SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                            SQL_Kod = SQL_Kod & " " & Sira & " as a_sirano,"
                            SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                            SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULN(sat, "sid") & " as a_stok_id,"
                            SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skalan") & " as a_mik,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sfiyat") & " as a_brmfiy,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skdvo") & " as a_kdv,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_kdv") & " as a_kdvtut,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko") & " as a_isk,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko1") & " as a_isk1,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko2") & " as a_isk2,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko3") & " as a_isk3,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko4") & " as a_isk4,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko5") & " as a_isk5,"

                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_isk") & " as a_isktut,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_top") & " as a_tutar,"
                            SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sadi"), "'", "''") & "' as a_ack,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_otv,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_otvtut,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_perid,"
                            SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_fattur,"
                            SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_fatid,"
                            SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmcarp") & " as a_sbrmcrp,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmmik") & " as a_sbrmmik,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmfiy") & " as a_sbrmfiy,"
                            SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id "

                            If SQL_KOS(SQL_Kod) Then
                                ' Same link call as in the type-17 block, with this block's Sira.
                                Teklif_Baglanti_Ekle(NULN(XGrid1, sat, "a_tur"), NULN(XGrid1, sat, "a_id"), NULN(XGrid1, sat, "sira"), TUR.Text, F_ID.Text, Sira, XGrid1.X_NULD(sat, "skalan"))
                                If VT_BILGI(tfrm & "stok", "a_id", "a_reftip", XGrid1.X_NULN(sat, "sid")) = "A" Then
                                    Detay_Ekle(XGrid1.X_NULN(sat, "a_tur"), XGrid1.X_NULN(sat, "a_id"), XGrid1.X_NULN(sat, "sira"), Sira)
                                    ' Reads stkcdet, the table this block inserts into.
                                    Sira = Son_Sira("stkcdet")
                                End If
                                ' Next free number for the following selected row.
                                Sira = Sira + 1
                            End If

                        End If
                    End If
                Next
            End If
            ' Type 33 against sipdet. Besides the sipdet-only columns, it sets a_sbrmmik from
            ' skalan and writes NULL for a zero branch, like the matching block of Detay_Ekle.
            If TUR.Text = 33.0 Then
                SQL_Kod = ""
                SQL_Kod = "SELECT MAX(a_sira) as EB"
                SQL_Kod = SQL_Kod & " FROM " & tper & "sipdet"
                SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
                TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
                Sira = NULN(TBL, 0, "EB") + 1

                For sat = 0 To XGrid1.Rows.Count - 1
                    If XGrid1.X_IsRowSelected(sat) = True Then
                        ' Rows with zero or negative remaining quantity are skipped here too.
                        If NULD(XGrid1, sat, "skalan") <= 0 Then
                        Else

                            SQL_Kod = ""
                            SQL_Kod = "INSERT INTO " & tper & "sipdet"
                            SQL_Kod = SQL_Kod & " ("
                            SQL_Kod = SQL_Kod & " a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, "
                            SQL_Kod = SQL_Kod & " a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, A_ACK, a_tel, a_atar, a_durum, a_bloke, a_kesin, "
                            SQL_Kod = SQL_Kod & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id"
                            SQL_Kod = SQL_Kod & " ) "
                            SQL_Kod = SQL_Kod & " Select "
                            SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                            SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                            SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                            SQL_Kod = SQL_Kod & " " & Sira & " as a_sirano,"
                            SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                            ' a_teslim and a_atar both receive the converted document date.
                            SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_teslim,"
                            SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULN(sat, "sid") & " as a_stok_id,"
                            SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skalan") & " as a_mik,"
                            ' The copied order line starts with nothing closed.
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_kapamik,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sfiyat") & " as a_brmfiy,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skdvo") & " as a_kdv,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_kdv") & " as a_kdvtut,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko") & " as a_isk,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko1") & " as a_isk1,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko2") & " as a_isk2,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko3") & " as a_isk3,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko4") & " as a_isk4,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko5") & " as a_isk5,"

                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_isk") & " as a_isktut,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_top") & " as a_tutar,"
                            ' a_ack takes the quote line's own text sack.
                            SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sack"), "'", "''") & "' as a_ack,"
                            SQL_Kod = SQL_Kod & " N'" & "' as a_tel,"
                            SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_atar,"
                            SQL_Kod = SQL_Kod & " N'" & " ' as a_durum,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"
                            SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmcarp") & " as a_sbrmcrp,"
                            ' Uses the remaining quantity for a_sbrmmik, as in Detay_Ekle's
                            ' type-33 block.
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skalan") & " as a_sbrmmik,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmfiy") & " as a_sbrmfiy, "
                            ' A branch value Val reads as 0 becomes NULL; anything else is written
                            ' as typed.
                            If Val(SubeTxt.Text) <> 0 Then
                                SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id "
                            Else
                                SQL_Kod = SQL_Kod & " " & "NULL as a_sube_id "
                            End If
                            ' The link and child copy still wait for the result of SQL_KOS, called
                            ' here with the extra False argument.
                            If SQL_KOS(SQL_Kod, False) Then
                                Teklif_Baglanti_Ekle(NULN(XGrid1, sat, "a_tur"), NULN(XGrid1, sat, "a_id"), NULN(XGrid1, sat, "sira"), TUR.Text, F_ID.Text, Sira, XGrid1.X_NULD(sat, "skalan"))
                                If VT_BILGI(tfrm & "stok", "a_id", "a_reftip", XGrid1.X_NULN(sat, "sid")) = "A" Then
                                    Detay_Ekle(XGrid1.X_NULN(sat, "a_tur"), XGrid1.X_NULN(sat, "a_id"), XGrid1.X_NULN(sat, "sira"), Sira)
                                    ' Re-reads sipdet after children were added.
                                    Sira = Son_Sira("sipdet")
                                End If
                                Sira = Sira + 1
                            End If
                        End If
                    End If
                Next
            End If

            ' Type 34 follows type 33, except that a_sbrmmik comes from the grid's sbrmmik and
            ' SubeTxt.Text is written as typed.
            If TUR.Text = 34.0 Then
                SQL_Kod = ""
                SQL_Kod = "SELECT MAX(a_sira) as EB"
                SQL_Kod = SQL_Kod & " FROM " & tper & "sipdet"
                SQL_Kod = SQL_Kod & " WHERE a_id=" & F_ID.Text & " and a_tur=" & TUR.Text
                TBL = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", False, False, False)
                Sira = NULN(TBL, 0, "EB") + 1

                For sat = 0 To XGrid1.Rows.Count - 1
                    If XGrid1.X_IsRowSelected(sat) = True Then
                        If NULD(XGrid1, sat, "skalan") <= 0 Then
                        Else

                            SQL_Kod = ""
                            SQL_Kod = "INSERT INTO " & tper & "sipdet"
                            SQL_Kod = SQL_Kod & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk,"
                            SQL_Kod = SQL_Kod & " a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, A_ACK, a_tel, a_atar, a_durum, a_bloke, a_kesin, "
                            SQL_Kod = SQL_Kod & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id"
                            SQL_Kod = SQL_Kod & " )"

                            SQL_Kod = SQL_Kod & " Select "
                            SQL_Kod = SQL_Kod & " " & TUR.Text & " as a_tur,"
                            SQL_Kod = SQL_Kod & " " & F_ID.Text & " as a_id,"
                            SQL_Kod = SQL_Kod & " " & Sira & " as a_sira,"
                            SQL_Kod = SQL_Kod & " " & Sira & " as a_sirano,"
                            SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                            SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_teslim,"
                            SQL_Kod = SQL_Kod & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULN(sat, "sid") & " as a_stok_id,"
                            SQL_Kod = SQL_Kod & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skalan") & " as a_mik,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_kapamik,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sfiyat") & " as a_brmfiy,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "skdvo") & " as a_kdv,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_kdv") & " as a_kdvtut,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko") & " as a_isk,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko1") & " as a_isk1,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko2") & " as a_isk2,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko3") & " as a_isk3,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko4") & " as a_isk4,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sisko5") & " as a_isk5,"

                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_isk") & " as a_isktut,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "tut_top") & " as a_tutar,"
                            SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sack"), "'", "''") & "' as a_ack,"
                            SQL_Kod = SQL_Kod & " N'" & "' as a_tel,"
                            SQL_Kod = SQL_Kod & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_atar,"
                            SQL_Kod = SQL_Kod & " N'" & " ' as a_durum,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_bloke,"
                            SQL_Kod = SQL_Kod & " " & 0 & " as a_kesin,"
                            SQL_Kod = SQL_Kod & " N'" & Replace(XGrid1.X_NULA(sat, "sabirim"), "'", "''") & "' as a_sbrm,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmcarp") & " as a_sbrmcrp,"
                            ' sbrmmik from the quote line, not skalan, as in Detay_Ekle's type-34
                            ' block.
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmmik") & " as a_sbrmmik,"
                            SQL_Kod = SQL_Kod & " " & XGrid1.X_NULD(sat, "sbrmfiy") & " as a_sbrmfiy, "
                            ' No NULL fallback for an empty branch in this block.
                            SQL_Kod = SQL_Kod & " " & SubeTxt.Text & " as a_sube_id "
                            If SQL_KOS(SQL_Kod, False) Then
                                Teklif_Baglanti_Ekle(NULN(XGrid1, sat, "a_tur"), NULN(XGrid1, sat, "a_id"), NULN(XGrid1, sat, "sira"), TUR.Text, F_ID.Text, Sira, XGrid1.X_NULD(sat, "skalan"))
                                If VT_BILGI(tfrm & "stok", "a_id", "a_reftip", XGrid1.X_NULN(sat, "sid")) = "A" Then
                                    Detay_Ekle(XGrid1.X_NULN(sat, "a_tur"), XGrid1.X_NULN(sat, "a_id"), XGrid1.X_NULN(sat, "sira"), Sira)
                                    Sira = Son_Sira("sipdet")
                                End If
                                ' Next number after the parent, or after its last child.
                                Sira = Sira + 1
                            End If
                        End If
                    End If
                Next
            End If
        End If

        ' After every copy the grid is reloaded. The reload applies the same filter as on load,
        ' so only lines that still have a remaining quantity stay listed. When none remain, the
        ' dialog is hidden.
        Call stok_fisi()
        If XGrid1.Rows.Count = 0 Then
            Me.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Defines the grid columns before any data is bound, then loads the rows. The field names
    ''' given here must equal the aliases in stok_fisi, because Button3_Click reads rows by these
    ''' names.
    ''' </summary>
    Private Sub TeklifBagla_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One bold font object is shared by every column definition.
        Dim Fnt As New Drawing.Font("Arial", 8, FontStyle.Bold)
        ' Each call gives a position, a caption and a field name that matches an alias in the
        ' stok_fisi query, such as bos for the '' As bos column.
        XGrid1.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 2, "Sıra No", "sirano", 50, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok_Id", "sid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("BT", 4, "Stok Kodu", "skod", 70, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 8, "Kdv", "skdvo", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 10, "İsk", "sisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 16, "Tutar", "stutar", 150, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 17, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 18, "İskonto Tutarı_", "sisktut", 150, 10, "0", "##,###.#0", 4, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutarı_", "skdvtut", 150, 10, "0", "##,###.#0", 4, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 20, "Kdv Tutarı", "tut_kdv", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 21, "İskonto Tutarı", "tut_isk", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 22, "Satır Tutarı", "tut_top", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 23, "Stok_Id_Yeni", "sidnew", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 24, "Satır Açıklama", "sack", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 25, "Ana Miktar", "smik", 50, 10, "0", "", 4, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 26, "Ana Birim", "sbrm", 50, 100, "", "", 0, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 27, "Ana Br.Fiyat", "sfiyat", 100, 10, "0", "##,##0.#0######", 4, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 28, "Çarpan", "sbrmcarp", 60, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 29, "Satır İndirimi", "a_indirim", 100, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 30, "G.İsk%", "a_gsisko", 50, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 31, "G.İsk Tut", "a_gsiskt", 100, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 32, "Stok Tipi", "a_reftip", 50, 10, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        ' The a_tur and a_id columns carry the quote line's key. Button3_Click reads them together
        ' with sira to call Teklif_Baglanti_Ekle and Detay_Ekle.
        XGrid1.X_Kolon_Ekle("T", 33, "Tur", "a_tur", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 34, "Id", "a_id", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 35, "Kapanan", "skar", 80, 10, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        ' skalan is the remaining quantity that Button3_Click tests and copies as a_mik.
        XGrid1.X_Kolon_Ekle("T", 36, "Kalan", "skalan", 80, 10, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 37, "Döviz Türü", "sdovadi", 100, 100, " ", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 38, "Doviz Id", "sdovtur", 80, 10, "", "", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 39, "Döviz Kur", "sdovkur", 80, 10, "", "##,###.#0", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 40, "Döviz Tutar", "sdovtut", 80, 10, "", "##,###.#0", 0, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 41, "Teklif Grup ID", "tekgrupid", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 42, "Poz Kodu", "pozkod", 70, 20, "", "##,###", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("BT", 43, "Teklif Grup", "tekgrupadi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fnt)
        XGrid1.X_Kolon_Ekle("HM", 44, "Kdvsiz Tutar", "a_kdvsiztut", 140, 10, "0", "##,###.#0", 4, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, Fnt)
        XGrid1.X_Kolon_Ekle("T", 45, "Personel Adı", "perid", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fnt)

        ' Called after all columns exist and before any data is bound.
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen

        ' Multi-selection lets several rows be marked. Button3_Click copies the rows
        ' X_IsRowSelected reports, and SimpleButton1 and SimpleButton2 select or clear them all.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()
        ' First load of the grid. It reads TextBox19.Tag and TUR.Text, so their values at load
        ' time decide which lines appear.
        Call stok_fisi()
    End Sub

    ''' <summary>
    ''' Reloads the grid from the quote lines. It runs on load and after each copy.
    ''' </summary>
    Public Sub stok_fisi()
        ' Builds one query joining quote lines to stok, tbl_doviz and teklifgrup. It narrows the
        ' result to open top-level lines of the selected account with the quote type that matches
        ' the open document, then binds it to XGrid1.
        Dim SQL_Kod As String = ""
        Dim SQL_Tablo As New DataTable()
        Dim TOTTU As Long = 0
        Dim TT As Long = 0
        SQL_Kod = ""
        SQL_Kod = "SELECT "
        SQL_Kod = SQL_Kod & " '' As bos , "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tur, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_id, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sira as sira, "
        ' a_sirano is shown and also used for ORDER BY, so grid order, and therefore copy order in
        ' Button3_Click, follows it.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sirano as sirano, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_stok_id as sid, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_mik as smik, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kapamik as skar, "
        ' Remaining quantity. The WHERE clause repeats this expression because SQL does not allow
        ' a select alias there.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_mik - " & tfrm & "Teklifdet.a_kapamik as skalan, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_brmfiy as sfiyat, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kdv as skdvo, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kdvtut as skdvtut, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isk as sisko, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isktut as sisktut, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tutar as stutar, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_kdvtut as tut_kdv, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isktut as tut_isk, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tutar as tut_top, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_tutar  - " & tfrm & "Teklifdet.a_kdvtut as a_kdvsiztut, "
        SQL_Kod = SQL_Kod & " 0 As sidnew , "
        SQL_Kod = SQL_Kod & " '' As S , "
        SQL_Kod = SQL_Kod & " '' As bos , "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_ack as sack, "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_kod as skod, "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_adi as sadi, "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_birim as sbrm, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrm as sabirim, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrmcrp as sbrmcarp, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrmmik as sbrmmik, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_sbrmfiy as sbrmfiy, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_indirim, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_gsisko, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_gsiskt, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_did as sdovtur, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_dkur as sdovkur, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_dtut as sdovtut, "
        SQL_Kod = SQL_Kod & " " & " tbl_doviz.a_kod as sdovadi , "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_grpid as tekgrupid, "
        SQL_Kod = SQL_Kod & " " & tfrm & "teklifgrup.a_adi as tekgrupadi,"
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_pozno as pozkod,"
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_perid as perid , "
        SQL_Kod = SQL_Kod & " " & tfrm & "stok.a_reftip  ,"
        ' a_isk1..a_isk5 are selected only in this query, so only Button3_Click's inserts carry
        ' them.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isk1 as sisko1, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isk2 as sisko2, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isk3 as sisko3, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isk4 as sisko4, "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_isk5 as sisko5"
        SQL_Kod = SQL_Kod & " FROM " & tfrm & "Teklifdet INNER JOIN"
        SQL_Kod = SQL_Kod & " " & tfrm & "stok ON " & tfrm & "Teklifdet.a_stok_id = " & tfrm & "stok.a_id LEFT OUTER JOIN"
        SQL_Kod = SQL_Kod & " tbl_doviz ON " & tfrm & "Teklifdet.a_did = tbl_doviz.a_id LEFT OUTER JOIN"
        SQL_Kod = SQL_Kod & " " & tfrm & "teklifgrup  ON " & tfrm & "Teklifdet.a_grpid =" & tfrm & "teklifgrup.a_id"

        SQL_Kod = SQL_Kod & " WHERE "
        ' Restricts the list to the account in TextBox19.Tag. A Tag that Val reads as 0 filters on
        ' a_cari_id = 0.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_cari_id = " & Val(TextBox19.Tag) & " AND "
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_stok_id = " & tfrm & "stok.a_id AND "
        ' Lists only lines without a_refsira, meaning top-level lines. Children reach the document
        ' only through Detay_Ekle when their parent is copied.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_refsira IS NULL AND "
        ' A strict greater-than: a line with a_mik 10 and a_kapamik 10 disappears, while one with
        ' 10 and 4 stays with skalan 6.
        SQL_Kod = SQL_Kod & " " & tfrm & "Teklifdet.a_mik - " & tfrm & "Teklifdet.a_kapamik  >0"
        ' Val(TUR.Text) picks which quote a_tur to list: 38 for targets 17 and 34, and 39 for
        ' targets 11 and 33. Any other TUR adds no type condition, so quote lines of every a_tur
        ' for the account are listed.
        Select Case Val(TUR.Text)
            Case 17.0, 34.0
                SQL_Kod = SQL_Kod & " AND " & tfrm & "Teklifdet.a_tur = " & 38L
            Case 11.0, 33.0
                SQL_Kod = SQL_Kod & " AND " & tfrm & "Teklifdet.a_tur = " & 39L
        End Select
        ' Orders by a_sirano, the same column shown in the grid.
        SQL_Kod = SQL_Kod & " ORDER BY " & tfrm & "Teklifdet.a_sirano"
        FARE(Me, 1)
        ' Paired FARE calls bracket the query and the rebinding.
        SQL_Tablo = eyaz.eyazdll4.SQL_TABLO(SQL_Kod, "T", True, True, True)
        ' Rebinding replaces the grid's rows with the new result. Button3_Click then sees only
        ' lines still open after its copies.
        XGrid1.DataSource = SQL_Tablo
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Marks every listed row, so the next Button3_Click copies all of them that have a positive
    ''' remaining quantity.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        XGrid1.GridView1.SelectAll()
    End Sub

    ''' <summary>
    ''' Clears all marks, after which Button3_Click copies nothing until rows are selected again.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        XGrid1.GridView1.ClearSelection()
    End Sub
End Class
