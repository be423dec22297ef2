' Shows the e-invoice state of one sales document: the caller sets FatTur and FatID before showing
' the form. On load, the form picks a source table from the document type and runs one joined
' query. The first row then fills the status label, document number, UUID and totals. The close
' button disposes the form.
Imports DevExpress.XtraEditors
Imports System.Windows.Forms.PrintPreviewDialog
Public Class EFaturaBilgi
    Public FatTur As Integer
    Public FatID As Long

    Private Sub EFaturaBilgi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tbl As New DataTable
        Dim SqlCumle As String = ""
        ' Types 10–13 read stkcmas, 17 and 20 read stkgmas, and any other type reads stkhmas; each
        ' name gets the KUL.tper prefix.
        Select Case FatTur
            Case 10, 11, 12, 13
                SqlCumle = eyaz.eyazdll4.KUL.tper + "stkcmas"
            Case 17, 20
                SqlCumle = eyaz.eyazdll4.KUL.tper + "stkgmas"
            Case Else
                SqlCumle = eyaz.eyazdll4.KUL.tper + "stkhmas"
        End Select
        Dim Cmd As String = ""

        Cmd = ""
        ' a_ack comes from tbl_efaturadurum for 'E-FATURA' rows and from tbl_earsivdurum for
        ' 'E-ARŞİV' rows; any other a_fattip yields null.
        Cmd = "SELECT EFaturalar.a_bno, EFaturalar.a_uid, case when EFaturalar.a_fattip='E-FATURA' THEN   tbl_efaturadurum.a_ack ELSE arsiv.a_ack end as a_ack "
        Cmd &= " , StkhMas.a_isktop, StkhMas.a_kdvtop, StkhMas.a_tuttop, StkhMas.a_ack AS a_not, EFaturalar.a_durum"
        Cmd &= " FROM " & SqlCumle & " AS StkhMas LEFT OUTER JOIN"
        Cmd &= " " & eyaz.eyazdll4.KUL.tfrm & "efaturalar AS EFaturalar ON StkhMas.a_tur = EFaturalar.a_tsettur AND StkhMas.a_id = EFaturalar.a_tsetid LEFT OUTER JOIN"
        Cmd &= " tbl_efaturadurum ON EFaturalar.a_durum = tbl_efaturadurum.a_id AND EFaturalar.a_fattip='E-FATURA' LEFT JOIN "
        Cmd &= " tbl_earsivdurum arsiv on  EFaturalar.a_durum = arsiv.a_id AND EFaturalar.a_fattip='E-ARŞİV' "
        ' Filtering on EFaturalar columns drops documents with no e-invoice record, so an empty
        ' result means the document was never converted.
        Cmd &= " WHERE EFaturalar.a_tsettur =" & FatTur & " AND a_tsetid=" & FatID

        tbl = eyaz.eyazdll4.SQL_TABLO(Cmd, "T", False, False, False)

        If tbl.Rows.Count = 0 Then
            Lbl_Durum.ForeColor = System.Drawing.Color.Red
            Lbl_Durum.Text = "Evrak E-Faturaya Dönüştürülmemiştir."
        Else
            Lbl_Durum.ForeColor = System.Drawing.Color.Green
            Lbl_Durum.Text = eyaz.eyazdll4.NULA(tbl, 0, "a_ack")
        End If

        Label1.Text = eyaz.eyazdll4.NULA(tbl, 0, "a_durum")
        Txt_BelgeNo.Text = eyaz.eyazdll4.NULA(tbl, 0, "a_bno")
        Txt_UUID.Text = eyaz.eyazdll4.NULA(tbl, 0, "a_uid")
        ' The format adds grouping and two decimals, so 1234.5 shows as 1,234.50.
        Lbl_IskToplam.Text = Format(eyaz.eyazdll4.NULD(tbl, 0, "a_isktop"), "##,###.#0")
        lbl_KdvTutar.Text = Format(eyaz.eyazdll4.NULD(tbl, 0, "a_kdvtop"), "##,###.#0")
        Lbl_GenelTutar.Text = Format(eyaz.eyazdll4.NULD(tbl, 0, "a_tuttop"), "##,###.#0")

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.Dispose()
    End Sub
End Class
