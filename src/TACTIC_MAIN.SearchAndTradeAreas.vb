' Handles the main form's tactic-tree search, the toolbar and menu actions for tactics, and the
' building of outlet trade areas. Trade-area creation runs as a fixed chain. A click handler or
' the batch menu supplies a tactic and a percentage. CreateAreaTopPercent then decides how many
' VVSR_TAC rows to include and builds a query. Setareas turns the returned coordinates, plus the
' tactic's own outlet, into small squares and passes them to a convex hull routine. SavePoly
' writes the resulting polygon into AREAS and AREAS_COORDINATES and computes its spatial Bounds.
' Most other handlers open a form seeded with the shared map, active tactic ID or selected node
' tag, or write a single value to SETTINGS or TACTIC.
Imports Syncfusion.Windows.Forms.Tools.MultiColumnTreeView
Imports GMap.NET
Imports GMap.NET.WindowsForms

Imports Syncfusion.Windows.Forms.Grid

Partial Public Class TACTIC_MAIN
    Inherits Syncfusion.Windows.Forms.MetroForm


#Region "Search Algorithm"
    ''' <summary>
    ''' Runs on the search button's click, not on a text change. Only nodes four levels below the
    ''' root collection (Nodes(i).Nodes(j).Nodes(k).Nodes(l)) are tested. A match is coloured orange
    ''' and its ancestors are expanded; any other node is reset to AliceBlue and collapsed, so
    ''' highlights from an earlier search are cleared each time.
    ''' </summary>
    Private Sub SearchTextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles Search_TS_BTN.Click
        Try
            ' Empty or one-character terms exit before anything in the tree changes.
            If SearchTextBox1.Text = "" Or SearchTextBox1.Text.Length < 2 Then
                Exit Sub

            End If


            Dim SelectedNode As TreeNodeAdv
            ' BeginUpdate suppresses repainting while every node's style and expansion change. It
            ' must be paired with EndUpdate, which is why the Catch block also calls it.
            MultiColumnTreeView1.BeginUpdate()
            ' Collapsing everything first means only branches that contain a match end up
            ' expanded.
            MultiColumnTreeView1.CollapseAll()


            Dim count As Integer = MultiColumnTreeView1.Nodes.Count - 1
            For i As Integer = 0 To count
                Dim count_prodline As Integer = MultiColumnTreeView1.Nodes(i).Nodes.Count - 1

                For j As Integer = 0 To count_prodline
                    Dim count_tac As Integer = MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes.Count - 1
                    For k = 0 To count_tac
                        Dim count_status As Integer = MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes.Count - 1
                        For l = 0 To count_status

                            ' Surrounding the term with * turns Like into a substring test, and
                            ' upper-casing both sides makes it case-insensitive; e.g. "ab" matches
                            ' "XABY". Characters such as ?, # and [ in the typed text keep their
                            ' Like pattern meaning.
                            Dim mystring As String = "*" + SearchTextBox1.Text + "*"
                            SelectedNode = MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes(l)
                            If MultiColumnTreeView1.Nodes(i).Nodes(j).Nodes(k).Nodes(l).Text.ToString.ToUpper Like mystring.ToUpper Then
                                ' When several nodes match, each becomes the selection in turn, so
                                ' the last match in tree order stays selected while every match
                                ' stays orange.
                                MultiColumnTreeView1.SelectedNode = SelectedNode
                                MultiColumnTreeView1.SelectedNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.Orange)

                                ' Parent.Parent is Nodes(i).Nodes(j) and Nodes(i) is the root, so
                                ' the whole path down to the match becomes visible.
                                SelectedNode.Parent.Expand()
                                SelectedNode.Parent.Parent.Expand()
                                MultiColumnTreeView1.Nodes(i).Expand()

                            Else
                                ' Non-matches get the default AliceBlue background, which also
                                ' clears any highlight left by a previous search.
                                SelectedNode.NodeStyle.Background = New Syncfusion.Drawing.BrushInfo(Color.AliceBlue)
                                If SelectedNode.Expanded Then
                                    CollapseNode(SelectedNode)
                                End If

                            End If

                        Next

                    Next

                Next

            Next
            MultiColumnTreeView1.EndUpdate()

            MultiColumnTreeView1.Refresh()

        Catch ex As Exception
            ' Releases the update lock if an exception stops the walk midway; otherwise the tree
            ' would stay frozen.
            MultiColumnTreeView1.EndUpdate()
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub ToolStripButton3_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        ' The statement has no WHERE clause, so the RUNNNG_TACTIC flag is cleared on every
        ' SETTINGS row.
        BD.QueryUpdate("Update SETTINGS set RUNNNG_TACTIC=0;")

    End Sub


    Private Sub TS_btn_Compare_Tacticss_Click(sender As System.Object, e As System.EventArgs) Handles TS_btn_Compare_Tacticss.Click
        ' Opens the comparison form modelessly; this handler keeps no reference to it.
        Dim myFORM = New frmCompare2tactics
        With myFORM
            .Show()
        End With

    End Sub


