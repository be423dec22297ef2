' Stands in for FastReport.Export: writes a report's data as CSV, or its prepared rendering as plain text.
Imports System.IO
Imports System.Text
Imports FastReport.Data

Namespace FastReport.Export

    Public MustInherit Class ExportBase
        Public MustOverride Sub Export(ByVal rapor As Report, ByVal dosya As String)
    End Class

    ''' <summary>Each data source's rows, separated by Separator; several sources follow one another under a [name] line.</summary>
    Public Class CSVExport
        Inherits ExportBase

        Public Property Separator As String = ";"

        ''' <summary>
        ''' Writes the rows of the enabled data source tables, unlike FastReport's CSV export, which
        ''' writes the text objects on the prepared report's pages.
        ''' </summary>
        Public Overrides Sub Export(ByVal rapor As Report, ByVal dosya As String)
            Dim dolu As New List(Of TableDataSource)
            For Each k As TableDataSource In rapor.DataSources
                If k.Enabled AndAlso k.Table IsNot Nothing Then dolu.Add(k)
            Next
            Dim sb As New StringBuilder
            For Each k As TableDataSource In dolu
                If dolu.Count > 1 Then
                    If sb.Length > 0 Then sb.AppendLine()
                    sb.AppendLine("[" & k.Name & "]")
                End If
                Dim alanlar As New List(Of String)
                For Each c As DataColumn In k.Table.Columns
                    alanlar.Add(Alan(c.ColumnName))
                Next
                sb.AppendLine(String.Join(Separator, alanlar))
                For Each r As DataRow In k.Table.Rows
                    alanlar.Clear()
                    For Each d As Object In r.ItemArray
                        alanlar.Add(Alan(If(IsDBNull(d), "", Convert.ToString(d))))
                    Next
                    sb.AppendLine(String.Join(Separator, alanlar))
                Next
            Next
            File.WriteAllText(dosya, sb.ToString(), New UTF8Encoding(True))
        End Sub

        Private Function Alan(ByVal s As String) As String
            If s.Contains(Separator) OrElse s.Contains("""") OrElse s.Contains(vbCr) OrElse s.Contains(vbLf) Then
                Return """" & s.Replace("""", """""") & """"
            End If
            Return s
        End Function
    End Class

    ''' <summary>The prepared rendering as a text file.</summary>
    Public Class TextExport
        Inherits ExportBase

        Public Overrides Sub Export(ByVal rapor As Report, ByVal dosya As String)
            ' FastReport's text export lays out the prepared pages; this writes PreparedText as it
            ' is.
            File.WriteAllText(dosya, rapor.PreparedText, New UTF8Encoding(True))
        End Sub
    End Class

End Namespace
