Imports DRANENIX.Utilities
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms
Imports System.Drawing
Imports ZedGraph
Imports Syncfusion.Windows.Forms.Grid

Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    Private Sub Summary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs on every load: the table is created only if absent, and the insert adds one row
        ' per distinct non-empty BR_NAME in VVSR not yet in BRAND_COLORS, each coloured '#FF0000'.
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS BRAND_COLORS (`ID` INT(11) NOT NULL AUTO_INCREMENT,`BR_NAME` VARCHAR(250) NULL DEFAULT NULL, `COLOR` VARCHAR(50) NULL DEFAULT ''," & vbTab & "PRIMARY KEY (`ID`)); Insert Into BRAND_COLORS (BR_NAME, COLOR) select DISTINCT V.BR_NAME,'#FF0000' as Color FROM VVSR V WHERE V.BR_NAME <> '' AND NOT EXISTS (SELECT 1 FROM BRAND_COLORS BC WHERE BC.BR_NAME = V.BR_NAME);")
        If ApplicationEmpresaUser = "DORVANEX" Then
            TS_btn_PPT.Visible = True
        End If
        ' Mono makes a tool-strip text box as wide as its text (none here): the box keeps its designed width.
        Min_N_OUTL.TextBox.MinimumSize = New Size(Min_N_OUTL.Size.Width, 0)
        FillStripComboBox(cbo_Product, BD.queryDataTable("Select Ref_Prod, Abreviacion  From PRODS Where modeled=1"), False, "")
        ' Requires at least one modelled product; with an empty list, setting index 0 throws. Chosen through the
        ' ComboBox: under Mono the strip combo's own SelectedIndex writes the row's type name as its text.
        cbo_Product.ComboBox.SelectedIndex = 0
        ' Only the first row of MKT is read, so MKT must hold at least one row.
        Survey_Date = NZ(BD.QueryView("Select SRVY_DATE From MKT;").Rows(0)(0), "")
        Dim dtProd As DataTable = BD.queryDataTable("Select CLIENT_NAME  From PRODS Where modeled=1")
        ' Up to four client names are kept in query order. Further rows are ignored, and names
        ' past the row count stay Nothing.
        Client_Name1 = dtProd.Rows(0)(0)
        If dtProd.Rows.Count > 1 Then Client_Name2 = dtProd.Rows(1)(0)
        If dtProd.Rows.Count > 2 Then Client_Name3 = dtProd.Rows(2)(0)
        If dtProd.Rows.Count > 3 Then Client_Name4 = dtProd.Rows(3)(0)
        Bind_Variable_Combo()
        ' Marcas is forced on here, so the TYP_OP branch below never runs during load.
        Marcas.Checked = True
        If Marcas.Checked = True Then
            ' Indices 0 and 1 draw a pie and higher indices draw bars. Index -1 (an empty variable
            ' list) draws nothing.
            If TS_CBO_VARIABLE.SelectedIndex = 0 Or TS_CBO_VARIABLE.SelectedIndex = 1 Then
                CreatePieGraph(zg1)
            ElseIf TS_CBO_VARIABLE.SelectedIndex > 1 Then
                Bar_Graphs(zg1)
            End If
        ElseIf TYP_OP.Checked Then
            CreateTypeOpGraph(zg1)
        End If
        SetSize()
        ' Captions are assigned only after the graphs above are drawn, and only for Spanish or
        ' Portuguese. Any other Language leaves Var_Name and Nombre_Producto as Nothing.
        If Language = "Spanish" Then
            Var_Name = {
        "PARTICIPACIÓN ESTACIONES",
        "PARTICIPACIÓN MERCADO (%VENTAS)",
        "VOLUMEN TOTAL " + unit,
        "EFECTIVIDAD MERCADO",
        "VOLUMEN PROMEDIO " + unit,
        "VOLUMEN UBICACIÓN " + unit,
        "EFECTIVIDAD UBICACIONAL (VOL REAL/Vol UBIC) ",
        "NIVEL DE INVERSIÓN (Evaluación)",
        "CONTRIBUCIÓN DE LA MARCA (Evaluación)",
        "P. COMERCIALES (Evaluación)",
        "PRECIO (Evaluación)",
        "EFECTIVIDAD OPERACIONAL (VOL REAL/VOL OPER) ",
        "DESEMPEÑO DE REDES " + unit}
            ' Product suffixes are the same in both languages.
            Nombre_Producto = {
        " - GAS",
        " - DSL",
        " - T-C",
        " - GNV"}
        ElseIf Language = "Portuguese" Then
            Var_Name = {
        "PARTICIPAÇÃO POSTOS",
        "PARTICIPAÇÃO MERCADO (%VENDAS)",
        "VOLUME TOTAL " + unit,
        "EFFECTIVIDADE MERCADO",
        "VOLUME MEDIO " + unit,
        "VOLUME LOCALIZAÇÃO " + unit,
        "EFECTIVIDADE LOCACIONAL (VOL REAL/Vol LOCAL) ",
        "NIVEL DE INVESTIMENTO (Avaliação)",
        "CONTRIBUIÇÃO DA MARCA (Avaliação)",
        "P. COMERCIAIS (Avaliação)",
        "PREÇO (Avaliação)",
        "EFECTIVIDADE OPERACIONAL (VOL REAL/VOL OPER) ",
        "DESEMPENHO DAS REDES " + unit}
            Nombre_Producto = {
        " - GAS",
        " - DSL",
        " - T-C",
        " - GNV"}
        End If
    End Sub
End Class
