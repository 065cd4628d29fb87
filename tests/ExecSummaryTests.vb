Imports System.IO
Imports ZedGraph

Public Class ExecSummaryTests

    ''' <summary>Opens the main window, clicks Executive summary and gives the summary window it opens.</summary>
    Private Shared Function OpenSummary(main As frmDORVANEXMain) As FrmExecSummary
        TestDb.Reset()
        main.Show()
        Application.DoEvents()
        main.TSB_ExecSummary.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of FrmExecSummary)().Single()
    End Function

    Private Shared Sub Draw(frm As FrmExecSummary, measure As Integer)
        CType(frm.ToolStrip1.Items("TS_CBO_VARIABLE"), ToolStripComboBox).SelectedIndex = measure
        frm.TS_btn_Refresh.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function Bars(frm As FrmExecSummary) As BarItem
        Return frm.zg1.MasterPane.PaneList(0).CurveList.OfType(Of BarItem)().First()
    End Function

    <Fact>
    Public Sub Bars_hold_one_value_per_brand_and_the_handlers_change_the_chart()
        Using main As New frmDORVANEXMain, frm = OpenSummary(main)
            Draw(frm, 7)        ' Facility Score of gasoline, the first product
            Dim pane = frm.zg1.MasterPane.PaneList(0)
            Assert.Equal({"ANDINA (4)", "PETROSUR (3)", "RUTA (3)", "BLANCA (2)"}, pane.XAxis.Scale.TextLabels)
            Assert.Equal({114.0, 109.0, 88.0, 70.0}, Enumerable.Range(0, 4).Select(Function(i) Bars(frm).Points(i).Y))

            frm.TS_Vertical_labels.PerformClick()
            Assert.Equal(90.0F, pane.XAxis.Scale.FontSpec.Angle)

            Dim picker = frm.Controls.OfType(Of Syncfusion.Windows.Forms.ColorPickerButton)().Single()
            picker.SelectedColor = Color.LightYellow
            frm.TS_BTN_BAR_COLORS.PerformClick()
            Assert.Equal(Color.LightYellow, Bars(frm).Bar.Fill.Color)
            frm.TS_BTN_BAR_COLORS.PerformClick()
            Assert.Equal(FillType.GradientByColorValue, Bars(frm).Bar.Fill.Type)

            frm.TS_CKBX_BACHGRND.PerformClick()
            Assert.True(picker.Visible)
            Assert.Equal(Color.LightYellow, frm.zg1.MasterPane.Fill.Color)

            Assert.NotEqual(Control.DefaultFont.FontFamily.Name, frm.zg1.MasterPane.PaneList(0).Title.FontSpec.Family)
            Using answer As New DialogAnswerer("OK")      ' the font dialog's own font
                frm.TS_BTN_FONT.PerformClick()
            End Using
            Assert.Equal(Control.DefaultFont.FontFamily.Name, frm.zg1.MasterPane.PaneList(0).Title.FontSpec.Family)
        End Using
    End Sub

    <Fact>
    Public Sub Pies_of_outlet_and_market_share_add_up_to_100_and_volume_pies_to_the_product_volume()
        Using main As New frmDORVANEXMain, frm = OpenSummary(main)
            Draw(frm, 1)
            Dim panes = frm.zg1.MasterPane.PaneList
            Assert.Equal(2, panes.Count)
            For Each pane In panes
                Assert.Equal(4, pane.CurveList.Count)
                Assert.InRange(pane.CurveList.OfType(Of PieItem)().Sum(Function(s) s.Value), 99.8, 100.2)
            Next
            Draw(frm, 2)
            Assert.Equal({772999.0, 347000.0}, frm.zg1.MasterPane.PaneList.Select(Function(p) p.CurveList.OfType(Of PieItem)().Sum(Function(s) s.Value)))

            ' Fourteen brands give fourteen slices; a product with no brand rows gives none.
            BD.queryDataTable("Insert Into Brand (BR_NAME, Ref_Prod, N_Sites, Total_Vol, AVG_VOL, OS, MS) Select concat('B', OUTL_ID), 1, 3, 1000, 500, 1, 1 From OUTL Where OUTL_ID<=110")
            Draw(frm, 1)
            Assert.Equal({14, 14}, frm.zg1.MasterPane.PaneList.Select(Function(p) p.CurveList.Count))
            BD.queryDataTable("Delete From Brand Where Ref_Prod=1")
            Draw(frm, 1)
            Assert.Equal({0, 0}, frm.zg1.MasterPane.PaneList.Select(Function(p) p.CurveList.Count))
        End Using
    End Sub

    <Fact>
    Public Sub Type_OP_mode_groups_the_measure_by_type_of_operation()
        Using main As New frmDORVANEXMain, frm = OpenSummary(main)
            Assert.Equal(30, TacticTests.Shown(frm.Min_N_OUTL).Width)     ' the Min # Outl box, as designed
            TacticTests.Click(frm.TYP_OP)      ' where the radio shows in its panel
            Draw(frm, 4)        ' Average Volume of gasoline
            Assert.Equal({"COCO (2)", "CODO (3)", "DODO (5)", "Otro (2)"}, frm.zg1.MasterPane.PaneList(0).XAxis.Scale.TextLabels)
            Assert.Equal({131776.5, 78205.33, 47897.8, 17670.5}, Enumerable.Range(0, 4).Select(Function(i) Math.Round(Bars(frm).Points(i).Y, 2)))
        End Using
    End Sub

    <Fact>
    Public Sub Combos_show_the_product_and_the_measure_by_name()
        Using main As New frmDORVANEXMain, frm = OpenSummary(main)
            Assert.Equal({"GAS", "Outlet Share"}, {"cbo_Product", "TS_CBO_VARIABLE"}.Select(Function(n) frm.ToolStrip1.Items(n).Text))
            ' Opened again, it adds no second colour row for a brand.
            Dim colours = CInt(TacticTests.Value("Select Count(*) From BRAND_COLORS"))
            frm.Close()
            main.TSB_ExecSummary.PerformClick()
            Application.DoEvents()
            Application.OpenForms.OfType(Of FrmExecSummary)().Single().Close()
            Assert.Equal(colours, CInt(TacticTests.Value("Select Count(*) From BRAND_COLORS")))
        End Using
    End Sub

    <Fact>
    Public Sub PowerPoint_gets_one_slide_per_measure()
        Using main As New frmDORVANEXMain, frm = OpenSummary(main), answer As New DialogAnswerer("OK")
            frm.TS_btn_PPT.PerformClick()
            Dim deck = New DirectoryInfo(Microsoft.Office.Interop.PowerPoint.Application.Folder).GetDirectories().OrderBy(Function(d) d.CreationTimeUtc).Last()
            Assert.Equal(13, deck.GetFiles("Slide*.png").Length)
            Assert.StartsWith("Brand Performance", frm.ToolStrip1.Items("TS_CBO_VARIABLE").Text)     ' the last measure, by name
        End Using
    End Sub

End Class
