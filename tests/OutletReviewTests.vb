Imports System.IO

Public Class OutletReviewTests

    ''' <summary>Opens the main window on the sample market with outlet 101 chosen.</summary>
    Private Shared Function MainOn101() As frmDORVANEXMain
        TestDb.Reset()
        Dim main As New frmDORVANEXMain
        main.Show()
        Application.DoEvents()
        main.TS_CBO_EDS.ComboBox.SelectedValue = "101"
        Return main
    End Function

    Private Shared Function OpenReview(main As frmDORVANEXMain) As OUTLET_REVIEW
        main.TSB_OutletReview.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of OUTLET_REVIEW).Single()
    End Function

    Private Shared Function GridIds(grid As DataGridView) As Integer()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not IsDBNull(r.Cells(0).Value)).Select(Function(r) CInt(r.Cells(0).Value)).ToArray()
    End Function

    ''' <summary>A click on the grid's column header.</summary>
    Private Shared Sub ClickHeader(grid As DataGridView, column As String)
        StreetViewAndLayersTests.ClickCell(grid, grid.Columns(column).Index, -1)
    End Sub

    Private Shared Function BarValues(curve As ZedGraph.CurveItem) As Double()
        Return Enumerable.Range(0, curve.Points.Count).Select(Function(i) curve.Points(i).Y).ToArray()
    End Function

    <Fact>
    Public Sub Review_shows_the_outlets_volume_chart_and_its_trade_area_list_with_averages()
        DRANENIX.My.Settings.TA_Distance = 1 ' km: 0.62 miles, which leaves out 106 at 0.625 miles
        Try
            Using main = MainOn101(), review = OpenReview(main)
                Assert.Equal("101", review.Cbo_OUTL_ID.SelectedValue)
                Dim pane = review.zg1.GraphPane
                Assert.Equal({"GAS", "DSL"}, pane.XAxis.Scale.TextLabels)
                Assert.Equal({90249.0, 42206.0}, BarValues(pane.CurveList(0)))
                Assert.Equal({117962.0, 52097.0}, BarValues(pane.CurveList(5)))

                Dim grid = review.DataGridView1
                Assert.Equal({101, 105, 107, 102}, GridIds(grid))
                Dim averages = grid.Rows(grid.Rows.Count - 1)
                Assert.Equal("Averages", averages.Cells("Brand").Value)
                Assert.Equal(66935.0, averages.Cells("Calc Vol").Value) ' (117962 + 21231 + 43090 + 85455) / 4, rounded
                review.DataToolStripMenuItem.PerformClick()
                Assert.Contains("Averages", Clipboard.GetText())

                ' Refresh takes a larger trade area typed in (km): 106 comes in.
                review.LA_SIZE.Value = 1.1D
                review.TS_REFRESH.PerformClick()
                Assert.Equal({101, 105, 107, 102, 106}, GridIds(grid))

                main.GMapControl1.Position = New GMap.NET.PointLatLng(0, 0)
                review.MapToolStripMenuItem.PerformClick()
                Assert.Equal(New GMap.NET.PointLatLng(4.8121, -75.6893), main.GMapControl1.Position)
            End Using
        Finally
            DRANENIX.My.Settings.TA_Distance = 3
        End Try
    End Sub

    <Fact>
    Public Sub A_tactic_that_has_not_run_shows_an_empty_chart_and_list()
        Using main = MainOn101()
            Active_TACTIC_ID = 1 ' VVSR_TAC holds no rows of tactic 1 yet
            Try
                Using review = OpenReview(main)
                    Assert.All(review.zg1.GraphPane.CurveList, Sub(c) Assert.Equal(0, c.Points.Count))
                    Assert.Equal("Averages", review.DataGridView1.Rows.Cast(Of DataGridViewRow).Single().Cells("Brand").Value)
                End Using
            Finally
                Active_TACTIC_ID = 0
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Brand_and_zone_choices_change_the_outlet_list_and_the_comparison()
        Using main = MainOn101(), review = OpenReview(main)
            Dim outlets = Function() review.Cbo_OUTL_ID.Items.Cast(Of DataRowView).Select(Function(r) CInt(r("ID"))).ToArray()
            Assert.Equal(12, outlets().Length)

            review.cbo_Brand.SelectedValue = "ANDINA"
            Assert.Equal({101, 103, 108, 109}, outlets())
            review.RadioButton2.PerformClick()
            review.TS_REFRESH.PerformClick()
            Assert.Equal({101, 108, 103, 109}, GridIds(review.DataGridView1)) ' by distance from 101
            Assert.Equal("ANDINA", review.DataGridView1.Rows(4).Cells("Name").Value)

            review.ToolStripRadioButton4.PerformClick() ' TM: zone managers
            Assert.Equal("Carlos Restrepo", review.cbo_Brand.Text)
            Assert.Equal({101, 102, 103, 104, 105, 106, 107, 108}, outlets())
        End Using
    End Sub

    <Fact>
    Public Sub Photo_buttons_show_the_outlets_photo_or_say_there_is_none()
        Dim photo = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Photos", "101B.JPG")
        Try
            Using main = MainOn101(), review = OpenReview(main)
                Using bmp As New Bitmap(7, 5)
                    bmp.Save(photo, Imaging.ImageFormat.Jpeg)
                End Using
                review.TSB5.PerformClick()
                Assert.Equal(New Size(7, 5), review.PictureBox1.Image.Size)

                Using answerer As New DialogAnswerer("OK")
                    review.TSB4.PerformClick() ' no 101A.JPG: the placeholder and a message
                    Assert.Single(answerer.Seen)
                End Using
                Assert.Equal(New Size(16, 16), review.PictureBox1.Image.Size)
            End Using
        Finally
            File.Delete(photo)
        End Try
    End Sub

    <Fact>
    Public Sub PowerPoint_is_for_the_company_user_and_makes_a_slide_per_listed_outlet()
        Using main = MainOn101(), review = OpenReview(main)
            Assert.False(review.PowerPointToolStripMenuItem.Available)
        End Using
        ApplicationEmpresaUser = "DORVANEX"
        Try
            Using main = MainOn101(), review = OpenReview(main)
                review.cbo_Brand.SelectedValue = "ANDINA"
                review.PowerPointToolStripMenuItem.PerformClick()
                Dim lastSlide = Directory.GetFiles(Path.Combine(Path.GetTempPath(), "PowerPoint"), "Slide*.png", SearchOption.AllDirectories).OrderBy(AddressOf File.GetLastWriteTimeUtc).Last()
                Assert.Equal(4, Directory.GetFiles(Path.GetDirectoryName(lastSlide), "Slide*.png").Length)
                Assert.Equal("101", review.Cbo_OUTL_ID.SelectedValue)
            End Using
        Finally
            ApplicationEmpresaUser = ""
        End Try
    End Sub

    <Fact>
    Public Sub Trade_area_lists_the_competitors_within_the_distance_in_km_and_in_miles()
        DRANENIX.My.Settings.TA_Distance = 1
        Try
            Using main = MainOn101()
                main.TSB_TradeArea.PerformClick()
                Application.DoEvents()
                Using frm = Application.OpenForms.OfType(Of FRM_Trade_AREA_VV).Single()
                    Dim grid = frm.DataGridView1
                    Dim ids = Function() grid.Rows.Cast(Of DataGridViewRow).Take(grid.Rows.Count - 1).Select(Function(r) CInt(r.Cells(1).Value)).ToArray()
                    Assert.Equal({101, 105, 107, 102}, ids()) ' 1 km = 0.62 miles
                    Dim averages = grid.Rows(grid.Rows.Count - 1)
                    Assert.Equal("Averages", averages.Cells("Brand").Value)
                    Assert.Equal(66935.0, CDbl(averages.Cells("Vol Real").Value))

                    ' A header click sorts the stations and numbers them again; the averages row stays last.
                    ClickHeader(grid, "Vol Ubic")
                    Assert.Equal({105, 107, 102, 101}, ids())
                    Assert.Equal({"1", "2", "3", "4", ""}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) $"{r.Cells(0).Value}"))
                    Assert.Equal("Averages", grid.Rows(grid.Rows.Count - 1).Cells("Brand").Value)

                    DRANENIX.My.Settings.TA_UNIT = "Miles"
                    frm.ToolStripButton2.PerformClick()
                    Assert.Equal({101, 105, 107, 102, 106}, ids()) ' 106 at 0.625 miles
                End Using
            End Using
        Finally
            DRANENIX.My.Settings.TA_UNIT = "KM"
            DRANENIX.My.Settings.TA_Distance = 3
        End Try
    End Sub

    <Fact>
    Public Sub Trade_area_reports_give_the_distance_in_the_general_reports_unit()
        TestDb.Reset()
        BD.queryDataTable("Update PRODS Set modeled=1 Where Ref_Prod=3")
        BD.queryDataTable("Insert Into VVSR_TAC (TACTIC_ID, OUTL_ID, Ref_Prod, OUTL_NAME, BR_NAME, Price_SCR, CALC_VOL) Select TACTIC_ID, OUTL_ID, 3, OUTL_NAME, BR_NAME, Price_SCR, CALC_VOL From VVSR_TAC Where TACTIC_ID=0 And Ref_Prod=1")
        BD.queryDataTable("Update OUTL Set GAS_Self_GRD2_PRICE=13500, GAS_Self_GRD3_PRICE=16500 Where OUTL_ID=103")
        Using main As New frmDORVANEXMain
            main.Show()
            Application.DoEvents()
            main.TS_CBO_EDS.ComboBox.SelectedValue = "103"
            main.TSB_TradeArea.PerformClick()
            Application.DoEvents()
            Using frm = Application.OpenForms.OfType(Of FRM_Trade_AREA_VV).Single(), answers As New DialogAnswerer()
                Dim dist = Function() CDbl(frm.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) "101".Equals($"{r.Cells(1).Value}")).Cells("Dist").Value)
                Assert.Equal(2.34, dist()) ' km, as TA_UNIT says: 1.451 miles
                For Each product In {0, 1} ' gasoline, diesel
                    frm.Product.SelectedIndex = product
                    For Each report In {1, 2, 3} ' Facility, Location, Price
                        frm.Entornos.SelectedIndex = report
                        Assert.Equal($"{product} {report} 2.34", $"{product} {report} {dist()}")
                    Next
                Next
                ' The Price report of product 3 shows the grade 2 self-service price as Super AS. A header click colours
                ' a price under the average blue, as the Price report does, not as the General report chosen first.
                frm.Product.SelectedIndex = 2
                Dim grid = frm.DataGridView1
                Dim row103 = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) "103".Equals($"{r.Cells(1).Value}"))
                Assert.Equal(13500.0, CDbl(row103.Cells("Super AS").Value))
                ClickHeader(grid, "Dist")
                Dim cheap = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CDbl(r.Cells("Corriente").Value) < CDbl(grid.Rows(grid.Rows.Count - 1).Cells("Corriente").Value))
                Assert.Equal(Color.Blue, cheap.Cells("Corriente").Style.ForeColor)
                Assert.Empty(answers.Seen)
            End Using
        End Using
    End Sub

End Class
