Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

''' <summary>
''' The pieces of TACTIC_MAIN that its menus call and no other piece holds: the checked-tactic walker, the check
''' cascade, and the tactic and outlet menu items (rename, change folder, copy/paste, delete, outlet copy, edit and
''' changes, tactic review, run selected).
''' </summary>
Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Adds every checked tactic node (level 4) to gTacticCheckNodeWhere as " TACTIC_ID = n Or" and counts it, so
    ''' the callers' strip-two-and-close gives " ( TACTIC_ID = 1 Or TACTIC_ID = 2 )".
    ''' </summary>
    Private Sub GetSelectedNodesTactic(ByVal nodes As TreeNodeAdvCollection)
        For Each node As TreeNodeAdv In nodes
            If node.Checked And node.Level = 4 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere & " TACTIC_ID = " & node.Tag & " Or"
                countSelectedTactics += 1
            End If
            GetSelectedNodesTactic(node.Nodes)
        Next
    End Sub

    ''' <summary>A check (or uncheck) goes down to every node under the one clicked.</summary>
    Private Sub MultiColumnTreeView1_AfterCheck(sender As Object, e As TreeNodeAdvEventArgs) Handles MultiColumnTreeView1.AfterCheck
        If flagCheckNode Then Exit Sub
        flagCheckNode = True
        CheckSubtree(e.Node.Nodes, e.Node.Checked)
        flagCheckNode = False
    End Sub

    Private Sub CheckSubtree(ByVal nodes As TreeNodeAdvCollection, ByVal value As Boolean)
        For Each node As TreeNodeAdv In nodes
            node.Checked = value
            CheckSubtree(node.Nodes, value)
        Next
    End Sub

    Private Sub RunSelectedToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles RunSelectedToolStripMenuItem1.Click
        countSelectedTactics = 0
        gTacticCheckNodeWhere = " ("
        For Each node As TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesTactic(node.Nodes)
        Next
        ' RunManyTactis releases the lock when it is done.
        If VerifyRunningTactic() Then RunManyTactis()
    End Sub

    Private Sub CambiarNombreToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CambiarNombreToolStripMenuItem1.Click
        Dim name As String = InputBox("New name of the tactic", "Rename", Tactic_Name_Exe)
        If name = "" Or name = Tactic_Name_Exe Then Exit Sub
        ' Tactics are found by their name (save dialogs), so names stay unique.
        If BD.queryDataTable("Select TACTIC_ID From TACTIC Where TACTIC_DESC=@p0", name).Rows.Count > 0 Then
            MsgBox("Tactic name already exists.  Please choose a different name.")
            Exit Sub
        End If
        BD.QueryUpdate("Update TACTIC Set TACTIC_DESC=@p0 Where TACTIC_ID=@p1", name, Local_Active_TACTIC_ID)
        Load_TREE("TACTIC_DATE")
    End Sub

    Private Sub ChangeFolderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeFolderToolStripMenuItem.Click
        Dim levels As DataRow = BD.queryDataTable("Select Level1, Level2 From TACTIC Where TACTIC_ID=@p0", Local_Active_TACTIC_ID).Rows(0)
        Dim folder As String = InputBox("Folder", "Change folder", levels("Level1"))
        If folder = "" Then Exit Sub
        Dim subfolder As String = InputBox("Subfolder", "Change folder", levels("Level2"))
        If subfolder = "" Then Exit Sub
        BD.QueryUpdate("Update TACTIC Set Level1=@p0, Level2=@p1 Where TACTIC_ID=@p2", folder, subfolder, Local_Active_TACTIC_ID)
        Load_TREE("TACTIC_DATE")
    End Sub

    ''' <summary>Keeps the tactic for Paste, which is offered from now on.</summary>
    Private Sub CopiarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem1.Click
        TAC_ID_SOURCE = Local_Active_TACTIC_ID
        StoreCopiedtoClipboard = True
    End Sub

    ''' <summary>Adds the copied tactic's outlets to the right-clicked tactic, but those it already has.</summary>
    Private Sub Paste_TSM_Click(sender As Object, e As EventArgs) Handles Paste_TSM.Click
        For Each row As DataRow In BD.queryDataTable("Select OUTL_ID From OUTL_TAC Where TACTIC_ID=@p0 And OUTL_ID Not In (Select OUTL_ID From OUTL_TAC Where TACTIC_ID=@p1)", TAC_ID_SOURCE, Local_Active_TACTIC_ID).Rows
            CopyOutlet(TAC_ID_SOURCE, row("OUTL_ID"), Local_Active_TACTIC_ID)
        Next
        Load_TREE("TACTIC_DATE")
    End Sub

    ''' <summary>Copies the outlet into the tactic chosen (or created) in Save_Tac_Frm.</summary>
    Private Sub TSM_COPY_OUTL_Click(sender As Object, e As EventArgs) Handles TSM_COPY_OUTL.Click
        Dim frm As New Save_Tac_Frm
        frm.setOutl(Local_Estacion)
        ' Closing the dialog with its caption button leaves this as it is: nothing is copied.
        NB_Cancel_Early = True
        frm.ShowDialog(Me)
        If NB_Cancel_Early Then Exit Sub
        CopyOutlet(Local_Active_TACTIC_ID, Local_Estacion, New_Tactic_id)
        Load_TREE("TACTIC_DATE")
    End Sub

    ''' <summary>
    ''' Copies an outlet's row of one tactic into another (every column but ID, with the new TACTIC_ID); the target
    ''' tactic then has to run again.
    ''' </summary>
    Private Sub CopyOutlet(ByVal fromTactic As Integer, ByVal outletId As Integer, ByVal toTactic As Integer)
        Dim columns = BD.queryDataTable("Select * From OUTL_TAC Limit 0").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) c <> "ID").ToList()
        BD.QueryUpdate("Insert Into OUTL_TAC (`" & String.Join("`,`", columns) & "`) Select " & String.Join(",", columns.Select(Function(c) If(c = "TACTIC_ID", "@p0", "`" & c & "`"))) &
                       " From OUTL_TAC Where TACTIC_ID=@p1 And OUTL_ID=@p2", toTactic, fromTactic, outletId)
        BD.QueryUpdate("Update TACTIC Set RAN=0 Where TACTIC_ID=@p0", toTactic)
    End Sub

    Private Sub EliminarToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EliminarToolStripMenuItem1.Click
        If MessageBox.Show(Me, "Are you sure you want to delete the tactic " & Nodetodelete.Text & " with its outlets and results?  This action cannot be undone... ", "Deleting Tactic...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        For Each table In {"TACTIC", "OUTL_TAC", "VVSR_TAC", "VVSR_PROCESSING"}
            BD.QueryUpdate("Delete From " & table & " Where TACTIC_ID=@p0", CInt(Nodetodelete.Tag))
        Next
        BD.QueryUpdate("Update SETTINGS Set MAIN_TACTIC_ID=0 Where MAIN_TACTIC_ID=@p0", CInt(Nodetodelete.Tag))
        Nodetodelete.Parent.Nodes.Remove(Nodetodelete)
    End Sub

    ''' <summary>Lists each column the tactic's row of the outlet holds differently from the outlet's OUTL row.</summary>
    Private Sub TSM_TAC_CHANGES_RPT_Click(sender As Object, e As EventArgs) Handles TSM_TAC_CHANGES_RPT.Click
        Dim tac As DataRow = BD.queryDataTable("Select * From OUTL_TAC Where TACTIC_ID=@p0 And OUTL_ID=@p1", Local_Active_TACTIC_ID, Local_Estacion).Rows(0)
        Dim base As DataTable = BD.queryDataTable("Select * From OUTL Where OUTL_ID=@p0", Local_Estacion)
        Dim report As String = ""
        If base.Rows.Count = 0 Then
            report = "New outlet: it is not in the market yet."
        Else
            For Each col As DataColumn In base.Columns
                If Not tac(col.ColumnName).Equals(base.Rows(0)(col)) Then report &= col.ColumnName & ": " & base.Rows(0)(col).ToString & " -> " & tac(col.ColumnName).ToString & vbNewLine
            Next
        End If
        MsgBox(If(report = "", "No changes.", report), MsgBoxStyle.Information, "Tactic Changes - " & Local_Estacion & " / " & Tactic_Name_Exe)
    End Sub

    Private Sub TSM_EDIT_TAC_Click(sender As Object, e As EventArgs) Handles TSM_EDIT_TAC.Click
        ShowOutletData(Local_Estacion)
    End Sub

    Private Sub TacticReviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TacticReviewToolStripMenuItem.Click
        For Each row As DataRow In BD.queryDataTable("Select OUTL_ID From OUTL_TAC Where TACTIC_ID=@p0", Local_Active_TACTIC_ID).Rows
            ShowOutletData(row("OUTL_ID"))
        Next
    End Sub

    ''' <summary>The outlet data form in tactic mode: the outlet as the active tactic has it.</summary>
    Private Sub ShowOutletData(ByVal outletId As Integer)
        Dim frm As New frm1P_SinGNV_PR
        frm.set_is_a_Tactic(Local_Active_TACTIC_ID)
        frm.iniID(outletId)
        frm.Show()
    End Sub

End Class
