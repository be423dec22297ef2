' Lets the user pick, add and delete text entries stored in tbl_Aciklamalar for one YERID, shown
' in an XGrid2 grid. Load, delete and add each rebuild the same SELECT, filtered by YERID and
' ordered by a_ack, and rebind the grid to its result. Choosing a row with Button4 or a
' double-click copies its trimmed a_ack into KOD and hides the form. YERID has to be set before
' the form loads because every query reads it.
Imports eyaz.eyazdll4

Public Class A_ACK

    Public KAYNAK As String = ""
    Public KOD As String = ""
    ''' <summary>
    ''' Used in every WHERE clause and stored on each inserted row; left at 0, only rows with
    ''' a_yerid = 0 are listed.
    ''' </summary>
    Public YERID As Int64 = 0

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Dispose()
    End Sub

    Private Sub A_ACK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Sql_Dizi As String
        Dim Dt As New DataTable
        Dim Kul_id As Int64 = 0

        ' KAYNAK is overwritten here, so any value set before loading is ignored; the duplicate
        ' check in Button1 names the table directly instead.
        KAYNAK = "tbl_Aciklamalar"

        Sql_Dizi = ""

        Sql_Dizi = "SELECT a_id,a_yerid, a_ack" & vbNewLine
        Sql_Dizi &= " FROM " & KAYNAK
        Sql_Dizi &= "  WHERE a_yerid = " & YERID
        Sql_Dizi &= " ORDER BY a_ack" & vbNewLine
        Dt = eyaz.eyazdll4.SQL_TABLO(Sql_Dizi, "T", False, True, False)

        Dim designFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid2.X_Kolon_Ekle("T", 0, "ID", "a_id", 200, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, designFont)
        XGrid2.X_Kolon_Ekle("T", 1, "YID", "a_yerid", 200, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, designFont)
        XGrid2.X_Kolon_Ekle("T", 2, "Açıklama", "a_ack", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, designFont)

        ' Columns are defined and the saved layout loaded before the table is bound.
        XGrid2.X_Tasarim_Yukle()
        XGrid2.DataSource = Dt

        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim deger As String = ""

        Try
            ' Any exception, such as having no current cell, leaves KOD unchanged and the form
            ' visible.
            deger = XGrid2.X_NULA(XGrid2.CurrentCell.RowIndex, "a_ack")
        Catch ex As Exception
            Exit Sub
        End Try
        KOD = Trim(deger)
        ' The form is hidden rather than disposed, so KOD stays readable on the same instance.
        Me.Visible = False

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim Sil_id As Int64 = 0
        Dim Sil_ad As String = ""
        Dim Sql_Dizi As String = ""
        Dim Dt As New DataTable
        Dim sonuc As String

        ' When Kayit_Silebilirmi returns False, focus goes back to the text box and nothing is
        ' deleted.
        If Not Kayit_Silebilirmi(Me) Then TextBox1.Focus() : Exit Sub

        Try
            Sil_id = XGrid2.X_NULA(XGrid2.CurrentCell.RowIndex, "a_id")
            Sil_ad = XGrid2.X_NULA(XGrid2.CurrentCell.RowIndex, "a_ack")
        Catch ex As Exception
            Exit Sub
        End Try

        sonuc = MKUTU(Sozlukde_Bul(Sil_ad, L_LISAN) & Sozlukde_Bul(" Kaydını Silmek İstiyormusunuz?", L_LISAN), "HE", Sozlukde_Bul("Uyarı", L_LISAN))
        ' Only the XL_Hayir answer cancels; any other result goes on to delete.
        If sonuc = XL_Hayir Then Exit Sub

        Sql_Dizi = ""
        Sql_Dizi = "DELETE FROM " & KAYNAK
        Sql_Dizi &= " WHERE  a_id = " & Sil_id
        SQL_KOS(Sql_Dizi)

        ' Reloads with the same query as Load so the deleted row disappears.
        Sql_Dizi = ""
        Sql_Dizi = "SELECT a_id, a_yerid, a_ack" & vbNewLine
        Sql_Dizi &= " FROM " & KAYNAK
        Sql_Dizi &= " WHERE a_yerid = " & YERID
        Sql_Dizi &= " ORDER BY a_ack" & vbNewLine
        Dt = SQL_TABLO(Sql_Dizi, "T", False, True, False)
        XGrid2.DataSource = Dt

    End Sub


    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' The Enter key is marked handled and triggers the add button instead.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            Button1.PerformClick()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim Sql_Dizi As String = ""
        Dim Kontrol As String = ""
        Dim Dt As New DataTable

        ' Blank input skips the insert but still refreshes the grid.
        If Trim(TextBox1.Text) <> "" Then

            Kontrol = ""
            Kontrol = "SELECT a_ack " & vbNewLine
            Kontrol &= " FROM tbl_Aciklamalar" & vbNewLine
            ' Single quotes are doubled, so the input it's becomes 'it''s' in the SQL.
            Kontrol &= " WHERE a_yerid = " & YERID & " AND a_ack = '" & Replace(Trim(TextBox1.Text), "'", "''") & "'" & vbNewLine
            Dt = SQL_TABLO(Kontrol, "T", False, False, False)

            ' Inserts only when no row with this YERID and the same trimmed text exists; on a
            ' duplicate, the text box keeps what was typed.
            If Dt.Rows.Count = 0 Then

                Sql_Dizi = ""
                Sql_Dizi = "INSERT INTO " & KAYNAK & "(a_ack, a_yerid)" & vbNewLine
                ' The N prefix sends the text as a Unicode literal.
                Sql_Dizi &= " SELECT N'" & Replace(Trim(TextBox1.Text), "'", "''") & "' AS a_ack , " & YERID & " AS a_yerid" & vbNewLine

                SQL_KOS(Sql_Dizi)

                TextBox1.Text = ""
                TextBox1.Focus()

            End If

        End If

        Sql_Dizi = ""
        Sql_Dizi = "SELECT a_id, a_yerid, a_ack" & vbNewLine
        Sql_Dizi &= " FROM " & KAYNAK
        Sql_Dizi &= " WHERE a_yerid=" & YERID
        Sql_Dizi &= " ORDER BY a_ack" & vbNewLine
        Dt = SQL_TABLO(Sql_Dizi, "T", False, True, False)
        XGrid2.DataSource = Dt

    End Sub

    Private Sub XGrid2_XGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid2.XGrid_DoubleClick
        ' A double-click selects the row just like Button4.
        Button4.PerformClick()
    End Sub
End Class
