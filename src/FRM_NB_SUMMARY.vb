''' <summary>"Summary": per tactic and product, the volume of its new or altered outlets, what their competitors
''' lose (sum of DIFF) and the net gain of the market.</summary>
Public Class FRM_NB_SUMMARY
    Inherits Syncfusion.Windows.Forms.MetroForm

    Friend ReadOnly DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}

    Public Sub New()
        Text = "Summary"
        ClientSize = New Size(800, 400)
        Controls.Add(DataGridView1)
        DORVANEX_background(Me, "")
    End Sub

    ''' <param name="where">"(VVSR_TAC.TACTIC_ID = N)", the checked tactics as a list " (N, M)", or "" for all.</param>
    Public Sub ini_(ByVal where As String)
        DataGridView1.DataSource = BD.queryDataTable("Select VVSR_TAC.TACTIC_ID, TACTIC.TACTIC_DESC, VVSR_TAC.Ref_Prod, " &
            "SUM(CASE WHEN TAC_TYPE IN (1,2) THEN CALC_AFT_CIERRE ELSE 0 END) As NB_VOL, " &
            "SUM(CASE WHEN TAC_TYPE IN (1,2) THEN 0 ELSE DIFF END) As COMPETITORS_DIFF, SUM(DIFF) As NET_GAIN " &
            "From VVSR_TAC Inner Join TACTIC On TACTIC.TACTIC_ID=VVSR_TAC.TACTIC_ID Where VVSR_TAC.TACTIC_ID>0 And " & TacticCondition(where) &
            " Group By VVSR_TAC.TACTIC_ID, TACTIC.TACTIC_DESC, VVSR_TAC.Ref_Prod Order By VVSR_TAC.TACTIC_ID, VVSR_TAC.Ref_Prod;")
        For Each col As DataGridViewColumn In DataGridView1.Columns
            col.HeaderText = Translated_Str(col.HeaderText)
        Next
    End Sub

    ''' <summary>The tactics' condition from what TACTIC_MAIN hands on: a list " (N, M)" of checked tactics, "" for all,
    ''' or a condition as it is.</summary>
    Friend Shared Function TacticCondition(ByVal where As String) As String
        If where.Trim = "" Then Return "1=1"
        If where.Trim.StartsWith("(") AndAlso Not where.Contains("=") Then Return "VVSR_TAC.TACTIC_ID IN " & where
        Return where
    End Function

End Class
