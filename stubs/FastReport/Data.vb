' Stands in for FastReport.Data: a data source of a report, by name, holding the DataTable registered for it.
Namespace FastReport.Data

    Public Class TableDataSource
        Public Property Name As String = ""
        Public Property ReferenceName As String = ""
        Public Property Enabled As Boolean = True
        Public Property Table As DataTable
    End Class

End Namespace
