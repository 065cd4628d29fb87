Imports ZedGraph

''' <summary>
''' An outlet's volume chart, the one OUTLET_REVIEW draws (CreateGraphOLD: the stage volumes of VVSR_TAC per product for
''' the active tactic); on showing, it leaves the chart's picture on the clipboard for the map's chart marker
''' (Utilities.Graph_Tooltip).
''' </summary>
Public Class Volume_Chart
    Inherits Form

    Private ReadOnly zgc As New ZedGraphControl With {.Dock = DockStyle.Fill}

    Public Sub New()
        ClientSize = New Size(400, 300)
        Controls.Add(zgc)
    End Sub

    Public Sub iniID(ByVal ID As Integer, ByVal myMap As GMap.NET.WindowsForms.GMapControl)
        OUTLET_REVIEW.CreateGraphOLD(zgc, ID)
    End Sub

    Private Sub Volume_Chart_Load(sender As Object, e As EventArgs) Handles Me.Load
        Clipboard.SetImage(zgc.GraphPane.GetImage(zgc.Width, zgc.Height, 96))
    End Sub

End Class
