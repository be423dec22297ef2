' Works out each quote line's amounts in a grid row and rolls them up into the form's total
' labels, alongside handlers that show or hide input boxes. T_KALEM_HESAPLA reads one row's
' quantity, multiplier, unit price, tax rate and discounts and writes the results back into cells
' of that row. T_TOPLAM_HESAPLA then sums cells that the row pass writes (tut_isk, tut_kdv,
' tut_top, a_gsiskt), so rows must be recomputed first for the totals to be current. Rows whose
' sid is zero are reset by the row pass and skipped by the totals pass. Label70 divides the
' displayed grand total by the Tsayi1 value, which is forced to 1 when zero.
Partial Public Class TEKLIFLER_R
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KDV_DH "D" treats the price as tax-inclusive and strips the tax out. "H" or any other value
    ''' leaves the price as entered.
    ''' </summary>
    Public Sub T_KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String)
        Dim tutar As Double
        Dim fiyat As Double
        Dim a_fiyat As Double
        Dim tut_kdv As Double
        Dim iskotar As Double = 0
        Dim Giskontar As Double = 0
        Dim GSko As Double = 0
        Dim Gkdv As Double = 0
        Dim TR_iskontar As Double = 0
        Dim geneltutar As Double = 0
        Dim adetfiyatitopla As Double = 0
        Dim adetxiskontototalfiyat As Double = 0


        ' A negative row index leaves the grid untouched.
        If SATIR < 0 Then
            Exit Sub
        End If

        ' A row with zero sid is cleared. Its multiplier and exchange rate are set to 1, not 0,
        ' because both are later used as divisors.
        If XGrid1.X_NULN(SATIR, "sid") = 0 Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "smik", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "skdvo", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmmik", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)

            Exit Sub
        End If

        ' The exchange rate divides sdovtutharic and sdovtut at the end, so a zero rate becomes 1.
        If XGrid1.X_NULD(SATIR, "sdovkur") = 0 Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", 1)
        End If

        ' A zero multiplier is replaced by 1 before the unit price division below.
        If XGrid1.X_NULD(SATIR, "sbrmcarp") = 0 Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmcarp", 1)
        End If

        ' Quantity is unit quantity times multiplier, e.g. 3 × 12 = 36.
        XGrid1.GridView1.SetRowCellValue(SATIR, "smik", eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmmik") * eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmcarp"))

        'BİRİM FİYAT
        XGrid1.GridView1.SetRowCellValue(SATIR, "sfiyat", eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmfiy") / eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmcarp"))
        ' sfiyat was taken from the unrounded sbrmfiy just before this rounding to BASAMAK digits,
        ' e.g. 120 / 12 = 10.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sbrmfiy", eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmfiy"), BASAMAK))


        tutar = XGrid1.X_NULD(SATIR, "smik")
        fiyat = XGrid1.X_NULD(SATIR, "sfiyat")


        tut_kdv = XGrid1.X_NULD(SATIR, "skdvo")
        TR_iskontar = XGrid1.X_NULD(SATIR, "sisko")
        iskotar = XGrid1.X_NULD(SATIR, "a_indirim")
        GSko = XGrid1.X_NULD(SATIR, "a_gsisko") 'GÜNLÜK İSKONTO YÜZDE

        If KDV_DH = "H" Then
            'KDV Hariç
            fiyat = fiyat
        End If

        ' A tax-inclusive price is divided by 1 + rate/100, e.g. 118 at 18 gives 100. a_fiyat is
        ' set only here and is reused by the discount conversion.
        If KDV_DH = "D" Then
            'KDV Dahil
            a_fiyat = 1 + (tut_kdv / 100)
            fiyat = fiyat / a_fiyat
        End If

        '(MİKTAR * BİRİM FİYAT)
        tutar = tutar * fiyat
        ' adetfiyatitopla keeps the unrounded amount for the tax base, while stutar receives the
        ' amount rounded to 2 digits.
        adetfiyatitopla = tutar
        tutar = eyaz.eyazdll4.kurus(tutar, 2)

        'İSKONTO YOKSA GENEL İSKONTOYU GÖSTER
        If iskotar = 0 OrElse tutar = 0 Then
            ' sisko is applied as a percentage, e.g. 200 at 5 gives 10. The tutar = 0 test keeps
            ' the other branch from dividing by zero.
            Giskontar = tutar / 100 * TR_iskontar
            Giskontar = eyaz.eyazdll4.kurus(Giskontar, 2)
            geneltutar = tutar - Giskontar
        Else
            'İskontonun yüzdesini hesaplayalım
            If KDV_DH = "D" Then
                ' The entered discount amount becomes a percentage of the tax-inclusive amount,
                ' e.g. 11.8 off 100 × 1.18 gives 10.
                TR_iskontar = iskotar / ((tutar * a_fiyat) / 100)
            End If
            If KDV_DH = "H" Then
                TR_iskontar = iskotar / (tutar / 100)
            End If

            Giskontar = tutar / 100 * TR_iskontar
            Giskontar = eyaz.eyazdll4.kurus(Giskontar, 2)
            geneltutar = tutar - Giskontar
            ' a_indirim is cleared and the derived percentage is stored in sisko, so the next pass
            ' over this row takes the percentage branch.
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sisko", TR_iskontar)
        End If

        ' The daily discount percentage applies to the amount left after the first discount, e.g.
        ' 190 at 10 gives 19, and is stored in a_gsiskt.
        If GSko = 0 Then
            Gkdv = 0
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", Gkdv)
        Else
            Gkdv = geneltutar / 100 * GSko
            Gkdv = eyaz.eyazdll4.kurus(Gkdv, 2)
            XGrid1.GridView1.SetRowCellValue(SATIR, "a_gsiskt", Gkdv)
        End If

        geneltutar = tutar - (Giskontar + Gkdv) 'iskonto sonrası KDV siz tutar

        ' The tax base is the unrounded amount minus both rounded discounts.
        adetxiskontototalfiyat = adetfiyatitopla - (Giskontar + Gkdv)

