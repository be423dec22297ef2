' Keeps the dep_per link rows that assign personnel to departments. A branch combo box drives a
' department combo box, and the department combo box drives the grid. Load builds the grid columns
' and fills both combo boxes with XC_IZIN held False, then sets it True so later branch changes
' reload the departments. Each combo change, insert and delete ends in Bul, which re-reads the
' links for the department selected in ComboBox2. Inserts take personnel picked in an A_YARDIM
' lookup dialog, and deletes act on the rows selected in the grid.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors

Public Class Depar_Personel
    ''' <summary>
    ''' While False, ComboBox1_SelectedIndexChanged skips rebuilding the department list, so binding
    ''' during Load does not trigger a reload.
    ''' </summary>
    Public XC_IZIN As Boolean = False
    Public Sub Bul()
        'Kayıtları listeleye
        Dim SQL As String = ""
        Dim DT As New DataTable
        SQL = "" : SQL = ""
        ' Joins dep_per to personel on a_perid, with every table name prefixed by KUL.tfrm. Val
        ' turns an empty selection into 0, so with no department selected the filter becomes
        ' a_depid = 0.
        SQL = "SELECT DePer.a_depid, Per.a_id, Per.a_kod, Per.a_adi, Per.a_tel, Per.a_gsm"
        SQL &= " FROM " & KUL.tfrm & "dep_per AS DePer INNER JOIN"
        SQL &= " " & KUL.tfrm & "personel AS Per ON DePer.a_perid = Per.a_id"
        SQL &= " WHERE(DePer.a_depid = " & Val(ComboBox2.SelectedValue) & ")"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        DGV1.DataSource = DT
    End Sub

    Private Sub Depar_Personel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim DT2 As New DataTable
        Dim BASLIK As New System.Drawing.Font("Arial", 8, Drawing.FontStyle.Bold)
        Dim IZGARA As New IZGARA2
        With IZGARA
            ' Button2_Click reads a_depid and a_id back from these first two columns to build its
            ' DELETE, so they must stay bound even though they are not meant for reading.
            Call .Kolon_Ekle(DGV1, "T", 0, "Departman Id", "a_depid", 0, 10, "", "", 0, False, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, BASLIK)
            Call .Kolon_Ekle(DGV1, "T", 1, "Personel Id", "a_id", 0, 10, "", "", 0, False, False, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Blue, DataGridViewColumnSortMode.Automatic, BASLIK)
            Call .Kolon_Ekle(DGV1, "T", 2, "Personel Kodu", "a_kod", 150, 50, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIK)
            Call .Kolon_Ekle(DGV1, "T", 3, "Personel Adı", "a_adi", 300, 200, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIK)
            Call .Kolon_Ekle(DGV1, "T", 4, "Gsm", "a_gsm", 100, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIK)
            Call .Kolon_Ekle(DGV1, "T", 5, "Telefon", "a_tel", 100, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.Automatic, BASLIK)
        End With
        ' Binding ComboBox1 below raises its SelectedIndexChanged. With the flag False, that
        ' handler only stores the branch id and calls Bul, and the department list is loaded
        ' explicitly afterwards.
        XC_IZIN = False
        SQL = "" : SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tfrm & "sube"
        SQL &= " ORDER BY a_adi"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        ComboBox1.ValueMember = "a_id"
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.DataSource = DT

        SQL = "" : SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tfrm & "Departman"
        ' Uses whichever branch ComboBox1 selected on binding, normally the first one in a_adi
        ' order.
        SQL &= " Where a_subeid = " & Val(ComboBox1.SelectedValue) & ""
        SQL &= " ORDER BY a_adi"
        DT2 = SQL_TABLO(SQL, "T", False, False, False)
        ComboBox2.ValueMember = "a_id"
        ComboBox2.DisplayMember = "a_adi"
        ComboBox2.DataSource = DT2
        XC_IZIN = True
        Call Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim SQL As String = ""
        Dim DT As New DataTable
        ' Runs even during Load, before the XC_IZIN check, so the branch id is kept current at all
        ' times.
        SUBE_IDNO.Tag = Val(ComboBox1.SelectedValue)
        If XC_IZIN Then
            SQL = "" : SQL = ""
            SQL = "SELECT a_id, a_adi"
            SQL &= " FROM " & KUL.tfrm & "Departman"
            SQL &= " Where a_subeid = " & Val(ComboBox1.SelectedValue) & ""
            SQL &= " ORDER BY a_adi"
            DT = SQL_TABLO(SQL, "T", False, False, False)
            ' Rebinding the department list can raise ComboBox2's own change handler, which also
            ' stores the ids and calls Bul.
            ComboBox2.DataSource = DT
            DEPARTMAN_IDNO.Tag = Val(ComboBox2.SelectedValue)
        End If
        Call Bul()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        SUBE_IDNO.Tag = Val(ComboBox1.SelectedValue)
        DEPARTMAN_IDNO.Tag = Val(ComboBox2.SelectedValue)
        Call Bul()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim I As Integer = 0


        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("PERSONEL_Y")
        YARDIM.ShowDialog()
        ' An empty KOD means the dialog was closed without a choice, so nothing is inserted.
        If YARDIM.KOD <> "" Then
            ' With more than one row in the lookup grid, one link is inserted per selected row
            ' using its a_id. With a single row, YARDIM.ID is used instead.
            If YARDIM.DGV1.Rows.Count > 1 Then
                For I = 0 To YARDIM.DGV1.Rows.Count - 1
                    If YARDIM.DGV1.Rows(I).Selected = True Then
                        SQL = "" : SQL = ""
                        SQL = "INSERT INTO " & KUL.tfrm & "dep_per (a_depid, a_perid)"
                        SQL &= " VALUES "
                        SQL &= " ( "
                        ' The department is always the one selected in ComboBox2 at the moment of
                        ' the click.
                        SQL &= " " & Val(ComboBox2.SelectedValue) & ","
                        SQL &= " " & NULN(YARDIM.DGV1, I, "a_id") & ""
                        SQL &= " ) "
                        SQL_KOS(SQL, False)
                    End If
                Next I
            Else
                SQL = "" : SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "dep_per (a_depid, a_perid)"
                SQL &= " VALUES "
                SQL &= " ( "
                SQL &= " " & Val(ComboBox2.SelectedValue) & ","
                SQL &= " " & Val(YARDIM.ID) & ""
                SQL &= " ) "
                SQL_KOS(SQL, False)
            End If
        End If
        YARDIM.Dispose()
        ComboBox1.Focus()
        Call Bul()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("SUBE_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            ' Selects the branch by its display name instead of its id.
            ComboBox1.Text = YARDIM.ADI
        End If
        YARDIM.Dispose()
        ComboBox1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("Departman_Y")
        ' Restricts the department lookup to the branch selected in ComboBox1.
        YARDIM.sube_id = CLng(Val(ComboBox1.SelectedValue))
        YARDIM.Text = ComboBox1.Text & " Şube Departman Listesi"
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            ComboBox2.Text = YARDIM.ADI
        End If
        YARDIM.Dispose()
        ComboBox2.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SQL As String = ""
        Dim I As Integer = 0
        For I = 0 To DGV1.Rows.Count - 1
            If DGV1.Rows(I).Selected Then
                SQL = "DELETE "
                SQL &= " FROM " & KUL.tfrm & "dep_per "
                SQL &= " WHERE "
                ' The DELETE is keyed by the a_depid and a_id pair taken from each grid row
                ' itself, not from the combo boxes.
                SQL &= " a_depid = " & NULN(DGV1, I, "a_depid") & " AND "
                SQL &= " a_perid = " & NULN(DGV1, I, "a_id") & "  "
                SQL_KOS(SQL, False)
            End If
        Next I
        ' Re-queries the grid so the deleted links disappear.
        Call Bul()
    End Sub
End Class
