' Fills one form control from the record in dr and flags the control when dr2 holds a different
' value for the same column. The control's Tag (or a radio button's BCGfield) names the column to
' read. fillControls chooses a branch by the control's type and writes the dr value into the
' control. Where the dr2 value differs, it puts that value in a tooltip and paints the text
' Chocolate.
Imports System.Data.OleDb
Imports System
Imports System.Math
Imports System.Drawing
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.Grid
Imports System.Globalization

Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields hold the cast control for the current fillControls call and are overwritten on
    ''' each call.
    ''' </summary>
    Dim combo As ComboBox
    Dim comboBCGa As ComboDORVANEX
    Dim myCheckbox As CheckBox
#Region "RUTINAS"

    Sub fillControls(ByVal cntl1 As Object)

        If TypeOf cntl1 Is ComboDORVANEX Then
            comboBCGa = cntl1
            If comboBCGa.DataSource Is Nothing Then
            Else
                comboBCGa.DataSource.Clear()
            End If
            ' This is the table's shared default view, so each call replaces the RowFilter left by
            ' the previous call.
            Dim myView As DataView = tabComboDORVANEX.DefaultView.Table.DefaultView
            myView.RowFilter = "[LK_GRP_NAME] = '" & comboBCGa.LookUp & "'"
            If myView.Count > 0 Then
                Utilities.FillComboBox(comboBCGa, myView.ToTable, False, "")
                ' An empty Tag means no column is bound, so the combo keeps its default selection;
                ' a DBNull value selects 0.
                If comboBCGa.Tag <> "" Then
                    comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, (dr(comboBCGa.Tag)))
                End If
            End If
            ' AndAlso stops dr and dr2 from being indexed with an empty column name.
            If comboBCGa.Tag <> "" AndAlso NZ(dr(comboBCGa.Tag), 0) <> NZ(dr2(comboBCGa.Tag), 0) Then
                If IsDBNull(dr2(comboBCGa.Tag)) Then
                    ToolTip1.SetToolTip(comboBCGa, "NULL")
                Else
                    comboBCGa.SelectedValue = (dr2(comboBCGa.Tag))
                    ToolTip1.SetToolTip(comboBCGa, comboBCGa.Text)
                End If
                comboBCGa.SelectedValue = IIf(IsDBNull(dr(comboBCGa.Tag)), 0, (dr(comboBCGa.Tag)))
                comboBCGa.ForeColor = Color.Chocolate
            End If
        ElseIf TypeOf cntl1 Is ComboBox Then
            combo = cntl1
            combo.Items.Clear()
            ' Same trick as the lookup combo: index to the dr2 value to read its Text, then reset
            ' to the dr value below.
            combo.SelectedIndex = NZ(dr2(combo.Tag), 0)
            If NZ(dr(combo.Tag), 0) <> NZ(dr2(combo.Tag), 0) Then
                ToolTip1.SetToolTip(combo, combo.Text)
                combo.ForeColor = Color.Chocolate
            End If
            combo.SelectedIndex = NZ(dr(combo.Tag), 0)

        ElseIf TypeOf cntl1 Is TextBox Then
            ' A leading "#" marks a numeric column; Right(Tag, Len-1) strips it, so "#LATY_NUM"
            ' reads column LATY_NUM.
            If Microsoft.VisualBasic.Left(cntl1.Tag, 1) = "#" Then
                If cntl1.Tag.ToString.ToUpper = "#LATY_NUM" Or cntl1.Tag.ToString.ToUpper = "#LONX_NUM" Then
                    ' Latitude and longitude columns are rounded to 6 decimal places instead of
                    ' being formatted as whole numbers.
                    cntl1.Text = LatinAmerica.DORVANEXRound(NZ(dr.Item(Microsoft.VisualBasic.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0), 6)
                Else
                    Dim dblText As Double
                    dblText = Double.Parse(NZ(dr.Item(Microsoft.VisualBasic.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0))
                    ' Zero is shown as a single space; otherwise N0 rounds and groups, e.g. 1234.6
                    ' shows as "1,235" under an en-US culture.
                    If dblText = 0 Then
                        cntl1.Text = " "
                    Else
                        cntl1.Text = dblText.ToString("N0", CultureInfo.CurrentCulture.NumberFormat)
                    End If
                End If


                If NZ(dr.Item(Microsoft.VisualBasic.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0) <> NZ(dr2.Item(Microsoft.VisualBasic.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), 0) Then
                    ToolTip1.SetToolTip(cntl1, NZ(dr2.Item(Microsoft.VisualBasic.Right(cntl1.Tag, Len(cntl1.Tag) - 1)), ""))
                    cntl1.ForeColor = Color.Chocolate
                End If
            Else
                If cntl1.Tag <> "" Then
                    cntl1.Text = NZ(dr.Item(cntl1.Tag), "")
                    If NZ(dr.Item(cntl1.Tag), 0) <> NZ(dr2.Item(cntl1.Tag), 0) Then
                        ToolTip1.SetToolTip(cntl1, NZ(dr2.Item(cntl1.Tag), ""))
                        cntl1.ForeColor = Color.Chocolate
                    End If
                End If
            End If
        ElseIf TypeOf cntl1 Is GroupBox Then  'combinacion de grupo
            For Each ctl As Object In cntl1.Controls  'busca los radiobutton dorvanex
                ' A radio button is checked when its field value equals its Tag; the others in the
                ' group are left as they are.
                If TypeOf ctl Is RadioButtonDORVANEX Then
                    radioDORVANEX = ctl
                    radioDORVANEX = ctl
                    If radioDORVANEX.BCGfield.Length > 0 Then
                        If NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                            radioDORVANEX.Checked = True
                        End If

                        If NZ(dr.Item(radioDORVANEX.BCGfield), 0) <> NZ(dr2.Item(radioDORVANEX.BCGfield), 0) Then
                            ToolTip1.SetToolTip(radioDORVANEX, NZ(dr2.Item(radioDORVANEX.BCGfield), "0"))
                            radioDORVANEX.ForeColor = Color.Chocolate
                        End If

                    End If
                End If
            Next

        ElseIf TypeOf cntl1 Is CheckBox Then
            myCheckbox = cntl1
            ' Only a stored value of 1 checks the box; any other value, including the NZ default,
            ' unchecks it.
            If NZ(dr.Item(myCheckbox.Tag), 0) = 1 Then
                myCheckbox.CheckState = CheckState.Checked
            Else
                myCheckbox.CheckState = CheckState.Unchecked
            End If
            If NZ(dr.Item(myCheckbox.Tag), 0) <> NZ(dr2.Item(myCheckbox.Tag), 0) Then
                ToolTip1.SetToolTip(myCheckbox, NZ(dr2.Item(cntl1.Tag), ""))
                myCheckbox.ForeColor = Color.Chocolate
            End If

        End If


    End Sub
#End Region
End Class
