' Links each unlinked type-65 record in the nakitgc table to a type-23 record that shares its
' a_yertur and a_yerid, and stores a percentage measured against a type-66 record. The button
' handler loads every type-65 row whose a_kkt_mas is NULL. For each one it looks up the matching
' 23 and 66 rows, updates the 65 row, and re-points bnkvirdet rows from the 65 id to the 23 id.
' All SQL is built by string concatenation, using KUL.tper as the table prefix, and is run through
' SQL_TABLO and SQL_KOS. Rows that were given an a_kkt_mas value drop out of the first query on
' later runs.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Functions
Imports eyaz.eyazdll4
Imports Ionic.Zip
Imports System.Data.DataTableExtensions
Imports System.Linq
Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form
    Delegate Sub N_VisibleCall(ByVal Ne As Object, ByVal Deger As Boolean)
    Delegate Sub N_EnabledCall(ByVal Ne As Object, ByVal Deger As Boolean)
    Delegate Sub N_TextCallback(ByVal Ne As Object, ByVal Deger As String)
    Delegate Sub N_TextEkleCallback(ByVal Ne As Object, ByVal Deger As String)
    Delegate Sub N_ValueCallback(ByVal Ne As Object, ByVal Deger As Integer)
    Delegate Sub N_ValueEkleCallback(ByVal Ne As Object, ByVal Deger As Integer)
    Delegate Sub N_ChackedCall(ByVal Ne As Object, ByVal Deger As Boolean)
    Delegate Sub N_MinMaxCallback(ByVal Ne As Object, ByVal Dmin As Integer, ByVal Dmax As Integer)
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim sc As String
        Dim TBL_M As New DataTable
        Dim TBL_K As New DataTable
        Dim TBL_VG As New DataTable
        Dim Ri As Integer = 0
        Dim VGO_MEB As Double = 0
        sc = "" : sc = "SELECT a_tur, a_id, a_yer, a_yerid, a_yertur, a_mebla"
        sc = sc & " FROM " & KUL.tper & "nakitgc" : sc = sc & " WHERE  (a_tur = 65) AND (a_kkt_mas IS NULL) "
        TBL_M = eyaz.eyazdll4.SQL_TABLO(sc, "T", False, False, False)
        ' Each row is read from the snapshot in TBL_M, so the a_yerid used by the lookups is the
        ' value from before this loop rewrites it.
        For Ri = 0 To TBL_M.Rows.Count - 1
            sc = "" : sc = "SELECT a_tur, a_id, a_yer, a_yerid, a_yertur, a_mebla"
            sc = sc & " FROM " & KUL.tper & "nakitgc" : sc = sc & " WHERE (a_tur = 23) AND  (a_yertur = " & NULD(TBL_M, Ri, "a_yertur") & " ) AND  (a_yerid = " & NULD(TBL_M, Ri, "a_yerid") & ")"
            TBL_K = SQL_TABLO(sc, "T", False, False, False)
            ' The warning does not stop processing: the 65 row is still updated below, only
            ' without the a_yerid change.
            If TBL_K.Rows.Count = 0 Then MKUTU("65 Dekontuna Bağlı 23 Fişi Bulunamadı.", "T", "Uyarı")
            sc = "" : sc = "SELECT a_tur, a_id, a_yer, a_yerid, a_yertur, a_mebla"
            ' First looks for a 66 row that points straight at this 65 row; if there is none, the
            ' next query falls back to a 66 row that shares the 65 row's own a_yerid and a_yertur.
            sc = sc & " FROM " & KUL.tper & "nakitgc" : sc = sc & " WHERE  (a_tur = 66) AND (a_yerid = " & NULD(TBL_M, Ri, "a_id") & ") AND (a_yertur = 65) "
            TBL_VG = eyaz.eyazdll4.SQL_TABLO(sc, "T", False, False, False)
            If TBL_VG.Rows.Count = 0 Then
                sc = "" : sc = "SELECT a_tur, a_id, a_yer, a_yerid, a_yertur, a_mebla"
                sc = sc & " FROM " & KUL.tper & "nakitgc" : sc = sc & " WHERE  (a_tur = 66) AND (a_yerid = " & NULD(TBL_M, Ri, "a_yerid") & ") AND (a_yertur = " & NULD(TBL_M, Ri, "a_yertur") & ") "
                TBL_VG = eyaz.eyazdll4.SQL_TABLO(sc, "T", False, False, False)
                ' VGO_MEB is the 65 amount as a percentage of the first 66 amount, so 15 against
                ' 300 gives 5. It is 0 when no 66 row exists or its amount is 0, which also avoids
                ' dividing by zero. Every branch assigns it, so no value carries over from the
                ' previous row.
                If TBL_VG.Rows.Count = 0 Then VGO_MEB = 0 Else If NULD(TBL_VG, 0, "a_mebla") <> 0 Then VGO_MEB = NULD(TBL_M, Ri, "a_mebla") * 100 / NULD(TBL_VG, 0, "a_mebla") Else VGO_MEB = 0
            Else
                If NULD(TBL_VG, 0, "a_mebla") <> 0 Then VGO_MEB = NULD(TBL_M, Ri, "a_mebla") * 100 / NULD(TBL_VG, 0, "a_mebla") Else VGO_MEB = 0
            End If

            sc = "" : sc = "UPDATE " & KUL.tper & "nakitgc" : sc = sc & " SET"
            sc = sc & " a_kkt_mas  =" & NULN(TBL_K, 0, "a_id") & ","
            sc = sc & " a_kkt_komy =" & VGO_MEB & ""
            ' a_yerid moves to the 23 row only when one was found, while a_kkt_mas and a_kkt_komy
            ' are always written.
            If TBL_K.Rows.Count <> 0 Then sc = sc & ",a_yerid  =" & NULN(TBL_K, 0, "a_id") & ""
            sc = sc & " WHERE a_id=" & NULN(TBL_M, Ri, "a_id") & " AND a_tur=65"
            eyaz.eyazdll4.SQL_KOS(sc, False)

            ' Bank detail rows linked by a_ngc_id to this 65 row are re-pointed to the 23 row, so
            ' they follow the new link.
            If TBL_K.Rows.Count <> 0 Then
                sc = "" : sc = "UPDATE " & KUL.tper & "bnkvirdet" : sc = sc & " SET"
                sc = sc & "  a_ngc_id =" & NULN(TBL_K, 0, "a_id") & ""
                sc = sc & " WHERE a_ngc_id=" & NULN(TBL_M, Ri, "a_id") & " AND a_ngc_tur=65"
                eyaz.eyazdll4.SQL_KOS(sc, False)
            End If
        Next
        ' Shown once after all rows are processed, whatever warnings appeared along the way.
        MKUTU("Bitti", "T", "Uyarı")

    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs) Handles GroupBox2.Enter

    End Sub

End Class
