' Shows a weighted-average due-date report for one current account chosen in HL_LISTE1, measured
' against the date in TbTarih1. B_BUL_Click queries the account's cash movements twice: rows with
' a_tur 24 go into DTB and the "Borç Hareketleri" grid, and rows with a_tur 23 go into DTA and the
' "Alacak Hareketleri" grid. It then writes totals, average days, averaged dates, the net balance
' and an interest figure into labels. B_YAZDIR_Click reads those label texts back into a one-row
' table and hands it, with the account row and both movement tables, to an FR_Goster report
' window. Printing therefore shows whatever the last search left on screen.
Imports eyaz
Public Class rapor_cari_vade
    ''' <summary>
    ''' The account's row from the cari table, loaded only when printing and passed to the report as
    ''' its main data.
    ''' </summary>
    Public DTCARI As New DataTable
    ''' <summary>
    ''' Movements from the last search for XGrid1, kept so printing can reuse them without querying
    ''' again; an empty table until the first search.
    ''' </summary>
    Public DTB As New DataTable
    ''' <summary>
    ''' Movements from the last search for XGrid2; like DTB, it is still an empty table if no search
    ''' has run.
    ''' </summary>
    Public DTA As New DataTable
    ''' <summary>
    ''' Sets up caption painting, the account lookup, the default date and both grids' columns; the
    ''' grids bind by the field names given here, so this must finish before any search binds data.
    ''' </summary>
    Private Sub rapor_cari_vade_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Paint fires after the grid draws itself, so this paints over the caption band: it fills
        ' ViewCaptionBounds light green and redraws the caption text centred in it.
        AddHandler XGrid1.GridControl1.Paint, Sub(a As Object, b As PaintEventArgs)
                                                  Dim vi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridViewInfo
                                                  vi = CType(XGrid1.GridView1.GetViewInfo(), DevExpress.XtraGrid.Views.Grid.ViewInfo.GridViewInfo)
                                                  Dim rect As Rectangle
                                                  rect = vi.ViewCaptionBounds
                                                  Dim captionFont As Font = XGrid1.GridView1.PaintAppearance.ViewCaption.Font
                                                  Dim bc As Color = Color.FromArgb(200, 250, 200)
                                                  Dim fc As Color = Color.Black
                                                  b.Graphics.FillRectangle(New SolidBrush(bc), rect)
                                                  b.Graphics.DrawString(XGrid1.GridView1.ViewCaption, captionFont, New SolidBrush(fc), rect, New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
                                              End Sub
        ' Same overlay as XGrid1 but in light red, so the two movement grids are told apart by
        ' header colour.
        AddHandler XGrid2.GridControl1.Paint, Sub(a As Object, b As PaintEventArgs)
                                                  Dim vi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridViewInfo
                                                  vi = CType(XGrid2.GridView1.GetViewInfo(), DevExpress.XtraGrid.Views.Grid.ViewInfo.GridViewInfo)
                                                  Dim rect As Rectangle
                                                  rect = vi.ViewCaptionBounds
                                                  Dim captionFont As Font = XGrid2.GridView1.PaintAppearance.ViewCaption.Font
                                                  Dim bc As Color = Color.FromArgb(255, 222, 222)
                                                  Dim fc As Color = Color.Black
                                                  b.Graphics.FillRectangle(New SolidBrush(bc), rect)
                                                  b.Graphics.DrawString(XGrid2.GridView1.ViewCaption, captionFont, New SolidBrush(fc), rect, New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center})
                                              End Sub
        HL_LISTE1.T_BASLIK.Text = eyazdll4.Sozlukde_Bul("Cari Kodu", eyazdll4.L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "CARI_Y"
        HL_LISTE1.T_ENT_GIT = B_BUL
        ' The report date defaults to today; every day count in the search is measured to this
        ' date.
        TbTarih1.TextBox1.Text = Date.Now.ToShortDateString

        Dim font0 As New Font("Arial", 8, FontStyle.Regular)
        ' The field names in these column definitions must match the column names the search query
        ' returns, or the columns stay empty after binding.
        XGrid1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 2, "Cari Id", "a_cari_id", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 3, "Belge Adı", "a_adi", 100, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 80, 20, "", "dd.MM.yyyy", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 5, "Vade T.", "a_vtarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 6, "Açıklama", "a_ack", 120, 200, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 7, "Tutar", "a_mebla", 80, 20, "0", "##,##0.#0", 4, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 8, "İşlem Yeri", "a_yer", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 9, "İşlem Yer Türü", "a_yerid", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid1.X_Kolon_Ekle("T", 10, "İşlem Yer Id", "a_yertur", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        ' Gecikme is the query's day count from due date to report date; it is negative for rows
        ' whose due date is still ahead.
        XGrid1.X_Kolon_Ekle("T", 11, "Vade Günü", "Gecikme", 100, 20, "0", "##,###", 4, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        ' Agirlik is Gecikme multiplied by the amount; its sum over all rows is the weight used
        ' for the average.
        XGrid1.X_Kolon_Ekle("T", 12, "Adat Borç", "Agirlik", 100, 20, "0", "##,##0.#0", 4, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)

        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.OptionsView.ShowViewCaption = True
        ' The caption set here is the text the Paint handler above redraws.
        CType(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.BaseView).ViewCaption = "Borç Hareketleri"
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False

        ' Same layout as XGrid1 except the last caption, because both grids receive tables from an
        ' identical query shape.
        XGrid2.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 2, "Cari Id", "a_cari_id", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 3, "Belge Adı", "a_adi", 100, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 80, 20, "", "dd.MM.yyyy", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 5, "Vade T.", "a_vtarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 6, "Açıklama", "a_ack", 120, 200, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 7, "Tutar", "a_mebla", 80, 20, "0", "##,##0.#0", 4, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 8, "İşlem Yeri", "a_yer", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 9, "İşlem Yer Türü", "a_yerid", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 10, "İşlem Yer Id", "a_yertur", 0, 10, "", "", 0, True, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 11, "Vade Günü", "Gecikme", 100, 20, "0", "##,###", 4, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)
        XGrid2.X_Kolon_Ekle("T", 12, "Adat Alacak", "Agirlik", 100, 20, "0", "##,##0.#0", 4, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, font0)

        XGrid2.X_Tasarim_Yukle()
        XGrid2.GridView1.OptionsView.ShowViewCaption = True
        CType(XGrid2.GridView1, DevExpress.XtraGrid.Views.Base.BaseView).ViewCaption = "Alacak Hareketleri"
        XGrid2.GridView1.OptionsView.ShowGroupPanel = False
    End Sub
    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        ' Closing frees the form; nothing from the search is saved.
        Me.Dispose()
    End Sub

    ''' <summary>The sum of a column; 0 when the table has no row to add.</summary>
    Private Shared Function Topla(ByVal T As DataTable, ByVal Alan As String) As Double
        ' Works on rows already in memory, with no database access; Sum over zero rows yields
        ' DBNull, which becomes 0 so callers can test for an empty total before dividing.
        Dim D As Object = T.Compute("Sum(" & Alan & ")", "")
        Return If(IsDBNull(D), 0, CDbl(D))
    End Function

    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = ""
        Dim KD As Integer = 0
        Dim ID As Long = 0
        Dim Gecikmet1 As Double = 0.0
        Dim Gecikmet2 As Double = 0.0
        Dim Agirlik1 As Double = 0.0
        Dim Agirlik2 As Double = 0.0
        Dim Toplam1 As Double = 0.0
        Dim Toplam2 As Double = 0.0
        Dim OrtalamaVadet1 As Double = 0.0
        Dim OrtalamaVadet2 As Double = 0.0

        Dim tarih1 As String = ""
        Dim tarih2 As String = ""

        Dim OrtalamaTx As String = ""
        Dim OrtalamaTV As String = ""

        Dim Gunr As Double = 0.0
        Dim Sayacr As Integer = 0

        ' Val returns 0 for an empty or non-numeric id, so with no account chosen the user only
        ' sees a message and no query runs.
        If Val(HL_LISTE1.T_TId) = 0 Then
            eyazdll4.MKUTU("Lütfen bir cari hesap belirtiniz.", "T", "Bilgi")
            HL_LISTE1.Focus()
        Else
            If Val(HL_LISTE1.T_TId) = 0 Then Exit Sub

            Gecikmet1 = 0.0
            Agirlik1 = 0.0
            Toplam1 = 0.0
            OrtalamaVadet1 = 0.0
            tarih1 = ""

            SQL = "SELECT        "
            SQL = SQL + " NGC.a_tur, "
            SQL = SQL + " NGC.a_id, "
            SQL = SQL + " NGC.a_cari_id, "
            SQL = SQL + " MAXID.a_adi ,"
            SQL = SQL + " NGC.a_tarih, "
            SQL = SQL + " NGC.a_vtarih, "
            SQL = SQL + " NGC.a_ack, "
            SQL = SQL + " NGC.a_mebla, "
            SQL = SQL + " NGC.a_yer, "
            SQL = SQL + " NGC.a_yerid, "
            SQL = SQL + " NGC.a_yertur, "
            ' DATEDIFF(DAY, due date, report date) is positive once the due date has passed; the
            ' report date is inserted into the SQL as the text TarihUk returns.
            SQL = SQL + " DATEDIFF(DAY,NGC.a_vtarih, '" + TbTarih1.TarihUk() + "') AS Gecikme,  "
            SQL = SQL + " DATEDIFF(DAY,NGC.a_vtarih, '" + TbTarih1.TarihUk() + "') * NGC.a_mebla  AS Agirlik  "
            SQL = SQL + " FROM  "
            SQL = SQL + " " & eyazdll4.KUL.tper & "nakitgc AS NGC LEFT OUTER JOIN"
            SQL = SQL + " " & eyazdll4.KUL.tper & "maxid AS MAXID ON NGC.a_yertur = MAXID.a_id"
            ' Only the chosen account's rows with a_tur 24 are read, sorted by document date for
            ' display.
            SQL = SQL + " WHERE (NGC.a_cari_id = " & Val(Me.HL_LISTE1.T_TId) & ") AND (NGC.a_tur = 24)"
            SQL = SQL + " ORDER BY NGC.a_tarih"

            ' Each search replaces DTB with a new table, so the grid and later printing see only
            ' the latest result.
            DTB = eyazdll4.SQL_TABLO(SQL, "T", True, True, True)

            Gecikmet1 = Topla(DTB, "Gecikme")
            Agirlik1 = Topla(DTB, "Agirlik")
            Toplam1 = Topla(DTB, "a_mebla")
            ' Worked example: 1000 due 10 days ago and 3000 due 30 days ago give Agirlik 10000 +
            ' 90000 = 100000 over a total of 4000, an average of 25 days. The zero check matters
            ' because 0 / 0 as Double is NaN, and AddDays would throw on it.
            If Toplam1 = 0 Then
                OrtalamaVadet1 = 0
            Else
                OrtalamaVadet1 = Agirlik1 / Toplam1
            End If

            ' The averaged due date is the report date moved back by the average days: 25 gives 25
            ' days before the report date, and a negative average lands after it. TarihTr text is
            ' parsed with the current culture.
            Dim TFARK1 As Date = Convert.ToDateTime(TbTarih1.TarihTr()).AddDays(OrtalamaVadet1 * -1)

            XGrid1.DataSource = DTB
            ' These labels are the only place the results are kept; printing reads them back
            ' instead of recomputing.
            Label6.Text = Format(Toplam1, "##,###.#0")
            Label5.Text = TFARK1.ToShortDateString
            ' The raw Double is shown unrounded, so fractional days appear as they are computed.
            Label3.Text = OrtalamaVadet1

            '2-----------------------------------------
            Gecikmet1 = 0.0
            ' The second half repeats the query for a_tur 23 into DTA. Gecikmet1 and Agirlik1 are
            ' reused as scratch because the first half's results already sit in labels.
            Agirlik1 = 0.0
            Toplam2 = 0.0
            OrtalamaVadet2 = 0.0
            tarih2 = ""

            SQL = "SELECT        "
            SQL = SQL + " NGC.a_tur, "
            SQL = SQL + " NGC.a_id, "
            SQL = SQL + " NGC.a_cari_id, "
            SQL = SQL + " MAXID.a_adi, "
            SQL = SQL + " NGC.a_tarih, "
            SQL = SQL + " NGC.a_vtarih, "
            SQL = SQL + " NGC.a_ack, "
            SQL = SQL + " NGC.a_mebla, "
            SQL = SQL + " NGC.a_yer, "
            SQL = SQL + " NGC.a_yerid, "
            SQL = SQL + " NGC.a_yertur, "
            SQL = SQL + " DATEDIFF(DAY,NGC.a_vtarih, '" + TbTarih1.TarihUk() + "') AS Gecikme,  "
            SQL = SQL + " DATEDIFF(DAY,NGC.a_vtarih, '" + TbTarih1.TarihUk() + "') * NGC.a_mebla  AS Agirlik  "
            SQL = SQL + " FROM  "
            SQL = SQL + " " & eyazdll4.KUL.tper & "nakitgc AS NGC LEFT OUTER JOIN"
            SQL = SQL + " " & eyazdll4.KUL.tper & "maxid AS MAXID ON NGC.a_yertur = MAXID.a_id"
            SQL = SQL + " WHERE (NGC.a_cari_id = " & Val(Me.HL_LISTE1.T_TId) & ") AND (NGC.a_tur = 23)"
            SQL = SQL + " ORDER BY NGC.a_tarih"

            DTA = eyazdll4.SQL_TABLO(SQL, "T", True, True, True)

            Gecikmet1 = Topla(DTA, "Gecikme")
            Agirlik1 = Topla(DTA, "Agirlik")
            Toplam2 = Topla(DTA, "a_mebla")

            If Toplam2 = 0 Then
                OrtalamaVadet2 = 0
            Else
                ' Same weighted-average formula as above, using the second table's sums.
                OrtalamaVadet2 = Agirlik1 / Toplam2
            End If
            Dim TFARK2 As Date = Convert.ToDateTime(TbTarih1.TarihTr()).AddDays(OrtalamaVadet2 * -1)

            XGrid2.DataSource = DTA

            Label9.Text = Format(Toplam2, "##,###.#0")
            Label8.Text = TFARK2.ToShortDateString
            Label7.Text = OrtalamaVadet2

            ' The label shows the balance as a magnitude, with its side marked separately: a total
            ' of 1000 against 400 shows 600 with "(B)", the reverse shows 600 with "(A)", and
            ' equal totals show zero with no mark.
            If Toplam1 - Toplam2 > 0 Then
                Label19.Text = "(B)"
                Label15.Text = Format(Toplam1 - Toplam2, "##,###.#0")
            Else
                If Toplam1 - Toplam2 < 0 Then
                    Label15.Text = Format(Toplam2 - Toplam1, "##,###.#0")
                    Label19.Text = "(A)"
                Else
                    Label15.Text = Format(0, "##,###.#0")
                    Label19.Text = ""
                End If
            End If
            Gunr = Toplam1 - Toplam2
            Dim T4 As Date, F4 As String, VFARK As Double, VFARKG As Double

            ' Worked example: if TFARK1 is the report date minus 25 days and TFARK2 is minus 10,
            ' their difference is −15 days, so T4 is 15 days before the report date and VFARK is
            ' −15. Fractional averages give fractional day counts.
            T4 = Convert.ToDateTime(TbTarih1.TarihTr()).Add(TFARK1.Subtract(TFARK2))
            F4 = T4.ToShortDateString
            VFARK = TFARK1.Subtract(TFARK2).TotalDays
            Label14.Text = F4
            Label13.Text = VFARK.ToString

            ' The figure is computed only when TNsayi1's text reads as a positive number;
            ' otherwise it is zero.
            If Val(TNsayi1.TextBox1.Text) > 0 Then
                ' Computes Toplam1 × rate × day difference / 100 / 360, taking the days back from
                ' Label13's text. For 4000 at rate 36 over −15 days the result is −60.
                VFARKG = (Toplam1 * TNsayi1.D_Deger * CDbl(Label13.Text)) / 100 / 360
            Else
                VFARKG = 0.0
            End If

            ' The sign picks the label: −60 puts "60.00" in Label26 and "0.00" in Label27, and
            ' zero clears both.
            If VFARKG > 0 Then
                Label27.Text = VFARKG.ToString("#,##0.00")
                Label26.Text = "0.00"
            ElseIf VFARKG < 0 Then
                Label27.Text = "0.00"
                Label26.Text = Math.Abs(VFARKG).ToString("#,##0.00")
            Else
                Label27.Text = "0.00"
                Label26.Text = "0.00"
            End If
        End If
    End Sub

    Private Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
        Dim SQL As String = ""

        ' The table is built fresh on every print from the on-screen labels, so it always mirrors
        ' what the user currently sees.
        Dim Tablo10 As New DataTable("Tablo")
        Tablo10.Columns.Add("Borc_Toplami", GetType(Double))
        Tablo10.Columns.Add("Borc_Vade", GetType(String))
        Tablo10.Columns.Add("Borc_Vade_Gun", GetType(Double))
        Tablo10.Columns.Add("Alacak_Toplami", GetType(Double))
        Tablo10.Columns.Add("Alacak_Vade", GetType(String))
        Tablo10.Columns.Add("Alacak_Vade_Gun", GetType(Double))
        Tablo10.Columns.Add("Bakiye_Toplami", GetType(Double))
        Tablo10.Columns.Add("Bakiye_Tur", GetType(String))
        Tablo10.Columns.Add("Bakiye_Vade", GetType(String))
        Tablo10.Columns.Add("Bakiye_Vade_Gun", GetType(Double))
        ' Same check as the search: with no account chosen, no report opens.
        If Val(HL_LISTE1.T_TId) = 0 Then
            eyazdll4.MKUTU("Lütfen bir cari hesap belirtiniz.", "T", "Bilgi")
            HL_LISTE1.Focus()
        Else
            SQL = "SELECT   a_id, a_kod, a_adi, a_aadi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_fpkod, a_fulke, "
            SQL = SQL + " a_sadres1, a_sadres2, a_sadres3, a_stel, a_sfax, a_sgsm, a_ssehir, a_semail, a_sweb, a_spkod, a_sulke, a_vn, a_vd, a_htur, a_hgrp, a_risklim, a_risk, a_iskmeb," +
                " a_iskoran, A_ACK, a_barkod, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur, a_bloke, a_ack2, a_grup1," +
                " a_grup2, a_grup3, a_issicno, a_issicaltar, a_hpid, a_hpidsat, a_hpiduv, a_hpidsatuv, a_vguna, a_vguns, a_puan, a_fistel1, a_fistel2, a_fgsm2, a_perid, a_dborc," +
                " a_dalacak, a_seviye, a_sevnot, a_dborcvadetar, a_dalacakvadetar, a_ayvadeor, a_akpas, a_kef1_tck, a_kef1_adi, a_kef1_tlf, a_kef1_gsm, a_kef1_adr1," +
                " a_kef1_adr2, a_kef1_adr3, a_kef1_baba, a_kef1_ana, a_kef1_dyer, a_kef1_dtar, a_kef2_tck, a_kef2_adi, a_kef2_tlf, a_kef2_gsm, a_kef2_adr1, a_kef2_adr2," +
                " a_kef2_adr3, a_kef2_baba, a_kef2_ana, a_kef2_dyer, a_kef2_dtar, a_aonk, a_aon, a_son, a_sonk, a_ogrup1, a_ogrup2, a_ogrup3, a_ogrup4, a_resim, a_mahid," +
                " a_crisklim, a_crisk, a_srisklim, a_srisk, a_subeid, a_csifre, a_toprisklim, a_tckimlik, a_serino, a_baba, a_ana, a_dogyer, a_dogtar, a_kangr, a_dini, a_uyruk, a_ili," +
                " a_ilce, a_mahalle, a_cilt, a_aile, a_kutuk, a_cuzdan, a_veryer, a_versebeb, a_vertar, a_oncekisoy, a_kayitno"
            SQL = SQL + " FROM " & eyazdll4.KUL.tfrm & "cari"
            SQL = SQL + " WHERE(a_id = " & Val(HL_LISTE1.T_TId) & ")"

            ' Loads the account's cari row by the same id, which the report receives as its main
            ' table.
            DTCARI = eyazdll4.SQL_TABLO(SQL, "T", True, True, True)
            Dim dr As DataRow
            dr = Tablo10.NewRow()
            ' Formatted totals pass through eyazdll4.V_SIL before Val, while dates and day counts
            ' are copied from their labels as shown.
            dr("Borc_Toplami") = Val(eyazdll4.V_SIL(Label6.Text))
            dr("Borc_Vade") = Label5.Text
            dr("Borc_Vade_Gun") = Val(Label3.Text)
            dr("Alacak_Toplami") = Val(eyazdll4.V_SIL(Label9.Text))
            dr("Alacak_Vade") = Label8.Text
            dr("Alacak_Vade_Gun") = Val(Label7.Text)
            dr("Bakiye_Toplami") = Val(eyazdll4.V_SIL(Label15.Text))
            dr("Bakiye_Tur") = Label19.Text
            dr("Bakiye_Vade") = Label14.Text
            dr("Bakiye_Vade_Gun") = Val(Label13.Text)

            Tablo10.Rows.Add(dr)

            ' Opens the report as a child window of genel.F_ANA with r_carivade.frx and four
            ' tables; DTB and DTA come from the last search, or are empty tables if none has run.
            Dim fr As New FR_Goster
            fr.R_TUR = "DATA3"
            fr.R_DOSYA = "r_carivade.frx"
            fr.R_VERI = DTCARI
            fr.R_VERI1 = DTB
            fr.R_VERI2 = DTA
            fr.R_VERI3 = Tablo10
            fr.R_SQL = ""
            fr.MdiParent = genel.F_ANA
            fr.Show()

        End If
    End Sub
End Class
