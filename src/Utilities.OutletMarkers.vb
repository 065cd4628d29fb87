' Builds the map's outlet layers from the OUTL table. Load_Dt_OUTL_Markers clears the shared
' dt_OUTL table and the Outlet_Overlay and objectsSquare overlays, then queries outlets with a
' filter built from the settings. It fills an autocomplete table and a combo box and adds an image
' pin for each outlet that has a latitude; outside survey mode it also adds a dotted colored
' square through Outlet_Square_Theme. Draw_DORVANEX_LOGO keeps one logo marker on the objects
' overlay, moving it if it exists and creating it if not. Field_Exits_in_Table looks up a column
' in information_schema, and IsLoaded tests a form reference.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Dynamic
Imports System.Math
Imports System.Security.Permissions
Imports Newtonsoft.Json
Imports System.Linq.Expressions
Imports System.ComponentModel
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.ToolTips
Imports MyUtilGeneral
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Linq


Partial Public Module Utilities

    Public Sub Outlet_Square_Theme(ByVal DORVANEXPoint As PointLatLng, ByVal mytooltiptxt As String, ByVal mycolor As Color, _
                                   ByVal MyOUTLNAME As String, ByVal myBCGID As String, ByVal size As Integer, Optional ByVal Tactic_Increment As Integer = 0)

        ' Maps the sign of Tactic_Increment to a code: for example 3 gives 2, -1 gives 1, and the
        ' default 0 keeps 0.
        Dim transpCode As Integer = 0
        If Tactic_Increment > 0 Then
            transpCode = 2 ' MORE PLANS
        ElseIf Tactic_Increment < 0 Then
            transpCode = 1 'LESS PLANS
        End If

        Dim square As BGGmapMarkerRect = New BGGmapMarkerRect(DORVANEXPoint)
        ' make code more cleaner with this // short code
        With square
            .InnerMarker = Nothing
            .ToolTipMode = MarkerTooltipMode.OnMouseOver
            .Pen.Color = mycolor
            .Pen.DashStyle = Drawing2D.DashStyle.Dot
            ' The square is drawn 4 pixels wider than the requested size, so the 23 passed by
            ' Load_Dt_OUTL_Markers gives a 27 by 27 square.
            .Size = New Size(size + 4, size + 4)
            ' Count is read before the Add below, so the first square is tagged "SQUARE|0".
            ' Because Load_Dt_OUTL_Markers clears the overlay first, the number matches the
            ' square's index.
            .Tag = "SQUARE|" & objectsSquare.Markers.Count
            .Captions_TOP = myBCGID
            .Captions_BOT = MyOUTLNAME
            .Color_Tranp_Code = transpCode
        End With
        objectsSquare.Markers.Add(square)
    End Sub

    Public Function IsLoaded(strFrmName As Form) As Boolean
        ' Set to true if form Is loaded
        If strFrmName Is Nothing Then
            ' strFrmName Is Nothing, set False
            Return False
        End If
        ' Returns True for any form reference that is not Nothing, whether or not the form is
        ' shown.
        Return True
    End Function

    Public Function Field_Exits_in_Table(ByVal myTlb_name As String, ByVal myColumn_name As String) As Boolean
        ' Backslashes are doubled before quotes so both survive inside a MySQL string literal; for
        ' example O'Brien becomes O''Brien. The schema comes from BD.getname(), so only the
        ' current database is searched.
        Dim strSqlq As String = ("SELECT * FROM information_schema.COLUMNS " & _
                                  " WHERE TABLE_SCHEMA='" & BD.getname() & "'" & _
                                  " and TABLE_NAME = '" & Replace(Replace(myTlb_name, "\", "\\"), "'", "''") & "' " & _
                                  " AND COLUMN_NAME = '" & Replace(Replace(myColumn_name, "\", "\\"), "'", "''") & "'")
        Dim dt As DataTable = BD.QueryView(strSqlq)
        If dt.Rows.Count > 0 Then
            ' ST_tlb SI EXISTE
            Return True
        Else
            ' No matching row means the column does not exist in that table, or the table itself
            ' does not exist.
            Return False
        End If
    End Function

    Public Sub Load_Dt_OUTL_Markers(ByVal act_prod As Integer, ByRef tbAutoComplete As DataTable, ByRef cboOutlets As ToolStripComboBox, ByVal ImageList1 As System.Windows.Forms.ImageList, Optional ByVal Get_OUTL_Select As String = "")
        'When it´s not JPSURVEY>> THEN NOT needed  TYPE_BUSINESS_LK =3 

        ' CLEAR IF DATATABLE IS AVAILABLE
        If Not dt_OUTL Is Nothing Then
            ' Only the rows are cleared; the query below replaces dt_OUTL with a new table anyway.
            dt_OUTL.Rows.Clear()
        End If

        If Outlet_Overlay.Markers.Count > 0 Then Outlet_Overlay.Markers.Clear()
        If objectsSquare.Markers.Count > 0 Then objectsSquare.Markers.Clear()

        'here if we need to show closed markers or not:
        If My.Settings.ShowClosedOUTL = True And My.Settings.OUTL_FILTER <> "" Then
            ' Showing closed outlets keeps only the user filter. Otherwise a test on the active
            ' product's offer column is added. For example, with filter "REGION=2" and
            ' Active_Product 3 the result is " Where REGION=2 And OUTL.P3_OFFR_ANS=1".
            OUTL_FILTER = "Where " & My.Settings.OUTL_FILTER
        ElseIf My.Settings.ShowClosedOUTL = True And My.Settings.OUTL_FILTER = "" Then
            OUTL_FILTER = ""
        ElseIf My.Settings.ShowClosedOUTL = False And My.Settings.OUTL_FILTER <> "" Then
            OUTL_FILTER = " Where " & My.Settings.OUTL_FILTER & " And OUTL.P" & Active_Product & "_OFFR_ANS=1"
        Else
            OUTL_FILTER = " Where OUTL.P" & Active_Product & "_OFFR_ANS=1"
        End If

        Dim dt As DataColumn
        Dim dv As DataView

        If app_for_JPsurvey Then
            dt_OUTL = BD.queryDataTable("Select outl_id, Concat(outl_id,' / ',outl_name) as Name, outl_name, p" & Active_Product & "_br_name,TYPE_OF_OPERATION, p" & Active_Product & "_offr_ans, p" & Active_Product & "_vol,  laty_num ,lonx_num,TYPE_BUSINESS_LK From OUTL Order by outl_id;")
        Else
            Dim TYPE_BUS As String = ""
            If Model = "JPCST" Then
                TYPE_BUS = " ,Type_Business_LK "
            End If
            Dim STR = "Select outl_id, Concat(outl_id,' / ',outl_name) as Name, outl_name, p" & Active_Product & "_br_name,TYPE_OF_OPERATION, p" & Active_Product & "_offr_ans, p" & Active_Product & "_vol,laty_num ,lonx_num " & TYPE_BUS & " From OUTL  " & OUTL_FILTER & "  Order by OUTL_ID;"
            dt_OUTL = BD.queryDataTable(STR)
        End If

        ' Filed the Dt_OUTL for the AUTOCOMPLETE:
        If Not tbAutoComplete Is Nothing Then
            ' tbAutoComplete must already exist: the Nothing check only guards this clearing, and
            ' the Columns.Add calls below use the table directly.
            tbAutoComplete.Clear()
            tbAutoComplete.Columns.Clear()
        End If

        dt = New DataColumn
        dt.DataType = Type.GetType("System.String")
        dt.ColumnName = "word"
        tbAutoComplete.Columns.Add(dt)

        dt = Nothing
        dt = New DataColumn

        dt.DataType = Type.GetType("System.String")
        dt.ColumnName = "brand"
        tbAutoComplete.Columns.Add(dt)

        dv = New DataView(dt_OUTL)
        dv.Sort = "OUTL_ID asc"

        'save outlets to cbo
        FillStripComboBox(cboOutlets, dt_OUTL, False, "")

        If Model = "JPCST" Then

        Else
            'Set the Default Logo for the the Hyperlink to the page for the company: 
            'Set the Default logo if there is not logo setup in the photo_list DB table
            If Active_Product = 3 Then
                ' DefaultLogo is set only when Model is not "JPCST"; under "JPCST" it keeps
                ' whatever value it already had.
                DefaultLogo = "CVS_GAS.PNG"
            Else
                DefaultLogo = "WHITE FLAG.PNG"
            End If
        End If


        'EACH MARKER ADD IT:
        Dim marker_num As Integer = 0
        Dim OUTLET_NAME As String = "..."
        'GET japan photo to change cell

        For i = 0 To dt_OUTL.Rows.Count - 1
            Dim dr_outl As DataRow = dt_OUTL.Rows(i)
            Dim NewRw As DataRow = tbAutoComplete.NewRow

            ' Each outlet gets an autocomplete row, even one without coordinates. Columns are read
            ' with act_prod here but the query named them with Active_Product, so both must name
            ' the same product.
            NewRw(0) = (dr_outl.Item("OUTL_ID") & " / " & NZ(dr_outl.Item("OUTL_NAME"), "")).ToString
            NewRw(1) = NZ(dr_outl.Item("P" & act_prod & "_BR_Name"), "").ToString
            tbAutoComplete.Rows.Add(NewRw)

            ' Rows without a latitude get no pin and no square, and they do not advance
            ' marker_num. The number in each tag therefore counts only the pins actually placed.
            If IsDBNull(dr_outl("LATY_NUM")) = False Then
                Dim pin As MYBCG.NET.GMapMarkerImage
                Dim _OUTLET_NAME As String
                ' Operation types 6 and 7 replace the brand name with a fixed label. That label
                ' becomes the image key passed to Key_Num.
                Select Case NZ(dr_outl("TYPE_OF_OPERATION"), 0)
                    Case 6
                        _OUTLET_NAME = "UNDER CONSTRUCTION"
                    Case 7
                        _OUTLET_NAME = "NOT INCLUDED"
                    Case Else
                        _OUTLET_NAME = NZ(dr_outl("p" & act_prod & "_br_name"), "")
                End Select
                Dim My_Move_pic As Image
                If Model = "JPCST" Then
                    ' Under "JPCST", an outlet whose key resolves to "CVS.PNG" and whose business
                    ' type is 3 gets SUPER.PNG loaded from Logos_Dir instead of the image list
                    ' entry.
                    If (PhotoListName(Key_Num(_OUTLET_NAME, Active_Product)) = "CVS.PNG" And NZ(dr_outl("TYPE_BUSINESS_LK"), 0) = 3) Then
                        My_Move_pic = Image.FromFile(Logos_Dir & "SUPER.PNG")
                    Else
                        My_Move_pic = ImageList1.Images.Item(Key_Num(_OUTLET_NAME, Active_Product))
                    End If
                Else
                    My_Move_pic = ImageList1.Images.Item(Key_Num(_OUTLET_NAME, Active_Product))
                End If

                pin = New MYBCG.NET.GMapMarkerImage(New PointLatLng(dr_outl("LATY_NUM"), dr_outl("LONX_NUM")), My_Move_pic, True)
                Dim flag As MYBCG.NET.GMapMarkerImage = pin
                With flag
                    .Size = New Size(19, 19)
                    If Market_Name Like "*PUERTO*" Then
                    End If
                    .IsVisible = True
                    ' The tag carries the outlet ID and the pin's sequence number, split by "|",
                    ' in the same pattern as the "SQUARE|" tags.
                    .Tag = "OUTLET|" & dr_outl("OUTL_ID") & "|" & marker_num.ToString
                    .ToolTip = New GMapRoundedToolTip(pin)
                    .ToolTipMode = MarkerTooltipMode.OnMouseOver
                    .ToolTipText = dr_outl("OUTL_Name") & ControlChars.NewLine & dr_outl("OUTL_ID")
                    .ToolTip.Fill = Brushes.WhiteSmoke
                End With
                Outlet_Overlay.Markers.Add(pin)

                'SQUARE
                Dim SquareColor As Color = Color.Red
                Dim OFFER_IS_CLOSED As Boolean = False
                Dim _Vol As Integer = NZ(dr_outl("P" & Active_Product & "_VOL"), 0)

                'NEW CODE FOR THE COLOR BEING DEPENDENT ON THE STATUS WHICH IS CURRENTLY IN TYPE_OF_OPERACION

                Dim toolTip_situation As String = "" ' GET THE STATUS IN MYSQL
                ' In this branch the selected value 0 or 2 gives red, 1 gives dark blue, and
                ' anything else gives pink.
                If Model = "" And (_AppID = 1 Or _AppID = 4) Then
                    toolTip_situation = ""
                    ' ONLY FOR MMSA:  OFFR:
                    Select Case NZ(dr_outl(toolTip_situation), 0)
                        Case 0, 2
                            SquareColor = Color.Red
                        Case 1
                            SquareColor = Color.DarkBlue
                        Case Else
                            SquareColor = Color.Pink
                    End Select
                Else
                    toolTip_situation = "TYPE_OF_OPERATION"
                    ' Operation types map to colors: 1 blue, 2 black, 3 red, 4 fuchsia, 5 to 7
                    ' white smoke, and anything else pink.
                    Select Case NZ(dr_outl(toolTip_situation), 0)
                        Case 1
                            SquareColor = Color.Blue
                        Case 2
                            SquareColor = Color.Black
                        Case 3
                            SquareColor = Color.Red
                        Case 4
                            SquareColor = Color.Fuchsia
                        Case 5, 6, 7
                            SquareColor = Color.WhiteSmoke
                            OFFER_IS_CLOSED = True
                        Case Else
                            SquareColor = Color.Pink
                    End Select
                End If


                ' IF MARKET DORVANEX IS NOT CLOSED AND NOT VOLUME AT ALL:
                If _Vol <= 0 Then
                    ' A volume of zero or below overrides every status color above, including the
                    ' white smoke used for types 5 to 7.
                    SquareColor = Color.Yellow
                End If

                'DRAW THE SQUARE AROUND THE OUTLET:
                If app_for_JPsurvey = True Then

                Else
                    ' OUTL_ID goes into the MyOUTLNAME parameter and OUTL_NAME into myBCGID, so
                    ' the square shows the name on top and the ID at the bottom.
                    Outlet_Square_Theme(New PointLatLng(dr_outl("LATY_NUM"), dr_outl("LONX_NUM")), "", SquareColor, NZ(dr_outl("OUTL_ID"), ""), NZ(dr_outl("OUTL_NAME"), ""), 23, 0)
                End If
                marker_num += 1
            Else
                'bad latitud or longitud
            End If
        Next
        ' This runs once after the loop, when the combo box already holds every outlet.
        set_dropdownwith(cboOutlets)
    End Sub

    Public Sub Draw_DORVANEX_LOGO(ByVal ptr As PointLatLng, ByVal _zoom As Integer)
        ' Any exception, such as a missing image file, is caught and ignored, so the method
        ' returns without a logo.
        Try
            'This is where we draw the giant DORVANEX Logo on a store given the inups
            Dim change_image As Boolean = False

            ' Every marker tagged "BCGMAPLOGO" is repositioned. Once one is found, no new bitmap
            ' is loaded and no duplicate is added.
            If objects.Markers.Count > 0 Then
                For j As Integer = 0 To objects.Markers.Count - 1
                    If NZ((objects.Markers(j).Tag), "") = "BCGMAPLOGO" Then
                        ' REFRESH PIN IMAGE:
                        objects.Markers(j).Position = New PointLatLng(ptr.Lat - (0.0 / Math.Pow(2, _zoom - 1)), ptr.Lng + (0.0 / Math.Pow(2, _zoom - 1)))
                        change_image = True
                    End If
                Next
            End If

            If change_image = False Then
                Dim DORVANEX_Logo As Bitmap
                If _AppID = 1 Then
                    ' App ID 1 loads a relative file name resolved from the working directory;
                    ' other apps load from Logos_Dir.
                    DORVANEX_Logo = Image.FromFile("Analyzer.bmp")
                Else
                    DORVANEX_Logo = Image.FromFile(Logos_Dir & "Planner.jpg")
                End If

                ' The offset shrinks by half for each zoom level. At zoom 11 the divisor is 1024,
                ' so the logo sits about 0.0001 degrees south and 0.0195 degrees east of ptr.
                Dim pin As GMapMarker = New MYBCG.NET.GMapMarkerImage(New PointLatLng(ptr.Lat - 0.1 / (2 ^ (_zoom - 1)), ptr.Lng + 20 / (2 ^ (_zoom - 1))), DORVANEX_Logo, False)
                objects.Markers.Add(pin)

                With pin
                    ' The tag is set after Add but on the same object, so the next call finds it
                    ' by this tag and moves it instead of creating another.
                    .Tag = "BCGMAPLOGO"
                    .Size = New System.Drawing.Size(40, 30)
                    .IsVisible = True
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

End Module
