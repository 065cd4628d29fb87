''' <summary>The main window's Tactics button: the tactic manager on this window's map, outlet list and logos.</summary>
Partial Class frmDORVANEXMain

    Private Sub TSB_Tactics_Click(sender As Object, e As EventArgs) Handles TSB_Tactics.Click
        Dim tactics As New TACTIC_MAIN
        tactics.INI(GMapControl1, Me, photoList, TS_CBO_EDS, tbAutoComplete)
        tactics.Show()
    End Sub

End Class
