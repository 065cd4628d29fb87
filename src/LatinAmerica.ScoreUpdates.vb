' Computes four per-product variable scores (Fac, Merch, Price, Traffic) for each outlet and
' writes them back to score tables, one batch save per run. Calc_LA_Scores_Updates walks every
' OUTL row and updates VVSR, while Calc_LA_Scores walks the OUTL_TAC rows of one tactic and
' updates VVSR_PROCESSING. Both share module-level state: dtMKT and drMKT hold the first MKT row,
' dt holds the outlet rows, and drVarScr is the current outlet row. For each row, drVarScr must be
' assigned before InitGlobalVars is called, and only then are the P1..P4 score results read and
' passed through limit_Var_Range. Edits go into an in-memory DataSet that is saved by a single
' batch call after the loop.
Partial Public Module LatinAmerica

#Region "GLOBALS AND CONSTANTS"

    ' globals

#End Region
#Region "CALCULATION FOR SCORES"

    Sub Calc_LA_Scores_Updates()
        ' In VB.NET all four names here are Double. Each product block assigns all four before
        ' reading them, so values never carry over from one product to the next.
        Dim OFS4, OFS5, OFS6, OFS7 As Double

        Dim ds As New DataSet
        ' The whole VVSR table is loaded once and edited in memory, and nothing reaches the
        ' database until BatchUpdate_VVSR runs after the loop.
        ds = BD.queryDataSet("Select * From VVSR;")

        ' get Market Data
        dtMKT = BD.queryDataTable("Select * From MKT;")
        ' An empty MKT table stops the run before any VVSR change is saved.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        Else
            MsgBox("Market table is empty.  Execution terminates...")
            Exit Sub
        End If
        dt = BD.queryDataTable("Select * from OUTL;")

        If dt.Rows.Count > 0 Then
            ' Row 0 is primed and initialised here, then handled again as the loop's first pass.
            drVarScr = dt.Rows(0)
            InitGlobalVars()

            If dt.Rows.Count > 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    drVarScr = dt.Rows(i)
                    InitGlobalVars()

                    ' The Try wraps one outlet. If anything fails (no PRODS row, no matching VVSR
                    ' row), a message is shown and the loop moves on. Products of that outlet
                    ' already written stay in the DataSet and are saved.
                    Try

                        ' PRODS is queried again for every outlet and product. Only products whose
                        ' modeled value is 1 are touched, and the VVSR rows of other products keep
                        ' their loaded values.
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=1;").Rows(0).Item(0) = 1 Then
                            ' An offer answer of 1 stores the clamped scores. Any other value
                            ' stores 0 in all four columns.
                            If P1_OFFR_ANS = 1 Then


#Region "limit_Var_Range"
                                OFS4 = limit_Var_Range(P1VS4_VAR_SCR_Result)
                                OFS5 = limit_Var_Range(P1VS5_VAR_SCR_Result)
                                OFS6 = limit_Var_Range(P1VS6_VAR_SCR_Result)
                                OFS7 = limit_Var_Range(P1VS7_VAR_SCR_Result)
#End Region
                                ' The filter is built by concatenating the outlet id. Only the
                                ' first match is updated, and if there is no match, dr(0) throws
                                ' and the Try catches it.
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")
                                ' This sets a floor of 10 on the clamped value. For example, 7.5
                                ' becomes 10, 10 stays 10 and 23 stays 23, so offered products
                                ' never score below 10.
                                dr(0).Item("Fac_Scr") = If(OFS4 > 10, OFS4, 10)
                                dr(0).Item("Merch_SCR") = If(OFS5 > 10, OFS5, 10)
                                dr(0).Item("Price_SCR") = If(OFS6 > 10, OFS6, 10)
                                dr(0).Item("Traffic_SCR") = If(OFS7 > 10, OFS7, 10)

                            Else
                                ' Zero marks a product that was not offered, which sets it apart
                                ' from offered products, whose scores are at least 10.
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 1")
                                dr(0).Item("Merch_SCR") = 0
                                dr(0).Item("Price_SCR") = 0
                                dr(0).Item("Fac_Scr") = 0
                                dr(0).Item("Traffic_SCR") = 0
                            End If
                        End If

                        ' Product 2 follows the same rules as product 1, using the P2 offer answer
                        ' and P2 results.
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=2;").Rows(0).Item(0) = 1 Then
                            If P2_OFFR_ANS = 1 Then

#Region "limit_Var_Range"
                                OFS4 = limit_Var_Range(P2VS4_VAR_SCR_Result)
                                OFS5 = limit_Var_Range(P2VS5_VAR_SCR_Result)
                                OFS6 = limit_Var_Range(P2VS6_VAR_SCR_Result)
                                OFS7 = limit_Var_Range(P2VS7_VAR_SCR_Result)
