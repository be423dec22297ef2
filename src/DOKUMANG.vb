' Maintains document group names and lets the caller pick one. Liste_Doldur refills the grid from
' the database on load and after every add or delete, so the grid never shows a row unsaved. Enter
' in the name box runs the add button, and a double-click on the grid runs the choose button. The
' choose and cancel buttons both set KOD and ADI and then hide the form, so the caller reads the
' result from the hidden instance.
Imports eyaz.eyazdll4

''' <summary>
''' Document groups (dokuman_grup) of the document tracking: adds and deletes group names, and
''' hands the chosen group back, its id in KOD (0 when none was chosen) and its name in ADI.
''' </summary>
Public Class DOKUMANG
    Public KOD As Long = 0
    Public ADI As String = ""

    Private Sub Liste_Doldur()
        Try
            ' On a query error the message is shown and the grid keeps whatever it showed before.
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "dokuman_grup ORDER BY a_adi")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub DOKUMANG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim designFont As New Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "ID", "a_id", 60, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, designFont)
        DGV1.X_Kolon_Ekle("T", 1, "Grup Adı", "a_adi", 300, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, designFont)
        DGV1.X_Tasarim_Yukle()
        Liste_Doldur()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>Adds the typed name as a new group unless a group of that name exists.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Adi As String = Trim(TextBox1.Text)
        Dim DT As DataTable
        ' An empty or whitespace-only name sends no query. Focus simply returns to the box.
        If Adi = "" Then TextBox1.Focus() : Exit Sub
        Try
            ' The match is on the exact trimmed name. When it exists, nothing is inserted, the
            ' text stays in the box and the list is refreshed.
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "dokuman_grup WHERE a_adi = @ADI", "@ADI", Adi)
            If DT.Rows.Count = 0 Then
                ' The new id is the current largest a_id plus one, so a maximum of 7 gives 8.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "dokuman_grup (a_id, a_adi) VALUES (@ID, @ADI)",
                    "@ID", CLng(VT_BILGI_MAX(KUL.tfrm & "dokuman_grup", "a_id")) + 1, "@ADI", Adi)
                TextBox1.Text = ""
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Liste_Doldur()
        TextBox1.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Sil_id As Long = 0
        Dim Sil_ad As String = ""
        ' When Kayit_Silebilirmi returns False, no row is read and nothing is deleted.
        If Not Kayit_Silebilirmi(Me) Then TextBox1.Focus() : Exit Sub
        Try
            ' With no current cell, reading the row throws, and the click ends without a message.
            Sil_id = CLng(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id"))
            Sil_ad = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            Exit Sub
        End Try
        ' Any answer other than no goes on to the delete.
        If MKUTU(Sil_ad & Sozlukde_Bul(" Kaydını Silmek İstiyormusunuz?", L_LISAN), "HE", Sozlukde_Bul("Uyarı", L_LISAN)) = XL_Hayir Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "dokuman_grup WHERE a_id = @ID", "@ID", Sil_id)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Liste_Doldur()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A hidden form keeps its fields, so the earlier choice is cleared before the caller looks
        ' again.
        KOD = 0
        ADI = ""
        Me.Visible = False
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' If reading the row fails, the form stays visible and is not hidden.
            KOD = CLng(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id"))
            ADI = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_adi")
        Catch ex As Exception
            Exit Sub
        End Try
        ' Hidden, not disposed, so the caller can still read KOD and ADI.
        Me.Visible = False
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Marking the key handled stops the Enter from reaching the text box itself.
            e.Handled = True
            Button1.PerformClick()
        End If
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        Button4.PerformClick()
    End Sub
End Class
