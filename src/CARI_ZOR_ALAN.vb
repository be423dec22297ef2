' Edits the required-field settings of one screen, selected by FormAdi ("CARI" or "STOK"). Load
' builds the grid columns, reads the ZorunluAlanlar rows whose a_form equals FormAdi and binds
' them to DGV1. The save button writes each row's a_deger and a_ilkleme back. The cell handler
' checks initial values of type 2 rows. FormAdi must be set before the form loads, because the
' query, the title and the U_YONET entry depend on it.
Imports eyaz

Public Class CARI_ZOR_ALAN
    ''' <summary>
    ''' If FormAdi is left empty, the query matches rows with an empty a_form, the title is
    ''' unchanged, and no U_YONET entry is removed.
    ''' </summary>
    Public FormAdi As String = ""
    Private Sub CARI_ZOR_ALAN_ControlRemoved(sender As Object, e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlRemoved

    End Sub

    Private Sub CARI_ZOR_ALAN_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed

    End Sub
    ''' <summary>
    ''' The same CIKART call runs in S_Cikis_Click, so both closing paths pass the same title
    ''' string.
    ''' </summary>
    Private Sub CARI_ZOR_ALAN_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If FormAdi = "CARI" Then
            U_YONET.CIKART("Cari Zorunlu Alanlar")
        ElseIf FormAdi = "STOK" Then
            U_YONET.CIKART("Stok Zorunlu Alanlar")
        End If
    End Sub
    Private Sub CARI_ZOR_ALAN_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim S As String
        Dim dt As New DataTable
        Dim font As New Font("Arial", 10, FontStyle.Bold)

        DGV1.X_Kolon_Ekle("T", 0, "ID", "a_id", 120, 50, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 1, "Form", "a_form", 270, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 2, "Alan", "a_metin", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 3, "Nesne", "a_obje", 90, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 4, "Tip", "a_tip", 90, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 5, "İlk Değer", "a_ilkleme", 90, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("X", 6, "Değer", "a_deger", 120, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)

        S = ""
        S = "SELECT a_id,a_form,a_metin ,a_obje,a_deger,a_tip,a_ilkleme"
        S += " FROM " & KUL.tfrm & "ZorunluAlanlar"
        ' Only this form's rows are loaded, so saving touches only them.
        S += " WHERE a_form='" & Me.FormAdi & "'"
        dt = SQL_TABLO(S, "ZR", True, True, True)
        Me.DGV1.DataSource = dt

        If FormAdi = "CARI" Then
            Me.Text = "Cari Zorunlu Alanlar"
        ElseIf FormAdi = "STOK" Then
            Me.Text = "Stok Zorunlu Alanlar"
        End If

        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub S_Cikis_Click(sender As Object, e As System.EventArgs) Handles S_Cikis.Click
        If FormAdi = "CARI" Then
            U_YONET.CIKART("Cari Zorunlu Alanlar")
        ElseIf FormAdi = "STOK" Then
            U_YONET.CIKART("Stok Zorunlu Alanlar")
        End If
        Me.Dispose()
    End Sub

    Private Sub S_Duzelt_Click(sender As Object, e As System.EventArgs) Handles S_Duzelt.Click
        Dim S As String
        Dim dt As New DataTable
        Dim c As Integer = 0
        ' One UPDATE runs per grid row, each executed separately. The confirmation message appears
        ' after the loop however many rows were written.
        For c = 0 To DGV1.Rows.Count - 1
            S = ""
            S = "UPDATE " & KUL.tfrm & "ZorunluAlanlar"
            S += " SET"
            S += " a_deger =" & DGV1.X_NULN(c, "a_deger") & ","
            ' a_ilkleme is sent as a Unicode literal with single quotes doubled, so O'Neil becomes
            ' N'O''Neil'.
            S += " a_ilkleme =" & "N'" & Replace(DGV1.X_NULA(c, "a_ilkleme"), "'", "''") & "'"
            S += " where a_id=" & DGV1.X_NULN(c, "a_id")
            SQL_KOS(S, False)
        Next
        MKUTU("Zorunlu Alanlar Kaydedildi.", "T", "Bilgi")
    End Sub
    ''' <summary>
    ''' Runs on every cell edit, but only a_ilkleme edits are checked. An empty value exits early.
    ''' </summary>
    Private Sub DGV1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV1.XGrid_CellValueChanged
        Dim X As String = ""
        Dim tip As Integer = 0
        Dim deg As String = ""
        Dim c As Integer = 0
        Dim uyarı As Boolean = True
        X = e.Column.Name
        deg = DGV1.X_NULA(e.RowHandle, "a_ilkleme")
        If X = "a_ilkleme" Then
            If deg = "" Then Exit Sub
            tip = DGV1.X_NULN(e.RowHandle, "a_tip")
            ' Only type 2 rows are checked. The value is copied to TextBox2 and each character is
            ' passed to filtre_s with TextBox1. Mid is 1-based, hence c + 1.
            If tip = 2 Then
                TextBox2.Text = deg
                For c = 0 To TextBox2.TextLength - 1
                    If filtre_s(TextBox1, Mid(TextBox2.Text, c + 1, 1)) = False Then
                        uyarı = False
                        Exit For
                    End If
                Next
            End If
            If uyarı = False Then
                MKUTU("Lütfen Rakam Giriniz", "T", "Uyarı")
                ' Clearing the cell raises this handler again, but the empty value exits at the
                ' early return, so it does not loop.
                DGV1.GridView1.SetRowCellValue(e.RowHandle, "a_ilkleme", "")
                Exit Sub
            End If
        End If
    End Sub
End Class
