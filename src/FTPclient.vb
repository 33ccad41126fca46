' Used for photo, picture and backup uploads: an FTP client over FtpWebRequest.
' Paths are relative to the server address given to the constructor.
Imports System.IO
Imports System.Net

Namespace Utility.FTP

    ''' <summary>
    ''' Wraps FtpWebRequest to upload, probe, rename and delete files on one server whose base
    ''' address and credentials are fixed at construction. Every operation builds its request
    ''' through Request, which joins the base address to a relative path, turns backslashes into
    ''' slashes, and sets credentials and binary mode. Upload, FtpRename and FtpDelete return True
    ''' once the server responds and let a WebException escape on failure. Only FtpFileExists turns
    ''' a failure into False.
    ''' </summary>
    Public Class FTPclient
        Private ReadOnly _host As String
        Private ReadOnly _user As String
        Private ReadOnly _pwd As String

        Public Sub New(ByVal host As String, ByVal user As String, ByVal pwd As String)
            ' Dropping the trailing slash lets Request add exactly one. A base of "server/" and a
            ' path of "\photos\a.jpg" join to "server/photos/a.jpg".
            _host = host.TrimEnd("/"c)
            _user = user
            _pwd = pwd
        End Sub

        Private Function Request(ByVal path As String, ByVal method As String) As FtpWebRequest
            Dim req = CType(WebRequest.Create(_host & "/" & path.Replace("\", "/").TrimStart("/"c)), FtpWebRequest)
            req.Credentials = New NetworkCredential(_user, _pwd)
            req.Method = method
            req.UseBinary = True
            Return req
        End Function

        Public Function Upload(ByVal localFile As String, ByVal targetPath As String) As Boolean
            Dim req = Request(targetPath, WebRequestMethods.Ftp.UploadFile)
            ' The whole file is read into memory first, because ContentLength has to be set before
            ' the request stream opens.
            Dim data As Byte() = File.ReadAllBytes(localFile)
            req.ContentLength = data.Length
            Using s As Stream = req.GetRequestStream()
                s.Write(data, 0, data.Length)
            End Using
            ' Getting and disposing the response completes the transfer, and a server-side
            ' rejection surfaces here as a WebException.
            Using resp = req.GetResponse()
            End Using
            Return True
        End Function

        Public Function FtpFileExists(ByVal path As String) As Boolean
            Try
                ' The file-size command is used as a probe. Any WebException, including failed
                ' logins or connections, is reported as the file not existing.
                Using resp = Request(path, WebRequestMethods.Ftp.GetFileSize).GetResponse()
                End Using
                Return True
            Catch ex As WebException
                Return False
            End Try
        End Function

        Public Function FtpRename(ByVal sourcePath As String, ByVal targetPath As String) As Boolean
            Dim req = Request(sourcePath, WebRequestMethods.Ftp.Rename)
            ' The target gets the same slash conversion but starts with exactly one leading slash,
            ' so "pics\b.jpg" becomes "/pics/b.jpg".
            req.RenameTo = "/" & targetPath.Replace("\", "/").TrimStart("/"c)
            Using resp = req.GetResponse()
            End Using
            Return True
        End Function

        Public Function FtpDelete(ByVal path As String) As Boolean
            Using resp = Request(path, WebRequestMethods.Ftp.DeleteFile).GetResponse()
            End Using
            Return True
        End Function

    End Class

End Namespace
