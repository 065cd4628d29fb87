' Stand-in for Syncfusion.Windows.Forms.Tools.MultiColumnTreeView (Syncfusion.Tools.Windows): the node,
' sub-item, column, style and event-argument types of the multi-column tree. Written from the callers:
' Level counts from 1 for the nodes in the tree's own Nodes; setting Expanded = True raises the
' tree's BeforeExpand (even for a node without children) and sets ExpandedOnce after it; setting
' Checked raises AfterCheck when the value changes. Checks do not cascade by themselves.
Imports Syncfusion.Drawing

Namespace Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

    Public Class TreeNodeAdv
        Private _parent As TreeNodeAdv
        Private _expanded As Boolean
        Private _checked As Boolean
        Private _text As String = ""
        Friend OwnerTree As MultiColumnTreeView

        Public Sub New()
            Nodes = New TreeNodeAdvCollection(Me)
        End Sub

        Public Sub New(ByVal text As String)
            Me.New()
            _text = text
        End Sub

        Public ReadOnly Property Nodes As TreeNodeAdvCollection
        Public ReadOnly Property SubItems As New List(Of TreeNodeAdvSubItem)
        Public ReadOnly Property NodeStyle As New TreeNodeAdvStyleInfo
        Public Property Tag As Object
        Public Property ExpandedOnce As Boolean
        ''' <summary>Shows the plus/minus box even while the node has no children yet.</summary>
        Public Property ShowPlusMinus As Boolean
        ''' <summary>Row height in pixels; 0 uses the tree's default.</summary>
        Public Property Height As Integer
        Public Property LeftImage As Image
        Public Property OpenImage As Image
        Public Property ClosedImage As Image
        Public Property RightImage As Image
        ''' <summary>Indices into the tree's RightImageList.</summary>
        Public Property RightImageIndices As Integer()

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(ByVal value As String)
                _text = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property Parent As TreeNodeAdv
            Get
                Return _parent
            End Get
        End Property

        ''' <summary>The tree's hidden root is level 0, so nodes in the tree's Nodes are level 1.</summary>
        Public ReadOnly Property Level As Integer
            Get
                If _parent Is Nothing Then Return 0
                Return _parent.Level + 1
            End Get
        End Property

        Public Property Checked As Boolean
            Get
                Return _checked
            End Get
            Set(ByVal value As Boolean)
                If value = _checked Then Return
                _checked = value
                Dim tree As MultiColumnTreeView = TreeView
                If tree IsNot Nothing Then tree.RaiseAfterCheck(Me)
                Changed()
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(ByVal value As Boolean)
                If value = _expanded Then Return
                If value Then
                    Dim tree As MultiColumnTreeView = TreeView
                    If tree IsNot Nothing AndAlso Not tree.RaiseBeforeExpand(Me) Then Return
                    _expanded = True
                    ExpandedOnce = True
                Else
                    _expanded = False
                End If
                Changed()
            End Set
        End Property

        Public Sub Expand()
            Expanded = True
        End Sub

        ''' <summary>The tree this node is in, or Nothing.</summary>
        Friend ReadOnly Property TreeView As MultiColumnTreeView
            Get
                Dim n As TreeNodeAdv = Me
                While n._parent IsNot Nothing
                    n = n._parent
                End While
                Return n.OwnerTree
            End Get
        End Property

        Friend Sub SetParent(ByVal parent As TreeNodeAdv)
            _parent = parent
        End Sub

        Friend Sub Changed()
            Dim tree As MultiColumnTreeView = TreeView
            If tree IsNot Nothing Then tree.NodesChanged()
        End Sub
    End Class

    Public Class TreeNodeAdvCollection
        Inherits NotifyList(Of TreeNodeAdv)

        Private ReadOnly _owner As TreeNodeAdv

        Friend Sub New(ByVal owner As TreeNodeAdv)
            _owner = owner
            Changed = AddressOf owner.Changed
        End Sub

        Protected Overrides Sub Attach(ByVal item As TreeNodeAdv)
            item.SetParent(_owner)
        End Sub

        Protected Overrides Sub Detach(ByVal item As TreeNodeAdv)
            If item.Parent Is _owner Then item.SetParent(Nothing)
        End Sub
    End Class

    Public Class TreeNodeAdvSubItem
        Public Property Text As String = ""
        Public Property HelpText As String
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property RightImage As Image
        Public Property RightImageIndices As Integer()
    End Class

    Public Class TreeColumnAdv
        Public Property Text As String = ""
        Public Property Width As Integer = 100
        Public Property HelpText As String
        Public Property Highlighted As Boolean
        Public Property Background As BrushInfo
        Public Property AreaBackground As BrushInfo
        Public Property BorderStyle As BorderStyle
        Public Property Border3DStyle As Border3DStyle
        Public Property HorizontalAlignment As StringAlignment = StringAlignment.Near
    End Class

    Public Class TreeNodeAdvStyleInfo
        Public Property Background As BrushInfo
        Public Property CheckBoxTickThickness As Integer
        Public Property CheckColor As Color
        Public Property DisabledCheckColor As Color
        Public Property DisabledOptionButtonColor As Color
        Public Property HoverCheckColor As Color
        Public Property HoverOptionButtonColor As Color
        Public Property IntermediateCheckColor As Color
        Public Property IntermediateDisabledCheckColor As Color
        Public Property IntermediateHoverCheckColor As Color
        Public Property OptionButtonColor As Color
        Public Property SelectedOptionButtonColor As Color
        Public Property ShowOptionButton As Boolean
    End Class

    Public Class TreeNodeAdvSubItemStyleInfo
    End Class

    Public Class TreeColumnAdvStyleInfo
    End Class

    Public Class StyleNamePair
        Public Sub New(ByVal name As String, ByVal style As Object)
            Me.Name = name
            Me.Style = style
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Style As Object
    End Class

    ''' <summary>The tree's ThemeStyle (kept only).</summary>
    Public Class TreeThemeStyle
        Public ReadOnly Property TreeNodeAdvStyle As New TreeNodeAdvStyleInfo
    End Class

    ''' <summary>The tree's HelpTextControl and ToolTipControl (kept only).</summary>
    Public Class TreeTextControl
        Inherits Label

        Public Property BaseThemeName As String
    End Class

    Public Class TreeNodeAdvEventArgs
        Inherits EventArgs

        Public Sub New(ByVal node As TreeNodeAdv)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As TreeNodeAdv
    End Class

    Public Class TreeViewAdvCancelableNodeEventArgs
        Inherits CancelEventArgs

        Public Sub New(ByVal node As TreeNodeAdv)
            Me.Node = node
        End Sub

        Public ReadOnly Property Node As TreeNodeAdv
    End Class

End Namespace
