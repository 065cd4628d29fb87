' CNG_MerchScore builds a merchandise score from module-level values not declared in the function.
' It adds points for price flags, weighted opening hours, store merchandise, quick-service food,
' wash, credit cards, oil changes and on-site services. It then scales the running total by
' payment multipliers. The function keeps no state of its own and returns TempScore, so all
' additive parts must be summed before the multipliers at the end, which scale everything
' accumulated so far.
Imports DRANENIX.CMS.DORVANEXData

Partial Module LatinAmerica

    Private Function CNG_MerchScore()

        ' These variables have no types, so they are Object and their arithmetic is late-bound;
        ' some hold values unlike their names, e.g. Lunch holds the Saturday hours score and
        ' OpenFri the oil-change points.
        Dim CNGMERCHANDISESCORE
        Dim FuelRatio
        Dim MerchBase
        Dim OpenTemp, OpenTempPenalty, OpenFri_Sat_Sun, HoursMon_Fri, TempScore, Lunch, Breakfast, SalesSmall, SalesStd, SalesDelivery, QSRTemp, OpenFri
        Dim PQSR
        Dim SalesQSR
        Dim PRES

        FuelRatio = MKT_SERVICE_RATIO_CNG
        MerchBase = MKT_PRODUCT_RATIO_CNG

        'C&G Price is anyone that doesn't have the C&G chain
        'Adjustment -Price = 0
        OpenTemp = 0
        TempScore = 0
        If CNG_PRICE = 0 Then
            ' When CNG_PRICE is 0, a fifth of MerchBase is subtracted; a MerchBase of 50 gives
            ' -10.
            OpenTemp = OpenTemp + (MerchBase * -0.2)
        End If
        TempScore = TempScore + OpenTemp

        ' OpenTempPenalty is MerchBase taken as a percentage by FuelRatio and is only used for the
        ' price-post bonus of 5% of it; MerchBase 50 and FuelRatio 80 give 40, so the bonus is 2.
        OpenTempPenalty = (MerchBase * FuelRatio) / 100

        OpenFri_Sat_Sun = 0
        If CNG_PRICE_POST = 1 Then
            OpenFri_Sat_Sun = OpenFri_Sat_Sun + ((OpenTempPenalty / 100) * 5)
        End If
        TempScore = TempScore + OpenFri_Sat_Sun

        'MON-FRI- HOURS
        HoursMon_Fri = 0
        SalesSmall = HOURS_OPEN_MON_FRI
        SalesStd = HOURS_ATTD_NOT_OFRD
        ' Effective hours are open hours less FuelRatio percent of HOURS_ATTD_NOT_OFRD, mapped by
        ' a piecewise linear curve that is continuous at its breakpoints (3→18, 10→46, 13→70,
        ' 16→89.5, 18→98.5, then 2.5 per hour); 12 effective hours score 46 + 2*8 = 62, and
        ' negative hours give a negative score.
        SalesDelivery = SalesSmall - ((SalesStd * FuelRatio) * 0.01)
        If SalesDelivery <= 3 Then
            HoursMon_Fri = SalesDelivery * 6
        ElseIf SalesDelivery > 3 And SalesDelivery <= 10 Then
            HoursMon_Fri = 18 + ((SalesDelivery - 3) * 4)
        ElseIf SalesDelivery > 10 And SalesDelivery <= 13 Then
            HoursMon_Fri = 46 + ((SalesDelivery - 10) * 8)
        ElseIf SalesDelivery > 13 And SalesDelivery <= 16 Then
            HoursMon_Fri = 70 + ((SalesDelivery - 13) * 6.5)
        ElseIf SalesDelivery > 16 And SalesDelivery <= 18 Then
            HoursMon_Fri = 89.5 + ((SalesDelivery - 16) * 4.5)
        Else
            HoursMon_Fri = 98.5 + ((SalesDelivery - 18) * 2.5)
        End If

        'Saturday HOURS
        Lunch = 0
        SalesSmall = HOURS_OPEN_SAT
        SalesStd = HOURS_ATTD_NOT_OFRD
        ' Saturday uses the same curve, so any change to the breakpoints must be made in all three
        ' day blocks.
        SalesDelivery = SalesSmall - ((SalesStd * FuelRatio) * 0.01)
        If SalesDelivery <= 3 Then
            Lunch = SalesDelivery * 6
        ElseIf SalesDelivery > 3 And SalesDelivery <= 10 Then
            Lunch = 18 + ((SalesDelivery - 3) * 4)
        ElseIf SalesDelivery > 10 And SalesDelivery <= 13 Then
            Lunch = 46 + ((SalesDelivery - 10) * 8)
        ElseIf SalesDelivery > 13 And SalesDelivery <= 16 Then
            Lunch = 70 + ((SalesDelivery - 13) * 6.5)
        ElseIf SalesDelivery > 16 And SalesDelivery <= 18 Then
            Lunch = 89.5 + ((SalesDelivery - 16) * 4.5)
        Else
            Lunch = 98.5 + ((SalesDelivery - 18) * 2.5)
        End If

        'Sunday HOURS
        SalesSmall = HOURS_OPEN_SUN
        SalesStd = HOURS_ATTD_NOT_OFRD
        ' Sunday uses the same curve, with the result held in Breakfast.
        SalesDelivery = SalesSmall - ((SalesStd * FuelRatio) * 0.01)
        Breakfast = 0
        If SalesDelivery <= 3 Then
            Breakfast = SalesDelivery * 6
        ElseIf SalesDelivery > 3 And SalesDelivery <= 10 Then
            Breakfast = 18 + ((SalesDelivery - 3) * 4)
        ElseIf SalesDelivery > 10 And SalesDelivery <= 13 Then
            Breakfast = 46 + ((SalesDelivery - 10) * 8)
        ElseIf SalesDelivery > 13 And SalesDelivery <= 16 Then
            Breakfast = 70 + ((SalesDelivery - 13) * 6.5)
        ElseIf SalesDelivery > 16 And SalesDelivery <= 18 Then
            Breakfast = 89.5 + ((SalesDelivery - 16) * 4.5)
        Else
            Breakfast = 98.5 + ((SalesDelivery - 18) * 2.5)
        End If

        ' The day weights 0.69, 0.16 and 0.15 sum to 1, so the blend is scaled by 0.65; if all
        ' three days score 62, this adds 40.3.
        TempScore = TempScore + ((HoursMon_Fri * 0.69) + (Lunch * 0.16) + (Breakfast * 0.15)) * 0.65

        'OPEN-24 TOTAL
        If HOURS_OPEN_MON_FRI = 24 Then TempScore = TempScore + 3
        ' A 24-hour Saturday or Sunday each adds 1 point, on top of the 3 points for 24-hour
        ' weekdays.
        If HOURS_OPEN_SAT = 24 Then TempScore = TempScore + 1
        If HOURS_OPEN_SUN = 24 Then TempScore = TempScore + 1

        'MERCH TOTAL
        Dim MerchTotal = 0
        Dim GondolasTemp
        Dim RollingLimit As Double = 0
        'WINES&LIQUOR
        If CST_WINE_LIQUOR = 1 Then MerchTotal = MerchTotal + 10
        'HOT DRINKS
        If CST_HOT_DRINKS = 1 Then MerchTotal = MerchTotal + 5
        'GONDOLAS
        Select Case CST_GONDOLAS_SIZE
            Case 1
                MerchTotal = MerchTotal + 2
            Case 2
                MerchTotal = MerchTotal + 4
            Case 3
                MerchTotal = MerchTotal + 6
            Case Else
                MerchTotal = MerchTotal
        End Select

        GondolasTemp = 0
        MerchTotal = MerchTotal + GondolasTemp
        ' The merchandise points are clamped to 30 before they join the score.
        If MerchTotal > 30 Then MerchTotal = 30

        TempScore = TempScore + MerchTotal

        'QSR TOTAL
        QSRTemp = 0
        Dim QSRTemp1 = QSR_PIZZA
        If QSRTemp1 = 1 Then QSRTemp = QSRTemp + 3
        QSRTemp1 = QSR_HAMBURGER
        If QSRTemp1 = 1 Then QSRTemp = QSRTemp + 3
        QSRTemp1 = QSR_EMPANADAS
        If QSRTemp1 = 1 Then QSRTemp = QSRTemp + 1
        QSRTemp1 = QSR_CHICKEN
        If QSRTemp1 = 1 Then QSRTemp = QSRTemp + 2
        QSRTemp1 = QSR_DONUTS
        If QSRTemp1 = 1 Then QSRTemp = QSRTemp + 1
        QSRTemp1 = QSR_SANDWICH
        If QSRTemp1 = 1 Then QSRTemp = QSRTemp + 3

        QSRTemp1 = QSR_OTHER
        If QSRTemp1 = 1 Then QSRTemp = QSRTemp + 1
        PQSR = 0
        ' PQSR counts how many of the two chain values are present: 0, 1 or 2.
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            PQSR = 0
        ElseIf Not IsDBNull(QSR_CHAIN1) And Not IsDBNull(QSR_CHAIN2) Then
            'BOTH
            PQSR = 2
        Else
            PQSR = 1
        End If

        ' Cuisine points are not added as counted: one chain with more than 4 points becomes a
        ' flat 3, two chains with more than 6 become 4, and every other case resets them to 0;
        ' pizza plus hamburger (6) with one chain gives 3.
        If PQSR = 1 And QSRTemp > 4 Then
            QSRTemp = 3
        ElseIf PQSR = 2 And QSRTemp > 6 Then
            QSRTemp = 4
        Else
            QSRTemp = 0
        End If

        If QSR_BREAKFAST_SERVED = 1 Then QSRTemp = QSRTemp + 2
        If QSR_DINNER_SERVED = 1 Then QSRTemp = QSRTemp + 2
        If QSR_LUNCH_SERVED = 1 Then QSRTemp = QSRTemp + 3

        'QSR SALES TOTAL
        SalesQSR = 0

        ' The sales ratio is only taken when the market average is positive, so it never divides
        ' by zero; sales at twice the average give 4, the cap.
        If AccessFunctions.NZ(MKT_QSR_SALES_AVG, 0) > 0 Then
            SalesQSR = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        End If
        If SalesQSR > 4 Then SalesQSR = 4
        QSRTemp = QSRTemp + SalesQSR

        TempScore = TempScore + QSRTemp

        ' Wash points are 4 per multiple of the market average, capped at 12, and stay 0 when the
        ' average is 0.
        If WSH_VOL > 0 Then
            If MKT_WSH_VOL_AVG <> 0 Then
                RollingLimit = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            End If
            If RollingLimit > 12 Then RollingLimit = 12
            TempScore = TempScore + RollingLimit
        End If

        PRES = 0
        ' A bank credit card adds 10, plus 2 more when MKT_CNTRY_CODE is 7.
        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then
            PRES = PRES + 2
        End If
        If CREDIT_CARD_BANK = 1 Then PRES = PRES + 10
        TempScore = TempScore + PRES

        OpenFri = 0
        ' Oil-change points follow the wash rule but are computed even for zero volume, which
        ' yields 0.
        If MKT_OIL_CHANGE_AVG <> 0 Then
            OpenFri = 4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
        End If
        If OpenFri > 12 Then OpenFri = 12
        TempScore = TempScore + OpenFri

        'RESTAURANT PART OF CSTORE
        If SERV_RESTAURANT = 1 Then
            'Restaurant on Interstate or Other
            If INTERSTATE_CONVENIENCE_RATING > 0 Then
                TempScore = TempScore + 6
            Else
                TempScore = TempScore + 3
            End If

        End If

        'KIOSK
        If SERV_KIOSK = 1 Then
            ' Kiosk points are 3 for country code 9, plus 4 for store type 0 or 3 for store type
            ' 2; other store types add nothing.
            If MKT_CNTRY_CODE = 9 Then
                TempScore = TempScore + 3
            End If

            If CST_STORE_TYPE = 0 Then TempScore = TempScore + 4
            If CST_STORE_TYPE = 1 Then TempScore = TempScore + 0
            If CST_STORE_TYPE = 2 Then TempScore = TempScore + 3
            If CST_STORE_TYPE = 3 Then TempScore = TempScore + 0

        End If
        'LUNCH BAR
        If SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING > 0 Then
            ' A negative interstate rating gives no lunch-bar points, since only a rating above 0
            ' or exactly 0 is handled.
            TempScore = TempScore + 2
        ElseIf SERV_LUNCH_BAR = 1 And INTERSTATE_CONVENIENCE_RATING = 0 Then
            TempScore = TempScore + 1
        Else
            TempScore = TempScore
        End If

        If SERV_TIRE_REPAIR = 1 Then TempScore = TempScore + 2
        If SERV_TBA = 1 Then TempScore = TempScore + 1
        If SERV_ATM = 1 Then TempScore = TempScore + 3
        If SERV_CHECK_CASHING = 1 Then TempScore = TempScore + 1

        'PAYMENT LOCATION
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then
            ' The multipliers compound in order; a score of 100 with pre-pay only and exact change
            ' after hours becomes 100 * 0.86 * 0.97 = 83.42.
            TempScore = TempScore * 0.86
        End If
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then
            TempScore = TempScore * 0.97
        End If
        If PMT_EXACT_CHG_AFT_HRS = 1 Then TempScore = TempScore * 0.97
        If PAYMENT_LOCATION = 2 Then TempScore = TempScore * 0.96
        If PAYMENT_LOCATION = 4 Then TempScore = TempScore * 1.16
        Dim IsPassthru As Object
        IsPassthru = 1
        ' IsPassthru stays 1 unless PAYMENT_LOCATION is 1 and cards are accepted, in which case it
        ' becomes 1.1 and turns 83.42 into 91.762.
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then
                IsPassthru = IsPassthru * 1.1
            End If
        End If

        TempScore = TempScore * IsPassthru

        CNGMERCHANDISESCORE = TempScore

        ' The function has no declared return type, so the score is returned as Object.
        Return (CNGMERCHANDISESCORE)

    End Function
End Module
