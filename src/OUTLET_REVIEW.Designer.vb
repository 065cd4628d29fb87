Partial Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm


    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OUTLET_REVIEW))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ToolStripEx1 = New Syncfusion.Windows.Forms.Tools.ToolStripEx()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.Marca = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripRadioButton4 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.RadioButton1 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.RadioButton2 = New Syncfusion.Windows.Forms.Tools.ToolStripRadioButton()
        Me.TS_REFRESH = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.btn_center_map = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.Lbl_Dist_PAR = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TSB4 = New System.Windows.Forms.ToolStripButton()
        Me.TSB5 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB6 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB8 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB7 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB9 = New System.Windows.Forms.ToolStripButton()
        Me.TSCB10 = New System.Windows.Forms.ToolStripButton()
        Me.LA_SIZE = New System.Windows.Forms.NumericUpDown()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FunctionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerPointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbo_Product = New System.Windows.Forms.ComboBox()
        Me.cbo_Brand = New System.Windows.Forms.ComboBox()
        Me.Cbo_OUTL_ID = New System.Windows.Forms.ComboBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolStripEx1.SuspendLayout()
        CType(Me.LA_SIZE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(629, 24)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(83, 41)
        Me.WebBrowser1.TabIndex = 17
        Me.WebBrowser1.Visible = False
        '
        'ToolStripEx1
        '
        Me.ToolStripEx1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripEx1.Image = Nothing
        Me.ToolStripEx1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPanelItem1, Me.ToolStripSeparator1, Me.ToolStripPanelItem2, Me.TS_REFRESH, Me.ToolStripButton3, Me.btn_center_map, Me.ToolStripSeparator2, Me.ToolStripLabel2, Me.Lbl_Dist_PAR, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.TSB4, Me.TSB5, Me.TSCB6, Me.TSCB8, Me.TSCB7, Me.TSCB9, Me.TSCB10})
        Me.ToolStripEx1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripEx1.Name = "ToolStripEx1"
        Me.ToolStripEx1.ShowCaption = False
        Me.ToolStripEx1.Size = New System.Drawing.Size(956, 33)
        Me.ToolStripEx1.TabIndex = 27
        Me.ToolStripEx1.Text = "ToolStripEx1"
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.BorderStyle = Syncfusion.Windows.Forms.Tools.ToolStripBorderStyle.Etched
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Marca, Me.ToolStripRadioButton4})
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.RowCount = 1
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(109, 33)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        '
        'Marca
        '
        Me.Marca.Checked = True
        Me.Marca.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Marca.Name = "Marca"
        Me.Marca.Size = New System.Drawing.Size(58, 19)
        Me.Marca.Text = "Marca"
        '
        'ToolStripRadioButton4
        '
        Me.ToolStripRadioButton4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripRadioButton4.Name = "ToolStripRadioButton4"
        Me.ToolStripRadioButton4.Size = New System.Drawing.Size(43, 19)
        Me.ToolStripRadioButton4.Text = "TM"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripPanelItem2
        '
        Me.ToolStripPanelItem2.CausesValidation = False
        Me.ToolStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadioButton1, Me.RadioButton2})
        Me.ToolStripPanelItem2.Name = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.RowCount = 1
        Me.ToolStripPanelItem2.Size = New System.Drawing.Size(165, 33)
        Me.ToolStripPanelItem2.Text = "ToolStripPanelItem2"
        Me.ToolStripPanelItem2.Transparent = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(71, 19)
        Me.RadioButton1.Text = "T.A. LIST"
        '
        'RadioButton2
        '
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(90, 19)
        Me.RadioButton2.Text = "Comparison"
        '
        'TS_REFRESH
        '
        Me.TS_REFRESH.AutoSize = False
        Me.TS_REFRESH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_REFRESH.Image = My.Resources.Resources.refresh
        Me.TS_REFRESH.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_REFRESH.Name = "TS_REFRESH"
        Me.TS_REFRESH.Size = New System.Drawing.Size(28, 30)
        Me.TS_REFRESH.Text = "ToolStripButton1"
        Me.TS_REFRESH.ToolTipText = "Refresh"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.Clipboard1
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(24, 30)
        Me.ToolStripButton3.Text = "Copy to clipboard"
        '
        'btn_center_map
        '
        Me.btn_center_map.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btn_center_map.Image = My.Resources.Resources.map
        Me.btn_center_map.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_center_map.Name = "btn_center_map"
        Me.btn_center_map.Size = New System.Drawing.Size(24, 30)
        Me.btn_center_map.Text = "Center Map"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(89, 30)
        Me.ToolStripLabel2.Text = "Trade Area Size:"
        '
        'Lbl_Dist_PAR
        '
        Me.Lbl_Dist_PAR.Name = "Lbl_Dist_PAR"
        Me.Lbl_Dist_PAR.Size = New System.Drawing.Size(28, 30)
        Me.Lbl_Dist_PAR.Text = "Km."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 33)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.BackColor = System.Drawing.Color.DarkRed
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(75, 30)
        Me.ToolStripLabel1.Text = "Pictures ->"
        '
        'TSB4
        '
        Me.TSB4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB4.Image = CType(resources.GetObject("TSB4.Image"), System.Drawing.Image)
        Me.TSB4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB4.Name = "TSB4"
        Me.TSB4.Size = New System.Drawing.Size(23, 30)
        Me.TSB4.Text = "A"
        '
        'TSB5
        '
        Me.TSB5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB5.Image = CType(resources.GetObject("TSB5.Image"), System.Drawing.Image)
        Me.TSB5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB5.Name = "TSB5"
        Me.TSB5.Size = New System.Drawing.Size(23, 30)
        Me.TSB5.Text = "B"
        '
        'TSCB6
        '
        Me.TSCB6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB6.Image = CType(resources.GetObject("TSCB6.Image"), System.Drawing.Image)
        Me.TSCB6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB6.Name = "TSCB6"
        Me.TSCB6.Size = New System.Drawing.Size(23, 30)
        Me.TSCB6.Text = "C"
        '
        'TSCB8
        '
        Me.TSCB8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB8.Image = CType(resources.GetObject("TSCB8.Image"), System.Drawing.Image)
        Me.TSCB8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB8.Name = "TSCB8"
        Me.TSCB8.Size = New System.Drawing.Size(23, 30)
        Me.TSCB8.Text = "D"
        '
        'TSCB7
        '
        Me.TSCB7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB7.Image = CType(resources.GetObject("TSCB7.Image"), System.Drawing.Image)
        Me.TSCB7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB7.Name = "TSCB7"
        Me.TSCB7.Size = New System.Drawing.Size(23, 30)
        Me.TSCB7.Text = "E"
        '
        'TSCB9
        '
        Me.TSCB9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB9.Image = CType(resources.GetObject("TSCB9.Image"), System.Drawing.Image)
        Me.TSCB9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB9.Name = "TSCB9"
        Me.TSCB9.Size = New System.Drawing.Size(23, 30)
        Me.TSCB9.Text = "F"
        '
        'TSCB10
        '
        Me.TSCB10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSCB10.Image = CType(resources.GetObject("TSCB10.Image"), System.Drawing.Image)
        Me.TSCB10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSCB10.Name = "TSCB10"
        Me.TSCB10.Size = New System.Drawing.Size(23, 30)
        Me.TSCB10.Text = "L"
        '
        'LA_SIZE
        '
        Me.LA_SIZE.AutoSize = True
        Me.LA_SIZE.Location = New System.Drawing.Point(454, 58)
        Me.LA_SIZE.Name = "LA_SIZE"
        Me.LA_SIZE.Size = New System.Drawing.Size(95, 20)
        Me.LA_SIZE.TabIndex = 28
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FunctionsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(956, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FunctionsToolStripMenuItem
        '
        Me.FunctionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.MapToolStripMenuItem, Me.DataToolStripMenuItem, Me.PicsToolStripMenuItem, Me.PowerPointToolStripMenuItem})
        Me.FunctionsToolStripMenuItem.Name = "FunctionsToolStripMenuItem"
        Me.FunctionsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.FunctionsToolStripMenuItem.Text = "Functions"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.RefreshToolStripMenuItem.Text = "Refresh"
        '
        'MapToolStripMenuItem
        '
        Me.MapToolStripMenuItem.Name = "MapToolStripMenuItem"
        Me.MapToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.MapToolStripMenuItem.Text = "Map"
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        Me.DataToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.DataToolStripMenuItem.Text = "Data"
        '
        'PicsToolStripMenuItem
        '
        Me.PicsToolStripMenuItem.Name = "PicsToolStripMenuItem"
        Me.PicsToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.PicsToolStripMenuItem.Text = "Pics"
        '
        'PowerPointToolStripMenuItem
        '
        Me.PowerPointToolStripMenuItem.Name = "PowerPointToolStripMenuItem"
        Me.PowerPointToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.PowerPointToolStripMenuItem.Text = "PowerPoint"
        '
        'cbo_Product
        '
        Me.cbo_Product.FormattingEnabled = True
        Me.cbo_Product.Location = New System.Drawing.Point(12, 58)
        Me.cbo_Product.Name = "cbo_Product"
        Me.cbo_Product.Size = New System.Drawing.Size(49, 21)
        Me.cbo_Product.TabIndex = 30
        '
        'cbo_Brand
        '
        Me.cbo_Brand.FormattingEnabled = True
        Me.cbo_Brand.Location = New System.Drawing.Point(129, 58)
        Me.cbo_Brand.Name = "cbo_Brand"
        Me.cbo_Brand.Size = New System.Drawing.Size(130, 21)
        Me.cbo_Brand.TabIndex = 31
        '
        'Cbo_OUTL_ID
        '
        Me.Cbo_OUTL_ID.FormattingEnabled = True
        Me.Cbo_OUTL_ID.Location = New System.Drawing.Point(190, 58)
        Me.Cbo_OUTL_ID.Name = "Cbo_OUTL_ID"
        Me.Cbo_OUTL_ID.Size = New System.Drawing.Size(123, 21)
        Me.Cbo_OUTL_ID.TabIndex = 32
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 57)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.PictureBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.zg1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.DataGridView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(956, 363)
        Me.SplitContainer1.SplitterDistance = 278
        Me.SplitContainer1.TabIndex = 33
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Location = New System.Drawing.Point(546, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(407, 272)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'zg1
        '
        Me.zg1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.zg1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.zg1.EditButtons = System.Windows.Forms.MouseButtons.Left
        Me.zg1.Location = New System.Drawing.Point(3, 3)
        Me.zg1.Margin = New System.Windows.Forms.Padding(4)
        Me.zg1.Name = "zg1"
        Me.zg1.PanModifierKeys = System.Windows.Forms.Keys.Shift
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(537, 260)
        Me.zg1.TabIndex = 17
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(0, 0)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Size = New System.Drawing.Size(956, 81)
        Me.DataGridView1.TabIndex = 27
        '
        'OUTLET_REVIEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.Olive
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.Olive
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(45, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(956, 420)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Cbo_OUTL_ID)
        Me.Controls.Add(Me.cbo_Brand)
        Me.Controls.Add(Me.cbo_Product)
        Me.Controls.Add(Me.LA_SIZE)
        Me.Controls.Add(Me.ToolStripEx1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "OUTLET_REVIEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OUTLET_REVIEW"
        Me.ToolStripEx1.ResumeLayout(False)
        Me.ToolStripEx1.PerformLayout()
        CType(Me.LA_SIZE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStripEx1 As Syncfusion.Windows.Forms.Tools.ToolStripEx
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Marca As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents ToolStripRadioButton4 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents TS_REFRESH As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_center_map As System.Windows.Forms.ToolStripButton
End Class
