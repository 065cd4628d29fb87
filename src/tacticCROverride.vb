''' <summary>"Distance Override": the CR distances from a tactic's outlets to their competitors, editable; the rows
''' changed are saved as CR rows of the tactic (CR.TACTIC_ID), which the model then uses and "Distance Flush" deletes.</summary>
Public Class tacticCROverride
    Inherits Syncfusion.Windows.Forms.MetroForm

    Friend ReadOnly DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
    Friend WithEvents btnSave As New Button With {.Text = "Save", .Dock = DockStyle.Bottom}
    Private _tacticId As Integer

    Public Sub New()
        ClientSize = New Size(600, 500)
        Controls.Add(DataGridView1)
        Controls.Add(btnSave)
        DORVANEX_background(Me, "")
    End Sub

    Public Sub Ini_(ByVal tacticId As Integer, ByVal name As String)
        _tacticId = tacticId
        Text = "Distance Override - " & name
        ' The tactic's own row of a pair stands in for the base row (tactic 0).
        DataGridView1.DataSource = BD.queryDataTable("Select c.FR_OUTL_ID, c.TO_OUTL_ID, c.ATCF, c.CONV_RATE From CR c " &
            "Inner Join OUTL_TAC t On t.OUTL_ID=c.FR_OUTL_ID And t.TACTIC_ID=@p0 Where c.FR_OUTL_ID<>c.TO_OUTL_ID And c.TACTIC_ID=" &
            "(Select MAX(x.TACTIC_ID) From CR x Where x.FR_OUTL_ID=c.FR_OUTL_ID And x.TO_OUTL_ID=c.TO_OUTL_ID And x.TACTIC_ID In (0, @p0)) " &
            "Order By c.FR_OUTL_ID, c.ATCF;", tacticId)
        DataGridView1.Columns("FR_OUTL_ID").ReadOnly = True
        DataGridView1.Columns("TO_OUTL_ID").ReadOnly = True
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        DataGridView1.EndEdit()
        For Each row As DataRow In CType(DataGridView1.DataSource, DataTable).Rows
            If row.RowState = DataRowState.Modified Then
                BD.QueryUpdate("Replace Into CR (FR_OUTL_ID, TO_OUTL_ID, TACTIC_ID, ATCF, CONV_RATE) Values (@p0, @p1, @p2, @p3, @p4);",
                               row("FR_OUTL_ID"), row("TO_OUTL_ID"), _tacticId, row("ATCF"), row("CONV_RATE"))
            End If
        Next
        Close()
    End Sub

End Class
