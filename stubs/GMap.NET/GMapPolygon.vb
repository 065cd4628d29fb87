' Stand-in for GMap.NET (GMap.NET.WindowsForms): GMapPolygon and GMapRoute, shapes given by a
' list of geographic points.

Namespace GMap.NET.WindowsForms

    ''' <summary>What polygons and routes share: named points and their control pixels.</summary>
    Public MustInherit Class GMapShape
        Protected Sub New(points As List(Of PointLatLng), name As String)
            Me.Points = New List(Of PointLatLng)(points)
            Me.Name = name
        End Sub

        Public ReadOnly Property Points As List(Of PointLatLng)
        Public Property Name As String

        ''' <summary>Control pixels of Points, set by the GMapControl showing the shape.</summary>
        Friend LocalPoints As Point() = {}
    End Class

    Public Class GMapPolygon
        Inherits GMapShape

        Public Sub New(points As List(Of PointLatLng), name As String)
            MyBase.New(points, name)
        End Sub

        Public Property Tag As Object
        Public Property IsHitTestVisible As Boolean
        Public Property Fill As Brush = New SolidBrush(Color.FromArgb(155, Color.MidnightBlue))
        Public Property Stroke As Pen = New Pen(Color.FromArgb(155, Color.MidnightBlue), 5)

        ''' <summary>Even-odd ray test of the point against the outline (Lng as x, Lat as y).</summary>
        Public Function IsInside(p As PointLatLng) As Boolean
            Dim inside As Boolean = False
            Dim n As Integer = Points.Count
            Dim j As Integer = n - 1
            For i As Integer = 0 To n - 1
                Dim a As PointLatLng = Points(i), b As PointLatLng = Points(j)
                If (a.Lat > p.Lat) <> (b.Lat > p.Lat) AndAlso
                   p.Lng < (b.Lng - a.Lng) * (p.Lat - a.Lat) / (b.Lat - a.Lat) + a.Lng Then
                    inside = Not inside
                End If
                j = i
            Next
            Return inside
        End Function
    End Class

    Public Class GMapRoute
        Inherits GMapShape

        Public Sub New(points As List(Of PointLatLng), name As String)
            MyBase.New(points, name)
        End Sub

        Public Property Stroke As Pen = New Pen(Color.FromArgb(144, Color.MidnightBlue), 5)
    End Class

End Namespace
