' Stand-in for GMap.NET (GMap.NET.WindowsForms): GMapMarker, the base of every map marker, and
' MarkerTooltipMode.

Namespace GMap.NET.WindowsForms

    Public Enum MarkerTooltipMode
        OnMouseOver
        Never
        Always
    End Enum

    ''' <summary>
    ''' A marker at a geographic Position. LocalPosition is the top-left corner of its drawing area
    ''' in control pixels: the projected Position plus Offset. Subclasses draw themselves in OnRender.
    ''' </summary>
    Public MustInherit Class GMapMarker
        Private _position As PointLatLng
        Private _offset As Point
        Private _isVisible As Boolean = True

        Protected Sub New(pos As PointLatLng)
            _position = pos
            ToolTip = New ToolTips.GMapRoundedToolTip(Me)
        End Sub

        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(value As PointLatLng)
                _position = value
                Refresh()
            End Set
        End Property

        ''' <summary>Pixel shift of the drawing area from the projected Position.</summary>
        Public Property Offset As Point
            Get
                Return _offset
            End Get
            Set(value As Point)
                _offset = value
                Refresh()
            End Set
        End Property

        Public Property LocalPosition As Point
        Public Property Size As Size
        Public Property Tag As Object
        Public Property ToolTip As GMapToolTip
        Public Property ToolTipText As String
        Public Property ToolTipMode As MarkerTooltipMode = MarkerTooltipMode.OnMouseOver
        Public Property IsHitTestVisible As Boolean = True

        Public Property IsVisible As Boolean
            Get
                Return _isVisible
            End Get
            Set(value As Boolean)
                _isVisible = value
                If Overlay IsNot Nothing AndAlso Overlay.Control IsNot Nothing Then Overlay.Control.Invalidate()
            End Set
        End Property

        ''' <summary>True while the mouse is over the marker's area (drives OnMouseOver tooltips).</summary>
        Public Property IsMouseOver As Boolean

        ''' <summary>The overlay holding this marker.</summary>
        Public Property Overlay As GMapOverlay

        ''' <summary>Pixel of Position itself, where tooltips point to.</summary>
        Public ReadOnly Property ToolTipPosition As Point
            Get
                Return New Point(LocalPosition.X - _offset.X, LocalPosition.Y - _offset.Y)
            End Get
        End Property

        Public ReadOnly Property LocalArea As Rectangle
            Get
                Return New Rectangle(LocalPosition, Size)
            End Get
        End Property

        ''' <summary>Draws the marker; LocalPosition and Size give its area.</summary>
        Public Overridable Sub OnRender(g As Graphics)
        End Sub

        Private Sub Refresh()
            If Overlay IsNot Nothing AndAlso Overlay.Control IsNot Nothing Then
                Overlay.Control.UpdateMarkerLocalPosition(Me)
                Overlay.Control.Invalidate()
            End If
        End Sub
    End Class

End Namespace
