' Stands in for the licence library (ELisansController, ELisansExtensions) and its web licence server:
' it ALWAYS REFUSES. No key is read or made, no package is granted; nothing here lets a check pass.
Imports System.Security.Cryptography
Imports System.Text

Namespace ELisansController

    ''' <summary>The licence key of a product. The stand-in holds no key, so it is never valid.</summary>
    Public Class LisansAnahtari
        Private ReadOnly _urun As String

        Public Sub New(ByVal urun As String)
            _urun = urun
        End Sub

        Public ReadOnly Property Urun As String
            Get
                Return _urun
            End Get
        End Property

        ''' <summary>Always False: the licence server stand-in refuses every key.</summary>
        Public ReadOnly Property Gecerli As Boolean
            Get
                Return False
            End Get
        End Property
    End Class

    ''' <summary>What the licence server granted to this firm. Refused: no package.</summary>
    Public Structure LicenseInfo
        Public LicensePackageInfo As String
    End Structure

    Public Module LisansIslem
        ''' <summary>Asks the licence server for the product's key; the stand-in server refuses.</summary>
        Public Function GetLisansAnahtari(ByVal urun As String) As LisansAnahtari
            Return New LisansAnahtari(urun)
        End Function
    End Module

End Namespace

Namespace ELisansExtensions

    ''' <summary>Facts about this machine that the licence server is told.</summary>
    Public Class HardwareInfo
        Public Class VolumeInfo
            Public VolumeMd5 As String
        End Class

        ''' <summary>An MD5 of this machine's system volume root and machine name.</summary>
        Public Shared Function GetVolumeInfo() As VolumeInfo
            Dim kaynak As String = Environment.MachineName
            Try
                Dim kok As String = IO.Path.GetPathRoot(Environment.SystemDirectory)
                If String.IsNullOrEmpty(kok) Then kok = "/"
                kaynak = New IO.DriveInfo(kok).Name & "|" & kaynak
            Catch ex As Exception
            End Try
            Dim bilgi As New VolumeInfo
            Using md5 As MD5 = MD5.Create()
                Dim b() As Byte = md5.ComputeHash(Encoding.UTF8.GetBytes(kaynak))
                Dim sb As New StringBuilder
                For Each x As Byte In b
                    sb.Append(x.ToString("x2"))
                Next
                bilgi.VolumeMd5 = sb.ToString()
            End Using
            Return bilgi
        End Function
    End Class

End Namespace
