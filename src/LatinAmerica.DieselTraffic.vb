' Computes a diesel traffic score from the traffic, barrier, through-lane and near-traffic-control
' inputs of two addresses, plus an interstate convenience rating. Each address's factors are
' multiplied into one lane-and-control factor. That factor and a rating multiplier are applied to
' the address's traffic. The two weighted traffics are combined, raised to the 0.7 power in a
' formula chosen by Utilities.Version1, and a flat bonus is added for third-street access.
Partial Module LatinAmerica

#Region "New_Dsl_Traffic"

    Private Function New_Dsl_Traffic()

        Dim K52, I68, adr1Barrier, adr2Barrier, adr1Traffic, adr1ThruLanes, adr2Traffic, adr2ThruLanes, adr1NearControl, adr2NearControl, siteLoc
        Dim K54, K19, I78, I80, J78, J79, J80, K80, K19a, K20c, J66, K66, J70, K70, access3rdStreet


        ' A null rating counts as 0, which gives a multiplier of 1.
        K52 = AccessFunctions.NZ(INTERSTATE_CONVENIENCE_RATING, 0)
        I68 = NEAR_FAR_CORNER

        adr1Barrier = ADDRESS1_BARRIER
        adr2Barrier = ADDRESS2_BARRIER
        adr1Traffic = DSL_ADR1_AADT_TRAFF
        adr1ThruLanes = ADDRESS1_THRU_LANES
        adr2Traffic = DSL_ADR2_AADT_TRAFF
        adr2ThruLanes = ADDRESS2_THRU_LANES

        adr1NearControl = ADDRESS1_NEAR_TRAFFIC_CONTROL
        adr2NearControl = ADDRESS2_NEAR_TRAFFIC_CONTROL
        siteLoc = SITE_LOCATION

        ' Version 12 and later takes third-street access from SITE_LOCATION = 3 and checks site
        ' location 1. Earlier versions read ACCESS_TO_3RD_STREET and check site location 4.
        If Not (Utilities.Version1 < 12) Then
            If SITE_LOCATION = 3 Then
                access3rdStreet = 1
            Else
                access3rdStreet = 0
            End If
            ' Traffic is halved only for barrier 1 or 3. Barrier 2 or 0 is recoded to 1 after that
            ' check, so its traffic stays whole but still gets the 0.5 barrier factor below.
            If siteLoc = 1 And adr2Traffic > 0 Then
                If adr2Barrier = 1 Or adr2Barrier = 3 Then
                    adr2Traffic = adr2Traffic / 2
                End If
                If adr2Barrier = 2 Or adr2Barrier = 0 Then
                    adr2Barrier = 1
                End If
            End If
        Else
            access3rdStreet = ACCESS_TO_3RD_STREET
            If siteLoc = 4 And adr2Traffic > 0 Then
                If adr2Barrier = 1 Or adr2Barrier = 3 Then
                    adr2Traffic = adr2Traffic / 2
                End If
                If adr2Barrier = 2 Or adr2Barrier = 0 Then
                    adr2Barrier = 1
                End If
            End If
        End If

        K54 = 1#
        K19 = 1#
        I78 = 0#
        ' Barrier values other than 1, 2 or 3 leave the factor at 1.
        If adr1Barrier = 1 Then
            K54 = 0.5
        ElseIf adr1Barrier = 2 Then
            K54 = 0.75
        ElseIf adr1Barrier = 3 Then
            K54 = 0.5
        End If
        If adr2Barrier = 1 Then
            K19 = 0.5
        ElseIf adr2Barrier = 2 Then
            K19 = 0.75
        ElseIf adr2Barrier = 3 Then
            K19 = 0.5
        End If

        J66 = 1#
        K66 = 1#
        J80 = 1#
        I80 = 1#
        J70 = 1#
        K70 = 1#
        ' Each extra through lane cuts 0.1, down to 0.6 for five or more lanes. A count of one or
        ' fewer leaves 1.
        If adr1ThruLanes = 2 Then
            J66 = J66 * 0.9
        ElseIf adr1ThruLanes = 3 Then
            J66 = J66 * 0.8
        ElseIf adr1ThruLanes = 4 Then
            J66 = J66 * 0.7
        ElseIf adr1ThruLanes > 4 Then
            J66 = J66 * 0.6
        End If
        If adr2ThruLanes = 2 Then
            K66 = K66 * 0.9
        ElseIf adr2ThruLanes = 3 Then
            K66 = K66 * 0.8
        ElseIf adr2ThruLanes = 4 Then
            K66 = K66 * 0.7
        ElseIf adr2ThruLanes > 4 Then
            K66 = K66 * 0.6
        End If
        ' When I68 and adr1NearControl are both 1, J70 ends at 0.8 × 1.2 = 0.96 instead of 1.2.
        If I68 = 1 And adr1NearControl = 1 Then J70 = J70 * 0.8

        If adr1NearControl = 1 Then
            J70 = J70 * 1.2
        End If
        If adr2NearControl = 1 Then
            K70 = K70 * 1.2
        End If

        J66 = J66 * J70
        K66 = K66 * K70
        K19a = 0#
        K20c = 0#
        J78 = 1#
        If K52 = 0 Then
            J78 = 1#
        ElseIf K52 = 1 Then
            J78 = 1.1
        ElseIf K52 = 2 Then
            J78 = 1.2
        ElseIf K52 = 3 Then
            J78 = 1.4
        ElseIf K52 = 4 Then
            J78 = 1.7
        ElseIf K52 = 5 Then
            J78 = 1#
        End If
        J79 = J78 * J66
        K80 = J78 * K66
        ' A rating outside 0 to 5 matches no branch, so K19a stays 0, and so does K20c below.
        If K52 = 0 Then
            K19a = adr1Traffic * 1# * J66
        ElseIf K52 = 1 Then
            K19a = (adr1Traffic * 1.1) * J66
        ElseIf K52 = 2 Then
            K19a = (adr1Traffic * 1.2) * J66
        ElseIf K52 = 3 Then
            K19a = (adr1Traffic * 1.4) * J66
        ElseIf K52 = 4 Then
            K19a = (adr1Traffic * 1.7) * J66
        ElseIf K52 = 5 Then
            K19a = (adr1Traffic * 1#) * J66
        End If
        If K52 = 0 Then
            K20c = adr2Traffic * 1# * K66
        ElseIf K52 = 1 Then
            K20c = (adr2Traffic * 1.1) * K66
        ElseIf K52 = 2 Then
            K20c = (adr2Traffic * 1.2) * K66
        ElseIf K52 = 3 Then
            K20c = (adr2Traffic * 1.4) * K66
        ElseIf K52 = 4 Then
            K20c = (adr2Traffic * 1.7) * K66
        ElseIf K52 = 5 Then
            K20c = (adr2Traffic * 1#) * K66
        End If

        ' For example, take version 6 or later, adr1 traffic 10000, two lanes, rating 2, no
        ' barrier and no adr2 traffic. K19a is 10800, giving 30 × 54 = 1620, then 1620^0.7 ≈
        ' 176.5, and × 1.3 ≈ 229. Versions below 6 other than 5 skip the /1000 scaling.
        If Utilities.Version1 = 5 Then
            I78 = (30 * (((K19a / 1000) * K54 * 5) + (5 * ((K20c / 1000) * K19) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7

        ElseIf Not (Utilities.Version1 < 6) Then
            I78 = 1.3 * ((30 * (((K19a / 1000) * K54 * 5) + (5 * ((K20c / 1000) * K19) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7)
        Else
            I78 = (30 * (((K19a) * K54 * 5) + (5 * ((K20c) * K19) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        End If

        ' The 5 is added after the power, so it is not scaled.
        If access3rdStreet = 1 Then
            I78 = I78 + 5
        End If
        New_Dsl_Traffic = I78
    End Function

#End Region

End Module
