' Shows one tactic's outlets whose tactic difference is positive, read from VVSR_TAC into a
' Syncfusion grouping grid. Load builds the SQL from _TACTIC_ID, binds the resulting table, then
' adds a summary row, nests the rows by BR_NAME and OUTL_ID, sets alignment and number formats,
' and wires an Office 2007 style filter. The two buttons open or fold the grid.
Imports Syncfusion
Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping

Public Class frm_TacticReportSyncNew
    ''' <summary>
    ''' Kept on the form so the filter made in Load lives as long as the form.
    ''' </summary>
    Dim filter As GridHelperClasses.GridOffice2007Filter
    ''' <summary>
    ''' Must be set before the form loads, because Load joins it into the WHERE clause as a number.
    ''' </summary>
    Public _TACTIC_ID As Integer
    Public _ImageList As ImageList
    Public _MyMap As GMap.NET.WindowsForms.GMapControl

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GridGroupingControl2.Table.ExpandAllRecords()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Folds both the records and the BR_NAME/OUTL_ID groups, so only the top-level groups stay
        ' visible.
        GridGroupingControl2.Table.CollapseAllRecords()
        GridGroupingControl2.Table.CollapseAllGroups()

    End Sub

    Private Sub frm_TacticReportSyncNew_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Detaches any earlier data before the new table is bound.
        Me.GridGroupingControl2.DataSource = Nothing

        ' Each Gap column is the next volume stage minus the one before it (Loc, Fac, Brand,
        ' Price, Oper, Calc). For example, Loc 100, Fac 120 and Brand 130 give Fac Gap 20 and
        ' Brand Gap 10. Loc Gap, Calc minus Loc, equals the sum of the five stage gaps. Prod is
        ' GAS when Ref_Prod is 1, otherwise DSL.
        Dim sql As String = "SELECT BR_NAME, if(Ref_Prod=1,'GAS','DSL') as Prod, " & _
" GET_LK(TYPE_OF_OPERATION,2,'TYPE_OF_OPERATION') As 'T Op', " & _
" (Select GET_LK(JEFE_ZONA_ID,2,'JEFE_ZONA') as JEFE_ZONA_ID From OUTL Where OUTL_ID=VVSR_TAC.OUTL_ID) as TM, " & _
" OUTL_ID, OUTL_NAME, " & _
" LOC_VOL As 'Loc Vol', " & _
" FL_VOL As 'Fac Vol', " & _
"BRD_VOL As 'Brand Vol', " & _
"Price_VOL As 'Price Vol', " & _
"OPer_VOL As 'Oper Vol', " & _
"CALC_AFT_CIERRE As 'Calc Vol', " & _
"VVSR_TAC.Diff as 'Tac Diff',(CALC_AFT_CIERRE - LOC_VOL) as 'Loc Gap', " & _
"FL_VOL - LOC_VOL As 'Fac Gap'," & _
"BRD_VOL - FL_VOL As 'Brand Gap'," & _
"Price_VOL - BRD_VOL As 'Price Gap'," & _
"OPER_VOL - Price_VOL As 'Oper Gap'," & _
"CALC_AFT_CIERRE - Oper_VOL As 'Calc Gap'" & _
" From VVSR_TAC Where VVSR_TAC.TACTIC_ID=" & _TACTIC_ID & " And (REF_PROD=1 Or REF_PROD=2) And VVSR_TAC.Diff>0 " & _
"Order by BR_NAME, TM, OUTL_ID"

        Dim t As DataTable
        t = BD.queryDataTable(sql)
        ' The table takes the form's caption as its name.
        t.TableName = Me.Text

        Me.GridGroupingControl2.DataSource = t

        Dim summaryColDescLoc As GridSummaryColumnDescriptor
        ' Sums the column with thousands separators: 1234567 shows as 1,234,567, and a sum of 0
        ' shows blank because the format has no zero digit.
        summaryColDescLoc = New GridSummaryColumnDescriptor("LOC", SummaryType.DoubleAggregate, "Loc Vol", "{Sum:##,###}")
        summaryColDescLoc.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center


        Dim summaryColDescCalc As GridSummaryColumnDescriptor
        summaryColDescCalc = New GridSummaryColumnDescriptor("CALC", SummaryType.DoubleAggregate, "Calc Vol", "{Sum:##,###}")
        summaryColDescCalc.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center


        Dim summaryColDesc As GridSummaryColumnDescriptor
        summaryColDesc = New GridSummaryColumnDescriptor("Diff", SummaryType.DoubleAggregate, "Tac Diff", "{Sum:##,###}")
        summaryColDesc.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center

        ' Add Summary
        Dim sumDesc As GridSummaryRowDescriptor
        sumDesc = New GridSummaryRowDescriptor()
        ' Only these three columns get a total in the summary row.
        sumDesc.SummaryColumns.AddRange(New GridSummaryColumnDescriptor() {summaryColDescLoc, summaryColDescCalc, summaryColDesc})
        sumDesc.Appearance.AnySummaryCell.Interior = New Syncfusion.Drawing.BrushInfo(Color.FromArgb((CType((CType(255, Byte)), Integer)), (CType((CType(231, Byte)), Integer)), (CType((CType(162, Byte)), Integer))))

        Me.GridGroupingControl2.TableDescriptor.SummaryRows.Add(sumDesc)

        ' Groups sort descending, even though the SQL orders these keys ascending.
        Me.GridGroupingControl2.TableDescriptor.GroupedColumns.Add("BR_NAME", ComponentModel.ListSortDirection.Descending)
        Me.GridGroupingControl2.TableDescriptor.GroupedColumns.Add("OUTL_ID", ComponentModel.ListSortDirection.Descending)

        Me.GridGroupingControl2.Appearance.AlternateRecordFieldCell.BackColor = Color.FromArgb((CType((CType(255, Byte)), Integer)), (CType((CType(229, Byte)), Integer)), (CType((CType(201, Byte)), Integer)))


        Dim columns As GridColumnDescriptorCollection
        columns = Me.GridGroupingControl2.TableDescriptor.Columns

        Dim column As GridColumnDescriptor
        Dim columnEnumerator As GridColumnDescriptorCollectionEnumerator = columns.GetEnumerator()

        ' Every column gets filtering and centering. Only the twelve volume and gap columns get
        ' the thousands format, so Tac Diff cells stay unformatted.
        While columnEnumerator.MoveNext()
            column = columnEnumerator.Current

            column.AllowFilter = True
            column.Appearance.AnyCell.HorizontalAlignment = GridHorizontalAlignment.Center

            If column.Name = "Loc Vol" Or column.Name = "Calc Vol" Or column.Name = "Fac Vol" Or column.Name = "Brand Vol" Or column.Name = "Price Vol" Or column.Name = "Oper Vol" Or column.Name = "Loc Gap" Or column.Name = "Fac Gap" Or column.Name = "Brand Gap" Or column.Name = "Price Gap" Or column.Name = "Oper Gap" Or column.Name = "Calc Gap" Then
                column.Appearance.AnyCell.Format = "##,###"
            End If

        End While


        filter = New GridHelperClasses.GridOffice2007Filter()

        ' Wired last, after every column allows filtering.
        filter.WireGrid(Me.GridGroupingControl2)


    End Sub
End Class
