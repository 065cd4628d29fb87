' Draws outlets as map markers with labelled squares, and derives four breakpoint values for a
' chosen score column. Visualize_Markers loads outlet rows into the shared dt_OUTL and rebuilds
' the autocomplete table and outlet combo from them. It then adds a marker to Outlet_Overlay for
' each row with a latitude, and outside survey mode a square through Outlet_Square_Theme.
' Create_DORVANEX_RANGO reads outlet and VVSR_TAC data for tactic 0 and returns its breakpoints,
' usually also copying them into the shared DORVANEX_RANGO. Both rely on module state such as
' Active_Product, Model and app_for_JPsurvey being set beforehand.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports Newtonsoft.Json
Imports System.Security
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.GridExcelConverter
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab

Partial Public Module Utilities

#Region "VISUALIZE MARKERS ON MAP"
    ''' <summary>
    ''' tbAutoComplete is emptied and given new columns, so it must be an existing table. act_prod
    ''' must match a P&lt;n&gt;_BR_NAME column of the chosen query: 1 or 2 for JPCST, 1 to 4
    ''' otherwise, and only 1 in survey mode.
    ''' </summary>
    Public Sub Visualize_Markers(act_prod As Integer, ByRef tbAutoComplete As DataTable, ByRef cboOutlets As ToolStripComboBox,
                                 ImageList1 As ImageList, Optional Get_OUTL_Select As String = "", Optional TacID As Integer = 0)
        Dim cell As DataColumn
        Dim myView As DataView
        Dim i As Integer
        Dim myInforme As String
        Dim sqlString As String
        Dim tip As Integer

        Active_TACTIC_ID = TacID

        ' Clearing the old rows and both overlays keeps markers from piling up across calls, and
        ' restarts marker positions at zero, which the loop relies on.
        If Not dt_OUTL Is Nothing Then
            dt_OUTL.Rows.Clear()
        End If
        If Outlet_Overlay.Markers.Count > 0 Then
            Outlet_Overlay.Markers.Clear()
        End If
        If objectsSquare.Markers.Count > 0 Then
            objectsSquare.Markers.Clear()
        End If

        OUTL_FILTER = My.Settings.OUTL_FILTER

        If app_for_JPsurvey Then

            ' Survey mode reads only OUTL and its first brand and volume columns, so TAC_TYPE
            ' falls back to its default and no squares are drawn.
            dt_OUTL = BD.queryDataTable(
                 "Select outl_id, Concat(OUTL.outl_id,' / ',OUTL.outl_name) as Name,  outl_name, p1_br_name,TYPE_OF_OPERATION,p1_offr_ans,p1_vol, laty_num ,lonx_num From OUTL Order by outl_id;")
        Else

            If Model = "JPCST" Then

                ' The UNION takes each outlet from OUTL with tac_id 0 when it has no OUTL_TAC row
                ' for this tactic, and otherwise from its OUTL_TAC copy. The LEFT JOIN then adds
                ' the VVSR_TAC scores for this tactic and product, which stay null where no row
                ' exists.
                sqlString = "Select OUTL_ALL.* , VVSR_TAC.TACTIC_ID,Ref_Prod,BR_Name,Tac_Type,Survey_Vol,Mass_0,DMD_SCR,TRAFFIC_SCR,Fac_SCR,MERCH_SCR,PRICE_SCR,AREA_SCR,Oper_SCR,BA_SCR,BC_SCR,LOC_Vol,FL_VOL,BRD_VOL,OPER_VOL,PRICE_VOL,CALC_VOL ,CALC_AFT_CIERRE, diff  From " &
                    " ( Select outl_id, Concat(OUTL.outl_id,' / ',OUTL.outl_name) as Name, outl_name,p1_br_name,   p2_br_name,  type_of_operation,  P1_VOL, P2_VOL,  0 As tac_id, laty_num , lonx_num " &
                    " from OUTL where outl_id Not In (Select outl_id From OUTL_TAC Where TACTIC_ID= " & TacID & " )                 UNION Select outl_id,Concat(OUTL_TAC.outl_id,' / ',OUTL_TAC.outl_name) as Name, outl_name,p1_br_name,   p2_br_name,   type_of_operation, P1_VOL, P2_VOL,  TACTIC_ID, laty_num, lonx_num " &
                    " From(OUTL_TAC)  Where TACTIC_ID= " & TacID & ")  As OUTL_ALL LEFT JOIN VVSR_TAC ON OUTL_ALL.OUTL_ID=VVSR_TAC.OUTL_ID   and VVSR_TAC.TACTIC_ID=" & TacID &
                    " And VVSR_TAC.REF_PROD=" & act_prod & " Order by OUTL_ALL.OUTL_ID;"

            Else

                ' Same shape as the JPCST query, with CLIENT_ID, JEFE_ZONA_ID and the third and
                ' fourth brand and volume columns added.
                sqlString = "Select OUTL_ALL.* , VVSR_TAC.TACTIC_ID,Ref_Prod,BR_Name,Tac_Type,Survey_Vol,Mass_0,DMD_SCR,TRAFFIC_SCR,Fac_SCR,MERCH_SCR,PRICE_SCR,AREA_SCR,Oper_SCR,BA_SCR,BC_SCR,LOC_Vol,FL_VOL,BRD_VOL,OPER_VOL,PRICE_VOL,CALC_VOL ,CALC_AFT_CIERRE, diff  From " &
                    " ( Select outl_id, Concat(OUTL.outl_id,' / ',OUTL.outl_name) as Name, outl_name,p1_br_name, CLIENT_ID,  p2_br_name,p3_br_name,p4_br_name, JEFE_ZONA_ID, type_of_operation,  P1_VOL, P2_VOL, P3_VOL, P4_VOL,  0 as tac_id, laty_num , lonx_num " &
                    " from OUTL where outl_id not in (select outl_id From OUTL_TAC Where TACTIC_ID= " & TacID & " )                 UNION Select outl_id,Concat(OUTL_TAC.outl_id,' / ',OUTL_TAC.outl_name) as Name, outl_name,p1_br_name, CLIENT_ID,  p2_br_name, p3_br_name, p4_br_name, JEFE_ZONA_ID, type_of_operation, P1_VOL, P2_VOL, P3_VOL, P4_VOL, TACTIC_ID, laty_num, lonx_num " &
                    " From(OUTL_TAC)  Where TACTIC_ID= " & TacID & ")  As OUTL_ALL LEFT JOIN VVSR_TAC ON OUTL_ALL.OUTL_ID=VVSR_TAC.OUTL_ID   and VVSR_TAC.TACTIC_ID=" & TacID &
                    " And VVSR_TAC.REF_PROD=" & act_prod & " Order by OUTL_ALL.OUTL_ID;"

            End If

            dt_OUTL = BD.queryDataTable(sqlString)
        End If

        If Not tbAutoComplete Is Nothing Then
            tbAutoComplete.Clear()
            tbAutoComplete.Columns.Clear()
        End If

        ' Column 0 holds the search text and column 1 the brand shown with it.
        cell = New DataColumn
        cell.DataType = System.Type.GetType("System.String")
        cell.ColumnName = "word"
        tbAutoComplete.Columns.Add(cell)

        cell = Nothing

        cell = New DataColumn
        cell.DataType = System.Type.GetType("System.String")
        cell.ColumnName = "brand"
        tbAutoComplete.Columns.Add(cell)

        myView = New DataView(dt_OUTL)
        myView.Sort = "OUTL_ID asc"

        FillStripComboBox(cboOutlets, dt_OUTL, False, "")

        i = 0
        myInforme = "..."

        ' Every row feeds the autocomplete table, but only rows with a latitude are drawn.
        For Each row As DataRow In dt_OUTL.Rows

            Dim newRow As DataRow = tbAutoComplete.NewRow

            ' Gives text such as "123 / Name"; a null name gives "123 / ".
            newRow(0) = (row("OUTL_ID") & " / " & NZ(row("OUTL_NAME"), "")).ToString
            newRow(1) = NZ(row("P" & act_prod & "_BR_Name"), "").ToString

            tbAutoComplete.Rows.Add(newRow)


            ' Skipped rows do not advance i, so i always equals the number of markers already
            ' added.
            If Not IsDBNull(row("laty_num")) Then

                Dim m As Double

                Dim tooltip1 As GMapRoundedToolTip
                Dim marker As GMapMarker
                Dim colorSqr As Color
                Dim bordeSqr As Boolean
                Dim cnt As Integer
                Dim myLetra As String

                Dim cod As String
                Dim AV_V As Integer

                Dim ss As String

                ' Types 6 and 7 use fixed labels, and any other type, null included, uses the
                ' first brand name. The label goes to Key_Num together with Active_Product to pick
                ' the ImageList icon.
                Select Case NZ(row("TYPE_OF_OPERATION"), 0)

                    Case 6
                        ss = "UNDER CONSTRUCTION"
                    Case 7
                        ss = "NOT INCLUDED"
                    Case Else
                        ss = NZ(row("p1_br_name"), "")

                End Select

                marker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(row("laty_num"), row("lonx_num")), ImageList1.Images(Key_Num(ss, Active_Product)), True)

                Outlet_Overlay.Markers.Add(marker)
                ' The overlay was cleared and i counts only drawn rows, so index i is the marker
                ' just added. Example: if only the first and third rows have coordinates, their
                ' markers sit at indexes 0 and 1.
                Dim marker1 As GMapMarker = Outlet_Overlay.Markers(i)

                ' Names are upper-cased first, so the pattern match ignores case.
                If row("P1_BR_NAME").ToString.ToUpper Like "*PUMA*" Then
                    marker1.Size = New Drawing.Size(20, 22)
                ElseIf row("P1_BR_NAME").ToString.ToUpper Like "*TERPEL*" Then
                    marker1.Size = New Drawing.Size(19, 21)
                Else
                    marker1.Size = New Drawing.Size(19, 19)
                End If

                marker1.IsVisible = True
                ' Packs kind, outlet id and marker index, e.g. "OUTLET|123|0".
                marker1.Tag = "OUTLET|" & row("OUTL_ID") & "|" & i.ToString
                marker1.ToolTip = New GMapRoundedToolTip(marker)
                marker1.ToolTipMode = MarkerTooltipMode.OnMouseOver
                marker1.ToolTipText = row("OUTL_Name") & vbNewLine & row("OUTL_ID")

                marker1 = Nothing


                'CREATE SQUARE PER OUTLET
                colorSqr = Color.Red
                bordeSqr = False

                ' Uses Active_Product rather than act_prod; a null volume reads as 0.
                cnt = NZ(row("P" & Active_Product & "_VOL"), 0)
                myLetra = ""

                ' TAC_TYPE exists only when the VVSR_TAC columns were selected; without it, or
                ' when it is null, the gray "B: " default applies.
                Select Case If(row.Table.Columns.Contains("TAC_TYPE"), NZ(row("TAC_TYPE"), 0), 0)
                    Case 1
                        myLetra = "A: "
                        colorSqr = Color.Blue
                    Case 2
                        myLetra = "NB: "
                        colorSqr = Color.Green
                    Case 3
                        myLetra = "C: "
                        colorSqr = Color.Red
                    Case Else
                        myLetra = "B: "
                        colorSqr = Color.Gray
                End Select

                ' No positive volume always means red, whatever the tactic type.
                If cnt <= 0 Then
                    colorSqr = Color.Red
                End If

                'CREATE SQUARE PER OUTLET

                If app_for_JPsurvey Then

                Else
                    ' The value text joins CALC_AFT_CIERRE and Diff with thousands separators.
                    ' Example: 12345 and 0 give "12,345/", because ###,### prints nothing for
                    ' zero.
                    Outlet_Square_Theme(New PointLatLng(row("laty_num"), row("lonx_num")), "", colorSqr, myLetra &
                                            NZ(row("OUTL_ID"), 0) & "/" & NZ(row("OUTL_NAME"), ""), Format(NZ(row("CALC_AFT_CIERRE"), 0), "###,###") & "/" & Format(NZ(row("Diff"), 0), "###,###"),
                                            23, NZ(row("Diff"), 0))

                End If

                i += 1
            Else
                GoTo SKIP
            End If

SKIP:
        Next

    End Sub
    ''' <summary>
    ''' Element 0 is always 0. Elements 1 to 4 come from the distinct positive values of lblVar,
    ''' highest first, so rango(1) holds the largest breakpoint.
    ''' </summary>
    Function Create_DORVANEX_RANGO(lblVar As String) As Integer()
        Dim rango(4) As Integer
        ReDim rango(4)

        ' Qualified with VVSR_TAC because OUTL also carries a TYPE_OF_OPERATION column.
        If lblVar.ToUpper = "TYPE_OF_OPERATION" Then
            lblVar = "VVSR_TAC." & lblVar
        End If

        ' The product and volume conditions sit in the ON clause, so every OUTL row is kept, with
        ' VVSR_TAC columns null where no tactic-0 row matches.
        Dim mySQL As String = " From OUTL left Join VVSR_TAC On VVSR_TAC.TACTIC_ID=0 and OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and REf_prod=" & Active_Product & " and P" & Active_Product & "_vol>0"
        Dim myView As DataTable
        myView = BD.queryDataTable("Select * " & mySQL)

        Dim intervals As Single
        Dim i As Integer

        ' With an empty lblVar the result is all zeros, and those zeros are still copied into
        ' DORVANEX_RANGO.
        If lblVar.Length > 0 Then

            Dim varX As String = lblVar

            Dim MAXS, MINS, res As Single
            Dim dtMAXMIIN As DataTable
            Dim dtVAR As DataTable
            Dim varSQL As String
            Dim myFilterSql As String = "Select MAX(" & varX & "), MIN(" & varX & ")" & mySQL & " where VVSR_TAC.TACTIC_ID=0 And " & varX & " is not null and " & varX & ">0"

            dtMAXMIIN = BD.QueryView(myFilterSql)
            MAXS = NZ(dtMAXMIIN.Rows(0)(0), 0)
            MINS = NZ(dtMAXMIIN.Rows(0)(1), 0)

            res = MAXS - MINS
            varSQL = "Select distinct " & varX & mySQL & " where " & varX & " is not null and " & varX & ">0 order by " & varX & " desc;"


            dtVAR = BD.QueryView(varSQL)

            ' With no positive values, the function returns zeros and leaves DORVANEX_RANGO unchanged.
            If dtVAR.Rows.Count = 0 Then
                Create_DORVANEX_RANGO = rango
                GoTo VALUES_DORVANEX
            End If

            Dim TempVar As Single
            ' Count / 5 gives the group size. Example: 12 values give 2.4, so the indexes below
            ' are 1.4, 3.8, 6.2 and 8.6, which integer conversion rounds to rows 1, 4, 6 and 9.
            TempVar = dtVAR.Rows.Count / 5
            intervals = TempVar

            ' With fewer than five values, the values are taken in order and the smallest is
            ' repeated. Example: values 40 and 10 give 40, 10, 10, 10.
            If intervals < 1 Then
                intervals = 1
                Select Case dtVAR.Rows.Count
                    Case 1
                        rango(1) = dtVAR.Rows(0)(0)
                        rango(2) = dtVAR.Rows(0)(0)
                        rango(3) = dtVAR.Rows(0)(0)
                        rango(4) = dtVAR.Rows(0)(0)

                    Case 2
                        rango(1) = dtVAR.Rows(0)(0)
                        rango(2) = dtVAR.Rows(1)(0)
                        rango(3) = dtVAR.Rows(1)(0)
                        rango(4) = dtVAR.Rows(1)(0)

                    Case 3
                        rango(1) = dtVAR.Rows(0)(0)
                        rango(2) = dtVAR.Rows(1)(0)
                        rango(3) = dtVAR.Rows(2)(0)
                        rango(4) = dtVAR.Rows(2)(0)

                    Case 4
                        rango(1) = dtVAR.Rows(0)(0)
                        rango(2) = dtVAR.Rows(1)(0)
                        rango(3) = dtVAR.Rows(2)(0)
                        rango(4) = dtVAR.Rows(3)(0)

                    Case 5
                        rango(1) = dtVAR.Rows(0)(0)
                        rango(2) = dtVAR.Rows(1)(0)
                        rango(3) = dtVAR.Rows(2)(0)
                        rango(4) = dtVAR.Rows(3)(0)
                End Select
            Else
                rango(1) = dtVAR.Rows(intervals - 1)(0)
                rango(2) = dtVAR.Rows((intervals * 2) - 1)(0)
                rango(3) = dtVAR.Rows((intervals * 3) - 1)(0)
                rango(4) = dtVAR.Rows((intervals * 4) - 1)(0)
            End If

            ' Area scores get fixed breakpoints instead of data-derived ones, still highest in
            ' element 1.
            If varX = "VVSR_TAC.AREA_SCR" Then
                rango(4) = 86
                rango(3) = 122
                rango(2) = 157
                rango(1) = 200
            End If

        End If

        Create_DORVANEX_RANGO = rango

        ' DORVANEX_RANGO must already hold at least five elements.
        DORVANEX_RANGO(1) = rango(1)
        DORVANEX_RANGO(2) = rango(2)
        DORVANEX_RANGO(3) = rango(3)
        DORVANEX_RANGO(4) = rango(4)

VALUES_DORVANEX:
    End Function

#End Region

End Module
