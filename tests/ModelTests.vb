''' <summary>A tactic run through Modelo.Run_INI_Convenience_ratings, called as TACTIC_MAIN's Start_run and RunManyTactis call it.</summary>
Public Class ModelTests

    Private Function Run(ByVal tacticId As Integer, Optional ByVal isBatch As Boolean = False, Optional ByVal atcf As Integer = 3) As Boolean
        BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=1")
        Using dialogs As New DialogAnswerer()
            Return Modelo.Run_INI_Convenience_ratings(New Form, New ToolStripProgressBar, New ToolStripStatusLabel, tacticId, isBatch, atcf, "English")
        End Using
    End Function

    ''' <summary>The tactic's VVSR_TAC rows of a product, by outlet.</summary>
    Private Function Results(ByVal tacticId As Integer, ByVal product As Integer) As Dictionary(Of Integer, DataRow)
        Return BD.queryDataTable("Select * From VVSR_TAC Where TACTIC_ID=" & tacticId & " And Ref_Prod=" & product).Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r("OUTL_ID")))
    End Function

    Private ReadOnly Pereira() As Integer = {101, 102, 103, 104, 105, 106, 107, 108}
    Private ReadOnly SantaRosa() As Integer = {109, 110, 111, 112}

    <Fact>
    Public Sub A_new_build_takes_volume_from_the_outlets_within_atcf()
        TestDb.Reset()
        ' The new build 113 has no CR rows: the run writes them.
        Assert.Equal(0, CInt(TacticTests.Value("Select Count(*) From CR Where FR_OUTL_ID=113")))
        ' The sample's base scores are not on the scale the program's scoring gives (it puts every price score at 10),
        ' so the base survey is scored first, as the program does, for the re-scored outlets to compare with the rest.
        LatinAmerica.Calc_LA_Scores_Updates()
        Assert.True(Run(1))

        Assert.Equal(26, Results(1, 1).Count + Results(1, 2).Count)
        Dim gas = Results(1, 1)
        Assert.True(gas(113)("CALC_AFT_CIERRE") > 0)
        Assert.Equal(2, gas(113)("TAC_TYPE"))
        Assert.All({101, 102, 103, 105, 106, 107, 108}, Sub(id) Assert.True(gas(id)("DIFF") < 0))
        Assert.All(SantaRosa, Sub(id) Assert.Equal(0.0, gas(id)("DIFF")))
        Assert.Equal(-CDbl(gas(113)("CALC_AFT_CIERRE")), Pereira.Sum(Function(id) CDbl(gas(id)("DIFF"))), 3)
        Dim total = CDbl(BD.queryDataTable("Select Sum(Survey_Vol) From VVSR Where Ref_Prod=1 And OUTL_ID In (" & String.Join(",", Pereira) & ")").Rows(0)(0))
        Assert.Equal(total, Pereira.Concat({113}).Sum(Function(id) CDbl(gas(id)("CALC_AFT_CIERRE"))), 3)
        Assert.Equal(total, Pereira.Sum(Function(id) CDbl(gas(id)("CALC_VOL"))), 3)
        Dim tactic = BD.queryDataTable("Select RAN, RUN_ERROR From TACTIC Where TACTIC_ID=1").Rows(0)
        Assert.Equal(1, tactic("RAN"))
        Assert.Equal("", tactic("RUN_ERROR"))
        Assert.Equal(0, BD.queryDataTable("Select RUNNNG_TACTIC From SETTINGS").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub The_competitors_are_taken_by_the_tactics_routing_method()
        TestDb.Reset()
        ' Within 2 miles of the closed 107: every Pereira outlet straight (ATCF), all but 103 and 104 by road (CONV_RATE);
        ' 101's trade area, made 107's here, holds 101, 102, 105, 106 and 107.
        BD.QueryUpdate("Update AREAS Set OUTL_ID=107")
        For Each m In {"", "CONV_RATE", "AREAS"}
            BD.QueryUpdate("Update TACTIC Set ROUTING_METHOD=@p0 Where TACTIC_ID=2", m)
            Assert.True(Run(2, atcf:=2))
            Dim gas = Results(2, 1)
            Assert.Equal(If(m = "", {101, 102, 103, 104, 105, 106, 108}, If(m = "AREAS", {101, 102, 105, 106}, {101, 102, 105, 106, 108})),
                         Pereira.Where(Function(id) gas(id)("DIFF") > 0))
        Next
    End Sub

    <Fact>
    Public Sub A_closure_moves_its_volume_to_its_competitors()
        TestDb.Reset()
        Assert.True(Run(2, isBatch:=True))

        Dim gas = Results(2, 1)
        Assert.Equal(0.0, gas(107)("CALC_AFT_CIERRE"))
        Assert.Equal(-CDbl(gas(107)("CALC_VOL")), gas(107)("DIFF"))
        Assert.All(Pereira.Where(Function(id) id <> 107), Sub(id) Assert.True(gas(id)("DIFF") > 0))
        Assert.Equal(0.0, Pereira.Sum(Function(id) CDbl(gas(id)("DIFF"))), 3)
        Assert.All(SantaRosa, Sub(id) Assert.Equal(0.0, gas(id)("DIFF")))
        ' A batch run leaves the lock to RunManyTactis.
        Assert.Equal(1, BD.queryDataTable("Select RUNNNG_TACTIC From SETTINGS").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub A_run_whose_scoring_fails_is_marked_not_run()
        TestDb.Reset()
        ' Negative credit days give the altered outlet a score that is not a number, which the scores cannot be saved with.
        BD.QueryUpdate("Update OUTL_TAC Set GAS_CREDIT_DAYS=-30 Where TACTIC_ID=1 And OUTL_ID=104")
        Assert.False(Run(1))

        Dim tactic = BD.queryDataTable("Select RAN, RUN_ERROR From TACTIC Where TACTIC_ID=1").Rows(0)
        Assert.Equal(0, tactic("RAN"))
        Assert.Equal("Error calculating the scores", tactic("RUN_ERROR"))
        Assert.Empty(Results(1, 1))
        Assert.Equal(0, BD.queryDataTable("Select RUNNNG_TACTIC From SETTINGS").Rows(0)(0))
    End Sub

End Class
