' Lists records from the flistem table, joined with sube and cari, in the DGV1 grid and moves
' between the list tab and the entry tab. The Load handler defines the grid columns and fills the
' filter combos, default dates and lookup lists. Button1 builds a SELECT from the current filter
' choices, shows the SQL text in V_SQL, runs it through SQL_TABLO and binds the result. Button2
' and Button8 switch TabControl1 in code, and Button8 then reruns Button1 to refresh the list. The
' grid column names must match the column names and aliases that Button1's query returns.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4.TTAR

Partial Public Class FListe
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Dim V_SORGU As String = ""
        Dim D As New DataTable
        Dim SATR As Integer = 0
        V_SORGU = ""
        V_SORGU = "SELECT "
        ' Two blank columns, bos and S, come before the data columns, so the table always has two
        ' columns more than DGV1 defines.
        V_SORGU = V_SORGU & " ' ' As bos, "
        V_SORGU = V_SORGU & " ' ' As S, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_id, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_kod, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_adi, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_subeid, "
        V_SORGU = V_SORGU & " " & tfrm & "sube.a_adi AS Sube_Adi, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_not, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_btarih, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_starih, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_durum, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_hgrp, "
        V_SORGU = V_SORGU & " " & tfrm & "flistem.a_ak, "
        V_SORGU = V_SORGU & " " & tfrm & "cari.a_kod As C_Kod, "
        V_SORGU = V_SORGU & " " & tfrm & "cari.a_adi As C_Adi "
        V_SORGU = V_SORGU & " FROM " & tfrm & "flistem LEFT OUTER JOIN"
        V_SORGU = V_SORGU & " " & tfrm & "sube ON " & tfrm & "flistem.a_subeid = " & tfrm & "sube.a_id LEFT OUTER JOIN"
        V_SORGU = V_SORGU & " " & tfrm & "cari ON " & tfrm & "flistem.a_c_id = " & tfrm & "cari.a_id "
        ' The always-present condition on a_id gives every later filter a WHERE to attach to, so
        ' each filter can start with AND whatever the selection.
        V_SORGU = V_SORGU & " WHERE (" & tfrm & "flistem.a_id <> 0 ) "


        ' The filter uses only the first character of the selected text, so an item whose text
        ' starts with A becomes a_durum = 'A'.
        If ComboBox1.Text = "Tümü" Then Else V_SORGU = V_SORGU & " AND (" & tfrm & "flistem.a_durum = '" & Mid(ComboBox1.Text, 1, 1) & "') "
        ' Val turns the selected a_id into a number, so a selected row with id 5 adds a_subeid =
        ' 5.
        If ComboBox3.Text = "Tümü" Then Else V_SORGU = V_SORGU & " AND (" & tfrm & "flistem.a_subeid = " & Val(ComboBox3.SelectedValue) & ") "

        If ComboBox2.Text = XL_Tumu Then
        Else
            ' The Case labels use the same Sozlukde_Bul calls that filled ComboBox2 in Load, so
            ' the selected text matches one of the labels. Any other text adds no date filter.
            Select Case ComboBox2.Text
                Case Sozlukde_Bul("Başlangıç-Bitiş Tarih Aralığı", L_LISAN)
                    ' Only lists that run entirely inside the range pass: a_btarih on or after day
                    ' 1 at 00:00 and a_starih on or before day 2 at 23:59.
                    V_SORGU = V_SORGU & " AND (" & tfrm & "flistem.a_btarih >= '" & TbTarih1.TarihUk & " 00:00') "
                    V_SORGU = V_SORGU & " AND (" & tfrm & "flistem.a_starih <= '" & TbTarih2.TarihUk & " 23:59') "
                Case Sozlukde_Bul("Başlangıç Tarih Aralığı", L_LISAN)
                    ' Only the start date is checked, including the whole of the last day up to
                    ' 23:59.
                    V_SORGU = V_SORGU & " AND (" & tfrm & "flistem.a_btarih Between '" & TbTarih1.TarihUk & " 00:00' and '" & TbTarih2.TarihUk & " 23:59') "
                Case Sozlukde_Bul("Bitiş Tarih Aralığı", L_LISAN)
                    V_SORGU = V_SORGU & " AND (" & tfrm & "flistem.a_starih Between '" & TbTarih1.TarihUk & " 00:00' and '" & TbTarih2.TarihUk & " 23:59') "
            End Select

        End If
        V_SQL.Text = V_SORGU

        ' The returned table replaces the grid's data source, and Label48 shows how many rows it
        ' has.
        D = SQL_TABLO(V_SORGU, "VERI", False)
        DGV1.DataSource = D
        Label48.Text = D.Rows.Count

    End Sub

    Private Sub Gorusme_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub FListe_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim V_SQL As String = ""
        Dim D As New DataTable
        Dim DI As New DataTable
        Dim DA As New DataTable
        Dim DG As New DataTable
        Dim DM As New DataTable
        Dim DB As New DataTable
        Dim DC As New DataTable
        Dim dst As New DataTable
        Dim DK As New DataTable

        Dim F As New Font("Arial", 10, FontStyle.Bold)

        ' Each column's data name must match a column or alias in Button1's query, such as
        ' Sube_Adi or C_Kod, or that column stays empty.
        DGV1.X_Kolon_Ekle("T", 0, "Liste Id", "a_id", 10, 12, , , 0, True, False, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 1, "Fiyat Listesi Kodu", "a_kod", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 2, "Fiyat Listesi Adı", "a_adi", 200, 200, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 3, "Şube Id", "a_subeid", 10, 12, , , 0, True, False, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 4, "Şube Adı", "Sube_Adi", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 5, "Liste Notu", "a_not", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 6, "Başlama Tarihi", "a_btarih", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 7, "Bitiş tarihi", "a_starih", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 8, "Aktif/Pasif", "a_durum", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 9, "Cari Hesap Grubu", "a_hgrp", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 10, "Açık/Kapalı", "a_ak", 80, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 11, "Cari Kodu", "C_Kod", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)
        DGV1.X_Kolon_Ekle("T", 12, "Cari Adı", "C_Adi", 100, 100, , , 0, True, True, Color.WhiteSmoke, Color.Black, , F)


        ' Runs after all thirteen columns, indexes 0 to 12, have been added.
        DGV1.X_Tasarim_Yukle()

        TabControl1.Tag = "0"
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(XL_Tumu)
        ComboBox1.Items.Add(XL_Aktif)
        ComboBox1.Items.Add(XL_Pasif)
        ComboBox1.SelectedIndex = 0

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(XL_Aktif)
        ComboBox4.Items.Add(XL_Pasif)
        ComboBox4.SelectedIndex = 0

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(XL_Tumu)
        ComboBox2.Items.Add(Sozlukde_Bul("Başlangıç-Bitiş Tarih Aralığı", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Başlangıç Tarih Aralığı", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Bitiş Tarih Aralığı", L_LISAN))

        ComboBox2.SelectedIndex = 0

        ' The date range defaults to the whole current year, 01.01 to 31.12.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year

        TbTarih3.TextBox1.Text = TARIH()
        TbTarih4.TextBox1.Text = TARIH()

        '  ŞUBELER
        V_SQL = "SELECT a_id, a_adi"
        V_SQL = V_SQL & " FROM " & tfrm & "sube"
        V_SQL = V_SQL & " ORDER BY a_adi"
        DM = SQL_TABLO(V_SQL, "sube", False)
        ' The extra row is appended after the rows ordered by a_adi, so it appears last. Button1
        ' treats it by its text, not by its id of 0.
        DM.Rows.Add(0, "Tümü")

        ComboBox3.Items.Clear()
        ComboBox3.ValueMember = "a_id"
        ComboBox3.DisplayMember = "a_adi"
        ComboBox3.DataSource = DM
        ' Selects the added row by its display text.
        ComboBox3.Text = "Tümü"

        '  ŞUBELER
        V_SQL = "SELECT a_id, a_adi"
        V_SQL = V_SQL & " FROM " & tfrm & "sube"
        V_SQL = V_SQL & " ORDER BY a_adi"
        ' ComboBox6 gets its own table, which has no extra row and does not share its selection
        ' with ComboBox3.
        DC = SQL_TABLO(V_SQL, "sube", False)

        ComboBox6.Items.Clear()
        ComboBox6.ValueMember = "a_id"
        ComboBox6.DisplayMember = "a_adi"
        ComboBox6.DataSource = DC

        ComboBox7.SelectedIndex = 0
        ComboBox8.SelectedIndex = 0
        Grid1_Yukle()
        ComboBox1.Focus()

        ' When VAR_MI reports the file as present, the first line of barkod.yol fills TextBox42
        ' through file number 1, and the file is closed straight away.
        If VAR_MI("barkod.yol") Then
            FileOpen(1, "barkod.yol", OpenMode.Input)
            TextBox42.Text = LineInput(1)
            FileClose(1)
        End If

        CARI.T_BASLIK.Text = Sozlukde_Bul("Cari Hesap", L_LISAN)
        CARI.T_BASLIK.Tag = "CARI_Y"
        ' Links the CARI control to Button9, with the heading and the Tag CARI_Y.
        CARI.T_ENT_GIT = Button9


        Lisan_Yukle("T-SET", Me)

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Hiding the form instead of closing it keeps the instance and its field values.
        Me.Visible = False
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        L_KKON.Tag = "0"
        L_KKON.Text = X_YENI_KAYIT
        L_KKON.ForeColor = Color.Green
        ' Tag is "1" only while the tab is changed in code and goes back to "0" right after.
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 1
        TabControl1.Tag = "0"

        ' Clears the entry fields after the switch, while L_KKON's Tag of "0" and green new-record
        ' text mark the entry as new.
        TEMIZLE()

        Button9.Enabled = True
        TextBox1.Focus()

    End Sub


    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"

        ' Reruns the list query with the current filters, so the grid shows any changes made on
        ' the entry tab.
        Button1.PerformClick()
        ComboBox1.Focus()
    End Sub

End Class
