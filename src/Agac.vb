' Builds a four-level tree (a root node for the current firm, then branches, departments and units
' read from the database) and lets the user pick one node, whose name and id are copied down the
' chain of L_FIRMA, L_SUBE, L_DEPARTMAN and L_BIRIM labels. Load fills the tree with one query for
' branches, then one query per branch and one per department. AfterSelect keeps the labels
' matching the selected node's ancestry. The add button checks that the level required by SECIM
' has been chosen before closing or hiding the form.
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4
Public Class Agac

    Private Sub Agac_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sorgu As String = ""
        Dim tbl0 As New DataTable
        Dim tbl1 As New DataTable
        Dim tbl2 As New DataTable
        Dim sayac0 As Integer = 0
        Dim sayac1 As Integer = 0
        Dim sayac2 As Integer = 0
        Dim fkod As String = ""
        Dim skod As String = ""
        Dim bkod As String = ""
        Dim tikla As Boolean = False

        ' The root node's key and Tag are both KUL.FIRMA, so later Nodes(KUL.FIRMA) lookups find
        ' it again.
        TV1.Nodes.Clear()
        TV1.Nodes.Add(KUL.FIRMA, KUL.FIRAD)
        TV1.Nodes(KUL.FIRMA).ForeColor = Color.Green
        TV1.Nodes(KUL.FIRMA).Tag = KUL.FIRMA

        sorgu = ""
        sorgu = "SELECT a_id, a_adi "
        sorgu &= " FROM " & KUL.tfrm & "sube"
        sorgu &= " ORDER BY a_adi"
        tbl0 = SQL_TABLO(sorgu, "sube", False, False, False)
        ' Each child key is the dotted path of ids, while its Tag holds only its own id. For
        ' example, branch 3, department 7 and unit 12 get keys "3", "3.7" and "3.7.12", with tags
        ' "3", "7" and "12". Each node is reached again by key lookups through its parent's Nodes
        ' collection.
        For sayac0 = 0 To tbl0.Rows.Count - 1

            fkod = NULA(tbl0, sayac0, "a_id")
            TV1.Nodes(KUL.FIRMA).Nodes.Add(fkod, NULA(tbl0, sayac0, "a_adi"))
            TV1.Nodes(KUL.FIRMA).Nodes(fkod).ForeColor = Color.Red
            TV1.Nodes(KUL.FIRMA).Nodes(fkod).Tag = fkod
            sorgu = ""
            sorgu = "SELECT a_id, a_adi"
            sorgu &= " FROM " & KUL.tfrm & "Departman "
            ' Val turns the branch id text into a number before it goes into the filter.
            sorgu &= " WHERE (a_subeid = " & Val(fkod) & ")"
            sorgu &= " ORDER BY a_adi"
            tbl1 = SQL_TABLO(sorgu, "departman", False, False, False)
            For sayac1 = 0 To tbl1.Rows.Count - 1
                skod = NULA(tbl1, sayac1, "a_id")
                TV1.Nodes(KUL.FIRMA).Nodes(fkod).Nodes.Add(fkod & "." & skod, NULA(tbl1, sayac1, "a_adi"))
                TV1.Nodes(KUL.FIRMA).Nodes(fkod).Nodes(fkod & "." & skod).ForeColor = Color.Blue
                TV1.Nodes(KUL.FIRMA).Nodes(fkod).Nodes(fkod & "." & skod).Tag = skod

                sorgu = ""
                sorgu = "SELECT a_id, a_adi"
                sorgu &= " FROM " & KUL.tfrm & "birim "
                sorgu &= " WHERE (a_depid = " & Val(skod) & ")"
                sorgu &= " ORDER BY a_adi"
                tbl2 = SQL_TABLO(sorgu, "birim", False, False, False)
                For sayac2 = 0 To tbl2.Rows.Count - 1
                    bkod = NULA(tbl2, sayac2, "a_id")
                    TV1.Nodes(KUL.FIRMA).Nodes(fkod).Nodes(fkod & "." & skod).Nodes.Add(fkod & "." & skod & "." & bkod, NULA(tbl2, sayac2, "a_adi"))
                    TV1.Nodes(KUL.FIRMA).Nodes(fkod).Nodes(fkod & "." & skod).Nodes(fkod & "." & skod & "." & bkod).ForeColor = Color.Orange
                    TV1.Nodes(KUL.FIRMA).Nodes(fkod).Nodes(fkod & "." & skod).Nodes(fkod & "." & skod & "." & bkod).Tag = bkod
                Next sayac2
            Next sayac1
        Next sayac0

        ' Only the root is expanded, so branches show and deeper levels stay collapsed.
        TV1.Nodes(KUL.FIRMA).Expand()

        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_Cik_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Cik.Click
        ' A Tag of zero disposes the form, and any other value just hides it, so the form and its
        ' label values stay in place.
        If Val(Me.Tag) = 0 Then
            Me.Dispose()
        Else
            Me.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Node depth decides how many labels are filled from the node and its ancestors. Labels below
    ''' the selected level get empty text and a Tag of "0", which the add button treats as "not
    ''' chosen". For example, selecting a department at level 2 fills firm, branch and department,
    ''' then clears the unit label.
    ''' </summary>
    Private Sub TV1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV1.AfterSelect
        If e.Node.Level = 0 Then
            Me.L_FIRMA.Text = e.Node.Text
            Me.L_FIRMA.Tag = e.Node.Tag
            Me.L_SUBE.Text = ""
            Me.L_SUBE.Tag = "0"
            Me.L_DEPARTMAN.Text = ""
            Me.L_DEPARTMAN.Tag = "0"
            Me.L_BIRIM.Text = ""
            Me.L_BIRIM.Tag = "0"
        End If
        If e.Node.Level = 1 Then
            Me.L_FIRMA.Text = e.Node.Parent.Text
            Me.L_FIRMA.Tag = e.Node.Parent.Tag
            Me.L_SUBE.Text = e.Node.Text
            Me.L_SUBE.Tag = e.Node.Tag
            Me.L_DEPARTMAN.Text = ""
            Me.L_DEPARTMAN.Tag = "0"
            Me.L_BIRIM.Text = ""
            Me.L_BIRIM.Tag = "0"
        End If
        If e.Node.Level = 2 Then
            Me.L_FIRMA.Text = e.Node.Parent.Parent.Text
            Me.L_FIRMA.Tag = e.Node.Parent.Parent.Tag
            Me.L_SUBE.Text = e.Node.Parent.Text
            Me.L_SUBE.Tag = e.Node.Parent.Tag
            Me.L_DEPARTMAN.Text = e.Node.Text
            Me.L_DEPARTMAN.Tag = e.Node.Tag
            Me.L_BIRIM.Text = ""
            Me.L_BIRIM.Tag = "0"
        End If
        If e.Node.Level = 3 Then
            Me.L_FIRMA.Text = e.Node.Parent.Parent.Parent.Text
            Me.L_FIRMA.Tag = e.Node.Parent.Parent.Parent.Tag
            Me.L_SUBE.Text = e.Node.Parent.Parent.Text
            Me.L_SUBE.Tag = e.Node.Parent.Parent.Tag
            Me.L_DEPARTMAN.Text = e.Node.Parent.Text
            Me.L_DEPARTMAN.Tag = e.Node.Parent.Tag
            Me.L_BIRIM.Text = e.Node.Text
            Me.L_BIRIM.Tag = e.Node.Tag
        End If
    End Sub

    Private Sub L_KURUM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_FIRMA.Click
        ' Clicking a label shows its stored id in the form caption.
        Me.Text = L_FIRMA.Tag
    End Sub

    Private Sub L_FAALIYET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_SUBE.Click
        Me.Text = L_SUBE.Tag
    End Sub

    Private Sub L_BOLUM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_DEPARTMAN.Click
        Me.Text = L_DEPARTMAN.Tag
    End Sub

    Private Sub L_DONEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_BIRIM.Click
        Me.Text = L_BIRIM.Tag
    End Sub

    Private Sub B_Ekle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Ekle.Click
        ' A SECIM value of 0 closes without any check. The values 1 to 4 require the firm, branch,
        ' department or unit label to hold a non-zero id. Any other value matches no case, and the
        ' form stays open.
        If Val(SECIM.Text) = 0 Then
            If Val(Me.Tag) = 0 Then
                Me.Dispose()
            Else
                Me.Visible = False
            End If
        Else
            Select Case Val(SECIM.Text)
                Case 1
                    ' For example, with SECIM "3" and only a branch selected, L_DEPARTMAN.Tag is
                    ' still "0", so the warning appears and focus returns to the tree.
                    If Val(L_FIRMA.Tag) = 0 Then
                        SORU("Uyarı", "Lütfen Bir Kurum Seçiniz.", "T")
                        TV1.Focus()
                        Exit Sub
                    End If
                    If Val(Me.Tag) = 0 Then
                        Me.Dispose()
                    Else
                        Me.Visible = False
                    End If
                Case 2
                    If Val(L_SUBE.Tag) = 0 Then
                        SORU("Uyarı", "Lütfen Bir Faaliyet Alanı Seçiniz.", "T")
                        TV1.Focus()
                        Exit Sub
                    End If
                    If Val(Me.Tag) = 0 Then
                        Me.Dispose()
                    Else
                        Me.Visible = False
                    End If
                Case 3
                    If Val(L_DEPARTMAN.Tag) = 0 Then
                        SORU("Uyarı", "Lütfen Bir Bölüm Seçiniz.", "T")
                        TV1.Focus()
                        Exit Sub
                    End If
                    If Val(Me.Tag) = 0 Then
                        Me.Dispose()
                    Else
                        Me.Visible = False
                    End If
                Case 4
                    If Val(L_BIRIM.Tag) = 0 Then
                        SORU("Uyarı", "Lütfen Bir Dönem Seçiniz.", "T")
                        TV1.Focus()
                        Exit Sub
                    End If
                    If Val(Me.Tag) = 0 Then
                        Me.Dispose()
                    Else
                        Me.Visible = False
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Left empty; label updates are driven by AfterSelect instead.
    ''' </summary>
    Private Sub TV1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TV1.Click
    End Sub
End Class
