' Runs a stock transfer approval screen. Load defines the columns of three grids, restores the
' saved layout of the document list, and fills the filter and status combo boxes. The user picks a
' row in DGV1 (Enter or Button4) to open it through belge_duzelt, and BFis_Kaydet lists the stock
' documents linked to the open document in DGV2. Button7 saves through belge_kaydet, and Button8
' leaves the open document, returns to the first tab and refreshes the list via Button2_Click.
' Enter-key handlers chain focus from one input to the next, and K_ID.Text holds the numeric id of
' the open document, which most actions read through Val.
Imports System.Data
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Partial Public Class DEPISTEK_ONAY
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the grids first and only then restores DGV1's saved column settings, because
    ''' KOLON_OKU can only adjust columns that already exist. Then it loads the lookups and sets the
    ''' initial focus and tab flag.
    ''' </summary>
    Private Sub STOK_ISLEM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sorgula_chk As String = ""
        Dim tablo As New DataTable
        Dim tablo2 As New DataTable
        ' Pins the form to the top-left corner of its container. Both filter dates start at
        ' today's short date, while TbTarih7 takes its value from the library's TARIH call.
        Me.Location = New Point(0, 0)
        TbTarih1.TextBox1.Text = DateTime.Now.ToShortDateString
        TbTarih2.TextBox1.Text = DateTime.Now.ToShortDateString
        TbTarih7.TextBox1.Text = eyaz.eyazdll4.TTAR.TARIH()


        Grid1_Yukle()

        Dim FONT7 As New Font("Arial", 8, FontStyle.Bold)
        Dim GRIDX As New eyaz.eyazdll4.IZGARA2

        ' Columns with width 0 and both flags False are hidden id columns. Button4 reads a_id,
        ' a_kulonay and a_yononay from this grid by those exact names, so renaming them breaks
        ' editing.
        GRIDX.Kolon_Ekle(DGV1, "T", 0, "Evrak Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 1, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 2, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 3, "Kayıt Tarihi", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 4, "Sevk Tarihi", "a_starih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 5, "Çıkış Depo Id", "a_cdepo_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 6, "Giriş Depo Id", "a_gdepo_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 7, "Giriş Depo Adı", "GDADI", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 8, "Çıkış Depo Adı", "CDADI", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 9, "Şube Id", "a_sube_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 10, "Şube Adı", "SADI", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 11, "Fiş Açıklaması", "a_ack", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        ' The two "CH" columns show the user and manager approval fields as check boxes. The
        ' amount column uses a mask that keeps at least two decimals, for example 1234.5 shows as
        ' 1,234.50.
        GRIDX.Kolon_Ekle(DGV1, "CH", 12, "K.Onay", "a_kulonay", 60, 20, "", "", 32, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "CH", 13, "Y.Onay", "a_yononay", 60, 20, "", "", 32, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 14, "Tutar", "a_tutar", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)
        GRIDX.Kolon_Ekle(DGV1, "T", 15, "Statü", "Statuadi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT7)


        ' Reads back the layout that Button35 stores under the same "DGV1" key, so both calls must
        ' keep using the same key string.
        eyaz.eyazdll4.KOLON_OKU("DGV1", DGV1, Me)

        Dim FONT6 As New Font("Arial", 8, FontStyle.Bold)
        Dim GRID4 As New eyaz.eyazdll4.IZGARA2

        ' DGV2 shows documents linked to the open one. Its data names C_DEPO and G_DEPO match the
        ' aliases produced by the query in BFis_Kaydet_Click.
        GRID4.Kolon_Ekle(DGV2, "T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 2, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 3, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 4, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 5, "Fiş Açıklaması", "a_ack", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 6, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 7, "Çıkış Deposu", "C_DEPO", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT6)
        GRID4.Kolon_Ekle(DGV2, "T", 8, "Giriş Deposu", "G_DEPO", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT6)

        Dim FONT1 As New Font("Arial", 8, FontStyle.Bold)
        Dim GRIDX1 As New eyaz.eyazdll4.IZGARA2

        ' DGV3 starts with the hidden "bos" column, which is also the name used to place the
        ' initial current cell in TGrid1's grid below.
        GRIDX1.Kolon_Ekle(DGV3, "T", 0, "bos", "bos", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 1, "Seç", "sec", 40, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 2, "sira", "sira", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 3, "sid", "sid", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 4, "Stk.Kodu", "skod", 90, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 5, "Stk.Adi", "sadi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 6, "Miktar", "smik", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 7, "Açıklaması", "sack", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 8, "Fiyat", "sfiy", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 9, "İsk%", "sisko", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 10, "Tutar", "stut", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)
        GRIDX1.Kolon_Ekle(DGV3, "T", 11, "İsk Tut", "sist", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT1)

        ' Fills the approval filter with all, approved and unapproved in that order, and index 0
        ' selects "all".
        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_Tumu)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_ONAYLI)
        ComboBox6.Items.Add(eyaz.eyazdll4.XL_ONAYSIZ)

        ComboBox6.SelectedIndex = 0

        tur_doldur(ComboBox1)
        depo_doldur()
        SUBE_doldur()

        ' ENT_GIT chains Enter navigation from TbTarih3 to TbTarih4 and then to GG_Combo.
        ' TextBox8_KeyPress leads into TbTarih3.
        TbTarih3.ENT_GIT = TbTarih4
        TbTarih4.ENT_GIT = GG_Combo

        sorgula_chk = ""
        sorgula_chk = "SELECT a_id, a_adi FROM tbl_sevk_statu Order By a_id"
        ' ComboBox2 binds the status table as it comes back and preselects id 0. An exception from
        ' setting the value is swallowed so the load can finish.
        tablo = eyaz.eyazdll4.SQL_TABLO(sorgula_chk, "T", False, False, False)
        ComboBox2.ValueMember = "a_id"
        ComboBox2.DisplayMember = "a_adi"
        ComboBox2.DataSource = tablo
        Try
            ComboBox2.SelectedValue = 0
        Catch ex As Exception

        End Try

        sorgula_chk = ""
        sorgula_chk = "SELECT a_id, a_adi FROM tbl_sevk_statu Order By a_id"
        ' ComboBox3 gets an extra row with id -1 labelled "all", which is then selected, so this
        ' status filter starts unrestricted. This table is a local variable, separate from any
        ' tablo2 used elsewhere in the class.
        tablo2 = eyaz.eyazdll4.SQL_TABLO(sorgula_chk, "T", True, True, True)
        tablo2.Rows.Add(-1, eyaz.eyazdll4.XL_Tumu)
        ComboBox3.ValueMember = "a_id"
        ComboBox3.DisplayMember = "a_adi"
        ComboBox3.DataSource = tablo2

        Try
            ComboBox3.SelectedValue = -1
        Catch ex As Exception

        End Try

        ' Starts the cursor on the first row of the "bos" column in TGrid1's grid and keeps that
        ' cell in H_Hucre.
        TGrid1.Focus()
        H_Hucre = TGrid1.DGV("bos", 0)
        TGrid1.DGV.CurrentCell = H_Hucre

        ' "0" is the resting value of the tab flag. Button8 raises it to "1" only while it
        ' switches tabs in code.
        TabControl1.Tag = "0"


        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)

    End Sub

    ''' <summary>
    ''' Closes the open document and returns to the list. It asks for confirmation first in two
    ''' cases: an existing document whose approve button is still enabled, or a new document that
    ''' already has a nonzero id. Answering no leaves everything as it is.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        If KKON.Text <> eyaz.eyazdll4.X_YENI_KAYIT And Button7.Enabled Then
            If eyaz.eyazdll4.SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE") = XL_Hayir Then Exit Sub
        End If

        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If eyaz.eyazdll4.SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = XL_Hayir Then Exit Sub
        End If


        ' Passes this form's name, the document type from FTUR.Tag and the current id to Belge_Ac.
        ' Val turns empty or non-numeric text into 0.
        eyaz.eyazdll4.Belge_Ac("DEPISTEK_ONAY", Val(FTUR.Tag), Val(K_ID.Text), 0)

        tablo2.Clear()

        ' The flag is set to "1" only around the jump to the first tab, then reset to "0".
        TabControl1.Tag = "1"
        TabControl1.SelectedIndex = 0
        TabControl1.Tag = "0"

        ' Swaps the visible group boxes back to the list view and re-enables Button7 for the next
        ' document. The list is then refreshed through Button2's handler before totals are
        ' recalculated.
        GroupBox1.Visible = False
        GroupBox2.Visible = True

        Button7.Enabled = True

        Button2_Click(sender, e)

        Try
        Catch ex As Exception

        End Try

        toplam_bul()
        DGV1.Focus()

    End Sub

    ''' <summary>
    ''' Opens the current DGV1 row for editing. When no cell is current, reading RowIndex throws,
    ''' and the user is warned and sent back to the first date box.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim SECK_ID As Int64 = 0
        Dim secKUL_ONAY As Int64 = 0
        Dim secYON_ONAY As Int64 = 0

        secKUL_ONAY = 0
        secYON_ONAY = 0

        Try
            SECK_ID = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
            secKUL_ONAY = Val(Trim(DGV1.Item("a_kulonay", DGV1.CurrentCell.RowIndex).Value))
            secYON_ONAY = Val(Trim(DGV1.Item("a_yononay", DGV1.CurrentCell.RowIndex).Value))

        Catch ex As Exception
            eyaz.eyazdll4.SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            TbTarih1.Focus()
            Exit Sub
        End Try

        ' The approve button's label follows the manager approval value: 0 shows "approve", and
        ' any other value shows "cancel approval".
        If secYON_ONAY = 0 Then
            Button11.Text = eyaz.eyazdll4.XL_ONAYLA
        Else
            Button11.Text = eyaz.eyazdll4.XL_ONAYIPTAL
        End If

        ' After the document is loaded, saving is enabled and Panel6 is disabled so the list
        ' filters cannot be changed while a document is open.
        belge_duzelt()
        BFis_Kaydet.Enabled = True
        Panel6.Enabled = False

    End Sub

    ''' <summary>
    ''' Removes the form's entry from U_YONET, marks Button6.Tag as "1" and disposes the form.
    ''' </summary>
    Private Sub Button6_Click_3(sender As Object, e As EventArgs) Handles Button6.Click

        U_YONET.CIKART("Sipariş Takibi")
        Button6.Tag = "1"
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Assigns a new document number only when TextBox7 is blank. Otherwise it just moves on to
    ''' TextBox8.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim ID As Int64
        ID = Val(FTUR.Tag)
        If Trim(TextBox7.Text) = "" Then
            ' K_ID gets the raw number from MAX_FIS_DIST before any padding, so Val(K_ID.Text)
            ' stays numeric. Only the displayed number is then left-padded to 10 digits, for
            ' example "123" becomes "0000000123".
            TextBox7.Text = eyaz.eyazdll4.TSAY.MAX_FIS_DIST(ID, 0)
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
            If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0"c, 10 - TextBox7.Text.Length) & TextBox7.Text
        Else
            TextBox8.Focus()
        End If

    End Sub

    ''' <summary>
    ''' ChrW(13) is the Enter key. Setting Handled stops the key from reaching the text box, and
    ''' focus moves to Button10 instead.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            Button10.Focus()
            e.Handled = True
        End If

    End Sub


    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TbTarih3.Focus()
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Enter here jumps into the grid at the hidden "bos" cell of row 0.
    ''' </summary>
    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TGrid1.Focus()
            H_Hucre = TGrid1.DGV("bos", 0)
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' F5 runs the same number assignment as clicking Button10.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves the list filters forward in the order ComboBox1, TextBox4, TextBox11 and then
    ''' the refresh button Button2.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TextBox4.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TextBox11.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged

    End Sub

    Private Sub TextBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            Button2.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows GroupBox4 and loads into DGV2 the stock movement headers linked to the open document.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click

        GroupBox4.Visible = True

        Dim sorgu As String = ""
        Dim tablo1 As New DataTable

        ' Table names are built from the KUL.tper and KUL.tfrm prefixes. The ambar table is joined
        ' twice: a_ambar_id gives the exit depot name (C_DEPO) and a_oplan_id gives the entry
        ' depot name as ambar_1 (G_DEPO).
        sorgu = "SELECT " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_tur, " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_id, " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_tarih, " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_kod, " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_bno, "
        sorgu &= " " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_ack, " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_tuttop, " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_ambar_id, " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_oplan_id, " & eyaz.eyazdll4.KUL.tfrm & "ambar.a_adi AS C_DEPO, "
        sorgu &= " " & eyaz.eyazdll4.KUL.tfrm & "ambar_1.a_adi AS G_DEPO"
        sorgu &= " FROM " & eyaz.eyazdll4.KUL.tper & "stkhmas INNER JOIN"
        sorgu &= " " & eyaz.eyazdll4.KUL.tfrm & "ambar ON " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_ambar_id = " & eyaz.eyazdll4.KUL.tfrm & "ambar.a_id INNER JOIN"
        sorgu &= " " & eyaz.eyazdll4.KUL.tfrm & "ambar AS " & eyaz.eyazdll4.KUL.tfrm & "ambar_1 ON " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_oplan_id = " & eyaz.eyazdll4.KUL.tfrm & "ambar_1.a_id"
        ' The link table is matched on both type and id. Because every join is INNER, a header
        ' with no matching depot row or link row is left out of the result.
        sorgu &= " INNER JOIN " & eyaz.eyazdll4.KUL.tper & "depistbag ON " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_tur = " & eyaz.eyazdll4.KUL.tper & "depistbag.a_dtf_tur AND " & eyaz.eyazdll4.KUL.tper & "stkhmas.a_id = " & eyaz.eyazdll4.KUL.tper & "depistbag.a_dtf_id"
        sorgu &= " WHERE "
        ' Keeps only link rows whose a_dif_tur is 89 and whose a_dif_id equals the open document's
        ' id. Val makes a blank K_ID become 0.
        sorgu &= " (" & eyaz.eyazdll4.KUL.tper & "depistbag.a_dif_tur = 89) AND "
        sorgu &= " (" & eyaz.eyazdll4.KUL.tper & "depistbag.a_dif_id = " & Val(K_ID.Text) & ")"

        tablo1 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
        eyaz.eyazdll4.DGV_Data_Yukle(DGV2, tablo1)


    End Sub

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            DGV1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Saves the open document by calling belge_kaydet with argument 0.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        belge_kaydet(0)
    End Sub

    ''' <summary>
    ''' Extra notes need a saved document, so new records are refused with a warning.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            eyaz.eyazdll4.SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If
        ' Hands the note form the displayed number, the numeric id in TextBox7.Tag and the
        ' document type. It calls not_oku before ShowDialog so existing notes are shown, and focus
        ' returns to TextBox9 after the dialog closes.
        Dim form As New EK_NOTLAR
        form.TextBox7.Text = TextBox7.Text
        form.TextBox7.Tag = K_ID.Text
        form.FTUR.Text = FTUR.Text
        form.FTUR.Tag = FTUR.Tag
        form.not_oku()
        form.ShowDialog()
        TextBox9.Focus()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        eyaz.eyazdll4.YARDIM_CAGIR("DISTFIS.html")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Shows record info for the depistmas table, identified by the document type and the
        ' current id.
        eyaz.eyazdll4.INFO_GORSER(eyaz.eyazdll4.KUL.tper & "depistmas", "H2", Val(FTUR.Tag), Val(K_ID.Text))
    End Sub


    ''' <summary>
    ''' Stores DGV1's current column layout under "DGV1", the key that Load reads back.
    ''' </summary>
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        eyaz.eyazdll4.Tablo_Kolon_Kaydet("DGV1", DGV1, Me)
        eyaz.eyazdll4.SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        DGV1.Focus()
    End Sub

    ''' <summary>
    ''' Cancelling the event stops the grid from raising its default error dialog when a cell value
    ''' cannot be formatted or parsed.
    ''' </summary>
    Private Sub DGV1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV1.DataError
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Enter on a list row opens it for editing through Button4's handler.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Enter
                Button4_Click(sender, e)
        End Select
    End Sub
End Class
