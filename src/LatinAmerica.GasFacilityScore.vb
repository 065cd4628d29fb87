Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop
Imports Syncfusion.XlsIO.Implementation
Imports Syncfusion.XlsIO


Partial Public Module LatinAmerica

    ''' <summary>
    ''' Builds the gas site facility score by adding rating and equipment credits to a running
    ''' total. With no As clause the function returns Object, so the result is late bound. Ratings
    ''' outside the listed cases add nothing unless a Case Else is shown.
    ''' </summary>
    Private Function Gas_FacilityScore()

        Dim TotalGas_FacilityScore, FrontageScore, FrontageScore_attd_canopy, FrontageScore_no_canopy, FrontageScore_self_canopy, FrontageScore_self_no_canopy, TempValue, tgrtot
        ' Only these three are typed Double, so they start at 0. When total frontage is zero they
        ' stay 0 and the grade share further down adds nothing.
        Dim tgrat1, tgrat2, tgrat3 As Double
        Dim Pos1_If3, Pos2_If3, Pos3_If3, pos1, pos2, pos3 As Object
        Dim Gas_Grade1, Gas_Grade2, Gas_Grade3 As Object

        Gas_Grade1 = MKT_PRODUCT_RATIO_GAS_GRD1
        Gas_Grade2 = MKT_PRODUCT_RATIO_GAS_GRD2
        Gas_Grade3 = MKT_PRODUCT_RATIO_GAS_GRD3

        TotalGas_FacilityScore = 0


        'Facility Score - Points for Site - check those that qualify 
        ' Credit One - Gas Site - Points for Site Visibility
        TempValue = 1.5 * ((LOTFRONT * 1.32) + (LOTDEPTH * 1.08))
        ' Visibility is capped at 21.6. For example, a frontage of 10 and depth of 5 gives 1.5 *
        ' (13.2 + 5.4) = 27.9, which is cut to 21.6.
        If TempValue > 21.6 Then TempValue = 21.6
        TotalGas_FacilityScore = TotalGas_FacilityScore + TempValue

        ' Credit One - Gas Site - Points for Site Face - Accessibility Rating
        Select Case ACCESSIBILITY_RATING
            ' Case 0 and any unlisted rating leave the total unchanged. A rating of 1 takes points
            ' off rather than adding them.
            Case 0
                TotalGas_FacilityScore = TotalGas_FacilityScore
            Case 1
                ' Range 34
                TotalGas_FacilityScore = TotalGas_FacilityScore - 5
            Case 2
                ' Range 34
                TotalGas_FacilityScore = TotalGas_FacilityScore + 5
            Case 3
                ' Range 34
                TotalGas_FacilityScore = TotalGas_FacilityScore + 15
            Case 4
                ' Range 34
                TotalGas_FacilityScore = TotalGas_FacilityScore + 22
            Case 5
                ' Range 34
                TotalGas_FacilityScore = TotalGas_FacilityScore + 26
        End Select

        ' Credit One - Gas Site - Points for Site Face - Visibility Rating
        Select Case VISIBILITY_RATING
            ' There is no Case 0 here, so a rating of 0 and any unlisted value both add nothing.
            Case 1
                ' Range 39
                TotalGas_FacilityScore = TotalGas_FacilityScore - 5
            Case 2
                ' Range 39
                TotalGas_FacilityScore = TotalGas_FacilityScore + 5
            Case 3
                ' Range 39
                TotalGas_FacilityScore = TotalGas_FacilityScore + 10
            Case 4
                ' Range 39
                TotalGas_FacilityScore = TotalGas_FacilityScore + 14
            Case 5
                ' Range 39
                TotalGas_FacilityScore = TotalGas_FacilityScore + 17
        End Select

        ' Credit One - Gas Site - Points for Site Face - Appearance
        Select Case APPEARANCE_RATING
            Case 1
                ' Range 44
                TotalGas_FacilityScore = TotalGas_FacilityScore - 5
            Case 2
                ' Range 44
                TotalGas_FacilityScore = TotalGas_FacilityScore + 6
            Case 3
                ' Range 44
                TotalGas_FacilityScore = TotalGas_FacilityScore + 14
            Case 4
                ' Range 44
                TotalGas_FacilityScore = TotalGas_FacilityScore + 26
            Case 5
                ' Range 44
                TotalGas_FacilityScore = TotalGas_FacilityScore + 30
        End Select

        ' Credit One - Gas Site - Points for Site Face - Interstate Awareness
        Select Case NZ(INTERSTATE_AWARENESS_RATING, 0)
            ' NZ turns a null rating into 0 here. The other rating Selects above do not go through
            ' NZ.
            Case 0
                ' Range 46
                TotalGas_FacilityScore = TotalGas_FacilityScore
            Case 1
                ' Range 45
                TotalGas_FacilityScore = TotalGas_FacilityScore + 2.5
            Case 2
                ' Range 45
                TotalGas_FacilityScore = TotalGas_FacilityScore + 3
            Case 3
                ' Range 46
                TotalGas_FacilityScore = TotalGas_FacilityScore + 4
            Case 4
                ' Range 46
                TotalGas_FacilityScore = TotalGas_FacilityScore + 5.5
            Case 5
                ' Range 46
                TotalGas_FacilityScore = TotalGas_FacilityScore + 7.5
        End Select

        ' Credit One - Gas Site - Points for Site Face - Interstate Convenience
        Select Case NZ(INTERSTATE_CONVENIENCE_RATING, 0)
            Case 0
                ' Range 48
                TotalGas_FacilityScore = TotalGas_FacilityScore
            Case 1
                ' Range 47
                TotalGas_FacilityScore = TotalGas_FacilityScore + 3
            Case 2
                ' Range 47
                TotalGas_FacilityScore = TotalGas_FacilityScore + 4
            Case 3
                ' Range 48
                TotalGas_FacilityScore = TotalGas_FacilityScore + 5
            Case 4
                ' Range 48
                TotalGas_FacilityScore = TotalGas_FacilityScore + 7
            Case 5
                ' Range 48
                TotalGas_FacilityScore = TotalGas_FacilityScore + 9
        End Select

        FrontageScore = GAS_ATTD_CANOPY_FP
        Select Case FrontageScore
            ' Frontage is scored in tiers. 0 to 10 earns 1 point each. 11 to 18 earns 0.75 each
            ' above 10, reaching 16 at 18. 19 to 22 earns 0.5 each above 18, reaching 18 at 22.
            ' For example, 14 scores 13 and 20 scores 17. The four frontage blocks share these
            ' tiers and should be kept in step.
            Case 0
                ' Range 18
                FrontageScore_attd_canopy = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                ' Range 18
                FrontageScore_attd_canopy = FrontageScore * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                ' Range 18
                ' 2007 - altered multiplier from 0.5522704 to 0.5359477 following new frontage data interpretation
                ' 2013 - altered base and multiplier again following new frontage data interpretation
                FrontageScore_attd_canopy = 10 + ((FrontageScore - 10) * 0.75)
            Case 19, 20, 21, 22
                ' Range 18
                ' 2007 - altered multiplier from 0.5555556 to 0.5372691 following new frontage data interpretation
                ' 2013 - altered base, limit and multiplier again following new frontage data interpretation
                FrontageScore_attd_canopy = 16 + ((FrontageScore - 18) * 0.5)
            ' Any value not in the lists above scores the cap of 18.
            Case Else
                FrontageScore_attd_canopy = 18
        End Select

        FrontageScore = GAS_ATTD_NO_CANOPY_FP
        Select Case FrontageScore
            Case 0
                ' Range 17
                FrontageScore_no_canopy = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                ' Range 17
                FrontageScore_no_canopy = FrontageScore * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                ' Range 17
                ' 2007 - altered multiplier from 0.5522704 to 0.5359477 following new frontage data interpretation
                ' 2013 - altered base and multiplier again following new frontage data interpretation
                FrontageScore_no_canopy = 10 + ((FrontageScore - 10) * 0.75)
            Case 19, 20, 21, 22
                ' Range 17
                ' 2007 - altered multiplier from 0.5555556 to 0.5372691 following new frontage data interpretation
                ' 2013 - altered base, limit and multiplier again following new frontage data interpretation
                FrontageScore_no_canopy = 16 + ((FrontageScore - 18) * 0.5)
            Case Else
                FrontageScore_no_canopy = 18
        End Select

        FrontageScore = GAS_SELF_CANOPY_FP
        Select Case FrontageScore
            Case 0
                ' Range 20
                FrontageScore_self_canopy = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                ' Range 20
                FrontageScore_self_canopy = FrontageScore * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                ' Range 20
                ' 2007 - altered multiplier from 0.5522704 to 0.5359477 following new frontage data interpretation
                ' 2013 - altered base and multiplier again following new frontage data interpretation
                FrontageScore_self_canopy = 10 + ((FrontageScore - 10) * 0.75)
            Case 19, 20, 21, 22
                ' Range 20
                ' 2007 - altered multiplier from 0.5555556 to 0.5372691 following new frontage data interpretation
                ' 2013 - altered base, limit and multiplier again following new frontage data interpretation
                FrontageScore_self_canopy = 16 + ((FrontageScore - 18) * 0.5)
            Case Else
                FrontageScore_self_canopy = 18
        End Select

        FrontageScore = GAS_SELF_NO_CANOPY_FP
        Select Case FrontageScore
            Case 0
                ' Range 19
                FrontageScore_self_no_canopy = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                ' Range 19
                FrontageScore_self_no_canopy = FrontageScore * 1
            Case 11, 12, 13, 14, 15, 16, 17, 18
                ' Range 19
                ' 2007 - altered multiplier from 0.5522704 to 0.5359477 following new frontage data interpretation
                ' 2013 - altered base and multiplier again following new frontage data interpretation
                FrontageScore_self_no_canopy = 10 + ((FrontageScore - 10) * 0.75)
            Case 19, 20, 21, 22
                ' Range 19
                ' 2007 - altered multiplier from 0.5555556 to 0.5372691 following new frontage data interpretation
                ' 2013 - altered base, limit and multiplier again following new frontage data interpretation
                FrontageScore_self_no_canopy = 16 + ((FrontageScore - 18) * 0.5)
            Case Else
                FrontageScore_self_no_canopy = 18
        End Select

        'Frontage adjusted for weighted canopy length
        pos1 = 0 : pos2 = 0 : pos1 = (FrontageScore_self_canopy * 7) + (FrontageScore_self_no_canopy * 3.5) : pos2 = (FrontageScore_attd_canopy * 7) + (FrontageScore_no_canopy * 3.5) : pos3 = pos1 + pos2
        TempValue = pos3
        If TempValue > 126 Then TempValue = 126

        ' 2007 - removed redundant factor for self serve canopy during adjustment

        'Share Base
        tgrtot = GAS_ATTD_CANOPY_FP + GAS_ATTD_NO_CANOPY_FP + GAS_SELF_CANOPY_FP + GAS_SELF_NO_CANOPY_FP
        ' This guard prevents a division by zero when no frontage is recorded.
        If tgrtot <> 0 Then
            ' Each ratio is that octane's frontage as a share of total frontage.
            tgrat1 = GAS_OCT1_SFP / tgrtot : tgrat2 = GAS_OCT2_SFP / tgrtot : tgrat3 = GAS_OCT3_SFP / tgrtot
        End If

        Pos1_If3 = TempValue * tgrat1 : Pos2_If3 = TempValue * tgrat2 : Pos3_If3 = TempValue * tgrat3
        ' Each octane's share of the weighted frontage is multiplied by its product ratio and
        ' scaled by 0.01. For example, with pos3 = 70, all frontage on grade 1 and Gas_Grade1 =
        ' 100, this gives 70. Times 1.35 that is 94.5, which is under the 138.6 cap.
        TempValue = 0.01 * (Pos1_If3 * Gas_Grade1 + Pos2_If3 * Gas_Grade2 + Pos3_If3 * Gas_Grade3)
        TempValue = TempValue * 1.35
        If TempValue > 138.6 Then TempValue = 138.6

        TotalGas_FacilityScore = TotalGas_FacilityScore + TempValue

        ' Credit Two - Gas Site - Forecourt Layout
        Select Case FORECOURT_LAYOUT
            ' Layout 3 earns the largest credit (23), and the bypass lane credit below is not
            ' given for it.
            Case 0
                TotalGas_FacilityScore = TotalGas_FacilityScore
            Case 1
                ' Range 24
                TotalGas_FacilityScore = TotalGas_FacilityScore + 6
            Case 2
                ' Range 24
                TotalGas_FacilityScore = TotalGas_FacilityScore + 4
            Case 3
                ' Range 24
                TotalGas_FacilityScore = TotalGas_FacilityScore + 23
            Case 4
                ' Range 24
                TotalGas_FacilityScore = TotalGas_FacilityScore + 8
            Case 5
                ' Range 24
                TotalGas_FacilityScore = TotalGas_FacilityScore + 2
        End Select

        ' Credit Three - Gas Site - Points for Bypass Lanes
        If FORECOURT_LAYOUT <> 3 Then
            ' Only reached when the layout is not 3. Five or more lanes, and any unlisted count,
            ' add 13.
            Select Case BYPASS_LANES
                Case 0
                    TotalGas_FacilityScore = TotalGas_FacilityScore
                Case 1
                    ' Range 51
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 2
                Case 2
                    ' Range 51
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 5
                Case 3
                    ' Range 51
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 8
                Case 4
                    ' Range 51
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 11
                Case Else
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 13
            End Select
        End If

        ' Add points for Central Service Tube
        Dim cst_creditCST As Object = 0

        ' Selling areas 4 and 5 both earn 6. With the other store credits, the uncapped maximum is
        ' 6 + 3 + 40 + 3 = 52.
        Select Case CST_SELLING_AREA
            Case 1
                ' Range 56
                cst_creditCST = cst_creditCST + 1
            Case 2
                ' Range 56
                cst_creditCST = cst_creditCST + 3
            Case 3
                ' Range 56
                cst_creditCST = cst_creditCST + 5
            Case 4
                ' Range 56
                cst_creditCST = cst_creditCST + 6
            Case 5
                ' Range 56
                cst_creditCST = cst_creditCST + 6
        End Select

        Select Case CST_INSIDE_APPEARANCE
            ' Appearance ratings 0 and 1 earn nothing.
            Case 0, 1
                ' Range 58 and 59
                cst_creditCST = cst_creditCST + 0
            Case 2
                ' Range 58 and 59
                cst_creditCST = cst_creditCST + 1
            Case 3
                ' Range 58 and 59
                cst_creditCST = cst_creditCST + 2
            Case 4
                ' Range 58 and 59
                cst_creditCST = cst_creditCST + 3
            Case 5
                ' Range 58 and 59
                cst_creditCST = cst_creditCST + 3
        End Select

        Select Case CST_COOLER_DOORS
            Case 0
                ' Range 60
                cst_creditCST = cst_creditCST + 0
            Case 1
                ' Range 60
                cst_creditCST = cst_creditCST + 6
            Case 2
                ' Range 60
                cst_creditCST = cst_creditCST + 13
            Case 3
                ' Range 60
                cst_creditCST = cst_creditCST + 22
            Case 4
                ' Range 60
                cst_creditCST = cst_creditCST + 28
            Case 5
                ' Range 60
                cst_creditCST = cst_creditCST + 31
            Case 6
                ' Range 60
                cst_creditCST = cst_creditCST + 34
            Case 7
                ' Range 60
                cst_creditCST = cst_creditCST + 37
            ' Eight or more cooler doors, and any unlisted count, earn the top credit of 40.
            Case Else
                ' Range 60
                cst_creditCST = cst_creditCST + 40
        End Select

        If CST_FF_MODULE = 1 Then cst_creditCST = cst_creditCST + 3

        ' Add weighted points for CST to TOTAL for Gas Site
        TotalGas_FacilityScore = TotalGas_FacilityScore + cst_creditCST

        ' Credit Four - Gas Site - Self Serve Convenience
        Dim Ser_Ser_credit As Object = 0

        ' Wash features can add up to 16 raw points. These are capped at 8 before the type and bay
        ' multipliers are applied, so that cap must stay ahead of them.
        If WSH_BY_HAND = 1 Then Ser_Ser_credit = Ser_Ser_credit + 1
        If WSH_BRUSH = 1 Then Ser_Ser_credit = Ser_Ser_credit + 3
        If WSH_CLOTH = 1 Then Ser_Ser_credit = Ser_Ser_credit + 4
        If WSH_BRUSHLESS = 1 Then Ser_Ser_credit = Ser_Ser_credit + 5
        If WSH_DRYER = 1 Then Ser_Ser_credit = Ser_Ser_credit + 1
        If WSH_UNDERBODY = 1 Then Ser_Ser_credit = Ser_Ser_credit + 1
        If WSH_WAX = 1 Then Ser_Ser_credit = Ser_Ser_credit + 1

        ' Credit of 8 points is max possible for Self Serve Convenience
        If Ser_Ser_credit > 8 Then Ser_Ser_credit = 8

        ' Adjust Self Serve Convenience credit for the wash facility type
        If WSH_FAC_TYPE = 2 Then
            ' Facility type 2 scales the credit up and type 1 scales it down. Any other type
            ' leaves it unchanged.
            Ser_Ser_credit = Ser_Ser_credit * 1.25
        ElseIf WSH_FAC_TYPE = 1 Then
            Ser_Ser_credit = Ser_Ser_credit * 0.75
        End If

        ' Adjust Self Serve Convenience credit for the number of wash bays
        Select Case WSH_BAYS
            Case 0, 1
                Ser_Ser_credit = Ser_Ser_credit
            Case 2
                Ser_Ser_credit = Ser_Ser_credit * 1.2
            ' Three or more bays, and any unlisted count, take the 1.3 multiplier.
            Case Else
                Ser_Ser_credit = Ser_Ser_credit * 1.3
        End Select

        ' The largest credit from the shown factors is 8 * 1.25 * 1.3 = 13, which equals this cap.
        If Ser_Ser_credit > 13 Then Ser_Ser_credit = 13

        TotalGas_FacilityScore = TotalGas_FacilityScore + Ser_Ser_credit

        ' Reduce by 5 points if auto repair bays available
        If SERV_AUTO_REPAIR_BAYS > 0 Then TotalGas_FacilityScore = TotalGas_FacilityScore - 5

        ' Add points for sites having Quick Oil Change
        If QUICK_OIL_CHANGE_BAYS > 0 Then TotalGas_FacilityScore = TotalGas_FacilityScore + 2

        ' Add points for sites without Quick Oil Change having normal oil change bays
        If QUICK_OIL_CHANGE_BAYS = 0 AndAlso NORMAL_OIL_CHANGE_BAYS > 0 Then
            ' Quick and normal oil change credits exclude each other, so a site earns at most 2
            ' from oil change.
            TotalGas_FacilityScore = TotalGas_FacilityScore + 1
        End If

        ' Credit Five - Gas Site - Self Serve Credit for Registers
        If GAS_SELF_NOZZLES > 0 Then
            ' Register credit only applies when the site has self-serve nozzles. Two or more
            ' registers earn the same 6.
            Select Case NO_OF_REGISTERS
                Case 1
                    ' Range 68
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 3
                Case 0
                    ' Range 68
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 0
                Case 2
                    ' Range 68
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 6
                Case Else
                    ' Range 68
                    TotalGas_FacilityScore = TotalGas_FacilityScore + 6
            End Select
        End If

        If QSR_Drive_Up = 1 Then TotalGas_FacilityScore = TotalGas_FacilityScore + 3

        ' The running total is returned without any overall cap, and deductions can leave it below
        ' zero.
        Gas_FacilityScore = TotalGas_FacilityScore

    End Function

End Module
