' Computes a diesel merchandising score for a site from module-level values shared across the
' partial module LatinAmerica. It sums points for posted prices, attended-service hours, store and
' food offerings, truck wash and oil-change volume, services and the value of Credit_DSL_New. It
' then scales the sum by payment-arrangement factors and clamps it to 10..300. The order matters:
' every additive term comes first, the multipliers apply only to the finished sum, and the clamp
' is last.
Partial Public Module LatinAmerica

    ''' <summary>
    ''' Has no declared return type, so it returns Object, and most locals are untyped, so the
    ''' arithmetic below is late-bound.
    ''' </summary>
    Private Function DSL_MERCH_SCR()

        Dim Score, m7
        Dim MKT_SVC_RATIO_ATTD_DSL, MKT_SVC_RATIO_SELF_DSL

        MKT_SVC_RATIO_ATTD_DSL = MKT_SERVICE_RATIO_ATTD_DSL
        MKT_SVC_RATIO_SELF_DSL = MKT_SERVICE_RATIO_SELF_DSL
        Dim attdM22_attd As Object = MKT_PRODUCT_RATIO_DSL_GRD1
        Dim attdM22_attdM1
        Dim attdM22_attdM2
        Dim selfM22_attdM1
        Dim selfM22_attdM2
        Dim selfM22_self As Object = MKT_PRODUCT_RATIO_DSL_GRD2
        Dim attdM27 = 0
        Dim attdM36 = 0
        Dim attdM39 = 0

        Score = 0

        ' Each weight is a grade's product ratio times a service ratio divided by 100, a percent
        ' of a percent; for example, a grade ratio of 60 and an attended ratio of 50 give 30.
        attdM22_attdM1 = (attdM22_attd * MKT_SVC_RATIO_ATTD_DSL) / 100
        attdM22_attdM2 = (selfM22_self * MKT_SVC_RATIO_ATTD_DSL) / 100
        selfM22_attdM1 = (attdM22_attd * MKT_SVC_RATIO_SELF_DSL) / 100
        selfM22_attdM2 = (selfM22_self * MKT_SVC_RATIO_SELF_DSL) / 100

        ' Each posted price adds weight/100*5, so a weight of 30 adds 1.5; if both ratio pairs sum
        ' to 100, the four terms together add at most 5.
        If DSL_ATTD_GRD1_PRICE_POST = 1 Then Score = Score + (attdM22_attdM1 / 100) * 5
        If DSL_ATTD_GRD2_PRICE_POST = 1 Then Score = Score + (attdM22_attdM2 / 100) * 5
        If DSL_SELF_GRD1_PRICE_POST = 1 Then Score = Score + (selfM22_attdM1 / 100) * 5
        If DSL_SELF_GRD2_PRICE_POST = 1 Then Score = Score + (selfM22_attdM2 / 100) * 5

        ' Effective weekday hours are hours open minus unattended hours scaled by the attended
        ' ratio. They map onto a continuous piecewise-linear curve with breakpoints 3, 10, 13, 16
        ' and 18, values 18, 46, 70, 89.5 and 98.5, and slopes 6, 4, 8, 6.5, 4.5 and 2.5. For
        ' example, 12 hours open with 4 unattended at ratio 50 gives 10 effective hours, which
        ' scores 18+7*4=46. Negative effective hours fall in the first branch and score negative.
        If HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01) <= 3 Then
            attdM27 = ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) * 6
        ElseIf ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 3 And (HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 10 Then
            attdM27 = 18 + ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 3) * 4
        ElseIf ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 10 And (HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 13 Then
            attdM27 = 46 + ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 10) * 8
        ElseIf ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 13 And (HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 16 Then
            attdM27 = 70 + ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 13) * 6.5
        ElseIf ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 16 And (HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 18 Then
            attdM27 = 89.5 + ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 16) * 4.5
        Else
            attdM27 = 98.5 + ((HOURS_OPEN_MON_FRI - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 18) * 2.5
        End If

        ' Saturday uses the same curve with Saturday hours; keep the breakpoints identical to the
        ' weekday block if the curve changes.
        If HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01) <= 3 Then
            attdM36 = (((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)))) * 6
        ElseIf ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 3 And (HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 10 Then
            attdM36 = 18 + ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 3) * 4
        ElseIf ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 10 And (HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 13 Then
            attdM36 = 46 + ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 10) * 8
        ElseIf ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 13 And (HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 16 Then
            attdM36 = 70 + ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 13) * 6.5
        ElseIf ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 16 And (HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 18 Then
            attdM36 = 89.5 + ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 16) * 4.5
        Else
            attdM36 = 98.5 + ((HOURS_OPEN_SAT - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 18) * 2.5
        End If

        ' Sunday uses the same curve again.
        If HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01) <= 3 Then
            attdM39 = (((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)))) * 6
        ElseIf ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 3 And (HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 10 Then
            attdM39 = 18 + ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 3) * 4
        ElseIf ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 10 And (HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 13 Then
            attdM39 = 46 + ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 10) * 8
        ElseIf ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 13 And (HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 16 Then
            attdM39 = 70 + ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 13) * 6.5
        ElseIf ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01))) > 16 And (HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) <= 18 Then
            attdM39 = 89.5 + ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 16) * 4.5
        Else
            attdM39 = 98.5 + ((HOURS_OPEN_SUN - (HOURS_ATTD_NOT_OFRD * MKT_SVC_RATIO_ATTD_DSL * 0.01)) - 18) * 2.5
        End If

        ' The day weights 0.85, 0.1 and 0.05 sum to 1, so equal day scores of 46 contribute
        ' 0.6*46=27.6.
        Score = Score + 0.6 * (0.85 * (attdM27) + 0.1 * (attdM36) + 0.05 * (attdM39))
        m7 = 0
        ' Store features add up to 18: 7 for liquor, 5 for hot drinks, and 2, 4 or 6 for gondola
        ' sizes 1 to 3; any other size adds nothing.
        If CST_WINE_LIQUOR = 1 Then m7 = m7 + 7
        If CST_HOT_DRINKS = 1 Then m7 = m7 + 5

        Select Case CST_GONDOLAS_SIZE
            Case 1
                m7 = m7 + 2
            Case 2
                m7 = m7 + 4
            Case 3
                m7 = m7 + 6
            Case Else
                m7 = m7
        End Select

        Score = Score + m7

        ' Food points accumulate in QSR_Options before the chain bonus, because the bonus
        ' thresholds test only these menu points.
        Dim QSR_Options = 0
        If QSR_PIZZA = 1 Then QSR_Options = QSR_Options + 3
        If QSR_HAMBURGER = 1 Then QSR_Options = QSR_Options + 3

        If QSR_EMPANADAS = 1 Then QSR_Options = QSR_Options + 1
        If QSR_CHICKEN = 1 Then QSR_Options = QSR_Options + 2
        If QSR_DONUTS = 1 Then QSR_Options = QSR_Options + 1
        If QSR_SANDWICH = 1 Then QSR_Options = QSR_Options + 3
        If QSR_OTHER = 1 Then QSR_Options = QSR_Options + 1

        Dim CountQSR = 0
        ' A chain field counts when it is not DBNull, giving 0, 1 or 2 chains.
        If (IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2)) Then
            CountQSR = 0
        ElseIf (Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2)) Then
            CountQSR = 2
        Else
            CountQSR = 1
        End If

        ' A bonus needs enough menu points for the chain count. Pizza plus hamburger (6) with one
        ' chain earns +3, giving 9, but with two chains 6 is not above 6, so no bonus is added.
        If CountQSR = 1 And QSR_Options > 4 Then
            QSR_Options = QSR_Options + 3
        ElseIf CountQSR = 2 And QSR_Options > 6 Then
            QSR_Options = QSR_Options + 4
        Else
            QSR_Options = QSR_Options + 0
        End If

        ' Meal periods are added after the chain bonus, so they never help reach its thresholds.
        If QSR_BREAKFAST_SERVED = 1 Then QSR_Options = QSR_Options + 2
        If QSR_DINNER_SERVED = 1 Then QSR_Options = QSR_Options + 2
        If QSR_LUNCH_SERVED = 1 Then QSR_Options = QSR_Options + 3

        Dim m9 = 0
        ' Sales relative to the market average, doubled and capped at 4; sales equal to the
        ' average give 2 and double the average give 4. NZ keeps a null average from reaching the
        ' division, and a zero or negative average leaves 0.
        If AccessFunctions.NZ(MKT_QSR_SALES_AVG, 0) > 0 Then m9 = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        If m9 > 4 Then m9 = 4

        QSR_Options = QSR_Options + m9

        Score = Score + QSR_Options

        Dim m10 = 0
        ' Truck-wash volume scores only when trucks are washed: 4 times the ratio to the market
        ' average, capped at 12, with 0 when the average is not positive.
        If WSH_TRUCKS = 1 Then
            If MKT_WSH_VOL_AVG > 0 Then m10 = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            If m10 > 12 Then m10 = 12
        End If

        Score = Score + m10

        Dim m11 = 0
        If CREDIT_CARD_BANK = 1 Then m11 = m11 + 10
        Score = Score + m11


        ' Whatever Credit_DSL_New returns is added late-bound as Object.
        Dim cVar As Object = Credit_DSL_New()
        Score = Score + cVar

        ' A restaurant earns 20 with a positive convenience rating, otherwise 10.
        If SERV_RESTAURANT = 1 Then
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                Score = Score + 20
            Else
                Score = Score + 10
            End If
        End If

        ' A kiosk earns 3 in country code 9 plus 0, 3 or 4 for store types 1, 2 or 0; other store
        ' types add nothing.
        If SERV_KIOSK = 1 Then
            If MKT_CNTRY_CODE = 9 Then
                Score = Score + 3
            End If
            If CST_STORE_TYPE = 1 Then
                Score = Score + 0
            ElseIf CST_STORE_TYPE = 2 Then
                Score = Score + 3
            ElseIf CST_STORE_TYPE = 0 Then
                Score = Score + 4
            Else
                Score = Score
            End If
        End If

        If SERV_TIRE_REPAIR = 1 Then
            Score = Score + 2
        End If

        If SERV_TRUCK_OIL_CHG = 1 Then
            Score = Score + 10
        End If

        ' A lunch bar earns 10 with a positive rating and 5 with a zero rating; a negative rating
        ' matches neither branch and adds nothing.
        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            Score = Score + 10
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            Score = Score + 5
        Else
            Score = Score
        End If

        If SERV_ATM = 1 Then
            Score = Score + 5
        End If

        If SERV_CHECK_CASHING = 1 Then
            Score = Score + 3
        End If

        If SERV_TBA = 1 Then
            Score = Score + 10
        End If
        Dim m12 = 0

        ' The truck oil-change flag already added 10 above; volume adds 6 times the ratio to the
        ' market average, capped at 18, for up to 28 in total.
        If SERV_TRUCK_OIL_CHG = 1 Then
            If MKT_OIL_CHANGE_AVG > 0 Then m12 = 6 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
            If m12 > 18 Then m12 = 18
        End If

        Score = Score + m12

        ' The penalties multiply together. For example, 100 with payment location 2, prepay only
        ' and exact change after hours becomes 100*0.96*0.86*0.97, about 80.08.
        If PAYMENT_LOCATION = 2 Then
            Score = Score * 0.96
        End If

        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then
            Score = Score * 0.86
        End If

        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then
            Score = Score * 0.97
        End If

        If PMT_EXACT_CHG_AFT_HRS = 1 Then
            Score = Score * 0.97
        End If

        ' The 1.1 uplift needs payment location 1, so it can never combine with the location-2
        ' penalty.
        Dim m13 = 1.0
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then
                m13 = m13 * 1.1
            End If
        End If

        Score = Score * m13

        ' The clamp runs after all scaling, so a computed 5 returns as 10 and 350 returns as 300.
        If Score > 300 Then
            Score = 300
        ElseIf Score < 10 Then
            Score = 10
        Else
            Score = Score
        End If

        ' Returns the result by assigning it to the function name.
        DSL_MERCH_SCR = Score
    End Function
End Module
