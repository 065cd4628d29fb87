Partial Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNodeAdvStyleInfo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo()
        Dim TreeNodeAdvSubItemStyleInfo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItemStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvSubItemStyleInfo()
        Dim TreeColumnAdvStyleInfo1 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeColumnAdvStyleInfo()
        Dim TreeNodeAdvStyleInfo2 As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdvStyleInfo()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TACTIC_MAIN))
        Dim CaptionImage1 As Syncfusion.Windows.Forms.CaptionImage = New Syncfusion.Windows.Forms.CaptionImage()
        Me.MultiColumnTreeView1 = New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.MultiColumnTreeView()
        Me.imageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OUTLET_MENU = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSM_EDIT_TAC = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_COPY_OUTL = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_CENTER_MAP = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_TAC_CHANGES_RPT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Delete_OUTL = New System.Windows.Forms.ToolStripMenuItem()
        Me.TACTIC_MENU = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EjecutarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarNombreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetAsDefaultViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeRoutingMethodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeTacticVolumeLimitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Visualizar_Tactica = New System.Windows.Forms.ToolStripMenuItem()
        Me.TacticReviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewQuadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewAreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewAreaTop60ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedShowAndSaveTop60ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedAllAndSaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarketAnalisysToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealVolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocVolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDistanceOverride = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDistanceFlush = New System.Windows.Forms.ToolStripMenuItem()
        Me.Paste_TSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuOrderBy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotarEnMapaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EjecutarToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RealToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TacticSummaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderByNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TacticIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunSelectedToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TradeAreaDefinitionSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MigrateSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MergeSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlankContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSBtn_Refresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_View_results = New System.Windows.Forms.ToolStripButton()
        Me.TSBtn_Visualize = New System.Windows.Forms.ToolStripButton()
        Me.TS_btn_Compare_Tacticss = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_Running = New System.Windows.Forms.ToolStripButton()
        Me.Ejecutar_Tactic_TSB = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.TS_NEW_TAC_SYNC_REPORT = New System.Windows.Forms.ToolStripButton()
        Me.TS_BTN_NP_CLASS = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripEx1 = New Syncfusion.Windows.Forms.Tools.StatusStripEx()
        Me.TS_LBL_TACTC = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.SearchTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Search_TS_BTN = New System.Windows.Forms.ToolStripButton()
        Me.StatusStripPanelItem2 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.StatusStripPanelItem3 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.StatusStripPanelItem4 = New Syncfusion.Windows.Forms.Tools.StatusStripPanelItem()
        Me.ToolStripPanelItem1 = New Syncfusion.Windows.Forms.Tools.ToolStripPanelItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.MultiColumnTreeView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OUTLET_MENU.SuspendLayout()
        Me.TACTIC_MENU.SuspendLayout()
        Me.menuOrderBy.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.StatusStripEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MultiColumnTreeView1
        '
        Me.MultiColumnTreeView1.AutoAdjustMultiLineHeight = True
        Me.MultiColumnTreeView1.BackColor = System.Drawing.Color.LightSteelBlue
        TreeNodeAdvStyleInfo1.CheckBoxTickThickness = 1
        TreeNodeAdvStyleInfo1.CheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo1.DisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo1.DisabledOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        TreeNodeAdvStyleInfo1.HoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo1.HoverOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(249, Byte), Integer))
        TreeNodeAdvStyleInfo1.IntermediateCheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo1.IntermediateDisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo1.IntermediateHoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo1.OptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TreeNodeAdvStyleInfo1.SelectedOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo1.ShowOptionButton = True
        TreeNodeAdvStyleInfo2.CheckBoxTickThickness = 1
        TreeNodeAdvStyleInfo2.CheckColor = System.Drawing.Color.Coral
        TreeNodeAdvStyleInfo2.DisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo2.DisabledOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(243, Byte), Integer))
        TreeNodeAdvStyleInfo2.HoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo2.HoverOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(249, Byte), Integer))
        TreeNodeAdvStyleInfo2.IntermediateCheckColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo2.IntermediateDisabledCheckColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        TreeNodeAdvStyleInfo2.IntermediateHoverCheckColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        TreeNodeAdvStyleInfo2.OptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        TreeNodeAdvStyleInfo2.SelectedOptionButtonColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        TreeNodeAdvStyleInfo2.ShowOptionButton = True
        Me.MultiColumnTreeView1.BaseStylePairs.AddRange(New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair() {New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard", TreeNodeAdvStyleInfo1), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard - SubItem", TreeNodeAdvSubItemStyleInfo1), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("Standard - Column", TreeColumnAdvStyleInfo1), New Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.StyleNamePair("BaseStyle1", TreeNodeAdvStyleInfo2)})
        Me.MultiColumnTreeView1.BeforeTouchSize = New System.Drawing.Size(1032, 346)
        Me.MultiColumnTreeView1.ColumnsHeaderBackground = New Syncfusion.Drawing.BrushInfo(System.Drawing.SystemColors.Control)
        Me.MultiColumnTreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MultiColumnTreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MultiColumnTreeView1.ForeColor = System.Drawing.Color.Black
        Me.MultiColumnTreeView1.HelpTextControl.BaseThemeName = Nothing
        Me.MultiColumnTreeView1.HelpTextControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MultiColumnTreeView1.HelpTextControl.Location = New System.Drawing.Point(0, 0)
        Me.MultiColumnTreeView1.HelpTextControl.Name = "m_helpText"
        Me.MultiColumnTreeView1.HelpTextControl.Size = New System.Drawing.Size(49, 15)
        Me.MultiColumnTreeView1.HelpTextControl.TabIndex = 0
        Me.MultiColumnTreeView1.HelpTextControl.Text = "help text"
        Me.MultiColumnTreeView1.LeftImageList = Me.imageList1
        Me.MultiColumnTreeView1.Location = New System.Drawing.Point(0, 37)
        Me.MultiColumnTreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.MultiColumnTreeView1.Name = "MultiColumnTreeView1"
        Me.MultiColumnTreeView1.NodeHoverColor = System.Drawing.Color.LightSteelBlue
        Me.MultiColumnTreeView1.ShowOptionButtons = True
        Me.MultiColumnTreeView1.Size = New System.Drawing.Size(1032, 346)
        Me.MultiColumnTreeView1.TabIndex = 4
        Me.MultiColumnTreeView1.Text = "MultiColumnTreeView1"
        Me.MultiColumnTreeView1.ThemeStyle.TreeNodeAdvStyle.CheckBoxTickThickness = 0
        Me.MultiColumnTreeView1.ToolTipControl.BackColor = System.Drawing.SystemColors.Info
        Me.MultiColumnTreeView1.ToolTipControl.BaseThemeName = Nothing
        Me.MultiColumnTreeView1.ToolTipControl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MultiColumnTreeView1.ToolTipControl.Location = New System.Drawing.Point(0, 0)
        Me.MultiColumnTreeView1.ToolTipControl.Name = "m_toolTip"
        Me.MultiColumnTreeView1.ToolTipControl.Size = New System.Drawing.Size(41, 15)
        Me.MultiColumnTreeView1.ToolTipControl.TabIndex = 1
        Me.MultiColumnTreeView1.ToolTipControl.Text = "toolTip"
        '
        'imageList1
        '
        Me.imageList1.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.imageList1.Images.SetKeyName(0, "folder.ico")
        Me.imageList1.Images.SetKeyName(1, "folder.ico")
        Me.imageList1.Images.SetKeyName(2, "folder.ico")
        '
        'OUTLET_MENU
        '
        Me.OUTLET_MENU.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.OUTLET_MENU.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.OUTLET_MENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_EDIT_TAC, Me.TSM_COPY_OUTL, Me.TSM_CENTER_MAP, Me.TSM_TAC_CHANGES_RPT, Me.ToolStripMenuItem17, Me.ToolStripMenuItem19, Me.TSM_Delete_OUTL})
        Me.OUTLET_MENU.Name = "ContextMenuStrip1"
        Me.OUTLET_MENU.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.OUTLET_MENU.ShowImageMargin = False
        Me.OUTLET_MENU.Size = New System.Drawing.Size(145, 158)
        '
        'TSM_EDIT_TAC
        '
        Me.TSM_EDIT_TAC.Name = "TSM_EDIT_TAC"
        Me.TSM_EDIT_TAC.Size = New System.Drawing.Size(144, 22)
        Me.TSM_EDIT_TAC.Text = "Edit"
        '
        'TSM_COPY_OUTL
        '
        Me.TSM_COPY_OUTL.Name = "TSM_COPY_OUTL"
        Me.TSM_COPY_OUTL.Size = New System.Drawing.Size(144, 22)
        Me.TSM_COPY_OUTL.Text = "Copy"
        '
        'TSM_CENTER_MAP
        '
        Me.TSM_CENTER_MAP.Name = "TSM_CENTER_MAP"
        Me.TSM_CENTER_MAP.Size = New System.Drawing.Size(144, 22)
        Me.TSM_CENTER_MAP.Text = "Center on Map"
        '
        'TSM_TAC_CHANGES_RPT
        '
        Me.TSM_TAC_CHANGES_RPT.Name = "TSM_TAC_CHANGES_RPT"
        Me.TSM_TAC_CHANGES_RPT.Size = New System.Drawing.Size(144, 22)
        Me.TSM_TAC_CHANGES_RPT.Text = "Tactic Changes"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem17.Text = "Benchmark Graph"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripMenuItem23, Me.ToolStripMenuItem24, Me.ToolStripMenuItem25})
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem19.Text = "TA"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem20.Text = "View Area (Max #)"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem21.Text = "View Area (Top 80%)"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem22.Text = "Save"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem23.Text = "Clear"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem24.Text = "Selected show and save Top 80%"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem25.Text = "Selected All and save"
        '
        'TSM_Delete_OUTL
        '
        Me.TSM_Delete_OUTL.Name = "TSM_Delete_OUTL"
        Me.TSM_Delete_OUTL.Size = New System.Drawing.Size(144, 22)
        Me.TSM_Delete_OUTL.Text = "Delete"
        '
        'TACTIC_MENU
        '
        Me.TACTIC_MENU.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.TACTIC_MENU.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.TACTIC_MENU.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EjecutarToolStripMenuItem, Me.ArchivoToolStripMenuItem, Me.Visualizar_Tactica, Me.TacticReviewToolStripMenuItem, Me.AnalizarToolStripMenuItem, Me.ToolStripMenuItem2, Me.ChangeFolderToolStripMenuItem, Me.tsmTA, Me.MarketAnalisysToolStripMenuItem, Me.tsmDistanceOverride, Me.tsmDistanceFlush, Me.Paste_TSM})
        Me.TACTIC_MENU.Name = "ContextMenuStrip1"
        Me.TACTIC_MENU.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TACTIC_MENU.ShowImageMargin = False
        Me.TACTIC_MENU.Size = New System.Drawing.Size(146, 268)
        '
        'EjecutarToolStripMenuItem
        '
        Me.EjecutarToolStripMenuItem.Name = "EjecutarToolStripMenuItem"
        Me.EjecutarToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.EjecutarToolStripMenuItem.Text = "Run"
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarNombreToolStripMenuItem1, Me.CopiarToolStripMenuItem1, Me.EliminarToolStripMenuItem1, Me.SetAsDefaultViewToolStripMenuItem, Me.ChangeRoutingMethodToolStripMenuItem, Me.ChangeTacticVolumeLimitToolStripMenuItem})
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.ArchivoToolStripMenuItem.Text = "Tactic"
        '
        'CambiarNombreToolStripMenuItem1
        '
        Me.CambiarNombreToolStripMenuItem1.Name = "CambiarNombreToolStripMenuItem1"
        Me.CambiarNombreToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.CambiarNombreToolStripMenuItem1.Text = "Rename"
        '
        'CopiarToolStripMenuItem1
        '
        Me.CopiarToolStripMenuItem1.Name = "CopiarToolStripMenuItem1"
        Me.CopiarToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.CopiarToolStripMenuItem1.Text = "Copy"
        '
        'EliminarToolStripMenuItem1
        '
        Me.EliminarToolStripMenuItem1.Name = "EliminarToolStripMenuItem1"
        Me.EliminarToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.EliminarToolStripMenuItem1.Text = "Delete"
        '
        'SetAsDefaultViewToolStripMenuItem
        '
        Me.SetAsDefaultViewToolStripMenuItem.Name = "SetAsDefaultViewToolStripMenuItem"
        Me.SetAsDefaultViewToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SetAsDefaultViewToolStripMenuItem.Text = "Set as default view"
        '
        'ChangeRoutingMethodToolStripMenuItem
        '
        Me.ChangeRoutingMethodToolStripMenuItem.Name = "ChangeRoutingMethodToolStripMenuItem"
        Me.ChangeRoutingMethodToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ChangeRoutingMethodToolStripMenuItem.Text = "Change Routing Method"
        '
        'ChangeTacticVolumeLimitToolStripMenuItem
        '
        Me.ChangeTacticVolumeLimitToolStripMenuItem.Name = "ChangeTacticVolumeLimitToolStripMenuItem"
        Me.ChangeTacticVolumeLimitToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ChangeTacticVolumeLimitToolStripMenuItem.Text = "Change Tactic Volume Limit"
        '
        'Visualizar_Tactica
        '
        Me.Visualizar_Tactica.Name = "Visualizar_Tactica"
        Me.Visualizar_Tactica.Size = New System.Drawing.Size(145, 22)
        Me.Visualizar_Tactica.Text = "Visualize"
        '
        'TacticReviewToolStripMenuItem
        '
        Me.TacticReviewToolStripMenuItem.Name = "TacticReviewToolStripMenuItem"
        Me.TacticReviewToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.TacticReviewToolStripMenuItem.Text = "Tactic Review"
        '
        'AnalizarToolStripMenuItem
        '
        Me.AnalizarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuadToolStripMenuItem, Me.NewQuadToolStripMenuItem})
        Me.AnalizarToolStripMenuItem.Name = "AnalizarToolStripMenuItem"
        Me.AnalizarToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.AnalizarToolStripMenuItem.Text = "Quad"
        '
        'QuadToolStripMenuItem
        '
        Me.QuadToolStripMenuItem.Name = "QuadToolStripMenuItem"
        Me.QuadToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.QuadToolStripMenuItem.Text = "Quad"
        '
        'NewQuadToolStripMenuItem
        '
        Me.NewQuadToolStripMenuItem.Name = "NewQuadToolStripMenuItem"
        Me.NewQuadToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.NewQuadToolStripMenuItem.Text = "New Quad"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(145, 22)
        Me.ToolStripMenuItem2.Text = "Quad Position List"
        '
        'ChangeFolderToolStripMenuItem
        '
        Me.ChangeFolderToolStripMenuItem.Name = "ChangeFolderToolStripMenuItem"
        Me.ChangeFolderToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.ChangeFolderToolStripMenuItem.Text = "Change folder"
        '
        'tsmTA
        '
        Me.tsmTA.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewAreaToolStripMenuItem, Me.ViewAreaTop60ToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ClearToolStripMenuItem, Me.SelectedShowAndSaveTop60ToolStripMenuItem, Me.SelectedAllAndSaveToolStripMenuItem})
        Me.tsmTA.Name = "tsmTA"
        Me.tsmTA.Size = New System.Drawing.Size(145, 22)
        Me.tsmTA.Text = "TA"
        '
        'ViewAreaToolStripMenuItem
        '
        Me.ViewAreaToolStripMenuItem.Name = "ViewAreaToolStripMenuItem"
        Me.ViewAreaToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ViewAreaToolStripMenuItem.Text = "View Area (Max #)"
        '
        'ViewAreaTop60ToolStripMenuItem
        '
        Me.ViewAreaTop60ToolStripMenuItem.Name = "ViewAreaTop60ToolStripMenuItem"
        Me.ViewAreaTop60ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ViewAreaTop60ToolStripMenuItem.Text = "View Area (Top 80%)"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.ClearToolStripMenuItem.Text = "Clear"
        '
        'SelectedShowAndSaveTop60ToolStripMenuItem
        '
        Me.SelectedShowAndSaveTop60ToolStripMenuItem.Name = "SelectedShowAndSaveTop60ToolStripMenuItem"
        Me.SelectedShowAndSaveTop60ToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.SelectedShowAndSaveTop60ToolStripMenuItem.Text = "Selected show and save Top 80%"
        '
        'SelectedAllAndSaveToolStripMenuItem
        '
        Me.SelectedAllAndSaveToolStripMenuItem.Name = "SelectedAllAndSaveToolStripMenuItem"
        Me.SelectedAllAndSaveToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.SelectedAllAndSaveToolStripMenuItem.Text = "Selected All and save"
        '
        'MarketAnalisysToolStripMenuItem
        '
        Me.MarketAnalisysToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RealVolToolStripMenuItem, Me.LocVolToolStripMenuItem, Me.SummaryToolStripMenuItem})
        Me.MarketAnalisysToolStripMenuItem.Name = "MarketAnalisysToolStripMenuItem"
        Me.MarketAnalisysToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.MarketAnalisysToolStripMenuItem.Text = "Tactic Analysis"
        '
        'RealVolToolStripMenuItem
        '
        Me.RealVolToolStripMenuItem.Name = "RealVolToolStripMenuItem"
        Me.RealVolToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.RealVolToolStripMenuItem.Text = "Real Vol"
        '
        'LocVolToolStripMenuItem
        '
        Me.LocVolToolStripMenuItem.Name = "LocVolToolStripMenuItem"
        Me.LocVolToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.LocVolToolStripMenuItem.Text = "Loc Vol"
        '
        'SummaryToolStripMenuItem
        '
        Me.SummaryToolStripMenuItem.Name = "SummaryToolStripMenuItem"
        Me.SummaryToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.SummaryToolStripMenuItem.Text = "Summary"
        '
        'tsmDistanceOverride
        '
        Me.tsmDistanceOverride.Name = "tsmDistanceOverride"
        Me.tsmDistanceOverride.Size = New System.Drawing.Size(145, 22)
        Me.tsmDistanceOverride.Text = "Distance Override"
        '
        'tsmDistanceFlush
        '
        Me.tsmDistanceFlush.Name = "tsmDistanceFlush"
        Me.tsmDistanceFlush.Size = New System.Drawing.Size(145, 22)
        Me.tsmDistanceFlush.Text = "Distance Flush"
        '
        'Paste_TSM
        '
        Me.Paste_TSM.Name = "Paste_TSM"
        Me.Paste_TSM.Size = New System.Drawing.Size(145, 22)
        Me.Paste_TSM.Text = "Paste"
        '
        'menuOrderBy
        '
        Me.menuOrderBy.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.menuOrderBy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.PlotarEnMapaToolStripMenuItem, Me.EjecutarToolStripMenuItem1, Me.OrderByNameToolStripMenuItem, Me.RunSelectedToolStripMenuItem1, Me.SearchToolStripMenuItem, Me.TradeAreaDefinitionSelectedToolStripMenuItem, Me.MigrateSelectedToolStripMenuItem, Me.MergeSelectedToolStripMenuItem})
        Me.menuOrderBy.Name = "menuOrderBy"
        Me.menuOrderBy.Size = New System.Drawing.Size(232, 202)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnToolStripMenuItem, Me.OffToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.ToolStripMenuItem1.Text = "Turn Check boxes"
        '
        'OnToolStripMenuItem
        '
        Me.OnToolStripMenuItem.Name = "OnToolStripMenuItem"
        Me.OnToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.OnToolStripMenuItem.Text = "On"
        '
        'OffToolStripMenuItem
        '
        Me.OffToolStripMenuItem.Name = "OffToolStripMenuItem"
        Me.OffToolStripMenuItem.Size = New System.Drawing.Size(91, 22)
        Me.OffToolStripMenuItem.Text = "Off"
        '
        'PlotarEnMapaToolStripMenuItem
        '
        Me.PlotarEnMapaToolStripMenuItem.Name = "PlotarEnMapaToolStripMenuItem"
        Me.PlotarEnMapaToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.PlotarEnMapaToolStripMenuItem.Text = "Display selection in Map"
        '
        'EjecutarToolStripMenuItem1
        '
        Me.EjecutarToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LocationToolStripMenuItem, Me.RealToolStripMenuItem, Me.TacticSummaryToolStripMenuItem})
        Me.EjecutarToolStripMenuItem1.Name = "EjecutarToolStripMenuItem1"
        Me.EjecutarToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.EjecutarToolStripMenuItem1.Text = "Tactic Results Selected"
        '
        'LocationToolStripMenuItem
        '
        Me.LocationToolStripMenuItem.Name = "LocationToolStripMenuItem"
        Me.LocationToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.LocationToolStripMenuItem.Text = "Location"
        '
        'RealToolStripMenuItem
        '
        Me.RealToolStripMenuItem.Name = "RealToolStripMenuItem"
        Me.RealToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.RealToolStripMenuItem.Text = "Real"
        '
        'TacticSummaryToolStripMenuItem
        '
        Me.TacticSummaryToolStripMenuItem.Name = "TacticSummaryToolStripMenuItem"
        Me.TacticSummaryToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.TacticSummaryToolStripMenuItem.Text = "Tactics Summary"
        '
        'OrderByNameToolStripMenuItem
        '
        Me.OrderByNameToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateToolStripMenuItem, Me.NameToolStripMenuItem, Me.TacticIDToolStripMenuItem})
        Me.OrderByNameToolStripMenuItem.Name = "OrderByNameToolStripMenuItem"
        Me.OrderByNameToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.OrderByNameToolStripMenuItem.Text = "Order Tactics By"
        '
        'DateToolStripMenuItem
        '
        Me.DateToolStripMenuItem.Name = "DateToolStripMenuItem"
        Me.DateToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.DateToolStripMenuItem.Text = "Date"
        '
        'NameToolStripMenuItem
        '
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.NameToolStripMenuItem.Text = "Name"
        '
        'TacticIDToolStripMenuItem
        '
        Me.TacticIDToolStripMenuItem.Name = "TacticIDToolStripMenuItem"
        Me.TacticIDToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.TacticIDToolStripMenuItem.Text = "Tactic ID"
        '
        'RunSelectedToolStripMenuItem1
        '
        Me.RunSelectedToolStripMenuItem1.Name = "RunSelectedToolStripMenuItem1"
        Me.RunSelectedToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.RunSelectedToolStripMenuItem1.Text = "Run Selected"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'TradeAreaDefinitionSelectedToolStripMenuItem
        '
        Me.TradeAreaDefinitionSelectedToolStripMenuItem.Name = "TradeAreaDefinitionSelectedToolStripMenuItem"
        Me.TradeAreaDefinitionSelectedToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.TradeAreaDefinitionSelectedToolStripMenuItem.Text = "Trade Area Definition Selected"
        '
        'MigrateSelectedToolStripMenuItem
        '
        Me.MigrateSelectedToolStripMenuItem.Name = "MigrateSelectedToolStripMenuItem"
        Me.MigrateSelectedToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MigrateSelectedToolStripMenuItem.Text = "Migrate Tactics"
        '
        'MergeSelectedToolStripMenuItem
        '
        Me.MergeSelectedToolStripMenuItem.Name = "MergeSelectedToolStripMenuItem"
        Me.MergeSelectedToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MergeSelectedToolStripMenuItem.Text = "Merge Selected"
        '
        'BlankContextMenuStrip1
        '
        Me.BlankContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.BlankContextMenuStrip1.Name = "BlankContextMenuStrip1"
        Me.BlankContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.AliceBlue
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(22, 22)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBtn_Refresh, Me.ToolStripButton3, Me.TSBtn_View_results, Me.TSBtn_Visualize, Me.TS_btn_Compare_Tacticss, Me.ToolStripButton1, Me.ToolStripButton2, Me.TS_BTN_Running, Me.Ejecutar_Tactic_TSB, Me.ToolStripButton6, Me.ToolStripSeparator1, Me.ToolStripProgressBar1, Me.ToolStripButton4, Me.TS_NEW_TAC_SYNC_REPORT, Me.TS_BTN_NP_CLASS, Me.ToolStripButton5})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip2.Size = New System.Drawing.Size(1032, 37)
        Me.ToolStrip2.TabIndex = 8
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSBtn_Refresh
        '
        Me.TSBtn_Refresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBtn_Refresh.Image = CType(resources.GetObject("TSBtn_Refresh.Image"), System.Drawing.Image)
        Me.TSBtn_Refresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_Refresh.Name = "TSBtn_Refresh"
        Me.TSBtn_Refresh.Size = New System.Drawing.Size(26, 34)
        Me.TSBtn_Refresh.Text = "Refresh"
        Me.TSBtn_Refresh.ToolTipText = "Refresh tactic tree"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(26, 34)
        Me.ToolStripButton3.Text = "TS_btn_Unlock_Tac"
        Me.ToolStripButton3.ToolTipText = "Unlock tactic"
        '
        'TSBtn_View_results
        '
        Me.TSBtn_View_results.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBtn_View_results.Image = CType(resources.GetObject("TSBtn_View_results.Image"), System.Drawing.Image)
        Me.TSBtn_View_results.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_View_results.Name = "TSBtn_View_results"
        Me.TSBtn_View_results.Size = New System.Drawing.Size(26, 34)
        Me.TSBtn_View_results.Text = "View Results"
        '
        'TSBtn_Visualize
        '
        Me.TSBtn_Visualize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBtn_Visualize.Image = CType(resources.GetObject("TSBtn_Visualize.Image"), System.Drawing.Image)
        Me.TSBtn_Visualize.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBtn_Visualize.Name = "TSBtn_Visualize"
        Me.TSBtn_Visualize.Size = New System.Drawing.Size(26, 34)
        Me.TSBtn_Visualize.Text = "Visualize"
        '
        'TS_btn_Compare_Tacticss
        '
        Me.TS_btn_Compare_Tacticss.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_btn_Compare_Tacticss.Image = CType(resources.GetObject("TS_btn_Compare_Tacticss.Image"), System.Drawing.Image)
        Me.TS_btn_Compare_Tacticss.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_btn_Compare_Tacticss.Name = "TS_btn_Compare_Tacticss"
        Me.TS_btn_Compare_Tacticss.Size = New System.Drawing.Size(26, 34)
        Me.TS_btn_Compare_Tacticss.Text = "Compare two tactics"
        Me.TS_btn_Compare_Tacticss.ToolTipText = "Compare individual outlets results between two tactics"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.report2
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(26, 34)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Tactic Impact Report"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.pie
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(26, 34)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Shares Reports"
        '
        'TS_BTN_Running
        '
        Me.TS_BTN_Running.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TS_BTN_Running.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_BTN_Running.Image = My.Resources.Resources.runningman2
        Me.TS_BTN_Running.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_Running.Name = "TS_BTN_Running"
        Me.TS_BTN_Running.Size = New System.Drawing.Size(26, 34)
        Me.TS_BTN_Running.Text = "ToolStripButton5"
        Me.TS_BTN_Running.Visible = False
        '
        'Ejecutar_Tactic_TSB
        '
        Me.Ejecutar_Tactic_TSB.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Ejecutar_Tactic_TSB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Ejecutar_Tactic_TSB.Image = CType(resources.GetObject("Ejecutar_Tactic_TSB.Image"), System.Drawing.Image)
        Me.Ejecutar_Tactic_TSB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Ejecutar_Tactic_TSB.Name = "Ejecutar_Tactic_TSB"
        Me.Ejecutar_Tactic_TSB.Size = New System.Drawing.Size(26, 34)
        Me.Ejecutar_Tactic_TSB.Text = "Run"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(26, 34)
        Me.ToolStripButton6.Text = "Compare shares between 2 tactics"
        Me.ToolStripButton6.ToolTipText = "Compare 2 Tactics"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 37)
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(300, 22)
        Me.ToolStripProgressBar1.Visible = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.TA
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(26, 34)
        Me.ToolStripButton4.Text = "Trade Area Definition"
        '
        'TS_NEW_TAC_SYNC_REPORT
        '
        Me.TS_NEW_TAC_SYNC_REPORT.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_NEW_TAC_SYNC_REPORT.Image = My.Resources.Resources.GAPS
        Me.TS_NEW_TAC_SYNC_REPORT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_NEW_TAC_SYNC_REPORT.Name = "TS_NEW_TAC_SYNC_REPORT"
        Me.TS_NEW_TAC_SYNC_REPORT.Size = New System.Drawing.Size(26, 34)
        Me.TS_NEW_TAC_SYNC_REPORT.Text = "Gaps"
        '
        'TS_BTN_NP_CLASS
        '
        Me.TS_BTN_NP_CLASS.ForeColor = System.Drawing.Color.Black
        Me.TS_BTN_NP_CLASS.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_BTN_NP_CLASS.Name = "TS_BTN_NP_CLASS"
        Me.TS_BTN_NP_CLASS.Size = New System.Drawing.Size(81, 34)
        Me.TS_BTN_NP_CLASS.Text = "Classification"
        Me.TS_BTN_NP_CLASS.Visible = False
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(26, 34)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        Me.ToolStripButton5.ToolTipText = "Query Outlet Data for this tactic"
        '
        'StatusStripEx1
        '
        Me.StatusStripEx1.BackColor = System.Drawing.Color.White
        Me.StatusStripEx1.BeforeTouchSize = New System.Drawing.Size(1032, 33)
        Me.StatusStripEx1.Dock = Syncfusion.Windows.Forms.Tools.DockStyleEx.Bottom
        Me.StatusStripEx1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStripEx1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_LBL_TACTC, Me.StatusStripPanelItem1, Me.StatusStripPanelItem2, Me.StatusStripPanelItem3, Me.StatusStripPanelItem4, Me.ToolStripPanelItem1})
        Me.StatusStripEx1.Location = New System.Drawing.Point(0, 383)
        Me.StatusStripEx1.MetroColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatusStripEx1.Name = "StatusStripEx1"
        Me.StatusStripEx1.Size = New System.Drawing.Size(1032, 33)
        Me.StatusStripEx1.TabIndex = 10
        Me.StatusStripEx1.Text = "StatusStripEx1"
        '
        'TS_LBL_TACTC
        '
        Me.TS_LBL_TACTC.BackColor = System.Drawing.Color.AliceBlue
        Me.TS_LBL_TACTC.ForeColor = System.Drawing.Color.Black
        Me.TS_LBL_TACTC.Name = "TS_LBL_TACTC"
        Me.TS_LBL_TACTC.Size = New System.Drawing.Size(119, 15)
        Me.TS_LBL_TACTC.Text = "ToolStripStatusLabel1"
        Me.TS_LBL_TACTC.Visible = False
        '
        'StatusStripPanelItem1
        '
        Me.StatusStripPanelItem1.CausesValidation = False
        Me.StatusStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchTextBox1, Me.Search_TS_BTN})
        Me.StatusStripPanelItem1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem1.Name = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.Size = New System.Drawing.Size(131, 27)
        Me.StatusStripPanelItem1.Text = "StatusStripPanelItem1"
        Me.StatusStripPanelItem1.ToolTipText = "Search tactic name"
        Me.StatusStripPanelItem1.Transparent = True
        Me.StatusStripPanelItem1.UseStandardLayout = True
        '
        'SearchTextBox1
        '
        Me.SearchTextBox1.BackColor = System.Drawing.Color.AliceBlue
        Me.SearchTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.SearchTextBox1.Name = "SearchTextBox1"
        Me.SearchTextBox1.Size = New System.Drawing.Size(100, 23)
        '
        'Search_TS_BTN
        '
        Me.Search_TS_BTN.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Search_TS_BTN.Image = CType(resources.GetObject("Search_TS_BTN.Image"), System.Drawing.Image)
        Me.Search_TS_BTN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Search_TS_BTN.Name = "Search_TS_BTN"
        Me.Search_TS_BTN.Size = New System.Drawing.Size(23, 20)
        Me.Search_TS_BTN.Text = "ToolStripButton4"
        Me.Search_TS_BTN.ToolTipText = "Search tactics"
        '
        'StatusStripPanelItem2
        '
        Me.StatusStripPanelItem2.CausesValidation = False
        Me.StatusStripPanelItem2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem2.Name = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Size = New System.Drawing.Size(23, 23)
        Me.StatusStripPanelItem2.Text = "StatusStripPanelItem2"
        Me.StatusStripPanelItem2.Transparent = True
        '
        'StatusStripPanelItem3
        '
        Me.StatusStripPanelItem3.CausesValidation = False
        Me.StatusStripPanelItem3.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem3.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem3.Name = "StatusStripPanelItem3"
        Me.StatusStripPanelItem3.Size = New System.Drawing.Size(23, 23)
        Me.StatusStripPanelItem3.Text = "StatusStripPanelItem3"
        Me.StatusStripPanelItem3.Transparent = True
        '
        'StatusStripPanelItem4
        '
        Me.StatusStripPanelItem4.CausesValidation = False
        Me.StatusStripPanelItem4.ForeColor = System.Drawing.Color.MidnightBlue
        Me.StatusStripPanelItem4.Margin = New System.Windows.Forms.Padding(0, 4, 0, 2)
        Me.StatusStripPanelItem4.Name = "StatusStripPanelItem4"
        Me.StatusStripPanelItem4.Size = New System.Drawing.Size(23, 23)
        Me.StatusStripPanelItem4.Text = "StatusStripPanelItem4"
        Me.StatusStripPanelItem4.Transparent = True
        '
        'ToolStripPanelItem1
        '
        Me.ToolStripPanelItem1.BackgroundImage = My.Resources.Resources.runningman
        Me.ToolStripPanelItem1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripPanelItem1.CausesValidation = False
        Me.ToolStripPanelItem1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.ToolStripPanelItem1.Name = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripPanelItem1.Text = "ToolStripPanelItem1"
        Me.ToolStripPanelItem1.Transparent = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "ERROR2.png")
        '
        'TACTIC_MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BorderThickness = 3
        Me.CaptionBarColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        CaptionImage1.Image = My.Resources.Resources.Planner
        CaptionImage1.Location = New System.Drawing.Point(0, 0)
        CaptionImage1.Name = "CaptionImage1"
        CaptionImage1.Size = New System.Drawing.Size(50, 30)
        Me.CaptionImages.Add(CaptionImage1)
        Me.ClientSize = New System.Drawing.Size(1032, 416)
        Me.Controls.Add(Me.MultiColumnTreeView1)
        Me.Controls.Add(Me.StatusStripEx1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MetroColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.Name = "TACTIC_MAIN"
        Me.Text = "TACTIC MAIN MODULE"
        CType(Me.MultiColumnTreeView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OUTLET_MENU.ResumeLayout(False)
        Me.TACTIC_MENU.ResumeLayout(False)
        Me.menuOrderBy.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.StatusStripEx1.ResumeLayout(False)
        Me.StatusStripEx1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
