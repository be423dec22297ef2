' Fills the search and filter controls of a customer listing form from lookup tables and defines
' the columns of its grid. The Load handler runs first. It links the start and end fields to the
' next control, calls XTGrid1_Yukle to register the grid columns, and calls user_doldur to fill
' K_Combo. It then fills each pair of combo boxes from one query and calls Lisan_Yukle last.
' CheckBox10 controls the date and user filter group: its CheckedChanged handler enables or
' disables those controls, and its Click handler recolours the box.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Partial Public Class CARI_BILGI
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds K_Combo with a first "all users" entry at index 0, then one entry per tbl_user row
    ''' in name order. Each row entry is the text Yasla returns for a_adi (width 200, "SOL"),
    ''' followed directly by a_id with no separator, so each item text holds both the name and the
    ''' id.
    ''' </summary>
    Public Sub user_doldur()
        Dim sxsql As String
        Dim dt As New DataTable

        sxsql = ""
        sxsql = "SELECT a_id, a_adi"
        sxsql += " FROM tbl_user"
        sxsql += " ORDER BY a_adi"
        dt = SQL_TABLO(sxsql, "T", False, False, False)

        ' Clearing first lets this method be called again without duplicating entries.
        K_Combo.Items.Clear()
        K_Combo.Items.Add(Sozlukde_Bul("Tüm Kullanıcılar", L_LISAN))
        ' When the table has no rows the range is 0 To -1, so the loop is skipped and only the
        ' all-users entry remains.
        For i As Int64 = 0 To dt.Rows.Count - 1 Step +1
            K_Combo.Items.Add(Yasla(NULA(dt, i, "a_adi"), 200, "SOL") & NULN(dt, i, "a_id"))
        Next
        ' Any exception from setting the index is swallowed. Index 0 exists anyway because the
        ' all-users entry was added unconditionally just above.
        Try
            K_Combo.SelectedIndex = 0
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Empty handler, so closing the form runs no extra code here.
    ''' </summary>
    Private Sub CARI_BILGI_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub


    ''' <summary>
    ''' Registers 40 grid columns, indexes 0 through 39, in index order. Each call passes a kind
    ''' ("T" or "HM"), the index, a header text and a field name such as a_kod. Sizes, a default and
    ''' a format string follow, then flags, colours, the sort mode and a shared bold Arial 8 font.
    ''' X_Tasarim_Yukle runs after all columns exist, and the selection settings follow it.
    ''' </summary>
    Public Sub XTGrid1_Yukle()
        'Grid Yükleniyor
        'Temaları olusturmada temel font
        '###########################################################################################################
        Dim Tema1 As New Font("Arial", 8, FontStyle.Bold)
        '###########################################################################################################
        '########################################################################################
        XGrid1.X_Kolon_Ekle("T", 0, "X", "bos", 5, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        ' Column 0 has the header "X" and field "bos". Columns 1 and 2 carry the row number and
        ' a_id. Only column 2 and column 3 (a_kod) use Turquoise as their first colour.
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 2, "Cari_Id", "a_id", 20, 5, "0", "", 4, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 3, "Cari Kodu", "a_kod", 70, 20, "", "", 0, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 4, "Cari Adı", "a_adi", 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 5, "Ev  Telefonu", "a_ftel", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 6, "Cep Telefonu", "a_fgsm", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 7, "Vergi Nosu", "a_vn", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 8, "Vergi Dairesi", "a_vd", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 9, "Alt.Adı", "a_aadi", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 10, "İlgili", "a_ilgili", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 11, "Ünvan 1.Satır", "a_unvan1", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 12, "Ünvan 2.Satır", "a_unvan2", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 13, "Fat.Adres 1.Satır", "a_fadres1", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 14, "Fat.Adres 2.Satır", "a_fadres2", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 15, "Fat.Adres 3.Satır", "a_fadres3", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 16, "Fat.Adres Şehir", "a_fsehir", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 17, "E-Posta", "a_femail", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 18, "Web", "a_fweb", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("HM", 19, "Risk Limiti", "a_risklim", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("HM", 20, "İsk.Tutar", "a_iskmeb", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("HM", 21, "İsk.%Oran", "a_iskoran", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 22, "Barkod", "a_barkod", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        XGrid1.X_Kolon_Ekle("HM", 23, "Alış Vade Gün", "a_vguna", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("HM", 24, "Satış Vade Gün", "a_vguns", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        XGrid1.X_Kolon_Ekle("T", 25, "Hesap Türü", "a_htur", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 26, "Hesap Grubu", "a_hgrp", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        ' This is the only header text passed through Sozlukde_Bul; the others are literal.
        ' Columns 27 and 29 are the only ones given the "dd.MM.yyyy" pattern.
        XGrid1.X_Kolon_Ekle("T", 27, Sozlukde_Bul("Ekleme Tarihi", L_LISAN), "a_cdate", 100, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 28, "Ekleyen Kullanıcı", "C_Adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 29, "Güncelleme Tarihi", "a_mdate", 100, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 30, "Güncelleyen Kullanıcı", "M_Adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        XGrid1.X_Kolon_Ekle("T", 31, "S", "S", 40, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        XGrid1.X_Kolon_Ekle("T", 32, "A/P", "a_akpas", 40, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        XGrid1.X_Kolon_Ekle("HM", 33, "Çek Risk Lim.", "a_crisklim", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("HM", 34, "Sen Risk Lim.", "a_srisklim", 100, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        XGrid1.X_Kolon_Ekle("HM", 35, "Alacak ", "a_abakiye", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("HM", 36, "Borç ", "a_bbakiye", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("HM", 37, "Bakiye", "a_bakiye", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        XGrid1.X_Kolon_Ekle("T", 38, "Bakiye Tur", "a_bakiyetur", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)

        ' This is the only column given both a "0" default and a numeric format pattern,
        ' "##,###.#0".
        XGrid1.X_Kolon_Ekle("HM", 39, "Puan Carpanı", "a_puancarp", 100, 200, "0", "##,###.#0", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Tema1)
        'Grid Yüklendi

        '###########################################################################################################
        '###########################################################################################################
        XGrid1.X_Tasarim_Yukle()
        ' CellSelect mode in the DevExpress grid lets the user select ranges of individual cells
        ' rather than whole rows. Selected rows are drawn light green.
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
    End Sub


    ''' <summary>
    ''' Order matters here. The grid columns are defined before any list is filled, and Lisan_Yukle
    ''' runs only after every control has its items and texts.
    ''' </summary>
    Private Sub CARI_BILGI_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim Sxsql As String = ""
        Dim dt As New DataTable, I As Int64 = 0
        HL_Cari1.T_BASLIK.Text = Sozlukde_Bul("Başlangıç Cari", L_LISAN)
        HL_Cari1.T_BASLIK.Tag = "CARI_Y"
        ' The header fields and date boxes are linked through T_ENT_GIT and ENT_GIT to the next
        ' control. Both chains end at Button1: HL_Cari1 to HL_Cari2 to Button1, and Ttextbox1 to
        ' Ttextbox2 to Button1.
        HL_Cari1.T_ENT_GIT = HL_Cari2
        HL_Cari2.T_BASLIK.Text = Sozlukde_Bul("Bitiş Cari", L_LISAN)
        HL_Cari2.T_BASLIK.Tag = "CARI_Y"
        HL_Cari2.T_ENT_GIT = Button1
        ' Both date boxes start with the same value, TTAR.TARIH, so the initial range has equal
        ' ends.
        Ttextbox1.TextBox1.Text = TTAR.TARIH
        Ttextbox2.TextBox1.Text = TTAR.TARIH
        Ttextbox1.ENT_GIT = Ttextbox2
        Ttextbox2.ENT_GIT = Button1
        XTGrid1_Yukle()

        ' ComboBox6 has two choices, by insertion date or by correction date, with the first
        ' selected.
        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(Sozlukde_Bul("Ekleme Tarihi", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Düzeltme Tarihi", L_LISAN))
        ComboBox6.SelectedIndex = 0

        'Kullanıcı Yükleniyor
        user_doldur()
        ' Val takes the leading numeric part of KUL.KOD as a Double and yields 0 when there is
        ' none.
        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        'Hesap türü yükleniyor
        Sxsql = ""
        Sxsql = "SELECT a_adi"
        ' The table name is KUL.tfrm joined directly to "cariht". The group and personnel queries
        ' below use the same prefix.
        Sxsql += " FROM " & KUL.tfrm & "cariht"
        Sxsql += " ORDER BY a_adi "
        dt = SQL_TABLO(Sxsql, "T", False, False, False)
        ' ComboBox1 and ComboBox3 are filled from the same rows but start differently: ComboBox1
        ' with an "all" entry, ComboBox3 with an empty string. With 3 rows, each ends with 4
        ' items, and row k sits at index k+1 in both.
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Tüm Hesap Türleri", L_LISAN))
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("")
        I = 0
        ' Walks rows 0 to Count-1; with zero rows it runs no times and each combo keeps only its
        ' first entry.
        Do While I <= dt.Rows.Count - 1
            ComboBox1.Items.Add(NULA(dt, I, "a_adi"))
            ComboBox3.Items.Add(NULA(dt, I, "a_adi"))
            I += +1
        Loop
        ' Index 0 always exists because the first items were added unconditionally.
        ComboBox1.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0

        'Hesap grubu yükleniyor
        Sxsql = ""
        ' Same pattern for account groups: ComboBox2 gets an "all" entry first, ComboBox4 an empty
        ' string first.
        Sxsql = "SELECT a_adi"
        Sxsql += " FROM " & KUL.tfrm & "carihg"
        Sxsql += " ORDER BY a_adi "
        dt = SQL_TABLO(Sxsql, "T", False, False, False)
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Tüm Hesap Grupları", L_LISAN))
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("")
        I = 0
        Do While I <= dt.Rows.Count - 1
            ComboBox2.Items.Add(NULA(dt, I, "a_adi"))
            ComboBox4.Items.Add(NULA(dt, I, "a_adi"))
            I += +1
        Loop
        ComboBox2.SelectedIndex = 0
        ComboBox4.SelectedIndex = 0

        'Satış Elemanı yükleniyor
        Sxsql = ""
        Sxsql = "SELECT a_adi, a_id "
        Sxsql += " FROM " & KUL.tfrm & "personel"
        ' Only personnel whose a_statu equals XL_Aktif are listed. The N prefix marks a Unicode
        ' string literal in SQL Server.
        Sxsql += " WHERE a_statu = N'" & XL_Aktif & "'"
        Sxsql += " ORDER BY a_adi "
        dt = SQL_TABLO(Sxsql, "T", False, False, False)
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(Sozlukde_Bul("Tüm Satış Elemanları", L_LISAN))
        ComboBox7.Items.Clear()
        ' ComboBox7 starts with a blank name laid out like the other entries, followed by " 0", so
        ' "no selection" carries id 0. ComboBox5 instead starts with an "all" text that has no id.
        ' Unlike user_doldur, a space separates the name from the id here.
        ComboBox7.Items.Add(Yasla(" ", 100, "SOL") & " " & 0)
        I = 0
        Do While I <= dt.Rows.Count - 1
            ComboBox5.Items.Add(Yasla(NULA(dt, I, "a_adi"), 100, "SOL") & " " & NULN(dt, I, "a_id"))
            ComboBox7.Items.Add(Yasla(NULA(dt, I, "a_adi"), 100, "SOL") & " " & NULN(dt, I, "a_id"))
            I += +1
        Loop
        ComboBox5.SelectedIndex = 0
        ComboBox7.SelectedIndex = 0

        ' ComboBox8 and ComboBox9 receive the same 26 entries, XL_Fiyat00 through XL_Fiyat25.
        ' ComboBox8 starts at index 0 and ComboBox9 at index 1, which is XL_Fiyat01.
        ComboBox8.Items.Add(XL_Fiyat00)
        ComboBox8.Items.Add(XL_Fiyat01)
        ComboBox8.Items.Add(XL_Fiyat02)
        ComboBox8.Items.Add(XL_Fiyat03)
        ComboBox8.Items.Add(XL_Fiyat04)
        ComboBox8.Items.Add(XL_Fiyat05)
        ComboBox8.Items.Add(XL_Fiyat06)
        ComboBox8.Items.Add(XL_Fiyat07)
        ComboBox8.Items.Add(XL_Fiyat08)
        ComboBox8.Items.Add(XL_Fiyat09)
        ComboBox8.Items.Add(XL_Fiyat10)
        ComboBox8.Items.Add(XL_Fiyat11)
        ComboBox8.Items.Add(XL_Fiyat12)
        ComboBox8.Items.Add(XL_Fiyat13)
        ComboBox8.Items.Add(XL_Fiyat14)
        ComboBox8.Items.Add(XL_Fiyat15)
        ComboBox8.Items.Add(XL_Fiyat16)
        ComboBox8.Items.Add(XL_Fiyat17)
        ComboBox8.Items.Add(XL_Fiyat18)
        ComboBox8.Items.Add(XL_Fiyat19)
        ComboBox8.Items.Add(XL_Fiyat20)
        ComboBox8.Items.Add(XL_Fiyat21)
        ComboBox8.Items.Add(XL_Fiyat22)
        ComboBox8.Items.Add(XL_Fiyat23)
        ComboBox8.Items.Add(XL_Fiyat24)
        ComboBox8.Items.Add(XL_Fiyat25)
        ComboBox8.SelectedIndex = 0

        ComboBox9.Items.Add(XL_Fiyat00)
        ComboBox9.Items.Add(XL_Fiyat01)
        ComboBox9.Items.Add(XL_Fiyat02)
        ComboBox9.Items.Add(XL_Fiyat03)
        ComboBox9.Items.Add(XL_Fiyat04)
        ComboBox9.Items.Add(XL_Fiyat05)
        ComboBox9.Items.Add(XL_Fiyat06)
        ComboBox9.Items.Add(XL_Fiyat07)
        ComboBox9.Items.Add(XL_Fiyat08)
        ComboBox9.Items.Add(XL_Fiyat09)
        ComboBox9.Items.Add(XL_Fiyat10)
        ComboBox9.Items.Add(XL_Fiyat11)
        ComboBox9.Items.Add(XL_Fiyat12)
        ComboBox9.Items.Add(XL_Fiyat13)
        ComboBox9.Items.Add(XL_Fiyat14)
        ComboBox9.Items.Add(XL_Fiyat15)
        ComboBox9.Items.Add(XL_Fiyat16)
        ComboBox9.Items.Add(XL_Fiyat17)
        ComboBox9.Items.Add(XL_Fiyat18)
        ComboBox9.Items.Add(XL_Fiyat19)
        ComboBox9.Items.Add(XL_Fiyat20)
        ComboBox9.Items.Add(XL_Fiyat21)
        ComboBox9.Items.Add(XL_Fiyat22)
        ComboBox9.Items.Add(XL_Fiyat23)
        ComboBox9.Items.Add(XL_Fiyat24)
        ComboBox9.Items.Add(XL_Fiyat25)
        ComboBox9.SelectedIndex = 1

        ' Their enabled state copies CheckBox12 and CheckBox13 as they stand at load time.
        ComboBox8.Enabled = CheckBox12.Checked
        ComboBox9.Enabled = CheckBox13.Checked

        'depo listesi yükleniyor
        Dim dt1 As New DataTable
        ' Reads from the KUL.tper prefix rather than KUL.tfrm and keeps only the eight listed
        ' a_tur values. The rows are handed to CbMs1 with a_id as the id field and a_adi as the
        ' text field.
        Sxsql = "Select a_id, a_adi"
        Sxsql += " From " & KUL.tper & "maxid"
        Sxsql += " WHERE (a_tur IN (N'DEPO', N'DEPO1', N'SCFAT', N'SCFIS', N'SCIRS', N'SGFAT', N'SGFIS', N'SGIRS'))"
        Sxsql += " Order By a_adi"
        dt1 = SQL_TABLO(Sxsql, "T", False, False, False)
        CbMs1.Ekle_Data(dt1, "a_id", "a_adi", False)

        '###################################################
        Dim dt2 As New DataTable
        Sxsql = ""
        Sxsql = "SELECT a_id, a_adi"
        ' Warehouse rows go to CbMs2 with the same id and text fields.
        Sxsql += " FROM " & KUL.tfrm & "ambar"
        Sxsql += " ORDER BY a_adi"
        dt2 = SQL_TABLO(Sxsql, "T", False, False, False)
        CbMs2.Ekle_Data(dt2, "a_id", "a_adi", False)

        ' These two date boxes also start at TTAR.TARIH.
        TbTarih2.TextBox1.Text = TTAR.TARIH
        TbTarih3.TextBox1.Text = TTAR.TARIH

        ' Two status choices, with XL_Aktif selected first.
        ComboBox10.Items.Clear()
        ComboBox10.Items.Add(XL_Aktif)
        ComboBox10.Items.Add(XL_Pasif)
        ComboBox10.SelectedIndex = 0


        ' No items are added to ComboBox11 here, so it must already hold at least one item.
        ' Setting index 0 on an empty ComboBox raises ArgumentOutOfRangeException.
        ComboBox11.SelectedIndex = 0

        ' Two fixed choices, with the first selected.
        CB_Cari.Items.Add("Cari Bilgisi")

        CB_Cari.Items.Add("Referans Carisi Bilgisi")
        CB_Cari.SelectedIndex = 0
        ''##################################################
        Me.Location = New Point(0, 0)

        Lisan_Yukle("T-SET", Me)

    End Sub
    Private Sub ComboBox6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Character 13 is Enter. Marking it handled stops the combo from processing the key further
    ''' before focus moves to the first date box, which starts the same chain set up in Load.
    ''' </summary>
    Private Sub ComboBox6_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox6.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Ttextbox1.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Tag is set to "1" before MyBase.Dispose releases the form and its controls.
    ''' </summary>
    Private Sub B_CIK_Click(sender As System.Object, e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The enabled state of ComboBox6, both date boxes and K_Combo follows Checked on every change,
    ''' including changes made from code.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If CheckBox10.Checked = False Then
            ComboBox6.Enabled = False
            Ttextbox1.Enabled = False
            Ttextbox2.Enabled = False
            K_Combo.Enabled = False
        ElseIf CheckBox10.Checked = True Then
            ComboBox6.Enabled = True
            Ttextbox1.Enabled = True
            Ttextbox2.Enabled = True
            K_Combo.Enabled = True
        Else
        End If

    End Sub

    ''' <summary>
    ''' Click is raised only by user interaction, not when Checked is set from code. By then the
    ''' CheckBox has already toggled, so Checked holds the new state: Gainsboro when checked, White
    ''' when not.
    ''' </summary>
    Private Sub CheckBox10_Click(sender As Object, e As System.EventArgs) Handles CheckBox10.Click
        If CheckBox10.Checked = False Then
            CheckBox10.BackColor = Color.White
        ElseIf CheckBox10.Checked = True Then
            CheckBox10.BackColor = Color.Gainsboro
        Else
        End If
    End Sub
End Class
