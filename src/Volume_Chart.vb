Imports ZedGraph

''' <summary>
''' An outlet's volume chart (the stage volumes of VVSR_TAC per product for the active tactic); on showing, it leaves
''' the chart's picture on the clipboard for the map's chart marker (Utilities.Graph_Tooltip).
''' </summary>
Public Class Volume_Chart
    Inherits Form

    Private ReadOnly zgc As New ZedGraphControl With {.Dock = DockStyle.Fill}

    Public Sub New()
        ClientSize = New Size(400, 300)
        Controls.Add(zgc)
    End Sub

    Public Sub iniID(ByVal ID As Integer, ByVal myMap As GMap.NET.WindowsForms.GMapControl)
        Dim stages = {"LOC_VOL", "FL_VOL", "BRD_VOL", "PRICE_VOL", "OPER_VOL", "CALC_VOL"}
        Dim dt = BD.queryDataTable("Select Ref_Prod, " & String.Join(", ", stages) & " From VVSR_TAC Where OUTL_ID=" & ID & " And TACTIC_ID=" & Active_TACTIC_ID & " Order by Ref_Prod;")
        Dim pane = zgc.GraphPane
        pane.Title.Text = "Outlet " & ID
        pane.XAxis.Type = AxisType.Text
        pane.XAxis.Scale.TextLabels = stages
        For Each row As DataRow In dt.Rows
            pane.AddBar("Prod " & row("Ref_Prod"), Nothing, stages.Select(Function(s) CDbl(NZ(row(s), 0))).ToArray(), Color.Empty)
        Next
        zgc.AxisChange()
    End Sub

    Private Sub Volume_Chart_Load(sender As Object, e As EventArgs) Handles Me.Load
        Clipboard.SetImage(zgc.GraphPane.GetImage(zgc.Width, zgc.Height, 96))
    End Sub

End Class
