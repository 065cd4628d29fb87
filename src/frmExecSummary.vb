Imports ZedGraph
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "vars"
    ''' <summary>
    ''' Declared without initial values, so startX, startY and dragIndex start at zero and dragCurve
    ''' and startPair start as Nothing.
    ''' </summary>
    Dim startPt As PointF
    Dim startX As Double
    Dim startY As Double
    Dim isDragPoint As Boolean = False
    Dim dragCurve As CurveItem
    Dim dragIndex As Integer
    Dim startPair As PointPair
    Dim Average_Variable_name As String 'Necesito recordar cual fuè el último elegido de este dropbox
    Dim BrandSelected As String
    Dim ProductSelected As Integer
    Dim AsesorSelected As Integer

    ''' <summary>
    ''' Both DataSets are created per form instance, so each open window holds its own tables.
    ''' </summary>
    Dim theDataSet As New DataSet
    Dim Sql_Strg As String
    Dim dsAvgs As New DataSet
    ''' <summary>
    ''' Field initializers run in declaration order before InitializeComponent, so this query runs
    ''' on every construction of the form. An empty result throws on Rows(0) before the window
    ''' exists.
    ''' </summary>
    Dim unit As String = BD.QueryView("Select VOLUME_UNIT From SETTINGS;").Rows(0)(0)
    ''' <summary>
    ''' Var_Name and Formato are parallel arrays of 13 entries. The format at index i applies to the
    ''' measure at index i, so "Total Volume" at index 2 uses "###,###". The unit must be declared
    ''' above this line, or the names get an empty unit.
    ''' </summary>
    Public Var_Name() As String = {IIf(Model = "JPCST", "Store Share", "Outlet Share"), "Market Share (% Sales)", "Total Volume " & unit, "Market Effectiveness", "Average Volume " & unit, "Location Volume " & unit, "Location Effectiveness", "Facility Score ", "Brand Contribution " & unit, "Tangible Operational Practices - Score", "Price Score", "Operational effectiveness", "Brand Performance " & unit}
    ''' <summary>
    ''' 00.00 forces two digits before the point, so 5.3 shows as 05.30 where #0.00 gives 5.30. With
    ''' ###,### a value of 1234567 shows as 1,234,567, and zero shows as an empty string.
    ''' </summary>
    Private Formato() As String = {"#0.00", "00.00", "###,###", "0.0", "###,###", "###,###", "0.00", "###,###", "###,###", "###,###", "###,###", "00.00", "###,###"}
#Region "Vars"
    ''' <summary>
    ''' Each entry starts with a dash so it can be appended to a name, and indexes 2 and 3 give the
    ''' same text.
    ''' </summary>
    Private Nombre_Producto() As String = {" - CVS", " - Super", " - Other", " - Other"}
    Dim N_brands As Integer = 30
    Dim Min_Outlets_Per_Brand As Integer = 2
    ''' <summary>
    ''' An upper bound of 30 gives 31 slots (0 to 30), which matches N_brands. Raising N_brands
    ''' without enlarging these arrays would overrun them.
    ''' </summary>
    Dim Pie_val(30) As Double
    ''' <summary>
    ''' These four arrays share the 0 to 30 bounds of Pie_val, so one index is valid in all five.
    ''' </summary>
    Dim Pie_Title(30) As String
    Dim Colorcito(30) As Color
    Dim Color2(30) As Color
    Dim Displacement(30) As Double
    Dim Client_Name1 As String 'Primera Hoja
    Dim Client_Name2 As String ' Segunda Hoja 
    Dim Client_Name3 As String ' Tercera Hoja
    Dim Client_Name4 As String ' Cuarta Hoja
    ''' <summary>
    ''' Unlike the Client_Name fields, this starts as an empty string rather than Nothing, so
    ''' reading its Length before any assignment does not throw.
    ''' </summary>
    Dim Survey_Date As String = ""
    ''' <summary>
    ''' This is chosen once, when the form is built. If Active_TACTIC_ID changes while the window is
    ''' open, the volume column stays as it was.
    ''' </summary>
    Dim Vol_TO_USE As String = If(Active_TACTIC_ID > 0, "CALC_AFT_CIERRE", "CALC_VOL")
    ''' <summary>
    ''' Twelve slots, 0 to 11, one fewer than the 13 names in Var_Name.
    ''' </summary>
    Dim VAR_SCR(11) As String
#End Region

#End Region

    ''' <summary>
    ''' The field initializers above, including the SETTINGS query and the Vol_TO_USE choice, have
    ''' already run when InitializeComponent starts, so none of them can read a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing if a field initializer throws before InitializeComponent
            ' assigns it, and this check keeps Dispose from failing then.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally so that it still runs if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExecSummary))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cbo_Product = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.TS_CBO_VARIABLE = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.Marcas = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.TYP_OP = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.Min_N_OUTL = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_btn_PPT = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_FONT = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_BTN_BAR_COLORS = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.TS_CKBX_BACHGRND = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.colorPickerButton1 = New Syncfusion.Windows.Forms.ColorPickerButton()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.TS_Vertical_labels = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.TS_COLOR_Degrade = New Syncfusion.Windows.Forms.Tools.ToolStripCheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'zg1
        '
        Me.zg1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.zg1.BackColor = System.Drawing.Color.Black
        Me.zg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(0, 30)
        Me.zg1.Margin = New System.Windows.Forms.Padding(4)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0.0R
        Me.zg1.ScrollMaxX = 0.0R
        Me.zg1.ScrollMaxY = 0.0R
        Me.zg1.ScrollMaxY2 = 0.0R
        Me.zg1.ScrollMinX = 0.0R
        Me.zg1.ScrollMinY = 0.0R
        Me.zg1.ScrollMinY2 = 0.0R
        Me.zg1.Size = New System.Drawing.Size(968, 487)
        Me.zg1.TabIndex = 15
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.cbo_Product, Me.ToolStripLabel2, Me.TS_CBO_VARIABLE, Me.ToolStripSeparator1, Me.ToolStripPanelItem1, Me.ToolStripLabel3, Me.Min_N_OUTL, Me.ToolStripSeparator3, Me.TS_btn_PPT, Me.TS_BTN_FONT, Me.ToolStripSeparator2, Me.TS_BTN_BAR_COLORS, Me.TS_btn_Refresh, Me.ToolStripPanelItem2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(968, 28)
        Me.ToolStrip1.TabIndex = 27
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(49, 25)
        Me.ToolStripLabel1.Text = "Product"
        '
        'cbo_Product
        '
        Me.cbo_Product.AutoSize = False
        Me.cbo_Product.Name = "cbo_Product"
        Me.cbo_Product.Size = New System.Drawing.Size(75, 23)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(48, 25)
        Me.ToolStripLabel2.Text = "Variable"
        '
        'TS_CBO_VARIABLE
        '
        Me.TS_CBO_VARIABLE.Name = "TS_CBO_VARIABLE"
        Me.TS_CBO_VARIABLE.Size = New System.Drawing.Size(140, 28)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 28)
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.AutoSize = False
        Me.ToolStripPanelItem1.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.StaticEdge
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Marcas, Me.TYP_OP})
        Me.ToolStripPanelItem1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(135, 30)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = False
        Me.ToolStripPanelItem1.UseStandardLayout = True
        '
        'Marcas
        '
        Me.Marcas.Name = "Marcas"
        Me.Marcas.Size = New System.Drawing.Size(61, 19)
        Me.Marcas.Text = "Brands"
        '
        'TYP_OP
        '
        Me.TYP_OP.Checked = True
        Me.TYP_OP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TYP_OP.Name = "TYP_OP"
        Me.TYP_OP.Size = New System.Drawing.Size(68, 19)
        Me.TYP_OP.Text = "Type OP"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(70, 25)
        Me.ToolStripLabel3.Text = "Min # Outl: "
        '
        'Min_N_OUTL
        '
        Me.Min_N_OUTL.AutoSize = False
        Me.Min_N_OUTL.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Min_N_OUTL.Name = "Min_N_OUTL"
        Me.Min_N_OUTL.Size = New System.Drawing.Size(30, 50)
        Me.Min_N_OUTL.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 28)
        '
        'TS_btn_PPT
        '
        Me.TS_btn_PPT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_PPT.Image = CType(resources.GetObject("TS_btn_PPT.Image"), System.Drawing.Image)
        Me.TS_btn_PPT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_PPT.Name = "TS_btn_PPT"
        Me.TS_btn_PPT.Size = New System.Drawing.Size(23, 25)
        Me.TS_btn_PPT.Text = "ToolStripButton1"
        '
        'TS_BTN_FONT
        '
        Me.TS_BTN_FONT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_FONT.Image = CType(resources.GetObject("TS_BTN_FONT.Image"), System.Drawing.Image)
        Me.TS_BTN_FONT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_FONT.Name = "TS_BTN_FONT"
        Me.TS_BTN_FONT.Size = New System.Drawing.Size(23, 25)
        Me.TS_BTN_FONT.Text = "ToolStripButton2"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'TS_BTN_BAR_COLORS
        '
        Me.TS_BTN_BAR_COLORS.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TS_BTN_BAR_COLORS.Image = CType(resources.GetObject("TS_BTN_BAR_COLORS.Image"), System.Drawing.Image)
        Me.TS_BTN_BAR_COLORS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_BAR_COLORS.Name = "TS_BTN_BAR_COLORS"
        Me.TS_BTN_BAR_COLORS.Size = New System.Drawing.Size(65, 25)
        Me.TS_BTN_BAR_COLORS.Text = "Bar Colors"
        '
        'TS_btn_Refresh
        '
        Me.TS_btn_Refresh.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_btn_Refresh.AutoSize = False
        Me.TS_btn_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Refresh.Image = CType(resources.GetObject("TS_btn_Refresh.Image"), System.Drawing.Image)
        Me.TS_btn_Refresh.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TS_btn_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Refresh.Name = "TS_btn_Refresh"
        Me.TS_btn_Refresh.Size = New System.Drawing.Size(47, 45)
        Me.TS_btn_Refresh.Text = "Refresh Graph"
        '
        'ToolStripPanelItem2
        '
        Me.ToolStripPanelItem2.CausesValidation = False
        Me.ToolStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem2.GroupedButtons = True
        Me.ToolStripPanelItem2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_CKBX_BACHGRND})
        Me.ToolStripPanelItem2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.ToolStripPanelItem2.Name = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.Size = New System.Drawing.Size(85, 28)
        Me.ToolStripPanelItem2.Text = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.Transparent = False
        Me.ToolStripPanelItem2.UseStandardLayout = True
        '
        'TS_CKBX_BACHGRND
        '
        Me.TS_CKBX_BACHGRND.Name = "TS_CKBX_BACHGRND"
        Me.TS_CKBX_BACHGRND.Size = New System.Drawing.Size(81, 19)
        Me.TS_CKBX_BACHGRND.Text = "Back color"
        '
        'colorPickerButton1
        '
        Me.colorPickerButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.colorPickerButton1.BackColor = System.Drawing.Color.Transparent
        Me.colorPickerButton1.BeforeTouchSize = New System.Drawing.Size(53, 22)
        Me.colorPickerButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.colorPickerButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colorPickerButton1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colorPickerButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.colorPickerButton1.Location = New System.Drawing.Point(817, 3)
        Me.colorPickerButton1.MetroColor = System.Drawing.Color.Transparent
        Me.colorPickerButton1.Name = "colorPickerButton1"
        Me.colorPickerButton1.SelectedAsBackcolor = True
        Me.colorPickerButton1.SelectedColor = System.Drawing.Color.Transparent
        Me.colorPickerButton1.Size = New System.Drawing.Size(53, 22)
        Me.colorPickerButton1.TabIndex = 28
        Me.colorPickerButton1.UseVisualStyleBackColor = False
        Me.colorPickerButton1.Visible = False
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_Vertical_labels, Me.TS_COLOR_Degrade})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 521)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.Office12Mode = False
        Me.ToolStripEx1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStripEx1.Size = New System.Drawing.Size(968, 25)
        Me.ToolStripEx1.TabIndex = 29
        '
        'TS_Vertical_labels
        '
        Me.TS_Vertical_labels.Name = "TS_Vertical_labels"
        Me.TS_Vertical_labels.Size = New System.Drawing.Size(86, 22)
        Me.TS_Vertical_labels.Text = "Vertical LBS"
        '
        'TS_COLOR_Degrade
        '
        Me.TS_COLOR_Degrade.Name = "TS_COLOR_Degrade"
        Me.TS_COLOR_Degrade.Size = New System.Drawing.Size(103, 22)
        Me.TS_COLOR_Degrade.Text = "Gradient Color"
        Me.TS_COLOR_Degrade.ToolTipText = "Gradient Color"
        '
        'FrmExecSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(968, 546)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.colorPickerButton1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.zg1)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "frmExecSummary"
        Me.Text = "Executive Summary - Brand Analysis"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this control. The designer sets left-button editing
    ''' and Shift for panning.
    ''' </summary>
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Private WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents Marcas As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    ''' <summary>
    ''' TYP_OP starts checked and Marcas unchecked, and both sit in ToolStripPanelItem1.
    ''' </summary>
    Friend WithEvents TYP_OP As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    ''' <summary>
    ''' The designer leaves this empty, so any number read from it must be parsed and may be
    ''' missing.
    ''' </summary>
    Friend WithEvents Min_N_OUTL As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TS_btn_PPT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_BTN_FONT As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_BTN_BAR_COLORS As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_btn_Refresh As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' It is built hidden and shows its selection as its back color.
    ''' </summary>
    Private WithEvents colorPickerButton1 As Syncfusion.Windows.Forms.ColorPickerButton
    Private WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Private WithEvents cbo_Product As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' The designer gives it no items, so its list is empty at construction.
    ''' </summary>
    Private WithEvents TS_CBO_VARIABLE As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPanelItem2 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents TS_CKBX_BACHGRND As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Private WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    ''' <summary>
    ''' These two check boxes sit on ToolStripEx1, which is docked at the bottom.
    ''' </summary>
    Friend WithEvents TS_Vertical_labels As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents TS_COLOR_Degrade As Syncfusion.Windows.Forms.Tools.ToolStripCheckBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
