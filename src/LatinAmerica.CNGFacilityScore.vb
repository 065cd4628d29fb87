' Computes a facility score for a compressed natural gas site by adding up separate contributions
' read from module-level fields: lot size, access, visibility, appearance, highway ratings,
' fuelling positions weighted by the market product ratio, forecourt and bypass lanes, store
' features, car wash, oil services, registers and drive-up. Most rating codes map to a fixed
' amount, and codes outside the listed cases add nothing unless a Case Else catches them. B22 is
' reused as a scratch subtotal: it is capped and added to the total, then reset before the store
' and wash sections. Version1 decides which appearance field is scored and whether location type 6
' earns a bonus.
Partial Public Module LatinAmerica

  Private Function CNG_FacilityScore()

    Dim val As Object
    Dim SFP_value As Object
    Dim NoSFP_score As Object
    Dim Sfp_score As Object
    Dim Total_score As Object
    Dim B20 As Object
    Dim B21 As Object
    Dim B22 As Object
    Dim B23 As Object
    Dim MKTPR As Object

    MKTPR = MKT_PRODUCT_RATIO_CNG

    Total_score = 0

    ' The lot term is 1.5 times a weighted sum of frontage and depth, capped at 21.6. For example,
    ' frontage 10 and depth 5 give 1.5*(13.2+5.4)=27.9, which the cap cuts to 21.6.
    val = 1.5 * (LOTFRONT * 1.32 + LOTDEPTH * 1.08)

    If val > 21.6 Then val = 21.6
    Total_score = Total_score + val

    ' NZ turns a null access rate into 0, which adds nothing. Rate 1 costs 5 points, and higher
    ' rates add rising amounts up to 26.
    Select Case AccessFunctions.NZ(GNV_ACCESS_RATE, 0)
      Case 0
        Total_score = Total_score
      Case 1
        Total_score = Total_score - 5
      Case 2
        Total_score = Total_score + 5
      Case 3
        Total_score = Total_score + 15
      Case 4
        Total_score = Total_score + 22
      Case 5
        Total_score = Total_score + 26
    End Select

    Select Case VISIBILITY_RATING
      Case 1
        Total_score = Total_score - 5
      Case 2
        Total_score = Total_score + 5
      Case 3
        Total_score = Total_score + 10
      Case 4
        Total_score = Total_score + 14
      Case 5
        Total_score = Total_score + 17
    End Select

    ' From Version1 5 onward the CNG-specific appearance field is scored. Earlier versions score
    ' the general appearance rating with the same point table.
    If Version1 >= 5 Then
      Select Case GNV_APPEARANCE
        Case 1
          Total_score = Total_score - 5
        Case 2
          Total_score = Total_score + 6
        Case 3
          Total_score = Total_score + 14
        Case 4
          Total_score = Total_score + 26
        Case 5
          Total_score = Total_score + 30
      End Select
    Else
      Select Case APPEARANCE_RATING
        Case 1
          Total_score = Total_score - 5
        Case 2
          Total_score = Total_score + 6
        Case 3
          Total_score = Total_score + 14
        Case 4
          Total_score = Total_score + 26
        Case 5
          Total_score = Total_score + 30
      End Select
    End If

    If Version1 >= 5 And TYPE_LOCATION = 6 Then Total_score = Total_score + 10 'VERSION 5

    Select Case INTERSTATE_AWARENESS_RATING
      Case 0
        Total_score = Total_score
      Case 1
        Total_score = Total_score + 2.5
      Case 2
        Total_score = Total_score + 3
      Case 3
        Total_score = Total_score + 4
      Case 4
        Total_score = Total_score + 5.5
      Case 5
        Total_score = Total_score + 7.5
    End Select

    Select Case INTERSTATE_CONVENIENCE_RATING
      Case 0
        Total_score = Total_score
      Case 1
        Total_score = Total_score + 3
      Case 2
        Total_score = Total_score + 4
      Case 3
        Total_score = Total_score + 5
      Case 4
        Total_score = Total_score + 7
      Case 5
        Total_score = Total_score + 9
    End Select

    SFP_value = CNG_CANOPY_SFP
    ' Canopy fuelling positions score on a tapering scale: 1 point each up to 10, 0.75 each from
    ' 11 to 18, 0.5 each from 19 to 22, then a flat 18. For example, 14 positions give
    ' 10+4*0.75=13.
    Select Case SFP_value
      Case 0
        Sfp_score = 0
      Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
        Sfp_score = SFP_value * 1
      Case 11, 12, 13, 14, 15, 16, 17, 18
        Sfp_score = 10 + ((SFP_value - 10) * 0.75)
      Case 19, 20, 21, 22
        Sfp_score = 16 + ((SFP_value - 18) * 0.5)
      Case Else
        Sfp_score = 18
    End Select


    SFP_value = CNG_NO_CANOPY_SFP
    ' Uncovered positions use the same tapering table as canopy positions.
    Select Case SFP_value
      Case 0
        NoSFP_score = 0
      Case 1, 2, 3, 4, 5, 6, 7, 8, 9, 10
        NoSFP_score = SFP_value * 1
      Case 11, 12, 13, 14, 15, 16, 17, 18
        NoSFP_score = 10 + ((SFP_value - 10) * 0.75)
      Case 19, 20, 21, 22
        NoSFP_score = 16 + ((SFP_value - 18) * 0.5)
      Case Else
        NoSFP_score = 18
    End Select



    B21 = 0
    ' Canopy positions weigh twice as much as uncovered ones. For example, 14 canopy and 4
    ' uncovered give 13*7+4*3.5=105, and the result is then capped at 126.
    B21 = (Sfp_score * 7) + (NoSFP_score * 3.5)
    B20 = B21
    B22 = B20
    If B22 > 126 Then B22 = 126

    B23 = B22
    ' The capped value is scaled by the market product ratio as a percentage and then by 1.35,
    ' with a cap of 138.6. For example, 105 with ratio 80 gives 84, then 113.4.
    B22 = 0.01 * (B23 * MKTPR)
    B22 = B22 * 1.35
    If B22 > 138.6 Then B22 = 138.6


    Total_score = Total_score + B22

    Select Case AccessFunctions.NZ(GNV_FORECOURT_LAYOUT, 0)
      Case 0
        Total_score = Total_score
      Case 1
        Total_score = Total_score + 6
      Case 2
        Total_score = Total_score + 4
      Case 3
        Total_score = Total_score + 23
      Case 4
        Total_score = Total_score + 8
      Case 5
        Total_score = Total_score + 2
    End Select

    ' Bypass lanes depend on FORECOURT_LAYOUT, not the GNV layout scored above. Layout 3 skips
    ' bypass points, and any lane count above 4 adds 13.
    If FORECOURT_LAYOUT <> 3 Then
      Select Case BYPASS_LANES
        Case 0
          Total_score = Total_score
        Case 1
          Total_score = Total_score + 2
        Case 2
          Total_score = Total_score + 5
        Case 3
          Total_score = Total_score + 8
        Case 4
          Total_score = Total_score + 11
        Case Else
          Total_score = Total_score + 13
      End Select
    End If

    'Inside Sales Area
    B22 = 0
    Select Case CST_SELLING_AREA
      Case 1
        B22 = B22 + 1
      Case 2
        B22 = B22 + 3
      Case 3
        B22 = B22 + 5
      Case 4
        B22 = B22 + 6
      Case 5
        B22 = B22 + 6
    End Select

    Select Case CST_INSIDE_APPEARANCE
      Case 0, 1
        B22 = B22 + 0
      Case 2
        B22 = B22 + 1
      Case 3
        B22 = B22 + 2
      Case 4
        B22 = B22 + 3
      Case 5
        B22 = B22 + 3
    End Select

    'cool cases' doors
    Select Case CST_COOLER_DOORS
      Case 0
        B22 = B22 + 0
      Case 1
        B22 = B22 + 6
      Case 2
        B22 = B22 + 13
      Case 3
        B22 = B22 + 22
      Case 4
        B22 = B22 + 28
      Case 5
        B22 = B22 + 31
      Case 6
        B22 = B22 + 34
      Case 7
        B22 = B22 + 37
      Case Else
        B22 = B22 + 40
    End Select


    If CST_FF_MODULE = 1 Then B22 = B22 + 3


    ' The store subtotal is added without a cap.
    Total_score = Total_score + B22

    'Wash Station
    B22 = 0
    ' Each wash feature adds points, and the sum is capped at 8 before the facility type and bay
    ' multipliers are applied.
    If (WSH_BY_HAND = 1) Then B22 = B22 + 1
    If (WSH_BRUSH = 1) Then B22 = B22 + 3
    If (WSH_CLOTH = 1) Then B22 = B22 + 4
    If (WSH_BRUSHLESS = 1) Then B22 = B22 + 5
    If (WSH_DRYER = 1) Then B22 = B22 + 1
    If (WSH_UNDERBODY = 1) Then B22 = B22 + 1
    If (WSH_WAX = 1) Then B22 = B22 + 1
    If B22 > 8 Then B22 = 8

    If WSH_FAC_TYPE = 2 Then
      B22 = B22 * 1.25
    ElseIf WSH_FAC_TYPE = 1 Then
      B22 = B22 * 0.75
    End If


    ' For example, 8 points with type 2 and 3 bays gives 8*1.25=10, then 13, which still fits
    ' under the cap of 13.
    Select Case WSH_BAYS
      Case 0, 1
        B22 = B22
      Case 2
        B22 = B22 * 1.2
      Case Else
        B22 = B22 * 1.3
    End Select


    If B22 > 13 Then B22 = 13
    Total_score = Total_score + B22

    'oil services
    If SERV_AUTO_REPAIR_BAYS > 0 Then Total_score = Total_score - 5
    If QUICK_OIL_CHANGE_BAYS > 0 Then Total_score = Total_score + 2
    ' Normal oil change bays earn a point only when there are no quick oil change bays, so the two
    ' bonuses never both apply.
    If QUICK_OIL_CHANGE_BAYS = 0 Then If NORMAL_OIL_CHANGE_BAYS > 0 Then Total_score = Total_score + 1

    'CNG SCORE

    If CNG_NOZ > 0 Then
      ' Register points apply only when the site has CNG nozzles, and two or more registers add 6.
      Select Case NO_OF_REGISTERS
        Case 1
          Total_score = Total_score + 3
        Case 0
          Total_score = Total_score + 0
        Case 2
          Total_score = Total_score + 6
        Case Else
          Total_score = Total_score + 6
      End Select
    End If

    If QSR_Drive_Up = 1 Then Total_score = Total_score + 3


    ' The result is the raw sum, and penalty codes can push it down with no floor at zero.
    CNG_FacilityScore = Total_score

  End Function
End Module
