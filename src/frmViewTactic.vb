Imports GMap.NET
Imports GMap.NET.WindowsForms

''' <summary>
''' "View Results": a tactic's results per outlet for the chosen product (base volume, volume with the tactic and the
''' difference; outlets whose change is below the tactic's VOLUME_LIMIT are left out), and those outlets on the caller's
''' map in squares, green where the tactic adds volume, red where it takes some, drawn with the given alpha.
''' </summary>
Public Class frmViewTactic
    Private _map As GMapControl
    Private _alpha As Integer

    Public Sub _INI(ByVal map As GMapControl, ByVal tacticId As Integer, Optional ByVal alpha As Integer = 255)
        _map = map
        _tacticId = tacticId
        _alpha = alpha
    End Sub

    Protected Overrides Sub Fill_Grid()
        Dim t = Report_Table("Select OUTL_ID, OUTL_NAME As Name, BR_NAME As Brand, CALC_VOL As `Base Volume`, CALC_AFT_CIERRE As `Tactic Volume`, DIFF As Diff, LATY_NUM, LONX_NUM " &
                             "From VVSR_TAC Where TACTIC_ID=@p0 And Ref_Prod=@p1 And Abs(DIFF)>=(Select VOLUME_LIMIT+0 From TACTIC Where TACTIC_ID=@p0) Order by OUTL_ID;", _tacticId, Product)
        DataGridView1.DataSource = t
        objectsSquare.Markers.Clear()
        For Each r As DataRow In t.Rows
            Dim diff As Double = NZ(r(5), 0)
            Outlet_Square_Theme(New PointLatLng(r("LATY_NUM"), r("LONX_NUM")), "", Color.FromArgb(_alpha, If(diff < 0, Color.Red, Color.Green)), NZ(r(1), ""), r(0), 16, Math.Sign(diff))
        Next
        _map.ZoomAndCenterMarkers(objectsSquare.Id)
    End Sub

End Class
