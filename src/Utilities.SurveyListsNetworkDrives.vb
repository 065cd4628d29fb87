' Helpers for a map-based survey application: drawing and saving zone polygons, placing chart
' markers, looking up option labels, mapping network drives and checking a directory for write
' access. save_Polygon_Hull turns a table of coordinates into a convex-hull polygon on an overlay
' and writes the hull's vertices to the database. Graph_Tooltip opens a Volume_Chart form, takes
' whatever image is on the clipboard, and places it as a marker at the outlet's stored position.
' Both rely on module-level state (polygon, objects, BD, Active_TACTIC_ID, Active_Product), and
' DLookup_Array depends on Language and Version1. Drives can be mapped either through
' WNetAddConnection2 (MapNetworkDrive) or by starting net.exe (MapDrive).
Imports System
Imports System.Drawing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Web
Imports Newtonsoft
Imports System.ComponentModel
Imports System.Security.Permissions
Imports System.Security
Imports System.Security.Principal
Imports System.IO
Imports GoogleDirections
Imports System.Threading
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports Great_Circle

Partial Public Module Utilities
    ''' <summary>
    ''' Reads Laty_Num and LonX_Num from every row, draws the convex hull of the padded points as a
    ''' polygon on _Overlay, and inserts each hull vertex into ZONES_COORDINATES under zoneID;
    ''' myBCGmap is not used.
    ''' </summary>
    Public Sub save_Polygon_Hull(ByVal myBCGmap As GMap.NET.WindowsForms.GMapControl, ByVal _myTb As DataTable, _Overlay As GMapOverlay, zoneID As Integer)

        Dim ListaFinal As New List(Of GMap.NET.PointLatLng)

        ' Each row adds its own point plus four diagonal corners offset by 0.0007 degrees, so one
        ' row still yields a small square hull; for example (10, 20) adds (9.9993, 19.9993),
        ' (10.0007, 20.0007), (9.9993, 20.0007) and (10.0007, 19.9993).
        Dim offset As Single = 0.0007
        For I As Integer = 0 To _myTb.Rows.Count - 1
            Dim lat = _myTb.Rows(I)("Laty_Num")
            Dim lon = _myTb.Rows(I)("LonX_Num")

            ListaFinal.Add(New GMap.NET.PointLatLng(lat, lon))
            ListaFinal.Add(New GMap.NET.PointLatLng(lat - offset, lon - offset))
            ListaFinal.Add(New GMap.NET.PointLatLng(lat + offset, lon + offset))
            ListaFinal.Add(New GMap.NET.PointLatLng(lat - offset, lon + offset))
            ListaFinal.Add(New GMap.NET.PointLatLng(lat + offset, lon - offset))
        Next

        Dim listaHULL As New List(Of GMap.NET.PointLatLng)
        Dim ovlHULL As New ConvexHullDORVANEX
        ' The whole padded list and its count are passed in, and the hull vertices are written
        ' into listaHULL, which becomes both the polygon outline and the rows that get saved.
        ovlHULL.chainHull_2D(ListaFinal, ListaFinal.Count, listaHULL)
        ' polygon is a module-level variable, so each call replaces what it held before.
        polygon = New GMapPolygon(listaHULL, "polygon")
        polygon.Fill = New SolidBrush(Color.FromArgb(50, Color.Aquamarine))
        polygon.Name = ""
        polygon.Stroke = New Pen(Color.Brown, 3)

        ' The zone id in Tag ties the drawn polygon to the ZONES_COORDINATES rows inserted below.
        polygon.Tag = zoneID

        _Overlay.Polygons.Add(polygon)

        ' The markers are created only to read back each vertex's position and are never added to
        ' an overlay; rows are inserted in the order listaHULL holds them, one statement per
        ' vertex.
        For Each punto As GMap.NET.PointLatLng In listaHULL
            Dim marker As GMap.NET.WindowsForms.GMapMarker
            marker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(punto, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.white_small)
            BD.QueryInsert("insert into ZONES_COORDINATES(lat,lon,zone_id) values(" & marker.Position.Lat & "," & marker.Position.Lng & "," & zoneID & ")")
        Next

    End Sub
    ''' <summary>
    ''' Shows a Volume_Chart form initialised for the outlet, captures the clipboard image after it
    ''' is shown, and adds a marker with that image and a balloon tooltip at the outlet's
    ''' coordinates.
    ''' </summary>
    Public Sub Graph_Tooltip(ByRef _ID As Integer, _myMap As GMapControl)

        Dim volumeChartForm As New Volume_Chart
        With volumeChartForm
            .Visible = False
            ' iniID runs before Show, so the form is set up for this outlet and map before it
            ' appears; Show then makes it visible despite the line above.
            .iniID(_ID, _myMap)
            .Show()
        End With

        Dim _imageClip As Bitmap
        ' TryCast yields Nothing when the clipboard holds no image, and the marker and tooltip are
        ' then built with Nothing.
        _imageClip = TryCast(Clipboard.GetImage(), Bitmap)

        ' The outlet is looked up for the active tactic and product; only the first row is read,
        ' and an empty result makes Rows(0) throw.
        Dim _Sql As String = "Select LATY_NUM, LONX_NUM, OUTL_NAME FROM VVSR_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " And Ref_Prod=" & Active_Product & " And OUTL_ID=" & _ID
        Dim dt As DataTable = BD.queryDataTable(_Sql)


        ' Converting to Single keeps only about seven significant digits of each coordinate.
        Dim _Latitude As Single = CType(dt.Rows(0)("LATY_NUM"), Single)
        Dim _Longitude As Single = CType(dt.Rows(0)("LONX_NUM"), Single)
        Dim _markerChart As GMap.NET.WindowsForms.GMapMarker
        _markerChart = New MYBCG.NET.GMapMarkerImage(New GMap.NET.PointLatLng(_Latitude, _Longitude), _imageClip, False)
        objects.Markers.Add(_markerChart)

        With _markerChart
            ' The count is taken after the marker was added, so the third marker on the overlay
            ' gets the tag "CHART|3".
            .Tag = "CHART|" & objects.Markers.Count
            .ToolTip = New MYBCG.NET.DORVANEXBaloonToolTip(_markerChart, _imageClip)
            .ToolTipMode = GMap.NET.WindowsForms.MarkerTooltipMode.OnMouseOver
            ' With _ID 42 the text reads "42:  -/- " followed by the outlet name.
            .ToolTipText = _ID & ":  -/- " & dt.Rows(0)("OUTL_NAME")
            .Size = New Size(120, 120)
            .IsVisible = True
        End With

        ' The form is closed only after the clipboard image has been taken, and the marker keeps
        ' that bitmap.
        volumeChartForm.Close()
        _myMap.Refresh()


    End Sub

    ''' <summary>
    ''' Returns the option labels for a field name in the current Language; each label's position in
    ''' the array is its option index. Field names not listed, or any other language, fall through
    ''' to Englishdefault.
    ''' </summary>
    Public Function DLookup_Array(ByVal Nombre_Array As String) As Array
        ' The fallback has five entries, and the only one that is not empty is "Mall" at index 4.
        Dim Englishdefault() As String = {"", "", "", "", "Mall"}
        Dim Spanishdefault() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}

        If Language = "English" Then
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim arrlist() As String = {"None", "CBD", "City Street", "Rural Rd.", "Mall", "HiperMarket", "Highway"}
                    Return arrlist
                Case "DSL_ACCESS_RATE"
                    Dim arrlist() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return arrlist
                Case "VISIBILITY_RATING"
                    Dim arrlist() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return arrlist
                Case "CST_PED_RATE"
                    Dim arrlist() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return arrlist

                Case "HYPERMARKET_TYPE"
                    Dim arrlist() As String = {"None", "Grande", "Pequeno", "Atacadista", "Especialista", "Other"}
                    Return arrlist
                Case "TYPE_LOCATION"
                    Dim arrlist() As String = {"None", "Inside", "Corner", "T-Intersection", "At Location", "Off Streeet", "Especify"}
                    Return arrlist

                Case "CST_INSIDE_APPEARANCE"
                    Dim arrlist0() As String = {"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}
                    Return arrlist0
            End Select

        ElseIf Language = "Spanish" Then
            ' Reassigned so that every Spanish rating field gets these six labels, matching the
            ' positions of the English rating lists.
            Spanishdefault = {"N/A", "Inferior", "Debajo Prom", "Promedio", "Mejor Prom", "Superior"}
            Select Case Nombre_Array
                Case "TYPE_OF_OPERATION"
                    Dim arrlist() As String = {"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}
                    Dim arrlist2() As String = {"CODO", "COCO", "DODO", "OTHER", "CLOSED", "U Const"}
                    ' Version1 above 1 gives seven Spanish labels with N/A at index 0; otherwise
                    ' six short codes with no N/A, so every index shifts down by one.
                    If Version1 > 1 Then
                        Return arrlist
                    Else
                        Return arrlist2
                    End If

                Case "DSL_ACCESS_RATE"
                    ' The six-slot array allocated here is thrown away; arrlist simply ends up
                    ' referring to Spanishdefault.
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "CNG_ACCESS_RATE"
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "GNV_Accesibilidad"
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "GNV_APPEARANCE"
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "VISIBILITY_RATING"
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "CST_PED_RATE"
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "TYPE_LOCATION"
                    Dim arrlist() As String = {"N/A", "Centro", "C. Urbana", "C. Rural", "Centro Comercial", "HiperMercado", "Carretera"}
                    Return arrlist
                Case "HYPERMARKET_TYPE"
                    Dim arrlist() As String = {"N/A", "Grande", "Pequeño", "Mayorista", "Especialista", "Otro"}
                    Return arrlist
                Case "SITE_LOCATION"
                    Dim arrlist() As String = {"N/A", "Medianera", "Esquinera", "Interseccion-T", "Esq. con 1 Acceso", "Otro", ""}
                    Return arrlist
                Case "APPEARANCE_RATING"
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "CST_INSIDE_APPEARANCE"
                    Dim arrlist(5) As String
                    arrlist = Spanishdefault
                    Return arrlist
                Case "ADDRESS1_BARRIER"
                    Dim arrlist() As String = {"Sin", "Total", "Parcial"}
                    Return arrlist
                Case "ADDRESS2_BARRIER"
                    Dim arrlist() As String = {"Sin", "Total", "Parcial"}
                    Return arrlist
                Case "NEAR_FAR_CORNER"
                    Dim arrlist() As String = {"N/A", "Cercana", "Lejana"}
                    Return arrlist
                Case "FORECOURT_LAYOUT"
                    Dim arrlist() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Return arrlist
                Case "Disposicion_Islas_GNV"
                    Dim arrlist() As String = {"N/A", "Otro", "Four Square", "Peaje"}
                    Dim arrlist2() As String = {"N/A", "Paralelo", "Four Square", "SS SG", "DS SG", "Otro"}
                    Dim arrlist3(3) As String

                    ' Version1 above 1 returns four labels, otherwise six; ReDim allocates an
                    ' array that the next assignment replaces.
                    If Version1 > 1 Then
                        arrlist3 = arrlist
                    Else
                        ReDim arrlist3(5)
                        arrlist3 = arrlist2
                    End If

                    Return arrlist3
                Case "PAYMENT_LOCATION"
                    Dim arrlist() As String = {" ", "Isla", "T-C", "Caseta"}
                    Return arrlist
                Case "LOTFRONT"
                    Dim arrlist() As String = {"Nenhum", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    Return arrlist
                Case "LOTDEPTH"
                    Dim arrlist() As String = {"Ningun", "< 20M", "21-30M", "31-40M", "41-60M", "61-100M", "> 100M"}
                    Return arrlist
                Case "ACCESSIBILITY_RATING"
                    Return Spanishdefault
                Case "CST_SELLING_AREA"
                    Dim arrlist() As String = {"N/A", "< 40", "41-80", "81-120M", "121-160", "> 160"}
                    Return arrlist
                Case "CST_STORE_TYPE"
                    Dim arrlist() As String = {"N/A", "Tienda Conv.", "Tienda Pequeña", "Stand-Alone"}
                    Return arrlist
                Case "CST_GONDOLAS_SIZE"
                    Dim arrlist() As String = {"N/A", "Pequeña", "Mediana", "Grande"}
                    Return arrlist
                Case "WSH_FAC_TYPE"
                    Dim arrlist() As String = {" ", "Manual", "Automatico"}
                    Return arrlist
            End Select

        End If

        Return Englishdefault
    End Function
    ''' <summary>
    ''' Stops blinkTimer so no further ticks fire, then disposes and clears the OutPen of every
    ''' image marker on objects. Each such marker must still have an OutPen, because calling Dispose
    ''' on Nothing throws.
    ''' </summary>
    Public Sub buttonStopBlink_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Stop the timer

        blinkTimer.Stop()

        For Each marker As GMap.NET.WindowsForms.GMapMarker In objects.Markers
            If TypeOf (marker) Is MYBCG.NET.GMapMarkerImage Then
                Dim gmethan As MYBCG.NET.GMapMarkerImage = TryCast(marker, MYBCG.NET.GMapMarkerImage)

                gmethan.OutPen.Dispose()
                gmethan.OutPen = Nothing
            End If
        Next

    End Sub

    ''' <summary>
    ''' Creates a new network drive mapping.
    ''' </summary>
    ''' <param name="UncPath">Network path to map to, eg \\Somecomputer\Somesharename</param>
    ''' <param name="DriveLetter">Drive letter to map to.</param>
    ''' <param name="Persistent">Boolean indicating whether to reconnect
    ''' this drive mapping at next logon.</param>
    ''' <param name="ConnectionUsername">Optional username.  Only required
    ''' if you need to connect as a user other than the one running the
    ''' current process.</param>
    ''' <param name="ConnectionPassword">Optional password.  Only required
    ''' if you need to connect as a user other than the one running the
    ''' current process.</param>
    Public Sub MapNetworkDrive(ByVal UncPath As String, ByVal DriveLetter As Char, ByVal Persistent As Boolean, Optional ByVal ConnectionUsername As String = Nothing, Optional ByVal ConnectionPassword As String = Nothing)

        ' A null or empty path is rejected before any Win32 call is made.
        If String.IsNullOrEmpty(UncPath) Then
            Throw New ArgumentException("No UNC path specified", "UncPath")
        End If

        Dim resource As New NETRESOURCE
        ' Type 1 is RESOURCETYPE_DISK; the local name becomes, for example, "Z:".
        resource.dwType = 1
        resource.lpLocalName = DriveLetter & ":"
        resource.lpRemoteName = UncPath

        Dim options As UInt32 = 0
        If Persistent Then
            ' Flag 1 is CONNECT_UPDATE_PROFILE, which records the mapping in the user profile so
            ' it is restored at the next logon.
            options = 1
        End If

        ' When the user name and password are Nothing, the connection is made with the credentials
        ' of the current process.
        Dim result As UInt32 = WNetAddConnection2(resource, ConnectionPassword, ConnectionUsername, options)

        'WNetAddConnection2 gives a more helpful error code than Marshal.GetLastWin32Error()
        If result <> 0 Then
            ' The returned value is a system error code, and Win32Exception turns it into its
            ' matching message text.
            Throw New Win32Exception(CType(result, Integer))
        End If

    End Sub

    Public Function GetUserName() As String
        If TypeOf My.User.CurrentPrincipal Is WindowsPrincipal Then

            Dim parts() As String = Split(My.User.Name, "\")
            Dim username As String = parts(1)
            GetUserName = username

        Else
            GetUserName = My.User.Name
        End If
    End Function


    ''' <summary>
    ''' Starts "net use" without waiting, so True means only that the process started, not that the
    ''' drive was mapped; with "Z" and "\\server\share" the arguments are "use Z: \\server\share".
    ''' </summary>
    Public Function MapDrive(ByVal driveLetter As String, _
                             ByVal UNCPath As String) As Boolean
        Dim si As New ProcessStartInfo("net.exe", _
                                       "use " & driveLetter & _
                                       ": " & UNCPath)
        si.UseShellExecute = False

        Try
            Dim objProcess As System.Diagnostics.Process = Process.Start(si)
            Return True
        Catch ex As Exception
            ' A failure to start net.exe is shown in a message box, and the function returns
            ' False.
            MsgBox(ex.Message)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Probes write access by creating check.txt in Directory and closing it at once; the file is
    ''' left in place, and an existing one is truncated. Any exception counts as no access and shows
    ''' a message box.
    ''' </summary>
    Public Function Do_U_Have_permission(Directory As String) As Boolean
        Dim canspecialWrite As Boolean = False
        Try
            File.Create(Directory & "\check.txt").Dispose()
            canspecialWrite = True
        Catch ex As Exception
        End Try

        If canspecialWrite = False Then
            MsgBox("Please check you default directory.  Does not seems to be a valid directory...")
            Return False
        Else
            Return True
        End If
    End Function



#Region "Recursos de la aplicacion (se usan mas de una vez)"

#End Region

End Module
