' Saves the accounting-integration account settings of the current firm for the definition chosen
' in ComboBox1. B_KAYIT_Click goes through fourteen tables in a fixed order, from tbl_me_tevotv to
' tbl_me_uretim. For each one it deletes the rows of the firm (KUL.FIRMA) and definition (a_sabid)
' and then inserts a single row built from the form's text boxes. Every row is keyed by the same
' pair of values, so saving again replaces the firm's settings for that definition. Changing the
' definition hands over to Veri_Getir, and eight account boxes pass their value to DEGER_ATA when
' they lose focus.
Imports eyaz
Partial Public Class MUH_ENT
    Inherits Form

    ''' <summary>
    ''' Each table gets the same two steps: a DELETE and then an INSERT for the pair (firm,
    ''' definition), each sent through SQL_KOS with False. Run twice, it still leaves one row per
    ''' table for the pair, not two. Both statements are plain strings built from KUL.FIRMA,
    ''' Val(ComboBox1.SelectedValue) and the boxes' text.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        ' SORGU is rebuilt for every statement. Each block either assigns the first clause or
        ' clears SORGU before appending, so no earlier text carries over.
        Dim SORGU As String = ""


        SORGU = "DELETE FROM tbl_me_tevotv"
        ' Val turns the chosen value into a number. With KUL.FIRMA 3 and a selected value of "12",
        ' the filter reads "WHERE(a_fid = 3) AND (a_sabid = 12)". Text that does not start with a
        ' digit gives 0, and "12abc" gives 12. The INSERT below uses the same expression, so the
        ' row it writes is the one this DELETE clears on the next save.
        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_tevotv"
        SORGU += " (a_fid, a_sabid, a_altev, a_satev, a_alotv, a_saotv)"
        SORGU += " VALUES  ("
        ' The values follow the column list above by position. Changing which box feeds which
        ' column means keeping both lists in the same order.
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        ' Each account box's text goes through MuhPlnVarYok and is then placed between N' and ',
        ' so it is stored as a Unicode string literal. Every text column of the other tables
        ' follows this pattern.
        SORGU += " N'" & MuhPlnVarYok(HL_LISTE1.T_Kod.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(HL_LISTE2.T_Kod.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(HL_LISTE3.T_Kod.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(HL_LISTE4.T_Kod.Text) & "' "
        SORGU += " )"

        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_alsat"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_alsat"
        ' The value list below has ten entries, two keys and eight boxes (TextBox1 to TextBox8),
        ' matching this column list one for one.
        SORGU += " (a_fid,  a_sabid, a_aindirim, a_ahizmet, a_amasraf, a_avade, a_sindirim, a_shizmet, a_smasraf, a_svade)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox1.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox2.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox3.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox4.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox5.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox6.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox7.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox8.Text) & "'"
        SORGU += " )"

        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_kasa"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_kasa"
        ' The eight columns take the two keys and then TextBox9 to TextBox14, in that order.
        SORGU += " (a_fid, a_sabid, a_gvmal, a_gvhizmet, a_masrafmal, a_masrafhizmet, a_kdv, a_fon)"
        SORGU += " VALUES     ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox9.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox10.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox11.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox12.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox13.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox14.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_fatura"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        ' The columns come as five trios for one side (a_hkdv1 to a_hkdv5, each with its h and i
        ' account), then a_hkdvyuv, then the same layout for the a_ikdv side, 34 columns in all.
        SORGU = "INSERT INTO tbl_me_fatura"
        SORGU += " (a_fid, a_sabid,"
        SORGU += " a_hkdv1, a_hkdv1h, a_hkdv1i, "
        SORGU += " a_hkdv2, a_hkdv2h, a_hkdv2i, "
        SORGU += " a_hkdv3, a_hkdv3h, a_hkdv3i, "
        SORGU += " a_hkdv4, a_hkdv4h, a_hkdv4i, "
        SORGU += " a_hkdv5, a_hkdv5h, a_hkdv5i, a_hkdvyuv,"
        SORGU += " a_ikdv1, a_ikdv1h, a_ikdv1i, "
        SORGU += " a_ikdv2, a_ikdv2h, a_ikdv2i, "
        SORGU += " a_ikdv3, a_ikdv3h, a_ikdv3i, "
        SORGU += " a_ikdv4, a_ikdv4h, a_ikdv4i, "
        SORGU += " a_ikdv5, a_ikdv5h, a_ikdv5i, a_ikdvyuv"
        SORGU += " )"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        ' The first value of each trio goes in unquoted through Val, so it is stored as a number.
        ' For example, "18" gives 18 and an empty box gives 0. The two account codes that follow
        ' are quoted strings.
        SORGU += " " & Val(TextBox15.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox16.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox17.Text) & "', "
        SORGU += " " & Val(TextBox18.Text) & ", "
        ' In the second to fifth trios the higher-numbered box comes first (TextBox20 before
        ' TextBox19, and so on). It lines up with the h column, and the lower-numbered box lines
        ' up with the i column.
        SORGU += " N'" & MuhPlnVarYok(TextBox20.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox19.Text) & "', "
        SORGU += " " & Val(TextBox21.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox23.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox22.Text) & "', "
        SORGU += " " & Val(TextBox24.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox26.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox25.Text) & "', "
        SORGU += " " & Val(TextBox27.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox29.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox28.Text) & "', "
        ' TextBox78 fills a_hkdvyuv, closing the first side. TextBox79 at the end fills a_ikdvyuv.
        SORGU += " N'" & MuhPlnVarYok(TextBox78.Text) & "', "
        SORGU += " " & Val(TextBox30.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox32.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox31.Text) & "', "
        SORGU += " " & Val(TextBox33.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox35.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox34.Text) & "', "
        SORGU += " " & Val(TextBox36.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox38.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox37.Text) & "', "
        SORGU += " " & Val(TextBox39.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox41.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox40.Text) & "', "
        SORGU += " " & Val(TextBox42.Text) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox44.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox43.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox79.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_stokfis"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_stokfis"
        ' These seventeen columns take the two keys and then fifteen boxes in order. TextBox107
        ' sits third, against a_ydsatis, out of the numeric run. TextBox86 and TextBox87 come last
        ' and fill the two price-difference columns.
        SORGU += " (a_fid, a_sabid, a_ticarimal, a_satis, a_ydsatis, a_sarf, a_fire, a_uretim, a_yansitma, a_sairgiris,"
        SORGU += "  a_saircikis, a_alisiade, a_satisiade, a_alisindirim, a_satisindirim,a_mafiyatfarki,a_msfiyatfarki)"
        SORGU += " VALUES ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "

        SORGU += " N'" & MuhPlnVarYok(TextBox45.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox46.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox107.Text) & "', " 'YURT DISI SATIS
        SORGU += " N'" & MuhPlnVarYok(TextBox47.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox48.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox49.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox50.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox51.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox52.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox53.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox54.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox55.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox56.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox86.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox87.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_ceksenet"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_ceksenet"
        ' Twelve columns take the two keys and ten boxes. TextBox70 is sixth, against
        ' a_protestomasraf, so the box order does not follow the numbers.
        SORGU += " (a_fid, a_sabid, a_eldekicek, a_eldekisenet, a_protestosenet, a_borcsenet, a_provmasraf, a_protestomasraf, a_karsiliksizcek, a_verilencek, a_tahedlmycek, a_tahedlmysen)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox57.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox58.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox59.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox60.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox61.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox70.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox62.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox82.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox83.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox84.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_banka"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_banka"
        ' The nine account columns take TextBox63 to TextBox69 and then TextBox80 and TextBox81,
        ' in that order.
        SORGU += " (a_fid, a_sabid, a_carihesap, a_bankakredi, a_takascek, a_tahsilsenet, a_kesilencek, a_teminatsenet, a_teminatcek, a_komisyonhes, a_hazirdeghes)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox63.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox64.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox65.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox66.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox67.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox68.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox69.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox80.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox81.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_cari"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_cari"
        ' The boxes go in as 71, 73, 72, 74: TextBox73 fills a_aliciuv and TextBox72 fills
        ' a_satici.
        SORGU += " (a_fid, a_sabid, a_alici, a_aliciuv, a_satici, a_saticiuv)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox71.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox73.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox72.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox74.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_mustahsil"

        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_mustahsil"
        ' TextBox76 fills a_fon, TextBox75 fills a_stopaj and TextBox77 fills a_bagkur.
        SORGU += " (a_fid, a_sabid, a_fon, a_stopaj, a_bagkur)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox76.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox75.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox77.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        'tbl_me_smm
        SORGU = ""
        SORGU = "DELETE FROM tbl_me_smm"
        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)
        SORGU = ""

        SORGU = "INSERT INTO tbl_me_smm"
        ' TextBox89 fills a_gyg and TextBox88 fills a_ovf.
        SORGU += " (a_fid, a_sabid, a_gyg, a_ovf)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox89.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox88.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        'tbl_me_bordro

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_bordro"
        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_bordro"
        ' Thirteen account columns, then the two keys. The boxes come in pairs with the higher
        ' number first (91, 90, 93, 92, and so on), followed by TextBox100, TextBox101 and
        ' TextBox108 for the last three columns.
        SORGU += " (a_fid, a_sabid, a_brutucret, a_sosguvdesprmisvrn, a_isszlksigprmisvrn, a_sosguvdesprmisci, "
        SORGU += " a_isszlksigprmisci, a_damgavergisi, a_gelvergisi, a_agi, a_sgkisvindirim, a_net,"
        SORGU += " a_isszlksigprmisvrnB , a_sosguvdesprmisvrnB ,a_bes)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox91.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox90.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox93.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox92.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox95.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox94.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox97.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox96.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox99.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox98.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox100.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox101.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox108.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        'tbl_me_giderpus

        SORGU = ""
        SORGU = "DELETE FROM tbl_me_giderpus"
        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_giderpus"
        ' TextBox104 fills a_stopaj, TextBox102 fills a_cari and TextBox103 fills a_stok.
        SORGU += " (a_fid, a_sabid, a_stopaj , a_cari, a_stok)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox104.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox102.Text) & "' ,"
        SORGU += " N'" & MuhPlnVarYok(TextBox103.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        'tbl_me_kambiyo
        SORGU = ""
        SORGU = "DELETE FROM tbl_me_kambiyo"
        SORGU += " WHERE(a_fid = " & eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO tbl_me_kambiyo"
        ' TextBox106 fills a_kar and TextBox105 fills a_zarar.
        SORGU += " (a_fid, a_sabid, a_kar, a_zarar)"
        SORGU += " VALUES  ("
        SORGU += " " & eyazdll4.KUL.FIRMA & ", " & Val(ComboBox1.SelectedValue) & ", "
        SORGU += " N'" & MuhPlnVarYok(TextBox106.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox105.Text) & "' "
        SORGU += " )"
        SQL_KOS(SORGU, False)

        'tbl_me_uretim
        SORGU = ""
        ' This filter is written with one pair of parentheses around both conditions. It matches
        ' the same rows as the other tables' filters.
        SORGU += "DELETE FROM tbl_me_uretim  "
        SORGU += " WHERE (a_fid = " & eyazdll4.KUL.FIRMA & " AND a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        SQL_KOS(SORGU, False)
        SORGU = ""

        ' This column list names a_fid first and a_sabid last, unlike every earlier table. The
        ' value list below follows that order, putting the definition's value after the four
        ' account boxes (TextBox115 down to TextBox112).
        SORGU += " INSERT INTO [dbo].[tbl_me_uretim]"
        SORGU += "   ([a_fid]"
        SORGU += "   ,[a_ilkMadde]"
        SORGU += "   ,[a_ilkGider]"
        SORGU += "   ,[a_Mamul]"
        SORGU += "   ,[a_YMamul]"
        SORGU += "   ,[a_sabid])"
        SORGU += " VALUES(" & eyazdll4.KUL.FIRMA & ","
        SORGU += " N'" & MuhPlnVarYok(TextBox115.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox114.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox113.Text) & "', "
        SORGU += " N'" & MuhPlnVarYok(TextBox112.Text) & "', "
        ' The definition value goes last here to match the [a_sabid] column at the end of the list
        ' above. If it moved next to the firm value, the columns would receive the wrong values.
        SORGU += "" & Val(ComboBox1.SelectedValue) & ""
        SORGU += ")"
        SQL_KOS(SORGU, False)

        ' The confirmation appears once the fourteenth table's INSERT has been sent, and focus
        ' goes back to the first box of the form.
        SORU("Bilgi", "Kayıt Saklandı", "T")

        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Each change of definition calls Veri_Getir. B_KAYIT_Click reads the same
    ''' ComboBox1.SelectedValue, so the rows saved are keyed by whichever definition is picked at
    ''' the moment of saving.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Veri_Getir()
    End Sub

    ''' <summary>
    ''' When focus leaves TextBox70 to TextBox77, each box passes itself and the H control with the
    ''' same number to DEGER_ATA. Only these eight boxes have such a handler in this file.
    ''' </summary>
    Private Sub TextBox70_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox70.LostFocus
        DEGER_ATA(TextBox70, H70)
    End Sub
    Private Sub TextBox71_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox71.LostFocus
        DEGER_ATA(TextBox71, H71)
    End Sub
    Private Sub TextBox72_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox72.LostFocus
        DEGER_ATA(TextBox72, H72)
    End Sub
    Private Sub TextBox73_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox73.LostFocus
        DEGER_ATA(TextBox73, H73)
    End Sub
    Private Sub TextBox74_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox74.LostFocus
        DEGER_ATA(TextBox74, H74)
    End Sub
    Private Sub TextBox75_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox75.LostFocus
        DEGER_ATA(TextBox75, H75)
    End Sub
    Private Sub TextBox76_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox76.LostFocus
        DEGER_ATA(TextBox76, H76)
    End Sub
    Private Sub TextBox77_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox77.LostFocus
        DEGER_ATA(TextBox77, H77)
    End Sub
End Class
