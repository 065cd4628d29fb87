' Provides UI text lookups and draws demographic demand polygons on a GMap control. The two lookup
' functions filter an in-memory DataTable by upper-cased text and fall back to the input. The two
' display routines query D_POLYGONS through queryDataTable, either all rows or only rows whose
' point lies inside the Shift-drag selection. Each row's COORDS text becomes a GMapPolygon
' coloured by median household income and added to the shared Demographics_Overlay_areas overlay.
' Web_Exist checks whether a photo path exists, by browser page content, HTTP HEAD or the local
' file system, depending on settings.
Imports System.IO
Imports System.Globalization
Imports System.Drawing.Drawing2D
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Catfood.Shapefile
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports GMap.NET.WindowsForms.Markers
Imports System.Windows.Forms
Imports GoogleDirections
Imports GoogleDirections.Schema.XSD.DirectionsResponse

Partial Public Module Utilities

#Region "translation & help"
    ''' <summary>
    ''' Returns the trimmed first column of the first tbTranslation row whose TEXT matches the
    ''' upper-cased input. Apostrophes become backticks, so stored keys must use the same
    ''' substitution. If there is no match, the match is blank, or anything throws, the input comes
    ''' back unchanged; an empty input returns "".
    ''' </summary>
    Function Translated_Str(ByVal str As String) As String
        Dim trans_str As DataView
        Try
            If str = "" Then Return ""
            ' DefaultView of a DataTable is one shared instance, so the RowFilter set here stays
            ' on tbTranslation's view after the call returns.
            trans_str = tbTranslation.DefaultView.Table.DefaultView
            trans_str.RowFilter = "[TEXT] = '" & str.ToUpper.Replace("'", "`") & "'"
            If trans_str.Count > 0 Then
                If NZ(trans_str(0).Row(0), "") = "" Then
                End If
                ' A matched row with a null or whitespace-only first column falls back to the
                ' original string rather than returning a blank label.
                Return NZ(If(NZ(trans_str(0).Row(0), "").ToString.Trim.Length = 0, str, trans_str(0).Row(0).ToString.Trim), str)
            Else
                Return str
            End If
        Catch ex As Exception
            Return str
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as Translated_Str but against tbHelp. The filter persists on that table's shared
    ''' default view, and the original text is returned when no usable help entry exists.
    ''' </summary>
    Function Help_Str(ByVal str As String) As String
        Dim trans_str As DataView
        Try
            If str = "" Then Return ""
            trans_str = tbHelp.DefaultView.Table.DefaultView
            trans_str.RowFilter = "[TEXT] = '" & str.ToUpper.Replace("'", "`") & "'"
            If trans_str.Count > 0 Then
                If NZ(trans_str(0).Row(0), "") = "" Then
                End If
                Return NZ(If(NZ(trans_str(0).Row(0), "").ToString.Trim.Length = 0, str, trans_str(0).Row(0).ToString.Trim), str)
            Else
                Return str
            End If
        Catch ex As Exception
            Return str
        End Try
    End Function
#End Region
    '============================== map layers, markers========
