Imports System.IO
Imports System.Drawing.Imaging
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports MySql.Data.MySqlClient

''' <summary>The jobs of module Utilities, one test per group, on the sample market (Pereira).</summary>
Public Class UtilitiesTests

    Private Shared ReadOnly P101 As New PointLatLng(4.8121, -75.6893)

    ' The trade area of outlet 101 in the sample (AREAS_COORDINATES 1): holds 101, 102, 105, 106 and 107.
    Private Shared ReadOnly Hexagon As New List(Of PointLatLng) From {
        New PointLatLng(4.8241, -75.6893), New PointLatLng(4.8181, -75.6789), New PointLatLng(4.8061, -75.6789),
        New PointLatLng(4.8001, -75.6893), New PointLatLng(4.8061, -75.6997), New PointLatLng(4.8181, -75.6997)}

    ''' <summary>A temp folder holding blank pictures of the given names (the program's logos folder).</summary>
    Private Shared Function TempFolder(ParamArray pictures() As String) As String
        Dim dir = Path.Combine(Path.GetTempPath(), "dranenix_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(dir)
        For Each pic In pictures
            Using bmp As New Bitmap(16, 16)
                bmp.Save(dir & pic, ImageFormat.Png)
            End Using
        Next
        Return dir
    End Function

    ''' <summary>A shown form with a map holding the module's overlays, emptied, as the main map form keeps them.</summary>
    Private Shared Function ShowMap() As GMapControl
        Dim map As New GMapControl With {.Dock = DockStyle.Fill, .Zoom = 14, .Position = P101}
        Dim frm As New Form With {.ClientSize = New Size(640, 480)}
        frm.Controls.Add(map)
        For Each o In {Outlet_Overlay, objectsSquare, Traffic_Overlay, Demographics_Overlay, KML_Overlay, polygons, polyHull_Overlay, Circle_Overlay}
            o.Markers.Clear()
            o.Polygons.Clear()
            map.Overlays.Add(o)
        Next
        frm.Show()
        Application.DoEvents()
        Return map
    End Function

    ''' <summary>The outlets of the base case on the map, with a logo per brand as the start-up loads them.</summary>
    Private Shared Sub ShowOutlets(ByVal tbAutoComplete As DataTable, ByVal cbo As ToolStripComboBox)
        Dim brands = {"ANDINA.PNG", "PETROSUR.PNG", "RUTA.PNG", "BLANCA.PNG", DefaultLogo}
        photoList.Images.Clear()
        For i = 0 To PhotoListName.Length - 1
            PhotoListName(i) = If(i < brands.Length, brands(i), Nothing)
        Next
        For Each c In {Color.Red, Color.Blue, Color.Orange, Color.Gray, Color.White}
            Dim logo As New Bitmap(16, 16)
            Graphics.FromImage(logo).Clear(c)
            photoList.Images.Add(logo)
        Next
        Visualize_Markers(1, tbAutoComplete, cbo, photoList, "", 0)
    End Sub

    <Fact>
    Public Sub Combo_fills_list_the_rows_of_a_table_with_an_empty_first_row()
        TestDb.Reset()
        Dim tb = BD.queryDataTable("Select BASE_CODE, English From LK Where LK_GRP_NAME='TYPE_OF_OPERATION' Order by BASE_CODE")
        Dim frm As New Form
        Dim cbo As New ComboBox, icon As New ComboIcon, strip As New ToolStripComboBox, adv As New Syncfusion.Windows.Forms.Tools.ToolStripComboBoxEx
        Dim dates As New ComboBox
        frm.Controls.AddRange({cbo, icon, dates})
        frm.Controls.Add(New ToolStrip(New ToolStripItem() {strip, adv}))
        frm.Show()
        FillComboBox(cbo, tb, True, "(all)")
        FillComboBoxIcon(icon, tb, False)
        FillStripComboBox(strip, tb, False)
        FillComboBoxAdv(adv, tb, True)
        FillComboBoxDate(dates, BD.queryDataTable("Select TACTIC_DATE, TACTIC_DATE From TACTIC Order by TACTIC_ID"), False)
        Assert.Equal(8, cbo.Items.Count)
        Assert.Equal("(all)", cbo.Text)
        cbo.SelectedIndex = 5
        Assert.Equal("5", cbo.SelectedValue)
        Assert.Equal("Closed", cbo.Text)
        Assert.Equal({7, 7, 8, 3}, {icon.Items.Count, strip.Items.Count, adv.ComboBox.Items.Count, dates.Items.Count})
        Assert.Equal("COCO", strip.ComboBox.Text)
        Assert.Equal(New Date(2024, 3, 15, 8, 0, 0), dates.SelectedValue)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Translated_Str_gives_the_text_of_the_language()
        TestDb.Reset()
        Language = "Spanish"
        ' As the start-up loads it: the texts of the program's language.
        Dim da As New MySqlDataAdapter("Select TRANSLATED, TEXT From TRANSLATION Where KIND='TRANSLATION' And LANGUAGE=@lang", DRANENIX.My.Settings.DRANENIXConnectionString)
        da.SelectCommand.Parameters.AddWithValue("@lang", Language)
        tbTranslation = New DataTable
        da.Fill(tbTranslation)
        Assert.Equal("Marca", Translated_Str("Brand"))
        Assert.Equal("Volumen total", Translated_Str("Total Volume"))
        Assert.Equal("Calc vol", Translated_Str("Calc vol"))
        Language = "English"
    End Sub

    <Fact>
    Public Sub Visualize_Markers_puts_a_logo_and_a_square_per_outlet_on_the_map()
        TestDb.Reset()
        Dim map = ShowMap()
        Dim tbAuto As New DataTable, cbo As New ToolStripComboBox
        map.FindForm().Controls.Add(New ToolStrip(New ToolStripItem() {cbo}))
        ShowOutlets(tbAuto, cbo)
        Assert.Equal(12, Outlet_Overlay.Markers.Count)
        Assert.Equal(12, objectsSquare.Markers.Count)
        Assert.Equal(12, tbAuto.Rows.Count)
        Assert.Equal(12, cbo.Items.Count)
        Dim first = Outlet_Overlay.Markers(0)
        Assert.Equal("OUTLET|101|0", first.Tag)
        Assert.Equal("Andina Circunvalar" & vbNewLine & "101", first.ToolTipText)
        Assert.Equal({"101 / Andina Circunvalar", "ANDINA"}, tbAuto.Rows(0).ItemArray)
        Dim square = DirectCast(objectsSquare.Markers(0), BGGmapMarkerRect)
        Assert.Equal("B: 101/Andina Circunvalar", square.Captions_BOT)
        Assert.Equal("117,962/", square.Captions_TOP)
        ' The brand's logo (ANDINA's is red) is drawn where the outlet is.
        Dim at = map.FromLatLngToLocal(P101)
        Assert.Equal(Color.Red.ToArgb(), DirectCast(map.ToImage(), Bitmap).GetPixel(at.X, at.Y).ToArgb())
        map.FindForm().Close()
    End Sub

    <Fact>
    Public Sub Traffic_and_demographic_layers_show_a_pin_per_count_and_per_demand_point()
        TestDb.Reset()
        Logos_Dir = TempFolder("TrafficSmall.png", "TrafficSmall2.png", "TrafficSmall3.png", "TrafficSmall4.png", "pop.png",
                               "blue.png", "gray_small.png", "green.png", "yellow.png", "orange.png", "red.png", "black_small.png")
        _AppID = 1
        Language = "English"
        Dim map = ShowMap()
        Load_or_Display_Traffic()
        Assert.Equal(6, Traffic_Overlay.Markers.Count)
        Dim f01 = Traffic_Overlay.Markers(0)
        Assert.Equal("TRAFFIC|1|0", f01.Tag)
        Assert.Equal(" G: 24500" & vbCrLf & vbCr & " D: 3200", f01.ToolTipText)
        Assert.Same(Brushes.Orange, f01.ToolTip.Fill)
        Load_or_Display_Demographic(" Where DMD_ID <= 7")
        Assert.Equal(7, Demographics_Overlay.Markers.Count)
        Dim d1 = Demographics_Overlay.Markers(0)
        Assert.Equal("DEMOGRAPHICS|1|0", d1.Tag)
        Assert.StartsWith("1" & vbCrLf & vbCr & "Centro" & vbCrLf & vbCr & "  HHLD: 5200", d1.ToolTipText)
        Assert.Equal(map.FromLatLngToLocal(New PointLatLng(4.814, -75.695)), d1.LocalPosition)
        map.FindForm().Close()
    End Sub

    <Fact>
    Public Sub Zones_trade_areas_and_hulls_take_the_outlets_inside()
        TestDb.Reset()
        Dim map = ShowMap()
        ShowOutlets(New DataTable, New ToolStripComboBox)
        Dim outl = BD.queryDataTable("Select OUTL_ID, LATY_NUM, LONX_NUM From OUTL Order by OUTL_ID").Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r(0)), Function(r) New PointLatLng(CDbl(r(1)), CDbl(r(2))))
        ' A price zone of level 1 lists the outlets inside it in the open zones window.
        Dim zones As New Frm_ZONES_DISPLAYvb
        zones.Show()
        PriceZonesShow(1, "101", "Zone 101", Color.Red, Hexagon)
        Assert.Equal(1, polyHull_Overlay.Polygons.Count)
        Dim listed = DirectCast(zones.DataGridView1.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CInt(r("OUTL_ID")))
        Assert.Equal({101, 102, 105, 106, 107}, listed.ToArray())
        zones.Close()
        ' The trade area of 101: the hull around its competitors inside its area.
        Dim ta = DrawTradeArea(101)
        Assert.All({101, 102, 105, 106, 107}, Sub(id) Assert.True(IsPointInPolygon(ta, outl(id)), id.ToString()))
        Assert.False(IsPointInPolygon(ta, outl(103)))
        ' The hull of the Santa Rosa outlets, drawn; then saved as zone 7, padded around each outlet.
        Dim santaRosa = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL Where zona_id=2")
        Dim hull = Create__ConvexHull(santaRosa, False)
        Assert.Equal("SVY_T1", polygons.Polygons.Single().Tag)
        Assert.Equal(hull.First(), hull.Last())
        Assert.All({109, 110, 111, 112}, Sub(id) Assert.True(hull.Contains(outl(id)) OrElse IsPointInPolygon(hull, outl(id))))
        save_Polygon_Hull(map, santaRosa, polygons, 7)
        Dim saved = BD.queryDataTable("Select lat, lon From ZONES_COORDINATES Where zone_id=7 Order by ID").Rows.Cast(Of DataRow).Select(Function(r) New PointLatLng(CDbl(r(0)), CDbl(r(1)))).ToList()
        Assert.Equal(polygon.Points.Count, saved.Count)
        For i = 0 To saved.Count - 1
            Assert.Equal(polygon.Points(i).Lat, saved(i).Lat, 9)
            Assert.Equal(polygon.Points(i).Lng, saved(i).Lng, 9)
        Next
        Assert.All({109, 110, 111, 112}, Sub(id) Assert.True(IsPointInPolygon(saved, outl(id))))
        map.FindForm().Close()
    End Sub

    ''' <summary>Answers Mono's open-file dialog (a form with a file-name box and an Open button) with a file.</summary>
    Private Shared Function AnswerFileDialog(ByVal file As String) As Timer
        Dim answer As New Timer With {.Interval = 200}
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                        Dim all = f.Controls.Cast(Of Control)
                                        Dim name = all.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                        Dim open = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open")
                                        If name Is Nothing OrElse open Is Nothing Then
                                            ' A message of the dialog's own, e.g. that its last folder is gone.
                                            Dim ok = all.OfType(Of Button).FirstOrDefault()
                                            If ok IsNot Nothing Then f.BeginInvoke(New Action(AddressOf ok.PerformClick))
                                        Else
                                            ' Clicked after the tick, so that a message the click shows is answered by the next one.
                                            name.Text = file
                                            f.BeginInvoke(New Action(AddressOf open.PerformClick))
                                        End If
                                    Next
                                End Sub
        answer.Start()
        Return answer
    End Function

    <Fact>
    Public Sub Load_KML_draws_the_placemarks_of_the_chosen_file()
        Logos_Dir = TempFolder("red.png")
        Dim kml = Logos_Dir & "barrios.kml"
        File.WriteAllText(kml, "<?xml version=""1.0"" encoding=""UTF-8""?><kml xmlns=""http://www.opengis.net/kml/2.2""><Document>" &
            "<Placemark><name>Cuba</name><ExtendedData><SchemaData schemaUrl=""#b""><SimpleData name=""g_dpto_desc"">RISARALDA</SimpleData>" &
            "<SimpleData name=""g_dist_desc"">PEREIRA</SimpleData><SimpleData name=""g_barloc_desc"">CUBA</SimpleData>" &
            "<SimpleData name=""nivel_pobreza"">35</SimpleData><SimpleData name=""goe_cod_srt"">66001-03</SimpleData></SchemaData></ExtendedData>" &
            "<MultiGeometry><Polygon><outerBoundaryIs><LinearRing><coordinates>-75.715,4.797,0 -75.705,4.797,0 -75.705,4.805,0 -75.715,4.805,0 -75.715,4.797,0</coordinates></LinearRing></outerBoundaryIs></Polygon></MultiGeometry></Placemark>" &
            "<Placemark><name>Terminal</name><ExtendedData><SchemaData schemaUrl=""#b""><SimpleData name=""nivel_pobreza"">12</SimpleData></SchemaData></ExtendedData>" &
            "<MultiGeometry><Point><coordinates>-75.6929,4.8117,0</coordinates></Point></MultiGeometry></Placemark></Document></kml>")
        Dim map = ShowMap()
        ' Mono's file dialog falls back to the desktop folder, and stops on a message where there is none.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop, Environment.SpecialFolderOption.DoNotVerify))
        Using AnswerFileDialog(kml)
            Load_KML(map)
        End Using
        Dim barrio = polygons.Polygons.Single()
        Assert.Equal("RISARALDA/PEREIRA/CUBA", barrio.Name)
        Assert.Equal("66001-03", barrio.Tag)
        Assert.Equal(Color.Yellow, DirectCast(barrio.Fill, SolidBrush).Color)
        Assert.Equal(New PointLatLng(4.797, -75.715), barrio.Points(0))
        Assert.Equal(5, barrio.Points.Count)
        Dim terminal = KML_Overlay.Markers.Single()
        Assert.Equal(New PointLatLng(4.8117, -75.6929), terminal.Position)
        Assert.Equal("12", terminal.ToolTipText)
        Assert.Equal("KML|1", terminal.Tag)
        map.FindForm().Close()
    End Sub

    <Fact>
    Public Sub Geometry_measures_distances_areas_and_containment()
        TestDb.Reset()
        ' 101 to 102 as the sample's CR has it (miles, from MariaDB's sphere distance).
        Dim atcf = CDbl(BD.queryDataTable("Select ATCF From CR Where FR_OUTL_ID=101 And TO_OUTL_ID=102 And TACTIC_ID=0").Rows(0)(0))
        Dim metres = CDbl(Calculate_Distance(4.8121, -75.6893, 4.8176, -75.6958))
        Assert.Equal(atcf * 1609.344, metres, 0.005 * metres)
        ' 1 km east and 1 km north of 101, and back to the west: a square of 1 km².
        Dim east = Point_X_km_away(P101.Lat, P101.Lng, 90, 1)
        Assert.Equal(1000.0, CDbl(Calculate_Distance(P101.Lat, P101.Lng, east.Lat, east.Lng)), 1.0)
        Dim northEast = Point_X_km_away(east.Lat, east.Lng, 0, 1)
        Dim north = Point_X_km_away(P101.Lat, P101.Lng, 0, 1)
        Assert.Equal(1000000.0, CalculatePolygonArea(New List(Of PointLatLng) From {P101, east, northEast, north, P101}), 10000.0)
        ' The trade-area hexagon holds 101 but not 103.
        Assert.True(IsPointInPolygon(Hexagon, P101))
        Assert.False(IsPointInPolygon(Hexagon, New PointLatLng(4.8094, -75.7102)))
    End Sub

    <Fact>
    Public Sub Exports_write_the_competitor_list_the_heatmap_points_and_the_slides()
        TestDb.Reset()
        ' The exports name their outlets and tactic in the code: outlet 227 (here a copy of 101) and tactic 2776.
        BD.QueryInsert("Create Temporary Table T Select * From OUTL Where OUTL_ID=101; Update T Set OUTL_ID=227; Insert Into OUTL Select * From T;")
        BD.QueryInsert("Insert Into CR Select 227, TO_OUTL_ID, TACTIC_ID, ATCF, CONV_RATE From CR Where FR_OUTL_ID=101 And TACTIC_ID=0")
        BD.QueryInsert("Insert Into VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, LATY_NUM, LONX_NUM, CALC_VOL) Select 2776, OUTL_ID, Ref_Prod, LATY_NUM, LONX_NUM, CALC_VOL From VVSR_TAC Where TACTIC_ID=0 And Ref_Prod=1")
        BD.QueryUpdate("Update OUTL Set OUTL_NAME='Andina, Av. 30 de Agosto' Where OUTL_ID=103")
        Dim dir = TempFolder()
        DRANENIX.My.Settings.SettingPermissFolder = dir
        Dim map = ShowMap()
        Using New DialogAnswerer()
            Create_XLS_Colombia()
            Create_Heatmap("CALC_VOL")
            Generate_POWERPOINT(map)
        End Using
        ' Within 3 km (1.86 miles) of 227 lie the Pereira outlets 101 to 108.
        Dim csv = File.ReadAllLines(Directory.GetFiles(dir, "Colombia_HP*.CSV").Single())
        Assert.Equal(9, csv.Length)
        Assert.Equal("AND-101,Andina Circunvalar, 2,102, PETROSUR, Petrosur Av. del Rio, 86000, 51000, Calle 8, Av. del Río, Av. del Rio, PETROSUR, 30000", csv(2))
        Assert.Equal(Enumerable.Range(101, 8), csv.Skip(1).Select(Function(l) CInt(l.Split(","c)(3))))
        Assert.Single(csv, Function(l) l.Contains(","" Andina, Av. 30 de Agosto"",")) ' a name with a comma is one quoted field
        Dim js = File.ReadAllLines(dir & "points.js")
        Assert.Equal({"var addressPoints = [", "[4.8121, -75.6893, ""117962""], "}, js.Take(2).ToArray())
        Assert.Equal({"[4.8731, -75.6185, ""14110""] ", "]; "}, js.Skip(12).ToArray())
        ' One slide, the map around 227 with its trade-area circle (blue) in the middle.
        Dim deck = New DirectoryInfo(Microsoft.Office.Interop.PowerPoint.Application.Folder).GetDirectories().OrderBy(Function(d) d.LastWriteTime).Last()
        Assert.Equal({"Slide1.png"}, deck.GetFiles().Select(Function(f) f.Name).ToArray())
        Using slide As New Bitmap(Path.Combine(deck.FullName, "Slide1.png"))
            Dim middle = slide.GetPixel(slide.Width \ 2, slide.Height \ 2)
            Assert.True(middle.B > middle.R + 40, middle.ToString())
        End Using
        map.FindForm().Close()
    End Sub

    <Fact>
    Public Sub DB_helpers_tell_columns_and_survey_choices()
        TestDb.Reset()
        Language = "English"
        Assert.True(Field_Exits_in_Table("OUTL", "P1_VOL"))
        Assert.False(Field_Exits_in_Table("OUTL", "P9_VOL"))
        Assert.Equal({"None", "Inferior", "< Avg", "Avg", "> Avg", "Superior"}, DirectCast(DLookup_Array("VISIBILITY_RATING"), String()))
        Language = "Spanish"
        Version1 = 12
        Assert.Equal({"N/A", "OPT", "OPD", "Afiliada", "Otro", "Cerrada", "Em Const."}, DirectCast(DLookup_Array("TYPE_OF_OPERATION"), String()))
        Language = "English"
    End Sub

    ''' <summary>A GPS tag of a photo: an ASCII reference letter, or degrees, minutes and seconds as rationals.</summary>
    Private Shared Function GpsTag(ByVal id As Integer, ByVal ParamArray parts() As Integer) As PropertyItem
        Dim item = DirectCast(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(PropertyItem)), PropertyItem)
        item.Id = id
        item.Type = If(parts.Length = 1, 2S, 5S)
        item.Value = If(parts.Length = 1, {CByte(parts(0)), 0}, parts.SelectMany(Function(p) BitConverter.GetBytes(p)).ToArray())
        item.Len = item.Value.Length
        Return item
    End Function

    <Fact>
    Public Sub Photos_give_their_GPS_point_and_controls_their_picture()
        ' A photo taken at outlet 101: 4°48'43.56" N, 75°41'21.48" W. Mono sets EXIF tags on a decoded JPEG
        ' (not on a new Bitmap: PropertyNotSupported) and keeps them in memory (Save does not write them).
        Dim jpeg As New MemoryStream()
        Call New Bitmap(32, 32).Save(jpeg, ImageFormat.Jpeg)
        Dim photo = Image.FromStream(jpeg)
        For Each tag In {GpsTag(1, AscW("N"c)), GpsTag(2, 4, 1, 48, 1, 4356, 100), GpsTag(3, AscW("W"c)), GpsTag(4, 75, 1, 41, 1, 2148, 100)}
            photo.SetPropertyItem(tag)
        Next
        Dim at = DirectCast(Get_IMAGE_GPS_TAG(photo), PointLatLng)
        Assert.Equal(P101.Lat, at.Lat, 4)
        Assert.Equal(P101.Lng, at.Lng, 4)
        ' A screenshot of a control.
        Dim frm As New Form With {.ClientSize = New Size(200, 100)}
        Dim panel As New Panel With {.BackColor = Color.Red, .Dock = DockStyle.Fill}
        frm.Controls.Add(panel)
        frm.Show()
        Application.DoEvents()
        Dim shot = CaptureControl(panel)
        Assert.Equal(New Size(160, 100), shot.Size)
        Assert.Equal(Color.Red.ToArgb(), shot.GetPixel(80, 50).ToArgb())
        frm.Close()
    End Sub

End Class
