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

    ''' <param name="where">"(VVSR_TAC.TACTIC_ID = N)", the checked tactics " ( TACTIC_ID = N Or TACTIC_ID = M )", or "" for all.</param>
    Public Sub ini_(ByVal where As String)
        DataGridView1.DataSource = BD.queryDataTable("Select TACTIC_ID, (Select TACTIC_DESC From TACTIC t Where t.TACTIC_ID=VVSR_TAC.TACTIC_ID) As TACTIC_DESC, Ref_Prod, " &
            "SUM(CASE WHEN TAC_TYPE IN (1,2) THEN CALC_AFT_CIERRE ELSE 0 END) As NB_VOL, " &
            "SUM(CASE WHEN TAC_TYPE IN (1,2) THEN 0 ELSE DIFF END) As COMPETITORS_DIFF, SUM(DIFF) As NET_GAIN " &
            "From VVSR_TAC Where TACTIC_ID>0 And " & If(where.Trim = "", "1=1", where) & " Group By TACTIC_ID, Ref_Prod Order By TACTIC_ID, Ref_Prod;")
        For Each col As DataGridViewColumn In DataGridView1.Columns
            col.HeaderText = Translated_Str(col.HeaderText)
        Next
    End Sub

End Class
