' Stand-in for GMap.NET (GMap.NET.WindowsForms): GMapControl, the map control. No tiles can be
' fetched, so it paints a plain graticule background and then every visible overlay's polygons,
' routes, markers and tooltips, placed by a Web-Mercator projection (256-pixel world at zoom 0).

Namespace GMap.NET.WindowsForms

    Public Class GMapControl
        Inherits UserControl

        Private Const MaxLat As Double = 85.05112878
        Private _position As PointLatLng
        Private _zoom As Double = 2
        Private _selectedArea As RectLatLng
        ' Mouse state: left-drag pans, Shift+left-drag selects an area.
        Private _dragStart As Point
        Private _dragCentre As PointLatLng
        Private _dragging As Boolean
        Private _selecting As Boolean

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.FromArgb(236, 238, 232)
            Overlays = New GMapCollection(Of GMapOverlay)(AddressOf OverlayAdded, AddressOf OverlayRemoved)
        End Sub

        ''' <summary>Adding an overlay ties it to this control.</summary>
        Public ReadOnly Property Overlays As GMapCollection(Of GMapOverlay)
        Public Property MinZoom As Integer = 1
        Public Property MaxZoom As Integer = 20

        ''' <summary>The geographic point at the centre of the control.</summary>
        Public Property Position As PointLatLng
            Get
                Return _position
            End Get
            Set(value As PointLatLng)
                _position = value
                ViewChanged()
            End Set
        End Property

        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                _zoom = Math.Max(MinZoom, Math.Min(MaxZoom, value))
                ViewChanged()
            End Set
        End Property

        ''' <summary>The last area chosen by Shift+drag (empty until one is made).</summary>
        Public Property SelectedArea As RectLatLng
            Get
                Return _selectedArea
            End Get
            Set(value As RectLatLng)
                _selectedArea = value
                Invalidate()
            End Set
        End Property

#Region "Projection"

        Private ReadOnly Property WorldSize As Double
            Get
                Return 256.0 * Math.Pow(2, _zoom)
            End Get
        End Property

        ' World pixel of a point at the current zoom.
        Private Sub Project(p As PointLatLng, ByRef x As Double, ByRef y As Double)
            Dim lat As Double = Math.Max(-MaxLat, Math.Min(MaxLat, p.Lat))
            Dim s As Double = Math.Sin(lat * Math.PI / 180)
            x = (p.Lng + 180) / 360 * WorldSize
            y = (0.5 - Math.Log((1 + s) / (1 - s)) / (4 * Math.PI)) * WorldSize
        End Sub

        Public Function FromLatLngToLocal(p As PointLatLng) As Point
            Dim x, y, cx, cy As Double
            Project(p, x, y)
            Project(_position, cx, cy)
            Return New Point(CInt(Math.Round(x - cx + Width / 2.0)), CInt(Math.Round(y - cy + Height / 2.0)))
        End Function

        Public Function FromLocalToLatLng(x As Integer, y As Integer) As PointLatLng
            Dim cx, cy As Double
            Project(_position, cx, cy)
            Dim wx As Double = x - Width / 2.0 + cx
            Dim wy As Double = y - Height / 2.0 + cy
            Dim lng As Double = wx / WorldSize * 360 - 180
            Dim lat As Double = 90 - 360 * Math.Atan(Math.Exp((wy / WorldSize - 0.5) * 2 * Math.PI)) / Math.PI
            Return New PointLatLng(lat, lng)
        End Function

#End Region

#Region "Local positions"

        Public Sub UpdateMarkerLocalPosition(marker As GMapMarker)
            Dim p As Point = FromLatLngToLocal(marker.Position)
            marker.LocalPosition = New Point(p.X + marker.Offset.X, p.Y + marker.Offset.Y)
        End Sub

        Public Sub UpdatePolygonLocalPosition(polygon As GMapPolygon)
            polygon.LocalPoints = polygon.Points.Select(Function(p) FromLatLngToLocal(p)).ToArray()
        End Sub

        Public Sub UpdateRouteLocalPosition(route As GMapRoute)
            route.LocalPoints = route.Points.Select(Function(p) FromLatLngToLocal(p)).ToArray()
        End Sub

        Private Sub UpdateOverlay(o As GMapOverlay)
            For Each m As GMapMarker In o.Markers
                UpdateMarkerLocalPosition(m)
            Next
            For Each p As GMapPolygon In o.Polygons
                UpdatePolygonLocalPosition(p)
            Next
            For Each r As GMapRoute In o.Routes
                UpdateRouteLocalPosition(r)
            Next
        End Sub

        Private Sub OverlayAdded(o As GMapOverlay)
            o.Control = Me
            UpdateOverlay(o)
            Invalidate()
        End Sub

        Private Sub OverlayRemoved(o As GMapOverlay)
            If Not Overlays.Contains(o) Then o.Control = Nothing
            Invalidate()
        End Sub

        Private Sub ViewChanged()
            For Each o As GMapOverlay In Overlays
                UpdateOverlay(o)
            Next
            Invalidate()
        End Sub

        ''' <summary>Recomputes every item's screen position, then repaints at once.</summary>
        Public Overrides Sub Refresh()
            ViewChanged()
            MyBase.Refresh()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            ViewChanged()
        End Sub

