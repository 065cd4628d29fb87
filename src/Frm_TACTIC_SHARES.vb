Imports ZedGraph

''' <summary>
''' "Shares Reports": each brand's volume and share of the chosen product before the tactic (base) and with it, the
''' change of share, and a bar chart of the two shares.
''' </summary>
Public Class Frm_TACTIC_SHARES

    Public Sub INI(ByVal map As GMap.NET.WindowsForms.GMapControl, ByVal tacticId As Integer, ByVal alpha As Integer, ByVal imageList As ImageList)
        _tacticId = tacticId
    End Sub

    Protected Overrides Sub Fill_Grid()
        Dim t = Brand_Shares("CALC_VOL", _tacticId, _tacticId, Product, "Base", "Tactic")
        DataGridView1.DataSource = t
        Dim pane = ZedGraphControl1.GraphPane
        pane.CurveList.Clear()
        pane.Title.Text = Text
        pane.XAxis.Type = AxisType.Text
        pane.XAxis.Scale.TextLabels = t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
        pane.AddBar(t.Columns(2).ColumnName, Nothing, Column(t, 2), Color.SteelBlue)
        pane.AddBar(t.Columns(4).ColumnName, Nothing, Column(t, 4), Color.Orange)
        ZedGraphControl1.AxisChange()
        ZedGraphControl1.Invalidate()
    End Sub

    Private Shared Function Column(ByVal t As DataTable, ByVal i As Integer) As Double()
        Return t.Rows.Cast(Of DataRow).Select(Function(r) CDbl(NZ(r(i), 0))).ToArray()
    End Function

End Class
