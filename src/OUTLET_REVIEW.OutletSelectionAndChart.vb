' This partial form lets the user pick an outlet and shows how its volume is made up. Changing the
' brand or zone combo rebuilds the outlet combo from a query that depends on the selected product
' and the active tactic. Choosing an outlet draws a ZedGraph bar chart of six volume measures per
' product, reloads the grid as a list or a comparison depending on RadioButton1, and then formats
' the grid's numeric columns. The routines share form-wide state: Sql_Strg, Active_TACTIC_ID,
' Language, Logos_Dir and the loading flag.
Imports Syncfusion.XlsIO
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing
Imports ZedGraph

Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "handles and simple routines"

    ''' <summary>
    ''' The query unions two sets of outlets. The first is OUTL rows with nonzero
    ''' P&lt;product&gt;_Vol, P&lt;product&gt;_OFFR_ANS=1 and Type_of_Operation below 5. The second
    ''' is every OUTL_TAC row for the active tactic. The NOT IN clause drops OUTL outlets that
    ''' OUTL_TAC already holds with positive volume, so those come only from the tactic branch. For
    ''' example, product 2 uses the columns P2_Vol and P2_OFFR_ANS.
    ''' </summary>
    Public Sub Load_ID_Combo()
        Dim id As Integer
        id = cbo_Product.SelectedValue
        If id > 0 Then
            ' "ALL BRANDS" adds no brand or zone condition.
            If cbo_Brand.Text = "ALL BRANDS" Then
                Sql_Strg = "SELECT OUTL_ID,  concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name) as auzx  from OUTL where (P" & cbo_Product.SelectedValue & "_Vol<>0 " & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " & " And (Type_of_Operation<5)) " & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " & " Union " & "Select OUTL_ID, concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name)   FROM OUTL_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " Order by OUTL_ID;"
            Else
                ' When Marca is checked, the combo text is matched against P<product>_BR_NAME.
                ' Backslashes and single quotes are doubled so the literal stays closed, for
                ' example O'Neil becomes O''Neil.
                If Marca.Checked Then
                    Sql_Strg = "SELECT OUTL_ID,  concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name) as auzx  from OUTL where ((P" & cbo_Product.SelectedValue & "_BR_NAME='" & Replace(Replace(cbo_Brand.Text, "\", "\\"), "'", "''") & "') And P" & cbo_Product.SelectedValue & "_Vol<>0 " & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " & " And (Type_of_Operation<5)) " & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " & " Union " & "Select OUTL_ID, concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name)   FROM OUTL_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " Order by OUTL_ID;"
                Else
                    ' When Marca is not checked, the combo's SelectedValue is used as
                    ' JEFE_ZONA_ID, with the same escaping.
                    Sql_Strg = "SELECT OUTL_ID,  concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name) as auzx  from OUTL where ((JEFE_ZONA_ID='" & Replace(Replace(Convert.ToString(cbo_Brand.SelectedValue), "\", "\\"), "'", "''") & "')   And P" & cbo_Product.SelectedValue & "_Vol<>0 " & " and (P" & cbo_Product.SelectedValue & "_OFFR_ANS=1)  " & " And (Type_of_Operation<5)) " & " And OUTL_ID Not in (Select OUTL_ID FROM OUTL_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " and P" & cbo_Product.SelectedValue & "_VOL>0 And (Type_of_Operation<5)) " & " Union " & "Select OUTL_ID, concat(convert(OUTL_ID, char(10)),' | ', OUTL_Name)   FROM OUTL_TAC Where TACTIC_ID=" & Active_TACTIC_ID & " Order by OUTL_ID;"

                End If
            End If
            FillComboBox(Cbo_OUTL_ID, BD.queryDataTable(Sql_Strg), False, "")
        End If
    End Sub

#End Region

#Region "Zedgraph"

    ''' <summary>
    ''' A DataRowView value means the combo is returning a whole bound row rather than an ID, so no
    ''' chart is drawn.
    ''' </summary>
    Friend Shared Sub CreateGraphOLD(ByVal zg1 As ZedGraphControl, ByVal outlID As Object)
        If TypeOf (outlID) Is DataRowView Then Exit Sub
        If outlID Is Nothing Then Exit Sub
        Dim queryDS, tsDS As New DataSet
        Dim CuerySaeaa As String
        Dim TS, clientCode As String
        'Set the graph pane.
        With zg1.GraphPane
            ' Curves and graph objects from the previous outlet are removed before the new series
            ' are added.
            .CurveList.Clear()
            .GraphObjList.Clear()
            ' Model "JPCST" reads CLNT_OUTL_ID and any other model reads CLIENT_ID. If no row is
            ' found, the code is left empty.
            Dim dtClient As DataTable = BD.queryDataTable("Select " & If(Model = "JPCST", "CLNT_OUTL_ID", "CLIENT_ID") & " From OUTL Where OUTL_ID =" & outlID.ToString)
            If dtClient.Rows.Count > 0 Then
                clientCode = dtClient.Rows(0)(0).ToString
            Else
                clientCode = ""
            End If
            If Language = "SPANISH" Then
                ' The client code goes into the title only when it is neither empty nor "0".
                .Title.Text = "Análisis de Desempeño " & IIf(clientCode <> "" And clientCode <> "0", " - Cod. - " & clientCode, "")
                .Title.FontSpec.Size = 20
                .Title.FontSpec.IsBold = True
                .XAxis.Title.Text = "Productos"
                .YAxis.Title.Text = "Volumenes"
            Else
                .Title.Text = "Performance Analysis " & IIf(clientCode <> "" And clientCode <> "0", " - Client ID - " & clientCode, "")
                .Title.FontSpec.Size = 20
                .Title.FontSpec.IsBold = True
                .XAxis.Title.Text = "Products"
                .YAxis.Title.Text = "Volume"
            End If

            Dim LT_dt As New DataTable 'filtro de variables
            CuerySaeaa = "Select Loc_Vol,FL_Vol, BRD_Vol, Price_Vol, OPer_Vol, Calc_Vol, Ref_Prod  from VVSR_TAC where OUTL_ID=" & outlID & " And TACTIC_ID=" & Active_TACTIC_ID & "  And CALC_VOL>0 Order by Ref_Prod;"
            LT_dt = BD.queryDataTable(CuerySaeaa)

            ' Every array is sized to the row count, so an outlet with no rows having CALC_VOL>0
            ' gets zero-length arrays and empty bars.
            Dim LOC_VOL_Points(LT_dt.Rows.Count - 1) As Double
            Dim FL_VOL_Points(LT_dt.Rows.Count - 1) As Double
            Dim BRD_VOL_Points(LT_dt.Rows.Count - 1) As Double
            Dim PRICE_VOL_Points(LT_dt.Rows.Count - 1) As Double
            Dim Operation_VOL_Points(LT_dt.Rows.Count - 1) As Double
            Dim CALC_VOL_Points(LT_dt.Rows.Count - 1) As Double
            Dim labels(LT_dt.Rows.Count - 1) As String
            Dim PrdLbs() As String
            ' Ref_Prod is used directly as an index into PrdLbs, so it must be 0 to 4. Index 0 is
            ' blank and index 4 comes from PRODS. NZ turns a null abbreviation into "".
            If Language = "SPANISH" Then
                PrdLbs = {"", "GAS", "DSL", "T-C", NZ(BD.QueryView("SELECT max(Abreviacion) FROM PRODS WHERE Ref_Prod=4 ").Rows(0)(0), "")}
            Else
                PrdLbs = {"", "GAS", "DSL", "CST", NZ(BD.QueryView("SELECT max(Abreviacion) FROM PRODS WHERE Ref_Prod=4 ").Rows(0)(0), "")}
            End If
            Dim curveITm As BarItem
            ' Each row becomes one X category. Columns 0–5 feed the six series and column 6 picks
            ' the label, for example Ref_Prod 2 gives "DSL". Null volumes become 0.
            For i As Integer = 0 To LT_dt.Rows.Count - 1
                labels(i) = PrdLbs(CInt(LT_dt.Rows(i)(6)))
                LOC_VOL_Points(i) = NZ(LT_dt.Rows(i)(0), 0)
                FL_VOL_Points(i) = NZ(LT_dt.Rows(i)(1), 0)
                BRD_VOL_Points(i) = NZ(LT_dt.Rows(i)(2), 0)
                PRICE_VOL_Points(i) = NZ(LT_dt.Rows(i)(3), 0)
                Operation_VOL_Points(i) = NZ(LT_dt.Rows(i)(4), 0)
                CALC_VOL_Points(i) = NZ(LT_dt.Rows(i)(5), 0)
            Next
            ' The six series share categories by array position, so bar i of every series belongs
            ' to the same product. Each fill fades from its colour to white at -45 degrees.
            curveITm = .AddBar(If(Language = "SPANISH", "Ubic", "Loc"), Nothing, LOC_VOL_Points, Color.Green)
            curveITm.Bar.Fill = New Fill(Color.MediumSeaGreen, Color.White, -45.0F)

            curveITm = .AddBar(If(Language = "SPANISH", "Inver", "Fac"), Nothing, FL_VOL_Points, Color.YellowGreen)
            curveITm.Bar.Fill = New Fill(Color.Yellow, Color.White, -45.0F)

            curveITm = .AddBar(If(Language = "SPANISH", "Marca", "Brand"), Nothing, BRD_VOL_Points, Color.Red)
            curveITm.Bar.Fill = New Fill(Color.Tomato, Color.White, -45.0F)

            curveITm = .AddBar(If(Language = "SPANISH", "Precio", "Price"), Nothing, PRICE_VOL_Points, Color.Red)
            curveITm.Bar.Fill = New Fill(Color.Orange, Color.White, -45.0F)

            curveITm = .AddBar(If(Language = "SPANISH", "Oper", "Oper"), Nothing, Operation_VOL_Points, Color.Blue)
            curveITm.Bar.Fill = New Fill(Color.LightSkyBlue, Color.White, -45.0F)

            curveITm = .AddBar(If(Language = "SPANISH", "Real", "Calc"), Nothing, CALC_VOL_Points, Color.Black)
            curveITm.Bar.Fill = New Fill(Color.White, Color.Black, -45.0F)

            ' Putting tics between labels makes the grid lines separate the product groups instead
            ' of cutting through them.
            .XAxis.MajorTic.IsBetweenLabels = True
            .XAxis.MajorGrid.IsVisible = True
            .XAxis.MajorGrid.DashOff = 0


            'Set the XAxis labels
            .XAxis.Scale.TextLabels = labels
            .XAxis.Scale.FontSpec.IsBold = True
            .XAxis.Scale.FontSpec.Size = 14

            'Set the XAxis to Text type
            .XAxis.Type = AxisType.Text

            .Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)


            .Chart.Border.GradientFill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)
            .Fill = New Fill(Color.White, Color.SteelBlue, Color.White, 45.0F)

        End With
        ' AxisChange recomputes the scales, and CreateBarLabels positions its labels from those
        ' scales, so it must run after. Labelling errors are swallowed so the chart still
        ' repaints.
        zg1.AxisChange()
        Try
            BarItem.CreateBarLabels(zg1.GraphPane, True, "#,###", "Arial", 16, Color.Black, True, False, False)
        Catch ex As Exception
        End Try
        zg1.Invalidate()
    End Sub

#End Region

#Region "GRID LIST"
    ''' <summary>
    ''' Inserts an image column at index 1. Its Image is loaded from Logos_Dir plus the value in
    ''' column 2 of row 0 plus ".png", so the grid needs at least one row.
    ''' </summary>
    Public Sub logo()

        Dim logoColumn As New DataGridViewImageColumn()    ' Usamos la clase "DataGridViewImageColumn"
        Dim ima As Bitmap = New Bitmap(Logos_Dir & "Quadator.bmp")

        With logoColumn    ' Aquí dar formato
            .Image = New Bitmap(Logos_Dir & DataGridView1(2, 0).Value.ToString & ".png")
            .Name = "Brand"
            .HeaderText = "Brand"
        End With
        DataGridView1.Columns.Insert(1, logoColumn)    ' Añadimos la columna ya con contenido y formato

    End Sub

#End Region

    ''' <summary>
    ''' Events that arrive while loading is true, or with an empty value, do not rebuild the outlet
    ''' list.
    ''' </summary>
    Private Sub cbo_Brand_SelectedvalueChanged(sender As Object, e As System.EventArgs) Handles cbo_Brand.SelectedValueChanged
        If TypeOf (cbo_Brand.SelectedValue) Is DataRowView Then Exit Sub
        If cbo_Brand.SelectedValue <> "" And loading = False Then
            Load_ID_Combo()
        End If
    End Sub

    ''' <summary>
    ''' The default picture is restored only when an image is currently shown. The message appears
    ''' in every case.
    ''' </summary>
    Private Sub Clear_Photo()
        If PictureBox1.Image IsNot Nothing Then
            PictureBox1.Image = System.Drawing.Image.FromFile(Logos_Dir & "DORVANEX1.JPG")
        End If
        MsgBox("No Picture available for outlet " & Cbo_OUTL_ID.SelectedValue)
    End Sub

    Private Sub EDS_ID_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles Cbo_OUTL_ID.SelectedValueChanged
        If TypeOf (Cbo_OUTL_ID.SelectedValue) Is DataRowView Then Exit Sub
        If Cbo_OUTL_ID.SelectedValue Is Nothing Then Exit Sub
        ' Charting and reloading the grid can take time, so the wait cursor is shown until
        ' formatting finishes.
        Cursor.Current = Cursors.WaitCursor

        If cbo_Product.SelectedIndex = -1 Then Exit Sub
        CreateGraphOLD(zg1, Cbo_OUTL_ID.SelectedValue)
        ' RadioButton1 chooses between the list view and the comparison view of the grid.
        If RadioButton1.Checked Then
            Load_List()
        Else
            Load_Comparison()
        End If

        ' The green header on column 2 echoes the first chart series and is applied only when
        ' there are more than 10 columns.
        If DataGridView1.Columns.Count > 10 Then DataGridView1.Columns.Item(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen
        With DataGridView1
            For i As Integer = 0 To DataGridView1.ColumnCount - 1
                If .Columns(i).ValueType IsNot Nothing Then
                    ' Type names containing "Int" get grouped digits with no decimals. With this
                    ' pattern, 0 shows as an empty cell.
                    If .Columns(i).ValueType.Name.ToString.Contains("Int") Then

                        .Columns(i).DefaultCellStyle.Format = "###,###,###"
                    ' Double and Decimal columns show up to two decimals, for example 1234567.891
                    ' shows as 1,234,567.89.
                    ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                        .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
            ' Clearing the selection and the current cell leaves no row highlighted after a
            ' reload.
            .ClearSelection()
            .CurrentCell = Nothing
        End With
        Cursor.Current = Cursors.Default
    End Sub

End Class
