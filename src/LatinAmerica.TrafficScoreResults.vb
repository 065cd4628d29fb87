' Scores a site's traffic exposure from module-level site attributes, and rounds that score and
' the sibling facility, merchandise and price scores into integer results. New_Traffic reads
' shared fields such as traffic counts, lane counts, barrier codes, traffic-control flags and the
' convenience rating, so these must be set before any result function runs. It turns each of two
' traffic sources into a weighted volume. It then combines the two on a power curve whose form
' depends on Version1, and adds a flat bonus for third-street access. Each P*VS*_VAR_SCR_Result
' function calls one score function and rounds its value to the nearest whole number.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Module LatinAmerica
#Region "Version 12 demographics"


#End Region


#Region "Version 5 and 6 Demographics"

    ''' <summary>
    ''' Through-lane count for the first traffic source; New_Traffic uses it to choose the lane
    ''' factor for that source.
    ''' </summary>
    Private ADDRESS1_THRU_LANES As Object
#End Region

#Region "New Criteria for LAmerica"
    ''' <summary>
    ''' Returns the unrounded traffic score. All locals are late-bound Object, so comparisons and
    ''' arithmetic follow the runtime types of the shared fields.
    ''' </summary>
    Private Function New_Traffic() As Object

        ' A missing rating is passed through NZ with a default of 0, which gives a multiplier of
        ' 1.
        Dim KMP_IC_Rating As Object = NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        Dim KMP_Corner_Lot As Object = NEAR_FAR_CORNER
        Dim KMP_Address1_Barrier As Object = ADDRESS1_BARRIER
        Dim KMP_Address2_Barrier As Object = ADDRESS2_BARRIER
        Dim KMP_Traffic_Source_1_VPD As Object = ADDRESS1_TRAFFIC
        Dim KMP_Source_1_T_Lanes As Object = ADDRESS1_THRU_LANES
        Dim KMP_Traffic_Source_2_VPD As Object = ADDRESS2_TRAFFIC
        Dim KMP_Source_2_T_Lanes As Object = ADDRESS2_THRU_LANES
        Dim KMP_Traffic_Control_Site_1 As Object = ADDRESS1_NEAR_TRAFFIC_CONTROL
        Dim KMP_Traffic_Control_Site_2 As Object = ADDRESS2_NEAR_TRAFFIC_CONTROL
        Dim KMP_Site_Location As Object = SITE_LOCATION
        Dim KMP_Access_2Prim As Object

        Dim Access_Adjust_1, Access_Adjust_2, Traffic_Control_ADJUST As Object
        Dim Traffic_Score As Object
        Dim Lane_ADJUST As Object
        Dim Traffic_Control_Corner_ADJUST As Object
        Dim Near_Far_ADJUST, Traffic_Control_ADJUST_1, Traffic_Control_ADJUST_2 As Object
        Dim SL_LN_FACTOR, SL_LN_FACTOR2 As Object
        Dim TCS As Object
        Dim TCS_1, TCS_2 As Object
        Dim KMP_Access_3rd As Object

        KMP_Access_2Prim = ACCESS_2_PRIMARY_ST


        ' From version 12, the third-street bonus comes from site location 3 and the second source
        ' is reduced at location 1. Earlier versions read the bonus flag directly and reduce at
        ' location 4. In the reduced case, barrier 1 or 3 halves the second volume, and barrier 2
        ' or 0 is recoded to 1. For barrier codes 0 to 3, the second source's access factor
        ' therefore ends at 0.5.
        If Version1 >= 12 Then
            If SITE_LOCATION = 3 Then
                KMP_Access_3rd = 1
            Else
                KMP_Access_3rd = 0
            End If
            If KMP_Site_Location = 1 And KMP_Traffic_Source_2_VPD > 0 Then
                If KMP_Address2_Barrier = 1 Or KMP_Address2_Barrier = 3 Then
                    KMP_Traffic_Source_2_VPD /= 2
                End If
                If KMP_Address2_Barrier = 2 Or KMP_Address2_Barrier = 0 Then
                    KMP_Address2_Barrier = 1
                End If
            End If
        Else
            KMP_Access_3rd = ACCESS_TO_3RD_STREET

            If KMP_Site_Location = 4 And KMP_Traffic_Source_2_VPD > 0 Then
                If KMP_Address2_Barrier = 1 Or KMP_Address2_Barrier = 3 Then
                    KMP_Traffic_Source_2_VPD /= 2
                End If
                If KMP_Address2_Barrier = 2 Or KMP_Address2_Barrier = 0 Then
                    KMP_Address2_Barrier = 1
                End If
            End If
    
        End If

        Access_Adjust_1 = 1
        Access_Adjust_2 = 1
        Traffic_Score = 0
        ' Barrier codes 1 and 3 give 0.5, code 2 gives 0.75, and any other value leaves access at
        ' full weight 1.
        Select Case KMP_Address1_Barrier
            Case 1
                Access_Adjust_1 = 0.5
            Case 2
                Access_Adjust_1 = 0.75
            Case 3
                Access_Adjust_1 = 0.5
        End Select
        Select Case KMP_Address2_Barrier
            Case 1
                Access_Adjust_2 = 0.5
            Case 2
                Access_Adjust_2 = 0.75
            Case 3
                Access_Adjust_2 = 0.5
        End Select
        Traffic_Control_ADJUST_1 = 1
        Traffic_Control_ADJUST_2 = 1
        Traffic_Control_ADJUST = 1
        Lane_ADJUST = 1
        Traffic_Control_Corner_ADJUST = 1
        Near_Far_ADJUST = 1
        ' More through lanes lower the factor: 2 lanes give 0.9, 3 give 0.8, 4 give 0.7, more than
        ' 4 give 0.6, and 1 or fewer leave it at 1.
        If KMP_Source_1_T_Lanes = 2 Then
            Traffic_Control_ADJUST_1 *= 0.9
        ElseIf KMP_Source_1_T_Lanes = 3 Then
            Traffic_Control_ADJUST_1 *= 0.8
        ElseIf KMP_Source_1_T_Lanes = 4 Then
            Traffic_Control_ADJUST_1 *= 0.7
        ElseIf KMP_Source_1_T_Lanes > 4 Then
            Traffic_Control_ADJUST_1 *= 0.6
        End If
        If KMP_Source_2_T_Lanes = 2 Then
            Traffic_Control_ADJUST_2 *= 0.9
        ElseIf KMP_Source_2_T_Lanes = 3 Then
            Traffic_Control_ADJUST_2 *= 0.8
        ElseIf KMP_Source_2_T_Lanes = 4 Then
            Traffic_Control_ADJUST_2 *= 0.7
        ElseIf KMP_Source_2_T_Lanes > 4 Then
            Traffic_Control_ADJUST_2 *= 0.6
        End If

        ' Both conditions compound: a corner lot with traffic control gives 0.8 × 1.2 = 0.96,
        ' while traffic control without a corner lot gives 1.2.
        If KMP_Corner_Lot = 1 And KMP_Traffic_Control_Site_1 = 1 Then
            Traffic_Control_Corner_ADJUST *= 0.8
        End If
        If KMP_Traffic_Control_Site_1 = 1 Then
            Traffic_Control_Corner_ADJUST *= 1.2
        End If
        If KMP_Traffic_Control_Site_2 = 1 Then
            Near_Far_ADJUST *= 1.2
        End If
        Traffic_Control_ADJUST_1 *= Traffic_Control_Corner_ADJUST
        Traffic_Control_ADJUST_2 *= Near_Far_ADJUST

        SL_LN_FACTOR = 0
        SL_LN_FACTOR2 = 0
        TCS = 1
        ' Ratings 1 to 4 raise the multiplier stepwise, and ratings 0 and 5 both give 1.
        If KMP_IC_Rating = 0 Then
            TCS = 1
        ElseIf KMP_IC_Rating = 1 Then
            TCS = 1.1
        ElseIf KMP_IC_Rating = 2 Then
            TCS = 1.2
        ElseIf KMP_IC_Rating = 3 Then
            TCS = 1.4
        ElseIf KMP_IC_Rating = 4 Then
            TCS = 1.7
        ElseIf KMP_IC_Rating = 5 Then
            TCS = 1
        End If

        TCS_1 = TCS * Traffic_Control_ADJUST_1
        TCS_2 = TCS * Traffic_Control_ADJUST_2

        ' The same rating multipliers are applied to each source's volume, and a rating outside 0
        ' to 5 leaves the factor at 0. For 20000 vehicles, rating 2, three lanes and traffic
        ' control without a corner lot: 20000 × 1.2 × 0.8 × 1.2 = 23040.
        If KMP_IC_Rating = 0 Then
            SL_LN_FACTOR = KMP_Traffic_Source_1_VPD * 1.0 * Traffic_Control_ADJUST_1
        ElseIf KMP_IC_Rating = 1 Then
            SL_LN_FACTOR = KMP_Traffic_Source_1_VPD * 1.1 * Traffic_Control_ADJUST_1
        ElseIf KMP_IC_Rating = 2 Then
            SL_LN_FACTOR = KMP_Traffic_Source_1_VPD * 1.2 * Traffic_Control_ADJUST_1
        ElseIf KMP_IC_Rating = 3 Then
            SL_LN_FACTOR = KMP_Traffic_Source_1_VPD * 1.4 * Traffic_Control_ADJUST_1
        ElseIf KMP_IC_Rating = 4 Then
            SL_LN_FACTOR = KMP_Traffic_Source_1_VPD * 1.7 * Traffic_Control_ADJUST_1
        ElseIf KMP_IC_Rating = 5 Then
            SL_LN_FACTOR = KMP_Traffic_Source_1_VPD * 1.0 * Traffic_Control_ADJUST_1
        End If


        ' The second source mirrors the first, using its own lane factor and its near/far
        ' traffic-control factor.
        If KMP_IC_Rating = 0 Then
            SL_LN_FACTOR2 = KMP_Traffic_Source_2_VPD * 1.0 * Traffic_Control_ADJUST_2
        ElseIf KMP_IC_Rating = 1 Then
            SL_LN_FACTOR2 = KMP_Traffic_Source_2_VPD * 1.1 * Traffic_Control_ADJUST_2
        ElseIf KMP_IC_Rating = 2 Then
            SL_LN_FACTOR2 = KMP_Traffic_Source_2_VPD * 1.2 * Traffic_Control_ADJUST_2
        ElseIf KMP_IC_Rating = 3 Then
            SL_LN_FACTOR2 = KMP_Traffic_Source_2_VPD * 1.4 * Traffic_Control_ADJUST_2
        ElseIf KMP_IC_Rating = 4 Then
            SL_LN_FACTOR2 = KMP_Traffic_Source_2_VPD * 1.7 * Traffic_Control_ADJUST_2
        ElseIf KMP_IC_Rating = 5 Then
            SL_LN_FACTOR2 = KMP_Traffic_Source_2_VPD * 1.0 * Traffic_Control_ADJUST_2
        End If

        ' The second source is weighted 0.5 when KMP_Access_2Prim is 0 and 1 when it is 1. With
        ' the 23040 example, full access and no second source, version 5 gives (30 × 23.04)^0.7 ≈
        ' 97.2, and version 6 or later gives 1.3 times that, ≈ 126.4. Versions below 5 skip the
        ' division by 1000.
        If Version1 = 5 Then

            Traffic_Score = ((30 * (((SL_LN_FACTOR / 1000) * Access_Adjust_1 * 1) +
                                  ((SL_LN_FACTOR2 / 1000) * Access_Adjust_2 * (0.5 + KMP_Access_2Prim * 0.5)))) ^ 0.7)
        ElseIf Version1 >= 6 Then
            Traffic_Score = 1.3 * ((30 * (((SL_LN_FACTOR / 1000) * Access_Adjust_1 * 1) +
                                        ((SL_LN_FACTOR2 / 1000) * Access_Adjust_2 * (0.5 + KMP_Access_2Prim * 0.5)))) ^ 0.7)
        Else
            Traffic_Score = ((30 * (((SL_LN_FACTOR) * Access_Adjust_1 * 1) +
                                  ((SL_LN_FACTOR2) * Access_Adjust_2 * (0.5 + KMP_Access_2Prim * 0.5)))) ^ 0.7)
        End If
        ' The bonus is added after the curve and the scaling, so it is never raised to the 0.7
        ' power.
        If KMP_Access_3rd = 1 Then
            Traffic_Score += 5

        End If
        New_Traffic = Traffic_Score

    End Function
    Private Function P1VS4_VAR_SCR_Result()
        ' Int(x + 0.5) rounds halves upward: 97.2 gives 97 and 97.5 gives 98.
        P1VS4_VAR_SCR_Result = Int(Gas_FacilityScore() + 0.5)
    End Function
    Private Function P1VS5_VAR_SCR_Result()
        P1VS5_VAR_SCR_Result = Int(Gas_MerchScore() + 0.5)
    End Function
    Private Function P1VS6_VAR_SCR_Result()
        P1VS6_VAR_SCR_Result = Int(Gas_PriceScore() + 0.5)
    End Function
    Private Function P1VS7_VAR_SCR_Result()
        ' Rounds the New_Traffic result, so 126.4 from the example becomes 126.
        P1VS7_VAR_SCR_Result = Int(New_Traffic() + 0.5)
    End Function
    Private Function P2VS4_VAR_SCR_Result()
        P2VS4_VAR_SCR_Result = Int(DSL_FAC_SCR() + 0.5)

    End Function
    Private Function P2VS5_VAR_SCR_Result()
        P2VS5_VAR_SCR_Result = Int(DSL_MERCH_SCR() + 0.5)

    End Function
    Private Function P2VS6_VAR_SCR_Result()
        P2VS6_VAR_SCR_Result = Int(Dsl_PriceScore() + 0.5)

    End Function
    Private Function P2VS7_VAR_SCR_Result()
        ' Rounds a separately defined diesel traffic score rather than New_Traffic.
        P2VS7_VAR_SCR_Result = Int(New_Dsl_Traffic() + 0.5)

    End Function
    Private Function P3VS4_VAR_SCR_Result()
        P3VS4_VAR_SCR_Result = Int(Cst_FacilityScore() + 0.5)

    End Function
    Private Function P3VS5_VAR_SCR_Result()
        P3VS5_VAR_SCR_Result = Int(Cst_MerchScore() + 0.5)

    End Function
    Private Function P3VS6_VAR_SCR_Result()
        P3VS6_VAR_SCR_Result = Int(Cst_PriceScore() + 0.5)

    End Function
    Private Function P3VS7_VAR_SCR_Result()
        P3VS7_VAR_SCR_Result = Int(Cst_TrafficScore() + 0.5)

    End Function
    Private Function P4VS4_VAR_SCR_Result()
        P4VS4_VAR_SCR_Result = Int(CNG_FacilityScore() + 0.5)

    End Function
    Private Function P4VS5_VAR_SCR_Result()
        P4VS5_VAR_SCR_Result = Int(CNG_MerchScore() + 0.5)

    End Function
    Private Function P4VS6_VAR_SCR_Result()
        P4VS6_VAR_SCR_Result = Int(CNG_PriceScore() + 0.5)

    End Function
    Private Function P4VS7_VAR_SCR_Result()
        ' Applies the same rounding to CNG_Traffic.
        P4VS7_VAR_SCR_Result = Int(CNG_Traffic() + 0.5)
    End Function

#End Region


End Module
