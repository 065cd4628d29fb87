Partial Class frmDORVANEXMain

    ''' <summary>Quad analysis: the quadrants by brand of the active tactic.</summary>
    Private Sub TSB_Quad_Click(sender As Object, e As EventArgs) Handles TSB_Quad.Click
        Dim frm As New frmQuadAllBrands
        frm.ini_(GMapControl1, Active_TACTIC_ID)
        frm.Show()
    End Sub

End Class
