''' <summary>The volume model's driver: runs a tactic through the scoring and share stages.</summary>
Public Module Modelo

    ' The scores taken in one at a time and the stage volume each one gives (BA_SCR is the brand score).
    Private ReadOnly Scores() As String = {"Traffic_SCR", "Fac_SCR", "BA_SCR", "Price_SCR", "Merch_SCR"}
    Private ReadOnly StageVols() As String = {"LOC_VOL", "FL_VOL", "BRD_VOL", "PRICE_VOL", "OPER_VOL"}

    ''' <summary>Saves the changed VVSR_PROCESSING rows (key OUTL_ID, Ref_Prod, TACTIC_ID).</summary>
    Public Function BatchUpdate_VVSR_PROCESSING(ByVal table As DataTable, ByVal mode As Integer) As Boolean
        Return BD.SaveChanges(table, "VVSR_PROCESSING")
    End Function

    ''' <summary>
    ''' Runs a tactic: writes the CR rows of its outlets that have none, fills VVSR_PROCESSING, re-scores the altered and
    ''' new outlets, shares the volumes out among the competitors of each changed outlet (by the tactic's routing
    ''' method) and writes VVSR_TAC. Marks TACTIC.RAN / RUN_ERROR; a single run (isBatch False) releases the run lock.
    ''' True on success.
    ''' </summary>
    Public Function Run_INI_Convenience_ratings(ByVal frm As Form, ByVal bar As ToolStripProgressBar, ByVal label As ToolStripStatusLabel,
                                                ByVal tacticId As Integer, ByVal isBatch As Boolean, ByVal atcf As Integer, ByVal language As String) As Boolean
        Dim es As Boolean = (language = "Spanish")
        Dim ok As Boolean = False
        Try
            ShowStep(bar, label, 1, If(es, "Preparando datos...", "Preparing data..."))
            ' Calc_LA_Scores reads VVSR_PROCESSING by outlet only, so the table holds this tactic alone.
            BD.QueryDelete("Delete From VVSR_PROCESSING;")
            BD.QueryUpdate("Delete From VVSR_TAC Where TACTIC_ID=@p0;", tacticId)
            ' An outlet of the tactic with no CR rows (base or of this tactic), a new build, gets the tactic's rows to and
            ' from every outlet and its own row, from the coordinates: ATCF straight-line miles, CONV_RATE 1.3 times that.
            ' Rows already there (Distance Override's) stay.
            BD.QueryUpdate("Insert Ignore Into CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, ATCF, CONV_RATE) Select If(k.n=0, t.OUTL_ID, o.OUTL_ID), If(k.n=0, o.OUTL_ID, t.OUTL_ID), @p0, " &
                           "Round(ST_Distance_Sphere(Point(t.LONX_NUM, t.LATY_NUM), Point(o.LONX_NUM, o.LATY_NUM)) / 1609.344, 3), " &
                           "Round(1.3 * ST_Distance_Sphere(Point(t.LONX_NUM, t.LATY_NUM), Point(o.LONX_NUM, o.LATY_NUM)) / 1609.344, 3) " &
                           "From OUTL_TAC t Cross Join (Select OUTL_ID, LATY_NUM, LONX_NUM From OUTL Union All Select OUTL_ID, LATY_NUM, LONX_NUM From OUTL_TAC " &
                           "Where TACTIC_ID=@p0 And OUTL_ID Not In (Select OUTL_ID From OUTL)) o Cross Join (Select 0 As n Union Select 1) k " &
                           "Where t.TACTIC_ID=@p0 And Not Exists (Select 1 From CR c Where c.FR_OUTL_ID=t.OUTL_ID And c.TACTIC_ID In (0, @p0));", tacticId)
            BD.QueryUpdate("Insert Into VVSR_PROCESSING Select @p0, v.OUTL_ID, v.Ref_Prod, o.OUTL_NAME, v.BR_NAME, 0, o.TYPE_OF_OPERATION, o.LATY_NUM, o.LONX_NUM, " &
                           "v.Survey_Vol, v.Mass_0, v.DMD_SCR, v.Traffic_SCR, v.Fac_SCR, v.Merch_SCR, v.Price_SCR, v.AREA_SCR, v.Oper_SCR, v.BA_SCR, v.BC_SCR, " &
                           "v.LOC_VOL, v.FL_VOL, v.BRD_VOL, v.PRICE_VOL, v.OPER_VOL, v.CALC_VOL, v.CALC_VOL, 0 From VVSR v Inner Join OUTL o On o.OUTL_ID=v.OUTL_ID " &
                           "Where v.OUTL_ID Not In (Select OUTL_ID From OUTL_TAC Where TAC_TYPE=3 And TACTIC_ID=@p0);", tacticId)
            ' Altered and new outlets: a row per modeled product, with the tactic's name, place and type; a new outlet
            ' takes the brand score its brand holds in VVSR.
            BD.QueryUpdate("Insert Into VVSR_PROCESSING (TACTIC_ID, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, TAC_TYPE, TYPE_OF_OPERATION, LATY_NUM, LONX_NUM, Survey_Vol, BA_SCR) " &
                           "Select o.TACTIC_ID, o.OUTL_ID, p.Ref_Prod, o.OUTL_NAME, o.P1_BR_NAME, o.TAC_TYPE, o.TYPE_OF_OPERATION, o.LATY_NUM, o.LONX_NUM, 0, " &
                           "(Select Max(b.BA_SCR) From VVSR b Where b.BR_NAME=o.P1_BR_NAME And b.Ref_Prod=p.Ref_Prod) From OUTL_TAC o Inner Join PRODS p On p.modeled=1 " &
                           "Where o.TAC_TYPE In (1,2) And o.TACTIC_ID=@p0 On Duplicate Key Update OUTL_NAME=o.OUTL_NAME, TAC_TYPE=o.TAC_TYPE, " &
                           "TYPE_OF_OPERATION=o.TYPE_OF_OPERATION, LATY_NUM=o.LATY_NUM, LONX_NUM=o.LONX_NUM;", tacticId)

            ShowStep(bar, label, 2, If(es, "Calculando puntajes...", "Calculating scores..."))
            BD.erroresCount = 0
            LatinAmerica.Calc_LA_Scores(tacticId)
            If BD.erroresCount > 0 Then Throw New Exception(If(es, "Error al calcular los puntajes", "Error calculating the scores"))

            ShowStep(bar, label, 3, If(es, "Calculando volúmenes...", "Calculating volumes..."))
            CalcVolumes(tacticId, atcf)

            BD.QueryUpdate("Update TACTIC Set RAN=1, RUN_ERROR='' Where TACTIC_ID=@p0;", tacticId)
            ShowStep(bar, label, 4, If(es, "Ejecución terminada", "Execution finished"))
            ok = True
        Catch ex As Exception
            BD.QueryUpdate("Update TACTIC Set RAN=0, RUN_ERROR=@p1 Where TACTIC_ID=@p0;", tacticId, Left(ex.Message, 1000))
            label.Text = ex.Message
        End Try
        If Not isBatch Then BD.QueryUpdate("update SETTINGS set RUNNNG_TACTIC=0")
        Return ok
    End Function

    Private Sub ShowStep(ByVal bar As ToolStripProgressBar, ByVal label As ToolStripStatusLabel, ByVal stepNo As Integer, ByVal text As String)
        bar.Visible = True
        bar.Maximum = 4
        bar.Value = stepNo
        label.Text = text
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shares out, per competitor set and product, the base volume of the set by attraction (the product of the scores
    ''' taken in so far), for the base (VVSR, no changes) and for the tactic (VVSR_PROCESSING), and writes VVSR_TAC.
    ''' Outlets outside every set keep their base volume; a closed outlet keeps a row with no volume after the tactic.
    ''' </summary>
    Private Sub CalcVolumes(ByVal tacticId As Integer, ByVal atcf As Integer)
        Dim res = BD.queryDataTable("Select * From VVSR_PROCESSING Where TACTIC_ID=@p0 Union All Select o.TACTIC_ID, v.OUTL_ID, v.Ref_Prod, o.OUTL_NAME, v.BR_NAME, 3, " &
                                    "o.TYPE_OF_OPERATION, o.LATY_NUM, o.LONX_NUM, v.Survey_Vol, v.Mass_0, v.DMD_SCR, v.Traffic_SCR, v.Fac_SCR, v.Merch_SCR, v.Price_SCR, v.AREA_SCR, " &
                                    "v.Oper_SCR, v.BA_SCR, v.BC_SCR, 0, 0, 0, 0, 0, 0, 0, 0 From VVSR v Inner Join OUTL_TAC o On o.OUTL_ID=v.OUTL_ID And o.TAC_TYPE=3 And o.TACTIC_ID=@p0;", tacticId)
        Dim base = BD.queryDataTable("Select * From VVSR;")
        ' Distances from the changed outlets: the tactic's own CR rows stand in for the base rows of the same pair.
        Dim cr = BD.queryDataTable("Select c.FR_OUTL_ID, c.TO_OUTL_ID, c.ATCF, c.CONV_RATE From CR c Where c.FR_OUTL_ID In (Select OUTL_ID From OUTL_TAC Where TAC_TYPE In (1,2,3) And TACTIC_ID=@p0) " &
                                   "And (c.TACTIC_ID=@p0 Or (c.TACTIC_ID=0 And Not Exists (Select 1 From CR x Where x.FR_OUTL_ID=c.FR_OUTL_ID And x.TO_OUTL_ID=c.TO_OUTL_ID And x.TACTIC_ID=@p0)));", tacticId)

        ' The tactic's routing method (Change Routing Method) names the competitors: the outlets within atcf by the CR
        ' column ATCF (also when empty) or CONV_RATE, or for AREAS the outlets inside the changed outlet's trade area
        ' (AREAS.BOUNDS) where it has one, else within atcf by CONV_RATE, as FRM_Trade_AREA_VV does for TA_Source 2.
        Dim method = CStr(BD.queryDataTable("Select ROUTING_METHOD From TACTIC Where TACTIC_ID=@p0;", tacticId).Rows(0)(0))
        Dim col = If(method = "CONV_RATE" OrElse method = "AREAS", "CONV_RATE", "ATCF")

        ' One set per changed outlet (itself and its competitors); sets that share an outlet are joined.
        Dim sets As New List(Of HashSet(Of Integer))
        For Each c As DataRow In BD.queryDataTable("Select OUTL_ID From OUTL_TAC Where TAC_TYPE In (1,2,3) And TACTIC_ID=@p0;", tacticId).Rows
            Dim s As New HashSet(Of Integer) From {CInt(c("OUTL_ID"))}
            Dim area = If(method <> "AREAS", New DataRow() {}, BD.queryDataTable("Select o.OUTL_ID As TO_OUTL_ID From AREAS a Left Join (Select OUTL_ID, LATY_NUM, LONX_NUM From VVSR_PROCESSING " &
                "Where TACTIC_ID=@p0 Union Select OUTL_ID, LATY_NUM, LONX_NUM From OUTL_TAC Where TAC_TYPE=3 And TACTIC_ID=@p0) o On ST_Contains(a.BOUNDS, Point(o.LATY_NUM, o.LONX_NUM)) " &
                "Where a.OUTL_ID=@p1 And a.BOUNDS Is Not Null;", tacticId, c("OUTL_ID")).Select())
            For Each d As DataRow In If(area.Length > 0, area, cr.Select("FR_OUTL_ID=" & c("OUTL_ID") & " And " & col & "<=" & atcf))
                If Not IsDBNull(d("TO_OUTL_ID")) Then s.Add(CInt(d("TO_OUTL_ID")))
            Next
            For Each other In sets.Where(Function(x) x.Overlaps(s)).ToList()
                s.UnionWith(other)
                sets.Remove(other)
            Next
            sets.Add(s)
        Next

        For Each s In sets
            For Each p As DataRow In New DataView(res).ToTable(True, "Ref_Prod").Rows
                Dim rows = res.Select("Ref_Prod=" & p(0) & " And OUTL_ID In (" & String.Join(",", s) & ")")
                Dim baseRows = rows.Select(Function(r) base.Select("OUTL_ID=" & r("OUTL_ID") & " And Ref_Prod=" & p(0)).FirstOrDefault()).ToArray()
                Dim tacRows = rows.Select(Function(r) If(CInt(r("TAC_TYPE")) = 3, Nothing, r)).ToArray()
                Dim total = baseRows.Sum(Function(b) If(b Is Nothing, 0, CDbl(NZ(b("Survey_Vol"), 0))))
                Dim calcVol = Shares(baseRows, Scores.Length - 1, total)
                For k = 0 To Scores.Length - 1
                    Dim vols = Shares(tacRows, k, total)
                    For i = 0 To rows.Length - 1
                        rows(i)(StageVols(k)) = vols(i)
                    Next
                Next
                For i = 0 To rows.Length - 1
                    rows(i)("CALC_VOL") = calcVol(i)
                    rows(i)("CALC_AFT_CIERRE") = rows(i)("OPER_VOL")
                    rows(i)("DIFF") = rows(i)("OPER_VOL") - calcVol(i)
                Next
            Next
        Next

        res.AcceptChanges()
        For Each r As DataRow In res.Rows
            r.SetAdded()
        Next
        If Not BD.SaveChanges(res, "VVSR_TAC") Then Throw New Exception("Error saving VVSR_TAC")
    End Sub

    ''' <summary>Each row's share of total by its attraction after the first k+1 scores (none for a missing row).</summary>
    Private Function Shares(ByVal rows() As DataRow, ByVal k As Integer, ByVal total As Double) As Double()
        Dim attraction = rows.Select(Function(r) If(r Is Nothing, 0, Enumerable.Range(0, k + 1).Aggregate(1.0, Function(a, j) a * CDbl(NZ(r(Scores(j)), If(j = 2, 100, 0)))))).ToArray()
        Dim sum = attraction.Sum()
        Return attraction.Select(Function(a) If(sum > 0, total * a / sum, 0)).ToArray()
    End Function

End Module
