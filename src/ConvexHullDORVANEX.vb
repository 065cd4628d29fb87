Imports GMap.NET

''' <summary>The 2-D convex hull of a set of map points (Andrew's monotone chain), x = Lng, y = Lat.</summary>
Public Class ConvexHullDORVANEX

    ''' <summary>
    ''' Fills hull with the convex hull of the first n points, counter-clockwise, as a closed ring (the first point
    ''' again at the end). The points need not be sorted.
    ''' </summary>
    Public Function chainHull_2D(ByVal points As List(Of PointLatLng), ByVal n As Integer, ByVal hull As List(Of PointLatLng)) As Integer
        hull.Clear()
        Dim P = points.Take(n).OrderBy(Function(pt) pt.Lng).ThenBy(Function(pt) pt.Lat).ToList()
        If P.Count < 3 Then
            hull.AddRange(P)
            Return hull.Count
        End If
        ' Lower chain left to right, then upper chain right to left.
        For Each pass In {P, Enumerable.Reverse(P).ToList()}
            Dim start = hull.Count
            For Each pt In pass
                Do While hull.Count >= start + 2 AndAlso Cross(hull(hull.Count - 2), hull(hull.Count - 1), pt) <= 0
                    hull.RemoveAt(hull.Count - 1)
                Loop
                hull.Add(pt)
            Next
            hull.RemoveAt(hull.Count - 1)
        Next
        hull.Add(hull(0))
        Return hull.Count
    End Function

    Private Shared Function Cross(ByVal o As PointLatLng, ByVal a As PointLatLng, ByVal b As PointLatLng) As Double
        Return (a.Lng - o.Lng) * (b.Lat - o.Lat) - (a.Lat - o.Lat) * (b.Lng - o.Lng)
    End Function

End Class
