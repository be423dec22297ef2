' Further handlers of the same order window, all of which treat FTUR.Tag and K_ID.Text as the open
' order's type and id. Button23 prints or shows that order in the way chosen in ComboBox8; only
' confirmed orders go through. paket_stok expands a package line into its component lines and
' reprices it, in one SQL batch run inside a transaction. The rest are choosers and Enter/F3 keys
' for the list's stock filter and the four side-panel codes, the installment dialog for received
' orders, and BELGE_BAGLI_MI, which asks before a linked order goes on.
Imports System.Drawing.Printing
Imports DevExpress.XtraCharts
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports eyaz

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the open order. The choices are square barcode pages, dot matrix, a user-defined
    ''' report or one of the built-in reports. Each choice is compared with its caption through
    ''' Sozlukde_Bul in L_LISAN, so the comparison follows the interface language.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim SQL As String = ""
        Dim tablo As New DataTable
        Dim table2 As New DataTable
        Dim RP As New FR_Goster
        Dim Kat_Tablo As New DataTable
        Dim MATBU_TBL As New DataTable
        Dim KB As New sinifmatbu
        ' Assigning the division to an Integer rounds to the nearest even number: 25 rows give
        ' 2.5, which becomes 2, and 35 give 3.5, which becomes 4. KareBarkod then has SAYFA + 1
        ' slots, numbered 0 to SAYFA.
        Dim SAYFA As Integer = XGrid1.Rows.Count / 10
        Dim Control As Integer
        Dim KareBarkod(SAYFA) As String
        Dim LISTE As New DataTable
        LISTE.Columns.Add("a_id", GetType(String))
        LISTE.Columns.Add("a_barkod", GetType(String))
        ' When BFis_Kaydet still shows the confirm caption, the order is unconfirmed and nothing
        ' is printed.
        If BFis_Kaydet.Text = XL_ONAYLA Then SORU("Uyarı", "Onaylanmamış Sipariş Yazdırılamaz.", "T") : TextBox9.Focus() : Exit Sub
        If ComboBox8.Text = Sozlukde_Bul("Kare Barkod", L_LISAN) Then

            ' The lines grid's DataSource is used as the table from which KareBarkodOlustur fills
            ' one code per slot.
            tablo = XGrid1.DataSource
            KareBarkodOlustur(KareBarkod, tablo)
            For Control = 0 To SAYFA
                ' Each slot becomes one LISTE row: its index as a_id and its code as a_barkod.
                LISTE.Rows.Add(Control, KareBarkod(Control))
            Next
            SQL = ""
            ' The firm's header data is read from tbl_firma for KUL.FIRMA and passed as the main
            ' data beside LISTE.
            SQL = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            SQL += " FROM tbl_firma"
            SQL += " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
            tablo = SQL_TABLO(SQL, "T", False, False, False)
            RP.R_TUR = "DATA1"
            RP.R_VERI = tablo
            RP.R_VERI1 = LISTE
            RP.R_DOSYA = "r_karebarkod.frx"
            RP.R_SQL = ""
            RP.MdiParent = F_ANA
            RP.Show()

        ElseIf ComboBox8.Text = Sozlukde_Bul("Dot Matrix", L_LISAN) Then
            ' Dot matrix printing goes through KB.YAZDIR with "yaz.bat" and returns at once,
            ' skipping the focus handling at the end.
            KB.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "yaz.bat")
            Exit Sub
        ElseIf ComboBox8.Text = Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then
            FARE(Me, 0)
            Dim FR As New Fr_rapor_Sec
            ' The report class is the order type plus 1000; for example, 33 becomes 1033.
            FR.X_SINIF = Val(FTUR.Tag) + 1000
            FR.X_Tur = Val(FTUR.Tag)
            FR.X_Id = Val(K_ID.Text)
            FR.CariId = Val(TextBox19.Tag)
            FR.Show()

        Else
            SQL = ""
            ' Returns one row per order line, carrying the header, customer, stock, type name and
            ' user. The INNER joins drop lines whose stock, customer, type or user row is missing;
            ' notes, publisher and author are LEFT joins and may be null.
            SQL = "SELECT sipmas.a_tur, sipmas.a_id, sipmas.a_kod, sipmas.a_bno, sipmas.a_ack, sipmas.a_tarih, sipmas.a_teslim, sipmas.a_giskonto, sipmas.a_is_odesek, "
            SQL = SQL & " sipmas.a_is_sevsek, sipmas.a_is_ambsek, sipmas.a_is_naksek, sipmas.a_isktop, sipmas.a_kdvtop, sipmas.a_tuttop, cari.a_kod AS m_musteri_kodu, "
            SQL = SQL & " cari.a_adi AS m_musteri_adi, stok.a_kod AS s_stok_kodu, stok.a_adi AS s_stok_adi, stok.a_birim AS s_stok_birim, sipdet.a_mik, sipdet.a_brmfiy, "
            ' Quotes in the firm name are doubled so that the name can sit inside the N'...'
            ' literal.
            SQL = SQL & " sipdet.a_kdv, sipdet.a_kdvtut, sipdet.a_sirano,sipdet.a_isk, sipdet.a_isktut, sipdet.a_tutar, maxid.a_adi AS s_evrak_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' AS s_firma_adi, "
            ' The same TTAR.TARIH value is used for both the start and end date fields.
            SQL = SQL & " N'" & TTAR.TARIH & "' AS s_bas_tar, N'" & TTAR.TARIH & "' AS s_bit_tar, yazar.a_adi AS s_yazar_adi, yayinevi.a_adi AS s_yayin_adi, nots.a_not, sipdet.a_kapamik, "
            SQL = SQL & " sipdet.a_ack AS a_kalem_ack, sipdet.a_tel AS a_kalem_tel, stok.a_1birim, stok.a_1brmcar, tbl_user.a_kod AS kulkodu, tbl_user.a_adi AS kuladi, cari.a_ilgili, "
            SQL = SQL & " cari.a_aadi, cari.a_unvan1, cari.a_unvan2, cari.a_fadres1, cari.a_fadres2, cari.a_fadres3, cari.a_ftel, cari.a_ffax, cari.a_fgsm, cari.a_fsehir, cari.a_femail, "
            SQL = SQL & " cari.a_fweb, cari.a_sadres1, cari.a_sadres2, cari.a_sadres3, cari.a_stel, cari.a_sfax, cari.a_sgsm, cari.a_ssehir, cari.a_semail, cari.a_sweb, cari.a_vn, "
            SQL = SQL & " cari.a_vd, cari.a_htur, cari.a_hgrp, cari.a_ack AS aciklama1, cari.a_ack2 AS aciklama2, cari.a_grup1, cari.a_grup2, cari.a_grup3,"
            SQL = SQL & " sipmas.a_fcari, sipmas.a_fadres1, sipmas.a_fadres2, sipmas.a_fvno, sipmas.a_fvda"
            SQL = SQL & " FROM " & KUL.tper & "sipmas AS sipmas INNER JOIN"
            SQL = SQL & " " & KUL.tper & "sipdet AS sipdet ON sipmas.a_tur = sipdet.a_tur AND sipmas.a_id = sipdet.a_id INNER JOIN"
            SQL = SQL & " " & KUL.tfrm & "cari AS cari ON sipmas.a_cari_id = cari.a_id INNER JOIN"
            SQL = SQL & " " & KUL.tfrm & "stok AS stok ON sipdet.a_stok_id = stok.a_id INNER JOIN"
            SQL = SQL & " " & KUL.tper & "maxid AS maxid ON sipmas.a_tur = maxid.a_id INNER JOIN"
            SQL = SQL & " tbl_user ON sipmas.a_cuser = tbl_user.a_id LEFT OUTER JOIN"
            SQL = SQL & " " & KUL.tper & "nots AS nots ON sipmas.a_tur = nots.a_tur AND sipmas.a_id = nots.a_id LEFT OUTER JOIN"
            SQL = SQL & " " & KUL.tfrm & "yayinevi AS yayinevi ON stok.a_yayinevi = yayinevi.a_id LEFT OUTER JOIN"
            SQL = SQL & " " & KUL.tfrm & "yazar AS yazar ON stok.a_yazar = yazar.a_id"
            SQL = SQL & " WHERE (sipmas.a_tur = " & Val(FTUR.Tag) & ") AND (sipmas.a_id = " & Val(K_ID.Text) & ")"
            ' When the activity matches "Kitap Kırtasiye", lines are ordered by publisher name;
            ' otherwise by line number.
            If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
                SQL = SQL & " ORDER BY yayinevi.a_adi"
            Else
                SQL = SQL & " ORDER BY sipdet.a_sirano"
            End If

            If ComboBox8.Text = Sozlukde_Bul("Ekrana", L_LISAN) Then
                ' On screen, type 34 uses r_siparis.frx and type 33 uses r_siparisa.frx; other
                ' types get no report file here.
                If Val(FTUR.Tag) = 34 Then RP.R_DOSYA = "r_siparis.frx"
                If Val(FTUR.Tag) = 33 Then RP.R_DOSYA = "r_siparisa.frx"
            End If
            ' Any other ComboBox8 text falls through with no R_DOSYA set.
            If ComboBox8.Text = Sozlukde_Bul("Grafik", L_LISAN) Then RP.R_DOSYA = "r_sipozel.frx"

            ' The same query runs twice, so R_VERI and R_VERI1 get separate tables holding the
            ' same rows.
            tablo = SQL_TABLO(SQL, "VERI", True, True, True)
            table2 = SQL_TABLO(SQL, "VERI", True, True, True)
            RP.R_TUR = "DATA1"
            RP.R_VERI = tablo
            RP.R_VERI1 = table2
            RP.R_SQL = ""
            RP.MdiParent = F_ANA
            RP.R_CariID = Val(TextBox19.Tag)
            RP.Show()
            FARE(Me, 0)
            TextBox9.Focus()
        End If

    End Sub

    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        TextBox3.Text = tarih_mi(TextBox3)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click

        Dim frm As New STOK_Y
        frm.ShowDialog()
        If frm.KOD <> "" Then
            ' The stock chooser fills the list's stock filter box, keeping the id in Tag and the
            ' name in Label24.
            TextBox6.Tag = frm.ID
            TextBox6.Text = frm.KOD
            Label24.Text = frm.ADI
        End If
        frm.Dispose()
        TextBox6.Focus()

    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 opens the stock chooser and then returns focus to the box.
            Button15_Click(sender, e)
            TextBox6.Focus()
        End If

    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Enter moves from the stock box to the order type.
        If e.KeyChar = Chr(13) Then ComboBox1.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged

    End Sub
    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        ' The Tag holds the raw lookup result for the typed stock code, and the label shows its
        ' name.
        TextBox6.Tag = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", TextBox6.Text)
        Label24.Text = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_adi", TextBox6.Text)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim SQL As String = ""
        Dim tablo As New DataTable
        ' Nothing happens when V_SQL is empty; otherwise its text is run as the query for
        ' r_sipdokum.frx.
        If V_SQL.Text = "" Then Exit Sub

        SQL = V_SQL.Text
        tablo = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim RP As New FR_Goster
        RP.R_TUR = "DATA"
        RP.R_DOSYA = "r_sipdokum.frx"
        RP.R_VERI = tablo
        RP.R_SQL = ""
        RP.MdiParent = F_ANA
        RP.Show()
        FARE(Me, 0)
        TextBox1.Focus()
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' SIP_BUL runs again whenever ComboBox5's selection changes.
        SIP_BUL()
    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged

    End Sub

    Private Sub RadioButton5_Click(sender As Object, e As EventArgs) Handles RadioButton5.Click
        ' Each radio button re-runs SIP_BUL on click, so a click on the one already chosen runs it
        ' as well.
        SIP_BUL()

    End Sub

    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        SIP_BUL()

    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        SIP_BUL()

    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        ' Closing the panel returns focus to TextBox9.
        GroupBox3.Visible = False
        TextBox9.Focus()
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        GroupBox4.Visible = False
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' FATURA_BUL runs again whenever ComboBox4's selection changes.
        FATURA_BUL()

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' INFO_GORSER is given the sipmas table, "H", and the open order's type and id.
        INFO_GORSER(KUL.tper & "sipmas", "H", Val(FTUR.Tag), Val(K_ID.Text))
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        Dim RES As Long = 0
        RES = XGrid1.Tabloda_Arama()
    End Sub

    ''' <summary>
    ''' Adds the components of a package stock as lines under the package line sira. With
    ''' gridKullanma True, the package line's stock, currency, rate, VAT, discount and price come
    ''' from the saved sipdet row; otherwise they come from the focused grid row. Components are the
    ''' uagacdet rows whose header a_cari_id is that stock id and whose a_pakettur is 0. With no
    ''' components the loop never runs, so nothing is written.
    ''' </summary>
    Sub paket_stok(ByVal sira As Long, Optional gridKullanma As Boolean = False)
        Dim sql As String
        Dim tbl As New DataTable
        Dim SQL_PKT As String = String.Empty
        Dim I As Integer = 0
        Dim SID, SDOVTUR, SDOVKUR, SKDVO, SISKO, SFIYAT As String

        If gridKullanma = True Then
            ' The saved row is found by order type, id and the line number sira.
            sql = " SELECT a_stok_id, a_did,a_dkur,a_kdv,a_isk,a_brmfiy from " & KUL.tper & "sipdet where a_tur=" & Val(FTUR.Tag)
            sql = sql & " and a_id=" & Val(K_ID.Text) & " and a_sira=" & sira.ToString
            tbl = SQL_TABLO_2005(sql)
            SID = tbl.Rows(0)(0).ToString
            SDOVTUR = tbl.Rows(0)(1).ToString
            SDOVKUR = tbl.Rows(0)(2).ToString
            SKDVO = tbl.Rows(0)(3).ToString
            SISKO = tbl.Rows(0)(4).ToString
            SFIYAT = tbl.Rows(0)(5).ToString
            tbl = New DataTable
        Else

            SID = XGrid1.X_NULA(XGrid1.Sec_Sat, "sid")
            SDOVTUR = XGrid1.X_NULA(XGrid1.Sec_Sat, "sdovtur")
            SDOVKUR = XGrid1.X_NULA(XGrid1.Sec_Sat, "sdovkur")
            SKDVO = XGrid1.X_NULA(XGrid1.Sec_Sat, "skdvo")
            SISKO = XGrid1.X_NULA(XGrid1.Sec_Sat, "sisko")
            SFIYAT = XGrid1.X_NULA(XGrid1.Sec_Sat, "sfiyat")

        End If
        ' Each component's name and base unit come from its stock card and become the new line's
        ' description and unit.
        sql = " select UD.a_stok_id,UD.a_mik,UD.a_brmfiy,(select x.a_adi from " & KUL.tfrm & "stok as x where x.a_id=UD.a_stok_id ) as sadi, "
        sql = sql & " (select x.a_birim from " & KUL.tfrm & "stok as x where x.a_id=UD.a_stok_id ) as sbrm "
        sql = sql & " from " & KUL.tper & "uagacmas UM INNER JOIN " & KUL.tper & "uagacdet UD on UM.a_id=UD.a_id and UM.a_tur=UD.a_tur"
        sql = sql & " where UM.a_cari_id=" & SID & " AND UM.a_pakettur=0 "

        tbl = SQL_TABLO_2005(sql)

        sql = ""
        For I = 0 To tbl.Rows.Count - 1
            sql = sql & vbCrLf & " Select "
            ' {0}, {1} and {2} remain placeholders until String.Format fills them with the type,
            ' id and sira at the end.
            sql = sql & " {0} as a_tur,"
            sql = sql & " {1} as a_id,"
            ' Component lines are numbered upward from @ilktali, which starts one past the order's
            ' highest a_sira. Example: with a highest a_sira of 4 and three components, the new
            ' lines are 5, 6 and 7.
            sql = sql & " (@ilktali +" & I.ToString & ") as a_sira,"
            sql = sql & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
            sql = sql & " " & Val(TextBox19.Tag) & " as a_cari_id,"
            sql = sql & " " & tbl.Rows(I)("a_stok_id") & " as a_stok_id,"
            sql = sql & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            sql = sql & " " & tbl.Rows(I)("a_mik").ToString & " as a_mik,"
            sql = sql & " " & tbl.Rows(I)("a_brmfiy") & " as a_brmfiy,"
            sql = sql & " " & SKDVO.ToString & " as a_kdv,"
            ' Quotes are doubled for SQL, and braces are doubled so that String.Format leaves them
            ' as literal characters.
            sql = sql & " N'" & Replace(tbl.Rows(I)("sadi").ToString, "'", "''").Replace("{", "{{").Replace("}", "}}") & "' as a_ack,"
            sql = sql & " 0 as a_bloke,"
            sql = sql & " 0 as a_kesin,"
            sql = sql & " 0 as a_kapamik,"
            ' Each component starts with factor 1 and no discounts beyond the package's own rate.
            ' a_refsira = sira and a_reftur 'SPK' tie the component to the package line.
            sql = sql & " " & 1 & " as a_sbrmcrp,"
            sql = sql & " '" & Replace(tbl.Rows(I)("sbrm").ToString, "'", "''").Replace("{", "{{").Replace("}", "}}") & "' as a_sbrm,"
            sql = sql & " " & 0 & " as a_indirim,"
            sql = sql & " 0 as a_gsisko,"
            sql = sql & " " & SDOVTUR & " as a_did,"
            sql = sql & " " & SDOVKUR & " as a_dkur, "
            sql = sql & " " & sira & " as a_refsira,"
            sql = sql & "  'SPK' as a_reftur, "
            sql = sql & " " & SISKO & " as a_isk,"
            sql = sql & " 0 as a_isk1,"
            sql = sql & " 0 as a_isk2,"
            sql = sql & " 0 as a_isk3,"
            sql = sql & " 0 as a_isk4,"
            sql = sql & " 0 as a_isk5 " & vbCrLf & " UNION ALL"

            ' The first pass adds 0 and every later pass adds 1, so @ilktali steps through the
            ' same numbers the inserted rows received, and KalemDegerGuncelle runs once per new
            ' line.
            SQL_PKT = SQL_PKT & " SET @ilktali = (@ilktali+" & If(I = 0, "0", "1") & ") "
            SQL_PKT = SQL_PKT & " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA=@ilktali " & vbCrLf
            If I = (tbl.Rows.Count - 1) Then
                Dim _kod As String = " BEGIN TRAN " & vbCrLf
                ' The batch opens a transaction and sets @ilktali before the single INSERT takes
                ' all the component SELECTs.
                _kod &= " DECLARE @ilktali INT SET @ilktali = (Select max(x.a_sira) from " & KUL.tper & "sipdet x where x.a_tur={0} and x.a_id={1})+1"
                _kod &= " INSERT INTO " & KUL.tper & "sipdet (a_tur,a_id,a_sira,a_tarih,a_cari_id,a_stok_id,a_ambar_id,a_mik,a_brmfiy,a_kdv,a_ack, "
                _kod &= " a_bloke,a_kesin,a_kapamik,a_sbrmcrp,a_sbrm,a_indirim,a_gsisko,a_did,a_dkur,a_refsira,a_reftur,a_isk, "
                _kod &= " a_isk1,a_isk2,a_isk3,a_isk4,a_isk5 ) "
                ' Substring drops the last 9 characters, which are the final "UNION ALL", leaving
                ' the SELECTs joined for one INSERT.
                sql = _kod & sql.Substring(0, sql.Length - 9) & SQL_PKT
                ' The package line's a_reftur is cleared before it is repriced and set back to
                ' 'SPK' afterwards.
                sql = sql & vbCrLf & " UPDATE " & KUL.tper & "sipdet SET a_reftur=null where a_tur={0} and a_id={1} and a_sira={2} " & vbCrLf

                ' The package unit price is the sum of its components' a_tutar + a_isktut -
                ' a_kdvtut, divided by the package quantity. Example: components totalling 120 on
                ' a quantity of 4 give 30.
                sql = sql & " DECLARE @PKTBFIY FLOAT SET @PKTBFIY = (select (select SUM(x.a_tutar+ x.a_isktut - x.a_kdvtut) "
                sql = sql & " from " & KUL.tper & "sipdet x where x.a_tur=cd.a_tur and x.a_id=cd.a_id and x.a_refsira=cd.a_sira ) / a_mik as BFYT "
                sql = sql & " from " & KUL.tper & "sipdet cd where a_tur={0} and a_id={1} and a_sira={2})" & vbCrLf
                sql = sql & " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA={2},@a_brmfiy=@PKTBFIY"
                sql = sql & vbCrLf & " UPDATE " & KUL.tper & "sipdet SET a_reftur='SPK' where a_tur={0} and a_id={1} and a_sira={2} "
                ' A second KalemDegerGuncelle then applies SFIYAT, the price read at the start,
                ' after the 'SPK' tag is restored.
                sql = sql & " EXEC KalemDegerGuncelle @TFRM='" & KUL.tfrm & "', @BTUR={0},@BID={1},@BSIRA={2},@a_brmfiy=" & SFIYAT
                sql = sql & " COMMIT TRAN"
                ' Placeholders are filled only here, once the whole batch has been assembled.
                sql = String.Format(sql, Val(FTUR.Tag), Val(K_ID.Text), sira)

                SQL_KOS(sql)
            End If
        Next
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        GroupBox5.Visible = False
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        ' The panel gets a fixed size of 464 by 179 and sits 10 pixels from Panel7's right edge:
        ' Panel7.Width - 474 = width - 464 - 10.
        GroupBox5.Size = New System.Drawing.Size(464, 179)
        GroupBox5.Location = New System.Drawing.Point(Panel7.Width - 474, 0)
        GroupBox5.Visible = True
    End Sub

    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged

    End Sub

    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        ' Enter moves through the four code boxes in order: 16, 17, 18, then 21.
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox17.Focus()
    End Sub

    Private Sub TextBox17_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox17.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox18.Focus()
    End Sub

    Private Sub TextBox18_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox18.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox21.Focus()
    End Sub

    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown

        If e.KeyCode = Keys.F3 Then
            ' F3 opens the payment terms chooser and then returns focus to the box.
            Button29_Click(sender, e)
            TextBox16.Focus()

        End If
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        Dim frm As New IS_ODESEKIL
        ' KOD is cleared before the dialog opens, so an empty KOD afterwards means nothing was
        ' chosen and the box keeps its text.
        frm.KOD = ""
        frm.ShowDialog()

        If frm.KOD <> "" Then
            TextBox16.Text = frm.KOD
        End If
        frm.Dispose()
        TextBox16.Focus()

    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Dim frm As New IS_SEVTES
        ' Same pattern for the delivery terms code: cleared KOD, then copied only when a code was
        ' chosen.
        frm.KOD = ""
        frm.ShowDialog()

        If frm.KOD <> "" Then
            TextBox17.Text = frm.KOD
        End If
        frm.Dispose()
        TextBox17.Focus()
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Dim frm As New IS_AMBSEK
        ' Same pattern for the packing code: cleared KOD, then copied only when a code was chosen.
        frm.KOD = ""
        frm.ShowDialog()

        If frm.KOD <> "" Then
            TextBox18.Text = frm.KOD
        End If
        frm.Dispose()
        TextBox18.Focus()
    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        Dim frm As New IS_NAKSEK
        ' Same pattern for the transport code: cleared KOD, then copied only when a code was
        ' chosen.
        frm.KOD = ""
        frm.ShowDialog()

        If frm.KOD <> "" Then
            TextBox21.Text = frm.KOD
        End If
        frm.Dispose()
        TextBox21.Focus()
    End Sub

    Private Sub TextBox17_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox17.KeyDown
        ' F3 on each of these boxes opens its own chooser and then returns focus to the box.
        If e.KeyCode = Keys.F3 Then
            Button30_Click(sender, e)
            TextBox17.Focus()
        End If
    End Sub

    Private Sub TextBox18_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button31_Click(sender, e)
            TextBox18.Focus()
        End If
    End Sub

    Private Sub TextBox21_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button32_Click(sender, e)
            TextBox21.Focus()
        End If
    End Sub

    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        'Sözleşme Taksitlendir Butonu

        If Val(FTUR.Tag) <> 33 Then SORU("Uyarı", "Sadece alınan siparişler taksitlendirilebilir.", "T") : TextBox9.Focus() : Exit Sub
        ' A still-enabled Kaydet button means the order has not been confirmed, so installments
        ' are refused.
        If Button7.Enabled = True Then SORU("Uyarı", "Onaylanmamış sipariş taksitlendirilemez.", "T") : TextBox9.Focus() : Exit Sub
        ' Only an order reflected on the customer account, shown by "E" in ComboBox7, may be split
        ' into installments.
        If ComboBox7.Text <> "E" Then SORU("Uyarı", "Cariye yansıtılmayan sipariş taksitlendirilemez.", "T") : TextBox9.Focus() : Exit Sub

        ' TAKSIT receives the order date in both date boxes, the process number as K_ID text with
        ' the order id in its Tag, the type, the customer code and id, the customer name, Label5's
        ' total as the debt total, the document number and the branch.
        Dim _Taksit As New TAKSIT
        _Taksit.EV_TARIH = TextBox5.Text
        _Taksit.TbTarih1.TextBox1.Text = TextBox5.Text
        _Taksit.K_ID.Text = TextBox7.Text
        _Taksit.K_ID.Tag = K_ID.Text
        _Taksit.FTUR.Text = FTUR.Text
        _Taksit.FTUR.Tag = FTUR.Tag
        _Taksit.Label3.Text = TextBox19.Text
        _Taksit.Label3.Tag = TextBox19.Tag
        _Taksit.Label5.Text = Label27.Text
        _Taksit.L_BORC_TOPLAMI.Text = Label5.Text
        _Taksit.BELGENO = TextBox8.Text
        _Taksit.TbTarih2.TextBox1.Text = TextBox5.Text
        _Taksit.LBL_SUBEID.Text = CB_IS_SUBE.SelectedValue
        _Taksit.ShowDialog()
        _Taksit.Dispose()
        TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Returns True when no sipbag row links the order to another document, or when the user
    ''' answers yes. It returns False only when a link exists and the user answers no. The question
    ''' names the type of the first linked document found.
    ''' </summary>
    Function BELGE_BAGLI_MI() As Boolean
        Dim SQL As String = ""
        Dim tablo As New DataTable
        Dim _sonuc As Boolean = False

        SQL = ""
        SQL = "SELECT     SipBag.a_fisid, SipBag.a_fistur, SipBag.a_fissira, MaxID.a_adi"
        SQL = SQL & " FROM " & KUL.tper & "sipbag AS SipBag INNER JOIN"
        SQL = SQL & " " & KUL.tper & "maxid AS MaxID ON SipBag.a_fistur = MaxID.a_id"
        SQL = SQL & " WHERE (SipBag.a_siptur = " & Val(FTUR.Tag) & ") AND (SipBag.a_sipid = " & Val(K_ID.Text) & ")"

        tablo = SQL_TABLO(SQL, "T", False, False, False)
        ' Only the first row's a_adi is shown, even when several documents are linked.
        If tablo.Rows.Count > 0 Then
            Dim SIP_BAGLI_MI As String = MKUTU("Siparişin bağlı olduğu " & NULA(tablo, 0, "a_adi") & " var! Yinede Onayını Kaldıralım mı.", "HE", "Dikkat")
            If SIP_BAGLI_MI = XL_Hayir Then _sonuc = False Else _sonuc = True
        Else
            _sonuc = True
        End If
        BELGE_BAGLI_MI = _sonuc
    End Function

End Class
