' Centers the outlet map on this outlet's stored coordinates, read from the OUTL table whenever
' the center button or the map menu item is clicked.
#Region "Imports"

Imports DRANENIX.BD
Imports System.Windows
Imports DRANENIX.MAPPING.DORVANEXMap
Imports DRANENIX.GlobalFunctions

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Syncfusion.XlsIO

Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.MapProviders

#End Region

Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm


#Region "Objects"

#End Region


#Region "Private properites"

#End Region


#Region "Private Functions"


#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Center Map on Outlet's Position
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles btn_center_map.Click, MapToolStripMenuItem.Click
        Dim pDT As New DataTable
        Dim pDR As DataRow
        ' The outlet id is joined directly into the SQL text, and the query returns the longitude
        ' column before the latitude column.
        Dim SQL As String = "SELECT LONX_NUM, LATY_NUM from OUTL where OUTL_ID= " & myOutlID.ToString & ";"
        pDT = BD.queryDataTable(SQL)
        ' If the outlet has no row, the handler does nothing and the map keeps its current
        ' position.
        If Not pDT.Rows.Count = 0 Then

            pDR = pDT.Rows(0)
            Try
                ' PointLatLng takes latitude first, so LATY_NUM goes in before LONX_NUM; DataRow
                ' column lookup by name ignores case.
                _MyDORVANEXMap.Position = New PointLatLng(CDbl(pDR("laty_num")), CDbl(pDR("lonx_num")))
            Catch ex As Exception
                ' A coordinate that CDbl cannot convert, such as a database null, shows only the
                ' error message and leaves the map unmoved.
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

#End Region

End Class
