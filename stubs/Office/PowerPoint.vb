' Stand-in for Microsoft PowerPoint, which Utilities.ExportsPowerPoint.vb (Generate_POWERPOINT) and
' Utilities.TradeAreaPowerPoint.vb (Generate_TRADE_AREA_POWERPOINT) start with CreateObject("PowerPoint.Application")
' and drive late-bound. Only what those two callers use is here: Presentations.Add, Visible,
' WindowState, ApplyTemplate, Slides.Add(Index, Layout), PageSetup.SlideWidth/SlideHeight,
' Shapes.Title / Shapes(n), TextFrame.TextRange.Text and .Font (Name, Size, Color.RGB, Bold, Shadow),
' Shapes.PasteSpecial(DataType, Link) and LockAspectRatio/Left/Top/Width/Height.
' The slides keep what they are given (title text and font, the picture pasted from the clipboard,
' its size and place) and each slide is written out, whenever it changes, as a PNG picture of the
' slide: file Slide<n>.png in the folder <Application.Folder>/<presentation name>. A template is
' checked to exist but its design is not read: slides keep the plain default look (white,
' 720 x 540 points).
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    <ProgId("PowerPoint.Application")>
    Public Class Application

        ' Folder under the temp folder where every presentation writes its slides.
        Public Shared ReadOnly Property Folder As String = Path.Combine(Path.GetTempPath(), "PowerPoint")

        Public ReadOnly Property Presentations As New Presentations()
        Public Property Visible As MsoTriState = MsoTriState.msoFalse
        Public Property WindowState As Integer = 1

    End Class

    Public Class Presentations

        Private Shared made As Integer

        ' Each new presentation gets the next name, Presentation1, Presentation2, ..., and a fresh
        ' folder of that name under Application.Folder.
        Public Function Add(Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            made += 1
            Return New Presentation("Presentation" & made)
        End Function

    End Class

    Public Class Presentation

        Public ReadOnly Property Name As String
        Public ReadOnly Property Slides As Slides
        Public ReadOnly Property PageSetup As New PageSetup()
        Friend ReadOnly Property Folder As String

        Friend Sub New(name As String)
            Me.Name = name
            Folder = Path.Combine(Application.Folder, name)
            If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
            Directory.CreateDirectory(Folder)
            Slides = New Slides(Me)
        End Sub

        ' A missing template is an error, as in PowerPoint; an existing one is accepted but its
        ' design is not read.
        Public Sub ApplyTemplate(FileName As String)
            If Not File.Exists(FileName) Then
                Throw New FileNotFoundException("PowerPoint could not open the file " & FileName & ".", FileName)
            End If
        End Sub

    End Class

    Public Class PageSetup
        ' Points; 720 x 540 is the 4:3 slide of the default design.
        Public Property SlideWidth As Single = 720
        Public Property SlideHeight As Single = 540
    End Class

    Public Class Slides

        Private ReadOnly parent As Presentation
        Private ReadOnly items As New List(Of Slide)()

        Friend Sub New(parent As Presentation)
            Me.parent = parent
        End Sub

        ' Index is 1-based. The new slide and every slide after it are written out again, since
        ' their numbers moved.
        Public Function Add(Index As Integer, Layout As Integer) As Slide
            Dim s As New Slide(parent, Layout)
            items.Insert(Index - 1, s)
            For i As Integer = Index - 1 To items.Count - 1
                items(i).Save()
            Next
            Return s
        End Function

        Friend Function IndexOf(s As Slide) As Integer
            Return items.IndexOf(s) + 1
        End Function

    End Class

    Public Class Slide

        ' Layout 12 (ppLayoutBlank) has no title; every other layout starts with a title placeholder.
        Private Const LayoutBlank As Integer = 12

        Friend ReadOnly Parent As Presentation
        Public ReadOnly Property Shapes As Shapes

        Friend Sub New(parent As Presentation, layout As Integer)
            Me.Parent = parent
            Shapes = New Shapes(Me, layout <> LayoutBlank)
        End Sub

        ' Draws the slide at 96 dpi (1 point = 4/3 pixel) and writes it as Slide<n>.png.
        Friend Sub Save()
            Dim index As Integer = Parent.Slides.IndexOf(Me)
            If index = 0 Then Exit Sub
            Dim w As Single = Parent.PageSetup.SlideWidth
            Dim h As Single = Parent.PageSetup.SlideHeight
            Using bmp As New Bitmap(CInt(Math.Ceiling(w * 96 / 72)), CInt(Math.Ceiling(h * 96 / 72)))
                bmp.SetResolution(96, 96)
                Using g As Graphics = Graphics.FromImage(bmp)
                    ' Drawing is done in points: the world unit is one point, scaled to pixels.
                    g.ScaleTransform(96.0F / 72.0F, 96.0F / 72.0F)
                    g.Clear(Color.White)
                    g.InterpolationMode = InterpolationMode.HighQualityBicubic
                    g.TextRenderingHint = TextRenderingHint.AntiAlias
                    Shapes.Draw(g)
                End Using
                bmp.Save(Path.Combine(Parent.Folder, "Slide" & index & ".png"), ImageFormat.Png)
            End Using
        End Sub

    End Class

    Public Class Shapes

        Private ReadOnly slide As Slide
        Private ReadOnly items As New List(Of Shape)()
        Private ReadOnly titleShape As Shape

        Friend Sub New(slide As Slide, withTitle As Boolean)
            Me.slide = slide
            If withTitle Then
                ' Title placeholder of the default title-only layout, in proportion to the slide:
                ' on 720 x 540 it is 36, 21.6, 648 x 90.
                Dim w As Single = slide.Parent.PageSetup.SlideWidth
                Dim h As Single = slide.Parent.PageSetup.SlideHeight
                titleShape = New Shape(slide, w * 0.05F, h * 0.04F, w * 0.9F, h / 6)
                titleShape.TextFrame = New TextFrame(slide)
                items.Add(titleShape)
            End If
        End Sub

        ' Index is 1-based, in the order the shapes were added (the title first).
        Default Public ReadOnly Property Item(Index As Integer) As Shape
            Get
                Return items(Index - 1)
            End Get
        End Property

        Public ReadOnly Property Title As Shape
            Get
                If titleShape Is Nothing Then Throw New InvalidOperationException("This slide has no title.")
                Return titleShape
            End Get
        End Property

        ' Pastes the picture on the clipboard as a new shape, at its own size (its pixels at its
        ' resolution, in points) and centred on the slide.
        Public Function PasteSpecial(Optional DataType As Integer = 0, Optional Link As MsoTriState = MsoTriState.msoFalse) As Shape
            Dim img As Image = If(System.Windows.Forms.Clipboard.GetImage(), MonoClipboardImage())
            If img Is Nothing Then
                Throw New InvalidOperationException("Shapes.PasteSpecial: the clipboard holds no picture to paste.")
            End If
            ' Mono gives a new Bitmap a resolution of 0; such a picture counts as 96 dpi.
            Dim w As Single = img.Width * 72.0F / If(img.HorizontalResolution > 0, img.HorizontalResolution, 96.0F)
            Dim h As Single = img.Height * 72.0F / If(img.VerticalResolution > 0, img.VerticalResolution, 96.0F)
            Dim pic As New Shape(slide, (slide.Parent.PageSetup.SlideWidth - w) / 2, (slide.Parent.PageSetup.SlideHeight - h) / 2, w, h)
            pic.Picture = New Bitmap(img)
            items.Add(pic)
            slide.Save()
            Return pic
        End Function

        ' Mono's X11 clipboard says it holds a picture after Clipboard.SetImage but gives Nothing
        ' back from Clipboard.GetImage. It keeps the picture it was given in
        ' XplatUIX11.Clipboard (a ClipboardData whose GetImage returns it; Clipboard.Clear and
        ' any later Set empty it), so it is read from there. Nothing on other runtimes.
        Private Shared Function MonoClipboardImage() As Image
            Dim x11 As Type = GetType(System.Windows.Forms.Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
            If x11 Is Nothing Then Return Nothing
            Dim field As FieldInfo = x11.GetField("Clipboard", BindingFlags.NonPublic Or BindingFlags.Static)
            Dim data As Object = If(field Is Nothing, Nothing, field.GetValue(Nothing))
            If data Is Nothing Then Return Nothing
            Dim getImage As MethodInfo = data.GetType().GetMethod("GetImage")
            Return If(getImage Is Nothing, Nothing, TryCast(getImage.Invoke(data, Nothing), Image))
        End Function

        Friend Sub Draw(g As Graphics)
            For Each s As Shape In items
                s.Draw(g)
            Next
        End Sub

    End Class

    Public Class Shape

        Private ReadOnly slide As Slide
        Private _left, _top, _width, _height As Single

        Friend Picture As Image

        Friend Sub New(slide As Slide, left As Single, top As Single, width As Single, height As Single)
            Me.slide = slide
            _left = left
            _top = top
            _width = width
            _height = height
        End Sub

        Public Property TextFrame As TextFrame

        Public Property LockAspectRatio As MsoTriState = MsoTriState.msoFalse

        Public Property Left As Single
            Get
                Return _left
            End Get
            Set(value As Single)
                _left = value
                slide.Save()
            End Set
        End Property

        Public Property Top As Single
            Get
                Return _top
            End Get
            Set(value As Single)
                _top = value
                slide.Save()
            End Set
        End Property

        Public Property Width As Single
            Get
                Return _width
            End Get
            Set(value As Single)
                SetSize(value, If(AspectLocked(_width), _height * value / _width, _height))
            End Set
        End Property

        Public Property Height As Single
            Get
                Return _height
            End Get
            Set(value As Single)
                SetSize(If(AspectLocked(_height), _width * value / _height, _width), value)
            End Set
        End Property

        ' While the aspect ratio is locked, a new width or height scales the other side too.
        Private Function AspectLocked(side As Single) As Boolean
            Return LockAspectRatio <> MsoTriState.msoFalse AndAlso side > 0
        End Function

        Private Sub SetSize(width As Single, height As Single)
            _width = width
            _height = height
            slide.Save()
        End Sub

        Friend Sub Draw(g As Graphics)
            Dim box As New RectangleF(_left, _top, _width, _height)
            If Picture IsNot Nothing Then g.DrawImage(Picture, box)
            If TextFrame IsNot Nothing Then TextFrame.TextRange.Draw(g, box)
        End Sub

    End Class

    Public Class TextFrame

        Public ReadOnly Property TextRange As TextRange

        Friend Sub New(slide As Slide)
            TextRange = New TextRange(slide)
        End Sub

    End Class

    Public Class TextRange

        Private ReadOnly slide As Slide
        Private _text As String = ""

        Friend Sub New(slide As Slide)
            Me.slide = slide
            Font = New Font(slide)
        End Sub

        Public ReadOnly Property Font As Font

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "")
                slide.Save()
            End Set
        End Property

        ' The text is centred in its box and wraps inside it; a shadow is the same text in grey,
        ' 2 points down and right, under it.
        Friend Sub Draw(g As Graphics, box As RectangleF)
            If _text = "" Then Exit Sub
            Dim style As FontStyle = If(Font.Bold <> MsoTriState.msoFalse, FontStyle.Bold, FontStyle.Regular)
            ' Size is in points, which are the world unit of the slide drawing.
            Using f As New System.Drawing.Font(Font.Name, Font.Size, style, GraphicsUnit.World),
                  sf As New StringFormat() With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                If Font.Shadow <> MsoTriState.msoFalse Then
                    Using shadowBrush As New SolidBrush(Color.Gray)
                        g.DrawString(_text, f, shadowBrush, New RectangleF(box.X + 2, box.Y + 2, box.Width, box.Height), sf)
                    End Using
                End If
                Using b As New SolidBrush(Font.Color.ToColor())
                    g.DrawString(_text, f, b, box, sf)
                End Using
            End Using
        End Sub

    End Class

    Public Class Font

        Private ReadOnly slide As Slide
        Private _name As String = "Calibri"
        Private _size As Single = 44
        Private _bold As MsoTriState = MsoTriState.msoFalse
        Private _shadow As MsoTriState = MsoTriState.msoFalse

        Friend Sub New(slide As Slide)
            Me.slide = slide
            Color = New ColorFormat(slide)
        End Sub

        Public ReadOnly Property Color As ColorFormat

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
                slide.Save()
            End Set
        End Property

        ' Points.
        Public Property Size As Single
            Get
                Return _size
            End Get
            Set(value As Single)
                _size = value
                slide.Save()
            End Set
        End Property

        Public Property Bold As MsoTriState
            Get
                Return _bold
            End Get
            Set(value As MsoTriState)
                _bold = value
                slide.Save()
            End Set
        End Property

        Public Property Shadow As MsoTriState
            Get
                Return _shadow
            End Get
            Set(value As MsoTriState)
                _shadow = value
                slide.Save()
            End Set
        End Property

    End Class

    Public Class ColorFormat

        Private ReadOnly slide As Slide
        Private _rgb As Integer

        Friend Sub New(slide As Slide)
            Me.slide = slide
        End Sub

        ' Red + Green * 256 + Blue * 65536, as Visual Basic's RGB() makes it.
        Public Property RGB As Integer
            Get
                Return _rgb
            End Get
            Set(value As Integer)
                _rgb = value
                slide.Save()
            End Set
        End Property

        Friend Function ToColor() As Color
            Return Color.FromArgb(_rgb And &HFF, (_rgb >> 8) And &HFF, (_rgb >> 16) And &HFF)
        End Function

    End Class

End Namespace
