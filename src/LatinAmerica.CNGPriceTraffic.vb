' Computes three site scores from module-level inputs: a CNG price score from how far the site
' price sits from the market average, a traffic score from adjusted counts on two addresses, and a
' diesel business credit score. Each function copies the shared values it needs into locals and
' returns a number without assigning any module field. The traffic and credit formulas branch on
' Version1. For Version1 above 10, the credit score also runs a database query through
' BD.QueryView for the market average volume.
Imports System.Data.odbc
Imports MySql.Data.MySqlClient
Imports DRANENIX.Utilities

Partial Public Module LatinAmerica


    ''' <summary>
    ''' Maps the market-minus-site price gap (msp) to a factor c, then turns c into a score. Returns
    ''' 0 when either price is zero or negative.
    ''' </summary>
    Private Function CNG_PriceScore()

        Dim CngPrice = CNG_PRICE
        Dim ServiceRatio = MKT_SERVICE_RATIO_CNG
        Dim ProductRatio = MKT_PRODUCT_RATIO_CNG
        Dim MktPriceAvg = MKT_CNG_PRICE_AVG

        Dim MKT_AVG_INCL = MKT_CNG_HI_PCT * MKT_CNG_PRICE_AVG
        Dim MKT_AVG_EXCL = MKT_CNG_LO_PCT * MKT_CNG_PRICE_AVG
        '---------------------score parameters------------------------------------------
        Dim prd_max = 1.82547
        Dim b1 = 1.164
        Dim ln_prd0_min = -0.6931

        ' range1_max is the upper edge of the band where the site is cheaper than the market.
        ' range3_min is the most negative gap allowed before c drops to 0.
        Dim range1_max = (MktPriceAvg - MKT_AVG_EXCL) * 0.62895
        Dim range2_max = 0
        Dim range3_min = MktPriceAvg - MKT_AVG_INCL

        Dim a = (ProductRatio * ServiceRatio) * 0.02

        Dim CNGPriceScoreTotalPoint = 0.0
        Dim CNGPriceScore = 0.0

        If CngPrice > 0 Then CNGPriceScoreTotalPoint += a

        If CngPrice > 0 And MktPriceAvg > 0 Then
            Dim c = 0.0
            Dim s_score = 0.0
            Dim msp = MktPriceAvg - CngPrice

            ' A gap below range3_min gives c = 0, which scores 200 * (0.05 - 0.5/6) ≈ -6.67.
            If msp < range3_min Then
                c = 0
            Else
                Dim range_value
                ' Here the site price is at or above the market average. range_value falls
                ' linearly from b1 at msp = 0 to ln_prd0_min at msp = range3_min, so c goes from
                ' exp(1.164) ≈ 3.2 down to exp(-0.6931) ≈ 0.5.
                If (msp <= 0) Then
                    'minus cost gasohol price, 0>=MSP, prd is exponential(0.5<prdX<6.2)
                    range_value = ((msp * (ln_prd0_min - b1)) / range3_min) + b1
                    c = Math.Exp(range_value)
                    If c < 0.5 Then c = 0.5
                    If c > 6.2 Then c = 6.2
                ElseIf msp > 0 And msp <= range1_max Then
                    range_value = (msp * ((prd_max - b1) / range1_max)) + b1
                    c = Math.Exp(range_value)
                    If c < 0.5 Then c = 0.5
                    If c > 6.2 Then c = 6.2
                ElseIf (msp > range1_max) Then
                    range_value = (msp * ((prd_max - b1) / range1_max)) + b1
                    c = Math.Exp(range_value)
                    If c > 9.21 Then c = 9.21
                Else
                    c = 3.2
                End If
            End If

            ' CNGPriceScoreTotalPoint equals a at this point, so for nonzero a the ratios cancel
            ' and the score is 200 * (0.05 + (c - 0.5) / 6). For example, c = 0.5 gives 10, c =
            ' 3.2 gives 100, c = 6.2 gives 200 and c = 9.21 gives about 300.
            s_score = ((0.05 * a) + ((c - 0.5) * (a / 6))) * (200 / CNGPriceScoreTotalPoint)
            CNGPriceScore += s_score
        End If
        Return CNGPriceScore


    End Function
    ''' <summary>
    ''' Builds a weighted traffic score: each address's count is scaled by lane, traffic-control,
    ''' interstate and barrier factors, then combined and raised to the power 0.7, with a bonus for
    ''' third-street access.
    ''' </summary>
    Private Function CNG_Traffic()

        Dim InterstateRating = INTERSTATE_CONVENIENCE_RATING
        Dim NearFarCorner = NEAR_FAR_CORNER
        Dim Addr1Barrier = ADDRESS1_BARRIER
        Dim Addr2Barrier = ADDRESS2_BARRIER
        Dim Addr1Traffic = CNG_ADDR1_TRAFF
        Dim Addr1ThruLanes = ADDRESS1_THRU_LANES
        Dim Addr2Traffic = CNG_ADDR2_TRAFF
        Dim Addr2ThruLanes = ADDRESS2_THRU_LANES
        Dim Addr1TrafficControl = ADDRESS1_NEAR_TRAFFIC_CONTROL
        Dim Addr2TrafficControl = ADDRESS2_NEAR_TRAFFIC_CONTROL
        Dim SiteLocation = SITE_LOCATION
        Dim Access2PrimarySt = ACCESS_2_PRIMARY_ST

        Dim Access3rd

        ' From Version1 12 on, third-street access comes from SITE_LOCATION = 3 and the
        ' second-address adjustment applies at location 1. Older versions read
        ' ACCESS_TO_3RD_STREET and adjust at location 4.
        If Version1 >= 12 Then
            If SITE_LOCATION = 3 Then
                Access3rd = 1
            Else
                Access3rd = 0
            End If
            If SiteLocation = 1 And Addr2Traffic > 0 Then
                ' Traffic is halved only for barrier codes 1 or 3. A code of 2 or 0 keeps full
                ' traffic and is then rewritten to 1, which gives it the 0.5 barrier factor.
                If Addr2Barrier = 1 Or Addr2Barrier = 3 Then Addr2Traffic = Addr2Traffic / 2
                If Addr2Barrier = 2 Or Addr2Barrier = 0 Then Addr2Barrier = 1
            End If
        Else
            Access3rd = ACCESS_TO_3RD_STREET
            If SiteLocation = 4 And Addr2Traffic > 0 Then
                If Addr2Barrier = 1 Or Addr2Barrier = 3 Then Addr2Traffic = Addr2Traffic / 2
                If Addr2Barrier = 2 Or Addr2Barrier = 0 Then Addr2Barrier = 1
            End If
        End If

        '-- Accounting for Traffic -----------------------------------------------------------------------------------
        Dim ADDRESS1_BARRIER_FACTOR = 1.0
        Dim ADDRESS2_BARRIER_FACTOR = 1.0
        Dim add1_score = 0.0

        ' Codes 1 and 3 give 0.5 and code 2 gives 0.75. Any other code keeps 1.0.
        If Addr1Barrier = 1 Then ' no barrier
            ADDRESS1_BARRIER_FACTOR = 0.5
        ElseIf Addr1Barrier = 2 Then 'physical
            ADDRESS1_BARRIER_FACTOR = 0.75
        ElseIf Addr1Barrier = 3 Then 'seasonal
            ADDRESS1_BARRIER_FACTOR = 0.5
        End If
        If Addr2Barrier = 1 Then ' no barrier
            ADDRESS2_BARRIER_FACTOR = 0.5
        ElseIf Addr2Barrier = 2 Then 'physical
            ADDRESS2_BARRIER_FACTOR = 0.75
        ElseIf Addr2Barrier = 3 Then 'seasonal
            ADDRESS2_BARRIER_FACTOR = 0.5
        End If

        Dim MF_Score = 1.0
        Dim ML_Score = 1.0
        Dim adt_score = 1.0
        Dim add2_Score = 1.0
        Dim AddressTrafficControl = 1.0
        Dim AddressTrafficControl1 = 1.0

        ' One lane or fewer keeps 1.0. Each extra lane up to four removes 0.1, and five or more
        ' lanes give 0.6.
        If Addr1ThruLanes = 2 Then
            MF_Score = MF_Score * 0.9
        ElseIf Addr1ThruLanes = 3 Then
            MF_Score = MF_Score * 0.8
        ElseIf Addr1ThruLanes = 4 Then
            MF_Score = MF_Score * 0.7
        ElseIf Addr1ThruLanes > 4 Then
            MF_Score = MF_Score * 0.6
        End If

        If Addr2ThruLanes = 2 Then
            ML_Score = ML_Score * 0.9
        ElseIf Addr2ThruLanes = 3 Then
            ML_Score = ML_Score * 0.8
        ElseIf Addr2ThruLanes = 4 Then
            ML_Score = ML_Score * 0.7
        ElseIf Addr2ThruLanes > 4 Then
            ML_Score = ML_Score * 0.6
        End If
        ' A near/far corner with a control on address 1 ends at 0.8 * 1.2 = 0.96. A control alone
        ' gives 1.2.
        If NearFarCorner = 1 And Addr1TrafficControl = 1 Then
            AddressTrafficControl = AddressTrafficControl * 0.8
        End If
        If Addr1TrafficControl = 1 Then
            AddressTrafficControl = AddressTrafficControl * 1.2
        End If
        If Addr2TrafficControl = 1 Then
            AddressTrafficControl1 = AddressTrafficControl1 * 1.2
        End If
        MF_Score = MF_Score * AddressTrafficControl
        ML_Score = ML_Score * AddressTrafficControl1
        'getting the average traffic starts here
        Dim SumOfAddressOneTraffic = 0.0
        Dim SumOfAddressSecondTraffic = 0.0

        Dim Interstate_conv_car = 1.0
        If InterstateRating = 0 Then
            Interstate_conv_car = 1.0
        ElseIf InterstateRating = 1 Then
            Interstate_conv_car = 1.1
        ElseIf InterstateRating = 2 Then
            Interstate_conv_car = 1.2
        ElseIf InterstateRating = 3 Then
            Interstate_conv_car = 1.4
        ElseIf InterstateRating = 4 Then
            Interstate_conv_car = 1.7
        ElseIf InterstateRating = 5 Then
            Interstate_conv_car = 1.0
        End If
        Dim MF_Interstate = Interstate_conv_car * MF_Score
        Dim ML_Interstate = Interstate_conv_car * ML_Score

        ' Uses the same multipliers as Interstate_conv_car. A rating outside 0 to 5 leaves both
        ' sums at 0.
        If InterstateRating = 0 Then
            SumOfAddressOneTraffic = (Addr1Traffic * 1.0) * MF_Score
        ElseIf InterstateRating = 1 Then
            SumOfAddressOneTraffic = (Addr1Traffic * 1.1) * MF_Score
        ElseIf InterstateRating = 2 Then
            SumOfAddressOneTraffic = (Addr1Traffic * 1.2) * MF_Score
        ElseIf InterstateRating = 3 Then
            SumOfAddressOneTraffic = (Addr1Traffic * 1.4) * MF_Score
        ElseIf InterstateRating = 4 Then
            SumOfAddressOneTraffic = (Addr1Traffic * 1.7) * MF_Score
        ElseIf InterstateRating = 5 Then
            SumOfAddressOneTraffic = (Addr1Traffic * 1.0) * MF_Score
        End If

        If InterstateRating = 0 Then
            SumOfAddressSecondTraffic = (Addr2Traffic * 1.0) * ML_Score
        ElseIf InterstateRating = 1 Then
            SumOfAddressSecondTraffic = (Addr2Traffic * 1.1) * ML_Score
        ElseIf InterstateRating = 2 Then
            SumOfAddressSecondTraffic = (Addr2Traffic * 1.2) * ML_Score
        ElseIf InterstateRating = 3 Then
            SumOfAddressSecondTraffic = (Addr2Traffic * 1.4) * ML_Score
        ElseIf InterstateRating = 4 Then
            SumOfAddressSecondTraffic = (Addr2Traffic * 1.7) * ML_Score
        ElseIf InterstateRating = 5 Then
            SumOfAddressSecondTraffic = (Addr2Traffic * 1.0) * ML_Score
        End If
        ' Example at Version1 5 or above: 20000 cars, rating 0, 2 lanes, no control and barrier
        ' code 1 give 18000 * 0.5 / 1000 = 9. Then 30 * 9 = 270 and 270 ^ 0.7 ≈ 50.3. The second
        ' address is weighted 0.5, or 1.0 when ACCESS_2_PRIMARY_ST is 1.
        If (Version1 >= 5) Then
            add1_score = (30 * ((SumOfAddressOneTraffic / 1000 * ADDRESS1_BARRIER_FACTOR * 1) + (1 * (SumOfAddressSecondTraffic / 1000 * ADDRESS2_BARRIER_FACTOR) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        Else
            add1_score = (30 * (((SumOfAddressOneTraffic) * ADDRESS1_BARRIER_FACTOR * 1) + (1 * (SumOfAddressSecondTraffic * ADDRESS2_BARRIER_FACTOR) * (0.5 + (ACCESS_2_PRIMARY_ST * 0.5))))) ^ 0.7
        End If
        ' The bonus is added after the power, so it adds a flat 5 points.
        If Access3rd = 1 Then add1_score = add1_score + 5
        Return add1_score
    End Function

    ''' <summary>
    ''' Scores business credit from the credit days, capped at 45, and the credit share.
    ''' </summary>
    Private Function Credit_DSL_New()
        Dim CreditScore
        Dim BS_LINKDAY = DSL_BSNS_CREDIT_DAYS

        '=========================calculation===================================

        If BS_LINKDAY > 45 Then BS_LINKDAY = 45

        ' With the 45-day cap the day factor is at most (45 / 20) ^ 0.3 ≈ 1.275. On older versions
        ' a 30 percent share gives 30 * 1 = 30.
        If Version1 <= 10 Then
            CreditScore = ((BS_LINKDAY / 20) ^ (3 / 10)) * (30 * ((DSL_BSNS_CREDIT_PCT / 30) ^ (55 / 100)))
        Else
            ' The query runs on every call and averages only rows with positive P2_VOL, rounded to
            ' a whole number.
            Dim p2_vol_avg = DORVANEXRound(BD.QueryView("Select AVG(P2_VOL) From OUTL Where P2_VOL>0").Rows(0)(0), 0)
            ' The credit volume is divided by the market average volume. A site at the average
            ' with 20 days scores 1 * 1 * 32 = 32.
            CreditScore = ((BS_LINKDAY / 20) ^ (3 / 10)) * ((DORVANEXRound(DSL_BSNS_CREDIT_PCT / 100 * P2_VOL, 0) / p2_vol_avg) ^ (55 / 100)) * 32
        End If
        Return CreditScore
    End Function

End Module
