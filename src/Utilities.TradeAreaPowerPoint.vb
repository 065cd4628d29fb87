' Builds a PowerPoint deck of map snapshots, one slide for each row of a user-editable outlet
' query. For each row it queries the linked outlets that lie inside that row's AREAS boundary and
' hands them to Draw_Center_Polygon_Hull. It then adds a trade-area circle to Circle_Overlay,
' copies the GMapControl image through the clipboard and pastes it onto a new title-only slide.
' Circle_Overlay is cleared after every slide, so each snapshot shows only its own outlet. The
' remaining helpers pause while pumping messages, capture and resize bitmaps, pick a fallback
' logo, build convex-hull polygons, test points against a lazily cached study boundary and compute
' a destination point.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports Syncfusion
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Chart
Imports Syncfusion.Windows.Forms.Grid.Grouping
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Drawing
Imports System.Data
Imports Newtonsoft.Json
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Runtime.InteropServices
Imports MySqlBackup
Imports System.Reflection
Imports GoogleDirections
Imports Catfood.Shapefile
Imports System.ComponentModel.DescriptionAttribute
Imports Microsoft.Office.Core


Imports Syncfusion.Windows.Forms.Chart.ChartRangeControl
Imports Syncfusion.Windows.Forms.Chart.ChartSelectionManager
Imports Syncfusion.Windows.Forms.Chart.ChartSeries
Imports Syncfusion.Windows.Forms.Chart.DataBindingCollection

