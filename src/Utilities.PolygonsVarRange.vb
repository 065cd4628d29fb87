' Gathers database helpers and GMap.NET drawing routines that share one pattern: run SQL through
' BD.queryDataTable, then read the resulting DataTable row by row. The polygon routines turn each
' row's coordinate text into a list of PointLatLng values and wrap it in a GMapPolygon. They add
' each polygon to the shared polygons overlay and refresh the passed map control once all rows are
' done. Polygons already in that overlay are never removed, so each call adds to what was drawn
' before. Small helpers cover date text, vertex averaging, score clamping and text markers.
Option Explicit On

Imports MySql.Data.MySqlClient
Imports Syncfusion.Windows.Forms.Grid
Imports System.Runtime.InteropServices


Imports System.Security.Cryptography
Imports GMap.NET.Internals

Imports System.Data
Imports System.Xml.Linq
Imports GoogleDirections
Imports Newtonsoft.Json
Imports Syncfusion.GridExcelConverter
Imports System.Math
Imports System.Security.Permissions

Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail

Imports Syncfusion.XlsIO
Imports Syncfusion.Drawing

Imports GMap.NET.MapProviders
Imports GMap.NET
Imports System.Net.Sockets

Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing.Drawing2D
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Globalization.CultureInfo

Partial Public Module Utilities

