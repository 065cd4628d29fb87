' Stand-in for the Google Street View Static API server (https://maps.googleapis.com/maps/api/streetview), which
' Streetview_Image asks for the picture at an outlet's coordinates and which can't be had here. A small HTTP server
' on 127.0.0.1 that answers the same request, GET /maps/api/streetview?size=WxH&location=lat,lon&fov=F&heading=H&pitch=P,
' with a JPEG picture it draws from those values: the values as text on a background whose hue follows the heading
' (0 red, 120 green, 240 blue). Run alone (StreetView.Stub.exe [port]) it serves until Enter; the tests start it in
' their own process on a free port and point the setting StreetView_URL at Address.
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Namespace StreetView

    Public Class StreetViewServer
        Implements IDisposable

        Private ReadOnly listener As New HttpListener()
        ''' <summary>The query string of every request answered, oldest first.</summary>
        Public ReadOnly Requests As New List(Of String)

        ''' <summary>The address to ask: http://127.0.0.1:port/maps/api/streetview.</summary>
        Public ReadOnly Property Address As String

        ''' <param name="port">0 takes a free port.</param>
        Public Sub New(Optional ByVal port As Integer = 0)
            If port = 0 Then
                Dim probe As New TcpListener(IPAddress.Loopback, 0)
                probe.Start()
                port = CType(probe.LocalEndpoint, IPEndPoint).Port
                probe.Stop()
            End If
            Address = "http://127.0.0.1:" & port & "/maps/api/streetview"
            listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
            listener.Start()
            listener.BeginGetContext(AddressOf Answer, Nothing)
        End Sub

        Private Sub Answer(ByVal result As IAsyncResult)
            Dim context As HttpListenerContext
            Try
                context = listener.EndGetContext(result)
                listener.BeginGetContext(AddressOf Answer, Nothing)
            Catch ex As Exception
                Exit Sub    ' stopped
            End Try
            Dim q = context.Request.QueryString
            Using context.Response
                If context.Request.Url.AbsolutePath <> "/maps/api/streetview" OrElse q("size") Is Nothing OrElse q("location") Is Nothing Then
                    context.Response.StatusCode = 404
                    Exit Sub
                End If
                SyncLock Requests
                    Requests.Add(context.Request.Url.Query)
                End SyncLock
                Dim size = q("size").Split("x"c).Select(Function(s) Integer.Parse(s)).ToArray()
                Using picture = Draw(size(0), size(1), q("location"), Number(q("fov"), 90), Number(q("heading"), 0), Number(q("pitch"), 0)),
                      ms As New MemoryStream()
                    picture.Save(ms, ImageFormat.Jpeg)
                    context.Response.ContentType = "image/jpeg"
                    context.Response.ContentLength64 = ms.Length
                    ms.WriteTo(context.Response.OutputStream)
                End Using
            End Using
        End Sub

        Private Shared Function Number(ByVal text As String, ByVal missing As Double) As Double
            Return If(text Is Nothing, missing, Double.Parse(text, CultureInfo.InvariantCulture))
        End Function

        ''' <summary>The picture for the values: the background's hue is the heading (modulo 360), the text lists the
        ''' values asked.</summary>
        Public Shared Function Draw(ByVal width As Integer, ByVal height As Integer, ByVal location As String, ByVal fov As Double, ByVal heading As Double, ByVal pitch As Double) As Bitmap
            Dim picture As New Bitmap(width, height)
            Using g = Graphics.FromImage(picture), f As New Font(FontFamily.GenericSansSerif, Math.Max(8, height \ 24), FontStyle.Bold)
                g.Clear(Background(heading))
                g.DrawString("Street View stand-in" & vbLf & "location " & location & vbLf & "heading " & heading.ToString(CultureInfo.InvariantCulture) &
                             vbLf & "fov " & fov.ToString(CultureInfo.InvariantCulture) & vbLf & "pitch " & pitch.ToString(CultureInfo.InvariantCulture),
                             f, Brushes.Black, width / 10.0F, height / 3.0F)
            End Using
            Return picture
        End Function

        ''' <summary>Hue = heading, full saturation, 80 % value.</summary>
        Public Shared Function Background(ByVal heading As Double) As Color
            Dim h = (((heading Mod 360) + 360) Mod 360) / 60
            Dim x = CInt(204 * (1 - Math.Abs(h Mod 2 - 1)))
            Dim i = CInt(Math.Floor(h)) Mod 6
            Return Color.FromArgb({204, x, 0, 0, x, 204}(i), {x, 204, 204, x, 0, 0}(i), {0, 0, x, 204, 204, x}(i))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Close()
        End Sub

        Public Shared Sub Main(ByVal args() As String)
            Using server As New StreetViewServer(If(args.Length > 0, Integer.Parse(args(0)), 0))
                Console.WriteLine(server.Address & "  (Enter stops)")
                Console.ReadLine()
            End Using
        End Sub

    End Class

End Namespace