KDV_TUTAR:
        ' tut_kdv held the tax rate until here and from now on holds the tax amount, e.g. 171 at
        ' 18 gives 30.78.
        tut_kdv = adetxiskontototalfiyat / 100 * tut_kdv
        tut_kdv = eyaz.eyazdll4.kurus(tut_kdv, 2)

        XGrid1.GridView1.SetRowCellValue(SATIR, "stutar", tutar)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_kdv", tut_kdv)
        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_isk", Giskontar + Gkdv) 'Tutar - Genel Ara Toplamı = tut_isk
        ' The line total is amount plus tax minus both discounts. a_kdvsiztut is that total
        ' without the tax.
        geneltutar = tutar + tut_kdv - (Giskontar + Gkdv)


        XGrid1.GridView1.SetRowCellValue(SATIR, "tut_top", geneltutar)
        XGrid1.GridView1.SetRowCellValue(SATIR, "a_kdvsiztut", geneltutar - tut_kdv)

        ' The foreign price uses the already rounded sbrmfiy.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtutharic", eyaz.eyazdll4.NULD(XGrid1, SATIR, "sbrmfiy") / eyaz.eyazdll4.NULD(XGrid1, SATIR, "sdovkur"))

        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", geneltutar / eyaz.eyazdll4.NULD(XGrid1, SATIR, "sdovkur"))
        ' sdovtut is read back from the cell just written so that it can be rounded to 2 digits.
        XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtut", eyaz.eyazdll4.kurus(eyaz.eyazdll4.NULD(XGrid1, SATIR, "sdovtut"), 2))

    End Sub

    ''' <summary>
    ''' Sums the row results over rows with nonzero sid and fills the total labels. The tax
    ''' percentage in KDVT_OR is removed from both the tax sum and the grand total.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim iskonto As Double, giskonto As Double, dipgnltut As Double
        Dim TL_siskonto As Double, TL_siskonto_ORG As Double, kdvtutar As Double
        Dim DSIN As Integer
        Dim SWC As Boolean

        SWC = False

        For DSIN = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULN(DSIN, "sid") = 0 Then
                GoTo BROMT1
            End If

            iskonto = iskonto + XGrid1.X_NULD(DSIN, "tut_isk")
            TL_siskonto = TL_siskonto + CDbl(XGrid1.X_NULD(DSIN, "tut_kdv"))
            TL_siskonto_ORG = TL_siskonto_ORG + CDbl(XGrid1.X_NULD(DSIN, "tut_top"))
            ' SW is set True only around the skalan write and then restored to its prior value.
            SWC = SW
            SW = True
            ' skalan is quantity minus skar.
            XGrid1.GridView1.SetRowCellValue(DSIN, "skalan", eyaz.eyazdll4.NULD(XGrid1, DSIN, "smik") - eyaz.eyazdll4.NULD(XGrid1, DSIN, "skar"))
            SW = SWC

            giskonto = giskonto + CDbl(XGrid1.X_NULD(DSIN, "a_gsiskt"))

BROMT1:
        Next DSIN

        ' Val gives 0 for non-numeric text, so no amount is removed. For example, a tax sum of 100
        ' with 50 in KDVT_OR removes 50 from both sums.
        kdvtutar = (TL_siskonto / 100) * Val(KDVT_OR.Text)

        TL_siskonto = TL_siskonto - kdvtutar
        TL_siskonto_ORG = TL_siskonto_ORG - kdvtutar


        ' Both sums lost the same kdvtutar, so this equals the summed line totals minus the summed
        ' tax.
        dipgnltut = TL_siskonto_ORG - TL_siskonto

        iskonto = eyaz.eyazdll4.kurus(iskonto, 2)
        TL_siskonto = eyaz.eyazdll4.kurus(TL_siskonto, 2)
        TL_siskonto_ORG = eyaz.eyazdll4.kurus(TL_siskonto_ORG, 2)
        dipgnltut = eyaz.eyazdll4.kurus(dipgnltut, 2)

        ' The line discount label excludes the daily discount, which is shown separately in
        ' L_GISKTOP.
        L_KISKTOP.Text = Format(iskonto - giskonto, "##,##0.#0######")
        L_KDVTOP.Text = Format(TL_siskonto, "##,##0.#0######")
        L_GNLTOP.Text = Format(TL_siskonto_ORG, "##,##0.#0######")
        L_ARATOP.Text = Format(dipgnltut, "##,##0.#0######")


        ' Label70 parses the L_GNLTOP text written just above, so that label must be filled first.
        If Tsayi1.D_Deger() = 0 Then Tsayi1.TextBox1.Text = "1"
        Label70.Text = Format(Val(eyaz.eyazdll4.V_SIL(L_GNLTOP.Text)) / Tsayi1.D_Deger(), "##,##0.#0")

        L_TOP.Text = Format(iskonto + dipgnltut, "##,##0.#0######")
        L_GISKTOP.Text = Format(giskonto, "##,##0.#0######")

        Label97.Text = Format(kdvtutar, "##,##0.#0######")
        KDVT_TUT.Text = Format(kdvtutar, "##,##0.#0######")

    End Sub

    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles TextBox20.LostFocus
    End Sub

    ''' <summary>
    ''' Opens the stock dialog for the current row's skod, and only when the code is not empty.
    ''' </summary>
    Private Sub Label48_Click(sender As Object, e As EventArgs)
        If eyaz.eyazdll4.NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "skod") <> "" Then
            Dim F_STOK As New STOK_MIKTAR
            F_STOK.BUL_KOD(eyaz.eyazdll4.NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "skod"))
            F_STOK.ShowDialog()
        End If
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click

        ' The box is 441 wide and placed 451 from Panel7's right edge, leaving a 10 pixel margin.
        GroupBox6.Size = New Size(441, 169)
        GroupBox6.Location = New Point(Panel7.Width - 451, 20)
        GroupBox6.BringToFront()
        GroupBox6.Visible = True
        TextBox15.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        GroupBox6.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub KDVT_OR_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KDVT_OR.KeyPress
        ' Enter moves focus to B_KDVT1. Any key rejected by filtre_s is also swallowed.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
            B_KDVT1.Focus()
        End If
        If (eyaz.eyazdll4.filtre_s(Me.KDVT_OR, e.KeyChar) = False) Then
            e.Handled = True
        End If
    End Sub

    Private Sub B_KDVT1_Click(sender As Object, e As EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    ''' <summary>
    ''' Leaving the tax percentage box recomputes the totals with the new value.
    ''' </summary>
    Private Sub KDVT_OR_LostFocus1(sender As Object, e As EventArgs) Handles KDVT_OR.LostFocus
        T_TOPLAM_HESAPLA()
    End Sub

    Private Sub TabControl1_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Tab changes are cancelled unless TAB_IZIN is True.
        If Not TAB_IZIN Then e.Cancel = True
    End Sub

    Private Sub Splitter2_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles Splitter2.SplitterMoved
        Size_Degisti()
    End Sub

    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        GBKDVT.Visible = True
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        GroupBox8.Size = New Size(616, 203)
        ' The box is 616 wide and placed 625 from the right edge, leaving a 9 pixel margin.
        GroupBox8.Location = New Point(Panel7.Width - 625, 20)
        GroupBox8.BringToFront()
        GroupBox8.Visible = True
        TextBox26.Focus()
    End Sub

    Private Sub SimpleButton11_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click
        GroupBox8.Visible = False
    End Sub

    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox23.SelectedIndexChanged
        If Tsayi1.D_Deger() = 0 Then Tsayi1.TextBox1.Text = "1"
        ' Uses the grand total text from the last totals pass, without recomputing it.
        Label70.Text = Format(Val(eyaz.eyazdll4.V_SIL(L_GNLTOP.Text)) / Tsayi1.D_Deger(), "##,##0.#0")
    End Sub

    Private Sub Tsayi1_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles Tsayi1.xEYAZ_LostFocus
        If Tsayi1.D_Deger() = 0 Then Tsayi1.TextBox1.Text = "1"
        Label70.Text = Format(Val(eyaz.eyazdll4.V_SIL(L_GNLTOP.Text)) / Tsayi1.D_Deger(), "##,##0.#0")
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs)
    End Sub

    Private Sub XGrid1_Load_1(sender As Object, e As EventArgs) Handles XGrid1.Load
    End Sub
End Class
