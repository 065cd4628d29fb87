Imports DRANENIX.MYBCG.NET

''' <summary>The tactic result forms, opened as TACTIC_MAIN's buttons open them, on sample tactic 1 after its run.</summary>
Public Class ReportTests

    ''' <summary>Tactic 1's results as the model writes them: every outlet of the base, the new build 113 taking
    ''' a tenth of the volume of 103, 104 and 108.</summary>
    Private Shared Function Run_Tactic_1() As frmDORVANEXMain
        TestDb.Reset()
        BD.QueryUpdate("Insert Into VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TAC_TYPE, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, CALC_VOL, CALC_AFT_CIERRE) " &
                       "Select 1, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TAC_TYPE, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, CALC_VOL, Round(CALC_VOL * If(OUTL_ID In (103, 104, 108), 0.9, 1)) From VVSR_TAC Where TACTIC_ID=0;" &
                       "Insert Into VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TAC_TYPE, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, CALC_VOL, CALC_AFT_CIERRE) " &
                       "Select 1, 113, Ref_Prod, 'Andina Nueva Av. 30 de Agosto', 'ANDINA', 2, 1, 4.8052, -75.7003, 30000, 32000, 33000, 34000, 35000, 0, Sum(CALC_VOL - CALC_AFT_CIERRE) From VVSR_TAC Where TACTIC_ID=1 Group by Ref_Prod;" &
                       "Update VVSR_TAC Set DIFF = CALC_AFT_CIERRE - CALC_VOL Where TACTIC_ID=1;")
        Dim main As New frmDORVANEXMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Private Shared Function Rows(ByVal sql As String, ParamArray values() As Object) As DataTable
        Return BD.queryDataTable(sql, values)
    End Function

    Private Shared Function Shown(Of T As Form)(ByVal frm As T) As T
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Private Shared Function Column(ByVal t As DataTable, ByVal i As Integer) As Object()
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(i)).ToArray()
    End Function

    <Fact>
    Public Sub View_Results_lists_the_outlets_and_marks_them_on_the_map()
        Using main = Run_Tactic_1(), frm = New frmViewTactic
            frm._INI(main.GMapControl1, 1, 255)
            Shown(frm)
            Dim expected = Rows("Select OUTL_ID, DIFF From VVSR_TAC Where TACTIC_ID=1 And Ref_Prod=1 Order by OUTL_ID")
            Dim t = CType(frm.DataGridView1.DataSource, DataTable)
            Assert.Equal(Column(expected, 0), Column(t, 0))
            Assert.Equal(Column(expected, 1), Column(t, 5))
            Assert.Equal(13, objectsSquare.Markers.Count)
            Assert.Equal({1, 1, 1, 2}, objectsSquare.Markers.Cast(Of BGGmapMarkerRect).Where(Function(m) m.Color_Tranp_Code > 0).Select(Function(m) m.Color_Tranp_Code).ToArray())
        End Using
        Using frm = New frmViewTactic
            frm._INI(New GMap.NET.WindowsForms.GMapControl, 2, 255)
            Assert.Equal(0, CType(Shown(frm).DataGridView1.DataSource, DataTable).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Gap_analysis_shows_the_outlets_the_active_tactic_adds_volume_to()
        Using main = Run_Tactic_1()
            Active_TACTIC_ID = 1
            main.TSB_Gaps.PerformClick()
            Active_TACTIC_ID = 0
            Using frm = Application.OpenForms.OfType(Of frm_TacticReportSyncNew).Single()
                Application.DoEvents()
                Dim t = CType(frm.GridGroupingControl2.DataSource, DataTable)
                Assert.Equal(Column(Rows("Select DIFF From VVSR_TAC Where TACTIC_ID=1 And DIFF>0 Order by BR_NAME, OUTL_ID"), 0), Column(t, 12))
                Assert.Same(main.GMapControl1, frm._MyMap)
            End Using
        End Using
        Using frm = New frm_TacticReportSyncNew With {._TACTIC_ID = CObj("2")}
            Assert.Equal(0, CType(Shown(frm).GridGroupingControl2.DataSource, DataTable).Rows.Count)
        End Using
    End Sub

End Class
