' Wires this form's entry controls to two shared helpers and copies a template into a new one.
' Each numbered text box has one companion control, and the same pair goes to Dugme_Bas from a
' Click handler and, for some boxes, to DEGER_ATA from a LostFocus handler. Copying takes two
' steps. SimpleButton1 stores the ComboBox1 choice on Label41 (text for display, selected value in
' Tag) and shows GroupBox1. SimpleButton2 then treats that Tag as the source template id, inserts
' a new template header, and clones the firm's rows in twelve settings tables onto the new id,
' while SimpleButton3 only hides the panel.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.SQL

Partial Public Class MUH_ENT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' LostFocus fires however the box is left (Tab, mouse, or a Focus call from code), and there
    ''' is no check for a changed value, so DEGER_ATA runs with TextBox78 and H78 on every exit.
    ''' </summary>
    Private Sub TextBox78_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox78.LostFocus
        Call DEGER_ATA(TextBox78, H78)
    End Sub

    ''' <summary>
    ''' Same pattern as TextBox78: the box and its same-numbered companion are handed to DEGER_ATA,
    ''' matching the pair that the B79 Click handler below gives to Dugme_Bas.
    ''' </summary>
    Private Sub TextBox79_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox79.LostFocus
        Call DEGER_ATA(TextBox79, H79)
    End Sub

    Private Sub TextBox80_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox80.LostFocus
        Call DEGER_ATA(TextBox80, H80)
    End Sub

    Private Sub TextBox81_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox81.LostFocus
        Call DEGER_ATA(TextBox81, H81)
    End Sub

    ''' <summary>
    ''' TextBox78 to TextBox84 are the boxes here with LostFocus handlers, and each pair is also
    ''' routed by a Click handler later in the file, so both entry points act on identical
    ''' arguments.
    ''' </summary>
    Private Sub TextBox82_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox82.LostFocus
        Call DEGER_ATA(TextBox82, H82)
    End Sub

    Private Sub TextBox83_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox83.LostFocus
        Call DEGER_ATA(TextBox83, H83)
    End Sub

    Private Sub TextBox84_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox84.LostFocus
        ' Last of the seven LostFocus handlers; changing which companion a box uses means editing
        ' this line and the matching Click handler together.
        Call DEGER_ATA(TextBox84, H84)
    End Sub

#Region "HESAPLAR"

    ''' <summary>
    ''' In each handler of this region, the number in the handler name, the text box and the
    ''' companion is the same, so renumbering a control means editing the Handles clause and both
    ''' arguments at once.
    ''' </summary>
    Private Sub B1_Click(sender As System.Object, e As System.EventArgs) Handles B1.Click
        Call Dugme_Bas(TextBox1, H1)
    End Sub

    Private Sub B2_Click(sender As System.Object, e As System.EventArgs) Handles B2.Click
        Call Dugme_Bas(TextBox2, H2)
    End Sub

    Private Sub B3_Click(sender As System.Object, e As System.EventArgs) Handles B3.Click
        Call Dugme_Bas(TextBox3, H3)
    End Sub

    Private Sub B4_Click(sender As System.Object, e As System.EventArgs) Handles B4.Click
        Call Dugme_Bas(TextBox4, H4)
    End Sub

    Private Sub B5_Click(sender As System.Object, e As System.EventArgs) Handles B5.Click
        Call Dugme_Bas(TextBox5, H5)
    End Sub

    Private Sub B6_Click(sender As System.Object, e As System.EventArgs) Handles B6.Click
        Call Dugme_Bas(TextBox6, H6)
    End Sub

    Private Sub B7_Click(sender As System.Object, e As System.EventArgs) Handles B7.Click
        Call Dugme_Bas(TextBox7, H7)
    End Sub

    Private Sub B8_Click(sender As System.Object, e As System.EventArgs) Handles B8.Click
        Call Dugme_Bas(TextBox8, H8)
    End Sub

    Private Sub B9_Click(sender As System.Object, e As System.EventArgs) Handles B9.Click
        ' Each handler is bound only through its own Handles clause, so whether it fires does not
        ' depend on where it sits in the file or on its neighbours.
        Call Dugme_Bas(TextBox9, H9)
    End Sub

    Private Sub B10_Click(sender As System.Object, e As System.EventArgs) Handles B10.Click
        Call Dugme_Bas(TextBox10, H10)
    End Sub

    Private Sub B11_Click(sender As System.Object, e As System.EventArgs) Handles B11.Click
        Call Dugme_Bas(TextBox11, H11)
    End Sub

    Private Sub B12_Click(sender As System.Object, e As System.EventArgs) Handles B12.Click
        Call Dugme_Bas(TextBox12, H12)
    End Sub

    Private Sub B13_Click(sender As System.Object, e As System.EventArgs) Handles B13.Click
        Call Dugme_Bas(TextBox13, H13)
    End Sub

    Private Sub B14_Click(sender As System.Object, e As System.EventArgs) Handles B14.Click
        Call Dugme_Bas(TextBox14, H14)
    End Sub


    Private Sub B16_Click(sender As System.Object, e As System.EventArgs) Handles B16.Click
        Call Dugme_Bas(TextBox16, H16)
    End Sub

    Private Sub B17_Click(sender As System.Object, e As System.EventArgs) Handles B17.Click
        Call Dugme_Bas(TextBox17, H17)
    End Sub

    ''' <summary>
    ''' B20 is declared ahead of B19, and several later pairs are also out of numeric order; this
    ''' has no effect because binding is by Handles, not by position.
    ''' </summary>
    Private Sub B20_Click(sender As System.Object, e As System.EventArgs) Handles B20.Click
        Call Dugme_Bas(TextBox20, H20)
    End Sub

    Private Sub B19_Click(sender As System.Object, e As System.EventArgs) Handles B19.Click
        Call Dugme_Bas(TextBox19, H19)
    End Sub


    Private Sub B23_Click(sender As System.Object, e As System.EventArgs) Handles B23.Click
        Call Dugme_Bas(TextBox23, H23)
    End Sub

    Private Sub B22_Click(sender As System.Object, e As System.EventArgs) Handles B22.Click
        Call Dugme_Bas(TextBox22, H22)
    End Sub

    Private Sub B26_Click(sender As System.Object, e As System.EventArgs) Handles B26.Click
        Call Dugme_Bas(TextBox26, H26)
    End Sub

    Private Sub B25_Click(sender As System.Object, e As System.EventArgs) Handles B25.Click
        Call Dugme_Bas(TextBox25, H25)
    End Sub


    Private Sub B29_Click(sender As System.Object, e As System.EventArgs) Handles B29.Click
        Call Dugme_Bas(TextBox29, H29)
    End Sub

    Private Sub B28_Click(sender As System.Object, e As System.EventArgs) Handles B28.Click
        Call Dugme_Bas(TextBox28, H28)
    End Sub

    ''' <summary>
    ''' B78 sits among the 30s but still routes TextBox78 with H78, the same pair whose LostFocus
    ''' handler opens the file.
    ''' </summary>
    Private Sub B78_Click(sender As System.Object, e As System.EventArgs) Handles B78.Click
        Call Dugme_Bas(TextBox78, H78)
    End Sub

    Private Sub B32_Click(sender As System.Object, e As System.EventArgs) Handles B32.Click
        Call Dugme_Bas(TextBox32, H32)
    End Sub

    Private Sub B31_Click(sender As System.Object, e As System.EventArgs) Handles B31.Click
        Call Dugme_Bas(TextBox31, H31)
    End Sub


    Private Sub B35_Click(sender As System.Object, e As System.EventArgs) Handles B35.Click
        Call Dugme_Bas(TextBox35, H35)
    End Sub

    Private Sub B34_Click(sender As System.Object, e As System.EventArgs) Handles B34.Click
        Call Dugme_Bas(TextBox34, H34)
    End Sub

    Private Sub B38_Click(sender As System.Object, e As System.EventArgs) Handles B38.Click
        Call Dugme_Bas(TextBox38, H38)
    End Sub

    Private Sub B37_Click(sender As System.Object, e As System.EventArgs) Handles B37.Click
        Call Dugme_Bas(TextBox37, H37)
    End Sub

    Private Sub B41_Click(sender As System.Object, e As System.EventArgs) Handles B41.Click
        Call Dugme_Bas(TextBox41, H41)
    End Sub

    Private Sub B40_Click(sender As System.Object, e As System.EventArgs) Handles B40.Click
        Call Dugme_Bas(TextBox40, H40)
    End Sub


    Private Sub B44_Click(sender As System.Object, e As System.EventArgs) Handles B44.Click
        Call Dugme_Bas(TextBox44, H44)
    End Sub

    Private Sub B43_Click(sender As System.Object, e As System.EventArgs) Handles B43.Click
        Call Dugme_Bas(TextBox43, H43)
    End Sub


    ''' <summary>
    ''' B79 pairs with the TextBox79 LostFocus handler at the top, so a click and leaving the box
    ''' both reach the helpers with TextBox79 and H79.
    ''' </summary>
    Private Sub B79_Click(sender As System.Object, e As System.EventArgs) Handles B79.Click
        Call Dugme_Bas(TextBox79, H79)
    End Sub

    Private Sub B45_Click(sender As System.Object, e As System.EventArgs) Handles B45.Click
        Call Dugme_Bas(TextBox45, H45)
    End Sub

    Private Sub B46_Click(sender As System.Object, e As System.EventArgs) Handles B46.Click
        Call Dugme_Bas(TextBox46, H46)
    End Sub

    Private Sub B47_Click(sender As System.Object, e As System.EventArgs) Handles B47.Click
        Call Dugme_Bas(TextBox47, H47)
    End Sub

    Private Sub B48_Click(sender As System.Object, e As System.EventArgs) Handles B48.Click
        Call Dugme_Bas(TextBox48, H48)
    End Sub


    Private Sub B49_Click(sender As System.Object, e As System.EventArgs) Handles B49.Click
        Call Dugme_Bas(TextBox49, H49)
    End Sub

    Private Sub B50_Click(sender As System.Object, e As System.EventArgs) Handles B50.Click
        Call Dugme_Bas(TextBox50, H50)
    End Sub


    Private Sub B51_Click(sender As System.Object, e As System.EventArgs) Handles B51.Click
        Call Dugme_Bas(TextBox51, H51)
    End Sub

    Private Sub B52_Click(sender As System.Object, e As System.EventArgs) Handles B52.Click
        Call Dugme_Bas(TextBox52, H52)
    End Sub

    Private Sub B53_Click(sender As System.Object, e As System.EventArgs) Handles B53.Click
        Call Dugme_Bas(TextBox53, H53)
    End Sub

    Private Sub B54_Click(sender As System.Object, e As System.EventArgs) Handles B54.Click
        Call Dugme_Bas(TextBox54, H54)
    End Sub

    Private Sub B55_Click(sender As System.Object, e As System.EventArgs) Handles B55.Click
        Call Dugme_Bas(TextBox55, H55)
    End Sub


    Private Sub B56_Click(sender As System.Object, e As System.EventArgs) Handles B56.Click
        Call Dugme_Bas(TextBox56, H56)
    End Sub


    Private Sub B57_Click(sender As System.Object, e As System.EventArgs) Handles B57.Click
        Call Dugme_Bas(TextBox57, H57)
    End Sub

    ''' <summary>
    ''' B82 is one of the 78–84 group and shares its pair with a LostFocus handler above.
    ''' </summary>
    Private Sub B82_Click(sender As System.Object, e As System.EventArgs) Handles B82.Click
        Call Dugme_Bas(TextBox82, H82)
    End Sub

    Private Sub B58_Click(sender As System.Object, e As System.EventArgs) Handles B58.Click
        Call Dugme_Bas(TextBox58, H58)
    End Sub

    Private Sub B60_Click(sender As System.Object, e As System.EventArgs) Handles B60.Click
        Call Dugme_Bas(TextBox60, H60)
    End Sub

    Private Sub B62_Click(sender As System.Object, e As System.EventArgs) Handles B62.Click
        Call Dugme_Bas(TextBox62, H62)
    End Sub


    Private Sub B59_Click(sender As System.Object, e As System.EventArgs) Handles B59.Click
        Call Dugme_Bas(TextBox59, H59)
    End Sub

    Private Sub B70_Click(sender As System.Object, e As System.EventArgs) Handles B70.Click
        Call Dugme_Bas(TextBox70, H70)
    End Sub

    Private Sub B61_Click(sender As System.Object, e As System.EventArgs) Handles B61.Click
        Call Dugme_Bas(TextBox61, H61)
    End Sub

    ''' <summary>
    ''' B83 and B84 route the same pairs as the TextBox83 and TextBox84 LostFocus handlers.
    ''' </summary>
    Private Sub B83_Click(sender As System.Object, e As System.EventArgs) Handles B83.Click
        Call Dugme_Bas(TextBox83, H83)
    End Sub

    Private Sub B84_Click(sender As System.Object, e As System.EventArgs) Handles B84.Click
        Call Dugme_Bas(TextBox84, H84)
    End Sub

    Private Sub B63_Click(sender As System.Object, e As System.EventArgs) Handles B63.Click
        Call Dugme_Bas(TextBox63, H63)
    End Sub

    ''' <summary>
    ''' B80 and B81 likewise share their pairs with the LostFocus handlers near the top of the file.
    ''' </summary>
    Private Sub B80_Click(sender As System.Object, e As System.EventArgs) Handles B80.Click
        Call Dugme_Bas(TextBox80, H80)
    End Sub

    Private Sub B81_Click(sender As System.Object, e As System.EventArgs) Handles B81.Click
        Call Dugme_Bas(TextBox81, H81)
    End Sub

    Private Sub B64_Click(sender As System.Object, e As System.EventArgs) Handles B64.Click
        Call Dugme_Bas(TextBox64, H64)
    End Sub


    Private Sub B65_Click(sender As System.Object, e As System.EventArgs) Handles B65.Click
        Call Dugme_Bas(TextBox65, H65)
    End Sub

    Private Sub B66_Click(sender As System.Object, e As System.EventArgs) Handles B66.Click
        Call Dugme_Bas(TextBox66, H66)
    End Sub


    Private Sub B67_Click(sender As System.Object, e As System.EventArgs) Handles B67.Click
        Call Dugme_Bas(TextBox67, H67)
    End Sub

    Private Sub B69_Click(sender As System.Object, e As System.EventArgs) Handles B69.Click
        Call Dugme_Bas(TextBox69, H69)
    End Sub

    Private Sub B68_Click(sender As System.Object, e As System.EventArgs) Handles B68.Click
        Call Dugme_Bas(TextBox68, H68)
    End Sub

    ''' <summary>
    ''' From here to the end of the region the pattern holds unchanged: one fixed text box and its
    ''' same-numbered companion per handler.
    ''' </summary>
    Private Sub B71_Click(sender As System.Object, e As System.EventArgs) Handles B71.Click
        Call Dugme_Bas(TextBox71, H71)
    End Sub

    Private Sub B73_Click(sender As System.Object, e As System.EventArgs) Handles B73.Click
        Call Dugme_Bas(TextBox73, H73)
    End Sub

    Private Sub B72_Click(sender As System.Object, e As System.EventArgs) Handles B72.Click
        Call Dugme_Bas(TextBox72, H72)
    End Sub

    Private Sub B74_Click(sender As System.Object, e As System.EventArgs) Handles B74.Click
        Call Dugme_Bas(TextBox74, H74)
    End Sub

    Private Sub B75_Click(sender As System.Object, e As System.EventArgs) Handles B75.Click
        Call Dugme_Bas(TextBox75, H75)
    End Sub


    Private Sub B76_Click(sender As System.Object, e As System.EventArgs) Handles B76.Click
        Call Dugme_Bas(TextBox76, H76)
    End Sub

    Private Sub B77_Click(sender As System.Object, e As System.EventArgs) Handles B77.Click
        Call Dugme_Bas(TextBox77, H77)
    End Sub

#End Region
    ''' <summary>
    ''' Stages the copy. The combo's display text and selected value are saved on Label41, so
    ''' SimpleButton2 reads the source id from Label41.Tag even if ComboBox1 changes after this
    ''' click; the saved values stay until this button is pressed again.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton1.Click
        Label41.Text = ComboBox1.Text
        ' If the selected value is not numeric, Val in SimpleButton2 yields 0 and every copy there
        ' reads rows whose a_sabid is 0.
        Label41.Tag = ComboBox1.SelectedValue
        ' BringToFront runs before the panel is shown so it is on top of any overlapping controls
        ' when it appears.
        GroupBox1.BringToFront()
        GroupBox1.Visible = True
    End Sub


    ''' <summary>
    ''' Cancels the staging step only: Label41 keeps its last text and Tag, and nothing is written
    ''' to the database.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Creates a template named by TextBox85 and copies the source template's settings rows into
    ''' it, taking the source id from Label41.Tag as filled by SimpleButton1. The steps are ordered:
    ''' header insert, new id, then twelve table copies, a reload and the closing message.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Dim TABLO As New DataTable, SQLSTR As String
        ' Only an exactly empty name is rejected; a name made of spaces passes. This exit comes
        ' before FARE(Me, 1), so the FARE(Me, 0) at the end is not needed on this path.
        If TextBox85.Text = "" Then Call MKUTU("Lütfen Yeni Şablon ismini Giriniz", "T", "Uyarı"): Exit Sub
        Dim SBLID As Long
        ' FARE is called with 1 here and with 0 after the last copy, bracketing all the database
        ' work of this handler.
        Call FARE(Me, 1)
        SQLSTR = ""

        SQLSTR = "INSERT INTO tbl_001_muhentsabl "
        SQLSTR += " ("
        SQLSTR += "  a_kod, a_adi, a_cuser, a_cdate,a_muser,a_mdate"
        SQLSTR += " )"
        SQLSTR += " VALUES "
        SQLSTR += " ("
        ' a_kod is filled from sifre_uret(10), not from user input, so the new row's code is
        ' unrelated to the name typed in TextBox85.
        SQLSTR += " N'" & sifre_uret(10) & "' ,"
        ' Single quotes are doubled so the name stays one SQL string literal: a typed A'B is sent
        ' as N'A''B'.
        SQLSTR += " N'" & TextBox85.Text.Replace("'", "''") & "' ,"
        ' Creator and last modifier both come from Val(KUL.KOD), and both timestamps use the same
        ' TTAR.TR2UK(TTAR.TARIH) plus TTAR.SAAT text, so a new template starts with equal created
        ' and modified values.
        SQLSTR += " " & Val(KUL.KOD) & "  ,"
        SQLSTR += " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "',"

        SQLSTR += " " & Val(KUL.KOD) & ",  "
        SQLSTR += " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "'"


        SQLSTR += " )"
        ' SCOPE_IDENTITY() in the same batch returns the last identity value inserted in this
        ' scope, which gives the key of the header row just added without a second lookup by name
        ' or code.
        SQLSTR += " SELECT SCOPE_IDENTITY() AS DEGER "


        ' The period prefix is replaced before the firm prefix; in the opposite order tbl_001_01_x
        ' would first become KUL.tfrm followed by 01_x and never match the period rule.
        ' tbl_001_muhentsabl contains no tbl_001_01_, so only the second Replace changes it,
        ' giving KUL.tfrm followed by muhentsabl.
        SQLSTR = SQLSTR.Replace("tbl_001_01_", KUL.tper)
        SQLSTR = SQLSTR.Replace("tbl_001_", KUL.tfrm)
        ' The insert and the SELECT run as one call returning a DataTable, and NULN takes the
        ' DEGER column from it into SBLID, the new template id that every copy below writes as
        ' a_sabid.
        TABLO = SQL_TABLO_2005(B_SQL, SQLSTR, "T", False, False, False, False)
        SBLID = NULN(TABLO, 0&, "DEGER")

        ''Dönem Tevkifat Ortak
        SQLSTR = ""
        ' Each block from here is one INSERT ... SELECT on one settings table. Source rows are
        ' those with a_fid = KUL.FIRMA and a_sabid = the source id, and each is written back with
        ' SBLID in place of a_sabid and every other listed column unchanged. A table with no
        ' source rows gets nothing; a table with several gets all of them.
        SQLSTR = "INSERT INTO tbl_me_tevotv"
        SQLSTR += " (a_fid, a_sabid, a_altev, a_satev, a_alotv, a_saotv)"
        ' INSERT ... SELECT matches columns by position, so the SELECT list must keep the same
        ' count and order as the insert list. SBLID is concatenated in as a plain number and
        ' aliased a_sabid.
        SQLSTR += " SELECT a_fid," & SBLID & " as  a_sabid, a_altev, a_satev, a_alotv, a_saotv"
        SQLSTR += " FROM tbl_me_tevotv "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        ' Val turns the tag into a number: a tag of 7 yields AND a_sabid =7; the source rows are
        ' only read, never changed.
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        ' These tbl_me_ statements are not passed through the prefix Replace used for the header,
        ' so the table names reach the server as written.
        SQL_KOS(SQLSTR, False)


        'Dönem Alış - Satış
        SQLSTR = ""
        ' Purchase and sales accounts are copied in two mirrored sets of four columns, a_a… and
        ' a_s…, in the same order on both sides of the statement.
        SQLSTR = "INSERT INTO tbl_me_alsat"
        SQLSTR += " (a_fid,  a_sabid, a_aindirim, a_ahizmet, a_amasraf, a_avade, a_sindirim, a_shizmet, a_smasraf, a_svade)"
        SQLSTR += " SELECT   a_fid, " & SBLID & " as    a_sabid, a_aindirim, a_ahizmet, a_amasraf, a_avade, a_sindirim, a_shizmet, a_smasraf, a_svade"
        SQLSTR += " FROM tbl_me_alsat "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)


        'Dönem Kasa
        SQLSTR = ""
        ' The cash settings copy carries six value columns besides a_fid and a_sabid.
        SQLSTR = "INSERT INTO tbl_me_kasa"
        SQLSTR += " (a_fid, a_sabid, a_gvmal, a_gvhizmet, a_masrafmal, a_masrafhizmet, a_kdv, a_fon)"
        SQLSTR += " SELECT a_fid,  " & SBLID & " as  a_sabid, a_gvmal, a_gvhizmet, a_masrafmal, a_masrafhizmet, a_kdv, a_fon"
        SQLSTR += " FROM tbl_me_kasa "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)


        'Dönem Fatura
        SQLSTR = ""
        ' The invoice table has two parallel families, a_hkdv and a_ikdv, each made of five
        ' numbered triples (plain, h and i suffixes) plus a yuv column: 2 × (5 × 3 + 1) = 32
        ' copied columns besides a_fid and a_sabid.
        SQLSTR = "INSERT INTO tbl_me_fatura"
        SQLSTR += " (a_fid, a_sabid,"
        SQLSTR += " a_hkdv1, a_hkdv1h, a_hkdv1i, "
        SQLSTR += " a_hkdv2, a_hkdv2h, a_hkdv2i, "
        SQLSTR += " a_hkdv3, a_hkdv3h, a_hkdv3i, "
        SQLSTR += " a_hkdv4, a_hkdv4h, a_hkdv4i, "
        SQLSTR += " a_hkdv5, a_hkdv5h, a_hkdv5i, a_hkdvyuv,"
        SQLSTR += " a_ikdv1, a_ikdv1h, a_ikdv1i, "
        SQLSTR += " a_ikdv2, a_ikdv2h, a_ikdv2i, "
        SQLSTR += " a_ikdv3, a_ikdv3h, a_ikdv3i, "
        SQLSTR += " a_ikdv4, a_ikdv4h, a_ikdv4i, "
        SQLSTR += " a_ikdv5, a_ikdv5h, a_ikdv5i, a_ikdvyuv"

        SQLSTR += " )"
        ' The SELECT repeats the same 32 columns line for line in insert order, so adding or
        ' removing one means editing both halves identically.
        SQLSTR += " SELECT  "
        SQLSTR += " a_fid, " & SBLID & " as a_sabid,"
        SQLSTR += " a_hkdv1, a_hkdv1h, a_hkdv1i, "
        SQLSTR += " a_hkdv2, a_hkdv2h, a_hkdv2i, "
        SQLSTR += " a_hkdv3, a_hkdv3h, a_hkdv3i, "
        SQLSTR += " a_hkdv4, a_hkdv4h, a_hkdv4i, "
        SQLSTR += " a_hkdv5, a_hkdv5h, a_hkdv5i, a_hkdvyuv,"
        SQLSTR += " a_ikdv1, a_ikdv1h, a_ikdv1i, "
        SQLSTR += " a_ikdv2, a_ikdv2h, a_ikdv2i, "
        SQLSTR += " a_ikdv3, a_ikdv3h, a_ikdv3i, "
        SQLSTR += " a_ikdv4, a_ikdv4h, a_ikdv4i, "
        SQLSTR += " a_ikdv5, a_ikdv5h, a_ikdv5i, a_ikdvyuv"

        SQLSTR += " FROM tbl_me_fatura "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)

        'Dönem Stok Fişi
        SQLSTR = ""
        ' The stock slip copy moves fourteen value columns plus a_fid and the new a_sabid; the two
        ' lists must stay aligned as 16 entries each.
        SQLSTR = "INSERT INTO tbl_me_stokfis"
        SQLSTR += " (a_fid, a_sabid, a_ticarimal, a_satis, a_sarf, a_fire, a_uretim, a_yansitma, a_sairgiris, a_saircikis, a_alisiade, a_satisiade, a_alisindirim, a_satisindirim, a_mafiyatfarki, a_msfiyatfarki)"
        SQLSTR += " SELECT a_fid, " & SBLID & " as a_sabid, a_ticarimal, a_satis, a_sarf, a_fire, a_uretim, a_yansitma, a_sairgiris, a_saircikis, a_alisiade, a_satisiade, a_alisindirim, a_satisindirim, a_mafiyatfarki, a_msfiyatfarki"
        SQLSTR += " FROM tbl_me_stokfis "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)

        'Dönem Çek/Senet
        SQLSTR = ""
        ' Cheque and note settings are copied with the same firm and source-id filter as every
        ' other block.
        SQLSTR = "INSERT INTO tbl_me_ceksenet"
        SQLSTR += " (a_fid, a_sabid, a_eldekicek, a_eldekisenet, a_protestosenet, a_borcsenet, a_provmasraf, a_protestomasraf, a_karsiliksizcek, a_verilencek, a_tahedlmycek, a_tahedlmysen)"
        SQLSTR += " SELECT  a_fid," & SBLID & " as  a_sabid, a_eldekicek, a_eldekisenet, a_protestosenet, a_borcsenet, a_provmasraf, a_protestomasraf, a_karsiliksizcek, a_verilencek, a_tahedlmycek, a_tahedlmysen"
        SQLSTR += " FROM tbl_me_ceksenet "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)

        'Dönem Banka
        SQLSTR = ""
        ' Bank settings follow the same pattern; only the column list differs from the blocks
        ' around it.
        SQLSTR = "INSERT INTO tbl_me_banka"
        SQLSTR += " (a_fid, a_sabid, a_carihesap, a_bankakredi, a_takascek, a_tahsilsenet, a_kesilencek, a_teminatsenet, a_teminatcek, a_komisyonhes, a_hazirdeghes)"
        SQLSTR += " SELECT a_fid, " & SBLID & " as  a_sabid, a_carihesap, a_bankakredi, a_takascek, a_tahsilsenet, a_kesilencek, a_teminatsenet, a_teminatcek, a_komisyonhes, a_hazirdeghes"
        SQLSTR += " FROM tbl_me_banka "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)


        'Dönem Cari
        SQLSTR = ""
        ' The current account copy moves four columns, two with a uv suffix beside their plain
        ' counterparts.
        SQLSTR = "INSERT INTO tbl_me_cari"
        SQLSTR += " (a_fid, a_sabid, a_alici, a_aliciuv, a_satici, a_saticiuv)"
        SQLSTR += " SELECT  a_fid, " & SBLID & " as  a_sabid, a_alici, a_aliciuv, a_satici, a_saticiuv"
        SQLSTR += " FROM tbl_me_cari "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)

        'Dönem Mustahsil
        SQLSTR = ""
        ' Every block follows the same sequence: reset SQLSTR, build the insert, filter by firm
        ' and source id, run SQL_KOS.
        SQLSTR = "INSERT INTO tbl_me_mustahsil"
        SQLSTR += " (a_fid, a_sabid, a_fon, a_stopaj, a_bagkur)"
        SQLSTR += " SELECT  a_fid, " & SBLID & " as a_sabid, a_fon, a_stopaj, a_bagkur"
        SQLSTR += " FROM tbl_me_mustahsil "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)

        'Dönem SMM
        SQLSTR = ""
        ' The two-column copy runs even when the source has no row here, in which case it inserts
        ' nothing.
        SQLSTR = "INSERT INTO tbl_me_smm"
        SQLSTR += " (a_fid, a_sabid, a_gyg, a_ovf)"
        SQLSTR += " SELECT  a_fid, " & SBLID & " as a_sabid,  a_gyg, a_ovf"
        SQLSTR += " FROM tbl_me_smm "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)

        'Dönem Gider Pusulası 
        SQLSTR = ""
        ' The expense slip copy keeps its three value columns in the same order on both sides.
        SQLSTR = "INSERT INTO tbl_me_giderpus"
        SQLSTR += " (a_fid, a_sabid, a_cari, a_stok, a_stopaj)"
        SQLSTR += " SELECT a_fid, " & SBLID & " as a_sabid, a_cari, a_stok, a_stopaj"
        SQLSTR += " FROM tbl_me_giderpus "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)

        'DÖNEM KAMBİYO
        SQLSTR = ""
        ' Last of the twelve copies; after it all tables hold rows for SBLID wherever the source
        ' template had them.
        SQLSTR = "INSERT INTO tbl_me_kambiyo"
        SQLSTR += " (a_fid, a_sabid, a_kar, a_zarar)"
        SQLSTR += " SELECT  a_fid, " & SBLID & " as  a_sabid,a_kar, a_zarar"
        SQLSTR += " FROM tbl_me_kambiyo "
        SQLSTR += " WHERE  a_fid=" & KUL.FIRMA
        SQLSTR += " AND a_sabid =" & Val(Label41.Tag)
        SQL_KOS(SQLSTR, False)


        ' Sablon_Yukle is called only after all twelve copies, so when it runs the new header and
        ' its copied rows are already written.
        Call Sablon_Yukle()
        Call FARE(Me, 0)
        ' The message comes after FARE(Me, 0), and the panel is then hidden just as SimpleButton3
        ' would do.
        Call MKUTU("Kopyalama İşlemi Tamamlandı", "T", "Bilgi")
        GroupBox1.Visible = False

    End Sub


