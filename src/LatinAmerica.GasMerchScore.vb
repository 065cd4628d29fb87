' Computes one numeric merchandising score for a gas outlet. It adds weighted points for fuel
' grades, posted octane, opening hours, store goods, quick-service food, car wash, bank cards, oil
' changes, fuel credit terms and extra services. It then scales that sum by payment-arrangement
' multipliers. It reads outlet and market values held outside the function and returns the result
' through its name. The payment multipliers must stay after every additive part because they scale
' everything summed before them.
Imports DRANENIX.AccessFunctions
Imports DRANENIX.Utilities
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Module LatinAmerica
#Region "Gas Merchandising"

    ''' <summary>
    ''' No return type is declared, so the function returns Object, and every intermediate is
    ''' late-bound Object arithmetic.
    ''' </summary>
    Private Function Gas_MerchScore()
        Dim Price As Object = MKT_CST_SALES_AVG
        Dim Qsr As Object = MKT_QSR_SALES_AVG
        Dim Oil As Object = MKT_OIL_CHANGE_AVG
        Dim Wvol As Object = MKT_WSH_VOL_AVG
        Dim Wpr As Object = MKT_WASH_PRICE_AVG
        ' Format1 and Format2 act as percentage shares of attended and self service, since each
        ' use divides them by 100 or multiplies by 0.01.
        Dim Format1 As Object = MKT_SERVICE_RATIO_ATTD_GAS
        Dim Format2 As Object = MKT_SERVICE_RATIO_SELF_GAS
        Dim P1 As Object = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim P2 As Object = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim P3 As Object = MKT_PRODUCT_RATIO_GAS_GRD3
        Dim Total As Object = 0

        ' Each grade with both its attended and self prices at zero costs 0.2 points per unit of
        ' its share; for example, P1 = 30 with no grade 1 prices gives -6.
        Dim ASave As Object = 0
        If GAS_ATTD_GRD1_PRICE = 0 And GAS_SELF_GRD1_PRICE = 0 Then
            ASave += P1 * -0.2
        End If
        If GAS_ATTD_GRD2_PRICE = 0 And GAS_SELF_GRD2_PRICE = 0 Then
            ASave += P2 * -0.2
        End If
        If GAS_ATTD_GRD3_PRICE = 0 And GAS_SELF_GRD3_PRICE = 0 Then
            ASave += P3 * -0.2
        End If
        Total += ASave


        ' Splits each grade share by service type; for example, P1 = 50 and Format1 = 40 gives
        ' Attd1 = 20.
        Dim Attd1 As Object = P1 * Format1 / 100
        Dim Attd2 As Object = P2 * Format1 / 100
        Dim Attd3 As Object = P3 * Format1 / 100
        Dim Self1 As Object = P1 * Format2 / 100
        Dim Self2 As Object = P2 * Format2 / 100
        Dim Self3 As Object = P3 * Format2 / 100

        Dim Py As Object = 0

        ' Each posted octane adds 5% of its split share, so Attd1 = 20 adds 1 point.
        If GAS_ATTD_OCT1_POSTED = 1 Then Py += (Attd1 / 100) * 5
        If GAS_ATTD_OCT2_POSTED = 1 Then Py += (Attd2 / 100) * 5
        If GAS_ATTD_OCT3_POSTED = 1 Then Py += (Attd3 / 100) * 5

        If GAS_SELF_OCT1_POST = 1 Then Py += (Self1 / 100) * 5
        If GAS_SELF_OCT2_POST = 1 Then Py += (Self2 / 100) * 5
        If GAS_SELF_OCT3_POST = 1 Then Py += (Self3 / 100) * 5
        Total += Py


        ' Effective hours are the open hours minus the not-offered attended hours weighted by the
        ' attended share. A continuous piecewise curve then maps them through 3→18, 10→46, 13→70,
        ' 16→89.5 and 18→98.5, rising 2.5 per hour beyond that. For example, 16 open, 4 not
        ' offered and Format1 = 50 give 14 hours, which maps to 76.5.
        Dim ATimeMF As Object = 0
        Dim HoursMF = HOURS_OPEN_MON_FRI
        Dim OffMF = HOURS_ATTD_NOT_OFRD
        Dim ActualMF = HoursMF - (OffMF * Format1 * 0.01)
        If ActualMF <= 3 Then
            ATimeMF = ActualMF * 6
        ElseIf ActualMF > 3 And ActualMF <= 10 Then
            ATimeMF = 18 + (ActualMF - 3) * 4
        ElseIf ActualMF > 10 And ActualMF <= 13 Then
            ATimeMF = 46 + (ActualMF - 10) * 8
        ElseIf ActualMF > 13 And ActualMF <= 16 Then
            ATimeMF = 70 + (ActualMF - 13) * 6.5
        ElseIf ActualMF > 16 And ActualMF <= 18 Then
            ATimeMF = 89.5 + (ActualMF - 16) * 4.5
        Else
            ATimeMF = 98.5 + (ActualMF - 18) * 2.5
        End If
        ' Saturday uses the same curve and the same not-offered hours as weekdays.
        Dim ATimeS As Object = 0
        HoursMF = HOURS_OPEN_SAT
        OffMF = HOURS_ATTD_NOT_OFRD
        ActualMF = HoursMF - (OffMF * Format1 * 0.01)
        If ActualMF <= 3 Then
            ATimeS = ActualMF * 6
        ElseIf ActualMF > 3 And ActualMF <= 10 Then
            ATimeS = 18 + (ActualMF - 3) * 4
        ElseIf ActualMF > 10 And ActualMF <= 13 Then
            ATimeS = 46 + (ActualMF - 10) * 8
        ElseIf ActualMF > 13 And ActualMF <= 16 Then
            ATimeS = 70 + (ActualMF - 13) * 6.5
        ElseIf ActualMF > 16 And ActualMF <= 18 Then
            ATimeS = 89.5 + (ActualMF - 16) * 4.5
        Else
            ATimeS = 98.5 + (ActualMF - 18) * 2.5
        End If
        ' Sunday also reuses the weekday not-offered hours.
        Dim ATimeSu As Object = 0
        HoursMF = HOURS_OPEN_SUN
        OffMF = HOURS_ATTD_NOT_OFRD
        ActualMF = HoursMF - (OffMF * Format1 * 0.01)
        If ActualMF <= 3 Then
            ATimeSu = ActualMF * 6
        ElseIf ActualMF > 3 And ActualMF <= 10 Then
            ATimeSu = 18 + (ActualMF - 3) * 4
        ElseIf ActualMF > 10 And ActualMF <= 13 Then
            ATimeSu = 46 + (ActualMF - 10) * 8
        ElseIf ActualMF > 13 And ActualMF <= 16 Then
            ATimeSu = 70 + (ActualMF - 13) * 6.5
        ElseIf ActualMF > 16 And ActualMF <= 18 Then
            ATimeSu = 89.5 + (ActualMF - 16) * 4.5
        Else
            ATimeSu = 98.5 + (ActualMF - 18) * 2.5
        End If

        ' Days are weighted 69/16/15 and then scaled by 0.65, so 98.5 on every day contributes
        ' about 64.
        Total += (0.65 * ((0.69 * ATimeMF) + (0.16 * ATimeS) + (0.15 * ATimeSu)))

        ' Each day open all 24 hours earns a flat bonus, up to 5 points in all.
        If HOURS_OPEN_MON_FRI = 24 Then
            Total += 3
        End If
        If HOURS_OPEN_SAT = 24 Then
            Total += 1
        End If
        If HOURS_OPEN_SUN = 24 Then
            Total += 1
        End If


        ' Store goods points are capped at 30; a gondola size outside 1 to 3 adds nothing.
        Dim MerchScore As Object = 0
        If CST_WINE_LIQUOR = 1 Then
            MerchScore += 10
        End If
        If CST_HOT_DRINKS = 1 Then
            MerchScore += 5
        End If
        Select Case CST_GONDOLAS_SIZE
            Case 1
                MerchScore += 2
            Case 2
                MerchScore += 4
            Case 3
                MerchScore += 6
            Case Else
                MerchScore = MerchScore
        End Select

        Dim psave As Object = 0

        MerchScore = MerchScore + psave
        If MerchScore > 30 Then MerchScore = 30
        Total += MerchScore

        ' Each food type flagged 1 adds between 1 and 3 points, 14 at most.
        Dim QScore As Object = 0
        Dim q1 = QSR_PIZZA
        If q1 = 1 Then QScore += 3
        q1 = QSR_HAMBURGER
        If q1 = 1 Then QScore += 3
        q1 = QSR_EMPANADAS
        If q1 = 1 Then QScore += 1
        q1 = QSR_CHICKEN
        If q1 = 1 Then QScore += 2
        q1 = QSR_DONUTS
        If q1 = 1 Then QScore += 1
        q1 = QSR_SANDWICH
        If q1 = 1 Then QScore += 3
        q1 = QSR_OTHER
        If q1 = 1 Then QScore += 1
        ' schain counts how many of the two chain fields are non-null: 0, 1 or 2.
        Dim schain As Object = 0
        If IsDBNull(QSR_CHAIN1) And IsDBNull(QSR_CHAIN2) Then
            schain = 0
        ElseIf IsDBNull(QSR_CHAIN1) = False And IsDBNull(QSR_CHAIN2) = False Then
            schain = 2
        Else : schain = 1
        End If


        ' The food-type sum survives only as a flat value. It becomes 3 with one chain and more
        ' than 4 points, 4 with two chains and more than 6, and 0 otherwise. For example, pizza
        ' plus hamburger (6) with one chain gives 3, and with no chain gives 0.
        If schain = 1 And QScore > 4 Then QScore = 3 Else If schain = 2 And QScore > 6 Then QScore = 4 Else QScore = 0

        ' Meal services are added after the reset, so they count regardless of chains.
        If QSR_BREAKFAST_SERVED = 1 Then QScore += 2
        If QSR_DINNER_SERVED = 1 Then QScore += 2
        If QSR_LUNCH_SERVED = 1 Then QScore += 3
        Dim qsave As Object = 0
        ' Sales relative to the market average earn 2 points per multiple, capped at 4. A null or
        ' zero average leaves this part at 0.
        If NZ(MKT_QSR_SALES_AVG, 0) > 0 Then qsave = 2 * (QSR_SALES / MKT_QSR_SALES_AVG)
        If qsave > 4 Then qsave = 4

        QScore += qsave
        Total += QScore

        ' Wash volume earns 4 points per multiple of the market average, capped at 12. It is only
        ' evaluated when volume is positive and the average is nonzero.
        If WSH_VOL > 0 Then
            Dim wsave As Double = 0
            If MKT_WSH_VOL_AVG <> 0 Then wsave = 4 * (WSH_VOL / MKT_WSH_VOL_AVG)
            If wsave > 12 Then wsave = 12
            Total += wsave
        End If

        Dim Tsave As Object = 0
        ' Country code 7 gets 2 extra points on top of the 10 for a bank card, so 12 in total.
        If MKT_CNTRY_CODE = 7 And CREDIT_CARD_BANK = 1 Then
            Tsave += 2
        End If
        If CREDIT_CARD_BANK = 1 Then
            Tsave += 10
        End If
        Total += Tsave

        Dim Osave As Object = 0
        ' Oil changes use the same ratio-times-4 rule as washes, also capped at 12.
        If NZ(MKT_OIL_CHANGE_AVG, 0) <> 0 Then Osave = 4 * (OIL_CHANGE_VOL / MKT_OIL_CHANGE_AVG)
        If Osave > 12 Then Osave = 12
        Total += Osave
        Dim La As Object
        ' Credit days above 45 count as 45.
        If GAS_CREDIT_DAYS > 45 Then
            La = 45
        Else
            La = GAS_CREDIT_DAYS
        End If
        Dim Csave As Object
        ' When Version1 exceeds 10, credit volume is compared with the rounded average of positive
        ' P1_VOL over OUTL. With La = 20 and credit volume equal to that average, this gives 17.
        ' Otherwise a percent-only formula applies, which gives 15 for La = 20 and GAS_CREDIT_PCT
        ' = 30.
        If Version1 > 10 Then

            Dim VolS As Object
            VolS = DORVANEXRound(BD.QueryView("Select AVG(P1_VOL) From OUTL Where P1_VOL>0").Rows(0)(0), 0)
            Csave = ((La / 20) ^ 0.3) * (((DORVANEXRound(((GAS_CREDIT_PCT / 100) * P1_VOL), 0) / VolS) ^ 0.55)) * 17
        Else : Csave = ((La / 20) ^ 0.3) * (15 * ((GAS_CREDIT_PCT / 30) ^ 0.55))
        End If
        Total += Csave


        'Segment Driven Scoring
        If SERV_RESTAURANT = 1 Then
            ' A restaurant earns 6 points with a positive interstate rating and 3 without one.
            If NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
                Total += 6
            Else : Total += 3
            End If
        End If
        If SERV_KIOSK = 1 Then
            ' A kiosk earns 3 extra points in country 9, plus 4 for store type 0 or 3 for type 2.
            If MKT_CNTRY_CODE = 9 Then Total += 3
            If CST_STORE_TYPE = 0 Then
                Total += 4
            End If
            If CST_STORE_TYPE = 1 Then
                Total += 0
            End If
            If CST_STORE_TYPE = 2 Then
                Total += 3
            End If
            If CST_STORE_TYPE = 3 Then
                Total += 0
            End If
        End If
        ' A lunch bar earns 2 points with a positive interstate rating and 1 without one.
        If SERV_LUNCH_BAR = 1 And NZ(INTERSTATE_CONVENIENCE_RATING, 0) > 0 Then
            Total += 2
        ElseIf SERV_LUNCH_BAR = 1 And NZ(INTERSTATE_CONVENIENCE_RATING, 0) = 0 Then
            Total += 1
        Else
            Total = Total
        End If
        If SERV_TIRE_REPAIR = 1 Then
            Total += 2
        End If
        If SERV_TBA = 1 Then
            Total += 1
        End If
        If SERV_ATM = 1 Then
            Total += 3
        End If
        If SERV_CHECK_CASHING = 1 Then
            Total += 1
        End If
        'Pre Pay- Post Pay
        If PMT_PRE_PAY = 1 And PMT_POST_PAY <> 1 Then
            ' The payment factors compound. Pre-pay alone cuts the score by 14%, and pre-pay
            ' together with post-pay cuts it by 3%. For example, pre-pay only, exact change after
            ' hours and payment location 2 together give 0.86 × 0.97 × 0.96 ≈ 0.80.
            Total = Total * 0.86
        End If
        If PMT_PRE_PAY = 1 And PMT_POST_PAY = 1 Then
            Total = Total * 0.97
        End If

        If PMT_EXACT_CHG_AFT_HRS = 1 Then
            Total = Total * 0.97
        End If
        If PAYMENT_LOCATION = 2 Then
            Total = Total * 0.96
        End If
        ' This is a 10% boost applied only when payment location 1 also accepts credit cards.
        Dim PliczaZ As Object = 1
        If PAYMENT_LOCATION = 1 Then
            If PMT_CRED_CARD_ACCEPTOR = 1 Then
                PliczaZ = PliczaZ * 1.1
            End If
        End If
        Total = Total * PliczaZ


        Gas_MerchScore = Total
    End Function
#End Region
End Module
