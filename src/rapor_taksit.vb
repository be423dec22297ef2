' Lets the user list installment debts for a date range and then print them, either as the paid
' list or the unpaid list. form_ilkle builds the filter choices and grid columns.
' SimpleButton1_Click assembles one SQL query from those filters and binds the result to XGrid1.
' Button1_Click sends whatever table the grid holds to a report file chosen by the same list
' choice. Changing the list empties the grid, because the two queries return different columns.
' For the unpaid list, the user can also queue one row per customer in tbl_smsgon.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports eyaz
Imports eyaz.eyazdll4

Public Class rapor_taksit
    Public r_dosya As String
    Public b_a As String, b_atop As String
    ''' <summary>
    ''' cari is rebuilt at the start of every search as a SQL fragment for the customer code range,
    ''' and is left empty when either end of the range is blank.
    ''' </summary>
    Public risk As String, tar As String, cari As String, mtur As String
    Public mgr As String

    ''' <summary>
    ''' form_ilkle runs first so the combo items and grid columns exist before the branch list is
    ''' filled and Lisan_Yukle is applied to the form.
    ''' </summary>
    Private Sub rapor_taksit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call form_ilkle()
        Me.Location = New Point(0, 0)
        ' The branch choices are filled for the logged-in user's code. Whatever is later ticked in
        ' CbM_Sube decides which a_sube_id values both queries accept.
        Call CbM_Sube_Doldur(CbM_Sube, Val(eyazdll4.KUL.KOD), True, CB_IS_SUBE, True)

        eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Every combo item is added through Sozlukde_Bul, and all later comparisons call Sozlukde_Bul
    ''' with the same key. A selected item's Text therefore matches the tested value whatever
    ''' language is active.
    ''' </summary>
    Sub form_ilkle()

        HL_Cari1.T_BASLIK.Text = eyazdll4.Sozlukde_Bul("Başlangıç Cari", eyazdll4.L_LISAN)
        HL_Cari1.T_BASLIK.Tag = "CARI_Y"
        ' T_ENT_GIT links the first customer box to the second, and the second to TextBox20, so
        ' keyboard entry moves through the range and then into the type filter.
        HL_Cari1.T_ENT_GIT = HL_Cari2
        HL_Cari2.T_BASLIK.Text = eyazdll4.Sozlukde_Bul("Bitiş Cari", eyazdll4.L_LISAN)
        HL_Cari2.T_BASLIK.Tag = "CARI_Y"
        HL_Cari2.T_ENT_GIT = TextBox20

        ComboBox1.Items.Add(eyazdll4.Sozlukde_Bul("Tüm Müşteriler", eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyazdll4.Sozlukde_Bul("İcraya Verilenler (Avukat)", eyazdll4.L_LISAN))
        ComboBox1.Items.Add(eyazdll4.Sozlukde_Bul("İcraya Verilmeyenler", eyazdll4.L_LISAN))

        ' Index 0 is the first item added, so a new form starts with SORGU2 and SORGU3 empty in
        ' the search, which means no lawyer column and no lawyer filter.
        ComboBox1.SelectedIndex = 0

        ComboBox4.Items.Add(eyazdll4.Sozlukde_Bul("Taksidini Ödemeyenler", eyazdll4.L_LISAN))
        ComboBox4.Items.Add(eyazdll4.Sozlukde_Bul("Taksidini Ödeyenler", eyazdll4.L_LISAN))

        ComboBox2.Items.Add(eyazdll4.Sozlukde_Bul("Cari Hesap Koduna Göre", eyazdll4.L_LISAN))
        ComboBox2.Items.Add(eyazdll4.Sozlukde_Bul("Cari Hesap Adına Göre", eyazdll4.L_LISAN))
        ComboBox2.Items.Add(eyazdll4.Sozlukde_Bul("Tarihe Göre", eyazdll4.L_LISAN))

        ' The default range runs from the first of January of the current year up to today. Both
        ' texts go through TTAR.TR2UK before they reach SQL.
        TextBox5.Text = "01.01." & Now.Year
        TextBox6.Text = Now.ToShortDateString

        ' The unpaid list is the default, so a first search with no changes runs the query that
        ' takes no takdetode join.
        ComboBox4.Text = eyazdll4.Sozlukde_Bul("Taksidini Ödemeyenler", eyazdll4.L_LISAN)
        ComboBox2.Text = eyazdll4.Sozlukde_Bul("Cari Hesap Koduna Göre", eyazdll4.L_LISAN)

        Dim Font1 As New Font("Arial", 8, FontStyle.Bold)

        ' Each grid column binds by the field name in its fourth argument, so these names must
        ' match the SELECT column names. vade and mebla exist only in the paid query, so under the
        ' unpaid list those two columns stay empty.
        XGrid1.X_Kolon_Ekle("T", 0, "Cari ID", "a_cari", 80, 15, "0", "", 0, True, False, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 1, "Cari Kod", "a_kod", 150, 15, "0", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 2, "Cari Adı", "a_adi", 300, 15, "0", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 3, "Gsm", "a_fgsm", 80, 15, "", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 4, "Gsm2", "a_fgsm2", 80, 15, "", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 5, "Telefon", "a_ftel", 80, 15, "", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 6, "Tarih", "a_ttarih", 80, 15, "0", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 7, "Vade", "vade", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 8, "Borcu", "a_borcu", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 9, "Ödenen", "a_odenen", 80, 15, "0", "##,###.#0", 4, True, False, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 10, "Kalan", "a_kalan", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 11, "Mebla", "mebla", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, Font1)
        ' A change of list (ComboBox4) empties the grid by selecting all its rows and deleting them.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True

    End Sub


    ''' <summary>
    ''' The report receives the table now bound to the grid, not a fresh query. A search must
    ''' therefore be run after the last list change, or the report gets the rows emptied by
    ''' ComboBox4_SelectedIndexChanged. If ComboBox4 matches neither item, no report opens.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim TABLO As New DataTable

        TABLO = XGrid1.DataSource

        If ComboBox4.Text = eyazdll4.Sozlukde_Bul("Taksidini Ödeyenler", eyazdll4.L_LISAN) Then
            Dim f_goster As New FR_Goster
            f_goster.R_TUR = "DATA"
            ' The paid and unpaid lists each use their own report file, because their tables carry
            ' different columns.
            f_goster.R_DOSYA = "r_takode1.frx"
            f_goster.R_VERI = TABLO
            f_goster.R_SQL = ""
            f_goster.MdiParent = F_ANA
            f_goster.Show()
        End If

        If ComboBox4.Text = eyazdll4.Sozlukde_Bul("Taksidini Ödemeyenler", eyazdll4.L_LISAN) Then
            Dim f_goster As New FR_Goster
            f_goster.R_TUR = "DATA"
            f_goster.R_DOSYA = "r_takode0.frx"
            f_goster.R_VERI = TABLO
            f_goster.R_SQL = ""
            f_goster.MdiParent = F_ANA
            f_goster.Show()
            FARE(Me, 0)
        End If

    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it; the grid data and any open report windows are not touched
        ' here.
        Me.Dispose()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Enter walks the form in a fixed order: ComboBox4, ComboBox2, TextBox5, TextBox6,
        ' TextBox20, TextBox21, then Button1. Setting Handled stops the Enter key itself reaching
        ' the box.
        If e.KeyChar = Chr(13) Then TextBox6.Focus() : e.Handled = True
        KeyPress_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        KeyDown_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = Chr(13) Then TextBox20.Focus() : e.Handled = True
        KeyPress_DATE(TextBox6, e)
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = Chr(13) Then TextBox5.Focus() : e.Handled = True
    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then ComboBox2.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then TextBox20.Focus() : e.Handled = True
    End Sub

    ''' <summary>
    ''' KOD is cleared before the dialog opens, so an empty KOD afterwards means nothing was picked
    ''' and TextBox20 keeps its old text. TextBox20 filters cari.a_htur in both queries.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim F_CARIHT As New CARIHT
        F_CARIHT.KOD = ""
        F_CARIHT.ShowDialog()
        If F_CARIHT.KOD <> "" Then
            TextBox20.Text = F_CARIHT.KOD
        End If
        F_CARIHT.Dispose()
        TextBox20.Focus()
    End Sub

    ''' <summary>
    ''' Same pattern as Button3_Click, but it fills TextBox21, which filters cari.a_hgrp.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim F_CARIHG As New CARIHG
        F_CARIHG.KOD = ""
        F_CARIHG.ShowDialog()
        If F_CARIHG.KOD <> "" Then
            TextBox21.Text = F_CARIHG.KOD
        End If
        F_CARIHG.Dispose()
        TextBox21.Focus()
    End Sub

    Private Sub TextBox20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox20.KeyDown
        ' F3 opens the same picker as Button3, so the code can be chosen without leaving the
        ' keyboard.
        If e.KeyCode = Keys.F3 Then Button3_Click(sender, e) : TextBox20.Focus()
    End Sub

    Private Sub TextBox21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.F3 Then Button2_Click(sender, e) : TextBox21.Focus()
    End Sub

    Private Sub TextBox20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        If e.KeyChar = Chr(13) Then TextBox21.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(13) Then Button1.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub
    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged

    End Sub
    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        ' Each date box is rewritten with tarih_mi's result when the user leaves it. Whatever
        ' tarih_mi returns is what TR2UK later converts.
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        TextBox6.Text = tarih_mi(TextBox6)
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' CheckBox1 applies only to the unpaid list, so it is shown just for that list. It is unticked
    ''' on every change, so the insert step never runs unless the user ticks it again.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        If ComboBox4.Text = eyazdll4.Sozlukde_Bul("Taksidini Ödemeyenler", eyazdll4.L_LISAN) Then
            CheckBox1.Checked = False
            CheckBox1.Visible = True
        Else
            CheckBox1.Checked = False
            CheckBox1.Visible = False
        End If

        ' The grid is cleared by selecting every row and deleting the selection, which relies on
        ' MultiSelect being switched on in form_ilkle.
        XGrid1.GridView1.SelectAll()
        XGrid1.GridView1.DeleteSelectedRows()

    End Sub

    ''' <summary>
    ''' Builds one query for the list chosen in ComboBox4, binds the result to XGrid1, and for the
    ''' unpaid list may insert rows into tbl_smsgon. If ComboBox4 matches neither item, nothing runs
    ''' and the grid is left as it was.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim TABLO As New DataTable
        Dim SORGU, SORGU2, SORGU3 As String
        Dim MST, k, Z As Int64
        Dim gsms As String, bbb As String, kid As String

        kid = "" : gsms = "" : bbb = ""
        MST = 0 : k = 0 : Z = 0

        SORGU = "" : SORGU2 = "" : SORGU3 = ""
        ' SORGU2 adds icra.a_avukat to the SELECT list, and SORGU3 keeps rows where that value is
        ' present or absent. Both queries LEFT JOIN icra, so customers with no icra row get NULL
        ' here and count as "İcraya Verilmeyenler".
        Select Case ComboBox1.Text
            Case eyazdll4.Sozlukde_Bul("Tüm Müşteriler", eyazdll4.L_LISAN) : SORGU2 = "" : SORGU3 = ""
            Case eyazdll4.Sozlukde_Bul("İcraya Verilenler (Avukat)", eyazdll4.L_LISAN) : SORGU2 = ", " & KUL.tfrm & "icra.a_avukat" : SORGU3 = "  AND (NOT (" & KUL.tfrm & "icra.a_avukat IS NULL))"
            Case eyazdll4.Sozlukde_Bul("İcraya Verilmeyenler", eyazdll4.L_LISAN) : SORGU2 = ", " & KUL.tfrm & "icra.a_avukat" : SORGU3 = "  AND (" & KUL.tfrm & "icra.a_avukat IS NULL)"
        End Select

        cari = ""
        ' Both ends must be filled for a range to apply. For example, codes 120 and 129 give a_kod
        ' BETWEEN N'120' AND N'129', while filling only one end applies no code filter. Single
        ' quotes are doubled, so O'Neil becomes O''Neil inside the literal.
        If HL_Cari1.T_Kod.Text <> "" And HL_Cari2.T_Kod.Text <> "" Then
            cari = " AND (" & KUL.tfrm & "cari.a_kod BETWEEN N'" & Replace(HL_Cari1.T_Kod.Text, "'", "''") & "' AND N'" & Replace(HL_Cari2.T_Kod.Text, "'", "''") & "')"
        End If


        If ComboBox4.Text = eyazdll4.Sozlukde_Bul("Taksidini Ödeyenler", eyazdll4.L_LISAN) Then

            SORGU = ""
            SORGU = SORGU & "SELECT TOP 100000000 " & KUL.tper & "takdet.a_cari, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, " & KUL.tper & "takdet.a_ttarih, "
            SORGU = SORGU & " " & KUL.tper & "takdet.a_borcu, " & KUL.tper & "takdet.a_odenen, " & KUL.tper & "takdet.a_kalan, " & KUL.tfrm & "cari.a_htur, " & KUL.tfrm & "cari.a_hgrp, "
            SORGU = SORGU & " " & KUL.tper & "takdetode.a_tutar, " & KUL.tper & "takdetode.a_ttarih AS vade, " & KUL.tper & "takdetode.a_otarih, "
            SORGU = SORGU & " " & KUL.tper & "takdetode.a_odenen AS mebla, "
            SORGU = SORGU & " " & KUL.tfrm & "cari.a_fgsm, " & KUL.tfrm & "cari.a_aadi, "
            SORGU = SORGU & " " & KUL.tfrm & "cari.a_fgsm2, "
            SORGU = SORGU & " " & KUL.tfrm & "cari.a_ftel " & SORGU2
            SORGU = SORGU & " FROM         " & KUL.tper & "takdet INNER JOIN"
            SORGU = SORGU & " " & KUL.tfrm & "cari ON " & KUL.tper & "takdet.a_cari = " & KUL.tfrm & "cari.a_id INNER JOIN"
            ' takdet joins takdetode on a_tur, a_id and a_sira together. An INNER JOIN gives one
            ' result row per matching takdetode row, so one takdet row can appear several times,
            ' each time with its own vade and mebla.
            SORGU = SORGU & " " & KUL.tper & "takdetode ON " & KUL.tper & "takdet.a_tur = " & KUL.tper & "takdetode.a_tur AND "
            SORGU = SORGU & " " & KUL.tper & "takdet.a_id = " & KUL.tper & "takdetode.a_id And " & KUL.tper & "takdet.a_sira = " & KUL.tper & "takdetode.a_sira"
            SORGU = SORGU & " LEFT OUTER JOIN  " & KUL.tfrm & "icra ON " & KUL.tfrm & "cari.a_id = " & KUL.tfrm & "icra.a_cari"
            ' BETWEEN includes both ends, so installments dated exactly on either boundary are
            ' listed.
            SORGU = SORGU & " WHERE  (" & KUL.tper & "takdet.a_ttarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox6.Text), "'", "''") & "') "
            ' The paid list keeps only takdet rows whose a_odenen is non-zero.
            SORGU = SORGU & "  AND (" & KUL.tper & "takdet.a_odenen <> 0) "
            SORGU = SORGU & cari

            ' With branches ticked, rows from those branches and rows with no branch both pass.
            ' With none ticked, only rows with a NULL a_sube_id are returned.
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                SORGU = SORGU & " AND (" & KUL.tper & "takdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "takdet.a_sube_id IS NULL )"
            Else
                SORGU = SORGU & " AND (" & KUL.tper & "takdet.a_sube_id IS NULL)"
            End If

            If Trim(TextBox20.Text) <> "" Then
                SORGU = SORGU & "  AND (" & KUL.tfrm & "cari.a_htur = N'" & Replace(TextBox20.Text, "'", "''") & "')"
            End If
            If Trim(TextBox21.Text) <> "" Then
                SORGU = SORGU & "  AND (" & KUL.tfrm & "cari.a_hgrp = N'" & Replace(TextBox21.Text, "'", "''") & "')"
            End If
            SORGU = SORGU & SORGU3
            ' The three sort texts are different, so at most one ORDER BY is added. If ComboBox2
            ' holds none of them, the query has no ORDER BY and row order is left to the server.
            If ComboBox2.Text = eyazdll4.Sozlukde_Bul("Cari Hesap Koduna Göre", eyazdll4.L_LISAN) Then
                SORGU = SORGU & " ORDER BY dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tper & "takdet.a_ttarih"
            End If
            If ComboBox2.Text = eyazdll4.Sozlukde_Bul("Cari Hesap Adına Göre", eyazdll4.L_LISAN) Then
                SORGU = SORGU & " ORDER BY dbo." & KUL.tfrm & "cari.a_adi, dbo." & KUL.tper & "takdet.a_ttarih"
            End If
            If ComboBox2.Text = eyazdll4.Sozlukde_Bul("Tarihe Göre", eyazdll4.L_LISAN) Then
                SORGU = SORGU & " ORDER BY dbo." & KUL.tper & "takdet.a_ttarih, dbo." & KUL.tfrm & "cari.a_kod"
            End If
            ' The table becomes the grid's DataSource, and Button1_Click later reads it back from
            ' there.
            TABLO = eyazdll4.SQL_TABLO(SORGU, "VERI", True, True, True)

            XGrid1.DataSource = TABLO
            FARE(Me, 0)

        Else

            If ComboBox4.Text = eyazdll4.Sozlukde_Bul("Taksidini Ödemeyenler", eyazdll4.L_LISAN) Then

                SORGU = ""
                SORGU = SORGU & "SELECT TOP 100000000 " & KUL.tper & "takdet.a_cari, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, " & KUL.tper & "takdet.a_ttarih, " & KUL.tper & "takdet.a_borcu, "
                SORGU = SORGU & " " & KUL.tper & "takdet.a_odenen, " & KUL.tper & "takdet.a_kalan, " & KUL.tfrm & "cari.a_htur, " & KUL.tfrm & "cari.a_hgrp, "
                SORGU = SORGU & " " & KUL.tfrm & "cari.a_fgsm, " & KUL.tfrm & "cari.a_aadi,"
                SORGU = SORGU & " " & KUL.tfrm & "cari.a_fgsm2, "
                SORGU = SORGU & " " & KUL.tfrm & "cari.a_ftel " & SORGU2
                SORGU = SORGU & " FROM " & KUL.tper & "takdet INNER JOIN"
                SORGU = SORGU & " " & KUL.tfrm & "cari ON " & KUL.tper & "takdet.a_cari = " & KUL.tfrm & "cari.a_id"
                SORGU = SORGU & " LEFT OUTER JOIN  " & KUL.tfrm & "icra ON " & KUL.tfrm & "cari.a_id = " & KUL.tfrm & "icra.a_cari"
                SORGU = SORGU & " WHERE  (" & KUL.tper & "takdet.a_ttarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox6.Text), "'", "''") & "') "
                ' A row counts as unpaid when a_borcu exceeds a_odenen, or when a_borcu is
                ' negative. For example, 500 owed with 200 paid is listed, 500 owed with 500 paid
                ' is not, and -50 owed is listed whatever was paid.
                SORGU = SORGU & " AND ((" & KUL.tper & "takdet.a_borcu > " & KUL.tper & "takdet.a_odenen) OR  (" & KUL.tper & "takdet.a_borcu < 0))"
                SORGU = SORGU & cari

                If CbM_Sube.X_Secilenler("ID") <> "" Then
                    SORGU = SORGU & " AND (" & KUL.tper & "takdet.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tper & "takdet.a_sube_id IS NULL )"
                Else
                    SORGU = SORGU & " AND (" & KUL.tper & "takdet.a_sube_id IS NULL)"
                End If

                If Trim(TextBox20.Text) <> "" Then
                    SORGU = SORGU & "  AND (" & KUL.tfrm & "cari.a_htur = N'" & Replace(TextBox20.Text, "'", "''") & "')"
                End If
                If Trim(TextBox21.Text) <> "" Then
                    SORGU = SORGU & "  AND (" & KUL.tfrm & "cari.a_hgrp = N'" & Replace(TextBox21.Text, "'", "''") & "')"
                End If
                SORGU = SORGU & SORGU3
                If ComboBox2.Text = eyazdll4.Sozlukde_Bul("Cari Hesap Koduna Göre", eyazdll4.L_LISAN) Then
                    SORGU = SORGU & " ORDER BY dbo." & KUL.tfrm & "cari.a_kod, dbo." & KUL.tper & "takdet.a_ttarih"
                End If
                If ComboBox2.Text = eyazdll4.Sozlukde_Bul("Cari Hesap Adına Göre", eyazdll4.L_LISAN) Then
                    SORGU = SORGU & " ORDER BY dbo." & KUL.tfrm & "cari.a_adi, dbo." & KUL.tper & "takdet.a_ttarih"
                End If
                If ComboBox2.Text = eyazdll4.Sozlukde_Bul("Tarihe Göre", eyazdll4.L_LISAN) Then
                    SORGU = SORGU & " ORDER BY dbo." & KUL.tper & "takdet.a_ttarih, dbo." & KUL.tfrm & "cari.a_kod"
                End If
                TABLO = eyazdll4.SQL_TABLO(SORGU, "VERI", True, True, True)
                ' Visible is checked too, so a tick can only act while the unpaid list is chosen.
                ' The inserts run before the grid is bound.
                If CheckBox1.Checked And CheckBox1.Visible = True Then

                    For Z = 0 To TABLO.Rows.Count - 1
                        ' A row missing any of phone, name or code is skipped before the insert.
                        ' All three variables are set again for each row that reaches the insert,
                        ' so values from an earlier row never carry over.
                        If eyazdll4.NULA(TABLO, Z, "a_fgsm") <> "" Then gsms = eyazdll4.NULA(TABLO, Z, "a_fgsm") Else Continue For
                        If eyazdll4.NULA(TABLO, Z, "a_adi") <> "" Then bbb = eyazdll4.NULA(TABLO, Z, "a_adi") Else Continue For
                        If eyazdll4.NULA(TABLO, Z, "a_kod") <> "" Then kid = eyazdll4.NULA(TABLO, Z, "a_kod") Else Continue For

                        SORGU = "" : SORGU = "INSERT INTO tbl_smsgon" : SORGU = SORGU & " (a_kulid, a_kod, a_adi, a_gsm)"
                        ' Each qualifying row gives one INSERT tagged with the current user's
                        ' code. Running the search again with the box ticked inserts the same rows
                        ' again.
                        SORGU = SORGU & " VALUES (" & Val(eyazdll4.KUL.KOD) & ", N'" & Replace(kid, "'", "''") & "', N'" & Replace(bbb, "'", "''") & "', N'" & Replace(gsms, "'", "''") & "')"
                        eyazdll4.SQL_KOS(SORGU)

                    Next
                End If

                XGrid1.DataSource = TABLO

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens TAKSIT_ODE for the double-clicked row's customer code and presses its Button1. The
    ''' values are set after Show, so the form's own Load handling runs first and cannot overwrite
    ''' TextBox6.
    ''' </summary>
    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        Dim Fr As New TAKSIT_ODE
        Fr.MdiParent = F_ANA
        Fr.Show()
        Fr.TextBox6.Text = eyazdll4.NULA(XGrid1, XGrid1.X_Secili_Satir, "a_kod")
        Fr.Button1.PerformClick()

    End Sub
End Class
