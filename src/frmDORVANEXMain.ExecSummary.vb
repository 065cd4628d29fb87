Partial Class frmDORVANEXMain

    ''' <summary>Executive summary: the brand analysis charts of the market (FrmExecSummary).</summary>
    Private Sub TSB_ExecSummary_Click(sender As Object, e As EventArgs) Handles TSB_ExecSummary.Click
        Call New FrmExecSummary().Show()
    End Sub

End Class
