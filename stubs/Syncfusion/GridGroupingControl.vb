' Stand-in for Syncfusion.Windows.Forms.Grid.Grouping.GridGroupingControl (Syncfusion.Grid.Grouping.Windows):
' a read-only DataGridView that shows the DataSource's records, grouped by TableDescriptor.GroupedColumns
' (outermost first, each sorted in its direction) under caption rows that a click opens or closes,
' with the summary rows of TableDescriptor.SummaryRows under each open group and under the table.
' Column formats and alignments come from the column descriptors; the column filter comes from a
' wired GridOffice2007Filter. Groups start closed.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Syncfusion.Windows.Forms.Grid

Namespace Syncfusion.Windows.Forms.Grid.Grouping

    Public Class GridGroupingControl
        Inherits Control
        Implements ISupportInitialize

        Private Enum RowKind
            Record
            Caption
            Summary
        End Enum

        Private Class DisplayRow
            Public Kind As RowKind
            Public Record As DataRowView
            Public Key As String
            Public Caption As String
            Public Depth As Integer
            Public Expanded As Boolean
            Public Summary As GridSummaryRowDescriptor
            Public Values As Dictionary(Of String, String)
            Public Alternate As Boolean
        End Class

        Private ReadOnly _grid As New DataGridView()
        Private ReadOnly _display As New List(Of DisplayRow)
        Private ReadOnly _expanded As New HashSet(Of String)
        Private ReadOnly _groupKeys As New List(Of KeyValuePair(Of String, Integer))
        Private ReadOnly _filters As New Dictionary(Of String, String)
        Private _view As DataView
        Private _dataSource As Object
        Private _initializing As Boolean
        Private _filterWired As Boolean

        Public Sub New()
            With _grid
                .Dock = DockStyle.Fill
                .ReadOnly = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .RowHeadersVisible = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .BackgroundColor = SystemColors.Window
            End With
            AddHandler _grid.CellFormatting, AddressOf Grid_CellFormatting
            AddHandler _grid.RowPostPaint, AddressOf Grid_RowPostPaint
            AddHandler _grid.CellMouseClick, AddressOf Grid_CellMouseClick
            AddHandler _grid.ColumnHeaderMouseClick, AddressOf Grid_ColumnHeaderMouseClick
            Controls.Add(_grid)
            Table = New GridTable(Me)
            TableDescriptor.GroupedColumns.Changed = AddressOf Rebuild
            TableDescriptor.SummaryRows.Changed = AddressOf Rebuild
        End Sub

        Public ReadOnly Property Table As GridTable
        Public ReadOnly Property TableDescriptor As New GridTableDescriptor
        Public ReadOnly Property Appearance As New GridAppearance
        Public ReadOnly Property ChildGroupOptions As New GridGroupOptions
        Public ReadOnly Property NestedTableGroupOptions As New GridGroupOptions
        Public ReadOnly Property TopLevelGroupOptions As New GridGroupOptions
        Public ReadOnly Property TableOptions As New GridTableOptions
        Public Property FreezeCaption As Boolean
        Public Property GridVisualStyles As Syncfusion.Windows.Forms.GridVisualStyles
        Public Property ShowGroupDropArea As Boolean
        ''' <summary>Numbers are formatted with the invariant culture when set.</summary>
        Public Property UseInvariantCulture As Boolean
        Public Property VersionInfo As String

        ''' <summary>A DataTable, DataView or DataSet (its first table); Nothing clears the grid.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                _view = Nothing
                If TypeOf value Is DataView Then
                    _view = CType(value, DataView)
                ElseIf TypeOf value Is DataTable Then
                    _view = CType(value, DataTable).DefaultView
                ElseIf TypeOf value Is DataSet AndAlso CType(value, DataSet).Tables.Count > 0 Then
                    _view = CType(value, DataSet).Tables(0).DefaultView
                End If
                TableDescriptor.Columns.List.Clear()
                If _view IsNot Nothing Then
                    For Each c As DataColumn In _view.Table.Columns
                        TableDescriptor.Columns.List.Add(New GridColumnDescriptor(c.ColumnName))
                    Next
                End If
                _filters.Clear()
                _expanded.Clear()
                Rebuild()
            End Set
        End Property

        Friend Property FilterWired As Boolean
            Get
                Return _filterWired
            End Get
            Set(ByVal value As Boolean)
                _filterWired = value
                Rebuild()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            Rebuild()
        End Sub

        ''' <summary>Opens or closes the groups at one depth (-1: all depths).</summary>
        Friend Sub SetExpanded(ByVal depth As Integer, ByVal expand As Boolean)
            For Each k As KeyValuePair(Of String, Integer) In _groupKeys
                If depth >= 0 AndAlso k.Value <> depth Then Continue For
                If expand Then _expanded.Add(k.Key) Else _expanded.Remove(k.Key)
            Next
            Rebuild()
        End Sub

        Private ReadOnly Property Culture As CultureInfo
            Get
                Return If(UseInvariantCulture, CultureInfo.InvariantCulture, CultureInfo.CurrentCulture)
            End Get
        End Property

        ' ---- building the rows ----

        Private Function FilteredRecords(ByVal skipColumn As String) As List(Of DataRowView)
            Dim result As New List(Of DataRowView)
            If _view Is Nothing Then Return result
            For Each drv As DataRowView In _view
                Dim keep As Boolean = True
                For Each f As KeyValuePair(Of String, String) In _filters
                    If f.Key <> skipColumn AndAlso Convert.ToString(drv(f.Key), Culture) <> f.Value Then keep = False : Exit For
                Next
                If keep Then result.Add(drv)
            Next
            Return result
        End Function

        Friend Sub Rebuild()
            If _initializing Then Return
            Dim firstRow As Integer = If(_grid.RowCount > 0, Math.Max(_grid.FirstDisplayedScrollingRowIndex, 0), 0)
            _display.Clear()
            _groupKeys.Clear()
            Dim records As List(Of DataRowView) = FilteredRecords(Nothing)
            Dim alternate As Boolean = False
            AddLevel(records, 0, "", True, alternate)
            AddSummaries(records, 0)

            _grid.SuspendLayout()
            _grid.Rows.Clear()
            _grid.Columns.Clear()
            If Appearance.AnyCell.Font.Facename IsNot Nothing Then _grid.DefaultCellStyle.Font = New Font(Appearance.AnyCell.Font.Facename, Font.Size)
            If Not Appearance.AnyCell.TextColor.IsEmpty Then _grid.DefaultCellStyle.ForeColor = Appearance.AnyCell.TextColor
            Using bold As New Font(_grid.Font, FontStyle.Bold)
                For Each col As GridColumnDescriptor In TableDescriptor.Columns.List
                    Dim header As String = col.Name & If(_filters.ContainsKey(col.Name), " (" & _filters(col.Name) & ")", "")
                    Dim i As Integer = _grid.Columns.Add(col.Name, header)
                    _grid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    ' wide enough for the header and the first rows' texts
                    Dim w As Integer = TextRenderer.MeasureText(header, _grid.Font).Width
                    For Each d As DisplayRow In _display.Take(300)
                        Dim text As String = Nothing
                        If d.Kind = RowKind.Record Then
                            text = FormatValue(d.Record(col.Name), col.Appearance.AnyCell.Format)
                        ElseIf d.Kind = RowKind.Summary Then
                            d.Values.TryGetValue(col.Name, text)
                        End If
                        If Not String.IsNullOrEmpty(text) Then w = Math.Max(w, TextRenderer.MeasureText(text, bold).Width)
                    Next
                    _grid.Columns(i).Width = Math.Min(Math.Max(60, w + 16), 400)
                Next
            End Using
            For Each d As DisplayRow In _display
                Dim values(_grid.Columns.Count - 1) As Object
                For i As Integer = 0 To values.Length - 1
                    Dim name As String = TableDescriptor.Columns(i).Name
                    If d.Kind = RowKind.Record Then
                        values(i) = d.Record(name)
                    ElseIf d.Kind = RowKind.Summary AndAlso d.Values.ContainsKey(name) Then
                        values(i) = d.Values(name)
                    End If
                Next
                _grid.Rows(_grid.Rows.Add(values)).Tag = d
            Next
            _grid.ResumeLayout()
            If _grid.RowCount > 0 Then _grid.FirstDisplayedScrollingRowIndex = Math.Min(firstRow, _grid.RowCount - 1)
        End Sub

        ''' <summary>Adds the groups of one level (or the records, below the last grouped column).</summary>
        Private Sub AddLevel(ByVal records As List(Of DataRowView), ByVal depth As Integer, ByVal parentKey As String, ByVal visible As Boolean, ByRef alternate As Boolean)
            If depth >= TableDescriptor.GroupedColumns.Count Then
                If Not visible Then Return
                For Each drv As DataRowView In records
                    _display.Add(New DisplayRow With {.Kind = RowKind.Record, .Record = drv, .Depth = depth, .Alternate = alternate})
                    alternate = Not alternate
                Next
                Return
            End If
            Dim sortCol As GridSortColumnDescriptor = TableDescriptor.GroupedColumns(depth)
            If _view Is Nothing OrElse Not _view.Table.Columns.Contains(sortCol.Name) Then
                AddLevel(records, depth + 1, parentKey, visible, alternate)
                Return
            End If
            Dim groups As New List(Of List(Of DataRowView))
            Dim byText As New Dictionary(Of String, List(Of DataRowView))
            For Each drv As DataRowView In records
                Dim text As String = Convert.ToString(drv(sortCol.Name), Culture)
                Dim members As List(Of DataRowView) = Nothing
                If Not byText.TryGetValue(text, members) Then
                    members = New List(Of DataRowView)
                    byText.Add(text, members)
                    groups.Add(members)
                End If
                members.Add(drv)
            Next
            Dim sign As Integer = If(sortCol.SortDirection = ListSortDirection.Descending, -1, 1)
            groups.Sort(Function(a, b) sign * CompareValues(a(0)(sortCol.Name), b(0)(sortCol.Name)))
            For Each members As List(Of DataRowView) In groups
                Dim text As String = Convert.ToString(members(0)(sortCol.Name), Culture)
                Dim key As String = parentKey & "|" & sortCol.Name & "=" & text
                _groupKeys.Add(New KeyValuePair(Of String, Integer)(key, depth))
                Dim open As Boolean = _expanded.Contains(key)
                If visible Then
                    _display.Add(New DisplayRow With {.Kind = RowKind.Caption, .Key = key, .Depth = depth, .Expanded = open,
                                                      .Caption = sortCol.Name & ": " & text & " - " & members.Count & " Items"})
                End If
                AddLevel(members, depth + 1, key, visible AndAlso open, alternate)
                If visible AndAlso open Then AddSummaries(members, depth + 1)
            Next
        End Sub

        Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
            Dim aNull As Boolean = a Is Nothing OrElse IsDBNull(a)
            Dim bNull As Boolean = b Is Nothing OrElse IsDBNull(b)
            If aNull OrElse bNull Then Return If(aNull, 0, 1) - If(bNull, 0, 1)
            Try
                Return System.Collections.Comparer.Default.Compare(a, b)
            Catch ex As ArgumentException
                Return String.CompareOrdinal(a.ToString(), b.ToString())
            End Try
        End Function

        Private Sub AddSummaries(ByVal records As List(Of DataRowView), ByVal depth As Integer)
            For Each sr As GridSummaryRowDescriptor In TableDescriptor.SummaryRows
                Dim values As New Dictionary(Of String, String)
                For Each sc As GridSummaryColumnDescriptor In sr.SummaryColumns
                    If _view IsNot Nothing AndAlso _view.Table.Columns.Contains(sc.DataMember) Then
                        values(_view.Table.Columns(sc.DataMember).ColumnName) = SummaryText(sc, records)
                    End If
                Next
                _display.Add(New DisplayRow With {.Kind = RowKind.Summary, .Summary = sr, .Values = values, .Depth = depth})
            Next
        End Sub

        Private Function SummaryText(ByVal sc As GridSummaryColumnDescriptor, ByVal records As List(Of DataRowView)) As String
            Dim count As Integer = 0
            Dim sum As Double = 0, min As Double = 0, max As Double = 0
            For Each drv As DataRowView In records
                Dim v As Object = drv(sc.DataMember)
                If v Is Nothing OrElse IsDBNull(v) Then Continue For
                Dim d As Double
                If Not Double.TryParse(Convert.ToString(v, CultureInfo.InvariantCulture), NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Continue For
                If count = 0 OrElse d < min Then min = d
                If count = 0 OrElse d > max Then max = d
                sum += d
                count += 1
            Next
            Dim avg As Double = If(count > 0, sum / count, 0)
            Return Regex.Replace(If(sc.Format, "{Sum}"), "\{(\w+)(?::([^}]*))?\}",
                Function(m As Match) As String
                    Dim value As IFormattable
                    Select Case m.Groups(1).Value.ToLowerInvariant()
                        Case "sum" : value = sum
                        Case "average" : value = avg
                        Case "minimum" : value = min
                        Case "maximum" : value = max
                        Case "count" : value = count
                        Case Else : Return m.Value
                    End Select
                    Return value.ToString(If(m.Groups(2).Success, m.Groups(2).Value, Nothing), Culture)
                End Function)
        End Function

        ' ---- showing the rows ----

        ''' <summary>A record value as shown: numbers and dates through the column's Format.</summary>
        Private Function FormatValue(ByVal value As Object, ByVal format As String) As String
            Dim f As IFormattable = TryCast(value, IFormattable)
            If f IsNot Nothing AndAlso Not String.IsNullOrEmpty(format) Then Return f.ToString(format, Culture)
            Return Convert.ToString(value, Culture)
        End Function

        Private Function RowOf(ByVal index As Integer) As DisplayRow
            If index < 0 OrElse index >= _grid.RowCount Then Return Nothing
            Return TryCast(_grid.Rows(index).Tag, DisplayRow)
        End Function

        Private Shared Function ToContent(ByVal a As GridHorizontalAlignment) As DataGridViewContentAlignment
            Select Case a
                Case GridHorizontalAlignment.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case GridHorizontalAlignment.Right : Return DataGridViewContentAlignment.MiddleRight
                Case Else : Return DataGridViewContentAlignment.MiddleLeft
            End Select
        End Function

        Private Sub Grid_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
            Dim d As DisplayRow = RowOf(e.RowIndex)
            If d Is Nothing OrElse e.ColumnIndex < 0 Then Return
            Dim col As GridColumnDescriptor = TableDescriptor.Columns(e.ColumnIndex)
            Dim style As GridStyleInfo = col.Appearance.AnyCell
            If style.HorizontalAlignment.HasValue Then e.CellStyle.Alignment = ToContent(style.HorizontalAlignment.Value)
            Select Case d.Kind
                Case RowKind.Record
                    If d.Alternate AndAlso Not Appearance.AlternateRecordFieldCell.BackColor.IsEmpty Then
                        e.CellStyle.BackColor = Appearance.AlternateRecordFieldCell.BackColor
                    End If
                    If TypeOf e.Value Is IFormattable AndAlso Not String.IsNullOrEmpty(style.Format) Then
                        e.Value = FormatValue(e.Value, style.Format)
                        e.FormattingApplied = True
                    End If
                Case RowKind.Summary
                    Dim interior As Syncfusion.Drawing.BrushInfo = d.Summary.Appearance.AnySummaryCell.Interior
                    e.CellStyle.BackColor = If(interior IsNot Nothing, interior.BackColor, SystemColors.Info)
                    e.CellStyle.Font = New Font(_grid.Font, FontStyle.Bold)
                    For Each sc As GridSummaryColumnDescriptor In d.Summary.SummaryColumns
                        If String.Equals(sc.DataMember, col.Name, StringComparison.OrdinalIgnoreCase) AndAlso sc.Appearance.AnyCell.HorizontalAlignment.HasValue Then
                            e.CellStyle.Alignment = ToContent(sc.Appearance.AnyCell.HorizontalAlignment.Value)
                        End If
                    Next
            End Select
        End Sub

        ''' <summary>A caption row is drawn across the whole row: box, column, value and count.</summary>
        Private Sub Grid_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
            Dim d As DisplayRow = RowOf(e.RowIndex)
            If d Is Nothing OrElse d.Kind <> RowKind.Caption Then Return
            Dim rect As Rectangle = e.RowBounds
            rect.Width = Math.Max(rect.Width, _grid.ClientSize.Width)
            e.Graphics.FillRectangle(SystemBrushes.ControlLight, rect)
            e.Graphics.DrawLine(SystemPens.ControlDark, rect.Left, rect.Bottom - 1, rect.Right, rect.Bottom - 1)
            Dim x As Integer = rect.X + 4 + d.Depth * 16
            Dim box As New Rectangle(x, rect.Y + (rect.Height - 9) \ 2, 8, 8)
            e.Graphics.FillRectangle(SystemBrushes.Window, box)
            e.Graphics.DrawRectangle(SystemPens.ControlDarkDark, box)
            e.Graphics.DrawLine(SystemPens.ControlText, box.X + 2, box.Y + 4, box.Right - 2, box.Y + 4)
            If Not d.Expanded Then e.Graphics.DrawLine(SystemPens.ControlText, box.X + 4, box.Y + 2, box.X + 4, box.Bottom - 2)
            Using f As New Font(_grid.Font, FontStyle.Bold)
                TextRenderer.DrawText(e.Graphics, d.Caption, f, New Rectangle(box.Right + 6, rect.Y, rect.Right - box.Right - 6, rect.Height),
                                      _grid.DefaultCellStyle.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End Using
        End Sub

        Private Sub Grid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            Dim d As DisplayRow = RowOf(e.RowIndex)
            If d Is Nothing OrElse d.Kind <> RowKind.Caption OrElse e.Button <> MouseButtons.Left Then Return
            If Not _expanded.Remove(d.Key) Then _expanded.Add(d.Key)
            Rebuild()
        End Sub

        ''' <summary>With the filter wired, a header click offers "(All)" and the column's values.</summary>
        Private Sub Grid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs)
            If Not _filterWired OrElse e.ColumnIndex < 0 Then Return
            Dim col As GridColumnDescriptor = TableDescriptor.Columns(e.ColumnIndex)
            If Not col.AllowFilter Then Return
            Dim values As New SortedSet(Of String)(StringComparer.CurrentCultureIgnoreCase)
            For Each drv As DataRowView In FilteredRecords(col.Name)
                values.Add(Convert.ToString(drv(col.Name), Culture))
            Next
            Dim menu As New ContextMenuStrip()
            menu.Items.Add("(All)", Nothing, Sub() SetFilter(col.Name, Nothing))
            For Each v As String In values
                Dim value As String = v
                Dim item As ToolStripItem = menu.Items.Add(If(value = "", "(Empty)", value), Nothing, Sub() SetFilter(col.Name, value))
                CType(item, ToolStripMenuItem).Checked = _filters.ContainsKey(col.Name) AndAlso _filters(col.Name) = value
            Next
            menu.Show(_grid, _grid.PointToClient(Cursor.Position))
        End Sub

        Private Sub SetFilter(ByVal column As String, ByVal value As String)
            If value Is Nothing Then _filters.Remove(column) Else _filters(column) = value
            Rebuild()
        End Sub
    End Class

End Namespace
