Imports System.ComponentModel
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Imports System.Windows.Forms

Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.

    Friend WithEvents Search_TS_BTN As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStripPanelItem2 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem3 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents StatusStripPanelItem4 As Syncfusion.Windows.Forms.Tools.StatusStripPanelItem
    Friend WithEvents ToolStripPanelItem1 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem

    ''' <summary>
    ''' These columns are Private and not WithEvents, so no Handles clause can bind to them. Any
    ''' column event must be wired with AddHandler.
    ''' </summary>
    Private treeColumnAdv1 As TreeColumnAdv
    Private treeColumnAdv2 As TreeColumnAdv
    Private treeColumnAdv3 As TreeColumnAdv
    Private treeColumnAdv4 As TreeColumnAdv
    Private treeColumnAdv5 As TreeColumnAdv
    Private treeColumnAdv6 As TreeColumnAdv

    ''' <summary>
    ''' Public, so code outside this form can read or replace the node. It is Nothing until
    ''' something assigns it, so check it before use.
    ''' </summary>
    Public Nodetodelete As TreeNodeAdv
    ' Myparent
    Private _myBCGmap As GMap.NET.WindowsForms.GMapControl
    ''' <summary>
    ''' Holds the main form only as a reference. It is Nothing until assigned, so code that runs
    ''' before that must not touch it.
    ''' </summary>
    Private _mymainForm As frmDORVANEXMain
    'IMAGES
    Private _imagelist As System.Windows.Forms.ImageList
    Private _combEds As System.Windows.Forms.ToolStripComboBox
    Private _tbAutoComplete As DataTable
    ''' <summary>
    ''' A Double field starts at 0, so 0 cannot tell an unset source apart from a real zero.
    ''' </summary>
    Private OUTL_source As Double

    Private TAC_ID_SOURCE As Integer
    Private dt_TacList As DataTable
End Class
