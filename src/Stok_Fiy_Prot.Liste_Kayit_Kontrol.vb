' Searches, selects, deletes and validates rows of the stokfiypro table, using table names built
' from the eyazdll4.KUL prefixes. The search fills XGrid1, whose selected row drives selection,
' editing and deletion. B_SEC and B_CIKIS leave "1" or "0" in Me.Tag for whoever opened the form.
' Yenile puts the entry controls into new-record mode and sets KKON.Tag to "0". KKON.Tag holds the
' id of the record being edited, which VarmiYokmu reads in "ESKI" mode. BosDoluKontrol checks
' which fields must be filled and which exclude each other, and VarmiYokmu then looks for clashing
' records of the same type.
Imports eyaz

Partial Public Class Stok_Fiy_Prot
    Inherits System.Windows.Forms.Form

    Public Sub Sube_Doldur()
        Dim Scmt As String = ""
        Dim tablo As DataTable = New DataTable
        '=================================================================================================
        ' şube hesap yerini doldur
        '=================================================================================================
        Scmt = "SELECT a_id, a_adi"
        Scmt = Scmt & " FROM "
        Scmt = Scmt & " " & eyazdll4.KUL.tfrm & "sube"
        tablo = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, Scmt, "T", True, True, True, True)
        Me.CbM_Sube.Ekle_Data(tablo, "a_id", "a_adi", False)
    End Sub


    Public Sub TM_KOD_xEYAZ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TM_KOD.xEYAZ_KeyDown
        ' F5 proposes the highest a_id in stokfiypro plus one, read from column EB of the first
        ' result row; F6 fills an EAN13 barcode; F7 passes the current text and the a_kod column
        ' to the code generator.
        If e.KeyCode = Keys.F5 Then TM_KOD.Metin.Text = eyazdll4.NULN(eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & eyazdll4.KUL.tfrm & "stokfiypro", "T", False, False, False, False), 0, "EB") + 1
        If e.KeyCode = Keys.F6 Then TM_KOD.Metin.Text = eyazdll4.BARKOD_URET("EAN13")
        If e.KeyCode = Keys.F7 Then TM_KOD.Metin.Text = eyazdll4.Kod_URET_2005(eyazdll4.B_SQL, TM_KOD.Metin.Text, eyazdll4.KUL.tfrm & "stokfiypro", "a_kod")
    End Sub

    Private Sub Tm_Arama_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tm_Arama.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled keeps Enter from also reaching the text box before the
            ' search runs.
            e.Handled = True
            B_BUL_Click(sender, e)
        End If
    End Sub

    Public Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim Scmt As String = ""
        Dim tablo As DataTable = New DataTable
        Dim Kriter_alani As String = ""
        Dim Kriter_Operator As String = ""
        Dim Kriter_Deger As String = ""

        ' The selected value is inserted into the WHERE clause as a column name, so the combo's
        ' values must be valid column expressions of this query.
        Kriter_alani = CB_Alanlar.SelectedValue

        ' Maps the Turkish criterion caption to a SQL operator. Only "Benzer" adds a trailing
        ' wildcard, so "AB" gives Like N'AB%', a prefix match.
        Select Case CB_Kriter.Text
            Case "Benzer"
                Kriter_Operator = "Like"
                Kriter_Deger = "%"
            Case "Eşit"
                Kriter_Operator = "="
            Case "Eşit Değil"
                Kriter_Operator = "<>"
            Case "Büyük"
                Kriter_Operator = ">"
            Case "Küçük"
                Kriter_Operator = "<"
            Case "Büyük Eşit"
                Kriter_Operator = ">="
            Case "Küçük Eşit"
                Kriter_Operator = "<="
        End Select
        '=================================================================================================
        Scmt = ""
        Scmt = "SELECT "
        Scmt = Scmt & " tbl_001_stokfiypro.a_id As a_id"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_key As a_key"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_kod As KOD"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_adi As ADI"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_btarih As BTAR"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_starih As STAR"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_tur As TUR"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_cari_id As CID"
        Scmt = Scmt & " ,tbl_001_cari.a_kod As CKOD"
        Scmt = Scmt & " ,tbl_001_cari.a_adi As CADI"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_cgrup As CGRUP"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_stok_id As SID"
        Scmt = Scmt & " ,tbl_001_stok.a_kod As SKOD"
        Scmt = Scmt & " ,tbl_001_stok.a_adi As SADI"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_grup5 As SGRP5"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_fiypol As FPOL"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_fiyat As SFIY"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_tumcari"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_tumstok"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_seviye"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_isk"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_isk1"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_isk2"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_isk3"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_isk4"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_isk5"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_grup1"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_grup2"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_grup3"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_grup4"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_grup6"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_cturu"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_ogrup1"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_ogrup2"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_ogrup3"
        Scmt = Scmt & " ,tbl_001_stokfiypro.a_ogrup4"
        Scmt = Scmt & " FROM tbl_001_stokfiypro"
        Scmt = Scmt & " LEFT OUTER JOIN tbl_001_cari ON tbl_001_stokfiypro.a_cari_id = tbl_001_cari.a_id "
        Scmt = Scmt & " LEFT OUTER JOIN tbl_001_stok ON tbl_001_stokfiypro.a_stok_id = tbl_001_stok.a_id "
        ' Single quotes in the search text are doubled so they stay inside the literal. For
        ' example, Eşit with O'K gives (field = N'O''K').
        Scmt = Scmt & " WHERE (" & Kriter_alani & " " & Kriter_Operator & " N'" & Tm_Arama.Metin.Text.Replace("'", "''") & Kriter_Deger & "')"

        ' The longer tbl_001_01_ prefix must be replaced first, because tbl_001_ is its leading
        ' part and would otherwise swallow it.
        Scmt = Scmt.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        Scmt = Scmt.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        '=================================================================================================
        eyazdll4.FARE(Me, 1)
        tablo = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, Scmt, "T", False, False, False, False)
        XGrid1.DataSource = tablo
        ' Focus goes to the grid when rows were found, so Enter can pick one, and back to the
        ' search box when nothing matched.
        If tablo.Rows.Count > 0 Then
            XGrid1.GridView1.Focus()
        Else
            Tm_Arama.Metin.Focus()
        End If
        eyazdll4.FARE(Me, 0)
    End Sub
    Public Sub B_SEC_Click(sender As Object, e As EventArgs) Handles B_SEC.Click
        ' Tag "1" tells the caller a row was chosen; the form is only hidden, so its grid
        ' selection can still be read.
        Me.Tag = "1"
        Me.Visible = False
    End Sub

    Public Sub B_EKLE_Click(sender As Object, e As EventArgs) Handles B_EKLE.Click
        ' TAB_IZIN is raised only for this programmatic switch to the second tab page and is
        ' cleared straight after.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        ' Passing "B_EKLE" skips the clear-screen confirmation that Yenile asks only for "B_YENI".
        Yenile("B_EKLE")
        TM_KOD.Focus()
    End Sub
    Public Sub B_DUZELT_Click(sender As Object, e As EventArgs) Handles B_DUZELT.Click
        Duzelt_Incele("D", 0)
    End Sub
    Public Sub B_INCELE_Click(sender As Object, e As EventArgs) Handles B_INCELE.Click
        Duzelt_Incele("I", 0)
    End Sub
    Public Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
        ' Printing needs the DevExpress printing library; without it the preview is never
        ' attempted.
        If XGrid1.GridControl1.IsPrintingAvailable = False Then
            MessageBox.Show("DevExpress.XtraPrinting Kütüpanesi Bulunamadı", "Hata")
            Exit Sub
        End If

        XGrid1.GridControl1.ShowPrintPreview()
    End Sub
    Public Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click

        Dim Scmt As String = ""
        Dim Stepi As DataTable = New DataTable

        Dim SilinecekID As Int64 = 0
        ' A missing selection or an unreadable a_id both end up as 0, which the next check treats
        ' as nothing selected.
        Try
            SilinecekID = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            SilinecekID = 0
        End Try
        If SilinecekID = 0 Then
            eyazdll4.MKUTU("Silinmek istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If
        '== repoyu oku varmı 
        Stepi = Kayit_Oku(SilinecekID)
        If Stepi.Rows.Count = 0 Then
            eyazdll4.MKUTU("Silinmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If
        ' Nothing is deleted unless the user confirms.
        If eyazdll4.MKUTU("Kaydı Silmek İstiyor musunuz", "HE", "Uyarı") = eyazdll4.XL_Hayir Then Exit Sub
        '=== Şube Kayıtlarını Sİl

        Scmt = ""
        ' The branch rows pointing at this record through a_pro_id are removed before the main
        ' row, so no branch row is left without its parent.
        Scmt = "DELETE "
        Scmt = Scmt & " FROM " & eyazdll4.KUL.tfrm & "stokfiyprosube"
        Scmt = Scmt & " WHERE a_pro_id = " & SilinecekID & ""
        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, Scmt, False)


        '=== Ana Kayıtları Sİl
        Scmt = ""
        Scmt = "DELETE "
        Scmt = Scmt & " FROM tbl_001_stokfiypro"
        Scmt = Scmt & " WHERE (a_id = " & SilinecekID & ")"
        Scmt = Scmt.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        Scmt = Scmt.Replace("tbl_001_", eyazdll4.KUL.tfrm)

        ' Only the result of deleting the main row is reported; the branch delete's outcome is not
        ' checked.
        If eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, Scmt, True) = True Then
            eyazdll4.MKUTU("Kayıt Silindi.", "T", "Bilgi")
        Else
            eyazdll4.MKUTU("Kayıt Silinemedi.", "T", "Hata")
        End If
        ' Re-runs the current search so the grid no longer shows the deleted row.
        B_BUL.PerformClick()
    End Sub
    Public Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        ' Tag "0" tells the caller nothing was chosen, and the form is disposed, not just hidden.
        Me.Tag = "0"
        Me.Dispose()
    End Sub
    Public Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' An enabled B_SEC means the form was opened to pick a record, so a double-click selects;
        ' otherwise it opens the row for editing.
        If B_SEC.Enabled Then
            B_SEC_Click(sender, e)
        Else
            B_DUZELT_Click(sender, e)
        End If

    End Sub
    Public Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            If B_SEC.Enabled Then
                e.Handled = True
                Call B_SEC_Click(sender, e)
            Else
                e.Handled = True
                B_DUZELT.PerformClick()
            End If
        End If
        ' Escape returns from the grid to the search box.
        If e.KeyCode = Keys.Escape Then
            Tm_Arama.Focus()
        End If
    End Sub
    Public Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        Yenile("B_YENI")
    End Sub
    '========================================================================================================
    Private Sub Yenile(Yer As String)
        ' From B_YENI, confirmation is asked only when KKON already shows new-record mode, since
        ' clearing would then discard unsaved entries.
        If Yer = "B_YENI" Then
            If KKON.Text = eyazdll4.X_YENI_KAYIT Then
                If eyazdll4.MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = eyazdll4.XL_Hayir Then
                    Exit Sub
                End If
            End If
        End If

        KKON.Text = eyazdll4.X_YENI_KAYIT
        ' "0" means no stored record is being edited; VarmiYokmu reads this Tag as the id to
        ' exclude.
        KKON.Tag = "0"
        KKON.ForeColor = Color.Green
        B_KAYDET.Visible = True

        TM_KOD.Metin.Text = ""
        TM_ADI.Metin.Text = ""
        TB_BTAR.TextBox1.Text = eyazdll4.TTAR.TARIH
        TB_STAR.TextBox1.Text = eyazdll4.TTAR.TARIH
        ' The type and price-policy combos are reset to their first entry, so both need at least
        ' one item loaded.
        ComboBox1.SelectedIndex = 0
        TB_CID.Metin.Text = ""
        TB_CID.Metin.Tag = ""
        LB_CID.Text = ""
        TM_CGRUP.Text = ""
        TB_SID.Metin.Text = ""
        TB_SID.Metin.Tag = ""
        LB_SID.Text = ""
        ComboBox4.SelectedIndex = 0
        TN_SFIY.TextBox1.Text = ""
        TextBox81.Text = ""
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        TNsayi1.TextBox1.Text = "0"
        TNsayi2.TextBox1.Text = "0"
        TNsayi3.TextBox1.Text = "0"
        TNsayi4.TextBox1.Text = "0"
        TNsayi5.TextBox1.Text = "0"
        TNsayi6.TextBox1.Text = "0"
        SGruplar1.G1.Text = ""
        SGruplar1.G2.Text = ""
        SGruplar1.G3.Text = ""
        SGruplar1.G4.Text = ""
        ' Clears the branch selection, so BosDoluKontrol rejects saving until at least one branch
        ' is ticked again.
        CbM_Sube.X_Temizle()

        TM_KOD.Focus()
    End Sub
    '========================================================================================================
    Private Function BosDoluKontrol() As Boolean
        ' Returns False at the first failed rule, after showing its warning, and True only when
        ' every rule passes.
        Dim secili_subeler As String = ""
        If TM_KOD.Metin.Text = "" Then
            eyazdll4.MKUTU("Kodu Boş Olamaz.", "T", "Uyarı")
            Return False
        End If
        ' The ids of the ticked branches come back as one string, and an empty result means no
        ' branch was ticked.
        secili_subeler = CbM_Sube.X_Secilenler("ID")
        If secili_subeler = "" Then
            eyazdll4.MKUTU("Geçerli Şubeler Tanımlanmadan Fiyat Protokolü Oluşturulamaz.", "T", "Uyarı")
            CbM_Sube.Focus()
            Return False
        End If
        '================================================================
        If CheckBox1.Checked = True And CheckBox2.Checked = True Then
            ' A protocol may cover all customers or all stock items, but not both at once.
            eyazdll4.MKUTU("Tüm Cari ve Tüm Stok Kartları İçin Protokol Oluşturulamaz.", "T", "Uyarı")
            Return False
        End If
        If CheckBox1.Checked = False Then
            ' Without the all-customers flag, exactly one of a customer group text or a chosen
            ' customer id (held in TB_CID's Tag) is required.
            If TM_CGRUP.Text = "" And Val(TB_CID.Metin.Tag) = 0 Then
                eyazdll4.MKUTU("Lütfen Cari Kartı Veya Grubu Seçiniz.", "T", "Uyarı")
                Return False
            End If
            If TM_CGRUP.Text <> "" And Val(TB_CID.Metin.Tag) <> 0 Then
                eyazdll4.MKUTU("Lütfen Cari Kartı ve Grubu Aynı Anda Seçmeyiniz.", "T", "Uyarı")
                Return False
            End If
        End If

        If CheckBox2.Checked = False Then
            ' Without the all-stock flag, at least one of group level 1, a stock card id or the
            ' group 5 text is needed, and group level 1 and a stock card exclude each other.
            If Val(SGruplar1.G1.SelectedValue) = 0 And Val(TB_SID.Metin.Tag) = 0 Then
                If TextBox81.Text = "" Then
                    eyazdll4.MKUTU("Lütfen Stok Kartı veya Grup Seçiniz", "T", "Uyarı")
                    Return False
                End If
            End If

            If Val(SGruplar1.G1.SelectedValue) <> 0 And Val(TB_SID.Metin.Tag) <> 0 Then
                eyazdll4.MKUTU("Lütfen Stok Kartı ve Stok Gruplarını  Aynı Anda Seçmeyiniz.", "T", "Uyarı")
                Return False
            End If
        End If

        ' These two checks run even when all stock is ticked. For example, group 5 "X" together
        ' with a level 1 group is always rejected.
        If Val(SGruplar1.G1.SelectedValue) <> 0 And TextBox81.Text <> "" Then
            eyazdll4.MKUTU("Stok Hiyerarşik Grupları Ve Grup 5 Aynı Anda Seçilemez", "T", "Uyarı")
            Return False
        End If
        If Val(TB_SID.Metin.Tag) <> 0 And TextBox81.Text <> "" Then
            eyazdll4.MKUTU("Stok Kartı Ve Grup 5 Aynı Anda Seçilemez", "T", "Uyarı")
            Return False
        End If
        Return True
    End Function
    '======================================================================
    Private Function VarmiYokmu(Durum As String) As Boolean

        ' Returns False and shows the first clashing record when a protocol of the same type and
        ' scope already exists; Durum "ESKI" excludes the record being edited.
        Dim Scmt1 As String = ""
        Dim Scmt2 As String = ""
        Dim Scmt3 As String = ""
        Dim Scmt4 As String = ""
        Dim ScmtAna As String = ""
        Dim ScmtGrup As String = ""

        Dim varmi1 As DataTable = New DataTable

        Dim Varmi_Tipi As Integer = 0

        '=== Eski durumlar için mesaj Gösterimi ===========================================================================
        Dim MSJ As String = ""

        Scmt1 = ""
        Scmt1 = "SELECT a_id, a_kod, a_adi, a_btarih, a_starih, a_grup1, a_grup2, a_grup3, a_grup4"
        Scmt1 = Scmt1 & " FROM " & eyazdll4.KUL.tfrm & "stokfiypro"
        ' Every clash query shares this base, limited to protocols of the same type as ComboBox1.
        Scmt1 = Scmt1 & " WHERE (a_tur =N'" & ComboBox1.Text.Replace("'", "''") & "')"

        If CheckBox1.Checked = True Then
            ScmtAna &= " AND ( a_tumcari = 1 ) "
        Else
            ' Both conditions are always added. With group "A" and no card, this gives a_cari_id =
            ' 0 AND a_cgrup = N'A', which matches only records saved the same way.
            ScmtAna = ScmtAna & " AND (a_cari_id =   " & Val(TB_CID.Metin.Tag) & ")"
            ScmtAna = ScmtAna & " AND (a_cgrup   = N'" & TM_CGRUP.Text.Replace("'", "''") & "')"
        End If

        If CheckBox2.Checked = True Then
            ScmtAna &= " AND ( a_tumstok = 1 )"
        Else
            ' Without the all-stock flag, each of group levels 1 to 4 either matches the chosen
            ' text or must be NULL, so the first query finds exact matches only.
            ScmtAna = ScmtAna & " AND (a_stok_id =   " & Val(TB_SID.Metin.Tag) & ")"
            If Val(SGruplar1.G1.SelectedValue) <> 0 Then
                ScmtGrup = ScmtGrup & " AND (a_grup1   = N'" & SGruplar1.G1.Text.Replace("'", "''") & "')"
            Else
                ScmtGrup &= " AND (a_grup1 IS NULL )"
            End If

            If Val(SGruplar1.G2_1.Text) <> 0 Then
                ScmtGrup = ScmtGrup & " AND (a_grup2   = N'" & SGruplar1.G2.Text.Replace("'", "''") & "')"
            Else
                ScmtGrup &= " AND (a_grup2 IS NULL )"
            End If

            If Val(SGruplar1.G3_1.Text) <> 0 Then
                ScmtGrup = ScmtGrup & " AND (a_grup3   = N'" & SGruplar1.G3.Text.Replace("'", "''") & "')"
            Else
                ScmtGrup &= " AND (a_grup3 IS NULL )"
            End If
            If Val(SGruplar1.G4_1.Text) <> 0 Then
                ScmtGrup = ScmtGrup & " AND (a_grup4   = N'" & SGruplar1.G4.Text.Replace("'", "''") & "')"
            Else
                ScmtGrup &= " AND (a_grup4 IS NULL )"
            End If
        End If

        ' The group 5 filter is added whenever its text is set, even with all stock ticked.
        If TextBox81.Text <> "" Then
            ScmtGrup = ScmtGrup & " AND (a_grup5 ='" & TextBox81.Text.Replace("'", "''") & "')"
        End If
        '=== eski durumu için
        If Durum = "ESKI" Then
            ' When editing, the record's own id is excluded so it does not clash with itself. For
            ' example, editing record 42 adds a_id <> 42.
            ScmtAna = ScmtAna & " AND (a_id <>" & Val(KKON.Tag) & " )"
        End If
        Scmt1 = Scmt1 & " " & ScmtAna

        ' Scmt2 holds the base query without group filters, so the level checks below can add
        ' their own. Scmt3 and Scmt4 are copied but never run.
        Scmt2 = Scmt1
        Scmt3 = Scmt1
        Scmt4 = Scmt1

        Scmt1 = Scmt1 & " " & ScmtGrup

        ' First query: a record with exactly the same group levels, or the same stock card or
        ' scope.
        varmi1 = eyazdll4.SQL_TABLO(Scmt1, "T", False, False, False)
        If varmi1.Rows.Count <> 0 Then
            Varmi_Tipi = 1
            GoTo TAMAM
        End If
        '====== grup 4 boş
        ScmtGrup = ""
        ' The four level checks need mutually exclusive fill patterns, so at most one runs and
        ' Scmt2 gets only one group filter. This one runs when all four levels are set and looks
        ' for a record at levels 1 to 3 with no level 4.
        If Val(SGruplar1.G1.SelectedValue) <> 0 And Val(SGruplar1.G2_1.Text) <> 0 And Val(SGruplar1.G3_1.Text) <> 0 And Val(SGruplar1.G4_1.Text) <> 0 Then
            ScmtGrup = ScmtGrup & " AND (a_grup1   = N'" & SGruplar1.G1.Text.Replace("'", "''") & "')"
            ScmtGrup = ScmtGrup & " AND (a_grup2   = N'" & SGruplar1.G2.Text.Replace("'", "''") & "')"
            ScmtGrup = ScmtGrup & " AND (a_grup3   = N'" & SGruplar1.G3.Text.Replace("'", "''") & "')"
            ScmtGrup &= " AND (a_grup4   IS  NULL )"
            Scmt2 = Scmt2 & " " & ScmtGrup
            varmi1 = eyazdll4.SQL_TABLO(Scmt2, "T", False, False, False)
            If varmi1.Rows.Count <> 0 Then
                Varmi_Tipi = 1
                GoTo TAMAM
            End If
        End If

        '=====4 dolu 
        ScmtGrup = ""
        ' Levels 1 to 3 are set and level 4 is empty, so any record under the same level 3 that
        ' also has a level 4 clashes (type 2).
        If Val(SGruplar1.G1.SelectedValue) <> 0 And Val(SGruplar1.G2_1.Text) <> 0 And Val(SGruplar1.G3_1.Text) <> 0 And Val(SGruplar1.G4_1.Text) = 0 Then
            ScmtGrup = ScmtGrup & " AND (a_grup1   = N'" & SGruplar1.G1.Text.Replace("'", "''") & "')"
            ScmtGrup = ScmtGrup & " AND (a_grup2   = N'" & SGruplar1.G2.Text.Replace("'", "''") & "')"
            ScmtGrup = ScmtGrup & " AND (a_grup3   = N'" & SGruplar1.G3.Text.Replace("'", "''") & "')"
            ScmtGrup &= " AND (a_grup4   IS NOT NULL )"
            Scmt2 = Scmt2 & " " & ScmtGrup
            varmi1 = eyazdll4.SQL_TABLO(Scmt2, "T", False, False, False)
            If varmi1.Rows.Count <> 0 Then
                Varmi_Tipi = 2
                GoTo TAMAM
            End If
        End If
        '==== 3 dolu 
        ScmtGrup = ""
        ' Levels 1 and 2 are set, so any record under the same level 2 that also has a level 3
        ' clashes.
        If Val(SGruplar1.G1.SelectedValue) <> 0 And Val(SGruplar1.G2_1.Text) <> 0 And Val(SGruplar1.G3_1.Text) = 0 And Val(SGruplar1.G4_1.Text) = 0 Then
            ScmtGrup = ScmtGrup & " AND (a_grup1   = N'" & SGruplar1.G1.Text.Replace("'", "''") & "')"
            ScmtGrup = ScmtGrup & " AND (a_grup2   = N'" & SGruplar1.G2.Text.Replace("'", "''") & "')"
            ScmtGrup &= " AND (a_grup3   IS NOT NULL )"
            Scmt2 = Scmt2 & " " & ScmtGrup
            varmi1 = eyazdll4.SQL_TABLO(Scmt2, "T", False, False, False)
            If varmi1.Rows.Count <> 0 Then
                Varmi_Tipi = 1
                GoTo TAMAM
            End If

        End If

        '==== 2 dolu 
        ScmtGrup = ""
        ' Only level 1 is set, so any record under it that also has a level 2 clashes. These level
        ' queries carry no group 5 filter.
        If Val(SGruplar1.G1.SelectedValue) <> 0 And Val(SGruplar1.G2_1.Text) = 0 And Val(SGruplar1.G3_1.Text) = 0 And Val(SGruplar1.G4_1.Text) = 0 Then
            ScmtGrup = ScmtGrup & " AND (a_grup1   = N'" & SGruplar1.G1.Text.Replace("'", "''") & "')"
            ScmtGrup &= " AND (a_grup2   IS NOT NULL )"
            Scmt2 = Scmt2 & " " & ScmtGrup
            varmi1 = eyazdll4.SQL_TABLO(Scmt2, "T", False, False, False)
            If varmi1.Rows.Count <> 0 Then
                Varmi_Tipi = 1
                GoTo TAMAM
            End If

        End If

