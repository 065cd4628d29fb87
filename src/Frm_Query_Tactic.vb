Imports GMap.NET

''' <summary>
''' "Query Outlet Data": the outlets' data of a tactic (its OUTL_TAC rows; tactic 0, the market, gives the outlets of
''' OUTL) in a grid; choosing a row centres the caller's map on that outlet.
''' </summary>
Public Class Frm_Query_Tactic
    Public _TACTIC_ID As Integer
    Public _ImageList As ImageList
    Public _MyMap As GMap.NET.WindowsForms.GMapControl

    Private Sub Frm_Query_Tactic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")
        DataGridView1.DataSource = Report_Table(If(_TACTIC_ID = 0, "Select * From OUTL Order by OUTL_ID;", "Select * From OUTL_TAC Where TACTIC_ID=@p0 Order by OUTL_ID;"), _TACTIC_ID)
    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        Dim r = TryCast(DataGridView1.CurrentRow?.DataBoundItem, DataRowView)
        If r Is Nothing OrElse IsDBNull(r("LATY_NUM")) OrElse IsDBNull(r("LONX_NUM")) Then Return
        _MyMap.Position = New PointLatLng(r("LATY_NUM"), r("LONX_NUM"))
    End Sub

End Class
