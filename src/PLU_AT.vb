Imports eyaz.eyazdll4

''' <summary>
''' Teraziye PLU Gönder: the stock cards that carry a scale PLU number (a_tplu), with their sale
''' price; Gönder writes them to the scale's PLU file, one "PLU;code;name;price" line a stock,
''' the file that PLU_AL reads back.
''' </summary>
Public Class PLU_AT
    Inherits LISTE_RAPOR

    Friend WithEvents B_GONDER As New DevExpress.XtraEditors.SimpleButton With {.Text = "Gönder", .Location = New Point(492, 33), .Size = New Size(90, 27), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Public Sub New()
        MyBase.New()
        BASLIK = "Teraziye PLU Gönder"
        TARIHLI = False
        ACILISTA_LISTELE = True
        Panel1.Controls.Add(B_GONDER)
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "PLU", "a_tplu", 60)
        Kolon(1, "Stok Kodu", "a_kod", 100)
        Kolon(2, "Stok Adı", "a_adi", 220)
        Kolon(3, "Birim", "a_birim", 60)
        Kolon(4, "Satış Fiyatı", "a_sfiyat", 90, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Return "SELECT a_tplu, a_kod, a_adi, a_birim, a_sfiyat FROM " & KUL.tfrm & "stok WHERE ISNULL(a_tplu, '') <> '' ORDER BY a_tplu"
    End Function

    ''' <summary>The lines of the PLU file for the listed stocks.</summary>
    Public Function PLU_Satirlari(ByVal DT As DataTable) As List(Of String)
        Dim Satirlar As New List(Of String)
        For I As Integer = 0 To DT.Rows.Count - 1
            Satirlar.Add(Trim(NULA(DT, I, "a_tplu")) & ";" & Trim(NULA(DT, I, "a_kod")) & ";" & Replace(Trim(NULA(DT, I, "a_adi")), ";", ",") & ";" &
                         NULD(DT, I, "a_sfiyat").ToString("0.00", Globalization.CultureInfo.InvariantCulture))
        Next
        Return Satirlar
    End Function

    Private Sub B_GONDER_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_GONDER.Click
        Dim DT As DataTable = Listele()
        If DT.Rows.Count = 0 Then SORU("Uyarı", "Gönderilecek PLU bulunamadı.", "T") : Exit Sub
        Using SFD As New SaveFileDialog With {.FileName = "plu.txt", .Filter = "PLU (*.txt)|*.txt"}
            If SFD.ShowDialog() <> DialogResult.OK Then Exit Sub
            Try
                IO.File.WriteAllLines(SFD.FileName, PLU_Satirlari(DT))
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
                Exit Sub
            End Try
        End Using
        SORU("Bilgi", "Kayıt Tamamlandı", "T")
    End Sub
End Class