#Region "Diğer Tablar"

    ''' <summary>
    ''' Same pattern as the numbered handlers, but the companion is a Label (Label48 here);
    ''' TextBox89 also has a LostFocus handler with this pair.
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton7.Click
        Call Dugme_Bas(TextBox89, Label48)
    End Sub


    Private Sub SimpleButton6_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton6.Click
        Call Dugme_Bas(TextBox88, Label47)
    End Sub

    ''' <summary>
    ''' Pairs with SimpleButton7 above: both reach the helpers with TextBox89 and Label48.
    ''' </summary>
    Private Sub TextBox89_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox89.LostFocus
        Call DEGER_ATA(TextBox89, Label48)
    End Sub


    Private Sub TextBox88_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox88.LostFocus
        Call DEGER_ATA(TextBox88, Label47)
    End Sub

    ''' <summary>
    ''' SimpleButton5 and SimpleButton4 route TextBox87 and TextBox86, which also have LostFocus
    ''' handlers below with the same labels.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton5.Click
        Call Dugme_Bas(TextBox87, Label49)
    End Sub


    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton4.Click
        Call Dugme_Bas(TextBox86, Label42)
    End Sub

    Private Sub TextBox87_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox87.LostFocus
        Call DEGER_ATA(TextBox87, Label49)
    End Sub


    Private Sub TextBox86_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox86.LostFocus
        Call DEGER_ATA(TextBox86, Label42)
    End Sub

    ''' <summary>
    ''' Button and text box numbers do not line up in this region (SimpleButton16 drives TextBox98
    ''' and Label83), so check the call rather than the name when tracing a box.
    ''' </summary>
    Private Sub SimpleButton16_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton16.Click
        Call Dugme_Bas(TextBox98, Label83)
    End Sub

    Private Sub SimpleButton8_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton8.Click
        Call Dugme_Bas(TextBox90, Label54)
    End Sub

    Private Sub SimpleButton11_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton11.Click
        Call Dugme_Bas(TextBox93, Label61)
    End Sub

    Private Sub SimpleButton10_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton10.Click
        Call Dugme_Bas(TextBox92, Label59)
    End Sub

    Private Sub SimpleButton13_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton13.Click
        Call Dugme_Bas(TextBox95, Label69)
    End Sub

    Private Sub SimpleButton12_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton12.Click
        Call Dugme_Bas(TextBox94, Label67)
    End Sub


    Private Sub SimpleButton15_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton15.Click
        Call Dugme_Bas(TextBox97, Label77)
    End Sub

    Private Sub SimpleButton14_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton14.Click
        Call Dugme_Bas(TextBox96, Label75)
    End Sub


    Private Sub SimpleButton17_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton17.Click
        Call Dugme_Bas(TextBox99, Label85)
    End Sub

    ''' <summary>
    ''' SimpleButton9 routes TextBox91, the box where the Enter-key chain below begins.
    ''' </summary>
    Private Sub SimpleButton9_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton9.Click
        Call Dugme_Bas(TextBox91, Label55)
    End Sub

    ''' <summary>
    ''' Enter moves focus down a fixed chain, 91 → 90 → 93 → 92 → 95 → 94. Leaving each box fires
    ''' its LostFocus handler, so DEGER_ATA runs for the box being left. Setting Handled marks the
    ''' key as processed here.
    ''' </summary>
    Private Sub TextBox91_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox91.KeyDown
        If e.KeyCode = Keys.Enter Then TextBox90.Focus() : e.Handled = True
    End Sub


    Private Sub TextBox91_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox91.LostFocus
        Call DEGER_ATA(TextBox91, Label55)
    End Sub


    ''' <summary>
    ''' Second link: Enter in TextBox90 moves to TextBox93, whose LostFocus handler is the next one
    ''' down.
    ''' </summary>
    Private Sub TextBox90_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox90.KeyDown
        If e.KeyCode = Keys.Enter Then TextBox93.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox90_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox90.LostFocus
        Call DEGER_ATA(TextBox90, Label54)
    End Sub

    ''' <summary>
    ''' Enter in TextBox93 moves to TextBox92, keeping the chain's order rather than numeric order.
    ''' </summary>
    Private Sub TextBox93_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox93.KeyDown
        If e.KeyCode = Keys.Enter Then TextBox92.Focus() : e.Handled = True
    End Sub


    Private Sub TextBox93_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox93.LostFocus
        Call DEGER_ATA(TextBox93, Label61)
    End Sub

    ''' <summary>
    ''' Enter in TextBox92 moves to TextBox95.
    ''' </summary>
    Private Sub TextBox92_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox92.KeyDown
        If e.KeyCode = Keys.Enter Then TextBox95.Focus() : e.Handled = True
    End Sub


    Private Sub TextBox92_LostFocus(sender As System.Object, e As System.EventArgs) Handles TextBox92.LostFocus
        Call DEGER_ATA(TextBox92, Label59)
    End Sub

    ''' <summary>
    ''' Enter in TextBox95 moves focus to TextBox94, the last box named in the chain that starts at
    ''' TextBox91.
    ''' </summary>
    Private Sub TextBox95_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox95.KeyDown
        If e.KeyCode = Keys.Enter Then TextBox94.Focus() : e.Handled = True
    End Sub


#End Region

End Class
