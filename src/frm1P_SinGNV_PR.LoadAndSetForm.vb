' Sets up the station-attributes form when it loads and refills it from a database query. The load
' handler relabels the operation-type radio buttons and the four forecourt-layout labels from the
' LK lookup table, shows the station photo (cropped for one market), sets print margins, and then
' loads the station row. That row comes from OUTL, or from OUTL_TAC when a tactic is being edited.
' Every load path stores the first result row in the shared dr and dr2 fields before Fill_Form or
' Fill_Form_Empty runs, and a final pass translates the captions of the controls inside Panel1.
Imports System.Drawing.Printing
Imports System.Net

Partial Public Class frm1P_SinGNV_PR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the RadioButtonDORVANEX control currently being relabelled in the load loop;
    ''' afterwards it still refers to the last one found.
    ''' </summary>
    Private radioDORVANEX As RadioButtonDORVANEX 'DORVANEX3.0
    ''' <summary>
    ''' Station id used in place of myOutlID when myOutlID is zero or less at load time.
    ''' </summary>
    Public Estacion As Integer
    Private dt As DataTable
    Private dt2 As DataTable
    ''' <summary>
    ''' First row of dt; every load path sets it before a fill routine runs.
    ''' </summary>
    Private dr As DataRow
    ''' <summary>
    ''' First row of dt2. When dt2 is dt, this is the same row as dr, so changes to one show in the
    ''' other.
    ''' </summary>
    Private dr2 As DataRow
    Private tabComboDORVANEX As DataTable
    ''' <summary>
    ''' Chooses between Fill_Form_Empty and Fill_Form in both setForm methods.
    ''' </summary>
    Private formEmpty As Boolean
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents gbTipoOperacion As System.Windows.Forms.GroupBox

    Private Sub ROForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If BD.QueryView("select MODELED from PRODS where Ref_Prod = 4 ").Rows(0)(0) = 0 Then
        End If

        'DORVANEX3.0
        If Utilities.Version1 > 1 Then
            ' The name column is the language column when it is non-empty, otherwise CODE_NAME.
            ' With Version1 above 1, the radio captions come from the TYPE_OF_OPERATION group.
            Dim myTabType As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            Dim dv As DataView = myTabType.DefaultView.Table.DefaultView
            For Each rtl As Object In gbTipoOperacion.Controls
                If TypeOf rtl Is RadioButtonDORVANEX Then
                    radioDORVANEX = rtl
                    ' Each radio button's Tag is matched against BASE_CODE. A button with no
                    ' matching row keeps its designer text.
                    dv.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If dv.Count > 0 Then
                        radioDORVANEX.Text = dv.ToTable.Rows(0)("name")
                    End If
                End If
            Next
            ' Layout labels 0 to 3 each take the name for the same BASE_CODE and are hidden when
            ' no such row exists.
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If dv.Count > 0 Then
                lblLayout0.Text = dv.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If dv.Count > 0 Then
                lblLayout1.Text = dv.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If dv.Count > 0 Then
                lblLayout2.Text = dv.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If dv.Count > 0 Then
                lblLayout3.Text = dv.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If
        Else
            ' Same lookup as the other branch, except the radio captions come from the
            ' TYPE_OF_OPERATION2 group.
            Dim myTabType As DataTable = BD.QueryView("select BASE_CODE,LK_GRP_NAME, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & ") as name from LK where LK_GRP_NAME = 'TYPE_OF_OPERATION2' or  LK_GRP_NAME = 'FORECOURT_LAYOUT'")
            Dim dv As DataView = myTabType.DefaultView.Table.DefaultView
            For Each rtl As Object In gbTipoOperacion.Controls
                If TypeOf rtl Is RadioButtonDORVANEX Then
                    radioDORVANEX = rtl
                    dv.RowFilter = "[LK_GRP_NAME] = 'TYPE_OF_OPERATION2' and [BASE_CODE] = '" & radioDORVANEX.Tag & "'"
                    If dv.Count > 0 Then
                        radioDORVANEX.Text = dv.ToTable.Rows(0)("name")
                    End If
                End If
            Next
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '0'"
            If dv.Count > 0 Then
                lblLayout0.Text = dv.ToTable.Rows(0)("name")
                lblLayout0.Visible = True
            Else
                lblLayout0.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '1'"
            If dv.Count > 0 Then
                lblLayout1.Text = dv.ToTable.Rows(0)("name")
                lblLayout1.Visible = True
            Else
                lblLayout1.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '2'"
            If dv.Count > 0 Then
                lblLayout2.Text = dv.ToTable.Rows(0)("name")
                lblLayout2.Visible = True
            Else
                lblLayout2.Visible = False
            End If
            dv.RowFilter = "[LK_GRP_NAME] = 'FORECOURT_LAYOUT' and [BASE_CODE] = '3'"
            If dv.Count > 0 Then
                lblLayout3.Text = dv.ToTable.Rows(0)("name")
                lblLayout3.Visible = True
            Else
                lblLayout3.Visible = False
            End If
        End If

        'DORVANEX3.0
        If myOutlID <= 0 AndAlso Estacion > 0 Then myOutlID = Estacion
        ' The photo is fetched only when Web_Exist reports that the URL exists; otherwise the box
        ' is cleared, so the crop below is skipped.
        If Utilities.Web_Exist(Utilities.Photos_Dir & CStr(myOutlID) & "A.JPG") Then
            Dim bm As New Bitmap(New IO.MemoryStream(New WebClient().DownloadData(Utilities.Photos_Dir & CStr(myOutlID) & "A.JPG")))
            PictureBox3.Image = bm
        Else
            PictureBox3.Image = Nothing
        End If
        'Extends Pic
        PictureBox3.SizeMode = PictureBoxSizeMode.Zoom

        'DORVANEX 3.0 'Modificar Pic L
        If Utilities.Market_Name.ToLower.Contains("guatemala1") AndAlso PictureBox3.Image IsNot Nothing Then

            ' The crop rectangle depends on the size of the station's L photo file on disk, but it
            ' is applied to the photo already downloaded into PictureBox3.
            Dim x As Integer = 0
            Dim y As Integer = 320
            Dim wd As Integer = 900
            Dim hgt As Integer = 425

            Dim MyPhotoLPath As String = ""
            ' On one named machine the files are read from a local folder; on any other machine
            ' they are read from Z:.
            If My.Computer.Name = "DEVPC-01" Then
                MyPhotoLPath = "C:\DORVANEX\2017"
            Else
                MyPhotoLPath = "Z:"
            End If


            Dim FInfo As New IO.FileInfo(MyPhotoLPath & "\Guatemala\L\" & CStr(myOutlID) & "L.JPG")

            ' A missing file, or one over 300 KB, gets the largest crop. For example, a 250 KB
            ' file is 256000 bytes, which is above 204800 but not above 307200, so the crop is
            ' y=290 with an 800x325 area.
            If Not FInfo.Exists OrElse FInfo.Length > 1024 * 300 Then
                y = 320
                wd = 900
                hgt = 425
            ElseIf FInfo.Length > 1024 * 200 Then
                y = 290
                wd = 800
                hgt = 325
            ElseIf FInfo.Length > 1024 * 150 Then
                y = 250
                wd = 800
                hgt = 300
            ElseIf FInfo.Length > 1024 * 100 Then
                y = 210
                wd = 680
                hgt = 260
            Else
                y = 200
                wd = 490
                hgt = 240
            End If

            Dim bmPic As New Bitmap(wd, hgt)

            Using g As Graphics = Graphics.FromImage(bmPic)
                Dim rect As New Rectangle(x, y, wd, hgt)
                Dim destRect As New Rectangle(0, 0, wd, hgt)

                ' Copies the source area that starts at (0, y) onto a new bitmap of the same size,
                ' so the result is wd by hgt pixels.
                g.DrawImage(PictureBox3.Image, destRect, rect, GraphicsUnit.Pixel)
            End Using

            PictureBox3.Image = bmPic
        End If

        'Setup Print
        Dim m As New Margins(10, 10, 10, 10)
        ' Sets 10-unit margins on every side, portrait orientation, a page range of 0 to 170, and
        ' the Selection range mode.
        With PrintDocument1.DefaultPageSettings
            .Margins = m
            .Landscape = False
            .PrinterSettings.FromPage = 0
            .PrinterSettings.ToPage = 170
            .PrinterSettings.PrintRange = PrintRange.Selection
        End With

        ' Before the photo lookup above, myOutlID already took Estacion when it was zero or less.
        ' When both ids are zero or less, the message is shown and loading still goes on.
        If myOutlID <= 0 Then MsgBox("Store Id missing...")
        ' This title is translated at the end of the load, after the controls.
        Me.Text = "Atributos de la Estación - " & CStr(myOutlID)

        ToolTip1.RemoveAll()
        ToolTip1.Active = True

        ' For a tactic, dt is the OUTL_TAC row. dt2 reuses that row when TAC_Type is 2; otherwise
        ' dt2 is the base OUTL row for the same station. Rows(0) is read directly, so an empty
        ' result raises an exception.
        If IS_THIS_A_TACTIC Then
            dt = BD.queryDataTable("SELECT * from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";")
            If BD.QueryView("SELECT TAC_TYpe from OUTL_TAC Where OUTL_ID= " & myOutlID & " And Tactic_ID=" & myTacticID & ";").Rows(0)(0) = 2 Then
                dt2 = dt
            Else
                dt2 = BD.queryDataTable("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
            End If
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            Fill_Form()
        Else
            ' With no tactic, the station is loaded from OUTL through setForm, which leaves the
            ' form unfilled when no row is returned.
            setForm("SELECT * from OUTL Where OUTL_ID= " & myOutlID)
        End If

        ' Caches every LK row ordered by BASE_CODE. The second column is the language name, or
        ' CODE_NAME when the language value is empty.
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        ' Walks Panel1 at most two levels deep: GroupBoxes, Panels, and GroupBoxes inside those
        ' Panels. It translates the Label, Button, CheckBox and RadioButtonDORVANEX captions it
        ' meets.
        For Each rtl As Object In Panel1.Controls
            ' TypeName gives the exact runtime class name, so controls derived from these classes
            ' under another name are not translated.
            If TypeName(rtl) = "GroupBox" Then
                Try
                    rtl.Text = Utilities.Translated_Str(rtl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                For Each rtv As Object In rtl.Controls
                    If TypeName(rtv) = "Label" Or TypeName(rtv) = "Button" Or TypeName(rtv) = "CheckBox" Or TypeName(rtv) = "RadioButtonDORVANEX" Then 'DORVANEX3.0
                        Try
                            rtv.Text = Utilities.Translated_Str(rtv.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(rtl) = "Panel" Then
                For Each rtfp As Object In rtl.Controls
                    If TypeName(rtfp) = "GroupBox" Then


                        Try
                            rtfp.Text = Utilities.Translated_Str(rtfp.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                        For Each rtv As Object In rtfp.Controls
                            If TypeName(rtv) = "Label" Or TypeName(rtv) = "Button" Or TypeName(rtv) = "CheckBox" Or TypeName(rtv) = "RadioButtonDORVANEX" Then 'DORVANEX3.0
                                Try
                                    rtv.Text = Utilities.Translated_Str(rtv.Text)
                                Catch ex As Exception
                                    MsgBox(ex.Message)
                                End Try
                            End If
                        Next
                    ElseIf TypeName(rtfp) = "Label" Or TypeName(rtfp) = "Button" Or TypeName(rtfp) = "CheckBox" Or TypeName(rtfp) = "RadioButtonDORVANEX" Then 'DORVANEX3.0
                        Try
                            rtfp.Text = Utilities.Translated_Str(rtfp.Text)
                        Catch ex As Exception
                            MsgBox(ex.Message)
                        End Try
                    End If
                Next
            ElseIf TypeName(rtl) = "Label" Or TypeName(rtl) = "Button" Or TypeName(rtl) = "CheckBox" Or TypeName(rtl) = "RadioButtonDORVANEX" Then
                Try
                    rtl.Text = Utilities.Translated_Str(rtl.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

            End If
        Next
        ' Translates the title last, so it includes the station id set above.
        Me.Text = Utilities.Translated_Str(Me.Text)

    End Sub

    ''' <summary>
    ''' Loads the query result into dt and makes dt2 the same table, so dr and dr2 point to one row.
    ''' An empty result leaves dt set, but dr and dr2 keep their previous rows and no fill routine
    ''' runs.
    ''' </summary>
    Public Sub setForm(ByVal query As String)
        dt = BD.queryDataTable(query) 'DORVANEX3.0
        dt2 = dt

        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
            dr2 = dt2.Rows(0)
            If formEmpty Then
                Call Fill_Form_Empty()
            Else
                Call Fill_Form()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads like setForm but first blanks the volume and price columns in memory, so the fill
    ''' routine finds DBNull there. Because dt2 is dt, dr2 sees the same blanks. An empty result
    ''' raises an exception at Rows(0).
    ''' </summary>
    Public Sub setForm_With_Overrides(ByVal query As String)
        dt = BD.queryDataTable(query)
        dt2 = dt
        dr = dt.Rows(0)
        dr2 = dt2.Rows(0)

        dr = dt.Rows(0)
        ' These assignments change only the in-memory row; nothing here writes them back to the
        ' database.
        dr("P1_Vol") = DBNull.Value
        dr("P2_Vol") = DBNull.Value
        dr("P3_Vol") = DBNull.Value
        dr("P4_Vol") = DBNull.Value
        dr("GAS_ATTD_GRD1_PRICE") = DBNull.Value
        dr("GAS_ATTD_GRD2_PRICE") = DBNull.Value
        dr("GAS_ATTD_GRD3_PRICE") = DBNull.Value
        dr("GAS_SELF_GRD1_PRICE") = DBNull.Value
        dr("GAS_SELF_GRD2_PRICE") = DBNull.Value
        dr("GAS_SELF_GRD3_PRICE") = DBNull.Value
        dr("CST_PRICE_1") = DBNull.Value
        dr("CST_PRICE_2") = DBNull.Value
        dr("CST_PRICE_3") = DBNull.Value
        dr("DSL_ATTD_GRD1_PRICE") = DBNull.Value
        dr("DSL_SELF_GRD1_PRICE") = DBNull.Value
        dr("CNG_PRICE") = DBNull.Value
        'DORVANEX3.0
        tabComboDORVANEX = BD.QueryView("select BASE_CODE, if(" & Utilities.Language & " = '',CODE_NAME," & Utilities.Language & "),LK_GRP_NAME from LK order by BASE_CODE")

        If formEmpty Then
            Call Fill_Form_Empty()
        Else
            Call Fill_Form()
        End If

    End Sub


End Class
