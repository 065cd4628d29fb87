''' <summary>
''' Lists the stations in the trade area around one outlet, for one product and one of up to five
''' reports, with an averages row at the end and coloured cells. IniID stores the outlet id. Load
''' then styles the grid and fills the product and report lists; selecting the first report fires
''' Entornos_SelectedIndexChanged, which calls Populate_Grid, so IniID must run before the form
''' loads. Populate_Grid builds the report queries from My.Settings and the current selections, and
''' runs the one at (report index, product). It then adds the averages row, binds the table, colours
''' cells against that row, and formats and sizes the form. A header click re-sorts the bound table
''' with the averages row kept last, then recolours using IndiceI, the report index that
''' Populate_Grid saved.
''' </summary>
Public Class FRM_Trade_AREA_VV
    Dim theDataSet As New DataSet
    Dim Sql_Strg As String
    ''' <summary>
    ''' Stores the outlet id that every query filters on through CR.FR_OUTL_ID and that the title
    ''' shows. It has to be called before the form loads, because Load ends by selecting a report,
    ''' which runs the first query with whatever id is stored.
    ''' </summary>
    Public Sub IniID(ID As Integer)
        myOutlID = ID
    End Sub
    ''' <summary>
    ''' Starts at 0, so a form shown without calling IniID queries for outlet 0.
    ''' </summary>
    Dim myOutlID As Integer = 0
    Dim TA_NAME As String = IIf(Language = "Spanish", "Area Inf.", "T. Area")
    ''' <summary>
    ''' Runs once when the form is shown: it styles the grid, loads the products, then the report
    ''' list. The last step, selecting the first report, is what fills the grid for the first time.
    ''' </summary>
    Sub Informes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            With DataGridView1
                .AutoResizeColumns()
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ColumnHeadersHeight = 40
                .RowsDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' With no new-row placeholder, the grid's last row is the averages row that
                ' Populate_Grid appends. The numbering and colouring loops rely on this when they
                ' use Rows.Count - 1 and Rows.Count - 2.
                .AllowUserToAddRows = False
                .RowHeadersVisible = False
                .ScrollBars = ScrollBars.Both
                .BorderStyle = BorderStyle.Fixed3D
                ' RGB gives an OLE colour value, which FromOle turns into the Color used for every
                ' second row.
                .AlternatingRowsDefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(211, 222, 229))
            End With
            ' Fills the product selector with the products flagged Modeled=1. The rest of the form
            ' reads SelectedValue as the numeric product reference that indexes SQLStrg and
            ' filters Ref_Prod.
            Utilities.FillStripComboBox(Me.Product, BD.QueryView("SELECT DISTINCT PRODS.Ref_PROD, PRODS.PROD_NAME FROM PRODS Where Modeled=1;"), False, "")
            ' Selects the first product; an empty list makes this throw, and the Catch shows the
            ' message. Product_SelectedIndexChanged does nothing at this point, because the report
            ' list has no selection yet.
            Product.ComboBox.SelectedIndex = 0
            ' The position of each entry is the report index passed to Populate_Grid, in either
            ' language: 0 General, 1 Facility, 2 Location, 3 Price, 4 Merch.
            With Me.Entornos.Items
                .Clear()
                .Add("General")
                ' Only these two models get the four detailed reports; any other model has just
                ' General, so only report 0 can be requested.
                If Model = "LAGAS" Or Model = "NAGAS" Then
                    If Language = "SPANISH" Then
                        .Add("Inversión")
                        .Add("Ubicación")
                        .Add("Precio")
                        .Add("P. Comerciales")
                    Else
                        .Add("Facility")
                        .Add("Location")
                        .Add("Price")
                        .Add("Merch.")
                    End If
                End If
            End With
            ' Setting the index raises Entornos_SelectedIndexChanged, which runs Populate_Grid for
            ' the General report and the product selected above.
            Me.Entornos.SelectedIndex = 0
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Indice is the report index from Entornos and LAPROd the product reference; together they
    ''' select one entry of SQLStrg. Every call rebuilds all the queries from the current settings,
    ''' outlet id and product, even though only one of them is run.
    ''' </summary>
    Public Sub Populate_Grid(ByVal Indice As Integer, LAPROd As Integer)
        Try
            ' Rows 0 to 5 by columns 0 to 4. The General and Location queries are stored at the
            ' selected product's column, and the Facility, Price and Merch. queries at fixed
            ' columns 1 to 4. A product reference above 4 makes the first assignment throw, and
            ' the Catch shows the message.
            Dim SQLStrg(5, 4) As String
            ' The report shown, which the header-click colouring follows.
            IndiceI = Indice
            ' The title shows the outlet id and product name, followed by the radius rounded to
            ' one decimal in the unit named by TA_UNIT.
            Me.Text = "Trade Area - EDS: " & myOutlID & " - " & Me.Product.Text
            ' Km holds the radius that is compared with the CR columns. When TA_UNIT is KM, the
            ' setting is divided by 1.609344 (5 gives about 3.11); otherwise the setting is used
            ' as it is. The Dist columns multiply by the same factor, so they show distances in
            ' the setting's unit.
            Dim Km As Single = 0
            If My.Settings.TA_UNIT = "KM" Then
                Me.Text = Me.Text & "  " & Math.Round(My.Settings.TA_Distance, 1) & " Km."
                Km = My.Settings.TA_Distance / 1.609344
            Else
                Km = My.Settings.TA_Distance
                Me.Text = Me.Text & "  " & Math.Round(Km, 1) & " Ml."
            End If
            ' ConcatSQL is the area filter added only to the General query and the product-1
            ' Facility query; every other query filters inline on CR.<Cual> <= Km. Cual names the
            ' CR column used both by those filters and by Dist.
            Dim ConcatSQL As String = ""
            Dim Cual As String = ""
            ' Source 0 filters on ATCF and source 1 on CONV_RATE, each against the converted
            ' radius. Any other TA_Source value leaves Cual and ConcatSQL empty.
            If My.Settings.TA_Source = 0 Then
                Cual = "ATCF"
                ConcatSQL = " AND CR." & Cual & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance) & "  "
            ElseIf My.Settings.TA_Source = 1 Then
                Cual = "CONV_RATE"
                ConcatSQL = " AND CR." & Cual & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance) & "  "
            ElseIf My.Settings.TA_Source = 2 Then
                Dim TablaBounds As DataTable = BD.queryDataTable("Select AREAS.BOUNDS From AREAS where OUTL_ID=" & myOutlID)
                If TablaBounds.Rows.Count > 0 Then
                    Cual = "CONV_RATE"
                    ConcatSQL = " And ST_CONTAINS((Select AREAS.BOUNDS From AREAS where OUTL_ID=" & myOutlID & "), point( VVSR_TAC.LATY_NUM, VVSR_TAC.LONX_NUM)) "
                Else
                    Cual = "CONV_RATE"
                    ConcatSQL = " AND CR." & Cual & "<=" & If(My.Settings.TA_UNIT = "KM", My.Settings.TA_Distance / 1.609344, My.Settings.TA_Distance) & "  "
                End If
            End If
            ' The wait cursor is put back after the Try block, so it is reset whether the queries
            ' succeed or fail.
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' General report, nearest stations first, listing only those with Calc_Vol above 0.
            ' The colouring below depends on its column order: 0 Row, 1 id, 2 Brand, 3 Name, 4
            ' abbreviation, 5 to 10 volumes, 11 to 18 scores, 19 Oper Efft, 20 Dist. The
            ' abbreviation comes from a separate query and is inlined as a quoted literal; a
            ' product with no PRODS row makes Rows(0) throw. Var GM is scaled by 100, and Oper
            ' Efft is Calc_vol/Oper_vol to two decimals, e.g. 900/1000 gives 0.9.
            SQLStrg(0, Me.Product.ComboBox.SelectedValue) =
            " SELECT 1 as Row, " &
            " VVSR_TAC.OUTL_ID as `STORE ID`, " &
            " VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, " _
            & "'" & BD.QueryView("Select PRODS.Abreviacion From PRODS Where PRODS.Ref_Prod=" & Product.ComboBox.SelectedValue).Rows(0)(0) & "'," &
            " Round(VVSR_TAC.LOC_VOL,0) AS `Vol Ubic`, " &
            " Round(VVSR_TAC.FL_Vol,0) AS `Vol Inver`, " _
             & " Round(VVSR_TAC.BRD_Vol,0) AS 'Vol Marca', Round(VVSR_TAC.PRICE_Vol,0) AS `Vol Precio`,  " &
            " Round(VVSR_TAC.OPer_Vol,0) AS `Vol OPer`,  " _
            & " Round(VVSR_TAC.Calc_Vol,0) AS `Vol Real`,  " _
            & " Round(VVSR_TAC.DMD_SCR,0) AS `Var Dem`,   " _
            & " Round(VVSR_TAC.Traffic_SCR,0) AS `Var Flujo`,  " &
            " Round(VVSR_TAC.Fac_SCR,0) AS `Var Inver`, " _
             & "Round(VVSR_TAC.BA_SCR,0) AS `Var PM`, " _
             & "Round(VVSR_TAC.BC_SCR*100,0) AS `Var GM`,  " _
             & " Round(VVSR_TAC.Price_SCR,0) AS `VAR Precio`,    " _
             & " Round(VVSR_TAC.Merch_SCR,0) AS `Var Merc`,  " _
             & " Round(VVSR_TAC.AREA_SCR,0) AS `Var Entor`,   " _
             & " Round(VVSR_TAC.Calc_vol/VVSR_TAC.Oper_vol,2) AS `Oper Efft` " _
             & "," _
             & "Round(" _
             & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") _
             & "CR." & Cual & ",2) As Dist" _
             & " FROM VVSR_TAC " _
             & "INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID   " _
             & " WHERE(VVSR_TAC.Calc_Vol > 0)   " _
             & " And VVSR_TAC.TACTIC_ID=" & Active_TACTIC_ID _
             & ConcatSQL _
             & " And CR.FR_OUTL_ID=" & myOutlID & " " _
             & " AND REF_PROD =" & Me.Product.ComboBox.SelectedValue & " order by Dist "

            Dim SQL_Model As String = ""

            If Model = "JPCST" Then
                SQL_Model = " Or VVSR.Ref_Prod=2"
            End If
            ' Facility report for product 1, highest Fac_SCR first. It shows the facility score,
            ' sums of paired OUTL columns, and ratings as the Spanish text of their LK lookups.
            ' Unlike the other products' versions, it takes its area filter from ConcatSQL.
            SQLStrg(1, 1) = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, " _
                            & "PRODS.Abreviacion AS Prod,  VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Fac_SCR AS `Var Fac`, " _
                            & "OUTL.GAS_ATTD_CANOPY_FP + OUTL.GAS_SELF_CANOPY_FP AS `PSA CT`, " _
                            & "OUTL.GAS_ATTD_NO_CANOPY_FP + OUTL.GAS_SELF_NO_CANOPY_FP AS `PSA ST`, " _
                            & "OUTL.GAS_OCT1_SFP AS `PSA C`, " _
                            & "OUTL.GAS_OCT2_SFP AS `PSA E`, " _
                            & "LK_Acc.Spanish as Acc,LK_App.SPanish AS Apa, LK_AVis.SPanish AS Vis, " _
                            & " LK_Lot.SPanish AS Frente, LK_Dep.SPanish AS Fondo, LK_For.SPanish AS `Layout`, " _
                            & "Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & Cual & " ,2) AS Dist " _
                            & "FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
                            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
                            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
                            & "left join LK as LK_Acc on (OUTL.Accessibility_Rating = LK_Acc.BASE_CODE and LK_Acc.LK_GRP_NAME='Evaluacion')  " _
                            & "left join LK as LK_App on (OUTL.Appearance_Rating = LK_App.BASE_CODE and LK_App.LK_GRP_NAME='Evaluacion')  " _
                            & "left join LK as LK_AVis on (OUTL.Visibility_Rating = LK_AVis.BASE_CODE and LK_AVis.LK_GRP_NAME='Evaluacion')  " _
                            & "left join LK as LK_Lot on (OUTL.LotFront = LK_Lot.BASE_CODE and LK_Lot.LK_GRP_NAME='LOT')  " _
                            & "left join LK as LK_Dep on (OUTL.LotDepth = LK_Dep.BASE_CODE and LK_Dep.LK_GRP_NAME='LOT')  " _
                            & "left join LK as LK_For on (OUTL.FORECOURT_LAYOUT = LK_For.BASE_CODE and LK_For.LK_GRP_NAME='FORECOURT_LAYOUT') " _
                            & " WHERE (VVSR_TAC.Ref_Prod = " _
                            & Product.ComboBox.SelectedValue _
                            & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
                            & " And CR.FR_OUTL_ID=" & myOutlID & ConcatSQL & " ORDER BY VVSR_TAC.Fac_SCR Desc, PRODS.ref_prod; "

            ' Product 2 version of the Facility report: the same columns, but the ratings are the
            ' raw OUTL codes with no lookups, and the radius filter is inline on Km.
            SQLStrg(1, 2) = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, " _
                            & "PRODS.Abreviacion AS Prod,  VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Fac_SCR AS `Var Fac`, " _
                            & "OUTL.GAS_ATTD_CANOPY_FP + OUTL.GAS_SELF_CANOPY_FP AS `PSA CT`, " _
                            & "OUTL.GAS_ATTD_NO_CANOPY_FP + OUTL.GAS_SELF_NO_CANOPY_FP AS `PSA ST`, " _
                            & " OUTL.GAS_OCT1_SFP AS `PSA C`, " _
                            & "OUTL.GAS_OCT2_SFP AS `PSA E`, " _
                            & "OUTL.Accessibility_Rating AS Acc, OUTL.Appearance_Rating AS Apa, " _
                            & " OUTL.Visibility_Rating AS Vis, OUTL.LotFront AS Frente, OUTL.LotDepth AS Fondo, OUTL.FORECOURT_LAYOUT AS `Layout`, " _
                            & " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344", "1") & "*CR." & Cual & " ,2) AS Dist " _
                            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
                            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
                            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
                            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
                            & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
                            & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
                            & " ORDER BY VVSR_TAC.Fac_SCR Desc, PRODS.ref_prod;"

            ' Product 3 version keeps only the identity, volume, score and Dist columns.
            SQLStrg(1, 3) = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, " _
                            & "PRODS.Abreviacion AS Prod,  VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Fac_SCR AS `Var Fac`, " _
                            & " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344", "1") & "* CR." & Cual & " ,2) AS Dist " _
                            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
                            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
                            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
                            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
                            & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
                            & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
                            & " ORDER BY VVSR_TAC.Fac_SCR Desc, PRODS.ref_prod;"


            ' Product 4 version reads the CNG and GNV columns of OUTL for the paired counts,
            ' access and layout.
            SQLStrg(1, 4) = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, " _
                            & "PRODS.Abreviacion AS Prod,  VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Fac_SCR AS `Var Fac`, " _
                            & "OUTL.CNG_CANOPY_SFP AS `PSA CT`, CNG_NO_CANOPY_SFP AS `PSA ST`,  " _
                            & "OUTL.GNV_Accesibilidad AS Acc, OUTL.Appearance_Rating AS Apa, " _
                            & " OUTL.Visibility_Rating AS Vis, OUTL.LotFront AS Frente, OUTL.LotDepth AS Fondo, OUTL.Disposicion_Islas_GNV AS `Layout`, " _
                            & " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344", "1") & "*CR." & Cual & " ,2) AS Dist " _
                            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
                            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
                            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
                            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
                            & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
                            & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
                            & " ORDER BY VVSR_TAC.Fac_SCR Desc, PRODS.ref_prod;"

            ' Location report, stored at the selected product's column and sorted by location
            ' volume, highest first. The SQL picks the traffic columns by product reference: 2
            ' reads the DSL columns, 4 the CNG columns, and any other the ADDRESS columns. The
            ' lookup text columns are named by the Language value, so LK must have a column with
            ' exactly that name.
            SQLStrg(2, Me.Product.ComboBox.SelectedValue) =
            "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, " _
            & "VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod,  " _
            & "VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.LOC_VOL AS `Vol Ubic`, " _
            & "VVSR_TAC.DMD_SCR AS `Var Deman`, VVSR_TAC.Traffic_SCR AS `Var Traf`, " _
            & " OUTL.ADDRESS_PRIMARY AS `C Principal`, if(" & Product.ComboBox.SelectedValue & _
            "=2,OUTL.DSL_ADR1_AADT_TRAFF,if(" & Product.ComboBox.SelectedValue & _
            "=4,OUTL.CNG_ADDR1_TRAFF,OUTL.ADDRESS1_TRAFFIC)) AS `Flujo P`, " _
            & " LK_BPrim." & Language & " AS `Separ P`, OUTL.ADDRESS_SECONDARY AS `C Secundaria`, " _
            & " if(" & Product.ComboBox.SelectedValue & _
            "=2,OUTL.DSL_ADR2_AADT_TRAFF,if(" & Product.ComboBox.SelectedValue & _
            "=4,OUTL.CNG_ADDR2_TRAFF,OUTL.ADDRESS2_TRAFFIC))  AS `Flujo S`, " _
            & " LK_BSec." & Language & " AS `Separ S`, " _
            & " LK_2Prim." & Language & " as `2 Princ`, " _
            & " LK_3ST." & Language & " As `3era Cll`," _
            & " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & Cual & " ,2) AS Dist " _
            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID" _
            & " left join LK as LK_3ST on (OUTL.ACCESS_TO_3RD_STREET = LK_3ST.BASE_CODE and LK_3ST.LK_GRP_NAME='Yes_NO') " _
            & " left join LK as LK_2Prim on (OUTL.ACCESS_2_PRIMARY_ST = LK_2Prim.BASE_CODE and LK_2Prim.LK_GRP_NAME='Yes_NO') " _
            & " left join LK as LK_BPrim on (OUTL.ADDRESS1_BARRIER = LK_BPrim.BASE_CODE and LK_BPrim.LK_GRP_NAME='ADDRESS_BARRIER') " _
            & " left join LK as LK_BSec on (OUTL.ADDRESS2_BARRIER = LK_BSec.BASE_CODE and LK_BSec.LK_GRP_NAME='ADDRESS_BARRIER') " _
            & " WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
            & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
            & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
            & " ORDER BY VVSR_TAC.LOC_VOL Desc, PRODS.ref_prod;"

            ' Price report for product 1, highest price score first. Attended prices are shown as
            ' stored, and self-serve prices with NULL replaced by 0.
            SQLStrg(3, 1) = "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod,  " _
                            & "VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Price_SCR AS `Var Price`, OUTL.GAS_ATTD_GRD1_PRICE AS Corriente, " _
                            & "OUTL.GAS_ATTD_GRD2_PRICE AS Super, OUTL.GAS_ATTD_GRD3_PRICE AS Extra, if(isnull(OUTL.GAS_Self_GRD1_PRICE),0,OUTL.GAS_Self_GRD1_PRICE) AS `Corr AS`, " _
                            & " if(isnull(OUTL.GAS_Self_GRD2_PRICE),0,OUTL.GAS_Self_GRD2_PRICE) AS `Super AS`, " _
                            & " if(isnull(OUTL.GAS_Self_GRD3_PRICE),0,OUTL.GAS_Self_GRD3_PRICE) AS `Extra AS`, " _
                            & " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & Cual & " ,2) AS Dist " _
                            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
                            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
                            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
                            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
                            & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
                            & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
                            & " ORDER BY VVSR_TAC.Price_SCR Desc, PRODS.ref_prod;"

            ' Product 2 version shows only the diesel prices.
            SQLStrg(3, 2) =
            "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `STORE ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod,  " _
            & "VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Price_SCR AS `Var Price`, " _
            & " OUTL.DSL_ATTD_GRD1_PRICE AS Diesel, OUTL.DSL_SELF_GRD1_PRICE AS `Diesel AS`, " _
            & " Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & Cual & " ,2) AS Dist " _
            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
            & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
            & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
            & " ORDER BY VVSR_TAC.Price_SCR Desc, PRODS.ref_prod;"


            ' Product 3 version shows gasoline, diesel and CNG prices together, without the NULL
            ' replacement.
            SQLStrg(3, 3) =
            "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `STORE ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " _
  & " VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Price_SCR AS `Var Price`, OUTL.GAS_ATTD_GRD1_PRICE AS Corriente, OUTL.GAS_ATTD_GRD2_PRICE AS Super, " _
  & " OUTL.GAS_Self_GRD1_PRICE AS `Corr AS`, OUTL.GAS_Self_GRD2_PRICE AS `Super AS`, " _
 & " OUTL.DSL_ATTD_GRD1_PRICE AS ACPM, OUTL.DSL_SELF_GRD1_PRICE AS `ACPM AS`, OUTL.CNG_PRICE AS GNV,  " _
  & "Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & Cual & " ,2) AS Dist " _
   & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
  & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
  & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
  & "WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
  & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
  & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
  & " ORDER BY VVSR_TAC.Price_SCR Desc, PRODS.ref_prod;"

            ' Product 4 version shows only the CNG price.
            SQLStrg(3, 4) =
            "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `STORE ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod, " _
  & " VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.Price_SCR AS `Var Price`, " _
  & " OUTL.CNG_PRICE AS GNV,  " _
  & "Round(" & If(My.Settings.TA_UNIT = "KM", "1.609344*", "1*") & "CR." & Cual & " ,2) AS Dist " _
   & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
  & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
  & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
  & "WHERE(((CR." & Cual & " ) <= " & Km & ") And ((VVSR_TAC.Ref_Prod) = " _
  & Product.ComboBox.SelectedValue & ") And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID _
  & " And CR.FR_OUTL_ID=" & myOutlID & ")" _
  & " ORDER BY VVSR_TAC.Price_SCR Desc, PRODS.ref_prod;"


            ' Merch. report for product 1. Horas prom is the mean daily opening hours over a week,
            ' (weekday hours × 5 + Saturday + Sunday) / 7; for example, (12×5 + 10 + 8) / 7 =
            ' 11.14, which rounds to 11. The four Merch. queries have no Dist column, so their
            ' last column is Restaurante, which the averaging and colouring then leave out.
            SQLStrg(4, 1) =
            "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `STORE ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod,  " _
            & "VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.MERCH_SCR AS `Var P Comer`,   " _
            & "round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`, " _
            & "OUTL.GAS_CREDIT_PCT AS `Crédito %`, " _
            & " OUTL.GAS_CREDIT_DAYS AS `Crédito dias`, " _
            & "OUTL.WSH_VOL AS `# Lav`, OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` , " _
            & "Credit_Card_Bank as `T Cred`, OUTL.SERV_ATM as `Cajero`, " _
            & "OUTL.SERV_KIOSK as `Kiosco`, OUTL.SERV_RESTAURANT as `Restaurante` " _
            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And CR.FR_OUTL_ID=" & myOutlID & " And ((VVSR_TAC.Ref_Prod) = " _
            & Product.ComboBox.SelectedValue & "))  And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & "" _
            & " ORDER BY VVSR_TAC.MERCH_SCR Desc, PRODS.ref_prod;"

            ' Product 2 version takes the credit days from the DSL business column.
            SQLStrg(4, 2) =
            "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod,  " _
            & "VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.MERCH_SCR AS `Var P Comer`,   " _
            & "round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`, " _
            & "OUTL.GAS_CREDIT_PCT AS `Crédito %`, " _
            & " DSL_BSNS_CREDIT_DAYS AS `Crédito dias`, OUTL.WSH_VOL AS `# Lav`, OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` , " _
            & "Credit_Card_Bank as `T Cred`, SERV_ATM as `Cajero`, " _
            & "SERV_KIOSK as `Kiosco`, SERV_RESTAURANT as `Restaurante` " _
            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And CR.FR_OUTL_ID=" & myOutlID & " And ((VVSR_TAC.Ref_Prod) = " _
            & Product.ComboBox.SelectedValue & ")) And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & "" _
            & " ORDER BY VVSR_TAC.MERCH_SCR Desc, PRODS.ref_prod;"

            ' Product 3 version drops the hours, credit, wash and oil-change columns.
            SQLStrg(4, 3) =
                        "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod,  " _
                        & "VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.MERCH_SCR AS `Var P Comer`,  " _
            & "OUTL.P3_VOL AS `Ventas T-C` , " _
            & "Credit_Card_Bank as `T Cred`, SERV_ATM as `Cajero`, " _
            & "SERV_KIOSK as `Kiosco`, SERV_RESTAURANT as `Restaurante` " _
            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
            & "WHERE(((CR." & Cual & " ) <= " & Km & ") And CR.FR_OUTL_ID=" & myOutlID & " And ((VVSR_TAC.Ref_Prod) = " _
            & Product.ComboBox.SelectedValue & ")) And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & "" _
            & " ORDER BY VVSR_TAC.MERCH_SCR Desc, PRODS.ref_prod;"

            ' Product 4 version takes the credit percent and days from the GNV columns.
            SQLStrg(4, 4) =
            "SELECT 1 as `Row`, VVSR_TAC.OUTL_ID as `EDS ID`, VVSR_TAC.BR_Name AS `Brand`, VVSR_TAC.OUTL_NAME AS Name, PRODS.Abreviacion AS Prod,  " _
            & "VVSR_TAC.CALC_VOL AS `Vol Actual`, VVSR_TAC.MERCH_SCR AS `Var P Comer`,   " _
            & "round(((`HOURS_OPEN_MON_FRI`*5)+(`HOURS_OPEN_SAt`)+(`HOURS_OPEN_SUN`))/7,0) AS `Horas prom`, " _
            & "OUTL.GNV_CREDITO_PERCENT AS `Crédito %`, " _
            & " GNV_CREDITO_DIAS AS `Crédito dias`, " _
            & "OUTL.WSH_VOL AS `# Lav`, OUTL.OIL_CHANGE_VOL AS `# Cambios`, OUTL.P3_VOL AS `Ventas T-C` , " _
            & "Credit_Card_Bank as `T Cred`, SERV_ATM as `Cajero`, " _
            & "SERV_KIOSK as `Kiosco`, SERV_RESTAURANT as `Restaurante` " _
            & " FROM ((VVSR_TAC INNER JOIN CR ON VVSR_TAC.OUTL_ID = CR.TO_OUTL_ID) " _
            & "INNER JOIN PRODS ON VVSR_TAC.Ref_Prod = PRODS.Ref_Prod) " _
            & "left join OUTL ON VVSR_TAC.OUTL_ID = OUTL.OUTL_ID " _
            & "WHERE(((CR." & Cual & " ) <= " & Km & ")And CR.FR_OUTL_ID=" & myOutlID & " And ((VVSR_TAC.Ref_Prod) = " _
            & Product.ComboBox.SelectedValue & ")) And VVSR_TAC.Tactic_ID=" & Active_TACTIC_ID & "" _
            & " ORDER BY VVSR_TAC.MERCH_SCR Desc, PRODS.ref_prod;"

            ' Writes the query about to run to the trace listeners, so the exact SQL can be
            ' checked when a report fails.
            Diagnostics.Trace.Write(SQLStrg(Indice, LAPROd))
            Dim MyDataSet As New DataSet
            Dim habitantes As Integer
            ' Runs only the entry at (Indice, LAPROd); the other queries built above are
            ' discarded.
            MyDataSet = BD.queryDataSet(SQLStrg(Indice, LAPROd))
            habitantes = MyDataSet.Tables(0).Rows.Count
            Dim myDTable As New DataTable
            ' NewRow creates a row with the result's columns but does not add it yet. It becomes
            ' the averages row and is placed last, so every later step can find it at the end.
            Dim newRow As DataRow = MyDataSet.Tables(0).NewRow

            ' The Brand text "Averages" is also the marker that the header-click handler uses to
            ' move this row back to the end.
            newRow("Brand") = "Averages"
            newRow("Name") = "Trade Area"
            Dim MiPromedio As Object
            Dim parametro As String

            ' Visits columns 5 to Count - 2, skipping the first five identity columns and the last
            ' column. For the General report's 21 columns, i runs from 0 to 14 and covers columns
            ' 5 to 19, leaving Dist out.
            For i As Integer = 0 To MyDataSet.Tables(0).Columns.Count - 7
                ' Only value-type columns are averaged; text columns stay empty in the averages
                ' row.
                If MyDataSet.Tables(0).Columns(i + 5).DataType.IsValueType Then
                    ' Zeros and NULLs are left out of the average, so missing data does not pull
                    ' it down: 100, 0 and 300 average to 200, not 133.
                    parametro = "(`" & MyDataSet.Tables(0).Columns(i + 5).ColumnName.ToString &
                    "` > 0) And (`" & MyDataSet.Tables(0).Columns(i + 5).ColumnName.ToString & "` IS Not Null)"
                    ' DataTable.Compute evaluates AVG over the rows matching the filter and
                    ' returns DBNull when none match. The averages row is not in the table yet, so
                    ' it never counts toward its own values.
                    MiPromedio = MyDataSet.Tables(0).Compute("AVG(`" & MyDataSet.Tables(0).Columns(i + 5).ColumnName.ToString & "`)", parametro)
                    If Not IsDBNull(MiPromedio) Then
                        ' Adding 0.5 before Int rounds halves up: 199.5 becomes 200, and 199.4
                        ' becomes 199.
                        newRow(i + 5) = Int(MiPromedio + 0.5)
                    Else
                        ' A column with no positive value averages to 0.
                        newRow(i + 5) = 0
                    End If
                End If
            Next
            ' Added after all station rows, so it is the grid's final row once bound.
            MyDataSet.Tables(0).Rows.Add(newRow)


            With DataGridView1
                ' Clearing the columns first lets the grid generate a fresh set from the new
                ' table, whose columns differ between reports.
                .Columns.Clear()
                .DataSource = MyDataSet.Tables(0)
            End With
            'Color si es número
            If Indice = 0 Then

                With DataGridView1
                    .EnableHeadersVisualStyles = False
                    'INVERSION
                    .Columns(5).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(6).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(7).HeaderCell.Style.BackColor = Color.Tomato
                    .Columns(8).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(9).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(10).HeaderCell.Style.BackColor = Color.Black
                    .Columns(10).HeaderCell.Style.ForeColor = Color.White
                    'DEMANDA
                    .Columns(11).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(11).ToolTipText = "Residential Support"
                    .Columns(12).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(12).ToolTipText = "Traffic"
                    'INVERSIN
                    .Columns(13).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(13).ToolTipText = "Facilities"
                    'MARCA
                    .Columns(14).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(14).ToolTipText = "Brand acceptance"
                    .Columns(15).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(15).ToolTipText = "Brand concept"
                    'PRECIO
                    .Columns(16).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(16).ToolTipText = "Price"
                    'MERCHANDISING
                    .Columns(17).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(17).ToolTipText = "Merchandising"
                    'AREA
                    .Columns(18).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(18).ToolTipText = "Area Score"
                    .Columns(19).HeaderCell.Style.BackColor = Color.Black
                    .Columns(19).HeaderCell.Style.ForeColor = Color.White
                    .Columns(19).ToolTipText = "operation"

                    ' Replaces the constant 1 from the SQL with positions 1, 2, 3 and so on.
                    ' Rows.Count - 2 stops before the averages row: 10 stations plus the averages
                    ' row make 11 rows, and rows 0 to 9 get numbered.
                    For i As Integer = 0 To .Rows.Count - 2
                        .Rows(i).Cells(0).Value = i + 1
                    Next
                    ' Each volume column from 6 to 10 is compared with the column to its left in
                    ' the same row: red when lower, blue when higher, black when equal. Only
                    ' station rows are coloured; for example, Vol Ubic 1000 and Vol Inver 1200
                    ' make Vol Inver blue.
                    For Columnas As Integer = 6 To 10
                        For filas As Integer = 0 To .RowCount - 2
                            If IsNumeric(.Item(Columnas, filas).Value) Then


                                If NZ(.Item(Columnas, filas).Value, 0) < NZ(.Item(Columnas - 1, filas).Value, 0) Then
                                    .Item(Columnas, filas).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(Columnas, filas).Value, 0) > NZ(.Item(Columnas - 1, filas).Value, 0) Then
                                    .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                Else
                                    .Item(Columnas, filas).Style.ForeColor = Color.Black
                                End If
                            End If
                        Next
                    Next
                    ' Columns from 11 on are compared with the averages row: red below it, blue
                    ' above it, black when equal. The averages row is included but always compares
                    ' equal to itself, so it stays black. The check below skips the last column,
                    ' Dist. For example, Var Dem 85 against an average of 90 is red.
                    For Columnas As Integer = 11 To .ColumnCount - 1
                        For filas As Integer = 0 To .RowCount - 1
                            If IsNumeric(.Item(Columnas, filas).Value) Then
                                If Not Columnas = .ColumnCount - 1 Then
                                    If NZ(.Item(Columnas, filas).Value, 0) < NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        .Item(Columnas, filas).Style.ForeColor = Color.Red
                                    ElseIf NZ(.Item(Columnas, filas).Value, 0) > NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                    Else
                                        .Item(Columnas, filas).Style.ForeColor = Color.Black
                                    End If
                                End If
                            End If
                        Next
                    Next
                End With
            Else
                ' Every other report compares columns 6 up to the one before last with the
                ' averages row, covering both station rows and the averages row itself.
                With DataGridView1
                    For i As Integer = 0 To .Rows.Count - 2
                        .Rows(i).Cells(0).Value = i + 1
                    Next
                    'Pintar las celdas si es diferente del promedio
                    For Columnas As Integer = 6 To .ColumnCount - 1
                        For filas As Integer = 0 To .RowCount - 1
                            If IsNumeric(.Item(Columnas, filas).Value) Then
                                If Not Columnas = .ColumnCount - 1 Then
                                    If NZ(.Item(Columnas, filas).Value, 0) < NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        ' In the Price report, the colours are reversed for the
                                        ' price columns after column 6: a price below the average
                                        ' is blue and one above it is red. Column 6, the price
                                        ' score, keeps the normal colours. For example, 9000
                                        ' against an average of 9200 is blue.
                                        If Indice = 3 And Columnas > 6 Then
                                            .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                        Else
                                            .Item(Columnas, filas).Style.ForeColor = Color.Red
                                        End If
                                    ElseIf NZ(.Item(Columnas, filas).Value, 0) > NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        If Indice = 3 And Columnas > 6 Then
                                            .Item(Columnas, filas).Style.ForeColor = Color.Red
                                        Else
                                            .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                        End If
                                    Else
                                        .Item(Columnas, filas).Style.ForeColor = Color.Black
                                    End If
                                End If
                            End If
                        Next
                    Next
                End With
            End If

            ' Runs after binding because it works on the generated columns, translating headers
            ' and applying number formats.
            addSeparadorMiles()
            ' Lineas is the number of rows the form is sized for, one more than the grid's row
            ' count and capped at 25: 10 rows give 11, and 30 rows give 25.
            Dim Lineas As Integer = IIf(Me.DataGridView1.Rows.Count + 1 > 25, 25, Me.DataGridView1.Rows.Count + 1)
            ' Beyond 25 rows, the form scrolls instead of growing.
            If Me.DataGridView1.Rows.Count > 25 Then
                Me.AutoScroll = True
            Else
                Me.AutoScroll = False
            End If
            ' The grid is made tall enough for all rows at the first row's height. Rows(0) exists
            ' even when no station matched, because the averages row is always added.
            Me.DataGridView1.Height = Me.DataGridView1.Rows.Count * Me.DataGridView1.Rows(0).Height()
            Dim Altura2 As Integer = Me.DataGridView1.Rows.Count * Me.DataGridView1.Rows(0).Height + ToolStrip1.Height + 2
            ' The form height fits Lineas rows plus the column headers, the toolbar's top and
            ' height, and a margin of 21. For example, 11 rows of 22 pixels with the 40-pixel
            ' header give 242 + 40 + toolbar + 21.
            Me.Height = ToolStrip1.Top + Lineas * (Me.DataGridView1.Rows(0).Height) + Me.DataGridView1.ColumnHeadersHeight + ToolStrip1.Height + 21
            DataGridView1.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Dim IndiceI As Integer
    ''' <summary>
    ''' Choosing a report rebuilds the grid for it and the current product; the -1 check skips any
    ''' moment when the list has no selection.
    ''' </summary>
    Private Sub Entornos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Entornos.SelectedIndexChanged
        Try
            If Not Me.Entornos.SelectedIndex = -1 Then
                Populate_Grid(Entornos.SelectedIndex, Product.ComboBox.SelectedValue)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Changing product reruns the current report for that product; nothing runs until a report is
    ''' selected.
    ''' </summary>
    Private Sub Producto_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Product.SelectedIndexChanged
        Try
            If Not Me.Entornos.SelectedIndex = -1 Then
                Populate_Grid(Entornos.SelectedIndex, Product.ComboBox.SelectedValue)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the current report and product. Populate_Grid reads the settings, outlet id and data
    ''' afresh on each call, so this picks up any change since the last run.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            If Not Me.Entornos.SelectedIndex = -1 Then
                Populate_Grid(Entornos.SelectedIndex, Product.ComboBox.SelectedValue)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Translates headers and sets number formats from each column's value type. It reads the
    ''' generated columns, so it has to run after DataSource is set.
    ''' </summary>
    Public Sub addSeparadorMiles()
        With DataGridView1
            For i As Integer = 0 To .ColumnCount - 1
                ' Each header is Utilities.Translated_Str of the column name, which is the SQL
                ' alias.
                .Columns(i).HeaderText = Utilities.Translated_Str(.Columns(i).Name)
            Next
            With DataGridView1
                For i As Integer = 0 To .ColumnCount - 1
                    ' Columns without a value type keep their default format.
                    If Not .Columns(i).ValueType Is Nothing Then
                        ' Any type whose name contains Int gets thousands separators and no
                        ' decimals, so 1234567 shows as 1,234,567. Because every placeholder is #,
                        ' a zero shows as an empty cell.
                        If .Columns(i).ValueType.Name.ToString.Contains("Int") Then
                            .Columns(i).DefaultCellStyle.Format = "###,###,###"
                        ElseIf .Columns(i).ValueType.Name = "Double" Or .Columns(i).ValueType.Name = "Decimal" Then
                            ' Columns with these names are shown as whole numbers even when stored
                            ' as Double or Decimal.
                            If .Columns(i).Name = "Dmd SCR" Or .Columns(i).Name = "Oper SCR" Or .Columns(i).Name = "Area SCR" Or .Columns(i).Name = "BC Scr" Then
                                .Columns(i).DefaultCellStyle.Format = "###,###,###"
                            Else
                                ' Other Double and Decimal columns show up to two decimals and
                                ' drop trailing zeros, so 1234.5 shows as 1,234.5.
                                .Columns(i).DefaultCellStyle.Format = "###,###,###.##"
                            End If
                        End If
                    End If
                Next
            End With
        End With
    End Sub
    Private Sub DataGridView1_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        Try
            ' The click has sorted the bound table, which moves the averages row among the
            ' stations. The rows are put back in the sorted order with the averages row last.
            Dim tabla As DataTable = DataGridView1.DataSource
            ' ToTable copies the rows in the view's current sort order, before the sort is cleared
            ' and the rows are removed.
            Dim ordenadas As DataTable = tabla.DefaultView.ToTable()
            ' With the sort cleared, the view follows the physical row order again, which the
            ' import below sets.
            tabla.DefaultView.Sort = ""
            tabla.Rows.Clear()
            ' OrderBy puts False before True and keeps equal keys in their existing order. The
            ' stations therefore keep the clicked order and the averages row goes to the end:
            ' sorted rows A, Averages, B come back as A, B, Averages.
            For Each fila As DataRow In ordenadas.Rows.Cast(Of DataRow).OrderBy(Function(f) f("Brand").ToString = "Averages")
                tabla.ImportRow(fila)
            Next
            'Pintar las celdas si es Invers 
            If IndiceI = 0 Then
                With DataGridView1
                    .EnableHeadersVisualStyles = False
                    'INVERSION
                    .Columns(5).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(6).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(7).HeaderCell.Style.BackColor = Color.Tomato
                    .Columns(8).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(9).HeaderCell.Style.BackColor = Color.Black
                    .Columns(9).HeaderCell.Style.ForeColor = Color.White
                    'DEMANDA
                    .Columns(10).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(10).ToolTipText = "Residential Support"
                    .Columns(11).HeaderCell.Style.BackColor = Color.MediumSeaGreen
                    .Columns(11).ToolTipText = "Traffic"
                    'INVERSIN
                    .Columns(12).HeaderCell.Style.BackColor = Color.Yellow
                    .Columns(12).ToolTipText = "Facilities"
                    'MARCA
                    .Columns(13).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(13).ToolTipText = "Brand acceptance"
                    .Columns(14).HeaderCell.Style.BackColor = Color.LightSalmon
                    .Columns(14).ToolTipText = "Brand concept"
                    'PRECIO
                    .Columns(15).HeaderCell.Style.BackColor = Color.Orange
                    .Columns(15).ToolTipText = "Price"
                    'MERCHANDISING
                    .Columns(16).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(16).ToolTipText = "Merchandising"
                    'AREA
                    .Columns(17).HeaderCell.Style.BackColor = Color.LightBlue
                    .Columns(17).ToolTipText = "Area Score"
                    .Columns(18).HeaderCell.Style.BackColor = Color.Black
                    .Columns(18).HeaderCell.Style.ForeColor = Color.White
                    .Columns(18).ToolTipText = "operation"

                    ' Renumbers the Row column 1, 2, 3 and so on in the new order, stopping before
                    ' the averages row.
                    For i As Integer = 0 To .Rows.Count - 2
                        .Rows(i).Cells(0).Value = i + 1
                    Next
                    ' Same left-neighbour comparison as in Populate_Grid for columns 6 to 10: red
                    ' when lower, blue when higher, black when equal, station rows only.
                    For Columnas As Integer = 6 To 10
                        For filas As Integer = 0 To .RowCount - 2
                            If IsNumeric(.Item(Columnas, filas).Value) Then


                                If NZ(.Item(Columnas, filas).Value, 0) < NZ(.Item(Columnas - 1, filas).Value, 0) Then
                                    .Item(Columnas, filas).Style.ForeColor = Color.Red
                                ElseIf NZ(.Item(Columnas, filas).Value, 0) > NZ(.Item(Columnas - 1, filas).Value, 0) Then
                                    .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                Else
                                    .Item(Columnas, filas).Style.ForeColor = Color.Black
                                End If
                            End If
                        Next
                    Next
                    ' Compares the columns from 11 on with the averages row, now found at the end
                    ' again, leaving out the last column.
                    For Columnas As Integer = 11 To .ColumnCount - 1
                        For filas As Integer = 0 To .RowCount - 1
                            If IsNumeric(.Item(Columnas, filas).Value) Then
                                If Not Columnas = .ColumnCount - 1 Then
                                    If NZ(.Item(Columnas, filas).Value, 0) < NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        .Item(Columnas, filas).Style.ForeColor = Color.Red
                                    ElseIf NZ(.Item(Columnas, filas).Value, 0) > NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                    Else
                                        .Item(Columnas, filas).Style.ForeColor = Color.Black
                                    End If
                                End If
                            End If
                        Next
                    Next
                End With
            Else
                With DataGridView1
                    For i As Integer = 0 To .Rows.Count - 2
                        .Rows(i).Cells(0).Value = i + 1
                    Next
                    'Pintar las celdas si es diferente del promedio
                    For Columnas As Integer = 6 To .ColumnCount - 1
                        For filas As Integer = 0 To .RowCount - 1
                            If IsNumeric(.Item(Columnas, filas).Value) Then
                                If Not Columnas = .ColumnCount - 1 Then
                                    If NZ(.Item(Columnas, filas).Value, 0) < NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        If IndiceI = 3 And Columnas > 6 Then
                                            .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                        Else
                                            .Item(Columnas, filas).Style.ForeColor = Color.Red
                                        End If
                                    ElseIf NZ(.Item(Columnas, filas).Value, 0) > NZ(.Item(Columnas, .Rows.Count - 1).Value, 0) Then
                                        If IndiceI = 3 And Columnas > 6 Then
                                            .Item(Columnas, filas).Style.ForeColor = Color.Red
                                        Else
                                            .Item(Columnas, filas).Style.ForeColor = Color.Blue
                                        End If
                                    Else
                                        .Item(Columnas, filas).Style.ForeColor = Color.Black
                                    End If
                                End If
                            End If
                        Next
                    Next
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub


End Class
