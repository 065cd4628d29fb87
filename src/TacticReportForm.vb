''' <summary>
''' The base of the tactic result forms: a chooser of the modeled products (Active_Product first) over the results of
''' tactic _tacticId; Fill_Grid shows them for the chosen Product, at load and at each change of product.
''' </summary>
Public Class TacticReportForm
    Protected _tacticId As Integer

    Private Sub TacticReportForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")
        Chooser(TS_cbo_Products, BD.queryDataTable("Select Ref_Prod, PROD_NAME From PRODS Where modeled=1 Order by Ref_Prod;"), CStr(Active_Product), AddressOf Fill_Grid)
        Fill_Grid()
    End Sub

    Protected ReadOnly Property Product As Integer
        Get
            Return Chosen(TS_cbo_Products)
        End Get
    End Property

    Protected Overridable Sub Fill_Grid()
    End Sub

End Class
