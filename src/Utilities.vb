' Shared state for the whole application lives here, including map overlays, filter strings, user
' and product settings, along with helpers for Win32 network shares, price-zone drawing, combo-box
' filling and logo lookup. To draw price zones, PriceZonesShow passes raw or hull points to
' DrawHull, which styles a GMapPolygon and usually adds it to polyHull_Overlay. For levels 1 and
' 2, outlet markers inside that polygon are turned into an "OUTL_ID=… or …" filter, which
' PriceShowSelected hands to an open, visible Frm_ZONES_DISPLAYvb. Each combo filler copies the
' first two columns of a source table into a new ID/Display table and binds it. Key_Num maps a
' brand to an index in PhotoListName, so that array must be filled before lookups return anything
' but 0.
Imports MySql.Data.MySqlClient
Imports GMap.NET
Imports GMap.NET.Internals
Imports GMap.NET.WindowsForms
Imports System.Data
Imports System.ComponentModel
Imports System.Drawing
Imports PointLatLng = GMap.NET.PointLatLng

Partial Public Module Utilities

    ''' <summary>
    ''' The Win32 success code that WNetAddConnection2 and WNetCancelConnection2 return; any other
    ''' value is an error code.
    ''' </summary>
    Public Const NO_ERROR As Integer = 0
    ''' <summary>
    ''' Passed as fForce to WNetCancelConnection2, where a nonzero value makes the share disconnect
    ''' even while files on it are open.
    ''' </summary>
    Public Const ForceDisconnect As Integer = 1
    ''' <summary>
    ''' The Win32 dwType value for a disk share in NETRESOURCE.
    ''' </summary>
    Public Const RESOURCETYPE_DISK As Long = 1

    ''' <summary>
    ''' ANSI ("A") entry point; NETRESOURCE goes ByRef so the API receives a pointer to the
    ''' structure.
    ''' </summary>
    Declare Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" (
    ByRef lpNetResource As NETRESOURCE,
    ByVal lpPassword As String,
    ByVal lpUserName As String,
    ByVal dwFlags As Integer
    ) As Integer

    ''' <summary>
    ''' lpName may be a local device name or a remote name; dwFlags controls whether the remembered
    ''' connection is also removed.
    ''' </summary>
    Declare Function WNetCancelConnection2 Lib "mpr" Alias "WNetCancelConnection2A" (
    ByVal lpName As String,
    ByVal dwFlags As Integer,
    ByVal fForce As Integer
    ) As Integer

    ''' <summary>
    ''' Copies a pixel rectangle from the source device context to the destination; dwRop picks the
    ''' raster operation, such as SRCCOPY below.
    ''' </summary>
    Declare Function BitBlt Lib "gdi32" Alias "BitBlt" (
    ByVal hDestDC As IntPtr,
    ByVal x As Integer,
    ByVal y As Integer,
    ByVal nWidth As Integer,
    ByVal nHeight As Integer,
    ByVal hSrcDC As IntPtr,
    ByVal xSrc As Integer,
    ByVal ySrc As Integer,
    ByVal dwRop As Integer
    ) As Integer

    ''' <summary>
    ''' Public module fields are visible to every form, so each value is whatever the last writer
    ''' left.
    ''' </summary>
    Public ghighwayId As Integer
    Public Archivo_Source As String
    Public fX_coord As Double
    Public fY_coord As Double
    Public Tactic_File_Name As String
    Public Tipo_de_Tactica As String
    Public Polygon_Enter_id As String
    Public MyProgessBarTactic As System.Windows.Forms.ToolStripProgressBar
    Public mystatusStripTactic As System.Windows.Forms.ToolStripStatusLabel
    Public Version1 As Integer
    Public polygonHighway As GMapPolygon
    Public tabComboDORVANEX As DataTable
    Public errorTable As DataTable
    Public DisplayDemogText As Boolean
    Public ApplicationUserTerritory As Integer
    Public DayMonthYear As Boolean
    Public tbHelp As DataTable
    Public tbTranslation As DataTable
    Public tbTranslationLK As DataTable
    Public Photos_Dir As String
    Public limit_max_lon As Single
    Public limit_min_lon As Single
    Public limit_max_lat As Single
    Public limit_min_lat As Single
    Public dt_OUTL As DataTable
    Public New_Tactic_id As Integer
    Public frmThematic1 As frmThematic1
    Public polygon As GMapPolygon
    Public Producto As Integer
    Public Prev_Center As PointLatLng
    Public _Label As String
    Public Model As String

    Public HelpFile As String = "Help.chm"
    Public swtiching_markets As Boolean = False
    Public LoggedId As Integer = 0
    Public Called_From_ProcessTactic As Boolean = False
    Public gTacticCheckNodeWhere As String = ""
    Public NB_Cancel_Early As Boolean = False
    Public New_EDS As Boolean = False
    Public New_Tactic_File As Boolean = False
    ''' <summary>
    ''' Indexed by product number, with slot 0 empty so that numbers 1 to 4 map directly; the
    ''' default Active_Product of 1 gives "CVS".
    ''' </summary>
    Public Nombre_Productos() As String = {"", "CVS", "SUPER", "T-C", "GNV"}

    Public pointsBoundary As New List(Of PointLatLng)

    Public Active_Product As Integer = 1
    Public Active_Product_Name As String = ""
    Public rThereCircles As Boolean = False

#Region "Functions External"
    ''' <summary>
    ''' The raster-operation code that makes BitBlt copy source pixels unchanged.
    ''' </summary>
    Const SRCCOPY As Integer = &HCC0020 'Source Capy used by BitBlt

    ''' <summary>
    ''' Walks open forms from last to first and reloads the tree of the first TACTIC_MAIN found with
    ''' the "TACTIC_DATE" mode; Exit For means only one form is refreshed, and nothing happens if
    ''' none is open.
    ''' </summary>
    Public Sub REFRES_TACTIC_TREE()
        Dim i As Integer
        For i = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms(i).Name = "TACTIC_MAIN" Then
                CType(My.Application.OpenForms(i), TACTIC_MAIN).Load_TREE("TACTIC_DATE")
                Exit For
            End If
        Next
    End Sub

#End Region


#Region "PRICE"

    Public Product4modeled As Boolean = False
    Public Product5modeled As Boolean = False
    ''' <summary>
    ''' Thirteen numeric format strings. "F2" gives 1234.5 as "1234.50", while "#,###" gives
    ''' "1,235", and a zero value under "#,###" formats as an empty string.
    ''' </summary>
    Public PuntoDecimal() As String = {"F2", "F2", "#,###", "F2", "#,###", "#,###", "F2", "#,###", "#,###", "F0", "#,###", "F2", "#,###"}

    ''' <summary>
    ''' Each overlay is created once at module load and reused. The price-zone helpers write to
    ''' polyHull_Overlay and read markers from Outlet_Overlay.
    ''' </summary>
    Public Outlet_Overlay As New GMapOverlay("markers")
    Public polyOverlay As New GMapOverlay("polygons")
    Public Circle_Overlay As New GMapOverlay("circles")
    Public Traffic_Overlay As New GMapOverlay("traffic")
    Public Demographics_Overlay As New GMapOverlay("demographics")
    Public Demographics_Overlay_areas As New GMapOverlay("demographics_areas")
    Public KML_Overlay As New GMapOverlay("kml")
    Public Dist_Overlay As New GMapOverlay("Distance")
    Public Image_Overlay As New GMapOverlay("Image")
    Public TMP_LAYER_Overlay As New GMapOverlay("tmp_Layer")
    Public polyHull_Overlay As New GMapOverlay("polyHull")
    ''' <summary>
    ''' ReadOnly only fixes the reference; markers and polygons can still be added to or removed
    ''' from these overlays.
    ''' </summary>
    Public ReadOnly objects As New GMapOverlay("objects")
    Public ReadOnly objectsSquare As New GMapOverlay("objectsSquare")
    Public routesOverlay As New GMapOverlay("routes")
    Public ReadOnly objectsPoi As New GMapOverlay("objectsPoi")
    Public ReadOnly routes As New GMapOverlay("routes")
    Public ReadOnly polygons As New GMapOverlay("polygons")
    Public ReadOnly objectsMark As New GMapOverlay("objectsMark")

    Public Action_String As String = ""
    Public Language As String = "English"
    Public app_for_JPsurvey As Boolean = False
    Public ApplicationNameRegistro As String = "DORVANEX Analyzer"
    Public ApplicationEmpresaUser As String = "None"
    Public ApplicationUserPassword As String = ""
    Public ApplicationUserID As Integer = 0
    Public ApplicationUserTypeID As Integer = 0
    Public ApplicationUsernAME As String = ""
    Public timebomb As Integer = 900000
    Public EntroDORVANEX As Boolean = False
    Public New_OUTL_ID As Integer = 0
    Public Logos_Dir As String = "Images\"
    Public Market_Name As String = ""
    Public Country_name As String = ""
    Public KML_DIR As String = ""
    Public version_RO_FORM As Integer = 0
    Public isMoveOutl As Boolean = False
    Public isMoveTraff As Boolean = False
    Public isMoveDemo As Boolean = False
    Public isCreateNewOutlet As Boolean = False
    Public isCreateNewDemographic As Boolean = False
    Public isCreateNewTraffic As Boolean = False
    Public myLblstoDisplay As String = ""
    Public Draw_Poly_Flag As Boolean = False
    Public Edit_Poly_Flag As Boolean = False
    Public Draw_Circle_Flag As Boolean = False
    Public Polygon_Edit_NAME As String = ""
    Public OUTL_FILTER As String = ""
    Public gTreeCheckNodeWhere As String = ""
    Public Overlay_Name() As String = {"", "", "", "", "", "", "", "", "", "", "", ""}
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds five elements, indexes 0 to 4.
    ''' </summary>
    Public DORVANEX_RANGO(4) As Integer
    Public AREA_ID As Integer = 0
    Public Edit_Polygon As Boolean = False
    Public _AppID As Integer = 0
    Public is_Offline_mode As Boolean = False
    Private is_DORVANEXApp_Loading As Boolean = False
    Public is_Tile_position_Fetch As Boolean = False
    Public blinkTimer As New System.Windows.Forms.Timer
    Public Active_TACTIC_ID As Integer = 0
    ''' <summary>
    ''' Nine slots, 0 to 8, searched by Key_Num; slots never assigned stay Nothing.
    ''' </summary>
    Public PhotoListName(8) As String
    Public photoList As New ImageList
    Public DefaultLogo As String = "WHITE FLAG.PNG"
    Public DefaultLogoTC As String = "CVS_GAS.PNG"
    Public DmdDsl100 As Boolean = False

    ''' <summary>
    ''' Removes only the price-zone polygons; every other overlay is left as is.
    ''' </summary>
    Public Sub PriceZonesClear()
        polyHull_Overlay.Polygons.Clear()
    End Sub

    ''' <summary>
    ''' Builds the polygon and styles it by level. Levels 1, 3 and any other level except 4 add it
    ''' to polyHull_Overlay, while level 4 returns it styled but not added. Level 1 uses a fill
    ''' alpha of 0, so only the outline shows; the rest use a faint red at alpha 25. The title
    ''' serves as both Name and Tag.
    ''' </summary>
    Private Function DrawHull(title As String, points As Object, level As Integer, color As Color) As GMapPolygon
        Dim myHull As New GMapPolygon(points, "polygon")
        If level = 3 Then
            myHull.Fill = New SolidBrush(System.Drawing.Color.FromArgb(25, System.Drawing.Color.Red))
            myHull.Name = title
            myHull.Stroke = New Pen(Color.FromArgb(80, Color.Black), 3)
            myHull.Tag = title
            polyHull_Overlay.Polygons.Add(myHull)
        ElseIf level = 4 Then
            myHull.Fill = New SolidBrush(System.Drawing.Color.FromArgb(25, System.Drawing.Color.Red))
            myHull.Name = title
            myHull.Stroke = New Pen(Color.FromArgb(80, Color.Black), 3)
            myHull.Tag = title
        ElseIf level = 1 Then

            myHull.Fill = New SolidBrush(System.Drawing.Color.FromArgb(0, System.Drawing.Color.Red))
            myHull.Name = title
            myHull.Stroke = New Pen(Color.FromArgb(80, Color.Black), 3)
            myHull.Tag = title
            polyHull_Overlay.Polygons.Add(myHull)

        Else
            myHull.Fill = New SolidBrush(System.Drawing.Color.FromArgb(25, System.Drawing.Color.Red))
            myHull.Name = title
            myHull.Stroke = New Pen(Color.FromArgb(80, Color.Black), 3)
            myHull.Tag = title

            polyHull_Overlay.Polygons.Add(myHull)
        End If

        Return myHull
    End Function

    ''' <summary>
    ''' Dispatches on level. Levels -1 and 0 draw the raw points as a transparent outline, level 5
    ''' draws them with level-3 styling, and level 4 builds an unattached polygon. Levels 2 and 3
    ''' first reduce the points to a hull, and levels 1 and 2 also select the outlets inside. Any
    ''' other level draws nothing. ptsHull is late-bound, and levels 2 and 3 read its Count.
    ''' </summary>
    Public Sub PriceZonesShow(ByVal level As Integer, ByVal myOUTL As String, ByVal title As String, color As Color, ptsHull As Object)
        If level = -1 Then
            DrawHull(title, ptsHull, 1, Color.Red)


        Else


            If level = 0 Then
                DrawHull(title, ptsHull, 1, Color.Red)
            End If
            If level = 1 Then

                ' Level 1 tests markers against the polygon of the raw points, not against a hull.
                Dim myPolygon As GMapPolygon = DrawHull(title, ptsHull, level, Color.Red)
                Dim selectedStr As String = ""
                ' Loop through the markers
                For m As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                    Dim marker As GMapMarker = Outlet_Overlay.Markers(m)
                    Dim mPos As PointLatLng = marker.Position

                    If myPolygon.IsInside(mPos) Then

                        ' Tags shorter than three characters would make Substring throw. Markers
                        ' whose tag does not start with "OUT" are skipped. Two matches, 7 and 9,
                        ' build "OUTL_ID=7 or OUTL_ID=9 or ".
                        If marker.Tag.ToString.Substring(0, 3).ToUpper = "OUT" Then
                            ' The outlet id of the tag "OUTLET|7|0" follows "OUTL_ID=": "OUTL_ID=7 or ".
                            selectedStr = selectedStr + "OUTL_ID=" + marker.Tag.ToString.Split("|"c)(1) + " or "
                        End If
                    End If
                Next
                ' If no outlet lies inside, selectedStr is empty and PriceShowSelected returns at
                ' once.
                PriceShowSelected(selectedStr, level, myOUTL)

            End If
            If level = 4 Then
                DrawHull(title, ptsHull, level, color.Red)


            End If
            If level = 5 Then
                DrawHull(title, ptsHull, 3, color.Red)

            End If


            If level = 3 Then


                Dim pointHull As New List(Of PointLatLng)
                ' chainHull_2D receives the input points, their count and the empty pointHull
                ' list, which is then drawn as the zone using the caller's color.
                Dim Convex_hull As New DRANENIX.ConvexHullDORVANEX
                Convex_hull.chainHull_2D(ptsHull, ptsHull.Count, pointHull)
                DrawHull(title, pointHull, level, color)

            End If
            If level = 2 Then


                Dim pointHull As New List(Of PointLatLng)
                Dim Convex_hull As New DRANENIX.ConvexHullDORVANEX
                Convex_hull.chainHull_2D(ptsHull, ptsHull.Count, pointHull)

                ' Same outlet selection as level 1, but tested against the hull polygon.
                Dim myPolygon As GMapPolygon = DrawHull(title, pointHull, level, color)
                Dim selectedStr As String = ""
                ' Loop through the markers
                For m As Integer = 0 To Outlet_Overlay.Markers.Count - 1
                    Dim marker As GMapMarker = Outlet_Overlay.Markers(m)
                    Dim mPos As PointLatLng = marker.Position

                    If myPolygon.IsInside(mPos) Then

                        If marker.Tag.ToString.Substring(0, 3).ToUpper = "OUT" Then
                            selectedStr = selectedStr + "OUTL_ID=" + marker.Tag.ToString.Split("|"c)(1) + " or "
                        End If
                    End If
                Next
                PriceShowSelected(selectedStr, level, myOUTL)


            End If

        End If

    End Sub
    ''' <summary>
    ''' Does nothing for an empty filter or when no visible Frm_ZONES_DISPLAYvb is open.
    ''' </summary>
    Private Sub PriceShowSelected(ByVal selected As String, ByVal level As Integer, ByVal myOUTL As String)
        If selected.Length = 0 Then Exit Sub

        ' Drops the last three characters, "or ", of the final " or ", so "OUTL_ID=7 or "
        ' becomes "OUTL_ID=7 " with one trailing space.
        selected = selected.Substring(0, selected.Length - 3)
        ' The search has no Exit For, so with several such forms open the one at the lowest index
        ' wins.
        Dim frm As Frm_ZONES_DISPLAYvb = Nothing
        Dim i As Integer
        For i = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms(i).Name = "Frm_ZONES_DISPLAYvb" Then
                frm = CType(My.Application.OpenForms(i), Frm_ZONES_DISPLAYvb)
            End If
        Next

        If Not frm Is Nothing Then
            If frm.Visible Then
                ' Receives the trimmed filter, e.g. "OUTL_ID=7 or OUTL_ID=9 ".
                frm.setSelected(selected, level, myOUTL)
            End If
        End If

    End Sub
#End Region

#Region "DATE"
    ''' <summary>
    ''' Fields are not zero-padded, so month 3, day 5 and time 9:07:03 appear as "-3-5 9:7:3". Hour
    ''' is 0 to 23 from DateTime.Hour.
    ''' </summary>
    Public Function AssembleDateTime(ByVal fecha As DateTime) As String
        Return fecha.Year & "-" & fecha.Month & "-" & fecha.Day & " " & fecha.Hour & ":" & fecha.Minute & ":" & fecha.Second
    End Function
#End Region

#Region "Comboboxes"

    ''' <summary>
    ''' Sets DropDownWidth to the widest item text measured in Arial 9, creating and disposing a
    ''' font per item. With no items the width is set to 0. Items are measured by ToString, not by
    ''' DisplayMember.
    ''' </summary>
    Public Sub TS_comboBox_Autosize(sender As ToolStripComboBox)
        Dim newWidth As Integer = 0
        For i As Integer = 0 To sender.Items.Count - 1
            Using f As New Font("Arial", 9)


                newWidth = Math.Max(TextRenderer.MeasureText(sender.Items(i).ToString(), f).Width, newWidth)
            End Using
        Next
        sender.DropDownWidth = newWidth
    End Sub
    ''' <summary>
    ''' Column values are stored in string columns, so the placeholder ID 0 becomes "0". Any
    ''' exception during copying or binding shows a message box instead of reaching the caller.
    ''' </summary>
    Public Sub FillStripComboBox(ByVal Combo As System.Windows.Forms.ToolStripComboBox, ByVal tb As System.Data.DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")

        'Fills a combobox using a view as its source of data
        Dim cmbData As New DataTable
        Dim dcID As New DataColumn
        Dim dcDisplay As New DataColumn
        Dim drData As DataRow
        Dim X As Integer

        'Set column drop-downlist
        dcID.DataType = System.Type.GetType("System.String")
        dcID.ColumnName = "ID"
        cmbData.Columns.Add(dcID)

        dcDisplay.DataType = System.Type.GetType("System.String")
        dcDisplay.ColumnName = "Display"
        cmbData.Columns.Add(dcDisplay)

        ' Inserted before the data rows so the placeholder is the first entry in the list.
        If FirstEmpty Then

            drData = cmbData.NewRow()
            drData.Item(0) = 0
            If Text = "" Then
                drData.Item(1) = ""
            Else
                drData.Item(1) = Text
            End If

            cmbData.Rows.Add(drData)

            drData = Nothing
        End If

        Try
            X = 0
            ' A Nothing table, or one with fewer than two columns, throws inside the Try and ends
            ' in the message box; columns past the second are ignored.
            While X < tb.Rows.Count
                drData = cmbData.NewRow()
                drData.Item(0) = tb.Rows(X).Item(0)
                drData.Item(1) = tb.Rows(X).Item(1)

                cmbData.Rows.Add(drData)

                drData = Nothing

                X = X + 1
            End While

            'Set source for the data in the ComboBox 

            With Combo.ComboBox
                .ValueMember = "ID"
                .DisplayMember = "Display"
                .DataSource = cmbData
            End With
        Catch x1 As Exception
            MsgBox("Failure to insert ComboBox")
        End Try

    End Sub
    ''' <summary>
    ''' Uses GetItemText, so data-bound items are measured by their displayed text. The result is
    ''' padded by 2 pixels, and the width is left unchanged when there are no items.
    ''' </summary>
    Public Sub set_dropdownwith(combo As System.Windows.Forms.ToolStripComboBox)
        Dim newWidth As Integer = 0
        Dim s As String
        Dim f As New Font("Arial", 9)

        For y As Integer = 0 To combo.Items.Count - 1
            s = combo.ComboBox.GetItemText((combo.ComboBox.Items(y)))
            newWidth = Math.Max(TextRenderer.MeasureText(combo.ComboBox.GetItemText((combo.ComboBox.Items(y))), f).Width, newWidth)
        Next
        If newWidth > 0 Then
            combo.ComboBox.DropDownWidth = newWidth + 2
        End If
    End Sub
    ''' <summary>
    ''' The Extension attribute allows the call form combo.FillComboBox(tb, True).
    ''' </summary>
    <System.Runtime.CompilerServices.Extension>
    Public Sub FillComboBox(ByVal Combo As System.Windows.Forms.ComboBox, ByVal tb As System.Data.DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")

        'Fills a combobox using a view as its source of data
        Dim cmbData As New DataTable
        Dim dcID As New DataColumn
        Dim dcDisplay As New DataColumn
        Dim drData As DataRow
        Dim X As Integer

        'Set column drop-downlist
        dcID.DataType = System.Type.GetType("System.String")
        dcID.ColumnName = "ID"
        cmbData.Columns.Add(dcID)

        dcDisplay.DataType = System.Type.GetType("System.String")
        dcDisplay.ColumnName = "Display"
        cmbData.Columns.Add(dcDisplay)

        If FirstEmpty Then

            drData = cmbData.NewRow()
            drData.Item(0) = 0
            If Text = "" Then
                drData.Item(1) = ""
            Else
                drData.Item(1) = Text
            End If

            cmbData.Rows.Add(drData)

            drData = Nothing
        End If

        Try
            X = 0
            While X < tb.Rows.Count
                drData = cmbData.NewRow()
                ' Unlike FillStripComboBox, both cells go through AccessFunctions.NZ, with 0 and "" as
                ' fallbacks.
                drData.Item(0) = AccessFunctions.NZ(tb.Rows(X).Item(0), 0)
                drData.Item(1) = AccessFunctions.NZ(tb.Rows(X).Item(1), "")

                cmbData.Rows.Add(drData)

                drData = Nothing

                X = X + 1
            End While

            'Set source for the data in the ComboBox 

            With Combo
                .ValueMember = "ID"
                .DisplayMember = "Display"
                .DataSource = cmbData
            End With
        Catch x1 As Exception
            MsgBox("Failure to insert ComboBox")
        End Try

    End Sub

    ''' <summary>
    ''' Binds the inner ComboBox of the Syncfusion tool-strip control, setting DataSource before
    ''' ValueMember and DisplayMember.
    ''' </summary>
    Public Sub FillComboBoxAdv(ByVal Combo As Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx, ByVal tb As System.Data.DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")

        'Fills a combobox using a view as its source of data
        Dim cmbData As New DataTable
        Dim dcID As New DataColumn
        Dim dcDisplay As New DataColumn
        Dim drData As DataRow
        Dim X As Integer

        'Set column drop-downlist
        dcID.DataType = System.Type.GetType("System.String")
        dcID.ColumnName = "ID"
        cmbData.Columns.Add(dcID)

        dcDisplay.DataType = System.Type.GetType("System.String")
        dcDisplay.ColumnName = "Display"
        cmbData.Columns.Add(dcDisplay)

        If FirstEmpty Then

            drData = cmbData.NewRow()
            drData.Item(0) = 0
            If Text = "" Then
                drData.Item(1) = ""
            Else
                drData.Item(1) = Text
            End If

            cmbData.Rows.Add(drData)

            drData = Nothing
        End If

        Try
            X = 0
            While X < tb.Rows.Count
                drData = cmbData.NewRow()
                drData.Item(0) = AccessFunctions.NZ(tb.Rows(X).Item(0), 0)
                drData.Item(1) = AccessFunctions.NZ(tb.Rows(X).Item(1), "")

                cmbData.Rows.Add(drData)

                drData = Nothing

                X = X + 1
            End While

            'Set source for the data in the ComboBox 

            Combo.ComboBox.DataSource = cmbData
            Combo.ComboBox.ValueMember = "ID"
            Combo.ComboBox.DisplayMember = "Display"
        Catch x1 As Exception
            MsgBox("Failure to insert ComboBox")
        End Try

    End Sub
    Public Sub FillComboBoxIcon(ByVal Combo As ComboIcon, ByVal tb As System.Data.DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")

        'Fills a combobox using a view as its source of data
        Dim cmbData As New DataTable
        Dim dcID As New DataColumn
        Dim dcDisplay As New DataColumn
        Dim drData As DataRow
        Dim X As Integer

        'Set column drop-downlist
        dcID.DataType = System.Type.GetType("System.String")
        dcID.ColumnName = "ID"
        cmbData.Columns.Add(dcID)

        dcDisplay.DataType = System.Type.GetType("System.String")
        dcDisplay.ColumnName = "Display"
        cmbData.Columns.Add(dcDisplay)

        If FirstEmpty Then

            drData = cmbData.NewRow()
            drData.Item(0) = 0
            If Text = "" Then
                drData.Item(1) = ""
            Else
                drData.Item(1) = Text
            End If

            cmbData.Rows.Add(drData)

            drData = Nothing
        End If

        Try
            X = 0
            While X < tb.Rows.Count
                drData = cmbData.NewRow()
                drData.Item(0) = AccessFunctions.NZ(tb.Rows(X).Item(0), 0)
                drData.Item(1) = AccessFunctions.NZ(tb.Rows(X).Item(1), "")

                cmbData.Rows.Add(drData)

                drData = Nothing

                X = X + 1
            End While

            'Set source for the data in the ComboBox 

            With Combo
                .DataSource = cmbData
                .ValueMember = "ID"
                .DisplayMember = "Display"
            End With
        Catch x1 As Exception
            MsgBox("Failure to insert ComboBox")
        End Try

    End Sub

    ''' <summary>
    ''' Both columns are DateTime, so the placeholder stores DBNull. A non-empty Text must convert
    ''' to a DateTime; that assignment lies outside the Try, so a failed conversion reaches the
    ''' caller.
    ''' </summary>
    Public Sub FillComboBoxDate(ByVal Combo As System.Windows.Forms.ComboBox, ByVal tb As System.Data.DataTable, ByVal FirstEmpty As Boolean, Optional ByVal Text As String = "")
        'Fills a combobox using a view as its source of data
        Dim cmbData As New DataTable
        Dim dcID As New DataColumn
        Dim dcDisplay As New DataColumn
        Dim drData As DataRow
        Dim X As Integer

        dcID.DataType = System.Type.GetType("System.DateTime")
        dcID.ColumnName = "ID"
        cmbData.Columns.Add(dcID)

        dcDisplay.DataType = System.Type.GetType("System.DateTime")
        dcDisplay.ColumnName = "Display"
        cmbData.Columns.Add(dcDisplay)

        If FirstEmpty Then

            drData = cmbData.NewRow()
            drData.Item(0) = DBNull.Value
            If Text = "" Then
                drData.Item(1) = DBNull.Value
            Else
                drData.Item(1) = Text
            End If

            cmbData.Rows.Add(drData)

            drData = Nothing
        End If

        Try
            X = 0
            While X < tb.Rows.Count
                drData = cmbData.NewRow()
                ' Source cells must convert to DateTime as well; a failure here is caught and
                ' shown in the message box.
                drData.Item(0) = tb.Rows(X).Item(0)
                drData.Item(1) = tb.Rows(X).Item(1)

                cmbData.Rows.Add(drData)

                drData = Nothing

                X = X + 1
            End While

            'Set source for the data in the ComboBox 

            With Combo
                .DataSource = cmbData
                .ValueMember = "ID"
                .DisplayMember = "Display"
            End With
        Catch x1 As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

#End Region

#Region "Logos"
    ''' <summary>
    ''' Returns the index of the slot equal to the brand plus ".PNG" or ".BMP", upper-cased; "abc"
    ''' matches "ABC.PNG". Only the brand side is upper-cased, so slots must already be upper case.
    ''' With no match it returns the last default-logo slot found, or 0. A Nothing brand returns 0
    ''' at once.
    ''' </summary>
    Public Function Key_Num(ByVal Marca As String, ByVal Prod As Integer) As Integer
        Dim i As Integer = 0
        Dim defaultKey As Integer = 0
        If Marca Is Nothing Then
            Return defaultKey
        Else
            For i = 0 To PhotoListName.Length - 1
                ' An exact match returns immediately, so a default found at a lower index does not
                ' matter; Nothing slots compare as empty strings and never match.
                If (AccessFunctions.NZ(Marca, "DORVANEX").ToString() & ".PNG").ToUpper = PhotoListName(i) Or (AccessFunctions.NZ(Marca, "DORVANEX").ToString() & ".BMP").ToUpper = PhotoListName(i) Then
                    Return i
                End If
                If PhotoListName(i) IsNot Nothing Then
                    ' Product 3 falls back to DefaultLogoTC. Other products accept DefaultLogo or
                    ' a slot named "MARKET", and the later slot wins.
                    If Prod = 3 Then
                        If DefaultLogoTC.ToUpper = PhotoListName(i).ToUpper Then
                            defaultKey = i
                        End If
                    Else
                        If DefaultLogo.ToUpper = PhotoListName(i).ToUpper Then
                            defaultKey = i
                        ElseIf "MARKET" = PhotoListName(i).ToUpper Then
                            defaultKey = i
                        End If
                    End If
                End If
            Next
            Return defaultKey
        End If
    End Function
#End Region
End Module
