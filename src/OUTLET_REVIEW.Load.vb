' Sets up the outlet review form and fills its product, brand and outlet selectors. The caller
' passes the outlet ID and map through iniID before the form loads, because the Load handler reads
' myOutlID to pick the starting outlet. The Load handler hosts the combo boxes and the radius box
' in the toolstrip, sets the radius from settings, and fills the product list. It then formats the
' grid, binds the brand list, loads the outlet IDs and selects the caller's outlet.
' Bind_Brand_Combo fills the brand combo with either the brands of the chosen product or the
' zone-chief lookup entries, depending on the Marca check box.
Imports System.IO.File
Imports ZedGraph
Imports System.io
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports p = Microsoft.Office.Interop.PowerPoint

Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Created in the Load handler; declared WithEvents so its print events can be handled in this
    ''' class.
    ''' </summary>
    Private WithEvents pd As PrintDocument

    Public Sub setselectedEDS_ID(ByVal id As Integer)
        selectedEDS_ID = id
    End Sub
    ''' <summary>
    ''' The map is kept in _MyDORVANEXMap; myOutlID must be set before Load runs.
    ''' </summary>
    Sub iniID(ByVal ID As Integer, ByVal myMap1 As GMap.NET.WindowsForms.GMapControl)
        myOutlID = ID
        _MyDORVANEXMap = myMap1
    End Sub
    Function MycallBack() As Boolean
        ' Always returns False.
        Return False
    End Function

    Private Sub Outlet_Viewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PowerPoint export is offered only to the DORVANEX user.
        If Not ApplicationEmpresaUser = "DORVANEX" Then PowerPointToolStripMenuItem.Visible = False
        If Language = "SPANISH" Then FunctionsToolStripMenuItem.Text = "Funciones" Else FunctionsToolStripMenuItem.Text = "Functions"

        ' Set the maximum, minimum, increment and decimalplaces values
        LA_SIZE.Maximum = 1000
        ' A 0.1 minimum, increment and one decimal place let the radius move in tenths.
        LA_SIZE.Minimum = 0.1D
        LA_SIZE.Increment = 0.1D
        LA_SIZE.DecimalPlaces = 1

        ' -----------------------------------------Add Comboboxes and numericUpDown to ToolStrip -----------------------------------------------
        hostCboProd = New ToolStripControlHost(cbo_Product)
        ' Each insert shifts the items after it, so the order matters: brand lands at index 2, the
        ' outlet ID combo just after it, and the radius box at index 10.
        ToolStripEx1.Items.Insert(0, hostCboProd)
        hostCboProd.AutoSize = True
        hostCboBrand = New ToolStripControlHost(cbo_Brand)
        ToolStripEx1.Items.Insert(2, hostCboBrand)
        hostCboBrand.AutoSize = True
        hostCboOutl_ID = New ToolStripControlHost(Cbo_OUTL_ID)
        ToolStripEx1.Items.Insert(3, hostCboOutl_ID)
        hostCboOutl_ID.AutoSize = True
        hostLA_SIZE = New ToolStripControlHost(LA_SIZE)
        ToolStripEx1.Items.Insert(10, hostLA_SIZE)

        ' -----------------------------------------Set the Maximum Distance to draw circles on Maps ------------------------------
        LA_SIZE.Maximum = My.Settings.TA_Distance + 100
        LA_SIZE.Value = My.Settings.TA_Distance

        If My.Settings.TA_UNIT = "KM" Then
            Lbl_Dist_PAR.Text = "Km"
            ' LARadius is kept in miles, so kilometres are divided by 1.609344: 16.1 km becomes
            ' about 10.0.
            LARadius = CDbl(LA_SIZE.Value / 1.609344)
        Else
            Lbl_Dist_PAR.Text = If(Language = "SPANISH", "Millas", "Miles")
            LARadius = CSng(LA_SIZE.Value)
        End If


        ' The column named by Language supplies the label, and CODE_NAME is used when that column
        ' is empty.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ' -----------------Fill the Comboboxes -----------------------------------------------------------------------------------------
        FillComboBox(cbo_Product, BD.queryDataTable("Select Ref_Prod, Abreviacion  From PRODS Where modeled=1"), False, "")
        ' Product 1 is preselected because Bind_Brand_Combo exits when no product is selected.
        cbo_Product.SelectedValue = "1"

        ' ------------------ Adjust the DataGridView Control --------------------------------------------------------------------
        With DataGridView1
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AutoResizeColumns()
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .AutoResizeRows()
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
            .ColumnHeadersHeight = 40
            .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
            For i As Integer = 0 To DataGridView1.ColumnCount - 1
                ' Headers are translated from each column's Name.
                .Columns(i).HeaderText = Translated_Str(DataGridView1.Columns(i).Name)
            Next
        End With


        ' ------------------------------------------ Prepare the Controls and the form for run-----------------------------------------
        Marca.Checked = True
        ' The brand list is bound before the ID combo is loaded and the outlet is selected.
        Bind_Brand_Combo()
        Load_ID_Combo()
        ' The caller's outlet is shown.
        Cbo_OUTL_ID.SelectedValue = CStr(myOutlID)
        ' Only grids with more than 10 columns get the third header highlighted.
        If DataGridView1.Columns.Count > 10 Then DataGridView1.Columns(2).HeaderCell.Style.BackColor = Color.MediumSeaGreen 'Para la info EDS
        pd = New PrintDocument
        Me.StartPosition = FormStartPosition.CenterParent
        ' loading is cleared only after every control has been filled.
        loading = False
        Timer1.Enabled = True
        Timer1.Start()

        ' ----------------------------column selector control -----------------------------------------
        Dim selectorcombo As New DGVColumnSelector.DataGridViewColumnSelector(DataGridView1)
        selectorcombo.MaxHeight = 300
        selectorcombo.Width = 110

    End Sub

    Sub Bind_Brand_Combo()
        ' Stops when no product is selected or the value is -1.
        If cbo_Product.SelectedValue = -1 Or cbo_Product.SelectedValue Is Nothing Then Exit Sub
        Dim Str_query = ""
        If Marca.Checked Then
            ' 'ALL BRANDS' serves as both value and text for the catch-all row; the product value
            ' is concatenated straight into the query.
            Str_query = "select 'ALL BRANDS' as Brands,'ALL BRANDS' UNION Select distinct Br_name, Br_name from VVSR_TAC where Ref_Prod=" & cbo_Product.SelectedValue & ";"
        Else
            ' With Marca unchecked, the combo lists lookup entries in the JEFE_ZONA group instead,
            ' with localized names.
            Str_query = "select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK WHERE LK_GRP_NAME LIKE 'JEFE_ZONA' order by BASE_CODE"
        End If
        FillComboBox(cbo_Brand, BD.QueryView(Str_query), False, "")
    End Sub

End Class
