' Draws outlet markers on a GMap overlay and supplies the geometry used around them: trade-area
' hulls, circles of a given radius and measured routes. Create_Marker_Theme reads outlets from the
' database through BD. It either colours them into five classes of a chosen numeric column, with a
' legend in frmThematic1, or shows each outlet's brand logo. DrawTradeArea and DrawCircleSCB
' return point lists for polygons. Recalc_Dist1 links the markers in Dist_Overlay into a red route
' and sums the legs with Calculate_Distance. Get_IMAGE_GPS_TAG reads a position from a photo's
' EXIF GPS tags.
Option Strict Off
Option Explicit On

Imports DRANENIX.MYBCG.NET
Imports Syncfusion
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.WindowsForms.Markers
Imports System.IO

Imports System.Text
Imports System.Drawing
Imports System.Xml.Linq


Imports System
Imports System.Data.Odbc
Imports System.Data
Imports System.Data.OleDb


Imports System.Drawing.Drawing2D
Imports MySql.Data.MySqlClient
Imports System.Xml.XPath

Imports System.Runtime.InteropServices.Marshal

Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools.Enums
Imports Syncfusion.Windows.Forms.Tools.Xaml
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.WinForms.ListView.Events
Imports System.Runtime.InteropServices
Imports Syncfusion.WinForms.ListView.Enums
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Chart
Imports System.Windows.Forms.DataVisualization.Charting.Series

Imports System.Windows.Forms
Imports Newtonsoft.Json