#End Region

        ''' <summary>
        ''' Centres on the visible markers of the first overlay with this Id (all overlays when
        ''' Nothing) and takes the largest zoom that shows them all. False when there are none.
        ''' </summary>
        Public Function ZoomAndCenterMarkers(overlayId As String) As Boolean
            Dim pts As New List(Of PointLatLng)
            For Each o As GMapOverlay In Overlays
                If overlayId Is Nothing OrElse o.Id = overlayId Then
                    pts.AddRange(From m In o.Markers Where m.IsVisible Select m.Position)
                    If overlayId IsNot Nothing Then Exit For
                End If
            Next
            If pts.Count = 0 Then Return False
            Dim top As Double = pts.Max(Function(p) p.Lat), bottom As Double = pts.Min(Function(p) p.Lat)
            Dim left As Double = pts.Min(Function(p) p.Lng), right As Double = pts.Max(Function(p) p.Lng)
            Dim z As Integer = MaxZoom
            Do While z > MinZoom
                _zoom = z
                Dim x1, y1, x2, y2 As Double
                Project(New PointLatLng(top, left), x1, y1)
                Project(New PointLatLng(bottom, right), x2, y2)
                If x2 - x1 <= Width AndAlso y2 - y1 <= Height Then Exit Do
                z -= 1
            Loop
            _zoom = z
            Position = New PointLatLng((top + bottom) / 2, (left + right) / 2)
            Return True
        End Function

        ''' <summary>The map as it is drawn now, at the control's size.</summary>
        Public Function ToImage() As Image
            ViewChanged()
            Dim bmp As New Bitmap(Width, Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                DrawMap(g)
            End Using
            Return bmp
        End Function

#Region "Painting"

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            DrawMap(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        Private Sub DrawMap(g As Graphics)
            g.Clear(BackColor)
            g.SmoothingMode = SmoothingMode.AntiAlias
            DrawGraticule(g)
            Dim visible As List(Of GMapOverlay) = Overlays.Where(Function(o) o.IsVisibile).ToList()
            For Each o As GMapOverlay In visible
                For Each p As GMapPolygon In o.Polygons
                    If p.LocalPoints.Length >= 3 AndAlso p.Fill IsNot Nothing Then g.FillPolygon(p.Fill, p.LocalPoints)
                    If p.LocalPoints.Length >= 2 AndAlso p.Stroke IsNot Nothing Then g.DrawPolygon(p.Stroke, p.LocalPoints)
                Next
                For Each r As GMapRoute In o.Routes
                    If r.LocalPoints.Length >= 2 AndAlso r.Stroke IsNot Nothing Then g.DrawLines(r.Stroke, r.LocalPoints)
                Next
                For Each m As GMapMarker In o.Markers
                    If m.IsVisible Then m.OnRender(g)
                Next
            Next
            ' Tooltips go on top of everything.
            For Each o As GMapOverlay In visible
                For Each m As GMapMarker In o.Markers
                    If m.IsVisible AndAlso m.ToolTip IsNot Nothing AndAlso Not String.IsNullOrEmpty(m.ToolTipText) AndAlso
                       (m.ToolTipMode = MarkerTooltipMode.Always OrElse (m.ToolTipMode = MarkerTooltipMode.OnMouseOver AndAlso m.IsMouseOver)) Then
                        m.ToolTip.OnRender(g, m.ToolTipText)
                    End If
                Next
            Next
            If Not _selectedArea.IsEmpty Then
                Dim a As Point = FromLatLngToLocal(New PointLatLng(_selectedArea.Lat, _selectedArea.Lng))
                Dim b As Point = FromLatLngToLocal(New PointLatLng(_selectedArea.Lat - _selectedArea.HeightLat, _selectedArea.Lng + _selectedArea.WidthLng))
                Dim r As New Rectangle(a.X, a.Y, b.X - a.X, b.Y - a.Y)
                Using fill As New SolidBrush(Color.FromArgb(40, Color.RoyalBlue)), pen As New Pen(Color.RoyalBlue, 2)
                    g.FillRectangle(fill, r)
                    g.DrawRectangle(pen, r)
                End Using
            End If
        End Sub

        ' Lines of latitude and longitude at a round step at least ~100 pixels apart, labelled.
        Private Sub DrawGraticule(g As Graphics)
            Dim steps As Double() = {0.0001, 0.0002, 0.0005, 0.001, 0.002, 0.005, 0.01, 0.02, 0.05, 0.1, 0.2, 0.5, 1, 2, 5, 10, 20, 30}
            Dim degPerPixel As Double = 360 / WorldSize
            Dim stp As Double = steps.FirstOrDefault(Function(s) s / degPerPixel >= 100)
            If stp = 0 Then stp = 45
            Dim nw As PointLatLng = FromLocalToLatLng(0, 0), se As PointLatLng = FromLocalToLatLng(Width, Height)
            Using pen As New Pen(Color.FromArgb(200, 204, 196)), font As New Font(FontFamily.GenericSansSerif, 7)
                For k As Long = CLng(Math.Floor(nw.Lng / stp)) To CLng(Math.Ceiling(se.Lng / stp))
                    Dim x As Integer = FromLatLngToLocal(New PointLatLng(0, k * stp)).X
                    g.DrawLine(pen, x, 0, x, Height)
                    g.DrawString((k * stp).ToString("0.####"), font, Brushes.Gray, x + 2, 2)
                Next
                For k As Long = CLng(Math.Floor(se.Lat / stp)) To CLng(Math.Ceiling(nw.Lat / stp))
                    Dim y As Integer = FromLatLngToLocal(New PointLatLng(k * stp, 0)).Y
                    g.DrawLine(pen, 0, y, Width, y)
                    g.DrawString((k * stp).ToString("0.####"), font, Brushes.Gray, 2, y + 2)
                Next
            End Using
        End Sub

#End Region

#Region "Mouse"

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button <> MouseButtons.Left Then Return
            _dragStart = e.Location
            _dragCentre = _position
            _selecting = (ModifierKeys And Keys.Shift) = Keys.Shift
            _dragging = Not _selecting
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _selecting Then
                Dim a As PointLatLng = FromLocalToLatLng(Math.Min(_dragStart.X, e.X), Math.Min(_dragStart.Y, e.Y))
                Dim b As PointLatLng = FromLocalToLatLng(Math.Max(_dragStart.X, e.X), Math.Max(_dragStart.Y, e.Y))
                SelectedArea = New RectLatLng(a.Lat, a.Lng, b.Lng - a.Lng, a.Lat - b.Lat)
            ElseIf _dragging Then
                If e.Location <> _dragStart Then
                    ' Keep the geographic point under the cursor fixed while dragging.
                    _position = _dragCentre
                    Position = FromLocalToLatLng(CInt(Width / 2.0 - (e.X - _dragStart.X)), CInt(Height / 2.0 - (e.Y - _dragStart.Y)))
                End If
            Else
                Dim changed As Boolean = False
                For Each o As GMapOverlay In Overlays
                    For Each m As GMapMarker In o.Markers
                        Dim over As Boolean = o.IsVisibile AndAlso m.IsVisible AndAlso m.IsHitTestVisible AndAlso m.LocalArea.Contains(e.Location)
                        If over <> m.IsMouseOver Then
                            m.IsMouseOver = over
                            changed = True
                        End If
                    Next
                Next
                If changed Then Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragging = False
            _selecting = False
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Zoom = Math.Round(_zoom) + Math.Sign(e.Delta)
        End Sub

#End Region

    End Class

End Namespace
