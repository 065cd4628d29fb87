' Draws and edits shapes on a GMap.NET map control: it builds an editable polygon from vertex
' markers, reads KML files into markers and polygons, draws a buffer polygon from a coordinate
' string, and outlines the points of a table. The methods share module-level state: the polygons
' and KML_Overlay overlays, the polygon and polygonHighway shapes, and the Logos_Dir icon folder.
' A drawn shape is built by calls to AddPoint_for_Polygon and then rebuilt with RegeneratePolygon.
' The KML loaders show a file dialog, load the XML with no resolver and walk its Placemark
' elements, putting points on KML_Overlay and polygons on the polygons overlay.
Imports DRANENIX.MYBCG.NET
Imports Catfood.Shapefile
Imports Syncfusion.GridConverter
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.XlsIO
Imports Syncfusion.WinForms.ListView
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json
Imports StreetView
Imports System.IO
Imports System.Net.Dns
Imports Syncfusion.Grouping
Imports Syncfusion.Collections

Partial Public Module Utilities



    ''' <summary>
    ''' Regenerates polygon shape from the markers that make up the shape
    ''' </summary>
    ''' <param name="_myMap"></param>
    ''' <remarks></remarks>
    Public Sub RegeneratePolygon(ByVal _myMap As GMap.NET.WindowsForms.GMapControl)
        ' Rebuilds the vertex list from the overlay's markers in their current order and renumbers
        ' each vertex tag from zero as it goes. Example: markers tagged "POLYGON_VERTICE|1|1",
        ' "|2|2" and "|3|3" by AddPoint_for_Polygon become "POLYGON_VERTICE|0", "|1" and "|2".
        Dim myPoints As New List(Of GMap.NET.PointLatLng)
        For Each polypoints As GMap.NET.WindowsForms.GMapMarker In polygons.Markers
            ' ToString is called on every marker's Tag, so each marker on this overlay needs one.
            ' Only markers whose first tag field is POLYGON_VERTICE count as vertices, so other
            ' markers that share the overlay stay out of the shape.
            Dim datatag() As String = polypoints.Tag.ToString.Trim.Split("|")
            If datatag(0) = "POLYGON_VERTICE" Then
                polypoints.Tag = "POLYGON_VERTICE|" & myPoints.Count.ToString
                polypoints.Size = New Drawing.Size(6, 6)
                If polygons.Markers.IndexOf(polypoints) = polygons.Markers.Count Then
                    Dim myMarker As GMap.NET.WindowsForms.GMapMarker = New GMapMarkerImage(polypoints.Position, CType(Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False)
                    myMarker.Tag = "POLYGON_VERTICE|" & (polygons.Markers.Count + 1).ToString
                    polygons.Markers.Remove(polypoints)
                    polygons.Markers.Add(myMarker)
                End If
                myPoints.Add(polypoints.Position)
            End If
        Next

        ' On the first call the shape is only created from the points. It reaches the overlay with
        ' its settings-based fill, and the map is refreshed, only on a later call that takes the
        ' Else branch.
        If polygon Is Nothing Then
            polygon = New GMap.NET.WindowsForms.GMapPolygon(myPoints, "polygon")
            polygon.IsHitTestVisible = True
        Else
            ' The same polygon object is reused, so its point list is replaced in place rather
            ' than a new shape being built.
            polygon.Points.Clear()
            polygon.Points.AddRange(myPoints)
            ' Once the shape is on the overlay it is only repositioned and not added again.
            If Not polygons.Polygons.Contains(polygon) Then
                polygon.Fill = New SolidBrush(Color.FromArgb(My.Settings.TA_Transparency, My.Settings.TA_COLOR))
                polygons.Polygons.Add(polygon)
            Else
                _myMap.UpdatePolygonLocalPosition(polygon)
            End If
            _myMap.Refresh()
        End If



    End Sub

    Public Sub AddPoint_for_Polygon(ByVal MyPoint As GMap.NET.PointLatLng)
        Dim pt1LL As New Nullable(Of GMap.NET.PointLatLng)(MyPoint)
        Dim mymarker As GMap.NET.WindowsForms.GMapMarker = New GMapMarkerImage(pt1LL.Value, CType(Image.FromFile(Logos_Dir & "transparentsquare.png"), Bitmap), False)
        ' The tag holds the 1-based position twice: the second marker on the overlay gets
        ' "POLYGON_VERTICE|2|2". RegeneratePolygon later rewrites it to one 0-based index. Nothing
        ' is redrawn here.
        mymarker.Tag = "POLYGON_VERTICE|" & (polygons.Markers.Count + 1).ToString & "|" & (polygons.Markers.Count + 1).ToString
        polygons.Markers.Add(mymarker)
    End Sub


    Public Sub Create_Marker_WTooltip(ByVal tooltip As String, ByVal point_LL As GMap.NET.PointLatLng, _mybitmap As Bitmap, ByVal _overlay As GMap.NET.WindowsForms.GMapOverlay, Optional Overlay_label As String = "")
        Dim mymarker As GMap.NET.WindowsForms.GMapMarker = New GMapMarkerImage(point_LL, _mybitmap, False)
        With mymarker
            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(mymarker)
            ' This balloon tooltip replaces the rounded one set on the line before, so the balloon
            ' style is the one shown on mouse-over.
            .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapBaloonToolTip(mymarker)
            .ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.OnMouseOver
            .ToolTipText = tooltip
            ' The tag carries the caller's label. The KML loaders pass "KML|" plus the placemark
            ' index, for example "KML|4" for the fifth placemark.
            .Tag = Overlay_label
        End With
        _overlay.Markers.Add(mymarker)
    End Sub

    ''' <summary>
    ''' Lets the user pick a file, loads it as XML and places one marker for each Placemark that has
    ''' a Point child. Lines and polygons in the file are not drawn.
    ''' </summary>
    Public Sub Load_KML_From_OSM(ByVal _myMap As GMap.NET.WindowsForms.GMapControl)
        Dim kmlFile As New Xml.XmlDocument
        ' With no resolver, external DTDs or entities that the file refers to are not fetched
        ' during Load.
        kmlFile.XmlResolver = Nothing
        Dim bmp As Bitmap = CType(Image.FromFile(Logos_Dir & "red.png"), Bitmap)
        Dim stream As System.IO.Stream = Nothing

        Dim openFileDialog As New OpenFileDialog()
        Dim placemark_name As String
        Dim coordinates_In_String As String
        openFileDialog.InitialDirectory = "c:\"
        openFileDialog.Filter = "kml files (*.kml)|*.kml|All files (*.*)|*.*"
        ' Filter indexes start at 1, so 2 preselects "All files".
        openFileDialog.FilterIndex = 2
        openFileDialog.RestoreDirectory = True
        If openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                stream = openFileDialog.OpenFile
                If (Not (stream) Is Nothing) Then
                    kmlFile.Load(stream)
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " + Ex.Message)
                ' If the file fails to open or parse, the method ends here and nothing is drawn.
                Return
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (Not (stream) Is Nothing) Then
                    stream.Close()
                End If
            End Try
        Else
            Return
        End If

        Dim root As Xml.XmlElement = kmlFile.DocumentElement
        Dim placemarks As Xml.XmlNodeList = root.GetElementsByTagName("Placemark")
        Dim stylechoice As String
        stylechoice = ""

        ' Each Placemark is read on its own, but bmp is kept between iterations. A placemark with
        ' no styleUrl reuses the icon chosen for the one before it, starting from red.png.
        For placemark_ID = 0 To placemarks.Count - 1
            placemark_name = placemarks.Item(placemark_ID).FirstChild.InnerXml.Trim
            Dim placemark_children As System.Xml.XmlNodeList = placemarks.Item(placemark_ID).ChildNodes
            Dim mydescrip As String = ""

            Dim polypoints As New List(Of GMap.NET.PointLatLng)
            ' The Do loop runs at most once; it lets Exit Do leave the child scan as soon as a
            ' Point is drawn. Children are handled in document order, so name and styleUrl only
            ' affect the marker when they come before Point.
            Do
                If placemark_children.Count = 0 Then
                    coordinates_In_String = "missing"
                    Exit Do
                End If
                For i = 0 To placemark_children.Count - 1
                    If placemark_children(i).Name.ToUpper = "NAME" Then
                        mydescrip = placemark_children(i).InnerText.Trim
                    ElseIf placemark_children(i).Name.ToUpper = "STYLEURL" Then
                        ' The style id becomes an icon file name: "#red" gives "red.png" in
                        ' Logos_Dir. When that file does not exist, the blue pushpin is used.
                        stylechoice = placemark_children(i).InnerText.Replace("#", "") & ".png"
                        If System.IO.File.Exists(Logos_Dir & stylechoice) Then
                            bmp = CType(Image.FromFile(Logos_Dir & stylechoice), Bitmap)
                        Else
                            bmp = CType(Image.FromFile(Logos_Dir & "blue-pushpin.png"), Bitmap)
                        End If
                    ElseIf placemark_children(i).Name.ToUpper = "POINT" Then
                        coordinates_In_String = placemark_children(i).InnerText.Trim
                        ' Example: "-57.6,-25.3,0" splits into three parts. The marker lands at
                        ' latitude -25.3 and longitude -57.6, and the altitude is ignored.
                        Dim coordinates() As String = coordinates_In_String.Trim.Split(",")
                        ' KML writes longitude first, so index 1 is latitude. Parse uses the
                        ' invariant culture here.
                        Create_Marker_WTooltip(mydescrip, New GMap.NET.PointLatLng(Double.Parse(coordinates(1), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(coordinates(0), System.Globalization.CultureInfo.InvariantCulture)), bmp, KML_Overlay, "KML|" & placemark_ID)
                        Exit Do
                    End If
                Next
                Exit Do
            Loop
        Next

        _myMap.Refresh()
    End Sub

    ''' <summary>
    ''' Opens and loads a KML file in the same way as the other loaders but draws nothing. For each
    ''' Placemark it only writes AREA_ID and a separator line to the debug output.
    ''' </summary>
    Public Sub Load_KML_LINQ(ByVal _myMap As GMap.NET.WindowsForms.GMapControl, Optional ByVal _cboKML As System.Windows.Forms.ToolStripComboBox = Nothing)
        Dim kmlfile As New Xml.XmlDocument
        kmlfile.XmlResolver = Nothing
        Dim bmp As Bitmap = CType(Image.FromFile(Logos_Dir & "red.png"), Bitmap)
        Dim stream As System.IO.Stream = Nothing

        Dim openFileDialog As New OpenFileDialog()


        openFileDialog.InitialDirectory = "c: \"
        openFileDialog.Filter = "kml files (*.kml)|*.kml|All files (*.*)|*.*"
        openFileDialog.FilterIndex = 2
        openFileDialog.RestoreDirectory = True
        If openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                'get the file path to the location of the file
                stream = openFileDialog.OpenFile
                'Next, check to see if the file handle is not equal to zero
                If (Not (stream) Is Nothing) Then
                    kmlfile.Load(stream)

                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " + Ex.Message)
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (Not (stream) Is Nothing) Then
                    stream.Close()
                End If
            End Try
        Else
            Return
        End If

        Dim root As Xml.XmlElement = kmlfile.DocumentElement
        Dim placemarks As Xml.XmlNodeList = root.GetElementsByTagName("Placemark")

        Dim placemarks1 As Xml.XmlNodeList = root.SelectNodes("Placemark")
        For Each placemark As Xml.XmlNode In placemarks
            Try
                Debug.Print(AREA_ID.ToString)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Debug.Print("-------------------------------------------------------------------")
        Next
        Return


    End Sub


    ''' <summary>
    ''' Loads a user-chosen KML file whose placemarks carry ExtendedData fields. It draws each
    ''' MultiGeometry polygon, coloured by the numeric value of the nivel_pobreza field, and turns a
    ''' MultiGeometry point into a marker.
    ''' </summary>
    Public Sub Load_KML(ByVal _myMap As GMap.NET.WindowsForms.GMapControl, Optional ByVal _cboKML As System.Windows.Forms.ToolStripComboBox = Nothing)
        Dim kmlfile As New Xml.XmlDocument
        kmlfile.XmlResolver = Nothing
        Dim bmp As Bitmap = CType(Image.FromFile(Logos_Dir & "red.png"), Bitmap)
        Dim stream As System.IO.Stream = Nothing

        Dim openFileDialog As New OpenFileDialog()
        Dim coordinates() As String
        Dim polygonco() As String
        Dim coordinates_In_String1 As String
        Dim coordinates_In_String, checkvalue As String
        Dim noPoly As Integer
        openFileDialog.InitialDirectory = "c:   \"
        openFileDialog.Filter = "kml files (*.kml)|*.kml|All files (*.*)|*.*"
        openFileDialog.FilterIndex = 2
        openFileDialog.RestoreDirectory = True
        If openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                stream = openFileDialog.OpenFile
                If (Not (stream) Is Nothing) Then
                    kmlfile.Load(stream)
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " + Ex.Message)
                Return
            Finally
                ' Check this again, since we need to make sure we didn't throw an exception on open.
                If (Not (stream) Is Nothing) Then
                    stream.Close()
                End If
            End Try
        Else
            Return
        End If

        Dim root As Xml.XmlElement = kmlfile.DocumentElement
        Dim placemarks As Xml.XmlNodeList = root.GetElementsByTagName("Placemark")
        Dim e_id As String
        Dim mycolor As Drawing.Color
        Dim detsNodes As Xml.XmlNodeList
        Dim check_detail As String
        check_detail = ""
        ' check_detail and e_id are declared outside the loop and are only set when their fields
        ' are found. A placemark that lacks those fields keeps the previous placemark's values,
        ' while mydescrip is reset for each placemark.
        For placemark_ID = 0 To placemarks.Count - 1
            coordinates_In_String = placemarks.Item(placemark_ID).FirstChild.InnerXml.Trim
            detsNodes = placemarks.Item(placemark_ID).ChildNodes
            Dim mydescrip As String = ""

            Dim polypoints As New List(Of GMap.NET.PointLatLng)
            If detsNodes.Count = 0 Then
                coordinates_In_String1 = "missing"
            End If
            ' Fields are read only when the placemark has exactly three children with ExtendedData
            ' second. The fields are the children of its first child, matched by the value of
            ' their first attribute. An error inside, such as a field with no attributes, is
            ' swallowed and keeps the values gathered so far.
            If detsNodes.Count = 3 Then

                Try
                    Dim typ As Integer = 1
                    If detsNodes(typ).Name.ToUpper = "EXTENDEDDATA" Then
                        If detsNodes(1) IsNot Nothing Then
                            Dim nd As System.Xml.XmlNodeList = detsNodes(1).ChildNodes

                            Dim test As System.Xml.XmlNodeList = nd(0).ChildNodes
                            For t = 0 To test.Count - 1
                                If AccessFunctions.NZ(test(t).Attributes(0).Value, "") = "nivel_pobreza" Then
                                    mydescrip = test(t).InnerText
                                End If
                                If AccessFunctions.NZ(test(t).Attributes(0).Value, "") = "g_dpto_desc" Then
                                    ' The location label is built in field order: g_dpto_desc
                                    ' starts it, and g_dist_desc and g_barloc_desc each append "/"
                                    ' and their text, giving for example "A/B/C". The label
                                    ' becomes the polygon's Name.
                                    check_detail = test(t).InnerText
                                End If
                                If AccessFunctions.NZ(test(t).Attributes(0).Value, "") = "g_dist_desc" Then
                                    check_detail += "/" & test(t).InnerText
                                End If
                                If AccessFunctions.NZ(test(t).Attributes(0).Value, "") = "g_barloc_desc" Then
                                    check_detail += "/" & test(t).InnerText
                                End If
                                If AccessFunctions.NZ(test(t).Attributes(0).Value, "") = "goe_cod_srt" Then
                                    ' This value becomes the polygon's Tag.
                                    e_id = test(t).InnerText
                                End If

                            Next
                        End If
                    End If

                Catch ex As Exception

                End Try
            End If
            ' The geometry is read from the third child; placemarks with fewer children are
            ' skipped.
            If detsNodes.Count > 2 AndAlso detsNodes(2).Name.ToUpper = "MULTIGEOMETRY" Then

                ' Only the first geometry inside MultiGeometry is drawn; any further parts are not
                ' read.
                Dim multigeonodes As System.Xml.XmlNodeList = detsNodes(2).ChildNodes
                Dim value As Xml.XmlNode = multigeonodes(0)
                Dim checkname As String = value.Name.ToUpper

                ' The Point test ignores case, but LineString and Polygon must match exactly.
                If value.Name.ToUpper = "POINT" Then
                    coordinates_In_String = value.LastChild.InnerXml.Trim
                    coordinates = coordinates_In_String.Trim.Split(",")
                    Create_Marker_WTooltip(mydescrip, New GMap.NET.PointLatLng(Double.Parse(coordinates(1), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(coordinates(0), System.Globalization.CultureInfo.InvariantCulture)), bmp, KML_Overlay, "KML|" & placemark_ID)
                ElseIf value.Name = "LineString" Then
                    ' LineString coordinates are read, but nothing is drawn for them.
                    coordinates_In_String = value.LastChild.InnerXml.Trim
                ElseIf value.Name = "Polygon" Then
                    ' The ring comes from the polygon's last child as "lon,lat[,alt]" tuples split
                    ' on any whitespace; empty pieces are dropped.
                    coordinates_In_String = value.LastChild.InnerText

                    polygonco = coordinates_In_String.Trim.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)

                    For PT = 0 To polygonco.Length - 1
                        Dim cvert() As String

                        cvert = polygonco(PT).Trim.Split(",")  'put in case it isn't a number or so
                        ' A tuple is used only when its first part is not empty. Each tuple that
                        ' is used needs at least a longitude and a latitude, or the index 1 lookup
                        ' throws.
                        If Not cvert(0) = "" Then
                            Dim myx As Double = Double.Parse(cvert(0), System.Globalization.CultureInfo.InvariantCulture)
                            Dim myy As Double = Double.Parse(cvert(1), System.Globalization.CultureInfo.InvariantCulture)

                            ' x is longitude and y is latitude, so the arguments are swapped:
                            ' "-57.6,-25.3" becomes latitude -25.3 and longitude -57.6.
                            polypoints.Add(New GMap.NET.PointLatLng(myy, myx))
                        End If
                    Next
                    ' Val reads the leading number of the text and gives 0 for empty or
                    ' non-numeric text, so a missing nivel_pobreza colours the shape red.
                    ' Examples: "10" gives Orange because it is not below 10, "35" gives Yellow,
                    ' "50" gives Blue and "55" gives Gray.
                    Dim mycase As Double = Val(mydescrip)
                    ' The level is compared as a number, and the first matching case wins.
                    Select Case True
                        Case mycase < 10
                            mycolor = Drawing.Color.Red
                        Case mycase <= 20
                            mycolor = Drawing.Color.Orange
                        Case mycase <= 40
                            mycolor = Drawing.Color.Yellow
                        Case mycase <= 50
                            mycolor = Drawing.Color.Blue
                        Case Else
                            mycolor = Drawing.Color.Gray
                    End Select
                    Dim myLayerpolygon As New GMap.NET.WindowsForms.GMapPolygon(polypoints, "polygons")
                    With myLayerpolygon
                        ' These named colours are fully opaque, unlike the translucent fills used
                        ' by the other methods.
                        .Fill = New SolidBrush(mycolor)
                        .Name = check_detail
                        .Tag = e_id
                        .Stroke = New Pen(Color.Black, 2)
                        .IsHitTestVisible = True
                    End With
                    ' Polygons go to the module's polygons overlay, while markers from this method
                    ' go to KML_Overlay.
                    polygons.Polygons.Add(myLayerpolygon)
                End If

            End If
        Next


        _myMap.Refresh()
    End Sub

    Public Sub Draw_Street_Polygon_Buffer(pts As String, mymap As GMap.NET.WindowsForms.GMapControl)
        Dim myPoints_Street_Buffer As New List(Of GMap.NET.PointLatLng)
        ' Reads a point list such as "-25.30 -57.60, -25.31 -57.61". Commas separate the points
        ' and a space separates the two numbers of each point. The first number is used as
        ' latitude and the second as longitude.
        Dim coordinates() As String = pts.Trim.Split(",")


        For PT = 0 To coordinates.Length - 1
            Dim cvert() As String = coordinates(PT).Trim.Split(" ")  'put in case it isn't a number or so
            ' A point whose text is empty after trimming is skipped. Every other point needs two
            ' space-separated numbers in invariant format.
            If Not cvert(0) = "" Then
                Dim myx As Double = Double.Parse(cvert(0), System.Globalization.CultureInfo.InvariantCulture)
                Dim myy As Double = Double.Parse(cvert(1), System.Globalization.CultureInfo.InvariantCulture)
                myPoints_Street_Buffer.Add(New GMap.NET.PointLatLng(myx, myy))
            End If
        Next
        ' Each call replaces polygonHighway, but the earlier shape stays on the polygons overlay,
        ' so repeated calls stack buffers.
        polygonHighway = New GMap.NET.WindowsForms.GMapPolygon(myPoints_Street_Buffer, "polygons")
        With polygonHighway
            .Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
            .Name = "Buffer"
            .Tag = "Buffer"
            .Stroke = New Pen(Color.Black, 8)
            .IsHitTestVisible = True
        End With
        polygons.Polygons.Add(polygonHighway)
        mymap.Refresh()

    End Sub

    ''' <summary>
    ''' Draws a KML document that is already loaded. For each Placemark, a Point becomes a marker on
    ''' KML_Overlay and a Polygon becomes a translucent red shape on polygons. The map is not
    ''' refreshed here, so nothing shows until the caller refreshes it.
    ''' </summary>
    Public Sub displayKML(ByVal kmlFile As Xml.XmlDocument)
        Dim coordinates() As String
        Dim polygonco() As String
        Dim bmp As Bitmap = CType(Image.FromFile(Logos_Dir & "red.png"), Bitmap)
        Dim root As Xml.XmlElement = kmlFile.DocumentElement
        Dim placemarks As Xml.XmlNodeList = root.GetElementsByTagName("Placemark")
        Dim coordinates_In_String1 As String
        Dim coordinates_In_String As String
        Dim placemarks_Nodes As Xml.XmlNodeList
        Dim placemark_name As String
        placemark_name = ""

        For placemark_ID = 0 To placemarks.Count - 1
            coordinates_In_String = placemarks.Item(placemark_ID).FirstChild.InnerXml.Trim
            placemarks_Nodes = placemarks.Item(placemark_ID).ChildNodes

            Dim polypoints As New List(Of GMap.NET.PointLatLng)

            ' The loop walks down the tree. The first child supplies the name when it is a name
            ' element, and the last child is treated as the geometry. When that last child is not
            ' Point, LineString or Polygon, its children become the list to search. This descends
            ' into MultiGeometry or another wrapper until a geometry, or a node with no children,
            ' ends the loop.
            Do
                If placemarks_Nodes.Count = 0 Then
                    coordinates_In_String1 = "missing"
                    Exit Do
                End If
                Dim placemarkNode As Xml.XmlNode = placemarks_Nodes.Item(0)
                ' placemark_name is declared outside the loop, so a placemark without a leading
                ' name element shows the previous placemark's name.
                If placemarkNode.Name.ToUpper = "NAME" Then
                    placemark_name = placemarkNode.InnerText.Trim
                End If
                Dim geometryNode As Xml.XmlNode = placemarks_Nodes.Item(placemarks_Nodes.Count - 1)
                If geometryNode.Name = "Point" Then
                    coordinates_In_String = geometryNode.LastChild.InnerXml.Trim
                    coordinates = coordinates_In_String.Trim.Split(",")
                    ' Longitude comes first in the text, so index 1 is passed as latitude and
                    ' index 0 as longitude.
                    Dim mymarker As GMap.NET.WindowsForms.GMapMarker = New GMapMarkerImage(New GMap.NET.PointLatLng(Double.Parse(coordinates(1), System.Globalization.CultureInfo.InvariantCulture), Double.Parse(coordinates(0), System.Globalization.CultureInfo.InvariantCulture)), bmp, False)
                    With mymarker
                        .ToolTip = New GMap.NET.WindowsForms.ToolTips.GMapRoundedToolTip(mymarker)
                        .ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.OnMouseOver
                        .ToolTipText = placemark_name
                    End With
                    KML_Overlay.Markers.Add(mymarker)
                    Exit Do
                ElseIf geometryNode.Name = "LineString" Then
                    ' LineString coordinates are read, but nothing is drawn for them.
                    coordinates_In_String = geometryNode.LastChild.InnerXml.Trim
                    Exit Do
                ElseIf geometryNode.Name = "Polygon" Then
                    coordinates_In_String = geometryNode.LastChild.InnerText
                    polygonco = coordinates_In_String.Trim.Split(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    For PT = 0 To polygonco.Length - 1
                        ' Tuples are separated by any whitespace; empty pieces are dropped.
                        Dim cvert() As String = polygonco(PT).Trim.Split(",")  'put in case it isn't a number or so
                        ' There is no empty-field check here. Each tuple needs at least two
                        ' comma-separated numbers, or the index 1 lookup throws and ends the
                        ' method.
                        Dim myx As Double = Double.Parse(cvert(0), System.Globalization.CultureInfo.InvariantCulture)
                        Dim myy As Double = Double.Parse(cvert(1), System.Globalization.CultureInfo.InvariantCulture)
                        polypoints.Add(New GMap.NET.PointLatLng(myy, myx))
                    Next

                    Dim myLayerpolygon As New GMap.NET.WindowsForms.GMapPolygon(polypoints, "polygons")
                    With myLayerpolygon
                        .Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
                        .Name = placemark_name
                        .Stroke = New Pen(Color.Black, 1)
                        .IsHitTestVisible = True
                    End With
                    polygons.Polygons.Add(myLayerpolygon)
                    Exit Do
                Else
                    placemarks_Nodes = geometryNode.ChildNodes
                End If
            Loop
        Next

    End Sub

    Public Sub Draw_Center_Polygon_Hull(myBCGmap As GMap.NET.WindowsForms.GMapControl, ByVal centered As Boolean, _myTb As DataTable, ByVal _Overlay As GMap.NET.WindowsForms.GMapOverlay, Optional ByVal _tag_id As String = "", Optional ByVal _Poly_Name As String = "")

        ' Any exception, such as a missing or non-numeric column, is swallowed and leaves the map
        ' as it was at that point.
        Try

            If _myTb Is Nothing Then
                Return
            End If
            Dim myPoints_Street As New List(Of GMap.NET.PointLatLng)

            Dim ft_Inflation As Single = 0.0007  ' ~ 60 mts //~ 10cms = 0.0000013
            ' Each row adds its point plus the four corners of a square ft_Inflation degrees
            ' around it, so even one or two rows give an outline with area. Example: a row at
            ' -25.3, -57.6 also adds (-25.3007, -57.6007), (-25.2993, -57.5993), (-25.3007,
            ' -57.5993) and (-25.2993, -57.6007).
            For tb = 0 To _myTb.Rows.Count - 1
                Dim loop_Lat_Y = _myTb.Rows(tb).Item("Laty_Num")
                Dim loop_lon_X = _myTb.Rows(tb).Item("LonX_Num")
                myPoints_Street.Add(New GMap.NET.PointLatLng(loop_Lat_Y, loop_lon_X))
                myPoints_Street.Add(New GMap.NET.PointLatLng(loop_Lat_Y - ft_Inflation, loop_lon_X - ft_Inflation))
                myPoints_Street.Add(New GMap.NET.PointLatLng(loop_Lat_Y + ft_Inflation, loop_lon_X + ft_Inflation))
                myPoints_Street.Add(New GMap.NET.PointLatLng(loop_Lat_Y - ft_Inflation, loop_lon_X + ft_Inflation))
                myPoints_Street.Add(New GMap.NET.PointLatLng(loop_Lat_Y + ft_Inflation, loop_lon_X - ft_Inflation))
            Next

            Dim streetpoly As New List(Of GMap.NET.PointLatLng)
            Dim cchull As New ConvexHullDORVANEX
            ' chainHull_2D receives the points and their count and fills streetpoly, which becomes
            ' the outline. The shape goes on the overlay passed in, which need not be polygons.
            cchull.chainHull_2D(myPoints_Street, myPoints_Street.Count, streetpoly)
            Dim g_Network_Boundary_Polygon As New GMap.NET.WindowsForms.GMapPolygon(streetpoly, "polygon")
            With g_Network_Boundary_Polygon
                .Fill = New SolidBrush(Color.FromArgb(50, Color.Aquamarine))
                .Name = _Poly_Name
                .Stroke = New Pen(Color.Brown, 3)
                .Tag = _tag_id
            End With
            _Overlay.Polygons.Add(g_Network_Boundary_Polygon)
            ' For centering, temporary white markers are placed on the polygons overlay at the
            ' outline points. The map then zooms to fit the overlay whose Id is "polygons", so the
            ' fit depends on that overlay carrying that Id.
            If centered Then
                For Each ptx As GMap.NET.PointLatLng In streetpoly
                    Dim mymarker As GMap.NET.WindowsForms.GMapMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(ptx, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.white_small)
                    polygons.Markers.Add(mymarker)
                Next
                myBCGmap.ZoomAndCenterMarkers("polygons")
            End If
            ' This clears every marker on the polygons overlay whether or not centering ran,
            ' including any vertex markers added by AddPoint_for_Polygon.
            polygons.Markers.Clear()
            myBCGmap.Refresh()
            Return
        Catch ex As Exception
        End Try


    End Sub

End Module
