' Reads traffic-count and demographic rows from the database and plots each row as an image marker
' on a map overlay, with tooltip text built from user settings. It also provides polygon helpers
' (approximate area, point-in-polygon test, bounding-box center) and a routine that adds a pin
' plus an outer marker drawn with a colored dotted pen. Both load routines follow the same path:
' query the table, load the pin bitmaps from Logos_Dir, add one marker per row, and then configure
' that marker through its position in the overlay's Markers list.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Imports GMap.NET.WindowsForms.ToolTips
Imports System.Reflection
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Partial Public Module Utilities


    ''' <summary>
    ''' Configures each new marker through Traffic_Overlay.Markers.Item(idx_feature), where
    ''' idx_feature counts from 0. That position is the marker just added only if the overlay held
    ''' no markers before this call.
    ''' </summary>
    Public Sub Load_or_Display_Traffic()
        Dim dt_traffic As DataTable
        ' The _PREV columns are selected only when SettingTrafficPrevious is on. The tooltip code
        ' below reads them under the same setting, so the two checks must stay in step or the row
        ' lookup fails on a missing column.
        If My.Settings.SettingTrafficPrevious Then
            dt_traffic = BD.queryDataTable("Select FLUJOS.LongX AS LON,FLUJOS.LatiY as LAT, FLUJOS.TrafficID, ID,  FLUJOS.StreetName, " & _
                                      "FLUJOS.GASOLINE_TRAFFIC, FLUJOS.DIESEL_TRAFFIC, FLUJOS.GNV_TRAFFIC, TYPE_OF_COUNT,GASOLINE_TRAFFIC_PREV,DIESEL_TRAFFIC_PREV,GNV_TRAFFIC_PREV " & _
                                      " From FLUJOS ;")
        Else
            dt_traffic = BD.queryDataTable("Select FLUJOS.LongX AS LON,FLUJOS.LatiY as LAT, FLUJOS.TrafficID, ID,  FLUJOS.StreetName, " & _
                                      "FLUJOS.GASOLINE_TRAFFIC, FLUJOS.DIESEL_TRAFFIC, FLUJOS.GNV_TRAFFIC, TYPE_OF_COUNT " & _
                                      " From FLUJOS ;")

        End If

        Dim idx_feature As Integer = 0
        Dim pinImage_Traffic As String = Logos_Dir & "TrafficSmall.png"
        Dim pinImage_Traffic2 As String = Logos_Dir & "TrafficSmall2.png"
        Dim pinImage_Traffic4 As String = Logos_Dir & "TrafficSmall4.png"
        Dim pinImage_Traffic3 As String = Logos_Dir & "TrafficSmall3.png"

        ' Each bitmap is loaded once and shared by every marker that uses it. A missing image file
        ' throws here, and this routine has no handler.
        Dim custom_pin_Traffic As System.Drawing.Bitmap = TryCast(Image.FromFile(pinImage_Traffic), System.Drawing.Bitmap)
        Dim custom_pin2_Traffic As System.Drawing.Bitmap = TryCast(Image.FromFile(pinImage_Traffic2), System.Drawing.Bitmap)
        Dim custom_pin4_Traffic As System.Drawing.Bitmap = TryCast(Image.FromFile(pinImage_Traffic4), System.Drawing.Bitmap)
        Dim custom_pin3_Traffic As System.Drawing.Bitmap = TryCast(Image.FromFile(pinImage_Traffic3), System.Drawing.Bitmap)

        For Each fila As DataRow In dt_traffic.Rows
            Dim mark_traffic As GMapMarker
            ' TYPE_OF_COUNT chooses the pin: 0 or null (via NZ) gives TrafficSmall, 1 gives
            ' TrafficSmall2, 2 gives TrafficSmall4, and any other value gives TrafficSmall3. The
            ' file numbers do not follow the count codes.
            If NZ(fila("TYPE_OF_COUNT"), 0) = 0 Then
                ' LAT and LON are parsed without NZ, so a null coordinate makes the conversion
                ' fail and ends the load at that row.
                mark_traffic = New MYBCG.NET.GMapMarkerImage(New PointLatLng(Double.Parse(fila("LAT")), Double.Parse(fila("LON"))), custom_pin_Traffic, False)
            ElseIf NZ(fila("TYPE_OF_COUNT"), 0) = 1 Then
                mark_traffic = New MYBCG.NET.GMapMarkerImage(New PointLatLng(Double.Parse(fila("LAT")), Double.Parse(fila("LON"))), custom_pin2_Traffic, False)
            ElseIf NZ(fila("TYPE_OF_COUNT"), 0) = 2 Then
                mark_traffic = New MYBCG.NET.GMapMarkerImage(New PointLatLng(Double.Parse(fila("LAT")), Double.Parse(fila("LON"))), custom_pin4_Traffic, False)
            Else
                mark_traffic = New MYBCG.NET.GMapMarkerImage(New PointLatLng(Double.Parse(fila("LAT")), Double.Parse(fila("LON"))), custom_pin3_Traffic, False)

            End If

            Traffic_Overlay.Markers.Add(mark_traffic)
            With Traffic_Overlay.Markers.Item(idx_feature)
                ' Tag format is "TRAFFIC|<ID>|<position>", for example "TRAFFIC|17|0" for the
                ' first row when its ID is 17.
                .Tag = "TRAFFIC|" & fila("ID") & "|" & idx_feature.ToString()
                .ToolTip = New GMapRoundedToolTip(mark_traffic)
                .ToolTipMode = MarkerTooltipMode.OnMouseOver
                .ToolTip.Font = New Font("ARIAL", 7, FontStyle.Bold)
                ' The tooltip fill comes from the gasoline count only. For example, 12000 falls in
                ' the 10000–15000 band and gets LightGoldenrodYellow.
                .ToolTip.Fill = Traffic_category(CInt(NZ(fila("GASOLINE_TRAFFIC"), 0)))

                ' White text is used on the darkest fills: DarkGray for 2500 or less, and
                ' OrangeRed or Red above 25000. Black text is used on the mid-range fills. For
                ' example, 3000 gets a Gray fill with black text.
                If NZ(fila("GASOLINE_TRAFFIC"), 0) <= 2500 Then
                    .ToolTip.Foreground = Brushes.White
                ElseIf NZ(fila("GASOLINE_TRAFFIC"), 0) > 25000 Then
                    .ToolTip.Foreground = Brushes.White
                Else
                    .ToolTip.Foreground = Brushes.Black
                End If
                ' Builds one segment per enabled fuel. Each segment has the form " G: current -
                ' previous" when previous values are on, or " G: current" otherwise.
                Dim fuentes As String = ""
                If My.Settings.SettingTrafficPrevious Then

                    ' The gasoline segment assigns rather than appends, so it always starts the
                    ' text. Diesel and GNV are appended after it in a fixed order.
                    If My.Settings.SettingTrafficGasolina Then fuentes = " G: " & NZ(fila("GASOLINE_TRAFFIC"), 0) & " - " & NZ(fila("GASOLINE_TRAFFIC_PREV"), 0) & If(My.Settings.TrafficStacked, vbCrLf & vbCr, "")
                    If My.Settings.SettingTrafficDSL Then fuentes = fuentes & (" D: " & NZ(fila("DIESEL_TRAFFIC"), 0) & " - " & NZ(fila("DIESEL_TRAFFIC_PREV"), 0) & If(My.Settings.TrafficStacked, vbCrLf & vbCr, ""))
                    If My.Settings.SettingTrafficGNV Then fuentes = fuentes & (" GNV: " & NZ(fila("GNV_TRAFFIC"), 0) & " - " & NZ(fila("GNV_TRAFFIC_PREV"), 0) & If(My.Settings.TrafficStacked, vbCrLf & vbCr, ""))
                Else
                    If My.Settings.SettingTrafficGasolina Then fuentes = " G: " & NZ(fila("GASOLINE_TRAFFIC"), 0) & If(My.Settings.TrafficStacked, vbCrLf & vbCr, "")
                    If My.Settings.SettingTrafficDSL Then fuentes = fuentes & (" D: " & NZ(fila("DIESEL_TRAFFIC"), 0) & If(My.Settings.TrafficStacked, vbCrLf & vbCr, ""))
                    If My.Settings.SettingTrafficGNV Then fuentes = fuentes & (" GNV: " & NZ(fila("GNV_TRAFFIC"), 0) & If(My.Settings.TrafficStacked, vbCrLf & vbCr, ""))
                End If

                ' When stacked, every segment ends in vbCrLf & vbCr (three characters), and this
                ' cuts that tail from the last segment. For example, " G: 100" plus the break
                ' becomes " G: 100". If every fuel setting is off, the text is empty and the
                ' length check skips the trim.
                If fuentes.Length > 0 AndAlso My.Settings.TrafficStacked Then fuentes = fuentes.Substring(0, fuentes.Length - 3)

                .ToolTipText = fuentes
                .Size = New System.Drawing.Size(18, 18)
                .IsVisible = True
            End With

            idx_feature = idx_feature + 1
        Next
    End Sub

    ''' <summary>
    ''' Maps a traffic count to a brush. The bands are 2500 wide up to 10000 and 5000 wide up to
    ''' 30000, with Red above that. Each band includes its upper bound, so exactly 5000 is Gray and
    ''' 5001 is CornflowerBlue.
    ''' </summary>
    Private Function Traffic_category(ByVal Traff As Integer) As Brush


        ' Zero and negative counts also land in this first band.
        If Traff <= 2500 Then
            Traffic_category = Brushes.DarkGray
        ElseIf Traff > 2500 And Traff <= 5000 Then
            Traffic_category = Brushes.Gray
        ElseIf Traff > 5000 And Traff <= 7500 Then
            Traffic_category = Brushes.CornflowerBlue
        ElseIf Traff > 7500 And Traff <= 10000 Then
            Traffic_category = Brushes.Green
        ElseIf Traff > 10000 And Traff <= 15000 Then
            Traffic_category = Brushes.LightGoldenrodYellow
        ElseIf Traff > 15000 And Traff <= 20000 Then
            Traffic_category = Brushes.Yellow
        ElseIf Traff > 20000 And Traff <= 25000 Then
            Traffic_category = Brushes.Orange
        ElseIf Traff > 25000 And Traff <= 30000 Then
            Traffic_category = Brushes.OrangeRed
        ElseIf Traff > 30000 Then
            Traffic_category = Brushes.Red
        Else
            Traffic_category = Brushes.Transparent
        End If

    End Function

    ''' <summary>
    ''' whereClause is appended straight after the table name D. A caller must therefore include the
    ''' leading space and keyword, as in " WHERE ...". The default empty string loads every row.
    ''' </summary>
    Public Sub Load_or_Display_Demographic(Optional ByVal whereClause As String = "")
        Dim dt_Demographic As DataTable
        dt_Demographic = BD.queryDataTable("Select DMD_ID,DMD_TXT,MED_HH_INC_AMT,HSEHLD_CNT,AUTO_CNT,POPULATION_CNT,LATY_NUM, LONX_NUM From D" & whereClause)
        Dim idx_feature As Integer = 0
        ' The empty Catch swallows any failure, such as a missing image or a bad row. Processing
        ' stops at that row, and markers already added stay on the overlay.
        Try


            Dim pinImage_Demographic As String = Logos_Dir & "pop.png"
            Dim custom_pin_Demographic As System.Drawing.Bitmap = TryCast(Image.FromFile(pinImage_Demographic), System.Drawing.Bitmap)

            Dim Demog_Inc_0_15000 As System.Drawing.Bitmap
            Dim Demog_Inc_15001_30000 As System.Drawing.Bitmap
            Dim Demog_Inc_30001_40000 As System.Drawing.Bitmap
            Dim Demog_Inc_40001_60000 As System.Drawing.Bitmap
            Dim Demog_Inc_60001_80000 As System.Drawing.Bitmap
            Dim Demog_Inc_80001_100000 As System.Drawing.Bitmap
            Dim Demog_Inc_100001_200000 As System.Drawing.Bitmap
            Dim Demog_Inc_vacio As System.Drawing.Bitmap

            ' _AppID selects between two image sets. For any other value the band bitmaps remain
            ' Nothing, and markers are built with no image.
            If _AppID = 1 Then
                Demog_Inc_30001_40000 = TryCast(Image.FromFile(Logos_Dir & "blue.png"), System.Drawing.Bitmap)
                Demog_Inc_15001_30000 = TryCast(Image.FromFile(Logos_Dir & "gray_small.png"), System.Drawing.Bitmap)
                Demog_Inc_40001_60000 = TryCast(Image.FromFile(Logos_Dir & "green.png"), System.Drawing.Bitmap)
                Demog_Inc_60001_80000 = TryCast(Image.FromFile(Logos_Dir & "yellow.png"), System.Drawing.Bitmap)
                Demog_Inc_80001_100000 = TryCast(Image.FromFile(Logos_Dir & "orange.png"), System.Drawing.Bitmap)
                Demog_Inc_100001_200000 = TryCast(Image.FromFile(Logos_Dir & "red.png"), System.Drawing.Bitmap)
                Demog_Inc_vacio = TryCast(Image.FromFile(Logos_Dir & "black_small.png"), System.Drawing.Bitmap)
            ElseIf _AppID = 2 Then
                Demog_Inc_30001_40000 = TryCast(Image.FromFile(Logos_Dir & "pop_blue.png"), System.Drawing.Bitmap)
                Demog_Inc_15001_30000 = TryCast(Image.FromFile(Logos_Dir & "pop_gray.png"), System.Drawing.Bitmap)
                Demog_Inc_40001_60000 = TryCast(Image.FromFile(Logos_Dir & "pop_green.png"), System.Drawing.Bitmap)
                Demog_Inc_60001_80000 = TryCast(Image.FromFile(Logos_Dir & "pop_yellow.png"), System.Drawing.Bitmap)
                Demog_Inc_80001_100000 = TryCast(Image.FromFile(Logos_Dir & "pop_orange.png"), System.Drawing.Bitmap)
                Demog_Inc_100001_200000 = TryCast(Image.FromFile(Logos_Dir & "pop_red.png"), System.Drawing.Bitmap)
                Demog_Inc_vacio = TryCast(Image.FromFile(Logos_Dir & "pop_black.png"), System.Drawing.Bitmap)
            End If


            Dim round As Integer = 0

            Dim carriagereturn As String = ""
            ' Separator placed between tooltip parts when DemogStacked is on. Otherwise parts run
            ' together on one line.
            If My.Settings.DemogStacked Then carriagereturn = vbCrLf & vbCr

            For Each fila As DataRow In dt_Demographic.Rows
                Dim mytooltip As String = ""
                ' MED_HH_INC_AMT is treated as a band code rather than an amount: 0 or null gives
                ' the "vacio" pin, 1–2 gray, 3–4 blue, 5–6 green, 7–8 yellow, 9–10 orange, and
                ' above 10 red. A negative code matches no case, so the marker reuses the previous
                ' row's pin, or pop.png on the first row.
                Select Case CInt(NZ(fila("MED_HH_INC_AMT"), 0))
                    Case 0
                        custom_pin_Demographic = Demog_Inc_vacio
                    Case 1 To 2
                        custom_pin_Demographic = Demog_Inc_15001_30000
                    Case 3 To 4
                        custom_pin_Demographic = Demog_Inc_30001_40000
                    Case 5 To 6
                        custom_pin_Demographic = Demog_Inc_40001_60000
                    Case 7 To 8
                        custom_pin_Demographic = Demog_Inc_60001_80000
                    Case 9 To 10
                        custom_pin_Demographic = Demog_Inc_80001_100000
                    Case Is > 10
                        custom_pin_Demographic = Demog_Inc_100001_200000
                End Select
                ' Null coordinates default to 0,0 here, unlike the traffic loader. The marker
                ' label is the household count, or an empty string when it is null.
                Dim mark_Demographic As GMapMarker = New MYBCG.NET.BCGmapMarkerWithLabel(New PointLatLng(NZ(fila("LATY_NUM"), 0), NZ(fila("LONX_NUM"), 0)), custom_pin_Demographic, NZ(fila("HSEHLD_CNT"), ""), DisplayDemogText)
                Demographics_Overlay.Markers.Add(mark_Demographic)

                With Demographics_Overlay.Markers.Item(idx_feature)
                    ' Tag format is "DEMOGRAPHICS|<DMD_ID>|<position>", which mirrors the traffic
                    ' tag with a different prefix.
                    .Tag = "DEMOGRAPHICS|" & fila("DMD_ID") & "|" & idx_feature.ToString()
                    .ToolTip = New GMapRoundedToolTip(mark_Demographic)
                    .ToolTip.Font = New Font("ARIAL", 7, FontStyle.Bold)
                    .ToolTipText = NZ(fila("POPULATION_CNT"), 0)
                    ' A nonzero DemogOnMseOver shows the tooltip only on hover. Zero keeps it
                    ' always visible.
                    .ToolTipMode = If(My.Settings.DemogOnMseOver <> 0, MarkerTooltipMode.OnMouseOver, MarkerTooltipMode.Always)

                    ' Both languages add parts in the same order: ID, text and households
                    ' (Demog_1), then income (Demog_3), autos (Demog_2) and population (Demog_4).
                    ' When Demog_1 is off, the text begins with the separator, and no trailing
                    ' separator is trimmed here.
                    If Language = "Spanish" Then
                        If My.Settings.Demog_1 <> 0 Then
                            mytooltip = mytooltip & fila("DMD_ID") & carriagereturn & fila("DMD_TXT")
                            mytooltip = mytooltip & carriagereturn & "  Hogares: " & fila("HSEHLD_CNT")
                        End If
                        If My.Settings.Demog_3 Then mytooltip = mytooltip & carriagereturn & " Ingr: " & fila("MED_HH_INC_AMT")
                        If My.Settings.Demog_2 Then mytooltip = mytooltip & carriagereturn & " Autos: " & fila("AUTO_CNT")
                        If My.Settings.Demog_4 Then mytooltip = mytooltip & carriagereturn & " Pobl: " & fila("POPULATION_CNT")
                    Else
                        If My.Settings.Demog_1 <> 0 Then
                            mytooltip = fila("DMD_ID") & carriagereturn & fila("DMD_TXT")
                            mytooltip = mytooltip & carriagereturn & "  HHLD: " & fila("HSEHLD_CNT")
                        End If
                        If My.Settings.Demog_3 Then mytooltip = mytooltip & carriagereturn & "  Inc: " & fila("MED_HH_INC_AMT")
                        If My.Settings.Demog_2 Then mytooltip = mytooltip & carriagereturn & " Autos: " & fila("AUTO_CNT")
                        If My.Settings.Demog_4 Then mytooltip = mytooltip & carriagereturn & " Pop: " & fila("POPULATION_CNT")
                    End If
                    .ToolTipText = mytooltip
                    ' 13x18 matches the pin proportions, whereas traffic markers are 18x18.
                    .Size = New System.Drawing.Size(13, 18)
                    .IsVisible = True
                End With

                idx_feature = idx_feature + 1
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sums, over each pair of consecutive points, the longitude difference in radians times (2 +
    ''' sin lat1 + sin lat2), then scales by R²/2 with R = 6378137 m, giving square meters. Only
    ''' consecutive pairs are summed, so the closing edge counts only if the caller repeats the
    ''' first point at the end. Fewer than three points returns 0.
    ''' </summary>
    Public Function CalculatePolygonArea(ByVal poly_coordinates As List(Of PointLatLng)) As Double
        ' this only works for a small area, but it's very quick
        Dim area As Double = 0

        If (poly_coordinates.Count > 2) Then
            For i As Integer = 0 To poly_coordinates.Count - 2
                Dim p1 As PointLatLng = poly_coordinates(i)
                Dim p2 As PointLatLng = poly_coordinates(i + 1)

                area += ConvertToRadian(p2.Lng - p1.Lng) * (2 + Math.Sin(ConvertToRadian(p1.Lat)) + Math.Sin(ConvertToRadian(p2.Lat)))
            Next
            area = area * 6378137 * 6378137 / 2
        End If

        Return Math.Abs(area)
    End Function

    ''' <summary>
    ''' Degrees to radians, for example 180 becomes π.
    ''' </summary>
    Private Function ConvertToRadian(ByVal input As Double) As Double
        Return input * Math.PI / 180
    End Function

    ''' <summary>
    ''' Ray-casting test: counts how many polygon edges a ray running toward increasing longitude
    ''' from the point crosses. An odd count means inside.
    ''' </summary>
    Public Function IsPointInPolygon(ByVal polygon As List(Of PointLatLng), ByVal PointToDetermine As PointLatLng) As Boolean
        ' more info here : https://en.wikipedia.org/wiki/Point_in_polygon

        If polygon.Count < 3 Then Return False

        ' Works on a copy with the first vertex appended, so the loop also visits the closing edge
        ' without changing the caller's list.
        Dim list As New List(Of PointLatLng)()
        list.AddRange(polygon)
        list.Add(polygon(0))

        Dim nCrossings As Integer = 0
        Dim p1 As PointLatLng = polygon(0)

        Dim xIntersection As Double
        Dim p2 As PointLatLng

        For i As Integer = 1 To list.Count - 1
            p2 = list(i Mod list.Count)

            ' The half-open latitude test (strictly above the minimum, at or below the maximum)
            ' keeps a ray through a shared vertex from being counted twice.
            If PointToDetermine.Lat > Math.Min(p1.Lat, p2.Lat) Then
                If PointToDetermine.Lat <= Math.Max(p1.Lat, p2.Lat) Then
                    If PointToDetermine.Lng <= Math.Max(p1.Lng, p2.Lng) Then

                        ' Edges with equal latitudes (parallel to the ray) are skipped, since they
                        ' would divide by zero. For the square (0,0),(0,1),(1,1),(1,0) and the
                        ' point (0.5,0.5), only the edge from (0,1) to (1,1) counts, giving 1
                        ' crossing and True.
                        If p1.Lat <> p2.Lat Then
                            xIntersection = (PointToDetermine.Lat - p1.Lat) * (p2.Lng - p1.Lng) / (p2.Lat - p1.Lat) + p1.Lng
                            If p1.Lng = p2.Lng OrElse PointToDetermine.Lng <= xIntersection Then
                                nCrossings += 1
                            End If
                        End If
                    End If
                End If
            End If

            p1 = p2
        Next

        If nCrossings Mod 2 = 0 Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Returns the center of the bounding box, not the average of the points. For example,
    ''' latitudes 10, 12 and 20 give 15. An empty list throws from Max.
    ''' </summary>
    Public Function CalculateMiddlePoint(ByVal points As List(Of PointLatLng)) As PointLatLng

        Dim lat As Double = 0
        Dim lng As Double = 0

        Dim mitadlat As Double
        Dim diflat As Double = points.Max(Function(p) p.Lat) - points.Min(Function(p) p.Lat)
        mitadlat = diflat / 2

        lat = points.Min(Function(p) p.Lat) + mitadlat


        Dim mitadlng As Double
        Dim diflng As Double = points.Max(Function(p) p.Lng) - points.Min(Function(p) p.Lng)
        mitadlng = diflng / 2

        lng = points.Min(Function(p) p.Lng) + mitadlng

        Dim ret As New PointLatLng(lat, lng)

        Return ret
    End Function


    ''' <summary>
    ''' Adds a red-dot pin that carries the tooltip, and an outer marker that wraps it with the
    ''' given color and a dotted pen. The outer marker's tooltip is disabled so that only the pin's
    ''' tooltip shows. The pin is added to objectsSquare before the outer marker.
    ''' </summary>
    Public Sub Show_square_in_map(ByVal DORVANEXPoint As PointLatLng, ByVal mytooltiptxt As String, ByVal mycolor As System.Drawing.Color)
        Dim innerMarker As GMap.NET.WindowsForms.Markers.GMarkerGoogle = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(DORVANEXPoint, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.red_dot)
        With innerMarker
            .ToolTipText = mytooltiptxt
            .ToolTipMode = MarkerTooltipMode.OnMouseOver
        End With
        Dim Mymarker As BGGmapMarkerRect = New BGGmapMarkerRect(DORVANEXPoint)
        With Mymarker
            .InnerMarker = innerMarker
            .ToolTipMode = MarkerTooltipMode.Never
            .Pen.Color = mycolor
            .Pen.DashStyle = DashStyle.Dot
        End With
        objectsSquare.Markers.Add(innerMarker)
        objectsSquare.Markers.Add(Mymarker)
    End Sub


End Module
