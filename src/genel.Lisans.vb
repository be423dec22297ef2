Imports System.Security.Cryptography
Imports System.Text

Partial Module genel
    ''' <summary>The serial number of the volume that holds the program (Anahtari_Indir matches the registration against it).</summary>
    Public Class Vol_Bilgi
        Public Vol_Nosu As String = ""
    End Class

    Private Declare Auto Function GetVolumeInformation Lib "kernel32" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As StringBuilder,
        ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As UInteger, ByRef lpMaximumComponentLength As UInteger,
        ByRef lpFileSystemFlags As UInteger, ByVal lpFileSystemNameBuffer As StringBuilder, ByVal nFileSystemNameSize As Integer) As Boolean

    ''' <summary>The volume serial of the program's drive as 8 hex digits; empty where the system cannot tell it.</summary>
    Public Function Vol_Seri_Nosu() As Vol_Bilgi
        Dim V As New Vol_Bilgi
        Dim Seri As UInteger = 0
        Try
            Dim Kok As String = IO.Path.GetPathRoot(Application.StartupPath)
            If GetVolumeInformation(Kok, Nothing, 0, Seri, 0, 0, Nothing, 0) Then V.Vol_Nosu = Seri.ToString("X8")
        Catch ex As Exception
            V.Vol_Nosu = ""
        End Try
        Return V
    End Function

    ''' <summary>The MD5 of the text (UTF-8) as 32 lower-case hex digits.</summary>
    Public Function MD5_Hesapla(ByVal Metin As String) As String
        Dim SB As New StringBuilder
        Using M As MD5 = MD5.Create()
            For Each B As Byte In M.ComputeHash(Encoding.UTF8.GetBytes(If(Metin, "")))
                SB.Append(B.ToString("x2"))
            Next
        End Using
        Return SB.ToString
    End Function
End Module
