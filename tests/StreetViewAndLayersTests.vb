Imports System.IO
Imports StreetView

Public Class StreetViewAndLayersTests

    ''' <summary>Points the program at the Street View stand-in, opens the main window on outlet 101 and clicks Street
    ''' View (a message box that Load shows is answered by the caller's DialogAnswerer).</summary>
    Private Shared Function OpenStreetView(main As frmDORVANEXMain, server As StreetViewServer) As Streetview_Image
        DRANENIX.My.Settings.StreetView_URL = server.Address
        main.Show()
        Application.DoEvents()
        main.TS_CBO_EDS.ComboBox.SelectedValue = "101"
        main.TSB_StreetView.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of Streetview_Image)().Single()
    End Function

    Private Shared Sub AssertNear(expected As Color, actual As Color)
        Assert.True({CInt(expected.R) - actual.R, CInt(expected.G) - actual.G, CInt(expected.B) - actual.B}.All(Function(d) Math.Abs(d) <= 8), $"{expected} ~ {actual}")
    End Sub

    <Fact>
    Public Sub Street_view_shows_the_outlets_picture_turns_and_imports_it_as_the_next_photo()
        TestDb.Reset()
        Dim url = DRANENIX.My.Settings.StreetView_URL
        Dim photo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Photos", "101A.JPG")
        Try
            Using server As New StreetViewServer(), main As New frmDORVANEXMain, sv = OpenStreetView(main, server)
                Assert.Equal({"?size=1024x1024&location=4.8121,-75.6893&fov=120&heading=151.78&pitch=-1"}, server.Requests)
                Dim picture = CType(sv.ImageControl2.Image, Bitmap)
                Assert.Equal(New Size(1024, 1024), picture.Size)
                AssertNear(StreetViewServer.Background(151.78), picture.GetPixel(5, 5))
                Assert.Equal("101A", sv.txtfile.Text)

                sv.RotateRight.PerformClick()
                Assert.Contains("&heading=110&", server.Requests.Last())
                AssertNear(StreetViewServer.Background(110), CType(sv.ImageControl2.Image, Bitmap).GetPixel(5, 5))

                DRANENIX.My.Settings.SettingPermissFolder = Photos_Dir
                Using answer As New DialogAnswerer("OK")
                    sv.butImport.PerformClick()
                End Using
                Using saved = Image.FromFile(photo)
                    Assert.Equal(New Size(768, 768), saved.Size)
                End Using
                Assert.Equal("101B", sv.txtfile.Text)
            End Using
        Finally
            File.Delete(photo)
            DRANENIX.My.Settings.SettingPermissFolder = ""
            DRANENIX.My.Settings.StreetView_URL = url
        End Try
    End Sub

    <Fact>
    Public Sub Street_view_draws_each_picture_on_the_screen_as_it_comes()
        TestDb.Reset()
        Dim url = DRANENIX.My.Settings.StreetView_URL
        Try
            Using server As New StreetViewServer(), main As New frmDORVANEXMain, sv = OpenStreetView(main, server)
                ' What the screen shows at the picture's top-left corner, once the pending paints are done.
                Dim onScreen = Function()
                                   Application.DoEvents()
                                   sv.ImageControl2.Update()
                                   Using shot As New Bitmap(10, 10), g = Graphics.FromImage(shot)
                                       g.CopyFromScreen(sv.ImageControl2.PointToScreen(Point.Empty), Point.Empty, shot.Size)
                                       Return shot.GetPixel(5, 5)
                                   End Using
                               End Function
                AssertNear(StreetViewServer.Background(151.78), onScreen())
                sv.RotateRight.PerformClick()
                AssertNear(StreetViewServer.Background(110), onScreen())
            End Using
        Finally
            DRANENIX.My.Settings.StreetView_URL = url
        End Try
    End Sub

    <Fact>
    Public Sub Street_view_without_an_upload_path_asks_for_it_and_loads_nothing()
        TestDb.Reset()
        BD.QueryUpdate("Update SETTINGS Set PHOTOS_UPLOAD_PATH=''")
        Dim url = DRANENIX.My.Settings.StreetView_URL
        Try
            Using server As New StreetViewServer(), main As New frmDORVANEXMain, answer As New DialogAnswerer("OK"), sv = OpenStreetView(main, server)
                Assert.Contains("Please set the default path", Assert.Single(answer.Seen))
                Assert.Empty(server.Requests)
                Assert.Null(sv.ImageControl2.Image)
                Assert.Equal("", sv.txtLat.Text)
            End Using
        Finally
            DRANENIX.My.Settings.StreetView_URL = url
        End Try
    End Sub

    ''' <summary>A click on a grid cell (row -1: the column header): the mouse goes down, clicks and goes up in the middle of it.</summary>
    Friend Shared Sub ClickCell(grid As DataGridView, column As Integer, row As Integer)
        Dim box = grid.GetCellDisplayRectangle(column, row, False)
        Dim at = New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0)
        For Each m In {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
            GetType(Control).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {at})
        Next
    End Sub

    <Fact>
    Public Sub Layers_lists_the_overlays_follows_the_visible_tick_at_once_and_clears_a_layer()
        TestDb.Reset()
        Using main As New frmDORVANEXMain
            main.Show()
            Application.DoEvents()
            main.TSB_Layers.PerformClick()
            Application.DoEvents()
            Using layers = Application.OpenForms.OfType(Of Frm_Overlay_Control)().Single()
                Dim grid = layers.DataGridView1
                Assert.Superset(New HashSet(Of String)({"markers 12", "traffic 0", "demographics 0", "tmp_Layer 0", "objectsSquare 12"}),
                                New HashSet(Of String)(grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.Cells(0).Value} {r.Cells(4).Value}")))

                ' A click on the layer's Visible box.
                Dim tick = Sub(layer As String) ClickCell(grid, 2, grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = layer).Index)
                Dim redrawn = 0
                Dim last As GMap.NET.WindowsForms.GMapOverlay = Nothing
                AddHandler main.GMapControl1.Invalidated, Sub() redrawn += 1
                Try
                    tick("markers") ' unticked
                    Assert.False(Outlet_Overlay.IsVisibile)
                    Assert.NotEqual(0, redrawn)
                    tick("markers")
                    Assert.True(Outlet_Overlay.IsVisibile)
                    tick("traffic") ' shown ticked with nothing loaded: unticked, then ticked again
                    tick("traffic")
                    Assert.Equal(6, Traffic_Overlay.Markers.Count)
                    Assert.Same(main.GMapControl1, Traffic_Overlay.Control)
                    Assert.True(Traffic_Overlay.IsVisibile)

                    last = main.GMapControl1.Overlays(CInt(grid.Rows(grid.Rows.Count - 1).Cells(5).Value))
                    last.IsVisibile = False ' the last row's layer, hidden: the reload after the Clear leaves the other layers as they are

                    ' The Clear button of the traffic row.
                    GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(3, 1)})
                    Assert.Empty(Traffic_Overlay.Markers)
                    Assert.True(Outlet_Overlay.IsVisibile)
                    Assert.False(last.IsVisibile)
                    Assert.Equal("traffic 0", $"{grid.Rows(1).Cells(0).Value} {grid.Rows(1).Cells(4).Value}")
                Finally
                    Outlet_Overlay.IsVisibile = True ' the overlays outlive the test
                    If last IsNot Nothing Then last.IsVisibile = True
                    Traffic_Overlay.Markers.Clear()
                End Try
            End Using
        End Using
    End Sub

End Class
