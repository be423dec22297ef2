' Lists lot and batch movement lines for stocks over a date range, for either entries or exits,
' and prints either a report of that list or barcode labels for one selected stock. Load builds
' the grid columns, the date and text inputs, and a two-item direction combo. Btn_Bul reads those
' inputs, plus the stock and account chosen through the F3 pickers, which leave their ids in each
' box's Tag. It runs two queries and shows their combined rows in DGV1, and BTN_Yazdir passes that
' same table to a report viewer. SimpleButton1 fills the template file chosen through Button10
' once per copy, writes the result to out.txt and runs yaz.bat on it.
Imports System.Data.SqlClient
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraSplashScreen
Imports eyaz

Public Class STOK_LOT_SOR

    ''' <summary>
    ''' Disposing closes the form, so the grid result and the picked ids do not survive to a later
    ''' opening.
    ''' </summary>
    Private Sub BTN_Kapat_Click(sender As Object, e As EventArgs) Handles BTN_Kapat.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' F3 in the stock box runs the same picker as the button and passes the key args on as plain
    ''' EventArgs.
    ''' </summary>
    Private Sub TM_Stok_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_Stok.KeyDown
        If (e.KeyCode = Keys.F3) Then Btn_StokY_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Both branches copy the same values, so whatever STOK_Y holds after closing replaces the
    ''' previous choice, including a zero or empty ID; Btn_Bul treats a Tag whose Val is 0 as no
    ''' stock filter.
    ''' </summary>
    Private Sub Btn_StokY_Click(sender As Object, e As EventArgs) Handles Btn_StokY.Click
        Dim YER As New STOK_Y
        YER.ShowDialog()
        If Val(YER.ID) <> 0 Then
            Me.TM_Stok.Text = YER.ADI
            Me.TM_Stok.Tag = YER.ID
        Else
            Me.TM_Stok.Text = YER.ADI
            Me.TM_Stok.Tag = YER.ID
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the account: CARI_Y's ID lands in TM_Cari.Tag, and only a non-zero Val of
    ''' that Tag adds the account filter in Btn_Bul.
    ''' </summary>
    Private Sub Btn_CariY_Click(sender As Object, e As EventArgs) Handles Btn_CariY.Click
        Dim carilik As New CARI_Y
        carilik.ShowDialog()
        If Val(carilik.ID) <> 0 Then
            Me.TM_Cari.Text = carilik.ADI
            Me.TM_Cari.Tag = carilik.ID
        Else
            Me.TM_Cari.Text = carilik.ADI
            Me.TM_Cari.Tag = carilik.ID
        End If
    End Sub
    Private Sub TM_Cari_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_Cari.KeyDown
        If (e.KeyCode = Keys.F3) Then Btn_CariY_Click(sender, e)
    End Sub
    Private Sub STOK_LOT_SOR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' kolonlar yap
        Dim kFont As New Font("Arial", 8, FontStyle.Bold)
        ' The fourth argument matches a column alias produced by both queries in Btn_Bul, for
        ' example a_turadi is maxid.a_adi, so renaming an alias means changing it here as well.
        Me.DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_turadi", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 2, "İşlem No", "a_islemno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 5, "Ch.Kodu", "a_carikod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 6, "Ch.Adı", "a_cariadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 7, "Stk.Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 8, "Stk.Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 9, "Stk.Barkod", "a_barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        ' The kalan and lot quantity columns use "##,##0.#0", so 1234.5 shows as 1,234.50 where
        ' the culture groups digits with commas.
        Me.DGV1.X_Kolon_Ekle("T", 10, "Stk.Kalan", "a_kalan", 150, 200, 0, "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 11, "Stk.Grup1", "a_grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 12, "Stk.Grup2", "a_grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 13, "Stk.Grup3", "a_grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 14, "Stk.Grup4", "a_grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 15, "Parti Numarası", "a_partino", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 16, "Lot Numarası", "a_lotno", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 17, "Lot Miktar", "a_lotadet", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Kolon_Ekle("T", 18, "Lot Açıklaması", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        ' The a_id column carries the stock id that SimpleButton1 reads from the selected row to
        ' load the full stock record.
        Me.DGV1.X_Kolon_Ekle("T", 19, "Stk.ID", "a_id", 0, 0, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, kFont)
        Me.DGV1.X_Tasarim_Yukle()


        ' The control arguments chain Tb_BasTar to Tb_BitTar to Btn_StokY, and below TM_PartNO to
        ' TM_LotNO to Btn_Bul. The date boxes get TTAR.TARIH() where the text boxes get an empty
        ' string.
        Tb_BasTar.Yukle2("Tb_BasTar", Tb_BitTar, Tb_BasTar, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, TTAR.TARIH(), Me)
        Tb_BitTar.Yukle2("Tb_BitTar", Btn_StokY, Tb_BitTar, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, TTAR.TARIH(), Me)

        TM_PartNO.Yukle2("TM_PartNO", TM_LotNO, Tb_BitTar, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        TM_LotNO.Yukle2("TM_LotNO", Btn_Bul, TM_PartNO, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)

        ' Btn_Bul compares Val(SelectedValue) with 1, so Girişler (1) selects entries and any
        ' other value, here only Çıkışlar (2), selects exits.
        Dim scb As New DataTable
        scb.Columns.Add("a_id", GetType(System.Int16))
        scb.Columns.Add("a_adi", GetType(System.String))
        scb.Rows.Add(1, "Girişler")
        scb.Rows.Add(2, "Çıkışlar")

        Me.CB_Hareket.Items.Clear()
        Me.CB_Hareket.ValueMember = "a_id"
        Me.CB_Hareket.DisplayMember = "a_adi"
        Me.CB_Hareket.DataSource = scb
    End Sub

    ''' <summary>
    ''' Both queries share the same select list and joins: stokparti to stok, to the stkHmas
    ''' movement header on type and id, to maxid for the type name, and a left join to cari. Their
    ''' results are merged into one table. The first query picks movements by the direction flag
    ''' a_gc and applies the stock, account and text filters. The second picks them by movement type
    ''' a_tur and applies every filter except the account one.
    ''' </summary>
    Private Sub Btn_Bul_Click(sender As Object, e As EventArgs) Handles Btn_Bul.Click
        Dim SS As String
        Dim SQLTABLO As New DataTable
        Dim SQLTABLO1 As New DataTable

        SS = ""
        ' a_lottarih has no grid column, but the merge loop below uses it to fill in missing lot
        ' dates.
        SS = "SELECT Stok.a_id, stok.a_kod, stok.a_adi, stok.a_kalan, stok.a_grup1, stok.a_grup2, stok.a_grup3, stok.a_grup4, stok.a_barkod,"
        SS &= " stokparti.a_partino, stokparti.a_lotno, stokparti.a_tarih AS a_lottarih,stokparti.a_ack,"
        ' a_lotadet takes a_giren for entries and a_cikan otherwise, so Lot Miktar always shows
        ' the quantity for the chosen direction.
        If Val(Me.CB_Hareket.SelectedValue) = 1 Then
            SS &= " stokparti.a_giren as a_lotadet,"
        Else
            SS &= " stokparti.a_cikan as a_lotadet,"
        End If
        SS &= " maxid.a_adi AS a_turadi, hareket.a_kod AS a_islemno, hareket.a_bno,"
        SS &= " hareket.a_tarih, "
        SS &= " cari.a_kod AS a_carikod, cari.a_adi AS a_cariadi"
        ' stokparti, stok and cari are prefixed with KUL.tfrm, while stkHmas and maxid use
        ' KUL.tper. The left join keeps movements that have no account, with empty account code
        ' and name.
        SS &= " FROM " & KUL.tfrm & "stokparti AS stokparti INNER JOIN"
        SS &= " " & KUL.tfrm & "stok AS stok ON stokparti.a_stok_id = stok.a_id INNER JOIN"
        SS &= " " & KUL.tper & "stkHmas "
        SS &= " AS hareket ON stokparti.a_tur = hareket.a_tur AND stokparti.a_id = hareket.a_id INNER JOIN"
        SS &= " " & KUL.tper & "maxid AS maxid ON hareket.a_tur = maxid.a_id LEFT OUTER JOIN"
        SS &= " " & KUL.tfrm & "cari AS cari ON hareket.a_cari_id = cari.a_id"
        ' TarihUk text goes between quotes into an inclusive BETWEEN, so movements dated on either
        ' end date are included.
        SS &= " WHERE ( hareket.a_tarih BETWEEN '" & Me.Tb_BasTar.TarihUk & "' AND '" & Me.Tb_BitTar.TarihUk & "' )"
        ' An empty Tag or a Tag of 0 gives Val 0, so no stock condition is added.
        If Val(Me.TM_Stok.Tag) <> 0 Then SS &= " AND stok.a_id=" & Val(Me.TM_Stok.Tag)
        If Val(Me.TM_Cari.Tag) <> 0 Then SS &= " AND cari.a_id=" & Val(Me.TM_Cari.Tag)
        If Val(Me.CB_Hareket.SelectedValue) = 1 Then
            SS &= " AND hareket.a_gc='G'"
        Else
            SS &= " AND hareket.a_gc='C'"
        End If
        ' Doubling quotes keeps the typed text inside the N'' literal, and the surrounding % makes
        ' it match anywhere, so A1 matches XA12. Empty boxes add no condition.
        If Me.TM_PartNO.Metin.Text <> "" Then SS &= " AND stokparti.a_partino like N'%" & Me.TM_PartNO.Metin.Text.Replace("'", "''") & "%'"
        If Me.TM_LotNO.Metin.Text <> "" Then SS &= " AND stokparti.a_lotno like N'%" & Me.TM_LotNO.Metin.Text.Replace("'", "''") & "%'"
        If Me.TM_LotAck.Metin.Text <> "" Then SS &= " AND stokparti.a_ack like N'%" & Me.TM_LotAck.Metin.Text.Replace("'", "''") & "%'"
        SQLTABLO = SQL_TABLO(SS)

        SS = ""
        SS = "SELECT Stok.a_id, stok.a_kod, stok.a_adi, stok.a_kalan, stok.a_grup1, stok.a_grup2, stok.a_grup3, stok.a_grup4, stok.a_barkod,"
        SS &= " stokparti.a_partino, stokparti.a_lotno, stokparti.a_tarih AS a_lottarih,stokparti.a_ack,"
        If Val(Me.CB_Hareket.SelectedValue) = 1 Then
            SS &= " stokparti.a_giren as a_lotadet,"
        Else
            SS &= " stokparti.a_cikan as a_lotadet,"
        End If
        SS &= " maxid.a_adi AS a_turadi, hareket.a_kod AS a_islemno, hareket.a_bno,"
        SS &= " hareket.a_tarih, "
        SS &= " cari.a_kod AS a_carikod, cari.a_adi AS a_cariadi"
        SS &= " FROM " & KUL.tfrm & "stokparti AS stokparti INNER JOIN"
        SS &= " " & KUL.tfrm & "stok AS stok ON stokparti.a_stok_id = stok.a_id INNER JOIN"
        SS &= " " & KUL.tper & "stkhmas "
        SS &= " AS hareket ON stokparti.a_tur = hareket.a_tur AND stokparti.a_id = hareket.a_id INNER JOIN"
        SS &= " " & KUL.tper & "maxid AS maxid ON hareket.a_tur = maxid.a_id LEFT OUTER JOIN"
        SS &= " " & KUL.tfrm & "cari AS cari ON hareket.a_cari_id = cari.a_id"
        SS &= " WHERE ( hareket.a_tarih BETWEEN '" & Me.Tb_BasTar.TarihUk & "' AND '" & Me.Tb_BitTar.TarihUk & "' )"
        ' This query selects by movement type, 51 or 52 according to the direction, instead of by
        ' a_gc, and leaves out the account condition.
        If Val(Me.CB_Hareket.SelectedValue) = 1 Then
            SS &= " AND hareket.a_tur = 51"
        Else
            SS &= " AND hareket.a_tur = 52"
        End If
        If Val(Me.TM_Stok.Tag) <> 0 Then SS &= " AND stok.a_id=" & Val(Me.TM_Stok.Tag)
        If Me.TM_PartNO.Metin.Text <> "" Then SS &= " AND stokparti.a_partino like N'%" & Me.TM_PartNO.Metin.Text.Replace("'", "''") & "%'"
        If Me.TM_LotNO.Metin.Text <> "" Then SS &= " AND stokparti.a_lotno like N'%" & Me.TM_LotNO.Metin.Text.Replace("'", "''") & "%'"
        If Me.TM_LotAck.Metin.Text <> "" Then SS &= " AND stokparti.a_ack like N'%" & Me.TM_LotAck.Metin.Text.Replace("'", "''") & "%'"
        SQLTABLO1 = SQL_TABLO(SS)


        ' Each row of the second result is appended to the first table and copied column by column
        ' by name, so both queries must keep identical aliases or the assignment fails.
        For kontrol As Integer = 0 To SQLTABLO1.Rows.Count - 1

            ' Rows.Add() with no values appends a blank row, and Rows.Count - 1 then addresses
            ' that new row for every assignment below.
            SQLTABLO.Rows.Add()
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_id") = NULN(SQLTABLO1, kontrol, "a_id")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_kod") = NULA(SQLTABLO1, kontrol, "a_kod")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_adi") = NULA(SQLTABLO1, kontrol, "a_adi")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_kalan") = NULD(SQLTABLO1, kontrol, "a_kalan")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_grup1") = NULA(SQLTABLO1, kontrol, "a_grup1")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_grup2") = NULA(SQLTABLO1, kontrol, "a_grup2")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_grup3") = NULA(SQLTABLO1, kontrol, "a_grup3")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_grup4") = NULA(SQLTABLO1, kontrol, "a_grup4")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_barkod") = NULA(SQLTABLO1, kontrol, "a_barkod")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_partino") = NULA(SQLTABLO1, kontrol, "a_partino")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_lotno") = NULA(SQLTABLO1, kontrol, "a_lotno")
            ' When the lot has no date of its own, the movement date from the same row is used.
            ' Only the copied rows get this fallback; rows from the first query keep a_lottarih as
            ' returned.
            If NULA(SQLTABLO1, kontrol, "a_lottarih") <> "" Then
                SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_lottarih") = NULA(SQLTABLO1, kontrol, "a_lottarih")
            Else
                SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_lottarih") = NULA(SQLTABLO1, kontrol, "a_tarih")
            End If
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_ack") = NULA(SQLTABLO1, kontrol, "a_ack")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_lotadet") = NULD(SQLTABLO1, kontrol, "a_lotadet")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_turadi") = NULA(SQLTABLO1, kontrol, "a_turadi")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_islemno") = NULA(SQLTABLO1, kontrol, "a_islemno")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_bno") = NULA(SQLTABLO1, kontrol, "a_bno")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_tarih") = NULA(SQLTABLO1, kontrol, "a_tarih")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_carikod") = NULA(SQLTABLO1, kontrol, "a_carikod")
            SQLTABLO.Rows(SQLTABLO.Rows.Count - 1)("a_cariadi") = NULA(SQLTABLO1, kontrol, "a_cariadi")

        Next

        ' BTN_Yazdir and SimpleButton1 both read this table back from the grid, so they work on
        ' the latest search.
        DGV1.DataSource = SQLTABLO
    End Sub

    ''' <summary>
    ''' The same grid table object is given as both R_VERI and R_VERI1 for r_stoklot.frx. The viewer
    ''' opens non-modally as an MDI child of F_ANA.
    ''' </summary>
    Private Sub BTN_Yazdir_Click(sender As Object, e As EventArgs) Handles BTN_Yazdir.Click

        Dim tablo As New DataTable
        Dim tablo2 As New DataTable

        tablo = DGV1.DataSource
        tablo2 = DGV1.DataSource
        Dim fr As New FR_Goster
        fr.R_TUR = "DATA1"
        fr.R_DOSYA = "r_stoklot.frx"
        fr.R_VERI = tablo
        fr.R_VERI1 = tablo2
        fr.R_SQL = ""
        fr.MdiParent = F_ANA
        fr.Show()
        Call FARE(Me)

    End Sub

    ''' <summary>
    ''' GroupBox1 holds the barcode inputs, and it is only shown when the grid has more than one
    ''' row.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If Me.DGV1.Rows.Count > 1 Then Me.GroupBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Reloads the full stock record for the selected grid row, substitutes its fields into the
    ''' template text once per requested copy, writes everything to out.txt and hands that file to
    ''' yaz.bat.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim SS As String
        Dim SQLTABLO As New DataTable
        SS = ""
        SS = "SELECT a_id, a_kod, a_adi, a_aadi, a_birim, a_tur, a_ekod, a_eadi, a_okod, a_barkod, a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_alkdvor, a_sakdvor, "
        SS &= " a_aisk, a_sisk, a_acik, a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, a_flkul, a_afliste, a_sfliste, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, "
        SS &= " a_mtime, a_bloke, a_grup1, a_grup2, a_grup3, a_aon, a_son, a_afkurid, a_sfkurid, a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris, "
        SS &= " a_malim_iade, a_mdiger_giris, a_malim_indirim, a_msatis, a_msarf, a_mfire, a_msatis_iade, a_msatis_indirim, a_mdiger_cikis, a_otvid, a_kresim, a_bresim, "
        SS &= " a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6,"
        SS &= " a_kulrenk, a_kulbeden, a_kulkavala, a_renkid, a_renk, a_bedenid, a_kavalaid, a_refstokid, a_reftip, a_renkadi, a_beden, a_kavala "
        SS &= " FROM " & KUL.tfrm & "stok "
        ' The id is read numerically from the selected row's a_id and concatenated without quotes.
        SS &= " WHERE a_id=" & NULN(Me.DGV1, Me.DGV1.X_Secili_Satir, "a_id")
        SQLTABLO = SQL_TABLO(SS)

        ' If no stock matches, for example when the id is 0, it warns and returns before any file
        ' is opened.
        If SQLTABLO.Rows.Count <= 0 Then
            SORU("Uyarı", "Barkodu basılacak stok bulunamadı.", "T")
            Exit Sub
        End If

        Dim dosya As String
        Dim dosya_istir As String
        Dim ksA As String
        Dim ksF As String
        '///////////////////////////
        Try
            ' The whole template is read into dosya_istir under file number 1 and closed before
            ' the same number is reused for output. On failure it closes, reports the path and
            ' stops.
            FileOpen(1, Me.TextBox42.Text, OpenMode.Input)
            dosya_istir = InputString(1, LOF(1))
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
            SORU("Hata : ", Sozlukde_Bul("barkod tasarım dosyası açılamadı  ", L_LISAN) & TextBox42.Text, "T")
            Exit Sub
        End Try
        '//////////////////////////
        Try
            ' out.txt is a relative path resolved against the current directory, which is why
            ' Button10 restores that directory. If creating it fails, nothing is open and the
            ' method returns.
            FileOpen(1, "out.txt", OpenMode.Output)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod dosyası oluşturulamıyor  ", L_LISAN) & "out.txt", "T")
            Exit Sub
        End Try

        ' Val of an empty or non-numeric copy count is 0, so the loop does not run, yet the empty
        ' out.txt is still sent to yaz.bat. Each pass restarts from the untouched template.
        For ksay As Integer = 1 To Val(Me.TextBox45.Text)
            dosya = dosya_istir

            ' ksF is the sale price formatted as text, and ksA is that price times 1,000,000. With
            ' a_sfiyat 12.5 under comma grouping, ksF is 12.50 and ksA is 12,500,000.00, which
            ' becomes 12 500 000.00 once commas turn into spaces.
            ksA = Format(NULD(SQLTABLO, 0, "a_sfiyat") * 1000000, "###,##0.00")
            ksF = Format(NULD(SQLTABLO, 0, "a_sfiyat"), "###,##0.00")
            ksA = ksA.Replace(",", " ")
            ksF = ksF.Replace(",", " ")

            ' Placeholders are replaced in this order by plain text replacement. A new placeholder
            ' that starts with an earlier one, such as @a_kod2 after @a_kod, would be partly
            ' consumed, so longer names must come first.
            dosya = dosya.Replace("@a_id", NULA(SQLTABLO, 0, "a_id"))
            dosya = dosya.Replace("@a_kod", NULA(SQLTABLO, 0, "a_kod"))
            dosya = dosya.Replace("@a_adi", NULA(SQLTABLO, 0, "a_adi"))
            dosya = dosya.Replace("@a_aadi", NULA(SQLTABLO, 0, "a_aadi"))
            dosya = dosya.Replace("@a_birim", NULA(SQLTABLO, 0, "a_birim"))
            dosya = dosya.Replace("@a_tur", NULA(SQLTABLO, 0, "a_tur"))
            dosya = dosya.Replace("@a_ekod", NULA(SQLTABLO, 0, "a_ekod"))
            dosya = dosya.Replace("@a_eadi", NULA(SQLTABLO, 0, "a_eadi"))
            dosya = dosya.Replace("@a_okod", NULA(SQLTABLO, 0, "a_okod"))
            dosya = dosya.Replace("@a_barkod", NULA(SQLTABLO, 0, "a_barkod"))
            dosya = dosya.Replace("@a_1birim", NULA(SQLTABLO, 0, "a_1birim"))
            dosya = dosya.Replace("@a_1brmcar", NULA(SQLTABLO, 0, "a_1brmcar"))
            dosya = dosya.Replace("@a_2birim", NULA(SQLTABLO, 0, "a_2birim"))
            dosya = dosya.Replace("@a_2brmcar", NULA(SQLTABLO, 0, "a_2brmcar"))
            dosya = dosya.Replace("@a_alkdvor", NULA(SQLTABLO, 0, "a_alkdvor"))
            dosya = dosya.Replace("@a_sakdvor", NULA(SQLTABLO, 0, "a_sakdvor"))
            dosya = dosya.Replace("@a_aisk", NULA(SQLTABLO, 0, "a_aisk"))
            dosya = dosya.Replace("@a_sisk", NULA(SQLTABLO, 0, "a_sisk"))
            dosya = dosya.Replace("@a_acik", NULA(SQLTABLO, 0, "a_acik"))
            dosya = dosya.Replace("@a_giren", NULA(SQLTABLO, 0, "a_giren"))
            dosya = dosya.Replace("@a_cikan", NULA(SQLTABLO, 0, "a_cikan"))
            dosya = dosya.Replace("@a_kalan", NULA(SQLTABLO, 0, "a_kalan"))
            ' Price fields are formatted with "###,##0.00"; the other fields are inserted as the
            ' text NULA returns.
            dosya = dosya.Replace("@a_afiyat", Format(NULD(SQLTABLO, 0, "a_afiyat"), "###,##0.00"))
            dosya = dosya.Replace("@a_sfiyat", Format(NULD(SQLTABLO, 0, "a_sfiyat"), "###,##0.00"))
            dosya = dosya.Replace("@a_tl", ksA.ToString)
            dosya = dosya.Replace("@a_ytl", ksF.ToString)
            dosya = dosya.Replace("@a_grup1", NULA(SQLTABLO, 0, "a_grup1"))
            dosya = dosya.Replace("@a_grup2", NULA(SQLTABLO, 0, "a_grup2"))
            dosya = dosya.Replace("@a_grup3", NULA(SQLTABLO, 0, "a_grup3"))

            dosya = dosya.Replace("@a_kresim", NULA(SQLTABLO, 0, "a_kresim"))
            dosya = dosya.Replace("@a_bresim", NULA(SQLTABLO, 0, "a_bresim"))

            dosya = dosya.Replace("@a_ofiyat1", Format(NULD(SQLTABLO, 0, "a_ofiyat1"), "###,##0.00"))
            dosya = dosya.Replace("@a_ofiyat2", Format(NULD(SQLTABLO, 0, "a_ofiyat2"), "###,##0.00"))
            dosya = dosya.Replace("@a_ofiyat3", Format(NULD(SQLTABLO, 0, "a_ofiyat3"), "###,##0.00"))
            dosya = dosya.Replace("@a_ofiyat4", Format(NULD(SQLTABLO, 0, "a_ofiyat4"), "###,##0.00"))
            dosya = dosya.Replace("@a_ofiyat5", Format(NULD(SQLTABLO, 0, "a_ofiyat5"), "###,##0.00"))
            dosya = dosya.Replace("@a_ofiyat6", Format(NULD(SQLTABLO, 0, "a_ofiyat6"), "###,##0.00"))

            dosya = dosya.Replace("@a_renkadi", NULA(SQLTABLO, 0, "a_renkadi"))
            dosya = dosya.Replace("@a_beden", NULA(SQLTABLO, 0, "a_beden"))
            dosya = dosya.Replace("@a_kavala", NULA(SQLTABLO, 0, "a_kavala"))

            ' Date and time come from TTAR under two spellings each, and @a_kadet takes
            ' TextBox83's text exactly as typed.
            dosya = dosya.Replace("@a_tarih", TTAR.TARIH)
            dosya = dosya.Replace("@a_saat", TTAR.SAAT)
            dosya = dosya.Replace("@a_kadet", Me.TextBox83.Text)
            dosya = dosya.Replace("@TARİH", TTAR.TARIH)
            dosya = dosya.Replace("@SAAT", TTAR.SAAT)

            ' Print appends CR LF after each filled copy, so consecutive labels in out.txt start
            ' on new lines.
            dosya = TURK(dosya, 0)
            Print(1, dosya & Chr(13) & Chr(10))
        Next
        FileClose(1)

        ' Shell starts the batch hidden and does not wait for it, so the message appears and the
        ' panel closes while printing may still be running.
        Shell("yaz.bat out.txt", AppWinStyle.Hide)
        SORU("Bilgi", "Barkodlar yazdırılıyor. ", "T")
        Me.GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the barcode panel without writing or printing anything.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Me.GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' The current directory is saved and restored with ChDir because browsing in OpenFileDialog
    ''' can change it, and SimpleButton1 relies on it to find out.txt and yaz.bat. LDF files are
    ''' listed first by default.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim s As String
        Dim od As OpenFileDialog = New OpenFileDialog()
        s = CurDir()
        od.Filter = "E-Yaz Barkod Tasarım (*.LDF)|*.LDF|Tüm Dosyalar (*.*)|*.*"
        od.FilterIndex = 1
        If (od.ShowDialog() = DialogResult.OK) Then
            Me.TextBox42.Text = od.FileName.ToString()
        End If
        Me.TextBox42.Focus()
        ChDir(s)
    End Sub


End Class
