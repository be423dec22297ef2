' Lists stock receipt vouchers (rows with a_gc = N'G') and lets the user start a new one or open
' an existing one for editing on a second tab page. Load sets the saved date filter, builds the
' columns of the voucher grid DGV1 and the line grid DG2, and fills the lookup and option lists.
' From DGV1, Button4 reads the selected voucher's type and id and refuses records from other
' modules or from stock-count adjustments. It then fills the header fields and passes the type and
' id to stok_fisi. Button3 and Button4 write KKON.Text to mark a new or an existing voucher, and
' Button8 reads it before it goes back to the list.
Partial Public Class STOK_ISLEM_G
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button8 hides this group when it returns to the list.
    ''' </summary>
    Friend WithEvents GB3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Output choices filled in Load. Index 0 is selected by default.
    ''' </summary>
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Button4 shows the selected voucher's a_tuttop total here.
    ''' </summary>
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' Same three output choices as ComboBox13, plus a fourth for square barcodes.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Voucher list grid. Button4 reads a_tur, a_id and a_bno by column name from its current row.
    ''' </summary>
    Friend WithEvents DGV1 As eyaz.XGrid
    ''' <summary>
    ''' Line grid of the open voucher. Its columns are built in Load.
    ''' </summary>
    Friend WithEvents DG2 As eyaz.XGrid
    ''' <summary>
    ''' Filled by genel.CbM_Sube_Doldur in Load, together with CB_IS_SUBE.
    ''' </summary>
    Friend WithEvents CbM_Sube As eyaz.CbMs
    ''' <summary>
    ''' Holds the voucher's branch. Button3 sets it to the user's branch id and Button4 sets it to
    ''' the voucher's a_sube_id, both through SelectedValue.
    ''' </summary>
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Item 0 is empty. Every later item holds a masmer name followed by its a_id.
    ''' </summary>
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Price choices. Index 0 is a prompt, and the price entries follow it in number order.
    ''' </summary>
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Action choices filled in Load. Index 0 is selected by default.
    ''' </summary>
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The order of steps matters: each grid gets all its columns before X_Tasarim_Yukle is called
    ''' on it, and Lisan_Yukle runs last, after every list has its items.
    ''' </summary>
    Private Sub STOK_ISLEM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQL As String
        Dim TBL As New DataTable
        Dim i As Integer = 0
        '-------------------------------------------------
        Me.Location = New Point(0, 0)
        ' Both dates are read from a filter stored under this form's Name, the same key that the
        ' F3 dialog receives as Form_Adi.
        TextBox1.Text = eyaz.eyazdll4.TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = eyaz.eyazdll4.TARIH_FILTE_OKU(2, Me.Name)
        '-------------------------------------------------
        Dim ft As New Font("Arial", 8, FontStyle.Bold)
        ' The a_tur and a_id columns are zero width but must stay, because Button4 reads both by
        ' column name from the selected row.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        ' The second argument is the column's position. It matches the order of the calls.
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 2, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 3, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 4, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 5, "Evrak Açıklaması", "a_ack", 20, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        ' This format puts group separators on the integer part and always shows at least two
        ' decimals. For example, 1234.5 shows as 1,234.50, using the separators of the current
        ' culture.
        DGV1.X_Kolon_Ekle("T", 6, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 7, "Şube Adı", "a_subeadi", 150, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Tasarim_Yukle()
        '-------------------------------------------------
        Dim ft12 As New Font("Arial", 8, FontStyle.Bold)
        ' The first four line columns are zero width and carry bookkeeping values: an empty
        ' column, the selection flag, the row order and the stock id.
        DG2.X_Kolon_Ekle("T", 0, " ", "bos", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 1, "Seç", "sec", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 2, "Sıra", "sira", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 3, "Stok Id", "sid", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 4, "Stk.Kodu", "skod", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 5, "Stk.Adi", "sadi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 6, "İ.Miktar", "sbrmmik", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 60, 12, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 8, "Çarpan", "sbrmcarp", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        ' Because the integer part of this format is all # placeholders, 0.5 shows as .50 with no
        ' leading digit, and 12.5 shows as 12.50.
        DG2.X_Kolon_Ekle("T", 9, "İ.Fiyat", "sbrmfiy", 80, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 10, "Miktar", "smik", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 11, "Açıklama", "sack", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Kolon_Ekle("T", 12, "Fiyat", "sfiy", 80, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        ' The position jumps from 12 to 14, so no column is added at position 13.
        DG2.X_Kolon_Ekle("T", 14, "Tutar", "stut", 100, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft12)
        DG2.X_Tasarim_Yukle()
        '-------------------------------------------------
        tur_doldur(ComboBox1)
        tur_doldur(ComboBox2)
        ' Val turns the user's code text into a number. Text that does not start with digits gives
        ' 0.
        genel.CbM_Sube_Doldur(CbM_Sube, Val(eyaz.eyazdll4.KUL.KOD), True, CB_IS_SUBE, True)
        '-------------------------------------------------------
        ComboBox13.Items.Clear()
        ComboBox13.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Yazıcı", eyaz.eyazdll4.L_LISAN))
        ComboBox13.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Ekran", eyaz.eyazdll4.L_LISAN))
        ComboBox13.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Grafik", eyaz.eyazdll4.L_LISAN))
        ComboBox13.SelectedIndex = 0
        '---------------------------------------
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Yazıcı", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Ekran", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Grafik", eyaz.eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Kare Barkod", eyaz.eyazdll4.L_LISAN))
        ComboBox4.SelectedIndex = 0
        '------------------------------------------------
        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi"
        ' Lookup tables such as masmer and ambar use the KUL.tfrm prefix, while voucher tables use
        ' KUL.tper. Keep each table on its own prefix.
        SQL = SQL + " FROM " & eyaz.eyazdll4.KUL.tfrm & "masmer"
        SQL = SQL + " ORDER BY a_adi"
        ' The query returns a_id, a_kod and a_adi, ordered by name, so the list below is
        ' alphabetical.
        TBL = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add("")
        For i = 0 To TBL.Rows.Count - 1
            ' Each item carries the name followed by a space and the a_id, so the id can be read
            ' back from the item text. Item 0 is left empty to mean no selection.
            ComboBox5.Items.Add(eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(TBL, i, "a_adi"), 101, "SOL") + " " & eyaz.eyazdll4.NULN(TBL, i, "a_id"))
        Next
        ' Starts on the empty item, meaning no selection.
        ComboBox5.SelectedIndex = 0
        '-----------------------------------------------
        ComboBox6.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Fiyat Seçiniz", eyaz.eyazdll4.L_LISAN))
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat00)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat01)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat02)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat03)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat04)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat05)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat06)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat07)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat08)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat09)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat10)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat11)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat12)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat13)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat14)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat15)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat16)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat17)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat18)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat19)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat20)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat21)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat22)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat23)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat24)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Fiyat25)
        ComboBox6.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("(26) İnternet Peşin Fiyatı", eyaz.eyazdll4.L_LISAN))
        ComboBox6.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("(27) İnternet Vadeli Fiyatı", eyaz.eyazdll4.L_LISAN))
        ComboBox6.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("(28) İlk Giren İlk Çıkar Fiyatı", eyaz.eyazdll4.L_LISAN))
        ComboBox6.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("(29) Son Giren İlk Çıkar Fiyatı", eyaz.eyazdll4.L_LISAN))
        ComboBox6.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("(30) Ortalama Maliyet", eyaz.eyazdll4.L_LISAN))
        ComboBox6.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("(31) Üretim Maliyet Fiyatı", eyaz.eyazdll4.L_LISAN))
        ComboBox6.SelectedIndex = 0
        '-----------------------------------------------
        ComboBox7.Items.Clear()
        ' Each label is passed through Sozlukde_Bul with the current language before it is added.
        ComboBox7.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Depo Değiştir", eyaz.eyazdll4.L_LISAN))
        ComboBox7.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Seri Lot Çıkışı", eyaz.eyazdll4.L_LISAN))
        ComboBox7.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Masraf Merkezleri", eyaz.eyazdll4.L_LISAN))
        ComboBox7.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Kare Barkod Girişi", eyaz.eyazdll4.L_LISAN))
        ComboBox7.Items.Add(eyaz.eyazdll4.Sozlukde_Bul("Stok Yeterlilik Durumu", eyaz.eyazdll4.L_LISAN))
        ComboBox7.SelectedIndex = 0
        '-------------------------------------------------
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
        '-------------------------------------------------
    End Sub
    '------------------------------------------------------------------------------------------
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F3 opens the date filter dialog for this form. Both date boxes use the same filter key,
        ' the form's Name.
        If e.KeyCode = Keys.F3 Then
            ' The dialog is modal. Key handling then continues into KeyDown_DATE for the same key.
            Dim FRM As New A_FTARIH
            FRM.Form_Adi = Me.Name
            FRM.ShowDialog()
            FRM.Dispose()
        End If
        ' Every key reaches KeyDown_DATE, F3 included.
        eyaz.eyazdll4.KeyDown_DATE(Me.TextBox1, e)
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves on to the end date, and Handled keeps the key from reaching the box.
        ' KeyPress_DATE still runs afterwards.
        If e.KeyChar = CChar(ChrW(Keys.Enter)) Then
            TextBox2.Focus()
            e.Handled = True
        End If
        eyaz.eyazdll4.KeyPress_DATE(Me.TextBox1, e)
    End Sub

    ''' <summary>
    ''' Same F3 handling as TextBox1 and the same filter key.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim FRM As New A_FTARIH
            FRM.Form_Adi = Me.Name
            FRM.ShowDialog()
            FRM.Dispose()
        End If
        eyaz.eyazdll4.KeyDown_DATE(Me.TextBox2, e)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = CChar(ChrW(Keys.Enter)) Then
            ' Enter on the end date moves focus on to TextBox4.
            TextBox4.Focus()
            e.Handled = True
        End If
        eyaz.eyazdll4.KeyPress_DATE(Me.TextBox2, e)
    End Sub
    '-------------------------------------------------------------
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Button8 compares KKON.Text with X_YENI_KAYIT to decide whether leaving needs a
        ' confirmation, so this text marks the screen as holding a new voucher.
        KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        ' Shows the voucher page. GroupBox1 is shown and GroupBox2 hidden here, and Button8
        ' reverses all three steps.
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        '------------------------------------------
        CB_IS_SUBE.Enabled = True
        ' A new voucher starts in the signed-in user's own branch.
        CB_IS_SUBE.SelectedValue = eyaz.eyazdll4.KUL.ID_SUBE
        '------------------------------------------
        Yenile("Button3")
        ' ComboBox2, TextBox12 and Button12 are locked in Button4's edit mode, so a new voucher
        ' turns them back on.
        ComboBox2.Enabled = True
        TextBox7.Enabled = True
        Button10.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True
        '----------------------------------------
        ComboBox2.Focus()
        ' (0, 0) opens an empty line grid for the new voucher.
        stok_fisi(0, 0)
    End Sub
    '-----------------------------------------------------------
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Only an unsaved new voucher asks for confirmation. An existing one being edited is left
        ' without asking.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            ' Only the XL_Hayir answer keeps the user on the voucher page. Any other answer goes
            ' on to the list.
            If eyaz.eyazdll4.SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz ? ", "HE") = eyaz.eyazdll4.XL_Hayir Then
                Exit Sub
            End If
        End If
        ' Back on the list tab, with the group visibility set opposite to Button3 and Button4.
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        stok_fisi(-1, -1453)
        GB3.Visible = False
        DGV1.Focus()
    End Sub
    '-----------------------------------------------------
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim SQL As String
        Dim TBL As New DataTable
        ' Tur is the voucher type and Kyt the voucher id. Both are read from the hidden columns of
        ' the selected row.
        Dim Tur As Long, Kyt As Long
        Dim SIR As String = ""
        Dim M As String
        Dim TB As New DataTable
        '--------------------------------------------
        Try
            ' CurrentCell is Nothing when the grid has no rows, and the Catch turns that into the
            ' "not selected" warning.
            Tur = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_tur")
            Kyt = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")
            ' The document number is kept so that the marker values checked below can block
            ' editing.
            SIR = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_bno")
            K_ID.Text = Kyt.ToString
        Catch ex As Exception
            eyaz.eyazdll4.SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try
        '-----------------------------------------------------------------------
        If Tur = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        '------------------------
        If SIR = "@CRM@" Then
            eyaz.eyazdll4.SORU("Uyarı", "CRM modülünden oluşan kayıt buradan değiştirilemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        '------------------------
        If SIR = "@EMANET@" Then
            eyaz.eyazdll4.SORU("Uyarı", "Emanet modülünden oluşan kayıt buradan değiştirilemez.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        '-----------------------------------------------------------------------
        SQL = ""
        SQL = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_tuttop, a_sube_id"
        SQL = SQL + " FROM " + eyaz.eyazdll4.KUL.tper + "stkhmas"
        ' a_gc = N'G' limits the lookup to receipt vouchers. Tur and Kyt are Long values, so they
        ' are concatenated unquoted.
        SQL = SQL + " WHERE a_gc = N'G' and a_tur = " & Tur & " AND a_id = " & Kyt & ""
        ' This first read only confirms that the voucher still exists before the checks and the
        ' fill that follow.
        TB = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
        ' The row can disappear between listing and editing, so this check runs before any field
        ' is filled.
        If TB.Rows.Count = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı. (Başka bir kullanıcı silmiş olabilir.)", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        '-----------------------------------------------------------------------
        Dim M1 As String
        ' For type 8, a stock-count record whose a_gfisid equals this voucher id means that a
        ' count adjustment created it. The first match is shown and editing is refused.
        If Val(Trim(Tur)) = 8 Then
            SQL = ""
            SQL = "SELECT  a_id, a_bno, a_ack, a_tarih, a_gfisid, a_cfisid"
            SQL = SQL + " FROM " + eyaz.eyazdll4.KUL.tper + "stsaymas"
            SQL = SQL + " WHERE(a_gfisid = " & Kyt & ")"
            ' Called with the SQL alone, unlike the other SQL_TABLO calls here, which pass four
            ' more arguments.
            TB = eyaz.eyazdll4.SQL_TABLO(SQL)
            If TB.Rows.Count > 0 Then
                M1 = "Kayıt Stok Sayım Düzeltme Fişi İle Oluşurulmuş"
                M1 = M1 + vbNewLine & " Kayda buradan müdehale edilemez."
                M1 = M1 + vbNewLine & " Tarih    : " + eyaz.eyazdll4.NULA(TB, 0, "a_tarih")
                M1 = M1 + vbNewLine & " Fiş No   : " + eyaz.eyazdll4.NULA(TB, 0, "a_id")
                M1 = M1 + vbNewLine & " Belge No : " + eyaz.eyazdll4.NULA(TB, 0, "a_bno")
                M1 = M1 + vbNewLine & " Açıklama : " + eyaz.eyazdll4.NULA(TB, 0, "a_ack")
                eyaz.eyazdll4.SORU("Uyarı", M1, "T")
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        '------------------------------------------------------------------------
        SQL = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_sube_id"
        SQL = SQL + " FROM " + eyaz.eyazdll4.KUL.tper + "stkhmas"
        SQL = SQL + " WHERE a_gc = N'G' and a_tur = " & Tur & " AND a_id = " & Kyt & ""
        TBL = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
        ' If the row is not found, the header fill and the line load are skipped. The form is
        ' still switched to edit mode below.
        If TBL.Rows.Count = 0 Then GoTo ATLAMA
        '-------------------------------------------------------------
        CB_IS_SUBE.Enabled = True
        ' The voucher's own branch is selected, not the user's.
        CB_IS_SUBE.SelectedValue = eyaz.eyazdll4.NULN(TBL, 0, "a_sube_id")
        '-------------------------------------------------------------
        TextBox5.Text = eyaz.eyazdll4.TTAR.KTAR(Trim(eyaz.eyazdll4.NULA(TBL, 0, "a_tarih")))
        TextBox7.Text = Trim(eyaz.eyazdll4.NULA(TBL, 0, "a_kod"))
        TextBox8.Text = Trim(eyaz.eyazdll4.NULA(TBL, 0, "a_bno"))
        TextBox9.Text = Trim(eyaz.eyazdll4.NULA(TBL, 0, "a_ack"))
        '------------------------
        TextBox12.Tag = Trim(eyaz.eyazdll4.NULA(TBL, 0, "a_ambar_id"))
        TextBox12.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm + "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
        Label21.Text = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm + "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
        '-------------------------------------------------
        Label25.Text = eyaz.eyazdll4.NULD(TBL, 0, "a_tuttop")
        ' K_ID was set from Kyt in the Try and is set again here from the row's a_id.
        K_ID.Text = Trim(eyaz.eyazdll4.NULA(TBL, 0, "a_id"))
        ' The voucher type name comes from the maxid table by a_tur. ComboBox2 shows it and is
        ' locked further down.
        M = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tper + "maxid", "a_id", "a_adi", (eyaz.eyazdll4.NULN(TBL, 0, "a_tur")))
        ComboBox2.Text = M
        '------------------------------------------------
        stok_fisi(Tur, Kyt)
ATLAMA:
        ' In edit mode, X_ESKI_KAYIT means Button8 leaves without asking. Type, date, warehouse
        ' and the warehouse picker stay locked, while the document number gets focus.
        KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ComboBox2.Enabled = False
        TextBox5.Enabled = False
        TextBox12.Enabled = False
        Button12.Enabled = False
        ' Totals are recalculated on both paths, including the one that skips the header fill.
        Toplam_Hesapla()
        TextBox8.Focus()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub Button6_Click_3(sender As Object, e As EventArgs) Handles Button6.Click
        ' The Tag is set before the screen is removed from the open-screen list and disposed.
        Button6.Tag = "1"
        ' The screen is removed from genel.U_YONET under this title text.
        genel.U_YONET.CIKART("Stok Giriş İşlemleri")
        Me.Dispose()
    End Sub
    '------------------------------------------------------------
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Modal stock picker. Its KOD and ADI are read after it closes.
        Dim FRM As New STOK_Y
        FRM.ShowDialog()
        '---------------------------------------
        If FRM.KOD = "" Then GoTo ATLA
        ' The chosen stock's code goes into the text box and its name into the label.
        TextBox6.Text = FRM.KOD
        Label13.Text = FRM.ADI
        '--------------------------------------------
ATLA:
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here on
        ' both paths.
        FRM.Dispose()
        TextBox6.Focus()
    End Sub
End Class
