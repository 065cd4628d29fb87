Imports System.Reflection
Imports GMap.NET
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView

''' <summary>The tactic manager (TACTIC_MAIN) opened from the main window's Tactics button, on the sample market.</summary>
Public Class TacticTests

    Friend Shared Function OpenTactics(ByVal main As frmDORVANEXMain) As TACTIC_MAIN
        main.Show()
        Application.DoEvents()
        main.TSB_Tactics.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of TACTIC_MAIN).Last()
    End Function

    ''' <summary>Runs sample tactic 1 from the tree as TACTIC_MAIN's Run button runs it.</summary>
    Friend Shared Function RunTactic1(ByVal main As frmDORVANEXMain) As TACTIC_MAIN
        Dim tactics = OpenTactics(main)
        Using New DialogAnswerer("Yes")
            Press(tactics, "Ejecutar_Tactic_TSB", Tactic(tactics, 1))
        End Using
        Return tactics
    End Function

    ''' <summary>Clicks TACTIC_MAIN's tool-strip button of this name, with the node (when given) chosen in the tree.</summary>
    Friend Shared Sub Press(ByVal tactics As TACTIC_MAIN, ByVal button As String, Optional ByVal node As TreeNodeAdv = Nothing)
        If node IsNot Nothing Then tactics.MultiColumnTreeView1.SelectedNode = node
        tactics.ToolStrip2.Items(button).PerformClick()
        Application.DoEvents()
    End Sub

    Friend Shared Function Opened(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    Friend Shared Function Nodes(ByVal tactics As TACTIC_MAIN) As IEnumerable(Of TreeNodeAdv)
        Dim all As New List(Of TreeNodeAdv)
        Dim walk As Action(Of TreeNodeAdvCollection) = Sub(ns)
                                                          all.AddRange(ns)
                                                          For Each n In ns : walk(n.Nodes) : Next
                                                      End Sub
        walk(tactics.MultiColumnTreeView1.Nodes)
        Return all
    End Function

    Friend Shared Function Tactic(ByVal tactics As TACTIC_MAIN, ByVal id As Integer) As TreeNodeAdv
        Return Nodes(tactics).Single(Function(n) n.Level = 4 AndAlso CInt(n.Tag) = id)
    End Function

    Friend Shared Function Outlet(ByVal tactics As TACTIC_MAIN, ByVal tacticId As Integer, ByVal outletId As Integer) As TreeNodeAdv
        Return Tactic(tactics, tacticId).Nodes.Single(Function(n) n.Text = CStr(outletId))
    End Function

    ''' <summary>Right-clicks the node's row in the tree and clicks the item of the menu the tree then offers.</summary>
    Friend Shared Sub RightClick(ByVal tactics As TACTIC_MAIN, ByVal node As TreeNodeAdv, ByVal item As String)
        Dim tree = tactics.MultiColumnTreeView1
        Dim p = node.Parent
        While p IsNot Nothing
            p.Expanded = True
            p = p.Parent
        End While
        Dim y = Enumerable.Range(0, 3000).First(Function(i) tree.GetNodeAtPoint(New Point(5, i)) Is node)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(tree, {New MouseEventArgs(MouseButtons.Right, 1, 5, y, 0)})
        MenuItem(tree.ContextMenuStrip.Items, item).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The part of the item that shows on the screen: inside its strip and every control around it, the window too.</summary>
    Friend Shared Function Shown(ByVal item As ToolStripItem) As Rectangle
        If Not item.Visible OrElse item.Placement <> ToolStripItemPlacement.Main Then Return Rectangle.Empty
        Dim part = item.Owner.RectangleToScreen(item.Bounds)
        Dim c As Control = item.Owner
        While c IsNot Nothing
            part.Intersect(c.RectangleToScreen(c.ClientRectangle))
            c = c.Parent
        End While
        Return part
    End Function

    ''' <summary>Clicks the middle of the item's shown part as the mouse does: moves there, presses and releases.</summary>
    Friend Shared Sub Click(ByVal item As ToolStripItem)
        Dim part = Shown(item)
        Dim p = item.Owner.PointToClient(part.Location + New Size(part.Width \ 2, part.Height \ 2))
        For Each handler In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item.Owner,
                {New MouseEventArgs(If(handler = "OnMouseMove", MouseButtons.None, MouseButtons.Left), 1, p.X, p.Y, 0)})
        Next
        Application.DoEvents()
    End Sub

    Private Shared Function MenuItem(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripItem
        For Each i As ToolStripItem In items
            If i.Name = name Then Return i
            Dim sub_ = If(TypeOf i Is ToolStripMenuItem, MenuItem(CType(i, ToolStripMenuItem).DropDownItems, name), Nothing)
            If sub_ IsNot Nothing Then Return sub_
        Next
        Return Nothing
    End Function

    ''' <summary>The tactic of this name holds these outlets, in the database and in the tree; gives its id.</summary>
    Private Shared Function TacticOutlets(ByVal tactics As TACTIC_MAIN, ByVal name As String, ParamArray outlets() As Integer) As Integer
        Dim id = CInt(Value("Select TACTIC_ID From TACTIC Where TACTIC_DESC=@p0", name))
        Assert.Equal(outlets, BD.queryDataTable("Select OUTL_ID From OUTL_TAC Where TACTIC_ID=@p0 Order By OUTL_ID", id).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
        Assert.Equal(outlets, Tactic(tactics, id).Nodes.Select(Function(n) CInt(n.Text)).OrderBy(Function(o) o))
        Return id
    End Function

    Friend Shared Function Value(ByVal sql As String, ParamArray values() As Object) As Object
        Return BD.queryDataTable(sql, values).Rows(0)(0)
    End Function

    <Fact>
    Public Sub Tree_shows_the_sample_folders_tactics_and_outlets()
        TestDb.Reset()
        BD.QueryUpdate("Update OUTL_TAC Set QC_ERRORS=2 Where TACTIC_ID=1 And OUTL_ID=104")
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main)
            Dim market = tactics.MultiColumnTreeView1.Nodes.Single()
            Assert.Equal("Colombia - Pereira", market.Text)
            Dim pereira = market.Nodes.Single()
            Assert.Equal({"Pereira", "Expansion", "Red actual"}, {pereira.Text, pereira.Nodes(0).Text, pereira.Nodes(1).Text})
            Assert.Equal({"Nueva EDS Av. 30 de Agosto", "Cierre Ruta Alamos"}, {Tactic(tactics, 1).Text, Tactic(tactics, 2).Text})
            Assert.Same(pereira.Nodes(1), Tactic(tactics, 2).Parent)
            Assert.Equal({"104", "113"}, Tactic(tactics, 1).Nodes.Select(Function(n) n.Text).OrderBy(Function(t) t))
            Assert.Equal({"104", "Ruta Cuba", "Cambio", "Nueva EDS Av. 30 de Agosto", "2 QC error(s) and/or warning(s) found"},
                         Outlet(tactics, 1, 104).SubItems.Select(Function(s) s.Text))
            Assert.Equal({0}, Outlet(tactics, 1, 104).RightImageIndices)
            Assert.Equal(1, tactics.MultiColumnTreeView1.RightImageList.Images.Count)
            Assert.Equal("Cierre", Outlet(tactics, 2, 107).SubItems(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub Search_highlights_the_tactic_whose_name_matches()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main)
            RightClick(tactics, tactics.MultiColumnTreeView1.Nodes(0), "SearchToolStripMenuItem")
            Assert.Equal(100, Shown(tactics.SearchTextBox1).Width)     ' the whole box, as designed
            tactics.SearchTextBox1.Text = "alamos"
            Click(tactics.Search_TS_BTN)
            Assert.Same(Tactic(tactics, 2), tactics.MultiColumnTreeView1.SelectedNode)
            Assert.Equal(Color.Orange, Tactic(tactics, 2).NodeStyle.Background.BackColor)
            Assert.Equal(Color.AliceBlue, Tactic(tactics, 1).NodeStyle.Background.BackColor)
            Assert.True(Tactic(tactics, 2).Parent.Expanded)
        End Using
    End Sub

    <Fact>
    Public Sub Run_writes_the_results_through_the_model_and_releases_the_lock_while_a_held_lock_refuses_a_run()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main), answers As New DialogAnswerer("Yes")
            tactics.MultiColumnTreeView1.SelectedNode = Tactic(tactics, 1)
            tactics.ToolStrip2.Items("Ejecutar_Tactic_TSB").PerformClick()
            Assert.Equal(1, CInt(Value("Select RAN From TACTIC Where TACTIC_ID=1")))
            Assert.True(CInt(Value("Select Count(*) From VVSR_TAC Where TACTIC_ID=1 And OUTL_ID=113")) > 0)
            Assert.Equal(0, CInt(Value("Select RUNNNG_TACTIC From SETTINGS")))
        End Using
        BD.QueryUpdate("Update SETTINGS Set RUNNNG_TACTIC=1")
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main), answers As New DialogAnswerer("Yes", "OK")
            tactics.MultiColumnTreeView1.SelectedNode = Tactic(tactics, 2)
            tactics.ToolStrip2.Items("Ejecutar_Tactic_TSB").PerformClick()
            Assert.Equal(2, answers.Seen.Count)     ' the confirmation, then the refusal
            Assert.Equal(0, CInt(Value("Select Count(*) From VVSR_TAC Where TACTIC_ID=2")))
            Assert.Equal(1, CInt(Value("Select RUNNNG_TACTIC From SETTINGS")))
            Assert.Equal(0, CInt(Value("Select RAN From TACTIC Where TACTIC_ID=2")))
        End Using
    End Sub

    <Fact>
    Public Sub Outlet_menu_shows_the_changes_copies_the_outlet_to_a_new_tactic_and_deletes_it()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main), answers As New DialogAnswerer("OK", "text:Copia Ruta Cuba", "", "No", "Yes")
            RightClick(tactics, Outlet(tactics, 1, 104), "TSM_TAC_CHANGES_RPT")
            Assert.Contains(answers.Seen, Function(seen) seen.Contains("Tactic Changes - 104 / Nueva EDS Av. 30 de Agosto"))
            RightClick(tactics, Outlet(tactics, 1, 104), "TSM_COPY_OUTL")
            Dim id = TacticOutlets(tactics, "Copia Ruta Cuba", 104)
            Assert.Equal(14800, CInt(Value("Select GAS_ATTD_GRD1_PRICE From OUTL_TAC Where TACTIC_ID=@p0 And OUTL_ID=104", id)))
            BD.QueryUpdate("Update TACTIC Set RAN=1 Where TACTIC_ID=1")
            RightClick(tactics, Outlet(tactics, 1, 104), "TSM_Delete_OUTL")     ' answered No: the tactic keeps its run
            Assert.Equal(1, CInt(Value("Select RAN From TACTIC Where TACTIC_ID=1")))
            RightClick(tactics, Outlet(tactics, 1, 104), "TSM_Delete_OUTL")
            Assert.Equal(0, CInt(Value("Select Count(*) From OUTL_TAC Where TACTIC_ID=1 And OUTL_ID=104")))
            Assert.Equal(0, CInt(Value("Select RAN From TACTIC Where TACTIC_ID=1")))
            Assert.Equal({"113"}, Tactic(tactics, 1).Nodes.Select(Function(n) n.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Tactic_menu_renames_moves_copies_pastes_and_deletes_a_tactic()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main),
              answers As New DialogAnswerer("text:Nueva EDS Calle 50", "OK", "text:Pereira 2024", "OK", "text:Nuevas", "OK", "Yes")
            RightClick(tactics, Tactic(tactics, 1), "CambiarNombreToolStripMenuItem1")
            Assert.Equal("Nueva EDS Calle 50", Tactic(tactics, 1).Text)
            RightClick(tactics, Tactic(tactics, 1), "ChangeFolderToolStripMenuItem")
            Assert.Equal({"Pereira 2024", "Nuevas"}, {Tactic(tactics, 1).Parent.Parent.Text, Tactic(tactics, 1).Parent.Text})

            RightClick(tactics, Tactic(tactics, 2), "CopiarToolStripMenuItem1")
            RightClick(tactics, Tactic(tactics, 1), "Paste_TSM")
            Assert.Equal({"104", "107", "113"}, Tactic(tactics, 1).Nodes.Select(Function(n) n.Text).OrderBy(Function(t) t))
            Assert.Equal(3, CInt(Value("Select TAC_TYPE From OUTL_TAC Where TACTIC_ID=1 And OUTL_ID=107")))

            RightClick(tactics, Tactic(tactics, 2), "EliminarToolStripMenuItem1")
            Assert.Equal(0, CInt(Value("Select Count(*) From TACTIC Where TACTIC_ID=2")) + CInt(Value("Select Count(*) From OUTL_TAC Where TACTIC_ID=2")))
            Assert.DoesNotContain(Nodes(tactics), Function(n) n.Level = 4 AndAlso CInt(n.Tag) = 2)
        End Using
    End Sub

    <Fact>
    Public Sub Change_folder_cancelled_on_the_subfolder_box_leaves_the_tactic_where_it_was()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main), answers As New DialogAnswerer("text:Otra", "OK", "Cancel")
            RightClick(tactics, Tactic(tactics, 1), "ChangeFolderToolStripMenuItem")
            Assert.Equal({"Pereira", "Expansion"}, BD.queryDataTable("Select Level1, Level2 From TACTIC Where TACTIC_ID=1").Rows(0).ItemArray)
            Assert.Equal({"Pereira", "Expansion"}, {Tactic(tactics, 1).Parent.Parent.Text, Tactic(tactics, 1).Parent.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Deleting_the_default_view_tactic_sets_the_default_view_back_to_the_base()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main), answers As New DialogAnswerer("Yes")
            RightClick(tactics, Tactic(tactics, 2), "SetAsDefaultViewToolStripMenuItem")
            Assert.Equal(2, CInt(Value("Select MAIN_TACTIC_ID From SETTINGS")))
            RightClick(tactics, Tactic(tactics, 2), "EliminarToolStripMenuItem1")
        End Using
        Assert.Equal(0, CInt(Value("Select MAIN_TACTIC_ID From SETTINGS")))
        Using main As New frmDORVANEXMain
            main.Show()
            Application.DoEvents()
            Assert.Equal("Base", main.TS_TXT_ACTIVE_CASE.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Merge_puts_the_checked_outlets_into_a_new_tactic()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main),
              answers As New DialogAnswerer("Yes", "text:Expansion y cierre", "Choose Tactic", "OK")
            Outlet(tactics, 1, 113).Checked = True
            Tactic(tactics, 2).Checked = True
            RightClick(tactics, tactics.MultiColumnTreeView1.Nodes(0), "MergeSelectedToolStripMenuItem")
            TacticOutlets(tactics, "Expansion y cierre", 107, 113)
        End Using
    End Sub

    <Fact>
    Public Sub Trade_area_definition_saves_an_area_polygon_around_the_tactic_outlet_and_its_top_outlets()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main), answers As New DialogAnswerer("text:80", "OK", "OK")
            Assert.True(Modelo.Run_INI_Convenience_ratings(tactics, New ToolStripProgressBar, New ToolStripStatusLabel, 2, False, CInt(DRANENIX.My.Settings.ATCF), Language))
            tactics.MultiColumnTreeView1.SelectedNode = Tactic(tactics, 2)
            tactics.ToolStrip2.Items("ToolStripButton4").PerformClick()
            Dim area = BD.queryDataTable("Select AREA_ID, TACTIC_ID, LEVEL1 From AREAS Where OUTL_ID=107").Rows.Cast(Of DataRow).Single()
            Assert.Equal({2, 2}, {CInt(area(0)), CInt(area(1))})
            Assert.Equal("Trade Areas", area(2))
            Assert.True(CInt(Value("Select Count(*) From AREAS_COORDINATES Where AREA_ID=2")) >= 4)
            Dim top = CInt(Value("Select OUTL_ID From VVSR_TAC Where TACTIC_ID=2 And Ref_Prod=1 Order By Abs(DIFF) Desc Limit 1"))
            For Each outletId In {107, top}
                Assert.Equal(1, CInt(Value("Select ST_Contains(a.BOUNDS, Point(o.LATY_NUM, o.LONX_NUM)) From AREAS a, OUTL o Where a.AREA_ID=2 And o.OUTL_ID=@p0", outletId)))
            Next
            polygons.Polygons.Clear()
        End Using
    End Sub

    <Fact>
    Public Sub Migrate_copies_a_tactic_from_the_other_schema()
        Dim source = TestDb.Name & "_src"
        TestDb.UseTestDatabase(source)
        TestDb.RunScript("db/schema.sql")
        TestDb.RunScript("tests/data/migrate_source.sql")
        TestDb.Reset()
        BD.QueryUpdate("Update SETTINGS Set MIGRATE_TACTIC_FROM=@p0", source)
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main), timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       Dim migrate = Application.OpenForms.OfType(Of frmMigrate).FirstOrDefault()
                                       If migrate Is Nothing Then Return
                                       timer.Stop()
                                       Dim tactic = migrate.MultiColumnTreeView1.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
                                       Assert.Equal("Cambio", tactic.Nodes(0).SubItems(2).Text)
                                       tactic.Checked = True
                                       migrate.cboFolder.Text = "Migradas"
                                       ' answers "Tactics have been moved..." and closes the migrate window
                                       Using New DialogAnswerer()
                                           migrate.Button5.PerformClick()
                                       End Using
                                   End Sub
            timer.Start()
            RightClick(tactics, tactics.MultiColumnTreeView1.Nodes(0), "MigrateSelectedToolStripMenuItem")
            Dim id = TacticOutlets(tactics, "Remodelacion Petrosur Av. del Rio", 102, 120)
            Assert.Equal("Migradas", Value("Select Level1 From TACTIC Where TACTIC_ID=@p0", id))
        End Using
    End Sub

    <Fact>
    Public Sub Visualize_puts_the_tactic_outlets_on_the_main_map()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = OpenTactics(main)
            RightClick(tactics, Tactic(tactics, 1), "Visualizar_Tactica")
            Assert.Equal("Nueva EDS Av. 30 de Agosto", main.TS_TXT_ACTIVE_CASE.Text)
            Assert.Equal(13, Outlet_Overlay.Markers.Count)
            Assert.True(Outlet_Overlay.Markers.Any(Function(m) m.Position.Equals(New PointLatLng(4.8052, -75.7003))))
            Dim first = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL_TAC Where TACTIC_ID=1 Limit 1").Rows(0)
            Assert.Equal(New PointLatLng(first(0), first(1)), main.GMapControl1.Position)
        End Using
    End Sub

End Class
