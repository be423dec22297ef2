' Loads the report file when the form loads, registers the caller's tables on the one RAPOR
' instance, prepares it and shows its pages in PreviewControl1. The print, export and table-view
' buttons then work on that same prepared report. Load reads every public field, so the caller
' must set them before Show. RAPOR is disposed only when the form closes.
Imports eyaz
Imports eyaz.eyazdll4
Imports FastReport
Imports FastReport.Export
Imports System.IO

''' <summary>
''' The report viewer. The caller sets R_DOSYA (the .frx in the report folder genel.RAP_YOL), R_TUR
''' ("DATA": R_VERI only; "DATAn": R_VERI and R_VERI1 to R_VERIn) and the tables, then shows the form.
''' The tables are registered as the report's data sources VERI, VERI1, ... VERI15. With R_YAZDIR the
''' report goes to the printer and the form closes.
''' </summary>
Public Class FR_Goster
    ''' <summary>
    ''' The default "DATA" has no count after it, so only R_VERI is registered.
    ''' </summary>
    Public R_TUR As String = "DATA"
    Public R_DOSYA As String = ""
    Public R_SQL As String = ""
    Public R_CariID As Long = 0
    Public R_YAZDIR As Boolean = False
    Public R_VERI As DataTable
    Public R_VERI1 As DataTable
    Public R_VERI2 As DataTable
    Public R_VERI3 As DataTable
    Public R_VERI4 As DataTable
    Public R_VERI5 As DataTable
    Public R_VERI6 As DataTable
    Public R_VERI7 As DataTable
    Public R_VERI8 As DataTable
    Public R_VERI9 As DataTable
    Public R_VERI10 As DataTable
    Public R_VERI11 As DataTable
    Public R_VERI12 As DataTable
    Public R_VERI13 As DataTable
    Public R_VERI14 As DataTable
    Public R_VERI15 As DataTable

    Private ReadOnly RAPOR As New Report

    Public Function Rapor_Yolu() As String
        Return Rapor_Dosya_Yolu(R_DOSYA)
    End Function

    Private Sub Veri_Kaydet()
        Dim VERILER() As DataTable = {R_VERI, R_VERI1, R_VERI2, R_VERI3, R_VERI4, R_VERI5, R_VERI6, R_VERI7,
                                      R_VERI8, R_VERI9, R_VERI10, R_VERI11, R_VERI12, R_VERI13, R_VERI14, R_VERI15}
        Dim ADET As Integer = 0
        ' The count is the number after the first four letters, capped at 15: "DATA3" gives 3 and
        ' registers VERI, VERI1, VERI2 and VERI3, while "DATA" or any R_TUR not starting with DATA
        ' gives 0, so only VERI is registered.
        If UCase(Mid(R_TUR, 1, 4)) = "DATA" Then ADET = Math.Min(15, CInt(Val(Mid(R_TUR, 5))))
        For I As Integer = 0 To ADET
            If VERILER(I) IsNot Nothing Then RAPOR.RegisterData(VERILER(I), If(I = 0, "VERI", "VERI" & I))
        Next
    End Sub

    Private Sub FR_Goster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
        Try
            RAPOR.Load(Rapor_Yolu())
        Catch ex As Exception
            MKUTU(Sozlukde_Bul("Rapor dosyası açılamadı", L_LISAN) & " : " & Rapor_Yolu(), "T", "Uyarı")
            ' Posts the close so it runs after Load returns instead of closing inside the Load
            ' handler.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End Try
        ' Data must be registered before Prepare, which builds the pages from the data sources,
        ' and Preview must be set before ShowPrepared so the pages appear in this form's control.
        Veri_Kaydet()
        RAPOR.Preview = PreviewControl1
        RAPOR.Prepare()
        RAPOR.ShowPrepared()
        Me.Text = RAPOR.ReportName
        ' In print mode the prepared report goes straight to the printer, then the form closes the
        ' same way as on a load failure.
        If R_YAZDIR Then
            Yazdir()
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If
    End Sub

    Private Sub Yazdir()
        Try
            RAPOR.Print()
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub B_YAZDIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YAZDIR.Click
        Yazdir()
    End Sub

    Private Sub B_AKTAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_AKTAR.Click
        Using KAYDET As New SaveFileDialog
            KAYDET.Filter = "CSV (*.csv)|*.csv|Metin (*.txt)|*.txt"
            KAYDET.FileName = Path.GetFileNameWithoutExtension(R_DOSYA)
            If KAYDET.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Try
                ' FilterIndex counts from 1, so 2 is the text entry and any other choice exports
                ' CSV.
                If KAYDET.FilterIndex = 2 Then
                    RAPOR.Export(New TextExport, KAYDET.FileName)
                Else
                    RAPOR.Export(New CSVExport, KAYDET.FileName)
                End If
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
            End Try
        End Using
    End Sub

    ''' <summary>Tablo Görünümü: raporun ilk altı verisi (VERI, VERI1 - VERI5) FR_VeriTablo'da, raporun kolon düzeniyle.</summary>
    Private Sub B_TABLO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_TABLO.Click
        ' The table view gets the same table objects, not the report, and opens under the same MDI
        ' parent.
        Dim T As New FR_VeriTablo
        T.R_DOSYA = R_DOSYA
        T.R_VERI = R_VERI : T.R_VERI1 = R_VERI1 : T.R_VERI2 = R_VERI2 : T.R_VERI3 = R_VERI3 : T.R_VERI4 = R_VERI4 : T.R_VERI5 = R_VERI5
        T.MdiParent = Me.MdiParent
        T.YUKLE()
        T.Show()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    Private Sub FR_Goster_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        RAPOR.Dispose()
    End Sub
End Class
