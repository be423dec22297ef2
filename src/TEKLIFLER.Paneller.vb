' Event handlers for the quotation form's side panels and pickers. Each picker button opens a
' modal lookup dialog, copies the chosen code into a text box and gives that box focus again, and
' F3 in the box runs the same button handler. Overlay group boxes are placed over Panel6, sized to
' fill it, and hidden again by their close buttons; Size_Degisti keeps any visible overlay
' matching Panel6 when the form is resized. Filter controls rerun SIP_BUL or FATURA_BUL. Feature
' rows are loaded into DG5's table from templates and saved by deleting and reinserting the
' Teklifdetoz rows of the XGrid1 line under the current cell.
Imports eyaz
Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("TEKALVER.html")
    End Sub
    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        TextBox3.Text = tarih_mi(TextBox3)
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' An empty KOD after the dialog closes means nothing was chosen, so TextBox6 and Label24
        ' keep their values. The stock id goes into the Tag and the code into the Text.
        Dim vData As New STOK_Y
        vData.ShowDialog()
        If vData.KOD <> "" Then
            Me.TextBox6.Tag = vData.ID
            Me.TextBox6.Text = vData.KOD
            Me.Label24.Text = vData.ADI
        End If
        vData.Dispose()
        Me.TextBox6.Focus()
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button15_Click(sender, e)
            Me.TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Enter moves on to ComboBox1, and setting Handled keeps the Enter character out of the
        ' text box.
        If e.KeyChar = Chr(13) Then
            Me.ComboBox1.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged

    End Sub

    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        ' Whatever code was typed is looked up twice by a_kod: once for the id kept in Tag, and
        ' once for the name shown in Label24.
        Me.TextBox6.Tag = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", Me.TextBox6.Text)
        Me.Label24.Text = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_adi", Me.TextBox6.Text)
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim tek_sql As String
        Dim tek_tablo As New DataTable
        ' With no query text there is nothing to print. The text in V_SQL is run as it stands, and
        ' its table is passed to the r_tekdokum.frx report as data, so R_SQL is left empty.
        If Me.V_SQL.Text = "" Then Exit Sub
        tek_sql = Me.V_SQL.Text
        tek_tablo = SQL_TABLO(tek_sql, "VERI", True, True, True)
        Dim f As New FR_Goster
        f.R_TUR = "DATA"
        f.R_DOSYA = "r_tekdokum.frx"
        f.R_VERI = tek_tablo
        f.R_SQL = ""
        f.MdiParent = F_ANA
        f.Show()
        Dim g As System.Windows.Forms.Form
        g = Me
        FARE(g, 0)
        TextBox1.Focus()
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' SIP_BUL reruns whenever ComboBox5, ComboBox10 or RadioButton3 to RadioButton5 change the
        ' filter.
        SIP_BUL()
    End Sub

    Private Sub RadioButton5_Click(sender As Object, e As EventArgs) Handles RadioButton5.Click
        SIP_BUL()
    End Sub

    Private Sub RadioButton4_Click(sender As Object, e As EventArgs) Handles RadioButton4.Click
        SIP_BUL()
    End Sub

    Private Sub RadioButton3_Click(sender As Object, e As EventArgs) Handles RadioButton3.Click
        SIP_BUL()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Me.GroupBox3.Visible = False
        Me.TextBox9.Focus()
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        ' The overlay covers Panel6 from its top-left corner. FATURA_BUL runs only after the
        ' overlay is visible, and it runs again when ComboBox4 or ComboBox9 change.
        GroupBox4.Location = New Point(0, 0)
        GroupBox4.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox4.Visible = True
        GroupBox4.BringToFront()
        DG4.Focus()
        FATURA_BUL()
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Me.GroupBox4.Visible = False
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        FATURA_BUL()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER(KUL.tfrm & "Teklifmas", "H", Val(Me.FTUR.Tag), Val(Me.K_ID.Text))
    End Sub

    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        Me.TEKDET.Visible = False
        Me.TextBox9.Focus()
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click
        Dim vData As A_YARDIM
        Dim aid As Long
        Dim sql As String
        Dim tablo As New DataTable
        Dim dtablo As New DataTable
        vData = New A_YARDIM
        vData.YUKLE("TEK_OZEL_Y")
        vData.ShowDialog()
        ' aid stays 0 when the dialog is closed without a choice, so no rows are added.
        If vData.KOD <> "" Then
            aid = Val(vData.ID)
        End If
        vData.Dispose()
        DG5.Focus()
        If aid <> 0 Then
            ' DG5 must be bound to a DataTable with a_ozellik and a_izahat columns. Template rows
            ' are added after the rows already there, ordered by a_sira. Nothing reaches the
            ' database until Button25 saves.
            dtablo = DG5.DataSource
            sql = ""
            sql = "SELECT a_ozellik, a_izahat"
            sql = sql & " FROM " & KUL.tfrm & "Tekozdet"
            sql = sql & " WHERE(a_id = " & aid & ")"
            sql = sql & " ORDER BY a_sira"
            tablo = SQL_TABLO(sql, "PRM", True, True, True)
            Dim i As Long
            Dim d1 As DataRow
            For i = 0 To tablo.Rows.Count - 1
                d1 = dtablo.NewRow
                d1("a_ozellik") = NULA(tablo, i, "a_ozellik")
                d1("a_izahat") = NULA(tablo, i, "a_izahat")
                dtablo.Rows.Add(d1)
            Next
        End If
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Dim sql As String = ""
        Dim dtablo As New DataTable
        sql = ""
        ' The save works by replacing rows. Every feature row for this document type, id and the
        ' sira of XGrid1's current row is deleted, and DG5's rows are inserted again. So XGrid1's
        ' current row decides which line the features belong to.
        sql = "DELETE FROM " & KUL.tfrm & "Teklifdetoz"
        sql = sql & " WHERE (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ") AND (a_sira = " & Me.XGrid1.X_NULN(Me.XGrid1.CurrentCell.RowIndex, "sira") & ")"
        SQL_KOS(sql, False)
        dtablo = DG5.DataSource
        Dim i As Long
        For i = 0 To dtablo.Rows.Count - 1
            ' Rows marked Deleted are skipped, but a_no comes from the loop index. For example,
            ' rows 0, 1 and 2 with row 1 deleted are saved with a_no 1 and 3.
            If dtablo.Rows(i).RowState <> DataRowState.Deleted Then
                sql = ""
                sql = "INSERT INTO " & KUL.tfrm & "Teklifdetoz"
                sql = sql & " (a_tur, a_id, a_sira, a_no, a_ozellik, a_izahat, a_ack)"
                sql = sql & " VALUES ("
                sql = sql & " " & Val(Me.FTUR.Tag) & ", "
                sql = sql & " " & Val(Me.K_ID.Text) & ", "
                sql = sql & " " & Me.XGrid1.X_NULN(Me.XGrid1.CurrentCell.RowIndex, "sira") & ", "
                sql = sql & " " & (i + 1) & ", "
                ' Text values are quoted as N'...' with embedded quotes doubled. a_ack is always
                ' stored empty.
                sql = sql & " N'" & Replace(NULA(dtablo, i, "a_ozellik"), "'", "''") & "', "
                sql = sql & " N'" & Replace(NULA(dtablo, i, "a_izahat"), "'", "''") & "', "
                sql = sql & " N'" & "" & "'"
                sql = sql & " )"
                SQL_KOS(sql, False)
            End If
        Next
        Me.Label34.Text = "Kaydedildi.."
    End Sub

    Private Sub Label29_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles Label29.LinkClicked
        ' The link acts only when TextBox19 holds a customer code.
        If Me.TextBox19.Text <> "" Then
            Me.TextBox9.Focus()
            Dim vData As New CARI
            ' The CARI form is driven through its own handlers in this order: load, S_Ekle_Click,
            ' fill in the code, then B_BUL_Click. Its Tag is set to YAPMA before it is shown
            ' modally.
            vData.CARI_Load(sender, e)
            vData.S_Ekle_Click(sender, e)
            vData.TextBox1.Text = Me.TextBox19.Text
            vData.B_BUL_Click(sender, e)
            vData.TextBox1.Focus()
            vData.Tag = "YAPMA"
            vData.ShowDialog()
            vData.Dispose()
            Me.TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBox15_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox15.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter jumps to the skod column of the first grid row. The Try ignores any error from
            ' these focus calls, and Handled is still set afterwards.
            Try
                Me.XGrid1.Focus()
                Me.XGrid1.GridView1.Focus()
                Me.XGrid1.GridView1.FocusedRowHandle = 0
                Me.XGrid1.GridView1.FocusedColumn = Me.XGrid1.GridView1.Columns("skod")
            Catch ex As Exception
            End Try
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Resizes each visible overlay to Panel6. Each one is handled in its own Try, so a failure on
    ''' one does not stop the others. Hidden overlays keep their last size until they are shown
    ''' again.
    ''' </summary>
    Public Sub Size_Degisti()
        Try
            If Me.GroupBox3.Visible Then
                Me.GroupBox3.Size = New Size(Panel6.Width, Panel6.Height)
            End If
        Catch ex As Exception
        End Try
        Try
            If Me.GroupBox4.Visible Then
                Me.GroupBox4.Size = New Size(Panel6.Width, Panel6.Height)
            End If
        Catch ex As Exception
        End Try
        Try
            If Me.GroupBox7.Visible Then
                Me.GroupBox7.Size = New Size(Panel6.Width, Panel6.Height)
            End If
        Catch ex As Exception
        End Try
        Try
        Catch ex As Exception
        End Try

    End Sub

    Private Sub TEKLIFLER_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Size_Degisti()
    End Sub
    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        Dim vData As New IS_ODESEKIL
        ' KOD is cleared before the dialog opens, so that after it closes an empty KOD means
        ' nothing was chosen and TextBox16 is left as it was. The next three pickers follow the
        ' same pattern.
        vData.KOD = ""
        vData.ShowDialog()
        If vData.KOD <> "" Then Me.TextBox16.Text = vData.KOD
        vData.Dispose()
        Me.TextBox16.Focus()
    End Sub

    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Dim vData As New IS_SEVTES
        vData.KOD = ""
        vData.ShowDialog()
        If vData.KOD <> "" Then Me.TextBox17.Text = vData.KOD
        vData.Dispose()
        Me.TextBox17.Focus()
    End Sub

    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Dim vData As New IS_AMBSEK
        vData.KOD = ""
        vData.ShowDialog()
        If vData.KOD <> "" Then Me.TextBox18.Text = vData.KOD
        vData.Dispose()
        Me.TextBox18.Focus()
    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        Dim vData As New IS_NAKSEK
        vData.KOD = ""
        vData.ShowDialog()
        If vData.KOD <> "" Then Me.TextBox21.Text = vData.KOD
        vData.Dispose()
        Me.TextBox21.Focus()
    End Sub

    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        Me.GroupBox5.Visible = False
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        ' Unlike GroupBox3, GroupBox4 and GroupBox7, this panel has a fixed size and position, and
        ' Size_Degisti does not resize it.
        Me.GroupBox5.Size = New System.Drawing.Size(464, 179)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 44)
        Me.GroupBox5.Visible = True
    End Sub

    Private Sub TextBox16_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button29_Click(sender, e)
            Me.TextBox16.Focus()
        End If
    End Sub

    Private Sub TextBox17_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox17.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button30_Click(sender, e)
            Me.TextBox17.Focus()
        End If
    End Sub

    Private Sub TextBox18_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button31_Click(sender, e)
            Me.TextBox18.Focus()
        End If
    End Sub

    Private Sub TextBox21_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button32_Click(sender, e)
            Me.TextBox21.Focus()
        End If
    End Sub

    Private Sub Button23_MouseDown(sender As Object, e As MouseEventArgs) Handles Button23.MouseDown

    End Sub

    Private Sub ComboBox9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox9.SelectedIndexChanged
        FATURA_BUL()
    End Sub

    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        SIP_BUL()
    End Sub
End Class
