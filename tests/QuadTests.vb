''' <summary>Quad analysis: frmQuadAllBrands from the main window with its outlet lists, and the Quad menu forms of
''' TACTIC_MAIN called as its menu items call them.</summary>
Public Class QuadTests

    ''' <summary>The main window shown on the sample data; with tactic1, tactic 1's results as a run leaves them (CALC_VOL
    ''' the base volume, CALC_AFT_CIERRE the volume after the tactic; the new build 113 takes volume from 103).</summary>
    Private Shared Function MainWindow(Optional ByVal tactic1 As Boolean = False) As frmDORVANEXMain
        TestDb.Reset()
        If tactic1 Then
            BD.QueryUpdate("Insert Into VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, LATY_NUM, LONX_NUM, LOC_VOL, CALC_VOL, CALC_AFT_CIERRE)" &
                           " Select 1, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, LATY_NUM, LONX_NUM, LOC_VOL, CALC_VOL," &
                           " CALC_VOL - If(OUTL_ID = 103, If(Ref_Prod = 1, 50000, 14000), 0) From VVSR_TAC Where TACTIC_ID = 0;" &
                           " Insert Into VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TAC_TYPE, LATY_NUM, LONX_NUM, LOC_VOL, CALC_VOL, CALC_AFT_CIERRE) Values" &
                           " (1, 113, 1, 'Andina Nueva Av. 30 de Agosto', 'ANDINA', 2, 4.8052, -75.7003, 90000, 0, 80000)," &
                           " (1, 113, 2, 'Andina Nueva Av. 30 de Agosto', 'ANDINA', 2, 4.8052, -75.7003, 45000, 0, 20000);")
        End If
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
        Using main = MainWindow(True)
            Using Frm As New frmQuadAllBrands
                With Frm
                    .ini_(main.GMapControl1, 1)
                    .Show()
                End With
                Frm.Run_btn.PerformClick()
                Frm.Button2.PerformClick()
                Using list = Application.OpenForms.OfType(Of FrmQuadList).Single()
                    Dim row = CType(list.DataGridView1.DataSource, DataTable).Select("OUTL_ID = 113").Single()
                    Assert.Equal(80000.0, CDbl(row("Volume")))
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub New_Quad_plots_each_outlet_in_its_quadrant_with_the_cut_offs()
        Using main = MainWindow(True)
            Dim newFormQuad = New Frm_Smart_Quad
            AREA_ID = 0
            With newFormQuad
                .Quadini(2, AREA_ID, 0)
                .iniMap(main.GMapControl1)
                .iniTACTIC(1)
                .Show()
            End With
            Using newFormQuad
                Dim curves = newFormQuad.ZedGraphControl1.GraphPane.CurveList
                Dim quadrant = curves("High Potential / Low Performance")
                Assert.Contains(113, Enumerable.Range(0, quadrant.NPts).Select(Function(i) CInt(quadrant(i).Tag)))
                Assert.Equal(353000 / 11, curves("Performance cut-off")(0).Y, 6)
                Assert.Equal(11, curves.Take(4).Sum(Function(c) c.NPts))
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
        Using main = MainWindow(True)
            With New FrmQuadList()
                .ini(FrmQuadList.Quad_Rank_SQL, "Quad Position List", main.GMapControl1, 1)
                .Show()
            End With
            Using list = Application.OpenForms.OfType(Of FrmQuadList).Single()
                Dim rows = CType(list.DataGridView1.DataSource, DataTable).Rows
                Assert.Equal(13, rows.Count)
                Dim row = rows.Cast(Of DataRow).Single(Function(r) CInt(r("OUTL_ID")) = 113)
                Assert.Equal("High Potential / High Performance", row("Quadrant"))
                Assert.Equal(7L, CLng(row("Rank")))
                Assert.Equal(101, CInt(rows(0)("OUTL_ID")))
            End Using
        End Using
    End Sub

End Class
