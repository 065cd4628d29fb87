' Shows, for one product and tactic, how each brand's outlets split into four quadrants by
' performance (the chosen volume column against its mean) and potential (LOC_VOL against its
' mean). A caller passes the map and the tactic to ini_ before the form is used. Load fills the
' product combo and the brand checklist, and Run_btn calls doIt. doIt builds one SQL summary per
' quadrant, binds each to its grid and writes both cut-offs to the text boxes. tb1 to tb4 keep
' those unfiltered results so refresh can filter them by the checked brands without querying
' again, and each quadrant button opens an outlet-level query with the same cut-offs in
' FrmQuadList.
Imports DRANENIX.BD
Imports DRANENIX.AccessFunctions
Imports DRANENIX.Utilities
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Drawing.Drawing2D
Imports System.Math
Public Class frmQuadAllBrands
    ''' <summary>
    ''' Map control received through ini_; this form never draws on it and only passes it on to each
    ''' FrmQuadList it opens.
    ''' </summary>
    Dim myBCGmap As GMap.NET.WindowsForms.GMapControl


    ''' <summary>
    ''' Tactic ID concatenated into every query; it stays 0 unless ini_ sets it, so ini_ has to run
    ''' before doIt or any quadrant button.
    ''' </summary>
    Private _Tactic_id As Integer
    ''' <summary>
    ''' tb1 to tb4 hold the last unfiltered result of Qu1 to Qu4, in that order. refresh filters
    ''' these stored copies rather than the grids' current sources, so unchecking a brand can bring
    ''' its rows back.
    ''' </summary>
    Dim tb1 As System.Data.DataTable
    Dim tb2 As System.Data.DataTable
    Dim tb3 As System.Data.DataTable
    Dim tb4 As System.Data.DataTable
    ' define all collumns to be filled
    Dim Vol_To_Use As String = If(Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE")
    Dim origWidth As Integer = 838
    Dim origHeight As Integer = 737
    ''' <summary>
    ''' Stores the map and tactic and recomputes the volume column from Tac_id, replacing the choice
    ''' made from the global at construction. Example: ini_(map, 0) selects CALC_VOL, and ini_(map,
    ''' 7) selects CALC_AFT_CIERRE.
    ''' </summary>
    Public Sub ini_(ByVal mymap As GMap.NET.WindowsForms.GMapControl, ByVal Tac_id As Integer)
        myBCGmap = mymap
        _Tactic_id = Tac_id
        Vol_To_Use = If(Tac_id = 0, "CALC_VOL", "CALC_AFT_CIERRE")

    End Sub
    ''' <summary>
    ''' Fills the product combo and the brand checklist only; no quadrant query runs here, so the
    ''' grids stay empty until doIt runs.
    ''' </summary>
    Private Sub frmQuadAllBrands_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call DORVANEX_background(Me, "")

        ' Only modeled products are listed. FirstEmpty is False, so no blank row goes first, and
        ' FillComboBoxProd may append the pooled ID 5 entry.
        Call FillComboBoxProd(Me.TS_cbo_Products.ComboBox, QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS where modeled=1;"), False, "")

        Me.Text = "DORVANEX: " & Market_Name & " / Quad Analysis By Brand"

        Me.CheckedListBox1.Items.Clear()
        ' The checklist is filled from the global Active_Product, not from the combo, and only
        ' here, so changing the product combo leaves the brand list as it was loaded. BR_NAME is
        ' selected twice, and only the BR_NAME column is read below.
        Dim tbBrands = QueryView("SELECT DISTINCT Brand.BR_NAME, Brand.BR_NAME FROM Brand where  Brand.REF_PROD = " & Active_Product & " order by Brand.BR_NAME;")
        Dim j As Integer
        For j = 0 To tbBrands.Rows.Count - 1
            Me.CheckedListBox1.Items.Add(tbBrands.Rows(j)("BR_NAME"))
        Next

    End Sub


    ''' <summary>
    ''' Runs all four quadrant queries for the selected product, binds each result to its grid and
    ''' fills the two cut-off text boxes. It then translates headers and sets number formats on
    ''' every grid. That last part runs even with no product selected, on whatever columns the grids
    ''' already have. Any exception from building, querying or parsing is shown in a message box and
    ''' ends the method, so grids bound before the failure keep their new data.
    ''' </summary>
    Public Sub doIt()
        Try
        ' Vol_To_Use follows the tactic given to ini_: CALC_VOL for tactic 0, otherwise
        ' CALC_AFT_CIERRE (a tactic's CALC_VOL is the base volume).
        If Vol_To_Use.Length = 0 Then
            ' Only reached if the field was emptied; this fallback reads the global
            ' Active_TACTIC_ID, not _Tactic_id.
            Vol_To_Use = If(Active_TACTIC_ID = 0, "CALC_VOL", "CALC_AFT_CIERRE")
        End If

        ' With no product selected nothing is queried, and execution goes straight to the grid
        ' formatting below.
        If Me.TS_cbo_Products.SelectedIndex <> -1 Then
            Dim iIndex As Integer
            Dim Brands As String = ""
            Dim j As Integer = 0
            ' Builds an OR list of the checked brands, each term ending in ' Or'. Backslashes and
            ' single quotes in names are doubled so each name stays inside its SQL string literal.
            For Each iIndex In Me.CheckedListBox1.CheckedIndices
                Brands = Brands & " VVSR_TAC.BR_NAME='" & Me.CheckedListBox1.Items(iIndex).ToString.Replace("\", "\\").Replace("'", "''") & "' Or"
                j += 1
            Next
            ' Cuts the final 'Or' and wraps the list: checking A and B gives "And (
            ' VVSR_TAC.BR_NAME='A' Or VVSR_TAC.BR_NAME='B' )". With nothing checked, Brands stays
            ' empty and no brand condition is added. Only the per-product queries paste it in; the
            ' pooled ID 5 queries do not use it.
            If Brands.Length > 0 Then
                Brands = Brands.Substring(0, Brands.Length - 2)
                Brands = "And (" & Brands & ")"
            End If
            tb1 = New DataTable
            tb2 = New DataTable
            tb3 = New DataTable
            tb4 = New DataTable
            ' CInt throws if SelectedValue is not numeric, for example while it is still a
            ' DataRowView; the outer Catch then reports it.
            Dim ID_Product As Integer = CInt(TS_cbo_Products.ComboBox.SelectedValue)
            Dim ch As String = ""

            ' Score averages are optional extra columns, built only for single products. ch starts
            ' as a lone comma so it can follow the % Vol column, and each later column adds its
            ' own comma only when something is already there (Length > 1). Checking FAC and PRICE
            ' gives ", Round(AVG(Fac_SCR),0) as FAC, Round(AVG(PRICE_SCR),0) as PRICE".
            If id_Product <> 5 Then
                ch = ","
                If TS_CKBX_OPER1.Checked Then ch += "Round(AVG(Oper_SCR),0) as OPS"
                If TS_CKBX_FAC1.Checked Then
                    If ch.Length > 1 Then ch += ","
                    ch += " Round(AVG(Fac_SCR),0) as FAC"
                End If
                If TS_CKBX_MERCH1.Checked Then
                    If ch.Length > 1 Then ch += ","
                    ch += " Round(AVG( MERCH_SCR),0) as `MERCH`"
                End If
                If TS_CKBX_Price1.Checked Then
                    If ch.Length > 1 Then ch += ","
                    ch += " Round(AVG(PRICE_SCR),0) as PRICE"
                End If
                ' With no score checked only the comma remains, which would leave a dangling comma
                ' in the SELECT list, so it is cleared.
                If ch.Length = 1 Then ch = ""
            End If

            Dim s As String = ""
            Dim t As String = ""
            Dim Qu1, Qu2, Qu3, Qu4 As String
            ' The pooled branch compares outlet-and-brand sums over products 1 and 2 against
            ' outlet-level averages, instead of comparing single rows against row averages.
            If id_Product = 5 Then
                ' Performance cut-off for the pooled products 1 and 2. It is the average of each
                ' outlet's summed Vol_To_Use, counting only rows above zero. Outlet totals
                ' 100, 300 and 200 give a cut-off of 200.
                s = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
                ' Potential cut-off, built the same way from LOC_VOL. s and t are subquery texts,
                ' not numbers, and are pasted into every comparison below, so the database
                ' evaluates them inside each statement. Round with no digits makes both cut-offs
                ' whole numbers.
                t = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"

                Dim st1 As String = "(SELECT Count(*)" & _
                          " FROM (select OUTL_ID,BR_NAME, sum(VVSR." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                          " where   TACTIC_ID=" & _Tactic_id & " AND (REF_PROD=1 or REF_PROD=2) and " & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1 " & _
                          " where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & ">" & s & " AND tab1.LOC_VOL<" & t & ")"
                ' st2 starts with '/', so st1 & st2 forms a division: the quadrant count over the
                ' number of distinct outlet-and-brand pairs of that brand with positive volume.
                ' Example: 12 of 48 pairs gives Round(100*12/48,1) = 25.0 in % Outlets.
                Dim st2 As String = "/(SELECT Count(*)" & _
                          " FROM (select distinct OUTL_ID,BR_NAME from VVSR_TAC " & _
                             " where  TACTIC_ID=" & _Tactic_id & "" & _
                             " AND (Ref_Prod=1 or Ref_Prod=2) and " & Vol_To_Use & " >0 )  AS tab1 " & _
                             " where tab1.BR_NAME= tab2.BRAND) "
                ' st3 is the brand's total positive volume across both products, and % Vol divides
                ' the quadrant's volume by it, so 250 out of 1000 gives 25.0. The inner alias is
                ' the volume column name with a 1 appended, for example CALC_VOL1.
                Dim st3 As String = "(select sum(" & Vol_To_Use & "1)  from (select BR_NAME, sum(" & Vol_To_Use & ")  as " & Vol_To_Use & "1  from VVSR_TAC  " & _
                                      "where  TACTIC_ID=" & _Tactic_id & " AND (Ref_Prod=1 or Ref_Prod=2 ) " & _
                                      " and " & Vol_To_Use & " >0 group by BR_NAME)  AS tab1  " & _
                                      "where tab1.BR_NAME= tab2.BRAND group by tab1.BR_NAME ) "
                ' Correlated count for quadrant 1: it counts the outlet-and-brand pairs of the
                ' outer row's brand (tab2.BRAND) whose summed volume is above s and summed LOC_VOL
                ' below t. st1 is rebuilt before each Qu with that quadrant's two comparison
                ' signs, because it has to match the outer query's Where.
                st1 = "(SELECT Count(*)" & _
                      " FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                      " where   TACTIC_ID=" & _Tactic_id & " AND (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1 " & _
                      " where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & ">" & s & " AND tab1.LOC_VOL<" & t & ")"

                ' Inner source for the pooled queries: one row per outlet and brand with summed
                ' volume and LOC_VOL, keeping only rows with positive volume. BR_NAME is renamed
                ' BRAND, which the correlated subqueries reach as tab2.BRAND.
                Qu1 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                                      " where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "
                ' Quadrant 1 (high performance, low potential) keeps pairs with volume above s and
                ' LOC_VOL below t, then groups by brand. Both tests are strict, so a pair exactly
                ' on a cut-off lands in no quadrant. Qu1 wraps its own previous text, so these two
                ' assignments must stay in this order.
                Qu1 = "Select BRAND, " & st1 & " as `# outlets`, Round(100*" & st1 & st2 & ",1)  as `% Outlets`," & _
                      "  sum(" & Vol_To_Use & ") as `Total Volume`,Round(100*sum(" & Vol_To_Use & ")/" & st3 & ",1) as `% Vol` " & _
                      "from (" & Qu1 & ") as tab2 Where (tab2." & Vol_To_Use & ">" & s & ") AND (tab2.LOC_VOL<" & t & ") group by BRAND "

                ' Quadrant 2 count: same pairs, but with LOC_VOL above t.
                st1 = "(SELECT Count(*)" & _
                     " FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                     " where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1 " & _
                     " where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & ">" & s & " AND tab1.LOC_VOL>" & t & ")"

                Qu2 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                                    " where   TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "
                ' Quadrant 2 (high performance, high potential): volume above s and LOC_VOL above
                ' t.
                Qu2 = "Select BRAND, " & st1 & " as `# outlets`, Round(100*" & st1 & st2 & ",1)  as `% Outlets`," & _
                      "  sum(" & Vol_To_Use & ") as `Total Volume`,Round(100*sum(" & Vol_To_Use & ")/" & st3 & ",1) as `% Vol` " & _
                      "from (" & Qu2 & ") as tab2 Where (tab2." & Vol_To_Use & ">" & s & ") AND (tab2.LOC_VOL>" & t & ") group by BRAND "

                ' Quadrant 3 count: volume below s and LOC_VOL below t.
                st1 = "(SELECT Count(*)" & _
                         " FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                         " where  TACTIC_ID=" & _Tactic_id & " AND   (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1 " & _
                         " where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & "<" & s & " AND tab1.LOC_VOL<" & t & ")"

                Qu3 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                                    " where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "
                ' Quadrant 3 (low performance, low potential), matching the count just built.
                Qu3 = "Select BRAND, " & st1 & " as `# outlets`, Round(100*" & st1 & st2 & ",1)  as `% Outlets`," & _
                      "  sum(" & Vol_To_Use & ") as `Total Volume`, Round(100*sum(" & Vol_To_Use & ")/" & st3 & ",1) as `% Vol` " & _
                      "from (" & Qu3 & ") as tab2 Where (tab2." & Vol_To_Use & "<" & s & ") AND (tab2.LOC_VOL<" & t & ") group by BRAND "

                ' Quadrant 4 count: volume below s and LOC_VOL above t.
                st1 = "(SELECT Count(*)" & _
                     " FROM (select OUTL_ID,BR_NAME, sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                     " where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME )  AS tab1 " & _
                     " where tab1.BR_NAME= tab2.BRAND and tab1." & Vol_To_Use & "<" & s & " AND tab1.LOC_VOL>" & t & ")"

                Qu4 = " select OUTL_ID,BR_NAME as BRAND , sum(VVSR_TAC." & Vol_To_Use & ") as " & Vol_To_Use & ",sum(VVSR_TAC.LOC_VOL) as LOC_VOL from VVSR_TAC " & _
                                    " where  TACTIC_ID=" & _Tactic_id & " AND  (VVSR_TAC.REF_PROD=1 or VVSR_TAC.REF_PROD=2) and VVSR_TAC." & Vol_To_Use & ">0 group by OUTL_ID,BR_NAME "

                ' Quadrant 4 (low performance, high potential), matching the count just built.
                Qu4 = "Select BRAND, " & st1 & " as `# outlets`, Round(100*" & st1 & st2 & ",1)  as `% Outlets`," & _
                      "  sum(" & Vol_To_Use & ") as `Total Volume`, Round(100*sum(" & Vol_To_Use & ")/" & st3 & ",1) as `% Vol` " & _
                      "from (" & Qu4 & ") as tab2 Where (tab2." & Vol_To_Use & "<" & s & ") AND (tab2.LOC_VOL>" & t & ") group by BRAND "
            Else
                ' Per-product branch. Tactic and product are first stored in the session variables
                ' @T_ID and @R_prod, so the several subqueries below all read the same two values.
                ' The command therefore holds two SET statements before the SELECT.
                Qu1 = " Set @T_ID=" & _Tactic_id & "; Set @R_prod=" & ID_Product & ""
                ' Quadrant 1: rows with volume above the product's mean positive volume and
                ' LOC_VOL below the mean positive LOC_VOL, grouped by brand. The inner Brand
                ' subquery counts every row of the brand for this product and tactic, zero-volume
                ' rows included, as N_Sites; 10 rows in the quadrant out of 40 shows 10 and 25.0.
                ' % Vol divides the brand's whole Total_vol by the product total, so a brand shows
                ' the same % Vol in all four grids.
                Qu1 += "; " & " SELECT  VVSR_TAC.BR_NAME AS `BRAND`, Count(*) AS `# Outlets`, " & _
                        " Round(100*Count(*)/Brand.N_Sites,1) AS `% Outlets`,   " & _
                        " Sum(" & Vol_To_Use & ") As `Total Volume`,  " & _
                        " Round(100*Brand.Total_vol/  (Select Sum(VVSR_TAC." & Vol_To_Use & ") from VVSR_TAC " & _
                        "Where REF_PROD=@R_prod and Tactic_ID=@T_ID),1) AS `% Vol`  " & _
                        " " & ch & "" & _
                        " FROM VVSR_TAC Inner Join  " & _
                        " ((Select BR_NAME, Count(*) As 'N_Sites', sum(" & Vol_To_Use & ") As Total_vol  From(VVSR_TAC) " & _
                        " Where Ref_prod=@R_prod and tactic_id=@T_ID " & _
                        " Group by BR_NAME)) as Brand on VVSR_TAC.BR_NAME=Brand.BR_NAME  " & _
                        " WHERE (VVSR_TAC." & Vol_To_Use & ">(select avg(" & Vol_To_Use & ") from VVSR_TAC " & _
                        " where REF_PROD= @R_prod and " & Vol_To_Use & " >0 And Tactic_ID=@T_ID) )  " & _
                        " AND (VVSR_TAC.LOC_VOL<(select avg(LOC_VOL)  from VVSR_TAC " & _
                        " where REF_PROD=@R_prod and LOC_VOL >0 And Tactic_ID=@T_ID) ) " & _
                        " AND  (VVSR_TAC.REF_PROD=@R_prod And VVSR_TAC.TACTIC_ID=@T_ID    " & _
                        " And Brand.N_Sites>0  and VVSR_TAC." & Vol_To_Use & ">0 ) " & Brands & " " & _
                        " GROUP BY VVSR_TAC.BR_NAME, Brand.N_Sites, Brand.Total_vol  " & _
                        " ORDER BY Brand.N_Sites Desc;"
                ' Quadrant 2: the same statement with LOC_VOL above its mean.
                Qu2 = " Set @T_ID=" & _Tactic_id & "; Set @R_prod=" & ID_Product & ""
                Qu2 += "; " & " SELECT  VVSR_TAC.BR_NAME AS `BRAND`, Count(*) AS `# Outlets`, " & _
                        " Round(100*Count(*)/Brand.N_Sites,1) AS `% Outlets`,   " & _
                        " Sum(" & Vol_To_Use & ") As `Total Volume`,  " & _
                        " Round(100*Brand.Total_vol/  (Select Sum(VVSR_TAC." & Vol_To_Use & ") from VVSR_TAC " & _
                        "Where REF_PROD=@R_prod and Tactic_ID=@T_ID),1) AS `% Vol`  " & _
                        " " & ch & "" & _
                        " FROM VVSR_TAC Inner Join  " & _
                        " ((Select BR_NAME, Count(*) As 'N_Sites', sum(" & Vol_To_Use & ") As Total_vol  From(VVSR_TAC) " & _
                        " Where Ref_prod=@R_prod and tactic_id=@T_ID " & _
                        " Group by BR_NAME)) as Brand on VVSR_TAC.BR_NAME=Brand.BR_NAME  " & _
                        " WHERE (VVSR_TAC." & Vol_To_Use & ">(select avg(" & Vol_To_Use & ") from VVSR_TAC " & _
                        " where REF_PROD= @R_prod and " & Vol_To_Use & " >0 And Tactic_ID=@T_ID) )  " & _
                        " AND (VVSR_TAC.LOC_VOL>(select avg(LOC_VOL)  from VVSR_TAC " & _
                        " where REF_PROD=@R_prod and LOC_VOL >0 And Tactic_ID=@T_ID) ) " & _
                        " AND  (VVSR_TAC.REF_PROD=@R_prod And VVSR_TAC.TACTIC_ID=@T_ID    " & _
                        " And Brand.N_Sites>0  and VVSR_TAC." & Vol_To_Use & ">0 ) " & Brands & " " & _
                        " GROUP BY VVSR_TAC.BR_NAME, Brand.N_Sites, Brand.Total_vol  " & _
                        " ORDER BY Brand.N_Sites Desc;"

                ' Quadrant 3: volume and LOC_VOL both below their means. Zero-volume rows are
                ' still excluded by the final volume > 0 test.
                Qu3 = " Set @T_ID=" & _Tactic_id & "; Set @R_prod=" & ID_Product & ""
                Qu3 += "; " & " SELECT  VVSR_TAC.BR_NAME AS `BRAND`, Count(*) AS `# Outlets`, " & _
                        " Round(100*Count(*)/Brand.N_Sites,1) AS `% Outlets`,   " & _
                        " Sum(" & Vol_To_Use & ") As `Total Volume`,  " & _
                        " Round(100*Brand.Total_vol/  (Select Sum(VVSR_TAC." & Vol_To_Use & ") from VVSR_TAC " & _
                        "Where REF_PROD=@R_prod and Tactic_ID=@T_ID),1) AS `% Vol`  " & _
                        " " & ch & "" & _
                        " FROM VVSR_TAC Inner Join  " & _
                        " ((Select BR_NAME, Count(*) As 'N_Sites', sum(" & Vol_To_Use & ") As Total_vol  From(VVSR_TAC) " & _
                        " Where Ref_prod=@R_prod and tactic_id=@T_ID " & _
                        " Group by BR_NAME)) as Brand on VVSR_TAC.BR_NAME=Brand.BR_NAME  " & _
                        " WHERE (VVSR_TAC." & Vol_To_Use & "<(select avg(" & Vol_To_Use & ") from VVSR_TAC " & _
                        " where REF_PROD= @R_prod and " & Vol_To_Use & " >0 And Tactic_ID=@T_ID) )  " & _
                        " AND (VVSR_TAC.LOC_VOL<(select avg(LOC_VOL)  from VVSR_TAC " & _
                        " where REF_PROD=@R_prod and LOC_VOL >0 And Tactic_ID=@T_ID) ) " & _
                        " AND  (VVSR_TAC.REF_PROD=@R_prod And VVSR_TAC.TACTIC_ID=@T_ID    " & _
                        " And Brand.N_Sites>0  and VVSR_TAC." & Vol_To_Use & ">0 ) " & Brands & " " & _
                        " GROUP BY VVSR_TAC.BR_NAME, Brand.N_Sites, Brand.Total_vol  " & _
                        " ORDER BY Brand.N_Sites Desc;"

                ' Quadrant 4: volume below its mean and LOC_VOL above its mean.
                Qu4 = " Set @T_ID=" & _Tactic_id & "; Set @R_prod=" & ID_Product & ""
                Qu4 += "; " & " SELECT  VVSR_TAC.BR_NAME AS `BRAND`, Count(*) AS `# Outlets`, " & _
                        " Round(100*Count(*)/Brand.N_Sites,1) AS `% Outlets`,   " & _
                        " Sum(" & Vol_To_Use & ") As `Total Volume`,  " & _
                        " Round(100*Brand.Total_vol/  (Select Sum(VVSR_TAC." & Vol_To_Use & ") from VVSR_TAC " & _
                        "Where REF_PROD=@R_prod and Tactic_ID=@T_ID),1) AS `% Vol`  " & _
                        " " & ch & "" & _
                        " FROM VVSR_TAC Inner Join  " & _
                        " ((Select BR_NAME, Count(*) As 'N_Sites', sum(" & Vol_To_Use & ") As Total_vol  From(VVSR_TAC) " & _
                        " Where Ref_prod=@R_prod and tactic_id=@T_ID " & _
                        " Group by BR_NAME)) as Brand on VVSR_TAC.BR_NAME=Brand.BR_NAME  " & _
                        " WHERE (VVSR_TAC." & Vol_To_Use & "<(select avg(" & Vol_To_Use & ") from VVSR_TAC " & _
                        " where REF_PROD= @R_prod and " & Vol_To_Use & " >0 And Tactic_ID=@T_ID) )  " & _
                        " AND (VVSR_TAC.LOC_VOL>(select avg(LOC_VOL)  from VVSR_TAC " & _
                        " where REF_PROD=@R_prod and LOC_VOL >0 And Tactic_ID=@T_ID) ) " & _
                        " AND  (VVSR_TAC.REF_PROD=@R_prod And VVSR_TAC.TACTIC_ID=@T_ID    " & _
                        " And Brand.N_Sites>0  and VVSR_TAC." & Vol_To_Use & ">0 ) " & Brands & " " & _
                        " GROUP BY VVSR_TAC.BR_NAME, Brand.N_Sites, Brand.Total_vol  " & _
                        " ORDER BY Brand.N_Sites Desc;"
            End If

            ' Queries run in quadrant order and each result is bound as soon as it returns. The
            ' tables stay in tb1 to tb4 for refresh.
            tb1 = QueryView(Qu1)
            Me.DataGridView1.DataSource = tb1
            Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
            tb2 = QueryView(Qu2)
            Me.DataGridView2.DataSource = tb2
            Me.DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
            tb3 = QueryView(Qu3)
            Me.DataGridView3.DataSource = tb3
            Me.DataGridView3.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightCyan
            tb4 = QueryView(Qu4)
            Me.DataGridView4.DataSource = tb4
            Me.DataGridView4.AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.LightCyan

            Dim Qu_mean1 As String = ""
            Dim Qu_mean2 As String = ""
            ' Cut-off texts for the two text boxes. The pooled case reuses the s and t subqueries,
            ' which run here on their own as a bracketed SELECT.
            If ID_Product = 5 Then
                Qu_mean1 = s
                Qu_mean2 = t
            Else
                ' Per-product cut-offs match the subqueries in Qu1 to Qu4: the mean of positive
                ' values only, rounded to one decimal here and to a whole number below.
                Qu_mean1 = "SELECT Round(avg(VVSR_TAC." & Vol_To_Use & "),1) FROM VVSR_TAC " & _
                        "WHERE TACTIC_ID=" & _Tactic_id & " and " & Vol_To_Use & ">0 And Ref_Prod=" & ID_Product & "; "
                Qu_mean2 = "SELECT Round(avg(VVSR_TAC.LOC_Vol),1) FROM VVSR_TAC " & _
                          "WHERE  TACTIC_ID=" & _Tactic_id & " and LOC_Vol>0 And Ref_Prod=" & ID_Product & "; "
            End If

            ' TextBox1 receives the performance cut-off and TextBox2 the potential cut-off.
            Dim D As DataTable = QueryView(Qu_mean1)
            If D.Rows.Count > 0 Then
                ' Math.Round returns a Double that is turned into a string and parsed back.
                ' NumberStyles.None accepts digits only, so a negative mean throws here. The outer
                ' Catch then shows the message and ends doIt, and the formatting loops below never run.
                Dim dd As Double = Double.Parse(Math.Round(NZ(D.Rows(0)(0), 0), 0), NumberStyles.None)
                ' N0 adds the current culture's group separators, so a mean of 1234.6 rounds to
                ' 1235 and shows as 1,235 under en-US.
                Me.TextBox1.Text = dd.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
            End If

            D = QueryView(Qu_mean2)
            If D.Rows.Count > 0 Then
                Dim dd As Double = Double.Parse(Math.Round(NZ(D.Rows(0)(0), 0), 0), NumberStyles.None)
                Me.TextBox2.Text = dd.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
            End If

        End If
        ' Headers come from Translated_Str keyed by the column name, so SQL aliases such as BRAND
        ' and # Outlets act as the translation keys.
        With Me.DataGridView1
            Dim i As Integer
            For i = 0 To .ColumnCount - 1
                .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next

            ' The format depends on the column's .NET type name. Any name containing 'Int' (Int32,
            ' Int64, UInt64) gets ###,###,###: 1234567 shows as 1,234,567, and 0 shows as an empty
            ' cell because every digit is optional. Double and Decimal get ###,###,###.##, so
            ' 1234.5 shows as 1,234.5 and 0.25 as .25. Other types keep the default format.
            For i = 0 To .ColumnCount - 1
                If Not (.Columns.Item(i).ValueType Is Nothing) Then
                    If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
        End With

        ' Same header and format rules for the quadrant 2 grid.
        With Me.DataGridView2
            Dim i As Integer
            For i = 0 To .ColumnCount - 1
                .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next

            For i = 0 To .ColumnCount - 1
                If Not (.Columns.Item(i).ValueType Is Nothing) Then
                    If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
        End With

        ' Same header and format rules for the quadrant 3 grid.
        With Me.DataGridView3
            Dim i As Integer
            For i = 0 To .ColumnCount - 1
                .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next

            For i = 0 To .ColumnCount - 1
                If Not (.Columns.Item(i).ValueType Is Nothing) Then
                    If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
        End With

        ' Same header and format rules for the quadrant 4 grid.
        With Me.DataGridView4
            Dim i As Integer
            For i = 0 To .ColumnCount - 1
                .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
            Next

            For i = 0 To .ColumnCount - 1
                If Not (.Columns.Item(i).ValueType Is Nothing) Then
                    If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                    ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                        .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                    End If
                End If
            Next
        End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the queries, then applies the brand filter again on the client. For the pooled ID 5
    ''' product, that client-side step is the only brand filtering.
    ''' </summary>
    Private Sub cboProducts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        doIt()
        refresh()
    End Sub
    ''' <summary>
    ''' Filters the stored tb1 to tb4 by the checked brands and rebinds copies to the grids, without
    ''' going back to the database; the brand list is hidden first. Any exception is discarded and
    ''' leaves the grids as they were, including when tb1 is still Nothing because doIt has not
    ''' built the tables.
    ''' </summary>
    Private Sub refresh()
        Try
            Me.CheckedListBox1.Visible = False
            Dim iIndex As Integer
            Dim Brands As String = ""
            Dim j As Integer = 0
            ' Builds a DataView RowFilter, not SQL: " Brand='A' Or Brand='B' " once the trailing
            ' Or is cut. Only single quotes are doubled, which is the escape the filter syntax
            ' uses. With nothing checked the filter is empty and every row passes.
            For Each iIndex In Me.CheckedListBox1.CheckedIndices
                Brands = Brands & " Brand='" & Me.CheckedListBox1.Items(iIndex).ToString.Replace("'", "''") & "' Or"
                j += 1
            Next
            If Brands.Length > 0 Then
                Brands = Brands.Substring(0, Brands.Length - 2)
            End If

            Dim dataView1 As DataView
            ' An empty result is skipped, so that grid keeps its current source. ToTable copies
            ' the filtered rows, which leaves tb1 intact for the next call.
            If tb1.Rows.Count <> 0 Then
                dataView1 = New DataView(tb1, Brands, "", DataViewRowState.CurrentRows)
                Me.DataGridView1.DataSource = dataView1.ToTable

            End If
            If tb2.Rows.Count <> 0 Then
                dataView1 = New DataView(tb2, Brands, "", DataViewRowState.CurrentRows)
                Me.DataGridView2.DataSource = dataView1.ToTable
            End If
            If tb3.Rows.Count <> 0 Then
                dataView1 = New DataView(tb3, Brands, "", DataViewRowState.CurrentRows)
                Me.DataGridView3.DataSource = dataView1.ToTable
            End If
            If tb4.Rows.Count <> 0 Then
                dataView1 = New DataView(tb4, Brands, "", DataViewRowState.CurrentRows)
                Me.DataGridView4.DataSource = dataView1.ToTable
            End If


            ' Rebinding replaces the grid columns, so headers and formats have to be set again
            ' after every filter.
            With Me.DataGridView1
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
            End With
            With Me.DataGridView2
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
            End With
            With Me.DataGridView3
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
            End With
            With Me.DataGridView4
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
            End With


            ' Number formats follow the same type-name rules as in doIt.
            With Me.DataGridView1
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next
                For i = 0 To .ColumnCount - 1
                    If Not (.Columns.Item(i).ValueType Is Nothing) Then
                        If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            ' Same header and format rules for the quadrant 2 grid after filtering.
            With Me.DataGridView2
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next

                For i = 0 To .ColumnCount - 1
                    If Not (.Columns.Item(i).ValueType Is Nothing) Then
                        If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            ' Same header and format rules for the quadrant 3 grid after filtering.
            With Me.DataGridView3
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next

                For i = 0 To .ColumnCount - 1
                    If Not (.Columns.Item(i).ValueType Is Nothing) Then
                        If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

            ' Same header and format rules for the quadrant 4 grid after filtering.
            With Me.DataGridView4
                Dim i As Integer
                For i = 0 To .ColumnCount - 1
                    .Columns.Item(i).HeaderText = Translated_Str(.Columns(i).Name)
                Next

                For i = 0 To .ColumnCount - 1
                    If Not (.Columns.Item(i).ValueType Is Nothing) Then
                        If .Columns.Item(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns.Item(i).ValueType.Name = "Double" Or .Columns.Item(i).ValueType.Name = "Decimal" Then
                            .Columns.Item(i).DefaultCellStyle.Format = "###,###,###.##"
                        End If
                    End If
                Next
            End With

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the first two columns of tb into a new ID/Display table and binds it, so
    ''' SelectedValue yields the integer ID. With FirstEmpty set, a row with ID 0 and Text (or an
    ''' empty label) goes first. Any failure, such as tb being Nothing or a non-numeric first
    ''' column, shows a message and leaves the combo unbound.
    ''' </summary>
    Private Sub FillComboBoxProd(ByVal Combo As Windows.Forms.ComboBox, _
                                     ByVal tb As DataTable, _
                                     ByVal FirstEmpty As Boolean, _
                                     Optional ByVal Text As String = "")
        Dim table As New DataTable()
        Dim ID As New DataColumn()
        ' ID is Int32, so values copied from tb are converted on assignment and must be numeric.
        ID.DataType = System.Type.GetType("System.Int32")
        ID.ColumnName = "ID"
        table.Columns.Add(ID)
        Dim Display As New DataColumn()
        Display.DataType = System.Type.GetType("System.String")
        Display.ColumnName = "Display"
        table.Columns.Add(Display)

        If FirstEmpty Then
            Dim row As DataRow
            row = table.NewRow()
            row(0) = 0
            If Text = "" Then
                row(1) = ""
            Else
                row(1) = Text
            End If

            table.Rows.Add(row)
            row = Nothing
        End If
        Dim rowInTable As Integer = 0

        Try
            While rowInTable < tb.Rows.Count
                Dim row As DataRow
                row = table.NewRow()
                row(0) = tb.Rows(rowInTable).Item(0)
                row(1) = tb.Rows(rowInTable).Item(1)
                table.Rows.Add(row)
                row = Nothing
                rowInTable = rowInTable + 1
            End While
            ' Unless the global Model is JPCST, a pooled entry with ID 5 is appended after all
            ' database rows. doIt and the buttons treat ID 5 as products 1 and 2 combined. The
            ' string "5" is converted to Int32 by the column.
            If Model = "JPCST" Then
            Else
                Dim row As DataRow
                row = table.NewRow()
                row(0) = "5"
                row(1) = "Gasolina y Diesel"
                table.Rows.Add(row)
                row = Nothing
            End If

            ' DataSource is set before ValueMember. Until ValueMember applies, SelectedValue
            ' returns the DataRowView, which is the case Run_btn_Click checks for.
            Combo.DataSource = table
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"

        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub
    ''' <summary>
    ''' Same as FillComboBoxProd but with a String ID column and no pooled entry, so the first-empty
    ''' row's 0 is stored as the text "0".
    ''' </summary>
    Private Sub FillComboBox2(ByVal Combo As Windows.Forms.ComboBox, _
                                      ByVal tb As DataTable, _
                                      ByVal FirstEmpty As Boolean, _
                                      Optional ByVal Text As String = "")
        Dim table As New DataTable()
        Dim ID As New DataColumn()
        ID.DataType = System.Type.GetType("System.String")
        ID.ColumnName = "ID"
        table.Columns.Add(ID)
        Dim Display As New DataColumn()
        Display.DataType = System.Type.GetType("System.String")
        Display.ColumnName = "Display"
        table.Columns.Add(Display)

        If FirstEmpty Then
            Dim row As DataRow
            row = table.NewRow()
            row(0) = 0
            If Text = "" Then
                row(1) = ""
            Else
                row(1) = Text
            End If

            table.Rows.Add(row)
            row = Nothing
        End If
        Dim rowInTable As Integer = 0
        Try
            While rowInTable < tb.Rows.Count
                Dim row As DataRow
                row = table.NewRow()
                row(0) = tb.Rows(rowInTable).Item(0)
                row(1) = tb.Rows(rowInTable).Item(1)
                table.Rows.Add(row)
                row = Nothing
                rowInTable = rowInTable + 1

            End While

            Combo.DataSource = table
            Combo.ValueMember = "ID"
            Combo.DisplayMember = "Display"

        Catch ex As Exception
            MsgBox("Failure to insert ComboBox")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the outlet list for quadrant 1 (volume above and LOC_VOL below the cut-offs). The
    ''' query repeats doIt's cut-off logic, so the two must change together. Checked brands are not
    ''' applied here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Qu As String = ""

        ' SelectedValue is compared late-bound with 5, the pooled entry added by FillComboBoxProd.
        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then

            ' Same outlet-total cut-offs as doIt's s and t for the pooled case.
            Dim s = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim t = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"

            ' Pooled list: one row per outlet, brand and name with summed volumes, filtered in the
            ' outer query by strict comparisons with s and t.
            Qu = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`," & _
                           " sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC " & _
                           " WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1" & _
                           " where tab1.Volume> " & s & " and LocVolume < " & t & " order by BR_Name, OUTL_ID, Name "

        Else

            ' Per-product list: raw rows, not sums, compared with the same means over positive
            ' values as doIt. The final test leaves out rows with zero volume.
            Dim Prod As Integer = CInt(TS_cbo_Products.ComboBox.SelectedValue)
            Qu = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name," & _
                           "  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume` FROM VVSR_TAC " & _
                           " WHERE TACTIC_ID=" & _Tactic_id & _
                           " and (" & Vol_To_Use & ">(select avg(" & Vol_To_Use & ") from VVSR_TAC  where TACTIC_ID=" & _Tactic_id & _
                           " and REF_PROD= " & Prod & " and " & Vol_To_Use & " >0))  AND (" & _
                           "LOC_VOL<(select avg(LOC_VOL)  from VVSR_TAC  " & _
                           " where TACTIC_ID=" & _Tactic_id & " and REF_PROD=" & Prod & " and LOC_VOL >0)) " & _
                           " AND  (REF_PROD=" & Prod & ")  and VVSR_TAC." & Vol_To_Use & ">0 order by BR_Name, OUTL_ID, OUTL_NAME "

        End If

        ' FrmQuadList receives the SQL text rather than a table, together with the title and the
        ' map.
        Dim q As New FrmQuadList()
        q.ini(Qu, "Low Potencial / High Performance", myBCGmap)
        q.Show()

    End Sub

    ''' <summary>
    ''' Quadrant 2 list: volume and LOC_VOL both above the cut-offs. It is built like Button1_Click
    ''' with the LOC_VOL sign reversed.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Qu As String = ""

        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then


            Dim s = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim t = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"


            Qu = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`," & _
                           " sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC " & _
                           " WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1 " & _
                           "where tab1.Volume> " & s & _
                            " and LocVolume > " & t & " order by BR_Name, OUTL_ID, Name "


        Else

            Dim Prod As Integer = CInt(TS_cbo_Products.ComboBox.SelectedValue)
            Qu = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name," & _
                           "  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume`" & _
                           " FROM VVSR_TAC " & _
                           " WHERE TACTIC_ID=" & _Tactic_id & " and (" & Vol_To_Use & ">(select avg(" & Vol_To_Use & ")" & _
                           " from VVSR_TAC  where TACTIC_ID=" & _Tactic_id & " and REF_PROD= " & Prod & " and " & Vol_To_Use & " >0)) " & _
                           " AND (LOC_VOL>(select avg(LOC_VOL)  from VVSR_TAC" & _
                           "   where TACTIC_ID=" & _Tactic_id & " and REF_PROD=" & Prod & " and LOC_VOL >0))  AND  (REF_PROD=" & Prod & ") " & _
                           " and VVSR_TAC." & Vol_To_Use & ">0 order by BR_Name, OUTL_ID, OUTL_NAME "



        End If

        Dim q As New FrmQuadList()
        q.ini(Qu, "High Potencial / High Performance", myBCGmap)
        q.Show()


    End Sub

    ''' <summary>
    ''' Quadrant 3 list: volume and LOC_VOL both below the cut-offs.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim Qu As String = ""

        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then

            Dim s = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim t = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"

            Qu = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`," & _
                           " sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC " & _
                           " WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1" & _
                           " where tab1.Volume < " & s & " and LocVolume < " & t & " order by BR_Name, OUTL_ID, Name "

        Else

            Dim Prod As Integer = CInt(TS_cbo_Products.ComboBox.SelectedValue)
            Qu = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name," & _
                           "  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume` FROM VVSR_TAC " & _
                           " WHERE TACTIC_ID=" & _Tactic_id & " and (" & Vol_To_Use & "<(select avg(" & Vol_To_Use & ") from VVSR_TAC " & _
                           " where TACTIC_ID=" & _Tactic_id & " and REF_PROD= " & Prod & " and " & Vol_To_Use & " >0)) " & _
                           " AND (LOC_VOL<(select avg(LOC_VOL)  from VVSR_TAC   where TACTIC_ID=" & _Tactic_id & " and REF_PROD=" & Prod & _
                           " and LOC_VOL >0))  AND  (REF_PROD=" & Prod & ")  and VVSR_TAC." & Vol_To_Use & ">0 order by BR_Name, OUTL_ID, OUTL_NAME "

        End If

        Dim q As New FrmQuadList()
        q.ini(Qu, "Low Potencial / Low Performance", myBCGmap)
        q.Show()


    End Sub

    ''' <summary>
    ''' Quadrant 4 list: volume below and LOC_VOL above the cut-offs.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Qu As String = ""

        If TS_cbo_Products.ComboBox.SelectedValue = 5 Then

            Dim s = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(" & Vol_To_Use & ") as sum1  From VVSR_TAC Where " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"
            Dim t = "(select Round(avg(sum1)) from " & _
                    " (Select  outl_id,sum(LOC_VOL) as sum1  From VVSR_TAC Where LOC_VOL>0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id) as tab1)"

            Qu = " select * from (SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name, sum(VVSR_TAC." & Vol_To_Use & ") As `Volume`," & _
                           " sum(VVSR_TAC.LOC_VOL) As `LocVolume` FROM VVSR_TAC " & _
                           " WHERE " & Vol_To_Use & ">0 And (Ref_prod=1 Or Ref_Prod=2) And TACTIC_ID=" & _Tactic_id & " group by outl_id,BR_Name , OUTL_NAME ) as tab1" & _
                           " where tab1.Volume < " & s & " and LocVolume > " & t & " order by BR_Name, OUTL_ID, Name "


        Else
            Dim Prod As Integer = CInt(TS_cbo_Products.ComboBox.SelectedValue)
            Qu = "SELECT  OUTL_ID, BR_Name,  OUTL_NAME AS Name," & _
                           "  (" & Vol_To_Use & ") As `Volume`, (LOC_VOL) As `LocVolume`" & _
                           " FROM VVSR_TAC  WHERE TACTIC_ID=" & _Tactic_id & " and (" & Vol_To_Use & "<(select avg(" & Vol_To_Use & ")" & _
                           " from VVSR_TAC  where TACTIC_ID=" & _Tactic_id & " and REF_PROD= " & Prod & " and " & Vol_To_Use & " >0)) " & _
                           " AND (LOC_VOL>(select avg(LOC_VOL)  from VVSR_TAC   where TACTIC_ID=" & _Tactic_id & " and" & _
                           " REF_PROD=" & Prod & " and LOC_VOL >0))  AND  (REF_PROD=" & Prod & ")  and VVSR_TAC." & Vol_To_Use & ">0" & _
                           " order by BR_Name, OUTL_ID, OUTL_NAME "
        End If

        Dim q As New FrmQuadList()
        q.ini(Qu, "High Potencial / Low Performance", myBCGmap)
        q.Show()
    End Sub

    ''' <summary>
    ''' Handles ResizeBegin. The first drag of a border fixes both size limits to the current size,
    ''' so the form cannot change size from then on. The painted axes use fixed pixel positions.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
    End Sub
    ''' <summary>
    ''' Does nothing while SelectedValue is still a DataRowView, that is, before the ID column is
    ''' bound. Otherwise it runs doIt and hides the brand list. Checked brands reach the SQL through
    ''' doIt, and refresh is not called here.
    ''' </summary>
    Private Sub Run_btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Run_btn.Click
        Try
            If TypeOf TS_cbo_Products.ComboBox.SelectedValue Is DataRowView Then
                Exit Sub
            End If

            Call doIt()
            Me.CheckedListBox1.Visible = False
        Catch EX As Exception
            MsgBox(EX.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Handles the status label click. Height is 25 pixels per brand, so 12 brands make the list
    ''' 300 pixels tall; Run_btn and refresh hide it again.
    ''' </summary>
    Private Sub TS_BTN_BRANDS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripStatusLabel1.Click
        With Me.CheckedListBox1
            .Visible = True
            .Enabled = True
            .Height = .Items.Count * 25
        End With
    End Sub
    ''' <summary>
    ''' Paints two axes: a green horizontal arrow at y 385 from x 10 to 1100, pointing right, and a
    ''' black vertical arrow at x 599 from y 759 to 75. Both pens are disposed at the end of each
    ''' paint.
    ''' </summary>
    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'Create pen.
        Dim redPen As New Pen(Color.Green, 8)

        'Create points that define line.
        Dim point1 As New Point(10, 385)
        Dim point2 As New Point(1100, 385)

        'Draw line to screen.
        redPen.EndCap = Drawing2D.LineCap.ArrowAnchor
        e.Graphics.DrawLine(redPen, point1, point2)

        Dim blackpen As New Pen(Color.Black, 8)
        blackpen.EndCap = Drawing2D.LineCap.ArrowAnchor

        Dim P1 As New Point(599, 75)
        Dim P2 As New Point(599, 759)
        ' The bottom point is passed first because EndCap applies to the second point, which puts
        ' the arrowhead at the top.
        e.Graphics.DrawLine(blackpen, P2, P1)
        redPen.Dispose()
        blackpen.Dispose()
    End Sub
End Class
