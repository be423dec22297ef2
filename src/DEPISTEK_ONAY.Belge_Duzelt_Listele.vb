' Lists records for approval and opens one for editing. Button2_Click builds a filtered query over
' the master table, joined to two warehouse rows, the branch and the status. It binds the result
' to DGV1. belge_duzelt then works from the row selected in DGV1: it checks that the record still
' exists and locks it. It then fills the header editors and loads the detail lines into TGrid1
' through stok_fisi. The id kept in K_ID and the type kept in FTUR.Tag are shared with the notes
' lookup, so DGV1 must be filled before belge_duzelt can run.
Imports eyaz.eyazdll4

Partial Public Class DEPISTEK_ONAY
    Inherits System.Windows.Forms.Form

    Public Sub belge_duzelt()
        Dim SQL As String = ""
        Dim tRECEL As New DataTable
        Dim KTUR As Long = 0
        Dim KID As Long = 0
        Dim KONAY As Long = 0
        Dim KYONAY As Long = 0
        Dim tRECEL0 As New DataTable
        'Tür Seçmek
        KTUR = 89
        ' The caption comes from the maxid lookup for type 89. The same number is kept in FTUR.Tag
        ' and is later used as a_tur in the notes query.
        FTUR.Text = VT_BILGI(KUL.tper + "maxid", "a_id", "a_adi", KTUR)
        FTUR.Tag = KTUR
        'Kayıt seçmek
        Try
            ' If DGV1 has no current cell, reading RowIndex throws. The Catch block turns this
            ' into a warning and leaves without changing the form.
            KID = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
            KONAY = Val(Trim(DGV1.Item("a_kulonay", DGV1.CurrentCell.RowIndex).Value))
            KYONAY = Val(Trim(DGV1.Item("a_yononay", DGV1.CurrentCell.RowIndex).Value))

            K_ID.Text = KID.ToString
            K_ID.Tag = K_ID.Text
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        'Kayıt kontrol
        SQL = ""
        SQL = "SELECT a_id"
        SQL = SQL + " FROM " + KUL.tper + "depistmas"
        SQL = SQL + " WHERE(a_id = " & KID & ")"
        ' The existence check runs before Belge_Kilitle, so a record deleted since the list was
        ' loaded is reported and never locked.
        tRECEL0 = SQL_TABLO(SQL, "T", False, False, False)
        If tRECEL0.Rows.Count = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TbTarih1.Focus()
            Exit Sub
        End If
        ' If the lock fails, the method returns before any editor is enabled or filled.
        If Belge_Kilitle("DEPISTEK_ONAY", KTUR, KID, 0) = False Then
            Exit Sub
        End If
        'Onay buttonu aç/kapa
        If KYONAY = 0 Then
            Button11.Text = XL_ONAYLA
        Else
            Button11.Text = XL_ONAYIPTAL
        End If
        GG_Combo.Enabled = True
        CC_Combo.Enabled = True
        SS_Combo.Enabled = True
        TextBox9.Enabled = True
        TbTarih3.Enabled = True
        TbTarih4.Enabled = True
        SQL = ""
        SQL = "SELECT     a_id, a_kod, a_bno, a_cdepo_id, a_gdepo_id, a_sube_id, a_tarih, a_starih, a_ack, a_kulonay, a_yononay, a_tutar, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_statu"
        SQL = SQL + " FROM " + KUL.tper + "depistmas"
        SQL = SQL + " WHERE  a_id = " + KID.ToString & ""
        ' Each header field below is read from row 0 of this result.
        tRECEL = SQL_TABLO(SQL, "T", False, False, False)
        'Kayıt bilgileri
        K_ID.Text = NULA(tRECEL, 0, "a_id")
        K_ID.Tag = K_ID.Text
        TextBox7.Text = NULA(tRECEL, 0, "a_kod")
        TextBox8.Text = NULA(tRECEL, 0, "a_bno")
        TbTarih3.TextBox1.Text = NULA(tRECEL, 0, "a_tarih")
        TbTarih4.TextBox1.Text = NULA(tRECEL, 0, "a_starih")
        CC_Combo.SelectedValue = NULN(tRECEL, 0, "a_cdepo_id")
        GG_Combo.SelectedValue = NULN(tRECEL, 0, "a_gdepo_id")
        ' The branch id is appended after the 200-wide Yasla text. Button2_Click reads a branch id
        ' back from S_Combo with Mid(text, 200, 10), which depends on this same fixed-width
        ' layout.
        SS_Combo.Text = Yasla(VT_BILGI(KUL.tfrm + "sube", "a_id", "a_adi", NULN(tRECEL, 0, "a_sube_id")), 200, "SOL") & NULN(tRECEL, 0, "a_sube_id")
        TextBox9.Text = NULA(tRECEL, 0, "a_ack")
        ComboBox2.SelectedValue = NULN(tRECEL, 0, "a_statu")
        'Detay Kayıtları Getir
        TGrid1.DGV.ReadOnly = False
        ' The current cell is parked on the bos column before the rows are cleared. A single blank
        ' row is then added so the grid is never left without a row.
        H_Hucre = TGrid1.DGV.Item("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre
        TGrid1.DGV.Rows.Clear()
        TGrid1.DGV.Rows.Add()
        TGrid1.Refresh()
        TGrid1.DGV.Refresh()
        TGrid1.Focus()
        H_Hucre = TGrid1.DGV.Item("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre
        ' stok_fisi replaces the blank row with the stored detail lines for KID.
        stok_fisi(KTUR, KID)
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        ' Tag holds "1" only while the tab switches to index 1, and is set back to "0" right
        ' after.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        T_TOPLAM_HESAPLA()
        ' The notes indicator is updated only when PRM_Uyari equals XL_Evet. Button20 turns red if
        ' any nots row matches this type and id, and dim gray if none does; otherwise its colour
        ' is left unchanged.
        If KUL.PRM_Uyari = XL_Evet Then
            SQL = "SELECT a_tur, a_id, a_not"
            SQL = SQL + " FROM " + KUL.tper + "nots"
            SQL = SQL + " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            tRECEL0 = SQL_TABLO(SQL)
            If tRECEL0.Rows.Count > 0 Then
                Button20.BackColor = Color.Red
            Else
                Button20.BackColor = Color.DimGray
            End If
        End If
        TGrid1.DGV.ReadOnly = False
        TGrid1.Refresh()
        TGrid1.DGV.Refresh()
        TGrid1.Focus()
        H_Hucre = TGrid1.DGV.Item("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre
    End Sub
    ''' <summary>
    ''' Detail lines are loaded ordered by a_sira. The inner join means lines with no matching stok
    ''' row are not shown. bos, S, a_kalan and a_oneri are constant placeholders that give the grid
    ''' those columns.
    ''' </summary>
    Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        Dim SQL As String = ""
        Dim RECEL As New DataTable

        Dim YY As Long = 0
        Dim YX As Long = 0

        SQL = "SELECT "

        SQL += " '' AS bos, "
        SQL += " DET.a_sira, "
        SQL += " DET.a_stok_id, "
        SQL += " STOK.a_kod, "
        SQL += " STOK.a_adi, "
        SQL += " DET.a_miktar, "
        SQL += " DET.a_hesmik, "
        SQL += " '' AS S, "
        SQL += " STOK.a_birim, "
        SQL += " DET.a_fiyat, "
        SQL += " DET.a_tutar, "
        SQL += " DET.a_kapamik, "
        SQL += " 0 AS a_kalan, "
        SQL += " DET.a_sack, "
        SQL += " 0 AS a_oneri, "
        SQL += " DET.a_pdasevk "
        SQL += " FROM "
        SQL = SQL + " " + KUL.tper + "depistdet AS DET INNER JOIN"
        SQL = SQL + " " + KUL.tfrm + "stok AS STOK ON DET.a_stok_id = STOK.a_id"
        SQL = SQL + " WHERE(DET.a_id = " & id & ")"
        SQL += " ORDER BY DET.a_sira"
        FARE(Me, 1)

        RECEL = SQL_TABLO(SQL, "T", True, True, True)
        TGrid1.Yukle(RECEL)

        FARE(Me, 0)
        ' An empty result still leaves one row, because belge_duzelt then sets the current cell to
        ' the bos column of row 0.
        If TGrid1.DGV.Rows.Count = 0 Then
            TGrid1.DGV.Rows.Add()
        End If
    End Sub
    ''' <summary>
    ''' Fills the combo through LCD_doldur with the maxid rows whose a_tur is DIST, sorted by name,
    ''' using a_id as the value and a_adi as the display text.
    ''' </summary>
    Sub tur_doldur(ByRef cb As ComboBox)
        Dim SQL As String = ""
        Dim tRECEL As New DataTable

        SQL = "Select a_gc, a_id, a_kod, a_adi"
        SQL = SQL + " From " + KUL.tper + "maxid"
        SQL += " Where  a_tur = N'DIST'"
        SQL += " Order By a_adi"

        tRECEL = SQL_TABLO(SQL, "T", False, False, False)
        LCD_doldur(tRECEL, "a_id", "a_adi", cb)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SQL As String = ""
        Dim RECEL As New DataTable
        Dim ADET As Long = 0
        Dim FT As String = ""
        Dim G1 As String = ""

        ' With no document types loaded, ComboBox1.SelectedValue cannot be read, so the search
        ' stops here.
        If ComboBox1.Items.Count <= 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            TbTarih1.Focus()
            Exit Sub
        End If
        FT = Trim(ComboBox1.SelectedValue.ToString)

        SQL = ""
        SQL = "SELECT "

        SQL += " DIMAS.a_id, "
        SQL += " DIMAS.a_kod, "
        SQL += " DIMAS.a_bno, "
        SQL += " DIMAS.a_tarih, "
        SQL += " DIMAS.a_starih, "
        SQL += " DIMAS.a_cdepo_id, "
        SQL += " DIMAS.a_gdepo_id, "
        SQL += " GDEPO.a_adi AS GDADI, "
        SQL += " CDEPO.a_adi AS CDADI, "
        SQL += " DIMAS.a_sube_id, "
        SQL += " SUBE.a_adi AS SADI, "
        SQL += " DIMAS.a_ack, "
        SQL += " DIMAS.a_kulonay, "
        SQL += " DIMAS.a_yononay, "
        SQL += " DIMAS.a_tutar, "
        SQL += " tbl_sevk_statu.a_adi As Statuadi"
        SQL += " FROM "
        SQL = SQL + " " + KUL.tper + "depistmas AS DIMAS INNER JOIN"
        SQL = SQL + " " + KUL.tfrm + "ambar AS GDEPO ON DIMAS.a_gdepo_id = GDEPO.a_id INNER JOIN"
        SQL = SQL + " " + KUL.tfrm + "ambar AS CDEPO ON DIMAS.a_cdepo_id = CDEPO.a_id INNER JOIN"
        SQL = SQL + " " + KUL.tfrm + "sube AS SUBE ON DIMAS.a_sube_id = SUBE.a_id INNER JOIN "
        SQL += " tbl_sevk_statu ON DIMAS.a_statu = tbl_sevk_statu.a_id"
        SQL += " WHERE "
        ' This base condition lets every optional filter below be appended with AND.
        SQL += " (DIMAS.a_id <> 0) "

        ' RadioButton2 filters on a_tarih and RadioButton1 on a_starih. Both use the TbTarih1 to
        ' TbTarih2 range, and BETWEEN includes both ends.
        If RadioButton2.Checked = True Then
            SQL = SQL + " AND (DIMAS.a_tarih Between " & " N'" & TbTarih1.TarihUk & "' " & " And " & " N'" & TbTarih2.TarihUk & "')"
        End If
        If RadioButton1.Checked = True Then
            SQL = SQL + " AND (DIMAS.a_starih Between " & " N'" & TbTarih1.TarihUk & "' " & " And " & " N'" & TbTarih2.TarihUk & "')"
        End If
        ' An empty selection string means no warehouse filter; otherwise the selected ids go
        ' inside IN(...).
        If CbMsGD.X_Secilenler("ID") <> "" Then
            SQL = SQL + "  AND (DIMAS.a_gdepo_id IN( " + CbMsGD.X_Secilenler("ID") + "))"
        End If
        If CbMsCD.X_Secilenler("ID") <> "" Then
            SQL = SQL + "  AND (DIMAS.a_cdepo_id IN( " + CbMsCD.X_Secilenler("ID") + "))"
        End If
        ' Single quotes are doubled so the code and number match as literal text.
        If Trim(TextBox4.Text) <> "" Then
            SQL = SQL + "   AND (DIMAS.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
        End If
        If Trim(TextBox11.Text) <> "" Then
            SQL = SQL + "  AND (DIMAS.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
        End If
        ' Index 0 applies no branch filter. Otherwise the branch id is read from position 200 of
        ' the combo text, matching the layout used in belge_duzelt.
        If S_Combo.SelectedIndex <> 0 Then
            SQL = SQL + "  AND (DIMAS.a_sube_id = " & Val(Trim(Mid(S_Combo.Text, 200, 10))) & ")"
        End If

        ' Only rows with a_kulonay = 1 are listed. ComboBox6 can narrow further to a_yononay 1 or
        ' 0; any other text keeps both.
        SQL += "  AND (DIMAS.a_kulonay = 1)"
        If ComboBox6.Text = XL_ONAYLI Then
            SQL += "  AND (DIMAS.a_yononay = 1)"
        End If
        If ComboBox6.Text = XL_ONAYSIZ Then
            SQL += "  AND (DIMAS.a_yononay = 0)"
        End If
        ' The status filter is skipped when ComboBox3 shows XL_Tumu.
        If ComboBox3.Text <> XL_Tumu Then
            SQL = SQL + "  AND (DIMAS.a_statu = " & Val(ComboBox3.SelectedValue) & ")"
        End If

        ' The final query text is kept in V_SQL.
        V_SQL.Text = SQL
        FARE(Me, 1)
        RECEL = SQL_TABLO(SQL, "DISTMAS", False, False, False)
        DGV1.DataSource = RECEL
        FARE(Me, 0)
        ' toplam_bul runs after DGV1 is bound to the new result.
        toplam_bul()
        DGV1.Focus()
    End Sub
    ''' <summary>
    ''' While FTUR is visible, closing the form is cancelled and Button8 is clicked instead. Only
    ''' when FTUR is hidden does the form close and call U_YONET.CIKART.
    ''' </summary>
    Private Sub DEPISTEK_ONAY_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If FTUR.Visible = True Then
            e.Cancel = True
            Button8.PerformClick()
        Else
            genel.U_YONET.CIKART("Sipariş Takibi")
        End If
    End Sub
End Class
