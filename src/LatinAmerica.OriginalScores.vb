' Recomputes four clamped scores (Fac, Merch, Price, Traffic) for up to four reference products
' per outlet of one tactic, and writes them into VVSR_PROCESSING. The market row and the current
' outlet row go into module-level variables (drMKT, drVarScr) before each round of score calls,
' and InitGlobalVars runs per outlet before those calls. A half-up rounding helper sits alongside.
Imports MySql.Data.MySqlClient

Partial Public Module LatinAmerica

#Region "All Variables"
    '======================================================
    'Variable declarations. Record set of the driving table
    '=======================================================

    '=======================================================
    'Variable declarations. Record set of the driving table
#End Region

    Public Sub Calc_LA_Scores_Original(ByVal MyTacticID As Integer)
        Dim mySQL As String
        Dim FacScr, MerchScr, PriceScr, TrafficScr As Double

        'Carga los datos de Mercado
        mySQL = "Select * From MKT;"
        ' dtMKT and drMKT are module-level, so the market data loaded here stays visible to the
        ' score functions called in the loop.
        dtMKT = BD.queryDataTable(mySQL)

        ' On an empty MKT table, drMKT is not reassigned and keeps whatever value it already held.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        ' Tactic rows of type 3 and types at or below zero are left out. MyTacticID is an Integer,
        ' so concatenating it yields only digits.
        mySQL = "Select * from OUTL_TAC Where (Tac_Type>0) and (Tac_Type<>3) And TACTIC_ID=" & MyTacticID & ";" 'Querry With all selected ccodes

        dt = BD.queryDataTable(mySQL)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                drVarScr = dt.Rows(i)
                ' Runs once per outlet, after drVarScr is set and before the score calls, so each
                ' outlet starts from freshly initialised globals.
                InitGlobalVars()

                ' An exception here skips the rest of this outlet only. Products already updated
                ' for it stay written, and the loop moves on to the next outlet.
                Try
                    'Update the 1st Variable Brand's variable setscores
                    FacScr = Utilities.limit_Var_Range(P1VS4_VAR_SCR_Result())
                    MerchScr = Utilities.limit_Var_Range(P1VS5_VAR_SCR_Result())
                    PriceScr = Utilities.limit_Var_Range(P1VS6_VAR_SCR_Result())
                    TrafficScr = Utilities.limit_Var_Range(P1VS7_VAR_SCR_Result())
                    ' The target row is matched by outlet, product slot 1 and tactic. The brand
                    ' name is escaped and wrapped in double quotes, and "NULL" is passed to NZ as
                    ' the fallback text for the volume.
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & FacScr & ", Merch_SCR=" & MerchScr & ", Price_SCR=" & PriceScr & ", Traffic_SCR=" & TrafficScr & ", Survey_Vol=" & NZ(drVarScr("P1_VOL"), "NULL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr("P1_BR_NAME").ToString()) & """ where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=1) AND (TACTIC_ID=" & MyTacticID & "));")

                    ' Same pattern for product slot 2, reading the P2_ columns. Slots 3 and 4
                    ' below repeat it.
                    FacScr = Utilities.limit_Var_Range(P2VS4_VAR_SCR_Result())
                    MerchScr = Utilities.limit_Var_Range(P2VS5_VAR_SCR_Result())
                    PriceScr = Utilities.limit_Var_Range(P2VS6_VAR_SCR_Result())
                    TrafficScr = Utilities.limit_Var_Range(P2VS7_VAR_SCR_Result())
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & FacScr & ", Merch_SCR=" & MerchScr & ", Price_SCR=" & PriceScr & ", Traffic_SCR=" & TrafficScr & ", Survey_Vol=" & NZ(drVarScr("P2_VOL"), "NULL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr("P2_BR_NAME").ToString()) & """ where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=2) AND (TACTIC_ID=" & MyTacticID & "));")

                    FacScr = Utilities.limit_Var_Range(P3VS4_VAR_SCR_Result())
                    MerchScr = Utilities.limit_Var_Range(P3VS5_VAR_SCR_Result())
                    PriceScr = Utilities.limit_Var_Range(P3VS6_VAR_SCR_Result())
                    TrafficScr = Utilities.limit_Var_Range(P3VS7_VAR_SCR_Result())
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & FacScr & ", Merch_SCR=" & MerchScr & ", Price_SCR=" & PriceScr & ", Traffic_SCR=" & TrafficScr & ", Survey_Vol=" & NZ(drVarScr("P3_VOL"), "NULL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr("P3_BR_NAME").ToString()) & """ where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=3) AND (TACTIC_ID=" & MyTacticID & "));")

                    FacScr = Utilities.limit_Var_Range(P4VS4_VAR_SCR_Result())
                    MerchScr = Utilities.limit_Var_Range(P4VS5_VAR_SCR_Result())
                    PriceScr = Utilities.limit_Var_Range(P4VS6_VAR_SCR_Result())
                    TrafficScr = Utilities.limit_Var_Range(P4VS7_VAR_SCR_Result())
                    BD.QueryUpdate("Update VVSR_PROCESSING set Fac_Scr =" & FacScr & ", Merch_SCR=" & MerchScr & ", Price_SCR=" & PriceScr & ", Traffic_SCR=" & TrafficScr & ", Survey_Vol=" & NZ(drVarScr("P4_VOL"), "NULL") & ", Br_Name=""" & MySqlHelper.EscapeString(drVarScr("P4_BR_NAME").ToString()) & """ where ((OUTL_ID=" & drVarScr("OUTL_ID") & ") And (Ref_Prod=4) AND (TACTIC_ID=" & MyTacticID & "));")
                Catch ex As Exception
                    ' The error goes to a message box, which pauses the run until it is closed.
                    MessageBox.Show(ex.ToString, "Calculando variables...")
                End Try
            Next
        End If

        dt.Dispose()
        dtMKT.Dispose()
    End Sub


#Region "Helpers Functions & Formulas"
    ''' <summary>
    ''' Parameters are untyped, so the arithmetic is late-bound. Int floors, which makes halves
    ''' round upward, so -2.5 with 0 places gives -2.
    ''' </summary>
    Public Function DORVANEXRound(ByVal vVal, ByVal vDecPlaces)

        'Round down for less than 0.5, up for 0.5 and up, assuming 1 decimal place:
        '    Int(value + 0.5)

        'If the number of decimal places needs to be altered:
        '    Int(value * 10 ^ decimals + 0.5) / 10 ^ decimals

        If (vDecPlaces = 0) Then
            ' For example, 2.5 becomes Int(3.0) = 3, and 2.49 becomes Int(2.99) = 2.
            DORVANEXRound = Int(vVal + 0.5)
        Else
            Dim x
            x = 10 ^ vDecPlaces
            ' Worked example: 2.345 with 2 places gives x = 100, then 234.5 + 0.5 = 235, and 235 /
            ' 100 = 2.35.
            DORVANEXRound = Int(vVal * x + 0.5) / (x)
        End If

    End Function

#End Region

End Module
