' Builds the executive-summary charts on a ZedGraph control from per-brand query results. The
' refresh click handler chooses a builder from the brand/type-op radio buttons and the selected
' variable index: CreatePieGraph for indexes 0–1, CreatePieGraph_New for 2 and Bar_Graphs above 2.
' Each builder clears the master pane's panes and disposes the images held by the logo objects
' before clearing them. It then fills new GraphPanes from database queries, adds the logo, and
' calls AxisChange, Invalidate and SetLayout so the panes are scaled, drawn and arranged. The
' methods share form-level state such as Sql_Strg, Average_Variable_name, Active_TACTIC_ID and the
' selected product.
Imports ZedGraph
Imports VB = Microsoft.VisualBasic

Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm


    ''' <summary>
    ''' Draws one bar pane with one bar per brand row returned by ByBrandQueryGenerator, plus a
    ''' black plan-value marker per brand, on the master pane of base.
    ''' </summary>
    Public Sub Bar_Graphs(ByVal base As ZedGraphControl)
        ' Index 0 belongs to the pie path, so no bar chart is drawn for it.
        If TS_CBO_VARIABLE.ComboBox.SelectedIndex = 0 Then Exit Sub
        Dim _Var_Name_ As String
        Dim pane As MasterPane
        pane = base.MasterPane
        pane.PaneList.Clear()
        pane.Title.IsVisible = True


        ' With no active tactic the title is a single line ending in Survey_Date; with a tactic,
        ' the product is followed by a line break and the tactic description. Both branches read
        ' row 0, so the product query must return a row.
        If Active_TACTIC_ID = 0 Then
            pane.Title.Text = Market_Name & " - " & Var_Name(TS_CBO_VARIABLE.ComboBox.SelectedIndex) & " - "
            pane.Title.Text += BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & CInt(cbo_Product.ComboBox.SelectedValue)).Rows(0).Item(0).ToString & " - "
            pane.Title.Text += Survey_Date
        Else
            pane.Title.Text = Market_Name & " - " & Var_Name(TS_CBO_VARIABLE.SelectedIndex) & " - "
            pane.Title.Text += BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & CInt(cbo_Product.ComboBox.SelectedValue)).Rows(0).Item(0).ToString & vbLf
            pane.Title.Text += BD.QueryView("Select Upper(TACTIC.TACTIC_DESC) from TACTIC Where TACTIC_ID=" & Active_TACTIC_ID).Rows(0).Item(0).ToString
        End If

        pane.Title.Text = pane.Title.Text.ToUpper

        Dim Item0 As New GraphPane

        Item0.CurveList.Clear()
        ' The images must be disposed while the ImageObj references still exist, because the next
        ' Clear drops them; Image.FromFile keeps the file open until its image is disposed.
        DisposeLogos(pane)
        pane.GraphObjList.Clear()
        Dim tempTable As New DataTable
        Dim tempRow As DataRow

        ' On a failed query the panes are already cleared, so the chart is left without a graph
        ' pane.
        Try
            Sql_Strg = ByBrandQueryGenerator(cbo_Product.ComboBox.SelectedValue, TS_CBO_VARIABLE.SelectedIndex)
            tempTable = BD.queryDataTable(Sql_Strg)
        Catch ex As Exception
            MsgBox("Error In query " & Var_Name(TS_CBO_VARIABLE.SelectedIndex))
            Exit Sub
        End Try

        ' Each array has one slot per row; with zero rows the upper bound is -1, which gives empty
        ' arrays, and the loop below is skipped.
        Dim Brand_val(tempTable.Rows.Count - 1) As Double
        Dim Store_Type_OP_val(tempTable.Rows.Count - 1) As Double
        ' Key_type is never filled, so every X value stays 0. The Text X axis set below places
        ' points by their order in the list, not by X.
        Dim Key_type(tempTable.Rows.Count - 1) As Double
        Dim Marca(tempTable.Rows.Count - 1) As String
        Dim Inversion_val(tempTable.Rows.Count - 1) As Double
        Dim Precio_val(tempTable.Rows.Count - 1) As Double
        Dim Operacion_val(tempTable.Rows.Count - 1) As Double
        Dim Real_val(tempTable.Rows.Count - 1) As Double
        Dim Plan_val(tempTable.Rows.Count - 1) As Double
        Dim dataX(tempTable.Rows.Count - 1) As Double
        Dim Colors_New(tempTable.Rows.Count - 1) As Color
        Dim lst As New PointPairList


        If Not tempTable.Rows.Count = 0 Then
            For I = 0 To tempTable.Rows.Count - 1 Step 1
                tempRow = tempTable.Rows.Item(I)
                Brand_val(I) = CDbl(tempRow.Item(1))
                dataX(I) = I
                Colors_New(I) = Brand_Color(tempRow.Item(0))
                lst.Add(Key_type(I), Brand_val(I), dataX(I))
                ' For index 12 the row holds the brand in column 0, the main value in 1, five more
                ' values in 2–6, the plan value in 7 and the label suffix in 8. Other indexes hold
                ' the plan value in 2 and the suffix in 3.
                If TS_CBO_VARIABLE.SelectedIndex = 12 Then
                    Inversion_val(I) = CDbl(tempRow.Item(2))
                    Store_Type_OP_val(I) = CDbl(tempRow.Item(3))
                    Precio_val(I) = CDbl(tempRow.Item(4))
                    Operacion_val(I) = CDbl(tempRow.Item(5))
                    Real_val(I) = CDbl(tempRow.Item(6))
                    Plan_val(I) = CDbl(tempRow.Item(7))
                    Marca(I) = tempRow.Item(0) & " (" & tempRow.Item(8) & ")"
                Else
                    Plan_val(I) = CDbl(tempRow.Item(2))
                    Marca(I) = tempRow.Item(0) & " (" & tempRow.Item(3) & ")"
                End If
            Next
        End If
        _Var_Name_ = tempTable.Columns.Item(1).ColumnName
        Dim myBar1 As BarItem

        Item0.YAxis.Title.IsVisible = False
        Item0.YAxis.Type = AxisType.Linear
        ' Index 12 draws six bar series per brand, each in a fixed color, with a smaller legend
        ' font. Column 7's name labels the plan line.
        If TS_CBO_VARIABLE.SelectedIndex = 12 Then
            Dim myFillColors() As Color = {Color.LightGreen, Color.White, Color.LightGreen}
            Dim myFillGrad As New Fill(myFillColors)

            myFillGrad.Type = FillType.GradientByColorValue
            myFillGrad.SecondaryValueGradientColor = Color.Empty
            myFillGrad.RangeMin = 1
            myFillGrad.RangeMax = 2
            ' Inside this branch the IIf always yields "Ubic".
            Dim myBar0 As BarItem = Item0.AddBar(IIf(TS_CBO_VARIABLE.SelectedIndex = 12, "Ubic", Var_Name(TS_CBO_VARIABLE.SelectedIndex)), lst, Color.LightGreen)
            myBar1 = Item0.AddBar("Inver.", Key_type, Inversion_val, Color.Yellow)
            Dim myBar2 As BarItem = Item0.AddBar("Marca", Key_type, Store_Type_OP_val, Color.LightSalmon)
            Dim myBar3 As BarItem = Item0.AddBar("Price", Key_type, Precio_val, Color.Orange)
            Dim myBar4 As BarItem = Item0.AddBar("Oper.", Key_type, Operacion_val, Color.LightSkyBlue)
            Dim myBar5 As BarItem = Item0.AddBar("Real", Key_type, Real_val, Color.Black)
            Item0.Legend.FontSpec.Size = 10
            Average_Variable_name = tempTable.Columns.Item(7).ColumnName
        Else

            myBar1 = Item0.AddBar(IIf(TS_CBO_VARIABLE.SelectedIndex = 12, "Ubic", Var_Name(TS_CBO_VARIABLE.SelectedIndex)), lst, Color.LightGreen)
            ' A single row would make RangeMin equal RangeMax, so a solid blue fill is used
            ' instead of the brand color gradient.
            If tempTable.Rows.Count = 1 Then
                myBar1.Bar.Fill = New Fill(Color.Blue)
            Else
                myBar1.Bar.Fill = New Fill(Colors_New)
            End If
            myBar1.Bar.Fill.Type = FillType.GradientByColorValue
            myBar1.Bar.Fill.RangeMin = 0
            myBar1.Bar.Fill.RangeMax = tempTable.Rows.Count - 1
            ' The gradient checkbox fades each bar toward white; Color.Empty keeps the brand
            ' colors solid.
            If TS_COLOR_Degrade.Checked Then
                myBar1.Bar.Fill.SecondaryValueGradientColor = Color.White
            Else
                myBar1.Bar.Fill.SecondaryValueGradientColor = Color.Empty
            End If

            ' Column 2 holds the plan values, so its name becomes the plan line's legend text.
            Average_Variable_name = tempTable.Columns.Item(2).ColumnName
        End If

        ' Index 2 gets no plan line. The refresh handler sends index 2 to the pie path, so this
        ' matters only for other callers.
        If TS_CBO_VARIABLE.SelectedIndex <> 2 Then
            ' Draws only HDash symbols at Plan_val, one per brand position, with a thick line
            ' width.
            Dim myCurve1 As LineItem = Item0.AddCurve(Average_Variable_name, Key_type, Plan_val, Color.Black, SymbolType.HDash)
            myCurve1.Line.Width = 3
        End If

        Item0.Legend.Position = ZedGraph.LegendPos.Top
        Item0.Legend.IsHStack = True
        Item0.Margin.Top = 4
        Item0.Legend.IsVisible = True

        ' The labels are the brand plus the bracketed suffix column, in the query's row order,
        ' matching the bar order.
        Item0.XAxis.Scale.TextLabels = Marca
        Item0.XAxis.Scale.FontSpec.IsBold = True
        Item0.XAxis.Scale.FontSpec.Size = 14
        Item0.XAxis.Scale.FontSpec.Angle = 70
        Item0.XAxis.Type = AxisType.Text
        Item0.XAxis.Title.IsVisible = True
        Item0.XAxis.Scale.IsVisible = True
        Item0.XAxis.IsVisible = True

        ' Turning MagAuto off stops the axes from scaling labels by a power of ten, so tick labels
        ' show whole values in the Formato format.
        Item0.XAxis.Scale.MagAuto = False
        Item0.Y2Axis.IsVisible = True
        Item0.YAxis.IsVisible = True
        Item0.YAxis.Scale.IsVisible = True
        Item0.YAxis.Scale.MagAuto = False
        Item0.Y2Axis.Scale.MagAuto = False
        Item0.YAxis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)
        Item0.Y2Axis.Scale.Format = Formato(TS_CBO_VARIABLE.SelectedIndex)

        ' A fresh logo image is loaded on each draw; DisposeLogos releases it on the next draw.
        ' The rectangle is in pane-fraction coordinates, near the bottom-right corner.
        Dim img1 As Image = Image.FromFile(Logos_Dir & "Planner.jpg")
        Dim obj1 As ImageObj = New ImageObj(img1, New RectangleF(0.925, 0.91, 0.07, 0.08), CoordType.PaneFraction, AlignH.Right, AlignV.Top)
        pane.GraphObjList.Add(obj1)

        If TS_CKBX_BACHGRND.Checked Then
            Dim BackCol As Color
            BackCol = (colorPickerButton1.SelectedColor)
            ' This colors zg1's master pane; when base is zg1 it is the same pane as pane.
            zg1.MasterPane.Fill = New Fill(BackCol, BackCol, BackCol, 45)
            Item0.Fill = New Fill(BackCol, BackCol, BackCol, 45)

            Item0.Chart.Border.Color = Color.Black
            Item0.Chart.Border.Width = 3


        Else
            pane.Fill = New Fill(Color.White, Color.White, Color.White, 90)
            Item0.Chart.Fill = New Fill(Color.White, Color.White, 45)
            Item0.Chart.Border.Color = Color.Black
            Item0.Fill = New Fill(Color.SteelBlue, Color.LightSteelBlue, Color.SteelBlue, 45)
        End If
        Item0.Legend.Position = ZedGraph.LegendPos.Top
        Item0.Legend.IsHStack = True
        ' Adds a value label to every bar. True centers the label within the bar, and the format
        ' string comes from PuntoDecimal for the selected index. It must run after all bars are
        ' added.
        BarItem.CreateBarLabels(Item0, True, PuntoDecimal(TS_CBO_VARIABLE.SelectedIndex))

        ' The pane is added last so AxisChange computes scales over every curve just added.
        pane.Add(Item0)
        base.AxisChange()
        base.Invalidate()

        'Reset Layout
        Using g As Graphics = Me.CreateGraphics()
            ' SquareRowPreferred arranges the panes in a grid measured with the form's Graphics;
            ' with a single pane it fills the master pane.
            pane.SetLayout(g, PaneLayout.SquareRowPreferred)
        End Using


    End Sub