#End Region

    Private Sub ToolStripButton4_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click

        ' A node qualifies only if it is selected, carries a non-empty Tag and sits at Level 4.
        ' Its Tag is then read as the tactic ID.
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse (MultiColumnTreeView1.SelectedNode.Tag).ToString.Length = 0 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        End If

        If MultiColumnTreeView1.SelectedNode.Level <> 4 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        End If

        Try
            Dim TACTIC_ID As Integer
            ' Implicit conversion of the Tag to Integer; a non-numeric Tag throws and is reported
            ' by the Catch below.
            TACTIC_ID = MultiColumnTreeView1.SelectedNode.Tag
            ' Only IsNumeric is checked, so any numeric text reaches CreateAreaTopPercent and is
            ' converted to its Integer parameter; e.g. "80.5" becomes 80 under banker's rounding.
            Dim percent As String = InputBox("Select the % to represent outlet's trade area", "", "")

            If Not IsNumeric(percent) Then
                MsgBox("Please enter a number between 50 and 100...")

                Exit Sub
            End If
            ' Passing False for isMultiple makes SavePoly ask before overwriting an existing area
            ' and show "Finished" at the end.
            CreateAreaTopPercent(TACTIC_ID, percent, False)


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try


    End Sub



    ''' <summary>
    ''' Chooses which outlets go into the tactic's trade area and hands Setareas a query that
    ''' returns their coordinates. The tactic must have exactly one OUTL_TAC row; zero rows also
    ''' stop here, with the same message. That outl_id is the home outlet under which the area is
    ''' saved. A percent of 100 takes every outlet with a non-zero diff for the active product.
    ''' </summary>
    Public Sub CreateAreaTopPercent(ByVal TACTIC_ID As Integer, ByVal percent As Integer, ByVal isMultiple As Boolean)

        Dim resultTA_kol As DataTable
        resultTA_kol = BD.QueryView("Select outl_id from(OUTL_TAC) Where Tactic_ID=" + TACTIC_ID.ToString)
        If resultTA_kol.Rows.Count <> 1 Then
            MsgBox("There is more than one site. This procedure assume only one site per tactic...")

            Exit Sub
        End If

        Dim myOUTLtacConvex As Integer
        myOUTLtacConvex = resultTA_kol.Rows(0).Item(0)

        Dim Myquery As String = ""

        If percent = 100 Then
            Myquery = "Select LATY_NUM, LONX_NUM, outl_id   From VVSR_TAC  Where(TACTIC_ID = " + TACTIC_ID.ToString + ") And ref_prod=" + Active_Product.ToString + " And ABS(diff) > 0  Order by  abs(diff) desc"
        Else
            ' Totals every negative diff for the tactic and active product; NZ turns a NULL sum
            ' (no negative rows) into 0. Its absolute value is the 100% reference the percentage
            ' is taken from.
            Dim sum_neg As Single = NZ(BD.QueryView("select sum(diff)  From VVSR_TAC  Where(TACTIC_ID =" & TACTIC_ID.ToString & ") and ref_prod=" + Active_Product.ToString + " And diff < 0 ;").Rows(0).Item(0), 0)

            Dim resultTA As DataTable
            ' Candidate rows exclude the home outlet and any row with |diff| below 400. They are
            ' sorted largest first, so the biggest effects are counted first.
            resultTA = BD.QueryView("Select diff   From VVSR_TAC  Where(TACTIC_ID = " + TACTIC_ID.ToString + ") And ref_prod = " + Active_Product.ToString + " And outl_id <> " & myOUTLtacConvex & " And ABS(diff) >= 400  Order by  ABS(diff) desc")

            Dim iROW As Integer = 0
            Dim sum As Single = 0

            ' Adds |diff| row by row until the running sum reaches percent% of |sum_neg|, counting
            ' the row that crosses the threshold. Example: sum_neg -1000 and percent 80 give a
            ' threshold of 800. With diffs -500, -300, -200 the sum is 500, then 800, so iROW = 2.
            ' If the threshold is never reached, iROW equals the row count. Positive diffs also
            ' add, since the absolute value is used.
            While Not (iROW > resultTA.Rows.Count - 1)
                sum += Math.Abs(resultTA.Rows(iROW).Item(0))
                If sum >= Math.Abs(sum_neg) * (percent / 100) Then

                    iROW += 1
                    Exit While
                End If
                iROW += 1
            End While

            'handle all negatives from the very beginning
            If sum_neg = 0 Then iROW = 0


            ' Takes iROW + 1 rows from a list that does not apply the home-outlet or 400 filters;
            ' the example above gives LIMIT 3. With no negative diffs, iROW is 0 and only the top
            ' row is taken.
            Myquery = "Select LATY_NUM, LONX_NUM, outl_id   From VVSR_TAC  Where(TACTIC_ID = " + TACTIC_ID.ToString + ") And ref_prod=" + Active_Product.ToString + "   Order by  abs(diff) desc limit " + (iROW + 1).ToString
        End If



        ' The query text, not its rows, is passed on; Setareas runs it.
        Setareas(Myquery, myOUTLtacConvex, isMultiple, TACTIC_ID)


    End Sub

    ''' <summary>
    ''' Expands each returned outlet into a 0.001-degree square and adds the home outlet's square
    ''' when the query did not return it. The point set then goes to Utilities.Create__ConvexHull
    ''' and SavePoly. With no rows, the area is just the home outlet's square. The home outlet must
    ''' exist in OUTL or in OUTL_TAC for this tactic, otherwise RESULT_OUTL.Rows(0) throws.
    ''' </summary>
    Public Sub Setareas(ByVal query As String, ByVal myOUTLtacConvex As Integer, ByVal isMultiple As Boolean, ByVal tacticID As Integer)

        Dim resultTA As DataTable
        Dim row As DataRow

        ' New rows are appended to this same table, so its first two columns must be latitude then
        ' longitude, as in both queries built by CreateAreaTopPercent.
        resultTA = BD.QueryView(query)

        Dim isOutlet As Boolean = False
        If resultTA.Rows.Count > 0 Then

            Dim RESULT_OUTL As DataTable
            ' OUTL is tried first; the tactic-specific OUTL_TAC row is the fallback.
            RESULT_OUTL = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL where outl_id=" + myOUTLtacConvex.ToString)
            If RESULT_OUTL.Rows.Count = 0 Then
                RESULT_OUTL = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL_TAC where tactic_Id= " + tacticID.ToString + " And outl_id=" + myOUTLtacConvex.ToString)

            End If

            ' The loop's upper bound is evaluated once at the start, so the corner rows appended
            ' inside it are not expanded again.
            For iROW As Integer = 0 To resultTA.Rows.Count - 1
                ' Records that the home outlet is already among the results, so its square is not
                ' added a second time below.
                If resultTA.Rows(iROW).Item("outl_id") = myOUTLtacConvex Then
                    isOutlet = True

                End If

                ' Adds four corners at ±0.0005 degrees, so a single outlet or collinear outlets
                ' still give the hull a non-zero area. Example: an outlet at 40.0000, -3.0000
                ' yields (39.9995, -3.0005), (40.0005, -2.9995), (39.9995, -2.9995) and (40.0005,
                ' -3.0005). The added rows leave outl_id empty.
                row = resultTA.NewRow
                row(0) = resultTA.Rows(iROW).Item("lATY_NUM") - 0.0005
                row(1) = resultTA.Rows(iROW).Item("LONX_NUM") - 0.0005
                resultTA.Rows.Add(row)

                row = resultTA.NewRow
                row(0) = resultTA.Rows(iROW).Item("lATY_NUM") + 0.0005
                row(1) = resultTA.Rows(iROW).Item("LONX_NUM") + 0.0005
                resultTA.Rows.Add(row)

                row = resultTA.NewRow
                row(0) = resultTA.Rows(iROW).Item("lATY_NUM") - 0.0005
                row(1) = resultTA.Rows(iROW).Item("LONX_NUM") + 0.0005
                resultTA.Rows.Add(row)

                row = resultTA.NewRow
                row(0) = resultTA.Rows(iROW).Item("lATY_NUM") + 0.0005
                row(1) = resultTA.Rows(iROW).Item("LONX_NUM") - 0.0005
                resultTA.Rows.Add(row)


            Next


            ' Guarantees the home outlet lies inside the hull whether or not it was among the
            ' selected rows.
            If Not isOutlet Then
                row = resultTA.NewRow
                row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") - 0.0005
                row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") - 0.0005
                resultTA.Rows.Add(row)

                row = resultTA.NewRow
                row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") + 0.0005
                row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") + 0.0005
                resultTA.Rows.Add(row)

                row = resultTA.NewRow
                row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") - 0.0005
                row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") + 0.0005
                resultTA.Rows.Add(row)

                row = resultTA.NewRow
                row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") + 0.0005
                row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") - 0.0005
                resultTA.Rows.Add(row)

            End If


            If resultTA.Rows.Count > 0 Then
                ' Compares the first row, an original outlet point, with the last row, which here
                ' is always an appended corner. When both latitude and longitude differ, the home
                ' outlet's exact point is appended too.
                If resultTA.Rows(0).Item("LATY_NUM") <> resultTA.Rows(resultTA.Rows.Count - 1).Item("LATY_NUM") And resultTA.Rows(0).Item("LONX_NUM") <> resultTA.Rows(resultTA.Rows.Count - 1).Item("LONX_NUM") Then

                    row = resultTA.NewRow

                    row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM")
                    row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM")
                    resultTA.Rows.Add(row)
                End If

            End If


            Dim myPoly As List(Of PointLatLng)


            ' isMultiple is passed unchanged to both the hull routine and SavePoly.
            myPoly = Utilities.Create__ConvexHull(resultTA, isMultiple)

            ' The area is saved under the home outlet's ID, and outl_name from OUTL or OUTL_TAC
            ' becomes part of its name.
            SavePoly(myOUTLtacConvex, myPoly, isMultiple, RESULT_OUTL.Rows(0).Item("outl_name"), tacticID)
        Else
            ' With no selected rows, the area is built only from the home outlet's four corners,
            ' using the same lookup and fallback as above.
            Dim RESULT_OUTL As DataTable
            RESULT_OUTL = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL where outl_id=" + myOUTLtacConvex.ToString)
            If RESULT_OUTL.Rows.Count = 0 Then
                RESULT_OUTL = BD.QueryView("Select laty_num, lonx_num , outl_name from OUTL_TAC where tactic_Id= " + tacticID.ToString + " And outl_id=" + myOUTLtacConvex.ToString)

            End If
            ' resultTA keeps the query's columns even with zero rows, so row(0) and row(1) are
            ' still latitude and longitude.
            row = resultTA.NewRow
            row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") - 0.0005
            row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") - 0.0005
            resultTA.Rows.Add(row)

            row = resultTA.NewRow
            row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") + 0.0005
            row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") + 0.0005
            resultTA.Rows.Add(row)

            row = resultTA.NewRow
            row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") - 0.0005
            row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") + 0.0005
            resultTA.Rows.Add(row)

            row = resultTA.NewRow
            row(0) = RESULT_OUTL.Rows(0).Item("lATY_NUM") + 0.0005
            row(1) = RESULT_OUTL.Rows(0).Item("LONX_NUM") - 0.0005
            resultTA.Rows.Add(row)
            Dim myPoly As List(Of PointLatLng)


            myPoly = Utilities.Create__ConvexHull(resultTA, isMultiple)

            SavePoly(myOUTLtacConvex, myPoly, isMultiple, RESULT_OUTL.Rows(0).Item("outl_name"), tacticID)

        End If


    End Sub

    ''' <summary>
    ''' Backslash-escapes text placed inside quoted SQL literals. Backslashes are doubled first, so
    ''' the escapes added for ' and " are not doubled again; e.g. it's a\b becomes it\'s a\\b.
    ''' Nothing is returned as Nothing.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return value
        End If
        Return value.Replace("\", "\\").Replace("'", "\'").Replace(Chr(34), "\" & Chr(34))
    End Function

    ''' <summary>
    ''' The new AREA_ID is one more than the current maximum, or 1 when AREAS is empty. If the
    ''' outlet already has an area, its first AREA_ID is reused instead. Batch runs overwrite it
    ''' silently, while single runs ask first and keep the old area on No. Overwriting updates the
    ''' name and levels and deletes the old coordinates and AREAS_OUTL links before the new points
    ''' are written.
    ''' </summary>
    Sub SavePoly(ByVal inputOutl_ID As String, ByVal poly As List(Of PointLatLng), ByVal isMultiple As Boolean, ByVal outl_name As String, ByVal tacticID As Integer)
        ' inputOutl_ID arrives as the string form of an integer; only an empty string stops here.
        If (inputOutl_ID.Length = 0) Then
            Exit Sub
        End If

        Dim result As DataTable
        result = BD.QueryView("Select max(AREA_ID) from AREAS")
        Dim AreaID As Integer
        AreaID = NZ(result.Rows(0).Item(0), 0)
        AreaID += 1
        ' luego verificas si ya esta definida el area si es asi, necesitas primero borrar todo para sobreescribirlo
        Dim response As Integer
        Dim Countrows As Integer
        ' Counts by OUTL_ID alone, so an area this outlet has under another tactic is also found
        ' and reassigned to tacticID.
        Countrows = BD.QueryView("Select count(*) from AREAS where OUTL_ID=" + inputOutl_ID).Rows(0).Item(0)
        If Countrows > 0 Then
            If isMultiple Then
                AreaID = BD.QueryView("Select AREA_ID from AREAS where OUTL_ID=" + inputOutl_ID).Rows(0).Item(0)
                ' Apostrophes in the outlet name become backticks before escaping; the insert
                ' below applies the same replacement.
                BD.QueryUpdate("update AREAS Set LEVEL2='" + SqlText(Client_Name1) + "',LEVEL1='Trade Areas',tactic_id=" + tacticID.ToString + " ,  Area_Name='" + inputOutl_ID + "/" & SqlText(outl_name.Replace("'", "`")) & "' where Area_ID=" + AreaID.ToString)
                BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID=" + AreaID.ToString)
                BD.QueryDelete("delete from AREAS_OUTL where Area_ID=" + AreaID.ToString)

            Else
                ' DefaultButton2 makes No the default answer, so pressing Enter keeps the existing
                ' area.
                response = MsgBox("This area asociate to this ID already exist, do you want to override this area? ", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, " Notification ")
                If response = MsgBoxResult.Yes Then
                    AreaID = BD.QueryView("select AREA_ID from AREAS where OUTL_ID=" + inputOutl_ID).Rows(0).Item(0)
                    BD.QueryUpdate("update AREAS Set LEVEL2='" + SqlText(Client_Name1) + "',LEVEL1='Trade Areas',tactic_id=" + tacticID.ToString + " ,  Area_Name='" + inputOutl_ID + "/" & SqlText(outl_name.Replace("'", "`")) & "' where Area_ID=" + AreaID.ToString)
                    BD.QueryDelete("delete from AREAS_COORDINATES where Area_ID=" + AreaID.ToString)
                    BD.QueryDelete("delete from AREAS_OUTL where Area_ID=" + AreaID.ToString)
                Else
                    ' Declining leaves AREAS, AREAS_COORDINATES and AREAS_OUTL unchanged and skips
                    ' the "Finished" message.
                    Exit Sub

                End If

            End If

        Else
            Dim myname As String

            myname = inputOutl_ID + "/" + outl_name.Replace("'", "`")
            ' New areas are marked Deletable = 1 and filed under LEVEL1 'Trade Areas', with the
            ' client name as LEVEL2.
            BD.QueryInsert("insert into AREAS(AREA_ID, OUTL_ID,Deletable, Area_Name,LEVEL1,LEVEL2, TACTIC_ID) values (" + AreaID.ToString + "," + inputOutl_ID + ",1,'" + SqlText(myname) + "','Trade Areas','" + SqlText(Client_Name1) + "'," + tacticID.ToString + ")")

        End If

        ' seqNum starts at 1 and follows the hull's point order; the Bounds query below
        ' reassembles the ring in this order.
        Dim seqNum As Integer = 1

        For Each item As PointLatLng In poly
            ' Invariant culture keeps a period as the decimal separator; a comma from the local
            ' culture would split each value into extra SQL values.
            BD.QueryInsert("insert into AREAS_COORDINATES(seqNum, lat,lon,Area_ID) values (" + seqNum.ToString + "," + item.Lat.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + item.Lng.ToString(System.Globalization.CultureInfo.InvariantCulture) + "," + AreaID.ToString + ")")

            seqNum += 1
        Next
        Dim queryAREA As String

        ' Rebuilds AREAS.Bounds as WKT "POLYGON((lat lon,...))" from the stored points ordered by
        ' seqNum, with latitude first in each pair. group_concat_max_len is raised so GROUP_CONCAT
        ' does not truncate a large hull's coordinate list. The statements share @ID, so they must
        ' run together in one batch.
        queryAREA = "SET group_concat_max_len=4294967295; " +
            " SET @ID=" + AreaID.ToString + "; " +
            "Update AREAS " +
            " Set Bounds=(" +
            " Select  " +
            " ST_PolygonFromText(concat('POLYGON((', GROUP_CONCAT(Lat , ' ' , Lon ORDER BY seqNum) ,'))' )" +
            " )" +
            "  From(AREAS_COORDINATES) " +
            " Where(AREA_ID = @ID) " +
            " Group by  AREAS_COORDINATES.AREA_ID" +
            ") " +
            " where AREA_ID=@ID;"

        BD.ExecuteQuerytAlter(queryAREA)

        ' Batch runs skip the message so it does not appear once per tactic.
        If Not isMultiple Then
            MsgBox("Finished")
        End If

    End Sub

    ''' <summary>
    ''' Batch trade-area creation for tactics chosen in the tree. After a positive numeric
    ''' percentage is entered, the shared messageError, countSelectedTactics and
    ''' gTacticCheckNodeWhere fields are reset, and the where fragment is opened with " (".
    ''' GetSelectedNodesTactic then walks the children of each root node, and
    ''' RunManyTradeAreaDefinition receives the percentage.
    ''' </summary>
    Private Sub TradeAreaDefinitionSelectedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TradeAreaDefinitionSelectedToolStripMenuItem.Click
        Try


            messageError = ""
            Dim myPercent As String = InputBox("Select the percent %")
            If IsNumeric(myPercent) = False Then
                MsgBox("please fill with a number")

                Exit Sub
            End If

            ' Compares the input string with 0 through implicit numeric conversion; zero or
            ' negative values end silently.
            If myPercent <= 0 Then
                Exit Sub
            End If

            countSelectedTactics = 0

            gTacticCheckNodeWhere = " ("
            For Each _Node As Syncfusion.Windows.Forms.Tools.MultiColumnTreeView.TreeNodeAdv In MultiColumnTreeView1.Nodes
                GetSelectedNodesTactic(_Node.Nodes)
            Next

            ' CSng passes a Single, so fractional input such as "75.5" stays 75.5 at this call.
            RunManyTradeAreaDefinition(CSng(myPercent))
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub NewQuadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewQuadToolStripMenuItem.Click
        Try

            Dim newFormQuad = New Frm_Smart_Quad


            ' Clears the shared AREA_ID field before it is passed to Quadini.
            AREA_ID = 0
            With newFormQuad

                ' The initialisation calls run before Show, giving the form the shared map and the
                ' active tactic ID.
                .Quadini(2, AREA_ID, 0)
                .iniMap(_myBCGmap)
                .iniTACTIC(Local_Active_TACTIC_ID)

                .Show()
            End With



        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub QuadToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuadToolStripMenuItem.Click
        Try
            Dim Frm As New frmQuadAllBrands
            With Frm
                ' The form receives the shared map and the active tactic before it is shown.
                .ini_(_myBCGmap, Local_Active_TACTIC_ID)
                .Show()
            End With


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub SetAsDefaultViewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SetAsDefaultViewToolStripMenuItem.Click

        ' No WHERE clause, so every SETTINGS row takes the active tactic as MAIN_TACTIC_ID.
        BD.QueryUpdate("update SETTINGS set MAIN_TACTIC_ID=" + Local_Active_TACTIC_ID.ToString)
    End Sub

    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles TS_NEW_TAC_SYNC_REPORT.Click
        ' Same selection checks as the trade-area button, except that Level 1 and Level 4 nodes
        ' are both accepted. The Tag is handed to the report as its tactic ID.
        If MultiColumnTreeView1.SelectedNode Is Nothing OrElse MultiColumnTreeView1.SelectedNode.Tag Is Nothing OrElse (MultiColumnTreeView1.SelectedNode.Tag).ToString.Length = 0 Then
            MsgBox("Must select a tactic node")
            Exit Sub
        End If
        If MultiColumnTreeView1.SelectedNode.Level = 1 Or MultiColumnTreeView1.SelectedNode.Level = 4 Then

        Else
            MsgBox("Must select a tactic node")
            Exit Sub

        End If

        Try
            Dim frmRep = New frm_TacticReportSyncNew
            With frmRep
                ._TACTIC_ID = MultiColumnTreeView1.SelectedNode.Tag
                ._ImageList = _imagelist
                ._MyMap = _myBCGmap
                .Show()
            End With
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub BenchmarkGraphToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Try
            ' A Local_Estacion of zero is treated as no outlet node selected; the graph form
            ' receives it together with the active tactic.
            If Local_Estacion = 0 Then
                MsgBox("You need to select a OUTL node firts")
                Exit Sub
            End If

            Dim frmGraphTR = New frmGraphTacticResults
            frmGraphTR.ini_(Local_Estacion, Local_Active_TACTIC_ID)
            frmGraphTR.Show()


        Catch ex As Exception
            MsgBox(ex.Message)

        End Try

    End Sub


    Private Sub ChangeRoutingMethodToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeRoutingMethodToolStripMenuItem.Click

        Dim frm = New frmRouteMethod
        ' ShowDialog blocks until the dialog closes; an empty _Result is treated as a cancel and
        ' nothing is written.
        frm.ShowDialog()
        If frm._Result = "" Then
            Exit Sub
        End If
        Try
            Dim QUERY As String

            ' The method text is escaped by SqlText and wrapped in double quotes as a string
            ' literal; only the active tactic's row changes.
            QUERY = "Update TACTIC SET ROUTING_METHOD=" + Chr(34) + SqlText(frm._Result) + Chr(34) + " WHERE TACTIC_ID=" + Local_Active_TACTIC_ID.ToString + ";"
            BD.QueryUpdate(QUERY)
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    Private Sub ChangeTacticVolumeLimitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeTacticVolumeLimitToolStripMenuItem.Click
        ' The third argument pre-fills 100. Only IsNumeric is checked, so decimal text passes too,
        ' and the value is written as entered, inside double quotes, to the active tactic.
        Dim Tactic_Limit As String = InputBox("Enter new tactic volume limit", "Outlets/Stores affected by volumes below this THRESHOLD will not showN on the tactic report.", "100")

        If Not IsNumeric(Tactic_Limit) Then
            MsgBox("Limit should an integer. Change was not performed...")
            Exit Sub
        End If

        Try
            Dim QUERY As String

            QUERY = "Update TACTIC SET VOLUME_LIMIT=" + Chr(34) + Tactic_Limit + Chr(34) + " WHERE TACTIC_ID=" + Local_Active_TACTIC_ID.ToString + ";"
            BD.QueryUpdate(QUERY)

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub MigrateSelectedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MigrateSelectedToolStripMenuItem.Click
        Dim frm = New frmMigrate
        frm.ShowDialog()
        ' Runs after the modal dialog closes and rebuilds the tree with the "TACTIC_DATE"
        ' argument, whether or not the dialog changed anything.
        Load_TREE("TACTIC_DATE")
    End Sub
    Private Sub TS_BTN_NP_CLASS_Click(sender As System.Object, e As System.EventArgs) Handles TS_BTN_NP_CLASS.Click
        Dim frm = New NP_Classification
        ' Opens the form modelessly; no result is read back.
        frm.Show()

    End Sub

End Class
