' Loads one run's inputs into module-level variables of LatinAmerica by copying named columns from
' two rows. drVarScr supplies site attributes such as prices, forecourt layout, services, hours
' and traffic. drMKT supplies the VERSION value and market-wide averages, high/low percentages and
' ratios. InitGlobalVars takes no arguments and writes only shared state, so both rows must be set
' before it is called, and any code that reads these variables depends on it having run first.
' VERSION is read first because it decides whether eight store-offer columns are read or zeroed.
Partial Public Module LatinAmerica

#Region " Global Variables "

    'MARKET VARIABLES
    Private Function InitGlobalVars()

        'Fill global vars
        Version1 = drMKT.Item("VERSION")
        ' From here each site value is passed to NZ with 0 as its second argument, and the result
        ' is stored in a variable whose name usually matches the column. No assignment reads
        ' another of these variables, so the order of these lines can change freely. The one
        ' exception is that Version1 must be set before the version test further down.
        CST_MERCH_RATE = NZ(drVarScr.Item("CST_MERCH_RATE"), 0)
        ' Visual Basic identifiers ignore case, so CST_PRICE_Rate is the same variable however
        ' other code spells it. The column string is written in upper case independently of the
        ' variable.
        CST_PRICE_Rate = NZ(drVarScr.Item("CST_PRICE_RATE"), 0)
        PMT_EXACT_CHG_AFT_HRS = NZ(drVarScr.Item("PMT_EXACT_CHG_AFT_HRS"), 0)
        PMT_CRED_CARD_ACCEPTOR = NZ(drVarScr.Item("PMT_CRED_CARD_ACCEPTOR"), 0)
        FORECOURT_LAYOUT = NZ(drVarScr.Item("FORECOURT_LAYOUT"), 0)
        ' The column name differs from the variable name here. Renaming the column in the source
        ' data therefore means changing this string, not the variable.
        GNV_FORECOURT_LAYOUT = NZ(drVarScr.Item("Disposicion_Islas_GNV"), 0)
        QSR_CHAIN1 = NZ(drVarScr.Item("QSR_CHAIN1"), 0)
        QSR_BREAKFAST_SERVED = NZ(drVarScr.Item("QSR_BREAKFAST_SERVED"), 0)
        QSR_LUNCH_SERVED = NZ(drVarScr.Item("QSR_LUNCH_SERVED"), 0)
        QSR_DINNER_SERVED = NZ(drVarScr.Item("QSR_DINNER_SERVED"), 0)
        SERV_TRUCK_OIL_CHG = NZ(drVarScr.Item("SERV_TRUCK_OIL_CHG"), 0)
        SERV_LUNCH_BAR = NZ(drVarScr.Item("SERV_LUNCH_BAR"), 0)
        CST_SEATS = NZ(drVarScr.Item("CST_SEATS"), 0)
        SERV_ATM = NZ(drVarScr.Item("SERV_ATM"), 0)
        SERV_CHECK_CASHING = NZ(drVarScr.Item("SERV_CHECK_CASHING"), 0)
        OUTL_NAME = NZ(drVarScr.Item("OUTL_NAME"), 0)
        CST_PED_RATE = NZ(drVarScr.Item("CST_PED_RATE"), 0)
        CST_DED_PARK_SPACES = NZ(drVarScr.Item("CST_DED_PARK_SPACES"), 0)
        QSR_INSIDE_SEATS = NZ(drVarScr.Item("QSR_INSIDE_SEATS"), 0)
        DSL_BSNS_CREDIT_PCT = NZ(drVarScr.Item("DSL_BSNS_CREDIT_PCT"), 0)
        DSL_SELF_CANOPY_SFP = NZ(drVarScr.Item("DSL_SELF_CANOPY_SFP"), 0)
        DSL_SELF_GRD1_PRICE = NZ(drVarScr.Item("DSL_SELF_GRD1_PRICE"), 0)
        DSL_SELF_GRD1_PRICE_POST = NZ(drVarScr.Item("DSL_SELF_GRD1_PRICE_POST"), 0)
        NORMAL_OIL_CHANGE_BAYS = NZ(drVarScr.Item("NORMAL_OIL_CHANGE_BAYS"), 0)
        WSH_TRUCKS = NZ(drVarScr.Item("WSH_TRUCKS"), 0)
        NO_OF_REGISTERS = NZ(drVarScr.Item("NO_OF_REGISTERS"), 0)
        DSL_SELF_NO_CANOPY_SFP = NZ(drVarScr.Item("DSL_SELF_NO_CANOPY_SFP"), 0)
        DSL_SELF_NOZ = NZ(drVarScr.Item("DSL_SELF_NOZ"), 0)
        GAS_OCT1_SFP = NZ(drVarScr.Item("GAS_OCT1_SFP"), 0)
        QSR_EMPANADAS = NZ(drVarScr.Item("QSR_EMPANADAS"), 0)
        ' QSR_SALES is the site's figure, and the market average for the same measure is read
        ' later as MKT_QSR_SALES_AVG. WSH_VOL and OIL_CHANGE_VOL likewise pair with
        ' MKT_WSH_VOL_AVG and MKT_OIL_CHANGE_AVG.
        QSR_SALES = NZ(drVarScr.Item("QSR_SALES"), 0)
        WSH_VOL = NZ(drVarScr.Item("WSH_VOL"), 0)
        OIL_CHANGE_VOL = NZ(drVarScr.Item("OIL_CHANGE_VOL"), 0)
        SERV_RESTAURANT = NZ(drVarScr.Item("SERV_RESTAURANT"), 0)
        SERV_KIOSK = NZ(drVarScr.Item("SERV_KIOSK"), 0)
        SERV_TIRE_REPAIR = NZ(drVarScr.Item("SERV_TIRE_REPAIR"), 0)
        QSR_SANDWICH = NZ(drVarScr.Item("QSR_SANDWICH"), 0)
        CST_COOLER_DOORS = NZ(drVarScr.Item("CST_COOLER_DOORS"), 0)
        CNG_ADDR1_TRAFF = NZ(drVarScr.Item("CNG_ADDR1_TRAFF"), 0)
        CNG_ADDR2_TRAFF = NZ(drVarScr.Item("CNG_ADDR2_TRAFF"), 0)
        DSL_SELF_GRD2_PRICE = NZ(drVarScr.Item("DSL_SELF_GRD2_PRICE"), 0)
        DSL_SELF_GRD2_PRICE_POST = NZ(drVarScr.Item("DSL_SELF_GRD2_PRICE_POST"), 0)
        DSL_ATTD_GRD1_PRICE = NZ(drVarScr.Item("DSL_ATTD_GRD1_PRICE"), 0)
        SERV_TBA = NZ(drVarScr.Item("SERV_TBA"), 0)
        CREDIT_CARD_BANK = NZ(drVarScr.Item("CREDIT_CARD_BANK"), 0)
        GAS_CREDIT_PCT = NZ(drVarScr.Item("GAS_CREDIT_PCT"), 0)
        GAS_CREDIT_DAYS = NZ(drVarScr.Item("GAS_CREDIT_DAYS"), 0)
        PMT_POST_PAY = NZ(drVarScr.Item("PMT_POST_PAY"), 0)
        PMT_PRE_PAY = NZ(drVarScr.Item("PMT_PRE_PAY"), 0)
        INTERSTATE_CONVENIENCE_RATING = NZ(drVarScr.Item("INTERSTATE_CONVENIENCE_RATING"), 0)
        GAS_SELF_NOZZLES = NZ(drVarScr.Item("GAS_SELF_NOZZLES"), 0)
        GAS_ATTD_CANOPY_FP = NZ(drVarScr.Item("GAS_ATTD_CANOPY_FP"), 0)
        GAS_ATTD_NO_CANOPY_FP = NZ(drVarScr.Item("GAS_ATTD_NO_CANOPY_FP"), 0)
        ' Market-level fields are interleaved with the site fields. These come from drMKT, not
        ' drVarScr, and use the same NZ call with 0. Every variable filled from drMKT except
        ' Version1 carries the MKT_ prefix.
        MKT_CNG_HI_PCT = NZ(drMKT.Item("CNG_HI_PCT"), 0)
        MKT_CNG_LO_PCT = NZ(drMKT.Item("CNG_LO_PCT"), 0)
        BYPASS_LANES = NZ(drVarScr.Item("BYPASS_LANES"), 0)
        LOTFRONT = NZ(drVarScr.Item("LOTFRONT"), 0)
        SITE_LOCATION = NZ(drVarScr.Item("SITE_LOCATION"), 0)
        GAS_ATTD_OCT3_POSTED = NZ(drVarScr.Item("GAS_ATTD_OCT3_POSTED"), 0)
        GAS_SELF_OCT1_POST = NZ(drVarScr.Item("GAS_SELF_OCT1_POST"), 0)
        TYPE_LOCATION = NZ(drVarScr.Item("TYPE_LOCATION"), 0)
        GAS_ATTD_GRD1_PRICE = NZ(drVarScr.Item("GAS_ATTD_GRD1_PRICE"), 0)
        GAS_ATTD_GRD2_PRICE = NZ(drVarScr.Item("GAS_ATTD_GRD2_PRICE"), 0)
        GAS_ATTD_GRD3_PRICE = NZ(drVarScr.Item("GAS_ATTD_GRD3_PRICE"), 0)
        ACCESS_TO_3RD_STREET = NZ(drVarScr.Item("ACCESS_TO_3RD_STREET"), 0)
        ADDRESS1_THRU_LANES = NZ(drVarScr.Item("ADDRESS1_THRU_LANES"), 0)
        MKT_DSL_PRICE_ATTD_GRD1_AVG = NZ(drMKT.Item("DSL_PRICE_ATTD_GRD1_AVG"), 0)
        WSH_FAC_TYPE = NZ(drVarScr.Item("WSH_FAC_TYPE"), 0)

        GAS_SELF_OCT3_POST = NZ(drVarScr.Item("GAS_SELF_OCT3_POST"), 0)
        HOURS_OPEN_MON_FRI = NZ(drVarScr.Item("HOURS_OPEN_MON_FRI"), 0)
        HOURS_OPEN_SAT = NZ(drVarScr.Item("HOURS_OPEN_SAT"), 0)
        HOURS_OPEN_SUN = NZ(drVarScr.Item("HOURS_OPEN_SUN"), 0)
        HOURS_CST_NOT_OFRD = NZ(drVarScr.Item("HOURS_CST_NOT_OFRD"), 0)
        NEAR_FAR_CORNER = NZ(drVarScr.Item("NEAR_FAR_CORNER"), 0)
        LOTDEPTH = NZ(drVarScr.Item("LOTDEPTH"), 0)
        VISIBILITY_RATING = NZ(drVarScr.Item("VISIBILITY_RATING"), 0)
        GNV_APPEARANCE = NZ(drVarScr.Item("GNV_APPEARANCE"), 0)
        Type_Of_Pump = NZ(drVarScr.Item("Type_Of_Pump"), 0)
        APPEARANCE_RATING = NZ(drVarScr.Item("APPEARANCE_RATING"), 0)
        P1_OFFR_ANS = NZ(drVarScr.Item("P1_OFFR_ANS"), 0)
        WSH_CLOTH = NZ(drVarScr.Item("WSH_CLOTH"), 0)
        ACCESS_2_PRIMARY_ST = NZ(drVarScr.Item("ACCESS_2_PRIMARY_ST"), 0)
        MKT_CNG_PRICE_AVG = NZ(drMKT.Item("CNG_PRICE_AVG"), 0)
        ' This average and the _2 and _3 averages below share their numbering with the site's own
        ' CST_PRICE_1 to CST_PRICE_3, read later. Adding a price level therefore means adding both
        ' a drVarScr read and a drMKT read.
        MKT_CST_PRICE_1_AVG = NZ(drMKT.Item("CST_PRICE_1_AVG"), 0)
        CNG_CANOPY_SFP = NZ(drVarScr.Item("CNG_CANOPY_SFP"), 0)
        CNG_NO_CANOPY_SFP = NZ(drVarScr.Item("CNG_NO_CANOPY_SFP"), 0)
        ADDRESS1_TRAFFIC = NZ(drVarScr.Item("ADDRESS1_TRAFFIC"), 0)
        ADDRESS2_TRAFFIC = NZ(drVarScr.Item("ADDRESS2_TRAFFIC"), 0)
        GAS_ATTD_OCT1_POSTED = NZ(drVarScr.Item("GAS_ATTD_OCT1_POSTED"), 0)
        GAS_ATTD_OCT2_POSTED = NZ(drVarScr.Item("GAS_ATTD_OCT2_POSTED"), 0)
        MKT_CST_PRICE_2_AVG = NZ(drMKT.Item("CST_PRICE_2_AVG"), 0)
        MKT_CST_PRICE_3_AVG = NZ(drMKT.Item("CST_PRICE_3_AVG"), 0)
        MKT_CST_SALES_AVG = NZ(drMKT.Item("CST_SALES_AVG"), 0)
        MKT_DSL_ATTD_GRD1_HI_PCT = NZ(drMKT.Item("DSL_ATTD_GRD1_HI_PCT"), 0)
        MKT_DSL_ATTD_GRD1_LO_PCT = NZ(drMKT.Item("DSL_ATTD_GRD1_LO_PCT"), 0)
        MKT_DSL_ATTD_GRD2_HI_PCT = NZ(drMKT.Item("DSL_ATTD_GRD2_HI_PCT"), 0)
        MKT_DSL_ATTD_GRD2_LO_PCT = NZ(drMKT.Item("DSL_ATTD_GRD2_LO_PCT"), 0)
        ADDRESS1_NEAR_TRAFFIC_CONTROL = NZ(drVarScr.Item("ADDRESS1_NEAR_TRAFFIC_CONTROL"), 0)
        DSL_ATTD_GRD1_PRICE_POST = NZ(drVarScr.Item("DSL_ATTD_GRD1_PRICE_POST"), 0)
        GAS_OCT2_SFP = NZ(drVarScr.Item("GAS_OCT2_SFP"), 0)
        GAS_OCT3_SFP = NZ(drVarScr.Item("GAS_OCT3_SFP"), 0)
        WSH_UNDERBODY = NZ(drVarScr.Item("WSH_UNDERBODY"), 0)
        SERV_AUTO_REPAIR_BAYS = NZ(drVarScr.Item("SERV_AUTO_REPAIR_BAYS"), 0)
        QUICK_OIL_CHANGE_BAYS = NZ(drVarScr.Item("QUICK_OIL_CHANGE_BAYS"), 0)
        WSH_WAX = NZ(drVarScr.Item("WSH_WAX"), 0)
        CST_FF_MODULE = NZ(drVarScr.Item("CST_FF_MODULE"), 0)
        CST_HOT_DRINKS = NZ(drVarScr.Item("CST_HOT_DRINKS"), 0)
        CST_WINE_LIQUOR = NZ(drVarScr.Item("CST_WINE_LIQUOR"), 0)


        ' Only rows whose VERSION is 11 or higher are asked for these eight store-offer columns.
        ' For example, with Version1 = 10 the Else branch runs and drVarScr is never queried for
        ' CST_BAKERY or the others, so data of that version need not contain them. With Version1 =
        ' 11, all eight columns are read.
        If Version1 >= 11 Then
            CST_HEALTHY_FOODS = NZ(drVarScr.Item("CST_HEALTHY_FOODS"), 0)
            CST_BAKERY = NZ(drVarScr.Item("CST_BAKERY"), 0)
            CST_FRIED_CHICKEN = NZ(drVarScr.Item("CST_FRIED_CHICKEN"), 0)
            CST_LOTO = NZ(drVarScr.Item("CST_LOTO"), 0)
            CST_BEER = NZ(drVarScr.Item("CST_BEER"), 0)
            CST_CIGARRETES = NZ(drVarScr.Item("CST_CIGARRETES"), 0)
            CST_COFFEE = NZ(drVarScr.Item("CST_COFFEE"), 0)
            CST_PROMOTION_RATE = NZ(drVarScr.Item("CST_PROMOTION_RATE"), 0)
        Else
            ' These variables live at module level and keep their values between calls. Zeroing
            ' them explicitly stops a lower-version market from inheriting store-offer values
            ' loaded by an earlier call whose version was 11 or more.
            CST_HEALTHY_FOODS = 0
            CST_BAKERY = 0
            CST_FRIED_CHICKEN = 0
            CST_LOTO = 0
            CST_BEER = 0
            CST_CIGARRETES = 0
            CST_COFFEE = 0
            CST_PROMOTION_RATE = 0
        End If

        ' Reads resume unconditionally after the version block, so the row for every version has
        ' to carry these columns.
        CST_INSIDE_APPEARANCE = NZ(drVarScr.Item("CST_INSIDE_APPEARANCE"), 0)
        QSR_Drive_Up = NZ(drVarScr.Item("QSR_Drive_Up"), 0)
        WSH_BAYS = NZ(drVarScr.Item("WSH_BAYS"), 0)
        WSH_BY_HAND = NZ(drVarScr.Item("WSH_BY_HAND"), 0)
        WSH_BRUSH = NZ(drVarScr.Item("WSH_BRUSH"), 0)
        QSR_DONUTS = NZ(drVarScr.Item("QSR_DONUTS"), 0)
        QSR_OTHER = NZ(drVarScr.Item("QSR_OTHER"), 0)
        DSL_ATTD_GRD2_PRICE_POST = NZ(drVarScr.Item("DSL_ATTD_GRD2_PRICE_POST"), 0)
        DSL_ATTD_NO_CANOPY_SFP = NZ(drVarScr.Item("DSL_ATTD_NO_CANOPY_SFP"), 0)
        GAS_SELF_GRD2_PRICE = NZ(drVarScr.Item("GAS_SELF_GRD2_PRICE"), 0)
        GAS_SELF_GRD3_PRICE = NZ(drVarScr.Item("GAS_SELF_GRD3_PRICE"), 0)
        CST_STORE_TYPE = NZ(drVarScr.Item("CST_STORE_TYPE"), 0)
        DSL_ACCESS_RATE = NZ(drVarScr.Item("DSL_ACCESS_RATE"), 0)
        ' As with the forecourt layout near the top, this variable is filled from a column whose
        ' name differs from it. The string GNV_Accesibilidad must therefore match the source data
        ' exactly.
        GNV_ACCESS_RATE = NZ(drVarScr.Item("GNV_Accesibilidad"), 0)
        DSL_ADR1_AADT_TRAFF = NZ(drVarScr.Item("DSL_ADR1_AADT_TRAFF"), 0)
        DSL_ADR2_AADT_TRAFF = NZ(drVarScr.Item("DSL_ADR2_AADT_TRAFF"), 0)
        CST_GONDOLAS_SIZE = NZ(drVarScr.Item("CST_GONDOLAS_SIZE"), 0)
        CST_GONDOLAS = NZ(drVarScr.Item("CST_GONDOLAS"), 0)
        ' The P2 to P4 offer answers are read here, while P1's is read earlier. P1_VOL and P2_VOL
        ' near the end have no P3 or P4 counterpart.
        P2_OFFR_ANS = NZ(drVarScr.Item("P2_OFFR_ANS"), 0)
        P3_OFFR_ANS = NZ(drVarScr.Item("P3_OFFR_ANS"), 0)
        P4_OFFR_ANS = NZ(drVarScr.Item("P4_OFFR_ANS"), 0)
        ADDRESS1_BARRIER = NZ(drVarScr.Item("ADDRESS1_BARRIER"), 0)
        ADDRESS2_BARRIER = NZ(drVarScr.Item("ADDRESS2_BARRIER"), 0)
        ADDRESS2_THRU_LANES = NZ(drVarScr.Item("ADDRESS2_THRU_LANES"), 0)
        WSH_BRUSHLESS = NZ(drVarScr.Item("WSH_BRUSHLESS"), 0)
        WSH_DRYER = NZ(drVarScr.Item("WSH_DRYER"), 0)
        ACCESSIBILITY_RATING = NZ(drVarScr.Item("ACCESSIBILITY_RATING"), 0)
        CNG_PRICE = NZ(drVarScr.Item("CNG_PRICE"), 0)
        CNG_PRICE_POST = NZ(drVarScr.Item("CNG_PRICE_POST"), 0)
        CNG_NOZ = NZ(drVarScr.Item("CNG_NOZ"), 0)
        CST_PRICE_1 = NZ(drVarScr.Item("CST_PRICE_1"), 0)
        CST_PRICE_2 = NZ(drVarScr.Item("CST_PRICE_2"), 0)
        CST_PRICE_3 = NZ(drVarScr.Item("CST_PRICE_3"), 0)
        DSL_ATTD_CANOPY_SFP = NZ(drVarScr.Item("DSL_ATTD_CANOPY_SFP"), 0)
        GAS_SELF_OCT2_POST = NZ(drVarScr.Item("GAS_SELF_OCT2_POST"), 0)
        GAS_SELF_GRD1_PRICE = NZ(drVarScr.Item("GAS_SELF_GRD1_PRICE"), 0)
        CST_SELLING_AREA = NZ(drVarScr.Item("CST_SELLING_AREA"), 0)
        DSL_ATTD_GRD2_PRICE = NZ(drVarScr.Item("DSL_ATTD_GRD2_PRICE"), 0)
        GAS_SELF_CANOPY_FP = NZ(drVarScr.Item("GAS_SELF_CANOPY_FP"), 0)
        GAS_SELF_NO_CANOPY_FP = NZ(drVarScr.Item("GAS_SELF_NO_CANOPY_FP"), 0)
        QSR_CHICKEN = NZ(drVarScr.Item("QSR_CHICKEN"), 0)
        QSR_CHAIN2 = NZ(drVarScr.Item("QSR_CHAIN2"), 0)
        ADDRESS2_NEAR_TRAFFIC_CONTROL = NZ(drVarScr.Item("ADDRESS2_NEAR_TRAFFIC_CONTROL"), 0)
        DSL_BSNS_CREDIT_DAYS = NZ(drVarScr.Item("DSL_BSNS_CREDIT_DAYS"), 0)
        HOURS_ATTD_NOT_OFRD = NZ(drVarScr.Item("HOURS_ATTD_NOT_OFRD"), 0)
        QSR_PIZZA = NZ(drVarScr.Item("QSR_PIZZA"), 0)
        QSR_HAMBURGER = NZ(drVarScr.Item("QSR_HAMBURGER"), 0)
        PAYMENT_LOCATION = NZ(drVarScr.Item("PAYMENT_LOCATION"), 0)
        P1_VOL = NZ(drVarScr.Item("P1_VOL"), 0)
        P2_VOL = NZ(drVarScr.Item("P2_VOL"), 0)

        ' From here to the end, market columns are assigned directly without NZ, so each value is
        ' stored exactly as drMKT holds it rather than going through NZ with 0 as above. Moving a
        ' field between these blocks changes how its value is handled.
        MKT_DSL_PRICE_ATTD_GRD2_AVG = drMKT.Item("DSL_PRICE_ATTD_GRD2_AVG")
        MKT_DSL_PRICE_SELF_GRD1_AVG = drMKT.Item("DSL_PRICE_SELF_GRD1_AVG")
        MKT_DSL_PRICE_SELF_GRD2_AVG = drMKT.Item("DSL_PRICE_SELF_GRD2_AVG")
        MKT_DSL_SELF_GRD1_HI_PCT = drMKT.Item("DSL_SELF_GRD1_HI_PCT")
        MKT_DSL_SELF_GRD1_LO_PCT = drMKT.Item("DSL_SELF_GRD1_LO_PCT")
        MKT_DSL_SELF_GRD2_HI_PCT = drMKT.Item("DSL_SELF_GRD2_HI_PCT")
        MKT_DSL_SELF_GRD2_LO_PCT = drMKT.Item("DSL_SELF_GRD2_LO_PCT")
        MKT_GAS_ATTD_GRD1_HI_PCT = drMKT.Item("GAS_ATTD_GRD1_HI_PCT")
        MKT_GAS_ATTD_GRD1_LO_PCT = drMKT.Item("GAS_ATTD_GRD1_LO_PCT")
        MKT_GAS_ATTD_GRD2_HI_PCT = drMKT.Item("GAS_ATTD_GRD2_HI_PCT")
        MKT_GAS_ATTD_GRD2_LO_PCT = drMKT.Item("GAS_ATTD_GRD2_LO_PCT")
        MKT_GAS_ATTD_GRD3_HI_PCT = drMKT.Item("GAS_ATTD_GRD3_HI_PCT")
        MKT_GAS_ATTD_GRD3_LO_PCT = drMKT.Item("GAS_ATTD_GRD3_LO_PCT")
        MKT_GAS_PRICE_ATTD_GRD1_AVG = drMKT.Item("GAS_PRICE_ATTD_GRD1_AVG")
        MKT_GAS_PRICE_ATTD_GRD2_AVG = drMKT.Item("GAS_PRICE_ATTD_GRD2_AVG")
        MKT_GAS_PRICE_ATTD_GRD3_AVG = drMKT.Item("GAS_PRICE_ATTD_GRD3_AVG")
        MKT_GAS_PRICE_SELF_GRD1_AVG = drMKT.Item("GAS_PRICE_SELF_GRD1_AVG")
        MKT_GAS_PRICE_SELF_GRD2_AVG = drMKT.Item("GAS_PRICE_SELF_GRD2_AVG")
        MKT_GAS_PRICE_SELF_GRD3_AVG = drMKT.Item("GAS_PRICE_SELF_GRD3_AVG")
        MKT_GAS_SELF_GRD1_HI_PCT = drMKT.Item("GAS_SELF_GRD1_HI_PCT")
        MKT_GAS_SELF_GRD1_LO_PCT = drMKT.Item("GAS_SELF_GRD1_LO_PCT")
        MKT_GAS_SELF_GRD2_HI_PCT = drMKT.Item("GAS_SELF_GRD2_HI_PCT")
        MKT_GAS_SELF_GRD2_LO_PCT = drMKT.Item("GAS_SELF_GRD2_LO_PCT")
        MKT_GAS_SELF_GRD3_HI_PCT = drMKT.Item("GAS_SELF_GRD3_HI_PCT")
        MKT_GAS_SELF_GRD3_LO_PCT = drMKT.Item("GAS_SELF_GRD3_LO_PCT")
        MKT_OIL_CHANGE_AVG = drMKT.Item("OIL_CHANGE_AVG")
        ' The product ratios cover CNG, two diesel grades and three gasoline grades, matching the
        ' grade counts of the high/low percentage pairs above. The service ratios below split
        ' attended and self service per fuel, with CNG as a single entry.
        MKT_PRODUCT_RATIO_CNG = drMKT.Item("PRODUCT_RATIO_CNG")
        MKT_PRODUCT_RATIO_DSL_GRD1 = drMKT.Item("PRODUCT_RATIO_DSL_GRD1")
        MKT_PRODUCT_RATIO_DSL_GRD2 = drMKT.Item("PRODUCT_RATIO_DSL_GRD2")
        MKT_PRODUCT_RATIO_GAS_GRD1 = drMKT.Item("PRODUCT_RATIO_GAS_GRD1")
        MKT_PRODUCT_RATIO_GAS_GRD2 = drMKT.Item("PRODUCT_RATIO_GAS_GRD2")
        MKT_PRODUCT_RATIO_GAS_GRD3 = drMKT.Item("PRODUCT_RATIO_GAS_GRD3")
        MKT_QSR_SALES_AVG = drMKT.Item("QSR_SALES_AVG")
        MKT_SERVICE_RATIO_ATTD_DSL = drMKT.Item("SERVICE_RATIO_ATTD_DSL")
        MKT_SERVICE_RATIO_ATTD_GAS = drMKT.Item("SERVICE_RATIO_ATTD_GAS")
        MKT_SERVICE_RATIO_CNG = drMKT.Item("SERVICE_RATIO_CNG")
        MKT_SERVICE_RATIO_SELF_DSL = drMKT.Item("SERVICE_RATIO_SELF_DSL")
        MKT_SERVICE_RATIO_SELF_GAS = drMKT.Item("SERVICE_RATIO_SELF_GAS")
        MKT_WASH_PRICE_AVG = drMKT.Item("WASH_PRICE_AVG")
        MKT_WSH_VOL_AVG = drMKT.Item("WSH_VOL_AVG")

        ' This is the only return statement, so the function yields True whenever it completes.
        ' Callers cannot use the result to tell which columns were present or which values were
        ' zero.
        Return True
    End Function

#End Region

End Module
