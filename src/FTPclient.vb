Imports System.Net
Imports System.IO

''' <summary>
''' A small FTP client on System.Net (FtpWebRequest) for Dokuman_Takip: keeps a document's archive
''' copy on the FTP server (Upload), tells whether it is there (FtpFileExists) and fetches it back
''' (Download). The host may be given with or without "ftp://".
''' </summary>
Public Class FTPclient
    Private ReadOnly _host As String
    Private ReadOnly _user As String
    Private ReadOnly _pass As String

    Public Sub New(ByVal Hostname As String, ByVal Username As String, ByVal Password As String)
        _host = If(Hostname.StartsWith("ftp://", StringComparison.OrdinalIgnoreCase), Hostname, "ftp://" & Hostname).TrimEnd("/"c)
        _user = Username
        _pass = Password
    End Sub

    Private Function Istek(ByVal YOL As String, ByVal Metod As String) As FtpWebRequest
        Dim R As FtpWebRequest = CType(WebRequest.Create(_host & "/" & YOL.TrimStart("/"c)), FtpWebRequest)
        R.Method = Metod
        R.Credentials = New NetworkCredential(_user, _pass)
        R.UseBinary = True
        R.KeepAlive = False
        Return R
    End Function

    ''' <summary>Sends the local file to the server under the target path.</summary>
    Public Function Upload(ByVal Dosya As String, ByVal Hedef As String) As Boolean
        Dim R As FtpWebRequest = Istek(Hedef, WebRequestMethods.Ftp.UploadFile)
        Using Kaynak As FileStream = File.OpenRead(Dosya), Akis As Stream = R.GetRequestStream()
            Kaynak.CopyTo(Akis)
        End Using
        Using C As FtpWebResponse = CType(R.GetResponse(), FtpWebResponse)
        End Using
        Return True
    End Function

    ''' <summary>True when the server holds the file (it answers its size); False when it says it is not there.</summary>
    Public Function FtpFileExists(ByVal Dosya As String) As Boolean
        Try
            Using C As FtpWebResponse = CType(Istek(Dosya, WebRequestMethods.Ftp.GetFileSize).GetResponse(), FtpWebResponse)
                Return True
            End Using
        Catch ex As WebException
            Dim C As FtpWebResponse = TryCast(ex.Response, FtpWebResponse)
            If C IsNot Nothing AndAlso C.StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable Then Return False
            Throw
        End Try
    End Function

    ''' <summary>Fetches the server's file into the local path; an existing local file is replaced only when PermitOverwrite.</summary>
    Public Function Download(ByVal Kaynak As String, ByVal Hedef As String, ByVal PermitOverwrite As Boolean) As Boolean
        If File.Exists(Hedef) AndAlso Not PermitOverwrite Then
            Throw New IOException("Dosya zaten var: " & Hedef)
        End If
        Dim Klasor As String = Path.GetDirectoryName(Hedef)
        If Klasor <> "" AndAlso Not Directory.Exists(Klasor) Then Directory.CreateDirectory(Klasor)
        Using C As FtpWebResponse = CType(Istek(Kaynak, WebRequestMethods.Ftp.DownloadFile).GetResponse(), FtpWebResponse),
              Akis As Stream = C.GetResponseStream(), Yaz As FileStream = File.Create(Hedef)
            Akis.CopyTo(Yaz)
        End Using
        Return True
    End Function
End Class
