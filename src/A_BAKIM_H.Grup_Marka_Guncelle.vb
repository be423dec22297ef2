' Rebuilds lookup tables from values already typed on stock cards, and posts opening entries for
' account cards. GRUP_GUNCELLE first turns NULL group fields into empty strings. It then fills the
' four-level group tree top-down, so each level's query can join on parent rows inserted by the
' level before it. Groups 5 and 6 are flat lists and are filled last. MARKAMODEL_GUNCELLE copies
' brand/model pairs and brands into their own tables. Button1_Click, after confirmation, writes
' one cash entry per positive balance column of each account. Every statement is built by string
' concatenation with the tfrm or tper table prefix; queries are read through SQL_TABLO and other
' statements are passed to SQL_KOS.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4.TTAR

Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs in a fixed order: NULL cleanup, levels 1 to 4 of the group tree, then groups 5 and 6.
    ''' Level N joins through the rows levels 1 to N-1 may have just inserted, so reordering the
    ''' blocks would leave some stock cards' lower groups unmatched until a second run.
    ''' </summary>
    Sub GRUP_GUNCELLE()
        Dim strSQL As String = ""
        Dim TAB As New DataTable
        Dim R As Long = 0
        Dim TAB1 As New DataTable
        Dim R1 As Long = 0
        Dim TAB2 As New DataTable
        Dim R2 As Long = 0
        Dim ID As Long = 0
        strSQL = ""
        ' Equality joins never match NULL. With NULL turned into '', a card that has a blank group
        ' still joins, and the blank gets its own '' entry at that level. Levels 1 to 4 do not
        ' filter out '', so those blank entries are created on purpose.
        strSQL = "UPDATE " & tfrm & "stok"
        strSQL = strSQL & " SET a_grup1 = ''"
        strSQL = strSQL & "  WHERE (a_grup1 Is NULL)"
        SQL_KOS(strSQL)


        strSQL = ""
        strSQL = "UPDATE " & tfrm & "stok"
        strSQL = strSQL & " SET a_grup2 = ''"
        strSQL = strSQL & "  WHERE (a_grup2 Is NULL)"
        SQL_KOS(strSQL)

        strSQL = ""
        strSQL = "UPDATE " & tfrm & "stok"
        strSQL = strSQL & " SET a_grup3 = ''"
        strSQL = strSQL & "  WHERE (a_grup3 Is NULL)"
        SQL_KOS(strSQL)

        strSQL = ""
        strSQL = "UPDATE " & tfrm & "stok"
        strSQL = strSQL & " SET a_grup4 = ''"
        strSQL = strSQL & "  WHERE (a_grup4 Is NULL)"
        SQL_KOS(strSQL)

        strSQL = ""
        ' New level-1 ids continue from the current maximum. For example, if the highest a_id is
        ' 7, the missing names get 8, 9, … with codes G-8, G-9, …
        strSQL = "SELECT MAX(a_id) AS EBG1"
        strSQL = strSQL & " FROM " & tfrm & "stoktur"
        TAB = SQL_TABLO(strSQL)
        ID = NULN(TAB, 0, "EBG1") + 1

        ' The LEFT JOIN plus HAVING a_adi IS NULL keeps only grup1 values with no stoktur row of
        ' the same name. GROUP BY collapses repeats, so a name used on many cards is inserted
        ' once.
        strSQL = "SELECT " & tfrm & "stok.a_grup1, " & tfrm & "stoktur.a_adi"
        strSQL = strSQL & " FROM " & tfrm & "stok LEFT OUTER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur ON " & tfrm & "stok.a_grup1 = " & tfrm & "stoktur.a_adi"
        strSQL = strSQL & " GROUP BY " & tfrm & "stok.a_grup1, " & tfrm & "stoktur.a_adi"
        strSQL = strSQL & " HAVING " & tfrm & "stoktur.a_adi Is NULL"
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1
            strSQL = ""
            strSQL = "INSERT INTO " & tfrm & "stoktur"
            strSQL = strSQL & " (a_id, a_kod, a_adi, a_akpas, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_uyar, a_renk, a_kiskod, a_alkdvor, a_satkdvor)"
            strSQL = strSQL & " VALUES  ("
            strSQL = strSQL & " " & ID & ", "
            strSQL = strSQL & " 'G-" & ID & "', "
            ' Apostrophes are doubled so a name such as O'Neil stays inside the N'...' literal
            ' instead of ending it.
            strSQL = strSQL & " N'" & Replace(NULA(TAB, R, "a_grup1"), "'", "''") & "', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " 1, "
            ' Creation and modification stamps both get today's date from TR2UK(TARIH()) and a
            ' fixed 12:00 time, not the current clock time.
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 0, "
            strSQL = strSQL & " 'Hayır', "
            strSQL = strSQL & " 0, "
            strSQL = strSQL & " '',"
            strSQL = strSQL & " 0, "
            strSQL = strSQL & " 0"
            strSQL = strSQL & " )"
            SQL_KOS(strSQL)
            ' One MAX query serves the whole loop. The counter is advanced locally after each
            ' insert, so ids within this run do not collide.
            ID = ID + 1
        Next
        strSQL = ""

        ' The INNER JOIN resolves each card's grup1 to its parent id, including parents inserted
        ' just above. The LEFT JOIN matches stoktur1 on both parent id and name. The same subgroup
        ' name can therefore exist under different parents, and is only missing when absent under
        ' its own parent.
        strSQL = "SELECT " & tfrm & "stoktur.a_id, " & tfrm & "stok.a_grup1, " & tfrm & "stok.a_grup2, " & tfrm & "stoktur1.a_adi"
        strSQL = strSQL & " FROM " & tfrm & "stok INNER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur ON " & tfrm & "stok.a_grup1 = " & tfrm & "stoktur.a_adi LEFT OUTER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur1 ON " & tfrm & "stoktur.a_id = " & tfrm & "stoktur1.a_gid AND " & tfrm & "stok.a_grup2 = " & tfrm & "stoktur1.a_adi"
        strSQL = strSQL & " GROUP BY " & tfrm & "stoktur.a_id, " & tfrm & "stok.a_grup1, " & tfrm & "stok.a_grup2, " & tfrm & "stoktur1.a_adi"
        strSQL = strSQL & " HAVING(" & tfrm & "stoktur1.a_adi Is NULL)"
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1

            strSQL = ""
            ' Level-2 ids are numbered within their parent (a_gid), not across the table. For
            ' example, if parent 3 already has children 1 and 2, the new child gets 3 and code
            ' G2-3. The MAX is re-read for every row because earlier rows in this loop may share
            ' the parent and have raised its maximum.
            strSQL = "SELECT MAX(a_id) AS EBG1"
            strSQL = strSQL & " FROM " & tfrm & "stoktur1"
            strSQL = strSQL & " WHERE a_gid = " & NULN(TAB, R, "a_id") & ""
            TAB1 = SQL_TABLO(strSQL)
            ID = NULN(TAB1, 0, "EBG1") + 1

            strSQL = ""
            strSQL = "INSERT INTO " & tfrm & "stoktur1"
            strSQL = strSQL & " (a_gid, a_id, a_kod, a_adi, a_akpas, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_uyar)"
            strSQL = strSQL & " VALUES ("
            ' The parent id is stored as a_gid, so later levels can reach this row through
            ' stoktur1.a_gid and stoktur1.a_id.
            strSQL = strSQL & " " & NULN(TAB, R, "a_id") & ", "
            strSQL = strSQL & " " & ID & ", "
            strSQL = strSQL & " 'G2-" & ID & "', "
            strSQL = strSQL & " N'" & Replace(NULA(TAB, R, "a_grup2"), "'", "''") & "', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 0, "
            strSQL = strSQL & " 'HN'"
            strSQL = strSQL & " )"
            SQL_KOS(strSQL)
        Next

        strSQL = ""

        ' A level-3 row belongs to a (level-1 id, level-2 id) pair. The query returns both ids as
        ' a_id and a_id2, and treats a grup3 name as missing only when no stoktur2 row has that
        ' name under the same pair.
        strSQL = "SELECT " & tfrm & "stoktur.a_id, " & tfrm & "stok.a_grup1, " & tfrm & "stoktur1.a_id AS a_id2, " & tfrm & "stok.a_grup2, " & tfrm & "stok.a_grup3, " & tfrm & "stoktur2.a_adi"
        strSQL = strSQL & " FROM " & tfrm & "stok INNER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur ON " & tfrm & "stok.a_grup1 = " & tfrm & "stoktur.a_adi INNER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur1 ON " & tfrm & "stoktur.a_id = " & tfrm & "stoktur1.a_gid AND " & tfrm & "stok.a_grup2 = " & tfrm & "stoktur1.a_adi LEFT OUTER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur2 ON " & tfrm & "stoktur1.a_id = " & tfrm & "stoktur2.a_gid1 AND " & tfrm & "stoktur1.a_gid = " & tfrm & "stoktur2.a_gid AND "
        strSQL = strSQL & " " & tfrm & "stok.a_grup3 = " & tfrm & "stoktur2.a_adi"

        strSQL = strSQL & " GROUP BY " & tfrm & "stoktur.a_id, " & tfrm & "stok.a_grup1, " & tfrm & "stok.a_grup2, " & tfrm & "stok.a_grup3, " & tfrm & "stoktur1.a_id, " & tfrm & "stoktur2.a_adi"
        strSQL = strSQL & " HAVING(" & tfrm & "stoktur2.a_adi Is NULL)"
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1

            strSQL = ""
            ' Numbering restarts for each (a_gid, a_gid1) pair, the same way level 2 restarts per
            ' parent.
            strSQL = "SELECT MAX(a_id) AS EBG1"
            strSQL = strSQL & " FROM " & tfrm & "stoktur2"
            strSQL = strSQL & " WHERE a_gid = " & NULN(TAB, R, "a_id") & ""
            strSQL = strSQL & " AND a_gid1 = " & NULN(TAB, R, "a_id2") & ""
            TAB1 = SQL_TABLO(strSQL)
            ID = NULN(TAB1, 0, "EBG1") + 1

            strSQL = ""
            strSQL = "INSERT INTO " & tfrm & "stoktur2"
            strSQL = strSQL & " (a_gid, a_gid1, a_id, a_kod, a_adi, a_akpas, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_uyar)"
            strSQL = strSQL & " VALUES  ("
            strSQL = strSQL & " " & NULN(TAB, R, "a_id") & ", "
            strSQL = strSQL & " " & NULN(TAB, R, "a_id2") & ", "
            strSQL = strSQL & " " & ID & ", "
            strSQL = strSQL & " 'G3-" & ID & "', "
            strSQL = strSQL & " N'" & Replace(NULA(TAB, R, "a_grup3"), "'", "''") & "', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 0, "
            strSQL = strSQL & " 'HN'"
            strSQL = strSQL & " )"
            SQL_KOS(strSQL)
        Next

        strSQL = ""

        ' Level 4 needs the full path, so three ids are carried as a_id, a_id2 and a_id3. The LEFT
        ' JOIN to stoktur3 matches the name plus all three parent keys.
        strSQL = "SELECT " & tfrm & "stoktur.a_id, " & tfrm & "stok.a_grup1, " & tfrm & "stoktur1.a_id AS a_id2, " & tfrm & "stok.a_grup2, " & tfrm & "stoktur2.a_id AS a_id3, "
        strSQL = strSQL & " " & tfrm & "stok.a_grup3, " & tfrm & "stok.a_grup4, " & tfrm & "stoktur3.a_adi"
        strSQL = strSQL & " FROM " & tfrm & "stok INNER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur ON " & tfrm & "stok.a_grup1 = " & tfrm & "stoktur.a_adi INNER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur1 ON " & tfrm & "stoktur.a_id = " & tfrm & "stoktur1.a_gid AND " & tfrm & "stok.a_grup2 = " & tfrm & "stoktur1.a_adi INNER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur2 ON " & tfrm & "stoktur1.a_id = " & tfrm & "stoktur2.a_gid1 AND " & tfrm & "stoktur1.a_gid = " & tfrm & "stoktur2.a_gid AND "
        strSQL = strSQL & " " & tfrm & "stok.a_grup3 = " & tfrm & "stoktur2.a_adi LEFT OUTER JOIN"
        strSQL = strSQL & " " & tfrm & "stoktur3 ON " & tfrm & "stok.a_grup4 = " & tfrm & "stoktur3.a_adi AND " & tfrm & "stoktur2.a_gid = " & tfrm & "stoktur3.a_gid AND "
        strSQL = strSQL & " " & tfrm & "stoktur2.a_gid1 = " & tfrm & "stoktur3.a_gid1 And " & tfrm & "stoktur2.a_id = " & tfrm & "stoktur3.a_gid2"

        strSQL = strSQL & " GROUP BY " & tfrm & "stoktur.a_id, " & tfrm & "stok.a_grup1, " & tfrm & "stok.a_grup2, " & tfrm & "stok.a_grup3, " & tfrm & "stoktur1.a_id, " & tfrm & "stok.a_grup4, "
        strSQL = strSQL & " " & tfrm & "stoktur3.a_adi, " & tfrm & "stoktur2.a_id"
        strSQL = strSQL & " HAVING(" & tfrm & "stoktur3.a_adi Is NULL)"
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1

            strSQL = ""
            ' The next id is the maximum within the same three-key path plus one. For example,
            ' path (2, 5, 1) with children up to 4 gives id 5 and code G4-5.
            strSQL = "SELECT MAX(a_id) AS EBG1"
            strSQL = strSQL & " FROM " & tfrm & "stoktur3"
            strSQL = strSQL & " WHERE a_gid = " & NULN(TAB, R, "a_id") & ""
            strSQL = strSQL & " AND a_gid1 = " & NULN(TAB, R, "a_id2") & ""
            strSQL = strSQL & " AND a_gid2 = " & NULN(TAB, R, "a_id3") & ""
            TAB1 = SQL_TABLO(strSQL)
            ID = NULN(TAB1, 0, "EBG1") + 1

            strSQL = ""
            strSQL = "INSERT INTO " & tfrm & "stoktur3"
            strSQL = strSQL & " (a_gid, a_gid1, a_gid2, a_id, a_kod, a_adi, a_akpas, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_uyar)"
            strSQL = strSQL & " VALUES  ("
            strSQL = strSQL & " " & NULN(TAB, R, "a_id") & ", "
            strSQL = strSQL & " " & NULN(TAB, R, "a_id2") & ", "
            strSQL = strSQL & " " & NULN(TAB, R, "a_id3") & ", "
            strSQL = strSQL & " " & ID & ", "
            strSQL = strSQL & " 'G4-" & ID & "', "
            strSQL = strSQL & " N'" & Replace(NULA(TAB, R, "a_grup4"), "'", "''") & "', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 1, "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & "', "
            strSQL = strSQL & " N'" & TR2UK(TARIH()) & " 12:00', "
            strSQL = strSQL & " 0, "
            strSQL = strSQL & " 'HN'"
            strSQL = strSQL & " )"
            SQL_KOS(strSQL)
        Next

        strSQL = ""
        ' Groups 5 and 6 are flat lists with no parent. GROUP BY gives one insert for each
        ' distinct non-empty value on the stock cards that is not yet in the list.
        strSQL = "Select " & tfrm & "stok.a_grup5"
        strSQL = strSQL & " FROM " & tfrm & "stok LEFT OUTER JOIN " & tfrm & "stokgrup5 ON " & tfrm & "stok.a_grup5 = " & tfrm & "stokgrup5.a_adi"
        ' Groups 5 and 6 were not part of the NULL-to-'' cleanup. Because NULL <> '' is not true
        ' in SQL, this filter drops both NULL and empty values, so no blank entry is ever created
        ' for these lists.
        strSQL = strSQL & " WHERE " & tfrm & "stokgrup5.a_adi Is NULL AND " & tfrm & "stok.a_grup5 <> ''"
        strSQL = strSQL & " GROUP BY " & tfrm & "stok.a_grup5"
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1
            strSQL = ""
            strSQL = "INSERT INTO " & tfrm & "stokgrup5(a_adi)"
            strSQL = strSQL & " Values (N'" & Replace(NULA(TAB, R, "a_grup5"), "'", "''") & "')"
            SQL_KOS(strSQL)
        Next


        strSQL = ""
        strSQL = "Select " & tfrm & "stok.a_grup6"
        strSQL = strSQL & " FROM " & tfrm & "stok LEFT OUTER JOIN " & tfrm & "stokgrup6 ON " & tfrm & "stok.a_grup6 = " & tfrm & "stokgrup6.a_adi"
        ' Same pattern as group 5, against stokgrup6.
        strSQL = strSQL & " WHERE " & tfrm & "stokgrup6.a_adi Is NULL AND " & tfrm & "stok.a_grup6 <> ''"
        strSQL = strSQL & " GROUP BY " & tfrm & "stok.a_grup6"
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1
            strSQL = ""
            strSQL = "INSERT INTO " & tfrm & "stokgrup6(a_adi)"
            strSQL = strSQL & " Values (N'" & Replace(NULA(TAB, R, "a_grup6"), "'", "''") & "')"
            SQL_KOS(strSQL)
        Next
    End Sub

    ''' <summary>
    ''' Has two passes over stock cards. The first inserts each distinct pair where both a_marka and
    ''' a_model are filled. The second inserts each distinct filled a_marka on its own. A card with
    ''' a brand but no model therefore reaches only the second pass.
    ''' </summary>
    Sub MARKAMODEL_GUNCELLE()
        Dim TAB As New System.Data.DataTable
        Dim R As Long = 0
        Dim strSQL As String = ""
        strSQL = ""
        strSQL = strSQL & " SELECT a_marka , a_model"
        strSQL = strSQL & " FROM " & tfrm & "stok"
        strSQL = strSQL & " GROUP BY a_marka, a_model"
        ' The HAVING conditions act as a row filter on the grouped columns. A pair is skipped if
        ' either side is NULL or empty.
        strSQL = strSQL & " HAVING  (NOT (a_marka IS NULL) AND a_marka <> '') AND (NOT (a_model IS NULL) AND a_model <> '')"
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1
            strSQL = ""
            strSQL = strSQL & " INSERT INTO " & tfrm & "model ( a_marka, a_adi) "
            ' Both values are written with doubled apostrophes, so brand and model names
            ' containing quotes stay inside their N'...' literals.
            strSQL = strSQL & " Values (N'" & Replace(NULA(TAB, R, "a_marka"), "'", "''") & "' , N'" & Replace(NULA(TAB, R, "a_model"), "'", "''") & "')"
            SQL_KOS(strSQL)
        Next

        strSQL = ""
        strSQL = strSQL & " SELECT a_marka "
        strSQL = strSQL & " FROM " & tfrm & "stok"
        strSQL = strSQL & " GROUP BY a_marka "
        strSQL = strSQL & " HAVING  (NOT (a_marka IS NULL) AND a_marka <> '')"
        SQL_KOS(strSQL)
        ' The DataTable read here drives the brand inserts; each row is one distinct non-empty
        ' brand.
        TAB = SQL_TABLO(strSQL)
        For R = 0 To TAB.Rows.Count - 1
            strSQL = ""
            strSQL = strSQL & " INSERT INTO " & tfrm & "marka ( a_adi) "
            strSQL = strSQL & " VALUES (N'" & Replace(NULA(TAB, R, "a_marka"), "'", "''") & "') "
            SQL_KOS(strSQL)
        Next
    End Sub

    ''' <summary>
    ''' Asks for confirmation first; answering no leaves the data untouched. Each account card is
    ''' then checked for two columns independently: a positive a_abakiye gives a type-23 entry with
    ''' a_gc 'C', and a positive a_bbakiye gives a type-24 entry with a_gc 'G'. Zero or negative
    ''' amounts write nothing, and an account may receive both entries.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim T As DataTable = New DataTable
        If SORU("Uyarı", "Dikkat bu işlem Cari hesap kartlarındaki bakiye kadar Açılış Fişi oluşturacaktır. Eğer açılış fişi var ise bakiye ikiye katlanabilir. ", "HE") = XL_Hayir Then Exit Sub
        Dim strsql As String
        Dim SAY1 As Long
        Dim i As Long
        ' The FARE(Me, 1) call is paired with FARE(Me, 0) after the loop, bracketing all inserts.
        FARE(Me, 1)
        strsql = "SELECT a_id, a_kod, a_adi, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur"
        strsql = strsql & " FROM " & tfrm & "cari"
        strsql = strsql & " ORDER BY a_id"
        T = SQL_TABLO(strsql)
        For i = 0 To T.Rows.Count - 1
            If NULD(T, i, "a_abakiye") > 0 Then
                ' A fresh number is taken for each entry from TSAY.MAX_FIS_CH with the entry type
                ' 23. That one value fills a_id, a_islemno, a_belgeno and a_yerid. For example, a
                ' returned 120 gives a_id 120 and document numbers '120'.
                SAY1 = TSAY.MAX_FIS_CH(23, 1)
                strsql = ""
                strsql = "INSERT INTO " & tper & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                ' INSERT … SELECT with only literal columns and no FROM produces exactly one row.
                strsql = strsql & " SELECT "
                strsql = strsql & " " & 23 & " AS a_tur, "
                strsql = strsql & " " & SAY1 & " AS a_id, "
                strsql = strsql & " N'C' AS a_gc, "
                ' The account id is written to both a_cari_id and a_ref_id, and a_yer 'CARI' marks
                ' the entry as coming from an account card.
                strsql = strsql & " " & NULN(T, i, "a_id") & " AS a_cari_id, "
                strsql = strsql & " N'" & SAY1 & "' AS a_islemno, "
                strsql = strsql & " N'" & SAY1 & "' AS a_belgeno, "
                strsql = strsql & "  " & NULN(T, i, "a_id") & "  AS a_ref_id, "
                ' a_tarih and the created/modified dates all use today's date through TTAR.TR2UK.
                ' The time fields use the current short time string, so one entry's stamps come
                ' from a single moment.
                strsql = strsql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_tarih, "
                strsql = strsql & " N'Açılış Kaydı  (ALACAK)' AS a_ack, "
                ' The amount is the card's a_abakiye, the same value tested above, so it is always
                ' positive here.
                strsql = strsql & " " & NULD(T, i, "a_abakiye") & " AS a_mebla, "
                strsql = strsql & " 'CARI' AS a_yer, "
                strsql = strsql & " " & SAY1 & " AS a_yerid, "
                strsql = strsql & " N'" & KUL.KOD & "' AS a_cuser, "
                strsql = strsql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                strsql = strsql & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                strsql = strsql & " N'" & KUL.KOD & "' AS a_muser, "
                strsql = strsql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                strsql = strsql & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime;"
                SQL_KOS(strsql)
            End If
            ' Checked independently of the a_abakiye branch. An account with both balances
            ' positive gets one 'C' entry and one 'G' entry, each with its own number.
            If NULD(T, i, "a_bbakiye") > 0 Then
                ' Numbering for this entry uses type 24, matching the a_tur written below.
                SAY1 = TSAY.MAX_FIS_CH(24, 1)
                strsql = ""
                strsql = "INSERT INTO " & tper & "nakitgc ( a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
                strsql = strsql & " SELECT "
                strsql = strsql & " " & 24 & " AS a_tur, "
                strsql = strsql & " " & SAY1 & " AS a_id, "
                strsql = strsql & " N'G' AS a_gc, "
                strsql = strsql & " " & NULN(T, i, "a_id") & " AS a_cari_id, "
                strsql = strsql & " N'" & SAY1 & "' AS a_islemno, "
                strsql = strsql & " N'" & SAY1 & "' AS a_belgeno, "
                strsql = strsql & "  " & NULN(T, i, "a_id") & "  AS a_ref_id, "
                strsql = strsql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_tarih, "
                strsql = strsql & " N'Açılış Kaydı  (BORÇ)' AS a_ack, "
                ' The amount is the a_bbakiye that passed the positive test above.
                strsql = strsql & " " & NULD(T, i, "a_bbakiye") & " AS a_mebla, "
                strsql = strsql & " 'CARI' AS a_yer, "
                strsql = strsql & " " & SAY1 & " AS a_yerid, "
                strsql = strsql & " N'" & KUL.KOD & "' AS a_cuser, "
                strsql = strsql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                strsql = strsql & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "
                strsql = strsql & " N'" & KUL.KOD & "' AS a_muser, "
                strsql = strsql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                strsql = strsql & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime;"
                SQL_KOS(strsql)
            End If
        Next
        ' Ends the FARE bracket opened before the account query.
        FARE(Me, 0)
    End Sub
End Class
