''' <summary>
''' A picture viewer that zooms and pans (Streetview_Image shows the Street View picture in it). The picture is drawn at
''' ZoomFactor times its size with Origin (in drawn pixels) at the top-left corner, or stretched to the control when
''' StretchImageToFit. With PanMode, dragging with PanButton moves it; with ZoomOnMouseWheel, the wheel zooms;
''' ScrollbarsVisible shows scroll bars over the drawn size. initialimage shows while Image is Nothing. Not double-buffered:
''' under Mono a double-buffered control does not get a 24-bit picture (a JPEG, as the Street View server sends) onto the screen.
''' </summary>
Public Class ImageControl
    Inherits UserControl

    Private _image, _initialimage As Image
    Private _zoom As Double = 1
    Private _stretch As Boolean
    Private _origin As Point
    Private dragFrom As Point?

    Public Property PanButton As MouseButtons = MouseButtons.Left
    Public Property PanMode As Boolean = True
    Public Property ZoomOnMouseWheel As Boolean = True

    Public Property Image As Image
        Get
            Return _image
        End Get
        Set(value As Image)
            _image = value
            Relayout()
        End Set
    End Property

    Public Property initialimage As Image
        Get
            Return _initialimage
        End Get
        Set(value As Image)
            _initialimage = value
            Relayout()
        End Set
    End Property

    Public Property ZoomFactor As Double
        Get
            Return _zoom
        End Get
        Set(value As Double)
            _zoom = value
            Relayout()
        End Set
    End Property

    Public Property StretchImageToFit As Boolean
        Get
            Return _stretch
        End Get
        Set(value As Boolean)
            _stretch = value
            Relayout()
        End Set
    End Property

    Public Property ScrollbarsVisible As Boolean
        Get
            Return AutoScroll
        End Get
        Set(value As Boolean)
            AutoScroll = value
        End Set
    End Property

    Public Property Origin As Point
        Get
            Return _origin
        End Get
        Set(value As Point)
            _origin = value
            If AutoScroll Then AutoScrollPosition = value
            Invalidate()
        End Set
    End Property

    Private ReadOnly Property Shown As Image
        Get
            Return If(_image, _initialimage)
        End Get
    End Property

    Private Sub Relayout()
        AutoScrollMinSize = If(Shown Is Nothing OrElse _stretch, Size.Empty, New Size(CInt(Shown.Width * _zoom), CInt(Shown.Height * _zoom)))
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Shown Is Nothing Then Exit Sub
        If _stretch Then
            e.Graphics.DrawImage(Shown, ClientRectangle)
        Else
            e.Graphics.DrawImage(Shown, New RectangleF(-_origin.X, -_origin.Y, CSng(Shown.Width * _zoom), CSng(Shown.Height * _zoom)))
        End If
    End Sub

    Protected Overrides Sub OnScroll(se As ScrollEventArgs)
        MyBase.OnScroll(se)
        Origin = New Point(-AutoScrollPosition.X, -AutoScrollPosition.Y)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If PanMode AndAlso e.Button = PanButton Then dragFrom = e.Location
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If dragFrom Is Nothing Then Exit Sub
        Origin = New Point(Origin.X + dragFrom.Value.X - e.X, Origin.Y + dragFrom.Value.Y - e.Y)
        dragFrom = e.Location
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        dragFrom = Nothing
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
        If ZoomOnMouseWheel Then ZoomFactor *= If(e.Delta > 0, 1.25, 0.8) Else MyBase.OnMouseWheel(e)
    End Sub

End Class
