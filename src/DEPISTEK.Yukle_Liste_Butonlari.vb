' Drives the list and entry screens for depot transfer request documents, stored in the depistmas
' (header) and depistdet (line) tables. The load handler fills the filter combos, defines the DGV1
' header list and DGV2 grid columns, and sets default dates. The other handlers start a new
' document, open the selected one for editing, assign a document number, return to the list and
' delete a document. They share state through controls. KKON.Text equal to X_YENI_KAYIT marks
' new-record mode, FTUR.Tag holds the document type id and K_ID.Text holds the record id.
' TabControl1.Tag is "1" only while the code itself switches tabs.
Imports eyaz
Imports eyaz.eyazdll4
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid

Partial Public Class DEPISTEK
    Inherits System.Windows.Forms.Form

    Private Sub STOK_ISLEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Location = New Point(0, 0)
        TbTarih1.TextBox1.Text = Now.ToShortDateString
        TbTarih2.TextBox1.Text = Now.ToShortDateString

        ComboBox21.Items.Clear()
        ' ComboBox21 gets "Alınan" only with MenuItem12 rights and "Verilen" only with MenuItem361
        ' rights. With neither, it stays empty and no index is selected. With both, index 0 stays
        ' on the first entry added.
        If Menuye_Yetkili_mi("MenuItem12", Val(eyazdll4.KUL.KOD)) = True Then
            ComboBox21.Items.Add(eyazdll4.Sozlukde_Bul("Alınan", L_LISAN))
            ComboBox21.SelectedIndex = 0
        End If
        If Menuye_Yetkili_mi("MenuItem361", Val(eyazdll4.KUL.KOD)) = True Then
            ComboBox21.Items.Add(eyazdll4.Sozlukde_Bul("Verilen", L_LISAN))
            ComboBox21.SelectedIndex = 0
        End If

        Grid4_Yukle()
        Grid1_Yukle()
        Grid2_Yukle()

        CARI.T_BASLIK.Text = eyazdll4.Sozlukde_Bul("Cari Hesap", L_LISAN)
        CARI.T_BASLIK.Tag = "CARI_Y"


        Dim MF10 As New Font("Arial", 8, FontStyle.Bold)
        Dim XC As New eyazdll4.IZGARA2




        ' Columns with width 0 and False flags hold the ids (record, depots, branch). Button4 and
        ' Button5 read a_id, a_kulonay and a_yononay back from DGV1 by these names, so renaming
        ' them breaks both handlers.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 1, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 2, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 3, "Kayıt Tarihi", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 4, "Sevk Tarihi", "a_starih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 5, "Çıkış Depo Id", "a_cdepo_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 6, "Giriş Depo Id", "a_gdepo_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 7, "Giriş Depo Adı", "GDADI", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 8, "Çıkış Depo Adı", "CDADI", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 9, "Şube Id", "a_sube_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 10, "Şube Adı", "SADI", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 11, "Fiş Açıklaması", "a_ack", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)

        DGV1.X_Kolon_Ekle("CH", 12, "K.Onay", "a_kulonay", 60, 20, "", "", 32, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("CH", 13, "Y.Onay", "a_yononay", 60, 20, "", "", 32, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("T", 14, "Tutar", "a_tutar", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        ' a_onay and a_onay2 take their values from the unbound expressions below. Each is checked
        ' only when the matching stored field equals 1, so a_kulonay = 1 shows a tick and 0 shows
        ' none.
        DGV1.X_Kolon_Ekle("CH", 15, "K.Onay", "a_onay", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)
        DGV1.X_Kolon_Ekle("CH", 16, "Y.Onay", "a_onay2", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10)

        DGV1.GridView1.Columns("a_onay").UnboundExpression = "Iif([a_kulonay]==1, True , False)"
        DGV1.GridView1.Columns("a_onay2").UnboundExpression = "Iif([a_yononay]==1, True , False)"
        ' X_Tasarim_Yukle runs after every column and unbound expression is defined.
        DGV1.X_Tasarim_Yukle()

        Dim MF10x As New Font("Arial", 8, FontStyle.Bold)
        Dim XCx As New eyazdll4.IZGARA2

        ' DGV2's columns go through a separate IZGARA2 instance's Kolon_Ekle, with the grid passed
        ' in, unlike DGV1's own X_Kolon_Ekle.
        XCx.Kolon_Ekle(DGV2, "T", 0, "Stok Id", "a_stok_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, MF10x)
        XCx.Kolon_Ekle(DGV2, "T", 1, "Tekrar Adet", "Adet", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10x)
        XCx.Kolon_Ekle(DGV2, "T", 2, "Stok Kodu", "a_kod", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10x)
        XCx.Kolon_Ekle(DGV2, "T", 3, "Stok Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, MF10x)


        ' ComboBox3 and ComboBox6 get the same three entries (all, approved, unapproved), each
        ' starting at index 0.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(eyazdll4.XL_Tumu)
        ComboBox3.Items.Add(eyazdll4.XL_ONAYLI)
        ComboBox3.Items.Add(eyazdll4.XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0

        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(eyazdll4.XL_Tumu)
        ComboBox6.Items.Add(eyazdll4.XL_ONAYLI)
        ComboBox6.Items.Add(eyazdll4.XL_ONAYSIZ)
        ComboBox6.SelectedIndex = 0

        ComboBox8.Items.Clear()
        ComboBox8.Items.Add(eyazdll4.Sozlukde_Bul("Grafik Özel", L_LISAN)) '0 grafik özel
        ComboBox8.Items.Add(eyazdll4.Sozlukde_Bul("Grafik", L_LISAN)) '1

        ComboBox8.SelectedIndex = 0


        ' ComboBox1_SelectedIndexChanged copies its index straight into ComboBox2. Both must
        ' therefore be filled by tur_doldur in the same order, or the mirrored index would point
        ' at a different type.
        tur_doldur(ComboBox2)
        tur_doldur(ComboBox1)


        depo_doldur()
        SUBE_doldur()

        TbTarih3.ENT_GIT = TbTarih4
        TbTarih4.ENT_GIT = GG_Combo

        ' "0" is the resting value of TabControl1.Tag. Button3 and Button8 set it to "1" only
        ' around their own SelectedIndex changes.
        TabControl1.Tag = "0"

        Lisan_Yukle("T-SET", Me)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' A new document needs a type from ComboBox2. With an empty list the user is warned and
        ' nothing else changes.
        If ComboBox2.Items.Count <= 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")

            TbTarih1.Focus()
            Exit Sub
        End If


        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        Button7.Enabled = True
        GroupBox1.Visible = True
        GroupBox2.Visible = False


        ' Passing "Button3" makes Yenile skip the clear-screen confirmation that only "Button11"
        ' triggers. FTUR is filled after the reset, so the reset cannot overwrite the chosen type.
        Yenile("Button3")

        FTUR.Text = ComboBox2.Text
        ' FTUR.Tag keeps the selected type id. Button10 uses it for numbering, and Button8,
        ' Button13 and Yenile pass it on.
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        stok_fisi(-1, -1)


        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        BFis_Kaydet.Enabled = True


        ' The tag is raised to "1" only for the duration of this programmatic switch to the entry
        ' tab, then restored.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"

        TextBox7.Focus()

    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Warns when leaving an existing document (not in new mode) while Button7 is still
        ' enabled. Answering XL_Hayir cancels the return to the list.
        If KKON.Text <> X_YENI_KAYIT And Button7.Enabled = True Then
            Dim MCE As String
            MCE = SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE")
            If MCE = XL_Hayir Then Exit Sub
        End If

        ' In new mode a non-zero K_ID means Button10 already assigned a number. Leaving at that
        ' point asks for confirmation first.
        If KKON.Text = X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            Dim MCE As String
            MCE = SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE")
            If MCE = XL_Hayir Then Exit Sub
        End If


        ' Passes the same "DEPISTEK" key with type and id in the shape that Belge_Kilitli_mi
        ' checks in Button5.
        Belge_Ac("DEPISTEK", Val(FTUR.Tag), Val(K_ID.Text), 0)

        tablo2.Clear()


        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"
        GroupBox1.Visible = False

        GroupBox2.Visible = True
        Button7.Enabled = True


        ' Calls Button2's handler directly, as Button5 does after a delete, so the list is
        ' reloaded before toplam_bul runs.
        Button2_Click(sender, e)
        Try

        Catch ex As Exception

        End Try
        toplam_bul()

        DGV1.Focus()
    End Sub

    ''' <summary>
    ''' Opens the selected row for editing. If there is no current cell, reading the row throws and
    ''' the user is warned instead. The local K_ID hides the form's K_ID control inside this method.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim A_KULONAY As Int64
        Dim A_YONONAY As Int64
        Dim K_ID As Int64
        A_KULONAY = 0
        A_YONONAY = 0

        Try
            K_ID = Val(Trim(CStr(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value)))
            A_KULONAY = Val(Trim(CStr(DGV1.Item("a_kulonay", DGV1.CurrentCell.RowIndex).Value)))
            A_YONONAY = Val(Trim(CStr(DGV1.Item("a_yononay", DGV1.CurrentCell.RowIndex).Value)))

        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TbTarih1.Focus()
            Exit Sub
        End Try

        ' A non-zero a_kulonay makes the line grid read-only but still continues to editing.
        ' Yenile sets it back to editable.
        If A_KULONAY <> 0 Then

            XGrid2.GridView1.OptionsBehavior.Editable = False
        Else
            XGrid2.GridView1.OptionsBehavior.Editable = True
        End If

        ' A non-zero a_yononay stops here without any message. For example, a_kulonay = 1 with
        ' a_yononay = 0 opens the document with read-only lines, while a_yononay = 1 opens
        ' nothing.
        If A_YONONAY <> 0 Then

            Exit Sub
        End If


        belge_duzelt()

        BFis_Kaydet.Enabled = True

    End Sub

    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        U_YONET.CIKART("Sipariş Takibi")
        Button6.Tag = "1"
        ' The tag is set to "1" before the form is disposed.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Numbers the document only when TextBox7 is blank. Otherwise it just moves focus to TextBox8.
    ''' F5 in TextBox7 also lands here.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim TUR_ID As Int64

        TUR_ID = Val(FTUR.Tag)

        If Trim(TextBox7.Text) = "" Then
            TextBox7.Text = TSAY.MAX_FIS_DIST(TUR_ID, 0)

            ' K_ID receives the unpadded number before TextBox7 is padded. For example, "457"
            ' leaves K_ID.Text = "457" and TextBox7 = "0000000457". A number of ten or more
            ' characters is left as it is.
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
            If TextBox7.Text.Length < 10 Then
                TextBox7.Text = New String("0"c, 10 - TextBox7.Text.Length) & TextBox7.Text
            End If
        Else
            TextBox8.Focus()
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Yenile("Button11")

    End Sub
    ''' <summary>
    ''' Resets the entry panel to a blank new document. Only the "Button11" caller, and only while
    ''' already in new mode, asks before clearing. Every other call clears without asking.
    ''' </summary>
    Private Sub Yenile(ByVal Yer As String)
        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                Dim MCE As String
                MCE = MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı")
                If MCE = XL_Hayir Then Exit Sub
            End If
        End If

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        ' Must run before K_ID is cleared below. Otherwise Val("") would pass 0 instead of the
        ' current record id.
        Belge_Ac("DEPISTEK", Val(FTUR.Tag), Val(K_ID.Text), 0)
        TextBox7.Text = ""
        TextBox7.Tag = ""

        TextBox8.Text = ""

        TextBox9.Text = ""
        K_ID.Text = ""
        K_ID.Tag = ""
        BFis_Kaydet.Text = XL_ONAYLA



        GG_Combo.Enabled = True
        CC_Combo.Enabled = True

        SS_Combo.Enabled = True


        TextBox9.Enabled = True
        TbTarih3.Enabled = True
        TbTarih4.Enabled = True

        ' If any combo is empty, setting index 0 throws and the exception is swallowed. The combos
        ' after the failing one keep their old selection, while the rest of the reset still runs.
        Try
            GG_Combo.SelectedIndex = 0
            CC_Combo.SelectedIndex = 0
            SS_Combo.SelectedIndex = 0
        Catch ex As Exception

        End Try

        ComboBox2.Enabled = True
        TextBox7.Enabled = True
        Button10.Enabled = True


        TextBox7.Enabled = True
        Button10.Enabled = True

        TbTarih3.TextBox1.Text = TTAR.TARIH
        TbTarih4.TextBox1.Text = TTAR.TARIH()


        GroupBox5.Visible = False
        GroupBox7.Visible = False


        Label5.Text = ""


        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True

        ' The focused column is set to a_kod before the grid is reloaded by stok_fisi(-1, -1).
        XGrid2.GridView1.FocusedColumn = XGrid2.GridView1.Columns("a_kod")

        stok_fisi(-1, -1)

        ' Undoes the read-only state that Button4 sets for documents with a_kulonay set.
        XGrid2.GridView1.OptionsBehavior.Editable = True

        TextBox7.Focus()

    End Sub

    ''' <summary>
    ''' Deletes the selected document. The checks run in order: delete rights, a selected row, no
    ''' lock held elsewhere, not approved, still present in the database, then user confirmation.
    ''' Only after all six pass are the log, detail rows, header and notes removed.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim NCM_SQL As String = ""
        Dim NCM_TABLO As New DataTable
        Dim a_id As String = ""
        Dim a_tur As String = ""

        Dim a_kulonay As Int64
        Dim a_yonontay As Int64

        ' Fixed type "89" is used for the lock check, the delete log and the nots cleanup.
        a_tur = "89"

        If Kayit_Silebilirmi(Me) = False Then
            TbTarih1.Focus()
            Exit Sub
        End If

        Try
            ' a_id holds the numeric string produced by Val. For example, a cell value of 125
            ' gives "125", which is concatenated into the SQL below.
            a_id = Val(Trim(CStr(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value)))
            a_kulonay = Val(Trim(CStr(DGV1.Item("a_kulonay", DGV1.CurrentCell.RowIndex).Value)))

        Catch ex2 As Exception
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try


        If Belge_Kilitli_mi("DEPISTEK", Val(a_tur), Val(a_id), 0) = True Then
            SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T")
            TbTarih1.Focus()
            Exit Sub
        End If


        ' Only the first approval flag (a_kulonay) blocks deletion here. a_yononay is not read.
        If a_kulonay <> 0 Then
            SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız.", "T")
            TbTarih1.Focus()
            Exit Sub
        End If


        NCM_SQL = ""
        NCM_SQL = "SELECT a_id"
        NCM_SQL = NCM_SQL & " FROM " & KUL.tper & "depistmas"
        NCM_SQL = NCM_SQL & " WHERE(a_id = " & a_id & ")"
        ' Re-queries the header because the grid may show a row that another user has already
        ' removed.
        NCM_TABLO = SQL_TABLO(NCM_SQL, "T", False, False, False)

        If NCM_TABLO.Rows.Count = 0 Then
            SORU("Uyarı", "Silinmek istenilen kayıt bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T")
            TbTarih1.Focus()
            Exit Sub
        End If
        Dim MCE As String
        MCE = SORU("Dikkat", "Depo Transfer İstek Kaydını silmek istiyormusunuz ? ", "HE")
        If MCE = XL_Hayir Then
            TbTarih1.Focus()
            Exit Sub
        End If

        Dim K_ACIKLAMA2 As String = ""


        ' The log text is built from the still-selected grid row. It must be built before
        ' Button2_Click reloads the list at the end.
        K_ACIKLAMA2 = ""
        K_ACIKLAMA2 = K_ACIKLAMA2 & "Tür Adı       : Depo Transfer İstek Fişi" & vbCrLf
        K_ACIKLAMA2 = K_ACIKLAMA2 & "Kayıt Id      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id") & vbCrLf
        K_ACIKLAMA2 = K_ACIKLAMA2 & "İşlem No      : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod") & vbCrLf
        K_ACIKLAMA2 = K_ACIKLAMA2 & "Belge Nosu    : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno") & vbCrLf
        K_ACIKLAMA2 = K_ACIKLAMA2 & "İşlem Tarihi  : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tarih") & vbCrLf
        K_ACIKLAMA2 = K_ACIKLAMA2 & "Sevk Tarihi   : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_starih") & vbCrLf
        K_ACIKLAMA2 = K_ACIKLAMA2 & " * Gen Toplam : " & NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tutar") & vbCrLf

        Sil_Log("Depo İstek Fişleri", "Silindi", Val(a_tur), Val(a_id), NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod"), NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_bno"), "Sipariş Fişi", K_ACIKLAMA2)


        ' Detail rows are deleted first, then the header row, then the nots rows with the same id
        ' and type 89.
        NCM_SQL = "DELETE FROM " & KUL.tper & "depistdet"
        NCM_SQL = NCM_SQL & " WHERE  a_id = " & Val(a_id) & ""
        SQL_KOS(NCM_SQL)


        NCM_SQL = "DELETE FROM " & KUL.tper & "depistmas"
        NCM_SQL = NCM_SQL & " WHERE a_id = " & Val(a_id)
        SQL_KOS(NCM_SQL)

        NCM_SQL = "DELETE FROM " & KUL.tper & "nots"
        NCM_SQL = NCM_SQL & " WHERE a_tur = " & Val(a_tur) & " AND a_id = " & Val(a_id)
        SQL_KOS(NCM_SQL)

        Button2_Click(sender, e)


    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Enter moves focus from TextBox7 to Button10. Setting e.Handled keeps the Enter character
        ' out of the box, as in the other KeyPress handlers.
        If e.KeyChar = ChrW(13) Then

            Button10.Focus()
            e.Handled = True
        End If
    End Sub


    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Enter in TextBox8 moves to TbTarih3.
            TbTarih3.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Enter in TextBox9 moves to the line grid XGrid2.
            XGrid2.Focus()

            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Keeps ComboBox2 on the same index as ComboBox1 so both show the same type.
        ComboBox2.SelectedIndex = ComboBox1.SelectedIndex
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress

        ' The filter fields form an Enter chain: ComboBox1 to TextBox4, TextBox4 to TextBox11, and
        ' TextBox11 to Button2.
        If e.KeyChar = ChrW(13) Then
            TextBox4.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = ChrW(13) Then

            TextBox11.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged


    End Sub

    Private Sub TextBox11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = ChrW(13) Then

            Button2.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim TPS As Integer = 0

        ' A disabled Button7 marks the document as final, so line deletion is refused.
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' T_kalem_sil is called with the index of each row that is selected when the loop reaches
        ' it. The lines are then reloaded from the current type and id before the totals are
        ' recalculated.
        For TPS = 0 To XGrid2.RowCount - 1

            If XGrid2.Rows(TPS).Selected = True Then
                T_kalem_sil(TPS)
            End If
        Next

        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

        ' belge_toplam runs both before and after T_TOPLAM_HESAPLA.
        belge_toplam()

        XGrid2.Focus()
        T_TOPLAM_HESAPLA()
        belge_toplam()


    End Sub

    Private Sub SFATURA_SAT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
        End If
    End Sub

End Class
