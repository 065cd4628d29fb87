Partial Class frmDORVANEXMain

    ''' <summary>Street View at the chosen outlet's coordinates (Streetview_Image).</summary>
    Private Sub TSB_StreetView_Click(sender As Object, e As EventArgs) Handles TSB_StreetView.Click
        Dim outlet As DataTable = BD.queryDataTable("Select LATY_NUM, LONX_NUM From OUTL Where OUTL_ID=@p0", SelectedOutlet)
        If outlet.Rows.Count = 0 Then Exit Sub
        Dim frm As New Streetview_Image
        frm.iniID(outlet.Rows(0)("LATY_NUM"), outlet.Rows(0)("LONX_NUM"), SelectedOutlet)
        frm.Show()
    End Sub

End Class
