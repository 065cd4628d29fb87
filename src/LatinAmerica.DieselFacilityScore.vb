' Computes a diesel truck-facility score for a site from module-level inputs that DSL_FAC_SCR only
' reads and never writes. Site size and rating scales come first, then fuelling positions weighted
' by pump type, bypass lanes, a halved store subtotal, truck wash, oil-change bays, registers and
' a drive-up layout. Each step adds to one running total, which is returned.
Imports System.Data.OleDb
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Syncfusion.Windows.Forms.Grid
Imports GMap.NET


Partial Public Module LatinAmerica

    ''' <summary>
    ''' With no As clause the function returns Object, and the untyped locals are late bound. The
    ''' result is the plain sum of every step below, with nothing rounded or clamped.
    ''' </summary>
    Private Function DSL_FAC_SCR()
        Dim DSL_SFP, DSL_self_sfp, DSL_pts_cap, DSL_score, Points_Bonus, DSL_site_pts, DSL_total_points, DSL_point_deductions
        Dim DSL_scale_points, DSL_service_points As Object
        Dim DSL_SFP_Temp, DSL_SFP_ATTD, DSL_sfp_self, DSL_sfp_score, DSL_wash_points, Points_maximum As Object
        Dim SFP_Remaining As Integer

        '************ Maximum Points *******************
        Points_maximum = 100

        '********* Point Categories
        Points_Bonus = 0

        '************* SITE POINTS ***************
        DSL_total_points = 0
        ' Lot frontage and depth are weighted separately, then scaled. For example, LOTFRONT 100
        ' and LOTDEPTH 200 give 1.8 × (132 + 216) = 626.4 points.
        DSL_site_pts = 1.8 * (LOTFRONT * 1.32 + LOTDEPTH * 1.08)
        DSL_total_points = DSL_total_points + DSL_site_pts

        ' Ratings 0 and 2 leave the total unchanged and 1 subtracts 15. Any value outside 0–5
        ' matches no case and also adds nothing.
        Select Case DSL_ACCESS_RATE
            Case 0
                DSL_total_points = DSL_total_points
            Case 1
                DSL_total_points = DSL_total_points - 15
            Case 2
                DSL_total_points = DSL_total_points + 0
            Case 3
                DSL_total_points = DSL_total_points + 15
            Case 4
                DSL_total_points = DSL_total_points + 27
            Case 5
                DSL_total_points = DSL_total_points + 33
        End Select

        ' There is no case for 0 or out-of-range ratings, so those add nothing. Only rating 1
        ' lowers the total.
        Select Case VISIBILITY_RATING
            Case 1
                DSL_total_points = DSL_total_points - 6.25
            Case 2
                DSL_total_points = DSL_total_points + 6.25
            Case 3
                DSL_total_points = DSL_total_points + 12.5
            Case 4
                DSL_total_points = DSL_total_points + 17.5
            Case 5
                DSL_total_points = DSL_total_points + 21.25

        End Select

        ' This scale works like visibility: 1 subtracts 2.5, and unmatched values add nothing.
        Select Case APPEARANCE_RATING
            Case 1
                DSL_total_points = DSL_total_points - 2.5
            Case 2
                DSL_total_points = DSL_total_points + 3
            Case 3
                DSL_total_points = DSL_total_points + 7
            Case 4
                DSL_total_points = DSL_total_points + 13
            Case 5
                DSL_total_points = DSL_total_points + 15
        End Select

        ' Both interstate scales only add. Zero and unmatched values contribute nothing.
        Select Case INTERSTATE_AWARENESS_RATING
            Case 0
                DSL_total_points = DSL_total_points
            Case 1
                DSL_total_points = DSL_total_points + 2.5
            Case 2
                DSL_total_points = DSL_total_points + 3
            Case 3
                DSL_total_points = DSL_total_points + 4
            Case 4
                DSL_total_points = DSL_total_points + 5.5
            Case 5
                DSL_total_points = DSL_total_points + 7.5
        End Select

        Select Case INTERSTATE_CONVENIENCE_RATING
            Case 0
                DSL_total_points = DSL_total_points
            Case 1
                DSL_total_points = DSL_total_points + 4.5
            Case 2
                DSL_total_points = DSL_total_points + 6
            Case 3
                DSL_total_points = DSL_total_points + 7.5
            Case 4
                DSL_total_points = DSL_total_points + 10.5
            Case 5
                DSL_total_points = DSL_total_points + 13.5
        End Select

        ' The 15-point bonus needs both conditions: Version1 of at least 10 and TYPE_LOCATION
        ' equal to 6.
        If Version1 >= 10 Then
            If TYPE_LOCATION = 6 Then DSL_total_points = DSL_total_points + 15
        End If

        '*************** CONSTRUCTION POINTS ************************

        '*********** SFP ******
        DSL_SFP_Temp = DSL_ATTD_CANOPY_SFP
        ' Counts of 1–10 pass through. Any other non-zero value, whether larger, negative or
        ' fractional, matches Case Else and becomes 10.
        Select Case DSL_SFP_Temp
            Case 0
                DSL_SFP = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                DSL_SFP = DSL_SFP_Temp * 1
            Case Else
                DSL_SFP = 10
        End Select

        DSL_SFP_Temp = DSL_ATTD_NO_CANOPY_SFP
        ' Uncovered attended positions are limited to what the covered count leaves out of 10.
        ' Canopy 7 and no-canopy 6 give a remaining 3, so only 3 are scored. With 10 covered, the
        ' uncovered count is zeroed.
        SFP_Remaining = CInt(10 - DSL_SFP)
        If SFP_Remaining = 0 Then
            DSL_SFP_Temp = 0
        Else

            If DSL_SFP_Temp > SFP_Remaining Then
                DSL_SFP_Temp = SFP_Remaining
            End If
        End If

        Select Case DSL_SFP_Temp
            Case 0
                DSL_SFP_ATTD = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                DSL_SFP_ATTD = DSL_SFP_Temp * 1
            Case Else
                DSL_SFP_ATTD = 10
        End Select

        DSL_SFP_Temp = DSL_SELF_CANOPY_SFP
        Select Case DSL_SFP_Temp
            Case 0
                DSL_self_sfp = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                DSL_self_sfp = DSL_SFP_Temp * 1
            Case Else
                DSL_self_sfp = 10
        End Select
        DSL_SFP_Temp = DSL_SELF_NO_CANOPY_SFP
        ' Self-service positions use the same 10-position budget, kept separately from the
        ' attended budget.
        SFP_Remaining = CInt(10 - DSL_self_sfp)
        If SFP_Remaining = 0 Then
            DSL_SFP_Temp = 0
        Else
            If DSL_SFP_Temp > SFP_Remaining Then
                DSL_SFP_Temp = SFP_Remaining
            End If
        End If
        Select Case DSL_SFP_Temp
            Case 0
                DSL_sfp_self = 0
            Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                DSL_sfp_self = DSL_SFP_Temp * 1
            Case Else
                DSL_sfp_self = 10
        End Select

        DSL_sfp_score = 0
        DSL_service_points = 0

        ' Covered positions weigh 7 and uncovered 3.5, so each side of self and attended is worth
        ' at most 70. For example, 6 covered plus 3 uncovered gives 42 + 10.5 = 52.5.
        DSL_sfp_score = (DSL_self_sfp * 7) + (DSL_sfp_self * 3.5)
        DSL_service_points = (DSL_SFP * 7) + (DSL_SFP_ATTD * 3.5)
        DSL_scale_points = DSL_sfp_score + DSL_service_points

        '****************** DSL Curbside vehicle Availability**********

        DSL_pts_cap = (DSL_scale_points) * 2.5
        ' Pump types 1, 2 and 3 keep 85%, 90% and 95% of the points; any other type keeps all of
        ' them. Scale points of 52.5 give 131.25, which type 2 cuts to 118.125.
        If Type_Of_Pump = 1 Then
            DSL_pts_cap = DSL_pts_cap * 0.85
        ElseIf Type_Of_Pump = 2 Then
            DSL_pts_cap = DSL_pts_cap * 0.9
        ElseIf Type_Of_Pump = 3 Then
            DSL_pts_cap = DSL_pts_cap * 0.95
        End If

        DSL_total_points = DSL_total_points + DSL_pts_cap

        '***************** DSL Lanes Available ************
        Select Case BYPASS_LANES
            ' Any count other than 0–4, including five or more, falls to Case Else and earns 13.
            Case 0
                DSL_total_points = DSL_total_points
            Case 1
                DSL_total_points = DSL_total_points + 2
            Case 2
                DSL_total_points = DSL_total_points + 5
            Case 3
                DSL_total_points = DSL_total_points + 8
            Case 4
                DSL_total_points = DSL_total_points + 11
            Case Else
                DSL_total_points = DSL_total_points + 13
        End Select

        '******************* CST SELLING AREA ******************
        DSL_score = 0

        ' Store features build a separate DSL_score that is halved before it joins the total.
        ' Areas 4 and 5 both give 6, and unmatched values give 0.
        Select Case CST_SELLING_AREA
            Case 1
                DSL_score = DSL_score + 1
            Case 2
                DSL_score = DSL_score + 3
            Case 3
                DSL_score = DSL_score + 5
            Case 4
                DSL_score = DSL_score + 6
            Case 5
                DSL_score = DSL_score + 6
        End Select

        ' Ratings 4 and 5 score the same 3.
        Select Case CST_INSIDE_APPEARANCE
            Case 0, 1
                DSL_score = DSL_score + 0
            Case 2
                DSL_score = DSL_score + 1
            Case 3
                DSL_score = DSL_score + 2
            Case 4
                DSL_score = DSL_score + 3
            Case 5
                DSL_score = DSL_score + 3
        End Select

        '****************** CST COOLER DOORS *******************
        Select Case CST_COOLER_DOORS
            Case 0
                DSL_score = DSL_score + 0
            Case 1
                DSL_score = DSL_score + 3
            Case 2
                DSL_score = DSL_score + 6
            Case 3
                DSL_score = DSL_score + 9
            Case 4
                DSL_score = DSL_score + 12
            Case 5
                DSL_score = DSL_score + 14
            Case 6
                DSL_score = DSL_score + 16
            Case 7
                DSL_score = DSL_score + 17
            ' Eight or more doors, or any other unmatched value, get the top 18.
            Case Else
                DSL_score = DSL_score + 18
        End Select

        'cst food service
        If CST_FF_MODULE = 1 Then DSL_score = DSL_score + 3

        ' For example, area 3 (5) plus appearance 4 (3) plus 4 doors (12) plus food service (3)
        ' gives 23, which becomes 11.5.
        DSL_score = DSL_score * 0.5

        DSL_total_points = DSL_total_points + DSL_score

        ' ************* WASH ****************************
        DSL_wash_points = 0

        ' Wash points count only when WSH_TRUCKS is 1. Each feature flag must equal exactly 1 to
        ' add its points.
        If WSH_TRUCKS = 1 Then
            If WSH_BY_HAND = 1 Then DSL_wash_points = DSL_wash_points + 1
            If WSH_BRUSH = 1 Then DSL_wash_points = DSL_wash_points + 3
            If WSH_CLOTH = 1 Then DSL_wash_points = DSL_wash_points + 4
            If WSH_BRUSHLESS = 1 Then DSL_wash_points = DSL_wash_points + 5
            If WSH_DRYER = 1 Then DSL_wash_points = DSL_wash_points + 1
            If WSH_UNDERBODY = 1 Then DSL_wash_points = DSL_wash_points + 1
            If WSH_WAX = 1 Then DSL_wash_points = DSL_wash_points + 1

            ' The feature sum is capped at 8 before the bay multiplier, so the most a wash can add
            ' is 10.4. Brush 3 plus brushless 5 plus dryer 1 gives 9, which is capped to 8, and
            ' two bays make it 9.6.
            If DSL_wash_points > 8 Then DSL_wash_points = 8

            Select Case WSH_BAYS
                Case 0, 1
                    DSL_wash_points = DSL_wash_points
                Case 2
                    DSL_wash_points = DSL_wash_points * 1.2
                Case Else
                    DSL_wash_points = DSL_wash_points * 1.3
            End Select
        End If
        DSL_total_points = DSL_total_points + DSL_wash_points

        '*************************** SERVICE TRUCK OIL CHANGE CONDUCTED??? **************
        If SERV_TRUCK_OIL_CHG = 1 Then
            ' Only whether each bay type exists matters, not how many bays there are. With both
            ' types present the step adds 4.
            If QUICK_OIL_CHANGE_BAYS > 0 Then DSL_total_points = DSL_total_points + 3
            If NORMAL_OIL_CHANGE_BAYS > 0 Then DSL_total_points = DSL_total_points + 1
        End If

        '********************* SELF SERVICE TRUCK POINTS *******************
        If DSL_SELF_NOZ > 0 Then
            ' The value is added to the total, not subtracted. It gives 3 points per register,
            ' capped at 6, and applies only when self-service nozzles exist.
            DSL_point_deductions = NO_OF_REGISTERS * 3
            If DSL_point_deductions > 6 Then DSL_point_deductions = 6
            DSL_total_points = DSL_total_points + DSL_point_deductions
        End If


        'If truck stop layout is drive up - Go in back of building QSR Module add three points max
        If QSR_Drive_Up = 1 Then DSL_total_points = DSL_total_points + 3

        ' The running total is returned as the score.
        DSL_FAC_SCR = DSL_total_points

    End Function

End Module
