' Computes a facility score for a convenience-store site with a fuel forecourt from ratings and
' counts held at module level, and returns it as one number. Interior features, site ratings and
' register count add points to a single running total. Each of the four fuel-position counts goes
' through the same diminishing-returns curve; the results are weighted by canopy, capped, halved
' and discounted by pump type before joining that total. The sum is then scaled by parking spaces
' and selling area. The function writes no shared state, so the inputs only need to be set before
' it is called.
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Math
Imports MySqlBackup

Partial Public Module LatinAmerica
    ''' <summary>
    ''' No return type is declared and all working values are Object, so the arithmetic is
    ''' late-bound and the result comes back as Object.
    ''' </summary>
    Private Function Cst_FacilityScore()
        Dim varInside_Convenience_Rating, varGAS_ATTD_CANOPY_FP, varGAS_ATTD_NO_CANOPY_FP, varGAS_SELF_CANOPY_FP, varGAS_SELF_NO_CANOPY_FP As Object

        Dim varInside_FS, varQSR, varGas_FS, varBOH, varBoh_Max, varTotal_FC_SCORE, varDistance As Object

        '***************************************************** Inside FC Score******************************************
        varInside_FS = 0
        ' A drive-up adds a flat 3 points; any value other than 1 adds nothing.
        If QSR_Drive_Up = 1 Then
            varInside_FS = varInside_FS + 3
        Else
        End If
        '-------------------------------------------------------------------------
        varQSR = 0
        ' Each combined seat is worth a quarter point, for example 30 + 12 seats gives 10.5.
        varQSR = (QSR_INSIDE_SEATS + CST_SEATS) * 0.25
        ' The cap limits seating to 10 points, so the 10.5 example scores 10.
        If varQSR > 10 Then
            varQSR = 10
        Else

        End If
        varInside_FS = varInside_FS + varQSR
        '------------------------------------------------------------------------
        varInside_Convenience_Rating = 0
        ' Appearance 0 and 1 add nothing, and values outside 0–5 are also ignored; 2–5 add 2
        ' points per step.
        Select Case CST_INSIDE_APPEARANCE
            Case Is = 0, 1
                varInside_Convenience_Rating = varInside_Convenience_Rating + 0
            Case Is = 2
                varInside_Convenience_Rating = varInside_Convenience_Rating + 2
            Case Is = 3
                varInside_Convenience_Rating = varInside_Convenience_Rating + 4
            Case Is = 4
                varInside_Convenience_Rating = varInside_Convenience_Rating + 6
            Case Is = 5
                varInside_Convenience_Rating = varInside_Convenience_Rating + 8

            Case Else
        End Select
        '-----------------------
        Select Case CST_COOLER_DOORS
            ' Cooler doors follow a rising curve whose steps are 6, 7, 9, 6, 3, 3, 3.
            Case Is = 0
                varInside_Convenience_Rating = varInside_Convenience_Rating + 0
            Case Is = 1
                varInside_Convenience_Rating = varInside_Convenience_Rating + 6
            Case Is = 2
                varInside_Convenience_Rating = varInside_Convenience_Rating + 13
            Case Is = 3
                varInside_Convenience_Rating = varInside_Convenience_Rating + 22
            Case Is = 4
                varInside_Convenience_Rating = varInside_Convenience_Rating + 28
            Case Is = 5
                varInside_Convenience_Rating = varInside_Convenience_Rating + 31
            Case Is = 6
                varInside_Convenience_Rating = varInside_Convenience_Rating + 34
            Case Is = 7
                varInside_Convenience_Rating = varInside_Convenience_Rating + 37
            ' Every other value, including more than 7 doors, adds the maximum of 40.
            Case Else
                varInside_Convenience_Rating = varInside_Convenience_Rating + 40
        End Select
        '----------------------------------------------
        If CST_FF_MODULE = 1 Then
            ' Fast-food module, wine/liquor and hot drinks are each all-or-nothing bonuses, given
            ' only when the flag is exactly 1.
            varInside_Convenience_Rating = varInside_Convenience_Rating + 8
        End If
        If CST_WINE_LIQUOR = 1 Then
            varInside_Convenience_Rating = varInside_Convenience_Rating + 5
        End If
        If CST_HOT_DRINKS = 1 Then
            varInside_Convenience_Rating = varInside_Convenience_Rating + 5
        End If
        ' Gondola size scores only for 1–3; other sizes add nothing.
        Select Case CST_GONDOLAS_SIZE
            Case Is = 1
                varInside_Convenience_Rating = varInside_Convenience_Rating + 2
            Case Is = 2
                varInside_Convenience_Rating = varInside_Convenience_Rating + 3
            Case Is = 3
                varInside_Convenience_Rating = varInside_Convenience_Rating + 5
            Case Else
                varInside_Convenience_Rating = varInside_Convenience_Rating
        End Select
        ' The gondola count gives 2 points each with no cap, so this term can outweigh the capped
        ' ones above.
        varInside_Convenience_Rating = varInside_Convenience_Rating + (CST_GONDOLAS * 2)
        varInside_FS = varInside_FS + varInside_Convenience_Rating
        '---------------------------------------------------------------------This portion is for Gas station/forecourt with Site title=CST*********************************************

        'Gas/Forecourt Logic
        Select Case ACCESSIBILITY_RATING
            ' Accessibility 1 is a penalty of 5; 0 and values outside 0–5 leave the total
            ' unchanged.
            Case Is = 0
                varInside_FS = varInside_FS
            Case Is = 1
                varInside_FS = varInside_FS - 5
            Case Is = 2
                varInside_FS = varInside_FS + 5
            Case Is = 3
                varInside_FS = varInside_FS + 10
            Case Is = 4
                varInside_FS = varInside_FS + 14
            Case Is = 5
                varInside_FS = varInside_FS + 17

            Case Else

        End Select
        ' Visibility 1 subtracts 3; 0 falls to Case Else and leaves the total unchanged.
        Select Case VISIBILITY_RATING
            Case Is = 1
                varInside_FS = varInside_FS - 3

            Case Is = 2
                varInside_FS = varInside_FS + 3
            Case Is = 3
                varInside_FS = varInside_FS + 8
            Case Is = 4
                varInside_FS = varInside_FS + 12
            Case Is = 5
                varInside_FS = varInside_FS + 15
            Case Else
        End Select

        ' Appearance 1 subtracts 5, and 5 adds the largest site bonus, 30.
        Select Case APPEARANCE_RATING
            Case Is = 1
                varInside_FS = varInside_FS - 5
            Case Is = 2
                varInside_FS = varInside_FS + 6
            Case Is = 3
                varInside_FS = varInside_FS + 14
            Case Is = 4
                varInside_FS = varInside_FS + 26
            Case Is = 5
                varInside_FS = varInside_FS + 30
            Case Else
        End Select

        ' The half-point steps make the running total fractional from here on.
        Select Case INTERSTATE_AWARENESS_RATING
            Case Is = 0
                varInside_FS = varInside_FS
            Case Is = 1
                varInside_FS = varInside_FS + 2.5
            Case Is = 2
                varInside_FS = varInside_FS + 3
            Case Is = 3
                varInside_FS = varInside_FS + 4
            Case Is = 4
                varInside_FS = varInside_FS + 5.5
            Case Is = 5
                varInside_FS = varInside_FS + 7.5
            Case Else
        End Select

        Select Case INTERSTATE_CONVENIENCE_RATING
            Case Is = 0
                varInside_FS = varInside_FS
            Case Is = 1
                varInside_FS = varInside_FS + 3
            Case Is = 2
                varInside_FS = varInside_FS + 4
            Case Is = 3
                varInside_FS = varInside_FS + 5
            Case Is = 4
                varInside_FS = varInside_FS + 7
            Case Is = 5
                varInside_FS = varInside_FS + 9
            Case Else
        End Select

        ' Two or more registers score the same 6 points.
        Select Case NO_OF_REGISTERS
            Case Is = 0
                varInside_FS = varInside_FS + 0
            Case Is = 1
                varInside_FS = varInside_FS + 3
            Case Is = 2
                varInside_FS = varInside_FS + 6
            Case Else
                varInside_FS = varInside_FS + 6

        End Select
        ' The curve gives 1 point per position up to 10, 0.75 for 11–18 and 0.5 for 19–22, then
        ' stays at 18; for example, 14 gives 10 + 4 × 0.75 = 13, and 20 gives 16 + 2 × 0.5 = 17.
        ' Only the whole numbers listed match, so a fraction such as 10.5 or a negative count
        ' falls to Case Else and gets 18.
        varDistance = GAS_ATTD_CANOPY_FP 'THIS PORTION IS TO CALCULATE THE SCORE OF GAS ATTENDED/SERVED STATION WITH CANOPY
        Select Case varDistance
            Case Is = 0
                varGAS_ATTD_CANOPY_FP = 0
            Case Is = 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                varGAS_ATTD_CANOPY_FP = varDistance * 1
            Case Is = 11, 12, 13, 14, 15, 16, 17, 18
                varGAS_ATTD_CANOPY_FP = 10 + ((varDistance - 10) * 0.75)
            Case Is = 19, 20, 21, 22
                varGAS_ATTD_CANOPY_FP = 16 + ((varDistance - 18) * 0.5)
            Case Else
                varGAS_ATTD_CANOPY_FP = 18
        End Select

        ' The same curve is applied to attended positions without a canopy.
        varDistance = GAS_ATTD_NO_CANOPY_FP 'THIS PORTION IS TO CALCULATE THE SCORE OF GAS ATTENDED/SERVED STATION WITHOUT CANOPY
        Select Case varDistance
            Case Is = 0
                varGAS_ATTD_NO_CANOPY_FP = 0
            Case Is = 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                varGAS_ATTD_NO_CANOPY_FP = varDistance * 1
            Case Is = 11, 12, 13, 14, 15, 16, 17, 18
                varGAS_ATTD_NO_CANOPY_FP = 10 + ((varDistance - 10) * 0.75)
            Case Is = 19, 20, 21, 22
                varGAS_ATTD_NO_CANOPY_FP = 16 + ((varDistance - 18) * 0.5)
            Case Else
                varGAS_ATTD_NO_CANOPY_FP = 18
        End Select

        ' The same curve is applied to self-served positions with a canopy.
        varDistance = GAS_SELF_CANOPY_FP 'THIS PORTION IS TO CALCULATE THE SCORE OF GAS SELF SERVED STATION WITH CANOPY
        Select Case varDistance
            Case Is = 0
                varGAS_SELF_CANOPY_FP = 0
            Case Is = 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                varGAS_SELF_CANOPY_FP = varDistance * 1
            Case Is = 11, 12, 13, 14, 15, 16, 17, 18
                varGAS_SELF_CANOPY_FP = 10 + ((varDistance - 10) * 0.75)
            Case Is = 19, 20, 21, 22
                varGAS_SELF_CANOPY_FP = 16 + ((varDistance - 18) * 0.5)
            Case Else
                varGAS_SELF_CANOPY_FP = 18
        End Select

        ' The same curve is applied to self-served positions without a canopy.
        varDistance = GAS_SELF_NO_CANOPY_FP 'THIS PORTION IS TO CALCULATE THE SCORE OF GAS SELF SERVED STATION WITHOUT CANOPY
        Select Case varDistance
            Case Is = 0
                varGAS_SELF_NO_CANOPY_FP = 0
            Case Is = 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
                varGAS_SELF_NO_CANOPY_FP = varDistance * 1
            Case Is = 11, 12, 13, 14, 15, 16, 17, 18
                varGAS_SELF_NO_CANOPY_FP = 10 + ((varDistance - 10) * 0.75)
            Case Is = 19, 20, 21, 22
                varGAS_SELF_NO_CANOPY_FP = 16 + ((varDistance - 18) * 0.5)
            Case Else
                varGAS_SELF_NO_CANOPY_FP = 18
        End Select

        varBOH = 0
        varBoh_Max = 0

        ' Positions with a canopy count double those without, at weights of 7 against 3.5.
        varBOH = (varGAS_SELF_CANOPY_FP * 7) + (varGAS_SELF_NO_CANOPY_FP * 3.5)
        varBoh_Max = (varGAS_ATTD_CANOPY_FP * 7) + (varGAS_ATTD_NO_CANOPY_FP * 3.5)
        ' Self-served and attended scores are added, so neither is scored as the maximum of the
        ' other.
        varTotal_FC_SCORE = varBOH + varBoh_Max
        varGas_FS = varTotal_FC_SCORE
        ' The cap of 126 is reached by, for example, 10 self-served canopy positions (70) plus 8
        ' attended canopy positions (56).
        If varGas_FS > 126 Then
            varGas_FS = 126
        Else

        End If
        ' Halving limits the fuel term to 63 points before the pump discount.
        varGas_FS = varGas_FS * 0.5
        ' Pump types 1–3 reduce the fuel term by 15, 10 and 5 percent; any other type keeps it
        ' whole.
        If Type_Of_Pump = 1 Then
            varGas_FS = varGas_FS * 0.85
        ElseIf Type_Of_Pump = 2 Then
            varGas_FS = varGas_FS * 0.9
        ElseIf Type_Of_Pump = 3 Then
            varGas_FS = varGas_FS * 0.95
        End If
        varInside_FS = varInside_FS + varGas_FS
        ' Layout points do not rise with the code: layout 3 gives 5, while layout 5 gives only 1.
        Select Case FORECOURT_LAYOUT
            Case Is = 0
                varInside_FS = varInside_FS
            Case Is = 1
                varInside_FS = varInside_FS + 3
            Case Is = 2
                varInside_FS = varInside_FS + 2
            Case Is = 3
                varInside_FS = varInside_FS + 5
            Case Is = 4
                varInside_FS = varInside_FS + 4
            Case Is = 5
                varInside_FS = varInside_FS + 1
            Case Else
        End Select
        ' The scaling multiplies the whole point total, and adding 1 keeps zero inputs from wiping
        ' it out. With no parking and no selling area, the factor is 1 × 1 / 2.5 = 0.4. With 7
        ' spaces and an area of 99, it is 8^0.3 × 100^0.5 / 2.5 ≈ 1.866 × 10 / 2.5 ≈ 7.46. A
        ' negative point total stays negative.
        varInside_FS = varInside_FS * ((CST_DED_PARK_SPACES + 1) ^ 0.3) * ((CST_SELLING_AREA + 1) ^ 0.5) / 2.5
        ' The function returns its value by assigning to its own name, which is the only way this
        ' function returns.
        Cst_FacilityScore = varInside_FS
    End Function

End Module
