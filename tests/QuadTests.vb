Imports TT = DRANENIX.Tests.TacticTests

''' <summary>Quad analysis: frmQuadAllBrands from the main window with its outlet lists, and the Quad menu forms of
''' TACTIC_MAIN opened from its tactic menu on sample tactic 1 run from the tree.</summary>
Public Class QuadTests

    ''' <summary>The main window shown on the sample data.</summary>
    Private Shared Function MainWindow() As frmDORVANEXMain
        TestDb.Reset()
        Dim main As New frmDORVANEXMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Private Shared Function ColumnSum(ByVal grids As IEnumerable(Of DataGridView), ByVal column As String) As Double
        Return grids.Sum(Function(g) CType(g.DataSource, DataTable).Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r(column))))
    End Function

    <Fact>
    Public Sub Quad_button_splits_the_market_into_four_brand_quadrants()
        Using main = MainWindow()
            main.TSB_Quad.PerformClick()
            Using quad = Application.OpenForms.OfType(Of frmQuadAllBrands).Single()
                quad.Run_btn.PerformClick()
                Dim grids = {quad.DataGridView1, quad.DataGridView2, quad.DataGridView3, quad.DataGridView4}
                Dim market = BD.queryDataTable("Select Count(*), Sum(CALC_VOL) From VVSR_TAC Where TACTIC_ID = 0 And Ref_Prod = 1 And CALC_VOL > 0").Rows(0)
                Assert.All(grids, Sub(g) Assert.NotEmpty(CType(g.DataSource, DataTable).Rows))
                Assert.Equal(CDbl(market(0)), ColumnSum(grids, "# Outlets"))
                Assert.Equal(CDbl(market(1)), ColumnSum(grids, "Total Volume"), 3)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Quadrant_button_lists_its_outlets_and_a_row_centres_the_map()
        Using main = MainWindow()
            main.TSB_Quad.PerformClick()
            Using quad = Application.OpenForms.OfType(Of frmQuadAllBrands).Single()
                quad.Button2.PerformClick()
                Using list = Application.OpenForms.OfType(Of FrmQuadList).Single()
                    Dim rows = CType(list.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow).ToList()
                    Dim base = BD.queryDataTable("Select OUTL_ID, CALC_VOL, LOC_VOL From VVSR_TAC Where TACTIC_ID = 0 And Ref_Prod = 1").Rows.Cast(Of DataRow).ToList()
                    Dim highHigh = base.Where(Function(r) r("CALC_VOL") > base.Average(Function(x) CDbl(x("CALC_VOL"))) AndAlso r("LOC_VOL") > base.Average(Function(x) CDbl(x("LOC_VOL")))).Select(Function(r) CInt(r("OUTL_ID")))
                    Assert.Equal("High Potencial / High Performance", list.Text)
                    Assert.Equal(highHigh.OrderBy(Function(i) i), rows.Select(Function(r) CInt(r("OUTL_ID"))).OrderBy(Function(i) i))
                    Dim i103 = rows.FindIndex(Function(r) CInt(r("OUTL_ID")) = 103)
                    GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list.DataGridView1, {New DataGridViewCellEventArgs(1, i103)})
                    Assert.Equal(New GMap.NET.PointLatLng(4.8094, -75.7102), main.GMapControl1.Position)
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Quad_menu_shows_a_run_tactic_with_its_new_build_in_its_quadrant()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main)
            TT.RightClick(tactics, TT.Tactic(tactics, 1), "QuadToolStripMenuItem")
            Using quad = TT.Opened(Of frmQuadAllBrands)()
                quad.Run_btn.PerformClick()
                quad.Button1.PerformClick()
                Using list = TT.Opened(Of FrmQuadList)()
                    Dim row = CType(list.DataGridView1.DataSource, DataTable).Select("OUTL_ID = 113").Single()
                    Assert.Equal(CDbl(TT.Value("Select CALC_AFT_CIERRE From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 And OUTL_ID=113")), CDbl(row("Volume")), 3)
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub New_Quad_plots_each_outlet_in_its_quadrant_with_the_cut_offs()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main)
            TT.RightClick(tactics, TT.Tactic(tactics, 1), "NewQuadToolStripMenuItem")
            Using newFormQuad = TT.Opened(Of Frm_Smart_Quad)()
                Dim curves = newFormQuad.ZedGraphControl1.GraphPane.CurveList
                Dim quadrant = curves("Low Potential / High Performance")
                Assert.Contains(113, Enumerable.Range(0, quadrant.NPts).Select(Function(i) CInt(quadrant(i).Tag)))
                Dim sold = BD.queryDataTable("Select Avg(CALC_AFT_CIERRE), Count(*) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=2 And CALC_AFT_CIERRE>0").Rows(0)
                Assert.Equal(CDbl(sold(0)), curves("Performance cut-off")(0).Y, 6)
                Assert.Equal(CInt(sold(1)), curves.Take(4).Sum(Function(c) c.NPts))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub New_Quad_of_an_area_holds_only_the_area_outlets()
        TestDb.Reset()
        Using newFormQuad As New Frm_Smart_Quad
            newFormQuad.Quadini(2, 1, 0)
            newFormQuad.Show()
            Dim curves = newFormQuad.ZedGraphControl1.GraphPane.CurveList.Take(4)
            Dim outlets = curves.SelectMany(Function(c) Enumerable.Range(0, c.NPts).Select(Function(i) CInt(c(i).Tag)))
            Assert.Equal({101, 102, 106, 107}, outlets.OrderBy(Function(i) i))
        End Using
    End Sub

    <Fact>
    Public Sub Quad_position_list_ranks_the_tactic_outlets_with_their_quadrant()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main)
            TT.RightClick(tactics, TT.Tactic(tactics, 1), "ToolStripMenuItem2")
            Using list = TT.Opened(Of FrmQuadList)()
                Dim rows = CType(list.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow)
                Dim byVolume = BD.queryDataTable("Select OUTL_ID, Sum(CALC_AFT_CIERRE) v From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod In (1,2) Group by OUTL_ID Having v>0 Order by v Desc").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
                Assert.Equal(byVolume, rows.Select(Function(r) CInt(r("OUTL_ID"))))
                Dim row = rows.Single(Function(r) CInt(r("OUTL_ID")) = 113)
                Assert.Equal("Low Potential / High Performance", row("Quadrant"))
                Assert.Equal(CLng(byVolume.IndexOf(113) + 1), CLng(row("Rank")))
            End Using
        End Using
    End Sub

End Class
