' Shows a current account's cskart records in two grids: XGrid1 holds records not yet applied, and
' XGrid2 holds records already applied. Selected rows can be moved between the grids in one of two
' modes picked by Yer. In "TAKSIT" mode, applying a record writes a takdetodecs link and spreads
' its amount over the account's open takdet installments through Tahsilat_Ekle, and removing it
' undoes both through Tahsilat_Sil. In "FATURAKAPAT" mode, applying or removing a record inserts
' or deletes faturakapat rows for the invoice given by Fatura_Tur and Fatura_ID. The caller must
' set C_ID, Yer and Tutar, plus the invoice fields for invoice mode, before the form loads,
' because Load reads them. Every button ends by rerunning the mode's query so both grids match the
' database again.
Imports eyaz
Imports eyaz.eyazdll4

Public Class TAKSIT_ODE_CEKSEN

    ''' <summary>
    ''' Account id used to filter every query in this form and stored as takdetodecs.a_cid when a
    ''' record is linked.
    ''' </summary>
    Public C_ID As Long = 0
    ''' <summary>
    ''' Amount that may still be applied in TAKSIT mode. BT_Kullan refuses a selection whose total
    ''' exceeds it and lowers it after linking, and BT_Cikart raises it again by each removed
    ''' record's amount.
    ''' </summary>
    Public Tutar As Double = 0
    ''' <summary>
    ''' Set to Tutar during Load, so it keeps the starting amount while the buttons change Tutar.
    ''' </summary>
    Public Tutar2 As Double = 0
    ''' <summary>
    ''' Mode switch: "TAKSIT" or "FATURAKAPAT". Any other value leaves both grids unfilled and makes
    ''' BT_Kullan and BT_Cikart do nothing.
    ''' </summary>
    Public Yer As String = ""

    ''' <summary>
    ''' Fatura_ID and Fatura_Tur form the invoice key for faturakapat rows in FATURAKAPAT mode.
    ''' Fatura_Tur also decides the a_etur value that BT_Kullan writes.
    ''' </summary>
    Public Fatura_ID As Long = 0
    Public Fatura_Tur As Integer = 0

    ''' <summary>
    ''' Disposing closes the form; each button has already sent its statements as it ran, so closing
    ''' discards nothing.
    ''' </summary>
    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Dispose()
    End Sub


    ''' <summary>
    ''' Fills both grids for FATURAKAPAT mode with two queries that differ only in the last
    ''' condition, so every matching record shows in exactly one grid. The grid a record lands in
    ''' depends on whether a faturakapat row with a_refid -1453 points to it through a_eid.
    ''' </summary>
    Private Sub Fat_Bul()
        Dim sqlstr As String
        Dim TMP, TMP2 As New DataTable

        ' Returns a_tur, which BT_Kullan reads from XGrid1 in this mode; Bul does not select it.
        sqlstr = "SELECT cskart.a_id, cskart.a_cid, cskart.a_portno, cskart.a_serino, cskart.a_vadetar, "
        sqlstr &= " cskart.a_borclu, cskart.a_tutar, cskart.a_durum, csdurum.a_adi, cskart.a_grpid, "
        sqlstr &= " cskrtgrp.a_adi AS Kart_Adi, cskart.a_tur"
        sqlstr &= " FROM tbl_001_01_cskart AS cskart INNER JOIN"
        sqlstr &= " tbl_001_01_csdurum AS csdurum ON cskart.a_durum = csdurum.a_id INNER JOIN"
        ' The left join plus the IS NULL test at the end keeps only records with no matching
        ' faturakapat row.
        sqlstr &= " tbl_001_01_cskrtgrp AS cskrtgrp ON cskart.a_grpid = cskrtgrp.a_id LEFT OUTER JOIN"
        sqlstr &= "         (SELECT  a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit"
        sqlstr &= "             FROM tbl_001_01_faturakapat"
        ' -1453 is the marker that BT_Kullan writes into a_refid and BT_Cikart matches on. The
        ' subquery is not filtered by Fatura_ID, so a record linked this way to any invoice counts
        ' as used.
        sqlstr &= "                 WHERE  (a_refid = - 1453)) AS fatura_kapat ON cskart.a_id = fatura_kapat.a_eid"
        sqlstr &= " WHERE "
        sqlstr &= " (cskart.a_cid = " & C_ID & ") "
        ' Accepts a_durum 1 or 2 and groups 1 to 4; Bul accepts only a_durum 1 and groups 1 and 2.
        sqlstr &= " AND (cskart.a_durum IN( 1,2)) "
        sqlstr &= " AND (cskart.a_grpid IN (1, 2,3,4)) "
        sqlstr &= " AND (fatura_kapat.a_eid IS NULL)"

        ' The longer prefix must be replaced first. Otherwise "tbl_001_01_cskart" would match
        ' "tbl_001_" and become KUL.tfrm followed by "01_cskart".
        sqlstr = sqlstr.Replace("tbl_001_01_", eyaz.eyazdll4.KUL.tper)
        sqlstr = sqlstr.Replace("tbl_001_", eyaz.eyazdll4.KUL.tfrm)

        TMP = eyaz.eyazdll4.SQL_TABLO(sqlstr, "T", False, False, False)
        XGrid1.DataSource = TMP

        ' Same query as above, but with IS NOT NULL, so it lists the records already used for an
        ' invoice.
        sqlstr = "SELECT cskart.a_id, cskart.a_cid, cskart.a_portno, cskart.a_serino, cskart.a_vadetar, "
        sqlstr &= " cskart.a_borclu, cskart.a_tutar, cskart.a_durum, csdurum.a_adi, cskart.a_grpid, "
        sqlstr &= " cskrtgrp.a_adi AS Kart_Adi, cskart.a_tur"
        sqlstr &= " FROM tbl_001_01_cskart AS cskart INNER JOIN"
        sqlstr &= " tbl_001_01_csdurum AS csdurum ON cskart.a_durum = csdurum.a_id INNER JOIN"
        sqlstr &= " tbl_001_01_cskrtgrp AS cskrtgrp ON cskart.a_grpid = cskrtgrp.a_id LEFT OUTER JOIN"
        sqlstr &= "         (SELECT  a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit"
        sqlstr &= "             FROM tbl_001_01_faturakapat"
        sqlstr &= "                 WHERE  (a_refid = - 1453)) AS fatura_kapat ON cskart.a_id = fatura_kapat.a_eid"
        sqlstr &= " WHERE "
        sqlstr &= " (cskart.a_cid = " & C_ID & ") "
        sqlstr &= " AND (cskart.a_durum IN( 1,2)) "
        sqlstr &= " AND (cskart.a_grpid IN (1, 2,3,4)) "
        sqlstr &= " AND (fatura_kapat.a_eid IS NOT NULL)"

        sqlstr = sqlstr.Replace("tbl_001_01_", eyaz.eyazdll4.KUL.tper)
        sqlstr = sqlstr.Replace("tbl_001_", eyaz.eyazdll4.KUL.tfrm)

        TMP2 = eyaz.eyazdll4.SQL_TABLO(sqlstr, "T", False, False, False)
        XGrid2.DataSource = TMP2

    End Sub

    ''' <summary>
    ''' Fills both grids for TAKSIT mode. XGrid1 gets the account's records with a_durum 1 in groups
    ''' 1 or 2 that have no takdetodecs row, and XGrid2 gets those that do. A record that BT_Kullan
    ''' links therefore moves from XGrid1 to XGrid2 on the next call.
    ''' </summary>
    Public Sub Bul()
        Dim sqlstr As String = ""
        Dim TMP, TMP2 As New DataTable

        sqlstr = "SELECT "
        sqlstr &= " cskart.a_id, "
        sqlstr &= " cskart.a_cid, "
        sqlstr &= " cskart.a_portno, "
        sqlstr &= " cskart.a_serino, "
        sqlstr &= " cskart.a_vadetar, "
        sqlstr &= " cskart.a_borclu, "
        sqlstr &= " cskart.a_tutar, "
        sqlstr &= " cskart.a_durum, "
        sqlstr &= " csdurum.a_adi, "
        sqlstr &= " cskart.a_grpid, "
        sqlstr &= " cskrtgrp.a_adi AS Kart_Adi, "
        sqlstr &= " takdetodecs.a_cskartid "
        sqlstr &= " FROM"
        sqlstr &= " tbl_001_01_cskart AS cskart INNER JOIN"
        sqlstr &= " tbl_001_01_csdurum AS csdurum ON cskart.a_durum = csdurum.a_id INNER JOIN"
        sqlstr &= " tbl_001_01_cskrtgrp AS cskrtgrp ON cskart.a_grpid = cskrtgrp.a_id LEFT OUTER JOIN"
        ' The left join on a_cskartid combined with the IS NULL test keeps only records never
        ' linked to an installment payment.
        sqlstr &= " tbl_001_01_takdetodecs AS takdetodecs ON cskart.a_id = takdetodecs.a_cskartid"
        sqlstr &= " WHERE "
        sqlstr &= " (cskart.a_cid = " & C_ID & ") "
        sqlstr &= " AND (cskart.a_durum = 1) "
        sqlstr &= " AND (cskart.a_grpid IN (1, 2)) "
        sqlstr &= " AND (takdetodecs.a_cskartid IS NULL)"

        ' Same prefix replacement order as in Fat_Bul, longest prefix first.
        sqlstr = sqlstr.Replace("tbl_001_01_", eyaz.eyazdll4.KUL.tper)
        sqlstr = sqlstr.Replace("tbl_001_", eyaz.eyazdll4.KUL.tfrm)

        TMP = eyaz.eyazdll4.SQL_TABLO(sqlstr, "T", False, False, False)
        XGrid1.DataSource = TMP

        ' Same query as above with the condition reversed, so it lists the linked records.
        sqlstr = "SELECT "
        sqlstr &= " cskart.a_id, "
        sqlstr &= " cskart.a_cid, "
        sqlstr &= " cskart.a_portno, "
        sqlstr &= " cskart.a_serino, "
        sqlstr &= " cskart.a_vadetar, "
        sqlstr &= " cskart.a_borclu, "
        sqlstr &= " cskart.a_tutar, "
        sqlstr &= " cskart.a_durum, "
        sqlstr &= " csdurum.a_adi, "
        sqlstr &= " cskart.a_grpid, "
        sqlstr &= " cskrtgrp.a_adi AS Kart_Adi, "
        sqlstr &= " takdetodecs.a_cskartid "
        sqlstr &= " FROM"
        sqlstr &= " tbl_001_01_cskart AS cskart INNER JOIN"
        sqlstr &= " tbl_001_01_csdurum AS csdurum ON cskart.a_durum = csdurum.a_id INNER JOIN"
        sqlstr &= " tbl_001_01_cskrtgrp AS cskrtgrp ON cskart.a_grpid = cskrtgrp.a_id LEFT OUTER JOIN"
        sqlstr &= " tbl_001_01_takdetodecs AS takdetodecs ON cskart.a_id = takdetodecs.a_cskartid"
        sqlstr &= " WHERE "
        sqlstr &= " (cskart.a_cid = " & C_ID & ") "
        sqlstr &= " AND (cskart.a_durum = 1) "
        sqlstr &= " AND (cskart.a_grpid IN (1, 2)) "
        sqlstr &= " AND (NOT (takdetodecs.a_cskartid IS NULL))"

        sqlstr = sqlstr.Replace("tbl_001_01_", eyaz.eyazdll4.KUL.tper)
        sqlstr = sqlstr.Replace("tbl_001_", eyaz.eyazdll4.KUL.tfrm)

        TMP2 = eyaz.eyazdll4.SQL_TABLO(sqlstr, "T", False, False, False)
        XGrid2.DataSource = TMP2

    End Sub

    ''' <summary>
    ''' Defines the grid columns, saves the starting amount and loads the grid data for the current
    ''' mode. Yer, Tutar and C_ID must already be set when the form is shown.
    ''' </summary>
    Private Sub TAKSIT_ODE_CEKSEN_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim YZFNT As New Font("Arial", 10, System.Drawing.FontStyle.Bold)

        ' The fourth argument names the data column to bind, so it must match a column selected by
        ' Bul or Fat_Bul.
        XGrid1.X_Kolon_Ekle("T", 0, "Kart Id", "a_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 1, "Cari Id", "a_cid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 2, "Portföy No", "a_portno", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 3, "Seri No", "a_serino", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 4, "Vade Tarih", "a_vadetar", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 5, "Borçlusu", "a_borclu", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Red, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 7, "Durum Id", "a_durum", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 8, "Durumu", "a_adi", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 9, "Grup Id", "a_grpid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Kolon_Ekle("T", 10, "CS Türü", "Kart_Adi", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        ' a_cskartid is returned only by Bul's queries.
        XGrid1.X_Kolon_Ekle("T", 11, "Ref Kart Id", "a_cskartid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        ' a_tur is returned only by Fat_Bul's first query, and BT_Kullan reads it from XGrid1 in
        ' FATURAKAPAT mode; XGrid2 has no such column.
        XGrid1.X_Kolon_Ekle("T", 12, "Tür", "a_tur", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid1.X_Tasarim_Yukle()

        XGrid2.X_Kolon_Ekle("T", 0, "Kart Id", "a_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 1, "Cari Id", "a_cid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 2, "Portföy No", "a_portno", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 3, "Seri No", "a_serino", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 4, "Vade Tarih", "a_vadetar", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 5, "Borçlusu", "a_borclu", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Red, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 7, "Durum Id", "a_durum", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 8, "Durumu", "a_adi", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 9, "Grup Id", "a_grpid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 10, "CS Türü", "Kart_Adi", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)
        XGrid2.X_Kolon_Ekle("T", 11, "Ref Kart Id", "a_cskartid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, YZFNT)

        XGrid2.X_Tasarim_Yukle()

        ' Tutar2 keeps the amount passed in, because the buttons later raise and lower Tutar.
        Tutar2 = Tutar

        Select Case Yer

            Case "TAKSIT"
                Bul()

            Case "FATURAKAPAT"
                Fat_Bul()
        End Select

    End Sub

    ''' <summary>
    ''' Opens the CEKSENBOMAS dialog modally, then reloads the current mode's grids so records added
    ''' there appear in XGrid1.
    ''' </summary>
    Private Sub BT_Ekle_Click(sender As Object, e As EventArgs) Handles BT_Ekle.Click
        Dim NF As New GALBEREX.CEKSENBOMAS
        NF.ShowDialog()

        Select Case Yer

            Case "TAKSIT"
                Bul()

            Case "FATURAKAPAT"
                Fat_Bul()
        End Select

    End Sub

    ''' <summary>
    ''' Applies the rows selected in XGrid1 according to Yer, then reloads. Selection is read row by
    ''' row through Rows(i).Selected, so any number of rows can be handled in one click.
    ''' </summary>
    Private Sub BT_Kullan_Click(sender As Object, e As EventArgs) Handles BT_Kullan.Click


        Dim sqlstr As String = ""
        Dim TMP As New DataTable

        Dim i As Long = 0
        Dim Secilen_Tutar As Double = 0

        Select Case Yer

            Case "TAKSIT"
                ' First pass only adds up the selected amounts, so nothing is written when the
                ' total is too large.
                For i = 0 To XGrid1.RowCount - 1
                    If XGrid1.Rows(i).Selected = True Then
                        Secilen_Tutar += XGrid1.X_NULD(i, "a_tutar")
                    End If
                Next

                ' Example: with Tutar 1000, selecting 400 and 700 gives 1100, so the warning shows
                ' and the method exits. Selecting 400 and 500 passes the check and leaves Tutar at
                ' 100 after the loop.
                If Secilen_Tutar > Tutar Then
                    eyaz.eyazdll4.MKUTU("Kalan Taksitli borç tutarından fazla tahsilat yapılamaz.", "T", "Uyarı")
                    Exit Sub
                End If

                For i = 0 To XGrid1.RowCount - 1
                    If XGrid1.Rows(i).Selected = True Then
                        ' The link row is what moves the record to XGrid2 in Bul, and it is the
                        ' key BT_Cikart deletes by.
                        sqlstr = "INSERT INTO  " & eyaz.eyazdll4.KUL.tper & "takdetodecs (a_cskartid, a_cid)"
                        sqlstr &= " VALUES "
                        sqlstr &= " ( "
                        sqlstr &= " " & XGrid1.X_NULN(i, "a_id") & " "
                        sqlstr &= " ," & C_ID & " "
                        sqlstr &= " ) "

                        eyaz.eyazdll4.SQL_KOS(sqlstr, False)
                        ' a_grpid is passed as the group type, and Tahsilat_Ekle only tags the
                        ' payment rows for groups 1 and 2. Bul lists only those two groups.
                        Tahsilat_Ekle(XGrid1.X_NULD(i, "a_tutar"), XGrid1.X_NULN(i, "a_grpid"), XGrid1.X_NULN(i, "a_id"))
                        ' The amount is subtracted after the statements are sent, whatever their
                        ' outcome.
                        Tutar -= XGrid1.X_NULD(i, "a_tutar")
                    End If

                Next

                Bul()

            Case "FATURAKAPAT"
                Dim Kac As Long = 0
                sqlstr = ""
                ' Finds the next free a_sira for this invoice's faturakapat rows. Kac is one more
                ' than the current maximum.
                sqlstr = "SELECT MAX(a_sira) AS EB"
                sqlstr &= " FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
                sqlstr &= " WHERE(a_ftur = " & Fatura_Tur & ") AND (a_fid = " & Fatura_ID & ")"
                TMP = eyaz.eyazdll4.SQL_TABLO(sqlstr, "T", False, False, False)
                Kac = eyaz.eyazdll4.NULN(TMP, 0, "EB") + 1

                ' In this mode the amounts are not checked against Tutar, and Tutar is not
                ' changed.
                For i = 0 To XGrid1.Rows.Count - 1
                    If XGrid1.Rows(i).Selected = True Then


                        sqlstr = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_tutar)"
                        sqlstr &= " VALUES "
                        sqlstr &= " ( "
                        sqlstr &= " " & Fatura_Tur & ", "
                        sqlstr &= " " & Fatura_ID & ", "
                        ' The offset is the grid row index, not the count of rows inserted so far.
                        ' With Kac 3 and rows 0 and 2 selected, the a_sira values are 3 and 5.
                        sqlstr &= " " & Kac + i & ", "
                        sqlstr &= " N'Çek Senet', "
                        ' -1453 goes into a_refid; Fat_Bul and BT_Cikart find these rows by that
                        ' value.
                        sqlstr &= " -1453 , "
                        ' a_etur depends on the record's a_tur and on Fatura_Tur. Example: a_tur
                        ' "C" with Fatura_Tur 12 writes 102, and any other a_tur with Fatura_Tur
                        ' 20 writes 103. A Fatura_Tur outside the listed values appends nothing
                        ' here.
                        If NULA(XGrid1, i, "a_tur") = "C" Then
                            Select Case Fatura_Tur
                                Case 10, 11, 14, 15, 16, 70, 75
                                    sqlstr &= " " & 100 & ", "
                                Case 12, 13
                                    sqlstr &= " " & 102 & ", "
                                Case 17, 18, 19, 21, 22, 54, 71, 87, 88
                                    sqlstr &= " " & 102 & ", "
                                Case 20
                                    sqlstr &= " " & 100 & ", "
                            End Select
                        Else
                            Select Case Fatura_Tur
                                Case 10, 11, 14, 15, 16, 70, 75
                                    sqlstr &= " " & 101 & ", "
                                Case 12, 13
                                    sqlstr &= " " & 103 & ", "
                                Case 17, 18, 19, 21, 22, 54, 71, 87, 88
                                    sqlstr &= " " & 101 & ", "
                                Case 20
                                    sqlstr &= " " & 103 & ", "
                            End Select
                        End If

                        ' The remaining values fill a_eid with the record id, a_cstur with an
                        ' empty string, a_masterid and a_cihazid with 0, then a_tarih and a_tutar,
                        ' in the order of the column list.
                        sqlstr &= " " & XGrid1.X_NULN(i, "a_id") & ", "
                        sqlstr &= " '" & "', "
                        sqlstr &= " " & 0 & ", "
                        sqlstr &= " " & 0 & ", "
                        ' a_tarih is today's date from TTAR.TARIH, converted by TR2UK before it is
                        ' quoted into the SQL.
                        sqlstr &= " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH) & "' , "
                        sqlstr &= " " & XGrid1.X_NULD(i, "a_tutar") & " "
                        sqlstr &= " ) "

                        eyaz.eyazdll4.SQL_KOS(sqlstr, False)

                    End If

                Next

                Fat_Bul()

        End Select

    End Sub

    ''' <summary>
    ''' Reverses the rows selected in XGrid2 for the current mode, then reloads, so the removed
    ''' records return to XGrid1.
    ''' </summary>
    Private Sub BT_Cikart_Click(sender As Object, e As EventArgs) Handles BT_Cikart.Click

        Dim sqlstr As String = ""


        Dim i As Long = 0

        Select Case Yer

            Case "TAKSIT"
                For i = 0 To XGrid2.RowCount - 1
                    If XGrid2.Rows(i).Selected = True Then
                        sqlstr = ""
                        sqlstr = "DELETE "
                        sqlstr &= " FROM " & eyaz.eyazdll4.KUL.tper & "takdetodecs"
                        ' Removing the link row is what moves the record back to XGrid1 in Bul.
                        sqlstr &= " WHERE a_cskartid = " & XGrid2.X_NULN(i, "a_id") & "" & ""
                        eyaz.eyazdll4.SQL_KOS(sqlstr, False)
                        ' Tahsilat_Sil finds the payment rows that Tahsilat_Ekle tagged with this
                        ' record's id and takes their amounts back off the installments.
                        Tahsilat_Sil(XGrid2.X_NULD(i, "a_tutar"), XGrid2.X_NULN(i, "a_grpid"), XGrid2.X_NULN(i, "a_id"))
                        ' Gives the removed amount back to Tutar, so it can be applied again
                        ' within the same session.
                        Tutar += XGrid2.X_NULD(i, "a_tutar")
                    End If
                Next

                Bul()

            Case "FATURAKAPAT"
                For i = 0 To XGrid2.RowCount - 1
                    If XGrid2.Rows(i).Selected = True Then
                        sqlstr = ""

                        sqlstr = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
                        ' Deletes only this invoice's marked rows for the record. Rows the record
                        ' has under other invoices stay in place.
                        sqlstr &= " WHERE (a_ftur = " & Fatura_Tur & ") AND (a_fid = " & Fatura_ID & ") AND (a_refid = -1453) AND (a_eid=" & XGrid2.X_NULN(i, "a_id") & ")"
                        eyaz.eyazdll4.SQL_KOS(sqlstr, False)

                    End If
                Next

                Fat_Bul()

        End Select

    End Sub

    ''' <summary>
    ''' Spreads one record's amount over the account's open takdet installments, oldest due date
    ''' first. For each installment it touches, it inserts a takdetode payment row, updates the
    ''' installment's paid and remaining amounts, then tags the payment row with a_otur 100 or 101
    ''' and the record id so Tahsilat_Sil can find it.
    ''' </summary>
    Public Sub Tahsilat_Ekle(CS_Tutar As Double, CS_KRT_Tur As Long, CS_Kart_Id As Long)

        Dim TMP As New DataTable
        Dim sqlstr As String
        Dim TutarTMP, Tutar1 As Double
        Dim Tur, TakId, Sira, FistmpRec2 As Long
        Dim TMPREC As New DataTable
        Dim TRSL As New eyaz.eyazdll4.TERS_ISLEM
        Dim i As Long
        Dim REkSIRA As Long

        REkSIRA = 0
        TutarTMP = CS_Tutar
        ' A zero or negative amount shows a warning and writes nothing.
        If TutarTMP <= 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Dikkat ödeme tutarı 0 olamaz.", "T")
            Exit Sub
        End If

        sqlstr = ""
        ' Only installments with a_kalan above 0 are read, ordered by a_ttarih ascending, so the
        ' earliest due installments are paid first.
        sqlstr = " SELECT a_tur, a_id, a_sira, a_cari, a_tbtarih, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno"
        sqlstr &= " FROM " & eyaz.eyazdll4.KUL.tper & "takdet"
        sqlstr &= " WHERE a_cari = " & C_ID & " AND a_kalan > " & 0 & ""
        sqlstr &= " ORDER BY a_ttarih ASC"
        TMP = eyaz.eyazdll4.SQL_TABLO(sqlstr)
        For i = 0 To TMP.Rows.Count - 1
            ' Once the amount runs out, the else branch below ends the loop. If the amount is
            ' larger than all open installments together, the rest is not recorded anywhere.
            If TutarTMP > 0 Then
                Tutar1 = eyaz.eyazdll4.NULD(TMP, i, "a_kalan")

                ' Full-payment branch. Example: amount 1500 with open balances 1000 and 800. The
                ' first installment is paid here, leaving 500, and the second gets 500 in the
                ' partial branch, leaving 300 open.
                If TutarTMP >= Tutar1 Then
                    TutarTMP = TutarTMP - Tutar1
                    Tur = eyaz.eyazdll4.NULN(TMP, i, "a_tur")
                    TakId = eyaz.eyazdll4.NULN(TMP, i, "a_id")
                    Sira = eyaz.eyazdll4.NULN(TMP, i, "a_sira")


                    ' Next payment number for this installment, which is keyed by a_tur, a_id and
                    ' a_sira. A result of 0 is changed to 1.
                    sqlstr = "SELECT MAX(a_osira) + 1 AS sira"
                    sqlstr &= " FROM " & eyaz.eyazdll4.KUL.tper & "takdetode "
                    sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ")"
                    TMPREC = eyaz.eyazdll4.SQL_TABLO(sqlstr)
                    FistmpRec2 = eyaz.eyazdll4.NULN(TMPREC, 0, "sira")
                    If FistmpRec2 = 0 Then FistmpRec2 = 1

                    sqlstr = ""
                    sqlstr = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "takdetode"
                    sqlstr &= " (a_tur, a_id, a_sira, a_osira, a_tutar, a_ttarih, a_otarih, a_odenen, a_odetur, a_ack)"
                    sqlstr &= " VALUES (" & Tur & ","
                    sqlstr &= " " & TakId & ", "
                    sqlstr &= " " & Sira & ", "
                    sqlstr &= " " & FistmpRec2 & ", "
                    ' The payment row stores the installment's a_borcu as a_tutar and the open
                    ' balance actually covered, Tutar1, as a_odenen. It is marked with odetur "C"
                    ' and the text "CEK/SENET".
                    sqlstr &= " " & eyaz.eyazdll4.NULD(TMP, i, "a_borcu") & ","
                    sqlstr &= " N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(TMP, i, "a_ttarih")) & "',"
                    sqlstr &= " N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "',"
                    sqlstr &= " " & Tutar1 & ","
                    sqlstr &= " N'C',"
                    sqlstr &= " N'CEK/SENET')"

                    If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then

                        sqlstr = ""
                        sqlstr = " Update " & eyaz.eyazdll4.KUL.tper & "takdet"
                        sqlstr &= " SET "
                        sqlstr &= " a_otarih = N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "', "
                        ' A full payment sets a_odenen to the whole debt and a_kalan to 0. It also
                        ' stores the payment number in a_fisno.
                        sqlstr &= " a_odenen = " & eyaz.eyazdll4.NULD(TMP, i, "a_borcu") & ", "
                        sqlstr &= "a_odetur= N'C',"
                        sqlstr &= " a_kalan = " & 0 & ", "
                        sqlstr &= " a_ack =  N'" & "',"
                        sqlstr &= " a_fisno =  " & FistmpRec2 & ""
                        sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ")"
                        If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                            ' The tag is written only after both the insert and the update
                            ' succeed. Group types other than 1 and 2 leave the payment row
                            ' untagged, so Tahsilat_Sil cannot reverse it.
                            Select Case CS_KRT_Tur
                                Case 1

                                    sqlstr = ""
                                    sqlstr = "Update " & eyaz.eyazdll4.KUL.tper & "takdetode"
                                    sqlstr &= " SET a_otur = 100, a_oid = " & CS_Kart_Id & ""
                                    sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ") AND (a_osira = " & FistmpRec2 & ")"

                                    If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                                    End If

                                Case 2

                                    sqlstr = ""
                                    sqlstr = "Update " & eyaz.eyazdll4.KUL.tper & "takdetode"
                                    sqlstr &= " SET a_otur = 101, a_oid = " & CS_Kart_Id & ""
                                    sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ") AND (a_osira = " & FistmpRec2 & ")"

                                    If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                                    End If
                            End Select
                        End If

                    End If

                Else
                    ' Partial-payment branch: the amount left is smaller than this installment's
                    ' balance, so it is all used here and the loop ends.
                    Tutar1 = TutarTMP
                    TutarTMP = 0
                    Tur = eyaz.eyazdll4.NULN(TMP, i, "a_tur")
                    TakId = eyaz.eyazdll4.NULN(TMP, i, "a_id")
                    Sira = eyaz.eyazdll4.NULN(TMP, i, "a_sira")

                    sqlstr = "SELECT MAX(a_osira) + 1 AS sira"
                    sqlstr &= " FROM " & eyaz.eyazdll4.KUL.tper & "takdetode "
                    sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ")"
                    TMPREC = eyaz.eyazdll4.SQL_TABLO(sqlstr)
                    FistmpRec2 = eyaz.eyazdll4.NULN(TMPREC, 0, "sira")
                    If FistmpRec2 = 0 Then FistmpRec2 = 1


                    sqlstr = ""
                    sqlstr = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "takdetode"
                    sqlstr &= " (a_tur, a_id, a_sira, a_osira, a_tutar, a_ttarih, a_otarih, a_odenen, a_odetur, a_ack)"
                    sqlstr &= " VALUES (" & Tur & ","
                    sqlstr &= " " & TakId & ", "
                    sqlstr &= " " & Sira & ", "
                    sqlstr &= " " & FistmpRec2 & ", "
                    sqlstr &= " " & eyaz.eyazdll4.NULD(TMP, i, "a_borcu") & ","
                    sqlstr &= " N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(TMP, i, "a_ttarih")) & "',"
                    sqlstr &= " N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "',"
                    sqlstr &= " " & Tutar1 & ","
                    ' Unlike the full branch, this payment row is marked "N" with an empty a_ack.
                    sqlstr &= " N'N',"
                    sqlstr &= " N'" & "')"

                    If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then

                        sqlstr = ""
                        sqlstr = " Update " & eyaz.eyazdll4.KUL.tper & "takdet"
                        sqlstr &= " SET "
                        sqlstr &= " a_otarih = N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "', "
                        ' Adds the amount to the stored a_odenen and subtracts it from a_kalan.
                        ' Example: odenen 0 and kalan 800 with 500 paid become 500 and 300.
                        sqlstr &= " a_odenen = " & eyaz.eyazdll4.NULD(TMP, i, "a_odenen") + Tutar1 & ", "
                        sqlstr &= " a_odetur = N'N', "
                        sqlstr &= " a_kalan = " & eyaz.eyazdll4.NULD(TMP, i, "a_kalan") - Tutar1 & ", "
                        sqlstr &= " a_ack =  N'" & "',"
                        sqlstr &= " a_fisno =  " & FistmpRec2 & ""
                        sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ")"

                        If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                            Select Case CS_KRT_Tur
                                Case 1

                                    sqlstr = ""
                                    sqlstr = "Update " & eyaz.eyazdll4.KUL.tper & "takdetode"
                                    sqlstr &= " SET a_otur = 100, a_oid = " & CS_Kart_Id & ""
                                    sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ") AND (a_osira = " & FistmpRec2 & ")"

                                    If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                                    End If

                                Case 2

                                    sqlstr = ""
                                    sqlstr = "Update " & eyaz.eyazdll4.KUL.tper & "takdetode"
                                    sqlstr &= " SET a_otur = 101, a_oid = " & CS_Kart_Id & ""
                                    sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & TakId & ") AND (a_sira = " & Sira & ") AND (a_osira = " & FistmpRec2 & ")"


                                    If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                                    End If
                            End Select
                        End If
                    End If

                    ' The amount is used up, so no later installment is touched.
                    Exit For
                End If
            Else
                ' Reached after a full payment uses the amount exactly, for example 1000 against a
                ' balance of 1000.
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Reverses the installment payments that Tahsilat_Ekle made for one record. It finds them by
    ''' the a_otur and a_oid tag, not by the amount passed in.
    ''' </summary>
    Public Sub Tahsilat_Sil(CS_Tutar As Double, CS_KRT_Tur As Long, CS_Kart_Id As Long)
        Dim sqlstr As String
        Dim TMP, TMPI As New DataTable
        Dim i As Integer
        Dim Tur, takId, Sira, Osira, CTur, CId, OTur, OId As Integer
        ' This local Tutar hides the form's Tutar field, so this method never changes the field;
        ' BT_Cikart updates it.
        Dim Tutar As Double = 0

        ' Group 1 matches tag 100 and group 2 matches tag 101, the same mapping Tahsilat_Ekle
        ' writes.
        Select Case CS_KRT_Tur
            Case 1
                sqlstr = "SELECT  a_tur, a_id, a_sira, a_osira, a_tutar, a_ttarih, a_otarih, a_odenen, a_odetur, a_ack, a_fisno, a_ctur, a_cid, a_otur, a_oid"
                sqlstr &= " FROM " & eyaz.eyazdll4.KUL.tper & "takdetode "
                sqlstr &= " WHERE (a_otur = 100) AND (a_oid = " & CS_Kart_Id & ")"
                TMPI = eyaz.eyazdll4.SQL_TABLO(sqlstr, "T", False, False, False)

            Case 2
                sqlstr = "SELECT  a_tur, a_id, a_sira, a_osira, a_tutar, a_ttarih, a_otarih, a_odenen, a_odetur, a_ack, a_fisno, a_ctur, a_cid, a_otur, a_oid"
                sqlstr &= " FROM " & eyaz.eyazdll4.KUL.tper & "takdetode "
                sqlstr &= " WHERE (a_otur = 101) AND (a_oid = " & CS_Kart_Id & ")"
                TMPI = eyaz.eyazdll4.SQL_TABLO(sqlstr, "T", False, False, False)

            ' Other group types have no tagged rows, so there is nothing to reverse.
            Case Else
                Exit Sub
        End Select

        For i = 0 To TMPI.Rows.Count - 1
            Tur = eyaz.eyazdll4.NULN(TMPI, i, "a_tur")
            takId = eyaz.eyazdll4.NULN(TMPI, i, "a_id")
            Sira = eyaz.eyazdll4.NULN(TMPI, i, "a_sira")
            Osira = eyaz.eyazdll4.NULN(TMPI, i, "a_osira")
            CTur = eyaz.eyazdll4.NULN(TMPI, i, "a_ctur")
            CId = eyaz.eyazdll4.NULN(TMPI, i, "a_cid")
            OTur = eyaz.eyazdll4.NULN(TMPI, i, "a_otur")
            OId = eyaz.eyazdll4.NULN(TMPI, i, "a_oid")
            ' Each payment row's a_odenen is the amount it took off its installment, so it is
            ' exactly what must be put back.
            Tutar = eyaz.eyazdll4.NULD(TMPI, i, "a_odenen")

            sqlstr = ""
            ' The delete uses the full key, including a_osira, so other payments on the same
            ' installment remain.
            sqlstr = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "takdetode"
            sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & takId & ") AND (a_sira = " & Sira & ") AND (a_osira = " & Osira & ")"

            If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                sqlstr = ""
                ' The update runs only if the delete succeeded. Example: an installment at odenen
                ' 1000 and kalan 0, with a tagged payment of 800, becomes odenen 200 and kalan
                ' 800. Only these two columns change; a_odetur, a_otarih and a_fisno keep their
                ' values.
                sqlstr = "Update " & eyaz.eyazdll4.KUL.tper & "takdet"
                sqlstr &= " SET "
                sqlstr &= " a_odenen = a_odenen - " & Tutar & ", "
                sqlstr &= " a_kalan  =  a_kalan + " & Tutar & ""
                sqlstr &= " WHERE (a_tur = " & Tur & ") AND (a_id = " & takId & ") AND (a_sira = " & Sira & ")"

                If eyaz.eyazdll4.SQL_KOS(sqlstr) = True Then
                End If
            End If
        Next

    End Sub


End Class