Partial Public Module Utilities



    Sub Generate_TRADE_AREA_POWERPOINT(ByVal mymap As GMapControl)
        Try

            Dim iPowerSlide As Integer = 0
            ' PowerPoint is driven by late-bound COM, so every member call resolves at run time.
            ' Add(1) opens the new, empty presentation in a window.
            Dim PowerApp1 = CreateObject("PowerPoint.Application")
            Dim Presen As Object
            Dim activeSlide As Object
            Dim Output(50) As Object

            Presen = PowerApp1.Presentations.Add(1)

            PowerApp1.Visible = True

            ' FilterIndex is 1-based, so 2 preselects "All files". The chosen file is applied as
            ' the design template.
            Dim ofd As New OpenFileDialog()
            With ofd

                .InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory
                .Filter = "kml files (*.kml)|*.kml|All files (*.*)|*.*"

                .FilterIndex = 2
                .RestoreDirectory = True
            End With

            ' Cancelling leaves the method before any query runs, but the PowerPoint window opened
            ' above stays open.
            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Try
                    ' A template failure is only reported, and the slides are still built.
                    Presen.ApplyTemplate(ofd.FileName)
                Catch ex As Exception
                    MsgBox("Cant apply template")
                End Try
            Else
                Exit Sub
            End If

            PowerApp1.WindowState = 0

            Dim Dt_List As DataTable = Nothing
            Dim SqTitle As String
            Dim Sql As String = "Select OUTL_ID, OUTL_NAME,  LATY_NUM, LONX_NUM,  SUburb, Client_ID " & _
                           " From OUTL " & _
                           " Where P1_BR_NAME = 'PUMA' and TYpe_OF_OPERATION<5 and Tier=1 Order by  OUTL.OUTL_ID Desc Limit 10"
            ' The text returned here runs as-is. It must yield OUTL_ID, LATY_NUM, LONX_NUM,
            ' OUTL_NAME, SUBURB and Client_ID, because the loop reads those columns by name. The
            ' default's LIMIT 10 gives at most ten slides.
            SqTitle = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", Sql)

            Dt_List = BD.queryDataTable(SqTitle)

            Try

                ' The presentation starts with no slides, so index i+1 appends the slides in query
                ' order.
                For i As Integer = 0 To Dt_List.Rows.Count - 1
                    ' The first selected column is the centre outlet's id as a literal. The
                    ' remaining columns are outlets reached through CR from that outlet,
                    ' restricted to points inside its AREAS.BOUNDS and to tactic 0 or
                    ' Active_TACTIC_ID. All values are concatenated into the SQL text.
                    Dim strSql1 As String = "SELECT " & Dt_List.Rows(i)("OUTL_ID") & ", OUTL_ID,OUTL_NAME,  OUTL.LATY_NUM, OUTL.LONX_NUM, SUburb, Client_ID" & _
                                      " from OUTL Inner Join CR on OUTL.OUTL_ID=CR.TO_OUTL_ID " & _
                                      " where  ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & Dt_List.Rows(i)("OUTL_ID") & "), point( OUTL.LATY_NUM, " & _
                                      "OUTL.LONX_NUM)) " & _
                                       " And CR.FR_OUTL_ID=" & Dt_List.Rows(i)("OUTL_ID") & _
                                      "     And (CR.TACTIC_ID=0 or CR.TACTIC_ID=" & Active_TACTIC_ID & ");"


                    Dim Dt_List1 As DataTable = BD.queryDataTable(strSql1)

                    Draw_Center_Polygon_Hull(mymap, True, Dt_List1, Utilities.Circle_Overlay, "T.A.", "")

                    ' When TA_UNIT is "KM", the distance is divided by 1.609344 before
                    ' DrawCircleSCB; for example, 5 km becomes about 3.107. Any other unit passes
                    ' TA_Distance unchanged.
                    Dim polygon1 As New GMapPolygon(DrawCircleSCB(New PointLatLng(Dt_List.Rows(i)("laty_num"), Dt_List.Rows(i)("lonx_num")), If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance)), "polygon")
                    polygon1.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
                    polygon1.Stroke = New Pen(Color.Black, 3)
                    ' The tag links the circle to its outlet as "T.A.|<OUTL_ID>".
                    polygon1.Tag = "T.A.|" & Dt_List.Rows(i)("OUTL_ID")
                    Utilities.Circle_Overlay.Polygons.Add(polygon1)
                    Dim STR_title As String
                    ' Layout 11 is PowerPoint's title-only layout, so Shapes(1) is the title
                    ' placeholder and the pasted picture becomes Shapes(2).
                    activeSlide = Presen.Slides.Add(Index:=i + 1, Layout:=11)
                    ' Both branches build the same title: the name falls back to the suburb when
                    ' it is null or empty. For example, OUTL_ID 42 with no name in suburb Avon
                    ' gives "42 / AVON - AVON" after ToUpper.
                    If Dt_List.Rows(i).Item("Client_ID").ToString.Length = 0 Then
                        STR_title = Dt_List.Rows(i).Item("OUTL_ID") & " / " & IIf(NZ(Dt_List.Rows(i).Item("outl_name"), "") = "", Dt_List.Rows(i).Item("SUBURB"), Dt_List.Rows(i).Item("outl_name")) & " - " & Dt_List.Rows(i).Item("SUBURB")
                    Else
                        STR_title = Dt_List.Rows(i).Item("OUTL_ID") & " / " & IIf(NZ(Dt_List.Rows(i).Item("outl_name"), "") = "", Dt_List.Rows(i).Item("SUBURB"), Dt_List.Rows(i).Item("outl_name")) & " - " & Dt_List.Rows(i).Item("SUBURB")
                    End If
                    activeSlide.Shapes.Title.TextFrame.TextRange.Text = STR_title.ToUpper
                    Dim pastedShape As Object
                    With activeSlide.Shapes(1).TextFrame.TextRange.Font
                        .Name = "ARIAL"
                        .Size = 24
                        .Color.RGB = RGB(0, 0, 0)
                        .Bold = True
                        .Shadow = False
                    End With

                    ' Gives the map about three seconds, with messages pumped, to redraw the new
                    ' overlay before ToImage captures it.
                    Delay(3)
                    Try
                        ' The image reaches PowerPoint only through the system clipboard. If the
                        ' capture fails, the error is shown and the loop still goes on to the
                        ' paste.
                        Clipboard.Clear()
                        Using mapImage As Image = mymap.ToImage
                            Clipboard.SetImage(mapImage)
                        End Using

                    Catch ex As Exception
                        MessageBox.Show("Image failed: " & ex.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' DataType 1 pastes a bitmap, and Link false embeds it rather than linking.
                    pastedShape = activeSlide.Shapes.PasteSpecial(DataType:=1, Link:=MsoTriState.msoFalse)
                    ' The picture keeps its aspect ratio at a height of 300 points and is centred
                    ' using integer division, then moved 17 points down. For example, a slide 960
                    ' wide and a picture 400 wide give Left = 480 - 200 = 280.
                    With activeSlide.Shapes(2)
                        .LockAspectRatio = MsoTriState.msoCTrue
                        .Height = 300
                        .Left = ((Presen.PageSetup.SlideWidth \ 2)) - (.Width \ 2)
                        .Top = ((Presen.PageSetup.SlideHeight \ 2) - (.Height \ 2)) + 17
                    End With
                    ' Clearing here keeps the next snapshot from showing this outlet's circle and
                    ' hull.
                    Utilities.Circle_Overlay.Polygons.Clear()
                Next

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            ' Only the reference is dropped; PowerPoint remains visible for the user to save the
            ' deck.
            PowerApp1 = Nothing
            MsgBox("Finished ok...")


        Catch ex As Exception
            MsgBox("something went wrong..." & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Busy-waits while calling DoEvents so the UI keeps processing messages. OneSec is about
    ''' 1.16e-5 and is added as seconds, so Delay(3) waits almost exactly 3 s. All errors are
    ''' swallowed.
    ''' </summary>
    Public Sub Delay(ByVal dblSecs As Double)
        Try
            Const OneSec As Double = 1 / 1440 / 60
            Dim dblWaitTil As Date
            Now.AddSeconds(OneSec)
            dblWaitTil = Now.AddSeconds(OneSec).AddSeconds(dblSecs)
            Do Until Now > dblWaitTil
                Application.DoEvents()
            Loop
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the control's on-screen pixels with BitBlt into a bitmap 40 px narrower than the
    ''' control, so the rightmost 40 px are dropped. The caller owns the returned bitmap.
    ''' </summary>
    Public Function CaptureControl(ByVal c As Control) As Bitmap

        Dim bmp As New Bitmap(c.Width - 40, c.Height)
        Using g As Graphics = c.CreateGraphics
            Using mg As Graphics = Graphics.FromImage(bmp)
                Dim dc1 As IntPtr = g.GetHdc
                Try
                    Dim dc2 As IntPtr = mg.GetHdc
                    Try
                        BitBlt(dc2, 0, 0, c.Width, c.Height, dc1, 0, 0, 13369376)
                    Finally
                        mg.ReleaseHdc(dc2)
                    End Try
                Finally
                    g.ReleaseHdc(dc1)
                End Try
            End Using
        End Using

        'Resize
        Dim percent As Single = 0 / 100
        Dim w As Integer = CInt(bmp.Width - (bmp.Width * percent))
        Dim h As Integer = CInt(bmp.Height - (bmp.Height * percent))
        Dim resized As New Bitmap(w, h)
        Dim g_ As Graphics = Graphics.FromImage(resized)
        g_.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        g_.DrawImage(bmp, New Rectangle(0, 0, w, h), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        g_.Dispose()
        bmp.Dispose()


        Return resized

    End Function


    ''' <summary>
    ''' Returns the path unchanged when the file exists. Otherwise it returns a default logo from
    ''' Logos_Dir: CVS.bmp for the three listed models and Pumpicon.bmp for any other. If that
    ''' default is also missing, it shows a message and returns an empty string. Logos_Dir is
    ''' concatenated directly, so it must end with a separator.
    ''' </summary>
    Function DoesImageexist(ByRef Imagen As String) As String

        'Check if this image exists
        If File.Exists(Imagen) = True Then

            Return Imagen

        Else
            'If None, then set a default one
            If Utilities.Model = "JPCST" Or Utilities.Model = "HOCST" Or Utilities.Model = "CLSUPER" Then
                If System.IO.File.Exists(Logos_Dir & "CVS.bmp") = True Then
                    Return Logos_Dir & "CVS.bmp"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    DoesImageexist = String.Empty
                    Return DoesImageexist
                End If
            Else
                If System.IO.File.Exists(Logos_Dir & "Pumpicon.bmp") = True Then
                    Return Logos_Dir & "Pumpicon.bmp"
                Else
                    MsgBox("Please place the default image in the logos folder")
                    DoesImageexist = String.Empty
                    Return DoesImageexist
                End If

            End If

        End If
    End Function

    ''' <summary>
    ''' Columns 0 and 1 of each row are read as latitude and longitude. chainHull_2D fills newPoints
    ''' with the hull. The polygon goes onto the polygons overlay only when isMultiple is False, but
    ''' the hull points are returned either way.
    ''' </summary>
    Public Function Create__ConvexHull(ByVal dt As DataTable, ByVal isMultiple As Boolean) As List(Of PointLatLng)
        Dim points_ As New List(Of PointLatLng)()
        For i As Integer = 0 To dt.Rows.Count - 1
            points_.Add(New PointLatLng(dt.Rows(i)(0), dt.Rows(i)(1)))
        Next
        Dim newPoints As New List(Of PointLatLng)()

        Dim hull As New ConvexHullDORVANEX()
        hull.chainHull_2D(points_, points_.Count, newPoints)


        Dim x As New GMapPolygon(newPoints, "SVY_T1")
        x.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        x.Name = "My boundary"
        x.Stroke = New Pen(Color.Red, 1)
        x.Tag = "SVY_T1"
        If Not isMultiple Then Utilities.polygons.Polygons.Add(x)
        Return newPoints

    End Function
    ''' <summary>
    ''' Builds the same hull as Create__ConvexHull but always adds it to the polygons overlay and
    ''' returns nothing.
    ''' </summary>
    Public Sub Save_CONVEX_HULL(ByVal dt As DataTable)
        Dim points_ As New List(Of PointLatLng)()
        For i As Integer = 0 To dt.Rows.Count - 1
            points_.Add(New PointLatLng(dt.Rows(i)(0), dt.Rows(i)(1)))
        Next
        Dim newPoints As New List(Of PointLatLng)()
        Dim hull As New ConvexHullDORVANEX()
        hull.chainHull_2D(points_, points_.Count, newPoints)

        Dim x As New GMapPolygon(newPoints, "SVY_T1")
        x.Fill = New SolidBrush(Color.FromArgb(50, Color.Red))
        x.Name = "My boundary"
        x.Stroke = New Pen(Color.Red, 1)
        x.Tag = "SVY_T1"
        Utilities.polygons.Polygons.Add(x)
    End Sub

    ''' <summary>
    ''' The BOUNDARY table is loaded into pointsBoundary only while the cache is empty. If the table
    ''' has no rows, it is queried again on every call. The integer results 0 and 1 convert to False
    ''' and True.
    ''' </summary>
    Public Function IS_NB_With_in_Bounds(ByVal myLat As Double, ByVal myLng As Double) As Boolean

        If pointsBoundary.Count = 0 Then
            Dim strSql = String.Format("Select Lat, Lon from  {0};", "BOUNDARY")
            Dim dt = BD.queryDataTable(strSql)

            For i As Integer = 0 To dt.Rows.Count - 1
                pointsBoundary.Add(New PointLatLng(Double.Parse(dt.Rows(i)(0).ToString()), Double.Parse(dt.Rows(i)(1).ToString())))
            Next
        End If

        If Not IsPointInPolygon(pointsBoundary, New PointLatLng(myLat, myLng)) Then
            MsgBox("The Outlet you are trying to create is outside of the study boundary." & Chr(13) & _
                            "Cannot be created...")
            Return 0
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Uses the spherical destination formula with the bearing in degrees clockwise from north. The
    ''' distance must be in the radius's unit: "m" selects miles and anything else kilometres. For
    ''' example, (0, 0) with bearing 90 and 111.32 km gives d/R of about 0.01745 rad, which lands
    ''' near (0, 1.0).
    ''' </summary>
    Public Function Point_X_km_away(ByVal _latitude As Object, ByVal _longitude As Object, ByVal _bearing As Object, ByVal _distance As Object, Optional ByVal _distance_unit As Object = "km") As PointLatLng

        'Mile Earth is assumed to have a radius of 3,963 mi, (Miles)
        'Earth is assumed to have a radius of 6,378.1 km, (kilometers)

        Dim earthRadiusInKm As Single

        'Just check if the distance input is "m"
        If _distance_unit = "m" Then
            earthRadiusInKm = 3963.1675
        Else
            earthRadiusInKm = 6378.1  '   // km
        End If


        Dim new_latitude = rad2deg(Math.Asin(Math.Sin(deg2rad(_latitude)) * Math.Cos(_distance / earthRadiusInKm) + Math.Cos(deg2rad(_latitude)) * Math.Sin(_distance / earthRadiusInKm) * Math.Cos(deg2rad(_bearing))))
        Dim new_longitude = rad2deg(deg2rad(_longitude) + Math.Atan2(Math.Sin(deg2rad(_bearing)) * Math.Sin(_distance / earthRadiusInKm) * Math.Cos(deg2rad(_latitude)), Math.Cos(_distance / earthRadiusInKm) - Math.Sin(deg2rad(_latitude)) * Math.Sin(deg2rad(new_latitude))))


        Return New PointLatLng(new_latitude, new_longitude)

    End Function
    Private Function deg2rad(ByVal deg As Double) As Double
        Return (deg * Math.PI / 180.0)
    End Function
    Private Function rad2deg(ByVal rad As Double) As Double
        Return rad / Math.PI * 180.0
    End Function
    ''' <summary>
    ''' DrawToBitmap renders the form at its full size into a new bitmap, which the caller owns.
    ''' </summary>
    Function GetFormScreenshot(ByVal _form As Form) As Bitmap
        Dim graph As Graphics = _form.CreateGraphics
        Dim bmp As New Bitmap(_form.Width, _form.Height)
        _form.DrawToBitmap(bmp, New Rectangle(Point.Empty, _form.Size))
        graph.Dispose()
        Return bmp
    End Function
    ''' <summary>
    ''' Stretches the image with a scale transform. For example, 800x600 resized to 400x300 uses
    ''' ratios of 0.5 on both axes. The declared return type is unspecified, so the Bitmap is
    ''' returned as Object.
    ''' </summary>
    Function ResizeBitmap(ByVal bitmapToResize As Bitmap, ByVal width As Integer, ByVal height As Integer)
        Dim workingBitmap = New Bitmap(width, height)
        Dim g = Graphics.FromImage(workingBitmap)
        Dim ratioX As Single = CSng(width / bitmapToResize.Width)
        Dim ratioY As Single = CSng(height / bitmapToResize.Height)
        g.ScaleTransform(ratioX, ratioY)
        g.DrawImage(bitmapToResize, 0, 0)
        g.Dispose()
        Return workingBitmap
    End Function 'ResizeBitmap

End Module
