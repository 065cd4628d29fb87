Imports System.IO
Imports System.Net

''' <summary>
''' Downloads a file over HTTP on the caller's (the form's) thread, raising its size, its progress and the end of the
''' download as it goes.
''' </summary>
Public Class WebFileDownloader

    Public Event FileDownloadSizeObtained(ByVal iFileSize As Long)
    Public Event AmountDownloadedChanged(ByVal iNewProgress As Long)
    Public Event FileDownloadComplete()
    Public Event FileDownloadFailed(ByVal ex As Exception)

    Public Function DownloadFileWithProgress(ByVal url As String, ByVal localFile As String) As Boolean
        Try
            Using response = WebRequest.Create(url).GetResponse(), source = response.GetResponseStream(),
                  target As New FileStream(localFile, FileMode.Create)
                RaiseEvent FileDownloadSizeObtained(response.ContentLength)
                Dim buffer(8191) As Byte
                Dim total As Long
                Dim read As Integer = source.Read(buffer, 0, buffer.Length)
                Do While read > 0
                    target.Write(buffer, 0, read)
                    total += read
                    RaiseEvent AmountDownloadedChanged(total)
                    read = source.Read(buffer, 0, buffer.Length)
                Loop
            End Using
        Catch ex As Exception
            RaiseEvent FileDownloadFailed(ex)
            Return False
        End Try
        RaiseEvent FileDownloadComplete()
        Return True
    End Function

    ''' <summary>A byte count as bytes, KB, MB or GB.</summary>
    Public Shared Function FormatFileSize(ByVal size As Long) As String
        Dim units() As String = {"bytes", "KB", "MB", "GB"}
        Dim value As Double = size
        Dim unit As Integer = 0
        Do While value >= 1024 AndAlso unit < units.Length - 1
            value /= 1024
            unit += 1
        Loop
        Return If(unit = 0, size & " bytes", value.ToString("0.00") & " " & units(unit))
    End Function

End Class
