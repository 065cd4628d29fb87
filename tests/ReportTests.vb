Imports DRANENIX.MYBCG.NET
Imports TT = DRANENIX.Tests.TacticTests

''' <summary>The tactic result forms, opened from TACTIC_MAIN's tool-strip buttons on sample tactic 1 run from the tree.</summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>The main window's start-up sets the market's language (Spanish); the other tests take the default.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Language = "English"
    End Sub

    ''' <summary>Clicks TACTIC_MAIN's button (with the node chosen in the tree) and gives the form it opens.</summary>
    Private Shared Function Open(Of T As Form)(ByVal tactics As TACTIC_MAIN, ByVal button As String, Optional ByVal node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv = Nothing) As T
        TT.Press(tactics, button, node)
        Return TT.Opened(Of T)()
    End Function

    Private Shared Function Rows(ByVal sql As String, ParamArray values() As Object) As DataTable
        Return BD.queryDataTable(sql, values)
    End Function

    Private Shared Function Data(ByVal grid As Object) As DataTable
        Return grid.DataSource
    End Function

    Private Shared Function Column(ByVal t As DataTable, ByVal i As Integer) As Object()
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(i)).ToArray()
    End Function

    <Fact>
    Public Sub View_Results_lists_the_outlets_and_marks_them_on_the_map()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main)
            ' Tactic > Change Tactic Volume Limit: the outlets that change by less (105 and Santa Rosa) are left out.
            Using New DialogAnswerer("text:10000")
                TT.RightClick(tactics, TT.Tactic(tactics, 1), "ChangeTacticVolumeLimitToolStripMenuItem")
            End Using
            Using frm = Open(Of frmViewTactic)(tactics, "TSBtn_View_results", TT.Tactic(tactics, 1))
                Dim expected = Rows("Select OUTL_ID, DIFF From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 And Abs(DIFF)>=10000 Order by OUTL_ID")
                Assert.Equal(8, expected.Rows.Count)
                Dim t = Data(frm.DataGridView1)
                Assert.Equal(Column(expected, 0), Column(t, 0))
                Assert.Equal(Column(expected, 1), Column(t, 5))
                ' Green (2) where the tactic adds volume, red (1) where it takes some.
                Assert.Equal(Column(expected, 1).Select(Function(d) If(d > 0, 2, If(d < 0, 1, 0))).ToArray(), objectsSquare.Markers.Cast(Of BGGmapMarkerRect).Select(Function(m) m.Color_Tranp_Code).ToArray())
                Using never = Open(Of frmViewTactic)(tactics, "TSBtn_View_results", TT.Tactic(tactics, 2))
                    Assert.Equal(0, Data(never.DataGridView1).Rows.Count)
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Gap_analysis_shows_the_outlets_the_active_tactic_adds_volume_to()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main)
            Active_TACTIC_ID = 1
            main.TSB_Gaps.PerformClick()
            Active_TACTIC_ID = 0
            Using frm = Application.OpenForms.OfType(Of frm_TacticReportSyncNew).Single()
                Application.DoEvents()
                Dim t = Data(frm.GridGroupingControl2)
                Assert.Equal(Column(Rows("Select DIFF From VVSR_TAC Where TACTIC_ID=1 And DIFF>0 Order by BR_NAME, OUTL_ID"), 0), Column(t, 12))
                Assert.Same(main.GMapControl1, frm._MyMap)
                ' The total row under the table sums the tactic's differences.
                Dim grid = CType(frm.GridGroupingControl2.Controls(0), DataGridView)
                Dim total = CDbl(Rows("Select Sum(DIFF) From VVSR_TAC Where TACTIC_ID=1 And DIFF>0").Rows(0)(0))
                Assert.Equal(total.ToString("##,###", Globalization.CultureInfo.InvariantCulture), grid.Rows(grid.RowCount - 1).Cells("Tac Diff").Value)
                ' Each gap has its own name and the thousands format: Oper Gap is Oper Vol - Price Vol, Calc Gap Calc Vol - Oper Vol.
                Dim columns = frm.GridGroupingControl2.TableDescriptor.Columns
                Assert.Equal({"Fac Gap ##,###", "Brand Gap ##,###", "Price Gap ##,###", "Oper Gap ##,###", "Calc Gap ##,###"}, Enumerable.Range(14, 5).Select(Function(i) columns(i).Name & " " & columns(i).Appearance.AnyCell.Format))
            End Using
            Using never = Open(Of frm_TacticReportSyncNew)(tactics, "TS_NEW_TAC_SYNC_REPORT", TT.Tactic(tactics, 2))
                Assert.Equal(0, Data(never.GridGroupingControl2).Rows.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Tactic_Impact_Report_groups_the_moved_outlets_by_brand_with_logos()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main), frm = Open(Of frm_TACTIC_SYNFUSION)(tactics, "ToolStripButton1", TT.Tactic(tactics, 1))
            Dim t = Data(frm.GridGroupingControl1)
            Assert.Equal(Column(Rows("Select DIFF From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 And DIFF<>0 Order by BR_NAME, DIFF"), 0), Column(t, 5))
            Dim andina = frm.ListView1.Items(0)
            Assert.Equal("ANDINA: " & CDbl(Rows("Select Sum(DIFF) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 And BR_NAME='ANDINA'").Rows(0)(0)).ToString("#,##0"), andina.Text)
            Assert.Equal(Key_Num("ANDINA", 1), andina.ImageIndex)
            Using never = Open(Of frm_TACTIC_SYNFUSION)(tactics, "ToolStripButton1", TT.Tactic(tactics, 2))
                Assert.Equal(0, Data(never.GridGroupingControl1).Rows.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Shares_Report_gives_each_brand_share_before_and_with_the_tactic()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main), frm = Open(Of Frm_TACTIC_SHARES)(tactics, "ToolStripButton2", TT.Tactic(tactics, 1))
            Dim t = Data(frm.DataGridView1)
            Dim expected = Rows("Select BR_NAME, Sum(CALC_VOL), Sum(CALC_AFT_CIERRE), 100*Sum(CALC_AFT_CIERRE)/(Select Sum(CALC_AFT_CIERRE) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1) " &
                                "From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 Group by BR_NAME Order by BR_NAME")
            Assert.Equal(Column(expected, 1), Column(t, 1))
            Assert.Equal(Column(expected, 2), Column(t, 3))
            Assert.Equal(CDbl(expected.Rows(0)(3)), CDbl(t.Rows(0)(4)), 6)
            Assert.Equal(2, frm.ZedGraphControl1.GraphPane.CurveList.Count)
            Using never = Open(Of Frm_TACTIC_SHARES)(tactics, "ToolStripButton2", TT.Tactic(tactics, 2))
                Assert.Equal(0, Data(never.DataGridView1).Rows.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Compare_two_tactics_sets_each_outlet_volume_side_by_side()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main), frm = Open(Of frmCompare2tactics)(tactics, "TS_btn_Compare_Tacticss")
            Assert.Equal({"Base", "Nueva EDS Av. 30 de Agosto"}, frm.TS_cbo_TacticB.Items.Cast(Of DataRowView).Select(Function(r) r(1)).ToArray())
            Dim t = Data(frm.DataGridView1)
            Dim expected = Rows("Select b.OUTL_ID, Coalesce(a.CALC_AFT_CIERRE, 0), b.CALC_AFT_CIERRE From VVSR_TAC b Left Join VVSR_TAC a On a.TACTIC_ID=0 And a.OUTL_ID=b.OUTL_ID And a.Ref_Prod=1 " &
                                "Where b.TACTIC_ID=1 And b.Ref_Prod=1 Order by b.OUTL_ID")
            For i = 0 To 2
                Assert.Equal(Column(expected, i), Column(t, {0, 3, 4}(i)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Compare_shares_sets_each_brand_share_under_two_tactics_side_by_side()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main), frm = Open(Of Frm_Shares_Compare_SF)(tactics, "ToolStripButton6")
            Dim t = Data(frm.DataGridView1)
            Assert.Equal(Column(Rows("Select Sum(CALC_AFT_CIERRE) From VVSR_TAC Where TACTIC_ID=0 And Ref_Prod=1 Group by BR_NAME Order by BR_NAME"), 0), Column(t, 1))
            Assert.Equal(Column(Rows("Select Sum(CALC_AFT_CIERRE) From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 Group by BR_NAME Order by BR_NAME"), 0), Column(t, 3))
        End Using
    End Sub

    <Fact>
    Public Sub Query_Outlet_Data_lists_the_tactic_outlets_and_centres_the_map_on_the_chosen_one()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.RunTactic1(main), frm = Open(Of Frm_Query_Tactic)(tactics, "ToolStripButton5", TT.Tactic(tactics, 1))
            Assert.Equal(New Object() {104, 113}, Data(frm.DataGridView1).Rows.Cast(Of DataRow).Select(Function(r) r("OUTL_ID")).ToArray())
            frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows(1).Cells(0)
            Assert.Equal(New GMap.NET.PointLatLng(4.8052, -75.7003), main.GMapControl1.Position)
            ' The market node: tactic 0, the outlets of OUTL.
            Using market = Open(Of Frm_Query_Tactic)(tactics, "ToolStripButton5", tactics.MultiColumnTreeView1.Nodes(0))
                Assert.Equal(12, Data(market.DataGridView1).Rows.Count)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Classification_groups_the_outlets_by_type_of_operation()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TT.OpenTactics(main)
            tactics.ToolStrip2.Items("TS_BTN_NP_CLASS").Visible = True     ' hidden in the designer and shown by nothing
            Using frm = Open(Of NP_Classification)(tactics, "TS_BTN_NP_CLASS")
                Dim t = Data(frm.GridGroupingControl1)
                Assert.Equal(12, t.Rows.Count)
                Assert.Equal({"COCO", "COCO", "CODO"}, Column(t, 0).Take(3).ToArray())
            End Using
        End Using
    End Sub

End Class
