' Stand-in for Syncfusion grid types (Syncfusion.Grid.Windows, Syncfusion.Grid.Grouping.Windows,
' Syncfusion.Grouping.Base, Syncfusion.GridHelperClasses.Windows): the style, descriptor and option
' classes that the gap-analysis form sets on its GridGroupingControl. GridGroupingControl.vb draws
' with them.
Imports Syncfusion.Drawing

Namespace Syncfusion.Grouping

    Public Enum SummaryType
        DoubleAggregate
    End Enum

End Namespace

Namespace Syncfusion.Windows.Forms.Grid

    Public Enum GridHorizontalAlignment
        Left
        Center
        Right
    End Enum

    Public Enum GridBorderStyle
        None
        Solid
    End Enum

    Public Class GridBorder
        Public Sub New(ByVal style As GridBorderStyle, ByVal color As Color)
            Me.Style = style
            Me.Color = color
        End Sub

        Public ReadOnly Property Style As GridBorderStyle
        Public ReadOnly Property Color As Color
    End Class

    Public Class GridFontInfo
        Public Property Facename As String
    End Class

    ''' <summary>Cell style settings; a setting left unset does not override the grid's default.</summary>
    Public Class GridStyleInfo
        Public ReadOnly Property Font As New GridFontInfo
        Public Property TextColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property Interior As BrushInfo
        Public Property HorizontalAlignment As GridHorizontalAlignment? = Nothing
        Public Property Format As String
    End Class

End Namespace

Namespace Syncfusion.Windows.Forms.Grid.Grouping

    Public Class GridAppearance
        Public ReadOnly Property AnyCell As New GridStyleInfo
        Public ReadOnly Property AlternateRecordFieldCell As New GridStyleInfo
        Public ReadOnly Property AnySummaryCell As New GridStyleInfo
    End Class

    Public Class GridGroupOptions
        Public Property ShowAddNewRecordBeforeDetails As Boolean = True
        Public Property ShowCaption As Boolean = True
    End Class

    Public Class GridTableOptions
        Public Property GridLineBorder As GridBorder
    End Class

    Public Class GridColumnDescriptor
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
        ''' <summary>Lets a wired GridOffice2007Filter filter on this column.</summary>
        Public Property AllowFilter As Boolean
        Public ReadOnly Property Appearance As New GridAppearance
    End Class

    Public Class GridColumnDescriptorCollection
        Friend ReadOnly List As New List(Of GridColumnDescriptor)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As GridColumnDescriptor
            Get
                Return List(index)
            End Get
        End Property

        Public Function GetEnumerator() As GridColumnDescriptorCollectionEnumerator
            Return New GridColumnDescriptorCollectionEnumerator(List)
        End Function
    End Class

    Public Class GridColumnDescriptorCollectionEnumerator
        Private ReadOnly _list As List(Of GridColumnDescriptor)
        Private _index As Integer = -1

        Friend Sub New(ByVal list As List(Of GridColumnDescriptor))
            _list = list
        End Sub

        Public Function MoveNext() As Boolean
            _index += 1
            Return _index < _list.Count
        End Function

        Public ReadOnly Property Current As GridColumnDescriptor
            Get
                Return _list(_index)
            End Get
        End Property

        Public Sub Reset()
            _index = -1
        End Sub
    End Class

    Public Class GridSortColumnDescriptor
        Public Sub New(ByVal name As String, ByVal direction As ListSortDirection)
            Me.Name = name
            SortDirection = direction
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property SortDirection As ListSortDirection
    End Class

    ''' <summary>The grouped columns, outermost group first.</summary>
    Public Class GridSortColumnDescriptorCollection
        Inherits NotifyList(Of GridSortColumnDescriptor)

        Public Overloads Sub Add(ByVal name As String, ByVal direction As ListSortDirection)
            Add(New GridSortColumnDescriptor(name, direction))
        End Sub
    End Class

    ''' <summary>
    ''' One summary cell: aggregates DataMember and shows it through Format, where {Sum}, {Average},
    ''' {Minimum}, {Maximum} and {Count} (each with an optional ":format") are replaced.
    ''' </summary>
    Public Class GridSummaryColumnDescriptor
        Public Sub New(ByVal name As String, ByVal type As Syncfusion.Grouping.SummaryType, ByVal dataMember As String, ByVal format As String)
            Me.Name = name
            SummaryType = type
            Me.DataMember = dataMember
            Me.Format = format
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property SummaryType As Syncfusion.Grouping.SummaryType
        Public ReadOnly Property DataMember As String
        Public ReadOnly Property Format As String
        Public ReadOnly Property Appearance As New GridAppearance
    End Class

    Public Class GridSummaryRowDescriptor
        Public ReadOnly Property SummaryColumns As New NotifyList(Of GridSummaryColumnDescriptor)
        Public ReadOnly Property Appearance As New GridAppearance
    End Class

    Public Class GridSummaryRowDescriptorCollection
        Inherits NotifyList(Of GridSummaryRowDescriptor)
    End Class

    Public Class GridTableDescriptor
        Public ReadOnly Property Columns As New GridColumnDescriptorCollection
        Public ReadOnly Property GroupedColumns As New GridSortColumnDescriptorCollection
        Public ReadOnly Property SummaryRows As New GridSummaryRowDescriptorCollection
    End Class

    ''' <summary>Expand/collapse over the grid's groups.</summary>
    Public Class GridTable
        Private ReadOnly _grid As GridGroupingControl

        Friend Sub New(ByVal grid As GridGroupingControl)
            _grid = grid
        End Sub

        ''' <summary>Opens every group, so every record shows.</summary>
        Public Sub ExpandAllRecords()
            _grid.SetExpanded(-1, True)
        End Sub

        ''' <summary>Closes the innermost groups, which hides the records under their captions.</summary>
        Public Sub CollapseAllRecords()
            _grid.SetExpanded(_grid.TableDescriptor.GroupedColumns.Count - 1, False)
        End Sub

        Public Sub CollapseAllGroups()
            _grid.SetExpanded(-1, False)
        End Sub
    End Class

End Namespace

Namespace Syncfusion.GridHelperClasses

    ''' <summary>WireGrid turns on the column filter: a click on the header of a column with
    ''' AllowFilter offers its values, and picking one shows only the records with it.</summary>
    Public Class GridOffice2007Filter
        Public Sub WireGrid(ByVal grid As Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl)
            grid.FilterWired = True
        End Sub
    End Class

End Namespace
