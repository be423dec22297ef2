' Stands in for FastReport.Preview: shows a prepared report, its rendering on the first page and each
' data source's rows in a grid on a page of its own.
Imports FastReport.Data

Namespace FastReport.Preview

    Public Class PreviewControl
        Inherits UserControl

        Private ReadOnly _sayfalar As New TabControl

        Public Sub New()
            _sayfalar.Dock = DockStyle.Fill
            Controls.Add(_sayfalar)
        End Sub

        Public ReadOnly Property Pages As TabControl
            Get
                Return _sayfalar
            End Get
        End Property

        ''' <summary>
        ''' Fills tabs with a text box and grids, whereas FastReport's PreviewControl draws the
        ''' prepared report's pages.
        ''' </summary>
        Public Sub Goster(ByVal rapor As Report)
            _sayfalar.TabPages.Clear()
            Dim ilk As New TabPage(rapor.ReportName)
            Dim metin As New TextBox
            metin.Multiline = True
            metin.ReadOnly = True
            metin.WordWrap = False
            metin.ScrollBars = ScrollBars.Both
            metin.Font = New Font(FontFamily.GenericMonospace, 9)
            metin.Dock = DockStyle.Fill
            metin.Text = rapor.PreparedText.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            ilk.Controls.Add(metin)
            _sayfalar.TabPages.Add(ilk)
            For Each k As TableDataSource In rapor.DataSources
                If Not k.Enabled OrElse k.Table Is Nothing Then Continue For
                Dim sayfa As New TabPage(k.Name)
                Dim izgara As New DataGridView
                izgara.Dock = DockStyle.Fill
                izgara.ReadOnly = True
                izgara.AllowUserToAddRows = False
                izgara.AllowUserToDeleteRows = False
                izgara.DataSource = k.Table
                sayfa.Controls.Add(izgara)
                _sayfalar.TabPages.Add(sayfa)
            Next
        End Sub
    End Class

End Namespace
