' Stand-in for GMap.NET (GMap.NET.WindowsForms and GMap.NET.WindowsForms.ToolTips): marker
' tooltips GMapToolTip (plain box), GMapRoundedToolTip and GMapBaloonToolTip.

Namespace GMap.NET.WindowsForms

    ''' <summary>
    ''' A text box drawn next to its marker. Its top-left corner sits at the marker's point plus
    ''' Offset, with a line from the point to the box.
    ''' </summary>
    Public Class GMapToolTip
        Public Sub New(marker As GMapMarker)
            Me.Marker = marker
        End Sub

        Public Property Marker As GMapMarker
        Public Property Offset As New Point(14, -44)
        Public Property Font As Font = New Font(FontFamily.GenericSansSerif, 8, FontStyle.Bold)
        Public Property Fill As Brush = New SolidBrush(Color.FromArgb(222, Color.AliceBlue))
        Public Property Foreground As Brush = New SolidBrush(Color.Navy)
        Public Property Stroke As Pen = New Pen(Color.FromArgb(140, Color.MidnightBlue), 2)
        Public Property Format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        Public Property TextPadding As New Size(10, 10)

        ''' <summary>The box for the given text, in control pixels.</summary>
        Protected Function TextBox(g As Graphics, str As String) As Rectangle
            Dim s As Size = g.MeasureString(str, Font).ToSize()
            Dim p As Point = Marker.ToolTipPosition
            Return New Rectangle(p.X + Offset.X, p.Y + Offset.Y, s.Width + TextPadding.Width, s.Height + TextPadding.Height)
        End Function

        Public Overridable Sub OnRender(g As Graphics, str As String)
            Dim rect As Rectangle = TextBox(g, str)
            Dim p As Point = Marker.ToolTipPosition
            If Stroke IsNot Nothing Then g.DrawLine(Stroke, p.X, p.Y, rect.X, rect.Y + rect.Height \ 2)
            If Fill IsNot Nothing Then g.FillRectangle(Fill, rect)
            If Stroke IsNot Nothing Then g.DrawRectangle(Stroke, rect)
            g.DrawString(str, Font, Foreground, rect, Format)
        End Sub
    End Class

End Namespace

Namespace GMap.NET.WindowsForms.ToolTips

    Public Class GMapRoundedToolTip
        Inherits GMapToolTip

        Public Sub New(marker As GMapMarker)
            MyBase.New(marker)
        End Sub

        Public Overrides Sub OnRender(g As Graphics, str As String)
            Dim rect As Rectangle = TextBox(g, str)
            Dim p As Point = Marker.ToolTipPosition
            If Stroke IsNot Nothing Then g.DrawLine(Stroke, p.X, p.Y, rect.X, rect.Y + rect.Height \ 2)
            Using path As GraphicsPath = RoundedRect(rect, 6)
                If Fill IsNot Nothing Then g.FillPath(Fill, path)
                If Stroke IsNot Nothing Then g.DrawPath(Stroke, path)
            End Using
            g.DrawString(str, Font, Foreground, rect, Format)
        End Sub

        Friend Shared Function RoundedRect(r As Rectangle, radius As Integer) As GraphicsPath
            Dim d As Integer = Math.Max(1, Math.Min(radius * 2, Math.Min(r.Width, r.Height)))
            Dim path As New GraphicsPath()
            path.AddArc(r.X, r.Y, d, d, 180, 90)
            path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
            path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
            path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function
    End Class

    ''' <summary>A rounded box with a tail pointing down-left to the marker's point.</summary>
    Public Class GMapBaloonToolTip
        Inherits GMapToolTip

        Public Sub New(marker As GMapMarker)
            MyBase.New(marker)
            Offset = New Point(0, -10)
        End Sub

        Public Overrides Sub OnRender(g As Graphics, str As String)
            Dim box As Rectangle = TextBox(g, str)
            Dim p As Point = Marker.ToolTipPosition
            ' The box sits above the point: its bottom-left corner is at the point plus Offset.
            box.Y -= box.Height
            Dim tailX As Integer = box.X + Math.Min(20, box.Width \ 2)
            Using path As GraphicsPath = GMapRoundedToolTip.RoundedRect(box, 6)
                path.AddPolygon({New Point(tailX - 6, box.Bottom - 1), New Point(tailX + 6, box.Bottom - 1), p})
                path.FillMode = FillMode.Winding
                If Fill IsNot Nothing Then g.FillPath(Fill, path)
                If Stroke IsNot Nothing Then g.DrawPath(Stroke, path)
            End Using
            g.DrawString(str, Font, Foreground, box, Format)
        End Sub
    End Class

End Namespace
