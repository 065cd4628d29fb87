' Declares the designer-side half of the OUTLET_REVIEW form, a Syncfusion MetroForm. It holds the
' form's controls: a menu, toolstrip buttons and labels, combo boxes, a NumericUpDown, a ZedGraph
' chart, a DataGridView, a web browser, a picture box, timers and a split container, plus the
' form-level state they share. The constructor calls InitializeComponent to create these controls.
' Dispose releases the component container and then always hands off to the base form.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Windows.Forms.Tools
Imports Syncfusion.Windows.Forms.Grid

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports ZedGraph
Imports PointPair = ZedGraph.PointPair
Imports SplitContainer = System.Windows.Forms.SplitContainer
Imports TextBox = System.Windows.Forms.TextBox


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripPanelItem2 As Syncfusion.Windows.Forms.Tools.ToolStripPanelItem
    Friend WithEvents RadioButton1 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents RadioButton2 As Syncfusion.Windows.Forms.Tools.ToolStripRadioButton
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents LA_SIZE As NumericUpDown
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FunctionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PowerPointToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents cbo_Product As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_Brand As System.Windows.Forms.ComboBox
    Friend WithEvents Cbo_OUTL_ID As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Lbl_Dist_PAR As ToolStripLabel
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB5 As ToolStripButton
    Friend WithEvents TSCB6 As ToolStripButton
    Friend WithEvents TSCB8 As ToolStripButton
    Friend WithEvents TSCB7 As ToolStripButton
    Friend WithEvents TSCB9 As ToolStripButton
    Friend WithEvents TSCB10 As ToolStripButton
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents PictureBox1 As PictureBox

#Region "Load_Form"
    Dim formImage As Bitmap
    Dim myPageAlreadySetUp As Boolean = False
#End Region
#Region "attributes"

    Private theDataSet As New DataSet()
    Dim Sql_Strg As String
    Dim EDS_NAME As String

    Dim grid_height As Integer
    Dim loading As Boolean = True
    Dim selectedEDS_ID As Integer

    Dim default_color As Color = Color.WhiteSmoke
    Dim myOutlID As Integer = 0

    Dim _MyDORVANEXMap As GMapControl
    ''' <summary>
    ''' GetThumbnailImage requires an abort delegate, so one instance bound to MycallBack is built
    ''' once with the form and reused for every thumbnail request.
    ''' </summary>
    Dim CallBack As New Image.GetThumbnailImageAbort(AddressOf MycallBack)
    Dim LARadius As Single
    ''' <summary>
    ''' ToolStripControlHost is the wrapper that lets an ordinary control, such as a ComboBox or
    ''' NumericUpDown, sit inside a ToolStrip; each of these four fields holds one such wrapper.
    ''' </summary>
    Dim hostCboProd As ToolStripControlHost
    Dim hostCboBrand As ToolStripControlHost
    Dim hostCboOutl_ID As ToolStripControlHost
    Dim hostLA_SIZE As ToolStripControlHost

    'grid averages
    Dim Grid_Averages(17) As Double 'array of averages
    ''' <summary>
    ''' Field initializers run once, when the form is constructed, so this label reflects
    ''' Utilities.Language at that moment: "Area Inf." when it equals "Spanish", otherwise "T.
    ''' Area". Later language changes do not update it.
    ''' </summary>
    Dim TA_NAME As String = CStr(Honduras_Var.IIf(Utilities.Language = "Spanish", "Area Inf.", "T. Area"))
    Dim tabComboDORVANEX As DataTable
    Dim LoadAllpics As Boolean = True
#End Region

    ''' <summary>
    ''' SRCCOPY is the GDI raster operation that copies the source rectangle to the destination
    ''' unchanged; it is the value passed as dwRop to BitBlt.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    ''' <summary>
    ''' There are 17 entries with indexes 0 to 16; they run A through P and then R, so "Q" is not in
    ''' the list.
    ''' </summary>
    Dim MyLetter() As String = {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "R"}
    Dim _pic_num As Integer = 0

    ''' <summary>
    ''' The BitBlt declaration brings in the GDI block-transfer function, which copies pixels
    ''' between two device contexts given as handles.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    ''' <summary>
    ''' InitializeComponent must run before anything touches the WithEvents controls, because until
    ''' then those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form's Dispose run even if disposing the components
        ' throws.
        Try
            ' disposing is False when this is called from the finalizer, so managed components are
            ' released only on an explicit Dispose; components is Nothing when the designer added
            ' no container components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
