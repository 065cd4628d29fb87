Imports GMap.NET

''' <summary>"Tactic Analysis": a tactic's results as a tree, product > brand > outlet, with each outlet's volume
''' before and with the tactic; choosing an outlet centres the map on it.</summary>
Public Class TreeViewCSTtactic
    Inherits Syncfusion.Windows.Forms.MetroForm

    Friend WithEvents TreeView1 As New TreeView With {.Dock = DockStyle.Fill}
    Private _map As GMap.NET.WindowsForms.GMapControl

    Public Sub New()
        ClientSize = New Size(500, 600)
        Controls.Add(TreeView1)
        DORVANEX_background(Me, "")
    End Sub

    Public Sub INI(ByVal map As GMap.NET.WindowsForms.GMapControl, ByVal mainForm As Form)
        _map = map
    End Sub

    Public Sub Ini_(ByVal tacticId As Integer, ByVal name As String)
        Text = "Tactic Analysis - " & name
        TreeView1.Nodes.Clear()
        For Each row As DataRow In BD.queryDataTable("Select Ref_Prod, BR_NAME, OUTL_ID, OUTL_NAME, CALC_VOL, CALC_AFT_CIERRE, LATY_NUM, LONX_NUM From VVSR_TAC " &
                                                     "Where TACTIC_ID=@p0 Order By Ref_Prod, BR_NAME, OUTL_ID;", tacticId).Rows
            Dim product = Child(TreeView1.Nodes, "Product " & row("Ref_Prod"))
            Dim brand = Child(product.Nodes, NZ(row("BR_NAME"), "").ToString)
            brand.Nodes.Add(New TreeNode(row("OUTL_ID") & " / " & NZ(row("OUTL_NAME"), "") & ":  " & Format(NZ(row("CALC_VOL"), 0), "#,##0") &
                                         " -> " & Format(NZ(row("CALC_AFT_CIERRE"), 0), "#,##0")) With {.Tag = New PointLatLng(NZ(row("LATY_NUM"), 0), NZ(row("LONX_NUM"), 0))})
        Next
    End Sub

    Private Shared Function Child(ByVal nodes As TreeNodeCollection, ByVal text As String) As TreeNode
        Return If(nodes.Cast(Of TreeNode).FirstOrDefault(Function(n) n.Text = text), nodes.Add(text))
    End Function

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        If TypeOf e.Node.Tag Is PointLatLng AndAlso _map IsNot Nothing Then _map.Position = CType(e.Node.Tag, PointLatLng)
    End Sub

End Class
