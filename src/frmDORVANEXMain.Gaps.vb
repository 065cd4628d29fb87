Partial Class frmDORVANEXMain

    ''' <summary>Gap analysis: the tactic results' gap report of the active tactic.</summary>
    Private Sub TSB_Gaps_Click(sender As Object, e As EventArgs) Handles TSB_Gaps.Click
        With New frm_TacticReportSyncNew
            ._TACTIC_ID = Active_TACTIC_ID
            ._ImageList = photoList
            ._MyMap = GMapControl1
            .Show()
        End With
    End Sub

End Class
