' Stand-in for GMap.NET (GMap.NET.Core): the PointLatLng and RectLatLng value types.

Namespace GMap.NET

    ''' <summary>A geographic point in degrees.</summary>
    Public Structure PointLatLng
        Public Property Lat As Double
        Public Property Lng As Double

        Public Sub New(lat As Double, lng As Double)
            Me.Lat = lat
            Me.Lng = lng
        End Sub

        Public Overrides Function ToString() As String
            Return "{Lat=" & Lat & ", Lng=" & Lng & "}"
        End Function
    End Structure

    ''' <summary>
    ''' A lat/lng rectangle: Lat is the top (north) edge, Lng the left (west) edge; HeightLat runs
    ''' south and WidthLng runs east.
    ''' </summary>
    Public Structure RectLatLng
        Public Property Lat As Double
        Public Property Lng As Double
        Public Property WidthLng As Double
        Public Property HeightLat As Double

        Public Sub New(lat As Double, lng As Double, widthLng As Double, heightLat As Double)
            Me.Lat = lat
            Me.Lng = lng
            Me.WidthLng = widthLng
            Me.HeightLat = heightLat
        End Sub

        ''' <summary>True when the rectangle covers no area.</summary>
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return WidthLng <= 0 OrElse HeightLat <= 0
            End Get
        End Property
    End Structure

End Namespace
