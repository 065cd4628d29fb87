Partial Class frmDORVANEXMain

    ''' <summary>The map's layers: list, show/hide, clear (Frm_Overlay_Control).</summary>
    Private Sub TSB_Layers_Click(sender As Object, e As EventArgs) Handles TSB_Layers.Click
        Dim frm As New Frm_Overlay_Control
        frm.ini_(GMapControl1, Me)
        frm.Show()
    End Sub

End Class
