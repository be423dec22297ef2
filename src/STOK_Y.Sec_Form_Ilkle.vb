' Implements a stock picker form that lists stock records in a grid and returns the chosen record
' to its caller through public fields. Load sets the layout from parameters, fills the search and
' filter combo boxes through form_ilkle, and may build the group tree by clicking Button1. The
' search runs through STOK_ARA, or through TV1_AfterSelect when a tree node is picked. sec or the
' exit paths set Tag and hide the form rather than close it, so the caller reads Tag ("SEC" or
' "CIK") and KOD, ADI, ID, BARKOD, TUR and REFID from the same reused instance. The selected
' search-column index in ComboBox1 is saved under "S_Ara_Sira" on exit and restored on each
' activation.
Imports eyaz.eyazdll4
Partial Public Class STOK_Y
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents TV1 As System.Windows.Forms.TreeView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Public fields shared with the caller. sec fills KOD through REFID from the grid row. ARA_TUR
    ''' and ARA_DEG are read on Load and Activated to preset the search. TABLO is also passed to
    ''' SQL_TABLO when the tree filter runs.
    ''' </summary>
    Public TABLO As String
    Public KOD As String
    Public ADI As String
    Public ID As String
    Public BARKOD As String
    Public TUR As String
    Public REFID As String
    Public ARA_TUR As String
    Public ARA_DEG As String
    Public RENKLENDIR As String
    Public REFTUR As String = ""
    Public STU As String = ""
    ''' <summary>
    ''' Clears every output first, so a failed pick never leaves values from an earlier selection.
    ''' It then copies the current grid row's columns into the fields. If there is no current cell,
    ''' the exception is caught, a warning is shown, and Tag is left unchanged.
    ''' </summary>
    Public Sub sec()
        Dim i As Long = 0
        KOD = ""
        ADI = ""
        TUR = ""
        ID = ""
        BARKOD = ""
        ARA_TUR = ""
        ARA_DEG = ""
        REFID = ""
        Try
            ' A row index below zero exits before Tag is set to "SEC", so the caller sees no
            ' selection.
            If DGV1.CurrentCell.RowIndex < 0 Then Exit Sub
            KOD = NULA(Me.DGV1, Me.DGV1.CurrentCell.RowIndex, "a_kod")
            ADI = NULA(Me.DGV1, Me.DGV1.CurrentCell.RowIndex, "a_adi")
            ID = NULA(Me.DGV1, Me.DGV1.CurrentCell.RowIndex, "a_id")
            BARKOD = NULA(Me.DGV1, Me.DGV1.CurrentCell.RowIndex, "a_barkod")
            TUR = NULA(Me.DGV1, Me.DGV1.CurrentCell.RowIndex, "a_tur")
            REFID = NULA(Me.DGV1, Me.DGV1.CurrentCell.RowIndex, "a_refstokid")
        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T")
            Exit Sub
        End Try
        ' "SEC" is what tells the caller that a record was chosen. The form is hidden rather than
        ' closed, so the instance and its field values stay readable afterwards.
        Me.Tag = "SEC"
        F_STOKINFO.Visible = False
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Builds the search-column lists and the operator lists. ComboBox1, ComboBox2 and ComboBox5
    ''' each start with a blank entry, then get the translated titles from tbl_arasira for module
    ''' STOK in a_sira order. Only ComboBox1 also gets "Akıllı Arama" at the end.
    ''' </summary>
    Public Sub form_ilkle()
        Dim baslik As String = ""
        Dim Sql As String = ""
        Dim dt As New DataTable
        Dim i As Long = 0
        Dim txt As String = ""

        Me.ComboBox1.Items.Clear()
        Me.ComboBox2.Items.Clear()
        Me.ComboBox5.Items.Clear()

        Me.ComboBox1.Items.Add("")
        Me.ComboBox2.Items.Add("")
        Me.ComboBox5.Items.Add("")

        ' Marka_Yukle is called before the column lists are filled. It only touches ComboBox18 and
        ' ComboBox19, so its order relative to the rest does not matter here.
        Marka_Yukle()

        Sql = ""
        Sql = "SELECT a_modul, a_baslik, a_sira"
        Sql = Sql & " FROM tbl_arasira"
        Sql = Sql & " WHERE (a_modul = N'STOK')"
        Sql = Sql & " ORDER BY a_sira"
        dt = SQL_TABLO(Sql, "T", False, False, False)
        For i = 0 To dt.Rows.Count - 1
            txt = NULA(dt, i, "a_baslik")
            txt = Sozlukde_Bul(txt, L_LISAN)
            Me.ComboBox1.Items.Add(txt)
            Me.ComboBox2.Items.Add(txt)
            Me.ComboBox5.Items.Add(txt)
        Next i

        txt = "Akıllı Arama"
        txt = Sozlukde_Bul(txt, L_LISAN)

        Me.ComboBox1.Items.Add(txt)
        ' Index 1 is the first title from tbl_arasira, because index 0 is the blank entry. For
        ' example, with three rows the list is blank, t1, t2, t3, Akıllı Arama, and index 1
        ' selects t1. With no rows, index 1 is Akıllı Arama.
        Me.ComboBox1.SelectedIndex = 1

        ' ComboBox4, ComboBox3 and ComboBox6 get the same six operator entries, starting with a
        ' blank. Only ComboBox4 gets a default, "Benzer".
        Me.ComboBox4.Items.Clear()
        Me.ComboBox4.Items.Add("")
        Me.ComboBox4.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        Me.ComboBox4.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        Me.ComboBox4.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))
        Me.ComboBox4.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        Me.ComboBox4.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))
        Me.ComboBox4.Text = Sozlukde_Bul("Benzer", L_LISAN)

        Me.ComboBox3.Items.Clear()
        Me.ComboBox3.Items.Add("")
        Me.ComboBox3.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        Me.ComboBox3.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        Me.ComboBox3.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))
        Me.ComboBox3.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        Me.ComboBox3.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))

        Me.ComboBox6.Items.Clear()
        Me.ComboBox6.Items.Add("")
        Me.ComboBox6.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        Me.ComboBox6.Items.Add(Sozlukde_Bul("Benzer", L_LISAN))
        Me.ComboBox6.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))
        Me.ComboBox6.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        Me.ComboBox6.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))
    End Sub

    Private Sub XBUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XBUL.Click
        STOK_ARA(0)
    End Sub
    ''' <summary>
    ''' Exit path. It clears all outputs, marks Tag as "CIK" and saves ComboBox1's current index as
    ''' the user's "S_Ara_Sira" value, so the next activation restores the same search column.
    ''' </summary>
    Private Sub XCIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XCIK.Click
        Me.Tag = "CIK"
        KOD = ""
        ADI = ""
        TUR = ""
        ID = ""
        BARKOD = ""
        REFID = ""
        ARA_TUR = ""
        ARA_DEG = ""

        Dim P As New Kul_Param
        P.Ekle_Guncelle(Val(KUL.KOD), "S_Ara_Sira", "STOK_Y", Me.ComboBox1.SelectedIndex, 0, 0, "")

        F_STOKINFO.Visible = False
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Runs every time the hidden form is shown again, not just the first time. It puts focus on
    ''' the search box and restores the saved search column, except when ARA_TUR asks for grid
    ''' focus.
    ''' </summary>
    Private Sub STOK_Y_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.TextBox1.Focus()
        Me.TextBox1.SelectAll()

        Select Case ARA_TUR
            Case "F3"
                Me.TextBox1.Focus()
                Me.TextBox1.SelectAll()

                Dim P As New Kul_Param
                If P.Bul(Val(KUL.KOD), "S_Ara_Sira") Then
                    Try
                        ' The saved value may be out of range for the current item list, for
                        ' example 4 when only 3 items exist. In that case the setter throws, the
                        ' empty Catch swallows it, and the previous selection stays.
                        Me.ComboBox1.SelectedIndex = Val(P.Veri.a_4sdeger)
                    Catch ex As Exception
                    End Try
                End If
            ' For the SHIFT and CONTROL variants, Load has already run a search, so focus goes to
            ' the grid instead of the text box.
            Case "F3, SHİFT"
                Me.DGV1.Focus()
            Case "F3, CONTROL"
                Me.DGV1.Focus()
            Case Else
                Me.TextBox1.Focus()
                Me.TextBox1.SelectAll()

                Dim P As New Kul_Param
                If P.Bul(Val(KUL.KOD), "S_Ara_Sira") Then
                    Try
                        Me.ComboBox1.SelectedIndex = Val(P.Veri.a_4sdeger)
                    Catch ex As Exception
                    End Try
                End If
        End Select

        ' Whatever branch ran, the text box ends up selected and focused last, so this final step
        ' decides the focus.
        Me.TextBox1.SelectAll()
        Me.TextBox1.Focus()
    End Sub

    Private Sub STOK_Y_BackgroundImageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BackgroundImageChanged

    End Sub

    ''' <summary>
    ''' Cancels the close and only hides the form, so the instance survives for reuse. Outputs are
    ''' cleared only when Tag is already "CIK". After a "SEC" pick, the selected values are kept.
    ''' </summary>
    Private Sub STOK_Y_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Tag = "CIK" Then
            KOD = ""
            ADI = ""
            TUR = ""
            ID = ""
            BARKOD = ""
            ARA_DEG = ""
            ARA_TUR = ""
        End If

        Dim P As New Kul_Param
        ' Saves the search-column index on every close attempt, just as the exit button does.
        P.Ekle_Guncelle(Val(KUL.KOD), "S_Ara_Sira", "STOK_Y", Me.ComboBox1.SelectedIndex, 0, 0, "")

        F_STOKINFO.Visible = False
        Me.Visible = False
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Alt+S picks, Alt+B searches and Alt+C exits. Unlike XCIK_Click, the Alt+C path does not save
    ''' the search-column index or hide F_STOKINFO.
    ''' </summary>
    Private Sub STOK_Y_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Alt And e.KeyCode = Keys.S Then sec()
        If e.Alt And e.KeyCode = Keys.B Then STOK_ARA(0)
        If e.Alt And e.KeyCode = Keys.C Then
            Me.Tag = "CIK"
            KOD = ""
            ADI = ""
            TUR = ""
            ID = ""
            BARKOD = ""
            Me.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Fills ComboBox18 with a blank entry followed by brand names from the marka table, sorted by
    ''' name, and selects the blank entry. ComboBox19 is cleared and left empty.
    ''' </summary>
    Public Sub Marka_Yukle()
        Dim Sql As String = ""
        ' This local TABLO shadows the public TABLO field for the rest of this method, so the
        ' field is not changed here.
        Dim TABLO As New DataTable
        Dim i As Integer = 0

        Me.ComboBox18.Items.Clear()
        Me.ComboBox19.Items.Clear()

        Sql = ""
        Sql = "Select a_adi "
        Sql = Sql & " From " & KUL.tfrm & "marka"
        Sql = Sql & " Order By a_adi"
        TABLO = SQL_TABLO(Sql, "T", False, False, False)
        Me.ComboBox18.Items.Add("")
        For i = 0 To TABLO.Rows.Count - 1
            Me.ComboBox18.Items.Add(NULA(TABLO, i, "a_adi"))
        Next i
        Me.ComboBox18.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Startup order matters. Grid columns must exist before the search list is set up, form_ilkle
    ''' must run before any ComboBox text is preset, and parameter 036 plus parameter 071 choose the
    ''' split layout.
    ''' </summary>
    Private Sub STOK_Y_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Long = 0
        Dim KODLU As String = ""
        Dim HIEARARSIK As String = ""

        ' Kolon_Yukle runs only when the grid has no columns yet, so repeated loads do not add
        ' columns twice.
        If Me.DGV1.GridView1.Columns.Count <= 0 Then Kolon_Yukle()

        form_ilkle()
        Me.TextBox1.Focus()

        If Parametre(-1, "021") = "1" Then
            Me.CheckBox1.Checked = True
        Else
            Me.CheckBox1.Checked = False
        End If

        KODLU = Parametre(-1, "036")
        HIEARARSIK = Parametre(-1, "071")

        ' A missing 071 value counts as "0", so only 036 has to be set for the layout choice below
        ' to apply.
        If HIEARARSIK = "" Then HIEARARSIK = "0"

        ' The four blocks below cover the values "0" and "1" of both parameters. With 036 = "1",
        ' the tree pane gets width and Button1 builds the group tree: 660 for the grid split when
        ' 071 = "0", and 260 when it is "1". With 036 = "0", the tree is not built. Any other
        ' value of 036, such as an empty string, matches no block and keeps the designer's
        ' splitter sizes.
        If KODLU = "1" And HIEARARSIK = "0" Then
            SplitContainer1.SplitterDistance = 275
            SplitContainer2.SplitterDistance = 660

            Button1.PerformClick()
        End If

        If KODLU = "1" And HIEARARSIK = "1" Then
            SplitContainer1.SplitterDistance = 275
            SplitContainer2.SplitterDistance = 260

            Button1.PerformClick()
        End If

        If KODLU = "0" And HIEARARSIK = "1" Then
            SplitContainer1.SplitterDistance = 275
            SplitContainer2.SplitterDistance = 5
        End If

        If KODLU = "0" And HIEARARSIK = "0" Then
            SplitContainer1.SplitterDistance = 25
            SplitContainer2.SplitterDistance = 660
        End If

        RENKLENDIR = Parametre(-1, "042")

        ' Preset searches. "F3, SHİFT" searches by name and "F3, CONTROL" by code, both with the
        ' "Benzer" operator and ARA_DEG as the search text. A plain "F3" does nothing here,
        ' because Activated restores the saved column instead.
        Select Case ARA_TUR
            Case "F3"
            Case "F3, SHİFT"
                Me.ComboBox1.Text = Sozlukde_Bul("Adı", L_LISAN)
                Me.ComboBox4.Text = Sozlukde_Bul("Benzer", L_LISAN)
                Me.TextBox1.Text = ARA_DEG
                STOK_ARA(0)
                Me.DGV1.Focus()

            Case "F3, CONTROL"
                Me.ComboBox1.Text = Sozlukde_Bul("Kodu", L_LISAN)
                Me.ComboBox4.Text = Sozlukde_Bul("Benzer", L_LISAN)
                Me.TextBox1.Text = ARA_DEG
                STOK_ARA(0)
                Me.DGV1.Focus()

            Case Else : Me.TextBox1.SelectAll() : Me.TextBox1.Focus()
        End Select

        Lisan_Yukle("T-SET", Me)


        ' ComboBox7 holds the all, active and passive filter in that order. TV1_AfterSelect
        ' compares its text against the same XL_ values.
        ComboBox7.Items.Clear()
        ComboBox7.Items.Add(XL_Tumu)
        ComboBox7.Items.Add(XL_Aktif)
        ComboBox7.Items.Add(XL_Pasif)

        ' Val of an empty or non-numeric parameter gives 0, and values outside 0 to 2 are forced
        ' to 0. For example, "5" becomes 0, which selects XL_Tumu.
        i = Val(Parametre(-1, "064"))
        If i > 2 Or i < 0 Then i = 0

        ComboBox7.SelectedIndex = i


        Me.TextBox1.SelectAll()
        Me.TextBox1.Focus()
    End Sub
    Private Sub XSEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XSEC.Click
        sec()
    End Sub

    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        Me.TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Escape in the search box acts like the exit button.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape : Me.XCIK_Click(sender, e)
        End Select
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the search, then moves focus to the grid so the user can pick with the
        ' keyboard. Setting Handled to True stops the Enter character from reaching the text box.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.XBUL_Click(sender, e)
            Me.DGV1.Focus()
            Me.DGV1.GridView1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus from the column list to the operator list, and from there to the search
    ''' text.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.ComboBox4.Focus()
        End If
    End Sub
    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Me.TextBox1.Focus()
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Sql As String = ""
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        Dim a As Integer = 0
        Dim a1 As Integer = 0
        Dim a2 As Integer = 0
        Dim a3 As Integer = 0
        Dim gid As String = ""
        Dim gid1 As String = ""
        Dim gid2 As String = ""
        Dim gid3 As String = ""

        TV1.Nodes.Clear()
        TV1.Nodes.Add("0", "Ana")

        Sql = ""
        Sql = "SELECT a_id, a_adi"
        Sql = Sql & " FROM " & KUL.tfrm & "stoktur"
        Sql = Sql & " WHERE a_akpas= 1"
        Sql = Sql & " ORDER BY a_adi"
        dt = SQL_TABLO(Sql, "GR1", False, False, False)
        For a = 0 To dt.Rows.Count - 1
            gid = NULA(dt, a, "a_id")
            TV1.Nodes("0").Nodes.Add(gid, NULA(dt, a, "a_adi"))

            Sql = ""
            Sql = "SELECT a_gid, a_id, a_adi"
            Sql = Sql & " FROM " & KUL.tfrm & "stoktur1"
            Sql = Sql & " Where a_gid = " & gid & ""
            Sql = Sql & " AND a_akpas= 1"
            Sql = Sql & " ORDER BY a_adi"
            dt1 = SQL_TABLO(Sql, "GR2", False, False, False)
            For a1 = 0 To dt1.Rows.Count - 1
                ' The child query filters on a_gid = gid, so reading gid back from the row gives
                ' the same value. The key built from it therefore matches the parent node's key.
                gid = NULA(dt1, a1, "a_gid")
                gid1 = NULA(dt1, a1, "a_id")
                TV1.Nodes("0").Nodes(gid).Nodes.Add(gid + "." + gid1, NULA(dt1, a1, "a_adi"))

                Sql = ""
                Sql = "SELECT a_gid, a_gid1, a_id, a_adi"
                Sql = Sql & " FROM " & KUL.tfrm & "stoktur2"
                Sql = Sql & " WHERE (a_gid = " & gid & ") AND (a_gid1 = " & gid1 & ")"
                Sql = Sql & " AND a_akpas= 1"
                Sql = Sql & " ORDER BY a_adi"
                dt2 = SQL_TABLO(Sql, "GR3", False, False, False)
                For a2 = 0 To dt2.Rows.Count - 1
                    gid = NULA(dt2, a2, "a_gid")
                    gid1 = NULA(dt2, a2, "a_gid1")
                    gid2 = NULA(dt2, a2, "a_id")
                    TV1.Nodes("0").Nodes(gid).Nodes(gid + "." + gid1).Nodes.Add(gid + "." + gid1 + "." + gid2, NULA(dt2, a2, "a_adi"))

                    Sql = ""
                    Sql = "SELECT a_gid, a_gid1, a_gid2, a_id, a_adi"
                    Sql = Sql & " FROM " & KUL.tfrm & "stoktur3"
                    Sql = Sql & " WHERE (a_gid = " & gid & ") AND (a_gid1 = " & gid1 & ") AND (a_gid2 = " & gid2 & ")"
                    Sql = Sql & " AND a_akpas= 1"
                    Sql = Sql & " ORDER BY a_adi"
                    dt3 = SQL_TABLO(Sql, "GR4", False, False, False)
                    For a3 = 0 To dt3.Rows.Count - 1
                        gid = NULA(dt3, a3, "a_gid")
                        gid1 = NULA(dt3, a3, "a_gid1")
                        gid2 = NULA(dt3, a3, "a_gid2")
                        gid3 = NULA(dt3, a3, "a_id")
                        TV1.Nodes("0").Nodes(gid).Nodes(gid + "." + gid1).Nodes(gid + "." + gid1 + "." + gid2).Nodes.Add(gid + "." + gid1 + "." + gid2 + "." + gid3, NULA(dt3, a3, "a_adi"))
                    Next a3
                Next a2
            Next a1
        Next a

        ' Only the root is expanded, so the first-level groups show and deeper levels stay
        ' collapsed.
        TV1.Nodes("0").Expand()
    End Sub

    ''' <summary>
    ''' Lists the stock records under the chosen node. Node depth decides how many ancestor texts
    ''' become filters: level 1 filters a_grup1, and level 4 filters a_grup1 through a_grup4.
    ''' Filtering is by group name text, not by id. Single quotes are doubled so a name like O'Neil
    ''' still forms a valid literal. The window title shows the same path joined with "-&gt;".
    ''' </summary>
    Private Sub TV1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV1.AfterSelect
        Dim Sql As String = ""
        Dim dt As New DataTable
        Dim Kosul As String = ""
        Dim i As Int32

        ' The a_id <> 0 condition is always true here, so each later filter can simply be added
        ' with AND.
        Kosul = " WHERE " & KUL.tfrm & "stok.a_id <> 0 "

        If e.Node.Level = 0 Then
            Me.Text = "Stok Listesi  "
        End If

        If e.Node.Level = 1 Then
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup1 = N'" & Replace(e.Node.Text, "'", "''") & "' "
            Me.Text = "Stok Listesi  " & e.Node.Text
        End If
        If e.Node.Level = 2 Then
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup1 = N'" & Replace(e.Node.Parent.Text, "'", "''") & "' "
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup2 = N'" & Replace(e.Node.Text, "'", "''") & "' "
            Me.Text = "Stok Listesi  " & e.Node.Parent.Text & "->" & e.Node.Text
        End If
        If e.Node.Level = 3 Then
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup1 = N'" & Replace(e.Node.Parent.Parent.Text, "'", "''") & "' "
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup2 = N'" & Replace(e.Node.Parent.Text, "'", "''") & "' "
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup3 = N'" & Replace(e.Node.Text, "'", "''") & "' "

            Me.Text = "Stok Listesi  " & e.Node.Parent.Parent.Text & "->" & e.Node.Parent.Text & "->" & e.Node.Text
        End If
        If e.Node.Level = 4 Then
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup1 = N'" & Replace(e.Node.Parent.Parent.Parent.Text, "'", "''") & "' "
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup2 = N'" & Replace(e.Node.Parent.Parent.Text, "'", "''") & "' "
            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup3 = N'" & Replace(e.Node.Parent.Text, "'", "''") & "' "

            Kosul = Kosul & "  AND " & KUL.tfrm & "stok.a_grup4 = N'" & Replace(e.Node.Text, "'", "''") & "' "
            Me.Text = "Stok Listesi  " & e.Node.Parent.Parent.Parent.Text & "->" & e.Node.Parent.Parent.Text & "->" & e.Node.Parent.Text & "->" & e.Node.Text
        End If

        ' XL_Tumu adds no condition. The active and passive choices compare a_akpas with the same
        ' text shown in ComboBox7.
        Select Case Me.ComboBox7.Text
            Case XL_Tumu
            Case XL_Aktif : Kosul = Kosul & " AND " & KUL.tfrm & "stok.a_akpas = '" & XL_Aktif & "' "
            Case XL_Pasif : Kosul = Kosul & " AND " & KUL.tfrm & "stok.a_akpas = '" & XL_Pasif & "' "
        End Select

        Sql = ""
        Sql = "SELECT "
        Sql = Sql & " " & KUL.tfrm & "stok.a_kod, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_adi, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_tur, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_id, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_kalan, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_barkod, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_okod, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_afiyat, "
        Sql = Sql & " tbl_doviz_1.a_kod AS Al_Fiy_Kur, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_sfiyat, "
        Sql = Sql & " tbl_doviz.a_kod AS Sat_Fiy_Kur, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_grup1, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_grup2, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_grup3, "

        Sql = Sql & " " & KUL.tfrm & "yazar.a_adi AS yazar_adi, "
        Sql = Sql & " " & KUL.tfrm & "yayinevi.a_adi AS yayin_adi, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_aadi, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_marka, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_model, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_raf, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_grup4, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_grup5, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_grup6, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_birim, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_ofiyat1, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_ofiyat2, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_ofiyat3, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_ofiyat4, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_ofiyat5, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_ofiyat6, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_renkadi, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_beden, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_kavala, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_renk, "

        Sql = Sql & " " & KUL.tfrm & "stok.a_reftip, "
        Sql = Sql & " " & KUL.tfrm & "stok.a_refstokid "

        Sql = Sql & " FROM " & KUL.tfrm & "stok "
        Sql = Sql & " LEFT OUTER JOIN  tbl_doviz ON " & KUL.tfrm & "stok.a_sfkurid = tbl_doviz.a_id "
        Sql = Sql & " LEFT OUTER JOIN  tbl_doviz AS tbl_doviz_1 ON " & KUL.tfrm & "stok.a_afkurid = tbl_doviz_1.a_id LEFT OUTER JOIN"
        Sql = Sql & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        Sql = Sql & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"

        Sql = Sql & Kosul

        ' When parameter 104 is not zero, results are limited to the a_grup7 values listed for the
        ' current user. For example, rows A and B add " AND ...stok.a_grup7 IN( N'A', N'B')". If
        ' the user has no rows, no restriction is added at all.
        If Val(Parametre(-1, "104")) <> 0 Then
            Dim i104 As Integer = 0
            Dim TABLO104 As New DataTable

            TABLO104 = SQL_TABLO("SELECT a_grup7  FROM " & KUL.tfrm & "usergrup7 WHERE (a_userid = " & KUL.KOD & ")", "T", False, False, False)
            If TABLO104.Rows.Count <> 0 Then Sql = Sql & " AND " & KUL.tfrm & "stok.a_grup7 IN("
            For i104 = 0 To TABLO104.Rows.Count - 1
                Sql = Sql & " N'" & Replace(NULA(TABLO104, i104, "a_grup7"), "'", "''") & "'"
                ' A comma goes after every entry except the last, so the IN list stays valid.
                If Not i104 = TABLO104.Rows.Count - 1 Then Sql = Sql & ","
            Next i104
            If TABLO104.Rows.Count <> 0 Then Sql = Sql & ")"
        End If

        Sql = Sql & " order by " & KUL.tfrm & "stok.a_kod"

        ' FARE is called with 1 before the query and with 0 after the grid is bound, so the two
        ' calls bracket the data load.
        FARE(Me, 1)

        dt = SQL_TABLO(Sql, TABLO, False, False, True)
        ' Columns are created only if the grid has none, before the new table is bound.
        If Not Me.DGV1.ColumnCount > 0 Then Kolon_Yukle()
        Me.DGV1.DataSource = dt

        FARE(Me, 0)

        ' Appends the row count to the title built above, for example "Stok Listesi  A->B (Kayıt
        ' Sayısı : 42) ".
        Me.Text = Me.Text & " (Kayıt Sayısı : " & dt.Rows.Count & ") "
    End Sub
End Class
