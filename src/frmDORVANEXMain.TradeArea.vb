Partial Class frmDORVANEXMain

    ''' <summary>The chosen outlet's trade area: its competitors within the trade-area distance, with their variables.</summary>
    Private Sub TSB_TradeArea_Click(sender As Object, e As EventArgs) Handles TSB_TradeArea.Click
        Dim tradeArea As New FRM_Trade_AREA_VV
        tradeArea.IniID(SelectedOutlet)
        tradeArea.Show()
    End Sub

End Class
