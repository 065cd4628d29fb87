Partial Class frmDORVANEXMain

    ''' <summary>Outlet review of the chosen outlet, centring this map when asked.</summary>
    Private Sub TSB_OutletReview_Click(sender As Object, e As EventArgs) Handles TSB_OutletReview.Click
        Dim review As New OUTLET_REVIEW
        review.iniID(SelectedOutlet, GMapControl1)
        review.Show()
    End Sub

End Class
