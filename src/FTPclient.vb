Imports System.Net

Namespace Utility.FTP

    ''' <summary>Uploads files to an FTP server with FtpWebRequest, as the user it is made with (Streetview_Image sends
    ''' the photos this way when the photo folder is a web address).</summary>
    Public Class FTPclient

        Private ReadOnly host, user, password As String

        ''' <param name="host">The server, e.g. ftp://ftp.example.com.</param>
        Public Sub New(ByVal host As String, ByVal user As String, ByVal password As String)
            Me.host = host
            Me.user = user
            Me.password = password
        End Sub

        ''' <summary>Sends localFile to remotePath: a full ftp:// address, or a path on the host.</summary>
        Public Sub Upload(ByVal localFile As String, ByVal remotePath As String)
            Dim target = If(remotePath.StartsWith("ftp://", StringComparison.OrdinalIgnoreCase), remotePath, host.TrimEnd("/"c) & "/" & remotePath.TrimStart("/"c))
            Dim request = CType(WebRequest.Create(target), FtpWebRequest)
            request.Method = WebRequestMethods.Ftp.UploadFile
            request.Credentials = New NetworkCredential(user, password)
            Dim data = IO.File.ReadAllBytes(localFile)
            request.ContentLength = data.Length
            Using stream = request.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using
            request.GetResponse().Close()
        End Sub

    End Class

End Namespace
