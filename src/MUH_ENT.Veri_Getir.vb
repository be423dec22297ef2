' Fills dozens of text boxes on the MUH_ENT form, and the label paired with each, from fourteen
' settings tables (tbl_me_tevotv through tbl_me_uretim). Veri_Getir runs one SELECT per table,
' filtered by the firm in KUL.FIRMA and the numeric value of ComboBox1's selection, and reads only
' row 0 of each result. Each column value goes through NULA and, in most cases,
' genel.MuhPlnVarYok, then into a text box. VT_BILGI then takes that box's text, the
' KUL.tfrm-prefixed muhpln table name and the a_kod/a_adi column names, and its result fills the
' paired label. One SQL string and one DataTable are reused by every block, so each block finishes
' reading before the next query replaces them.
Imports eyaz.eyazdll4.eyazTools
Imports eyaz.eyazdll4.eyazTools.KARAKTER
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports GALBEREX.Helper

Partial Public Class MUH_ENT
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Takes no arguments and returns nothing, writing straight into the form's controls. It reads
    ''' ComboBox1.SelectedValue again in every WHERE clause, so calling it after the selection
    ''' changes refills every field for the new value. Its cost is fourteen queries plus one
    ''' VT_BILGI call for each named field.
    ''' </summary>
    Public Sub Veri_Getir()
        Dim SQL As String
        ' The New DataTable is replaced by the first SQL_TABLO result. From then on tb holds only
        ' the latest query's table, which is why each block reads all of its columns before the
        ' next SQL_TABLO call.
        Dim tb As New DataTable
        SQL = ""
        SQL = "SELECT a_fid, a_altev, a_satev, a_alotv, a_saotv"
        SQL += " FROM tbl_me_tevotv"
        ' Val turns the selected value into a number before it is joined into the text: "3" gives
        ' 3, and a value with no leading digits such as "abc" gives 0, making the filter a_sabid =
        ' 0. With KUL.FIRMA = 5 and selection "3" the clause reads WHERE(a_fid = 5) AND (a_sabid =
        ' 3). The same WHERE text is repeated in all fourteen blocks, so a change to the filter
        ' has to be made in each one.
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        ' Only row 0 of this result is read below; any further rows for the same firm and a_sabid
        ' are ignored.
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        ' The four HL_LISTE controls map in order to a_altev, a_satev, a_alotv and a_saotv. Each
        ' value passes through NULA with row 0 and the column name, then through
        ' genel.MuhPlnVarYok, before it becomes the control's code text.
        HL_LISTE1.T_Kod.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_altev"))
        HL_LISTE2.T_Kod.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_satev"))
        HL_LISTE3.T_Kod.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_alotv"))
        HL_LISTE4.T_Kod.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_saotv"))
        ' These lookups run only after all four codes are set, because VT_BILGI reads the code
        ' back from T_Kod.Text. Moving them above the assignments would show names for whatever
        ' codes were on screen before. The table name is KUL.tfrm followed by muhpln, so it
        ' changes with KUL.tfrm.
        HL_LISTE1.T_Adi.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", HL_LISTE1.T_Kod.Text)
        HL_LISTE2.T_Adi.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", HL_LISTE2.T_Kod.Text)
        HL_LISTE3.T_Adi.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", HL_LISTE3.T_Kod.Text)
        HL_LISTE4.T_Adi.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", HL_LISTE4.T_Kod.Text)
        SQL = ""
        ' Reads tbl_me_alsat. Its eight code columns after a_fid fill TextBox1 to TextBox8 in
        ' SELECT order.
        SQL = "SELECT a_fid, a_aindirim, a_ahizmet, a_amasraf, a_avade, a_sindirim, a_shizmet, a_smasraf, a_svade"
        SQL += " FROM tbl_me_alsat"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        ' This assignment discards the tbl_me_tevotv table, which is no longer needed because its
        ' four values already sit in the HL_LISTE controls.
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        TextBox1.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_aindirim"))
        TextBox2.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ahizmet"))
        TextBox3.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_amasraf"))
        TextBox4.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_avade"))
        TextBox5.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_sindirim"))
        TextBox6.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_shizmet"))
        TextBox7.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_smasraf"))
        TextBox8.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_svade"))
        ' In this block Hn is paired with TextBoxn by number: H1 reads TextBox1 and H8 reads
        ' TextBox8.
        H1.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox1.Text)
        H2.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox2.Text)
        H3.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox3.Text)
        H4.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox4.Text)
        H5.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox5.Text)
        H6.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox6.Text)
        H7.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox7.Text)
        H8.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox8.Text)

        SQL = ""
        ' Reads tbl_me_kasa into TextBox9 to TextBox14 and labels H9 to H14. Its a_fon is read by
        ' this query alone, apart from the a_fon that the tbl_me_mustahsil block reads later.
        SQL = "SELECT a_fid, a_gvmal, a_gvhizmet, a_masrafmal, a_masrafhizmet, a_kdv, a_fon"
        SQL += " FROM tbl_me_kasa"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        ' Mapping follows SELECT order: a_gvmal goes to TextBox9 and a_fon to TextBox14.
        TextBox9.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_gvmal"))
        TextBox10.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_gvhizmet"))
        TextBox11.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_masrafmal"))
        TextBox12.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_masrafhizmet"))
        TextBox13.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_kdv"))
        TextBox14.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_fon"))

        ' The label numbers match the box numbers here as well, so H9 names the code in TextBox9.
        H9.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox9.Text)
        H10.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox10.Text)
        H11.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox11.Text)
        H12.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox12.Text)
        H13.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox13.Text)
        H14.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox14.Text)


        SQL = ""
        ' Reads tbl_me_fatura as two parallel sets, a_hkdv1 to 5 and a_ikdv1 to 5, each number
        ' with an h and an i column, plus a_hkdvyuv and a_ikdvyuv. That makes 33 columns including
        ' a_fid.
        SQL = "SELECT a_fid, "
        SQL += " a_hkdv1, a_hkdv1h, a_hkdv1i, "
        SQL += " a_hkdv2, a_hkdv2h, a_hkdv2i, "
        SQL += " a_hkdv3, a_hkdv3h, a_hkdv3i, "
        SQL += " a_hkdv4, a_hkdv4h, a_hkdv4i, "
        SQL += " a_hkdv5, a_hkdv5h, a_hkdv5i, a_hkdvyuv,"
        SQL += " a_ikdv1, a_ikdv1h, a_ikdv1i, "
        SQL += " a_ikdv2, a_ikdv2h, a_ikdv2i, "
        SQL += " a_ikdv3, a_ikdv3h, a_ikdv3i, "
        SQL += " a_ikdv4, a_ikdv4h, a_ikdv4i, "
        SQL += " a_ikdv5, a_ikdv5h, a_ikdv5i, a_ikdvyuv "
        SQL += " FROM tbl_me_fatura"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        ' The bare a_hkdvN and a_ikdvN columns are the only values in this method written without
        ' genel.MuhPlnVarYok, and none of them gets a VT_BILGI label. The h and i columns beside
        ' them are handled like the other code fields.
        TextBox15.Text = eyaz.eyazdll4.NULA(tb, 0, "a_hkdv1")
        TextBox16.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv1h"))
        TextBox17.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv1i"))
        TextBox18.Text = eyaz.eyazdll4.NULA(tb, 0, "a_hkdv2")
        ' Box numbers do not follow column order here. a_hkdv1 puts h in TextBox16 and i in
        ' TextBox17, but every later a_hkdv pair and all five a_ikdv pairs put h in the
        ' higher-numbered box, e.g. a_hkdv2h in TextBox20 and a_hkdv2i in TextBox19. The mapping
        ' has to be read from these lines, not inferred from the numbers.
        TextBox20.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv2h"))
        TextBox19.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv2i"))
        TextBox21.Text = eyaz.eyazdll4.NULA(tb, 0, "a_hkdv3")
        TextBox23.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv3h"))
        TextBox22.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv3i"))
        TextBox24.Text = eyaz.eyazdll4.NULA(tb, 0, "a_hkdv4")
        TextBox26.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv4h"))
        TextBox25.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv4i"))
        TextBox27.Text = eyaz.eyazdll4.NULA(tb, 0, "a_hkdv5")
        TextBox29.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv5h"))
        TextBox28.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdv5i"))
        ' The yuv columns land in TextBox78 and TextBox79, outside the TextBox15 to TextBox44
        ' range the rest of this table uses.
        TextBox78.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hkdvyuv"))

        ' The a_ikdv set starts at TextBox30 and repeats the three-box stride of the a_hkdv set:
        ' bare value, then h in the higher box and i in the lower.
        TextBox30.Text = eyaz.eyazdll4.NULA(tb, 0, "a_ikdv1")
        TextBox32.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv1h"))
        TextBox31.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv1i"))
        TextBox33.Text = eyaz.eyazdll4.NULA(tb, 0, "a_ikdv2")
        TextBox35.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv2h"))
        TextBox34.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv2i"))
        TextBox36.Text = eyaz.eyazdll4.NULA(tb, 0, "a_ikdv3")
        TextBox38.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv3h"))
        TextBox37.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv3i"))
        TextBox39.Text = eyaz.eyazdll4.NULA(tb, 0, "a_ikdv4")
        TextBox41.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv4h"))
        TextBox40.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv4i"))
        TextBox42.Text = eyaz.eyazdll4.NULA(tb, 0, "a_ikdv5")
        TextBox44.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv5h"))
        TextBox43.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdv5i"))
        TextBox79.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ikdvyuv"))

        ' Each label follows its box number (H20 reads TextBox20, which holds a_hkdv2h), so the
        ' swapped box order above carries through to the labels. Boxes holding bare values
        ' (TextBox15, 18, 21 and so on up to 42) have no label line.
        H16.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox16.Text)
        H17.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox17.Text)
        H19.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox19.Text)
        H20.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox20.Text)
        H22.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox22.Text)
        H23.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox23.Text)
        H25.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox25.Text)
        H26.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox26.Text)
        H28.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox28.Text)
        H29.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox29.Text)
        ' H78 and H79 sit between the a_hkdv and a_ikdv labels, and each reads only its own box.
        H78.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox78.Text)
        H79.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox79.Text)
        H31.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox31.Text)
        H32.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox32.Text)
        H34.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox34.Text)
        H35.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox35.Text)
        H37.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox37.Text)
        H38.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox38.Text)
        H40.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox40.Text)
        H41.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox41.Text)
        H43.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox43.Text)
        H44.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox44.Text)


        SQL = ""
        ' tbl_me_stokfis supplies fifteen code columns after a_fid. a_ydsatis is handled first
        ' with Label113; the rest go to TextBox45 to TextBox56 and to TextBox86 and TextBox87.
        SQL = "SELECT a_fid, a_ticarimal, a_satis, a_ydsatis, a_sarf, a_fire, a_uretim, a_yansitma, "
        SQL += " a_sairgiris, a_saircikis, a_alisiade, a_satisiade, a_alisindirim, a_satisindirim,"
        SQL += " a_msfiyatfarki , a_mafiyatfarki"
        SQL += " FROM tbl_me_stokfis"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        ' Label113 is filled straight after TextBox107, while the other stock fields get their
        ' labels as a group below. Either order works, because the lookup only needs its own box
        ' to be set first.
        TextBox107.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ydsatis"))
        Label113.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox107.Text)

        ' These twelve columns fill TextBox45 to TextBox56 in SELECT order, skipping a_ydsatis,
        ' which was placed above.
        TextBox45.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ticarimal"))
        TextBox46.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_satis"))
        TextBox47.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_sarf"))
        TextBox48.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_fire"))
        TextBox49.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_uretim"))
        TextBox50.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_yansitma"))
        TextBox51.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_sairgiris"))
        TextBox52.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_saircikis"))
        TextBox53.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_alisiade"))
        TextBox54.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_satisiade"))
        TextBox55.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_alisindirim"))
        TextBox56.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_satisindirim"))
        ' The SELECT lists a_msfiyatfarki before a_mafiyatfarki, yet a_mafiyatfarki goes to
        ' TextBox86 and a_msfiyatfarki to TextBox87. Values are fetched by column name through
        ' NULA, so SELECT order does not decide the box.
        TextBox86.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_mafiyatfarki"))
        TextBox87.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_msfiyatfarki"))

        H45.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox45.Text)
        H46.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox46.Text)
        H47.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox47.Text)
        H48.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox48.Text)
        H49.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox49.Text)
        H50.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox50.Text)
        H51.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox51.Text)
        H52.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox52.Text)
        H53.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox53.Text)
        H54.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox54.Text)
        H55.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox55.Text)
        H56.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox56.Text)
        ' Label42 and Label49 name TextBox86 and TextBox87, outside the Hn naming used for the
        ' other stock fields.
        Label42.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox86.Text)
        Label49.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox87.Text)

        SQL = ""
        ' Reads tbl_me_ceksenet's ten code columns into TextBox57 to TextBox62, TextBox70 and
        ' TextBox82 to TextBox84, each named by the H label of the same number.
        SQL = "SELECT a_fid, a_eldekicek, a_eldekisenet, a_protestosenet, a_borcsenet, a_provmasraf, a_protestomasraf, a_karsiliksizcek, a_verilencek, a_tahedlmycek, a_tahedlmysen"
        SQL += " FROM tbl_me_ceksenet"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        TextBox57.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_eldekicek"))
        TextBox58.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_eldekisenet"))
        TextBox59.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_protestosenet"))
        TextBox60.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_borcsenet"))
        TextBox61.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_provmasraf"))
        TextBox62.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_karsiliksizcek"))
        ' a_protestomasraf comes before a_karsiliksizcek in the SELECT but goes to TextBox70, not
        ' to the next free number.
        TextBox70.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_protestomasraf"))


        ' The last three columns go to TextBox82 to TextBox84 in SELECT order.
        TextBox82.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_verilencek"))
        TextBox83.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_tahedlmycek"))
        TextBox84.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_tahedlmysen"))


        ' As in the earlier blocks, these lookups follow the assignments above, since each reads
        ' the code just written to its box.
        H57.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox57.Text)
        H58.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox58.Text)
        H59.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox59.Text)
        H60.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox60.Text)
        H61.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox61.Text)
        H62.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox62.Text)
        H70.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox70.Text)
        H82.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox82.Text)
        H83.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox83.Text)
        H84.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox84.Text)


        SQL = ""
        ' Reads tbl_me_banka's nine columns into TextBox63 to TextBox69, TextBox80 and TextBox81,
        ' named by H63 to H69, H80 and H81.
        SQL = "SELECT a_fid, a_carihesap, a_bankakredi, a_takascek, a_tahsilsenet, a_kesilencek, a_teminatsenet, a_teminatcek, a_komisyonhes, a_hazirdeghes"
        SQL += " FROM tbl_me_banka"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        TextBox63.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_carihesap"))
        TextBox64.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_bankakredi"))
        TextBox65.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_takascek"))
        TextBox66.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_tahsilsenet"))
        TextBox67.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_kesilencek"))
        TextBox68.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_teminatsenet"))
        TextBox69.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_teminatcek"))
        ' a_komisyonhes and a_hazirdeghes skip to TextBox80 and TextBox81, past the numbers the
        ' ceksenet block already uses.
        TextBox80.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_komisyonhes"))
        TextBox81.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_hazirdeghes"))

        H63.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox63.Text)
        H64.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox64.Text)
        H65.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox65.Text)
        H66.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox66.Text)
        H67.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox67.Text)
        H68.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox68.Text)
        H69.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox69.Text)
        H80.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox80.Text)
        H81.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox81.Text)


        SQL = ""
        ' Reads tbl_me_cari. a_alici and a_aliciuv go to TextBox71 and TextBox73, a_satici and
        ' a_saticiuv to TextBox72 and TextBox74, so the odd-numbered boxes hold the a_alici pair
        ' and the even-numbered boxes the a_satici pair.
        SQL = "SELECT a_fid, a_alici, a_aliciuv, a_satici, a_saticiuv"
        SQL += " FROM tbl_me_cari"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        TextBox71.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_alici"))
        TextBox73.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_aliciuv"))
        TextBox72.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_satici"))
        TextBox74.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_saticiuv"))

        H71.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox71.Text)
        H73.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox73.Text)
        H72.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox72.Text)
        H74.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox74.Text)

        SQL = ""
        ' Reads tbl_me_mustahsil. a_stopaj, a_fon and a_bagkur fill TextBox75, TextBox76 and
        ' TextBox77 in that order, which differs from the SELECT order.
        SQL = "SELECT a_fid, a_fon, a_stopaj, a_bagkur"
        SQL += " FROM tbl_me_mustahsil"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        ' The labels H75 to H77 below follow the same box numbers.
        TextBox75.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_stopaj"))
        TextBox76.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_fon"))
        TextBox77.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_bagkur"))

        H75.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox75.Text)
        H76.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox76.Text)
        H77.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox77.Text)

        SQL = ""
        ' tbl_me_smm selects only the two code columns and no a_fid, though the WHERE still
        ' filters on a_fid.
        SQL = "SELECT a_gyg, a_ovf"
        SQL += " FROM tbl_me_smm"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL)
        TextBox89.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_gyg"))
        TextBox88.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ovf"))
        ' Label48 names TextBox89 (a_gyg) and Label47 names TextBox88 (a_ovf); label and box
        ' numbers run in opposite directions.
        Label48.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox89.Text)
        Label47.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox88.Text)

        SQL = ""
        ' Reads tbl_me_bordro, whose thirteen columns after a_fid and a_sabid are all read below.
        SQL = "SELECT     a_fid, a_sabid, a_brutucret, a_isszlksigprmisci,  "
        SQL += " a_isszlksigprmisvrn, a_sosguvdesprmisci, a_sosguvdesprmisvrn, "
        SQL += " a_sgkisvindirim, a_gelvergisi, a_damgavergisi, a_agi, a_net,"
        SQL += " a_isszlksigprmisvrnB , a_sosguvdesprmisvrnB, a_bes"
        SQL += " FROM tbl_me_bordro"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        ' This call and the three queries after it pass "R", False, False, False after the SQL
        ' text, unlike the single-argument calls above. A query added beside them would need the
        ' same arguments to behave alike.
        tb = eyaz.eyazdll4.SQL_TABLO(SQL, "R", False, False, False)
        TextBox91.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_brutucret"))
        ' Boxes come in numbered pairs but not by column order: TextBox91 takes a_brutucret while
        ' TextBox90 takes a_sosguvdesprmisvrn.
        TextBox90.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_sosguvdesprmisvrn"))
        TextBox93.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_isszlksigprmisvrn"))

        TextBox92.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_sosguvdesprmisci"))
        TextBox95.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_isszlksigprmisci"))
        TextBox94.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_damgavergisi"))
        TextBox97.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_gelvergisi"))
        TextBox96.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_agi"))
        TextBox99.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_sgkisvindirim"))
        TextBox98.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_net"))
        ' The B-suffixed columns are separate from a_isszlksigprmisvrn and a_sosguvdesprmisvrn and
        ' go to TextBox100 and TextBox101.
        TextBox100.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_isszlksigprmisvrnB"))
        TextBox101.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_sosguvdesprmisvrnB"))

        ' a_bes and its label Label116 are filled together, ahead of the other bordro labels.
        TextBox108.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_bes"))
        Label116.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox108.Text)

        ' The bordro label numbers have no link to their box numbers: Label55 names TextBox91,
        ' Label54 names TextBox90 and Label61 names TextBox93. Only these lines fix the pairing.
        Label55.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox91.Text)
        Label54.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox90.Text)
        Label61.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox93.Text)

        Label59.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox92.Text)
        Label69.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox95.Text)
        Label67.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox94.Text)
        Label77.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox97.Text)
        Label75.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox96.Text)
        Label85.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox99.Text)
        Label83.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox98.Text)

        ' Label95 names TextBox101 (a_sosguvdesprmisvrnB) and Label91 names TextBox100
        ' (a_isszlksigprmisvrnB).
        Label95.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox101.Text)
        Label91.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox100.Text)

        SQL = ""
        ' Reads tbl_me_giderpus. a_stopaj, a_cari and a_stok fill TextBox104, TextBox102 and
        ' TextBox103, named by Label107, Label99 and Label103.
        SQL = "SELECT     a_fid, a_sabid, a_cari, a_stok, a_stopaj "
        SQL += " FROM tbl_me_giderpus"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        ' Same extended SQL_TABLO arguments as the bordro query.
        tb = eyaz.eyazdll4.SQL_TABLO(SQL, "R", False, False, False)
        TextBox104.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_stopaj"))
        TextBox102.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_cari"))
        TextBox103.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_stok"))


        Label107.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox104.Text)
        Label99.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox102.Text)
        Label103.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox103.Text)

        SQL = ""
        ' Reads tbl_me_kambiyo. a_kar goes to TextBox106 with Label110, and a_zarar to TextBox105
        ' with Label109.
        SQL = "SELECT     a_fid, a_sabid, a_kar, a_zarar"
        SQL += " FROM tbl_me_kambiyo"
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL, "R", False, False, False)
        ' The box numbers run downward against the SELECT order.
        TextBox106.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_kar"))
        TextBox105.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_zarar"))

        Label110.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox106.Text)
        Label109.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox105.Text)



        SQL = ""
        ' This block puts FROM tbl_me_uretim inside the first string instead of on its own line.
        ' Its column names are mixed case, and NULA receives them in that same case.
        SQL = "SELECT a_fid, a_ilkMadde, a_ilkGider, a_Mamul, a_YMamul, a_sabid  FROM tbl_me_uretim "
        SQL += " WHERE(a_fid = " & eyaz.eyazdll4.KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox1.SelectedValue) & ")"
        tb = eyaz.eyazdll4.SQL_TABLO(SQL, "R", False, False, False)
        ' The four columns fill TextBox115 down to TextBox112, and Label122 down to Label119 name
        ' them in the same order.
        TextBox115.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ilkMadde"))
        TextBox114.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_ilkGider"))
        TextBox113.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_Mamul"))
        TextBox112.Text = genel.MuhPlnVarYok(eyaz.eyazdll4.NULA(tb, 0, "a_YMamul"))
        ' The last lookups of the method. After these, tb holds only the tbl_me_uretim result
        ' until the method returns.
        Label122.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox115.Text)
        Label121.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox114.Text)
        Label120.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox113.Text)
        Label119.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "muhpln", "a_kod", "a_adi", TextBox112.Text)

    End Sub
End Class
