' Merges checked outlets from the tactic tree into a newly saved tactic by copying their OUTL_TAC
' rows, and wires a few menu items and toolbar buttons to other forms. The merge handler rebuilds
' CheckedNodest_dt from GetTable, fills it by walking the tree, then shows Frm_Save_Merged_Tactics
' modally. After that dialog it reads the shared NB_Cancel_Early, Tactic_File_Name and
' New_Tactic_id values. New_Tactic_id is reset to zero afterwards.
Imports GMap.NET.WindowsForms
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Returns an empty table that holds one row per checked outlet: the outlet id, its source
    ''' tactic id and its coordinates. Later lookups use "Outl_ID", which still finds "OUTL_ID"
    ''' because DataTable column lookup falls back to a case-insensitive match.
    ''' </summary>
    Public Function GetTable() As DataTable

        ' Create a new DataTable.
        Dim table As New DataTable()

        ' Create new DataColumn, set DataType, 
        ' ColumnName and add to DataTable.    
        table.Columns.Add("OUTL_ID", GetType(Int32))
        table.Columns.Add("TACTIC_ID", GetType(Int32))
        table.Columns.Add("LATY_NUM", GetType(Double))
        table.Columns.Add("LONX_NUM", GetType(Double))

        Return table
    End Function

    Private Sub MergeSelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MergeSelectedToolStripMenuItem.Click
        ' A fresh table on each click keeps rows from an earlier merge from being merged again.
        CheckedNodest_dt = GetTable()
        messageError = ""
        If MessageBox.Show(Me, "Do you want to merge these tactics?  ", "Merging...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            countSelectedTactics = 0

            gTacticCheckNodeWhere = " ("

            ' Only the children of each top-level node are handed to the walker, so the top-level
            ' nodes themselves are never checked here.
            For Each tacNode As TreeNodeAdv In Me.MultiColumnTreeView1.Nodes
                GetSelectedNodesOutletMergeTac(tacNode.Nodes)
            Next 'tacNode
            If Me.CheckedNodest_dt.Rows.Count < 1 Then
                MsgBox("Please select at least 1 outlet or Store")
                Return
            End If

            Dim dt As New DataTable
            Dim SaveFrm As New Frm_Save_Merged_Tactics
            SaveFrm.ShowDialog(Me)
            ' A true flag after the dialog closes means the save was cancelled, and nothing is
            ' written.
            If NB_Cancel_Early = True Then
                Return
            End If
            Dim dtCount As New DataTable

            ' An empty name skips the whole merge, but New_Tactic_id is still reset below.
            If Tactic_File_Name <> "" Then
                ' Existing rows of the destination tactic are loaded once, so duplicate checks run
                ' in memory.
                dt = BD.queryDataTable("Select * From OUTL_TAC Where TACTIC_ID=" & New_Tactic_id)
                Try
                    For i As Integer = 0 To Me.CheckedNodest_dt.Rows.Count - 1
                        Dim drP As DataRow() = dt.Select("OUTL_ID = " & Me.CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString)
                        ' Coordinates are formatted with InvariantCulture so the filter reads 45.5
                        ' rather than 45,5, which the filter syntax would reject. A null
                        ' coordinate yields an empty match instead of a broken filter.
                        Dim drP2 As DataRow() = If(IsDBNull(Me.CheckedNodest_dt.Rows(i).Item("LATY_NUM")) OrElse IsDBNull(Me.CheckedNodest_dt.Rows(i).Item("LONX_NUM")), New DataRow() {}, dt.Select("LATY_NUM = " & Convert.ToString(Me.CheckedNodest_dt.Rows(i).Item("LATY_NUM"), System.Globalization.CultureInfo.InvariantCulture) & " And LONX_NUM = " & Convert.ToString(Me.CheckedNodest_dt.Rows(i).Item("LONX_NUM"), System.Globalization.CultureInfo.InvariantCulture)))
                        dtCount = BD.queryDataTable("Select * From OUTL_TAC Where OUTL_ID = " & Me.CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString & " And Tactic_ID=" & Me.CheckedNodest_dt.Rows(i).Item("TACTIC_ID").ToString)

                        ' An outlet whose id is already in the destination is reported and
                        ' skipped, and the loop goes on with the next one.
                        If drP.Count > 0 Then
                            MsgBox("Outlet " & Me.CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString & " is already in the destinationa tactic.  It will not be merged.")
                        Else
                            Dim _Query_str As String = ""

                            ' "limit 0" returns only the schema, so the column list follows the
                            ' table's current layout.
                            Dim dtColumnsOutl As DataTable = BD.QueryView("Select * from OUTL_TAC limit 0")
                            _Query_str = "Insert Into OUTL_TAC ( "
                            For Each col As DataColumn In dtColumnsOutl.Columns
                                If col.ColumnName <> "ID" Then
                                    _Query_str = _Query_str & "`" & col.ColumnName & "`" & ","
                                End If

                            Next
                            ' Left drops the trailing comma, turning "( `A`,`B`," into "( `A`,`B`
                            ' ) Select ".
                            _Query_str = Microsoft.VisualBasic.Left(_Query_str, Len(_Query_str) - 1) & " ) Select "

                            ' This loop walks the same column order as the first one, so the
                            ' select list lines up by position. For columns ID, OUTL_ID, TACTIC_ID
                            ' and a new id of 57, the query becomes "( `OUTL_ID`,`TACTIC_ID` )
                            ' Select `OUTL_ID`,57".
                            For Each col As DataColumn In dtColumnsOutl.Columns
                                If col.ColumnName = "TACTIC_ID" Then
                                    _Query_str = _Query_str & Utilities.New_Tactic_id & ","
                                ElseIf col.ColumnName = "ID" Then
                                    Continue For
                                Else
                                    _Query_str = _Query_str & "`" & col.ColumnName & "`" & ","
                                End If
                            Next
                            ' The source row is picked by its own tactic and outlet, so only that
                            ' row is copied.
                            _Query_str = Microsoft.VisualBasic.Left(_Query_str, Len(_Query_str) - 1) & " From OUTL_TAC Where  Tactic_ID=" & Me.CheckedNodest_dt.Rows(i).Item("TACTIC_ID").ToString & " And  OUTL_ID=" & Me.CheckedNodest_dt.Rows(i).Item("Outl_ID").ToString & ";"
                            BD.QueryInsert(_Query_str)

                            dtCount = Nothing
                        End If
                    Next
                    ' If an exception occurs partway, the rows already inserted stay and the tree
                    ' is not reloaded.
                    Load_TREE("TACTIC_DATE")
                    MsgBox("Tactics have been successfully merged.  Please proceed to visually verify your tactic..")
                Catch ex As Exception
                    MsgBox("Uhmm, something does not sit well: " & ex.ToString())
                End Try
            End If
            New_Tactic_id = 0
            dt.Dispose()


        End If
    End Sub

    Private Sub TacticSummaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TacticSummaryToolStripMenuItem.Click
        SummarySelected()
    End Sub

    Private Sub RealToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RealToolStripMenuItem.Click
        RealSelected(0)
    End Sub
    Private Sub LocationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LocationToolStripMenuItem.Click
        LocationSelected(0)
    End Sub

    Private Sub ToolStripButton5_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' The node's Tag is passed on as the tactic id, so an empty or missing Tag is refused.
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        Else
            ' Only nodes at level 1 or 4 are accepted as tactic nodes.
            If MultiColumnTreeView1.SelectedNode.Level = 1 Or MultiColumnTreeView1.SelectedNode.Level = 4 Then
            Else
                MsgBox("Must select a tactic node")
                Return

            End If

        End If
        Try

            With New Frm_Query_Tactic
                ._TACTIC_ID = MultiColumnTreeView1.SelectedNode.Tag
                ._ImageList = _imagelist
                ._MyMap = _myBCGmap
                .Show()
            End With
        Catch ee As Exception
            MsgBox(ee.Message)
        End Try

    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try

            With New Frm_Shares_Compare_SF
                ._ImageList = imageList1
                .Show()
            End With
        Catch ee As Exception
            MsgBox(ee.Message)
        End Try

    End Sub

End Class
