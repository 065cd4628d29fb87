''' <summary>
''' "Compare 2 Tactics" (shares): the choosers of frmCompare2tactics; per brand, its volume and share of the product
''' with tactic A and with tactic B side by side, and the change of share.
''' </summary>
Public Class Frm_Shares_Compare_SF
    Public _ImageList As ImageList

    Protected Overrides Function Compare(ByVal tacA As Integer, ByVal tacB As Integer, ByVal prod As Integer) As DataTable
        Return Brand_Shares("CALC_AFT_CIERRE", tacA, tacB, prod, "Tactic A", "Tactic B")
    End Function

End Class
