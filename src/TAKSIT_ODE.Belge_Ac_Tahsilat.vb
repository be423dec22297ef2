' Handles the installment payment form's buttons and links. They save a note to the account, open
' the account card or the document behind a grid row, and show paid totals per day. They also fill
' and print a collection slip through tbl_gtaktahsil, set the cash or bank account, and delete an
' unpaid installment line. Most queries filter on Val(TextBox6.Tag), the selected account id, and
' the slip also reads TextBox11.Tag, which ComboBox1 fills with the chosen cash or bank id.
Imports eyaz.eyazdll4
Partial Public Class TAKSIT_ODE
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Popup panel that Button16 fills with per-day payment totals and Button17 hides again.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Hides the note panel and writes TextBox8 into the a_ack column of the account row whose a_id
    ''' is the id in TextBox6.Tag.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        GroupBox3.Visible = False
        Dim mstr As String
        mstr = ""
        mstr = "Update " & KUL.tfrm & "cari"
        ' Apostrophes are doubled so the note cannot end the SQL string early, and the N prefix
        ' keeps non-ASCII text intact.
        mstr = mstr & " SET a_ack = N'" & Replace(TextBox8.Text, "'", "''") & "'"
        ' Val of an empty Tag gives 0, so with no account loaded the update targets a_id = 0.
        mstr = mstr & " WHERE(a_id = " & Val(TextBox6.Tag) & ")"
        SQL_KOS(mstr)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Drives the CARI form's own handlers in order (load, new entry, set the code, find), so the
    ''' dialog opens on the account whose code is in TextBox6.
    ''' </summary>
    Private Sub Label4_LinkClicked(ByVal sender As System.Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles Label4.LinkClicked
        Dim frm As CARI
        ' With no code there is nothing to look up.
        If TextBox6.Text = "" Then Exit Sub

        TextBox6.Focus()
        frm = New CARI
        frm.CARI_Load(sender, e)
        frm.S_Ekle_Click(sender, e)
        frm.TextBox1.Text = TextBox6.Text
        frm.B_BUL_Click(sender, e)
        frm.TextBox1.Focus()

        frm.Tag = "YAPMA"
        frm.ShowDialog()
        frm.Dispose()
        TextBox6.Focus()

    End Sub

    ''' <summary>
    ''' Opens the source document of the selected XGrid2 row, picking the form by a_tur. Types 10–16
    ''' open the sales form, 17–22 the purchase form and 33 the order form; any other type does
    ''' nothing.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim mname As String = ""
        Dim tur As Int64
        Dim id As Int64

        Dim mrec As String
        Dim mtab As New DataTable
        Dim mkod As String = ""

        If XGrid2.CurrentCell Is Nothing Then Exit Sub
        tur = XGrid2.X_NULN(XGrid2.CurrentCell.RowIndex, "a_tur")
        id = XGrid2.X_NULN(XGrid2.CurrentCell.RowIndex, "a_id")
        ' Both the type and the id are needed to locate the document, so a zero in either stops
        ' here.
        If tur = 0 Or id = 0 Then Exit Sub

        Select Case tur
            Case 10, 11, 12, 13, 14, 15, 16
                Dim frm As FATURA_SAT
                Dim rtur As String
                frm = New FATURA_SAT
                frm.MdiParent = F_ANA
                frm.Show()
                frm.CbMs1.X_Temizle()
                frm.CbMs1.X_Sec(tur, True)
                ' ID_TO_KOD turns the (type, id) pair into the document code. When it comes back
                ' blank, the form stays open with only the type selected.
                rtur = ID_TO_KOD(tur, id)

                If Trim(rtur) <> "" Then
                    Dim xsender As Object
                    Dim xe As EventArgs
                    xsender = New Object()
                    xe = New EventArgs()
                    mrec = ""
                    mrec = "SELECT a_tur, a_id, a_tarih"
                    mrec = mrec & " FROM " & KUL.tper & "stkhmas"
                    mrec = mrec & " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ")"
                    ' The document date goes into both date fields, so the range is that single
                    ' day. Button2_Click is then called with dummy arguments to run the form's
                    ' search for the code in TextBox4.
                    mtab = SQL_TABLO(mrec, "T")
                    frm.TextBox4.Text = rtur
                    frm.TbTarih1.TextBox1.Text = NULA(mtab, 0, "a_tarih")
                    frm.TbTarih2.TextBox1.Text = NULA(mtab, 0, "a_tarih")
                    frm.Button2_Click(xsender, xe)
                End If

            Case 17, 18, 19, 20, 21, 22
                Dim frm As FATURA_AL
                Dim rtur As String
                frm = New FATURA_AL
                frm.MdiParent = F_ANA
                frm.Show()
                frm.CbMs1.X_Temizle()
                frm.CbMs1.X_Sec(tur, True)
                rtur = ID_TO_KOD(tur, id)

                If Trim(rtur) <> "" Then
                    Dim xsender As Object
                    Dim xe As EventArgs
                    xsender = New Object()
                    xe = New EventArgs()
                    mrec = ""
                    mrec = "SELECT a_tur, a_id, a_tarih"
                    mrec = mrec & " FROM " & KUL.tper & "stkhmas"
                    mrec = mrec & " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ")"
                    mtab = SQL_TABLO(mrec, "T")
                    frm.TextBox4.Text = rtur
                    frm.TbTarih1.TextBox1.Text = NULA(mtab, 0, "a_tarih")
                    frm.TbTarih2.TextBox1.Text = NULA(mtab, 0, "a_tarih")
                    frm.Button2_Click(xsender, xe)
                End If
            Case 24
            Case 33
                Dim frm As SIPARIS
                Dim rtur As String
                frm = New SIPARIS
                frm.MdiParent = F_ANA
                ' GelenIDD is set before Show, so the order form already has it while it loads.
                frm.GelenIDD = 33
                frm.Show()
                ' Str puts a leading space before positive numbers, so Trim is needed; 33 becomes
                ' "33", matching the combo's value.
                frm.ComboBox1.SelectedValue = Trim(Str(tur))

                rtur = ID_TO_KOD(tur, id)

                If Trim(rtur) <> "" Then
                    Dim xsender As Object
                    Dim xe As EventArgs
                    xsender = New Object()
                    xe = New EventArgs()

                    mrec = ""
                    mrec = "SELECT a_tur, a_id, a_tarih"
                    ' Orders are read from sipmas instead of stkhmas, and this form takes the
                    ' dates in plain text boxes.
                    mrec = mrec & " FROM " & KUL.tper & "sipmas"
                    mrec = mrec & " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ")"
                    mtab = SQL_TABLO(mrec, "T")
                    frm.TextBox4.Text = rtur
                    frm.TextBox1.Text = NULA(mtab, 0, "a_tarih")
                    frm.TextBox2.Text = NULA(mtab, 0, "a_tarih")
                    frm.Button2_Click(xsender, xe)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Passes the account id (Label2.Tag), its code and Label5's text to TAKSIT_ISLEM, then shows
    ''' that form modally.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Dim frm As New TAKSIT_ISLEM
        frm.Label2.Tag = TextBox6.Tag
        frm.Label2.Text = TextBox6.Text
        frm.Label3.Text = Label5.Text

        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sums a_odenen from takdetode per payment date for every installment of this account. The
    ''' join on a_tur, a_id and a_sira ties each payment to its installment line, and the grouping
    ''' gives one row per day, oldest first.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim mtab As New DataTable
        Dim mrec As String = ""
        mrec = "SELECT " & KUL.tper & "takdetode.a_otarih, SUM(" & KUL.tper & "takdetode.a_odenen) AS Odeme_Top"
        mrec = mrec & " FROM " & KUL.tper & "takdetode INNER JOIN"
        mrec = mrec & " " & KUL.tper & "takdet ON " & KUL.tper & "takdetode.a_tur = " & KUL.tper & "takdet.a_tur AND " & KUL.tper & "takdetode.a_id = " & KUL.tper & "takdet.a_id AND "
        mrec = mrec & " " & KUL.tper & "takdetode.a_sira = " & KUL.tper & "takdet.a_sira"
        mrec = mrec & " WHERE(" & KUL.tper & "takdet.a_cari = " & Val(TextBox6.Tag) & ")"
        mrec = mrec & " GROUP BY " & KUL.tper & "takdetode.a_otarih"
        mrec = mrec & " ORDER BY " & KUL.tper & "takdetode.a_otarih"
        mtab = SQL_TABLO(mrec, "TABLO")
        XGrid4.DataSource = mtab
        ' The panel is sized, moved to the top-left corner and brought to the front so it overlays
        ' the form.
        GroupBox4.Size = New Size(320, 220)
        GroupBox4.Location = New Point(0, 0)
        GroupBox4.Visible = True
        GroupBox4.BringToFront()


    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        GroupBox4.Visible = False

    End Sub


    Private Sub DG1_Navigate(sender As Object, ne As System.Windows.Forms.NavigateEventArgs)

    End Sub

    Private Sub DG1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub DG1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click

    End Sub

    ''' <summary>
    ''' Builds the rows for the collection slip in tbl_gtaktahsil, one per row of the form's tablo,
    ''' and then prints them.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim oTur, oId, oSira, i As Int64
        Dim mst As String = ""
        Dim tab As New DataTable
        Dim maktahsil(110) As String
        Dim odemetopred As Double = 0
        Dim fisno As String = ""

        ' The slip is keyed by the fixed type 73 plus the user code, so each user has a separate
        ' buffer.
        oTur = 73
        oId = Val(KUL.KOD)

        ' Rows left from the user's previous slip are deleted first, so a reprint does not
        ' duplicate lines.
        mst = ""
        mst = "DELETE FROM tbl_gtaktahsil"
        mst = mst & " WHERE (a_tur = 73) AND (a_id = " & Val(KUL.KOD) & ")"
        SQL_KOS(mst)

        'HABER İÇİN TOPLAM TAHSİLATI DOĞRU OKUYALIM
        mst = ""
        ' Payment movements of type 29 or 65 for this account come from installment collections
        ' (a_yer TAKSIT). Each is joined to its parent movement (NakitGC2) so the parent type
        ' picks the source name: 29 reads Kasa and 65 reads Banka. The rows are grouped by date,
        ' time, source and user, newest first.
        mst = "SELECT NakitGC.a_tarih, SUM(NakitGC.a_mebla) as a_odenen, NakitGC.a_cdate, NakitGC.a_ctime,"
        mst = mst & "  CASE NakitGC2.a_tur WHEN 29 THEN Kasa.a_kod WHEN 65 THEN Banka.a_kod END AS RefKod, "
        mst = mst & "  CASE NakitGC2.a_tur WHEN 29 THEN Kasa.a_adi WHEN 65 THEN Banka.a_adi END AS RefAdi, tbl_user.a_adi AS a_tyapan"
        mst = mst & " FROM " & KUL.tper & "nakitgc AS NakitGC INNER JOIN"
        mst = mst & " " & KUL.tper & "nakitgc AS NakitGC2 ON NakitGC.a_yerid = NakitGC2.a_id AND NakitGC.a_yertur = NakitGC2.a_tur LEFT OUTER JOIN"
        mst = mst & " " & KUL.tfrm & "kasa AS Kasa ON NakitGC2.a_kasa_id = Kasa.a_id LEFT OUTER JOIN"
        mst = mst & " " & KUL.tfrm & "banka AS Banka ON NakitGC2.a_banka_id = Banka.a_id LEFT OUTER JOIN"
        mst = mst & " tbl_user ON NakitGC2.a_cuser = tbl_user.a_id"
        mst = mst & " WHERE (NakitGC.a_ref_id = " & Val(TextBox6.Tag) & ") AND (NakitGC.a_yer = 'TAKSIT')"
        mst = mst & " AND (NakitGC.a_tur IN (29, 65))"
        mst = mst & " GROUP BY  NakitGC.a_tarih, NakitGC.a_cdate, NakitGC.a_ctime, Kasa.a_kod, Kasa.a_adi, Banka.a_kod, Banka.a_adi, NakitGC2.a_tur, tbl_user.a_adi"
        mst = mst & " ORDER BY  NakitGC.a_cdate DESC, NakitGC.a_ctime DESC"

        tab = SQL_TABLO(mst, "T")
        ' Only row 0 is read, so the total is the newest group's sum. For example, groups summing
        ' 150 (latest) and 200 give 150, not 350.
        odemetopred = NULD(tab, 0, "a_odenen")

        'HABERDE KULLANILACAK FİŞNOYU OKUYALIM
        mst = ""
        ' The slip number is the a_islemno of the highest-id type 23 movement for this account on
        ' the TbTarih3 date.
        mst = "Select a_islemno"
        mst = mst & " FROM " & KUL.tper & "nakitgc"
        mst = mst & " WHERE (a_cari_id = " & Val(TextBox6.Tag) & ") "
        mst = mst & " AND (a_yer = N'TAKSIT') "
        mst = mst & " AND (a_yertur = 24) "
        mst = mst & " AND (a_tarih = N'" & TbTarih3.TarihUk & "') "
        mst = mst & " AND (a_tur = 23)"
        mst = mst & " ORDER BY a_id DESC"
        tab = SQL_TABLO(mst, "TABLO")

        fisno = NULA(tab, 0, "a_islemno")

        'Taksit kalanlar  satırı toplandı
        For i = 1 To 100
            ' Only slots 1–100 are used; index 0 and 101–110 stay unused.
            maktahsil(i) = ""
        Next
        ' Open installments (a_kalan > 0) are listed by due date. Each becomes "date  amount",
        ' with the amount grouped to two decimals in the current culture and right-aligned to
        ' width 10 by Yasla.
        mst = ""
        mst = "SELECT a_tur, a_cari, a_ttarih, a_kalan"
        mst = mst & " FROM " & KUL.tper & "takdet"
        mst = mst & " WHERE   (a_cari = " & Val(TextBox6.Tag) & ") AND (a_kalan > 0)"
        mst = mst & " ORDER BY a_ttarih"

        tab = SQL_TABLO(mst, "BORC")

        For i = 0 To tab.Rows.Count - 1
            ' Only the first 100 open installments fit; any beyond that are left off the slip.
            If i + 1 <= 100 Then
                maktahsil(i + 1) = NULA(tab, i, "a_ttarih") & "  " & Yasla(Format(NULD(tab, i, "a_kalan"), "##,###.#0"), "10", "SAG")
            End If
        Next

        ' Every inserted row repeats the same header values, total, slip number and 100 text
        ' slots. Only a_sira (i + 1) and the columns copied from tablo differ between rows.
        For i = 0 To tablo.Rows.Count - 1

            mst = ""
            mst = "INSERT INTO tbl_gtaktahsil (a_tur, a_id, a_sira, a_user, a_cid, a_kid, a_fid, a_tarih, "
            mst = mst & " a_eborc, a_odeme, a_tkalan, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_sodenen, "
            mst = mst & " a_odetur, a_kalan, a_ack, a_topode, a_fisno, "
            mst = mst & " a_t1, a_t2, a_t3, a_t4, a_t5, a_t6, a_t7, a_t8, a_t9, a_t10, "
            mst = mst & " a_t11, a_t12, a_t13, a_t14, a_t15, a_t16, a_t17, a_t18, a_t19, a_t20,"
            mst = mst & " a_t21, a_t22, a_t23, a_t24, a_t25, a_t26, a_t27, a_t28, a_t29, a_t30,"
            mst = mst & " a_t31, a_t32, a_t33, a_t34, a_t35, a_t36, a_t37, a_t38, a_t39, a_t40,"
            mst = mst & " a_t41, a_t42, a_t43, a_t44, a_t45, a_t46, a_t47, a_t48, a_t49, a_t50,"
            mst = mst & " a_t51, a_t52, a_t53, a_t54, a_t55, a_t56, a_t57, a_t58, a_t59, a_t60,"
            mst = mst & " a_t61, a_t62, a_t63, a_t64, a_t65, a_t66, a_t67, a_t68, a_t69, a_t70,"
            mst = mst & " a_t71, a_t72, a_t73, a_t74, a_t75, a_t76, a_t77, a_t78, a_t79, a_t80,"
            mst = mst & " a_t81, a_t82, a_t83, a_t84, a_t85, a_t86, a_t87, a_t88, a_t89, a_t90,"
            mst = mst & " a_t91, a_t92, a_t93, a_t94, a_t95, a_t96, a_t97, a_t98, a_t99, a_t100)"
            mst = mst & " Values ( "
            mst = mst & " " & oTur & " ,"
            mst = mst & " " & oId & " ,"
            mst = mst & " " & i + 1 & " ,"
            mst = mst & " " & Val(KUL.KOD) & " ,"
            mst = mst & " " & Val(TextBox6.Tag) & " ,"

            mst = mst & " " & Val(TextBox11.Tag) & " ,"
            mst = mst & " " & Val(KUL.FIRMA) & " ,"
            mst = mst & " N'" & TbTarih3.TarihUk & "' ,"
            ' a_eborc is always written as 0.
            mst = mst & " " & 0 & " ,"

            mst = mst & " " & Val(V_SIL(Label10.Text)) & " ,"
            mst = mst & " " & Val(V_SIL(Label11.Text)) & " ,"
            mst = mst & " " & NULN(tablo, i, "a_gun") & " ,"

            ' Dates in tablo are converted with TTAR.TR2UK before they are stored.
            mst = mst & " N'" & TTAR.TR2UK(NULA(tablo, i, "a_ttarih")) & "' ,"
            mst = mst & " " & NULD(tablo, i, "a_borcu") & " ,"
            mst = mst & " N'" & TTAR.TR2UK(NULA(tablo, i, "a_otarih")) & "' ,"
            mst = mst & " " & NULD(tablo, i, "a_odenen") & " ,"
            mst = mst & " " & NULD(tablo, i, "a_sodenen") & " ,"

            mst = mst & " N'" & Replace(NULA(tablo, i, "a_odetur"), "'", "''") & "' ,"
            mst = mst & " " & NULD(tablo, i, "a_kalan") & " ,"
            mst = mst & " N'" & Replace(NULA(tablo, i, "a_ack"), "'", "''") & "', "
            mst = mst & " " & odemetopred & " ,"
            mst = mst & " N'" & Replace(fisno, "'", "''") & "', "

            ' Slots 1–99 each end with a comma, and slot 100 is written separately to close the
            ' value list.
            For oSira = 1 To 99
                mst = mst & " N'" & maktahsil(oSira) & "', "
            Next

            mst = mst & " N'" & maktahsil(100) & "' "
            mst = mst & " )"

            SQL_KOS(mst)
        Next

        Dim yaz As New sinifmatbu
        ' YAZDIR gets the same (73, user code) key used for the rows just inserted.
        yaz.YAZDIR(oTur, oId, "yaz.bat")

        TextBox11.Focus()


    End Sub

    ''' <summary>
    ''' Clears the account fields, then fills them with the user's default cash or bank account. The
    ''' match is against the localized "Kasa" or "Banka" text; when neither matches, the fields stay
    ''' empty.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox11.Text = ""
        TextBox11.Tag = ""
        Label15.Text = ""

        Dim mytab2 As DataTable
        If ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN) Then
            TextBox11.Tag = KUL.ID_KASA
            mytab2 = SQL_TABLO_2005("select a_kod,a_adi from " & KUL.tfrm & "kasa where a_id=" & KUL.ID_KASA)
            TextBox11.Text = NULA(mytab2, 0, "a_kod")
            Label15.Text = NULA(mytab2, 0, "a_adi")
            ' The account can be changed only when the user's flag equals XL_Evet; otherwise the
            ' text box and lookup button are locked to the default.
            If KUL.PRM_EHa_degkasa <> XL_Evet Then
                TextBox11.Enabled = False
                Button12.Enabled = False
            Else
                TextBox11.Enabled = True
                Button12.Enabled = True
            End If
        ElseIf ComboBox1.Text = Sozlukde_Bul("Banka", L_LISAN) Then
            TextBox11.Tag = KUL.ID_BANKA
            mytab2 = SQL_TABLO_2005("select a_kod,a_adi from " & KUL.tfrm & "banka where a_id=" & KUL.ID_BANKA)
            TextBox11.Text = NULA(mytab2, 0, "a_kod")
            Label15.Text = NULA(mytab2, 0, "a_adi")
            ' The same rule applies to banks, using the bank-specific flag.
            If KUL.PRM_EHa_degbank <> XL_Evet Then
                TextBox11.Enabled = False
                Button12.Enabled = False
            Else
                TextBox11.Enabled = True
                Button12.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the installment line selected in XGrid1 after several checks, then reloads the form.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim mstrProc As String
        Dim mrec As String = ""
        Dim mtab As New DataTable
        Dim moTur, moId, moSira As Int64
        Dim bodenen As Double = 0
        ' With no current cell, RowIndex throws, and that is reported as no row selected.
        Try
            moTur = NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "a_tur")
            moId = NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "a_id")
            moSira = NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "a_sira")
            bodenen = NULD(XGrid1, XGrid1.CurrentCell.RowIndex, "a_odenen")
        Catch ex As Exception
            SORU("Uyarı", "Silinmek İstenilen Satır Seçilmemiş.", "T")
            XGrid1.Focus()
            Exit Sub
        End Try

        If moTur = 0 Then
            SORU("Uyarı", "Silinmek İstenilen Satır Seçilmemiş.", "T")
            XGrid1.Focus()
            Exit Sub
        End If

        ' Lines that already have any paid amount are refused, so paid installments cannot lose
        ' their line.
        If bodenen <> 0 Then
            SORU("Uyarı", "Ödemesi olan taksit kareketi silinemez.", "T")
            XGrid1.Focus()
            Exit Sub
        End If

        ' Deletion needs the user's delete flag to equal XL_Evet.
        If KUL.PRM_Silme <> XL_Evet Then
            SORU("Uyarı", "Kayıt Silme Yetkiniz Yoktur.", "T")
            XGrid1.Focus()
            Exit Sub
        End If

        Dim mmsgx As String = SORU("Uyarı", "Seçilen Satırı Silmek İstiyormusunuz?", "HE")
        If mmsgx = XL_Hayir Then
            XGrid1.Focus()
            Exit Sub
        End If

        mstrProc = ""
        mstrProc = "DELETE "
        mstrProc = mstrProc & " FROM " & KUL.tper & "takdet"
        ' The (a_tur, a_id, a_sira) triple names a single installment line, so only that line is
        ' removed.
        mstrProc = mstrProc & " WHERE a_tur = " & moTur & " AND a_id = " & moId & " AND a_sira = " & moSira & " "

        If SQL_KOS(mstrProc) Then
            SORU("Bilgi", "Taksit Satırı Silindi.", "T")
            XGrid1.Focus()
        End If

        ' The reload runs whether or not the delete succeeded, so the grid always shows what is
        ' stored.
        TAKSIT_ODE_oku()

    End Sub

End Class
