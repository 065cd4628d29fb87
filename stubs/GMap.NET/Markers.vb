' Stand-in for GMap.NET (GMap.NET.WindowsForms.Markers): GMarkerGoogle (a drawn pin in place of
' the library's pin images), GMarkerGoogleType and GMarkerCross.

Namespace GMap.NET.WindowsForms.Markers

    Public Enum GMarkerGoogleType
        red_dot
        white_small
    End Enum

    ''' <summary>A pin whose tip is at Position.</summary>
    Public Class GMarkerGoogle
        Inherits GMapMarker

        Private ReadOnly _fill As Color
        Private ReadOnly _dot As Boolean

        Public Sub New(p As PointLatLng, type As GMarkerGoogleType)
            MyBase.New(p)
            Select Case type
                Case GMarkerGoogleType.white_small
                    _fill = Color.White
                    Size = New Size(12, 20)
                Case Else
                    _fill = Color.Red
                    _dot = True
                    Size = New Size(20, 34)
            End Select
            Offset = New Point(-Size.Width \ 2, -Size.Height)
        End Sub

        Public Overrides Sub OnRender(g As Graphics)
            Dim r As Rectangle = LocalArea
            Dim w As Integer = r.Width
            Using path As New GraphicsPath()
                ' Round head on top, tapering to the tip at the bottom centre.
                path.AddArc(r.X, r.Y, w, w, 150, 240)
                path.AddLine(r.X + w * 0.93F, r.Y + w * 0.75F, r.X + w / 2.0F, r.Bottom)
                path.CloseFigure()
                Using b As New SolidBrush(_fill)
                    g.FillPath(b, path)
                End Using
                Using pen As New Pen(If(_dot, Color.DarkRed, Color.DimGray), 1)
                    g.DrawPath(pen, path)
                End Using
            End Using
            Dim d As Single = w / 3.0F
            If _dot Then
                g.FillEllipse(Brushes.Black, r.X + (w - d) / 2, r.Y + (w - d) / 2, d, d)
            End If
        End Sub
    End Class

    ''' <summary>A cross centred on Position, drawn with Pen.</summary>
    Public Class GMarkerCross
        Inherits GMapMarker

        Public Sub New(p As PointLatLng)
            MyBase.New(p)
            Size = New Size(10, 10)
            Offset = New Point(-5, -5)
        End Sub

        Public Property Pen As Pen = New Pen(Color.Red, 1)

        Public Overrides Sub OnRender(g As Graphics)
            Dim c As Point = ToolTipPosition
            g.DrawLine(Pen, c.X - Size.Width \ 2, c.Y, c.X + Size.Width \ 2, c.Y)
            g.DrawLine(Pen, c.X, c.Y - Size.Height \ 2, c.X, c.Y + Size.Height \ 2)
        End Sub
    End Class

End Namespace