#Region "API sson" 

    Public Sub queries()
        dim sql_str as String

         ' The insert column list and the select column list are paired purely by position.
         ' OUTL_ID feeds EDS_ID, ADDRESS_PRIMARY feeds CALLE_PRINCIPAL, ADDRESS_SECONDARY feeds
         ' CALLE_SECUNDARIA and COMMENTS feeds Comentarios. Any column added to or removed from
         ' one list must change at the same place in the other.
         sql_str="insert into EDS(`EDS_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`,`CALLE_PRINCIPAL`,`CALLE_SECUNDARIA`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`,`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`, `ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`,`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`,`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`, `CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`,`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`, `DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`,`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`,`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`,`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`,`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`,`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`,`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`,`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME` ,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`,`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`,`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`,`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`,`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`,`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`,`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`,`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`Comentarios`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`,`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF`) select `OUTL_ID`,`EDS_ID_OLD`,`ACCESS_2_PRIMARY_ST`,`ACCESS_TO_3RD_STREET`,`ACCESSIBILITY_RATING`,`ADDRESS_PRIMARY`,`ADDRESS_SECONDARY`,`ADDRESS1_BARRIER`,`ADDRESS1_NEAR_TRAFFIC_CONTROL`,`ADDRESS1_THRU_LANES`,`ADDRESS1_TRAFFIC`,`ADDRESS2_BARRIER`,`ADDRESS2_NEAR_TRAFFIC_CONTROL`,`ADDRESS2_THRU_LANES`,`ADDRESS2_TRAFFIC`,`APPEARANCE_RATING`,`BYPASS_LANES`,`CNG_ADDR1_TRAFF`,`CNG_ADDR2_TRAFF`,`CNG_CANOPY_SFP`,`CNG_NO_CANOPY_SFP`,`CNG_NOZ`,`CNG_PRICE`,`CNG_PRICE_POST`,`CNG_PUMPS`,`CNG_ACCESS_RATE`,`CNG_LAYOUT`,`CNG_BSNS_CREDIT_DAYS`,`CNG_CREDIT_PCT`,`CREDIT_CARD_BANK`,`CST_COOLER_DOORS`,`CST_DED_PARK_SPACES`,`CST_FF_MODULE`,`CST_GONDOLAS`,`CST_GONDOLAS_SIZE`,`CST_HOT_DRINKS`,`CST_INSIDE_APPEARANCE`,`CST_PED_RATE`,`CST_PRICE_1`,`CST_PRICE_2`,`CST_PRICE_3`,`CST_SEATS`,`CST_SELLING_AREA`,`CST_STORE_TYPE`,`CST_WINE_LIQUOR`,`DSL_ACCESS_RATE`,`DSL_ADR1_AADT_TRAFF`,`DSL_ADR2_AADT_TRAFF`,`DSL_ATTD_CANOPY_SFP`,`DSL_ATTD_GRD1_PRICE`,`DSL_ATTD_GRD1_PRICE_POST`,`DSL_ATTD_GRD2_PRICE`,`DSL_ATTD_GRD2_PRICE_POST`,`DSL_ATTD_NO_CANOPY_SFP`,`DSL_ATTD_NOZ`,`DSL_ATTD_PUMPS`,`DSL_BSNS_CREDIT_DAYS`,`DSL_BSNS_CREDIT_PCT`,`DSL_GRD1_SFP`,`DSL_GRD2_SFP`,`DSL_SELF_CANOPY_SFP`,`DSL_SELF_GRD1_PRICE`,`DSL_SELF_GRD1_PRICE_POST`,`DSL_SELF_GRD2_PRICE`,`DSL_SELF_GRD2_PRICE_POST`,`DSL_SELF_NO_CANOPY_SFP`,`DSL_SELF_NOZ`,`DSL_SELF_PUMPS`,`ELECTRONIC_PUMPS`,`FORECOURT_LAYOUT`,`GAS_ALC_POST_DATED_CHECKS_DAYS`,`GAS_ALC_POST_DATED_CHECKS_PCT`,`GAS_ATTD_CANOPY_FP`,`GAS_ATTD_GRD1_PRICE`,`GAS_ATTD_GRD2_PRICE`,`GAS_ATTD_GRD3_PRICE`,`GAS_ATTD_NO_CANOPY_FP`,`GAS_ATTD_NOZZLES`,`GAS_ATTD_OCT1_POSTED`,`GAS_ATTD_OCT2_POSTED`,`GAS_ATTD_OCT3_POSTED`,`GAS_ATTD_PUMPS`,`GAS_CREDIT_DAYS`,`GAS_CREDIT_PCT`,`GAS_OCT1_SFP`,`GAS_OCT2_SFP`,`GAS_OCT3_SFP`,`GAS_SELF_CANOPY_FP`,`GAS_SELF_GRD1_PRICE`,`GAS_SELF_GRD2_PRICE`,`GAS_SELF_GRD3_PRICE`,`GAS_SELF_NO_CANOPY_FP`,`GAS_SELF_NOZZLES`,`GAS_SELF_OCT1_POST`,`GAS_SELF_OCT2_POST`,`GAS_SELF_OCT3_POST`,`GAS_SELF_PUMPS`,`HOURS_ATTD_NOT_OFRD`,`HOURS_CST_NOT_OFRD`,`HOURS_OPEN_MON_FRI`,`HOURS_OPEN_SAT`,`HOURS_OPEN_SUN`,`HYPERMARKET_TYPE`,`INTERSTATE_AWARENESS_RATING`,`INTERSTATE_CONVENIENCE_RATING`,`ISL_GRP_NUM`,`LATY_NUM`,`LONX_NUM`,`LOTDEPTH`,`LOTFRONT`,`MECHANICAL_PUMPS`,`MULTI_HOSE_MPD`,`NEAR_FAR_CORNER`,`NO_OF_REGISTERS`,`NORMAL_OIL_CHANGE_BAYS`,`OIL_CHANGE_VOL`,`OUTL_NAME`,`P1_BR_NAME`,`P1_OFFR_ANS`,`P1_OVRD_A_SCR`,`P1_VOL`,`P2_BR_NAME`,`P2_OFFR_ANS`,`P2_VOL`,`P3_BR_NAME`,`P3_OFFR_ANS`,`P3_OVRD_A_SCR`,`P3_VOL`,`P4_BR_NAME`,`P4_OFFR_ANS`,`P4_OVRD_A_SCR`,`P4_OVRD_B_SCR_B1_NUM`,`P4_VOL`,`P4VS3_OVRD_VAR_SCR`,`P5_BR_NAME`,`P5_OFFR_ANS`,`P5_OVRD_A_SCR`,`P5_OVRD_B_SCR_B1_NUM`,`P5_VOL`,`P5VS3_OVRD_VAR_SCR`,`PAYMENT_LOCATION`,`PMT_CRED_CARD_ACCEPTOR`,`PMT_EXACT_CHG_AFT_HRS`,`PMT_POST_PAY`,`PMT_PRE_PAY`,`QSR_BREAKFAST_SERVED`,`QSR_CHAIN1`,`QSR_CHAIN2`,`QSR_CHICKEN`,`QSR_DINNER_SERVED`,`QSR_DONUTS`,`QSR_Drive_Up`,`QSR_EMPANADAS`,`QSR_HAMBURGER`,`QSR_INSIDE_SEATS`,`QSR_LUNCH_SERVED`,`QSR_OTHER`,`QSR_PIZZA`,`QSR_SALES`,`QSR_SANDWICH`,`QUICK_OIL_CHANGE_BAYS`,`SERV_ATM`,`SERV_AUTO_REPAIR_BAYS`,`SERV_CHECK_CASHING`,`SERV_KIOSK`,`SERV_LUNCH_BAR`,`SERV_OTHER`,`SERV_RESTAURANT`,`SERV_TBA`,`SERV_TIRE_REPAIR`,`SERV_TRUCK_OIL_CHG`,`SITE_LOCATION`,`SITE_LOCATION_DIRECTION`,`SRVY_DATE`,`STRAT_LK`,`SUB_MKTS_NUM`,`SUBURB`,`TAC_TYPE`,`TYPE_LOCATION`,`TYPE_OF_OPERATION`,`VISIBILITY_RATING`,`WSH_BAYS`,`WSH_BRUSH`,`WSH_BRUSHLESS`,`WSH_BY_HAND`,`WSH_CLOTH`,`WSH_DRYER`,`WSH_FAC_TYPE`,`WSH_TRUCKS`,`WSH_UNDERBODY`,`WSH_VOL`,`WSH_WAX`,`N_TCounts`,`N_TCounts_Final`,`TERRITORY_ID`,`TC_TERR`,`COMMENTS`,`REGION`,`CITY`,`GNV_Accesibilidad`,`GNV_CREDITO_DIAS`,`GNV_CREDITO_PERCENT`,`P1_O_OVRD`,`P2_O_OVRD`,`P3_O_OVRD`,`P4_O_OVRD`,`P1_A_OVRD`,`P2_A_OVRD`,`P3_A_OVRD`,`P4_A_OVRD`,`P1_GM_OVRD`,`P2_GM_OVRD`,`P3_GM_OVRD`,`P4_GM_OVRD`,`Disposicion_Islas_GNV`,`ADDRESS`,`Area_Venta`,`GAS_VOL_CONF`,`DSL_VOL_CONF`,`T_C_VOL_CONF` from OUTL"


    End Sub

    ''' <summary>
    ''' Assemble fecha vars:
    ''' </summary>
    Public Function AssembleDate(ByVal fecha As Date) As String

        ' Month and day are not zero-padded, so month 3 and day 5 produce "-3-5" rather than
        ' "-03-05". Code that compares these strings as text will not sort them in date order.
        Return fecha.Year & "-" & fecha.Month & "-" & fecha.Day

    End Function
    ''' <summary>
    ''' Returns the largest OUTL_ID in OUTL, or 0 when the table is empty. MAX over no rows still
    ''' gives one row, but its value is DBNull, which the check below catches.
    ''' </summary>
    Function Get_TopOUTL() As Integer
        Dim Top_OUTL As New DataTable
        Get_TopOUTL = 0
        Top_OUTL = BD.queryDataTable("SELECT Max(OUTL.OUTL_ID) AS MaxOfOUTL_ID FROM OUTL;")
        If Top_OUTL.Rows.Count > 0 AndAlso Not IsDBNull(Top_OUTL.Rows(0).Item(0)) Then
            ' The object from the row is converted to Integer on assignment, so a MAX value
            ' outside the Integer range would throw here.
            Get_TopOUTL = Top_OUTL.Rows(0).Item(0)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns True only when exactly one OUTL row has this id. A count of 0 gives False. If the
    ''' query throws, a message box appears and the function still returns its initial False.
    ''' </summary>
    Function Does_OUTL_ID_exist(ByVal EDSNum As Integer, ByVal cnnStr As String) As Boolean


        Does_OUTL_ID_exist = False
        Dim STB_ID As New DataTable

        Try
            ' EDSNum is an Integer, so the text joined into the SQL is only a number.
            STB_ID = BD.queryDataTable("Select  count(*) from OUTL Where OUTL_ID=" & EDSNum & ";")
            If STB_ID.Rows(0).Item(0) = 1 Then
                Does_OUTL_ID_exist = True
            Else
                Does_OUTL_ID_exist = False
            End If

        Catch ex As Exception
            MsgBox("Error in Does OUTL Exist routine: " & vbNewLine & ex.Message)
        End Try

    End Function
#End Region

#Region "GMAP FUNCTIONS"

    ''' <summary>
    ''' Sequential layout keeps the fields in memory in the order declared here. Reordering or
    ''' inserting fields changes the layout passed to native code.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Public Structure NETRESOURCE
        Public dwScope As Integer
        Public dwType As Integer
        Public dwDisplayType As Integer
        Public dwUsage As Integer
        Public lpLocalName As String
        Public lpRemoteName As String
        Public lpComment As String
        Public lpProvider As String
    End Structure

