Imports eyaz.eyazdll4

''' <summary>
''' İşletme Defteri Sıra Ver: lists the ledger entries (idefter) dated in the range, and Sıra Ver
''' numbers them again in date order from 1 (a_kod), so the entry numbers follow the dates.
''' </summary>
Public Class ID_SIRAVER
    Inherits LISTE_RAPOR

    Friend WithEvents B_SIRA As New DevExpress.XtraEditors.SimpleButton With {.Text = "Sıra Ver", .Location = New Point(492, 33), .Size = New Size(90, 27), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Public Sub New()
        MyBase.New()
        BASLIK = "İşletme Defteri Sıra Ver"
        ACILISTA_LISTELE = True
        Panel1.Controls.Add(B_SIRA)
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Sıra No", "a_kod", 70)
        Kolon(1, "Tarih", "a_tarih", 80, "dd.MM.yyyy")
        Kolon(2, "Belge", "a_belge", 90)
        Kolon(3, "Açıklama", "a_aciklama", 250)
        Kolon(4, "Tutar", "a_tutar", 100, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih()})
        Return "SELECT a_tur, a_id, a_kod, a_tarih, a_belge, a_aciklama, a_tutar FROM " & KUL.tper & "idefter" &
               " WHERE a_tarih >= @T1 AND a_tarih < @T2 ORDER BY a_tarih, a_tur, a_id"
    End Function

    ''' <summary>Numbers the listed entries 1, 2, 3 ... in their date order; returns how many were numbered.</summary>
    Public Function Sira_Ver() As Integer
        Dim DT As DataTable = Listele()
        For I As Integer = 0 To DT.Rows.Count - 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "idefter SET a_kod = @KOD WHERE a_tur = @TUR AND a_id = @ID",
                                                 "@KOD", CStr(I + 1), "@TUR", CLng(NULN(DT, I, "a_tur")), "@ID", CLng(NULN(DT, I, "a_id")))
        Next
        Listele()
        Return DT.Rows.Count
    End Function

    Private Sub B_SIRA_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SIRA.Click
        If SORU("Soru ?", "Kayıtlara tarih sırasına göre sıra numarası verilsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Sira_Ver()
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub
End Class
