' Scores a site's diesel pricing against the market by comparing up to four own prices (attended
' and self-service, for two grades) with their market averages. Each priced segment gets a weight
' from its product and service ratios. The weights of all priced segments form a denominator,
' which rescales the total so that every segment at the top of its normal band sums to 200. For
' each segment, the gap between market average and own price is mapped onto a log-linear curve
' between band edges, built from the average and its high and low percentages, giving a multiplier
' x that sets that segment's share. Any exception is shown in a message box, and the sum reached
' so far is returned.
Imports System.Data.OleDb
Imports MySql

Partial Public Module LatinAmerica

    ''' ==============================================================================
    ''' *************** Below is KPI Calculation Formula  *************
    ''' ==============================================================================

    Private Function Dsl_PriceScore()

        ' Untyped locals here and below are Object, so arithmetic on them is late bound and
        ' follows the runtime types of the values read in.
        Dim tmp
        Dim Score
        ' Declared Double, so the sum of weights keeps its fractional part for the 200 /
        ' vPriceScore_Max scaling below.
        Dim vPriceScore_Max As Double
        ' Declared Double, so each band's addition keeps the running total exact. For example,
        ' 40.6 then +30.7 gives 71.3.
        Dim num_of_score As Double

        ' Own prices per segment. A value of zero or less marks the segment as not priced, which
        ' keeps it out of both the denominator and the score.
        Dim vAttd_Grd1_DSL
        Dim vAttd_Grd2_DSL
        Dim vSelf_Grd1_DSL
        Dim vSelf_Grd2_DSL
        Dim vDSL_Service_ratio_Attd
        Dim vDSL_Service_ratio_Self
        Dim vDSL_port_ratio_Grd1
        Dim vDSL_port_ratio_Grd2
        Dim scoreELiminate
        Dim vMKT_DSL_PRICE_ATTD_GRD1_AVG
        Dim vMKT_DSL_PRICE_ATTD_GRD2_AVG
        Dim vMKT_DSL_PRICE_SELF_GRD1_AVG
        Dim vMKT_DSL_PRICE_SELF_GRD2_AVG

        ' Market average times the high percentage; subtracting it from the average gives the
        ' lower band edge.
        Dim vMKT_DSL_PRICE_ATTD_GRD1_AVG_MULTI_HI_PCT
        Dim vMKT_DSL_PRICE_ATTD_GRD2_AVG_MULTI_HI_PCT
        Dim vMKT_DSL_PRICE_SELF_GRD1_AVG_MULTI_HI_PCT
        Dim vMKT_DSL_PRICE_SELF_GRD2_AVG_MULTI_HI_PCT

        ' Market average times the low percentage; subtracting it from the average and scaling the
        ' result gives the upper band edge.
        Dim vMKT_DSL_PRICE_ATTD_GRD1_AVG_MULTI_LO_PCT
        Dim vMKT_DSL_PRICE_ATTD_GRD2_AVG_MULTI_LO_PCT
        Dim vMKT_DSL_PRICE_SELF_GRD1_AVG_MULTI_LO_PCT
        Dim vMKT_DSL_PRICE_SELF_GRD2_AVG_MULTI_LO_PCT

        ' Lower is the negative gap (own price above market) at which x falls to 0.5. Upper is the
        ' positive gap at which x reaches 6.2.
        Dim Attd_Grd1_Upper
        Dim Attd_Grd1_Base
        Dim Attd_Grd1_Lower
        Dim Attd_Grd2_Upper
        Dim Attd_Grd2_Base
        Dim Attd_Grd2_Lower
        Dim Self_Grd1_Upper
        Dim Self_Grd1_Base
        Dim Self_Grd1_Lower
        Dim Self_Grd2_Upper
        Dim Self_Grd2_Base
        Dim Self_Grd2_Lower

        ' Each weight is the product ratio times the service ratio times 0.02. For example, ratios
        ' of 50 and 60 give 60.
        Dim vWeight_Attd_Grd1
        Dim vWeight_Attd_Grd2
        Dim vWeight_Self_Grd1
        Dim vWeight_Self_Grd2

        Dim x
        Dim ln1
        Dim ln2
        Dim ln3
        Dim ln

        vPriceScore_Max = 0
        num_of_score = 0
        Try

            vAttd_Grd1_DSL = DSL_ATTD_GRD1_PRICE
            vAttd_Grd2_DSL = DSL_ATTD_GRD2_PRICE
            vSelf_Grd1_DSL = DSL_SELF_GRD1_PRICE
            vSelf_Grd2_DSL = DSL_SELF_GRD2_PRICE

            vDSL_Service_ratio_Attd = MKT_SERVICE_RATIO_ATTD_DSL
            vDSL_Service_ratio_Self = MKT_SERVICE_RATIO_SELF_DSL
            vDSL_port_ratio_Grd1 = MKT_PRODUCT_RATIO_DSL_GRD1
            vDSL_port_ratio_Grd2 = MKT_PRODUCT_RATIO_DSL_GRD2

            scoreELiminate = 0

            ' NZ turns a missing market average into 0, and that makes the segment's scoring block
            ' skip, because the block needs an average above zero.
            vMKT_DSL_PRICE_ATTD_GRD1_AVG = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0)
            vMKT_DSL_PRICE_ATTD_GRD2_AVG = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0)
            vMKT_DSL_PRICE_SELF_GRD1_AVG = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0)
            vMKT_DSL_PRICE_SELF_GRD2_AVG = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0)

            vMKT_DSL_PRICE_ATTD_GRD1_AVG_MULTI_HI_PCT = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * MKT_DSL_ATTD_GRD1_HI_PCT
            vMKT_DSL_PRICE_ATTD_GRD2_AVG_MULTI_HI_PCT = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * NZ(MKT_DSL_ATTD_GRD2_HI_PCT, 0)
            vMKT_DSL_PRICE_SELF_GRD1_AVG_MULTI_HI_PCT = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * MKT_DSL_SELF_GRD1_HI_PCT
            vMKT_DSL_PRICE_SELF_GRD2_AVG_MULTI_HI_PCT = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * NZ(MKT_DSL_SELF_GRD2_HI_PCT, 0)

            vMKT_DSL_PRICE_ATTD_GRD1_AVG_MULTI_LO_PCT = NZ(MKT_DSL_PRICE_ATTD_GRD1_AVG, 0) * MKT_DSL_ATTD_GRD1_LO_PCT
            vMKT_DSL_PRICE_ATTD_GRD2_AVG_MULTI_LO_PCT = NZ(MKT_DSL_PRICE_ATTD_GRD2_AVG, 0) * NZ(MKT_DSL_ATTD_GRD2_LO_PCT, 0)
            vMKT_DSL_PRICE_SELF_GRD1_AVG_MULTI_LO_PCT = NZ(MKT_DSL_PRICE_SELF_GRD1_AVG, 0) * MKT_DSL_SELF_GRD1_LO_PCT
            vMKT_DSL_PRICE_SELF_GRD2_AVG_MULTI_LO_PCT = NZ(MKT_DSL_PRICE_SELF_GRD2_AVG, 0) * NZ(MKT_DSL_SELF_GRD2_LO_PCT, 0)

            ln1 = 1.82547  '6.2
            ln2 = 1.164    '3.2
            ln3 = -0.6931 '0.5

            ' Upper equals average * (1 - LO_PCT) * 0.62895. With an average of 100 and LO_PCT
            ' 0.8, it is 20 * 0.62895 = 12.579.
            Attd_Grd1_Upper = (vMKT_DSL_PRICE_ATTD_GRD1_AVG - vMKT_DSL_PRICE_ATTD_GRD1_AVG_MULTI_LO_PCT) * 0.62895
            Attd_Grd1_Base = 0
            ' Equals average * (1 - HI_PCT), so it is negative only when HI_PCT is above 1. For
            ' example, 1.2 gives -20. Parity is handled before the branch that divides by it, so
            ' a zero value there is never divided by.
            Attd_Grd1_Lower = (vMKT_DSL_PRICE_ATTD_GRD1_AVG - vMKT_DSL_PRICE_ATTD_GRD1_AVG_MULTI_HI_PCT)

            Attd_Grd2_Upper = (vMKT_DSL_PRICE_ATTD_GRD2_AVG - vMKT_DSL_PRICE_ATTD_GRD2_AVG_MULTI_LO_PCT) * 0.62895
            Attd_Grd2_Base = 0
            Attd_Grd2_Lower = (vMKT_DSL_PRICE_ATTD_GRD2_AVG - vMKT_DSL_PRICE_ATTD_GRD2_AVG_MULTI_HI_PCT)

            Self_Grd1_Upper = (vMKT_DSL_PRICE_SELF_GRD1_AVG - vMKT_DSL_PRICE_SELF_GRD1_AVG_MULTI_LO_PCT) * 0.62895
            Self_Grd1_Base = 0
            Self_Grd1_Lower = (vMKT_DSL_PRICE_SELF_GRD1_AVG - vMKT_DSL_PRICE_SELF_GRD1_AVG_MULTI_HI_PCT)

            Self_Grd2_Upper = (vMKT_DSL_PRICE_SELF_GRD2_AVG - vMKT_DSL_PRICE_SELF_GRD2_AVG_MULTI_LO_PCT) * 0.62895
            Self_Grd2_Base = 0
            Self_Grd2_Lower = (vMKT_DSL_PRICE_SELF_GRD2_AVG - vMKT_DSL_PRICE_SELF_GRD2_AVG_MULTI_HI_PCT)

            vWeight_Attd_Grd1 = vDSL_port_ratio_Grd1 * vDSL_Service_ratio_Attd * 0.02
            vWeight_Attd_Grd2 = vDSL_port_ratio_Grd2 * vDSL_Service_ratio_Attd * 0.02
            vWeight_Self_Grd1 = vDSL_port_ratio_Grd1 * vDSL_Service_ratio_Self * 0.02
            vWeight_Self_Grd2 = vDSL_port_ratio_Grd2 * vDSL_Service_ratio_Self * 0.02

            vPriceScore_Max = 0
            num_of_score = 0

            ' A weight joins the denominator whenever its own price is above zero, even if its
            ' market average is zero and the segment is never scored. For example, with two priced
            ' segments of weight 40 and only one scored at x = 6.2, the result is 40 * 200 / 80 =
            ' 100.
            If vAttd_Grd1_DSL > 0 Then
                vPriceScore_Max = vPriceScore_Max + vWeight_Attd_Grd1
            End If

            If vAttd_Grd2_DSL > 0 Then
                vPriceScore_Max = vPriceScore_Max + vWeight_Attd_Grd2
            End If

            If vSelf_Grd1_DSL > 0 Then
                vPriceScore_Max = vPriceScore_Max + vWeight_Self_Grd1
            End If

            If vSelf_Grd2_DSL > 0 Then
                vPriceScore_Max = vPriceScore_Max + vWeight_Self_Grd2
            End If


            ' The gap is market average minus own price, so a positive gap means the own price is
            ' below market. Branch order matters: the first test sends every gap below Lower to x
            ' = 0. When Lower is positive, this includes positive gaps smaller than Lower, and the
            ' negative-gap curve is reached only when Lower is negative.
            If vAttd_Grd1_DSL > 0 And vMKT_DSL_PRICE_ATTD_GRD1_AVG > 0 Then
                x = 0
                ln = 0
                Dim NoTileDiff = vMKT_DSL_PRICE_ATTD_GRD1_AVG - vAttd_Grd1_DSL
                If NoTileDiff < Attd_Grd1_Lower Then
                    x = 0
                ElseIf NoTileDiff = 0 Then
                    ' A gap of exactly zero gives exp(ln2), the 3.2 midpoint, without dividing by
                    ' Lower.
                    x = Math.Exp(ln2)
                ElseIf NoTileDiff <= 0 Then
                    ' x moves log-linearly from ln2 at a zero gap to ln3 at gap = Lower. With
                    ' Lower = -20 and a gap of -10, tmp = -10 * (-1.8571) / -20 + 1.164 = 0.2355,
                    ' so x is about 1.27.
                    tmp = NoTileDiff * (ln3 - ln2) / Attd_Grd1_Lower + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > 0 And NoTileDiff <= Attd_Grd1_Upper Then
                    ' x rises log-linearly from ln2 at zero to ln1 at gap = Upper, so it climbs
                    ' from 3.2 to 6.2. At half of Upper, tmp is about 1.4947 and x is about 4.46.
                    tmp = NoTileDiff * ((ln1 - ln2) / Attd_Grd1_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > Attd_Grd1_Upper Then
                    ' Beyond Upper the same line is extended rather than clamped to 6.2, and it is
                    ' capped only at 9.21. For example, a gap of twice Upper gives tmp about
                    ' 2.487, so x is about 12.0 before the cap.
                    tmp = NoTileDiff * ((ln1 - ln2) / Attd_Grd1_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x > 9.21 Then
                        x = 9.21
                    End If
                Else
                    ' This branch is reached only when none of the comparisons above hold, and it
                    ' then uses the midpoint 3.2 directly.
                    x = 3.2
                End If
                ' The segment share is weight * (0.05 + (x - 0.5) / 6), rescaled by 200 /
                ' denominator. So x = 0.5 gives 0.05 of the weight, 3.2 gives 0.5, 6.2 gives all
                ' of it and 9.21 about 1.5. An x of 0 gives about -0.033, so a gap below Lower
                ' subtracts from the score. With weight 40 alone in a denominator of 40, x = 3.2
                ' adds 100.
                ln = (0.05 * vWeight_Attd_Grd1 + (x - 0.5) * (vWeight_Attd_Grd1 / 6)) * (200 / vPriceScore_Max)

                num_of_score = num_of_score + ln
            End If


            ' Same rules as the attended grade 1 block, using the attended grade 2 price, average,
            ' band edges and weight.
            If vAttd_Grd2_DSL > 0 And vMKT_DSL_PRICE_ATTD_GRD2_AVG > 0 Then
                x = 0
                ln = 0
                Dim NoTileDiff = vMKT_DSL_PRICE_ATTD_GRD2_AVG - vAttd_Grd2_DSL
                If NoTileDiff < Attd_Grd2_Lower Then
                    x = 0
                ElseIf NoTileDiff = 0 Then
                    x = Math.Exp(ln2)
                ElseIf NoTileDiff <= 0 Then
                    tmp = NoTileDiff * (ln3 - ln2) / Attd_Grd2_Lower + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > 0 And NoTileDiff <= Attd_Grd2_Upper Then
                    tmp = NoTileDiff * ((ln1 - ln2) / Attd_Grd2_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > Attd_Grd2_Upper Then
                    tmp = NoTileDiff * ((ln1 - ln2) / Attd_Grd2_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x > 9.21 Then
                        x = 9.21
                    End If
                Else
                    x = 3.2
                End If
                ln = (0.05 * vWeight_Attd_Grd2 + (x - 0.5) * (vWeight_Attd_Grd2 / 6)) * (200 / vPriceScore_Max)

                num_of_score = num_of_score + ln
            End If

            ' Same rules as the attended grade 1 block, using the self-service grade 1 price,
            ' average, band edges and weight.
            If vSelf_Grd1_DSL > 0 And vMKT_DSL_PRICE_SELF_GRD1_AVG > 0 Then
                x = 0
                ln = 0
                Dim NoTileDiff = vMKT_DSL_PRICE_SELF_GRD1_AVG - vSelf_Grd1_DSL

                If NoTileDiff < Self_Grd1_Lower Then
                    x = 0
                ElseIf NoTileDiff = 0 Then
                    x = Math.Exp(ln2)
                ElseIf NoTileDiff <= 0 Then
                    tmp = NoTileDiff * (ln3 - ln2) / Self_Grd1_Lower + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > 0 And NoTileDiff <= Self_Grd1_Upper Then
                    tmp = NoTileDiff * ((ln1 - ln2) / Self_Grd1_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > Self_Grd1_Upper Then
                    tmp = NoTileDiff * ((ln1 - ln2) / Self_Grd1_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x > 9.21 Then
                        x = 9.21
                    End If
                Else
                    x = 3.2
                End If
                ln = (0.05 * vWeight_Self_Grd1 + (x - 0.5) * (vWeight_Self_Grd1 / 6)) * (200 / vPriceScore_Max)
                num_of_score = num_of_score + ln
            End If


            ' Same rules as the attended grade 1 block, using the self-service grade 2 price,
            ' average, band edges and weight.
            If vSelf_Grd2_DSL > 0 And vMKT_DSL_PRICE_SELF_GRD2_AVG > 0 Then
                x = 0
                ln = 0
                Dim NoTileDiff = vMKT_DSL_PRICE_SELF_GRD2_AVG - vSelf_Grd2_DSL

                If NoTileDiff < Self_Grd2_Lower Then
                    x = 0
                ElseIf NoTileDiff = 0 Then
                    x = Math.Exp(ln2)
                ElseIf NoTileDiff <= 0 Then
                    tmp = NoTileDiff * (ln3 - ln2) / Self_Grd2_Lower + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > 0 And NoTileDiff <= Self_Grd2_Upper Then
                    tmp = NoTileDiff * ((ln1 - ln2) / Self_Grd2_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x < 0.5 Then
                        x = 0.5
                    End If
                    If x > 6.2 Then
                        x = 6.2
                    End If
                ElseIf NoTileDiff > Self_Grd2_Upper Then
                    tmp = NoTileDiff * ((ln1 - ln2) / Self_Grd2_Upper) + ln2
                    x = Math.Exp(tmp)
                    If x > 9.21 Then
                        x = 9.21
                    End If
                Else
                    x = 3.2
                End If
                ln = (0.05 * vWeight_Self_Grd2 + (x - 0.5) * (vWeight_Self_Grd2 / 6)) * (200 / vPriceScore_Max)
                num_of_score = num_of_score + ln
            End If

        Catch ex As Exception

            ' After the message box, execution continues to the return. Segments scored before the
            ' failure stay in the result, and no separate failure value is returned.
            MsgBox(ex.Message)

        End Try

        ' When all four segments are priced and scored at x = 6.2, the shares add up to exactly
        ' 200.
        Score = num_of_score
        Return Score

    End Function

End Module
