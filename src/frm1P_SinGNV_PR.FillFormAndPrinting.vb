Imports MySql.Data
Imports System.Drawing
Imports System.Drawing.Printing


Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog

    Private Printing_ALL_Originals As Boolean

    Private total_NUM_PAGS As Integer
    Private Current_PAG As Integer

    Private IprintAll As Integer

    Private dtPrintAll As DataTable

    Private ThisPage As Integer
    Private LastPage As Integer

    Private Sub Fill_Form()
        Try
            For Each ctl In Me.Panel1.Controls
                If TypeOf ctl Is Panel Then
                    For Each cc In ctl.Controls
                        fillControls(cc)
                    Next
                Else
                    fillControls(ctl)
                End If
            Next

            If PictureBox3.Image IsNot Nothing Then PictureBox3.Image.Dispose()
            PictureBox3.Image = Nothing

            If Market_Name.ToLower.Contains("guatemala") Then
                myOutlID = dr.Item("OUTL_ID")

                Dim guatepath As String
                If My.Computer.Name = "DEV-WORKSTATION" Then
                    guatepath = "C:\DORVANEX\2017"
                Else
                    guatepath = "X:\DORVANEX_AREA\Market 2017"
                End If


                If System.IO.File.Exists(guatepath & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG") Then
                    Dim img As Bitmap = Bitmap.FromFile(guatepath & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG")

                    Me.PictureBox3.SizeMode = PictureBoxSizeMode.Zoom

                    Dim shiftw As Integer
                    Dim shifth As Integer


                    Dim shift As Integer = 0
                    Dim tamanio As Integer
                    Dim FI As New System.IO.FileInfo(guatepath & "\Guatemala\L\" & dr2.Item("OUTL_ID") & "L.JPG")
                    If FI.Length > 300 * 1024 Then
                        tamanio = 320
                        shiftw = 900
                        shifth = 425
                    ElseIf FI.Length > 200 * 1024 Then
                        tamanio = 290
                        shiftw = 800
                        shifth = 325


                    ElseIf FI.Length > 150 * 1024 Then
                        tamanio = 250
                        shiftw = 800
                        shifth = 300

                    ElseIf FI.Length > 100 * 1024 Then
                        tamanio = 210
                        shiftw = 680
                        shifth = 260
                    Else
                        tamanio = 200
                        shiftw = 490
                        shifth = 240
                    End If

                    Dim bitmapCrop As Bitmap = New Bitmap(shiftw, shifth)

                    Using g As Graphics = Graphics.FromImage(bitmapCrop)
                        g.DrawImage(img, New Rectangle(0, 0, shiftw, shifth), New Rectangle(shift, tamanio, shiftw, shifth), GraphicsUnit.Pixel)
                    End Using
                    PictureBox3.Image = bitmapCrop

                    img.Dispose()
                    bitmapCrop = Nothing
                    img = Nothing


                End If

            Else
                myOutlID = dr.Item("OUTL_ID")

                If Web_Exist(Photos_Dir & myOutlID & "A.JPG") Then
                    Dim result As Byte()
                    Using webClient As New System.Net.WebClient
                        result = webClient.DownloadData(Photos_Dir & myOutlID & "A.JPG")
                    End Using
                    Dim ms As New System.IO.MemoryStream(result)
                    Dim img As Bitmap = Bitmap.FromStream(ms)

                    PictureBox3.Image = img
                    Me.Refresh()
                Else
                    PictureBox3.Image = Nothing
                End If
            End If


            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    Private Sub Fill_Form_Empty()

        Try
            For Each ctl In Me.Panel1.Controls
                If TypeOf ctl Is Panel Then
                    For Each cc In ctl.Controls
                        If TypeOf cc Is TextBox Then
                            cc.Text = ""
                        End If
                        If TypeOf cc Is RadioButtonDORVANEX Then
                            Try
                                radioDORVANEX = CType(cc, RadioButtonDORVANEX)
                                If radioDORVANEX.BCGfield.Length > 0 Then
                                    If AccessFunctions.NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                        radioDORVANEX.Checked = False
                                    End If
                                End If
                            Catch ex As Exception
                                radioDORVANEX.Checked = False
                            End Try
                        End If
                        If TypeOf cc Is GroupBox Then
                            For Each cb In cc.Controls
                                If TypeOf cb Is RadioButtonDORVANEX Then
                                    Try
                                        radioDORVANEX = CType(cb, RadioButtonDORVANEX)
                                        If radioDORVANEX.BCGfield.Length > 0 Then
                                            If AccessFunctions.NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                                radioDORVANEX.Checked = False
                                            End If
                                        End If
                                    Catch ex As Exception
                                        radioDORVANEX.Checked = False
                                    End Try
                                End If
                            Next
                        End If

                    Next
                Else
                    If TypeOf ctl Is TextBox Then
                        Try
                            If Strings.Left(ctl.Tag, 1) = "#" Then
                                ctl.Text = ""
                                If AccessFunctions.NZ(dr.Item(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) <> AccessFunctions.NZ(dr2.Item(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0) Then
                                    ToolTip1.SetToolTip(ctl, AccessFunctions.NZ(dr2.Item(Strings.Right(ctl.Tag, Len(ctl.Tag) - 1)), 0))
                                    ctl.ForeColor = Color.Chocolate
                                End If
                            Else
                                ctl.Text = ""
                                If AccessFunctions.NZ(dr.Item(ctl.Tag), 0) <> AccessFunctions.NZ(dr2.Item(ctl.Tag), 0) Then
                                    ToolTip1.SetToolTip(ctl, AccessFunctions.NZ(dr2.Item(ctl.Tag), ""))
                                    ctl.ForeColor = Color.Chocolate
                                End If
                            End If
                        Catch ex As Exception
                            ctl.Text = ""
                        End Try
                    End If
                    If TypeOf ctl Is GroupBox Then
                        For Each cb In ctl.Controls
                            If TypeOf cb Is RadioButtonDORVANEX Then
                                Try
                                    radioDORVANEX = CType(cb, RadioButtonDORVANEX)
                                    If radioDORVANEX.BCGfield.Length > 0 Then
                                        If AccessFunctions.NZ(dr.Item(radioDORVANEX.BCGfield), 0) = radioDORVANEX.Tag Then
                                            radioDORVANEX.Checked = False
                                        End If
                                    End If
                                Catch ex As Exception
                                    radioDORVANEX.Checked = False
                                End Try
                            End If
                        Next
                    Else
                        If TypeOf ctl Is CheckBox Then
                            myCheckbox = CType(ctl, CheckBox)
                            Try

                                If AccessFunctions.NZ(dr.Item(myCheckbox.Tag), _
                                                          0) = 1 Then

                                    myCheckbox.CheckState = CheckState.Unchecked
                                Else
                                    myCheckbox.CheckState = CheckState.Unchecked
                                End If
                            Catch ex As Exception

                                myCheckbox.CheckState = CheckState.Unchecked

                            End Try

                        End If
                    End If
                End If

            Next

            Me.Text = "Atributos EDS: " & dr.Item("OUTL_ID") & " / " & dr.Item("Outl_Name")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            dtPrintAll = New DataTable
            ' Mono's preview leaves its own controller on the document; the later prints get the printer's back, as on Windows.
            Dim controller = PrintDocument1.PrintController
            PrintPreviewDialog1.ShowDialog()
            PrintDocument1.PrintController = controller

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click ' imprime solo la foto y OP del edff seleccionado en el form enfocado
        dtPrintAll = New DataTable

        If PrintDialog1.ShowDialog() = DialogResult.OK Then

            With PrintDocument1
                .PrinterSettings.PrintToFile = True
                ' Asks for the file, as Windows does; Mono's default controller does not, and ends the program.
                .PrintController = New PrintControllerWithStatusDialog(New StandardPrintController)
                .DefaultPageSettings.PrinterResolution = .PrinterSettings.PrinterResolutions.Item(.PrinterSettings.PrinterResolutions.Count - 1)
                .Print()
            End With
        End If


    End Sub

    Private Sub PageSetupToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        With PageSetupDialog1
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        Try
            ' Allow the user to choose a page.
            If PageSetupDialog1.ShowDialog = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnePAGER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        IS_THIS_A_TACTIC = False
    End Sub
    Private Sub CopyClipboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyClipboardToolStripMenuItem.Click
        Dim s As Size = Panel1.Size
        Dim W As Integer = s.Width
        Dim H As Integer = s.Height
        Dim bmp As New Bitmap(W, H)
        Dim X As Integer = 0
        Dim Y As Integer = 100
        Panel1.DrawToBitmap(bmp, Panel1.ClientRectangle)
        Clipboard.SetDataObject(bmp, True)
        bmp.Dispose()
    End Sub

    Private Sub PrintAllToolStripMenuItemxx_Click()
        Dim m As New Margins(10, 10, 10, 10)
        PrintDocument1.DefaultPageSettings.Margins = m
        PrintDocument1.DefaultPageSettings.Landscape = False

        PrintDocument1.DefaultPageSettings.PrinterSettings.PrintToFile = True

        If myOutlID <= 0 Then
            If Estacion > 0 Then
                myOutlID = Estacion
            Else
                MsgBox("Store Id missing...")
            End If
        End If

        Me.Text = "Atributos de la Estación - " & myOutlID

        IprintAll = 0

        Dim dt3 As DataTable
        dt3 = BD.queryDataTable("Select OUTL_ID From OUTL")

        Printing_ALL_Originals = False

        total_NUM_PAGS = dt3.Rows.Count

        dtPrintAll = BD.QueryView("SELECT outl_id from OUTL  order by zona_id, outl_id ")

        If dt3.Rows.Count > 0 Then

            For F = 0 To dt3.Rows.Count - 1

                dt = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & dt3.Rows(F).Item(0))
                Current_PAG = F
                dt2 = dt
                dr = dt.Rows(0) 'Estacion elegida
                dr("P1_Vol") = 0
                dr("P2_Vol") = 0
                dr("P3_Vol") = 0
                dr("P4_Vol") = 0
                dr("GAS_ATTD_GRD1_PRICE") = DBNull.Value
                dr("GAS_ATTD_GRD2_PRICE") = DBNull.Value
                dr("GAS_ATTD_GRD3_PRICE") = DBNull.Value
                dr("DSL_ATTD_GRD1_PRICE") = DBNull.Value
                dr("DSL_SELF_GRD1_PRICE") = 0
                dr("HOURS_OPEN_SAT") = 0
                dr("HOURS_OPEN_SUN") = 0
                dr("HOURS_OPEN_MON_FRI") = DBNull.Value

                dr("GAS_SELF_GRD1_PRICE") = 0
                dr("GAS_SELF_GRD2_PRICE") = 0
                dr("GAS_SELF_GRD3_PRICE") = 0

                dr("CST_PRICE_1") = 0
                dr("CST_PRICE_2") = 0
                dr("CST_PRICE_3") = 0

                dr2 = dt2.Rows(0) 'Estacion de Comparación

                tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Language & " = '',CODE_NAME," & Language & "),LK_GRP_NAME from LK order by BASE_CODE")

                Fill_Form()

                If PrintDialog2.ShowDialog = DialogResult.OK Then
                    PrintDocument2.Print()
                End If

                Delay(5)

            Next
        End If


    End Sub
    Public Sub Delay(ByVal dblSecs As Double)
        Const OneSec As Double = 1.0# / (1440.0# * 60.0#)
        Dim dblWaitTil As Date
        Now.AddSeconds(OneSec)
        Dim dt = Now
        dt = dt.AddSeconds(OneSec)
        dblWaitTil = dt.AddSeconds(dblSecs)
        Do Until Now > dblWaitTil
            Application.DoEvents() 'Allow windows messages to be processed
        Loop
    End Sub
    Private Sub PrintAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAllToolStripMenuItem.Click
        formEmpty = False
        IprintAll = 0

        dtPrintAll = BD.QueryView("Select OUTL_ID from OUTL")

        If PrintDialog2.ShowDialog = DialogResult.OK Then
            PrintDocument2.Print()
            MsgBox("Printed...")
        End If
    End Sub
    Private Sub PrintAllASToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSelected_TS_MenuItem.Click
        formEmpty = False
        IprintAll = 0

        dtPrintAll = BD.QueryView("Select * From OUTL")


        Dim SqlQuery = "Select OUTL_ID  From OUTL Where ST_CONTAINS((Select AREAS.BOUNDS From AREAS where AREA_ID=2620), point( LATY_NUM, LONX_NUM)) Limit 0, 150"
        Dim TS = DORVANEXInputBox.DORVANEXCollectDataInput1("Query to select range to be printed:", SqlQuery)

        dtPrintAll = BD.QueryView(TS)


        Dim mmargins As New Margins(10, 10, 10, 10)


        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True

        Dim ppp As System.Drawing.Printing.PageSettings = Me.PrintDocument1.DefaultPageSettings
        ppp.Margins = mmargins
        ppp.Landscape = False

        Dim pppv As System.Drawing.Printing.PrinterSettings = ppp.PrinterSettings
        pppv.FromPage = 0
        pppv.ToPage = 10
        pppv.MaximumPage = 200
        pppv.DefaultPageSettings.PrinterSettings.PrintRange = PrintRange.SomePages

        ThisPage = 0
        LastPage = 10

        Try

            With PrintDialog1
                .AllowPrintToFile = True
                .AllowSelection = True
                .AllowSomePages = True
                .PrinterSettings = PrintDocument1.PrinterSettings

                '    'es lo que sale en el selector PAGES FROM x To n
                With .PrinterSettings
                    .PrintRange = Printing.PrintRange.SomePages
                    .FromPage = 1
                    .ToPage = 200
                    .MinimumPage = 1
                    .MaximumPage = 200
                End With

                If .ShowDialog() = DialogResult.OK Then
                    PrintDocument1.Print()
                    MsgBox("Printed...")
                End If

            End With

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

End Class