#End Region
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                                dr(0).Item("Fac_Scr") = If(OFS4 > 10, OFS4, 10)
                                dr(0).Item("Merch_SCR") = If(OFS5 > 10, OFS5, 10)
                                dr(0).Item("Price_SCR") = If(OFS6 > 10, OFS6, 10)
                                dr(0).Item("Traffic_SCR") = If(OFS7 > 10, OFS7, 10)
                            Else
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                                dr(0).Item("Merch_SCR") = 0
                                dr(0).Item("Price_SCR") = 0
                                dr(0).Item("Fac_Scr") = 0
                                dr(0).Item("Traffic_SCR") = 0
                            End If
                        End If

                        ' Product 3 follows the same rules, using the P3 values.
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=3;").Rows(0).Item(0) = 1 Then
                            If P3_OFFR_ANS = 1 Then

#Region "limit_Var_Range"
                                OFS4 = limit_Var_Range(P3VS4_VAR_SCR_Result)
                                OFS5 = limit_Var_Range(P3VS5_VAR_SCR_Result)
                                OFS6 = limit_Var_Range(P3VS6_VAR_SCR_Result)
                                OFS7 = limit_Var_Range(P3VS7_VAR_SCR_Result)
#End Region
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " AND Ref_Prod= 3")
                                dr(0).Item("Fac_Scr") = If(OFS4 > 10, OFS4, 10)
                                dr(0).Item("Merch_SCR") = If(OFS5 > 10, OFS5, 10)
                                dr(0).Item("Price_SCR") = If(OFS6 > 10, OFS6, 10)
                                dr(0).Item("Traffic_SCR") = If(OFS7 > 10, OFS7, 10)
                            Else
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 3")
                                dr(0).Item("Merch_SCR") = 0
                                dr(0).Item("Price_SCR") = 0
                                dr(0).Item("Fac_Scr") = 0
                                dr(0).Item("Traffic_SCR") = 0
                            End If
                        End If

                        ' Product 4 follows the same rules, using the P4 values.
                        If BD.QueryView("Select modeled from PRODS Where Ref_Prod=4;").Rows(0).Item(0) = 1 Then
                            If P4_OFFR_ANS = 1 Then

#Region "limit_Var_Range"
                                OFS4 = limit_Var_Range(P4VS4_VAR_SCR_Result)
                                OFS5 = limit_Var_Range(P4VS5_VAR_SCR_Result)
                                OFS6 = limit_Var_Range(P4VS6_VAR_SCR_Result)
                                OFS7 = limit_Var_Range(P4VS7_VAR_SCR_Result)
