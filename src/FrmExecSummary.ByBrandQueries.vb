' Builds the SQL text for one by-brand ranking of a product on the executive summary, with the
' variant picked by var_code. It first runs one aggregate query that stores the product's averages
' under the active tactic in the local array X. It then fills a single template, 0 through 12, and
' some templates embed those averages as literal market-average values or in column headers.
' Templates 0 to 2 add an "Other"/"Otros" row for brands at or below the minimum outlet count, and
' otherwise keep only the top N_brands. It reads form state (Min_N_OUTL, Vol_TO_USE,
' Active_TACTIC_ID, Language, N_brands) and overwrites the shared Min_Outlets_Per_Brand and
' Sql_Strg.
Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm
#Region "Declaration"
    Public Function ByBrandQueryGenerator(ByVal prod_code As Integer, ByVal var_code As Integer)
        ' Has indices 0 to 20 but only vals(var_code) is filled, so codes 13 to 20 return Nothing
        ' and codes outside 0 to 20 raise an index error at the return.
        Dim vals(20)
        Dim i
        ' Doubles, so they stay 0 when the product has no rows under the active tactic.
        Dim X(10) As Double
        Dim DT As New DataTable
        ' Val reads only the leading number, so empty or non-numeric text gives 0, and every ">
        ' Min_Outlets_Per_Brand" filter then keeps any brand with one or more outlets.
        Min_Outlets_Per_Brand = Val(Min_N_OUTL.Text)
        ' Column order fixes the meaning of X: X(0) average volume, X(1) loc_VOL, X(2) facility,
        ' X(3) BA, X(4) merch, X(5) price and X(6) site count. The templates below read X(0),
        ' X(1), X(2), X(4) and X(5).
        Sql_Strg = "SELECT Avg(" & Vol_TO_USE & "),Avg(loc_VOL),Avg(FAC_SCR) As Fac_Scr, Avg(BA_SCR) As  BA_Scr, Avg(MERCH_SCR) As Merch_Scr, Avg(Price_SCR) As Price_Scr, Count(*) as N_SITES FROM VVSR_TAC WHERE " & Vol_TO_USE & ">0  And TACTIC_ID=" & Active_TACTIC_ID & "  And Ref_Prod =" & prod_code & " GROUP BY Ref_Prod ;"
        Dim DR As DataRow
        DT = BD.queryDataTable(Sql_Strg)
        ' Filtering on one Ref_Prod and grouping by it gives at most one row, so an empty result
        ' leaves every X at 0.
        If DT.Rows.Count > 0 Then
            DR = DT.Rows(0)
            For i = 0 To 6
                ' Adding 0.5 before Int rounds half up for positive averages: 1234.5 becomes 1235
                ' and 1234.4 becomes 1234.
                X(i) = Int(DR.Item(i) + 0.5)
            Next
        End If
        DT.Dispose()
        Select Case var_code
            Case 0
                vals(0) = "SELECT  `BR_NAME` AS Brand, format(`OS`, 1) AS `Participación EDS`, 0 AS `Market`, `N_Sites` AS Outlets FROM Brand  WHERE `AVG_VOL` > 0 And Ref_Prod=" & prod_code & " and `N_Sites`>" & Min_Outlets_Per_Brand
                ' Adds up the sites of low-outlet brands that have volume. For example, with a
                ' minimum of 5 and brands of 3 and 2 sites, the sum is 5, so the union branch
                ' runs.
                If NZ(BD.QueryView("Select Sum(`N_Sites`) FROM(Brand) WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & ";").Rows(0).Item(0), 0) > 0 Then
                    ' Both selects have four columns, so the UNION lines up and the result takes
                    ' the first select's headers. Ordering by column 4 (Outlets) with no LIMIT
                    ' returns every qualifying brand plus the Other row.
                    vals(0) = vals(0).ToString & " Union  SELECT  """ & IIf(Language = "Spanish", "Otros", "Other") & """ As X, " & " Sum(`OS`) AS `Participación EDS`," & " 0 AS `Mkt Avg` , " & " SUM(`N_Sites`) AS `Outlets` " & " FROM Brand WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & " Order By 4 Desc"
                Else
                    ' With no low-outlet brands, rows are sorted by outlet share and trimmed to
                    ' N_brands.
                    vals(0) = vals(0).ToString & " Order By `OS` Desc Limit 0," & N_brands & ";"
                End If
            Case 1
                ' Same pattern as case 0, but uses market share MS and adds a fifth column of
                ' total volume with thousands separators, so the union row below also needs five
                ' columns.
                vals(1) = "SELECT `BR_NAME` AS Brand, format(`MS`, 1) AS `Participación Mercado`, 0 AS `Market`, `N_Sites` AS Outlets, format(Total_Vol,'###,###') as `Total Vol` From Brand WHERE (`AVG_VOL` > 0) And (REF_PROD=" & prod_code & ") And (`N_Sites`>" & Min_Outlets_Per_Brand & ") "
                If NZ(BD.QueryView("Select Sum(`N_Sites`) FROM(Brand) WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & ";").Rows(0).Item(0), 0) > 0 Then
                    vals(1) = vals(1).ToString & " Union  SELECT  """ & IIf(Language = "Spanish", "Otros", "Other") & """ As X, " & " Sum(`MS`) AS `Participación Mercado`," & " 0 AS `Mkt Avg` , " & " SUM(`N_Sites`) AS `Outlets` , format(Sum(`Total_Vol`),'###,###') as `Total Vol`" & " FROM Brand WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  and `N_Sites`<=" & Min_Outlets_Per_Brand & " Order By 4 Desc"
                Else
                    vals(1) = vals(1).ToString & " Order By `MS` Desc Limit 0," & N_brands & ";"
                End If

            Case 2
                ' Aggregates raw VVSR_TAC rows per brand rather than the Brand table, and writes
                ' X(0) as a literal. For example, X(0)=1235 gives "1235 As `Mkt Avg`" on every
                ' row.
                vals(2) = "SELECT  `BR_NAME` AS Brand, format(Sum(" & Vol_TO_USE & "),0) AS `Total_Vol`, " & X(0) & "  As `Mkt Avg`," & " Count(*)  As `Outlets`" & " FROM VVSR_TAC WHERE  " & Vol_TO_USE & " >0  And Ref_Prod= " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME " & " Having Count(*)>" & Min_Outlets_Per_Brand & "  "
                If NZ(BD.QueryView("Select Sum(`N_Sites`) FROM(Brand) WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  And `N_Sites`<=" & Min_Outlets_Per_Brand & ";").Rows(0).Item(0), 0) > 0 Then
                    ' The Other row gets its Mkt Avg from a subquery instead of X(0). The ORDER BY
                    ' strips commas from the formatted Total_Vol and casts it, so "12,500" sorts
                    ' as 12500 and not as text.
                    vals(2) = vals(2).ToString & " Union  Select  """ & IIf(Language = "Spanish", "Otros", "Other") & """ As X, " & " format(Sum(`Total_Vol`),0) As `TOTAL VOL`," & " Round( ((Select Avg(" & Vol_TO_USE & ") As AvgCalc_VOL FROM VVSR_TAC WHERE CALC_VOL>0 And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY Ref_Prod HAVING (Ref_Prod)=" & prod_code & ")) ,0) As `Mkt Avg` , " & " SUM(`N_Sites`) As `Outlets` " & " FROM Brand WHERE  `Total_Vol` >0 And Ref_Prod= " & prod_code & "  And `N_Sites`<=" & Min_Outlets_Per_Brand & " Order By cast(replace(`Total_Vol`, ',', '') as unsigned) Desc"
                Else
                    vals(2) = vals(2).ToString & " Order By  Sum(CALC_VOL) Desc Limit 0," & N_brands & ";"
                End If
            Case 3
                ' Divides each brand's rounded average by X(0). For example, 1500/1235 gives about
                ' 1.215. The market column is the fixed text "1", because Format(1,"###,###")
                ' yields "1".
                vals(3) = "Select BR_NAME, Round(Avg(" & Vol_TO_USE & "),0)/" & X(0) & " As `Market Effectiveness`, '" & Format(1, "###,###") & "' As `Market Average - " & Format(1, "###,###") & "`, Count(" & Vol_TO_USE & ") As `# Outlets` " & " FROM VVSR_TAC WHERE (" & Vol_TO_USE & ">0 And  Ref_Prod=" & prod_code & " )  And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME " & " HAVING (Count(CALC_VOL)>" & Min_Outlets_Per_Brand & ")" & " Order By Avg(CALC_VOL) Desc Limit 0," & N_brands & ";"
            Case 4
                ' The market average is placed both as a quoted value and inside the column
                ' header, so the header text changes with each product.
                vals(4) = "Select BR_NAME, Round(Avg(" & Vol_TO_USE & "),0) As `Calculated Vol`, '" & Format(X(0), "###,###") & "' As `Market Average - " & Format(X(0), "###,###") & "`, Count(" & Vol_TO_USE & ") As `# Outlets` " & " FROM VVSR_TAC WHERE (" & Vol_TO_USE & ">0 And  Ref_Prod=" & prod_code & " )  And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME " & " HAVING (Count(CALC_VOL)>" & Min_Outlets_Per_Brand & ") Order By Avg(CALC_VOL) Desc Limit 0," & N_brands & ";"
            Case 5
                ' The market value comes from a per-product subquery on loc_VOL, while the header
                ' shows X(1) from the earlier query.
                vals(5) = "Select `BR_NAME`, Format(Avg(loc_VOL),'###,###') AS `Location Vol`," & " " & " Round(((SELECT Avg(loc_VOL) AS AvgCalc_VOL " & " FROM VVSR_TAC" & " WHERE loc_VOL>0 And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY Ref_Prod HAVING (((Ref_Prod)=" & prod_code & ")))),0) AS `Market Average- " & Format(X(1), "###,###") & "`" & ", Count(" & Vol_TO_USE & ") As `# Outlets` " & " FROM VVSR_TAC WHERE (((loc_VOL)>0) And ((Ref_Prod)=" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " )) GROUP BY BR_NAME " & " HAVING (Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & ") Order By Avg(loc_VOL) Desc Limit 0," & N_brands & ";"
            Case 6
                ' Ordering by the unformatted ratio keeps the sort numeric, since the displayed
                ' column is formatted text. The reference value is fixed at 1.
                vals(6) = "Select `BR_NAME`, format(Avg(" & Vol_TO_USE & ")/Avg(loc_VOL), 2) As 'Location Effectiveness', 1 As `Market Average`," & " Count(CALC_VOL) As `Outlets` " & " FROM VVSR_TAC" & " WHERE ((loc_VOL>0) And ((Ref_Prod)=" & prod_code & " ))  And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME " & " HAVING (Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & ") ORDER BY Avg(" & Vol_TO_USE & ")/Avg(loc_VOL) DESC Limit 0," & N_brands & ";"
            Case 7
                ' HAVING Avg(FAC_SCR)>0 drops brands with no facility score. X(2) appears only in
                ' the header.
                vals(7) = "Select BR_NAME, format(Avg(FAC_SCR), '###,###') AS Facility," & " Round((SELECT Avg(FAC_SCR) AS `AvgFac`" & " FROM VVSR_TAC" & " where CALC_VOL>0 and Ref_Prod = " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "),0) AS `Mkt Avg - " & Format(X(2), "###,###") & "`" & ",  Count(" & Vol_TO_USE & ") As `# Outlets` " & " FROM VVSR_TAC" & " where " & Vol_TO_USE & " > 0 and Ref_Prod = " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME " & " HAVING Avg(FAC_SCR)>0 And Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & " Order by Avg(FAC_SCR)Desc Limit 0," & N_brands & ";"
            Case 8
                ' Contribution is the average of BRD_VOL minus FL_VOL, and the market column comes
                ' only from the subquery, with no X value.
                vals(8) = "SELECT  BR_NAME, format(Avg(`BRD_VOL`-`FL_VOL`), '###,###') AS `Contribución Marca`," & " Round((SELECT Avg(`BRD_VOL`-`FL_VOL`) AS `AvgBA`" & " FROM VVSR_TAC" & " where CALC_VOL>0 and Ref_Prod = " & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " ),0) AS `Mkt Avg`, " & " Count(CALC_VOL) As `# Outlets` FROM VVSR_TAC" & " where CALC_VOL > 0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME" & " HAVING  Count(CALC_VOL)>" & Min_Outlets_Per_Brand & " Order by Avg(`BRD_VOL`-`FL_VOL`)Desc Limit 0," & N_brands & ";"
            Case 9
                ' Same shape as case 7 for the merch score, with X(4) in the header.
                vals(9) = "SELECT BR_NAME, format(Avg(MERCH_SCR), '###,###') AS `Práct Comerciales`," & " Round((SELECT Avg(MERCH_SCR) AS `AvgMerch `" & " FROM VVSR_TAC" & " where CALC_VOL>0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "),0) AS `Mkt Avg - " & Format(X(4), "###,###") & "`," & " Count(CALC_VOL) As `# Outlets` FROM VVSR_TAC" & " where CALC_VOL > 0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME " & " HAVING Avg(MERCH_SCR)>0 And Count(CALC_VOL)>" & Min_Outlets_Per_Brand & " Order by Avg(MERCH_SCR)Desc Limit 0," & N_brands & ";"
            Case 10
                ' Same shape for the price score with X(5), but the row filter uses Vol_TO_USE
                ' while the count and subquery use CALC_VOL.
                vals(10) = "SELECT BR_NAME, format(Avg(Price_SCR), '###,###') AS `Price Score`," & " Round((SELECT Avg(Price_SCR) AS `AvgPrice`" & " FROM VVSR_TAC" & " where CALC_VOL>0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & "),0) AS `Mkt Avg " & Format(X(5), "###,###") & "`," & " Count(CALC_VOL) As `# Outlets` FROM VVSR_TAC" & " where " & Vol_TO_USE & " > 0 and Ref_Prod =" & prod_code & " And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME" & " HAVING Avg(Price_SCR)>0 And Count(CALC_VOL)>" & Min_Outlets_Per_Brand & " Order by Avg(Price_SCR)Desc Limit 0," & N_brands & ";"
            Case 11
                ' Operation effectiveness is average volume over average OPER_VOL, with the market
                ' reference fixed at 1 and the sort on the raw ratio.
                vals(11) = "Select  BR_NAME, Format(Avg(" & Vol_TO_USE & ") / Avg(OPER_VOL), 2) As `Operation Effectiveness`, 1 As `Market Average`, Count(CALC_VOL) As `Outlets` " & " FROM VVSR_TAC WHERE (((CALC_VOL)>0) And ((Ref_Prod)=" & prod_code & " )) And TACTIC_ID=" & Active_TACTIC_ID & " GROUP BY BR_NAME " & " HAVING (Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & ") ORDER BY Avg(" & Vol_TO_USE & ")/Avg(OPER_VOL) DESC Limit 0," & N_brands & ";"
            Case 12
                ' Breaks the volume down by component per brand, shows X(1) as the market value
                ' and in the header, and ranks brands by outlet count rather than by volume.
                vals(12) = "Select  BR_NAME, format(Avg(loc_VOL),'###,###') AS `LOC`, format(Avg(FL_VOL),'###,###')  AS `FAC/LOC`, format(Avg(BRD_VOL),0) AS `Brand`, format(Avg(PRICE_VOL),0) AS `Price`, format(Avg(OPER_VOL),0) AS `OPER`, " _
                    & " format(Avg(" & Vol_TO_USE & "),0) AS `CALC`, " & Format(X(1), 0) & " AS `Mkt Avg - " & Format(X(1), "###,###") _
                    & "` , count(loc_VOL)  FROM VVSR_TAC WHERE (((" & Vol_TO_USE & ") > 0) And ((Ref_Prod) = " & prod_code & ")) And TACTIC_ID = " & Active_TACTIC_ID & " GROUP BY BR_NAME" & _
                    " HAVING Count(" & Vol_TO_USE & ")>" & Min_Outlets_Per_Brand & " order by count(loc_VOL) desc" & " Limit 0," & N_brands & ";"
        End Select
        ' Assigning to the function name sets the return value: the one template built above.
        ByBrandQueryGenerator = vals(var_code)

    End Function

#End Region
End Class
