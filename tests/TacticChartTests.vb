Imports GMap.NET
Imports TT = DRANENIX.Tests.TacticTests

''' <summary>The analysis forms of TACTIC_MAIN's tactic and outlet menus, on sample tactic 1 run from the tree.</summary>
Public Class TacticChartTests

    <Fact>
    Public Sub Analysis_menus_show_the_tactics_results()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main)
            ' Real Vol: CALC_VOL by brand, one series for the tactic.
            TT.RightClick(tactics, TT.Tactic(tactics, 1), "RealVolToolStripMenuItem")
            Dim pane = TT.Opened(Of frmGraphicStrategia).zgc.GraphPane
            Dim bars = pane.CurveList.Single()
            For i = 0 To pane.XAxis.Scale.TextLabels.Length - 1
                Assert.Equal(CDbl(TT.Value("Select SUM(CALC_VOL) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 And BR_NAME=@p0", pane.XAxis.Scale.TextLabels(i))), bars.Points(i).Y, 3)
            Next

            ' Summary: the new build's volume, what the competitors lose and the net gain, per product.
            TT.RightClick(tactics, TT.Tactic(tactics, 1), "SummaryToolStripMenuItem")
            Dim gas = DirectCast(TT.Opened(Of FRM_NB_SUMMARY).DataGridView1.DataSource, DataTable).Select("Ref_Prod=1").Single()
            Assert.Equal(CDbl(TT.Value("Select SUM(CALC_AFT_CIERRE) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 And TAC_TYPE In (1,2)")), CDbl(gas("NB_VOL")), 3)
            Assert.True(CDbl(gas("COMPETITORS_DIFF")) < 0)
            Assert.Equal(CDbl(TT.Value("Select SUM(DIFF) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1")), CDbl(gas("NET_GAIN")), 3)

            ' Tactic Analysis: product > brand > outlet; choosing an outlet centres the main map on it.
            TT.RightClick(tactics, TT.Tactic(tactics, 1), "MarketAnalisysToolStripMenuItem")
            Dim tree = TT.Opened(Of TreeViewCSTtactic).TreeView1
            Dim n113 = tree.Nodes.Cast(Of TreeNode).SelectMany(Function(p) p.Nodes.Cast(Of TreeNode)).SelectMany(Function(b) b.Nodes.Cast(Of TreeNode)).First(Function(o) o.Text.StartsWith("113 / "))
            tree.SelectedNode = n113
            Dim at = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL_TAC Where TACTIC_ID=1 And OUTL_ID=113").Rows(0)
            Assert.Equal(New PointLatLng(CDbl(at(0)), CDbl(at(1))), main.GMapControl1.Position)

            ' Benchmark Graph of outlet 113: its stage volumes beside the tactic's average.
            TT.RightClick(tactics, TT.Outlet(tactics, 1, 113), "ToolStripMenuItem17")
            Dim curves = TT.Opened(Of frmGraphTacticResults).zgc.GraphPane.CurveList
            Assert.Equal(CDbl(TT.Value("Select CALC_AFT_CIERRE From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 And OUTL_ID=113")), curves(0).Points(5).Y, 3)
            Assert.Equal(CDbl(TT.Value("Select AVG(LOC_VOL) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1")), curves(1).Points(0).Y, 3)
        End Using
    End Sub

    <Fact>
    Public Sub Distance_override_saves_the_tactics_distances_that_flush_removes_and_the_routing_method_is_kept()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.OpenTactics(main), edit As New Timer With {.Interval = 200}
            AddHandler edit.Tick, Sub()
                                      Dim dlg = Application.OpenForms.OfType(Of tacticCROverride).FirstOrDefault()
                                      If dlg Is Nothing Then Return
                                      edit.Stop()
                                      DirectCast(dlg.DataGridView1.DataSource, DataTable).Select("FR_OUTL_ID=104 And TO_OUTL_ID=105").Single()("ATCF") = 0.25
                                      dlg.btnSave.PerformClick()
                                  End Sub
            edit.Start()
            TT.RightClick(tactics, TT.Tactic(tactics, 1), "tsmDistanceOverride")
            Assert.Equal(0.25, CDbl(TT.Value("Select ATCF From CR Where FR_OUTL_ID=104 And TO_OUTL_ID=105 And TACTIC_ID=1")))
            Assert.Equal(0L, CLng(TT.Value("Select Count(*) From CR Where FR_OUTL_ID=104 And TO_OUTL_ID=106 And TACTIC_ID=1")))

            Using New DialogAnswerer("OK")
                TT.RightClick(tactics, TT.Tactic(tactics, 1), "tsmDistanceFlush")
            End Using
            Assert.Equal(0L, CLng(TT.Value("Select Count(*) From CR Where TACTIC_ID=1")))

            Using New DialogAnswerer("OK")
                TT.RightClick(tactics, TT.Tactic(tactics, 1), "ChangeRoutingMethodToolStripMenuItem")
            End Using
            Assert.Equal("ATCF", TT.Value("Select ROUTING_METHOD From TACTIC Where TACTIC_ID=1"))
        End Using
    End Sub

End Class
