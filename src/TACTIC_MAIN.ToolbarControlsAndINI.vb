' Declares part of the TACTIC_MAIN form: toolbar buttons, menu items, a context menu, a progress
' bar and an image list, plus a setup method that gives the form the map control, host form, image
' list, combo box and auto-complete table it works with. The controls are declared WithEvents so
' any method of the class can bind to their events through a Handles clause. INI only assigns
' references and does no other work.
Imports System.Data.OleDb
Imports GoogleDirections
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D

Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one of them at runtime
    ''' detaches its Handles-bound handlers from the old control and attaches them to the new one.
    ''' </summary>
    Private WithEvents RunSelectedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents BlankContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents Paste_TSM As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TacticReviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Private WithEvents RealVolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents LocVolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SummaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Private WithEvents TS_btn_Compare_Tacticss As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBtn_View_results As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBtn_Visualize As System.Windows.Forms.ToolStripButton
    Private WithEvents Ejecutar_Tactic_TSB As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBtn_Refresh As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Private WithEvents TradeAreaDefinitionSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TS_BTN_Running As System.Windows.Forms.ToolStripButton
    Private WithEvents QuadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents NewQuadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SetAsDefaultViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TS_NEW_TAC_SYNC_REPORT As System.Windows.Forms.ToolStripButton
    Private WithEvents ChangeTacticVolumeLimitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ChangeRoutingMethodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MigrateSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TS_BTN_NP_CLASS As System.Windows.Forms.ToolStripButton
    Private WithEvents MergeSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This image list is separate from the one passed to INI, which is stored in _imagelist.
    ''' </summary>
    Private WithEvents ImageList2 As System.Windows.Forms.ImageList
    Private WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Stores the five arguments in the form's fields by reference, so the form and the caller
    ''' share the same map, image list, combo box and DataTable objects, and a change made by either
    ''' side is seen by both. No argument is checked, so Nothing is stored as given. A second call
    ''' replaces the earlier references.
    ''' </summary>
    Public Sub INI(ByVal mymap As GMapControl, ByVal winny As Form, ByVal IL As ImageList, CBoEDS As ToolStripComboBox, ByVal tbComplete As DataTable)
        _myBCGmap = mymap
        _mymainForm = winny
        _imagelist = IL
        _combEds = CBoEDS
        _tbAutoComplete = tbComplete
    End Sub
End Class
