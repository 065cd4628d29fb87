' Exports outlet data in three ways: a CSV of nearby outlets for a fixed list of outlets, a
' JavaScript array of heat-map points, and a PowerPoint deck with one slide per outlet showing the
' map centred on it inside a circle. The CSV and PowerPoint routines share the trade-area radius
' from My.Settings (TA_Distance, with TA_UNIT deciding the unit). The PowerPoint routine drives
' PowerPoint through late-bound COM and passes each map image through the clipboard. The private
' helpers at the end escape values for CSV, culture-neutral numbers and JavaScript strings.
Imports System.Linq
Imports System.IO
Imports System.Text
Imports System.Reflection
Imports Microsoft.VisualBasic

Imports Microsoft.VisualBasic.Strings
Imports Microsoft.Office.Core
Imports System.Security.Cryptography
Imports GoogleDirections
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports System.Drawing
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Grouping
Imports Syncfusion.GridHelperClasses


Partial Public Module Utilities


    Public Sub Create_XLS_Colombia()
        ' The settings folder is joined to the name with no separator added, so it must end with
        ' one; FileMode.Create overwrites an earlier file of the same name.
        Dim outfile As String = My.Settings.SettingPermissFolder & "Colombia_HP" & Utilities.AssembleDate(Now) & " .CSV"
        Dim fs As New FileStream(outfile, FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, Encoding.UTF8)
        Try
            ' A fixed set of source outlets, highest ID first, which sets the order of the CSV's
            ' row groups.
            Dim dt As DataTable = BD.queryDataTable("Select * from OUTL Where outl_id in (2027,227,695,40538,40131,40534,60114,60102,197,168,81205,81314,60411,63109,61103,61110,63105,61108,66324,63314,	63301,64001,20055,81726,64020, 20070,	20123,	415,	67009,	20088,	50110,	80033,	80358,	70215,	10670,	10656,	70201,	10659,	10627,	81064,	81151,	 	81065,	40508,	60101,	10129,	242,	40501,	30039,	20112,	 	60409,	50107,	 300,	61309,	81665 ,80044, 81263, 81758, 81722, 81759, 559 ) Order by  OUTL.OUTL_ID Desc")

            sw.WriteLine("Cod_Unico, Nombre EDS,ROW, E/S ID, Brand, Nombre,  Vol GAS, Vol DSL, ADDRESS_SECONDARY, ADDRESS_PRIMARY, Barrio, Marca GNV , Vol GNV")

            Dim dt2 As DataTable
            ' Kilometres are converted to miles before comparing with CR.ATCF, e.g. 8 KM becomes 8
            ' / 1.609344 ≈ 4.97; any other unit is used as given.
            Dim Distance__ As Double = If(My.Settings.TA_UNIT = "KM", (My.Settings.TA_Distance / 1.60934400), My.Settings.TA_Distance)
            For i As Integer = 0 To dt.Rows.Count - 1
                ' The distance is formatted with the invariant culture so the SQL always gets a
                ' '.' decimal point, whatever the machine's locale.
                Dim sqll As String = "Select  OUTL_ID, OUTL_NAME, P1_BR_NAME , Address, ADDRESS_SECONDARY , ADDRESS_PRIMARY,  P1_VOL, P2_VOL,  P4_BR_NAME, P4_VOL, CLIENT_ID,Suburb  From CR inner join OUTL on OUTL.outl_id= CR.TO_OUTL_ID  Where CR.FR_OUTL_ID=  " & dt.Rows(i)("OUTL_ID") & " and CR.ATCF <= (" & Distance__.ToString(System.Globalization.CultureInfo.InvariantCulture) & " );"

                dt2 = BD.queryDataTable(sqll)
                For j As Integer = 0 To dt2.Rows.Count - 1
                    ' ROW numbers each nearby outlet from 1 within its source outlet, in the order
                    ' the query returns them; the volume columns are written unescaped.
                    sw.WriteLine(dt.Rows(i)("CLIENT_ID") & "," & CsvField(dt.Rows(i)("OUTL_NAME")) & ", " & (j + 1) & "," & dt2.Rows(j)("OUTL_ID") & "," & CsvField(" " & dt2.Rows(j)("P1_BR_NAME")) & "," & CsvField(" " & dt2.Rows(j)("OUTL_NAME")) & ", " & dt2.Rows(j)("P1_VOL") & ", " & dt2.Rows(j)("P2_VOL") & "," & CsvField(" " & dt2.Rows(j)("ADDRESS_SECONDARY")) & "," & CsvField(" " & dt2.Rows(j)("ADDRESS_PRIMARY")) & "," & CsvField(" " & dt2.Rows(j)("SUBURB")) & "," & CsvField(" " & dt2.Rows(j)("P4_BR_NAME")) & ", " & dt2.Rows(j)("P4_VOL"))
                Next
            Next
        Finally
            ' Closing the writer also closes the FileStream, so the file is released even when a
            ' query throws.
            sw.Close()
        End Try

        ' This message appears only when the loops finish, because an exception leaves through the
        ' Finally block first.
        MsgBox("Finished.....")
    End Sub
    Public Sub Create_Heatmap(ByVal var_to_use As String)
        Dim outfile As String = My.Settings.SettingPermissFolder & "points.js"
        Dim fs As New FileStream(outfile, FileMode.Create, FileAccess.Write)
        Dim sw As New StreamWriter(fs, Encoding.UTF8)
        Try
            ' Points come from one fixed tactic; the caller's column name only chooses the third
            ' value of each point.
            Dim dt As DataTable = BD.queryDataTable("Select * from VVSR_TAC Where Tactic_ID=2776")


            sw.WriteLine("var addressPoints = [")
            Dim Distance__ As Double = If(My.Settings.TA_UNIT = "KM", (My.Settings.TA_Distance / 1.60934400), My.Settings.TA_Distance)


            ' Only the last row omits the trailing comma: with 3 rows the first two end in "], "
            ' and the third in "] ". No rows give an empty array.
            For i As Integer = 0 To dt.Rows.Count - 1
                If i = dt.Rows.Count - 1 Then
                    ' Latitude is written before longitude.
                    sw.WriteLine("[" & InvariantText(dt.Rows(i)("LATY_NUM")) & ", " & InvariantText(dt.Rows(i)("LONX_NUM")) & ", " & JsString(dt.Rows(i)(var_to_use)) & "] ")
                Else
                    sw.WriteLine("[" & InvariantText(dt.Rows(i)("LATY_NUM")) & ", " & InvariantText(dt.Rows(i)("LONX_NUM")) & ", " & JsString(dt.Rows(i)(var_to_use)) & "], ")
                End If
            Next
            sw.WriteLine("]; ")


        Finally
            sw.Close()
        End Try
        MsgBox("Heatmap points were generated.....")
    End Sub
    Public Sub Generate_POWERPOINT(ByVal mymap As GMap.NET.WindowsForms.GMapControl)
        Try
            Dim x As Integer = 0

            ' Late-bound COM object; every member used on it below is resolved only at run time.
            Dim PPTApp = CreateObject("PowerPoint.Application")
            Dim shapeList(50) As Object
            Dim objPresentations = PPTApp.Presentations
            Dim objPresentation = objPresentations.Add(1)

            PPTApp.Visible = True

            Try
                ' When the template is missing or fails to apply, the error is swallowed and the
                ' presentation keeps its default design.
                objPresentation.ApplyTemplate(IO.Directory.GetCurrentDirectory() & "\DORVANEX_Template.potx")
            Catch ex As Exception

            End Try


            PPTApp.WindowState = 0
            Dim dt As DataTable = Nothing
            Dim sql As String = "Select * from OUTL Where outl_id in (2027,227,695, 40538, 40131, 40534, 60114, 60102,197,168, 60411,	20055, 20070,	20123,	415,		20088,	50110,	80033,	80358,		10670,	10656,		10659,	10627,		40508,	60101,	10129,	242,	40501,	30039,	20112, 60409,	50107,300,	61309, 81726,	81665, 81314,81205,81064,	81151,	81065,70215,70201,67009, 64020,64001,63301,63109,63105,61103,61110,61108,66324,63314 ) Order by  OUTL.OUTL_ID Desc"
            dt = BD.queryDataTable(sql)
            Dim _gmp As GMap.NET.WindowsForms.GMapPolygon
            Dim objSlide As Object
            Dim tt As String

            Try
                For row As Integer = 0 To dt.Rows.Count - 1
                    ' Circle around the outlet, with the same kilometre-to-mile conversion as the
                    ' CSV export.
                    _gmp = New GMap.NET.WindowsForms.GMapPolygon(DrawCircleSCB(New GMap.NET.PointLatLng(dt.Rows(row)("laty_num"), dt.Rows(row)("lonx_num")), If(My.Settings.TA_UNIT = "KM", (My.Settings.TA_Distance / 1.60934400), My.Settings.TA_Distance)), "polygon")
                    ' A transparency setting of 0 is treated as an alpha of 50.
                    _gmp.Fill = New SolidBrush(Color.FromArgb(If(My.Settings.TA_Transparency = 0, 50, My.Settings.TA_Transparency), My.Settings.TA_COLOR))
                    _gmp.Stroke = New Pen(Color.Black, 3)
                    _gmp.Tag = "T.A.|" & dt.Rows(row)("OUTL_ID")
                    ' The circle is added before the capture and removed after the paste, so each
                    ' image shows only the current outlet's circle.
                    Circle_Overlay.Polygons.Add(_gmp)

                    mymap.Position = New PointLatLng(dt.Rows(row)("LATY_NUM"), dt.Rows(row)("LONX_NUM"))

                    ' Slide index row + 1 keeps the deck in query order.
                    objSlide = objPresentation.Slides.Add(Index:=row + 1, Layout:=11)

                    ' The primary address appears in the title only when it is not empty.
                    If dt.Rows(row)("ADDRESS_PRIMARY").ToString.Length = 0 Then
                        tt = dt.Rows(row)("OUTL_ID") & " / " & Honduras_Var.IIf(AccessFunctions.NZ(dt.Rows(row)("outl_name"), "") = "", dt.Rows(row)("SUBURB"), dt.Rows(row)("outl_name")) & " - " & dt.Rows(row)("SUBURB")
                    Else
                        tt = dt.Rows(row)("OUTL_ID") & " / " & Honduras_Var.IIf(AccessFunctions.NZ(dt.Rows(row)("outl_name"), "") = "", dt.Rows(row)("SUBURB"), dt.Rows(row)("outl_name")) & " - " & dt.Rows(row)("ADDRESS_PRIMARY") & " - " & dt.Rows(row)("SUBURB")
                    End If

                    objSlide.Shapes.Title.TextFrame.TextRange.Text = tt.ToUpper()
                    ' Shapes(1) is taken to be the title placeholder of the new slide.
                    With objSlide.Shapes(1).TextFrame.TextRange.Font
                        .Name = "ARIAL"
                        .Size = 24
                        .Color.RGB = RGB(0, 0, 0)
                        .Bold = True
                        .Shadow = False
                    End With
                    Utilities.Delay(3)

                    'Capture Screeshoot
                    Try
                        System.Windows.Forms.Clipboard.Clear()
                        ' A failed capture only shows a message; the paste below still runs
                        ' against the cleared clipboard.
                        Clipboard.SetImage(mymap.ToImage)
                    Catch wx As System.Exception
                        MessageBox.Show("Image failed: " & wx.Message, "-DORVANEX-", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    Dim pastedShape As Object = objSlide.Shapes.PasteSpecial(DataType:=1, Link:=MsoTriState.msoFalse)

                    ' Shapes(2) is taken to be the picture just pasted.
                    With objSlide.Shapes(2)
                        .LockAspectRatio = MsoTriState.msoCTrue
                        .Height = 300
                        ' Centres the picture; e.g. slide 720×540 and picture 400 wide by 300 high
                        ' give Left 360 − 200 = 160 and Top 270 − 150 + 17 = 137.
                        .Left = (objPresentation.PageSetup.SlideWidth \ 2) - (.Width \ 2)
                        .Top = (objPresentation.PageSetup.SlideHeight \ 2) - (.Height \ 2) + 17
                    End With

                    ' Clear removes every polygon on the overlay, not only the one added above.
                    Circle_Overlay.Polygons.Clear()

                Next

            Catch ex As Exception
                ' Any error in the loop ends the routine and leaves PowerPoint open with the
                ' slides made so far.
                MsgBox(ex.Message)
                Exit Sub
            End Try

            ' Only the reference is dropped; the visible PowerPoint window stays open.
            PPTApp = Nothing

            MsgBox("Finished ok...")


        Catch ee As Exception
            MsgBox("something went wrong..." & ee.Message)
        End Try

    End Sub

    ''' <summary>The text as it stands, or in double quotes (its own quotes doubled) when it holds a comma or a quote.
    ''' The space after a field's comma is passed in with the text, so a quoted field keeps it.</summary>
    Private Function CsvField(ByVal value As Object) As String
        Dim text As String = Convert.ToString(value)
        ' Nothing and DBNull both become "", which is returned unquoted; "a,b" becomes "\"a,b\"".
        If text.IndexOfAny({","c, """"c}) < 0 Then Return text
        Return """" & text.Replace("""", """""") & """"
    End Function

    Private Function InvariantText(ByVal value As Object) As String
        ' Keeps a '.' decimal point, so 4.65 is not written as "4,65" under a comma-decimal
        ' culture.
        Return Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function JsString(ByVal value As Object) As String
        ' Backslashes are doubled before quotes are escaped, so the backslash added for a quote is
        ' not doubled again: a"b becomes "a\"b".
        Return """" & Convert.ToString(value).Replace("\", "\\").Replace("""", "\""") & """"
    End Function

End Module
