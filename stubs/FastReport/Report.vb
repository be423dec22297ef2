' Stands in for FastReport (the report engine): loads a .frx report file, registers the DataTables it is
' given and "prepares" a plain rendering (the report's title and a text table of each data source's rows).
' No page layout, bands or expressions are drawn.
Imports System.IO
Imports System.Text
Imports System.Xml.Linq
Imports System.Drawing.Printing
Imports FastReport.Data
Imports FastReport.Export
Imports FastReport.Preview

Namespace FastReport

    Public Class Report
        Implements IDisposable

        Private ReadOnly _kaynaklar As New List(Of TableDataSource)
        Private _hazir As String = ""
        Private _basilanSatir As Integer

        ''' <summary>The .frx file that was loaded.</summary>
        Public Property FileName As String = ""
        ''' <summary>The report's name (ReportInfo.Name in the file, else the file's name).</summary>
        Public Property ReportName As String = ""
        ''' <summary>Where ShowPrepared shows the report; Nothing opens a window of its own.</summary>
        Public Property Preview As PreviewControl

        ''' <summary>The data sources that the file declares and those registered in code.</summary>
        Public ReadOnly Property DataSources As List(Of TableDataSource)
            Get
                Return _kaynaklar
            End Get
        End Property

        ''' <summary>The rendering made by the last Prepare.</summary>
        Public ReadOnly Property PreparedText As String
            Get
                Return _hazir
            End Get
        End Property

        ''' <summary>Loads a .frx file (XML whose root is Report) with its declared data sources.</summary>
        Public Sub Load(ByVal dosya As String)
            Dim belge As XDocument = XDocument.Load(dosya)
            If belge.Root Is Nothing OrElse belge.Root.Name.LocalName <> "Report" Then
                Throw New InvalidDataException("Not a report file: " & dosya)
            End If
            FileName = dosya
            _kaynaklar.Clear()
            _hazir = ""
            ReportName = CStr(belge.Root.Attribute("ReportInfo.Name"))
            If String.IsNullOrEmpty(ReportName) Then ReportName = Path.GetFileNameWithoutExtension(dosya)
            For Each e As XElement In belge.Root.Descendants()
                If e.Name.LocalName = "TableDataSource" Then
                    Dim k As New TableDataSource
                    k.Name = CStr(e.Attribute("Name"))
                    k.ReferenceName = If(CStr(e.Attribute("ReferenceName")), k.Name)
                    k.Enabled = CStr(e.Attribute("Enabled")) <> "false"
                    _kaynaklar.Add(k)
                End If
            Next
        End Sub

        ''' <summary>Gives a table to the data source of that name (declared in the file or new).</summary>
        Public Sub RegisterData(ByVal tablo As DataTable, ByVal ad As String)
            Dim k As TableDataSource = GetDataSource(ad)
            If k Is Nothing Then
                k = New TableDataSource
                k.Name = ad
                k.ReferenceName = ad
                _kaynaklar.Add(k)
            End If
            k.Table = tablo
        End Sub

        Public Function GetDataSource(ByVal ad As String) As TableDataSource
            For Each k As TableDataSource In _kaynaklar
                If String.Equals(k.Name, ad, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(k.ReferenceName, ad, StringComparison.OrdinalIgnoreCase) Then Return k
            Next
            Return Nothing
        End Function

        ''' <summary>Renders the title and each enabled data source's rows as text.</summary>
        Public Function Prepare() As Boolean
            Dim sb As New StringBuilder
            sb.AppendLine(ReportName)
            sb.AppendLine(New String("="c, Math.Max(ReportName.Length, 1)))
            For Each k As TableDataSource In _kaynaklar
                If Not k.Enabled Then Continue For
                sb.AppendLine()
                sb.AppendLine("[" & k.Name & "]")
                If k.Table Is Nothing Then
                    sb.AppendLine("(veri yok)")
                    Continue For
                End If
                Yaz(sb, k.Table)
            Next
            _hazir = sb.ToString()
            Return True
        End Function

        Private Shared Function Metin(ByVal deger As Object) As String
            If deger Is Nothing OrElse IsDBNull(deger) Then Return ""
            Return Convert.ToString(deger).Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

        Private Shared Sub Yaz(ByVal sb As StringBuilder, ByVal tablo As DataTable)
            Dim n As Integer = tablo.Columns.Count
            Dim gen(n - 1) As Integer
            For c As Integer = 0 To n - 1
                gen(c) = Math.Min(30, tablo.Columns(c).ColumnName.Length)
                For Each r As DataRow In tablo.Rows
                    gen(c) = Math.Min(30, Math.Max(gen(c), Metin(r(c)).Length))
                Next
            Next
            Dim satir As New StringBuilder
            For c As Integer = 0 To n - 1
                satir.Append(Kes(tablo.Columns(c).ColumnName, gen(c))).Append(" ")
            Next
            sb.AppendLine(satir.ToString().TrimEnd())
            sb.AppendLine(New String("-"c, Math.Max(satir.Length - 1, 1)))
            For Each r As DataRow In tablo.Rows
                satir.Clear()
                For c As Integer = 0 To n - 1
                    Dim s As String = Metin(r(c))
                    If TypeOf r(c) Is Decimal OrElse TypeOf r(c) Is Double OrElse TypeOf r(c) Is Integer OrElse TypeOf r(c) Is Long Then
                        satir.Append(Kes(s, gen(c)).Trim().PadLeft(gen(c))).Append(" ")
                    Else
                        satir.Append(Kes(s, gen(c))).Append(" ")
                    End If
                Next
                sb.AppendLine(satir.ToString().TrimEnd())
            Next
            sb.AppendLine("(" & tablo.Rows.Count & " satır)")
        End Sub

        Private Shared Function Kes(ByVal s As String, ByVal uzunluk As Integer) As String
            If s.Length > uzunluk Then Return s.Substring(0, uzunluk)
            Return s.PadRight(uzunluk)
        End Function

        ''' <summary>Shows the prepared report in Preview, or in a window of its own.</summary>
        Public Sub ShowPrepared()
            If Preview IsNot Nothing Then
                Preview.Goster(Me)
                Return
            End If
            Using f As New Form
                f.Text = ReportName
                f.Size = New Size(900, 600)
                Dim p As New PreviewControl
                p.Dock = DockStyle.Fill
                f.Controls.Add(p)
                p.Goster(Me)
                f.ShowDialog()
            End Using
        End Sub

        Public Sub Show()
            Prepare()
            ShowPrepared()
        End Sub

        ''' <summary>Prints the prepared text on the default printer.</summary>
        Public Sub Print()
            If _hazir = "" Then Prepare()
            Using belge As New PrintDocument
                belge.DocumentName = ReportName
                _basilanSatir = 0
                AddHandler belge.PrintPage, AddressOf Sayfa_Bas
                belge.Print()
            End Using
        End Sub

        Private Sub Sayfa_Bas(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim satirlar() As String = _hazir.Replace(vbCr, "").Split(ChrW(10))
            Using yazi As New Font(FontFamily.GenericMonospace, 8)
                Dim y As Single = e.MarginBounds.Top
                Dim yuk As Single = yazi.GetHeight(e.Graphics)
                While _basilanSatir < satirlar.Length AndAlso y + yuk <= e.MarginBounds.Bottom
                    e.Graphics.DrawString(satirlar(_basilanSatir), yazi, Brushes.Black, e.MarginBounds.Left, y)
                    y += yuk
                    _basilanSatir += 1
                End While
            End Using
            e.HasMorePages = _basilanSatir < satirlar.Length
        End Sub

        ''' <summary>Writes the report to a file through the given export.</summary>
        Public Sub Export(ByVal disari As ExportBase, ByVal dosya As String)
            If _hazir = "" Then Prepare()
            disari.Export(Me, dosya)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _kaynaklar.Clear()
        End Sub
    End Class

End Namespace