#Region " My Context Menu Item Adders "

    ''' <summary>
    ''' Tooltip text for the hovered point. For a pie slice it flips the slice label's visibility on
    ''' each call and returns the label text; for other curves it returns the point's Y value; with
    ''' no curve it returns an empty string.
    ''' </summary>
    Private Function MyPointValueEvent(ByVal control As ZedGraphControl, ByVal pane As GraphPane, ByVal curve As CurveItem, ByVal iPt As Integer) As String Handles zg1.PointValueEvent

        If curve IsNot Nothing AndAlso curve.GetType() Is GetType(PieItem) Then
            If Not curve.Label.IsVisible Then
                curve.Label.IsVisible = True
            Else
                curve.Label.IsVisible = False
            End If


            Return curve.Label.Text

        ElseIf curve IsNot Nothing Then
            Return curve.Points(iPt).Y.ToString()
        Else
            Return String.Empty
        End If

    End Function

    ''' <summary>
    ''' Disposes the image of every ImageObj but leaves the objects in the list, so callers clear
    ''' GraphObjList right after.
    ''' </summary>
    Private Sub DisposeLogos(ByVal pane As MasterPane)
        For Each obj As GraphObj In pane.GraphObjList
            Dim imgObj As ImageObj = TryCast(obj, ImageObj)
            If imgObj IsNot Nothing AndAlso imgObj.Image IsNot Nothing Then imgObj.Image.Dispose()
        Next
    End Sub


    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize


    End Sub

    Private Sub SetSize()


    End Sub

    ''' <summary>
    ''' Runs each time zg1 builds its context menu, so the "Focus On STORE" item is added to every
    ''' new menu.
    ''' </summary>
    Private Sub MyContextMenuBuilder(ByVal control As ZedGraphControl, ByVal menu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder


        Dim item As ToolStripMenuItem = New ToolStripMenuItem()
        item.Name = "Focus-STORE"
        item.Tag = "Focus On STORE"
        item.Text = "Focus On STORE"
        AddHandler item.Click, AddressOf AddBetaPoint
        menu.Items.Add(item)

    End Sub

    Private Sub AddBetaPoint(ByVal sender As Object, ByVal args As EventArgs)
    End Sub
#End Region

    Private Sub Zg1_ZoomEvent(ByVal control As ZedGraphControl, ByVal oldState As ZoomState, ByVal newState As ZoomState) Handles zg1.ZoomEvent

    End Sub

    ''' <summary>
    ''' By brand: indexes 0–1 go to CreatePieGraph, 2 to CreatePieGraph_New and above 2 to
    ''' Bar_Graphs. By type-op: any index but 12 goes to CreateTypeOpGraph, and index 12 leaves the
    ''' chart unchanged.
    ''' </summary>
    Private Sub Btn_Run_Pres_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_btn_Refresh.Click

        If Marcas.Checked Then ' Graficos por Marca
            If TS_CBO_VARIABLE.ComboBox.SelectedIndex <= 1 Then
                CreatePieGraph(zg1)
            ElseIf TS_CBO_VARIABLE.ComboBox.SelectedIndex = 2 Then
                CreatePieGraph_New(zg1, 3)
            ElseIf TS_CBO_VARIABLE.ComboBox.SelectedIndex > 2 Then
                Bar_Graphs(zg1)
            End If
        ElseIf TYP_OP.Checked Then

            If TS_CBO_VARIABLE.SelectedIndex <> 12 Then
                CreateTypeOpGraph(zg1)
            End If
        End If
        SetSize()

    End Sub

    ''' <summary>
    ''' Builds one pie of store counts for index 0. For index 1 it adds a second, volume pie and a
    ''' master title.
    ''' </summary>
    Private Sub CreatePieGraph(ByVal zgc As ZedGraph.ZedGraphControl)
        Dim pane As MasterPane
        pane = zgc.MasterPane
        pane.PaneList.Clear()
        DisposeLogos(pane)
        pane.GraphObjList.Clear()
        pane.Title.IsVisible = False

        Dim Item0 As New GraphPane
        Dim Item2 As New GraphPane
        Item0.CurveList.Clear()
        Item0.GraphObjList.Clear()
        Item2.CurveList.Clear()
        Item2.GraphObjList.Clear()

        If TS_CKBX_BACHGRND.Checked Then

            Dim BackCol As Color
            BackCol = (colorPickerButton1.SelectedColor)
            Item0.Fill = New Fill(BackCol, BackCol, BackCol, 45)

            Item0.Border.Color = Color.Black
            Item0.Border.Width = 3
            Item0.Chart.Fill = New Fill(BackCol, BackCol, BackCol, 45)

        Else
            Item0.Chart.Fill = New Fill(Color.White, Color.White, 45)
            Item0.Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45)
            Item0.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.SteelBlue, 45)
        End If

        Item0.Legend.IsVisible = False
        Dim tempTable As New DataTable
        ' Counts the rows and sums calc_VOL for the product and active tactic, keeping only
        ' positive volumes. Vol_TO_USE supplies the counted column.
        Sql_Strg = "Select count(" & Vol_TO_USE & "), format(sum(calc_VOL),'###,###') FROM VVSR_TAC WHERE CALC_VOL>0 and Ref_Prod =" & CInt(cbo_Product.ComboBox.SelectedValue) & " and Tactic_ID=" & Active_TACTIC_ID & ";"
        tempTable = BD.queryDataTable(Sql_Strg)

        Dim _Stores_ As String
        _Stores_ = ""
        ' The outlet word depends on Model and Language; any other model leaves it empty.
        If (Model = "LAGAS") Or (Model = "NAGAS") Then
            If Language = "SPANISH" Then
                _Stores_ = "Estaciones"
            Else
                _Stores_ = "Outlets"
            End If
        ElseIf Model = "JPCST" Then
            _Stores_ = "Stores"
        End If

        ' An aggregate query without GROUP BY returns exactly one row, so row 0 exists here.
        Dim tempRow As DataRow = tempTable.Rows.Item(0)
        Dim _vol_ As String = ""
        Dim _str_ As String = ""
        If tempTable.Rows.Count > 0 Then
            tempRow = tempTable.Rows.Item(0)
            ' The wording depends on Language. Any value other than "Spanish" or "English" uses
            ' the "in the Market" form.
            If Language = "Spanish" Then
                _str_ = Format(tempRow.Item(0), "#,###") & " " & "E/S en el Mercado"
                _vol_ = tempRow.Item(1).ToString() & " " & unit
            ElseIf Language = "English" Then
                _str_ = Format(tempRow.Item(0), "#,###") & " " & _Stores_
                _vol_ = tempRow.Item(1).ToString() & " " & unit
            Else
                _str_ = Format(tempRow.Item(0), "#,###") & _Stores_ & " in the Market"
                _vol_ = tempRow.Item(1).ToString() & " " & unit
            End If
        End If
        With Item0
            .Title.Text = Var_Name(0) & vbLf & _str_
            .Title.FontSpec.IsItalic = False
            .Title.FontSpec.Size = 16
            .Title.FontSpec.Family = "ARIAL"
        End With

        Dim tempTable1 As New DataTable
        tempTable1.Columns.Clear()
        tempTable1.Rows.Clear()

        ' The first pie always uses the index 0 query. The arrays passed to Add_Pie are form-level
        ' and are passed right after Pie_Stuff runs on the same table.
        Sql_Strg = ByBrandQueryGenerator(cbo_Product.ComboBox.SelectedValue, 0)
        tempTable1 = BD.queryDataTable(Sql_Strg)
        Pie_Stuff(tempTable1, 1, TS_CBO_VARIABLE.ComboBox.SelectedValue)
        Add_Pie(Pie_val, Colorcito, Displacement, Pie_Title, tempTable1, Item0)
        tempTable1.Dispose()
        tempTable1 = Nothing

        pane.Add(Item0)
        Dim tempTable2 As New DataTable
        tempTable2.Columns.Clear()
        tempTable2.Rows.Clear()
        ' Only index 1 adds the volume pie and sets the master title, borders and fill. For index
        ' 0 the master title stays hidden, as set above.
        If TS_CBO_VARIABLE.SelectedIndex = 1 Then
            Sql_Strg = ByBrandQueryGenerator(cbo_Product.ComboBox.SelectedValue, TS_CBO_VARIABLE.SelectedIndex)
            tempTable2 = BD.queryDataTable(Sql_Strg)
            Pie_Stuff(tempTable2, 2, TS_CBO_VARIABLE.ComboBox.SelectedValue)
            Add_Pie(Pie_val, Colorcito, Displacement, Pie_Title, tempTable2, Item2)

            pane.Add(Item2)
            Item2.Title.Text = Var_Name(1) & vbLf & _vol_
            Item2.Title.FontSpec.IsItalic = False
            Item2.Title.FontSpec.Size = 16
            Item2.Title.FontSpec.Family = "ARIAL"
            Item2.Legend.IsVisible = False
            Item2.Chart.Fill = New Fill(Color.White, Color.White, 45)
            If TS_CKBX_BACHGRND.Checked Then
                Dim BackCol As Color
                BackCol = (colorPickerButton1.SelectedColor)
                Item2.Fill = New Fill(BackCol, BackCol, BackCol, 45)
            Else
                Item2.Fill = New Fill(Color.SteelBlue, Color.SteelBlue, Color.SteelBlue, 45)
            End If
            Item2.Chart.Border.Color = Color.Black
            Item2.Chart.Border.Width = 3
            Item2.Chart.IsRectAuto = True
            Item2.IsFontsScaled = True

            With pane
                .Title.IsVisible = True
                .Margin.Top = 4
                .TitleGap = 0.2

                .Title.Text = Market_Name & " - " & BD.QueryView("Select Upper(PROD_DESC_TXT) from PRODS Where Ref_Prod=" & CInt(cbo_Product.ComboBox.SelectedValue)).Rows(0).Item(0).ToString & " - " & Survey_Date

                ' PaneList(0) is Item0. Its chart is reset to white, and with a custom background
                ' its outer fill gets the chosen color.
                .PaneList(0).Chart.Fill = New Fill(Color.White, Color.White, 45)
                If TS_CKBX_BACHGRND.Checked Then
                    Dim BackCol As Color
                    BackCol = (colorPickerButton1.SelectedColor)
                    .Fill = New Fill(BackCol, BackCol, BackCol, 45)
                    .Border.Color = Color.Black
                    .Border.Width = 3
                    .PaneList(0).Fill = New Fill(BackCol, BackCol, BackCol, 45)
                Else
                    .Border.GradientFill = New Fill(Color.LightSteelBlue, Color.LightSteelBlue, Color.LightSteelBlue, 45)
                    .Fill = New Fill(Color.SteelBlue, Color.LightSteelBlue, Color.SteelBlue, 45)
                End If
                With .Legend
                    .IsVisible = False
                    .Position = ZedGraph.LegendPos.TopCenter
                    .IsHStack = True
                End With

            End With

        End If
        pane.Title.Text = pane.Title.Text.ToUpper
        ' Same logo as the bar chart, in a slightly larger rectangle.
        Dim img1 As Image = Image.FromFile(Logos_Dir & "Planner.jpg")
        Dim obj1 As ImageObj = New ImageObj(img1, New RectangleF(0.92, 0.89, 0.07, 0.09), CoordType.PaneFraction, AlignH.Right, AlignV.Top)
        pane.GraphObjList.Add(obj1)
        tempTable2.Dispose()
        tempTable2 = Nothing
        zgc.AxisChange()
        zgc.Invalidate()


        'Reset Layout
        Using g As Graphics = Me.CreateGraphics()
            pane.SetLayout(g, PaneLayout.SquareRowPreferred)
        End Using

        ' A second AxisChange after SetLayout recomputes the scales for the pane rectangles that
        ' the layout just assigned.
        zgc.AxisChange()
        zgc.Invalidate()

    End Sub

End Class
