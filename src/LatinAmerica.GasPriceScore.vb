' Computes one price score for a station's gasoline by comparing each of its six prices against
' the matching market average. The six prices cover three grades, each sold with attended and self
' service, and every input is a module-level value read at the top of Gas_PriceScore. A grade is
' scored only when the station prices it and its market average is above zero. For each such
' grade, the gap between the market average and the station price goes through an exponential
' curve to give a level between 0 and 9.21. That level becomes a contribution weighted by the
' grade's product ratio times its service ratio, then scaled by 200 over the sum of the active
' weights. The six scoring blocks are identical apart from the values they read, so any change to
' the curve has to be repeated in each one.
Imports DRANENIX.Gui
Imports System
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient
Imports GoogleDirections.Schema

Partial Public Module LatinAmerica
    ''' <summary>
    ''' Takes no arguments, so every module-level input must be loaded before the call. The function
    ''' has no As clause and returns the summed contributions as an Object.
    ''' </summary>
    Private Function Gas_PriceScore()
        ' A station price of 0 or below marks a grade the station does not sell. Such a grade
        ' stays out of both the weight sum and the scoring.
        Dim a_GAS_ATTD_GRD1_PRICE = GAS_ATTD_GRD1_PRICE
        Dim a_GAS_ATTD_GRD2_PRICE = GAS_ATTD_GRD2_PRICE
        Dim a_GAS_ATTD_GRD3_PRICE = GAS_ATTD_GRD3_PRICE
        Dim a_GAS_SELF_GRD1_PRICE = GAS_SELF_GRD1_PRICE
        Dim a_GAS_SELF_GRD2_PRICE = GAS_SELF_GRD2_PRICE
        Dim a_GAS_SELF_GRD3_PRICE = GAS_SELF_GRD3_PRICE

        ' These two service ratios split each grade's weight between attended and self service.
        Dim Attendant_Service_Ratio = MKT_SERVICE_RATIO_ATTD_GAS
        Dim Self_Ratio = MKT_SERVICE_RATIO_SELF_GAS

        Dim a_MKT_PRODUCT_RATIO_GAS_GRD1 = MKT_PRODUCT_RATIO_GAS_GRD1
        Dim a_MKT_PRODUCT_RATIO_GAS_GRD2 = MKT_PRODUCT_RATIO_GAS_GRD2
        Dim a_MKT_PRODUCT_RATIO_GAS_GRD3 = MKT_PRODUCT_RATIO_GAS_GRD3

        ' A market average of 0 or below also excludes its grade, whatever the station charges.
        Dim a_MKT_GAS_PRICE_ATTD_GRD1_AVG = NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim a_MKT_GAS_PRICE_ATTD_GRD2_AVG = NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim a_MKT_GAS_PRICE_ATTD_GRD3_AVG = NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim a_MKT_GAS_PRICE_SELF_GRD1_AVG = NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim a_MKT_GAS_PRICE_SELF_GRD2_AVG = NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim a_MKT_GAS_PRICE_SELF_GRD3_AVG = NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Each HI value is the market average scaled by its HI_PCT. It feeds the lower bound
        ' LO_LIMIT_1 below, not the upper bound.
        Dim a_MKT_GAS_ATTD_GRD1_HI = MKT_GAS_ATTD_GRD1_HI_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim a_MKT_GAS_ATTD_GRD2_HI = MKT_GAS_ATTD_GRD2_HI_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim a_MKT_GAS_ATTD_GRD3_HI = MKT_GAS_ATTD_GRD3_HI_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim a_MKT_GAS_SELF_GRD1_HI = MKT_GAS_SELF_GRD1_HI_PCT * NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim a_MKT_GAS_SELF_GRD2_HI = MKT_GAS_SELF_GRD2_HI_PCT * NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim a_MKT_GAS_SELF_GRD3_HI = MKT_GAS_SELF_GRD3_HI_PCT * NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Each LO value is the market average scaled by its LO_PCT, and it feeds the upper bound
        ' HI_LIMIT_1.
        Dim a_MKT_GAS_ATTD_GRD1_LO = MKT_GAS_ATTD_GRD1_LO_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD1_AVG, 0)
        Dim a_MKT_GAS_ATTD_GRD2_LO = MKT_GAS_ATTD_GRD2_LO_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD2_AVG, 0)
        Dim a_MKT_GAS_ATTD_GRD3_LO = MKT_GAS_ATTD_GRD3_LO_PCT * NZ(MKT_GAS_PRICE_ATTD_GRD3_AVG, 0)
        Dim a_MKT_GAS_SELF_GRD1_LO = MKT_GAS_SELF_GRD1_LO_PCT * NZ(MKT_GAS_PRICE_SELF_GRD1_AVG, 0)
        Dim a_MKT_GAS_SELF_GRD2_LO = MKT_GAS_SELF_GRD2_LO_PCT * NZ(MKT_GAS_PRICE_SELF_GRD2_AVG, 0)
        Dim a_MKT_GAS_SELF_GRD3_LO = MKT_GAS_SELF_GRD3_LO_PCT * NZ(MKT_GAS_PRICE_SELF_GRD3_AVG, 0)

        ' Attended and self service use the same slope, but they are separate constants, so
        ' changing one moves only that service type's upper bounds.
        Const SLOPE_HI_ATTD = 0.62895
        Const a_SLOPE_HI_SELF = 0.62895

        ' These are exponents for the curve. exp(-0.6931) ≈ 0.5, exp(1.164) ≈ 3.20 and
        ' exp(1.82547) ≈ 6.21. So the curve meets the 0.5 clamp at the lower bound, sits near 3.2
        ' at equal prices and meets the 6.2 clamp at the upper bound.
        Dim LIMIT_3 As Object = 1.82547
        Dim LIMIT_2 As Object = 1.164
        Dim LIMIT_1 As Object = -0.6931

        ' HI_LIMIT_1 = (avg − LO) × 0.62895. For example, avg 10 and LO_PCT 0.9 give LO 9, so the
        ' bound is 1 × 0.62895. A station up to 0.62895 cheaper than market sits on the rising
        ' segment.
        Dim a_GAS_PRICE_ATTD_GRD1_HI_LIMIT_1 As Object = (a_MKT_GAS_PRICE_ATTD_GRD1_AVG - a_MKT_GAS_ATTD_GRD1_LO) * SLOPE_HI_ATTD

        Dim a_GAS_PRICE_ATTD_GRD1_HI_LIMIT_2 As Object = 0
        ' LO_LIMIT_1 = avg × (1 − HI_PCT). For example, avg 10 and HI_PCT 1.1 give −1, so a
        ' station up to 1 dearer than market stays on the lower curve. The bound is negative only
        ' when HI_PCT exceeds 1.
        Dim a_GAS_PRICE_ATTD_GRD1_LO_LIMIT_1 As Object = a_MKT_GAS_PRICE_ATTD_GRD1_AVG - a_MKT_GAS_ATTD_GRD1_HI


        'attd
        Dim a_GAS_PRICE_ATTD_GRD2_HI_LIMIT_1 As Object = (a_MKT_GAS_PRICE_ATTD_GRD2_AVG - a_MKT_GAS_ATTD_GRD2_LO) * SLOPE_HI_ATTD
        Dim a_GAS_PRICE_ATTD_GRD2_HI_LIMIT_2 As Object = 0

        Dim a_GAS_PRICE_ATTD_GRD2_LO_LIMIT_1 As Object = a_MKT_GAS_PRICE_ATTD_GRD2_AVG - a_MKT_GAS_ATTD_GRD2_HI

        Dim a_GAS_PRICE_ATTD_GRD3_HI_LIMIT_1 As Object = (a_MKT_GAS_PRICE_ATTD_GRD3_AVG - a_MKT_GAS_ATTD_GRD3_LO) * SLOPE_HI_ATTD
        Dim a_GAS_PRICE_ATTD_GRD3_HI_LIMIT_2 As Object = 0

        Dim a_GAS_PRICE_ATTD_GRD3_LO_LIMIT_1 As Object = a_MKT_GAS_PRICE_ATTD_GRD3_AVG - a_MKT_GAS_ATTD_GRD3_HI

        'self
        Dim a_GAS_PRICE_SELF_GRD1_HI_LIMIT_1 As Object = (a_MKT_GAS_PRICE_SELF_GRD1_AVG - a_MKT_GAS_SELF_GRD1_LO) * a_SLOPE_HI_SELF
        Dim a_GAS_PRICE_SELF_GRD1_HI_LIMIT_2 As Object = 0

        Dim a_GAS_PRICE_SELF_GRD1_LO_LIMIT_1 As Object = a_MKT_GAS_PRICE_SELF_GRD1_AVG - a_MKT_GAS_SELF_GRD1_HI

        Dim a_GAS_PRICE_SELF_GRD2_HI_LIMIT_1 As Object = (a_MKT_GAS_PRICE_SELF_GRD2_AVG - a_MKT_GAS_SELF_GRD2_LO) * a_SLOPE_HI_SELF
        Dim a_GAS_PRICE_SELF_GRD2_HI_LIMIT_2 As Object = 0

        Dim a_GAS_PRICE_SELF_GRD2_LO_LIMIT_1 As Object = a_MKT_GAS_PRICE_SELF_GRD2_AVG - a_MKT_GAS_SELF_GRD2_HI

        Dim a_GAS_PRICE_SELF_GRD3_HI_LIMIT_1 As Object = (a_MKT_GAS_PRICE_SELF_GRD3_AVG - a_MKT_GAS_SELF_GRD3_LO) * a_SLOPE_HI_SELF
        Dim a_GAS_PRICE_SELF_GRD3_HI_LIMIT_2 As Object = 0

        Dim a_GAS_PRICE_SELF_GRD3_LO_LIMIT_1 As Object = a_MKT_GAS_PRICE_SELF_GRD3_AVG - a_MKT_GAS_SELF_GRD3_HI


        ' Weight = product ratio × service ratio × 0.02, for example 0.5 × 0.6 × 0.02 = 0.006. The
        ' 0.02 factor cancels in the result, because every contribution is divided by a_col, which
        ' carries the same factor.
        Dim a_SERV_RATIO_GAS_PUMPS_GRD1_ATTD As Object = a_MKT_PRODUCT_RATIO_GAS_GRD1 * Attendant_Service_Ratio * 0.02
        Dim a_SERV_RATIO_GAS_PUMPS_GRD2_ATTD As Object = a_MKT_PRODUCT_RATIO_GAS_GRD2 * Attendant_Service_Ratio * 0.02
        Dim a_SERV_RATIO_GAS_PUMPS_GRD3_ATTD As Object = a_MKT_PRODUCT_RATIO_GAS_GRD3 * Attendant_Service_Ratio * 0.02

        Dim a_SERV_RATIO_GAS_PUMPS_GRD1_SELF As Object = a_MKT_PRODUCT_RATIO_GAS_GRD1 * Self_Ratio * 0.02
        Dim a_SERV_RATIO_GAS_PUMPS_GRD2_SELF As Object = a_MKT_PRODUCT_RATIO_GAS_GRD2 * Self_Ratio * 0.02
        Dim a_SERV_RATIO_GAS_PUMPS_GRD3_SELF As Object = a_MKT_PRODUCT_RATIO_GAS_GRD3 * Self_Ratio * 0.02


        ' a_col sums the weights of every grade the station prices that has a market average above
        ' 0, and each grade's score is divided by it. A priced grade whose market average is 0
        ' adds nothing to a_col and is not scored.
        Dim a_col As Object = 0
        ' This accumulates the contribution of every scored grade and becomes the return value.
        Dim Suma_contribucion As Object = 0

        ' These six conditions must stay identical to the ones guarding the scoring blocks.
        ' Otherwise a_col would include weights of grades that are not scored, or the reverse.
        If a_GAS_ATTD_GRD1_PRICE > 0 And a_MKT_GAS_PRICE_ATTD_GRD1_AVG > 0 Then
            a_col = a_col + a_SERV_RATIO_GAS_PUMPS_GRD1_ATTD
        End If

        If a_GAS_ATTD_GRD2_PRICE > 0 And a_MKT_GAS_PRICE_ATTD_GRD2_AVG > 0 Then
            a_col = a_col + a_SERV_RATIO_GAS_PUMPS_GRD2_ATTD
        End If

        If a_GAS_ATTD_GRD3_PRICE > 0 And a_MKT_GAS_PRICE_ATTD_GRD3_AVG > 0 Then
            a_col = a_col + a_SERV_RATIO_GAS_PUMPS_GRD3_ATTD
        End If

        If a_GAS_SELF_GRD1_PRICE > 0 And a_MKT_GAS_PRICE_SELF_GRD1_AVG > 0 Then
            a_col = a_col + a_SERV_RATIO_GAS_PUMPS_GRD1_SELF
        End If

        If a_GAS_SELF_GRD2_PRICE > 0 And a_MKT_GAS_PRICE_SELF_GRD2_AVG > 0 Then
            a_col = a_col + a_SERV_RATIO_GAS_PUMPS_GRD2_SELF
        End If

        If a_GAS_SELF_GRD3_PRICE > 0 And a_MKT_GAS_PRICE_SELF_GRD3_AVG > 0 Then
            a_col = a_col + a_SERV_RATIO_GAS_PUMPS_GRD3_SELF
        End If



        ' This is the same test as the grade 1 attended weight, so this grade is scored exactly
        ' when its weight is in a_col.
        If a_GAS_ATTD_GRD1_PRICE > 0 And a_MKT_GAS_PRICE_ATTD_GRD1_AVG > 0 Then
            Dim col As Object = 0
            Dim GasScore_grid As Object = 0
            ' The gap is positive when the station is cheaper than the market. For example, avg 10
            ' and price 9.5 give 0.5.
            Dim pa_grid As Object = a_MKT_GAS_PRICE_ATTD_GRD1_AVG - a_GAS_ATTD_GRD1_PRICE

            ' A station dearer than the lower bound allows gets level 0. That yields a negative
            ' contribution of (0.05 − 0.5/6) × weight ≈ −0.0333 × weight.
            If pa_grid < a_GAS_PRICE_ATTD_GRD1_LO_LIMIT_1 Then
                col = 0
            ElseIf pa_grid <= 0 Then
                ' pa_grid / LO_LIMIT_1 runs from 0 at equal prices to 1 at the lower bound,
                ' sliding the exponent from LIMIT_2 to LIMIT_1. Example: bound −1 and gap −0.5
                ' give −0.5 × 1.8571 + 1.164 = 0.2355, so exp ≈ 1.27.
                Dim variable As Object = ((pa_grid * (LIMIT_1 - LIMIT_2)) / a_GAS_PRICE_ATTD_GRD1_LO_LIMIT_1) + LIMIT_2
                col = Exp(variable)

                ' These clamps keep the level between 0.5 and 6.2 whatever the bound values are.
                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > 0 And pa_grid <= a_GAS_PRICE_ATTD_GRD1_HI_LIMIT_1 Then
                ' pa_grid / HI_LIMIT_1 runs from 0 to 1 across the rising segment, taking the
                ' exponent from LIMIT_2 to LIMIT_3. Example: bound 0.62895 and gap 0.3 give 0.3 ×
                ' 1.0517 + 1.164 = 1.4795, so exp ≈ 4.39.
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_ATTD_GRD1_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                ' At the upper bound exp reaches about 6.21, and this clamp trims it to 6.2.
                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > a_GAS_PRICE_ATTD_GRD1_HI_LIMIT_1 Then
                ' Past the upper bound the same line is extended with no 6.2 clamp, so the level
                ' keeps growing until the 9.21 cap. Example: a gap of twice the bound gives
                ' exponent 1.164 + 2 × 0.66147 = 2.487, so exp ≈ 12.0, capped to 9.21.
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_ATTD_GRD1_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col > 9.21 Then
                    col = 9.21
                End If
            Else
                ' This branch is taken only when none of the comparisons above holds. The value
                ' 3.2 is close to exp(LIMIT_2), the level at equal prices.
                col = 3.2
            End If

            ' Level 0.5 gives 0.05 × weight, and level 6.2 gives exactly the weight, since 0.05 +
            ' 5.7/6 = 1. The result is then scaled by 200 / a_col. Example: two equal-weight
            ' grades both at level 3.2 give (0.05 + 0.45) × w × 200 / 2w = 50 each, 100 in total.
            ' Both at level 6.2 give 200.
            GasScore_grid = (((0.05 * a_SERV_RATIO_GAS_PUMPS_GRD1_ATTD) + ((col - 0.5) * (a_SERV_RATIO_GAS_PUMPS_GRD1_ATTD / 6))) * (200 / a_col))
            Suma_contribucion = Suma_contribucion + GasScore_grid

        End If


        ' Grade 2 attended repeats the curve with its own bounds and weight.
        If a_GAS_ATTD_GRD2_PRICE > 0 And a_MKT_GAS_PRICE_ATTD_GRD2_AVG > 0 Then
            Dim col As Object = 0
            Dim GasScore_grid As Object = 0
            Dim pa_grid As Object = a_MKT_GAS_PRICE_ATTD_GRD2_AVG - a_GAS_ATTD_GRD2_PRICE

            If pa_grid < a_GAS_PRICE_ATTD_GRD2_LO_LIMIT_1 Then
                col = 0
            ElseIf pa_grid <= 0 Then
                Dim variable As Object = ((pa_grid * (LIMIT_1 - LIMIT_2)) / a_GAS_PRICE_ATTD_GRD2_LO_LIMIT_1) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > 0 And pa_grid <= a_GAS_PRICE_ATTD_GRD2_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_ATTD_GRD2_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > a_GAS_PRICE_ATTD_GRD2_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_ATTD_GRD2_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col > 9.21 Then
                    col = 9.21
                End If
            Else
                col = 3.2
            End If

            GasScore_grid = (((0.05 * a_SERV_RATIO_GAS_PUMPS_GRD2_ATTD) + ((col - 0.5) * (a_SERV_RATIO_GAS_PUMPS_GRD2_ATTD / 6))) * (200 / a_col))
            Suma_contribucion = Suma_contribucion + GasScore_grid
        End If

        ' Grade 3 attended repeats the curve with its own bounds and weight.
        If a_GAS_ATTD_GRD3_PRICE > 0 And a_MKT_GAS_PRICE_ATTD_GRD3_AVG > 0 Then
            Dim col As Object = 0
            Dim GasScore_grid As Object = 0
            Dim pa_grid As Object = a_MKT_GAS_PRICE_ATTD_GRD3_AVG - a_GAS_ATTD_GRD3_PRICE

            If pa_grid < a_GAS_PRICE_ATTD_GRD3_LO_LIMIT_1 Then
                col = 0
            ElseIf pa_grid <= 0 Then
                Dim variable As Object = ((pa_grid * (LIMIT_1 - LIMIT_2)) / a_GAS_PRICE_ATTD_GRD3_LO_LIMIT_1) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > 0 And pa_grid <= a_GAS_PRICE_ATTD_GRD3_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_ATTD_GRD3_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > a_GAS_PRICE_ATTD_GRD3_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_ATTD_GRD3_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col > 9.21 Then
                    col = 9.21
                End If
            Else
                col = 3.2
            End If

            GasScore_grid = (((0.05 * a_SERV_RATIO_GAS_PUMPS_GRD3_ATTD) + ((col - 0.5) * (a_SERV_RATIO_GAS_PUMPS_GRD3_ATTD / 6))) * (200 / a_col))
            Suma_contribucion = Suma_contribucion + GasScore_grid

        End If

        '***********************************************************************************************

        If a_GAS_SELF_GRD1_PRICE > 0 And a_MKT_GAS_PRICE_SELF_GRD1_AVG > 0 Then
            ' The self-service blocks use the same LIMIT exponents, clamps and 3.2 value as the
            ' attended ones. Only the bounds, the gap and the weight differ.
            Dim col As Object = 0
            Dim GasScore_grid As Object = 0
            Dim pa_grid As Object = a_MKT_GAS_PRICE_SELF_GRD1_AVG - a_GAS_SELF_GRD1_PRICE

            If pa_grid < a_GAS_PRICE_SELF_GRD1_LO_LIMIT_1 Then
                col = 0
            ElseIf pa_grid <= 0 Then
                Dim variable As Object = ((pa_grid * (LIMIT_1 - LIMIT_2)) / a_GAS_PRICE_SELF_GRD1_LO_LIMIT_1) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > 0 And pa_grid <= a_GAS_PRICE_SELF_GRD1_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_SELF_GRD1_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > a_GAS_PRICE_SELF_GRD1_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_SELF_GRD1_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col > 9.21 Then
                    col = 9.21
                End If
            Else
                col = 3.2
            End If

            GasScore_grid = (((0.05 * a_SERV_RATIO_GAS_PUMPS_GRD1_SELF) + ((col - 0.5) * (a_SERV_RATIO_GAS_PUMPS_GRD1_SELF / 6))) * (200 / a_col))
            Suma_contribucion = Suma_contribucion + GasScore_grid

        End If

        ' Grade 2 self service follows the same curve and the same contribution formula.
        If a_GAS_SELF_GRD2_PRICE > 0 And a_MKT_GAS_PRICE_SELF_GRD2_AVG > 0 Then
            Dim col As Object = 0
            Dim GasScore_grid As Object = 0
            Dim pa_grid As Object = a_MKT_GAS_PRICE_SELF_GRD2_AVG - a_GAS_SELF_GRD2_PRICE

            If pa_grid < a_GAS_PRICE_SELF_GRD2_LO_LIMIT_1 Then
                col = 0
            ElseIf pa_grid <= 0 Then
                Dim variable As Object = ((pa_grid * (LIMIT_1 - LIMIT_2)) / a_GAS_PRICE_SELF_GRD2_LO_LIMIT_1) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > 0 And pa_grid <= a_GAS_PRICE_SELF_GRD2_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_SELF_GRD2_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > a_GAS_PRICE_SELF_GRD2_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_SELF_GRD2_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col > 9.21 Then
                    col = 9.21
                End If
            Else
                col = 3.2
            End If

            GasScore_grid = (((0.05 * a_SERV_RATIO_GAS_PUMPS_GRD2_SELF) + ((col - 0.5) * (a_SERV_RATIO_GAS_PUMPS_GRD2_SELF / 6))) * (200 / a_col))
            Suma_contribucion = Suma_contribucion + GasScore_grid

        End If

        ' Grade 3 self service follows the same curve and the same contribution formula.
        If a_GAS_SELF_GRD3_PRICE > 0 And a_MKT_GAS_PRICE_SELF_GRD3_AVG > 0 Then

            Dim col As Object = 0
            Dim GasScore_grid As Object = 0
            Dim pa_grid As Object = a_MKT_GAS_PRICE_SELF_GRD3_AVG - a_GAS_SELF_GRD3_PRICE

            If pa_grid < a_GAS_PRICE_SELF_GRD3_LO_LIMIT_1 Then
                col = 0
            ElseIf pa_grid <= 0 Then
                Dim variable As Object = ((pa_grid * (LIMIT_1 - LIMIT_2)) / a_GAS_PRICE_SELF_GRD3_LO_LIMIT_1) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > 0 And pa_grid <= a_GAS_PRICE_SELF_GRD3_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_SELF_GRD3_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col < 0.5 Then
                    col = 0.5
                End If

                If col > 6.2 Then
                    col = 6.2
                End If

            ElseIf pa_grid > a_GAS_PRICE_SELF_GRD3_HI_LIMIT_1 Then
                Dim variable As Object = (pa_grid * ((LIMIT_3 - LIMIT_2) / a_GAS_PRICE_SELF_GRD3_HI_LIMIT_1)) + LIMIT_2
                col = Exp(variable)

                If col > 9.21 Then
                    col = 9.21
                End If
            Else
                col = 3.2
            End If


            ' As in the other blocks, dividing by a_col makes the total independent of how many
            ' grades are active.
            GasScore_grid = (((0.05 * a_SERV_RATIO_GAS_PUMPS_GRD3_SELF) + ((col - 0.5) * (a_SERV_RATIO_GAS_PUMPS_GRD3_SELF / 6))) * (200 / a_col))
            Suma_contribucion = Suma_contribucion + GasScore_grid
        End If

        ' The result is 0 when no grade is active. It goes negative when grades fall below their
        ' lower bounds. It can reach about 1.5017 × 200 ≈ 300.3 when every active grade hits the
        ' 9.21 cap.
        Gas_PriceScore = Suma_contribucion
        Return Gas_PriceScore
    End Function

End Module