#End Region


#Region "GMAPS"


    ''' <summary>
    ''' Each member's value is set explicitly, so reordering the members does not change their
    ''' numbers.
    ''' </summary>
    Public Enum AppID As Integer
        Analyzer = 1
        Planner = 2
        Optimizer = 3
        Survey = 4
    End Enum


    ''' <summary>
    ''' Given a list of GMap Points, return an average point of all the points
    ''' </summary>
    Function CalculateCenterOfPolygon(ByVal polyPoints As List(Of PointLatLng)) As PointLatLng
        ' The result is the plain average of the vertices, not the area centroid. For example,
        ' (0,0), (0,2) and (2,0) give (0.667, 0.667). If a closed ring repeats its first point at
        ' the end, that point is counted twice and pulls the average toward it.
        CalculateCenterOfPolygon = Nothing
        Dim total As Integer = 0
        Dim xSum As Double = 0
        Dim ySum As Double = 0
        Dim ppoint As GMap.NET.PointLatLng
        For Each ppoint In polyPoints
            total += 1
            xSum += ppoint.Lat
            ySum += ppoint.Lng
        Next ppoint
        ' With an empty list, total stays 0 and 0/0 in Double gives NaN, so both coordinates come
        ' back NaN instead of an error.
        xSum /= total
        ySum /= total

        With CalculateCenterOfPolygon
            .Lat = xSum
            .Lng = ySum
        End With
    End Function
    ''' <summary>
    ''' Limit var range for GNV poligons
    ''' </summary>
    Public Function limit_Var_Range(ByRef score As Double) As Object

        ' The value is clamped to 10..599. Because score is ByRef, the caller's variable changes
        ' too: 5 becomes 10, 700 becomes 599, and 10 and 599 are kept. The result is returned
        ' boxed as Object.
        If score < 10 Then
            score = 10
        ElseIf score > 599 Then
            score = 599
        End If
        Return score
    End Function
    ''' <summary>
    ''' Limit var price range for GNV poligons
    ''' </summary>
    Public Function limit_Price_Var_Range(ByRef score As Double) As Object

        ' Same clamping as limit_Var_Range, but with a lower bound of 20, so 15 becomes 20 and 700
        ' becomes 599. The caller's variable is also overwritten.
        If score < 20 Then
            score = 20
        ElseIf score > 599 Then
            score = 599
        End If
        Return score
    End Function

    ''' <summary>
    '''  DRAW POLYGONS FROM DMD TABLE
    ''' </summary>
    Public Sub Draw_DMD_Polies(ByVal _BCGMAP As GMapControl)

        ' Each joined row becomes one polygon. A DMD_ID with several D_POLYGONS rows therefore
        ' yields several polygons sharing the same Name and Tag.
        Dim tablePolie = BD.queryDataTable("Select * From D inner Join D_POLYGONS on D.DMD_ID=D_POLYGONS.DMD_ID ;")

        If tablePolie.Rows.Count = 0 Then
            ' An empty result only shows a message; the loop runs zero times and the map is still
            ' refreshed.
            MsgBox("Table D_POLYGONS is empty...")
        End If

        For X As Integer = 0 To tablePolie.Rows.Count - 1

            Dim colorPoly As Color
            Dim incValue = NZ(tablePolie.Rows(X).Item("MED_HH_INC_AMT"), 0)


            ' Income bands are under 3 gray, 3 up to 6 blue, 6 up to 9 yellow, 9 to 11 orange and
            ' over 11 red. A value between two bands goes to the lower band.
            If incValue < 3 Then colorPoly = Color.Gray _
                Else If (incValue >= 3 AndAlso incValue < 6) Then colorPoly = Color.Blue _
                Else If (incValue >= 6 AndAlso incValue < 9) Then colorPoly = Color.Yellow _
                Else If (incValue >= 9 AndAlso incValue <= 11) Then colorPoly = Color.Orange _
                Else If incValue > 11 Then colorPoly = Color.Red

            ' HatchBrush takes the foreground first, so the 30% black pattern is drawn over the
            ' band colour as background.
            Dim myBrush As HatchBrush = New HatchBrush(HatchStyle.Percent30, Color.Black, colorPoly)


            Dim p_list As New List(Of PointLatLng)
            ' COORDS holds points in latitude-then-longitude order, with a space inside each point
            ' and the separator between points. For example, "10.5 -66.9, 10.6 -66.8" yields two
            ' points.
            Dim coords() As Object = tablePolie.Rows(X).Item("COORDS").Trim().split(", ")

            Try

                ' If a point fails to parse, the error is shown and the row's polygon is not drawn.
                ' Double.Parse uses the current culture's decimal separator.
                For z As Integer = 0 To coords.Length - 1
                    ' Only the ends of each point are trimmed. Two spaces between the numbers
                    ' leave an empty piece that Double.Parse rejects, which drops the whole row.
                    Dim p As String() = coords(z).trim().split(" ")
                    p_list.Add(New PointLatLng(Double.Parse(p(0)), Double.Parse(p(1))))
                Next z

            Catch ex As Exception
                MsgBox("Error in Draw_DMD_Polies routine: " & vbNewLine & ex.Message)
                ' Continue For discards the partly filled p_list, so a row with one bad point
                ' draws nothing at all.
                Continue For
            End Try

            Dim poly = New GMap.NET.WindowsForms.GMapPolygon(p_list, "polygon")
            ' Name carries the id and text together for display, while Tag keeps the bare DMD_ID
            ' value.
            poly.Name = tablePolie.Rows(X).Item("DMD_ID") & " -- " & tablePolie.Rows(X).Item("DMD_TXT")
            poly.Stroke = New Pen(Color.Black, 5.0F)
            poly.Fill = myBrush
            poly.Tag = tablePolie.Rows(X).Item("DMD_ID")
            ' Hit testing lets the polygon receive mouse events from the map control.
            poly.IsHitTestVisible = True
            ' Nothing is cleared from the shared overlay first, so calling this twice adds a
            ' second copy of every polygon.
            polygons.Polygons.Add(poly)

        Next

        _BCGMAP.Refresh()

    End Sub
    ''' <summary>
    '''  Draw GNV poligons
    ''' </summary>
    Public Sub Draw_Polies(ByVal _BCGMAP As GMapControl, ByVal TableName As String, ByVal VarName As String, Optional ByVal _Label As String = "")

        ' TableName is joined straight into the SQL, so it must be a valid table name. VarName
        ' chooses the column that holds the coordinate text.
        Dim tablePolie = BD.queryDataTable("Select * From " & TableName & "  ;")

        If tablePolie.Rows.Count = 0 Then
            MsgBox("Table  is empty...")
        End If

        For X As Integer = 0 To tablePolie.Rows.Count - 1

            Dim p_list As New List(Of PointLatLng)
            ' Points here are separated by the given separator and read as longitude then
            ' latitude. That is the reverse of Draw_DMD_Polies.
            Dim coords() As Object = tablePolie.Rows(X).Item(VarName).Trim().split("; ")


            Try

                For z As Integer = 0 To coords.Length - 1
                    Dim p As String() = coords(z).trim().split(" ")
                    ' p(1) becomes latitude and p(0) longitude, so "-66.9 10.5" gives Lat 10.5,
                    ' Lng -66.9. Swapping these indexes would mirror every polygon across the
                    ' diagonal.
                    p_list.Add(New PointLatLng(Double.Parse(p(1)), Double.Parse(p(0))))
                Next z

            Catch ex As Exception
                MsgBox("Error in Draw_Polies routine: " & vbNewLine & ex.Message)
                Continue For
            End Try

            Dim poly = New GMap.NET.WindowsForms.GMapPolygon(p_list, "polygon")

            ' _Label names the column whose value becomes the polygon name.
            poly.Name = tablePolie.Rows(X).Item(_Label)
            poly.Stroke = New Pen(Color.Black, 5.0F)
            ' An alpha of 30 out of 255 makes a faint red fill, so map tiles stay visible beneath
            ' the polygon.
            poly.Fill = New SolidBrush(Color.FromArgb(30, Color.Red))
            ' Every polygon drawn here gets the same fixed Tag. That separates them in the shared
            ' overlay from DMD polygons, which are tagged by their id.
            poly.Tag = "TEMP_POLY"
            poly.IsHitTestVisible = True


            polygons.Polygons.Add(poly)

        Next

        _BCGMAP.Refresh()

    End Sub
    ''' <summary>
    ''' GMAP MARKERS
    ''' </summary>
    Function TextIcon(ByVal my_gmap As GMap.NET.WindowsForms.GMapControl, ByVal _mypoint As GMap.NET.PointLatLng, ByVal _Mytext As String) As GMarkerCross


        ' The tooltip mode is set to Always, so the text shows without hovering. The marker is
        ' only returned; the caller must add it to an overlay before it appears.
        Dim X = New GMap.NET.WindowsForms.Markers.GMarkerCross(_mypoint) _
            With {.ToolTipText = _Mytext, .IsVisible = True, .ToolTipMode = MarkerTooltipMode.Always}
        
        ' A transparent pen hides the cross itself, leaving only the tooltip text visible at the
        ' point.
        X.Pen = New Pen(Color.Transparent, 10)

        ' A zero offset places the tooltip box right at the marker's position.
        X.ToolTip.Offset = New Point(0, 0)
        X.ToolTip.Fill = New SolidBrush(Color.FromArgb(255, Color.Azure))
        X.ToolTip.Stroke = New Pen(Color.Red)
        X.ToolTip.Font = New System.Drawing.Font(FontFamily.GenericMonospace, 10)
        X.ToolTip.Foreground = New SolidBrush(Color.Red)

        Return X

    End Function
#End Region


End Module
