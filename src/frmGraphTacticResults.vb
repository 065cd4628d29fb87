Imports ZedGraph

''' <summary>"Benchmark Graph": an outlet's stage volumes under a tactic beside the average of the tactic's outlets.</summary>
Public Class frmGraphTacticResults
    Inherits Syncfusion.Windows.Forms.MetroForm

    Friend ReadOnly zgc As New ZedGraphControl With {.Dock = DockStyle.Fill}
    Private Shared ReadOnly Stages As String() = {"LOC_VOL", "FL_VOL", "BRD_VOL", "PRICE_VOL", "OPER_VOL", "CALC_AFT_CIERRE"}

    Public Sub New()
        Text = "Benchmark Graph"
        ClientSize = New Size(800, 500)
        Controls.Add(zgc)
        DORVANEX_background(Me, "")
    End Sub

    Public Sub ini_(ByVal outletId As Integer, ByVal tacticId As Integer)
        Dim columns = String.Join(", ", Stages.Select(Function(s) "SUM(CASE WHEN OUTL_ID=@p0 THEN " & s & " END), AVG(" & s & ")"))
        Dim row = BD.queryDataTable("Select " & columns & " From VVSR_TAC Where TACTIC_ID=@p1 And Ref_Prod=@p2;", outletId, tacticId, Active_Product).Rows(0)
        Dim pane = zgc.GraphPane
        pane.CurveList.Clear()
        pane.Title.Text = "Outlet " & outletId & " - Tactic " & tacticId
        pane.XAxis.Type = AxisType.Text
        pane.XAxis.Scale.TextLabels = Stages.Select(Function(s) Translated_Str(s)).ToArray()
        pane.AddBar("Outlet " & outletId, Nothing, Stages.Select(Function(s, i) CDbl(NZ(row(2 * i), 0))).ToArray(), Color.SteelBlue)
        pane.AddBar("Average", Nothing, Stages.Select(Function(s, i) CDbl(NZ(row(2 * i + 1), 0))).ToArray(), Color.Gray)
        zgc.AxisChange()
        zgc.Invalidate()
    End Sub

End Class
