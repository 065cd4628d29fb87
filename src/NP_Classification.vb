''' <summary>
''' "Classification": the market's outlets with their class (TYPE_OF_OPERATION through the LK look-up, in the
''' program's language), grouped by class, each group's caption giving its count.
''' </summary>
Public Class NP_Classification

    Private Sub NP_Classification_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DORVANEX_background(Me, "")
        GridGroupingControl1.DataSource = Report_Table("Select GET_LK(TYPE_OF_OPERATION, @p0, 'TYPE_OF_OPERATION') As Class, OUTL_ID, OUTL_NAME As Name, P1_BR_NAME As Brand " &
                                                       "From OUTL Order by TYPE_OF_OPERATION, OUTL_ID;", If(Language.ToUpper = "SPANISH", 2, 1))
        GridGroupingControl1.TableDescriptor.GroupedColumns.Add(Translated_Str("Class"), ComponentModel.ListSortDirection.Ascending)
    End Sub

End Class
