''' <summary>
''' "Compare two tactics": two tactics with results chosen (A: the base first, B: the last one) and a product; per
''' outlet, its volume with each tactic and the difference (B - A).
''' </summary>
Public Class frmCompare2tactics

    Private Sub frmCompare2tactics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tb = BD.queryDataTable("Select TACTIC_ID, TACTIC_DESC From TACTIC Where TACTIC_ID In (Select TACTIC_ID From VVSR_TAC) Order by TACTIC_ID;")
        Chooser(TS_cbo_TacticA, tb, "0", AddressOf Fill_Grid)
        Chooser(TS_cbo_TacticB, tb, CStr(NZ(tb.Compute("Max(TACTIC_ID)", ""), 0)), AddressOf Fill_Grid)
        Fill_Grid()
    End Sub

    Protected Overrides Sub Fill_Grid()
        DataGridView1.DataSource = Compare(Chosen(TS_cbo_TacticA), Chosen(TS_cbo_TacticB), Product)
    End Sub

    Protected Overridable Function Compare(ByVal tacA As Integer, ByVal tacB As Integer, ByVal prod As Integer) As DataTable
        Return Report_Table("Select OUTL_ID, Max(OUTL_NAME) As Name, Max(BR_NAME) As Brand, Sum(If(TACTIC_ID=@p0, CALC_AFT_CIERRE, 0)) As `Tactic A Volume`, " &
                            "Sum(If(TACTIC_ID=@p1, CALC_AFT_CIERRE, 0)) As `Tactic B Volume`, Sum(If(TACTIC_ID=@p1, CALC_AFT_CIERRE, 0)) - Sum(If(TACTIC_ID=@p0, CALC_AFT_CIERRE, 0)) As Difference " &
                            "From VVSR_TAC Where TACTIC_ID In (@p0, @p1) And Ref_Prod=@p2 Group by OUTL_ID Order by OUTL_ID;", tacA, tacB, prod)
    End Function

End Class
