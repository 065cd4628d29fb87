''' <summary>
''' What the tactic result forms share: their choosers, and tables of VVSR_TAC (the model's results per tactic, outlet
''' and product) with their headers through Translated_Str.
''' </summary>
Public Module TacticReports

    ''' <summary>Fills a chooser with the rows (id, text) of tb, picks the one of id selected and calls onChange when the choice changes.</summary>
    Public Sub Chooser(ByVal cbo As ToolStripComboBox, ByVal tb As DataTable, ByVal selected As String, ByVal onChange As Action)
        FillComboBox(cbo.ComboBox, tb, False)
        cbo.ComboBox.SelectedValue = selected
        AddHandler cbo.SelectedIndexChanged, Sub() onChange()
    End Sub

    ''' <summary>The id chosen in a chooser filled above (-1 when none).</summary>
    Public Function Chosen(ByVal cbo As ToolStripComboBox) As Integer
        Return CInt(NZ(cbo.ComboBox.SelectedValue, -1))
    End Function

    ''' <summary>A query's rows with each column named by Translated_Str, for the grids' headers.</summary>
    Public Function Report_Table(ByVal sql As String, ParamArray values() As Object) As DataTable
        Dim t = BD.queryDataTable(sql, values)
        For Each c As DataColumn In t.Columns
            c.ColumnName = Translated_Str(c.ColumnName)
        Next
        Return t
    End Function

    ''' <summary>
    ''' Each brand's volume and share (%) of a product under two cases, and the change of share: case A is column volA
    ''' of tactic tacA, case B the volume with tactic tacB (CALC_AFT_CIERRE). Columns are named "A Volume", "A Share %",
    ''' "B Volume", "B Share %" with A and B the given names.
    ''' </summary>
    Public Function Brand_Shares(ByVal volA As String, ByVal tacA As Integer, ByVal tacB As Integer, ByVal prod As Integer, ByVal nameA As String, ByVal nameB As String) As DataTable
        Return Report_Table("Select Brand, A As `" & nameA & " Volume`, 100*A/Sum(A) Over () As `" & nameA & " Share %`, " &
                            "B As `" & nameB & " Volume`, 100*B/Sum(B) Over () As `" & nameB & " Share %`, 100*B/Sum(B) Over () - 100*A/Sum(A) Over () As `Share Change` " &
                            "From (Select BR_NAME As Brand, Sum(If(TACTIC_ID=@p0, " & volA & ", 0)) As A, Sum(If(TACTIC_ID=@p1, CALC_AFT_CIERRE, 0)) As B " &
                            "From VVSR_TAC Where TACTIC_ID In (@p0, @p1) And Ref_Prod=@p2 Group by BR_NAME) s Order by Brand;", tacA, tacB, prod)
    End Function

End Module
