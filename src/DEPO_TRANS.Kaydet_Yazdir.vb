' Manages an existing depot transfer document: removing selected lines, saving header edits,
' printing and looking up depots. Removing a line deletes the exit-side detail row (a_gc 'C', type
' 49) and the entry-side row (a_gc 'G', type 50) that share the same a_id and a_sira, reverses
' each depot's stock and lowers the header totals. Afterwards stok_fisi and FIS_TOPLAM reload the
' grid and totals. Saving hands a new record to EVRAK_EKLE; otherwise it checks both depots and
' rewrites the header and both sides' detail dates. The print routines join exit-side detail rows
' with the stock table, add form values as constant columns and pass the table to FR_Goster.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR
Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes every selected grid line from the saved document, on both the exit and the entry
    ''' side, together with its stock effect and, for serial/lot lines, its stokparti rows. The grid
    ''' and totals are then rebuilt from the database.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        'gridden kayıt siler.
        Dim SQLSTR As String = ""
        Dim i, TOP As Integer
        Dim sira As String = ""
        Dim ISLEMNO As String
        Dim FISID As String
        Dim cdepo_id, gdepo_id As Long
        ' Kayit_Silebilirmi decides first, so a refused user is never asked to confirm and nothing
        ' is deleted.
        If Kayit_Silebilirmi(Me) = False Then TextBox7.Focus() : Exit Sub
        ISLEMNO = Trim(ComboBox2.SelectedValue.ToString)
        FISID = K_ID.Text
        cdepo_id = Val(Trim(CDEPO.SelectedValue.ToString))
        gdepo_id = Val(Trim(GDEPO.SelectedValue.ToString))
        REM sadece işaretli satirlari silelim
        For i = 0 To XDG2.RowCount - 1
            If XDG2.Rows(i).Selected = True Then
                TOP += 1
            End If
        Next
        ' TOP is an Integer that starts at 0, so the message shows the exact count, for example
        ' "Seçilen 3 adet satır".
        If TOP > 0 Then
            If MKUTU("Seçilen " & TOP & " adet satır fişden çıkarılacaktır.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        Try
            For i = 0 To XDG2.RowCount - 1
                If XDG2.Rows(i).Selected = True Then
                    ' a_sira comes from the grid's "sira" column, and it is the only key that ties
                    ' the grid row to its two detail rows.
                    sira = XDG2.X_NULA(i, "sira")
                    SQLSTR = ""
                    SQLSTR = "DELETE FROM " & KUL.tper & "stkhdet"
                    SQLSTR = SQLSTR & " WHERE a_gc = N'C' and a_tur = " & 49 & " AND a_id = " & Val(FISID) & " AND a_sira = " & Val(sira) & ""
                    ' Each later step for the row runs only if the exit-side delete succeeded. A
                    ' failed delete leaves stock, header and entry side as they were.
                    If SQL_KOS(SQLSTR) = True Then
                        ' The stock change is in base units: entered quantity times the unit
                        ' multiplier. For example, sbrmmik 3 and sbrmcarp 12 give 36 for the exit
                        ' depot with "C-".
                        BG.depo_stok_miktar(cdepo_id, XDG2.X_NULN(i, "sid"), NULD(XDG2, i, "sbrmmik") * NULD(XDG2, i, "sbrmcarp"), "C-")

                        ' The header keeps running totals, so the line's discount (sist) and
                        ' amount (stut) are subtracted rather than summed again.
                        SQLSTR = "Update " & KUL.tper & "stkhmas"
                        SQLSTR = SQLSTR & " SET " & " " _
                                          & " a_isktop = a_isktop - " & XDG2.X_NULD(i, "sist") & ", " _
                                          & " a_tuttop = a_tuttop - " & XDG2.X_NULD(i, "stut") & "" _
        & " WHERE ( " & "   (a_tur = " & 49 & ") AND (a_id = " & Val(FISID) & ")    " & ")"
                        SQL_KOS(SQLSTR, False)


                        SQLSTR = ""
                        SQLSTR = "DELETE FROM " & KUL.tper & "stkhdet"
                        ' The entry-side row uses the fixed type 50 with the same a_id and a_sira,
                        ' so both halves of a line are removed together.
                        SQLSTR = SQLSTR & " WHERE a_gc = N'G' and a_tur = " & 50 & " AND a_id = " & Val(FISID) & " AND a_sira = " & Val(sira) & ""
                        ' The entry depot's stock is adjusted only when the entry-side delete
                        ' succeeds, using the same base-unit quantity with "G-".
                        If SQL_KOS(SQLSTR) = True Then
                            BG.depo_stok_miktar(gdepo_id, XDG2.X_NULN(i, "sid"), NULD(XDG2, i, "sbrmmik") * NULD(XDG2, i, "sbrmcarp"), "G-")
                        End If
                        ' Lines with a_selo = 1 also have serial/lot records under both types 49
                        ' and 50, held in the KUL.tfrm-prefixed stokparti table rather than the
                        ' KUL.tper-prefixed detail tables.
                        If XDG2.X_NULN(i, "a_selo") = 1 Then
                            SQLSTR = ""
                            SQLSTR = SQLSTR & " DELETE "
                            SQLSTR = SQLSTR & " FROM " & KUL.tfrm & "stokparti"
                            SQLSTR = SQLSTR & " WHERE (a_tur = 49) AND (a_id = " & Val(FISID) & ") AND (a_sira = " & Val(sira) & ")"
                            Call SQL_KOS_2005(B_SQL, SQLSTR, False)

                            SQLSTR = ""
                            SQLSTR = SQLSTR & " DELETE "
                            SQLSTR = SQLSTR & " FROM " & KUL.tfrm & "stokparti"
                            SQLSTR = SQLSTR & " WHERE (a_tur = 50) AND (a_id = " & Val(FISID) & ") AND (a_sira = " & Val(sira) & ")"
                            Call SQL_KOS_2005(B_SQL, SQLSTR, False)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception stops the loop at that row. Rows handled before it stay deleted, and
            ' the reload below still runs.
            SORU("Uyarı", ex.Message, "T")
        End Try
        ' Reloading from the database brings the grid and totals in line with what was actually
        ' deleted, including partial runs.
        stok_fisi(Val(ComboBox2.SelectedValue.ToString), Val(K_ID.Text), 0, "skod")
        FIS_TOPLAM()
    End Sub
    ''' <summary>
    ''' Saves the document header. A new record is handled only by EVRAK_EKLE; an existing one is
    ''' checked and updated in place.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFis_Kaydet.Click
        Dim SQLSTR As String = ""
        Dim cdepo_id, gdepo_id As Long
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        ' Both branches of the nested single-line If end in Exit Sub. A new record never reaches
        ' the header update below, whether EVRAK_EKLE succeeds or fails.
        If KKON.Text = X_YENI_KAYIT Then If EVRAK_EKLE() = False Then TextBox7.Focus() : Exit Sub Else : Exit Sub
        ' Val turns a non-numeric or empty depot value into 0, which the next checks reject.
        cdepo_id = Val(Trim(CDEPO.SelectedValue.ToString))
        gdepo_id = Val(Trim(GDEPO.SelectedValue.ToString))
        If cdepo_id = 0 Then SORU("Uyarı", "Çıkış Depo kodu hatalı yada eksik", "T") : CDEPO.Focus() : Exit Sub
        If gdepo_id = 0 Then SORU("Uyarı", "Giriş Depo kodu hatalı yada eksik", "T") : GDEPO.Focus() : Exit Sub
        ' The checks run in order: exit depot, then entry depot, then the two must differ. Only
        ' the first failure is reported.
        If cdepo_id = gdepo_id Then SORU("Uyarı", "Giriş Deposu ve Çıkış Deposu aynı depo olamaz.", "T") : CDEPO.Focus() : Exit Sub

        ' Label29 is read for a_tuttop only after FIS_TOPLAM has run.
        FIS_TOPLAM() 'fiş toplamını hesaplar
        SQLSTR = ""
        SQLSTR = "Update " & KUL.tper & "stkhmas"
        SQLSTR = SQLSTR & " SET "
        SQLSTR = SQLSTR & " a_kod =  N'" & TIRNAK(TextBox7.Text) & "', "
        SQLSTR = SQLSTR & " a_bno =  N'" & TIRNAK(TextBox8.Text) & "', "
        SQLSTR = SQLSTR & " a_ack =  N'" & TIRNAK(TextBox9.Text) & "', "
        SQLSTR = SQLSTR & " a_tarih = N'" & TIRNAK(TR2UK(TextBox5.Text)) & "',"
        SQLSTR = SQLSTR & " a_ambar_id = " & cdepo_id & ", "
        SQLSTR = SQLSTR & " a_oplan_id = " & gdepo_id & ", "
        ' V_SIL is applied to the label text before Val, and Val then reads the leading number.
        ' Text Val can't read gives 0.
        SQLSTR = SQLSTR & " a_tuttop   = " & Val(V_SIL(Label29.Text)) & " , "
        SQLSTR = SQLSTR & " a_muser = " & Val(KUL.KOD) & ", "
        SQLSTR = SQLSTR & " a_mdate = N'" & TR2UK(Date.Now.ToShortDateString) & "', "
        SQLSTR = SQLSTR & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        ' The header is chosen by the C side, the type from ComboBox2 and K_ID. The depots are
        ' stored in a_ambar_id (exit) and a_oplan_id (entry).
        SQLSTR = SQLSTR & " WHERE a_gc = N'C' and " & " " & " a_tur = " & Val(ComboBox2.SelectedValue.ToString) & " AND a_id = " & Val(K_ID.Text) & ""
        ' Detail dates are rewritten only after the header update succeeds, so the header and its
        ' lines keep one date.
        If SQL_KOS(SQLSTR) = True Then
            SQLSTR = "Update " & KUL.tper & "stkhdet"
            SQLSTR = SQLSTR & " SET "
            SQLSTR = SQLSTR & " a_tarih = N'" & TIRNAK(TR2UK(TextBox5.Text)) & "'"
            SQLSTR = SQLSTR & " WHERE a_gc = N'C' and " & " " & " a_tur = " & Val(ComboBox2.SelectedValue.ToString) & " AND a_id = " & Val(K_ID.Text) & ""
            SQL_KOS(SQLSTR, False)

            SQLSTR = "Update " & KUL.tper & "stkhdet"
            SQLSTR = SQLSTR & " SET "
            SQLSTR = SQLSTR & " a_tarih = N'" & TIRNAK(TR2UK(TextBox5.Text)) & "'"
            ' The entry side is always matched by the fixed type 50, whatever ComboBox2 holds.
            SQLSTR = SQLSTR & " WHERE a_gc = N'G' and " & " " & " a_tur = " & 50 & " AND a_id = " & Val(K_ID.Text) & ""
            SQL_KOS(SQLSTR, False)
        End If
    End Sub
    ''' <summary>
    ''' tarih_mi rewrites each date box on leaving it, so TR2UK later reads the text that tarih_mi
    ''' produced.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub
    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub
    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub
    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Opens the depot lookup modally. The code, id and name come back through KOD, ID and ADI.
        Dim A_YARDIM As New A_YARDIM
        A_YARDIM.YUKLE("AMBAR_Y")
        A_YARDIM.ShowDialog()
        ' An empty KOD means nothing was chosen, and the previous depot values stay.
        If A_YARDIM.KOD <> "" Then
            TextBox16.Text = A_YARDIM.KOD
            TextBox16.Tag = A_YARDIM.ID
            Label26.Text = A_YARDIM.ADI
        End If
        ' A form shown with ShowDialog isn't disposed when it closes, so it is disposed here after
        ' its values are read.
        A_YARDIM.Dispose()
        TextBox16.Focus()
    End Sub
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim A_YARDIM As New A_YARDIM
        A_YARDIM.YUKLE("AMBAR_Y")
        A_YARDIM.ShowDialog()
        If A_YARDIM.KOD <> "" Then
            TextBox15.Text = A_YARDIM.KOD
            TextBox15.Tag = A_YARDIM.ID
            Label4.Text = A_YARDIM.ADI
        End If
        A_YARDIM.Dispose()
        TextBox15.Focus()
    End Sub
    Private Sub TextBox16_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.LostFocus
        ' Leaving the box looks the typed code up again by a_kod. A hand-typed code overrides
        ' whatever the dialog set.
        TextBox16.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox16.Text)
        Label26.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox16.Text)
    End Sub
    Private Sub TextBox15_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.LostFocus
        TextBox15.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox15.Text)
        Label4.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox15.Text)
    End Sub
    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        ' Enter moves from TextBox16 to TextBox15 and then to STOK. Marking the key handled keeps
        ' the box from processing the Enter itself.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            TextBox15.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            STOK.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Shows record info for the header row picked by the type from ComboBox2 and K_ID.
        INFO_GORSER(KUL.tper & "stkhmas", "H", Val(Trim(ComboBox2.SelectedValue.ToString)), Val(K_ID.Text))
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("DEPOT.html")
    End Sub
    ''' <summary>
    ''' Prints the saved document through the r_depotrans.frx report, built only from exit-side
    ''' (a_gc 'C') detail rows.
    ''' </summary>
    Private Sub Yazdir()
        ''raporlu yazdır
        Dim XTAB As New DataTable
        Dim SQLSTR As String = ""
        Dim islemno As Long = 0
        Dim filid As Long = 0
        Dim cdepoadi, gdepoadi As String
        Dim cdepoid, gdepoid As Long
        ' Printing reads from the database, so a document not yet saved is refused.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmeyen belge yazdrılamaz.", "T") : TextBox7.Focus() : Exit Sub
        cdepoid = Val(Trim(CDEPO.SelectedValue.ToString))
        gdepoid = Val(Trim(GDEPO.SelectedValue.ToString))

        ' Despite their names, cdepoadi and gdepoadi hold the depot a_kod looked up by id. The
        ' names come from the combo text as CD_Adi and GD_Adi.
        cdepoadi = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", cdepoid)
        gdepoadi = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", gdepoid)

        islemno = Val(ComboBox2.SelectedValue.ToString)
        filid = Val(K_ID.Text)
        SQLSTR = ""
        SQLSTR = SQLSTR & "SELECT "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_tur, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_id, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_sira, "

        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_sbrmmik as smik, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_ack as sack, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_sbrmfiy as sfiy, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_isk as sisko, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_tutar as stut, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_isktut as sist, "
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_kod as skod, "
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_adi as sadi, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_sbrm as sbirim, "

        ' Form values go in as quoted constants, so every result row carries the same header
        ' fields for the report.
        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox7.Text) & "' as Islem_No, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox8.Text) & "' as Belge_No, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox5.Text) & "' as Islem_Tarihi, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(cdepoadi) & "' as CD_Kod, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(CDEPO.Text) & "' as CD_Adi, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(gdepoadi) & "' as GD_Kod, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(GDEPO.Text) & "' as GD_Adi, "

        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox9.Text) & "' as Aciklama, "
        SQLSTR = SQLSTR & " N'" & KUL.FIRAD & "' as Firma_Adi "
        ' The comma join with the stok id match acts as an inner join. A detail row with no
        ' matching stock row is left out of the print.
        SQLSTR = SQLSTR & " FROM " & KUL.tper & "stkhdet, " & KUL.tfrm & "stok"

        SQLSTR = SQLSTR & " WHERE "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_gc = N'C' AND "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_tur = " & islemno & " AND "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_id = " & filid & " AND "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        XTAB = SQL_TABLO(SQLSTR, "VERI", True, True, True)

        ' The report window opens as a non-modal MDI child of F_ANA, so this method goes on to the
        ' focus step at once.
        Dim YZ As New FR_Goster
        YZ.R_TUR = "DATA"
        YZ.R_DOSYA = "r_depotrans.frx"
        YZ.R_VERI = XTAB
        YZ.R_SQL = ""
        YZ.MdiParent = F_ANA
        YZ.Show()

        FARE(Me, 0)
        TextBox9.Focus()
    End Sub
    Private Sub TextBox16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        Select Case e.KeyCode
            Case Keys.F3 'f3
                Call Button9_Click_1(sender, e)
        End Select
    End Sub
    Private Sub TextBox15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        Select Case e.KeyCode
            Case Keys.F3 'f3
                Call Button1_Click_2(sender, e)
        End Select
    End Sub
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub
    ''' <summary>
    ''' Picking an exit depot fills the credit lookup HL_CarAlac with the depot's linked account and
    ''' may set the exit branch.
    ''' </summary>
    Private Sub CDEPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDEPO.SelectedIndexChanged
        Dim SQLSTR As String
        Dim XTAB As New DataTable
        SQLSTR = ""
        ' LEFT OUTER JOINs keep the depot row even with no linked account or branch. The account
        ' fields then come back empty.
        SQLSTR = "SELECT cari.a_adi, cari.a_id, cari.a_kod, sube.a_adi as a_subeadi"
        SQLSTR = SQLSTR + " FROM " & KUL.tfrm & "ambar AS ambar LEFT OUTER JOIN"
        SQLSTR = SQLSTR + " " & KUL.tfrm & "cari AS cari ON ambar.a_cari_id = cari.a_id LEFT OUTER JOIN"
        SQLSTR = SQLSTR + " " & KUL.tfrm & "sube as sube on ambar.a_subeid=sube.a_id"
        SQLSTR = SQLSTR + " WHERE ambar.a_id=" & Val(CDEPO.SelectedValue)
        XTAB = SQL_TABLO(SQLSTR, "T", False, False, False)
        HL_CarAlac.T_Adi.Text = NULA(XTAB, 0, "a_adi")
        HL_CarAlac.T_Kod.Text = NULA(XTAB, 0, "a_kod")
        HL_CarAlac.T_Kod.Tag = NULN(XTAB, 0, "a_id")
        ' The branch combo is changed only when the depot has a branch name, so an empty one keeps
        ' the current choice.
        If NULA(XTAB, 0, "a_subeadi") <> "" Then CB_IS_CSUBE.Text = NULA(XTAB, 0, "a_subeadi")
    End Sub

    Private Sub CDEPO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CDEPO.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            GDEPO.Focus()
        End If
    End Sub

    Private Sub GDEPO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDEPO.SelectedIndexChanged
        Dim SQLSTR As String
        Dim XTAB As New DataTable
        SQLSTR = ""
        SQLSTR = "SELECT cari.a_adi, cari.a_id, cari.a_kod, sube.a_adi as a_subeadi"
        SQLSTR = SQLSTR + " FROM " & KUL.tfrm & "ambar AS ambar LEFT OUTER JOIN"
        SQLSTR = SQLSTR + " " & KUL.tfrm & "cari AS cari ON ambar.a_cari_id = cari.a_id LEFT OUTER JOIN"
        SQLSTR = SQLSTR + " " & KUL.tfrm & "sube as sube on ambar.a_subeid=sube.a_id"
        SQLSTR = SQLSTR + " WHERE ambar.a_id=" & Val(GDEPO.SelectedValue)
        XTAB = SQL_TABLO(SQLSTR, "T", False, False, False)
        ' The entry depot fills the debit lookup HL_CarBorc, the mirror of CDEPO's handler.
        HL_CarBorc.T_Adi.Text = NULA(XTAB, 0, "a_adi")
        HL_CarBorc.T_Kod.Text = NULA(XTAB, 0, "a_kod")
        HL_CarBorc.T_Kod.Tag = NULN(XTAB, 0, "a_id")
        If NULA(XTAB, 0, "a_subeadi") <> "" Then CB_IS_GSUBE.Text = NULA(XTAB, 0, "a_subeadi")
    End Sub

    Private Sub GDEPO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GDEPO.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same as Yazdir, but it reads the unit from the stock card and adds three group columns for
    ''' r_depotransg.frx.
    ''' </summary>
    Private Sub GrupluYazdir()

        ''raporlu yazdır
        Dim XTAB As New DataTable
        Dim SQLSTR As String = ""
        Dim islemno As Long = 0
        Dim filid As Long = 0
        Dim cdepoadi, gdepoadi As String
        Dim cdepoid, gdepoid As Long
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmeyen belge yazdrılamaz.", "T") : TextBox7.Focus() : Exit Sub
        cdepoid = Val(Trim(CDEPO.SelectedValue.ToString))
        gdepoid = Val(Trim(GDEPO.SelectedValue.ToString))

        cdepoadi = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", cdepoid)
        gdepoadi = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", gdepoid)

        islemno = Val(ComboBox2.SelectedValue.ToString)
        filid = Val(K_ID.Text)
        SQLSTR = ""
        SQLSTR = SQLSTR & "SELECT "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_tur, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_id, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_sira, "

        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_sbrmmik as smik, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_ack as sack, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_sbrmfiy as sfiy, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_isk as sisko, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_tutar as stut, "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_isktut as sist, "
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_kod as skod, "
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_adi as sadi, "
        ' The unit here is stok.a_birim, while Yazdir uses the line's own a_sbrm.
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_birim as sbirim, "
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_grup1 as grup, "
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_grup2 as grup2, "
        SQLSTR = SQLSTR & " " & KUL.tfrm & "stok.a_grup3 as grup3, "

        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox7.Text) & "' as Islem_No, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox8.Text) & "' as Belge_No, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox5.Text) & "' as Islem_Tarihi, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(cdepoadi) & "' as CD_Kod, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(CDEPO.Text) & "' as CD_Adi, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(gdepoadi) & "' as GD_Kod, "
        SQLSTR = SQLSTR & " N'" & TIRNAK(GDEPO.Text) & "' as GD_Adi, "

        SQLSTR = SQLSTR & " N'" & TIRNAK(TextBox9.Text) & "' as Aciklama, "
        SQLSTR = SQLSTR & " N'" & KUL.FIRAD & "' as Firma_Adi "
        SQLSTR = SQLSTR & " FROM " & KUL.tper & "stkhdet, " & KUL.tfrm & "stok"

        SQLSTR = SQLSTR & " WHERE "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_gc = N'C' AND "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_tur = " & islemno & " AND "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_id = " & filid & " AND "
        SQLSTR = SQLSTR & " " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        XTAB = SQL_TABLO(SQLSTR, "VERI", True, True, True)

        Dim YZ As New FR_Goster
        YZ.R_TUR = "DATA"
        YZ.R_DOSYA = "r_depotransg.frx"
        YZ.R_VERI = XTAB
        YZ.R_SQL = ""
        YZ.MdiParent = F_ANA
        YZ.Show()

        FARE(Me, 0)
        TextBox9.Focus()
    End Sub
    ''' <summary>
    ''' Prints through sinifmatbu with "yaz.bat", always for type 49 and the current K_ID.
    ''' </summary>
    Private Sub Irsaliye_Yaz()
        Dim islemno As Long = 0
        Dim filid As Long = 0
        filid = Val(K_ID.Text)
        islemno = 49
        ' islemno is set to 49 just above, so only a zero or non-numeric K_ID stops the print
        ' here.
        If islemno = 0 Or filid = 0 Then SORU("Uyarı", "Yazdırılmak istenilen kayıt seçilmemiş", "T") : TextBox9.Focus() : Exit Sub
        Dim HAML As New sinifmatbu
        HAML.YAZDIR(islemno, filid, "yaz.bat")
        TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Opens the stock movement view for the selected grid line, fixed to type 49 and the document
    ''' date.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        F_STOKSORULAN.Stok_ID = NULN(XDG2, XDG2.X_Secili_Satir, "sid")
        F_STOKSORULAN.Stok_Kodu = NULA(XDG2, XDG2.X_Secili_Satir, "skod")
        F_STOKSORULAN.Lbl_Stok.Text = NULA(XDG2, XDG2.X_Secili_Satir, "sadi") & " Hareket Kayıtları"
        F_STOKSORULAN.Cari_ID = 0
        F_STOKSORULAN.FTUR = 49
        F_STOKSORULAN.Tarih = TextBox5.Text
        ' Every field is set and the form made visible before HareketBulGetir is called.
        F_STOKSORULAN.Visible = True
        F_STOKSORULAN.HareketBulGetir()
    End Sub
End Class
