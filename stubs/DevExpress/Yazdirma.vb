' Stands in for DevExpress (XtraPrinting and the grid's export): previews a grid view's rows as a plain
' table through System.Drawing.Printing, and writes them to an .xlsx workbook.
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Compression
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    ''' <summary>A view's visible columns and rows as a plain table, page by page: to a printer, or
    ''' previewed on screen (drawn on page images when no printer is installed).</summary>
    Friend NotInheritable Class TabloYazdirici
        Private Sub New()
        End Sub

        ''' <summary>Draws the rows from satir on into alan; returns the first row left for the next page.</summary>
        Private Shared Function SayfaCiz(v As ColumnView, g As Graphics, alan As Rectangle, satir As Integer) As Integer
            Dim kolonlar = v.GorunenKolonlar()
            Using f As New Font("Arial", 8), fb As New Font("Arial", 8, FontStyle.Bold)
                Dim yuk As Integer = f.Height + 4
                Dim toplam = Math.Max(1, kolonlar.Sum(Function(c) Math.Max(20, c.Width)))
                Dim olcek As Single = CSng(Math.Min(1.0, alan.Width / toplam))
                Dim y As Integer = alan.Top
                If v.ViewCaption <> "" AndAlso satir = 0 Then
                    g.DrawString(v.ViewCaption, fb, Brushes.Black, alan.Left, y) : y += yuk + 4
                End If
                Dim x As Single = alan.Left
                For Each c In kolonlar
                    Dim w = Math.Max(20, c.Width) * olcek
                    g.FillRectangle(Brushes.Gainsboro, x, y, w, yuk)
                    g.DrawRectangle(Pens.Gray, x, y, w, yuk)
                    g.DrawString(c.GetCaption, fb, Brushes.Black, New RectangleF(x + 2, y + 2, w - 4, yuk - 2))
                    x += w
                Next
                y += yuk
                While satir < v.RowCount AndAlso y + yuk <= alan.Bottom
                    x = alan.Left
                    For Each c In kolonlar
                        Dim w = Math.Max(20, c.Width) * olcek
                        Dim deger = v.GetRowCellValue(satir, c)
                        Dim yazi = If(deger Is Nothing OrElse deger Is DBNull.Value, "", If(c.DisplayFormat.HucreBicimi <> "" AndAlso TypeOf deger Is IFormattable,
                                      DirectCast(deger, IFormattable).ToString(c.DisplayFormat.HucreBicimi, Nothing), Convert.ToString(deger)))
                        g.DrawRectangle(Pens.LightGray, x, y, w, yuk)
                        g.DrawString(yazi, f, Brushes.Black, New RectangleF(x + 2, y + 2, w - 4, yuk - 2))
                        x += w
                    Next
                    y += yuk
                    satir += 1
                End While
            End Using
            Return satir
        End Function

        ''' <summary>
        ''' Shows only the visible columns' captions and cell values as a plain table in a
        ''' PrintPreviewDialog, unlike a DevExpress grid's print preview, which opens its own
        ''' preview window and prints the grid's appearance, group rows and summary footers.
        ''' </summary>
        Public Shared Sub Onizle(v As ColumnView, sahip As IWin32Window)
            If PrinterSettings.InstalledPrinters.Count > 0 Then
                Dim satir As Integer = 0
                Using d As New PrintDocument With {.DocumentName = If(v.ViewCaption <> "", v.ViewCaption, v.Name)}
                    AddHandler d.BeginPrint, Sub() satir = 0
                    AddHandler d.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                                satir = SayfaCiz(v, e.Graphics, e.MarginBounds, satir)
                                                e.HasMorePages = satir < v.RowCount
                                            End Sub
                    Using p As New PrintPreviewDialog With {.Document = d, .Width = 900, .Height = 700}
                        p.ShowDialog(sahip)
                    End Using
                End Using
                Return
            End If
            ' No printer: A4 pages at 100 dots an inch, one under another.
            Using f As New Form With {.Text = If(v.ViewCaption <> "", v.ViewCaption, "Önizleme"), .Width = 900, .Height = 700, .StartPosition = FormStartPosition.CenterParent}
                Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.DimGray}
                f.Controls.Add(panel)
                Dim satir As Integer = 0
                Do
                    Dim bmp As New Bitmap(827, 1169)
                    Using g = Graphics.FromImage(bmp)
                        g.Clear(Color.White)
                        satir = SayfaCiz(v, g, New Rectangle(50, 50, 727, 1069), satir)
                    End Using
                    panel.Controls.Add(New PictureBox With {.Image = bmp, .Size = bmp.Size, .Margin = New Padding(10)})
                Loop While satir < v.RowCount
                f.ShowDialog(sahip)
                For Each p As PictureBox In panel.Controls
                    p.Image.Dispose()
                Next
            End Using
        End Sub
    End Class

    ''' <summary>Writes one sheet of a header row and value rows as an Office Open XML workbook.</summary>
    Friend NotInheritable Class XlsxYazici
        Private Sub New()
        End Sub

        Private Shared Function Kacis(s As String) As String
            Return Security.SecurityElement.Escape(If(s, ""))
        End Function

        Private Shared Function HucreAdi(kolon As Integer, satir As Integer) As String
            Dim ad = ""
            Dim k = kolon + 1
            While k > 0
                Dim m = (k - 1) Mod 26
                ad = ChrW(65 + m) & ad
                k = (k - 1) \ 26
            End While
            Return ad & satir.ToString()
        End Function

        Private Shared Function Hucre(deger As Object, kolon As Integer, satir As Integer) As String
            Dim r = HucreAdi(kolon, satir)
            If deger Is Nothing OrElse deger Is DBNull.Value Then Return ""
            Select Case Type.GetTypeCode(deger.GetType())
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single,
                     TypeCode.SByte, TypeCode.UInt16, TypeCode.UInt32, TypeCode.UInt64
                    Return "<c r=""" & r & """><v>" & Convert.ToString(deger, Globalization.CultureInfo.InvariantCulture) & "</v></c>"
                Case TypeCode.DateTime
                    ' Dates go in as text in the fixed dd.MM.yyyy HH:mm:ss form, unlike the
                    ' DevExpress grid's XLSX export, which writes them as date cells that Excel
                    ' can sort and calculate with.
                    Return "<c r=""" & r & """ t=""inlineStr""><is><t>" & Kacis(DirectCast(deger, DateTime).ToString("dd.MM.yyyy HH:mm:ss")) & "</t></is></c>"
                Case Else
                    Return "<c r=""" & r & """ t=""inlineStr""><is><t xml:space=""preserve"">" & Kacis(Convert.ToString(deger)) & "</t></is></c>"
            End Select
        End Function

        Public Shared Sub Yaz(yol As String, basliklar As IList(Of String), satirlar As IList(Of Object()))
            Dim sb As New Text.StringBuilder
            sb.Append("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>")
            sb.Append("<row r=""1"">")
            For i = 0 To basliklar.Count - 1
                sb.Append(Hucre(basliklar(i), i, 1))
            Next
            sb.Append("</row>")
            For s = 0 To satirlar.Count - 1
                sb.Append("<row r=""" & (s + 2) & """>")
                For i = 0 To satirlar(s).Length - 1
                    sb.Append(Hucre(satirlar(s)(i), i, s + 2))
                Next
                sb.Append("</row>")
            Next
            sb.Append("</sheetData></worksheet>")
            Dim parcalar As New Dictionary(Of String, String) From {
                {"[Content_Types].xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
                {"_rels/.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
                {"xl/workbook.xml", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
                {"xl/_rels/workbook.xml.rels", "<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
                {"xl/worksheets/sheet1.xml", sb.ToString()}}
            If File.Exists(yol) Then File.Delete(yol)
            Using z = ZipFile.Open(yol, ZipArchiveMode.Create)
                For Each p In parcalar
                    Using w As New StreamWriter(z.CreateEntry(p.Key).Open(), New Text.UTF8Encoding(False))
                        w.Write(p.Value)
                    End Using
                Next
            End Using
        End Sub
    End Class

End Namespace
