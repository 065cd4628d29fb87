' Stand-in for GMap.NET (GMap.NET.WindowsForms): GMapOverlay, a named layer of markers, polygons
' and routes, and GMapCollection, the lists that keep their items' screen positions current.

Namespace GMap.NET.WindowsForms

    Public Class GMapOverlay
        Private _isVisible As Boolean = True

        Public Sub New(id As String)
            Me.Id = id
            Markers = New GMapCollection(Of GMapMarker)(AddressOf ItemAdded, AddressOf ItemRemoved)
            Polygons = New GMapCollection(Of GMapPolygon)(AddressOf ItemAdded, AddressOf ItemRemoved)
            Routes = New GMapCollection(Of GMapRoute)(AddressOf ItemAdded, AddressOf ItemRemoved)
        End Sub

        Public Property Id As String
        Public ReadOnly Property Markers As GMapCollection(Of GMapMarker)
        Public ReadOnly Property Polygons As GMapCollection(Of GMapPolygon)
        Public ReadOnly Property Routes As GMapCollection(Of GMapRoute)

        ''' <summary>The map this overlay was added to (set by GMapControl.Overlays).</summary>
        Public Property Control As GMapControl

        ''' <summary>Hidden overlays are neither drawn nor hit-tested (the library's spelling).</summary>
        Public Property IsVisibile As Boolean
            Get
                Return _isVisible
            End Get
            Set(value As Boolean)
                _isVisible = value
                If Control IsNot Nothing Then Control.Invalidate()
            End Set
        End Property

        Private Sub ItemAdded(item As Object)
            If TypeOf item Is GMapMarker Then DirectCast(item, GMapMarker).Overlay = Me
            If Control Is Nothing Then Return
            If TypeOf item Is GMapMarker Then
                Control.UpdateMarkerLocalPosition(DirectCast(item, GMapMarker))
            ElseIf TypeOf item Is GMapPolygon Then
                Control.UpdatePolygonLocalPosition(DirectCast(item, GMapPolygon))
            ElseIf TypeOf item Is GMapRoute Then
                Control.UpdateRouteLocalPosition(DirectCast(item, GMapRoute))
            End If
            Control.Invalidate()
        End Sub

        Private Sub ItemRemoved(item As Object)
            If TypeOf item Is GMapMarker AndAlso DirectCast(item, GMapMarker).Overlay Is Me Then
                DirectCast(item, GMapMarker).Overlay = Nothing
            End If
            If Control IsNot Nothing Then Control.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' A list that reports every item added or removed (an overlay's Markers, Polygons and
    ''' Routes, and a map's Overlays), so its owner can keep positions and drawing current.
    ''' </summary>
    Public Class GMapCollection(Of T)
        Inherits Collection(Of T)

        Private ReadOnly _added As Action(Of T)
        Private ReadOnly _removed As Action(Of T)

        Friend Sub New(added As Action(Of T), removed As Action(Of T))
            _added = added
            _removed = removed
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _added(item)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            Dim old As T = Me(index)
            MyBase.SetItem(index, item)
            _removed(old)
            _added(item)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Dim old As T = Me(index)
            MyBase.RemoveItem(index)
            _removed(old)
        End Sub

        Protected Overrides Sub ClearItems()
            Dim old As New List(Of T)(Me)
            MyBase.ClearItems()
            old.ForEach(_removed)
        End Sub
    End Class

End Namespace
