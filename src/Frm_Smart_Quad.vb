Imports ZedGraph

''' <summary>
''' New Quad: each outlet of a tactic's results for one product as a point of performance (volume) against potential
''' (LOC_VOL), split into the four quadrants by the two averages (the cut-off lines), within one area when one is
''' given. Clicking an outlet's point centres the map on it.
''' </summary>
Public Class Frm_Smart_Quad

    Dim _Ref_Prod, _Area_ID, _Tactic_ID As Integer
    Dim myBCGmap As GMap.NET.WindowsForms.GMapControl

    ''' <summary>The product (Ref_Prod) and the area (AREA_ID, 0 = the whole market) of the chart. The third value is
    ''' not read: its one caller passes 0.</summary>
    Public Sub Quadini(ByVal Ref_Prod As Integer, ByVal Area_ID As Integer, ByVal Outl_ID As Integer)
        _Ref_Prod = Ref_Prod
        _Area_ID = Area_ID
    End Sub

    Public Sub iniMap(ByVal mymap As GMap.NET.WindowsForms.GMapControl)
        myBCGmap = mymap
    End Sub

    Public Sub iniTACTIC(ByVal Tactic_ID As Integer)
        _Tactic_ID = Tactic_ID
    End Sub

    Private Sub Frm_Smart_Quad_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim tb = BD.queryDataTable("Select OUTL_ID, If(TACTIC_ID = 0, CALC_VOL, CALC_AFT_CIERRE) As Volume, LOC_VOL As LocVolume From VVSR_TAC" &
                                   " Where TACTIC_ID = @p0 And Ref_Prod = @p1 And (@p2 = 0 Or OUTL_ID In (Select OUTL_ID From AREAS_OUTL Where AREA_ID = @p2))" &
                                   " Having Volume > 0", _Tactic_ID, _Ref_Prod, _Area_ID)
        Dim volCut As Double = NZ(tb.Compute("Avg(Volume)", ""), 0)
        Dim locCut As Double = NZ(tb.Compute("Avg(LocVolume)", ""), 0)
        Dim quadrants = {"Low Potential / High Performance", "High Potential / High Performance", "Low Potential / Low Performance", "High Potential / Low Performance"}
        Dim points = quadrants.Select(Function(q) New PointPairList).ToArray()
        For Each r As DataRow In tb.Rows
            points(If(r("Volume") > volCut, 0, 2) + If(r("LocVolume") > locCut, 1, 0)).Add(New PointPair(r("LocVolume"), r("Volume")) With {.Tag = r("OUTL_ID")})
        Next
        With ZedGraphControl1.GraphPane
            .Title.Text = "Tactic " & _Tactic_ID & " / Product " & _Ref_Prod
            .XAxis.Title.Text = "Potential (LOC_VOL)"
            .YAxis.Title.Text = "Performance (Volume)"
            Dim colours = {Color.Blue, Color.Green, Color.Red, Color.Orange}
            For i = 0 To 3
                .AddCurve(quadrants(i), points(i), colours(i), SymbolType.Circle).Line.IsVisible = False
            Next
            .AddCurve("Performance cut-off", {NZ(tb.Compute("Min(LocVolume)", ""), 0), NZ(tb.Compute("Max(LocVolume)", ""), 0)}, {volCut, volCut}, Color.Green, SymbolType.None)
            .AddCurve("Potential cut-off", {locCut, locCut}, {NZ(tb.Compute("Min(Volume)", ""), 0), NZ(tb.Compute("Max(Volume)", ""), 0)}, Color.Black, SymbolType.None)
        End With
        ZedGraphControl1.AxisChange()
    End Sub

    Private Sub ZedGraphControl1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ZedGraphControl1.MouseClick
        Dim curve As CurveItem = Nothing
        Dim i As Integer
        If ZedGraphControl1.GraphPane.FindNearestPoint(e.Location, curve, i) AndAlso curve(i).Tag IsNot Nothing Then FrmQuadList.Centre(myBCGmap, curve(i).Tag)
    End Sub

End Class
