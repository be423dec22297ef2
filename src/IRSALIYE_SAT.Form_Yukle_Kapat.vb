' Runs the form that lists and edits "Satış İrsaliyeleri" (sales waybill) documents. On load it
' builds the document list grid DGV1 and the line grid DGV2, reads the saved date filters, and
' fills the filter and output dropdowns. It then applies language and user permissions. Button3
' switches the form into new-entry mode by showing GroupBox1 and the FTUR document type label.
' FormClosing uses FTUR's visibility as its sign that an entry is still open and turns a close
' request into a click on Button8.
Imports eyaz
Imports eyaz.eyazdll4
Imports stok_fis
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base.ColumnFilterInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports EComm
Imports DevExpress.XtraPrinting
Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The window cannot close while FTUR is visible: the close is cancelled and Button8 is clicked
    ''' instead. U_YONET.CIKART is called with the form title only when FTUR is hidden.
    ''' </summary>
    Private Sub IRSALIYE_SAT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If FTUR.Visible = True Then
            e.Cancel = True
            Button8.PerformClick()
            Exit Sub
        End If
        U_YONET.CIKART("Satış İrsaliyeleri")
    End Sub

    Private Sub IRSALIYE_SAT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

    End Sub

    ''' <summary>
    ''' Load sets up DGV1 before DGV2, then the filters and dropdowns, and leaves language and
    ''' permissions for last. That way Lisan_Yukle and KULLANICI_DE_YETKI act on controls that
    ''' already exist and are filled.
    ''' </summary>
    Private Sub STOK_ISLEM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim X_M As String = ""
        Location = New Point(0, 0)
        ' BASAMAK falls back to 14 when parameter "059" is empty. Otherwise it takes Val of the
        ' text, so "6" gives 6 and a non-numeric value such as "x" gives 0.
        If Parametre(-1, "059") = "" Then
            Me.BASAMAK = 14
        Else
            Me.BASAMAK = Val(Parametre(-1, "059"))
        End If
        Grid1_Yukle()
        Dim XF As New Font("Arial", 8, FontStyle.Bold)
        ' Each call adds a DGV1 column at the position given by its second argument (0 to 18) and
        ' binds it to the named field. "T" columns show text; "CH" columns show a check box.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, , "dd.MM.yyyy", , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 5, "Ch.Kodu", "c_kod", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 6, "Ch.Adı", "c_adi", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 7, "Açıklama", "a_ack", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 8, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("CH", 9, "Onay", "a_kesin", 60, 20, , , 32, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("CH", 10, "Onay", "a_onay", 60, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 11, "Şube Adı", "a_subeadi", 150, 200, , , Nothing, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 12, "Faturalanmayan Satır", "FSIZ", 100, 20, , , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 13, "Faturalanan Satır", "FLI", 100, 20, , , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 14, "İrsaliye Ch.Adı", "a_fcari", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 15, "İrsaliye Ch.Adres1", "a_fadres1", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 16, "İrsaliye Ch.Adres2", "a_fadres2", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 17, "İrsaliye Ch.VD", "a_fvda", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        DGV1.X_Kolon_Ekle("T", 18, "İrsaliye Ch.VNo", "a_fvno", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, XF)
        ' The DevExpress unbound expression shows a_onay as checked only when a_kesin equals
        ' exactly 1. For example, a_kesin 1 gives True, while 0 or 2 gives False.
        DGV1.GridView1.Columns("a_onay").UnboundExpression = "Iif([a_kesin]==1, True , False)"
        ' X_Tasarim_Yukle runs only after all nineteen columns and the unbound expression are
        ' defined.
        DGV1.X_Tasarim_Yukle()
        Dim KFONT As Font, XINDIR As Boolean

        KFONT = New Font("Arial", 8, FontStyle.Bold)
        ' DGV2 gets its columns through an IZGARA2 helper, at positions 0 to 35. Each call passes
        ' the grid explicitly as its first argument.
        Dim D2 As New IZGARA2
        D2.Kolon_Ekle(DGV2, "T", 0, "Türü", "a_tur", 0, 10, , , , False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 1, "Id", "a_id", 0, 10, , , , False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 2, "Sıra", "a_sira", 0, 10, , , , False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 3, "Sıra No", "a_sirano", 0, 10, , , , False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 4, "Tarih", "tarih", 100, 20, , "dd.MM.yyyy", , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 5, "Stok Kodu", "skod", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 6, "Stok Adı", "sadi", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 7, "Miktar", "miktar", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 8, "Kapanan", "kapanan", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 9, "Kalan", "kalan", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 10, "Cari Kodu", "ckod", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 11, "Cari Adı", "cadi", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 12, "Yazar", "yazar", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 13, "Yayın Evi", "yayinevi", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 14, "Telefon", "a_tel", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 15, "Açıklama", "a_ack", 150, 200, , , Nothing, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 16, "Fiyat", "a_brmfiy", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 17, "Kdv%", "a_kdv", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 18, "İsk%", "a_isk", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 19, "Belge No", "a_bno", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 20, "İsk1%", "a_isk1", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 21, "İsk2%", "a_isk2", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 22, "İsk3%", "a_isk3", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 23, "İsk4%", "a_isk4", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 24, "İsk5%", "a_isk5", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 25, "Depo Adı", "a_ambar_adi", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 26, "Depo ID", "a_ambar_id", 100, 20, "0", , 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 27, "Rez Depo ID", "a_cambar_id", 100, 20, "0", , 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 28, "Doviz Tur", "a_did", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 29, "Doviz Kur", "a_dkur", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 30, "Tutar", "a_tutar", 100, 20, "0", , 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        ' KURGUNCEL is the only check box column in DGV2; every other DGV2 column is text.
        D2.Kolon_Ekle(DGV2, "CH", 31, "Kur Güncelle", "KURGUNCEL", 50, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 32, "İ.Birimi", "a_sbrm", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 33, "İ.B. Çarpanı", "a_sbrmcrp", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 34, "İ.B. Fiyatı", "a_sbrmfiy", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        D2.Kolon_Ekle(DGV2, "T", 35, "RefTur", "a_reftur", 80, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, KFONT)
        ' KOLON_OKU is called only after every DGV2 column has been added, so it sees all 36 of
        ' them.
        KOLON_OKU("DGV2", DGV2, Me)
        ' The two date filter boxes are read back by slot 1 and slot 2, keyed by this form's Name.
        TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = TARIH_FILTE_OKU(2, Me.Name)
        ' Each dropdown is cleared before it is filled, so running Load again cannot duplicate
        ' entries. Index 0 is selected as the default.
        ComboBox3.Items.Clear() : ComboBox3.Items.Add(XL_Tumu) : ComboBox3.Items.Add(XL_ONAYLI) : ComboBox3.Items.Add(XL_ONAYSIZ) : ComboBox3.SelectedIndex = 0
        ' The output choices are passed through Sozlukde_Bul with L_LISAN, so the item text
        ' follows the current language. Later code that sets ComboBox4.Text has to use the
        ' translated text.
        ComboBox4.Items.Clear() : ComboBox4.Items.Add(Sozlukde_Bul("Yazıcı", L_LISAN)) : ComboBox4.Items.Add(Sozlukde_Bul("Ekran", L_LISAN)) : ComboBox4.Items.Add(Sozlukde_Bul("Grafik", L_LISAN)) : ComboBox4.Items.Add(Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN)) : ComboBox4.SelectedIndex = 0
        ComboBox5.Items.Clear() : ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN)) : ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN)) : ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN)) : ComboBox5.SelectedIndex = 0
        ComboBox6.Items.Clear() : ComboBox6.Items.Add(XL_Tumu)
        ComboBox6.Items.Add(Sozlukde_Bul("Faturası Kesilenler", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Faturası Kesilmeyenler", L_LISAN)) : ComboBox6.SelectedIndex = 0
        tur_doldur(ComboBox2)
        dov_doldur(ComboBox7)
        depo_doldur()
        Personel_doldur()
        ' The branch list is filled for the current user code (Val of KUL.KOD) and also updates
        ' CB_IS_SUBE.
        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        Lisan_Yukle("T-SET", Me)
        Menuleri_Cevir(ContextMenu1)
        Menuleri_Cevir(ContextMenu3)
        KULLANICI_DE_YETKI()
    End Sub

    ''' <summary>
    ''' In a single-line If, every statement joined by ":" belongs to the If. So the A_FTARIH dialog
    ''' is created and shown only on F3. KeyDown_DATE still runs for every key, F3 included.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then Dim frm As New A_FTARIH : frm.Form_Adi = Me.Name : frm.ShowDialog()
        KeyDown_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves focus on to TextBox2 and marks the key handled. KeyPress_DATE is still
        ' called afterwards and receives e with Handled already True.
        If e.KeyChar = ChrW(Keys.Enter) Then TextBox2.Focus() : e.Handled = True
        KeyPress_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        ' Same F3 behaviour as TextBox1. Both boxes open the dialog with the same Form_Adi.
        If e.KeyCode = Keys.F3 Then Dim frm As New A_FTARIH : frm.Form_Adi = Me.Name : frm.ShowDialog()
        KeyDown_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter moves on from the end date to TextBox14, which continues the keyboard path
        ' TextBox1 → TextBox2 → TextBox14.
        If e.KeyChar = ChrW(Keys.Enter) Then TextBox14.Focus() : e.Handled = True
        KeyPress_DATE(TextBox2, e)
    End Sub

    ''' <summary>
    ''' Starts a new document. It refuses when ComboBox2 has no document types, because FTUR takes
    ''' both its text and its Tag from the selected type.
    ''' </summary>
    Public Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ComboBox2.Items.Count <= 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            Exit Sub
        End If
        ' KKON shows the new-record caption in green while the edit group replaces the list group.
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ' yeni_belge runs before FTUR is set, so the type label is filled after that call returns.
        yeni_belge("Button3")
        FTUR.Text = ComboBox2.Text
        ' FTUR.Tag keeps the trimmed SelectedValue of the chosen type, while FTUR.Text keeps its
        ' display text.
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        TextBox20.Enabled = True
        TextBox19.Enabled = True
        Button14.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True
        TextBox7.ReadOnly = False
        Button10.Enabled = True
        BFis_Kaydet.Enabled = True
        ' The second tab page (index 1) is shown for the entry.
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        CB_IS_SUBE.Enabled = True
        ' The new document's branch starts as the user's own branch (KUL.ID_SUBE).
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        stok_fisi(-1, -1)
        Dim kl As New Kul_Param
        ' A saved "SATIRS_Yazdir" user parameter overrides the output choice set in Load. Any
        ' exception while assigning it is swallowed, so the earlier selection stays in place.
        If kl.Bul(Val(KUL.KOD), "SATIRS_Yazdir") = True Then
            Try
                ComboBox4.Text = kl.Veri.a_4sdeger
            Catch ex As Exception
            End Try
        End If

        ' Permissions are applied again after the controls above were enabled, so whatever
        ' KULLANICI_DE_YETKI sets wins over those Enabled and ReadOnly assignments.
        KULLANICI_DE_YETKI()
        TextBox7.Focus()
        Button10.PerformClick()
        Button10.PerformClick()
        TextBox8.Focus()
    End Sub

End Class
