' Event handlers and helpers of the IRSALIYE_AL form: a report built from a typed query, a small
' popup group for the KDVT fields, adding package stock contents as grid lines, lot entry for the
' selected grid line, and an order-linking panel. Button17 opens the order panel, and SIP_BUL
' fills DGV2 from a query filtered by the radio buttons, ComboBox5, the date in TextBox5 and the
' current XGrid1 row. Every one of those filter controls re-runs SIP_BUL, which does nothing while
' GroupBox3 is hidden. paket_stok appends rows to XGrid1 through T_kalem_ekle, setting PS_FIY_Yok
' before its loop and clearing it afterwards.
Imports eyaz

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns a blank or non-numeric FTUR.Tag or K_ID into 0, so a form with no loaded
        ' record still makes the call, with 0 as type and id.
        Call INFO_GORSER(KUL.tper & "stkgmas", "H", Val(FTUR.Tag), Val(K_ID.Text))
    End Sub

    Private Sub TextBox9_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.LostFocus
        ' Single quotes become backticks when the box loses focus, so its text never carries a
        ' quote character.
        Me.TextBox9.Text = TextBox9.Text.Replace("'", "`")
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Call YARDIM_CAGIR("AIRS.html")
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Dim SQL As String
        Dim dt As New DataTable

        ' An empty query box ends the handler before any report form is created.
        If V_SQL.Text = "" Then Exit Sub
        SQL = V_SQL.Text

        ' The query text is run exactly as typed, and the resulting table is handed to the report
        ' form as its data, with R_SQL left blank.
        dt = SQL_TABLO(SQL, "VERI", True, True, True)

        Dim F As New FR_Goster
        F.R_TUR = "DATA"
        F.R_DOSYA = "r_aidokum.frx"
        F.R_VERI = dt
        F.R_SQL = ""
        F.MdiParent = F_ANA
        F.Show()
        FARE(Me, 0)
        Me.TextBox1.Focus()
    End Sub

    Private Sub B_KDVT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        ' The box is 285 by 107 and sits 295 from Panel7's right edge and 127 from its bottom,
        ' which leaves a 10 pixel margin on the right and 20 at the bottom.
        GBKDVT.Size = New Size(285, 107)
        GBKDVT.Location = New Point(Panel7.Width - 295, Panel7.Height - 127)
        GBKDVT.Visible = True
        KDVT_OR.Focus()
        GBKDVT.BringToFront()

        ' The two KDVT fields are editable only while Button7 is enabled, so the popup stays
        ' view-only whenever Button7 is off.
        If Button7.Enabled = False Then
            KDVT_OR.ReadOnly = True
            KDVT_YUV.ReadOnly = True
        Else
            KDVT_OR.ReadOnly = False
            KDVT_YUV.ReadOnly = False
        End If
    End Sub

    Private Sub KDVT_OR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KDVT_OR.TextChanged

    End Sub

    Private Sub KDVT_OR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles KDVT_OR.KeyPress
        ' Enter moves focus to B_KDVT1, which makes KDVT_OR lose focus and so runs
        ' T_TOPLAM_HESAPLA before the box is closed.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.B_KDVT1.Focus()
        End If
        ' Every key, Enter included, is also checked by filtre_s, and any key it rejects is
        ' swallowed.
        If filtre_s(KDVT_OR, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub KDVT_OR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KDVT_OR.LostFocus
        Call T_TOPLAM_HESAPLA()
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged


    End Sub


    Sub paket_stok(ByVal s_id As Long)

        Dim dt As New DataTable
        Dim Sql As String = ""
        Dim i As Long = 0
        Dim MIK As Double = 0

        Sql = ""
        ' Detail lines are joined to their master on both a_tur and a_id, and the masters are
        ' picked by a_cari_id equal to s_id.
        Sql = "SELECT  " & KUL.tper & "uagacmas.a_cari_id, " & KUL.tper & "uagacdet.a_stok_id, " & KUL.tper & "uagacdet.a_mik"
        Sql = Sql & " FROM " & KUL.tper & "uagacmas INNER JOIN"
        Sql = Sql & " " & KUL.tper & "uagacdet ON " & KUL.tper & "uagacmas.a_tur = " & KUL.tper & "uagacdet.a_tur AND "
        Sql = Sql & " " & KUL.tper & "uagacmas.a_id = " & KUL.tper & "uagacdet.a_id"
        Sql = Sql & " WHERE(" & KUL.tper & "uagacmas.a_cari_id = " & s_id & ")"

        dt = SQL_TABLO(Sql)
        ' The question comes after the query has run and is asked even when it returned no rows.
        ' Answering no sets PS_FIY_Yok to True for the length of the loop.
        If MKUTU("Paket Stok içeriği fiyatları aktarılsın mı?", "HE", "Bilgi") = XL_Hayir Then
            PS_FIY_Yok = True
        Else
            PS_FIY_Yok = False
        End If

        For i = 0 To dt.Rows.Count - 1

            ' A line whose a_stok_id is not found by ST_KART.BUL is skipped without a message.
            ' Each found one gets a new grid row, and its index (Rows.Count - 1) is passed to
            ' T_kalem_ekle with the stock code and the line's a_mik.
            If ST_KART.BUL(NULN(dt, i, "a_stok_id")) = True Then
                XGrid1.GridView1.AddNewRow()
                SW = True
                Call T_kalem_ekle(XGrid1.Rows.Count - 1, ST_KART.SKART.S01_kod, NULD(dt, i, "a_mik"))
                SW = False
            End If
        Next

        ' The flag is cleared after the loop, so only lines added here see the no-price choice.
        PS_FIY_Yok = False

    End Sub

    'LOT GİRİŞLERİ
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click

        ' Lot entry is refused for an unsaved record, for a voucher in approval-cancel state, for
        ' an empty grid and for a line with no stock id.
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If XGrid1.RowCount < 1 Then Exit Sub
        If NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") = 0 Then Exit Sub

        Dim F As New STOK_LOT_GIR(Nothing)

        F.WindowState = FormWindowState.Normal
        F.StartPosition = FormStartPosition.CenterScreen

        F.L_Depo.Text = Label21.Text
        F.LOT_Depo = Val(TextBox12.Tag)
        F.LOT_Fis_Tur = Val(FTUR.Tag)
        F.LOT_Fis_Id = Val(K_ID.Text)
        ' The lot form is keyed by depot, voucher type, voucher id and the line's sira, and it
        ' opens modally, so focus returns to the grid only after it closes.
        F.LOT_Fis_Sira = XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sira")
        F.LOT_Stok_Id = XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid")

        F.LOT_Stok_Kodu = XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "skod")
        F.LOT_Stok_Adi = XGrid1.X_NULA(XGrid1.CurrentCell.RowIndex, "sadi")
        F.LOT_Stok_Miktar = XGrid1.X_NULD(XGrid1.CurrentCell.RowIndex, "smik")

        F.DGV1.Focus()
        F.ShowDialog()

        XGrid1.Focus()
    End Sub

    'SİPARİŞ BAĞLANTISI

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click

        ' Only voucher types 43 and 98 may link orders, and those types also need the MenuItem361
        ' permission for the current user.
        If Val(FTUR.Tag) = 43 Or Val(FTUR.Tag) = 98 Then
            If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) = False Then
                MKUTU("Verilen Siparişlere Yetkiniz Yoktur", "T", "Uyarı")
            Else
                ' The panel covers the top of Panel6 across its full width at a height of 163, and
                ' the order grid is read-only.
                GroupBox3.Location = New Point(0, 0)
                GroupBox3.Size = New Size(Panel6.Width, 163)
                GroupBox3.BringToFront()
                GroupBox3.Visible = True
                DGV2.Focus()
                DGV2.ReadOnly = True
                Call SIP_BUL()
            End If
        Else
            MKUTU(FTUR.Text & " Sipariş Bağlanamaz", "T", "Uyarı")

        End If

    End Sub

    Sub SIP_BUL()

        Dim Sql As String
        Dim dt As New DataTable

        ' Filter changes call this method even while the panel is closed, and this check makes
        ' those calls do nothing.
        If GroupBox3.Visible = False Then Exit Sub
        Sql = ""
        Sql = "SELECT "
        Sql = Sql & " " & KUL.tper & "sipdet.a_tur, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_id, "
        Sql = Sql & " " & KUL.tper & "sipmas.a_bno,"
        Sql = Sql & " " & KUL.tper & "sipdet.a_sira, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_sirano, "

        Sql = Sql & " " & KUL.tper & "sipdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
        ' kalan is ordered minus closed quantity: a line with a_mik 10 and a_kapamik 4 gives kalan
        ' 6.
        Sql = Sql & " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan, " & KUL.tfrm & "cari.a_kod AS ckod, "
        Sql = Sql & " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_tel, " & KUL.tper & "sipdet.a_ack, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_brmfiy, " & KUL.tper & "sipdet.a_kdv, " & KUL.tper & "sipdet.a_isk ,"

        Sql = Sql & " " & KUL.tper & "sipdet.a_isk1, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_isk2, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_isk3, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_isk4, "
        Sql = Sql & " " & KUL.tper & "sipdet.a_isk5 ,"

        Sql = Sql & " " & KUL.tper & "sipdet.a_ambar_id ,"
        Sql = Sql & " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "

        Sql = Sql & " " & KUL.tper & "sipdet.a_tutar, "
        ' KURGUNCEL is 1 only when a_kur_guncelle is 1, and 0 for any other value, null included.
        Sql = Sql & " case when " & KUL.tper & "sipmas.a_kur_guncelle=1 then 1 else 0 end As KURGUNCEL, "

        Sql = Sql & " " & KUL.tper & "sipdet.a_sbrm,"
        Sql = Sql & " " & KUL.tper & "sipdet.a_sbrmcrp,"
        Sql = Sql & " " & KUL.tper & "sipdet.a_sbrmfiy"

        ' Stock, account and order master are inner joins, so a line missing any of them is
        ' dropped. Publisher, author and depot are outer joins and give null names when absent.
        Sql = Sql & " FROM         " & KUL.tper & "sipdet INNER JOIN"
        Sql = Sql & " " & KUL.tfrm & "stok ON " & KUL.tper & "sipdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        Sql = Sql & " " & KUL.tfrm & "cari ON " & KUL.tper & "sipdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        Sql = Sql & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        Sql = Sql & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id INNER JOIN "
        Sql = Sql & " " & KUL.tper & "sipmas ON " & KUL.tper & "sipdet.a_tur = " & KUL.tper & "sipmas.a_tur AND " & KUL.tper & "sipdet.a_id = " & KUL.tper & "sipmas.a_id LEFT OUTER JOIN"
        Sql = Sql & " " & KUL.tfrm & "ambar ON " & KUL.tper & "sipdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id"
        ' Only type 34 lines are listed, and each must have a_kesin = 1 on its master, no
        ' a_refsira, and a master with a_kapat = 0.
        Sql = Sql & " WHERE  (" & KUL.tper & "sipdet.a_tur = " & 34 & ") "
        Sql = Sql & "  AND (" & KUL.tper & "sipmas.a_kesin = 1 )  AND (" & KUL.tper & "sipdet.a_refsira is null) "
        Sql = Sql & " AND (" & KUL.tper & "sipmas.a_kapat =0 )"
        ' The date in TextBox5 is converted by TTAR.TR2UK with quotes doubled, and lines dated on
        ' or before it are kept.
        Sql = Sql & "  AND (" & KUL.tper & "sipdet.a_tarih <= '" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' )"
        ' RadioButton1 keeps lines with quantity still open (kalan 6 above), RadioButton2 keeps
        ' fully closed lines (kalan 0), and RadioButton3 adds no quantity filter.
        If RadioButton1.Checked Then Sql = Sql & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik > 0) "
        If RadioButton2.Checked Then Sql = Sql & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik = 0) "
        If RadioButton3.Checked Then
        End If

        ' Index 0 filters by the current line's stock, 1 by the supplier in TextBox19.Tag, and
        ' 2 by both. Any other index adds no filter. Indexes 0 and 2 read XGrid1.CurrentCell,
        ' and when the grid has no current row the stock id is taken as 0.
        If ComboBox5.SelectedIndex = 0 Then Sql = Sql & " AND (" & KUL.tper & "sipdet.a_stok_id = " & If(XGrid1.CurrentCell Is Nothing, 0, XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid")) & ") "
        If ComboBox5.SelectedIndex = 1 Then Sql = Sql & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        If ComboBox5.SelectedIndex = 2 Then
            Sql = Sql & " AND (" & KUL.tper & "sipdet.a_stok_id = " & If(XGrid1.CurrentCell Is Nothing, 0, XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid")) & ") "
            Sql = Sql & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If
        ' Rows come sorted by line date, then by a_sirano within the same date.
        Sql = Sql & " ORDER BY " & KUL.tper & "sipdet.a_tarih, " & KUL.tper & "sipdet.a_sirano"

        ' The new table replaces the grid's data source, so each filter change reloads the whole
        ' list.
        dt = SQL_TABLO(Sql, "siparis", False, False, False)
        DGV2.DataSource = dt

    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Call SIP_BUL()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        SIP_BUL()
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        SIP_BUL()
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        SIP_BUL()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' Closing the panel makes later SIP_BUL calls do nothing until Button17 opens it again.
        GroupBox3.Visible = False
        TextBox9.Focus()
    End Sub
End Class