TAMAM:
        ' Any nonzero type gives the same warning. The details come from the first row of the last
        ' query run, which is the one that found the clash.
        If Varmi_Tipi <> 0 Then
            '== mesaj göster
            MSJ = "Kodu  : " & eyazdll4.NULA(varmi1, 0, "a_kod") & vbCrLf &
               "Adı   : " & eyazdll4.NULA(varmi1, 0, "a_adi") & vbCrLf &
               "BsTar : " & eyazdll4.NULA(varmi1, 0, "a_btarih") & vbCrLf &
               "BtTar : " & eyazdll4.NULA(varmi1, 0, "a_starih")
            MSJ = MSJ & vbCrLf & "Protokol Kaydı Çakışmaktadır"
            MSJ = MSJ & vbCrLf & eyazdll4.NULA(varmi1, 0, "a_grup1") & " --> "
            MSJ = MSJ & vbCrLf & eyazdll4.NULA(varmi1, 0, "a_grup2") & " --> "
            MSJ = MSJ & vbCrLf & eyazdll4.NULA(varmi1, 0, "a_grup3") & " --> "
            MSJ = MSJ & vbCrLf & eyazdll4.NULA(varmi1, 0, "a_grup4")
            MSJ = MSJ & vbCrLf & "Kaydı Uyuşmamaktadır"
            eyazdll4.MKUTU(MSJ, "T", "Uyarı")
            Return False
        End If


        ' Reached only when no query returned a row.
        Return True

    End Function

End Class
