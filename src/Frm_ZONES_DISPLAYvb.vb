''' <summary>The outlets of a price zone (Utilities.PriceZonesShow finds this window by Name and hands it the zone).</summary>
Public Class Frm_ZONES_DISPLAYvb
    Inherits Form

    Friend ReadOnly DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Name = "Frm_ZONES_DISPLAYvb"
        ClientSize = New Size(500, 300)
        Controls.Add(DataGridView1)
    End Sub

    ''' <summary>Lists the outlets of OUTL that the filter ("OUTL_ID=a or OUTL_ID=b ") selects.</summary>
    Public Sub setSelected(ByVal filter As String, ByVal level As Integer, ByVal myOUTL As String)
        Text = "Zone " & level & " - " & myOUTL
        DataGridView1.DataSource = BD.queryDataTable("Select OUTL_ID, OUTL_NAME, P1_BR_NAME From OUTL Where " & filter & " Order by OUTL_ID;")
    End Sub

End Class
