' Reads and writes the rows of one accounting slip in the muhdet table and lists slip headers from
' muhmas. Each detail row is keyed by a_tur (from FTUR.Tag), a_id (from K_ID.Text) and a_sira (the
' grid's sira cell). muhasebe_fisi loads those rows into XGrid1 under the column aliases that the
' edit, insert and delete methods later read back from the grid. The edit and insert methods call
' SATIR_HESAPLA and T_TOPLAM_HESAPLA before building SQL, and they call belge_toplam only after a
' successful write. Button2_Click and MuhFis_Hizli_Bul fill DGV1 with grouped header rows, and
' MuhFis_Hizli_Bul then opens the single match.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class MUHFIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites every stored column of one existing detail row from grid row Satirx. a_sira stays
    ''' the key, while a_sirano is written from the sirano cell, so the display order can differ
    ''' from the key. a_bloke and a_kesin are reset to 0 on every update.
    ''' </summary>
    Sub T_kalem_duzelt(ByVal Satirx As Long)

        ' A disabled Button7 blocks the edit: the code shows a message, moves focus and leaves
        ' before anything is calculated or written.
        If Button7.Enabled = False Then : eyazdll4.SORU("Bilgi", "Onaylanmış belge düzeltilemez. Önce onayı iptal edin", "T") : TextBox9.Focus() : Exit Sub : End If

        SATIR_HESAPLA(Satirx, "H") ' Önce satırı hesapla
        ' Both calls run before the SQL is built, so whatever they change in the grid row is what
        ' gets written.
        T_TOPLAM_HESAPLA()

        Dim V_SQL As String = ""

        V_SQL = "Update " & eyazdll4.KUL.tper & "muhdet"
        V_SQL = V_SQL & " SET "
        V_SQL = V_SQL & " a_sirano   =  " & NULN(XGrid1, Satirx, "sirano") & ", "

        ' The row date is used only if it is non-empty and IsDate accepts it. Otherwise the header
        ' date in TextBox5 is stored and also copied back into the starih cell, so the grid
        ' matches what was saved. For example, a starih of "abc" fails IsDate and is replaced by
        ' TextBox5.Text.
        If NULA(XGrid1, Satirx, "starih") <> "" And IsDate(NULA(XGrid1, Satirx, "starih")) = True Then
            V_SQL = V_SQL & " a_btarih = N'" & Replace(TTAR.TR2UK(NULA(XGrid1, Satirx, "starih")), "'", "''") & "',"
        Else
            V_SQL = V_SQL & " a_btarih = N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' ,"
            SW = True : XGrid1.GridView1.SetRowCellValue(Satirx, "starih", TextBox5.Text) : SW = False
        End If

        ' Unlike a_btarih, a_vtarih has no fallback: an empty or unparseable cell is stored as SQL
        ' Null.
        If NULA(XGrid1, Satirx, "a_vtarih") <> "" And IsDate(NULA(XGrid1, Satirx, "a_vtarih")) = True Then
            V_SQL = V_SQL & " a_vtarih = N'" & Replace(TTAR.TR2UK(NULA(XGrid1, Satirx, "a_vtarih")), "'", "''") & "',"
        Else
            V_SQL = V_SQL & " a_vtarih = Null ,"
        End If

        V_SQL = V_SQL & " a_kod      =   " & NULN(XGrid1, Satirx, "sid") & ", "
        ' Single quotes are doubled so text stays inside the N'' literal, for example Ali's
        ' becomes Ali''s.
        V_SQL = V_SQL & " a_ack      =  N'" & Replace(NULA(XGrid1, Satirx, "sack"), "'", "''") & "', "
        V_SQL = V_SQL & " a_bno      =  N'" & Replace(NULA(XGrid1, Satirx, "sbno"), "'", "''") & "', "

        ' Numeric cells are concatenated without quotes, so their text form is what the database
        ' parses.
        V_SQL = V_SQL & " a_borc     =  " & NULD(XGrid1, Satirx, "sborc") & ", "
        V_SQL = V_SQL & " a_alacak   =  " & NULD(XGrid1, Satirx, "salacak") & ", "
        V_SQL = V_SQL & " a_belgetur =  " & NULD(XGrid1, Satirx, "a_belgetur") & " ,"

        V_SQL = V_SQL & " a_did      =  " & NULN(XGrid1, Satirx, "sdov") & ","
        V_SQL = V_SQL & " a_dkur     =  " & NULD(XGrid1, Satirx, "sdovkur") & ","
        V_SQL = V_SQL & " a_dtut     =  " & NULD(XGrid1, Satirx, "sdovborc") & ","
        V_SQL = V_SQL & " a_dtuta    =  " & NULD(XGrid1, Satirx, "sdovalacak") & ","

        V_SQL = V_SQL & " a_bloke    =  " & 0 & ", "
        V_SQL = V_SQL & " a_kesin    =  " & 0 & " "

        ' Val returns 0 for text that does not start with a number, so an empty K_ID.Text targets
        ' a_id = 0.
        V_SQL = V_SQL & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & NULN(XGrid1, Satirx, "sira") & ""

        ' Header totals are refreshed only when SQL_KOS reports success.
        If eyazdll4.SQL_KOS(V_SQL) = True Then

            belge_toplam()

        End If

    End Sub

    ''' <summary>
    ''' Deletes the stored row with the same tur/id/sira key as the edit method. It does not
    ''' recalculate totals, call belge_toplam or remove the grid row.
    ''' </summary>
    Sub T_kalem_sil(ByVal Satirx As Long)

        ' This has the same Button7 gate as editing, but focus goes to TextBox7.
        If Button7.Enabled = False Then : eyazdll4.SORU("Bilgi", "Onaylanmış belge düzeltilemez. Önce onayı iptal edin", "T") : TextBox7.Focus() : Exit Sub : End If

        Dim V_SQL As String = ""
        V_SQL = "DELETE FROM " & eyazdll4.KUL.tper & "muhdet"
        V_SQL = V_SQL & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & NULN(XGrid1, Satirx, "sira") & ""
        If eyazdll4.SQL_KOS(V_SQL) = True Then


        End If

    End Sub

    ''' <summary>
    ''' Adds grid row Satirx as a new stored row. The steps run in order: check the account, take
    ''' the next sequence number, copy shared fields from the row above, calculate, then insert.
    ''' </summary>
    Sub T_kalem_ekle(ByVal Satirx As Int32)


        If Button7.Enabled = False Then : eyazdll4.SORU("Bilgi", "Onaylanmış belge düzeltilemez. Önce onayı iptal edin", "T") : TextBox9.Focus() : Exit Sub : End If

        Dim TR As New System.Data.DataTable
        Dim SIRA_NO As Long = 0
        Dim V_SQL As String = ""

        V_SQL = ""
        ' The sid cell must match an a_id in muhpln. If it does not, the method leaves before the
        ' grid is touched.
        V_SQL = "SELECT   TOP 1 a_id"
        V_SQL = V_SQL & " FROM " & eyazdll4.KUL.tfrm & "muhpln"
        V_SQL = V_SQL & " WHERE(a_id = " & NULN(XGrid1, Satirx, "sid") & ")"
        TR = eyazdll4.SQL_TABLO(V_SQL)

        If TR.Rows.Count > 0 = False Then : eyazdll4.SORU("Bilgi", "Seçilen hesap planı kodu bulunamadı", "T") : TextBox9.Focus() : Exit Sub : End If

        V_SQL = ""
        ' The new number is the current MAX(a_sira) for this slip plus one. For example, existing
        ' numbers 1, 2 and 5 give 6, so gaps left by deletions are never reused.
        V_SQL = "SELECT MAX(a_sira) As Eb "
        V_SQL = V_SQL & " FROM " & eyazdll4.KUL.tper & "muhdet"
        V_SQL = V_SQL & " WHERE "
        V_SQL = V_SQL & " a_tur = " & Val(FTUR.Tag) & " AND "
        V_SQL = V_SQL & " a_id = " & Val(K_ID.Text) & "  "
        TR = eyazdll4.SQL_TABLO(V_SQL)

        SIRA_NO = eyazdll4.NULN(TR, 0, "Eb") + 1

        ' The same number goes into both sira and sirano, so muhasebe_fisi, which orders by
        ' a_sirano, lists the new row last.
        SW = True : XGrid1.GridView1.SetRowCellValue(Satirx, "sira", SIRA_NO)
        XGrid1.GridView1.SetRowCellValue(Satirx, "sirano", SIRA_NO)

        ' From the second row on, description, bno, date and a_belgetur are copied from the row
        ' above and overwrite whatever is in those cells. Row 0 keeps its own values.
        If Satirx - 1 >= 0 Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(Satirx, "sack", NULA(XGrid1, Satirx - 1, "sack"))
            XGrid1.GridView1.SetRowCellValue(Satirx, "sbno", NULA(XGrid1, Satirx - 1, "sbno"))
            XGrid1.GridView1.SetRowCellValue(Satirx, "starih", NULA(XGrid1, Satirx - 1, "starih"))
            XGrid1.GridView1.SetRowCellValue(Satirx, "a_belgetur", NULA(XGrid1, Satirx - 1, "a_belgetur"))
            SW = False
        End If

        SW = False

        SATIR_HESAPLA(Satirx, "H") ' Önce satırı hesapla
        T_TOPLAM_HESAPLA()

        V_SQL = ""
        ' The insert uses SELECT with literals. a_tarih always comes from TextBox5, while a_btarih
        ' follows the same row-date fallback as in the edit method.
        V_SQL = "INSERT INTO " & eyazdll4.KUL.tper & "muhdet"
        V_SQL = V_SQL & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_belgetur, a_did, a_dkur, a_dtut, a_dtuta, a_bloke, a_kesin) "
        V_SQL = V_SQL & " Select "
        V_SQL = V_SQL & " " & Val(FTUR.Tag) & " as a_tur,"
        V_SQL = V_SQL & " " & Val(K_ID.Text) & " as a_id,"
        V_SQL = V_SQL & " " & SIRA_NO & " as a_sira,"
        V_SQL = V_SQL & " " & SIRA_NO & " as a_sirano,"
        V_SQL = V_SQL & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih, "
        If NULA(XGrid1, Satirx, "starih") <> "" And IsDate(NULA(XGrid1, Satirx, "starih")) = True Then
            V_SQL = V_SQL & " N'" & Replace(TTAR.TR2UK(NULA(XGrid1, Satirx, "starih")), "'", "''") & "' as a_btarih,"
        Else
            V_SQL = V_SQL & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_btarih,"
            SW = True : XGrid1.GridView1.SetRowCellValue(Satirx, "starih", TextBox5.Text) : SW = False
        End If
        If NULA(XGrid1, Satirx, "a_vtarih") <> "" And IsDate(NULA(XGrid1, Satirx, "a_vtarih")) = True Then
            V_SQL = V_SQL & " N'" & Replace(TTAR.TR2UK(NULA(XGrid1, Satirx, "a_vtarih")), "'", "''") & "' as a_vtarih,"
        Else
            V_SQL = V_SQL & " Null,"
        End If
        V_SQL = V_SQL & " " & NULN(XGrid1, Satirx, "sid") & " as a_kod,"
        V_SQL = V_SQL & " N'" & Replace(NULA(XGrid1, Satirx, "sack"), "'", "''") & "' as a_ack,"
        V_SQL = V_SQL & " N'" & Replace(NULA(XGrid1, Satirx, "sbno"), "'", "''") & "' as a_bno,"
        V_SQL = V_SQL & " " & NULD(XGrid1, Satirx, "sborc") & " as a_borc,"
        V_SQL = V_SQL & " " & NULD(XGrid1, Satirx, "salacak") & " as a_alacak,"
        V_SQL = V_SQL & " " & NULD(XGrid1, Satirx, "a_belgetur") & " as a_belgetur,"
        V_SQL = V_SQL & " " & NULN(XGrid1, Satirx, "sdov") & " as a_did,"
        V_SQL = V_SQL & " " & NULD(XGrid1, Satirx, "sdovkur") & " as a_dkur,"
        V_SQL = V_SQL & " " & NULD(XGrid1, Satirx, "sdovborc") & " as a_dtut,"
        V_SQL = V_SQL & " " & NULD(XGrid1, Satirx, "sdovalacak") & " as a_dtuta,"
        V_SQL = V_SQL & " 0 as a_bloke,"
        V_SQL = V_SQL & " 0 as a_kesin;"
        ' As with editing, belge_toplam runs only after a successful insert.
        If eyazdll4.SQL_KOS(V_SQL) = True Then

            belge_toplam()


        End If


    End Sub

    ''' <summary>
    ''' Loads one slip's rows into XGrid1. The aliases (sira, sid, sack, starih, sborc and so on)
    ''' are the cell names the other methods read. The LEFT OUTER JOIN keeps rows whose a_kod has no
    ''' muhpln match and leaves skod and sadi empty for them.
    ''' </summary>
    Sub muhasebe_fisi(ByVal tur As Int64, ByVal id As Int64)
        Dim V_SQL As String
        Dim TR As New System.Data.DataTable

        V_SQL = ""
        V_SQL = "SELECT "
        V_SQL = V_SQL & " ' ' as bos , "

        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_sira as sira , "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_sirano as sirano,"
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_kod as sid, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tfrm & "muhpln.a_kod as skod, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tfrm & "muhpln.a_adi as sadi, "

        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_ack as sack, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_bno as sbno, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_btarih as starih,"

        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_borc as sborc, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_alacak as salacak, "

        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_did as sdov, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_dkur as sdovkur, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_dtuta as sdovalacak, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_dtut as sdovborc, "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_belgetur, "

        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_vtarih, "

        V_SQL = V_SQL & " ' ' as S  "

        V_SQL = V_SQL & " FROM " & eyazdll4.KUL.tper & "muhdet LEFT OUTER JOIN"
        V_SQL = V_SQL & " " & eyazdll4.KUL.tfrm & "muhpln ON " & eyazdll4.KUL.tper & "muhdet.a_kod = " & eyazdll4.KUL.tfrm & "muhpln.a_id"
        V_SQL = V_SQL & " WHERE "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_tur = " & tur & " AND "
        V_SQL = V_SQL & " " & eyazdll4.KUL.tper & "muhdet.a_id = " & id & ""

        ' Rows are ordered by a_sirano, not a_sira, so renumbering sirano reorders the display.
        V_SQL = V_SQL & " ORDER BY " & eyazdll4.KUL.tper & "muhdet.a_sirano"
        FARE(Me, 1)
        TR = eyazdll4.SQL_TABLO(V_SQL, "T", True, True, True)

        XGrid1.DataSource = TR
        ' An empty slip gets one new blank row, so there is always a row to type into.
        If XGrid1.Rows.Count = 0 Then
            XGrid1.GridView1.AddNewRow()
        End If

        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Fills both cb and CbMs1 from the same maxid rows whose a_tur is MUHFIS, ordered by name.
    ''' Their a_id values are the type IDs that Button2_Click later reads from CbMs1.
    ''' </summary>
    Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim TR As New System.Data.DataTable
        Dim V_SQL As String = ""

        V_SQL = "Select a_gc, a_id, a_kod, a_adi"
        V_SQL = V_SQL & " From " & eyazdll4.KUL.tper & "maxid"
        V_SQL = V_SQL & " Where  a_tur = N'MUHFIS'"
        V_SQL = V_SQL & " Order By a_adi"
        TR = eyazdll4.SQL_TABLO(V_SQL, "T", False, False, False)

        LCD_doldur(TR, "a_id", "a_adi", cb)
        CbMs1.Ekle_Data(TR, "a_id", "a_adi", True)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim TR As New System.Data.DataTable
        Dim V_SQL As String

        ' Both selections come back as ID text and are placed directly inside IN() clauses below.
        Dim GrupID As String = CbM_Grup.X_Secilenler("ID")

        Dim TURID As String = CbMs1.X_Secilenler("ID")

        ' With no types selected, the IN() clause would be empty, so the search stops here.
        If TURID = "" Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T") : CbMs1.Focus()
            Exit Sub
        End If

        V_SQL = "SELECT Muhmas.a_tur,"
        V_SQL = V_SQL & "  Muhmas.a_id,"
        V_SQL = V_SQL & "  Muhmas.a_kod,"
        V_SQL = V_SQL & "  Muhmas.a_bno,"
        V_SQL = V_SQL & "  Muhmas.a_yevmno,"
        V_SQL = V_SQL & "  Muhmas.a_tarih,"
        V_SQL = V_SQL & "  Muhmas.a_ack,"
        V_SQL = V_SQL & "  Muhmas.a_borc,"
        V_SQL = V_SQL & "  Muhmas.a_alacak,"
        V_SQL = V_SQL & "  Muhmas.a_kesin, "
        V_SQL = V_SQL & " '' As a_kontrol,"
        V_SQL = V_SQL & " Grup1.a_adi as a_grup1,"
        V_SQL = V_SQL & " Grup2.a_adi as a_grup2,"
        V_SQL = V_SQL & " Grup3.a_adi as a_grup3,"
        V_SQL = V_SQL & " Grup4.a_adi as a_grup4"
        V_SQL = V_SQL & " FROM " & KUL.tper & "muhmas as Muhmas LEFT OUTER JOIN"
        ' The muhdet join exists only so the TextBox6 filter can match detail bno values. The
        ' GROUP BY below collapses the repeated header rows that one slip gets for each of its
        ' detail rows.
        V_SQL = V_SQL & " " & KUL.tper & "muhdet AS MuhDet ON Muhmas.a_tur = MuhDet.a_tur AND Muhmas.a_id = MuhDet.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup01 as Grup1 ON Muhmas.a_grup1 = Grup1.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup02 as Grup2 ON Muhmas.a_grup2 = Grup2.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup03 as Grup3 ON Muhmas.a_grup3 = Grup3.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup04 as Grup4 ON Muhmas.a_grup4 = Grup4.a_id"


        V_SQL = V_SQL & " WHERE "
        V_SQL = V_SQL & " Muhmas.a_tur IN( " & TURID & ")"

        ' BETWEEN includes both ends of the date range taken from TbTarih1 and TbTarih2.
        V_SQL = V_SQL & " AND Muhmas.a_tarih Between  N'" & Replace(TTAR.TR2UK(TbTarih1.TextBox1.Text), "'", "''") & "'  And  N'" & Replace(TTAR.TR2UK(TbTarih2.TextBox1.Text), "'", "''") & "'"

        ' Only the exact texts XL_ONAYLI and XL_ONAYSIZ add an a_kesin filter. Any other ComboBox3
        ' text lists slips in both states.
        If ComboBox3.Text = XL_ONAYLI Then v_sql = v_sql & "  AND (Muhmas.a_kesin = 1)"

        If ComboBox3.Text = XL_ONAYSIZ Then v_sql = v_sql & "  AND (Muhmas.a_kesin = 0)"


        ' Each of the three text filters is applied only when its trimmed text is non-empty, and
        ' each matches by equality, not by pattern.
        If Trim(TextBox4.Text) <> "" Then V_SQL = V_SQL & "  AND ( Muhmas.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
        If Trim(TextBox11.Text) <> "" Then V_SQL = V_SQL & "  AND (Muhmas.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
        If Trim(TextBox6.Text) <> "" Then V_SQL = V_SQL & "  AND (MuhDet.a_bno = N'" & Replace(TextBox6.Text, "'", "''") & "')"

        If GrupID <> "" Then

            ' The group filter applies only when ComboBox1 shows one of the four dictionary names
            ' for Grup1 to Grup4. If none matches, the selected group IDs are ignored.
            Select Case ComboBox1.Text

                Case Sozlukde_Bul("Grup1", L_LISAN) : V_SQL = V_SQL & "AND a_grup1 IN(" & GrupID & ")"
                Case Sozlukde_Bul("Grup2", L_LISAN) : V_SQL = V_SQL & "AND a_grup2 IN(" & GrupID & ")"
                Case Sozlukde_Bul("Grup3", L_LISAN) : V_SQL = V_SQL & "AND a_grup3 IN(" & GrupID & ")"
                Case Sozlukde_Bul("Grup4", L_LISAN) : V_SQL = V_SQL & "AND a_grup4 IN(" & GrupID & ")"

            End Select

        End If

        V_SQL = V_SQL & " GROUP BY Muhmas.a_tur, Muhmas.a_id, Muhmas.a_kod, Muhmas.a_bno, Muhmas.a_yevmno,"
        V_SQL = V_SQL & " Muhmas.a_tarih, Muhmas.a_ack, Muhmas.a_borc, Muhmas.a_alacak, Muhmas.a_kesin,"
        V_SQL = V_SQL & " Grup1.a_adi , Grup2.a_adi , Grup3.a_adi , Grup4.a_adi "



        ' The form control and the local variable share the name V_SQL, so Me. is needed to reach
        ' the control that shows the query text.
        Me.V_SQL.Text = V_SQL

        FARE(Me, 1)

        ' The table name passed alongside the query is the muhmas table with its KUL.tper prefix.
        TR = eyazdll4.SQL_TABLO(V_SQL, KUL.tper & "muhmas", False, False, False)
        Me.DGV1.DataSource = TR

        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' When the form closes, it passes the current type and slip id (Val of empty text gives 0) to
    ''' Belge_Ac, then calls U_YONET.CIKART.
    ''' </summary>
    Private Sub MUHFIS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Belge_Ac("MUHFIS", CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)), 0)
        genel.U_YONET.CIKART("Muhasebe İşlemleri")

    End Sub

    ''' <summary>
    ''' Runs the same header query as Button2_Click, but for one exact tur/id pair and without the
    ''' date, approval, text or group filters. Note that the parameters come in the order IDD then
    ''' TUR.
    ''' </summary>
    Public Sub MuhFis_Hizli_Bul(IDD As Long, TUR As Integer)
        Dim V_SQL As String
        Dim TR As New System.Data.DataTable


        V_SQL = "SELECT Muhmas.a_tur,"
        V_SQL = V_SQL & "  Muhmas.a_id,"
        V_SQL = V_SQL & "  Muhmas.a_kod,"
        V_SQL = V_SQL & "  Muhmas.a_bno,"
        V_SQL = V_SQL & "  Muhmas.a_yevmno,"
        V_SQL = V_SQL & "  Muhmas.a_tarih,"
        V_SQL = V_SQL & "  Muhmas.a_ack,"
        V_SQL = V_SQL & "  Muhmas.a_borc,"
        V_SQL = V_SQL & "  Muhmas.a_alacak,"
        V_SQL = V_SQL & "  Muhmas.a_kesin, "
        V_SQL = V_SQL & " '' As a_kontrol,"
        V_SQL = V_SQL & " Grup1.a_adi as a_grup1,"
        V_SQL = V_SQL & " Grup2.a_adi as a_grup2,"
        V_SQL = V_SQL & " Grup3.a_adi as a_grup3,"
        V_SQL = V_SQL & " Grup4.a_adi as a_grup4"
        V_SQL = V_SQL & " FROM " & KUL.tper & "muhmas as Muhmas LEFT OUTER JOIN"
        V_SQL = V_SQL & " " & KUL.tper & "muhdet AS MuhDet ON Muhmas.a_tur = MuhDet.a_tur AND Muhmas.a_id = MuhDet.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup01 as Grup1 ON Muhmas.a_grup1 = Grup1.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup02 as Grup2 ON Muhmas.a_grup2 = Grup2.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup03 as Grup3 ON Muhmas.a_grup3 = Grup3.a_id"
        V_SQL = V_SQL & " LEFT OUTER JOIN " & KUL.tfrm & "muhfisgrup04 as Grup4 ON Muhmas.a_grup4 = Grup4.a_id"
        V_SQL = V_SQL & " WHERE "
        V_SQL = V_SQL & " Muhmas.a_tur=" & TUR & " AND Muhmas.a_id=" & IDD

        V_SQL = V_SQL & " GROUP BY Muhmas.a_tur, Muhmas.a_id, Muhmas.a_kod, Muhmas.a_bno, Muhmas.a_yevmno,"
        V_SQL = V_SQL & " Muhmas.a_tarih, Muhmas.a_ack, Muhmas.a_borc, Muhmas.a_alacak, Muhmas.a_kesin,"
        V_SQL = V_SQL & " Grup1.a_adi , Grup2.a_adi , Grup3.a_adi , Grup4.a_adi "



        Me.V_SQL.Text = V_SQL

        FARE(Me, 1)

        TR = eyazdll4.SQL_TABLO(V_SQL, KUL.tper & "muhmas", False, False, False)

        Me.DGV1.DataSource = TR

        ' belge_duzelt is called only when the pair was found, and it is called while the cursor
        ' state set by FARE(Me, 1) is still in effect.
        If TR.Rows.Count <> 0 Then
            belge_duzelt()
        End If

        FARE(Me, 0)
    End Sub

End Class
