Imports Syncfusion.Grouping
Imports Syncfusion.Windows.Forms.Grid.Grouping

''' <summary>
''' "Tactic Impact Report": the outlets whose volume of the chosen product the tactic moves (DIFF &lt;&gt; 0), grouped by
''' brand with the totals of each brand, and above them each brand's logo (from the caller's image list) with its total
''' change.
''' </summary>
Public Class frm_TACTIC_SYNFUSION

    Public Sub _INI(ByVal map As GMap.NET.WindowsForms.GMapControl, ByVal tacticId As Integer, ByVal alpha As Integer, ByVal imageList As ImageList)
        _tacticId = tacticId
        ListView1.LargeImageList = imageList
    End Sub

    Private Sub frm_TACTIC_SYNFUSION_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sums As New GridSummaryRowDescriptor()
        For Each c In {"Base Volume", "Tactic Volume", "Diff"}
            sums.SummaryColumns.Add(New GridSummaryColumnDescriptor(c, SummaryType.DoubleAggregate, Translated_Str(c), "{Sum:#,##0}"))
        Next
        GridGroupingControl1.TableDescriptor.SummaryRows.Add(sums)
        GridGroupingControl1.TableDescriptor.GroupedColumns.Add(Translated_Str("Brand"), ComponentModel.ListSortDirection.Ascending)
    End Sub

    Protected Overrides Sub Fill_Grid()
        Dim t = Report_Table("Select BR_NAME As Brand, OUTL_ID, OUTL_NAME As Name, CALC_VOL As `Base Volume`, CALC_AFT_CIERRE As `Tactic Volume`, DIFF As Diff " &
                             "From VVSR_TAC Where TACTIC_ID=@p0 And Ref_Prod=@p1 And DIFF<>0 Order by BR_NAME, DIFF;", _tacticId, Product)
        GridGroupingControl1.DataSource = t
        ListView1.Items.Clear()
        For Each brand In t.Rows.Cast(Of DataRow).GroupBy(Function(r) CStr(NZ(r(0), "")))
            ListView1.Items.Add(brand.Key & ": " & brand.Sum(Function(r) CDbl(r(5))).ToString("#,##0"), Key_Num(brand.Key, Product))
        Next
    End Sub

End Class
