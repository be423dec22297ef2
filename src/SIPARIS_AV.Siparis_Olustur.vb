' Handles keyboard navigation, code lookups and order creation for this form. Enter moves focus
' from TextBox7 to TextBox5 and then to TextBox4. F3 runs a field's lookup button handler. On
' LostFocus, a typed code is resolved through VT_BILGI: the id goes into the box's Tag and the
' name into a label. Button1 builds a type 34 order from the XDG2 grid rows, using the customer id
' in TextBox14.Tag and the warehouse at the end of ComboBox3. It inserts the sipmas header first,
' then one sipdet row per grid row, then writes the totals back to the header.
Imports DevExpress.XtraTreeList.Columns
Imports eyaz.eyazdll4
Partial Public Class SIPARIS_AV
    Inherits Form

    ''' <summary>
    ''' Button1 reads this box's Tag as the customer id, so the Tag must hold a numeric id before an
    ''' order can be created.
    ''' </summary>
    Friend WithEvents TextBox14 As TextBox
    ''' <summary>
    ''' Shows the stock name that TextBox6's LostFocus handler resolves from the typed code.
    ''' </summary>
    Friend WithEvents Label24 As Label

    ''' <summary>
    ''' Setting Handled stops the Enter key from reaching the text box after focus has moved on.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox5.Focus()
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' Reuses the Button13 click handler, passing this key event as its EventArgs, then
            ' puts focus back on TextBox7.
            Button13_Click(sender, e)
            TextBox7.Focus()
        End If
    End Sub
    ''' <summary>
    ''' In a single-line If, both colon-separated assignments depend on the condition, so an empty
    ''' KOD leaves TextBox5 and Label7 unchanged. KOD is read before Dispose.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("YAYIN_EVI_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then TextBox5.Text = YAR.KOD : Label7.Text = YAR.ADI
        YAR.Dispose()
        TextBox5.Focus()
    End Sub
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button12_Click(sender, e)
            TextBox5.Focus()
        End If
    End Sub
    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox4.Focus()
            e.Handled = True
            Exit Sub
        End If
    End Sub
    Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles TextBox7.LostFocus
        ' VT_BILGI is called with a table name built from the KUL.tfrm prefix, the match column
        ' a_kod, the wanted column and the typed code. The id goes into Tag and the name into the
        ' label.
        TextBox7.Tag = VT_BILGI(KUL.tfrm & "yazar", "a_kod", "a_id", TextBox7.Text)
        Label10.Text = VT_BILGI(KUL.tfrm & "yazar", "a_kod", "a_adi", TextBox7.Text)
    End Sub
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        TextBox5.Tag = VT_BILGI(KUL.tfrm & "yayinevi", "a_kod", "a_id", TextBox5.Text)
        Label7.Text = VT_BILGI(KUL.tfrm & "yayinevi", "a_kod", "a_adi", TextBox5.Text)
    End Sub
    ''' <summary>
    ''' Same lookup pattern against the stok table; the name appears in Label24.
    ''' </summary>
    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        TextBox6.Tag = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", TextBox6.Text)
        Label24.Text = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_adi", TextBox6.Text)
    End Sub

    ''' <summary>
    ''' Val turns an empty or non-numeric Tag into 0, so both guards stop before any SQL runs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If XDG2.RowCount = 0 Then SORU("Uyarı", "Siparişin verileceği Stok seçilmemiş !", "T") : TextBox14.Focus() : Exit Sub
        If Val(TextBox14.Tag) = 0 Then SORU("Uyarı", "Siparişin verileceği müşteri seçilmemiş !", "T") : TextBox14.Focus() : Exit Sub

        ' Only when parameter "098" equals 1 must CariIslemKontrol return True for the customer
        ' and type 34; otherwise no check is made.
        If Val(Parametre(-1, "098")) = 1 Then
            Dim CIKIS = CariIslemKontrol(CLng(Val(TextBox14.Tag)), 34)
            If CIKIS = False Then Exit Sub
        End If

        Dim sql As String
        Dim tur As Long = 34
        ' The id from MAX_FIS_SIP is stored as a_id, a_kod and a_bno of the header, and as a_id on
        ' every detail row.
        Dim id As Long = TSAY.MAX_FIS_SIP(tur, 1, "")
        ' Takes the last space-separated word of ComboBox3. For example, "Merkez Depo 3" gives 3;
        ' a final word that is not a number gives 0 through Val.
        Dim ambarId As Long = CLng(Val(ComboBox3.Text.Split(" ")(ComboBox3.Text.Split(" ").Length - 1)))

        sql = ""
        ' The header is inserted with zero totals, because the totals are only known after the
        ' detail loop. The update near the end fills them in.
        sql = "INSERT INTO " & KUL.tper & "sipmas"
        sql &= " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        sql &= " Select "
        sql &= " " & tur & " as a_tur,"
        sql &= " " & id & " as a_id,"
        sql &= " N'" & id & "' as a_kod,"
        sql &= " N'" & id & "' as a_bno,"
        sql &= " N'" & "Otomatik Sipariş" & "' as a_ack,"
        sql &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
        sql &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_teslim,"
        sql &= " " & Val(TextBox14.Tag) & " as a_cari_id,"
        sql &= " " & ambarId & " as a_ambar_id,"
        sql &= " " & 0 & " as a_giskonto,"
        sql &= " " & 0 & " as a_isktop,"
        sql &= " " & 0 & " as a_kdvtop,"
        sql &= " " & 0 & " as a_tuttop,"
        sql &= " " & KUL.KOD & " as a_cuser,"
        sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        sql &= " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        sql &= " " & KUL.KOD & " as a_muser,"
        sql &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        sql &= " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        sql &= " 0 as a_bloke,"
        sql &= " 1 as a_kesin;"
        SQL_KOS(sql, False)

        Dim i As Long
        Dim TOPLAM As Double = 0
        Dim KDVTOP As Double = 0
        Dim ISKTOP As Double = 0
        ' a_sira and a_sirano both take the 0-based grid row index.
        For i = 0 To XDG2.Rows.Count - 1
            sql = ""
            sql = "INSERT INTO " & KUL.tper & "sipdet"
            sql &= " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, "
            sql &= " a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_tel, A_ACK, "
            sql &= "  a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko,"
            sql &= " a_did, a_dkur, a_dtut)"
            sql &= " Select "
            sql &= " " & tur & " as a_tur,"
            sql &= " " & id & " as a_id,"
            sql &= " " & i & " as a_sira,"
            sql &= " " & i & " as a_sirano,"
            sql &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
            sql &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_teslim,"
            sql &= " " & Val(TextBox14.Tag) & " as a_cari_id,"
            sql &= " " & XDG2.X_NULN(i, "sid") & " as a_stok_id,"
            sql &= " " & ambarId & " as a_ambar_id,"
            sql &= " " & XDG2.X_NULD(i, "smik") & " as a_mik,"
            sql &= " " & 0 & " as a_kapamik,"
            sql &= " " & XDG2.X_NULD(i, "sfiyat") & " as a_brmfiy,"
            sql &= " " & XDG2.X_NULD(i, "skdvo") & " as a_kdv,"
            sql &= " " & XDG2.X_NULD(i, "tut_kdv") & " as a_kdvtut,"
            sql &= " " & XDG2.X_NULD(i, "sisko") & " as a_isk,"
            sql &= " " & XDG2.X_NULD(i, "sisko1") & " as a_isk1,"
            sql &= " " & XDG2.X_NULD(i, "sisko2") & " as a_isk2,"
            sql &= " " & XDG2.X_NULD(i, "sisko3") & " as a_isk3,"
            sql &= " " & XDG2.X_NULD(i, "sisko4") & " as a_isk4,"
            sql &= " " & XDG2.X_NULD(i, "sisko5") & " as a_isk5,"
            sql &= " " & XDG2.X_NULD(i, "tut_isk") & " as a_isktut,"
            sql &= " " & XDG2.X_NULD(i, "stutar") & " as a_tutar,"
            ' Single quotes are doubled only in the text columns; numeric values are concatenated
            ' into the SQL without quoting.
            sql &= " N'" & XDG2.X_NULA(i, "stel").Replace("'", "''") & "' as a_tel,"
            sql &= " N'" & XDG2.X_NULA(i, "sack").Replace("'", "''") & "' as a_ack,"
            sql &= " 0 as a_bloke,"
            sql &= " 1 as a_kesin,"
            ' INSERT ... SELECT matches columns by position, so this alias does not affect which
            ' column receives the unit.
            sql &= " N'" & XDG2.X_NULA(i, "sbrm").Replace("'", "''") & "' as sbrm,"
            ' With the unit factor fixed at 1, the unit quantity and unit price repeat smik and
            ' sfiyat.
            sql &= " 1 as a_sbrmcrp,"
            sql &= " " & XDG2.X_NULD(i, "smik") & " as a_sbrmmik,"
            sql &= " " & XDG2.X_NULD(i, "sfiyat") & " as a_sbrmfiy,"
            sql &= " " & XDG2.X_NULD(i, "sgisko") & " as a_gsisko,"

            'D DOVIZ 
            sql &= " " & XDG2.X_NULN(i, "sdovtur") & " as a_did,"
            ' A currency rate of 0 is stored as 1. For example, sdovkur 0 gives a_dkur 1, while
            ' 2.5 is kept as it is.
            If NULD(XDG2, i, "sdovkur") = 0 Then sql &= " 1 as a_dkur," Else sql &= " " & NULD(XDG2, i, "sdovkur") & " as a_dkur,"
            sql &= " " & XDG2.X_NULD(i, "sdovtut") & " as a_dtut"
            SQL_KOS(sql, False)
            ' The header total adds up tut_top, although each detail row's a_tutar came from
            ' stutar.
            TOPLAM += XDG2.X_NULD(i, "tut_top")
            KDVTOP += XDG2.X_NULD(i, "tut_kdv")
            ISKTOP += XDG2.X_NULD(i, "tut_isk")
            ' The WHERE clause uses the grid row's own a_tur and a_id, not the new order's. It
            ' sets a_akcari_id on the sipdet rows those values identify.
            sql = "UPDATE " & KUL.tper & "sipdet"
            sql &= " SET "
            sql &= " a_akcari_id = " & Val(TextBox14.Tag) & " "
            sql &= " WHERE (a_tur = " & XDG2.X_NULN(i, "a_tur") & ") AND (a_id = " & XDG2.X_NULN(i, "a_id") & ")"
            SQL_KOS(sql, False)
        Next
        ' TOPLAMLAR DÜZENLENECEK
        sql = ""
        ' Writes the sums from the loop into the header row inserted above, which is found by type
        ' 34 and the new id.
        sql = "Update " & KUL.tper & "sipmas"
        sql &= " SET a_tuttop = " & TOPLAM & ","
        sql &= " a_kdvtop = " & KDVTOP & ","
        sql &= " a_isktop = " & ISKTOP & ""
        sql &= " WHERE (a_tur = " & tur & ") AND (a_id = " & id & ")"
        SQL_KOS(sql, False)
        SORU("Bilgi", "Verilen sipariş kaydı oluşturuldu", "T")
        TextBox14.Focus()
    End Sub

    ''' <summary>
    ''' SGruplar1 is usable only while CHK_GRP is checked.
    ''' </summary>
    Private Sub CHK_GRP_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_GRP.CheckedChanged
        If CHK_GRP.Checked = True Then
            SGruplar1.Enabled = True
        Else
            SGruplar1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Birlikte is set before Calistir runs, so the rerun uses the new checkbox state.
    ''' </summary>
    Private Sub CHK_BAGIMSIZ_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_BAGIMSIZ.CheckedChanged
        SGruplar1.Birlikte = CHK_BAGIMSIZ.Checked
        SGruplar1.Calistir()
    End Sub

    Private Sub CHK_ILET_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_ILET.CheckedChanged
        Cmb_ILET.Enabled = CHK_ILET.Checked
    End Sub

    ''' <summary>
    ''' KOD is cleared before the dialog opens. T_GRUP5 then takes whatever KOD holds afterwards,
    ''' even when it is empty, unlike Button12, which keeps the old text.
    ''' </summary>
    Private Sub B_GRUP5_Click(sender As Object, e As EventArgs) Handles B_GRUP5.Click
        Dim frm As New STOK_GRUP5
        frm.KOD = ""
        frm.ShowDialog()
        T_GRUP5.Text = frm.KOD
        frm.Dispose()
        T_GRUP5.Focus()
    End Sub

    ''' <summary>
    ''' HangiForm is set to "StokGrup6" before the dialog opens; otherwise the pattern matches
    ''' B_GRUP5.
    ''' </summary>
    Private Sub B_GRUP6_Click(sender As Object, e As EventArgs) Handles B_GRUP6.Click
        Dim frm As New STOK_GRUP6
        frm.HangiForm = "StokGrup6"
        frm.KOD = ""
        frm.ShowDialog()
        T_GRUP6.Text = frm.KOD
        frm.Dispose()
        T_GRUP6.Focus()
    End Sub
    ''' <summary>
    ''' ComboBox2 is enabled only while CheckBox1 is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ComboBox2.Enabled = CheckBox1.Checked
    End Sub
End Class
