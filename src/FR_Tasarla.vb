Imports eyaz
Imports eyaz.eyazdll4
Imports System.IO
Imports System.Xml.Linq

''' <summary>
''' The report designer: the report file R_DOSYA (in the report folder) as its FastReport XML text, to
''' edit and save. A file that is not there yet starts as an empty report with one data source VERI.
''' </summary>
Public Class FR_Tasarla
    Public R_DOSYA As String = ""

    Private Sub FR_Tasarla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
        Me.Text = R_DOSYA
        If File.Exists(Rapor_Dosya_Yolu(R_DOSYA)) Then
            TB_XML.Text = File.ReadAllText(Rapor_Dosya_Yolu(R_DOSYA)).Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
        Else
            Dim BELGE As New XDocument(New XElement("Report",
                New XAttribute("ReportInfo.Name", Path.GetFileNameWithoutExtension(R_DOSYA)),
                New XElement("Dictionary", New XElement("TableDataSource", New XAttribute("Name", "VERI"), New XAttribute("ReferenceName", "VERI"))),
                New XElement("ReportPage", New XAttribute("Name", "Page1"))))
            TB_XML.Text = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & BELGE.ToString()
        End If
    End Sub

    Private Sub B_KAYDET_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYDET.Click
        Try
            Dim BELGE As XDocument = XDocument.Parse(TB_XML.Text)
            If BELGE.Root.Name.LocalName <> "Report" Then
                MKUTU(Sozlukde_Bul("Rapor dosyası değil", L_LISAN), "T", "Uyarı")
                Exit Sub
            End If
            Directory.CreateDirectory(Path.GetDirectoryName(Rapor_Dosya_Yolu(R_DOSYA)))
            File.WriteAllText(Rapor_Dosya_Yolu(R_DOSYA), TB_XML.Text)
            MKUTU(Sozlukde_Bul("Kaydedildi", L_LISAN), "T", "Bilgi")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
