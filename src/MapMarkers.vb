Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips

Namespace MYBCG.NET

    ''' <summary>A marker that draws its image centred on its point; with flag set, OutPen outlines it.</summary>
    Public Class GMapMarkerImage
        Inherits GMapMarker

        Private ReadOnly _image As Image
        Private ReadOnly _outlined As Boolean
        Public Property OutPen As Pen = New Pen(Color.Red, 2)

        Public Sub New(ByVal p As PointLatLng, ByVal image As Image, ByVal outlined As Boolean)
            MyBase.New(p)
            _image = image
            _outlined = outlined
            Size = If(image Is Nothing, New Size(16, 16), image.Size)
        End Sub

        Public Overrides Sub OnRender(ByVal g As Graphics)
            Dim r As New Rectangle(LocalPosition.X - Size.Width \ 2, LocalPosition.Y - Size.Height \ 2, Size.Width, Size.Height)
            If _image IsNot Nothing Then g.DrawImage(_image, r)
            If _outlined AndAlso OutPen IsNot Nothing Then g.DrawRectangle(OutPen, r)
        End Sub
    End Class

    ''' <summary>An image marker with its label written beside it when showLabel is set.</summary>
    Public Class BCGmapMarkerWithLabel
        Inherits GMapMarkerImage

        Private ReadOnly _label As String
        Private ReadOnly _showLabel As Boolean

        Public Sub New(ByVal p As PointLatLng, ByVal image As Image, ByVal label As String, ByVal showLabel As Boolean)
            MyBase.New(p, image, False)
            _label = label
            _showLabel = showLabel
        End Sub

        Public Overrides Sub OnRender(ByVal g As Graphics)
            MyBase.OnRender(g)
            If _showLabel Then g.DrawString(_label, SystemFonts.DefaultFont, Brushes.Black, LocalPosition.X + Size.Width \ 2, LocalPosition.Y - Size.Height \ 2)
        End Sub
    End Class

    ''' <summary>A balloon tool tip that shows a picture (the outlet's chart) under its text.</summary>
    Public Class DORVANEXBaloonToolTip
        Inherits GMapBaloonToolTip

        Private ReadOnly _image As Image

        Public Sub New(ByVal marker As GMapMarker, ByVal image As Image)
            MyBase.New(marker)
            _image = image
        End Sub

        Public Overrides Sub OnRender(ByVal g As Graphics, ByVal str As String)
            MyBase.OnRender(g, str)
            If _image IsNot Nothing Then g.DrawImage(_image, Marker.LocalPosition.X + Offset.X, Marker.LocalPosition.Y + Offset.Y - _image.Height)
        End Sub
    End Class

End Namespace

''' <summary>
''' A square around an outlet's point with a caption above (TOP) and below (BOT); Color_Tranp_Code 1 shades it red
''' (the tactic takes volume), 2 green (it adds volume), 0 leaves it clear. InnerMarker is the marker it frames.
''' </summary>
Public Class BGGmapMarkerRect
    Inherits GMapMarker

    Public Property InnerMarker As GMapMarker
    Public Property Pen As New Pen(Color.Blue, 2)
    Public Property Captions_TOP As String = ""
    Public Property Captions_BOT As String = ""
    Public Property Color_Tranp_Code As Integer

    Public Sub New(ByVal p As PointLatLng)
        MyBase.New(p)
        Size = New Size(20, 20)
    End Sub

    Public Overrides Sub OnRender(ByVal g As Graphics)
        Dim r As New Rectangle(LocalPosition.X - Size.Width \ 2, LocalPosition.Y - Size.Height \ 2, Size.Width, Size.Height)
        If Color_Tranp_Code > 0 Then
            Using b As New SolidBrush(Color.FromArgb(90, If(Color_Tranp_Code = 1, Color.Red, Color.Green)))
                g.FillRectangle(b, r)
            End Using
        End If
        g.DrawRectangle(Pen, r)
        Dim f = SystemFonts.DefaultFont
        g.DrawString(Captions_TOP, f, Brushes.Black, r.Left, r.Top - f.Height)
        g.DrawString(Captions_BOT, f, Brushes.Black, r.Left, r.Bottom)
    End Sub

End Class
