Imports ZedGraph

Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>The brands' colours, read from BRAND_COLORS at the first chart (after Summary_Load has filled it).</summary>
    Private _brandColors As Dictionary(Of String, Color)

    ''' <summary>A brand's colour: the COLOR (#RRGGBB) of its first BRAND_COLORS row (Summary_Load adds a red row
    ''' for each brand that has none); grey for no brand or no colour.</summary>
    Private Function Brand_Color(ByVal brand As Object) As Color
        If _brandColors Is Nothing Then
            _brandColors = New Dictionary(Of String, Color)
            For Each row As DataRow In BD.queryDataTable("Select BR_NAME, COLOR From BRAND_COLORS Where BR_NAME Is Not Null And COLOR<>'' Order By ID").Rows
                If Not _brandColors.ContainsKey(row(0)) Then _brandColors.Add(row(0), ColorTranslator.FromHtml(row(1)))
            Next
        End If
        Dim found As Color
        Return If(_brandColors.TryGetValue(If(brand, "").ToString, found), found, Color.LightGray)
    End Function

    ''' <summary>The 13 measures in TS_CBO_VARIABLE: the value is the var_code of ByBrandQueryGenerator, the text
    ''' Var_Name; the first is selected.</summary>
    Private Sub Bind_Variable_Combo()
        Dim dt As New DataTable
        dt.Columns.Add("var_code")
        dt.Columns.Add("Var_Name")
        For i = 0 To Var_Name.Length - 1
            dt.Rows.Add(i, Var_Name(i))
        Next
        FillStripComboBox(TS_CBO_VARIABLE, dt, False)
        TS_CBO_VARIABLE.ComboBox.SelectedIndex = 0
    End Sub

    ''' <summary>Fills the pie arrays Add_Pie reads from the rows of dt (brand, value as MySQL FORMAT text such as
    ''' "1,234.5"): the title, the value, the brand's colour and no pull-out. Slots past the rows are emptied, so an
    ''' earlier pie leaves nothing behind. pieNo and variable name the pie being filled.</summary>
    Private Sub Pie_Stuff(ByVal dt As DataTable, ByVal pieNo As Integer, ByVal variable As Object)
        For Each arr As Array In {Pie_val, Pie_Title, Colorcito, Displacement}
            Array.Clear(arr, 0, arr.Length)
        Next
        For i = 0 To Math.Min(dt.Rows.Count, Pie_val.Length) - 1
            Pie_Title(i) = dt.Rows(i)(0).ToString
            Pie_val(i) = Double.Parse(dt.Rows(i)(1).ToString, Globalization.CultureInfo.InvariantCulture)
            Colorcito(i) = Brand_Color(Pie_Title(i))
        Next
    End Sub

    ''' <summary>Total volume (variable 2) as volume-share pies by brand: one pie per modelled product, n at the
    ''' most, each titled with the product and its total volume.</summary>
    Private Sub CreatePieGraph_New(ByVal zgc As ZedGraphControl, ByVal n As Integer)
        Dim pane As MasterPane = New_Chart(zgc, Market_Name & " - " & Var_Name(2) & " - " & Survey_Date)
        For Each prod As DataRow In BD.queryDataTable("Select Ref_Prod, PROD_DESC_TXT From PRODS Where modeled=1 Order By Ref_Prod Limit @p0", n).Rows
            Dim dt As DataTable = BD.queryDataTable(ByBrandQueryGenerator(prod(0), 2))
            Pie_Stuff(dt, pane.PaneList.Count + 1, 2)
            Dim Item As New GraphPane
            Add_Pie(Pie_val, Colorcito, Displacement, Pie_Title, dt, Item)
            Item.Title.Text = prod(1) & vbLf & Format(Pie_val.Sum, "#,###") & " " & unit
            Item.Legend.IsVisible = False
            pane.Add(Item)
        Next
        Show_Chart(zgc)
    End Sub

    ''' <summary>Type OP mode: the measure chosen in TS_CBO_VARIABLE (0 to 11) for the product, one bar per type of
    ''' operation (VVSR_TAC.TYPE_OF_OPERATION, named from LK group TYPE_OF_OPERATION) instead of one per brand;
    ''' labels "type (n outlets)".</summary>
    Private Sub CreateTypeOpGraph(ByVal zgc As ZedGraphControl)
        Dim v As String = Vol_TO_USE
        Dim all As String = "/(Select {0} From VVSR_TAC Where " & v & ">0 And Ref_Prod=@p0 And TACTIC_ID=@p1)"
        Dim measure() As String = {"100*Count(*)" & String.Format(all, "Count(*)"), "100*Sum(" & v & ")" & String.Format(all, "Sum(" & v & ")"),
            "Sum(" & v & ")", "Avg(" & v & ")" & String.Format(all, "Avg(" & v & ")"), "Avg(" & v & ")", "Avg(LOC_VOL)",
            "Avg(" & v & ")/Avg(LOC_VOL)", "Avg(FAC_SCR)", "Avg(BRD_VOL-FL_VOL)", "Avg(MERCH_SCR)", "Avg(Price_SCR)", "Avg(" & v & ")/Avg(OPER_VOL)"}
        Dim idx As Integer = TS_CBO_VARIABLE.SelectedIndex
        Dim dt As DataTable = BD.queryDataTable("Select GET_LK(TYPE_OF_OPERATION, @p2, 'TYPE_OF_OPERATION'), " & measure(idx) & ", Count(*) From VVSR_TAC Where " & v &
            ">0 And Ref_Prod=@p0 And TACTIC_ID=@p1 Group By TYPE_OF_OPERATION Order By TYPE_OF_OPERATION", CInt(cbo_Product.ComboBox.SelectedValue), Active_TACTIC_ID, If(Language = "Spanish", 2, 1))
        Dim rows = dt.Rows.Cast(Of DataRow)()
        Dim pane As MasterPane = New_Chart(zgc, Market_Name & " - " & Var_Name(idx) & " - " & cbo_Product.Text & " - " & TYP_OP.Text)
        Dim Item0 As New GraphPane
        Item0.AddBar(Var_Name(idx), Nothing, rows.Select(Function(r) CDbl(r(1))).ToArray(), Color.SteelBlue)
        Item0.XAxis.Type = AxisType.Text
        Item0.XAxis.Scale.TextLabels = rows.Select(Function(r) $"{r(0)} ({r(2)})").ToArray()
        Item0.YAxis.Scale.Format = Formato(idx)
        Item0.Legend.IsVisible = False
        BarItem.CreateBarLabels(Item0, True, PuntoDecimal(idx))
        pane.Add(Item0)
        Show_Chart(zgc)
    End Sub

    ''' <summary>Empties the chart and gives it its title (upper case).</summary>
    Private Function New_Chart(ByVal zgc As ZedGraphControl, ByVal title As String) As MasterPane
        zgc.MasterPane.PaneList.Clear()
        DisposeLogos(zgc.MasterPane)
        zgc.MasterPane.GraphObjList.Clear()
        zgc.MasterPane.Title.IsVisible = True
        zgc.MasterPane.Title.Text = title.ToUpper
        Return zgc.MasterPane
    End Function

    ''' <summary>Adds the Planner logo, lays the panes out side by side and redraws.</summary>
    Private Sub Show_Chart(ByVal zgc As ZedGraphControl)
        zgc.MasterPane.GraphObjList.Add(New ImageObj(Image.FromFile(Logos_Dir & "Planner.jpg"), New RectangleF(0.925, 0.91, 0.07, 0.08), CoordType.PaneFraction, AlignH.Right, AlignV.Top))
        Using g As Graphics = Me.CreateGraphics()
            zgc.MasterPane.SetLayout(g, PaneLayout.SquareRowPreferred)
        End Using
        zgc.AxisChange()
        zgc.Invalidate()
    End Sub

    ''' <summary>Bar Colors: the bars of the chart shown turn from the brand colours to the colour of the colour
    ''' picker, and back (a redraw).</summary>
    Private Sub TS_BTN_BAR_COLORS_Click(sender As Object, e As EventArgs) Handles TS_BTN_BAR_COLORS.Click
        Dim bar As BarItem = zg1.MasterPane.PaneList.SelectMany(Function(p) p.CurveList.OfType(Of BarItem)()).FirstOrDefault()
        If bar Is Nothing Then Exit Sub
        If bar.Bar.Fill.Type = FillType.GradientByColorValue Then
            bar.Bar.Fill = New Fill(colorPickerButton1.SelectedColor)
            zg1.Invalidate()
        Else
            Btn_Run_Pres_Click(sender, e)
        End If
    End Sub

    ''' <summary>The font family and style chosen in the font dialog for every text of the chart shown.</summary>
    Private Sub TS_BTN_FONT_Click(sender As Object, e As EventArgs) Handles TS_BTN_FONT.Click
        If FontDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Dim fonts As New List(Of FontSpec) From {zg1.MasterPane.Title.FontSpec}
        For Each p As GraphPane In zg1.MasterPane.PaneList
            fonts.AddRange({p.Title.FontSpec, p.XAxis.Scale.FontSpec, p.YAxis.Scale.FontSpec, p.Legend.FontSpec})
            fonts.AddRange(p.GraphObjList.OfType(Of TextObj).Select(Function(t) t.FontSpec))
            fonts.AddRange(p.CurveList.OfType(Of PieItem).Select(Function(s) s.LabelDetail.FontSpec))
        Next
        For Each fs In fonts
            fs.Family = FontDialog1.Font.FontFamily.Name
            fs.IsBold = FontDialog1.Font.Bold
            fs.IsItalic = FontDialog1.Font.Italic
        Next
        zg1.Invalidate()
    End Sub

    ''' <summary>Back color on: the colour picker shows and the chart is drawn again on its colour; off: the usual
    ''' background.</summary>
    Private Sub TS_CKBX_BACHGRND_CheckedChanged(sender As Object, e As EventArgs) Handles TS_CKBX_BACHGRND.CheckedChanged
        colorPickerButton1.Visible = TS_CKBX_BACHGRND.Checked
        Btn_Run_Pres_Click(sender, e)
    End Sub

    ''' <summary>The x-axis labels of the chart shown: vertical, or horizontal.</summary>
    Private Sub TS_Vertical_labels_CheckedChanged(sender As Object, e As EventArgs) Handles TS_Vertical_labels.CheckedChanged
        For Each p As GraphPane In zg1.MasterPane.PaneList
            p.XAxis.Scale.FontSpec.Angle = If(TS_Vertical_labels.Checked, 90, 0)
        Next
        zg1.AxisChange()
        zg1.Invalidate()
    End Sub

    ''' <summary>The charts of every measure, one slide each (title, chart picture), into a new PowerPoint
    ''' presentation, as Utilities.Generate_POWERPOINT does with the map.</summary>
    Private Sub TS_btn_PPT_Click(sender As Object, e As EventArgs) Handles TS_btn_PPT.Click
        Dim PPTApp = CreateObject("PowerPoint.Application")
        Dim objPresentation = PPTApp.Presentations.Add(1)
        PPTApp.Visible = True
        For i = 0 To TS_CBO_VARIABLE.Items.Count - 1
            TS_CBO_VARIABLE.ComboBox.SelectedIndex = i
            Btn_Run_Pres_Click(sender, e)
            Dim objSlide = objPresentation.Slides.Add(Index:=i + 1, Layout:=11)
            objSlide.Shapes.Title.TextFrame.TextRange.Text = Var_Name(i)
            objSlide.Shapes.Title.TextFrame.TextRange.Font.Size = 24
            Clipboard.SetImage(zg1.MasterPane.GetImage())
            Dim pic = objSlide.Shapes.PasteSpecial(DataType:=1, Link:=Microsoft.Office.Core.MsoTriState.msoFalse)
            pic.LockAspectRatio = Microsoft.Office.Core.MsoTriState.msoCTrue
            pic.Width = objPresentation.PageSetup.SlideWidth - 40
            pic.Left = 20
        Next
        MsgBox("Finished ok...")
    End Sub

End Class
