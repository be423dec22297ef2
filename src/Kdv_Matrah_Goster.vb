' Shows one document's line items summed by VAT rate. On load, Frm chooses the detail table and
' filter columns, and TUR and IDD fill the filter, so the caller must set these three fields
' before the form loads. Each rate with a nonzero base gets one row of three bordered labels in
' Panel1.
Imports System.Windows.Forms
Imports eyaz.eyazdll4
Public Class Kdv_Matrah_Goster
    Public IDD As Long = 0, TUR As Integer = 0, Frm As String = ""
    Private Sub Kdv_Matrah_Goster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim X As Integer, I As Integer, X1 As Integer = 12, Y1 As Integer = 45, _
        TOP_ As Integer = 1

        Dim MySQL As String = "", TBL As New DataTable

        ' The base (matrah) is each line's a_tutar minus its a_kdvtut, summed per rate.
        MySQL = "" : MySQL = "SELECT a_kdv AS oran, SUM(a_tutar-a_kdvtut) AS matrah, SUM(a_kdvtut) AS tutar, SUM(a_isktut) AS iskonto"
        Select Case Frm
            Case "FAT_AL"
                MySQL += " FROM " & KUL.tper & "stkgdet"
                MySQL += " WHERE (a_fattur = " & TUR & ") AND (a_fatid = " & IDD & ") "
            Case "IRS_AL"
                MySQL += " FROM " & KUL.tper & "stkgdet"
                MySQL += " WHERE (a_tur = " & TUR & ") AND (a_id = " & IDD & ") "
            Case "FAT_SAT"
                MySQL += " FROM " & KUL.tper & "stkcdet"
                MySQL += " WHERE (a_fattur = " & TUR & ") AND (a_fatid = " & IDD & ") "
            Case "IRS_SAT"
                MySQL += " FROM " & KUL.tper & "stkcdet"
                MySQL += " WHERE (a_tur = " & TUR & ") AND (a_id = " & IDD & ") "
            Case "TEKLIF"
                MySQL += " FROM " & KUL.tfrm & "teklifdet"
                MySQL += " WHERE (a_tur = " & TUR & ") AND (a_id = " & IDD & ") "
            Case "SIPARIS"
                MySQL += " FROM " & KUL.tper & "sipdet"
                MySQL += " WHERE (a_tur = " & TUR & ") AND (a_id = " & IDD & ") "
        End Select
        MySQL += " GROUP BY a_kdv"
        TBL = SQL_TABLO(MySQL, "T", False, False, False)
        For X = 0 To TBL.Rows.Count - 1
            ' Rows are 30 pixels apart, so the third rate (X = 2) sits at Y1 = 105.
            Y1 = 45 + (30 * X)
            ' A rate with a zero base adds no labels, but its row slot is still used, so it leaves
            ' a blank row.
            If NULD(TBL, X, "matrah") <> 0 Then
                For I = 0 To 2
                    ' Columns start at x = 12, 102 and 192, and each label is 85 wide, which
                    ' leaves 5-pixel gaps.
                    X1 = 12 + (90 * I)
                    Dim Lbl As New Label

                    Select Case I
                        Case 0 : Lbl.Text = "% " & NULA(TBL, X, "oran") : Lbl.TextAlign = Drawing.ContentAlignment.MiddleLeft
                        ' The VAT amount is shown in the middle column, before the base.
                        Case 1 : Lbl.Text = Format(NULD(TBL, X, "tutar"), "##,###.##0") : Lbl.TextAlign = Drawing.ContentAlignment.MiddleRight
                        Case 2 : Lbl.Text = Format(NULD(TBL, X, "matrah"), "##,###.##0") : Lbl.TextAlign = Drawing.ContentAlignment.MiddleRight
                    End Select

                    ' TOP_ counts labels across all rows, so names run LBL_1, LBL_2 and so on
                    ' without repeats.
                    Lbl.Name = "LBL_" & TOP_
                    Lbl.Tag = 1
                    Lbl.AutoSize = False
                    Lbl.Location = New Drawing.Point(X1, Y1)
                    Lbl.Size = New Size(85, 23)
                    Lbl.Visible = True

                    Lbl.BorderStyle = BorderStyle.FixedSingle
                    Lbl.BringToFront()
                    Panel1.Controls.Add(Lbl)
                    TOP_ = TOP_ + 1
                Next
            End If
        Next
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing the form also disposes the labels added to Panel1.
        Me.Dispose()
    End Sub
End Class
