' Computes three store scores (merchandising, price and traffic) from values held outside these
' functions, with Utilities.Version1 choosing between older and newer formulas. Cst_MerchScore
' adds up points for opening hours, services, merchandising rating, product range and food
' service. It then scales that total by payment multipliers and a final 0.8 factor. Cst_PriceScore
' blends the result of Gas_PriceScore with either a price rating or ratios of market-average to
' own prices. Cst_TrafficScore adds six points per pedestrian rate unit to New_Traffic.
Partial Public Module LatinAmerica

#Region " Global Variables "

#End Region


    Private Function Cst_MerchScore()
        ' Running total; every section below adds to it, and the later multipliers act on whatever
        ' has been added by then.
        Dim MerchScore As Double = 0

        Dim ServRat_Attendant
        Dim ServRat_Self
        Dim Prod_Ratio_Gas_GRD1
        Dim Prod_Ratio_Gas_GRD2
        Dim Prod_Ratio_Gas_GRD3
        Dim Adjusted_Sales As Double = 0

        ServRat_Attendant = MKT_SERVICE_RATIO_ATTD_GAS
        ServRat_Self = MKT_SERVICE_RATIO_SELF_GAS
        Prod_Ratio_Gas_GRD1 = MKT_PRODUCT_RATIO_GAS_GRD1
        Prod_Ratio_Gas_GRD2 = MKT_PRODUCT_RATIO_GAS_GRD2
        Prod_Ratio_Gas_GRD3 = MKT_PRODUCT_RATIO_GAS_GRD3

        '##################################################################################################################################################
        '# MERCHANDISING
        '##################################################################################################################################################

        '# Weekdays Score
        Dim Open_Hours, NotOffered_Hours, Owned_Hours
        Dim Score_WeekDays As Object = 0
        ' From version 5 on, HOURS_CST_NOT_OFRD is used directly as the hours figure; earlier
        ' versions subtract the not-offered hours, weighted by the attendant service ratio as a
        ' percentage, from the open hours.
        If Utilities.Version1 >= 5 Then
            Owned_Hours = HOURS_CST_NOT_OFRD
        Else
            Owned_Hours = 0
            Open_Hours = HOURS_OPEN_MON_FRI
            NotOffered_Hours = HOURS_CST_NOT_OFRD
            Owned_Hours = Open_Hours - (NotOffered_Hours * ServRat_Attendant * 0.01)
        End If
        ' Piecewise-linear curve whose segments join at 3→18, 10→46, 13→70, 16→89.5 and 18→98.5;
        ' for example, 12 hours gives 46+2×8=62, and 24 hours gives 98.5+6×2.5=113.5.
        If Owned_Hours <= 3 Then
            Score_WeekDays = Owned_Hours * 6
        ElseIf Owned_Hours > 3 And Owned_Hours <= 10 Then
            Score_WeekDays = 18 + ((Owned_Hours - 3) * 4)
        ElseIf Owned_Hours > 10 And Owned_Hours <= 13 Then
            Score_WeekDays = 46 + ((Owned_Hours - 10) * 8)
        ElseIf Owned_Hours > 13 And Owned_Hours <= 16 Then
            Score_WeekDays = 70 + ((Owned_Hours - 13) * 6.5)
        ElseIf Owned_Hours > 16 And Owned_Hours <= 18 Then
            Score_WeekDays = 89.5 + ((Owned_Hours - 16) * 4.5)
        Else
            Score_WeekDays = 98.5 + ((Owned_Hours - 18) * 2.5)
        End If


        '# Saturday Score
        Dim Score_Saturday As Object = 0
        ' Same calculation and curve as the weekday block, but the pre-5 branch uses Saturday open
        ' hours.
        If Utilities.Version1 >= 5 Then
            Owned_Hours = HOURS_CST_NOT_OFRD
        Else
            Open_Hours = HOURS_OPEN_SAT
            NotOffered_Hours = HOURS_CST_NOT_OFRD
            Owned_Hours = Open_Hours - (NotOffered_Hours * ServRat_Attendant * 0.01)
        End If
        If Owned_Hours <= 3 Then
            Score_Saturday = Owned_Hours * 6
        ElseIf Owned_Hours > 3 And Owned_Hours <= 10 Then
            Score_Saturday = 18 + ((Owned_Hours - 3) * 4)
        ElseIf Owned_Hours > 10 And Owned_Hours <= 13 Then
            Score_Saturday = 46 + ((Owned_Hours - 10) * 8)
        ElseIf Owned_Hours > 13 And Owned_Hours <= 16 Then
            Score_Saturday = 70 + ((Owned_Hours - 13) * 6.5)
        ElseIf Owned_Hours > 16 And Owned_Hours <= 18 Then
            Score_Saturday = 89.5 + ((Owned_Hours - 16) * 4.5)
        Else
            Score_Saturday = 98.5 + ((Owned_Hours - 18) * 2.5)
        End If


        '# Sunday Score
        Dim Score_Sunday As Object = 0
        ' Same again, using Sunday open hours in the pre-5 branch.
        If Utilities.Version1 >= 5 Then
            Owned_Hours = HOURS_CST_NOT_OFRD
        Else
            Open_Hours = HOURS_OPEN_SUN
            NotOffered_Hours = HOURS_CST_NOT_OFRD
            Owned_Hours = Open_Hours - (NotOffered_Hours * ServRat_Attendant * 0.01)
        End If
        If Owned_Hours <= 3 Then
            Score_Sunday = Owned_Hours * 6
        ElseIf Owned_Hours > 3 And Owned_Hours <= 10 Then
            Score_Sunday = 18 + ((Owned_Hours - 3) * 4)
        ElseIf Owned_Hours > 10 And Owned_Hours <= 13 Then
            Score_Sunday = 46 + ((Owned_Hours - 10) * 8)
        ElseIf Owned_Hours > 13 And Owned_Hours <= 16 Then
            Score_Sunday = 70 + ((Owned_Hours - 13) * 6.5)
        ElseIf Owned_Hours > 16 And Owned_Hours <= 18 Then
            Score_Sunday = 89.5 + ((Owned_Hours - 16) * 4.5)
        Else
            Score_Sunday = 98.5 + ((Owned_Hours - 18) * 2.5)
        End If


        ' Day weights add up to 1, so three equal day scores of 76.5 give 0.75×76.5=57.375.
        MerchScore += 0.75 * ((0.69 * Score_WeekDays) + (0.16 * Score_Saturday) + (0.15 * Score_Sunday))
        ' Round-the-clock bonuses depend only on open hours, not on the curve above, and can add
        ' up to 18 points.
        If HOURS_OPEN_MON_FRI = 24 Then MerchScore += 10.0#
        If HOURS_OPEN_SAT = 24 Then MerchScore += 5.0#
        If HOURS_OPEN_SUN = 24 Then MerchScore += 3.0#

        '### Service
        ' Credit Card Bank = Credit Card Issuing Bank Chain
        Dim Score_SANDWICH_MENU, SCORE_ADJUSTMENT
        Dim CRED_CARD_BANK As Object = 0
        ' Flat 15 points when the flag is exactly 1; any other value adds nothing.
        If CREDIT_CARD_BANK = 1 Then
            CRED_CARD_BANK = CRED_CARD_BANK + 15
        End If


        MerchScore = MerchScore + CRED_CARD_BANK
        Dim ATM_Service As Object = 0

        '#### 2009 Addition Interstate Converiance score according to 2008 data ####
        If SERV_RESTAURANT = 1 Then
            ' A restaurant earns 8 points when the convenience rating is positive and 6 otherwise;
            ' without a restaurant the rating is ignored.
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                ATM_Service = ATM_Service + 8
            Else
                ATM_Service = ATM_Service + 6
            End If
        End If

        ' A kiosk can drive this sub-total below zero, for example −5 with no other services.
        If SERV_KIOSK = 1 Then ATM_Service = ATM_Service - 5
        '########################################################################
        If SERV_ATM = 1 Then
            ATM_Service = ATM_Service + 10
        End If
        If SERV_CHECK_CASHING = 1 Then
            ATM_Service = ATM_Service + 5
        End If
        ' Service points range from −5 to 23, so they contribute between −7.5 and 34.5.
        MerchScore = MerchScore + (1.5 * ATM_Service)

        ' Ratings outside 1–5 leave the score unchanged; rating 1 is a penalty.
        Select Case CST_MERCH_RATE
        Case 1
            MerchScore = MerchScore - 5
        Case 2
            MerchScore = MerchScore + 6
        Case 3
            MerchScore = MerchScore + 14
        Case 4
            MerchScore = MerchScore + 26
        Case 5
            MerchScore = MerchScore + 30
        End Select

        '# PRODUCTS
        Dim Score_FUEL As Integer = 0
        ' Version 11 and later score a wider product list plus coffee and promotion levels; the
        ' largest possible total here is 208 before gondolas.
        If Utilities.Version1 >= 11 Then
            If CST_WINE_LIQUOR = 1 Then Score_FUEL = Score_FUEL + 7
            If CST_HOT_DRINKS = 1 Then Score_FUEL = Score_FUEL + 2
            If CST_HEALTHY_FOODS = 1 Then Score_FUEL = Score_FUEL + 6
            If CST_BAKERY = 1 Then Score_FUEL = Score_FUEL + 10
            If CST_FRIED_CHICKEN = 1 Then Score_FUEL = Score_FUEL + 1
            If CST_LOTO = 1 Then Score_FUEL = Score_FUEL + 3
            If CST_BEER = 1 Then Score_FUEL = Score_FUEL + 40
            If CST_CIGARRETES = 1 Then Score_FUEL = Score_FUEL + 60
            Select Case CST_COFFEE
            Case 1 : Score_FUEL = Score_FUEL + 8
            Case 2 : Score_FUEL = Score_FUEL + 19
            Case Else : Score_FUEL = Score_FUEL
            End Select

            Select Case CST_PROMOTION_RATE
            Case 1 : Score_FUEL = Score_FUEL + 5
            Case 2 : Score_FUEL = Score_FUEL + 30
            Case 3 : Score_FUEL = Score_FUEL + 60
            Case Else : Score_FUEL = Score_FUEL
            End Select

        Else
            ' Older versions score only these two products.
            If CST_WINE_LIQUOR = 1 Then Score_FUEL = Score_FUEL + 10
            If CST_HOT_DRINKS = 1 Then Score_FUEL = Score_FUEL + 5
        End If


        ' Gondola size points apply in every version.
        Select Case CST_GONDOLAS_SIZE
        Case 1 : Score_FUEL = Score_FUEL + 2
        Case 2 : Score_FUEL = Score_FUEL + 4
        Case 3 : Score_FUEL = Score_FUEL + 6
        Case Else : Score_FUEL = Score_FUEL
        End Select


        MerchScore += Score_FUEL


        '## QSR score

        Score_SANDWICH_MENU = 0

        ' Raw menu points serve only as a threshold test below; they are replaced before being
        ' added.
        If QSR_PIZZA = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 3
        If QSR_HAMBURGER = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 3
        If QSR_EMPANADAS = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 1
        If QSR_CHICKEN = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 2
        If QSR_DONUTS = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 1
        If QSR_SANDWICH = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 3
        If QSR_OTHER = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 1

        Dim Num_Chains As Object = 0


        ' The chain count comes from which chain fields are database nulls, not from what they
        ' contain.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            Num_Chains = 0
        ElseIf Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
            Num_Chains = 2
        Else
            Num_Chains = 1
        End If


        ' Menu points collapse to 3 with one chain and more than 4 points, or to 4 with two chains
        ' and more than 6 points; every other case, including no chains, gives 0. For example,
        ' pizza, hamburger and sandwich total 9, which becomes 3 with one chain.
        If Num_Chains = 1 And Score_SANDWICH_MENU > 4 Then
            Score_SANDWICH_MENU = 3
        ElseIf Num_Chains = 2 And Score_SANDWICH_MENU > 6 Then
            Score_SANDWICH_MENU = 4
        Else
            Score_SANDWICH_MENU = 0
        End If


        '### Hours Open
        If QSR_BREAKFAST_SERVED = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 2
        If QSR_DINNER_SERVED = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 2
        If QSR_LUNCH_SERVED = 1 Then Score_SANDWICH_MENU = Score_SANDWICH_MENU + 3


        '### Sales
        If AccessFunctions.NZ(MKT_QSR_SALES_AVG, 0) > 0 Then
            ' Sales relative to the market average, doubled; for example, 150 against 100 gives 3.
            ' A null or zero average leaves this at 0.
            Adjusted_Sales = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If

        ' Capped at 4, so sales add at most 4 menu points.
        If Adjusted_Sales > 4.0# Then Adjusted_Sales = 4.0#
        Score_SANDWICH_MENU = Score_SANDWICH_MENU + Adjusted_Sales


        ' Food-service points are weighted by 1.5 before joining the total.
        MerchScore = MerchScore + (Score_SANDWICH_MENU * 1.5)

        ' Payment location 4 counts for the 10% reduction only from version 11; the reduction acts
        ' on everything summed so far.
        If Utilities.Version1 >= 11 Then
            If PAYMENT_LOCATION = 1 Or PAYMENT_LOCATION = 4 Then MerchScore = MerchScore * 0.9
        Else
            If PAYMENT_LOCATION = 1 Then MerchScore = MerchScore * 0.9
        End If
        SCORE_ADJUSTMENT = 1
        ' A 3% uplift for card acceptance, applied after the payment-location reduction.
        If PMT_CRED_CARD_ACCEPTOR = 1 Then SCORE_ADJUSTMENT = SCORE_ADJUSTMENT * 1.03

        MerchScore = MerchScore * SCORE_ADJUSTMENT


        '###############################################################################################################################################################################
        '# FINAL SCORE
        '###############################################################################################################################################################################
        Cst_MerchScore = MerchScore * 0.8

    End Function

    ''' <summary>
    ''' Returns an integer price score and calls Gas_PriceScore once per call.
    ''' </summary>
    Private Function Cst_PriceScore()
        Dim PriceScore As Integer = 0
        Dim Ind1
        Dim Ind2
        Dim Ind3
        Dim Price_Index
        Dim GP_Price_Index

        GP_Price_Index = Gas_PriceScore()


        ' When P1_OFFR_ANS is 0, the gas index is forced to a neutral 100 whatever Gas_PriceScore
        ' returned.
        If P1_OFFR_ANS = 0 Then
            GP_Price_Index = 100
        End If

        '### NEW Rate CODE
        If Utilities.Version1 >= 6 Then
            ' Maps ratings 1–5 to 50–180; a rating outside that range leaves 0.
            Select Case CST_PRICE_Rate
            Case 1 : PriceScore = 50
            Case 2 : PriceScore = 80
            Case 3 : PriceScore = 100
            Case 4 : PriceScore = 130
            Case 5 : PriceScore = 180
            End Select

            ' From version 11, the gas index and the rating score are averaged and rounded half
            ' up; for example, 90 and 130 give Int(110.5)=110.
            If Utilities.Version1 >= 11 Then PriceScore = Int(((GP_Price_Index + PriceScore) / 2) + 0.5)

        Else

            ' Each index is the market average divided by the own price, so a lower own price
            ' scores above 1; a zero on either side makes that index neutral at 1.
            If CST_PRICE_1 <> 0 And MKT_CST_PRICE_1_AVG <> 0 Then
                Ind1 = MKT_CST_PRICE_1_AVG / CST_PRICE_1
            Else
                Ind1 = 1
            End If

            If CST_PRICE_2 <> 0 And MKT_CST_PRICE_2_AVG <> 0 Then
                Ind2 = MKT_CST_PRICE_2_AVG / CST_PRICE_2
            Else
                Ind2 = 1
            End If

            If CST_PRICE_3 <> 0 And MKT_CST_PRICE_3_AVG <> 0 Then
                Ind3 = MKT_CST_PRICE_3_AVG / CST_PRICE_3
            Else
                Ind3 = 1
            End If

            ' Indexes multiply; for example, market average 10 against own price 8 gives 1.25, and
            ' with the other two at 1 and a gas index of 100 the score is 125.
            Price_Index = Ind1 * Ind2 * Ind3

            PriceScore = Int((GP_Price_Index * Price_Index) + 0.5)
        End If

        Cst_PriceScore = PriceScore
    End Function


    Private Function Cst_TrafficScore()

        ' Each pedestrian rate unit adds 6 points to New_Traffic's result; for example, a rate of
        ' 3 adds 18.
        Cst_TrafficScore = New_Traffic() + (CST_PED_RATE * 6)

    End Function

End Module
