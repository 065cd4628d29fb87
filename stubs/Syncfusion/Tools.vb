' Stand-in for Syncfusion.Windows.Forms.Tools tool strip family (Syncfusion.Tools.Windows):
' ToolStripEx, StatusStripEx, the panel items that hold other items, check box and radio button
' items, StatusStripLabel/Button, ToolStripComboBoxEx and StatusBarExt. Built on the WinForms
' ToolStrip classes; colours and layout options are kept only.
Namespace Syncfusion.Windows.Forms.Tools

    Public Enum DockStyleEx
        None
        Top
        Bottom
        Left
        Right
        Fill
        Custom
    End Enum

    Public Enum ToolStripBorderStyle
        None
        StaticEdge
        Etched
    End Enum

    Public Class ToolStripEx
        Inherits ToolStrip

        Public Sub New()
            MyBase.New(New ToolStripItem() {})
        End Sub

        Public Property Image As Image
        Public Property Office12Mode As Boolean
        Public Property ShowCaption As Boolean
    End Class

    Public Class StatusStripEx
        Inherits StatusStrip

        Private _dock As DockStyleEx = DockStyleEx.Bottom

        Public Property BeforeTouchSize As Size
        Public Property MetroColor As Color

        ''' <summary>Custom leaves the strip undocked at its Location and Size.</summary>
        Public Shadows Property Dock As DockStyleEx
            Get
                Return _dock
            End Get
            Set(ByVal value As DockStyleEx)
                _dock = value
                Select Case value
                    Case DockStyleEx.Top : MyBase.Dock = DockStyle.Top
                    Case DockStyleEx.Bottom : MyBase.Dock = DockStyle.Bottom
                    Case DockStyleEx.Left : MyBase.Dock = DockStyle.Left
                    Case DockStyleEx.Right : MyBase.Dock = DockStyle.Right
                    Case DockStyleEx.Fill : MyBase.Dock = DockStyle.Fill
                    Case Else : MyBase.Dock = DockStyle.None
                End Select
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An item that holds other items: they live on an inner ToolStrip hosted in this item, so they
    ''' show, take clicks and keep their state. Radio buttons among them form one group. The items sit
    ''' in one row, each at its own size (a hosted box at the width the form gives it); the item is as
    ''' wide as that row, or keeps the Size the form gives it when AutoSize is False and then clips
    ''' what passes its edge. LayoutStyle and RowCount are kept only.
    ''' </summary>
    Public Class ToolStripPanelItem
        Inherits ToolStripControlHost

        Public Sub New()
            MyBase.New(New PanelStrip() With {.GripStyle = ToolStripGripStyle.Hidden, .CanOverflow = False,
                                              .Dock = DockStyle.None, .AutoSize = False, .Padding = New Padding(0)})
        End Sub

        Public ReadOnly Property Items As ToolStripItemCollection
            Get
                Return CType(Control, ToolStrip).Items
            End Get
        End Property

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            If Not AutoSize Then Return Size
            Dim strip = CType(Control, PanelStrip)
            Dim shown = Items.Cast(Of ToolStripItem).Where(Function(i) i.Available).Select(Function(i) strip.Fit(i) + i.Margin.Size).ToList()
            Return New Size(shown.Sum(Function(s) s.Width), If(shown.Any(), shown.Max(Function(s) s.Height), Size.Height))
        End Function

        ''' <summary>The inner strip takes the item's whole bounds.</summary>
        Protected Overrides Sub OnBoundsChanged()
            MyBase.OnBoundsChanged()
            If Control.Size <> Size Then Control.Size = Size
        End Sub

        Public Property BorderStyle As ToolStripBorderStyle
        Public Property GroupedButtons As Boolean
        Public Property LayoutStyle As ToolStripLayoutStyle
        Public Property RowCount As Integer
        Public Property Transparent As Boolean
        Public Property UseStandardLayout As Boolean

        ''' <summary>The inner strip: its items left to right, centred in its height, at their own sizes.</summary>
        Private Class PanelStrip
            Inherits ToolStrip

            Private ReadOnly _row As New RowLayout()
            Private ReadOnly _fitted As New HashSet(Of ToolStripItem)

            Public Sub New()
                MyBase.New(New ToolStripItem() {})
            End Sub

            ''' <summary>
            ''' An item's size in the row: a hosted box keeps the size the form gives it; another item with AutoSize
            ''' takes its preferred size, with AutoSize then off (Mono would size it back by its own measure, which
            ''' leaves out the glyph of the check box and radio button items).
            ''' </summary>
            Friend Function Fit(ByVal item As ToolStripItem) As Size
                If TypeOf item IsNot ToolStripControlHost AndAlso (item.AutoSize OrElse _fitted.Contains(item)) Then
                    _fitted.Add(item)
                    item.AutoSize = False
                    item.Size = item.GetPreferredSize(Size.Empty)
                End If
                Return item.Size
            End Function

            Public Overrides ReadOnly Property LayoutEngine As Layout.LayoutEngine
                Get
                    Return _row
                End Get
            End Property

            Private Class RowLayout
                Inherits Layout.LayoutEngine

                Public Overrides Function Layout(ByVal container As Object, ByVal e As LayoutEventArgs) As Boolean
                    Dim strip = CType(container, PanelStrip)
                    Dim x As Integer = 0
                    For Each item As ToolStripItem In strip.Items
                        If Not item.Available Then Continue For
                        Dim size = strip.Fit(item)
                        strip.SetItemLocation(item, New Point(x + item.Margin.Left, (strip.Height - size.Height) \ 2))
                        x += size.Width + item.Margin.Horizontal
                    Next
                    Return False
                End Function
            End Class
        End Class
    End Class

    Public Class StatusStripPanelItem
        Inherits ToolStripPanelItem
    End Class

    Public Class StatusStripLabel
        Inherits ToolStripStatusLabel
    End Class

    Public Class StatusStripButton
        Inherits ToolStripButton
    End Class

    Public Class ToolStripComboBoxEx
        Inherits ToolStripComboBox
    End Class

    ''' <summary>A check box item: a ToolStripButton that toggles on click and draws a check glyph.</summary>
    Public Class ToolStripCheckBox
        Inherits ToolStripButton

        Public Sub New()
            CheckOnClick = True
        End Sub

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Return GlyphItem.PreferredSize(Me)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            GlyphItem.Paint(Me, e, False)
        End Sub
    End Class

    ''' <summary>
    ''' A radio button item. A click checks it; checking it clears the other radio buttons on the
    ''' same strip (the items of one ToolStripPanelItem form one group).
    ''' </summary>
    Public Class ToolStripRadioButton
        Inherits ToolStripButton

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            If Checked AndAlso Owner IsNot Nothing Then
                For Each other As ToolStripItem In Owner.Items
                    Dim rb As ToolStripRadioButton = TryCast(other, ToolStripRadioButton)
                    If rb IsNot Nothing AndAlso rb IsNot Me Then rb.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Return GlyphItem.PreferredSize(Me)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            GlyphItem.Paint(Me, e, True)
        End Sub
    End Class

    ''' <summary>Painting shared by the check box and radio button items.</summary>
    Friend Module GlyphItem
        Private Const Glyph As Integer = 13

        Friend Function PreferredSize(ByVal item As ToolStripItem) As Size
            Dim textSize As Size = TextRenderer.MeasureText(If(item.Text, ""), item.Font)
            Return New Size(Glyph + 6 + textSize.Width + item.Padding.Horizontal, Math.Max(Glyph, textSize.Height) + 4)
        End Function

        Friend Sub Paint(ByVal item As ToolStripButton, ByVal e As PaintEventArgs, ByVal radio As Boolean)
            Dim h As Integer = item.Height
            Dim box As New Rectangle(2, (h - Glyph) \ 2, Glyph, Glyph)
            Dim state As ButtonState = If(item.Checked, ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat
            If Not item.Enabled Then state = state Or ButtonState.Inactive
            If radio Then
                ControlPaint.DrawRadioButton(e.Graphics, box, state)
            Else
                ControlPaint.DrawCheckBox(e.Graphics, box, state)
            End If
            Dim textRect As New Rectangle(box.Right + 4, 0, Math.Max(0, item.Width - box.Right - 4), h)
            Dim color As Color = If(item.Enabled, item.ForeColor, SystemColors.GrayText)
            TextRenderer.DrawText(e.Graphics, item.Text, item.Font, textRect, color,
                                  TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        End Sub
    End Module

End Namespace

Namespace Syncfusion.Windows.Forms.Tools.Controls.StatusBar

    Public Enum VisualStyle
        [Default]
        Metro
    End Enum

    ''' <summary>A panel that holds the status strips placed on it.</summary>
    Public Class StatusBarExt
        Inherits Panel
        Implements ISupportInitialize

        Public Property BeforeTouchSize As Size
        Public Property BorderColor As Color
        Public Property CustomLayoutBounds As Rectangle
        Public Property Spacing As Size
        Public Property ThemesEnabled As Boolean
        Public Property VisualStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
