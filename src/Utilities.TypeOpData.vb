' Rebuilds two summary tables, TYPE_OP_DATA and N_OUTLETS_TYPE_OP, for product 1 from VVSR_TAC
' rows joined to OUTL, where CALC_VOL is above zero and TACTIC_ID is 0. Results are split by the
' outlet's Type_Of_Operation (1 to 4) plus a whole-brand total. A first query counts outlets per
' brand and type and yields outlet counts and outlet shares. A loop over nine metric expressions
' then stores per-type averages, and its volume pass also adds market share and market
' effectiveness rows.
Partial Public Module Utilities

#Region "Tables population"

    Public Sub Create_ByTypeOP_Data()
        Dim QV As String
        Dim Sql(20) As String
        Dim Data(20) As String
        Dim Val As Integer, Prod As Integer, i As Integer
        Dim OpField As String = "Type_Of_Operation"
        ' Both tables are created only if missing, so an existing table keeps its old columns. In
        ' TYPE_OP_DATA the type columns carry names, while N_OUTLETS_TYPE_OP names them by the
        ' type numbers 1 to 4.
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS TYPE_OP_DATA (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  COCO DOUBLE, CODO DOUBLE, DODO DOUBLE, OTHER DOUBLE, `BRAND TOTAL` DOUBLE)")
        BD.QueryInsert("CREATE TABLE IF NOT EXISTS N_OUTLETS_TYPE_OP (BRAND Char(40), DATA Char(40),  PRODUCT Integer,  `1` DOUBLE, `2` DOUBLE, `3` DOUBLE, `4` DOUBLE, `BRAND TOTAL` DOUBLE)")

        ' Labels are indexed to match the Sql expressions below, so Data(i) names the metric that
        ' Sql(i) computes in the metric loop.
        Data(0) = "Outlet Share"
        Data(1) = "Market Share"
        Data(2) = "Market Effectiveness"
        Data(3) = "Total Market Volume"
        Data(4) = "V1_vol"
        Data(5) = "V2_Vol"
        Data(6) = "Location Effectiveness"
        Data(7) = "Fac_SCR"
        Data(8) = "Brand Contribution"
        Data(9) = "merch_scr"
        Data(10) = "price_scr"
        Data(11) = "Operational Effectiveness"


        Cursor.Current = Cursors.WaitCursor

        ' Both tables are emptied before any insert, so each run fully replaces earlier results
        ' rather than adding to them.
        BD.QueryUpdate("DELETE FROM TYPE_OP_DATA;")
        BD.QueryUpdate("DELETE FROM N_OUTLETS_TYPE_OP;")

        ' With Prod fixed at 1, the outer loop runs once, and every query filters on Ref_Prod = 1.
        Prod = 1
        Sql(3) = "VVSR_TAC.CALC_VOL"
        Sql(4) = "VVSR_TAC.CALC_VOL"
        Sql(5) = "VVSR_TAC.LOC_VOL"
        Sql(6) = "VVSR_TAC.CALC_VOL/VVSR_TAC.LOC_VOL"
        Sql(7) = "VVSR_TAC.Fac_SCR"
        ' Both volumes are cast to signed integers so the difference can go negative when FL_VOL
        ' exceeds BRD_VOL.
        Sql(8) = "(convert(VVSR_TAC.BRD_VOL , signed) - convert(VVSR_TAC.FL_VOL, signed))"
        Sql(9) = "VVSR_TAC.Merch_scr"
        Sql(10) = "VVSR_TAC.Price_scr"
        Sql(11) = "VVSR_TAC.CALC_VOL/VVSR_TAC.BRD_VOL"
        For Val = 1 To Prod
            Sql(0) = "100*Count(VVSR.CALC_VOL)/((select count(CALC_VOL) from VVSR where CALC_VOL>0 and Ref_Prod= " & Val & "))"
            Sql(1) = "100*Sum(VVSR.CALC_VOL)/((select sum(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & Val & "))"
            Sql(2) = "Avg(VVSR.CALC_VOL)/((select Avg(CALC_VOL) from VVSR where CALC_VOL>1 and Ref_Prod= " & Val & "))"
            
            Sql(0) = "If(CALC_VOL>0,1,0)"
            Dim dt As New DataTable
            Dim dr As DataRow
            QV = "select  BR_NAME, Ref_Prod ,  Sum(a1) as '1', SUM(a2) as '2', SUM(a3) as '3', SUM(a4) as '4', SUM(`The Value`) as 'T' " &
                    "from (SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, if(CALC_VOL>0,1,0) AS `The Value`, " &
                    "IF(OUTL.Type_Of_Operation IN (1),if(CALC_VOL>0,1,0),Null) AS 'a1', " &
                    " IF(OUTL.TYPE_OF_OPERATION IN (2),if(CALC_VOL>0,1,0),Null) AS 'a2', " &
                    " IF(OUTL.Type_Of_Operation IN (3),if(CALC_VOL>0,1,0),Null) AS 'a3', " &
                    " IF(OUTL.TYPE_OF_OPERATION IN (4),if(CALC_VOL>0,1,0),Null) AS 'a4' " &
                    " FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " &
                    " Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & Val & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2 " &
                    " GROUP BY BR_NAME, Ref_Prod " &
                    " ORDER BY BR_NAME, Ref_Prod;"
            ' The inner query gives each outlet a 1 in its own type's column and NULL in the rest,
            ' and SUM skips NULLs, so columns 1 to 4 count outlets per type. Because the WHERE
            ' clause already requires CALC_VOL > 0, T counts every outlet of the brand, including
            ' types outside 1 to 4.
            dt = BD.queryDataTable(QV)
            ' For Outlets Calculation
            If dt.Rows.Count > 0 Then
                For k = 0 To dt.Rows.Count - 1
                    dr = dt.Rows(k)
                    ' Backslashes and single quotes in the brand name are doubled so the name
                    ' stays a valid SQL string literal. Brand Total is left unset in this table.
                    QV = " INSERT INTO N_OUTLETS_TYPE_OP (Brand, Data, Product, `1`,`2`,`3`,`4`) VALUES ('" & _
                         dr(0).ToString().Replace("\", "\\").Replace("'", "''") & "', 'Number of Outlets', " & Val & " , " & NZ(dr(2), 0) & ", " & NZ(dr(3), 0) & _
                          ", " & NZ(dr(4), 0) & ", " & NZ(dr(5), 0) & ") "
                    BD.QueryUpdate(QV)

                    ' The count covers all brands for the product, not just this brand. For
                    ' example, 30 type-1 outlets against 200 product outlets store 0.15, a
                    ' fraction rather than a percentage.
                    Dim tot_vol As Integer = BD.QueryView("Select Count(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & Val & " And TACTIC_ID=0").Rows(0)(0)
                    If tot_vol > 0 Then
                        ' The column list maps type 1 to CODO, 2 to COCO, 3 to DODO, 4 to OTHER
                        ' and the brand total to Brand Total, which differs from the declared
                        ' column order.
                        QV = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " & _
                                " VALUES ('" & dr(0).ToString().Replace("\", "\\").Replace("'", "''") & "', 'Outlet Share', " & Val & " , " & _
                                InvariantText(NZ(dr(2), 0) / tot_vol) & ", " & InvariantText(NZ(dr(3), 0) / tot_vol) & ", " & InvariantText(NZ(dr(4), 0) / tot_vol) & ", " & _
                                InvariantText(NZ(dr(5), 0) / tot_vol) & ", " & InvariantText(NZ(dr(6), 0) / tot_vol) & ") ;"
                        BD.QueryUpdate(QV)
                    End If
                Next
            End If

            ' Each pass stores one metric, Data(i), for every brand. Passes 3 and 4 use the same
            ' volume expression under different labels.
            For i = 3 To 11


                dt.Rows.Clear()
                dt.Columns.Clear()


                ' AVG keeps the fractional part of each per-type average.
                QV = "Select  BR_NAME, Ref_Prod ,  AVG(a1) as '1', AVG(a2) as '2', AVG(a3) as '3', AVG(a4) as '4', AVG(`The Value`) as 'T', " &
                 " SUM(a1) as 's1', SUM(a2) as 's2', SUM(a3) as 's3', SUM(a4) as 's4', SUM(`The Value`) as 'ST' " &
                 " from (  SELECT VVSR_TAC.BR_NAME, VVSR_TAC.Ref_Prod, " & Sql(i) & " AS `The Value`, " &
                 "     IF(OUTL.Type_Of_Operation IN (1)," & Sql(i) & ",Null) AS 'a1', " &
                 "     IF(OUTL.TYPE_OF_OPERATION IN (2)," & Sql(i) & ",Null) AS 'a2', " &
                 "     IF(OUTL.Type_Of_Operation IN (3)," & Sql(i) & ",Null) AS 'a3', " &
                 "     IF(OUTL.TYPE_OF_OPERATION IN (4)," & Sql(i) & ",Null) AS 'a4' " &
                 "    FROM VVSR_TAC INNER JOIN OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID  " &
                                               "                Where(VVSR_TAC.CALC_VOL > 0 And VVSR_TAC.Ref_Prod = " & Val & " And VVSR_TAC.TACTIC_ID = 0) ) as tab2  " &
                 " GROUP BY BR_NAME, Ref_Prod  " &
                 " ORDER BY BR_NAME, Ref_Prod;"
                ' The result columns are 0 brand, 1 product, 2 to 5 per-type averages, 6 overall
                ' average, 7 to 10 per-type sums and 11 overall sum. A brand with no outlets of a
                ' given type gets NULL in that type's columns.
                dt = BD.queryDataTable(QV)
                If dt.Rows.Count > 0 Then
                    For k = 0 To dt.Rows.Count - 1
                        dr = dt.Rows(k)
                        QV = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " & _
                                " VALUES ('" & dr(0).ToString().Replace("\", "\\").Replace("'", "''") & "', '" & Data(i) & "', " & Val & " , " & _
                                InvariantText(NZ(dr(2), 0)) & ", " & InvariantText(NZ(dr(3), 0)) & ", " & InvariantText(NZ(dr(4), 0)) & ", " & _
                                InvariantText(NZ(dr(5), 0)) & ", " & InvariantText(NZ(dr(6), 0)) & ") ;"
                        BD.QueryUpdate(QV)
                        ' Only the volume pass (i = 3) also derives Market Share, from the per-type
                        ' volume sums, and Market Effectiveness, from the per-type average volumes. Effectiveness
                        ' divides by the overall mean, so a type average of 150 against a mean of
                        ' 100 gives 1.5.
                        If i = 3 Then
                            ' This query runs only while a brand row exists, so at least one
                            ' matching row is present and the sum is not NULL. A type-1 volume sum
                            ' of 500 against a product total of 10000 stores 0.05.
                            Dim tot_vol As Double = BD.QueryView("Select Sum(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & Val & " And TACTIC_ID=0").Rows(0)(0)
                            QV = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " & _
                                   " VALUES ('" & dr(0).ToString().Replace("\", "\\").Replace("'", "''") & "', 'Market Share', " & Val & " , " & _
                                   InvariantText(NZ(dr(7), 0) / tot_vol) & ", " & InvariantText(NZ(dr(8), 0) / tot_vol) & ", " & InvariantText(NZ(dr(9), 0) / tot_vol) & ", " & _
                                   InvariantText(NZ(dr(10), 0) / tot_vol) & ", " & InvariantText(NZ(dr(11), 0) / tot_vol) & ") ;"
                            BD.QueryUpdate(QV)

                            ' Assigning the mean to an Integer converts it to a whole number
                            ' before dividing, so a mean of 99.6 becomes 100 and 150/100 gives
                            ' 1.5.
                            Dim avg_vol As Integer = BD.QueryView("Select Avg(Calc_VOL) From VVSR_TAC Where CALC_VOL>0 And Ref_Prod=" & Val & " And TACTIC_ID=0").Rows(0)(0)
                            QV = " INSERT INTO TYPE_OP_DATA (Brand, Data, Product, CODO,COCO, DODO, OTHER, `Brand Total`) " & _
                                   " VALUES ('" & dr(0).ToString().Replace("\", "\\").Replace("'", "''") & "', 'Market Effectiveness', " & Val & " , " & _
                                   InvariantText(NZ(dr(2), 0) / avg_vol) & ", " & InvariantText(NZ(dr(3), 0) / avg_vol) & ", " & InvariantText(NZ(dr(4), 0) / avg_vol) & ", " & _
                                   InvariantText(NZ(dr(5), 0) / avg_vol) & ", " & InvariantText(NZ(dr(6), 0) / avg_vol) & ") ;"
                            BD.QueryUpdate(QV)
                        End If
                    Next
                End If

            Next

        Next

        ' The wait cursor set earlier is only restored after this modal message closes.
        MsgBox("All Tables have been populated successfully. Thanks for your patience")
        Cursor.Current = Cursors.Default
    End Sub

#End Region


End Module
