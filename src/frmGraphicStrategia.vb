Imports ZedGraph

''' <summary>"Tactic Analysis": one volume column of the tactics' results by brand, a bar series per tactic.</summary>
Public Class frmGraphicStrategia
    Inherits Syncfusion.Windows.Forms.MetroForm

    Friend ReadOnly zgc As New ZedGraphControl With {.Dock = DockStyle.Fill}

    Public Sub New()
        Text = "Tactic Analysis"
        ClientSize = New Size(800, 500)
        Controls.Add(zgc)
        DORVANEX_background(Me, "")
    End Sub

    ''' <param name="where">"tactic_id=N", or the checked tactics " ( TACTIC_ID = N Or TACTIC_ID = M )".</param>
    ''' <param name="volColumn">The VVSR_TAC volume charted (CALC_VOL, LOC_VOL, ...).</param>
    Public Sub setWhere(ByVal where As String, ByVal volColumn As String)
        Dim rows = BD.queryDataTable("Select TACTIC_ID, BR_NAME, SUM(" & volColumn & ") As VOL From VVSR_TAC Where Ref_Prod=@p0 And " &
                                     where & " Group By TACTIC_ID, BR_NAME Order By BR_NAME;", Active_Product).Rows.Cast(Of DataRow)()
        Dim brands = rows.Select(Function(r) CStr(NZ(r("BR_NAME"), ""))).Distinct().ToArray()
        Dim pane = zgc.GraphPane
        pane.CurveList.Clear()
        pane.Title.Text = Translated_Str(volColumn)
        pane.XAxis.Type = AxisType.Text
        pane.XAxis.Scale.TextLabels = brands
        For Each tactic In rows.GroupBy(Function(r) r("TACTIC_ID"))
            pane.AddBar("Tactic " & tactic.Key, Nothing, brands.Select(Function(b) tactic.Where(Function(r) NZ(r("BR_NAME"), "") = b).Sum(Function(r) CDbl(NZ(r("VOL"), 0)))).ToArray(), Color.Empty)
        Next
        zgc.AxisChange()
        zgc.Invalidate()
    End Sub

End Class
