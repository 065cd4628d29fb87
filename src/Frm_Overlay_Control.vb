Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers

Imports System.Windows.Forms
Imports System.Drawing

Public Class Frm_Overlay_Control

    Private TreeViewColumns1 As New DORVANEX_TREEVIEW.DORVANEX_TREEVIEW
    Dim loading As Boolean = True ' set for initial loading
    Private myBCGmap As GMapControl

    Public Sub ini_(ByVal mymap As GMapControl, ByRef _MainForm As System.Windows.Forms.Form)
        myBCGmap = mymap
    End Sub

    Private Sub Frm_Layer_Control_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        DORVANEX_SKIN.DORVANEX_background(Me, "")
        Me.MaximizeBox = False
        Me.DataGridView1.Rows.Clear()

        Me.DataGridView1.AutoGenerateColumns = False

        Dim Column1 As New DataGridViewTextBoxColumn

        With Column1
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .Name = "Layer Name"
            .ReadOnly = False
        End With
        Me.DataGridView1.Columns.Add(Column1)


        Dim remove1 As New DataGridViewTextBoxColumn

        With remove1
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .DataPropertyName = "Visible"
            .HeaderText = "Layer Geography"
            .Name = "SubLayer"
            .ReadOnly = False
        End With
        Me.DataGridView1.Columns.Add(remove1)

        Dim Column2 As New DataGridViewCheckBoxColumn
        With Column2
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .ThreeState = False
            .TrueValue = 1
            .FalseValue = 0
            .DataPropertyName = "Visible"
            .HeaderText = "Visible"
            .Name = "Selected_Item"
            .ReadOnly = False
        End With
        Try
            Me.DataGridView1.Columns.Add(Column2)
        Catch ex As Exception
        End Try
        Me.DataGridView1.Columns.Item("Selected_Item").DisplayIndex = 0
        Me.DataGridView1.Columns.Item("Selected_Item").Width = 20

        Me.DataGridView1.ReadOnly = False

        Dim btnCol As New DataGridViewButtonColumn
        btnCol.HeaderText = ""
        btnCol.Text = "Clear"
        btnCol.Name = "btnClickMe"
        btnCol.UseColumnTextForButtonValue = True
        Me.DataGridView1.Columns.Add(btnCol)

        Dim btnCol2 As New DataGridViewTextBoxColumn
        btnCol2.HeaderText = "# Items"
        btnCol2.Name = "N_items"
        Me.DataGridView1.Columns.Add(btnCol2)

        Dim Column3 As New DataGridViewTextBoxColumn

        With Column3
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
            .HeaderText = "Overlay Code"
            .Name = "Overlay_Code"
            .ReadOnly = False
            .Visible = False
        End With
        Me.DataGridView1.Columns.Add(Column3)

        Call Load_Grid()
        loading = False
    End Sub

    Private Sub Load_Grid()
        Dim i As Integer, j As Integer = 0
        If Me.DataGridView1.Rows.Count >= 0 Then Me.DataGridView1.Rows.Clear()
        For i = 0 To myBCGmap.Overlays.Count - 1
            If myBCGmap.Overlays(i).Markers.Count > 0 Or myBCGmap.Overlays(i).Id = "traffic" Or myBCGmap.Overlays(i).Id = "demographics" Then
                Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Rows(j).Cells(0).Value = myBCGmap.Overlays(i).Id
                Me.DataGridView1.Rows(j).Cells(1).Value = "Markers"
                Me.DataGridView1.Rows(j).Cells(2).Value = myBCGmap.Overlays(i).IsVisibile
                Me.DataGridView1.Rows(j).Cells(4).Value = myBCGmap.Overlays(i).Markers.Count
                Me.DataGridView1.Rows(j).Cells(5).Value = i
                j += 1
            End If
            If myBCGmap.Overlays(i).Polygons.Count > 0 Then
                Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Rows(j).Cells(0).Value = myBCGmap.Overlays(i).Id
                Me.DataGridView1.Rows(j).Cells(1).Value = "Polygons"
                Me.DataGridView1.Rows(j).Cells(2).Value = myBCGmap.Overlays(i).IsVisibile
                Me.DataGridView1.Rows(j).Cells(4).Value = myBCGmap.Overlays(i).Polygons.Count
                Me.DataGridView1.Rows(j).Cells(5).Value = i
                j += 1
            End If
            If myBCGmap.Overlays(i).Id = TMP_LAYER_Overlay.Id Then
                Me.DataGridView1.Rows.Add()
                Me.DataGridView1.Rows(j).Cells(0).Value = myBCGmap.Overlays(i).Id
                Me.DataGridView1.Rows(j).Cells(1).Value = "Markers"
                Me.DataGridView1.Rows(j).Cells(2).Value = myBCGmap.Overlays(i).IsVisibile
                Me.DataGridView1.Rows(j).Cells(4).Value = myBCGmap.Overlays(i).Polygons.Count
                Me.DataGridView1.Rows(j).Cells(5).Value = i
                j += 1
            End If
        Next

        With Me.DataGridView1
            .Width = .Columns.GetColumnsWidth(DataGridViewElementStates.None)
            .AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(211, 222, 229))
            .AllowUserToAddRows = False
            Me.Height = .Rows.Count * .RowTemplate.Height + .ColumnHeadersHeight * 2 + 3
            .EndEdit()

        End With
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' Mono ticks the Visible box without raising CurrentCellDirtyStateChanged: the tick is committed here.
        If e.ColumnIndex = 2 Then dgv.EndEdit()

        ' If the column is not a DataGridViewButtonColumn, or the header is clicked, then do nothing.
        If Not TypeOf dgv.Columns(e.ColumnIndex) Is DataGridViewButtonColumn OrElse e.RowIndex < 0 Then
            Return
        End If

        If DataGridView1.Rows(e.RowIndex).Cells(1).Value = "Markers" Then
            myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Markers.Clear()
        ElseIf DataGridView1.Rows(e.RowIndex).Cells(1).Value = "Polygons" Then
            myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Polygons.Clear()
        End If
        loading = True
        Call Load_Grid()
        loading = False
    End Sub

    Private Sub dataGridView1_CellValueChanged(ByVal sender As Object, _
    ByVal e As DataGridViewCellEventArgs) _
    Handles DataGridView1.CellValueChanged

        If loading Then Return  ' in case called during initial loading

        If e.ColumnIndex = 2 Then
            If DataGridView1.Rows(e.RowIndex).Cells(2).Value And _
            (myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Id = "traffic") And _
            (myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Markers.Count = 0) Then

                Utilities.Load_or_Display_Traffic()
            ElseIf DataGridView1.Rows(e.RowIndex).Cells(2).Value And _
            (myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Id = "demographics") And _
            (myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).Markers.Count = 0) Then

                Utilities.Load_or_Display_Demographic("")
            End If
            myBCGmap.Overlays(DataGridView1.Rows(e.RowIndex).Cells(5).Value).IsVisibile = DataGridView1.Rows(e.RowIndex).Cells(2).Value
        End If
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, _
   ByVal e As System.EventArgs) _
   Handles DataGridView1.CurrentCellDirtyStateChanged

        If DataGridView1.IsCurrentCellDirty Then

            DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)

        End If

    End Sub

End Class
