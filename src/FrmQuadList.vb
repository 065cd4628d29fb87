''' <summary>
''' An outlet list: the rows of the SQL given to ini (OUTL_ID first) under its title; choosing a row centres the map on
''' that outlet.
''' </summary>
Public Class FrmQuadList

    ''' <summary>The outlets of tactic @p0 with volume (products 1 and 2 summed, CALC_VOL for the base, else
    ''' CALC_AFT_CIERRE), each with its quadrant by the average volume and the average local volume, ranked by volume.</summary>
    Public Const Quad_Rank_SQL As String =
        "Select OUTL_ID, BR_Name, Name, Volume, LocVolume, Concat(If(LocVolume > Avg(LocVolume) Over (), 'High', 'Low'), ' Potential / '," &
        " If(Volume > Avg(Volume) Over (), 'High', 'Low'), ' Performance') As Quadrant, Rank() Over (Order By Volume Desc) As `Rank`" &
        " From (Select OUTL_ID, BR_NAME As BR_Name, OUTL_NAME As Name, Sum(If(TACTIC_ID = 0, CALC_VOL, CALC_AFT_CIERRE)) As Volume," &
        " Sum(LOC_VOL) As LocVolume From VVSR_TAC Where TACTIC_ID = @p0 And Ref_Prod In (1, 2)" &
        " Group By OUTL_ID, BR_NAME, OUTL_NAME Having Volume > 0) As tab1 Order By `Rank`, OUTL_ID"

    Dim myBCGmap As GMap.NET.WindowsForms.GMapControl

    ''' <summary>Lists the rows of sql (values fill @p0, @p1, ...) under title; the map is the one to centre.</summary>
    Public Sub ini(ByVal sql As String, ByVal title As String, ByVal mymap As GMap.NET.WindowsForms.GMapControl, ByVal ParamArray values() As Object)
        myBCGmap = mymap
        Text = title
        DataGridView1.DataSource = BD.queryDataTable(sql, values)
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex >= 0 Then Centre(myBCGmap, DataGridView1.Rows(e.RowIndex).Cells("OUTL_ID").Value)
    End Sub

    ''' <summary>Centres the map (when there is one) on the outlet's place in the tactic results.</summary>
    Friend Shared Sub Centre(ByVal map As GMap.NET.WindowsForms.GMapControl, ByVal outlId As Integer)
        Dim place = BD.queryDataTable("Select LATY_NUM, LONX_NUM From VVSR_TAC Where OUTL_ID = @p0 Limit 1", outlId)
        If map IsNot Nothing AndAlso place.Rows.Count > 0 Then map.Position = New GMap.NET.PointLatLng(place.Rows(0)(0), place.Rows(0)(1))
    End Sub

End Class
