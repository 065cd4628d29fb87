' Handles the TACTIC_MAIN menu and toolbar actions for running tactics and opening their result
' windows, using the checked and selected nodes of MultiColumnTreeView1. Tactic rows sit at tree
' level 4 and outlet rows at level 5, and node Tags carry the database IDs. The recursive
' GetSelectedNodes helpers fill shared fields such as gTacticCheckNodeWhere, CheckedNodest_dt and
' countSelectedTactics, and callers then read those fields, so the helpers must run first. Batch
' runs point MyProgessBarTactic and mystatusStripTactic at this form's status controls while they
' work and set both back to Nothing afterwards.
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv
Imports System.Data.OleDb
Imports GMap.NET.WindowsForms

Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Walks the whole subtree depth first. For each checked level-5 outlet it appends the outlet
    ''' ID and ", " to gTacticCheckNodeWhere, adds one row of outlet ID, parent tactic ID, latitude
    ''' and longitude to CheckedNodest_dt, and counts it. If OUTL_TAC has no row for that outlet and
    ''' tactic pair, Rows(0) throws.
    ''' </summary>
    Private Sub GetSelectedNodesOutletMergeTac(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection)
        For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes
            If node.Checked And node.Level = 5 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere & node.Tag & ", "
                Dim table4 As DataTable
                table4 = BD.queryDataTable("Select OUTL_ID, LATY_NUM, LONX_NUM FROM OUTL_TAC Where OUTL_ID=" & node.Tag & " And TACTIC_ID= " & node.Parent.Tag & ";")
                CheckedNodest_dt.Rows.Add(New Object() {node.Tag, node.Parent.Tag, table4.Rows(0)("LATY_NUM"), table4.Rows(0)("LONX_NUM")})
                countSelectedTactics += 1 'Cuanates entra aquí+
            End If
            ' Recurses into every node, checked or not, so outlets under an unchecked tactic are
            ' still collected.
            GetSelectedNodesOutletMergeTac(node.Nodes)
        Next
    End Sub

    Private Sub LocVolToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LocVolToolStripMenuItem.Click
        LocationSelected(Local_Active_TACTIC_ID)
    End Sub

    ''' <summary>
    ''' A tacticID of 0 filters the LOC_VOL graph by every checked tactic in the tree. Any other
    ''' value, negative ones included, filters by that single ID.
    ''' </summary>
    Public Sub LocationSelected(ByVal tacticID As Integer)
        If tacticID = 0 Then
            ' Seeds the shared clause that GetSelectedNodesTactic appends to. It is compared with
            ' " (" afterwards to tell whether anything was checked.
            gTacticCheckNodeWhere = " ("
            For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesTactic(node.Nodes)
            Next

            If gTacticCheckNodeWhere = " (" Then
                MsgBox("No nodes selected")
                Return
            End If
            ' Drops the trailing two-character separator before closing the list, e.g. " ( TACTIC_ID =
            ' 12 Or TACTIC_ID = 15 Or" becomes " ( TACTIC_ID = 12 Or TACTIC_ID = 15 )".
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere = gTacticCheckNodeWhere & ")"
            Try
                Dim OUTL_tac As New frmGraphicStrategia
                ' The clause and the LOC_VOL key go to setWhere before Show, so the form opens
                ' already filtered.
                OUTL_tac.setWhere(gTacticCheckNodeWhere, "LOC_VOL")
                OUTL_tac.Show()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Dim OUTL_taca As New frmGraphicStrategia
            OUTL_taca.setWhere("tactic_id=" + CStr(tacticID), "LOC_VOL")
            OUTL_taca.Show()
        End If
    End Sub

    Private Sub RealVolToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RealVolToolStripMenuItem.Click
        RealSelected(Local_Active_TACTIC_ID)
    End Sub

    ''' <summary>
    ''' Mirrors LocationSelected for the CALC_VOL graph, with one difference: here only IDs above 0
    ''' take the single-tactic branch, so 0 and negative values both use the checked nodes.
    ''' </summary>
    Public Sub RealSelected(ByVal tactic_id As Integer)
        If tactic_id > 0 Then
            Dim OUTL_tac_v As New frmGraphicStrategia
            OUTL_tac_v.setWhere("tactic_id=" + CStr(tactic_id), "CALC_VOL")
            OUTL_tac_v.Show()
        Else
            gTacticCheckNodeWhere = " ("
            For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesTactic(node.Nodes)
            Next

            If gTacticCheckNodeWhere = " (" Then
                MsgBox("No nodes selected")
                Return
            End If
            ' Removes the trailing two-character separator and closes the list, as in
            ' LocationSelected.
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere = gTacticCheckNodeWhere & ")"
            Try
                Dim OUTL_tac_2 As New frmGraphicStrategia
                OUTL_tac_2.setWhere(gTacticCheckNodeWhere, "CALC_VOL")
                OUTL_tac_2.Show()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the summary for the active tactic only, wrapping the condition in parentheses on
    ''' VVSR_TAC.TACTIC_ID, for example "(VVSR_TAC.TACTIC_ID = 7)".
    ''' </summary>
    Private Sub SummaryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SummaryToolStripMenuItem.Click
        Try
            Dim nbsummary = New FRM_NB_SUMMARY()
            nbsummary.ini_("(VVSR_TAC.TACTIC_ID = " + CStr(Local_Active_TACTIC_ID) + ")")
            nbsummary.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the volume graphs, an empty selection is not an error here. The summary opens with no
    ''' filter text instead of a message.
    ''' </summary>
    Public Sub SummarySelected()
        gTacticCheckNodeWhere = " ("
        For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesTactic(node.Nodes)
        Next

        If gTacticCheckNodeWhere = " (" Then
            Dim TACTIC_RUNNING = New FRM_NB_SUMMARY()
            TACTIC_RUNNING.ini_("")
            TACTIC_RUNNING.Show()
        Else
            gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length - 2)
            gTacticCheckNodeWhere = gTacticCheckNodeWhere & ")"
            Dim TACTIC_RUNNING = New FRM_NB_SUMMARY()
            TACTIC_RUNNING.ini_(gTacticCheckNodeWhere)
            TACTIC_RUNNING.Show()
        End If
        ' Clears the shared clause so the next builder does not start from this one's text.
        gTacticCheckNodeWhere = ""
    End Sub

    ''' <summary>
    ''' For each checked level-4 tactic it unchecks the node, lowers countSelectedTactics and builds
    ''' its trade area through CreateAreaTopPercent. CInt rounds the percent to the nearest integer,
    ''' with halves going to the even number: 12.5 becomes 12 and 13.5 becomes 14.
    ''' </summary>
    Public Sub GetSelectedNodesTradeAreaDefinition(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection, ByVal percent As Single)

        For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes
            If node.Checked And node.Level = 4 Then

                ' Unchecking the node before it is processed means a later pass over the same tree
                ' will not process it again.
                node.Checked = False
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = TS_LBL_TACTC
                countSelectedTactics -= 1 'Cuanates entra aquí
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = TS_LBL_TACTC
                CreateAreaTopPercent(node.Tag, CInt(percent), True)
            End If

            ' Recursion continues below a processed node too, so checked tactics at any depth are
            ' reached in one call.
            GetSelectedNodesTradeAreaDefinition(node.Nodes, percent)

        Next
    End Sub

    ''' <summary>
    ''' Runs the convenience-rating model for each checked level-4 tactic, passing True, unlike the
    ''' False that Start_run passes for a single run. A failed run only shows a message, and the
    ''' walk goes on to the remaining checked tactics.
    ''' </summary>
    Public Sub GetSelectedNodesRun(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection)
        For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In nodes
            If node.Checked And node.Level = 4 Then

                node.Checked = False
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = TS_LBL_TACTC
                countSelectedTactics -= 1 'Cuanates entra aquí
                MyProgessBarTactic = ToolStripProgressBar1
                mystatusStripTactic = TS_LBL_TACTC

                If Not Modelo.Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, node.Tag, True, CInt(My.Settings.ATCF), Language) Then
                    MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                End If

            End If

            GetSelectedNodesRun(node.Nodes)

        Next
    End Sub

    ''' <summary>
    ''' Runs every checked tactic in the tree, then sets SETTINGS.RUNNNG_TACTIC back to 0. The gate
    ''' is the countSelectedTactics counter, not the tree, so the counter must match the checked
    ''' nodes.
    ''' </summary>
    Public Sub RunManyTactis()
        Cursor = Cursors.WaitCursor
        If countSelectedTactics = 0 Then
            ' The running flag is cleared even when nothing was run, so both branches leave
            ' SETTINGS in the same state.
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
            Cursor.Current = Cursors.Default
            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        Else
            For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesRun(node.Nodes)
            Next

            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")

            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as RunManyTactis, but it builds trade areas at the given percent and does not
    ''' touch the SETTINGS running flag.
    ''' </summary>
    Public Sub RunManyTradeAreaDefinition(ByVal percent As Single)
        Cursor = Cursors.WaitCursor
        If countSelectedTactics = 0 Then
            Cursor.Current = Cursors.Default
            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        Else
            For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesTradeAreaDefinition(node.Nodes, percent)
            Next

            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            MsgBox("Finished")
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Three guards, in order: a node must be selected, its Tag must be non-empty, and it must sit
    ''' at level 4. The first guard comes before the others, which read SelectedNode.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ejecutar_Tactic_TSB.Click
        If MultiColumnTreeView1.SelectedNode Is Nothing Then MsgBox("Must select a tactic node") : Exit Sub
        If MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then MsgBox("Must select a tactic node") : Exit Sub
        If MultiColumnTreeView1.SelectedNode.Level <> 4 Then MsgBox("Must select a tactic node") : Exit Sub
        Start_run()
    End Sub

    ''' <summary>
    ''' Runs the selected tactic after a Yes confirmation, if VerifyRunningTactic also returns True.
    ''' The Finally clears the shared progress references so that later batch code starts from
    ''' Nothing.
    ''' </summary>
    Public Sub Start_run()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' The Run button is swapped for the running indicator for the length of the run. It is
            ' swapped back in the Finally, whether the run ends normally or with an error.
            Ejecutar_Tactic_TSB.Visible = False
            TS_BTN_Running.Visible = True
            If MultiColumnTreeView1.SelectedNode Is Nothing Then
                MsgBox("A tactic folder must be selected for this option...")
            ElseIf MultiColumnTreeView1.SelectedNode.Level = 4 Then

                ' The name and ID are stored in shared fields before the confirmation, so choosing
                ' No still leaves this tactic as Local_Active_TACTIC_ID.
                Tactic_Name_Exe = MultiColumnTreeView1.SelectedNode.Text
                Local_Active_TACTIC_ID = CInt(MultiColumnTreeView1.SelectedNode.Tag)
                Dim DR As DialogResult
                DR = MessageBox.Show(Me, "Do you want to run " + Tactic_Name_Exe, "Running...", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If DR = Windows.Forms.DialogResult.Yes Then

                    If VerifyRunningTactic() = True Then

                        MyProgessBarTactic = ToolStripProgressBar1
                        mystatusStripTactic = TS_LBL_TACTC
                        TS_LBL_TACTC.Visible = True
                        TS_LBL_TACTC.Text = "Execution starts..."
                        ' Lets the status label repaint before the long model call blocks the UI
                        ' thread.
                        Application.DoEvents()

                        If Not Modelo.Run_INI_Convenience_ratings(Me, MyProgessBarTactic, mystatusStripTactic, Local_Active_TACTIC_ID, False, CInt(My.Settings.ATCF), Language) Then
                            ' On failure the progress bar is hidden and reset to 0, so a later run
                            ' starts from an empty bar.
                            ToolStripProgressBar1.Visible = False
                            ToolStripProgressBar1.Enabled = False
                            ToolStripProgressBar1.Value = 0
                            MsgBox("Tactic did not execute properly...  Please review inputs and run it again.")
                        End If

                    End If

                End If

            Else
                MsgBox("You must select a tactic folder to execute a simulation...")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            MyProgessBarTactic = Nothing
            mystatusStripTactic = Nothing
            Ejecutar_Tactic_TSB.Visible = True
            TS_BTN_Running.Visible = False
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' With no selection, SelectedNode.Tag raises an exception, which the Catch turns into a
    ''' message box. The result viewer gets the map, the tactic ID and the value 255.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtn_View_results.Click
        Try
            If MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then MsgBox("Must select a tactic node") : Exit Sub
            If MultiColumnTreeView1.SelectedNode.Level <> 4 Then MsgBox("Must select a tactic node") : Exit Sub
            With New frmViewTactic
                ._INI(_myBCGmap, CInt(MultiColumnTreeView1.SelectedNode.Tag), 255)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub EjecutarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EjecutarToolStripMenuItem.Click
        Start_run()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtn_Refresh.Click
        Load_TREE("TACTIC_DATE")
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSBtn_Visualize.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Exit Sub inside the Try still runs the Finally, so the cursor is restored on this
            ' early exit.
            If MultiColumnTreeView1.SelectedNode.Level <> 4 Then MsgBox("Must select a tactic node") : Exit Sub
            Local_Active_TACTIC_ID = CInt(MultiColumnTreeView1.SelectedNode.Tag)
            ' Copies the tactic's description into the main form's active-case box. Rows(0) throws
            ' into the Catch if no TACTIC row has that ID.
            _mymainForm.TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC.TACTIC_DESC From(TACTIC) Where TACTIC.TACTIC_ID=" & Local_Active_TACTIC_ID.ToString).Rows(0).Item(0).ToString
            Visualize_Markers(Active_Product, _tbAutoComplete, _combEds, _imagelist, "", Local_Active_TACTIC_ID)

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the outlet in Local_Estacion from the active tactic. Both IDs are shared fields set
    ''' outside this handler and are not re-checked against the tree here.
    ''' </summary>
    Private Sub TSM_Delete_OUTL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_Delete_OUTL.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If MessageBox.Show(Me, "Are you sure you want to delete this outlet?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Try
                    BD.QueryUpdate("Delete from OUTL_TAC Where (OUTL_ID=" & Local_Estacion & ") AND (TACTIC_ID=" & Local_Active_TACTIC_ID & ");")
                    BD.QueryUpdate("Update TACTIC set RAN=0 where Tactic_ID=" & Local_Active_TACTIC_ID)
                Catch ex As Exception
                    ' The inner Catch shows the full exception text and keeps the outer flow
                    ' going, so the tree still reloads.
                    MsgBox(ex.ToString)
                End Try
            End If
            ' The tactic is marked as not run only after a successful delete. The tree reloads
            ' in every case.
            Load_TREE("TACTIC_DATE")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            With New FrmQuadList()
                ' The shared Quad_Rank_SQL text and the active tactic ID decide which rows the
                ' quad list shows.
                .ini(FrmQuadList.Quad_Rank_SQL, "Quad Position List", _myBCGmap, Local_Active_TACTIC_ID)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same Tag and level guards as the results viewer before it opens the Syncfusion
    ''' tactic view for the selected tactic.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            If MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then MsgBox("Must select a tactic node") : Exit Sub
            If MultiColumnTreeView1.SelectedNode.Level <> 4 Then MsgBox("Must select a tactic node") : Exit Sub
            With New frm_TACTIC_SYNFUSION()
                ._INI(_myBCGmap, CInt(MultiColumnTreeView1.SelectedNode.Tag), 255, _imagelist)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same guards again before it opens the shares window. That window also receives the
    ''' image list used for markers.
    ''' </summary>
    Private Sub ToolStripButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If MultiColumnTreeView1.SelectedNode.Tag.ToString.Length = 0 Then MsgBox("Must select a tactic node") : Exit Sub
            If MultiColumnTreeView1.SelectedNode.Level <> 4 Then MsgBox("Must select a tactic node") : Exit Sub
            With New Frm_TACTIC_SHARES()
                .INI(_myBCGmap, CInt(MultiColumnTreeView1.SelectedNode.Tag), 255, _imagelist)
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The tree's sort column comes from the menu chosen: TACTIC_DATE here and in Refresh,
    ''' TACTIC_DESC for Name.
    ''' </summary>
    Private Sub DateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateToolStripMenuItem.Click
        Load_TREE("TACTIC_DATE")
    End Sub

    Private Sub NameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        Load_TREE("TACTIC_DESC")
    End Sub


    ''' <summary>
    ''' Collapses bottom-up: every descendant is collapsed before the node itself, so re-expanding a
    ''' node shows only its direct children.
    ''' </summary>
    Private Sub CollapseNode(ByVal node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv)
        For Each Currentnode As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In node.Nodes
            CollapseNode(Currentnode)
        Next
        node.Expanded = False
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        ' Clears the old search text and highlights the box. DoEvents makes the box and its panel
        ' visible at once.
        SearchTextBox1.Text = ""
        SearchTextBox1.Visible = True
        StatusStripPanelItem1.Visible = True
        SearchTextBox1.BackColor = Color.LightBlue
        Application.DoEvents()
    End Sub


End Class
