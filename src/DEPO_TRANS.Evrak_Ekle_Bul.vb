' Manages outgoing ('C') warehouse transfer documents for this form. EVRAK_EKLE checks the header
' input and inserts one stkhmas row that moves stock from one warehouse to a different one, then
' locks the header selectors. stok_fisi loads that document's detail lines into XDG2, FIS_TOPLAM
' totals them, and max_det_id gives the next line number. Button2_Click searches headers into
' DGV1, either by header fields or by a stock item. All SQL is built by string concatenation with
' the KUL.tper / KUL.tfrm table prefixes, and free-text values have single quotes doubled before
' being embedded.
Imports eyaz.eyazdll4
Imports genel.U_YONET

Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the "stut" (line amount) cell of every XDG2 row and shows the sum in Label29. For
    ''' example, 1234.5 and 100 give "1,334.50". Because "###,###.00" has only optional integer
    ''' digits, a zero total is shown as ".00".
    ''' </summary>
    Public Sub FIS_TOPLAM()
        Dim dt As New DataTable

        Dim v01 As Double = 0


        Dim satir As Long
        ' Every row is summed, including the blank placeholder row stok_fisi adds to an empty
        ' grid.
        For satir = 0 To XDG2.RowCount - 1
            v01 += XDG2.X_NULD(CInt(satir), "stut")
        Next

        Label29.Text = Format(v01, "###,###.00")

    End Sub
    ''' <summary>
    ''' Returns True only when the header insert succeeds. Each failed check shows a warning through
    ''' SORU, moves focus to the offending control and returns False before anything is written.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        Dim sql_komut As String = ""
        Dim dt As New DataTable
        Dim KAMBAR As Long = 0
        Dim GAMBAR As Long = 0

        EVRAK_EKLE = False

        ' A process number made only of spaces counts as empty.
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        ' a_kod must be unique among 'C' headers of the selected type. Any matching row blocks the
        ' insert, so the same code can still be reused under another type.
        sql_komut = "SELECT a_tur, a_kod"
        sql_komut = sql_komut & " FROM " & KUL.tper & "stkhmas"
        sql_komut = sql_komut & " WHERE a_gc = N'C' and a_tur =" & ComboBox2.SelectedValue.ToString & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"
        dt = SQL_TABLO(sql_komut, "T", False, False, False)
        If dt.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu işlem nosu başka bir evrakta kullanılmış", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If


        ' Val returns 0 for empty or non-numeric selected values, so the zero checks below also
        ' catch a missing selection.
        KAMBAR = Val(Trim(CDEPO.SelectedValue.ToString))
        GAMBAR = Val(Trim(GDEPO.SelectedValue.ToString))

        If KAMBAR = 0 Then
            SORU("Uyarı", "Çıkış Depo kodu hatalı yada eksik", "T")
            CDEPO.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        If GAMBAR = 0 Then
            SORU("Uyarı", "Giriş Depo kodu hatalı yada eksik", "T")
            GDEPO.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        ' Source and destination must differ; focus is sent to the source (exit) warehouse combo.
        If KAMBAR = GAMBAR Then
            SORU("Uyarı", "Giriş Deposu ve Çıkış Deposu aynı depo olamaz.", "T")
            CDEPO.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        ' The new header id comes from TSAY.MAX_FIS_DEPO for the selected type and is shown in
        ' K_ID, which the insert then reads back as a_id.
        K_ID.Text = TSAY.MAX_FIS_DEPO(Val(ComboBox2.SelectedValue.ToString), 1)
        sql_komut = ""
        sql_komut = "INSERT INTO " & KUL.tper & "stkhmas"
        ' The INSERT ... SELECT of literals writes exactly one row. The exit warehouse goes into
        ' a_ambar_id and the entry warehouse into a_oplan_id, which Button2_Click joins as C_DEPO
        ' and G_DEPO. Totals, a_bloke and a_kesin start at 0, and the created and modified user,
        ' date and time are set to the same values.
        sql_komut = sql_komut & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        sql_komut = sql_komut & " Select "
        sql_komut = sql_komut & " 'C' as a_gc,"
        sql_komut = sql_komut & " " & ComboBox2.SelectedValue.ToString & " as a_tur,"
        sql_komut = sql_komut & " " & K_ID.Text & " as a_id,"
        sql_komut = sql_komut & " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        sql_komut = sql_komut & " N'" & Replace(TextBox8.Text, "'", "''") & "' as a_bno,"
        sql_komut = sql_komut & " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        ' The entered date goes through TTAR.TR2UK before it is quoted, the same conversion the
        ' search uses on its date range, so both compare a_tarih in one format.
        sql_komut = sql_komut & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
        sql_komut = sql_komut & " '' as a_cari_id,"
        sql_komut = sql_komut & " " & KAMBAR & " as a_ambar_id,"
        sql_komut = sql_komut & " " & GAMBAR & " as a_oplan_id,"
        sql_komut = sql_komut & " 0 as a_isktop,"
        sql_komut = sql_komut & " 0 as a_kdvtop,"
        sql_komut = sql_komut & " 0 as a_tuttop,"
        sql_komut = sql_komut & " " & KUL.KOD & " as a_cuser,"
        sql_komut = sql_komut & " N'" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_cdate,"
        sql_komut = sql_komut & " N'" & System.DateTime.Now.ToShortTimeString & "' as a_ctime,"
        sql_komut = sql_komut & " " & KUL.KOD & " as a_muser,"
        sql_komut = sql_komut & " N'" & TTAR.TR2UK(System.DateTime.Now.ToShortDateString) & "' as a_mdate,"
        sql_komut = sql_komut & " N'" & System.DateTime.Now.ToShortTimeString & "' as a_mtime,"
        sql_komut = sql_komut & " 0 as a_bloke,"
        sql_komut = sql_komut & " 0 as a_kesin;"

        ' After a successful insert, KKON shows X_ESKI_KAYIT in red. The type, warehouse and
        ' branch selectors are disabled so the saved header's keys cannot drift from what the
        ' screen shows. On failure the controls stay editable.
        If SQL_KOS(sql_komut, True) = True Then
            EVRAK_EKLE = True
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            ComboBox2.Enabled = False

            GDEPO.Enabled = False
            CDEPO.Enabled = False
            CB_IS_CSUBE.Enabled = False
            CB_IS_GSUBE.Enabled = False

        Else
            EVRAK_EKLE = False
        End If
    End Function
    ''' <summary>
    ''' Loads the lines of document (tur, id) into XDG2 and puts the selection on row Satir, column
    ''' Sutun. Sutun must name an existing grid column, and Satir must be a row index that exists
    ''' after loading.
    ''' </summary>
    Public Sub stok_fisi(tur As Long, id As Long, Satir As Long, Sutun As String)
        Dim sqlkomut As String = ""
        Dim dt As New DataTable
        Dim eksaysi As Long = 0
        Dim dt00 As New DataTable

        sqlkomut = ""
        sqlkomut = "SELECT "
        ' The blank columns bos, sec and S and the zero sdgmik and sdcmik are empty columns that
        ' give the grid fixed slots. Only stored detail fields come from stkhdet.
        sqlkomut = sqlkomut & " '' As bos, "
        sqlkomut = sqlkomut & " '' As sec, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_sira As sira, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        sqlkomut = sqlkomut & " " & KUL.tfrm & "stok.a_kod as skod, "
        sqlkomut = sqlkomut & " " & KUL.tfrm & "stok.a_adi as sadi,  "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_sbrmmik as sbrmmik, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_sbrm as sabirim, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_ack as sack, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_sbrmfiy as sbrmfiy, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_isk as sisko, "

        sqlkomut = sqlkomut & " '' as S ,"
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_tutar as stut, "

        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_isktut as sist, "

        sqlkomut = sqlkomut & " 0.00 As sdgmik, "
        sqlkomut = sqlkomut & " 0.00 As sdcmik, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_sbrmcrp as sbrmcarp, "

        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_mik as smik, "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_brmfiy as sfiy, "
        sqlkomut = sqlkomut & " " & KUL.tfrm & "stok.a_selo  ,"
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_reftur"
        ' The comma join together with the a_stok_id = stok.a_id condition acts as an inner join,
        ' so a line whose stock record is missing is not shown.
        sqlkomut = sqlkomut & " FROM " & KUL.tper & "stkhdet, " & KUL.tfrm & "stok"
        sqlkomut = sqlkomut & " WHERE "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_gc = N'C' AND "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_tur = " & tur & " AND "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_id = " & id & " AND "
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id AND "
        ' Only lines with a NULL a_refsira are loaded, and they are ordered by a_sira to match the
        ' numbering from max_det_id.
        sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet.a_refsira IS NULL"
        sqlkomut = sqlkomut & " ORDER BY " & KUL.tper & "stkhdet.a_sira"
        FARE(Me, 1)
        dt = SQL_TABLO(sqlkomut, "T", True, True, True)
        ' A document with no lines still gets one empty row, so the grid always has a row to
        ' select and edit.
        If dt.Rows.Count = 0 Then
            dt.Rows.Add()
        End If
        XDG2.DataSource = dt
        XDG2.GridView1.ClearSelection()
        XDG2.X_Secili_Satir = CInt(Satir)
        XDG2.Focus()
        XDG2.GridView1.SelectRow(CInt(Satir))
        XDG2.GridView1.FocusedColumn = XDG2.GridView1.Columns(Sutun)
        ' FARE(Me, 1) and FARE(Me, 0) bracket the load, and the BIRIMLER control is hidden
        ' whenever the lines are reloaded.
        BIRIMLER.Visible = False

        FARE(Me, 0)

    End Sub
    ''' <summary>
    ''' For CDEPO and C_DepoDegis, only warehouses linked to the branches selected in CbM_CSube are
    ''' listed, plus warehouses with no branch link at all. Any other combo gets every warehouse
    ''' sorted by name.
    ''' </summary>
    Public Sub depo_doldur(ByRef cb As ComboBox)
        Dim sql_komut As String
        Dim dt As New DataTable

        If cb.Name <> "CDEPO" And cb.Name <> "C_DepoDegis" Then
            sql_komut = "SELECT    a_id, a_adi"
            sql_komut = sql_komut & " FROM " & KUL.tfrm & "ambar"
            sql_komut = sql_komut & " ORDER BY a_adi"
            dt = SQL_TABLO(sql_komut, "T", False, False, False)
            LCD_doldur(dt, "a_id", "a_adi", cb)
        Else

            sql_komut = ""
            ' The LEFT JOIN returns NULL a_subeid for unlinked warehouses, which the OR keeps.
            ' DISTINCT removes repeats when a warehouse is linked to several selected branches. A
            ' warehouse linked only to unselected branches is left out.
            sql_komut = "SELECT DISTINCT Ambar.a_id, Ambar.a_kod, Ambar.a_adi"
            sql_komut = sql_komut & " FROM " & KUL.tfrm & "ambar AS Ambar LEFT OUTER JOIN"
            sql_komut = sql_komut & " " & KUL.tfrm & "sube_depo AS SubeDepo ON Ambar.a_id = SubeDepo.a_depoid"
            sql_komut = sql_komut & " WHERE (SubeDepo.a_subeid IN (" & CbM_CSube.X_Secilenler("ID") & ") or SubeDepo.a_subeid is NULL)"

            dt = SQL_TABLO(sql_komut, "T", False, False, False)
            LCD_doldur(dt, "a_id", "a_adi", cb)
        End If
    End Sub
    ''' <summary>
    ''' Fills cb with the maxid rows whose a_tur is 'DEPO', using a_id as the value and a_adi as the
    ''' text, sorted by name.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim sql_komut As String
        Dim dt As New DataTable

        sql_komut = "Select a_gc, a_id, a_kod, a_adi"
        sql_komut = sql_komut & " From " & KUL.tper & "maxid"
        sql_komut = sql_komut & " Where  a_tur = N'DEPO'"
        sql_komut = sql_komut & " Order By a_adi"
        dt = SQL_TABLO(sql_komut, "T", False, False, False)
        LCD_doldur(dt, "a_id", "a_adi", cb)
    End Sub
    Function max_det_id(tur As String, id As String) As Long
        Dim dt As New DataTable
        Dim sql_komut As String = ""
        Dim eksaysi As Long = 0

        max_det_id = 0
        eksaysi = 0
        sql_komut = "SELECT Max(a_sira) AS ebsira"
        sql_komut = sql_komut & " FROM " & KUL.tper & "stkhdet"
        sql_komut = sql_komut & " WHERE a_gc = N'C' and  a_tur=" & tur & " and a_id = " & id & ""
        dt = SQL_TABLO(sql_komut, "T", False, False, False)
        eksaysi = NULN(dt, 0, "ebsira")
        eksaysi = eksaysi + 1
        max_det_id = eksaysi
    End Function

    ''' <summary>
    ''' Runs one of two searches depending on whether STOK.T_Kod.Tag holds a stock id. The result is
    ''' bound to DGV1 and its a_tuttop values are totalled into Label21.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim sqlkomut As String = ""
        Dim K_BIL1 As Long = 0
        Dim Ktip As String = ""
        Dim Kkod As String = ""
        Dim i, h As Long
        Dim dt As New DataTable
        Ktip = Trim(ComboBox1.SelectedValue.ToString)

        If Val(STOK.T_Kod.Tag) = 0 Then
            ' Header-only search. The ambar table is joined twice, once for the exit warehouse and
            ' once, under the alias ambar_1, for the entry warehouse. Both joins are inner joins,
            ' so a header whose warehouse row is missing is dropped. STOKMIKTAR is a 0.00
            ' placeholder here so the column exists in both modes.
            sqlkomut = "SELECT " & KUL.tper & "stkhmas.a_tur, " & KUL.tper & "stkhmas.a_id, " & KUL.tper & "stkhmas.a_tarih, " & KUL.tper & "stkhmas.a_kod, " & KUL.tper & "stkhmas.a_bno, "
            sqlkomut = sqlkomut & " " & KUL.tper & "stkhmas.a_ack, " & KUL.tper & "stkhmas.a_tuttop, " & KUL.tper & "stkhmas.a_ambar_id, " & KUL.tper & "stkhmas.a_oplan_id, " & KUL.tfrm & "ambar.a_adi AS C_DEPO, "
            sqlkomut = sqlkomut & " " & KUL.tfrm & "ambar_1.a_adi AS G_DEPO, "
            sqlkomut = sqlkomut & " (select sum(a_mik) from " & KUL.tper & "stkhdet as xsd where xsd.a_tur=49 and xsd.a_id=" & KUL.tper & "stkhmas.a_id ) AS MIKTAR, 0.00 As STOKMIKTAR"
            sqlkomut = sqlkomut & " FROM " & KUL.tper & "stkhmas INNER JOIN"
            sqlkomut = sqlkomut & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkhmas.a_ambar_id = " & KUL.tfrm & "ambar.a_id INNER JOIN"
            sqlkomut = sqlkomut & " " & KUL.tfrm & "ambar AS " & KUL.tfrm & "ambar_1 ON " & KUL.tper & "stkhmas.a_oplan_id = " & KUL.tfrm & "ambar_1.a_id"
            sqlkomut = sqlkomut & " WHERE "
            sqlkomut = sqlkomut & " (" & KUL.tper & "stkhmas.a_gc = N'C') "
            sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_tur = " & Ktip & ") "
            ' A non-zero E_IDNO overrides everything else: the date, code, document number and
            ' warehouse filters are skipped.
            If Val(E_IDNO.Text) <> 0 Then
                sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_id = " & Val(E_IDNO.Text) & ") "
            Else
                sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox1.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox2.Text), "'", "''") & "')"
                If Trim(TextBox4.Text) <> "" Then
                    sqlkomut = sqlkomut & "  AND (" & KUL.tper & "stkhmas.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
                End If
                If Trim(TextBox11.Text) <> "" Then
                    sqlkomut = sqlkomut & "  AND (" & KUL.tper & "stkhmas.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
                End If
                If Trim(TextBox16.Text) <> "" Then
                    ' Warehouse filters apply when the text box has text, but they compare against
                    ' the id held in its Tag. Text with a zero or empty Tag filters on id 0.
                    sqlkomut = sqlkomut & "  AND (" & KUL.tper & "stkhmas.a_ambar_id = " & Val(TextBox16.Tag) & ")"
                End If
                If Trim(TextBox15.Text) <> "" Then
                    sqlkomut = sqlkomut & "  AND (" & KUL.tper & "stkhmas.a_oplan_id = " & Val(TextBox15.Tag) & ")"
                End If
            End If
        Else
            ' Stock-item search. Headers are inner-joined to their lines for that item and grouped
            ' per header, so STOKMIKTAR is the item's total quantity within each document. E_IDNO
            ' is ignored in this mode.
            sqlkomut = "SELECT " & KUL.tper & "stkhmas.a_tur, " & KUL.tper & "stkhmas.a_id, " & KUL.tper & "stkhmas.a_tarih, " & KUL.tper & "stkhmas.a_kod, " & KUL.tper & "stkhmas.a_bno, "
            sqlkomut = sqlkomut & " " & KUL.tper & "stkhmas.a_ack, " & KUL.tper & "stkhmas.a_tuttop, " & KUL.tfrm & "ambar.a_adi AS C_DEPO, " & KUL.tfrm & "ambar_1.a_adi AS G_DEPO, "
            sqlkomut = sqlkomut & " Sum(" & KUL.tper & "stkhdet.a_mik) AS STOKMIKTAR, (select sum(a_mik) from " & KUL.tper & "stkhdet as xsd where xsd.a_tur=49 and xsd.a_id="
            sqlkomut = sqlkomut & KUL.tper & "stkhmas.a_id ) AS MIKTAR "
            sqlkomut = sqlkomut & " FROM " & KUL.tper & "stkhmas INNER JOIN"
            sqlkomut = sqlkomut & " " & KUL.tper & "stkhdet ON " & KUL.tper & "stkhmas.a_tur = " & KUL.tper & "stkhdet.a_tur AND " & KUL.tper & "stkhmas.a_id = " & KUL.tper & "stkhdet.a_id INNER JOIN"
            sqlkomut = sqlkomut & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkhmas.a_ambar_id = " & KUL.tfrm & "ambar.a_id INNER JOIN"
            sqlkomut = sqlkomut & " " & KUL.tfrm & "ambar AS " & KUL.tfrm & "ambar_1 ON " & KUL.tper & "stkhmas.a_oplan_id = " & KUL.tfrm & "ambar_1.a_id"
            sqlkomut = sqlkomut & " WHERE "
            sqlkomut = sqlkomut & " (" & KUL.tper & "stkhmas.a_gc = N'C') "
            sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhdet.a_stok_id = " & Val(STOK.T_Kod.Tag) & ")"
            If Trim(TextBox16.Text) <> "" Then
                sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_ambar_id = " & Val(TextBox16.Tag) & ") "
            End If
            If Trim(TextBox15.Text) <> "" Then
                sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_oplan_id = " & Val(TextBox15.Tag) & ") "
            End If
            sqlkomut = sqlkomut & " GROUP BY " & KUL.tper & "stkhmas.a_tur, " & KUL.tper & "stkhmas.a_id, " & KUL.tper & "stkhmas.a_tarih, " & KUL.tper & "stkhmas.a_kod, " & KUL.tper & "stkhmas.a_bno, "
            sqlkomut = sqlkomut & " " & KUL.tper & "stkhmas.a_ack, " & KUL.tper & "stkhmas.a_tuttop, " & KUL.tfrm & "ambar.a_adi, " & KUL.tfrm & "ambar_1.a_adi"
            ' Type, date, code and document-number conditions sit in HAVING. This works because
            ' each of those columns is in the GROUP BY list.
            sqlkomut = sqlkomut & " HAVING "
            sqlkomut = sqlkomut & " (" & KUL.tper & "stkhmas.a_tur = " & Ktip & ") "
            sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox1.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox2.Text), "'", "''") & "')"
            If Trim(TextBox4.Text) <> "" Then
                sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
            End If
            If Trim(TextBox11.Text) <> "" Then
                sqlkomut = sqlkomut & " AND (" & KUL.tper & "stkhmas.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
            End If
        End If

        FARE(Me, 1)
        dt = SQL_TABLO(sqlkomut, KUL.tper & "stkhmas", False, False, False)

        DGV1.DataSource = dt

        Dim v01 As Double = 0

        ' Sums a_tuttop over every returned row using the same "###,###.00" format as FIS_TOPLAM,
        ' so an empty result shows ".00".
        For h = 0 To dt.Rows.Count - 1
            v01 += NULD(dt, h, "a_tuttop")
        Next

        Label21.Text = Format(v01, "###,###.00")

        FARE(Me, 0)


    End Sub

    ''' <summary>
    ''' When the form is disposed, the selected index of ComboBox4 is passed to
    ''' Kul_Param.Ekle_Guncelle under the key "DepoTranFiyatSira" for the current user, KUL.KOD.
    ''' </summary>
    Private Sub DEPO_TRANS_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        Dim D_Param As New Kul_Param

        D_Param.Ekle_Guncelle(Val(KUL.KOD), "DepoTranFiyatSira", "DEPO_TRANS", "", 0, ComboBox4.SelectedIndex, "")

    End Sub

    Private Sub DEPO_TRANS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' If Seri_Lot_Transfer_Hata returns True, closing is cancelled and U_YONET.CIKART is not
        ' called, so the form stays open and its entry is kept.
        If Seri_Lot_Transfer_Hata() = True Then
            e.Cancel = True
            Exit Sub
        End If

        U_YONET.CIKART("Depo Transfer İşlemleri")
    End Sub

End Class
