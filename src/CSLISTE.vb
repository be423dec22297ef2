' Lists cheque or promissory-note records from the bordro detail table and shows them in DGV1 with
' a total amount and a row count. Load fills the default date range and the option lists, wires
' the Enter chains and builds the grid columns. csdurum refills the status list from the
' ComboBox1/ComboBox2 pair. Button1 turns the current control values into one SQL statement and
' runs it. For cheques, it then queries each endorsed row again to fill the counterpart account
' fields before binding the table.
Imports eyaz.eyazdll4

Partial Public Class CSLISTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ttextbox1 and Ttextbox2 are the start and end of the filtered range. Button1 passes their
    ''' text through TTAR.TR2UK for the BETWEEN clause and also copies the raw text into the B_Tarih
    ''' and S_Tarih result columns.
    ''' </summary>
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Ttextbox2 As eyaz.TbTarih
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ComboBox1 holds "Çek" or "Senet". Its first letter starts the type prefix that Button1
    ''' matches against a_tur.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox2 holds "Girişleri" or "Çıkışları". Its first letter is the second character of the
    ''' type prefix.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ComboBox3 holds the status filter. "Tümü" adds no status condition, and any other entry is
    ''' compared exactly with bordrodetay.a_durum.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Load sets this to TTAR.TAR, but the query in Button1 never reads it.
    ''' </summary>
    Friend WithEvents Ttextbox3 As eyaz.TbTarih
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Each matching branch clears ComboBox3, adds the status names and selects index 0 ("Tümü"),
    ''' so every refill also drops any active status filter. If either combo text matches no branch,
    ''' the old items stay.
    ''' </summary>
    Public Sub csdurum()
        If ComboBox1.Text = "Çek" Then
            ' Entry lists get ten choices: "Tümü" plus nine statuses.
            If ComboBox2.Text = "Girişleri" Then
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Tümü")
                ComboBox3.Items.Add("Portföyde")
                ComboBox3.Items.Add("Ciro")
                ComboBox3.Items.Add("Tahsil Edildi")
                ComboBox3.Items.Add("Banka Tahsil")
                ComboBox3.Items.Add("Banka Teminat")
                ComboBox3.Items.Add("Bankada Tahsil Edildi")
                ComboBox3.Items.Add("Bankada Karşılıksız")
                ComboBox3.Items.Add("Müşteriye İade")
                ComboBox3.Items.Add("Karşılıksız")
                ComboBox3.SelectedIndex = 0
            End If
            ' Exit lists get five choices. "Ciro" appears on both sides and is the status Button1
            ' uses to find counterpart accounts.
            If ComboBox2.Text = "Çıkışları" Then
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Tümü")
                ComboBox3.Items.Add("Kendimizin")
                ComboBox3.Items.Add("Ciro")
                ComboBox3.Items.Add("Ödendi")
                ComboBox3.Items.Add("Pörtföye İade")
                ComboBox3.SelectedIndex = 0
            End If
        End If
        ' The Senet branches add exactly the same two lists as the Çek branches.
        If ComboBox1.Text = "Senet" Then
            If ComboBox2.Text = "Girişleri" Then
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Tümü")
                ComboBox3.Items.Add("Portföyde")
                ComboBox3.Items.Add("Ciro")
                ComboBox3.Items.Add("Tahsil Edildi")
                ComboBox3.Items.Add("Banka Tahsil")
                ComboBox3.Items.Add("Banka Teminat")
                ComboBox3.Items.Add("Bankada Tahsil Edildi")
                ComboBox3.Items.Add("Bankada Karşılıksız")
                ComboBox3.Items.Add("Müşteriye İade")
                ComboBox3.Items.Add("Karşılıksız")
                ComboBox3.SelectedIndex = 0
            End If
            If ComboBox2.Text = "Çıkışları" Then
                ComboBox3.Items.Clear()
                ComboBox3.Items.Add("Tümü")
                ComboBox3.Items.Add("Kendimizin")
                ComboBox3.Items.Add("Ciro")
                ComboBox3.Items.Add("Ödendi")
                ComboBox3.Items.Add("Pörtföye İade")
                ComboBox3.SelectedIndex = 0
            End If
        End If
    End Sub
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' The Tag is set to "1" before Dispose, so the button records that the form was closed
        ' through it.
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub
    Private Sub CSLISTE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub


    ''' <summary>
    ''' Order matters here: the grid columns must exist before KOLON_OKU reads settings for them,
    ''' and Lisan_Yukle runs last, after every caption is in place.
    ''' </summary>
    Private Sub CSLISTE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Ttextbox1.TextBox1.Text = "01.01." & TTAR.SENE(TTAR.TARIH)
        Ttextbox2.TextBox1.Text = "31.12." & TTAR.SENE(TTAR.TARIH)
        Ttextbox3.TextBox1.Text = TTAR.TAR
        ' Each lookup's caption is translated through Sozlukde_Bul. Its Tag names a lookup key,
        ' and T_ENT_GIT is assigned the following control: Button5 for the cash lookup, Button1
        ' for the bank and customer lookups.
        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Kasa Kodu", L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "KASA_Y"
        HL_LISTE1.T_ENT_GIT = Button5
        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Banka Kodu", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "BANKA_Y"
        HL_LISTE2.T_ENT_GIT = Button1
        HL_LISTE3.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        HL_LISTE3.T_BASLIK.Tag = "CARI_Y"
        HL_LISTE3.T_ENT_GIT = Button1
        ' The Enter chain runs Ttextbox1 → Ttextbox2 → ComboBox3.
        Ttextbox1.ENT_GIT = Ttextbox2
        Ttextbox2.ENT_GIT = ComboBox3

        ' Selecting index 0 on ComboBox1 and ComboBox2 makes "Çek"/"Girişleri" the default, which
        ' gives the type prefix "ÇG".
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Çek")
        ComboBox1.Items.Add("Senet")
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Girişleri")
        ComboBox2.Items.Add("Çıkışları")
        ComboBox2.SelectedIndex = 0
        ' ComboBox5 is filled here but is not read by the query in Button1.
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add("Kasa")
        ComboBox5.Items.Add("Banka")
        ComboBox5.SelectedIndex = 0

        ' Index 0 filters on bordrodetay.a_vadetar and index 1 on bordro.a_bordrotar. With no
        ' selection (-1), no date condition is added.
        ComboBox6.Items.Clear()
        ComboBox6.Items.Add("Vade Tarih Aralığı")
        ComboBox6.Items.Add("Bordro Tarih Aralığı")
        ComboBox6.SelectedIndex = 0
        ' The index picks the ORDER BY in Button1: 0 sorts by due date then customer code, 1 sorts
        ' by customer code then due date.
        ComboBox7.Items.Clear()
        ComboBox7.Items.Add("Vade Tarihi (+) Cari Hesap Kodu   ")
        ComboBox7.Items.Add("Cari Hesap Kodu (+) Vade Tarihi   ")
        ComboBox7.SelectedIndex = 0


        ' The fifth argument of each call is a column name or alias produced by Button1's SELECT,
        ' including bnk_kod/bnk_adi, the literal Liste_Turu/B_Tarih/S_Tarih and the
        ' a_kckod/a_kcad/a_crtar fields filled later.
        Dim Font As New Font("Arial", 8, FontStyle.Bold)
        With New IZGARA2
            .Kolon_Ekle(DGV1, "T", 0, "Türü", "a_tur", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 1, "B.No", "a_bordrono", 50, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 2, "Cari Id", "a_masterid", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 3, "Çek Id", "a_id", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 4, "Portföy No", "a_portno", 50, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 5, "Vade Tar.", "a_vadetar", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 6, "Borçlu", "a_borclu", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            ' The amount column is the only one given "0", "##,###.#0" and 4 instead of empty
            ' strings and 0.
            .Kolon_Ekle(DGV1, "T", 7, "Tutarı", "a_tutar", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 8, "Cari Kodu", "a_kod", 60, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 9, "Cari Adı", "a_adi", 120, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            ' The header text is read once here, when ComboBox1 shows "Çek", and is not rebuilt
            ' when the selection later changes.
            .Kolon_Ekle(DGV1, "T", 10, ComboBox1.Text & " Durum", "a_durum", 90, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 11, "Banka_ID", "a_banka", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 12, "Banka Kodu", "bnk_kod", 60, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 13, "Banka Adı", "bnk_adi", 120, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 14, "Tahsilat Türü", "a_tahtur", 120, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 15, "Tahsilat Nosu", "a_tahid", 120, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 16, "Seri Nosu", "a_serino", 120, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 17, "Bordro Tarihi", "a_bordrotar", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 18, "Tanzim Tarihi", "a_tanzimtar", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 19, "Karşı Cari Kodu", "a_kckod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 20, "Karşı Cari Adi", "a_kcad", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 21, "Ciro Tarihi", "a_crtar", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 22, "Liste Türü", "Liste_Turu", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 23, "B.Tarih", "B_Tarih", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)
            .Kolon_Ekle(DGV1, "T", 24, "S.Tarih", "S_Tarih", 10, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font)

        End With

        ' KOLON_OKU runs only after all 25 columns have been added.
        KOLON_OKU("DGV1", DGV1, Me)

        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Builds the statement by string concatenation. KUL.tfrm prefixes every table name, and
    ''' user-typed text has each single quote doubled before it is quoted.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Stmt As String
        Dim dt As New DataTable
        Dim dt2 As New DataTable

        ' Example: "Çek" + "Çıkışları" gives "ÇÇ", so LIKE 'ÇÇ%' matches types such as "ÇÇC".
        ' "Senet" + "Girişleri" gives "SG".
        Dim Tip As String = Mid(ComboBox1.Text, 1, 1)
        Tip = Tip & Mid(ComboBox2.Text, 1, 1)

        Dim durum As String = ComboBox3.Text
        Dim improt As String = ""
        Stmt = ""
        ' TOP 100 PERCENT returns every matching row.
        Stmt = "SELECT  TOP 100 PERCENT " & KUL.tfrm & "bordrodetay.a_tur, " & KUL.tfrm & "bordrodetay.a_masterid, " & KUL.tfrm & "bordrodetay.a_id, " & KUL.tfrm & "bordrodetay.a_portno, "
        Stmt = Stmt & " " & KUL.tfrm & "bordrodetay.a_vadetar, " & KUL.tfrm & "bordrodetay.a_borclu, " & KUL.tfrm & "bordrodetay.a_tutar, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, "
        Stmt = Stmt & " " & KUL.tfrm & "bordrodetay.a_durum, " & KUL.tfrm & "bordrodetay.a_banka, " & KUL.tfrm & "banka.a_kod AS bnk_kod, " & KUL.tfrm & "banka.a_adi AS bnk_adi,"
        Stmt = Stmt & " " & KUL.tfrm & "bordro.a_bordrono, "
        Stmt = Stmt & " " & KUL.tfrm & "bordro.a_bordrotar, "
        Stmt = Stmt & " " & KUL.tfrm & "bordrodetay.a_serino, "
        Stmt = Stmt & " " & KUL.tfrm & "bordrodetay.a_tanzimtar, "
        ' These literal columns label the list (e.g. "Çek Girişleri") and echo the typed dates.
        ' The three empty strings at the end create a_kckod, a_kcad and a_crtar in the result, so
        ' the loop below can write into them.
        Stmt = Stmt & " '" & Replace(ComboBox1.Text, "'", "''") & " " & Replace(ComboBox2.Text, "'", "''") & "' As Liste_Turu, "
        Stmt = Stmt & " '" & Replace(Ttextbox1.TextBox1.Text, "'", "''") & "' As B_Tarih, "
        Stmt = Stmt & " '" & Replace(Ttextbox2.TextBox1.Text, "'", "''") & "' As S_Tarih, "
        Stmt = Stmt & " " & KUL.tfrm & "bordrodetay.a_tahtur, "
        Stmt = Stmt & " " & KUL.tfrm & "bordrodetay.a_tahid,"
        Stmt = Stmt & " '' As a_kckod,"
        Stmt = Stmt & " '' As a_kcad, "
        Stmt = Stmt & " '' As a_crtar "


        ' bordro is joined on both a_tur and a_id. The inner join to cari drops detail rows
        ' without a matching customer, while the left join to banka keeps rows with no bank and
        ' leaves bnk_kod/bnk_adi null.
        Stmt = Stmt & " FROM " & KUL.tfrm & "bordrodetay INNER JOIN"
        Stmt = Stmt & " " & KUL.tfrm & "bordro ON " & KUL.tfrm & "bordrodetay.a_tur = " & KUL.tfrm & "bordro.a_tur AND " & KUL.tfrm & "bordrodetay.a_masterid = " & KUL.tfrm & "bordro.a_id INNER JOIN"
        Stmt = Stmt & " " & KUL.tfrm & "cari ON " & KUL.tfrm & "bordro.a_cariid = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        Stmt = Stmt & " " & KUL.tfrm & "banka ON " & KUL.tfrm & "bordrodetay.a_bankaid = " & KUL.tfrm & "banka.a_id"
        Stmt = Stmt & " WHERE (" & KUL.tfrm & "bordrodetay.a_tur LIKE '" & Replace(Tip, "'", "''") & "%') "
        ' Serial number and debtor are prefix matches (value followed by %), whereas the customer
        ' and bank codes below must match exactly.
        If TextBox1.Text <> "" Then Stmt = Stmt & " AND (" & KUL.tfrm & "bordrodetay.a_serino Like '" & Replace(TextBox1.Text, "'", "''") & "%')"
        ' BETWEEN includes both ends, so records dated on 01.01 and on 31.12 are both listed.
        If ComboBox6.SelectedIndex = 0 Then Stmt = Stmt & " AND (" & KUL.tfrm & "bordrodetay.a_vadetar BETWEEN '" & Replace(TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") & "' and '" & Replace(TTAR.TR2UK(Ttextbox2.TextBox1.Text), "'", "''") & "')"
        If ComboBox6.SelectedIndex = 1 Then Stmt = Stmt & " AND (" & KUL.tfrm & "bordro.a_bordrotar BETWEEN '" & Replace(TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") & "' and '" & Replace(TTAR.TR2UK(Ttextbox2.TextBox1.Text), "'", "''") & "')"
        If durum <> "Tümü" Then Stmt = Stmt & " AND (" & KUL.tfrm & "bordrodetay.a_durum = '" & Replace(durum, "'", "''") & "')"
        If HL_LISTE3.T_Kod.Text <> "" Then Stmt = Stmt & " AND (" & KUL.tfrm & "cari.a_kod = '" & Replace(HL_LISTE3.T_Kod.Text, "'", "''") & "')"
        If TextBox2.Text <> "" Then Stmt = Stmt & " AND (" & KUL.tfrm & "bordrodetay.a_borclu Like '" & Replace(TextBox2.Text, "'", "''") & "%')"
        ' The bank-code filter only applies to Çek Çıkışları. For the other three pairs, HL_LISTE2
        ' is ignored.
        If ComboBox1.Text = "Çek" And ComboBox2.Text = "Çıkışları" Then
            If HL_LISTE2.T_Kod.Text <> "" Then Stmt = Stmt & " AND (" & KUL.tfrm & "banka.a_kod = '" & Replace(HL_LISTE2.T_Kod.Text, "'", "''") & "')"
        End If
        ' With no ComboBox7 selection, no ORDER BY is added.
        Select Case ComboBox7.SelectedIndex
            Case 0
                Stmt = Stmt & " ORDER BY " & KUL.tfrm & "bordrodetay.a_vadetar, " & KUL.tfrm & "cari.a_kod "
            Case 1
                Stmt = Stmt & " ORDER BY " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "bordrodetay.a_vadetar "
        End Select
        ' V_SQL shows the exact statement that was executed.
        V_SQL.Text = Stmt
        dt = SQL_TABLO(Stmt, "TABLO", False, False, False)

        ' Only cheque lists are enriched. Each row with status "Ciro" runs one extra query, so the
        ' query count grows with the number of endorsed rows.
        If ComboBox1.Text = "Çek" Then
            For p As Long = 0 To dt.Rows.Count - 1
                If NULA(dt, p, "a_durum") = "Ciro" Then
                    Dim Tp As String
                    ' The lookup switches sides. An exit row "ÇÇC" searches entry type "ÇG", and
                    ' any other type searches "ÇÇC". Example: an entry row with portfolio 12 and
                    ' serial A1 finds the "ÇÇC" Ciro row with portfolio 12 and serial A1 and takes
                    ' that bordro's customer.
                    If NULA(dt, p, "a_tur") = "ÇÇC" Then
                        Tp = "ÇG"
                    Else
                        Tp = "ÇÇC"
                    End If
                    Stmt = ""
                    Stmt = "SELECT " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi,"
                    Stmt = Stmt & " " & KUL.tfrm & "bordrodetay.a_tanzimtar"
                    Stmt = Stmt & " FROM " & KUL.tfrm & "bordrodetay INNER JOIN"
                    ' This join matches on a_masterid only. The type is instead enforced by
                    ' requiring both bordrodetay.a_tur and bordro.a_tur to equal Tp.
                    Stmt = Stmt & " " & KUL.tfrm & "bordro ON " & KUL.tfrm & "bordrodetay.a_masterid = " & KUL.tfrm & "bordro.a_id INNER JOIN"
                    Stmt = Stmt & " " & KUL.tfrm & "cari ON " & KUL.tfrm & "bordro.a_cariid = " & KUL.tfrm & "cari.a_id"

                    Stmt = Stmt & " WHERE "
                    Stmt = Stmt & " (" & KUL.tfrm & "bordrodetay.a_tur = '" & Tp & "') AND "
                    Stmt = Stmt & " (" & KUL.tfrm & "bordro.a_tur = '" & Tp & "') AND "
                    Stmt = Stmt & " (" & KUL.tfrm & "bordrodetay.a_durum = 'Ciro') AND "
                    Stmt = Stmt & " (" & KUL.tfrm & "bordrodetay.a_portno = '" & Replace(NULA(dt, p, "a_portno"), "'", "''") & "') AND "
                    Stmt = Stmt & " (" & KUL.tfrm & "bordrodetay.a_serino = '" & Replace(NULA(dt, p, "a_serino"), "'", "''") & "')"

                    dt2 = SQL_TABLO(Stmt, "T", False, False, False)
                    ' Only the first matching row is used. Its customer code and name become the
                    ' counterpart fields, and its a_tanzimtar becomes the endorsement date.
                    dt.Rows(p)("a_kckod") = NULA(dt2, 0, "a_kod")
                    dt.Rows(p)("a_kcad") = NULA(dt2, 0, "a_adi")
                    dt.Rows(p)("a_crtar") = NULA(dt2, 0, "a_tanzimtar")
                End If
            Next
        End If

        ' Binding happens after the loop, so the grid shows the filled counterpart columns.
        DGV1.DataSource = dt
        Dim Toplam As Double = 0
        ' The total adds a_tutar through NULD for every row, whatever its status.
        For k As Long = 0 To dt.Rows.Count - 1
            Toplam = Toplam + NULD(dt, k, "a_tutar")
        Next
        ' With the culture's separators, 1234.5 shows as "1,234.50". Because the pattern has no
        ' zero before the decimal point, a total of 0 shows as ".00".
        Label7.Text = Format(Toplam, "###,###.00")
        ' Label25 receives the row count.
        Label25.Text = dt.Rows.Count
    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GB1.Enter

    End Sub
End Class