#End Region
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 4")
                                dr(0).Item("Fac_Scr") = If(OFS4 > 10, OFS4, 10)
                                dr(0).Item("Merch_SCR") = If(OFS5 > 10, OFS5, 10)
                                dr(0).Item("Price_SCR") = If(OFS6 > 10, OFS6, 10)
                                dr(0).Item("Traffic_SCR") = If(OFS7 > 10, OFS7, 10)

                            Else
                                Dim dr() = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 4")
                                dr(0).Item("Merch_SCR") = 0
                                dr(0).Item("Price_SCR") = 0
                                dr(0).Item("Fac_Scr") = 0
                                dr(0).Item("Traffic_SCR") = 0
                            End If
                        End If

                    Catch ex As Exception
                        ' The full exception text is shown so the failing outlet's data can be
                        ' traced. The loop then continues.
                        MessageBox.Show(ex.ToString, "Error in variable calculation.  Please check your data...")
                    End Try
                Next i
            End If
        End If

        ' Save changes
        Try
            ' A True result does nothing more. On False, the message is shown and the Sub returns
            ' before the Dispose calls below. An exception is shown and execution falls through to
            ' them.
            If BD.BatchUpdate_VVSR(ds.Tables(0)) Then

            Else
                MsgBox("error updating VVSR")
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The shared tables are released once the save has been attempted.
        dt.Dispose()
        dtMKT.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the same per-outlet scoring, limited to one tactic, with these differences: it has no
    ''' PRODS modeled check and no offer-answer branch, applies no floor of 10, also copies survey
    ''' volume and brand name, and skips missing rows instead of raising.
    ''' </summary>
    Sub Calc_LA_Scores(ByVal MyTacticID As Integer)

#Region "LOCAL VARIABLES"
        ' populate vvsr_processing first table in the dataset
        Dim SQL_Batch As String
#End Region

        Dim ds As New DataSet
        ' The inner join keeps only VVSR_PROCESSING rows for outlets linked to MyTacticID, so all
        ' edits and the later batch save cover just that tactic.
        ds = BD.queryDataSet("Select VVSR_PROCESSING.* From VVSR_PROCESSING inner join OUTL_TAC on (VVSR_PROCESSING.OUTL_ID=OUTL_TAC.OUTL_ID and OUTL_TAC.TACTIC_ID=" & MyTacticID & ") ;")

        ' get Market Data
        SQL_Batch = "Select * From MKT;"
        dtMKT = BD.queryDataTable(SQL_Batch)
        ' An empty MKT table does not stop this run. drMKT is not reassigned and keeps whatever
        ' row it held before.
        If dtMKT.Rows.Count > 0 Then drMKT = dtMKT.Rows(0)

#Region "LOCAL VARIABLES FROM DATA TABLES"

        Dim dr() As DataRow
#End Region

        ' Only rows whose Tac_Type is positive and not 3 are scored.
        dt = BD.queryDataTable("Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) And TACTIC_ID=" & MyTacticID & ";")
        If dt.Rows.Count > 0 Then

            For i As Integer = 0 To dt.Rows.Count - 1

                drVarScr = dt.Rows(i)
                ' InitGlobalVars runs after drVarScr is set, so the P1..P4 results read below
                ' belong to this outlet.
                InitGlobalVars()

                Try

                    ' The Length check below skips outlets that have no processing row for this
                    ' product, instead of throwing.
                    dr = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod=1")


#Region "INITIALIZE GLOBALS"

                    If dr.Length > 0 Then
                        ' The clamped value is stored as is, with no floor of 10 as the update
                        ' routine applies.
                        dr(0).Item("Fac_Scr") = limit_Var_Range(P1VS4_VAR_SCR_Result)
                        dr(0).Item("Merch_SCR") = limit_Var_Range(P1VS5_VAR_SCR_Result)
                        dr(0).Item("Price_SCR") = limit_Var_Range(P1VS6_VAR_SCR_Result)
                        dr(0).Item("Traffic_SCR") = limit_Var_Range(P1VS7_VAR_SCR_Result)
                        ' Survey volume and brand name come straight from the matching per-product
                        ' columns of the OUTL_TAC row.
                        dr(0).Item("Survey_Vol") = drVarScr("P1_VOL")
                        dr(0).Item("Br_Name") = drVarScr("P1_BR_NAME")
                    End If

#End Region

#Region "P2 and up: OFS and survey items; page1 is for base products"

                    ' page2 or above
                    dr = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 2")
                    ' The same pattern repeats for product 2, using the P2 columns.
                    If dr.Length > 0 Then
                        dr(0).Item("Fac_Scr") = limit_Var_Range(P2VS4_VAR_SCR_Result)
                        dr(0).Item("Merch_SCR") = limit_Var_Range(P2VS5_VAR_SCR_Result)
                        dr(0).Item("Price_SCR") = limit_Var_Range(P2VS6_VAR_SCR_Result)
                        dr(0).Item("Traffic_SCR") = limit_Var_Range(P2VS7_VAR_SCR_Result)
                        dr(0).Item("Survey_Vol") = drVarScr("P2_VOL")
                        dr(0).Item("Br_Name") = drVarScr("P2_BR_NAME")
                    End If

#End Region

                    ' page3 or above
#Region "P3 and up: OFS and survey items; page1 is for base products"

                    dr = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 3")
                    ' The same pattern repeats for product 3.
                    If dr.Length > 0 Then
                        dr(0).Item("Fac_Scr") = limit_Var_Range(P3VS4_VAR_SCR_Result)
                        dr(0).Item("Merch_SCR") = limit_Var_Range(P3VS5_VAR_SCR_Result)
                        dr(0).Item("Price_SCR") = limit_Var_Range(P3VS6_VAR_SCR_Result)
                        dr(0).Item("Traffic_SCR") = limit_Var_Range(P3VS7_VAR_SCR_Result)
                        dr(0).Item("Survey_Vol") = drVarScr("P3_VOL")
                        dr(0).Item("Br_Name") = drVarScr("P3_BR_NAME")
                    End If

#End Region
                    ' page4 or above
#Region "P4 and up: OFS and survey items; page1 is for base products"

                    dr = ds.Tables(0).Select("OUTL_ID=" & drVarScr("OUTL_ID") & " And Ref_Prod= 4")
                    ' The same pattern repeats for product 4.
                    If dr.Length > 0 Then

                        dr(0).Item("Fac_Scr") = limit_Var_Range(P4VS4_VAR_SCR_Result)
                        dr(0).Item("Merch_SCR") = limit_Var_Range(P4VS5_VAR_SCR_Result)
                        dr(0).Item("Price_SCR") = limit_Var_Range(P4VS6_VAR_SCR_Result)
                        dr(0).Item("Traffic_SCR") = limit_Var_Range(P4VS7_VAR_SCR_Result)

                        dr(0).Item("Survey_Vol") = drVarScr("P4_VOL")
                        dr(0).Item("Br_Name") = drVarScr("P4_BR_NAME")

                    End If

#End Region

                Catch ex As Exception
                    ' An error on one outlet is reported and the next outlet is still processed.
                    ' Fields already set on this outlet are kept.
                    MessageBox.Show(ex.ToString, "Calculating Variable Scores :-(...")
                End Try

            Next i

        End If

        ' save the results scores calculations
        Try
            ' The edited table is saved in one batch. On failure, BD.erroresCount is set to 1 and
            ' a message is shown. Either way the run continues to the disposal below.
            If Modelo.BatchUpdate_VVSR_PROCESSING(ds.Tables(0), 1) Then

            Else
                BD.erroresCount = 1
                MsgBox("ERROR: calculating variables")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' The shared tables are released after the save attempt.
        dt.Dispose()
        dtMKT.Dispose()

    End Sub

#End Region

End Module
