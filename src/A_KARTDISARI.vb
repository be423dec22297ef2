' Exports a whole table to XML: the load handler offers two choices, the save button turns the
' chosen text into a table name prefixed with KUL.tfrm, and DISARI_AT reads every row and writes
' the dataset to C:\AKTAR under that name.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports eyaz.eyazdll4

Public Class A_KARTDISARI

    Public Sub DISARI_AT(ByVal TBL As String)
        Dim tbl_ As New DataTable
        FARE(Me, 1)
        Dim SORGU As String = ""
        SORGU = "SELECT * "
        SORGU = SORGU & " FROM " & (TBL & "")
        tbl_ = SQL_TABLO(SORGU, "T", False, False, False)
        ' The file name is the full table name, so exporting the same table again writes to the
        ' same path.
        tbl_.DataSet.WriteXml("C:\AKTAR\" & TBL & ".xml")
        FARE(Me, 0)
        SORU("Bilgi", "Veri alma işlemi tamamlandı", "T")
    End Sub

    Private Sub A_KARTDISARI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Stok Kartları")
        ComboBox1.Items.Add("Cari Hesap Kartları")
        ComboBox1.SelectedIndex = 0

        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        ' Matching uses the displayed text, so these strings must equal those added at load; any
        ' other text exports nothing.
        If ComboBox1.Text = "Stok Kartları" Then
            DISARI_AT(KUL.tfrm & "stok")
        End If

        If ComboBox1.Text = "Cari Hesap Kartları" Then
            DISARI_AT(KUL.tfrm & "cari")
        End If
    End Sub

    Private Sub B_CIK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub
End Class
