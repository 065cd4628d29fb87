' Importing System.Math lets Math members such as Abs or Round be written without the Math prefix
' anywhere in this module file.
Imports System.Math
Imports System.Data.OleDb
Imports GoogleDirectionAPI

Partial Public Module LatinAmerica

    Dim con As OleDbConnection
    Dim cmd As OleDbCommand
    Dim da As OleDbDataAdapter
    Dim dt As New DataTable
    ''' <summary>
    ''' The New DataTable here is only a starting value. Each call to Calc_LA_Scores_2012 replaces
    ''' it with the table from the MKT query, so code that reads dtMKT sees the table from the
    ''' latest call.
    ''' </summary>
    Dim dtMKT As New DataTable
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds the outlet row of the current call. As a module field it is shared by every caller and
    ''' stays set after the function returns, so two overlapping calls would share it. Each scoring
    ''' call overwrites it near its start.
    ''' </summary>
    Private drVarScr As DataRow
    Private drD As DataRow
    ''' <summary>
    ''' Set only when the MKT query returns at least one row. With an empty result it keeps the row
    ''' from an earlier call, or stays Nothing if no call has found one yet.
    ''' </summary>
    Private drMKT As DataRow
    ''' <summary>
    ''' The variable fields from here to the end of the list are typed Object, so each can hold a
    ''' value of any type, including DBNull or Nothing. Like the rows above, they are shared module
    ''' state that persists between calls.
    ''' </summary>
    Private CST_MERCH_RATE, PMT_EXACT_CHG_AFT_HRS, PMT_CRED_CARD_ACCEPTOR As Object 'added 2006-08-04 
    Private CST_HOT_DRINKS, CST_WINE_LIQUOR As Object 'added 2006-08-14  
    Private FORECOURT_LAYOUT, GNV_FORECOURT_LAYOUT, QSR_CHAIN1 As Object 'added 2006-08-25
    Private QSR_BREAKFAST_SERVED, QSR_LUNCH_SERVED, QSR_DINNER_SERVED As Object 'added 2006-08-25
    Private SERV_TRUCK_OIL_CHG, SERV_LUNCH_BAR, CST_SEATS As Object 'added 2006-08-26
    Private SERV_ATM, SERV_CHECK_CASHING As Object 'added 2006-08-26
    Private OUTL_NAME, CST_PED_RATE As Object
    Private CST_DED_PARK_SPACES, QSR_INSIDE_SEATS As Object 'added 2006-08-27   
    Private DSL_BSNS_CREDIT_PCT, DSL_SELF_CANOPY_SFP As Object 'added 2006-08-28
    Private DSL_SELF_GRD1_PRICE, DSL_SELF_GRD1_PRICE_POST As Object 'added 2006-08-29
    Private NORMAL_OIL_CHANGE_BAYS, WSH_TRUCKS, NO_OF_REGISTERS As Object 'added 2006-08-31
    Private DSL_SELF_NO_CANOPY_SFP, DSL_SELF_NOZ, GAS_OCT1_SFP As Object 'added 2006-09-01
    Private QSR_EMPANADAS, QSR_SALES, WSH_VOL As Object
    Private OIL_CHANGE_VOL, SERV_RESTAURANT, SERV_KIOSK As Object 'added 2006-09-13 
    Private SERV_TIRE_REPAIR, QSR_SANDWICH, CST_COOLER_DOORS As Object 'added 2006-09-18
    Private CNG_ADDR1_TRAFF, CNG_ADDR2_TRAFF, DSL_SELF_GRD2_PRICE As Object 'added 2006-09-19
    Private DSL_SELF_GRD2_PRICE_POST, DSL_ATTD_GRD1_PRICE, SERV_TBA As Object 'added 2006-09-20
    Private CREDIT_CARD_BANK, GAS_CREDIT_PCT, GAS_CREDIT_DAYS As Object 'added 2006-09-22
    Private PMT_POST_PAY, PMT_PRE_PAY As Object 'added 2006-09-22
    Private INTERSTATE_AWARENESS_RATING As Object
    Private INTERSTATE_CONVENIENCE_RATING As Object
    Private GAS_SELF_NOZZLES As Object
    Private GAS_ATTD_CANOPY_FP As Object
    Private GAS_ATTD_NO_CANOPY_FP As Object
    Private MKT_CNG_HI_PCT As Object
    Private MKT_CNG_LO_PCT As Object
    Private BYPASS_LANES As Object
    Private LOTFRONT As Object
    Private SITE_LOCATION As Object
    Private GAS_ATTD_OCT3_POSTED As Object
    Private GAS_SELF_OCT1_POST As Object
    Private TYPE_LOCATION As Object
    Private GAS_ATTD_GRD1_PRICE As Object
    Private GAS_ATTD_GRD2_PRICE As Object
    Private GAS_ATTD_GRD3_PRICE As Object
    Private ACCESS_TO_3RD_STREET As Object
    Private MKT_DSL_PRICE_ATTD_GRD1_AVG As Object
    Private WSH_FAC_TYPE As Object
    Private GAS_SELF_OCT3_POST As Object
    Private HOURS_OPEN_MON_FRI As Object
    Private HOURS_OPEN_SAT As Object
    Private HOURS_OPEN_SUN As Object
    Private HOURS_CST_NOT_OFRD As Object
    Private NEAR_FAR_CORNER As Object
    Private LOTDEPTH As Object
    Private VISIBILITY_RATING As Object
    Private GNV_APPEARANCE As Object
    Private APPEARANCE_RATING As Object
    Private P1_OFFR_ANS As Object
    Private WSH_CLOTH As Object
    Private ACCESS_2_PRIMARY_ST As Object
    Private MKT_CNG_PRICE_AVG As Object
    Private MKT_CNTRY_CODE As Object
    Private MKT_CST_PRICE_1_AVG As Object
    Private CNG_CANOPY_SFP As Object
    Private CNG_NO_CANOPY_SFP As Object
    Private ADDRESS1_TRAFFIC As Object
    Private ADDRESS2_TRAFFIC As Object
    Private GAS_ATTD_OCT1_POSTED As Object
    Private GAS_ATTD_OCT2_POSTED As Object
    Private MKT_CST_PRICE_2_AVG As Object
    Private MKT_CST_PRICE_3_AVG As Object
    Private MKT_CST_SALES_AVG As Object
    Private MKT_DSL_ATTD_GRD1_HI_PCT As Object
    Private MKT_DSL_ATTD_GRD1_LO_PCT As Object
    Private MKT_DSL_ATTD_GRD2_HI_PCT As Object
    Private MKT_DSL_ATTD_GRD2_LO_PCT As Object
    Private ADDRESS1_NEAR_TRAFFIC_CONTROL As Object
    Private DSL_ATTD_GRD1_PRICE_POST As Object
    Private GAS_OCT2_SFP As Object
    Private GAS_OCT3_SFP As Object
    Private WSH_UNDERBODY As Object
    Private SERV_AUTO_REPAIR_BAYS As Object
    Private QUICK_OIL_CHANGE_BAYS As Object
    Private WSH_WAX As Object
    Private CST_FF_MODULE As Object
    Private CST_INSIDE_APPEARANCE As Object
    Private QSR_Drive_Up As Object
    Private WSH_BAYS As Object
    Private WSH_BY_HAND As Object
    Private WSH_BRUSH As Object
    Private QSR_DONUTS As Object
    Private QSR_OTHER As Object
    Private DSL_ATTD_GRD2_PRICE_POST As Object
    Private DSL_ATTD_NO_CANOPY_SFP As Object
    Private GAS_SELF_GRD2_PRICE As Object
    Private GAS_SELF_GRD3_PRICE As Object
    Private CST_STORE_TYPE As Object
    Private DSL_ACCESS_RATE As Object
    Private GNV_ACCESS_RATE As Object
    Private DSL_ADR1_AADT_TRAFF As Object
    Private DSL_ADR2_AADT_TRAFF As Object
    Private CST_GONDOLAS_SIZE As Object
    Private CST_GONDOLAS As Object
    Private CST_HEALTHY_FOODS As Object
    Private CST_BAKERY As Object
    Private CST_FRIED_CHICKEN As Object
    Private CST_LOTO As Object
    Private CST_BEER As Object
    Private CST_CIGARRETES As Object
    Private CST_COFFEE As Object
    Private CST_PROMOTION_RATE As Object
    Private P2_OFFR_ANS As Object
    Private P3_OFFR_ANS As Object
    Private P4_OFFR_ANS As Object
    Private ADDRESS1_BARRIER As Object
    Private ADDRESS2_BARRIER As Object
    Private ADDRESS2_THRU_LANES As Object
    Private WSH_BRUSHLESS As Object
    Private WSH_DRYER As Object
    Private ACCESSIBILITY_RATING As Object
    Private CNG_PRICE As Object
    Private CNG_PRICE_POST As Object
    Private CNG_NOZ As Object
    Private CST_PRICE_Rate As Object
    Private CST_PRICE_1 As Object
    Private CST_PRICE_2 As Object
    Private CST_PRICE_3 As Object
    Private DSL_ATTD_CANOPY_SFP As Object
    Private GAS_SELF_OCT2_POST As Object
    Private GAS_SELF_GRD1_PRICE As Object
    Private CST_SELLING_AREA As Object
    Private DSL_ATTD_GRD2_PRICE As Object
    Private GAS_SELF_CANOPY_FP As Object
    Private GAS_SELF_NO_CANOPY_FP As Object
    Private QSR_CHICKEN As Object
    Private QSR_CHAIN2 As Object
    Private ADDRESS2_NEAR_TRAFFIC_CONTROL As Object
    Private DSL_BSNS_CREDIT_DAYS As Object
    Private HOURS_ATTD_NOT_OFRD As Object
    Private QSR_PIZZA As Object
    Private QSR_HAMBURGER As Object
    Private PAYMENT_LOCATION As Object
    Private MKT_DSL_PRICE_ATTD_GRD2_AVG As Object
    Private MKT_DSL_PRICE_SELF_GRD1_AVG As Object
    Private MKT_DSL_PRICE_SELF_GRD2_AVG As Object
    Private MKT_DSL_SELF_GRD1_HI_PCT As Object
    Private MKT_DSL_SELF_GRD1_LO_PCT As Object
    Private MKT_DSL_SELF_GRD2_HI_PCT As Object
    Private MKT_DSL_SELF_GRD2_LO_PCT As Object
    Private MKT_GAS_ATTD_GRD1_HI_PCT As Object
    Private MKT_GAS_ATTD_GRD1_LO_PCT As Object
    Private MKT_GAS_ATTD_GRD2_HI_PCT As Object
    Private MKT_GAS_ATTD_GRD2_LO_PCT As Object
    Private MKT_GAS_ATTD_GRD3_HI_PCT As Object
    Private MKT_GAS_ATTD_GRD3_LO_PCT As Object
    Private MKT_GAS_PRICE_ATTD_GRD1_AVG As Object
    Private MKT_GAS_PRICE_ATTD_GRD2_AVG As Object
    Private MKT_GAS_PRICE_ATTD_GRD3_AVG As Object
    Private MKT_GAS_PRICE_SELF_GRD1_AVG As Object
    Private MKT_GAS_PRICE_SELF_GRD2_AVG As Object
    Private MKT_GAS_PRICE_SELF_GRD3_AVG As Object
    Private MKT_GAS_SELF_GRD1_HI_PCT As Object
    Private MKT_GAS_SELF_GRD1_LO_PCT As Object
    Private MKT_GAS_SELF_GRD2_HI_PCT As Object
    Private MKT_GAS_SELF_GRD2_LO_PCT As Object
    Private MKT_GAS_SELF_GRD3_HI_PCT As Object
    Private MKT_GAS_SELF_GRD3_LO_PCT As Object
    Private MKT_OIL_CHANGE_AVG As Object
    Private MKT_PRODUCT_RATIO_CNG As Object
    Private MKT_PRODUCT_RATIO_DSL_GRD1 As Object
    Private MKT_PRODUCT_RATIO_DSL_GRD2 As Object
    Private MKT_PRODUCT_RATIO_GAS_GRD1 As Object
    Private MKT_PRODUCT_RATIO_GAS_GRD2 As Object
    Private MKT_PRODUCT_RATIO_GAS_GRD3 As Object
    Private MKT_QSR_SALES_AVG As Object
    Private MKT_SERVICE_RATIO_ATTD_DSL As Object
    Private MKT_SERVICE_RATIO_ATTD_GAS As Object
    Private MKT_SERVICE_RATIO_CNG As Object
    Private MKT_SERVICE_RATIO_SELF_DSL As Object
    Private MKT_SERVICE_RATIO_SELF_GAS As Object
    Private MKT_WASH_PRICE_AVG As Object
    Private MKT_WSH_VOL_AVG As Object
    Private Type_Of_Pump As Object
    Private P1_VOL As Object
    Private P2_VOL As Object

    ''' <summary>
    ''' Scores one outlet from the MKT market row and the outlet row passed in, and returns a grid
    ''' of limited variable scores. Errors inside the Try are shown in a message box, then rethrown. A
    ''' failure in the MKT query or in InitGlobalVars happens before the Try and is not caught here.
    ''' </summary>
    Public Function Calc_LA_Scores_2012(ByVal My_DR_OUTL_TAC As DataRow) As Integer(,) '2007-01-11

        'added 2006-10-03: to get market values for the site
        Dim sql As String
        ' The whole MKT table is read, but only its first row is kept. When there are several
        ' rows, the order in which the source returns them decides which market row is used.
        sql = "Select * From MKT;"
        ' The returned table is assigned straight to the module field, replacing the one from any
        ' earlier call before the row check below.
        dtMKT = BD.queryDataTable(sql)

        ' The count check prevents an index error on an empty table. In that case scoring goes on
        ' with whatever drMKT held before.
        If dtMKT.Rows.Count > 0 Then
            drMKT = dtMKT.Rows(0)
        End If

        ' The outlet row is stored before InitGlobalVars runs, so anything that call reads from
        ' drVarScr or drMKT already sees this call's rows rather than the previous ones.
        drVarScr = My_DR_OUTL_TAC

        InitGlobalVars() 'added 2006-10-05: to set initial values to global variables

        'I don't really like this way of doing it, but fine for now
        Dim ProdName As String = "Gasoline"

        ' VB array bounds are upper bounds, so this is a 5 by 5 grid indexed 0 to 4. Row 0 and
        ' column 0 are never written and stay 0. Rows 1 to 4 are gasoline, diesel, C-store and
        ' CNG, and columns 1 to 4 hold the VS4 to VS7 results, so ReturnArray(2, 3) is diesel's
        ' VS6 score.
        Dim ReturnArray(4, 4) As Integer

        ' ProdName is reassigned before each product's group of four. When a score function
        ' throws, the message names the group that was running, for example "Diesel" if P2VS5
        ' fails.
        Try
            'Gas
            ProdName = "Gasoline"

            ' Each raw score passes through a Utilities limiter before it is stored. The functions
            ' are called once per cell in row order, and a throw skips every remaining cell.
            ReturnArray(1, 1) = Utilities.limit_Var_Range(P1VS4_VAR_SCR_Result())

            ReturnArray(1, 2) = Utilities.limit_Var_Range(P1VS5_VAR_SCR_Result())

            ' Version1 chooses the limiter for column 3. For Version1 = 8 the gasoline VS6 score
            ' goes through limit_Var_Range, and for 9 or more it goes through
            ' limit_Price_Var_Range. Only gasoline and diesel make this switch.
            If Version1 < 9 Then
                ReturnArray(1, 3) = Utilities.limit_Var_Range(P1VS6_VAR_SCR_Result()) 'added 2006-09-13
            Else
                ReturnArray(1, 3) = Utilities.limit_Price_Var_Range(P1VS6_VAR_SCR_Result()) 'added 2006-09-13
            End If

            ' Column 4, the VS7 score, uses limit_Var_Range in every product row regardless of
            ' Version1.
            ReturnArray(1, 4) = Utilities.limit_Var_Range(P1VS7_VAR_SCR_Result()) 'added 2007-01-11  
            'Diesel
            ProdName = "Diesel"

            ReturnArray(2, 1) = Utilities.limit_Var_Range(P2VS4_VAR_SCR_Result())

            ReturnArray(2, 2) = Utilities.limit_Var_Range(P2VS5_VAR_SCR_Result())

            ' The same version rule as for gasoline column 3 applies to the diesel VS6 score.
            If Version1 < 9 Then
                ReturnArray(2, 3) = Utilities.limit_Var_Range(P2VS6_VAR_SCR_Result())
            Else
                ReturnArray(2, 3) = Utilities.limit_Price_Var_Range(P2VS6_VAR_SCR_Result())
            End If

            ReturnArray(2, 4) = Utilities.limit_Var_Range(P2VS7_VAR_SCR_Result()) 'added 2007-01-11

            'Store
            ProdName = "C-store"

            ' The C-store group has no version switch, so its VS6 score always uses
            ' limit_Var_Range, whatever Version1 holds.
            ReturnArray(3, 1) = Utilities.limit_Var_Range(P3VS4_VAR_SCR_Result())

            ReturnArray(3, 2) = Utilities.limit_Var_Range(P3VS5_VAR_SCR_Result())

            ReturnArray(3, 3) = Utilities.limit_Var_Range(P3VS6_VAR_SCR_Result())

            ReturnArray(3, 4) = Utilities.limit_Var_Range(P3VS7_VAR_SCR_Result()) 'added 2007-01-11
            'CNG
            ProdName = "GNV"

            ' The error message labels the CNG row "GNV". As in the store row, all four columns
            ' use limit_Var_Range.
            ReturnArray(4, 1) = Utilities.limit_Var_Range(P4VS4_VAR_SCR_Result())

            ReturnArray(4, 2) = Utilities.limit_Var_Range(P4VS5_VAR_SCR_Result())

            ReturnArray(4, 3) = Utilities.limit_Var_Range(P4VS6_VAR_SCR_Result())

            ReturnArray(4, 4) = Utilities.limit_Var_Range(P4VS7_VAR_SCR_Result()) 'added 2007-01-11

        Catch ex As Exception

            ' The exception is shown and then rethrown, so no partly filled grid is returned to
            ' the caller.
            MessageBox.Show(ex.ToString(), "Error Calculating Variable Scores :-(...   outl id:" & My_DR_OUTL_TAC("outl_id") & " Product:" & ProdName)
            ' A bare Throw rethrows the same exception with its original stack trace, so callers
            ' see where the score function failed, not this line.
            Throw

        End Try

        ' Reached only when all sixteen cells of rows 1 to 4 have been filled without an
        ' exception.
        Return ReturnArray

    End Function

End Module
