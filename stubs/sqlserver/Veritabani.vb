' Stands in for SQL Server: runs the program's T-SQL on PostgreSQL (see README, stubs/sqlserver).
' Skeleton of the contract that the eyaz stand-in calls; filled in by the sqlserver work.
Imports System.Data.Common

Namespace SqlServer
    Public NotInheritable Class Veritabani
        ''' <summary>Opens a connection for a SQL Server connection string (Data Source=host,port;Initial Catalog=db;User ID=..;Password=..).</summary>
        Public Shared Function Ac(ByVal baglantiMetni As String) As DbConnection
            Throw New NotImplementedException()
        End Function
        ''' <summary>A command on an open connection for T-SQL text; prm holds name/value pairs ("@AD", deger, ...).</summary>
        Public Shared Function Komut(ByVal baglanti As DbConnection, ByVal sql As String, ByVal ParamArray prm() As Object) As DbCommand
            Throw New NotImplementedException()
        End Function
        Public Shared Function Tablo(ByVal baglantiMetni As String, ByVal sql As String, ByVal ParamArray prm() As Object) As DataTable
            Throw New NotImplementedException()
        End Function
        Public Shared Function Calistir(ByVal baglantiMetni As String, ByVal sql As String, ByVal ParamArray prm() As Object) As Integer
            Throw New NotImplementedException()
        End Function
        Public Shared Function Deger(ByVal baglantiMetni As String, ByVal sql As String, ByVal ParamArray prm() As Object) As Object
            Throw New NotImplementedException()
        End Function
        ''' <summary>T-SQL text to PostgreSQL text.</summary>
        Public Shared Function Cevir(ByVal tsql As String) As String
            Throw New NotImplementedException()
        End Function
    End Class
End Namespace
