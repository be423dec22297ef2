' Loads cskart records into four grids, opens the matching invoice or dispatch form for a
' double-clicked detail row, and passes everything the form shows to a report viewer.
' CekSenetYukle runs four queries filtered by the shared date range in Ttextbox1 and Ttextbox2 and
' rebinds DG1 to DG4. Toggling CheckBox1 or CheckBox2 reruns it. The print handler reads its
' tables back from the grids' data sources, so the grids must already be filled when it runs. It
' also adds a one-row summary table built from label texts. The double-click handler opens a new
' MDI child form and runs that form's search with the row's document number and date.
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class rapor_ykonsol
    Inherits System.Windows.Forms.Form

    Private Sub _YAVRUDoubleClickk(sender As Object, e As EventArgs)
        Dim _View As GridView = sender
        Dim bpid As Integer = 0
        Dim FID As Long = 0
        Dim BELGETAR As String = ""
        Dim BELGENO As String = ""
        If _View Is Nothing Then Exit Sub
        ' Only double-clicks in a detail (child) view are handled; a double-click in the master
        ' view does nothing.
        If _View.IsDetailView Then
            ' Columns are read by position: 1 is the type code that picks the target form, 4 is
            ' the date and 5 is the document number. The detail table's column order must
            ' therefore stay fixed. A DBNull in any of these cells makes the implicit conversion
            ' throw.
            Dim selectedRow As DataRow = _View.GetFocusedDataRow
            bpid = selectedRow.Item(1)
            BELGETAR = selectedRow.Item(4)
            BELGENO = selectedRow.Item(5)
            FID = selectedRow.Item(2)
            ' Each branch first checks menu permission. It then opens a new MDI child of F_ANA,
            ' clears CbMs1 and selects the type code, fills the filters and runs the form's own
            ' search. Example: bpid 12 falls in the first case, so a FATURA_SAT form opens with
            ' type 12 preselected. A code that is in no case list does nothing.
            Select Case bpid
                Case 10, 11, 12, 13, 14, 15, 16, 70, 75 '----------- Satış Faturaları
                    ' If permission is refused, SORU is called with a warning and focus returns to
                    ' DG10 before leaving. The purchase branches return focus to DG8 instead.
                    If Menuye_Yetkili_mi("MenuItem17", Val(KUL.KOD)) = False Then
                        SORU("Uyarı", "Satış Faturaları Formuna Yetkiniz Yok.", "T")
                        DG10.Focus()
                        Exit Sub
                    End If
                    Dim FATSAT As New FATURA_SAT
                    FATSAT.MdiParent = F_ANA
                    FATSAT.Show()
                    FATSAT.CbMs1.X_Temizle()
                    FATSAT.CbMs1.X_Sec(bpid, True)
                    Dim sender2 As Object = New Object
                    Dim e2 As System.EventArgs = New System.EventArgs
                    ' The number and both date bounds are set before the search runs. The search
                    ' is therefore narrowed to this document, with its date as both the start and
                    ' the end of the range.
                    FATSAT.TextBox4.Text = BELGENO
                    FATSAT.TbTarih1.TextBox1.Text = BELGETAR
                    FATSAT.TbTarih2.TextBox1.Text = BELGETAR
                    ' The handler is called directly with placeholder sender and args, so it runs
                    ' whatever state the button is in.
                    FATSAT.Button2_Click(sender2, e2)
                Case 17, 18, 19, 20, 21, 22, 54, 71, 87, 88 '----------- Alış Faturaları
                    If Menuye_Yetkili_mi("MenuItem16", Val(KUL.KOD)) = False Then
                        SORU("Uyarı", "Alış Faturaları Formuna Yetkiniz Yok.", "T")
                        DG8.Focus()
                        Exit Sub
                    End If
                    Dim FATAL As New FATURA_AL
                    FATAL.MdiParent = F_ANA
                    FATAL.Show()
                    FATAL.CbMs1.X_Temizle()
                    FATAL.CbMs1.X_Sec(bpid, True)
                    Dim sender2 As Object = New Object
                    Dim e2 As System.EventArgs = New System.EventArgs
                    FATAL.TextBox4.Text = BELGENO
                    FATAL.TbTarih1.TextBox1.Text = BELGETAR
                    FATAL.TbTarih2.TextBox1.Text = BELGETAR
                    FATAL.Button2_Click(sender2, e2)
                Case 40, 41, 42, 94, 95, 96 '----------- Satış İrsaliyeleri
                    If Menuye_Yetkili_mi("MenuItem15", Val(KUL.KOD)) = False Then
                        SORU("Uyarı", "Satış İrsaliyesi Formuna Yetkiniz Yok.", "T")
                        DG10.Focus()
                        Exit Sub
                    End If
                    Dim IRS_SAT As New IRSALIYE_SAT
                    IRS_SAT.MdiParent = F_ANA
                    IRS_SAT.Show()
                    IRS_SAT.CbMs1.X_Temizle()
                    IRS_SAT.CbMs1.X_Sec(bpid, True)
                    IRS_SAT.TextBox4.Text = BELGENO
                    IRS_SAT.TextBox1.Text = BELGETAR '----------- TEK İŞLEMDE BASLASIN DİYE BALTA
                    IRS_SAT.TextBox2.Text = BELGETAR
                    ' PerformClick raises Click only when the button is visible and enabled,
                    ' unlike the direct handler calls in the invoice branches.
                    IRS_SAT.Button2.PerformClick()
                Case 43, 44, 69, 98 '----------- Alış İrsaliyeleri
                    If Menuye_Yetkili_mi("MenuItem14", Val(KUL.KOD)) = False Then
                        SORU("Uyarı", "Alış İrsaliyesi Formuna Yetkiniz Yok.", "T")
                        DG8.Focus()
                        Exit Sub
                    End If
                    Dim IRS_AL As New IRSALIYE_AL
                    IRS_AL.MdiParent = F_ANA
                    IRS_AL.Show()
                    IRS_AL.CbMs1.X_Temizle()
                    IRS_AL.CbMs1.X_Sec(bpid, True)
                    Dim sender2 As Object = New Object
                    Dim e2 As System.EventArgs = New System.EventArgs
                    IRS_AL.TextBox4.Text = BELGENO
                    IRS_AL.TextBox1.Text = BELGETAR '----------- TEK İŞLEMDE BASLASIN DİYE BALTA
                    IRS_AL.TextBox2.Text = BELGETAR
                    IRS_AL.Button2.PerformClick()
            End Select
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds four queries over cskart and binds each result to one grid. DG1 joins cari and
    ''' banka, while DG2 to DG4 join cari only. Because the joins are INNER, any card without a
    ''' matching cari row (or, for DG1, banka row) is dropped. Table names are formed by prefixing
    ''' KUL.tper to cskart and KUL.tfrm to cari and banka.
    ''' </summary>
    Private Sub CekSenetYukle()
        Dim MS As String = ""
        Dim Tablo As DataTable = New DataTable
        Dim Tablo2 As DataTable = New DataTable
        Dim Tablo3 As DataTable = New DataTable
        Dim Tablo4 As DataTable = New DataTable

        MS = ""
        MS = "SELECT   CSKART.a_id, CSKART.a_tanzimtar, CSKART.a_portno as a_belgeno, CSKART.a_vadetar, CSKART.a_serino, CARI.a_kod, CARI.a_adi, CSKART.a_dtut AS a_tutar, BANKA.a_kod AS BKOD, BANKA.a_adi AS BADI"
        MS = MS & " FROM " & KUL.tper & "cskart AS CSKART INNER JOIN"
        MS = MS & " " & KUL.tfrm & "cari AS CARI ON CSKART.a_cid = CARI.a_id INNER JOIN"
        MS = MS & " " & KUL.tfrm & "banka AS BANKA ON CSKART.a_bankaid = BANKA.a_id"
        MS = MS & " WHERE(CSKART.a_grpid = 3) AND (CSKART.a_durum=2)"

        ' CheckBox1 decides which date column the range filters: a_tanzimtar when checked,
        ' a_vadetar otherwise. BETWEEN includes both bounds.
        If CheckBox1.Checked = True Then
            MS = MS & " AND ( CSKART.a_tanzimtar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        Else
            MS = MS & " AND ( CSKART.a_vadetar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        End If
        MS = MS & " ORDER BY CSKART.a_vadetar"
        ' SQL_TABLO's result replaces the table and the grid is rebound to it. Every query sorts
        ' by a_vadetar, whichever column the date filter uses.
        Tablo = SQL_TABLO(MS, "Tablo", False, False, False)
        DG1.DataSource = Tablo

        MS = ""
        MS = "SELECT     CSKART.a_id, CSKART.a_tanzimtar,CSKART.a_portno as a_belgeno,  CSKART.a_vadetar, CSKART.a_serino, CARI.a_kod, CARI.a_adi, CSKART.a_dtut AS a_tutar, CSKART.a_durum"
        MS = MS & " FROM " & KUL.tper & "cskart AS CSKART INNER JOIN"
        MS = MS & " " & KUL.tfrm & "cari AS CARI ON CSKART.a_cid = CARI.a_id"
        ' Same shape as the first query, but without the banka join and with a list of accepted
        ' a_durum values instead of a single one.
        MS = MS & " WHERE     (CSKART.a_grpid = 1) AND (CSKART.a_durum IN (1, 5, 6))"

        If CheckBox1.Checked = True Then
            MS = MS & " AND ( CSKART.a_tanzimtar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        Else
            MS = MS & " AND ( CSKART.a_vadetar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        End If

        MS = MS & " ORDER BY CSKART.a_vadetar"

        Tablo2 = SQL_TABLO(MS, "Tablo", False, False, False)
        DG2.DataSource = Tablo2

        MS = ""
        MS = "SELECT  CSKART.a_id, CSKART.a_tanzimtar, CSKART.a_portno as a_belgeno, CSKART.a_vadetar, CSKART.a_serino, CARI.a_kod, CARI.a_adi, CSKART.a_dtut AS a_tutar, CSKART.a_odyeri, CSKART.a_kefil1, CSKART.a_puladet"
        MS = MS & " FROM " & KUL.tper & "cskart AS CSKART INNER JOIN"
        MS = MS & " " & KUL.tfrm & "cari AS CARI ON CSKART.a_cid = CARI.a_id"
        MS = MS & " WHERE  (CSKART.a_grpid = 4) AND (CSKART.a_durum = 3)"

        ' This third query alone follows CheckBox2 rather than CheckBox1. Example: with CheckBox1
        ' checked and CheckBox2 unchecked, DG1, DG2 and DG4 filter on a_tanzimtar but DG3 filters
        ' on a_vadetar.
        If CheckBox2.Checked = True Then
            MS = MS & " AND ( CSKART.a_tanzimtar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        Else
            MS = MS & " AND ( CSKART.a_vadetar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        End If

        MS = MS & " ORDER BY CSKART.a_vadetar"

        Tablo3 = SQL_TABLO(MS, "Tablo", False, False, False)
        DG3.DataSource = Tablo3

        MS = ""
        MS = "SELECT   CSKART.a_id, CSKART.a_tanzimtar, CSKART.a_portno as a_belgeno, CSKART.a_vadetar, CSKART.a_serino, CARI.a_kod, CARI.a_adi, CSKART.a_dtut AS a_tutar, CSKART.a_odyeri, CSKART.a_kefil1, CSKART.a_puladet, CSKART.a_durum"
        MS = MS & " FROM " & KUL.tper & "cskart AS CSKART INNER JOIN"
        MS = MS & " " & KUL.tfrm & "cari AS CARI ON CSKART.a_cid = CARI.a_id"
        ' Same filter as the DG2 query but for a_grpid 2. It adds the a_odyeri, a_kefil1 and
        ' a_puladet columns that the DG3 query also returns.
        MS = MS & " WHERE     (CSKART.a_grpid = 2) AND (CSKART.a_durum IN (1, 5, 6))"

        If CheckBox1.Checked = True Then
            MS = MS & " AND ( CSKART.a_tanzimtar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        Else
            MS = MS & " AND ( CSKART.a_vadetar BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "')"
        End If

        MS = MS & " ORDER BY CSKART.a_vadetar"

        Tablo4 = SQL_TABLO(MS, "Tablo", False, False, False)
        DG4.DataSource = Tablo4

    End Sub

    ''' <summary>
    ''' Toggling either checkbox reloads all four grids, since CekSenetYukle rebuilds every query.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        CekSenetYukle()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        CekSenetYukle()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        chart_demo()
    End Sub

    ''' <summary>
    ''' Sends the form's data to a report viewer: one summary table plus fifteen tables taken from
    ''' grids and the chart, sixteen in all.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim TABLO0 As DataTable = New DataTable
        Dim Tablo As DataTable = New DataTable
        Dim Tablo2 As DataTable = New DataTable
        Dim Tablo3 As DataTable = New DataTable
        Dim Tablo4 As DataTable = New DataTable
        Dim Tablo5 As DataTable = New DataTable
        Dim Tablo6 As DataTable = New DataTable
        Dim Tablo7 As DataTable = New DataTable
        Dim Tablo8 As DataTable = New DataTable
        Dim Tablo9 As DataTable = New DataTable
        Dim Tablo10 As DataTable = New DataTable
        Dim Tablo11 As DataTable = New DataTable
        Dim Tablo12 As DataTable = New DataTable
        Dim Tablo13 As DataTable = New DataTable
        Dim Tablo14 As DataTable = New DataTable
        Dim DS1 As DataSet = New DataSet
        Dim DS2 As DataSet = New DataSet
        Dim TABLO15 As DataTable = New DataTable

            ' TABLO0 gets exactly one row, filled from label texts, KUL.FIRAD and the two date
            ' boxes.
            TABLO0.Columns.Add("a_kasa", GetType(Double))
            TABLO0.Columns.Add("a_banka", GetType(Double))
            TABLO0.Columns.Add("a_ocek", GetType(Double))
            TABLO0.Columns.Add("a_tcek", GetType(Double))
            TABLO0.Columns.Add("a_osenet", GetType(Double))
            TABLO0.Columns.Add("a_tsenet", GetType(Double))
            TABLO0.Columns.Add("a_bcaritop", GetType(Double))
            TABLO0.Columns.Add("a_bvade", GetType(Date))
            TABLO0.Columns.Add("a_acaritop", GetType(Double))
            TABLO0.Columns.Add("a_avade", GetType(Date))
            TABLO0.Columns.Add("a_gvade", GetType(Date))
            TABLO0.Columns.Add("a_firma", GetType(String))
            TABLO0.Columns.Add("a_tarih", GetType(Date))
            TABLO0.Columns.Add("a_tarih2", GetType(Date))
            TABLO0.Rows.Add()
            ' Numeric labels go through V_SIL before landing in Double columns. Date labels and
            ' date boxes are assigned as text. A DataRow converts each value to its column's type,
            ' so any text that does not convert makes the assignment throw.
            TABLO0.Rows(0)("a_kasa") = V_SIL(Label35.Text)
            TABLO0.Rows(0)("a_banka") = V_SIL(Label38.Text)
            TABLO0.Rows(0)("a_ocek") = V_SIL(Label40.Text)
            TABLO0.Rows(0)("a_tcek") = V_SIL(Label42.Text)
            TABLO0.Rows(0)("a_osenet") = V_SIL(Label44.Text)
            TABLO0.Rows(0)("a_tsenet") = V_SIL(Label46.Text)
            TABLO0.Rows(0)("a_bcaritop") = V_SIL(Label49.Text)
            TABLO0.Rows(0)("a_bvade") = Label55.Text
            TABLO0.Rows(0)("a_acaritop") = V_SIL(Label51.Text)
            TABLO0.Rows(0)("a_avade") = Label58.Text
            TABLO0.Rows(0)("a_gvade") = Label57.Text
            TABLO0.Rows(0)("a_firma") = KUL.FIRAD
            TABLO0.Rows(0)("a_tarih") = Ttextbox1.TextBox1.Text
            TABLO0.Rows(0)("a_tarih2") = Ttextbox2.TextBox1.Text


        ' Each table is the grid's current DataSource, so it reflects the last load; for DG1 to
        ' DG4 that is CekSenetYukle's. Each DataSource must be a DataTable for these assignments
        ' to succeed.
        Tablo = DG1.DataSource
        Tablo2 = DG2.DataSource
        Tablo3 = DG3.DataSource
        Tablo4 = DG4.DataSource
        Tablo5 = DG5.DataSource
        Tablo6 = DG6.DataSource
        Tablo7 = DG7.DataSource
        ' DG8's view is bound to a DataView, whose DataViewManager leads back to the owning
        ' DataSet; its first two tables are passed on. A DataView created directly from a table
        ' has no DataViewManager, so that binding would make this line fail.
        DS1 = CType(CType(DG8.GridView1.DataSource, DataView).DataViewManager.DataSet, DataSet)
        Tablo8 = DS1.Tables(0)
        Tablo9 = DS1.Tables(1)

        ' DG10 is read the same way as DG8, so the same DataView binding is required.
        DS2 = CType(CType(DG10.GridView1.DataSource, DataView).DataViewManager.DataSet, DataSet)

        Tablo10 = DS2.Tables(0)
        Tablo11 = DS2.Tables(1)

        Tablo12 = DG9.DataSource
        Tablo13 = DGV1.DataSource
        Tablo14 = DGV2.DataSource
        ' The chart's DataSource must also be a DataTable for this assignment to succeed.
        TABLO15 = Chart1.DataSource

        ' The report type, the report file and all sixteen R_VERI slots are set before Show. The
        ' viewer opens as an MDI child of F_ANA.
        Dim FRGOSTER As FR_Goster = New FR_Goster
        FRGOSTER.R_TUR = "DATA15"
        FRGOSTER.R_DOSYA = "r_ykonsol.frx"
        FRGOSTER.R_VERI = TABLO0
        FRGOSTER.R_VERI1 = Tablo
        FRGOSTER.R_VERI2 = Tablo2
        FRGOSTER.R_VERI3 = Tablo3
        FRGOSTER.R_VERI4 = Tablo4
        FRGOSTER.R_VERI5 = Tablo5
        FRGOSTER.R_VERI6 = Tablo6
        FRGOSTER.R_VERI7 = Tablo7
        FRGOSTER.R_VERI8 = Tablo8
        FRGOSTER.R_VERI9 = Tablo9
        FRGOSTER.R_VERI10 = Tablo10
        FRGOSTER.R_VERI11 = Tablo11
        FRGOSTER.R_VERI12 = Tablo12
        FRGOSTER.R_VERI13 = Tablo13
        FRGOSTER.R_VERI14 = Tablo14
        FRGOSTER.R_VERI15 = TABLO15
        FRGOSTER.R_SQL = ""
        FRGOSTER.MdiParent = F_ANA
        FRGOSTER.Show()

        FARE(Me, 0)
    End Sub

End Class
