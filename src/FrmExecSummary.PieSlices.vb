Imports ZedGraph

Imports System.Linq
Partial Public Class FrmExecSummary
    Inherits Syncfusion.Windows.Forms.MetroForm

    ''' <summary>
    ''' Adds slices for dtPie to mypane. Only the row count and, in the six-to-ten-row branches, the
    ''' Brand column of dtPie are read. Values and label text come from pie_val and Pie_Title.
    ''' Displacement gives each slice's pull-out from the centre as a fraction of the radius. For
    ''' one to twelve rows, each of the three arrays must hold at least Rows.Count entries, because
    ''' every index up to Rows.Count - 1 is read without a check. Extra entries are ignored. Nothing
    ''' is cleared from the pane first, so a second call on the same pane adds a second set of
    ''' slices.
    ''' </summary>
    Sub Add_Pie(ByVal pie_val As Double(), ByVal Colorcito As Color(), ByVal Displacement As Double(), ByVal Pie_Title As String(), ByVal dtPie As DataTable, ByVal mypane As GraphPane)
        ' Holds the current row only inside the highlighting loops. Branches without such a loop
        ' never assign it.
        Dim drSource As DataRow
        ' The branch depends on the table's row count, not on the array lengths. Example: with 3
        ' rows and a pie_val of length 5, only pie_val(0) to pie_val(2) become slices and the last
        ' two values are never drawn.
        If dtPie.Rows.Count = 1 Then
            ' Both colour arguments are the same Brand_Color result, so ZedGraph's gradient
            ' between them is one solid colour. The fill angle (45 here, and 30, 10 or 0.1 in
            ' other branches) therefore changes nothing visible. The label text is the title, " -
            ' ", the value formatted with "###,###", and a line feed. Example: title "A" and value
            ' 1234567.4 give "A - 1,234,567" in a culture that groups digits with commas. A value
            ' of 0 formats to an empty string, giving "A - ".
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))

            ' Name_Percent makes ZedGraph show the slice's label text with its share of the total
            ' of the pie slices on the pane. The line feed that ends the label text moves the
            ' percentage to a new line. Any slices already on mypane also count toward that total.
            myPie.LabelType = PieLabelType.Name_Percent


        ElseIf dtPie.Rows.Count = 2 Then
            ' Two rows: both slices use the same label form and fill angle as the one-row case.
            ' Example: values 300 and 100 give slices of 75% and 25%, labelled "X - 300" and "Y -
            ' 100" above their percentages.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))

            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
        ElseIf dtPie.Rows.Count = 3 Then
            ' Three rows: slices 0 to 2 are built the same way as before, and their label type is
            ' set only after all three are added.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent

        ElseIf dtPie.Rows.Count = 4 Then
            ' Up to four rows, every label ends with a line feed. From the five-row branch on,
            ' some later slices drop it, so their percentage is no longer pushed to a new line.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
        ElseIf dtPie.Rows.Count = 5 Then
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            ' The fifth slice drops the trailing line feed and uses fill angle 30. Since both
            ' colours match, only its label layout differs from the first four.
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
        ElseIf dtPie.Rows.Count = 6 Then
            ' Six rows: the first four labels keep the line feed and the fifth and sixth do not.
            ' These six variables are the targets of the highlighting pass below.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            For I = 0 To dtPie.Rows.Count - 1
                ' Reading drSource("Brand") needs the table to have a Brand column. DataRow throws
                ' when the named column is missing.
                drSource = dtPie.Rows(I)
                ' The Brand cell is an Object, compared late-bound with each of Client_Name1 to
                ' Client_Name4. VB's Or evaluates all four comparisons, but a row that matches
                ' more than one name still restyles its slice only once.
                If drSource("Brand") = Client_Name1 Or drSource("Brand") = Client_Name2 Or drSource("Brand") = Client_Name3 Or drSource("Brand") = Client_Name4 Then
                    ' The Case value is I + 1, so Case 2 is the second row and myPie1. This Select
                    ' has no Case 1, so a match on the first row leaves myPie's label as built.
                    ' Case 2 only recolours the label, without enlarging or bolding it.
                    Select Case I + 1
                        Case 2
                            myPie1.LabelDetail.FontSpec.FontColor = Color.Blue


                        Case 3
                            myPie2.LabelDetail.FontSpec.FontColor = Color.Blue
                            ' The size grows by 1 from the label's current size. Each row is
                            ' visited once, so each slice grows at most once. Example: a 10-point
                            ' label becomes an 11-point, bold, blue label.
                            myPie2.LabelDetail.FontSpec.Size = myPie2.LabelDetail.FontSpec.Size + 1
                            myPie2.LabelDetail.FontSpec.IsBold = True
                        Case 4
                            myPie3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie3.LabelDetail.FontSpec.Size = myPie3.LabelDetail.FontSpec.Size + 1
                            myPie3.LabelDetail.FontSpec.IsBold = True
                        Case 5
                            myPie4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie4.LabelDetail.FontSpec.Size = myPie4.LabelDetail.FontSpec.Size + 1
                            myPie4.LabelDetail.FontSpec.IsBold = True
                        Case 6
                            myPie5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie5.LabelDetail.FontSpec.Size = myPie5.LabelDetail.FontSpec.Size + 1
                            myPie5.LabelDetail.FontSpec.IsBold = True
                    End Select
                End If
            Next
        ElseIf dtPie.Rows.Count = 7 Then
            ' Seven rows: every slice uses fill angle 45. Slices 4 to 6 have no line feed in their
            ' labels.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 45, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 45, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim myPie6 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 45, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            myPie6.LabelType = PieLabelType.Name_Percent
            For I = 0 To dtPie.Rows.Count - 1
                drSource = dtPie.Rows(I)
                If drSource("Brand") = Client_Name1 Or drSource("Brand") = Client_Name2 Or drSource("Brand") = Client_Name3 Or drSource("Brand") = Client_Name4 Then
                    ' In this branch the first, second and seventh labels grow by 2 points, and
                    ' the third to sixth grow by 1.
                    Select Case I + 1

                        Case 1
                            myPie.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie.LabelDetail.FontSpec.Size = myPie.LabelDetail.FontSpec.Size + 2
                            myPie.LabelDetail.FontSpec.IsBold = True
                        Case 2
                            myPie1.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie1.LabelDetail.FontSpec.Size = myPie1.LabelDetail.FontSpec.Size + 2
                            myPie1.LabelDetail.FontSpec.IsBold = True
                        Case 3
                            myPie2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie2.LabelDetail.FontSpec.Size = myPie2.LabelDetail.FontSpec.Size + 1
                            myPie2.LabelDetail.FontSpec.IsBold = True
                        Case 4
                            myPie3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie3.LabelDetail.FontSpec.Size = myPie3.LabelDetail.FontSpec.Size + 1
                            myPie3.LabelDetail.FontSpec.IsBold = True
                        Case 5
                            myPie4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie4.LabelDetail.FontSpec.Size = myPie4.LabelDetail.FontSpec.Size + 1
                            myPie4.LabelDetail.FontSpec.IsBold = True
                        Case 6
                            myPie5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie5.LabelDetail.FontSpec.Size = myPie5.LabelDetail.FontSpec.Size + 1
                            myPie5.LabelDetail.FontSpec.IsBold = True
                        Case 7
                            myPie6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie6.LabelDetail.FontSpec.Size = myPie6.LabelDetail.FontSpec.Size + 2
                            myPie6.LabelDetail.FontSpec.IsBold = True

                    End Select
                End If
            Next
        ElseIf dtPie.Rows.Count = 8 Then
            ' Eight rows: all slices use fill angle 45, and the labels of slices 4 to 7 have no
            ' line feed.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 45, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 45, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim myPie6 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 45, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim myPie7 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 45, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))

            ' In this branch the font changes run before LabelType is set. The order gives the
            ' same result, because label type and label font are separate properties of the slice.
            For I = 0 To dtPie.Rows.Count - 1
                drSource = dtPie.Rows(I)
                If drSource("Brand") = Client_Name1 Or drSource("Brand") = Client_Name2 Or drSource("Brand") = Client_Name3 Or drSource("Brand") = Client_Name4 Then
                    ' Every matching row in this branch enlarges its label by 2 points, turns it
                    ' blue and makes it bold.
                    Select Case I + 1

                        Case 1
                            myPie.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie.LabelDetail.FontSpec.Size = myPie.LabelDetail.FontSpec.Size + 2
                            myPie.LabelDetail.FontSpec.IsBold = True
                        Case 2
                            myPie1.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie1.LabelDetail.FontSpec.Size = myPie1.LabelDetail.FontSpec.Size + 2
                            myPie1.LabelDetail.FontSpec.IsBold = True
                        Case 3
                            myPie2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie2.LabelDetail.FontSpec.Size = myPie2.LabelDetail.FontSpec.Size + 2
                            myPie2.LabelDetail.FontSpec.IsBold = True
                        Case 4
                            myPie3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie3.LabelDetail.FontSpec.Size = myPie3.LabelDetail.FontSpec.Size + 2
                            myPie3.LabelDetail.FontSpec.IsBold = True
                        Case 5
                            myPie4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie4.LabelDetail.FontSpec.Size = myPie4.LabelDetail.FontSpec.Size + 2
                            myPie4.LabelDetail.FontSpec.IsBold = True
                        Case 6
                            myPie5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie5.LabelDetail.FontSpec.Size = myPie5.LabelDetail.FontSpec.Size + 2
                            myPie5.LabelDetail.FontSpec.IsBold = True
                        Case 7
                            myPie6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie6.LabelDetail.FontSpec.Size = myPie6.LabelDetail.FontSpec.Size + 2
                            myPie6.LabelDetail.FontSpec.IsBold = True
                        Case 8
                            myPie7.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie7.LabelDetail.FontSpec.Size = myPie7.LabelDetail.FontSpec.Size + 2
                            myPie7.LabelDetail.FontSpec.IsBold = True
                    End Select
                End If
            Next
            ' LabelType is set here for all eight slices, after the highlighting loop.
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            myPie6.LabelType = PieLabelType.Name_Percent
            myPie7.LabelType = PieLabelType.Name_Percent
        ElseIf dtPie.Rows.Count = 9 Then
            ' Nine rows: slices 0 to 3 keep the line feed. Fill angles step down to 30 for slices
            ' 4 to 6 and to 10 for slices 7 and 8, which looks the same because the colours match.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim myPie6 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim myPie7 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim myPie8 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))

            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            myPie6.LabelType = PieLabelType.Name_Percent
            myPie7.LabelType = PieLabelType.Name_Percent
            myPie8.LabelType = PieLabelType.Name_Percent
            ' The loop covers rows 0 to 8, one for each of the nine slice variables.
            For I = 0 To dtPie.Rows.Count - 1
                drSource = dtPie.Rows(I)
                ' Each matching row in the nine-row branch gets blue text, bold and a 2-point
                ' larger size.
                If drSource("Brand") = Client_Name1 Or drSource("Brand") = Client_Name2 Or drSource("Brand") = Client_Name3 Or drSource("Brand") = Client_Name4 Then
                    Select Case I + 1

                        Case 1
                            myPie.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie.LabelDetail.FontSpec.Size = myPie.LabelDetail.FontSpec.Size + 2
                            myPie.LabelDetail.FontSpec.IsBold = True
                        Case 2
                            myPie1.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie1.LabelDetail.FontSpec.Size = myPie1.LabelDetail.FontSpec.Size + 2
                            myPie1.LabelDetail.FontSpec.IsBold = True
                        Case 3
                            myPie2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie2.LabelDetail.FontSpec.Size = myPie2.LabelDetail.FontSpec.Size + 2
                            myPie2.LabelDetail.FontSpec.IsBold = True
                        Case 4
                            myPie3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie3.LabelDetail.FontSpec.Size = myPie3.LabelDetail.FontSpec.Size + 2
                            myPie3.LabelDetail.FontSpec.IsBold = True
                        Case 5
                            myPie4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie4.LabelDetail.FontSpec.Size = myPie4.LabelDetail.FontSpec.Size + 2
                            myPie4.LabelDetail.FontSpec.IsBold = True
                        Case 6
                            myPie5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie5.LabelDetail.FontSpec.Size = myPie5.LabelDetail.FontSpec.Size + 2
                            myPie5.LabelDetail.FontSpec.IsBold = True
                        Case 7
                            myPie6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie6.LabelDetail.FontSpec.Size = myPie6.LabelDetail.FontSpec.Size + 2
                            myPie6.LabelDetail.FontSpec.IsBold = True
                        Case 8
                            myPie7.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie7.LabelDetail.FontSpec.Size = myPie7.LabelDetail.FontSpec.Size + 2
                            myPie7.LabelDetail.FontSpec.IsBold = True
                        ' Case 9 sets IsBold before Size. The order makes no difference, and the
                        ' result equals the other cases in this branch.
                        Case 9
                            myPie8.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie8.LabelDetail.FontSpec.IsBold = True
                            myPie8.LabelDetail.FontSpec.Size = myPie8.LabelDetail.FontSpec.Size + 2
                    End Select
                End If
            Next

        ElseIf dtPie.Rows.Count = 10 Then
            ' Ten rows: every slice uses fill angle 0.1. With matching colours this looks no
            ' different from the other branches.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 0.1, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 0.1, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 0.1, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 0.1, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 0.1, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 0.1, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim myPie6 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 0.1, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim myPie7 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 0.1, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim myPie8 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 0.1, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim myPie9 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 0.1, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            ' Tag stores the formatted value on the first six slices. This method does not set Tag
            ' on myPie6 to myPie9 and never reads it. Example: 2500 is stored as "2,500", and 0 is
            ' stored as an empty string.
            myPie.Tag = Format(pie_val(0), "###,###")
            myPie1.Tag = Format(pie_val(1), "###,###")
            myPie2.Tag = Format(pie_val(2), "###,###")
            myPie3.Tag = Format(pie_val(3), "###,###")
            myPie4.Tag = Format(pie_val(4), "###,###")
            myPie5.Tag = Format(pie_val(5), "###,###")
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            myPie6.LabelType = PieLabelType.Name_Percent
            myPie7.LabelType = PieLabelType.Name_Percent
            myPie8.LabelType = PieLabelType.Name_Percent
            myPie9.LabelType = PieLabelType.Name_Percent
            ' The loop covers rows 0 to 9, one for each of the ten slice variables.
            For I = 0 To dtPie.Rows.Count - 1
                drSource = dtPie.Rows(I)
                ' Each match in this branch enlarges the label by 2 points, except Case 10, which
                ' is handled differently below.
                If drSource("Brand") = Client_Name1 Or drSource("Brand") = Client_Name2 Or drSource("Brand") = Client_Name3 Or drSource("Brand") = Client_Name4 Then
                    Select Case I + 1
                        Case 1
                            myPie.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie.LabelDetail.FontSpec.Size = myPie.LabelDetail.FontSpec.Size + 2
                            myPie.LabelDetail.FontSpec.IsBold = True
                        Case 2
                            myPie1.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie1.LabelDetail.FontSpec.Size = myPie1.LabelDetail.FontSpec.Size + 2
                            myPie1.LabelDetail.FontSpec.IsBold = True
                        Case 3
                            myPie2.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie2.LabelDetail.FontSpec.Size = myPie2.LabelDetail.FontSpec.Size + 2
                            myPie2.LabelDetail.FontSpec.IsBold = True
                        Case 4
                            myPie3.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie3.LabelDetail.FontSpec.Size = myPie3.LabelDetail.FontSpec.Size + 2
                            myPie3.LabelDetail.FontSpec.IsBold = True
                        Case 5
                            myPie4.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie4.LabelDetail.FontSpec.Size = myPie4.LabelDetail.FontSpec.Size + 2
                            myPie4.LabelDetail.FontSpec.IsBold = True
                        Case 6
                            myPie5.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie5.LabelDetail.FontSpec.Size = myPie5.LabelDetail.FontSpec.Size + 2
                            myPie5.LabelDetail.FontSpec.IsBold = True
                        Case 7
                            myPie6.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie6.LabelDetail.FontSpec.Size = myPie6.LabelDetail.FontSpec.Size + 2
                            myPie6.LabelDetail.FontSpec.IsBold = True
                        Case 8
                            myPie7.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie7.LabelDetail.FontSpec.Size = myPie7.LabelDetail.FontSpec.Size + 2
                            myPie7.LabelDetail.FontSpec.IsBold = True
                        Case 9
                            myPie8.LabelDetail.FontSpec.FontColor = Color.Blue
                            myPie8.LabelDetail.FontSpec.IsBold = True
                            myPie8.LabelDetail.FontSpec.Size = myPie8.LabelDetail.FontSpec.Size + 2
                        ' Case 10 only turns the tenth label blue. It is not bolded or enlarged.
                        Case 10
                            myPie9.LabelDetail.FontSpec.FontColor = Color.Blue
                    End Select
                End If

            Next
            ' These absolute sizes run after the loop, so the eighth to tenth labels end at size 5
            ' even when highlighting enlarged them. Colour and bold from the loop remain. Example:
            ' a matching eighth row first gets +2, then is set to 5.
            myPie7.LabelDetail.FontSpec.Size = 5
            myPie8.LabelDetail.FontSpec.Size = 5
            myPie9.LabelDetail.FontSpec.Size = 5
        ElseIf dtPie.Rows.Count = 11 Then
            ' Eleven rows: there is no highlighting pass, so the Client_Name values have no effect
            ' here. Slices 0 to 4 keep the line feed and the later slices do not.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###") & Chr(10))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###") & Chr(10))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###") & Chr(10))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###") & Chr(10))
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###") & Chr(10))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim myPie6 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            ' Fill angles go 10 for slices 7 to 9 and back to 30 for slice 10, with no visible
            ' effect because both colours of each slice match.
            Dim myPie7 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim myPie8 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim myPie9 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 10, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            Dim myPie10 As PieItem = mypane.AddPieSlice(pie_val(10), Brand_Color(Pie_Title(10)), Brand_Color(Pie_Title(10)), 30, Displacement(10), Pie_Title(10) & " - " & Format(pie_val(10), "###,###"))
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            myPie6.LabelType = PieLabelType.Name_Percent
            myPie7.LabelType = PieLabelType.Name_Percent
            myPie8.LabelType = PieLabelType.Name_Percent
            myPie9.LabelType = PieLabelType.Name_Percent
            ' All eleven slices get Name_Percent, and no slice gets a Tag or a changed font in
            ' this branch.
            myPie10.LabelType = PieLabelType.Name_Percent


        ElseIf dtPie.Rows.Count = 12 Then
            ' Twelve rows: no label ends with a line feed, so each percentage follows its label
            ' text instead of starting a new line. There is no highlighting pass.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###"))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###"))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###"))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###"))
            ' Slices 4 to 6, 10 and 11 use fill angle 30, and slices 7 to 9 use 10.
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim myPie6 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim myPie7 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim myPie8 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim myPie9 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 10, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            Dim myPie10 As PieItem = mypane.AddPieSlice(pie_val(10), Brand_Color(Pie_Title(10)), Brand_Color(Pie_Title(10)), 30, Displacement(10), Pie_Title(10) & " - " & Format(pie_val(10), "###,###"))
            Dim myPie11 As PieItem = mypane.AddPieSlice(pie_val(11), Brand_Color(Pie_Title(11)), Brand_Color(Pie_Title(11)), 30, Displacement(11), Pie_Title(11) & " - " & Format(pie_val(11), "###,###"))
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            myPie6.LabelType = PieLabelType.Name_Percent
            myPie7.LabelType = PieLabelType.Name_Percent
            myPie8.LabelType = PieLabelType.Name_Percent
            myPie9.LabelType = PieLabelType.Name_Percent
            myPie10.LabelType = PieLabelType.Name_Percent
            myPie11.LabelType = PieLabelType.Name_Percent

        ElseIf dtPie.Rows.Count > 12 Then

            ' More than twelve rows: the first twelve as in the branch above, then the rest, one
            ' slice each, up to the size of the arrays. An empty table draws no slice.
            Dim myPie As PieItem = mypane.AddPieSlice(pie_val(0), Brand_Color(Pie_Title(0)), Brand_Color(Pie_Title(0)), 45, Displacement(0), Pie_Title(0) & " - " & Format(pie_val(0), "###,###"))
            Dim myPie1 As PieItem = mypane.AddPieSlice(pie_val(1), Brand_Color(Pie_Title(1)), Brand_Color(Pie_Title(1)), 45, Displacement(1), Pie_Title(1) & " - " & Format(pie_val(1), "###,###"))
            Dim myPie2 As PieItem = mypane.AddPieSlice(pie_val(2), Brand_Color(Pie_Title(2)), Brand_Color(Pie_Title(2)), 45, Displacement(2), Pie_Title(2) & " - " & Format(pie_val(2), "###,###"))
            Dim myPie3 As PieItem = mypane.AddPieSlice(pie_val(3), Brand_Color(Pie_Title(3)), Brand_Color(Pie_Title(3)), 45, Displacement(3), Pie_Title(3) & " - " & Format(pie_val(3), "###,###"))
            Dim myPie4 As PieItem = mypane.AddPieSlice(pie_val(4), Brand_Color(Pie_Title(4)), Brand_Color(Pie_Title(4)), 30, Displacement(4), Pie_Title(4) & " - " & Format(pie_val(4), "###,###"))
            Dim myPie5 As PieItem = mypane.AddPieSlice(pie_val(5), Brand_Color(Pie_Title(5)), Brand_Color(Pie_Title(5)), 30, Displacement(5), Pie_Title(5) & " - " & Format(pie_val(5), "###,###"))
            Dim myPie6 As PieItem = mypane.AddPieSlice(pie_val(6), Brand_Color(Pie_Title(6)), Brand_Color(Pie_Title(6)), 30, Displacement(6), Pie_Title(6) & " - " & Format(pie_val(6), "###,###"))
            Dim myPie7 As PieItem = mypane.AddPieSlice(pie_val(7), Brand_Color(Pie_Title(7)), Brand_Color(Pie_Title(7)), 10, Displacement(7), Pie_Title(7) & " - " & Format(pie_val(7), "###,###"))
            Dim myPie8 As PieItem = mypane.AddPieSlice(pie_val(8), Brand_Color(Pie_Title(8)), Brand_Color(Pie_Title(8)), 10, Displacement(8), Pie_Title(8) & " - " & Format(pie_val(8), "###,###"))
            Dim myPie9 As PieItem = mypane.AddPieSlice(pie_val(9), Brand_Color(Pie_Title(9)), Brand_Color(Pie_Title(9)), 10, Displacement(9), Pie_Title(9) & " - " & Format(pie_val(9), "###,###"))
            Dim myPie10 As PieItem = mypane.AddPieSlice(pie_val(10), Brand_Color(Pie_Title(10)), Brand_Color(Pie_Title(10)), 30, Displacement(10), Pie_Title(10) & " - " & Format(pie_val(10), "###,###"))
            Dim myPie11 As PieItem = mypane.AddPieSlice(pie_val(11), Brand_Color(Pie_Title(11)), Brand_Color(Pie_Title(11)), 30, Displacement(11), Pie_Title(11) & " - " & Format(pie_val(11), "###,###"))
            ' The twelve fixed slices get the same label type as in the twelve-row branch before
            ' the remaining rows are added.
            myPie.LabelType = PieLabelType.Name_Percent
            myPie1.LabelType = PieLabelType.Name_Percent
            myPie2.LabelType = PieLabelType.Name_Percent
            myPie3.LabelType = PieLabelType.Name_Percent
            myPie4.LabelType = PieLabelType.Name_Percent
            myPie5.LabelType = PieLabelType.Name_Percent
            myPie6.LabelType = PieLabelType.Name_Percent
            myPie7.LabelType = PieLabelType.Name_Percent
            myPie8.LabelType = PieLabelType.Name_Percent
            myPie9.LabelType = PieLabelType.Name_Percent
            myPie10.LabelType = PieLabelType.Name_Percent
            myPie11.LabelType = PieLabelType.Name_Percent
            ' The upper bound is the smaller of the row count and pie_val's length, so a shorter
            ' pie_val ends the loop early. Pie_Title and Displacement are read with the same i, so
            ' they must be at least as long as the loop reaches. The twelve fixed calls above
            ' still need at least twelve entries in each array. Example: 15 rows and 14 values add
            ' slices for indices 12 and 13 only.
            For i As Integer = 12 To Math.Min(dtPie.Rows.Count, pie_val.Length) - 1
                ' Slices added in this loop are not kept in variables, so LabelType is set on the
                ' PieItem that AddPieSlice returns. They use fill angle 30, have no line feed, and
                ' get no highlighting or Tag.
                mypane.AddPieSlice(pie_val(i), Brand_Color(Pie_Title(i)), Brand_Color(Pie_Title(i)), 30, Displacement(i), Pie_Title(i) & " - " & Format(pie_val(i), "###,###")).LabelType = PieLabelType.Name_Percent
            Next

        End If
    End Sub
End Class
