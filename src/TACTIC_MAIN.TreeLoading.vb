' Builds and drives the tactic tree on the main tactics form. On load it reads the client name,
' styles the multi-column tree and its six columns, and loads the tree ordered by tactic date.
' Load_TREE rebuilds the root node, sets the loadingTree flag and toggles the root's expansion, so
' BeforeExpand fills every group, tactic and outlet node at once from the TACTIC and OUTL_TAC
' tables. A right mouse press records the clicked tactic or outlet in shared fields
' (Local_Active_TACTIC_ID, Local_Estacion, Tactic_Name_Exe) and picks the context menu; the menu
' handlers then read those fields to centre the map, show markers, open tactic forms or delete
' stored distance rows. VerifyRunningTactic guards tactic runs with a flag in SETTINGS.
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports System.Collections.Concurrent
Imports MySql.Data.MySqlClient

Imports Syncfusion.DataSource.Extensions
Imports Syncfusion.Grouping
Imports Syncfusion.GridExcelConverter
Imports Syncfusion.Windows.Forms.Grid.Grouping

Imports Syncfusion.WinForms.ListView
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports Syncfusion.Drawing

Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView


Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "DELCLARATIONS"


#End Region

    Private Sub TEST_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        imageList1 = photoList
        Dim dtempr As DataTable
        ' Rows(0) assumes PRODS has a row with ref_PRod=1; with none, the indexer throws and the
        ' load stops here. NZ turns a null name into "".
        dtempr = BD.queryDataTable("Select CLIENT_NAME  From PRODS Where ref_PRod=1 ")
        Client_Name1 = NZ(dtempr.Rows(0)(0), "")

        With MultiColumnTreeView1
            .LeftImageList = photoList
            .Size = New Size(20, 20)


            .HeaderHeight = 40
            .BackgroundColor = New BrushInfo(Color.LightSteelBlue)
            .ShowOptionButtons = False
            .ShowLines = True
            .ShowRootLines = False


            .BackColor = Color.LightSteelBlue
        End With
        ' Load_TREE adds these column objects to the tree, so they must exist before that call;
        ' they are styled after it, and because the tree holds these same objects, the styling set
        ' below still shows.
        treeColumnAdv1 = New TreeColumnAdv()
        treeColumnAdv2 = New TreeColumnAdv()
        treeColumnAdv3 = New TreeColumnAdv()
        treeColumnAdv4 = New TreeColumnAdv()
        treeColumnAdv5 = New TreeColumnAdv()
        treeColumnAdv6 = New TreeColumnAdv()
        Load_TREE("TACTIC_DATE")

        ''' TREE COLUMN 1 CONFIGURATION ''''
        With treeColumnAdv1
            .Highlighted = False
            .Text = "Tactics"
            .Width = 300
            .HelpText = "Tactics"
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, Color.LightSteelBlue, Color.LightSteelBlue)
            .AreaBackground = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.Vertical, Color.LightSteelBlue, Color.Snow)
            .BorderStyle = BorderStyle.FixedSingle
        End With


        ''''' TREE COLUMN 2 CONFIGURATION ''''
        With treeColumnAdv2
            .HelpText = "DORVANEX or TACTIC ID"
            .Highlighted = False
            .Text = "ID"
            .Width = 60
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
            .Border3DStyle = Border3DStyle.Etched
            .HorizontalAlignment = StringAlignment.Center
        End With
        '''''' TREE COLUMN 3 CONFIGURATION ''''
        With treeColumnAdv3
            .HelpText = "Name"
            .Highlighted = False
            .Text = "Name"
            .Width = 180
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
            .HorizontalAlignment = StringAlignment.Center
        End With
        '''''' TREE COLUMN 4 CONFIGURATION ''''
        With treeColumnAdv4
            .HelpText = "Tac Type"
            .Highlighted = False
            ' The vbNewLine puts the header on two lines within the narrow 40-pixel column.
            .Text = "Tac" & vbNewLine & "Type"
            .HorizontalAlignment = StringAlignment.Center
            .Width = 40
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
        End With


        '''''' TREE COLUMN 5 CONFIGURATION ''''
        With treeColumnAdv5
            .HelpText = "Tac Description"
            .Highlighted = False
            .Text = "Tac Description"
            .Width = 250
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle
        End With
        ''''''' TREE COLUMN 6 CONFIGURATION ''''
        With treeColumnAdv6
            .HelpText = "Tactic Status"
            .Highlighted = False
            .Text = "Tactic Status"
            .Width = 250
            .Background = New Syncfusion.Drawing.BrushInfo(Syncfusion.Drawing.GradientStyle.ForwardDiagonal, Color.LightSteelBlue, Color.LightSteelBlue)
            .BorderStyle = BorderStyle.FixedSingle

        End With
        ' If the SETTINGS query fails or returns no row, the exception is ignored and the migrate
        ' item keeps its visibility; it is hidden only when the setting is null or empty.
        Try
            Dim log As String = NZ(BD.QueryView("select MIGRATE_TACTIC_FROM from SETTINGS").Rows(0)(0), "")
            If log = "" Then
                MigrateSelectedToolStripMenuItem.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from scratch. orderby is placed directly after "order by", so it
    ''' must be a valid column list of TACTIC, such as "TACTIC_DATE". Only the root node is made
    ''' here; its children are built by BeforeExpand when the root is expanded at the end.
    ''' </summary>
    Public Sub Load_TREE(ByVal orderby As String)
        Try
            '' THIS CODE IS USED TO CLEAR THE TREE AND ALL THE ITEMS OF IT
            If Me.MultiColumnTreeView1.Nodes.Count > 0 Then
                ' Root is a field reused across reloads, so its old children are cleared first;
                ' Nodes.Clear below only detaches root from the tree and would leave its old group
                ' nodes attached when it is added back.
                Me.MultiColumnTreeView1.Nodes(0).Nodes.Clear()
            End If
            Me.MultiColumnTreeView1.Nodes.Clear()
            ' Columns are cleared and re-added below, so repeated calls do not duplicate them.
            Me.MultiColumnTreeView1.Columns.Clear()

            ' BCGuser stays empty for DORVANEX users, so they also see the DORVANEX PROD groups.
            ' The same filter is reused by the group queries in BeforeExpand, so the groups match
            ' the tactic list.
            If ApplicationEmpresaUser <> "DORVANEX" Then
                BCGuser = " and level1 <> 'DORVANEX PROD' and level1 <> 'DORVANEX_PROD'"
            End If
            ' dt_TacList stays in memory and is filtered later in BeforeExpand to place each
            ' tactic under its Level1/Level2 group; TACTIC_ID>0 excludes rows with zero or
            ' negative IDs.
            dt_TacList = BD.queryDataTable("Select * FROM TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by " & orderby)

            With root
                .LeftImage = imageList1.Images(Key_Num("DORVANEXLogo", 0))
                .Text = Market_Name
                .Height = 40
                ' Tag "0" marks the root; group nodes carry group names in Tag, and tactic and
                ' outlet nodes carry IDs.
                .Tag = "0"
            End With
            Me.MultiColumnTreeView1.Nodes.AddRange(New TreeNodeAdv() {root})
            With Me.MultiColumnTreeView1
                .SelectedNode = Me.MultiColumnTreeView1.Nodes(0)
                .Columns.AddRange(New TreeColumnAdv() {treeColumnAdv1, treeColumnAdv2, treeColumnAdv3, treeColumnAdv4, treeColumnAdv5, treeColumnAdv6})
                .ShowCheckBoxes = True
                .Nodes(0).Expanded = False
            End With
            ' These loops reset ExpandedOnce down to four levels below the top. Since the root's
            ' children were cleared above, at this point they only reach the root itself, whose
            ' flag must be False or BeforeExpand would exit early.
            Dim i As Integer
            For i = 0 To Me.MultiColumnTreeView1.Nodes.Count - 1
                Me.MultiColumnTreeView1.Nodes(i).ExpandedOnce = False
                Dim ii As Integer
                For ii = 0 To Me.MultiColumnTreeView1.Nodes(i).Nodes.Count - 1
                    Me.MultiColumnTreeView1.Nodes(i).Nodes(ii).ExpandedOnce = False
                    Dim iii As Integer
                    For iii = 0 To Me.MultiColumnTreeView1.Nodes(i).Nodes(ii).Nodes.Count - 1
                        Me.MultiColumnTreeView1.Nodes(i).Nodes(ii).Nodes(iii).ExpandedOnce = False

                        Dim iv As Integer
                        For iv = 0 To Me.MultiColumnTreeView1.Nodes(i).Nodes(ii).Nodes(iii).Nodes.Count - 1
                            Me.MultiColumnTreeView1.Nodes(i).Nodes(ii).Nodes(iii).Nodes(iv).ExpandedOnce = False
                        Next

                    Next


                Next
            Next

            ' loadingTree tells BeforeExpand that the next expansion is a fresh load. Setting
            ' Expanded to False and then True forces an expansion of the root, which fires
            ' BeforeExpand and fills the tree.
            loadingTree = True
            Me.MultiColumnTreeView1.Nodes(0).Expanded = False
            Me.MultiColumnTreeView1.Nodes(0).Expanded = True
            root.ShowPlusMinus = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the entire tree on the first root expansion after Load_TREE. Later expansions of group
    ''' or tactic nodes also come here, but with loadingTree already False they add nothing, since
    ''' their children already exist; nodes that have expanded before exit at once.
    ''' </summary>
    Private Sub MultiColumnTreeView1_BeforeExpand(sender As Object, e As TreeViewAdvCancelableNodeEventArgs) Handles MultiColumnTreeView1.BeforeExpand

        Try
            If e.Node.ExpandedOnce Then
                Exit Sub
            End If
            If loadingTree Then
                ' Cleared before the build, so only this one expansion builds the tree; every
                ' other expansion falls through to the empty Else.
                loadingTree = False
                Dim dtDORVANEX_Data As New DataTable
                Dim valueBCGID As String
                Dim dt_Level1bcg As DataTable
                Dim dt_tac_level2 As DataTable


                ' All outlet rows for all tactics are read in one query and then split per tactic
                ' with DataTable.Select, instead of one query per tactic.
                dtDORVANEX_Data = BD.queryDataTable("Select TACTIC_ID, OUTL_ID, Outl_name, P1_BR_NAME, Suburb, TAC_TYPE, TACTIC_DESC, QC_ERRORS FROM OUTL_TAC WHERE TACTIC_ID>0 ;")
                valueBCGID = ""
                ' Both group queries reuse BCGuser from Load_TREE, so the groups are filtered the
                ' same way as the tactics in dt_TacList.
                dt_Level1bcg = BD.queryDataTable("Select distinct Level1 FROM TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1;")
                dt_tac_level2 = BD.queryDataTable("Select distinct Level1, Level2 FROM TACTIC WHERE TACTIC_ID>0 " & BCGuser & " order by Level1,Level2;")

                Me.MultiColumnTreeView1.RightImageList = Me.ImageList2

                ''''' THIS IS THE FIRST LEVEL OF THE TREE WHICH ARE THE LEVELS 

                Try
                    For Each dr As DataRow In dt_Level1bcg.Rows
                        Dim DORVANEX_Level1 As New TreeNodeAdv(dr("Level1").ToString)
                        With DORVANEX_Level1
                            .Tag = dr("Level1").ToString
                            .OpenImage = imageList1.Images(Key_Num("FOLDER_OPEN", 0))
                            .Height = 30
                            .ClosedImage = imageList1.Images(Key_Num("FOLDER", 0))
                        End With
                        Me.root.Nodes.Add(DORVANEX_Level1)
                        '''ADDING THE LEVEL 2
                        For Each dr2 As DataRow In dt_tac_level2.Select("level1='" & dr("Level1").ToString.Replace("'", "''") & "'", "Level2")
                            Dim DORVANEX_Level2 As New TreeNodeAdv(dr2("Level2").ToString)
                            With DORVANEX_Level2
                                .Tag = dr2("Level2")
                                .ClosedImage = imageList1.Images(Key_Num("SUBFOLDER", 0))
                                .OpenImage = imageList1.Images(Key_Num("SUBFOLDER_OPEN", 0))
                                .Height = 30
                            End With
                            DORVANEX_Level1.Nodes.Add(DORVANEX_Level2)

                            ''' ADDING THE LEVEL 3'''''
                            For Each dr3 As DataRow In dt_TacList.Select("level1='" & dr2("Level1").ToString.Replace("'", "''") & "' and level2='" & dr2("Level2").ToString.Replace("'", "''") & "'")
                                Dim DORVANEX_Level3 As New TreeNodeAdv(dr3("TACTIC_DESC").ToString)
                                With DORVANEX_Level3
                                    ' Tag holds TACTIC_ID, which the right-click handler reads
                                    ' back as the active tactic.
                                    .Tag = dr3("TACTIC_ID")
                                    .Height = 30
                                    ' RAN chooses the icon: run tactics get the world icon, the
                                    ' rest the unran icon. A null RAN makes this If throw, and the
                                    ' inner Catch then shows its message and stops the build.
                                    If dr3("RAN") Then
                                        .LeftImage = imageList1.Images(Key_Num("WORLD", 0))
                                    Else
                                        .LeftImage = imageList1.Images(Key_Num("UNRAN_TATIC", 0))
                                    End If
                                End With
                                DORVANEX_Level2.Nodes.Add(DORVANEX_Level3)
                                ' Subitems fill the columns after the first, in order ID, Name,
                                ' Tac Type and Tac Description. A tactic row shows its ID, leaves
                                ' Name and Type blank and puts RUN_ERROR under the description
                                ' column; every subitem's HelpText is the tactic ID.
                                Dim Subitem1 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                With Subitem1
                                    .Text = dr3("TACTIC_ID")
                                    .HelpText = Subitem1.Text
                                    .Alignment = StringAlignment.Center

                                End With
                                Dim Subitem2 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                With Subitem2
                                    .Text = ""
                                    .HelpText = Subitem1.Text
                                    .Alignment = StringAlignment.Center
                                End With
                                Dim Subitem3 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                With Subitem3
                                    .Text = ""
                                    .HelpText = Subitem1.Text
                                    .Alignment = StringAlignment.Center
                                End With
                                Dim Subitem4 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                With Subitem4
                                    .Text = dr3("RUN_ERROR")
                                    .HelpText = Subitem1.Text
                                    .Alignment = StringAlignment.Center
                                End With
                                DORVANEX_Level3.SubItems.AddRange(New TreeNodeAdvSubItem() {Subitem1, Subitem2, Subitem3, Subitem4})
                                ''' ADDING THE LEVEL 4'''''
                                For Each dr4 As DataRow In dtDORVANEX_Data.Select("TACTIC_ID=" & dr3("TACTIC_ID") & "")

                                    Dim DORVANEX_Level4 As New TreeNodeAdv(dr4("OUTL_ID").ToString)
                                    With DORVANEX_Level4
                                        ' The outlet icon is the image list entry that Key_Num
                                        ' returns for the row's P1_BR_NAME.
                                        .LeftImage = imageList1.Images(Key_Num(dr4("P1_BR_NAME"), 1))

                                        ' Right image index 0 refers to ImageList2, set as
                                        ' RightImageList above; outlets with QC_ERRORS above 0 get
                                        ' that marker, and the others get none.
                                        If dr4("QC_ERRORS") > 0 Then
                                            DORVANEX_Level4.RightImageIndices = {0}
                                        Else
                                            DORVANEX_Level4.RightImage = Nothing
                                        End If

                                        .Tag = dr4("OUTL_ID").ToString
                                        .Height = 25
                                    End With
                                    DORVANEX_Level3.Nodes.Add(DORVANEX_Level4)

                                    ' Outlet subitems fill all five extra columns: OUTL_ID, outlet
                                    ' name, the Tac_Des text for TAC_TYPE (null read as 0),
                                    ' TACTIC_DESC and a QC message.
                                    Dim Subitem10 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                    With Subitem10
                                        .Text = dr4("OUTL_ID")
                                        .HelpText = Subitem10.Text
                                        .Alignment = StringAlignment.Center
                                    End With

                                    Dim Subitem11 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                    Subitem11 = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                    With Subitem11
                                        .Text = dr4("OUTL_NAME").ToString
                                        .HelpText = Subitem11.Text
                                    End With

                                    Dim Subitem12 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                    Subitem12.Text = Tac_Des(NZ(dr4("TAC_TYPE"), 0))
                                    With Subitem12
                                        .HelpText = .Text
                                    End With

                                    Dim Subitem13 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                    Subitem13.Text = NZ(dr4("TACTIC_DESC"), "")
                                    With Subitem13
                                        .HelpText = .Text
                                    End With
                                    Dim Subitem14 As New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItem
                                    If dr4("QC_ERRORS") > 0 Then
                                        Subitem14.RightImageIndices = {0}
                                        ' For example, QC_ERRORS = 3 shows "3 QC error(s) and/or
                                        ' warning(s) found" with the marker icon, while 0 leaves
                                        ' the column blank.
                                        Subitem14.Text = dr4("QC_ERRORS").ToString & " QC error(s) and/or warning(s) found"
                                        Subitem14.HelpText = "There are Quality Control Errors and Warnings.  Please fix if possible."
                                    Else
                                        Subitem14.RightImage = Nothing
                                        Subitem14.Text = ""
                                    End If
                                    DORVANEX_Level4.SubItems.AddRange(New TreeNodeAdvSubItem() {Subitem10, Subitem11, Subitem12, Subitem13, Subitem14})

                                Next
                            Next

                        Next
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            Else

            End If
        Catch

        End Try

    End Sub


    ''' <summary>
    ''' Chooses the tree's context menu for the right-clicked node and records the node's IDs in the
    ''' shared fields that the menu handlers read. The blank menu is set first, so any level not
    ''' matched below, such as the Level2 group nodes at level 3, gets no actions.
    ''' </summary>
    Private Sub MCTV_DORVANEX_RightClick_Handle(ByVal RclikedNode As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv)
        Me.MultiColumnTreeView1.ContextMenuStrip = Me.BlankContextMenuStrip1
        'check if the user that logged in is from DORVANEX and match it with the form mdiparent
        ' to see if cc is allowed to run the options that are exclusive to DORVANEX

        If ApplicationEmpresaUser = "DORVANEX" Then
            TradeAreaDefinitionSelectedToolStripMenuItem.Visible = True
        Else
            TradeAreaDefinitionSelectedToolStripMenuItem.Visible = False
        End If

        ' Levels 0 to 2, which hold the root and the Level1 groups, get the ordering menu.
        If RclikedNode.Level = 0 Or RclikedNode.Level = 1 Or RclikedNode.Level = 2 Then
            Me.MultiColumnTreeView1.ContextMenuStrip = Me.menuOrderBy
        ElseIf RclikedNode.Level = 4 Then
            ''Sea for a tactic
            Me.MultiColumnTreeView1.ContextMenuStrip = Me.TACTIC_MENU
            ' For a tactic node, Text is the description and Tag the TACTIC_ID set in
            ' BeforeExpand; the Paste item shows only while StoreCopiedtoClipboard is True, and
            ' Nodetodelete keeps this node for the menu's actions.
            Tactic_Name_Exe = RclikedNode.Text
            Local_Active_TACTIC_ID = RclikedNode.Tag
            If StoreCopiedtoClipboard = True Then
                Me.TACTIC_MENU.Items("Paste_TSM").Visible = True
            Else
                Me.TACTIC_MENU.Items("Paste_TSM").Visible = False
            End If

            Nodetodelete = RclikedNode
        ElseIf RclikedNode.Level = 5 Then
            ''sea for an outlet
            Local_Active_TACTIC_ID = CInt(RclikedNode.Parent.Tag)
            Local_Estacion = CInt(RclikedNode.Tag)
            Tactic_Name_Exe = RclikedNode.Parent.Text
            Me.MultiColumnTreeView1.ContextMenuStrip = Me.OUTLET_MENU
        ElseIf RclikedNode.Level = 0 Then
            '''sea for a DORVANEX 

        End If

    End Sub
    ''' <summary>
    ''' The menu is picked on the mouse press, before the context menu opens, so it matches the node
    ''' under the pointer; a press on empty space leaves the previous menu in place.
    ''' </summary>
    Private Sub MultiColumnTreeView1_MouseDown(sender As Object, e As MouseEventArgs) Handles MultiColumnTreeView1.MouseDown
        Try
            If e.Button = MouseButtons.Right Then
                Dim RclikedNode As TreeNodeAdv

                RclikedNode = MultiColumnTreeView1.GetNodeAtPoint(New Point(e.X, e.Y))

                If RclikedNode IsNot Nothing Then
                    MCTV_DORVANEX_RightClick_Handle(RclikedNode)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Centres the map on the outlet last right-clicked. With no matching OUTL_TAC row, Rows(0)
    ''' throws; null coordinates become 0. PointLatLng takes latitude first, so LATY_NUM is passed
    ''' first.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles TSM_CENTER_MAP.Click
        Dim dt As New DataTable
        dt = BD.QueryView("SELECT LONX_NUM, LATY_NUM from OUTL_TAC where OUTL_ID= " & Local_Estacion & " And Tactic_ID=" & Local_Active_TACTIC_ID & ";")
        Dim tempo As DataRow
        tempo = dt.Rows(0)
        _myBCGmap.Position = New PointLatLng(NZ(tempo.Item("LATY_NUM"), 0), NZ(tempo.Item("LONX_NUM"), 0))

    End Sub

    ''' <summary>
    ''' Shows the tactic's description on the main form, draws its markers, then centres on one of
    ''' its outlets (limit 1). DoEvents lets the form repaint the new text before the marker work. A
    ''' tactic with no outlets makes Rows(0) throw after the markers are drawn, which ends in the
    ''' message box.
    ''' </summary>
    Private Sub Visualizar_Tactica_Click(sender As Object, e As EventArgs) Handles Visualizar_Tactica.Click
        Try
            _mymainForm.TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC.TACTIC_DESC From(TACTIC) Where TACTIC.TACTIC_ID=" & Local_Active_TACTIC_ID.ToString()).Rows(0)(0).ToString

            _mymainForm.TS_TXT_ACTIVE_CASE.Text = BD.QueryView("Select TACTIC.TACTIC_DESC From(TACTIC) Where TACTIC.TACTIC_ID=" & Local_Active_TACTIC_ID.ToString()).Rows(0)(0).ToString

            Application.DoEvents()
            Visualize_Markers(Active_Product, _tbAutoComplete, _combEds, _imagelist, "", Local_Active_TACTIC_ID)
            Dim dt As New DataTable
            dt = BD.QueryView("SELECT LONX_NUM, LATY_NUM from OUTL_TAC where  Tactic_ID=" & Local_Active_TACTIC_ID & " limit 1;")
            Dim tempo As DataRow
            tempo = dt.Rows(0)
            _myBCGmap.Position = New PointLatLng(NZ(tempo.Item("LATY_NUM"), 0), NZ(tempo.Item("LONX_NUM"), 0))

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Works as a lock in SETTINGS: any value above 0 (null read as 0) refuses with a message and
    ''' returns False; otherwise it sets the flag to 1 and returns True, so a True result means the
    ''' caller now holds the lock, which nothing in this method clears.
    ''' </summary>
    Public Function VerifyRunningTactic() As Boolean
        'this function is to check if there is a tactic running by some other user in the TERMINAL
        ' OR Not. And in case there is then To Inform on what to do
        If NZ(BD.QueryView("select RUNNNG_TACTIC from SETTINGS").Rows(0)(0), 0) > 0 Then
            MsgBox("Either another user may be running a tactic on this market, or you were running a tactic and ended abruptly." & vbNewLine & " Please wait a couple of minutes untill that process finishes and try again, or " & vbNewLine & "you may Unlock the system by pressing on the Lock button." & vbNewLine & "Thanks for your patience...")
            Return False
        Else
            BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=1")
            Return True
        End If
    End Function
    ''' <summary>
    ''' Opens the distance override form modally for the tactic last right-clicked.
    ''' </summary>
    Private Sub DistanceOverrideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmDistanceOverride.Click
        Dim frmten As New tacticCROverride
        frmten.Ini_(Local_Active_TACTIC_ID, Tactic_Name_Exe)
        frmten.ShowDialog()
    End Sub

    ''' <summary>
    ''' The market analysis form opens non-modally with the map and main form, so several can be
    ''' open at once.
    ''' </summary>
    Private Sub MarketAnalisysToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketAnalisysToolStripMenuItem.Click
        '' MarketAnalysis
        With New TreeViewCSTtactic
            .INI(_myBCGmap, _mymainForm)
            .Ini_(Local_Active_TACTIC_ID, Tactic_Name_Exe)
            .Show()
        End With

    End Sub


    ''' <summary>
    ''' Deletes the tactic's stored CR rows only for a positive ID; "Done" shows even when nothing
    ''' was deleted.
    ''' </summary>
    Private Sub DistanceFlushToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmDistanceFlush.Click
        If Local_Active_TACTIC_ID > 0 Then
            BD.QueryDelete("delete from CR where tactic_id=" & Local_Active_TACTIC_ID)
        End If
        MsgBox("Done")
    End Sub

End Class
