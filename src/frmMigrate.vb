' Copies tactics and their outlet rows from another database, whose name comes from SETTINGS, into
' the current database under a folder and subfolder the user picks. On load the source database
' name is read first. Load_TREE then queries the source TACTIC table and forces a first expand of
' the root node, and that node's BeforeExpand handler builds the whole tree in one pass: folders,
' subfolders, tactics and outlets. Checking a node checks its descendants through AfterCheck, and
' Button5 walks the tree and calls migrate for each checked tactic node. _from_BD, BCGuser, root,
' dt_TacList and loadingTree are shared between these steps, so _from_BD must be set before
' Load_TREE runs, and loadingTree must be True when the root is expanded.
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

Public Class frmMigrate
    Private Tactic_Name_Exe As String = ""
    Private StoreCopiedtoClipboard As Boolean = False
    ''' <summary>
    ''' Extra WHERE text that hides the DORVANEX production folders; Load_TREE fills it for
    ''' non-DORVANEX users, and otherwise it stays empty.
    ''' </summary>
    Private BCGuser As String = ""
    Public Nodetodelete As TreeNodeAdv
    Private _myBCGmap As GMap.NET.WindowsForms.GMapControl
    Private _mymainForm As frmDORVANEXMain
    Private _imagelist As System.Windows.Forms.ImageList
    Private _combEds As System.Windows.Forms.ToolStripComboBox
    Private _tbAutoComplete As DataTable
    Private OUTL_source As Double
    Private TAC_ID_SOURCE As Integer
    Private messageError As String = ""
    ''' <summary>
    ''' Display names for outlet tactic types, indexed by TAC_TYPE: 0 Base, 1 Alter, 2 NB, 3
    ''' Closure. The Spanish words are used when LANGUAGE reads Spanish in any letter case.
    ''' </summary>
    Dim Tac_Des() As String = _
                If(LANGUAGE.ToUpper = "SPANISH", New String() {"Base", "Cambio", "Nueva Estación", "Cierre"}, New String() {"Base", "Alter", "NB", "Closure"})
    ''' <summary>
    ''' Name of the source database, read from SETTINGS on load and placed in front of every source
    ''' table name as database.table.
    ''' </summary>
    Private _from_BD As String
    Private Local_Active_TACTIC_ID As Integer = 0
    Private Local_Estacion As Integer = 0
    ''' <summary>
    ''' One root node kept for the form's whole life; Load_TREE reuses it on each reload, so its old
    ''' children have to be cleared there first.
    ''' </summary>
    Private root As New TreeNodeAdv()
    ''' <summary>
    ''' Source tactics loaded by Load_TREE; BeforeExpand filters them per folder and subfolder in
    ''' memory instead of querying again.
    ''' </summary>
    Private dt_TacList As DataTable
    Private Client_Name1 As String = ""

    ''' <summary>
    ''' winny must be a frmDORVANEXMain, because the assignment converts it at run time.
    ''' </summary>
    Public Sub _INI(ByVal mymap As GMap.NET.WindowsForms.GMapControl, ByVal winny As Form, ByVal IL As System.Windows.Forms.ImageList, ByVal CBoEDS As System.Windows.Forms.ToolStripComboBox, ByVal tbComplete As DataTable)
        _myBCGmap = mymap
        _mymainForm = winny
        _imagelist = IL
        _combEds = CBoEDS
        _tbAutoComplete = tbComplete
    End Sub

    Private Sub TEST_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' imageList1 is the list that the tree-building code takes its icons from.
        imageList1 = photoList
        ' Destination folder choices come from the current database's TACTIC table, while the tree
        ' reads the source database.
        FillComboBox(cboFolder, QueryView("select distinct Level1, Level1 from TACTIC where  TACTIC_ID>0 AND level1 <> '' order by Level1"), True, "")
        Try
            ' If SETTINGS has no row, Rows(0) throws, which lands in the Catch below with the same
            ' message as an empty value.
            _from_BD = NZ(QueryView("select MIGRATE_TACTIC_FROM from SETTINGS").Rows(0).Item(0), "")
            If _from_BD = "" Then
                MsgBox("Contact admin to config the database to migrate tactics.")
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox("Contact admin to config the database to migrate tactics.")
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        End Try


        With MultiColumnTreeView1
            .LeftImageList = photoList
            .Size = New System.Drawing.Size(20, 20)

            .HeaderHeight = 40
            .BackgroundColor = New Syncfusion.Drawing.BrushInfo(Color.LightSteelBlue)
            .ShowOptionButtons = False
            .ShowLines = True
            .ShowRootLines = False

            .BackColor = Color.LightSteelBlue
        End With


        treeColumnAdv1 = New TreeColumnAdv()
        treeColumnAdv2 = New TreeColumnAdv()
        treeColumnAdv3 = New TreeColumnAdv()
        treeColumnAdv4 = New TreeColumnAdv()
        treeColumnAdv5 = New TreeColumnAdv()
        treeColumnAdv6 = New TreeColumnAdv()
        ' Load_TREE adds these same column objects to the view, so the property settings below
        ' still reach the visible columns even though they run after the load.
        Load_TREE("TACTIC_DATE")

        With treeColumnAdv1
            .Highlighted = False
            .Text = "Tactics"
            .Width = 300
            .HelpText = "Tactics"

            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.LightSteelBlue)
            .AreaBackground = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, Color.LightSteelBlue, Color.Snow)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End With

        With treeColumnAdv2
            .HelpText = "DORVANEX or TACTIC ID"
            .Highlighted = False
            .Text = "ID"
            .Width = 60
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .Border3DStyle = System.Windows.Forms.Border3DStyle.Etched
            .HorizontalAlignment = System.Drawing.StringAlignment.Center
        End With

        With treeColumnAdv3
            .HelpText = "Name"
            .Highlighted = False
            .Text = "Name"
            .Width = 180
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            .HorizontalAlignment = System.Drawing.StringAlignment.Center
        End With

        With treeColumnAdv4
            .HelpText = "Tac Type"
            .Highlighted = False
            .Text = "Tac" & vbCrLf & "Type"
            .HorizontalAlignment = System.Drawing.StringAlignment.Center
            .Width = 40
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End With

        With treeColumnAdv5
            .HelpText = "Tac Description"
            .Highlighted = False
            .Text = "Tac Description"
            .Width = 250
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End With

        With treeColumnAdv6
            .HelpText = "Tactic Status"
            .Highlighted = False
            .Text = "Tactic Status"
            .Width = 250
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.LightSteelBlue)

            .BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        End With
    End Sub

    ''' <summary>
    ''' Escapes text for a single-quoted SQL literal by doubling backslashes and quotes, so it's\x
    ''' becomes it''s\\x; a Nothing value becomes an empty string through Convert.ToString.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Replace(Replace(Convert.ToString(value), "\", "\\"), "'", "''")
    End Function

    Private Sub cboFolder_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFolder.SelectedValueChanged
        ' While the combo is being bound, SelectedValue can still be the DataRowView of a row, so
        ' the subfolder fill waits until it holds a plain value.
        If TypeOf cboFolder.SelectedValue Is DataRowView Then
        Else
            ' The folder is matched with LIKE, so a % or _ in a folder name acts as a wildcard.
            FillComboBox(cboSubfolder, QueryView("select distinct Level2, Level2 from TACTIC where  TACTIC_ID>0 AND Level1 like '" & SqlText(cboFolder.SelectedValue) & "' and level2 <> '' order by Level2"), True, "")
        End If
    End Sub

    Private Sub Load_TREE(ByVal orderby As String)
        Try
            ' Node 0 is the reused root, so its children are cleared here; without this, folders
            ' from the previous load would stay under it.
            If MultiColumnTreeView1.Nodes.Count > 0 Then MultiColumnTreeView1.Nodes(0).Nodes.Clear()
            MultiColumnTreeView1.Nodes.Clear()
            MultiColumnTreeView1.Columns.Clear()

            ' Unless the company user is DORVANEX, both spellings of the DORVANEX production
            ' folder are hidden. The same filter is appended to the folder and subfolder queries
            ' later.
            If ApplicationEmpresaUser <> "DORVANEX" Then BCGuser = " and level1 <> 'DORVANEX PROD' and level1 <> 'DORVANEX_PROD'"

            ' orderby is placed into the SQL as it stands, so it must be a column name of TACTIC;
            ' the form passes TACTIC_DATE.
            dt_TacList = BD.queryDataTable("Select * FROM " & _from_BD & ".TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by " & orderby)

            With root
                .LeftImage = imageList1.Images.Item(Key_Num("DORVANEXLogo", 0))
                .Text = _from_BD
                .Height = 40
                .Tag = ""
            End With
            MultiColumnTreeView1.Nodes.AddRange(New TreeNodeAdv() {root})

            With MultiColumnTreeView1
                .SelectedNode = MultiColumnTreeView1.Nodes(0)
                .Columns.AddRange(New TreeColumnAdv() {treeColumnAdv1, treeColumnAdv2, treeColumnAdv3, treeColumnAdv4, treeColumnAdv5, treeColumnAdv6})
                .ShowCheckBoxes = True
                .Nodes.Item(0).Expanded = False
            End With

            ' Resets ExpandedOnce down four levels so that BeforeExpand does not exit early on a
            ' reload.
            For i As Integer = 0 To MultiColumnTreeView1.Nodes.Count - 1
                MultiColumnTreeView1.Nodes(i).ExpandedOnce = False
                For j As Integer = 0 To MultiColumnTreeView1.Nodes(i).Nodes.Count - 1
                    MultiColumnTreeView1.Nodes(i).Nodes(j).ExpandedOnce = False
                    For k As Integer = 0 To MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes.Count - 1
                        MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).ExpandedOnce = False
                        For l As Integer = 0 To MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                            MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes(l).ExpandedOnce = False
                        Next
                    Next
                Next
            Next
            ' Setting loadingTree and then switching Expanded from False to True raises
            ' BeforeExpand on the root, which builds the entire tree in that one call.
            loadingTree = True
            MultiColumnTreeView1.Nodes.Item(0).Expanded = False
            MultiColumnTreeView1.Nodes.Item(0).Expanded = True
            root.ShowPlusMinus = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Set by Load_TREE just before it expands the root and cleared by BeforeExpand, so only the
    ''' first expansion after a load builds nodes.
    ''' </summary>
    Private loadingTree As Boolean = True
    Dim treeColumnAdv1 As TreeColumnAdv
    Dim treeColumnAdv2 As TreeColumnAdv
    Dim treeColumnAdv3 As TreeColumnAdv
    Dim treeColumnAdv4 As TreeColumnAdv
    Dim treeColumnAdv5 As TreeColumnAdv
    Dim treeColumnAdv6 As TreeColumnAdv

    Private Sub MultiColumnTreeView1_BeforeExpand(sender As Object, e As TreeViewAdvCancelableNodeEventArgs) Handles MultiColumnTreeView1.BeforeExpand

        Try
            ' Nodes that were expanded before are left alone; Load_TREE resets this flag so that
            ' the root is rebuilt.
            If e.Node.ExpandedOnce = True Then Exit Sub
            Dim Tac_Outl_list As DataTable
            Dim Tactic_Name As String
            If loadingTree = True Then
                ' Cleared at once so that later expansions of folders or tactics fall through
                ' without building anything.
                loadingTree = False

                Tac_Outl_list = New DataTable()

                ' Every outlet row of the source is read once and then filtered per tactic in
                ' memory with Select.
                Tac_Outl_list = BD.queryDataTable("Select TACTIC_ID, OUTL_ID, Outl_name, P1_BR_NAME, Suburb, TAC_TYPE, TACTIC_DESC, QC_ERRORS FROM " & _from_BD & ".OUTL_TAC WHERE TACTIC_ID>0 ;")
                Tactic_Name = ""
                Dim tabletactics As DataTable = queryDataTable("Select distinct Level1 FROM " & _from_BD & ".TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1;")
                ' Folder and subfolder pairs are kept as a separate list so that each folder
                ' receives only its own subfolders through the Select below.
                Dim tabletacticsSubfolder As DataTable = queryDataTable("Select distinct Level1, Level2 FROM " & _from_BD & ".TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1,Level2;")

                Try
                    For Each rowSources As DataRow In tabletactics.Rows
                        ' create a parent node and add it to the TreeView
                        Dim parentNode As New TreeNodeAdv(rowSources("Level1").ToString)
                        With parentNode
                            .Tag = rowSources("Level1").ToString
                            .OpenImage = imageList1.Images.Item(Key_Num("FOLDER_OPEN", 0))
                            .Height = 30
                            .ClosedImage = imageList1.Images.Item(Key_Num("FOLDER", 0))
                        End With
                        root.Nodes.Add(parentNode)

                        ' DataTable.Select uses single-quoted string literals, so quotes are
                        ' doubled; a folder named Joe's would otherwise break the filter.
                        Dim ltactics() As DataRow = tabletacticsSubfolder.Select("level1='" & Replace(rowSources("Level1").ToString, "'", "''") & "'", "Level2")


                        For Each rowTactics As DataRow In ltactics
                            ' create the child node and add it to the ChildrenNodes' Nodes collection
                            Dim childNodes As New TreeNodeAdv(rowTactics("Level2").ToString)
                            With childNodes
                                .Tag = rowTactics("Level2")
                                .ClosedImage = imageList1.Images.Item(Key_Num("SUBFOLDER", 0))
                                .OpenImage = imageList1.Images.Item(Key_Num("SUBFOLDER_OPEN", 0))
                                .Height = 30
                            End With
                            parentNode.Nodes.Add(childNodes)


                            ' Tactics are matched to a subfolder by both Level1 and Level2,
                            ' because the same subfolder name can appear under several folders.
                            Dim lData() = dt_TacList.Select("level1='" & Replace(rowTactics("Level1").ToString, "'", "''") & "' and level2='" & Replace(rowTactics("Level2").ToString, "'", "''") & "'")
                            For Each rowDataTactic2 As DataRow In lData
                                Dim childNode As New TreeNodeAdv(rowDataTactic2("TACTIC_DESC").ToString)
                                Dim subItemId, subItemName, subItemType, subItemStatus As TreeNodeAdvSubItem
                                With childNode
                                    .Tag = rowDataTactic2("TACTIC_ID")
                                    .Height = 30
                                    ' RAN picks the icon: a true value shows the world image, and
                                    ' a false one shows the unran image.
                                    If rowDataTactic2("RAN") Then .LeftImage = imageList1.Images(Key_Num("WORLD", 0)) Else _
                                        .LeftImage = imageList1.Images(Key_Num("UNRAN_TATIC", 0))
                                End With
                                childNodes.Nodes.Add(childNode)

                                subItemId = New TreeNodeAdvSubItem()
                                With subItemId
                                    .Text = rowDataTactic2("TACTIC_ID")
                                    .HelpText = subItemId.Text
                                    .Alignment = StringAlignment.Center
                                End With
                                subItemName = New TreeNodeAdvSubItem()
                                With subItemName
                                    .Text = ""
                                    .HelpText = subItemId.Text
                                    .Alignment = StringAlignment.Center
                                End With
                                subItemType = New TreeNodeAdvSubItem()
                                With subItemType
                                    .Text = ""
                                    .HelpText = subItemId.Text
                                    .Alignment = StringAlignment.Center
                                End With
                                subItemStatus = New TreeNodeAdvSubItem()
                                With subItemStatus
                                    .Text = rowDataTactic2("RUN_ERROR").ToString
                                    .HelpText = subItemId.Text
                                    .Alignment = StringAlignment.Center
                                End With
                                ' Gives one sub item per column after Tactics, in column order:
                                ' ID, an empty Name and Tac Type, an empty Tac Description, then
                                ' RUN_ERROR under Tactic Status.
                                childNode.SubItems.AddRange(New TreeNodeAdvSubItem() {subItemId, subItemName, subItemType, New TreeNodeAdvSubItem(), subItemStatus})

                                ' add the outlets of the tactic
                                Dim lOutlets() As DataRow = Tac_Outl_list.Select("TACTIC_ID=" & rowDataTactic2("TACTIC_ID") & "")
                                For Each rowOutlet As DataRow In lOutlets
                                    Dim outletNode As New TreeNodeAdv(rowOutlet("OUTL_ID").ToString)
                                    Dim subOutlName, subTacType, subTacDesc, subQC As TreeNodeAdvSubItem
                                    With outletNode
                                        .LeftImage = imageList1.Images(Key_Num(rowOutlet("P1_BR_NAME"), 1))
                                        Dim errorImage As System.Drawing.Image
                                        ' Image.FromFile keeps the file open until the image is
                                        ' disposed, so a resized copy is kept and the loaded image
                                        ' is disposed at once.
                                        If rowOutlet("QC_ERRORS") > 0 Then
                                            errorImage = TryCast(System.Drawing.Image.FromFile(Logos_Dir & "ERROR2.PNG"), Bitmap)
                                            .RightImage = New Bitmap(errorImage, New System.Drawing.Size(25, 25))
                                            errorImage.Dispose()
                                            errorImage = Nothing
                                        Else
                                            .RightImage = Nothing
                                        End If
                                        .Tag = rowOutlet("OUTL_ID").ToString
                                        .Height = 25
                                    End With
                                    childNode.Nodes.Add(outletNode)

                                    subItemId = New TreeNodeAdvSubItem()
                                    With subItemId
                                        .Text = rowOutlet("OUTL_ID")
                                        .HelpText = subItemId.Text
                                        .Alignment = StringAlignment.Center
                                    End With
                                    subOutlName = New TreeNodeAdvSubItem()
                                    subOutlName = New TreeNodeAdvSubItem()
                                    subOutlName.Text = rowOutlet("OUTL_NAME").ToString
                                    subOutlName.HelpText = subOutlName.Text
                                    subTacType = New TreeNodeAdvSubItem()
                                    ' TAC_TYPE indexes Tac_Des, so it has to be 0 to 3. Any other
                                    ' value throws, the Catch below shows the message, and folders
                                    ' not yet reached are not built.
                                    subTacType.Text = Tac_Des(NZ(rowOutlet("TAC_TYPE"), 0))
                                    subTacType.HelpText = subTacType.Text
                                    subTacDesc = New TreeNodeAdvSubItem()
                                    subTacDesc.Text = NZ(rowOutlet("TACTIC_DESC"), "")
                                    subTacDesc.HelpText = subTacDesc.Text
                                    subQC = New TreeNodeAdvSubItem()
                                    If rowOutlet("QC_ERRORS") > 0 Then
                                        Dim errorIcon As System.Drawing.Image = TryCast(System.Drawing.Image.FromFile(Logos_Dir & "ERROR2.PNG"), Bitmap)
                                        subQC.RightImage = New Bitmap(errorIcon, New System.Drawing.Size(20, 20))
                                        errorIcon.Dispose()
                                        errorIcon = Nothing
                                        subQC.Text = rowOutlet("QC_ERRORS").ToString & " QC error(s) and/or warning(s) found"
                                        subQC.HelpText = "There are Quality Control Errors and Warnings.  Please fix if possible."
                                    Else
                                        subQC.RightImage = Nothing
                                        subQC.Text = ""
                                    End If
                                    ' Outlet sub items fill the same five columns: outlet ID,
                                    ' outlet name, tactic type text, tactic description and the QC
                                    ' message.
                                    outletNode.SubItems.AddRange(New TreeNodeAdvSubItem() {subItemId, subOutlName, subTacType, subTacDesc, subQC})
                                Next
                            Next
                        Next

                    Next

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Else

            End If
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Builds an OR filter on OUTL_ID from every checked outlet node and hands it to a new
    ''' frmAutoTactics2 window.
    ''' </summary>
    Private Sub AutomaticTacticSelectedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        gTacticCheckNodeWhere = " ("

        For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesOUTL(node.Nodes)
        Next

        ' If the text is still just the opening bracket, no outlet node was checked.
        If gTacticCheckNodeWhere = " (" Then
            MsgBox("No nodes selected")

            Exit Sub
        End If


        ' With outlets 12 and 15 checked, the text is " ( OUTL_ID = 12 Or OUTL_ID = 15 Or";
        ' cutting two characters removes the last Or, and ")" closes the bracket.
        gTacticCheckNodeWhere = gTacticCheckNodeWhere.Substring(0, gTacticCheckNodeWhere.Length() - 2)
        gTacticCheckNodeWhere = gTacticCheckNodeWhere & ")"

        Dim autoTactics As New frmAutoTactics2
        autoTactics.Ini_(gTacticCheckNodeWhere)
        autoTactics.Show()

    End Sub

    ''' <summary>
    ''' Walks the whole subtree depth first and appends " OUTL_ID = &lt;Tag&gt; Or" to the shared
    ''' gTacticCheckNodeWhere for each checked node at level 5; callers set the opening text before
    ''' calling.
    ''' </summary>
    Private Sub GetSelectedNodesOUTL(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection)
        For Each node As TreeNodeAdv In nodes
            If node.Checked And node.Level = 5 Then
                gTacticCheckNodeWhere = gTacticCheckNodeWhere & " OUTL_ID = " & node.Tag & " Or"
            End If
            GetSelectedNodesOUTL(node.Nodes) ' recursive call in case there are child nodes
        Next
    End Sub

    ''' <summary>
    ''' Sets the check state on a node and then on every descendant, top down.
    ''' </summary>
    Private Sub NodosCheckRecursive(ByVal n As TreeNodeAdv, ByVal check As Boolean)
        n.Checked = check
        For Each nodo As TreeNodeAdv In n.Nodes
            NodosCheckRecursive(nodo, check)
        Next
    End Sub

    Dim flagCheckNode As Boolean = False ' flag to prevent recursion

    Private Sub MultiColumnTreeView1_AfterCheck(sender As Object, e As TreeNodeAdvEventArgs) Handles MultiColumnTreeView1.AfterCheck

        ' Setting Checked inside the cascade raises AfterCheck again for each child; those nested
        ' calls see the flag and skip the cascade.
        If Not flagCheckNode Then
            flagCheckNode = True
            ' A level 4 node is left out of the cascade, so checking it does not change its
            ' children.
            If Not e.Node.Level = 4 Then NodosCheckRecursive(e.Node, e.Node.Checked)
            flagCheckNode = False
        End If

        ' The filter text is rebuilt from the checked outlets and then emptied, so after this
        ' handler gTacticCheckNodeWhere is always empty.
        gTacticCheckNodeWhere = " ("

        For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesOUTL(node.Nodes)
        Next
        gTacticCheckNodeWhere = ""
    End Sub

    ''' <summary>
    ''' Appends the Tag of every descendant of a WinForms TreeNode to the caller's list, each parent
    ''' before its children; the list is not cleared first.
    ''' </summary>
    Public Sub GetAllChildren(ByVal parentNode As Windows.Forms.TreeNode, ByVal nodes As List(Of String))
        For Each childNode As Windows.Forms.TreeNode In parentNode.Nodes
            nodes.Add(childNode.Tag)
            GetAllChildren(childNode, nodes)
        Next
    End Sub

    ''' <summary>
    ''' Collapses bottom up, children before the node itself, so every level below is closed and not
    ''' just the top one.
    ''' </summary>
    Private Sub CollapseNode(ByVal node As TreeNodeAdv)
        For Each cn As TreeNodeAdv In node.Nodes
            CollapseNode(cn)
        Next
        node.Expanded = False
    End Sub

    ''' <summary>
    ''' Shows an emptied search box; DoEvents lets the form repaint before the handler returns.
    ''' </summary>
    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SearchTextBox1.Text = ""
        SearchTextBox1.Visible = True
        Me.StatusStripPanelItem1.Visible = True
        SearchTextBox1.BackColor = Color.LightBlue
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs on the search button click. It tests only the fourth level below the top nodes, where
    ''' tactic nodes sit, by comparing upper-cased text with Like.
    ''' </summary>
    Private Sub SearchTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search_TS_BTN.Click
        Try


            ' Fewer than two characters does nothing, and the length test already covers the empty
            ' case.
            If SearchTextBox1.Text = "" Or SearchTextBox1.Text.Length < 2 Then Exit Sub
            Me.MultiColumnTreeView1.BeginUpdate()
            MultiColumnTreeView1.CollapseAll()

            Dim treeNode As TreeNodeAdv

            For i As Integer = 0 To MultiColumnTreeView1.Nodes.Count - 1
                For j As Integer = 0 To MultiColumnTreeView1.Nodes(i).Nodes.Count - 1
                    For k As Integer = 0 To MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes.Count - 1
                        For l As Integer = 0 To MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                            ' The text is wrapped in * to match anywhere. Characters such as ?, #
                            ' or [ keep their Like meaning, so A?C also matches ABC.
                            Dim mystring As String = "*" & SearchTextBox1.Text & "*"
                            treeNode = MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes(l)
                            If MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes(l).Text.ToString().ToUpper() Like mystring.ToUpper Then

                                ' Each match becomes the selected node in turn, so the last match
                                ' ends up selected.
                                MultiColumnTreeView1.SelectedNode = treeNode
                                MultiColumnTreeView1.SelectedNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.Orange)
                                ' Parent is the subfolder and Parent.Parent the folder; expanding
                                ' both, plus the top node, makes the match visible.
                                treeNode.Parent.Expand()
                                treeNode.Parent.Parent.Expand()
                                MultiColumnTreeView1.Nodes(i).Expand()
                            Else

                                ' Non-matches are set back to AliceBlue, which clears orange left
                                ' by an earlier search.
                                treeNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.AliceBlue)
                                If treeNode.Expanded Then CollapseNode(treeNode)
                            End If
                        Next
                    Next
                Next
            Next

            Me.MultiColumnTreeView1.EndUpdate()
            MultiColumnTreeView1.Refresh()
        Catch ex As Exception : MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the calls to migrate made by GetSelectedNodesMigrateTactic; the count keeps growing
    ''' across button clicks.
    ''' </summary>
    Public countSelectedTactics As Integer = 0

    ''' <summary>
    ''' Depth-first walk that migrates each checked node at level 4, passing its Tag as the source
    ''' tactic ID; the walk still goes into those nodes, whose children sit at level 5.
    ''' </summary>
    Private Sub GetSelectedNodesMigrateTactic(ByVal nodes As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvCollection, folder As String, subfolder As String, to_bd As String)

        For Each node As TreeNodeAdv In nodes
            If node.Checked And node.Level = 4 Then
                migrate(node.Tag, folder, subfolder, to_bd)
                countSelectedTactics += 1
            End If
            GetSelectedNodesMigrateTactic(node.Nodes, folder, subfolder, to_bd)
        Next
    End Sub


    ''' <summary>
    ''' Copies every checked tactic from _from_BD into the folder and subfolder shown in the two
    ''' combos; the message appears even when no tactic was checked.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        For Each node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
            GetSelectedNodesMigrateTactic(node.Nodes, cboFolder.Text, cboSubfolder.Text, _from_BD)
        Next
        MsgBox("Tactics have been moved...")
    End Sub
    ''' <summary>
    ''' Copies one source tactic as a new local TACTIC row, then copies its OUTL_TAC rows column by
    ''' column, pointing them at the new ID. The source rows are not touched.
    ''' </summary>
    Public Sub migrate(tacId As String, folder As String, subfolder As String, from_BD As String)
        ' get max id to increment

        Dim Tactic_id As Integer
        ' The new ID is one more than the largest local TACTIC_ID; a maximum of 57 gives 58.
        Tactic_id = NZ(QueryView("select max(TACTIC_ID) from  TACTIC").Rows(0).Item(0), 0) + 1


        ' The copy is made with INSERT ... SELECT from the source database. Folder and subfolder
        ' are replaced by the chosen ones, Ran is set to 0, and tacId goes in unquoted, so it must
        ' be numeric.
        BD.QueryInsert("insert into  TACTIC(TACTIC_ID,TACTIC_DESC,TACTIC_DATE,LEVEL1,LEVEL2,Ran,UserID,ROUTING_METHOD,VOLUME_LIMIT,RUN_ERROR) " & _
                       " select " & Tactic_id & ",TACTIC_DESC,TACTIC_DATE,'" & SqlText(folder) & "','" & SqlText(subfolder) & "',0,UserID,ROUTING_METHOD,VOLUME_LIMIT,RUN_ERROR from " & from_BD & ".TACTIC where TACTIC_ID=" & tacId)
        Dim t_ As DataTable = QueryView("select * from  " & from_BD & ".OUTL_TAC where TACTIC_ID=" & tacId)
        ' Used only for its column list: the destination OUTL_TAC columns decide which source
        ' columns are copied.
        Dim t_out As DataTable = QueryView("Select * from  OUTL_TAC where TACTIC_ID=" & Tactic_id)
        Dim lInsert As String
        Dim lValues As String
        For Each r As DataRow In t_.Rows
            lInsert = " insert into OUTL_TAC ("
            lValues = "  "
            ' Columns are taken in source order, and each outlet row becomes its own INSERT
            ' statement.
            For Each c As DataColumn In t_.Columns

                ' TACTIC_ID is never copied from the source. Every outlet row is tied to the newly
                ' created tactic instead. ID is left out: this database numbers the rows.
                If c.ColumnName = "TACTIC_ID" Then
                    lInsert = lInsert & "`" & c.ColumnName & "`,"
                    lValues = lValues & Tactic_id & ","

                ElseIf c.ColumnName.ToUpper <> "ID" Then
                    ' review if the column is supported
                    Dim Exist As Boolean = False
                    ' Names are compared in upper case, so a column spelled in another letter case
                    ' still matches; source columns with no match here are dropped.
                    For Each c2 As DataColumn In t_out.Columns
                        If c2.ColumnName.ToUpper = c.ColumnName.ToUpper Then Exist = True
                    Next
                    If Exist Then
                        lInsert = lInsert & "`" & c.ColumnName & "`,"
                        Select Case True
                            ' The type name is tested by substring, so Int16, Int32, Int64 and the
                            ' unsigned kinds all land here, and Byte catches both Byte and SByte.
                            Case c.DataType.ToString.Contains("Int") Or c.DataType.ToString.Contains("Byte")
                                lValues = lValues & NZ(r.Item(c.ColumnName), 0) & ","
                            Case c.DataType.ToString.Contains("Double") Or c.DataType.ToString.Contains("Decimal")
                                ' Invariant culture keeps a dot as the decimal separator, so
                                ' 1234.5 is written as 1234.5 and not 1234,5 under a Spanish
                                ' culture.
                                lValues = lValues & Convert.ToString(NZ(r.Item(c.ColumnName), 0), System.Globalization.CultureInfo.InvariantCulture) & ","
                            Case c.DataType.ToString.Contains("Single")
                                lValues = lValues & Convert.ToString(NZ(r.Item(c.ColumnName), 0), System.Globalization.CultureInfo.InvariantCulture) & ","
                            Case c.DataType.ToString.Contains("String")
                                lValues = lValues & "'" & SqlText(NZ(r.Item(c.ColumnName), "")) & "',"
                            Case c.DataType.ToString.Contains("DateTime")
                                ' Dates go through AssembleDateTime, with Now given to NZ as the
                                ' fallback for this column.
                                lValues = lValues & "'" & AssembleDateTime(NZ(r.Item(c.ColumnName), Now)) & "',"
                            Case Else
                                MsgBox("This data type isnt set up, please contact admin")
                                ' An unsupported column is taken back off the column list:
                                ' backtick, name, backtick and comma are name length plus 3
                                ' characters, for example 6 for `FLG`,. The value list is left
                                ' unchanged.
                                lInsert = lInsert.Substring(0, lInsert.Length - c.ColumnName.Length - 3)
                        End Select
                    End If
                End If

            Next
            ' Both lists end with a comma at this point, so that comma is cut before each bracket
            ' is closed.
            lInsert = lInsert.Substring(0, lInsert.Length - 1) & ") values ( "
            lValues = lValues.Substring(0, lValues.Length - 1) & ")"
            BD.QueryInsert(lInsert & " " & lValues)


        Next

    End Sub

End Class
