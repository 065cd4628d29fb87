Partial Class frmDORVANEXMain

    ''' <summary>Outlet data: the survey sheet of the chosen outlet (its Load reads the OUTL row of the id given).</summary>
    Private Sub TSB_OutletData_Click(sender As Object, e As EventArgs) Handles TSB_OutletData.Click
        Dim sheet As New frm1P_SinGNV_PR
        sheet.iniID(SelectedOutlet)
        sheet.Show()
    End Sub

End Class