Partial Public Module Utilities


    ''' <summary>
    ''' Replaces every marker in Outlet_Overlay with one marker per outlet row. lblVar is a column
    ''' expression that is pasted into the SQL as it stands. When it is empty, each marker shows the
    ''' outlet's brand logo. Otherwise each marker is coloured by the value's class and the legend
    ''' form is rebuilt.
    ''' </summary>
    Public Sub Create_Marker_Theme(ByVal lblVar As String, ByVal _myimagelist As ImageList)

        Dim Query_JOIN = ""
        ' The test reads Active_TACTIC_ID, but the non-zero branch filters on New_Tactic_id. Both
        ' globals must agree for the joined tactic to be the one intended.
        If Active_TACTIC_ID = 0 Then
            Query_JOIN = " From OUTL left Join VVSR_TAC On VVSR_TAC.TACTIC_ID=0 And OUTL.OUTL_ID=VVSR_TAC.OUTL_ID and REf_prod=" & Active_Product & " And P1_vol>0"
        Else
            ' Takes an outlet's row from OUTL_TAC when it has one for the tactic, and from OUTL
            ' otherwise. lblVar must therefore be a column that both tables expose under the same
            ' name.
            Query_JOIN = " From (Select OUTL_ID" & If(lblVar.Length > 0, ", " & lblVar, "") & "  From OUTL  Where OUTL_ID Not In (Select OUTL_ID from OUTL_TAC Where Tactic_ID= " & New_Tactic_id & " )  Union  Select OUTL_ID" & If(lblVar.Length > 0, ", " & lblVar, "") & " From OUTL_TAC Where OUTL_TAC.TACTIC_ID=" & New_Tactic_id & ") AS TBL " & _
            " Left Join VVSR_TAC on TBL.OUTL_ID=VVSR_TAC.OUTL_ID " & _
            " And VVSR_TAC.TACTIC_ID=" & New_Tactic_id & " and VVSR_TAC.Ref_Prod=" & Active_Product
        End If


        ' Requiring VVSR_TAC.TACTIC_ID to be non-null drops outlets with no VVSR_TAC match, so the
        ' left join acts as an inner join. With lblVar set, rows whose value is null or not above
        ' 0 are dropped as well.
        Dim myitems As DataTable = BD.queryDataTable("Select * " & Query_JOIN & " where VVSR_TAC.TACTIC_ID is not null" & If(lblVar.Length > 0, " And " & lblVar & " is not null and " & lblVar & ">0", ""))

        Dim NumericalVar, str, Query As String, Max, Min As Single
        Dim dttav As DataTable

        If lblVar.Length > 0 Then
            Outlet_Overlay.Markers.Clear()

            NumericalVar = lblVar
            Query = "Select MAX(" & NumericalVar & "), MIN(" & NumericalVar & ")" & Query_JOIN & " where VVSR_TAC.TACTIC_ID is not null And " & NumericalVar & " is not null and " & NumericalVar & ">0"
            dttav = BD.QueryView(Query)

            Max = NZ(dttav.Rows(0)(0), 0)
            Min = NZ(dttav.Rows(0)(1), 0)

            Max -= Min

            ' The distinct positive values are sorted from highest to lowest, so the class bounds
            ' taken from them below satisfy Lbl1 >= Lbl2 >= Lbl3 >= Lbl4.
            str = "Select distinct " & NumericalVar & Query_JOIN & " where " & NumericalVar & " is not null and " & NumericalVar & ">0 order by " & NumericalVar & " desc;"
            Dim dttlbl As DataTable = BD.QueryView(str)
            ' The markers were already cleared above. With no values, the map is left empty and no
            ' legend is shown.
            If dttlbl.Rows.Count = 0 Then Exit Sub
            ' Limit1 is the size of one fifth of the distinct values. The bounds are read at the
            ' 1st to 4th fifth of the descending list.
            Dim Limit1 As Single = dttlbl.Rows.Count / 5

            Dim Lbl1, Lbl2, Lbl3, Lbl4 As Integer

            ' Only 1 to 4 distinct values reach this branch, since 5 gives Limit1 = 1. Missing
            ' bounds repeat the lowest value, so some classes stay empty.
            If Limit1 < 1 Then
                Limit1 = 1
                Select Case dttlbl.Rows.Count
                    Case 1
                        Lbl1 = dttlbl.Rows(0)(0)
                        Lbl2 = dttlbl.Rows(0)(0)
                        Lbl3 = dttlbl.Rows(0)(0)
                        Lbl4 = dttlbl.Rows(0)(0)
                    Case 2
                        Lbl1 = dttlbl.Rows(0)(0)
                        Lbl2 = dttlbl.Rows(1)(0)
                        Lbl3 = dttlbl.Rows(1)(0)
                        Lbl4 = dttlbl.Rows(1)(0)
                    Case 3
                        Lbl1 = dttlbl.Rows(0)(0)
                        Lbl2 = dttlbl.Rows(1)(0)
                        Lbl3 = dttlbl.Rows(2)(0)
                        Lbl4 = dttlbl.Rows(2)(0)
                    Case 4
                        Lbl1 = dttlbl.Rows(0)(0)
                        Lbl2 = dttlbl.Rows(1)(0)
                        Lbl3 = dttlbl.Rows(2)(0)
                        Lbl4 = dttlbl.Rows(3)(0)
                    Case 5
                        Lbl1 = dttlbl.Rows(0)(0)
                        Lbl2 = dttlbl.Rows(1)(0)
                        Lbl3 = dttlbl.Rows(2)(0)
                        Lbl4 = dttlbl.Rows(3)(0)
                End Select
            Else
                ' Example with 23 distinct values: Limit1 = 4.6, and the indexes are CInt(3.6)=4,
                ' CInt(8.2)=8, CInt(12.8)=13 and CInt(17.4)=17. The Lbl variables are Integer, so
                ' fractional values are rounded.
                Lbl1 = dttlbl.Rows(CInt(Limit1 - 1))(0)
                Lbl2 = dttlbl.Rows(CInt(Limit1 * 2 - 1))(0)
                Lbl3 = dttlbl.Rows(CInt(Limit1 * 3 - 1))(0)
                Lbl4 = dttlbl.Rows(CInt(Limit1 * 4 - 1))(0)
            End If
            ' For this column, the bounds from the data are replaced by fixed thresholds of 200,
            ' 157, 122 and 86.
            If NumericalVar = "VVSR_TAC.AREA_SCR" Then
                Lbl4 = 86
                Lbl3 = 122
                Lbl2 = 157
                Lbl1 = 200
            End If
            Outlet_Overlay.Markers.Clear()
            Dim Img_Name = ""
            Dim mybmp As Bitmap
            ' "VVSR_TAC.X" becomes "X", with any ")" removed. That name is both the column read
            ' from the Select * rows and the legend title.
            Dim lblarr() = NumericalVar.Split(".")
            If lblarr.Length > 1 Then
                NumericalVar = lblarr(1).Replace(")", "")
            Else

            End If
            Dim Field_Name = ""
            ' Picks the volume column that decides whether an outlet gets the black marker. It
            ' depends on _AppID and on whether a new tactic is set, and rows where it is null or 0
            ' get black whatever their value.
            If _AppID = 2 Then
                If New_Tactic_id = 0 Then
                    Field_Name = "CALC_VOL"
                Else
                    Field_Name = "CALC_AFT_CIERRE"
                End If
            Else
                Field_Name = "P1_VOL"
            End If
            ' Classes: below Lbl4 is blue, [Lbl4,Lbl3) is green, [Lbl3,Lbl2) is yellow,
            ' [Lbl2,Lbl1) is orange, and Lbl1 or more is red. The legend labels below use the same
            ' bounds.
            For i = 0 To myitems.Rows.Count - 1
                If NZ(myitems.Rows(i)(Field_Name), 0) = 0 Then
                    Img_Name = "black_small"
                ElseIf NZ(myitems.Rows(i)(NumericalVar), 0) < Lbl4 Then
                    Img_Name = "blue"
                ElseIf NZ(myitems.Rows(i)(NumericalVar), 0) >= Lbl4 And NZ(myitems.Rows(i)(NumericalVar), 0) < Lbl3 Then
                    Img_Name = "green"
                ElseIf NZ(myitems.Rows(i)(NumericalVar), 0) >= Lbl3 And NZ(myitems.Rows(i)(NumericalVar), 0) < Lbl2 Then
                    Img_Name = "yellow"
                ElseIf NZ(myitems.Rows(i)(NumericalVar), 0) >= Lbl2 And NZ(myitems.Rows(i)(NumericalVar), 0) < Lbl1 Then
                    Img_Name = "orange"
                Else
                    Img_Name = "red"
                End If
                ' Each marker loads its colour image again from Logos_Dir. The file "<colour>.png"
                ' must exist there, or FromFile throws.
                mybmp = TryCast(Image.FromFile(Logos_Dir & Img_Name & ".png"), Bitmap)
                Dim _myOutletid As Integer = myitems.Rows(i)("OUTL_ID")

                Dim Outlet_Marker = New GMapMarkerImage(New PointLatLng(myitems.Rows(i)("LATY_NUM"), myitems.Rows(i)("LONX_NUM")), mybmp, False)
                Outlet_Overlay.Markers.Add(Outlet_Marker)

                ' Markers(i) is the marker just added only because the overlay was cleared before
                ' the loop and one marker is added per row.
                With Outlet_Overlay.Markers(i)
                    .Size = New Size(30, 30)
                    .IsVisible = True
                    ' The tag "OUTLET|<OUTL_ID>|<row index>" keeps both the outlet id and the
                    ' marker's position in the overlay.
                    .Tag = "OUTLET" & "|" & myitems.Rows(i)("OUTL_ID") & "|" & i.ToString
                    .ToolTip = New GMapRoundedToolTip(Outlet_Marker)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    .ToolTipText = myitems.Rows(i)("OUTL_Name") & " -/- " & myitems.Rows(i)("OUTL_ID")

                End With
            Next
            ' A visible legend from an earlier theme is closed before a new one is created, so
            ' only the latest bounds are shown.
            If IsNothing(frmThematic1) Then

            Else
                If frmThematic1.Visible = True Then
                    frmThematic1.Close()
                End If

            End If
            frmThematic1 = New frmThematic1
            frmThematic1.Text = "Theme: " & NumericalVar
            frmThematic1.lbl1.Text = ">= " & Lbl1
            frmThematic1.lbl2.Text = ">= " & Lbl2 & " And < " & Lbl1
            frmThematic1.lbl3.Text = ">= " & Lbl3 & " And < " & Lbl2
            frmThematic1.lbl4.Text = ">= " & Lbl4 & " And < " & Lbl3
            frmThematic1.lbl5.Text = "< " & Lbl4
            frmThematic1.Show()
        Else
            Dim Outlet_img As String = ""
            Outlet_Overlay.Markers.Clear()

            ' Without a theme column, each outlet shows "<P1_Br_Name>.png" from Logos_Dir when
            ' that file exists, or the generic station icon otherwise. These markers are drawn at
            ' 20x20 instead of 30x30.
            For i = 0 To myitems.Rows.Count - 1

                If File.Exists(Logos_Dir & myitems.Rows(i)("P1_Br_Name") & ".png") Then
                    Outlet_img = Logos_Dir & myitems.Rows(i)("P1_Br_Name") & ".png"
                Else
                    Outlet_img = Logos_Dir & "gazstation.png"
                End If

                Dim Outlet_Marker = New GMapMarkerImage(New PointLatLng(myitems.Rows(i)("LATY_NUM"), myitems.Rows(i)("LONX_NUM")), TryCast(Image.FromFile(Outlet_img), Bitmap), True)
                Outlet_Overlay.Markers.Add(Outlet_Marker)


                With Outlet_Overlay.Markers(i)


                    .Size = New Size(20, 20)
                    .IsVisible = True
                    .Tag = "OUTLET" & "|" & myitems.Rows(i)("OUTL_ID") & "|" & i.ToString

                    .ToolTip = New GMapRoundedToolTip(Outlet_Marker)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    .ToolTipText = myitems.Rows(i)("OUTL_Name") & " -/- " & myitems.Rows(i)("OUTL_ID")

                End With
            Next


        End If


    End Sub

    ''' <summary>
    ''' Returns a hull of the outlets that are linked in CR from outlet EDS_ID, for tactic 0 or the
    ''' active tactic, and lie inside EDS_ID's polygon in AREAS. Both point() and the table use the
    ''' order latitude, longitude.
    ''' </summary>
    Public Function DrawTradeArea(EDS_ID As Integer) As List(Of PointLatLng)
        Dim dtt As New DataTable
        dtt = BD.queryDataTable("SELECT   OUTL.LATY_NUM, OUTL.LONX_NUM, " & EDS_ID & ", OUTL_ID from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " & _
                                " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & EDS_ID & _
                                "), point( OUTL.LATY_NUM, OUTL.LONX_NUM)) " & _
                                " And CR.FR_OUTL_ID=" & EDS_ID & _
                                " And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ");")

        Dim myrow As DataRow
        ' Each outlet adds four corner points offset by d degrees on both axes. This gives the
        ' hull a margin around each outlet, and single or collinear outlets still produce an area.
        Dim d As Single = 0.0007
        ' The loop end is evaluated once, so the corner rows appended inside the loop are not
        ' expanded again. With no outlets, the empty table goes straight to the hull.
        For i = 0 To dtt.Rows.Count - 1

            myrow = dtt.NewRow
            myrow(0) = dtt.Rows(i)("lATY_NUM") - d
            myrow(1) = dtt.Rows(i)("LONX_NUM") - d
            dtt.Rows.Add(myrow)

            myrow = dtt.NewRow
            myrow(0) = dtt.Rows(i)("lATY_NUM") + d
            myrow(1) = dtt.Rows(i)("LONX_NUM") + d
            dtt.Rows.Add(myrow)

            myrow = dtt.NewRow
            myrow(0) = dtt.Rows(i)("lATY_NUM") - d
            myrow(1) = dtt.Rows(i)("LONX_NUM") + d
            dtt.Rows.Add(myrow)

            myrow = dtt.NewRow
            myrow(0) = dtt.Rows(i)("lATY_NUM") + d
            myrow(1) = dtt.Rows(i)("LONX_NUM") - d
            dtt.Rows.Add(myrow)

        Next

        ' The table now holds the original rows followed by four corner rows per outlet. The hull
        ' is built from all of them, with latitude in column 0 and longitude in column 1.
        Dim myTA As List(Of PointLatLng) = Create__ConvexHull(dtt, True)
        Return myTA

    End Function


    ''' <summary>
    ''' Builds a closed ring of points around point, treating radius as miles on a 3963-mile sphere.
    ''' Longitude spacing is widened by 1/cos(latitude) so the ring stays round on the map.
    ''' </summary>
    Public Function DrawCircleSCB(point As GMap.NET.PointLatLng, radius As Double) As List(Of GMap.NET.PointLatLng)

        Dim numberOfSegments As Integer = 360
        Dim Deg2Rad As Double = Math.PI / 180
        Dim Rad2Deg As Double = 180 / Math.PI
        Dim EarthRadiusInMiles As Integer = 3963
        Dim segments As Integer = 32

        ' numberOfSegments is fixed at 360, so radii up to 1 mile get 32 segments and larger radii
        ' get 360.
        If radius <= 1 Then
            segments = 32
        Else
            segments = 360
            If numberOfSegments = 0 Then
                segments = 360
            Else
                segments = numberOfSegments
            End If
        End If

        ' This is the angular radius in degrees. For example, 5 miles gives 5/3963*57.2958 ≈
        ' 0.0723°, and at latitude 45° the longitude offset is 0.0723/0.7071 ≈ 0.1022°.
        Dim centerLatitude As Double = radius / EarthRadiusInMiles * Rad2Deg
        Dim centerLongitude As Double = centerLatitude / Math.Cos(point.Lat * Deg2Rad)
        Dim circumferenceLatitude As Double
        Dim circumferenceLongitude As Double
        Dim circleOverlay As List(Of GMap.NET.PointLatLng) = New List(Of GMap.NET.PointLatLng)

        ' The angle is 2π·i/segments. Index segments returns to the first point and closes the
        ' ring, and segments+1 adds one more step, for segments+2 points in all.
        For i As Integer = 0 To segments + 1
            Dim degrees As Double = Math.PI * (i / (segments / 2.0))
            circumferenceLongitude = point.Lng + centerLongitude * Math.Cos(degrees)
            circumferenceLatitude = point.Lat + centerLatitude * Math.Sin(degrees)
            circleOverlay.Add(New GMap.NET.PointLatLng(circumferenceLatitude, circumferenceLongitude))
        Next

        Return circleOverlay

    End Function

    ''' <summary>
    ''' Needs at least two markers in Dist_Overlay. It sums the great-circle legs between
    ''' consecutive markers in list order, in metres, redraws them as a single red route and writes
    ''' the total to TS_LBL.
    ''' </summary>
    Public Sub Recalc_Dist1(ByRef TS_LBL As ToolStripLabel, ByVal myDORVANEXMap As GMap.NET.WindowsForms.GMapControl)
        Dim dblDist As Single = 0

        If Dist_Overlay.Markers.Count > 1 Then
            TS_LBL.Visible = True
            Dim Routepoints As List(Of PointLatLng) = New List(Of PointLatLng)
            For i = 0 To Dist_Overlay.Markers.Count - 2
                dblDist += (Calculate_Distance(Dist_Overlay.Markers(i).Position.Lat, Dist_Overlay.Markers(i).Position.Lng, _
                                     Dist_Overlay.Markers(i + 1).Position.Lat, Dist_Overlay.Markers(i + 1).Position.Lng))
            Next
            For i = 0 To Dist_Overlay.Markers.Count - 1
                Routepoints.Add(New PointLatLng(Dist_Overlay.Markers(i).Position.Lat, Dist_Overlay.Markers(i).Position.Lng))
            Next
            Dim Rte As GMap.NET.WindowsForms.GMapRoute = New GMap.NET.WindowsForms.GMapRoute(Routepoints, "Dist")
            With myDORVANEXMap
                ' Clearing first keeps only one route. The overlay is added to the map only once,
                ' so repeated calls don't stack copies.
                Dist_Overlay.Routes.Clear()
                Dist_Overlay.Routes.Add(Rte)
                If Not .Overlays.Contains(Dist_Overlay) Then .Overlays.Add(Dist_Overlay)
            End With
            Rte.Stroke.Width = 5
            Rte.Stroke.Color = System.Drawing.Color.Red
            TS_LBL.Text = "Dist: "

            ' With "KM", totals under 1000 m show in metres and larger totals in km. Otherwise
            ' they show in yards (×1.09361) or miles (/1609.344). For example, 1500 m gives
            ' "1.5Km" or "0.93Miles", and 800 m gives "874.89yards".
            If My.Settings.TA_UNIT = "KM" Then
                If dblDist / 1000 < 1 Then
                    TS_LBL.Text += DORVANEXRound(dblDist, 2) & "m"
                Else
                    TS_LBL.Text += DORVANEXRound(dblDist / 1000, 2) & "Km"
                End If

            Else
                If (dblDist / 1000 < 1) Then
                    TS_LBL.Text += DORVANEXRound(dblDist * 1.09361, 2) & "yards"
                Else
                    TS_LBL.Text += DORVANEXRound(dblDist / 1609.344, 2) & "Miles"
                End If
            End If
        Else
            ' With fewer than two markers, the old route stays on the overlay and the label's
            ' visibility is not changed.
            TS_LBL.Text = "Dist: 0"

        End If

    End Sub

    ''' <summary>
    ''' Haversine distance in metres on a sphere of radius 6,378,100 m, with arguments in degrees.
    ''' The parameters are untyped and bound late. For example, 0°,0° to 1°,0° gives about 111,319
    ''' m.
    ''' </summary>
    Public Function Calculate_Distance(ByVal lat1, ByVal lng1, ByVal lat2, ByVal lng2)
        Dim Rayon_terre = 6378100
        Dim lat_dist = ((lat2 - lat1) * Math.PI) / 180
        Dim long_dist = ((lng2 - lng1) * Math.PI) / 180

        ' A is the haversine of the central angle. The next line turns it into the angle D in
        ' radians with atan2, which stays stable for very short distances.
        Dim A = Math.Sin(lat_dist / 2) * Math.Sin(lat_dist / 2) + Math.Cos(lat1 * Math.PI / 180) * Math.Cos(lat2 * Math.PI / 180) * Math.Sin(long_dist / 2) * Math.Sin(long_dist / 2)
        Dim D = 2 * Math.Atan2(Math.Sqrt(A), Math.Sqrt(1 - A))

        Dim Dist = Rayon_terre * D

        Return Dist
    End Function

    ''' <summary>
    ''' Reads EXIF GPS tags: 0x2 is latitude, 0x4 is longitude and 0x3 is the longitude reference
    ''' letter. Each coordinate is three rationals (degrees, minutes, seconds), each stored as a
    ''' 32-bit numerator and a 32-bit denominator.
    ''' </summary>
    Public Function Get_IMAGE_GPS_TAG(ByVal myimage As System.Drawing.Image)
        Dim myTaggedImg As System.Drawing.Image = myimage
        Dim Gcord_Lat, Gcord_Lng As Double
        For Each myItem As System.Drawing.Imaging.PropertyItem In myTaggedImg.PropertyItems
            ' The id is compared as lower-case hex text. For example, 12/1, 30/1 and 3600/100 give
            ' 12 + 30/60 + 36/3600 = 12.51.
            If myItem.Id.ToString("x") = "2" Then
                Dim intDeg As Double = BitConverter.ToInt32(myItem.Value, 0) / BitConverter.ToInt32(myItem.Value, 4)
                Dim intmin As Double = BitConverter.ToInt32(myItem.Value, 8) / BitConverter.ToInt32(myItem.Value, 12)
                Dim intsec As Double = BitConverter.ToInt32(myItem.Value, 16) / BitConverter.ToInt32(myItem.Value, 20)

                Gcord_Lat = (intDeg + (intmin / 60) + (intsec / 3600))

            End If
            If myItem.Id.ToString("x") = "4" Then
                Dim intDeg As Double = BitConverter.ToInt32(myItem.Value, 0) / BitConverter.ToInt32(myItem.Value, 4)
                Dim intmin As Double = BitConverter.ToInt32(myItem.Value, 8) / BitConverter.ToInt32(myItem.Value, 12)
                Dim intsec As Double = BitConverter.ToInt32(myItem.Value, 16) / BitConverter.ToInt32(myItem.Value, 20)

                Gcord_Lng = (intDeg + (intmin / 60) + (intsec / 3600))
                ' The reference letter is only looked up when a longitude tag is found. The sign
                ' it sets is then overridden by the negative longitude returned below.
                Dim RefLetter As String = If(Array.IndexOf(myTaggedImg.PropertyIdList, 3) >= 0, System.Text.Encoding.ASCII.GetString(New Byte() {myTaggedImg.GetPropertyItem(3).Value(0)}), "")
                If RefLetter = "S" OrElse RefLetter = "W" Then
                    Gcord_Lng *= -1

                End If
            End If
        Next
        ' A point is returned only when latitude is positive and longitude non-zero, and its
        ' longitude is always returned negative. An image without GPS tags leaves both at 0 and returns vbEmpty.
        If Gcord_Lat > 0 And Gcord_Lng <> 0 Then
            Return New PointLatLng(Gcord_Lat, Math.Abs(Gcord_Lng) * -1)
        Else
            Return vbEmpty
        End If
    End Function

End Module
