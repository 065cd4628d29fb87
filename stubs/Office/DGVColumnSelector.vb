' Stand-in for DGVColumnSelector.DataGridViewColumnSelector (an outside column chooser for a
' DataGridView), written from its one caller, OUTLET_REVIEW.Load.vb: New(DataGridView), MaxHeight,
' Width. A right-click on a column header opens a pop-up with a checked list of the grid's
' columns; ticking or unticking an entry shows or hides that column.
Namespace DGVColumnSelector

    Public Class DataGridViewColumnSelector

        Private ReadOnly grid As DataGridView
        Private ReadOnly list As New CheckedListBox()
        Private ReadOnly popup As New ToolStripDropDown()
        Private ReadOnly host As ToolStripControlHost

        ' Largest height of the list, in pixels; a longer list scrolls.
        Public Property MaxHeight As Integer = 300
        ' Width of the list, in pixels.
        Public Property Width As Integer = 200

        Public Sub New(dgv As DataGridView)
            grid = dgv
            list.CheckOnClick = True
            list.BorderStyle = BorderStyle.None
            AddHandler list.ItemCheck, AddressOf List_ItemCheck

            host = New ToolStripControlHost(list)
            host.AutoSize = False
            host.Margin = Padding.Empty
            host.Padding = Padding.Empty
            popup.Padding = Padding.Empty
            popup.Items.Add(host)

            AddHandler grid.ColumnHeaderMouseClick, AddressOf Grid_ColumnHeaderMouseClick
        End Sub

        Private Sub Grid_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs)
            If e.Button <> MouseButtons.Right Then Exit Sub

            ' Entry i of the list is column i of the grid.
            list.Items.Clear()
            For Each col As DataGridViewColumn In grid.Columns
                list.Items.Add(If(col.HeaderText = "", col.Name, col.HeaderText), col.Visible)
            Next

            list.Font = grid.Font
            Dim height As Integer = Math.Min(MaxHeight, list.Items.Count * list.ItemHeight + 4)
            list.Size = New Size(Width, height)
            host.Size = list.Size
            popup.Show(Control.MousePosition)
            ' Mono's host puts the list a few pixels off its corner (seen at 5, 11), which cuts
            ' off the last entry; it goes back to the corner.
            list.Location = Point.Empty
        End Sub

        Private Sub List_ItemCheck(sender As Object, e As ItemCheckEventArgs)
            grid.Columns(e.Index).Visible = (e.NewValue = CheckState.Checked)
        End Sub

    End Class

End Namespace