#Region "overlays display"
    ''' <summary>
    ''' Loads only the demand areas whose point (LATY_NUM, LONX_NUM) falls inside the user's
    ''' Shift-drag selection and appends them to Demographics_Overlay_areas. Existing polygons in
    ''' that overlay are not cleared here, so repeated calls add more polygons.
    ''' </summary>
    Public Sub Display_DEMOG_AREAS_4_BlueSquare(ByVal center_point As PointLatLng, ByVal myDORVANEX As GMapControl, ByVal _myprgress As ToolStripProgressBar)
        Dim s As GMap.NET.RectLatLng? = Nothing
        s = myDORVANEX.SelectedArea
        ' An empty selection means the user has not dragged an area, so nothing is queried.
        If s.Value.IsEmpty Then
            MessageBox.Show("Select desired map area by holding Shift and dragging", "DORVANEX", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The overlay is hidden while polygons are appended and shown again at the end.
        Demographics_Overlay_areas.IsVisibile = False

        Dim _rowHH_INC_AMT, i, k As Integer, tb_ As DataTable, _mySql As String, arr_coord As List(Of PointLatLng), coord_str() As Object, _polygon As GMapPolygon, Color_Zone As Color
        Dim _demog_transparency As Integer

        ' Corners run clockwise from the top-left: (Lat, Lng), (Lat−HeightLat, Lng),
        ' (Lat−HeightLat, Lng+WidthLng), (Lat, Lng+WidthLng). For example, Lat 40, Lng −74,
        ' HeightLat 0.5 and WidthLng 1 give (40,−74), (39.5,−74), (39.5,−73), (40,−73).
        Dim square4_coords As New List(Of PointLatLng)
        square4_coords.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat), Double.Parse(myDORVANEX.SelectedArea.Lng)))
        square4_coords.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat - myDORVANEX.SelectedArea.HeightLat), Double.Parse(myDORVANEX.SelectedArea.Lng)))
        square4_coords.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat - myDORVANEX.SelectedArea.HeightLat), Double.Parse(myDORVANEX.SelectedArea.Lng + myDORVANEX.SelectedArea.WidthLng)))
        square4_coords.Add(New PointLatLng(Double.Parse(myDORVANEX.SelectedArea.Lat), Double.Parse(myDORVANEX.SelectedArea.Lng + myDORVANEX.SelectedArea.WidthLng)))

        arr_coord = square4_coords

        ' The WKT ring repeats the first corner to close it, as polygons require. Each vertex is
        ' written "lat lng", matching point(LATY_NUM, LONX_NUM), so both sides use the same axis
        ' order. InvariantCulture keeps '.' as the decimal separator regardless of the machine's
        ' locale.
        _mySql = "Select DMD_ID, DMD_TXT, AUTO_CNT, MED_HH_INC_AMT, POPULATION_CNT, HSEHLD_CNT, COORDS " &
             " From D_POLYGONS " &
             "  where  ST_CONTAINS( ST_GEOMFROMTEXT('POLYGON(  (" & arr_coord(0).Lat.ToString(CultureInfo.InvariantCulture) & " " & arr_coord(0).Lng.ToString(CultureInfo.InvariantCulture) & " , " & arr_coord(1).Lat.ToString(CultureInfo.InvariantCulture) & " " & arr_coord(1).Lng.ToString(CultureInfo.InvariantCulture) &
                 " , " & arr_coord(2).Lat.ToString(CultureInfo.InvariantCulture) & " " & arr_coord(2).Lng.ToString(CultureInfo.InvariantCulture) & " , " & arr_coord(3).Lat.ToString(CultureInfo.InvariantCulture) & " " & arr_coord(3).Lng.ToString(CultureInfo.InvariantCulture) & " , " & arr_coord(0).Lat.ToString(CultureInfo.InvariantCulture) & " " & arr_coord(0).Lng.ToString(CultureInfo.InvariantCulture) & ")   )'), " &
                  "point( LATY_NUM, LONX_NUM)); "
        tb_ = queryDataTable(_mySql)


        ' A null table is treated as "no areas"; an empty table simply draws nothing.
        If tb_ Is Nothing Then MsgBox("uhm!, No demand areas found..." & vbNewLine & " Please check..") : Exit Sub

        _demog_transparency = 35
        With _myprgress
            .Visible = True
            .Value = 0
            .Maximum = tb_.Rows.Count + 1
        End With
        For k = 0 To tb_.Rows.Count - 1
            ' Income bands drive colour: ≤2 gray, 3–4 blue, 5–6 green, 7–8 yellow, 9–10 dark
            ' orange, >10 red. A null value becomes 0 and shows gray. A fractional value between
            ' bands, such as 2.5, matches no range and falls to Case Else as black.
            Select Case NZ(tb_.Rows(k)("MED_HH_INC_AMT"), 0)
                Case Is <= 2
                    Color_Zone = Color.Gray
                    _demog_transparency = 35
                Case 3 To 4
                    Color_Zone = Color.Blue
                    _demog_transparency = 35

                Case 5 To 6
                    Color_Zone = Color.Green
                    _demog_transparency = 35
                Case 7 To 8
                    Color_Zone = Color.Yellow
                    _demog_transparency = 35

                Case 9 To 10
                    Color_Zone = Color.DarkOrange
                    ' The two highest bands use alpha 50 instead of 35 out of 255, so they show
                    ' through more strongly.
                    _demog_transparency = 50
                Case Is > 10
                    Color_Zone = Color.Red
                    _demog_transparency = 50
                Case Else
                    Color_Zone = Color.Black
                    _demog_transparency = 35
            End Select

            'make GMapPolygon
            Dim points As New List(Of PointLatLng)
            Dim strPos() As String
            ' COORDS holds comma-separated vertices, each "lat lng" separated by a space; blank
            ' entries are skipped.
            coord_str = NZ(tb_.Rows(k)("COORDS"), "").Trim.split(", ")
            Try
                For i = 0 To coord_str.Length - 1
                    If coord_str(i).trim.ToString.Length > 0 Then
                        strPos = coord_str(i).trim.split(" ")
                        points.Add(New PointLatLng(Double.Parse(strPos(0)), Double.Parse(strPos(1))))
                    End If
                Next
            Catch ex As Exception
                ' A vertex that fails to parse stops reading that row, but the polygon is still
                ' built from the vertices read before the failure.
                MsgBox("DMD ID: " & NZ(tb_.Rows(k)("DMD_ID"), 0) & "/" & ex.Message)
            End Try

            _polygon = New GMapPolygon(points, "polygon")
            With _polygon
                ' Name carries DMD_ID for identifying the polygon; Tag holds a multi-line summary
                ' of name, population, households and autos.
                .Name = NZ(tb_.Rows(k)("DMD_ID"), "")
                .Stroke = New Pen(Color.Black, 2.5F)
                .Fill = New SolidBrush(Color.FromArgb(_demog_transparency, Color_Zone))
                .tag = NZ(tb_.Rows(k)("DMD_TXT"), "") & " POP: " & tb_.Rows(k)("POPULATION_CNT") & vbNewLine & "HHLD: " & tb_.Rows(k)("HSEHLD_CNT") & _
                vbNewLine & "AUTOS: " & tb_.Rows(k)("AUTO_CNT")
                ' Hit testing lets the map raise mouse events for this polygon.
                .IsHitTestVisible = True
            End With
            Demographics_Overlay_areas.Polygons.Add(_polygon)


            _myprgress.Value = k
        Next

        Demographics_Overlay_areas.IsVisibile = True
        _myprgress.Visible = False
        ' Refresh redraws the control so the newly visible overlay appears.
        myDORVANEX.Refresh()
    End Sub

    ''' <summary>
    ''' Same drawing as the selection-based routine but for every row in D_POLYGONS, with no spatial
    ''' filter. It likewise appends to the overlay without clearing it.
    ''' </summary>
    Public Sub Display_DEMOG_AREAS(ByVal center_point As PointLatLng, ByVal myDORVANEX As GMapControl, ByVal _myprgress As ToolStripProgressBar)
        Dim i, k As Integer, tb_ As DataTable, _mySql As String, arr_coord As List(Of PointLatLng), coord_str() As Object, _polygon As GMapPolygon, Color_Zone As Color
        Dim _demog_transparency As Integer

        Demographics_Overlay_areas.IsVisibile = False

        _mySql = "Select DMD_ID, DMD_TXT, AUTO_CNT, MED_HH_INC_AMT, POPULATION_CNT, HSEHLD_CNT, COORDS" & _
                 " From D_POLYGONS  " & _
                 "Where 1=1;"

        tb_ = queryDataTable(_mySql)


        If tb_ Is Nothing Then MsgBox("uhm!, No demand areas found..." & vbNewLine & " Please check..") : Exit Sub

        _demog_transparency = 35
        With _myprgress
            .Visible = True
            .Value = 1
            .Maximum = tb_.Rows.Count + 1
        End With
        For k = 0 To tb_.Rows.Count - 1
            ' Same income-to-colour bands as the selection-based routine; keep the two in step
            ' when changing them.
            Select Case NZ(tb_.Rows(k)("MED_HH_INC_AMT"), 0)
                Case Is <= 2
                    Color_Zone = Color.Gray
                    _demog_transparency = 35
                Case 3 To 4
                    Color_Zone = Color.Blue
                    _demog_transparency = 35

                Case 5 To 6
                    Color_Zone = Color.Green
                    _demog_transparency = 35
                Case 7 To 8
                    Color_Zone = Color.Yellow
                    _demog_transparency = 35

                Case 9 To 10
                    Color_Zone = Color.DarkOrange
                    _demog_transparency = 50
                Case Is > 10
                    Color_Zone = Color.Red
                    _demog_transparency = 50
                Case Else
                    Color_Zone = Color.Black
                    _demog_transparency = 35
            End Select

            'make GMapPolygon
            Dim points As New List(Of PointLatLng)
            Dim strPos() As String
            ' Vertex parsing matches the selection-based routine; a bad vertex reports the DMD_ID
            ' and keeps the points read so far.
            coord_str = NZ(tb_.Rows(k)("COORDS"), "").Trim.split(", ")
            Try
                For i = 0 To coord_str.Length - 1
                    If coord_str(i).trim.ToString.Length > 0 Then
                        strPos = coord_str(i).trim.split(" ")
                        points.Add(New PointLatLng(Double.Parse(strPos(0)), Double.Parse(strPos(1))))
                    End If
                Next
            Catch ex As Exception
                MsgBox("DMD ID: " & NZ(tb_.Rows(k)("DMD_ID"), 0) & "/" & ex.Message)
            End Try

            _polygon = New GMapPolygon(points, "polygon")
            With _polygon
                .Name = NZ(tb_.Rows(k)("DMD_ID"), "")
                .Stroke = New Pen(Color.Black, 2.5F)
                .Fill = New SolidBrush(Color.FromArgb(_demog_transparency, Color_Zone))
                .tag = NZ(tb_.Rows(k)("DMD_TXT"), "") & " POP: " & tb_.Rows(k)("POPULATION_CNT") & vbNewLine & "HHLD: " & tb_.Rows(k)("HSEHLD_CNT") & _
                vbNewLine & "AUTOS: " & tb_.Rows(k)("AUTO_CNT")
                .IsHitTestVisible = True
            End With
            Demographics_Overlay_areas.Polygons.Add(_polygon)


            _myprgress.Value = k
        Next

        Demographics_Overlay_areas.IsVisibile = True
        _myprgress.Visible = False
        myDORVANEX.Refresh()
    End Sub

#End Region
#Region "needs attention later on..."

    ''' <summary>
    ''' Answers whether a photo path exists; the method used depends on GET_PHOTOS_WEB_WAY and on
    ''' whether the global Photos_Dir, not the dir argument, starts with HTTP.
    ''' </summary>
    Public Function Web_Exist(ByVal dir As String) As Boolean
        If My.Settings.GET_PHOTOS_WEB_WAY Then
            ' The browser path loads the page and calls Delay(1) before reading the DOM; any page
            ' whose body contains "404" anywhere counts as missing.
            Dim WebBrowser1 As WebBrowser = New WebBrowser()
            WebBrowser1.Url = New Uri(dir)
            Delay(1)
            Try
                Dim _doc As mshtml.IHTMLDocument2 = WebBrowser1.Document.DomDocument
                If _doc.body.innerHTML.Contains("404") Then
                    WebBrowser1.Dispose()
                    Return False
                Else
                    WebBrowser1.Dispose()
                    Return True
                End If
            Catch ex As Exception
                ' Any failure reading the document counts as missing; the browser is disposed on
                ' every return path.
                WebBrowser1.Dispose()
                Return False
            End Try

        Else
            If Photos_Dir.Substring(0, 4).ToUpper = "HTTP" Then
                Try
                    Dim request As System.Net.HttpWebRequest
                    request = System.Net.WebRequest.Create(dir)
                    ' HEAD asks only for headers, so the image itself is not downloaded.
                    request.Method = "HEAD"
                    request.Credentials = System.Net.CredentialCache.DefaultCredentials
                    Using response As System.Net.HttpWebResponse = request.GetResponse
                        ' Only 200 OK counts as present when no exception is raised.
                        If response.StatusCode = Net.HttpStatusCode.OK Then Return True Else Return False
                    End Using
                Catch ex As System.Net.WebException
                    ' No response (for example a DNS or connection failure) and 404 both mean
                    ' missing. Any other HTTP error, such as 403 or 500, is reported as existing.
                    Using httpResponse As System.Net.HttpWebResponse = ex.Response
                        If httpResponse Is Nothing Then
                            Return False
                        ElseIf httpResponse.StatusCode = Net.HttpStatusCode.NotFound Then
                            Return False
                        Else
                            Return True
                        End If
                    End Using
                Catch ex As Exception
                    Return False
                End Try
            Else
                ' Non-HTTP photo directories are checked on the local or network file system.
                If Not File.Exists(dir) Then Return False Else Return True
            End If
        End If
    End Function

#End Region

End Module
