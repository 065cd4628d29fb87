' Stand-in for Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnTreeView
' (Syncfusion.Tools.Windows): a scrollable control that paints a tree with columns. Column 0 shows
' the node (plus/minus box, check box, open/closed image, left image, text, right images); column i
' shows the node's SubItems(i - 1). Clicks on the box expand/collapse, on the check box toggle
' Checked, elsewhere select; a double click toggles the node.
Imports Syncfusion.Drawing

Namespace Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

    Public Class MultiColumnTreeView
        Inherits ScrollableControl
        Implements ISupportInitialize

        Private Const Indent As Integer = 16
        Private Const BoxSize As Integer = 9
        Private Const CheckSize As Integer = 13

        Private Class Row
            Public Node As TreeNodeAdv
            Public Top As Integer
            Public Height As Integer
            Public Depth As Integer
        End Class

        Private ReadOnly _root As New TreeNodeAdv()
        Private ReadOnly _rows As New List(Of Row)
        Private _layoutDirty As Boolean = True
        Private _updateCount As Integer
        Private _selected As TreeNodeAdv
        Private _scrollToSelected As Boolean
        Private _showCheckBoxes As Boolean
        Private _headerHeight As Integer = 24

        Public Event BeforeExpand As EventHandler(Of TreeViewAdvCancelableNodeEventArgs)
        Public Event AfterCheck As EventHandler(Of TreeNodeAdvEventArgs)

        Public Sub New()
            _root.OwnerTree = Me
            _root.Expanded = True
            Columns = New TreeColumnAdvCollection With {.Changed = AddressOf NodesChanged}
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            AutoScroll = True
            BackColor = SystemColors.Window
        End Sub

        Public ReadOnly Property Nodes As TreeNodeAdvCollection
            Get
                Return _root.Nodes
            End Get
        End Property

        Public ReadOnly Property Columns As TreeColumnAdvCollection
        Public ReadOnly Property BaseStylePairs As New List(Of StyleNamePair)
        Public ReadOnly Property ThemeStyle As New TreeThemeStyle
        Public ReadOnly Property HelpTextControl As New TreeTextControl
        Public ReadOnly Property ToolTipControl As New TreeTextControl
        Public Property AutoAdjustMultiLineHeight As Boolean
        Public Property BeforeTouchSize As Size
        Public Property BackgroundColor As BrushInfo
        Public Property ColumnsHeaderBackground As BrushInfo
        Public Property NodeHoverColor As Color
        Public Property ShowOptionButtons As Boolean
        Public Property ShowLines As Boolean
        Public Property ShowRootLines As Boolean
        Public Property LeftImageList As ImageList
        ''' <summary>The images that RightImageIndices of nodes and sub-items point into.</summary>
        Public Property RightImageList As ImageList

        Public Property ShowCheckBoxes As Boolean
            Get
                Return _showCheckBoxes
            End Get
            Set(ByVal value As Boolean)
                _showCheckBoxes = value
                Invalidate()
            End Set
        End Property

        Public Property HeaderHeight As Integer
            Get
                Return _headerHeight
            End Get
            Set(ByVal value As Integer)
                _headerHeight = value
                NodesChanged()
            End Set
        End Property

        Public Property SelectedNode As TreeNodeAdv
            Get
                Return _selected
            End Get
            Set(ByVal value As TreeNodeAdv)
                _selected = value
                _scrollToSelected = True
                Invalidate()
            End Set
        End Property

        Public Sub BeginUpdate()
            _updateCount += 1
        End Sub

        Public Sub EndUpdate()
            If _updateCount > 0 Then _updateCount -= 1
            If _updateCount = 0 Then Invalidate()
        End Sub

        Public Sub CollapseAll()
            CollapseUnder(_root)
        End Sub

        Private Sub CollapseUnder(ByVal parent As TreeNodeAdv)
            For Each n As TreeNodeAdv In parent.Nodes
                CollapseUnder(n)
                n.Expanded = False
            Next
        End Sub

        ''' <summary>The node whose row is at this client point, or Nothing.</summary>
        Public Function GetNodeAtPoint(ByVal pt As Point) As TreeNodeAdv
            Dim r As Row = RowAt(pt.Y)
            Return If(r Is Nothing, Nothing, r.Node)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Function RaiseBeforeExpand(ByVal node As TreeNodeAdv) As Boolean
            Dim e As New TreeViewAdvCancelableNodeEventArgs(node)
            RaiseEvent BeforeExpand(Me, e)
            Return Not e.Cancel
        End Function

        Friend Sub RaiseAfterCheck(ByVal node As TreeNodeAdv)
            RaiseEvent AfterCheck(Me, New TreeNodeAdvEventArgs(node))
        End Sub

        Friend Sub NodesChanged()
            _layoutDirty = True
            If _updateCount = 0 Then Invalidate()
        End Sub

        ' ---- layout ----

        Private ReadOnly Property DefaultRowHeight As Integer
            Get
                Return Math.Max(Font.Height + 6, 20)
            End Get
        End Property

        Private Function ColumnWidth(ByVal i As Integer) As Integer
            If Columns.Count = 0 Then Return Math.Max(ClientSize.Width, 200)
            Return Math.Max(Columns(i).Width, 0)
        End Function

        Private Function TotalWidth() As Integer
            If Columns.Count = 0 Then Return ColumnWidth(0)
            Return Columns.Sum(Function(c) Math.Max(c.Width, 0))
        End Function

        Private Sub EnsureLayout()
            If Not _layoutDirty Then Return
            _layoutDirty = False
            _rows.Clear()
            Dim y As Integer = 0
            AddRows(_root, 0, y)
            Dim size As New Size(TotalWidth(), y + _headerHeight)
            If AutoScrollMinSize <> size Then AutoScrollMinSize = size
        End Sub

        Private Sub AddRows(ByVal parent As TreeNodeAdv, ByVal depth As Integer, ByRef y As Integer)
            For Each n As TreeNodeAdv In parent.Nodes
                Dim h As Integer = If(n.Height > 0, n.Height, DefaultRowHeight)
                _rows.Add(New Row With {.Node = n, .Top = y, .Height = h, .Depth = depth})
                y += h
                If n.Expanded Then AddRows(n, depth + 1, y)
            Next
        End Sub

        Private Function RowAt(ByVal clientY As Integer) As Row
            EnsureLayout()
            If clientY < _headerHeight Then Return Nothing
            Dim y As Integer = clientY - _headerHeight - AutoScrollPosition.Y
            For Each r As Row In _rows
                If y >= r.Top AndAlso y < r.Top + r.Height Then Return r
            Next
            Return Nothing
        End Function

        Private Sub ScrollSelectedIntoView()
            _scrollToSelected = False
            Dim r As Row = _rows.Find(Function(x) x.Node Is _selected)
            If r Is Nothing Then Return
            Dim viewTop As Integer = -AutoScrollPosition.Y
            Dim viewHeight As Integer = ClientSize.Height - _headerHeight
            If r.Top < viewTop OrElse r.Top + r.Height > viewTop + viewHeight Then
                AutoScrollPosition = New Point(-AutoScrollPosition.X, Math.Max(0, r.Top - viewHeight \ 2))
            End If
        End Sub

        ' ---- mouse ----

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If CanFocus Then Focus()
            If e.Button = MouseButtons.Left Then
                Dim r As Row = RowAt(e.Y)
                If r IsNot Nothing Then
                    Dim x As Integer = e.X - AutoScrollPosition.X - r.Depth * Indent
                    If x >= 0 AndAlso x < Indent AndAlso HasBox(r.Node) Then
                        r.Node.Expanded = Not r.Node.Expanded
                    ElseIf _showCheckBoxes AndAlso x >= Indent AndAlso x < Indent + CheckSize + 3 Then
                        r.Node.Checked = Not r.Node.Checked
                    End If
                    SelectedNode = r.Node
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            Dim r As Row = RowAt(e.Y)
            Dim x As Integer = e.X - AutoScrollPosition.X - If(r Is Nothing, 0, r.Depth * Indent)
            If r IsNot Nothing AndAlso e.Button = MouseButtons.Left AndAlso x >= Indent + If(_showCheckBoxes, CheckSize + 3, 0) Then
                r.Node.Expanded = Not r.Node.Expanded
            End If
            MyBase.OnMouseDoubleClick(e)
        End Sub

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Invalidate()
        End Sub

        ' ---- painting ----

        Private Shared Function HasBox(ByVal n As TreeNodeAdv) As Boolean
            Return n.Nodes.Count > 0 OrElse n.ShowPlusMinus
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            EnsureLayout()
            If _scrollToSelected Then ScrollSelectedIntoView()
            Dim g As Graphics = e.Graphics
            Dim client As Rectangle = ClientRectangle
            If BackgroundColor IsNot Nothing Then BackgroundColor.Fill(g, client) Else g.Clear(BackColor)
            Dim ox As Integer = AutoScrollPosition.X
            Dim oy As Integer = AutoScrollPosition.Y
            For Each r As Row In _rows
                Dim top As Integer = _headerHeight + r.Top + oy
                If top + r.Height < _headerHeight Then Continue For
                If top > client.Height Then Exit For
                PaintRow(g, r, top, ox)
            Next
            PaintHeader(g, ox)
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintHeader(ByVal g As Graphics, ByVal ox As Integer)
            Dim full As New Rectangle(0, 0, ClientSize.Width, _headerHeight)
            If ColumnsHeaderBackground IsNot Nothing Then ColumnsHeaderBackground.Fill(g, full) Else g.FillRectangle(SystemBrushes.Control, full)
            Dim x As Integer = ox
            For i As Integer = 0 To Columns.Count - 1
                Dim col As TreeColumnAdv = Columns(i)
                Dim rect As New Rectangle(x, 0, ColumnWidth(i), _headerHeight)
                If col.Background IsNot Nothing Then col.Background.Fill(g, rect)
                g.DrawRectangle(SystemPens.ControlDark, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
                TextRenderer.DrawText(g, col.Text, Font, Rectangle.Inflate(rect, -3, 0), ForeColor,
                                      AlignFlags(col.HorizontalAlignment) Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
                x += rect.Width
            Next
        End Sub

        Private Sub PaintRow(ByVal g As Graphics, ByVal r As Row, ByVal top As Integer, ByVal ox As Integer)
            Dim n As TreeNodeAdv = r.Node
            Dim rowRect As New Rectangle(ox, top, Math.Max(TotalWidth(), ClientSize.Width), r.Height)
            If n.NodeStyle.Background IsNot Nothing Then
                n.NodeStyle.Background.Fill(g, rowRect)
            ElseIf n Is _selected Then
                Using b As New SolidBrush(Color.FromArgb(70, SystemColors.Highlight))
                    g.FillRectangle(b, rowRect)
                End Using
            End If
            If n Is _selected Then
                Using p As New Pen(SystemColors.Highlight)
                    g.DrawRectangle(p, rowRect.X, rowRect.Y, rowRect.Width - 1, rowRect.Height - 1)
                End Using
            End If
            Dim midY As Integer = top + r.Height \ 2

            ' column 0: the node itself
            Dim col0Right As Integer = ox + ColumnWidth(0)
            Dim x As Integer = ox + r.Depth * Indent
            If HasBox(n) Then
                Dim box As New Rectangle(x + 3, midY - BoxSize \ 2, BoxSize - 1, BoxSize - 1)
                g.FillRectangle(SystemBrushes.Window, box)
                g.DrawRectangle(SystemPens.ControlDarkDark, box)
                g.DrawLine(SystemPens.ControlText, box.X + 2, midY, box.Right - 2, midY)
                If Not n.Expanded Then g.DrawLine(SystemPens.ControlText, box.X + BoxSize \ 2 - 1, box.Y + 2, box.X + BoxSize \ 2 - 1, box.Bottom - 2)
            End If
            x += Indent
            If _showCheckBoxes Then
                ControlPaint.DrawCheckBox(g, x, midY - CheckSize \ 2, CheckSize, CheckSize,
                                          If(n.Checked, ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
                x += CheckSize + 3
            End If
            x += DrawImage(g, If(n.Expanded, n.OpenImage, n.ClosedImage), x, top, r.Height)
            x += DrawImage(g, n.LeftImage, x, top, r.Height)
            Dim textRight As Integer = DrawRightImages(g, n.RightImage, n.RightImageIndices, col0Right, top, r.Height)
            DrawCellText(g, n.Text, New Rectangle(x, top, textRight - x, r.Height), StringAlignment.Near)

            ' the other columns: sub-items in order
            Dim cx As Integer = col0Right
            For i As Integer = 1 To Columns.Count - 1
                Dim w As Integer = ColumnWidth(i)
                If i - 1 < n.SubItems.Count Then
                    Dim s As TreeNodeAdvSubItem = n.SubItems(i - 1)
                    Dim right As Integer = DrawRightImages(g, s.RightImage, s.RightImageIndices, cx + w, top, r.Height)
                    DrawCellText(g, s.Text, New Rectangle(cx + 3, top, right - cx - 3, r.Height), s.Alignment)
                End If
                g.DrawLine(SystemPens.ControlLight, cx, top, cx, top + r.Height - 1)
                cx += w
            Next
        End Sub

        Private Sub DrawCellText(ByVal g As Graphics, ByVal text As String, ByVal rect As Rectangle, ByVal align As StringAlignment)
            If rect.Width <= 0 OrElse String.IsNullOrEmpty(text) Then Return
            TextRenderer.DrawText(g, text, Font, rect, ForeColor,
                                  AlignFlags(align) Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
        End Sub

        Private Shared Function AlignFlags(ByVal align As StringAlignment) As TextFormatFlags
            Select Case align
                Case StringAlignment.Center : Return TextFormatFlags.HorizontalCenter
                Case StringAlignment.Far : Return TextFormatFlags.Right
                Case Else : Return TextFormatFlags.Left
            End Select
        End Function

        ''' <summary>Draws an image scaled to the row, returns the width used (0 for none).</summary>
        Private Shared Function DrawImage(ByVal g As Graphics, ByVal img As Image, ByVal x As Integer, ByVal top As Integer, ByVal rowHeight As Integer) As Integer
            If img Is Nothing Then Return 0
            Dim h As Integer = Math.Min(img.Height, rowHeight - 4)
            If h <= 0 Then Return 0
            Dim w As Integer = CInt(img.Width * h / img.Height)
            g.DrawImage(img, New Rectangle(x, top + (rowHeight - h) \ 2, w, h))
            Return w + 3
        End Function

        ''' <summary>Draws the right images ending at 'right'; returns where they begin.</summary>
        Private Function DrawRightImages(ByVal g As Graphics, ByVal img As Image, ByVal indices As Integer(), ByVal right As Integer, ByVal top As Integer, ByVal rowHeight As Integer) As Integer
            Dim images As New List(Of Image)
            If img IsNot Nothing Then images.Add(img)
            If indices IsNot Nothing AndAlso RightImageList IsNot Nothing Then
                For Each i As Integer In indices
                    If i >= 0 AndAlso i < RightImageList.Images.Count Then images.Add(RightImageList.Images(i))
                Next
            End If
            Dim x As Integer = right - 2
            For Each im As Image In images
                Dim h As Integer = Math.Min(im.Height, rowHeight - 4)
                If h <= 0 Then Continue For
                Dim w As Integer = CInt(im.Width * h / im.Height)
                x -= w
                g.DrawImage(im, New Rectangle(x, top + (rowHeight - h) \ 2, w, h))
                x -= 2
            Next
            Return x
        End Function
    End Class

    Public Class TreeColumnAdvCollection
        Inherits NotifyList(Of TreeColumnAdv)
    End Class

End Namespace
