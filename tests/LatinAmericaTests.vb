''' <summary>The scoring jobs of module LatinAmerica on the sample market (MKT VERSION 12).</summary>
Public Class LatinAmericaTests

    Private Shared Function Scores(ByVal table As String, ByVal where As String) As DataTable
        Return BD.queryDataTable("Select OUTL_ID, Ref_Prod, Fac_Scr, Merch_SCR, Price_SCR, Traffic_SCR, Survey_Vol, BR_NAME From " & table & " Where " & where & " Order by OUTL_ID, Ref_Prod")
    End Function

    <Fact>
    Public Sub Calc_LA_Scores_2012_gives_the_16_limited_scores_of_an_outlet()
        TestDb.Reset()
        Dim outl = BD.queryDataTable("Select * From OUTL Where OUTL_ID In (103, 112) Order by OUTL_ID")
        Using dialogs As New DialogAnswerer()
            Dim big = LatinAmerica.Calc_LA_Scores_2012(outl.Rows(0))
            Dim small = LatinAmerica.Calc_LA_Scores_2012(outl.Rows(1))
            Application.DoEvents()
            Assert.Empty(dialogs.Seen)
            For p = 0 To 4
                For s = 0 To 4
                    If p = 0 OrElse s = 0 Then
                        Assert.Equal(0, big(p, s))
                    Else
                        ' Gasoline and diesel price scores (column 3) take the price limiter from version 9 on.
                        Assert.InRange(big(p, s), If(s = 3 AndAlso p <= 2, 20, 10), 599)
                    End If
                Next
            Next
            ' The big outlet on the busy avenue (103: 10 canopy positions, 31000 cars) outscores the small
            ' one (112: 4 positions, 8500 cars) on gasoline facility and traffic.
            Assert.True(big(1, 1) > small(1, 1), big(1, 1) & " vs " & small(1, 1))
            Assert.True(big(1, 4) > small(1, 4), big(1, 4) & " vs " & small(1, 4))

            ' Self-service open diesel positions count beside a full attended canopy (10 positions).
            outl.Rows(0)("DSL_ATTD_CANOPY_SFP") = 10
            outl.Rows(0)("DSL_SELF_CANOPY_SFP") = 0
            outl.Rows(0)("DSL_SELF_NO_CANOPY_SFP") = 0
            Dim noSelf = LatinAmerica.Calc_LA_Scores_2012(outl.Rows(0))(2, 1)
            outl.Rows(0)("DSL_SELF_NO_CANOPY_SFP") = 4
            Assert.True(LatinAmerica.Calc_LA_Scores_2012(outl.Rows(0))(2, 1) > noSelf, "self open positions add nothing")

            ' CNG ratios of 1 % make a small price weight (0.02), which still scores.
            BD.QueryUpdate("Update MKT Set PRODUCT_RATIO_CNG=1, SERVICE_RATIO_CNG=1")
            outl.Rows(0)("CNG_PRICE") = 3100
            Assert.InRange(LatinAmerica.Calc_LA_Scores_2012(outl.Rows(0))(4, 3), 10, 599)
            Application.DoEvents()
            Assert.Empty(dialogs.Seen)
        End Using
    End Sub

    <Fact>
    Public Sub Calc_LA_Scores_Updates_rescores_every_outlet_into_VVSR()
        TestDb.Reset()
        BD.QueryUpdate("Update VVSR Set Fac_Scr=-1, Merch_SCR=-1, Price_SCR=-1, Traffic_SCR=-1")
        Using dialogs As New DialogAnswerer()
            LatinAmerica.Calc_LA_Scores_Updates()
            Application.DoEvents()
            Assert.Empty(dialogs.Seen)
        End Using
        Dim dt = Scores("VVSR", "1=1")
        Assert.Equal(24, dt.Rows.Count)
        Dim outl = BD.queryDataTable("Select * From OUTL Where OUTL_ID=101")
        Dim expected = LatinAmerica.Calc_LA_Scores_2012(outl.Rows(0))
        For Each r As DataRow In dt.Rows
            ' Diesel is not offered at 105 and 112: its scores are cleared; every offered product is floored at 10.
            Dim offered = Not ({105, 112}.Contains(CInt(r("OUTL_ID"))) AndAlso CInt(r("Ref_Prod")) = 2)
            For Each c In {"Fac_Scr", "Merch_SCR", "Price_SCR", "Traffic_SCR"}
                If offered Then Assert.InRange(CDbl(r(c)), 10, 599) Else Assert.Equal(0.0, CDbl(r(c)))
            Next
        Next
        Dim gas101 = dt.Select("OUTL_ID=101 And Ref_Prod=1")(0)
        Assert.Equal(CDbl(expected(1, 1)), Math.Round(CDbl(gas101("Fac_Scr"))))
        Assert.Equal(CDbl(expected(1, 4)), Math.Round(CDbl(gas101("Traffic_SCR"))))
    End Sub

    <Fact>
    Public Sub Calc_LA_Scores_Original_updates_the_tactics_VVSR_PROCESSING_rows()
        TestDb.Reset()
        ' A run of tactic 1 holds the base rows of every outlet and a row per product of its new build 113.
        BD.QueryInsert("Insert Into VVSR_PROCESSING Select 1, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TAC_TYPE, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, Mass_0, DMD_SCR, Traffic_SCR, Fac_SCR, Merch_SCR, Price_SCR, AREA_SCR, Oper_SCR, BA_SCR, BC_SCR, LOC_VOL, FL_VOL, BRD_VOL, PRICE_VOL, OPER_VOL, CALC_VOL, CALC_AFT_CIERRE, DIFF From VVSR_TAC Where TACTIC_ID=0")
        BD.QueryInsert("Insert Into VVSR_PROCESSING (TACTIC_ID, OUTL_ID, Ref_Prod, TAC_TYPE) Values (1, 113, 1, 2), (1, 113, 2, 2)")
        Dim before = Scores("VVSR_PROCESSING", "OUTL_ID Not In (104, 113)")
        Using dialogs As New DialogAnswerer()
            LatinAmerica.Calc_LA_Scores_Original(1)
            Application.DoEvents()
            Assert.Empty(dialogs.Seen)
        End Using
        Dim dt = Scores("VVSR_PROCESSING", "OUTL_ID In (104, 113)")
        Assert.Equal(4, dt.Rows.Count)
        For Each r As DataRow In dt.Rows
            Assert.InRange(CDbl(r("Fac_Scr")), 10, 599)
            Assert.InRange(CDbl(r("Traffic_SCR")), 10, 599)
        Next
        Assert.Equal("RUTA", dt.Select("OUTL_ID=104 And Ref_Prod=2")(0)("BR_NAME"))
        Assert.Equal(27000.0, CDbl(dt.Select("OUTL_ID=104 And Ref_Prod=2")(0)("Survey_Vol")))
        ' The scores come from the tactic's row of 104, which adds pumps: its facility score beats its base one.
        Dim base = LatinAmerica.Calc_LA_Scores_2012(BD.queryDataTable("Select * From OUTL Where OUTL_ID=104").Rows(0))
        Assert.True(CDbl(dt.Select("OUTL_ID=104 And Ref_Prod=1")(0)("Fac_Scr")) > base(1, 1))
        ' The other outlets' rows are left as they were.
        Dim after = Scores("VVSR_PROCESSING", "OUTL_ID Not In (104, 113)")
        For i = 0 To before.Rows.Count - 1
            Assert.Equal(before.Rows(i).ItemArray, after.Rows(i).ItemArray)
        Next
    End Sub

    <Fact>
    Public Sub Calc_LA_Scores_gives_each_products_row_of_a_run_its_own_survey_volume_and_brand()
        TestDb.Reset()
        Using main As New frmDORVANEXMain, tactics = TacticTests.RunTactic1(main)
        End Using
        ' The altered outlet 104's diesel row: its diesel survey volume (27000), not its gasoline one (64000).
        Dim diesel = Scores("VVSR_TAC", "TACTIC_ID=1 And OUTL_ID=104 And Ref_Prod=2").Rows(0)
        Dim survey = BD.queryDataTable("Select P2_VOL, P2_BR_NAME From OUTL_TAC Where TACTIC_ID=1 And OUTL_ID=104").Rows(0)
        Assert.Equal({survey(0), survey(1)}, {diesel("Survey_Vol"), diesel("BR_NAME")})
    End Sub

End Class
