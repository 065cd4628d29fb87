Imports System.Drawing.Printing

Partial Public Class OUTLET_REVIEW
    Inherits Syncfusion.Windows.Forms.MetroForm

#Region "GRID LIST"

    ''' <summary>
    ''' T.A. LIST: the stations within LARadius miles (as the crow flies) of the selected outlet, itself first.
    ''' </summary>
    Sub Load_List()
        Fill_Grid("CR.ATCF <= @p3", LARadius, TA_NAME)
    End Sub

    ''' <summary>
    ''' Comparison: the selected outlet, first, against the other outlets of the list (the brand or zone manager chosen).
    ''' </summary>
    Sub Load_Comparison()
        Dim ids = Cbo_OUTL_ID.Items.Cast(Of DataRowView).Select(Function(r) r("ID"))
        Fill_Grid("FIND_IN_SET(v.OUTL_ID, @p3)", String.Join(",", ids), cbo_Brand.Text)
    End Sub

    ''' <summary>
    ''' Fills the grid with the stations the condition picks (its value is @p3) for the product under the active tactic:
    ''' id, brand, name (column 2, the outlet's info), the stage volumes, the scores and the distance from the selected
    ''' outlet in the trade-area unit; nearest first. The last row holds the averages of each volume and score (of the
    ''' values above 0, rounded half up, as FRM_Trade_AREA_VV averages its list), kept in Grid_Averages.
    ''' </summary>
    Private Sub Fill_Grid(ByVal condition As String, ByVal value As Object, ByVal label As String)
        Dim dt = BD.queryDataTable("Select v.OUTL_ID As ID, v.BR_NAME As Brand, v.OUTL_NAME As Name, Round(v.LOC_VOL) As `Loc Vol`, " &
            "Round(v.FL_VOL) As `Fac Vol`, Round(v.BRD_VOL) As `Brand Vol`, Round(v.PRICE_VOL) As `Price Vol`, Round(v.OPER_VOL) As `Oper Vol`, " &
            "Round(v.CALC_VOL) As `Calc Vol`, Round(v.DMD_SCR) As `Dmd SCR`, Round(v.Traffic_SCR) As `Traffic SCR`, Round(v.Fac_SCR) As `Fac SCR`, " &
            "Round(v.BA_SCR) As `BA SCR`, Round(v.BC_SCR * 100) As `BC SCR`, Round(v.Price_SCR) As `Price SCR`, Round(v.Merch_SCR) As `Merch SCR`, " &
            "Round(v.AREA_SCR) As `Area SCR`, Round(v.Oper_SCR) As `Oper SCR`, Round(CR.ATCF * @p4, 2) As Dist " &
            "From VVSR_TAC v Inner Join CR On CR.TO_OUTL_ID = v.OUTL_ID And CR.FR_OUTL_ID = @p0 " &
            "Where v.Ref_Prod = @p1 And v.TACTIC_ID = @p2 And v.CALC_VOL > 0 And " & condition & " Order By Dist, v.OUTL_ID",
            Cbo_OUTL_ID.SelectedValue, cbo_Product.SelectedValue, Active_TACTIC_ID, value, If(My.Settings.TA_UNIT = "KM", 1.609344, 1))
        Dim averages = dt.NewRow()
        averages("Brand") = "Averages"
        averages("Name") = label
        For i = 3 To dt.Columns.Count - 2
            Dim col = "[" & dt.Columns(i).ColumnName & "]"
            Grid_Averages(i - 3) = Int(NZ(dt.Compute("Avg(" & col & ")", col & " > 0"), 0) + 0.5)
            averages(i) = Grid_Averages(i - 3)
        Next
        dt.Rows.Add(averages)
        DataGridView1.DataSource = dt
        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.HeaderText = Translated_Str(column.Name)
        Next
    End Sub

#End Region

#Region "handles"

    ''' <summary>
    ''' Refresh: takes the trade-area size now in LA_SIZE (in the unit of the settings; the radius is kept in miles) and
    ''' the list or comparison choice, and shows the outlet anew.
    ''' </summary>
    Private Sub TS_REFRESH_Click(sender As Object, e As EventArgs) Handles TS_REFRESH.Click, RefreshToolStripMenuItem.Click
        LARadius = If(My.Settings.TA_UNIT = "KM", LA_SIZE.Value / 1.609344, LA_SIZE.Value)
        EDS_ID_SelectedValueChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Another product, or brands (Marca) against zone managers (TM): the brand or zone combo anew, then the outlet list.
    ''' </summary>
    Private Sub cbo_Product_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbo_Product.SelectedValueChanged, Marca.CheckedChanged
        If loading Then Exit Sub
        Bind_Brand_Combo()
        Load_ID_Combo()
    End Sub

    ''' <summary>
    ''' Copy to clipboard (Data in the menu): the grid with its headers, as text a spreadsheet takes.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click, DataToolStripMenuItem.Click
        DataGridView1.SelectAll()
        Clipboard.SetDataObject(DataGridView1.GetClipboardContent())
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' The photo buttons A to L: the selected outlet's photo of that letter.
    ''' </summary>
    Private Sub TSB4_Click(sender As Object, e As EventArgs) Handles TSB4.Click, TSB5.Click, TSCB6.Click, TSCB8.Click, TSCB7.Click, TSCB9.Click, TSCB10.Click
        Show_Photo(CType(sender, ToolStripItem).Text)
    End Sub

    ''' <summary>
    ''' Pics: the outlet's photos one after another; each click shows the next letter of MyLetter that has a photo.
    ''' </summary>
    Private Sub PicsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PicsToolStripMenuItem.Click
        For i = 0 To MyLetter.Length - 1
            Dim letter = MyLetter((_pic_num + i) Mod MyLetter.Length)
            If Web_Exist(Photo_Path(letter)) Then
                _pic_num = (_pic_num + i + 1) Mod MyLetter.Length
                Show_Photo(letter)
                Exit Sub
            End If
        Next
        Clear_Photo()
    End Sub

    ''' <summary>
    ''' The selected outlet's photo of a letter, named as Streetview_Image names them: &lt;id&gt;&lt;letter&gt;.JPG in Photos_Dir.
    ''' </summary>
    Private Function Photo_Path(ByVal letter As String) As String
        Return Photos_Dir & Cbo_OUTL_ID.SelectedValue & letter & ".JPG"
    End Function

    ''' <summary>
    ''' Shows a photo: on the GET_PHOTOS_WEB_WAY route the hidden browser loads its page (WebBrowser1_DocumentCompleted
    ''' takes the picture), else it is read from Photos_Dir, a folder or a web address. A missing one: Clear_Photo.
    ''' </summary>
    Private Sub Show_Photo(ByVal letter As String)
        Dim photo = Photo_Path(letter)
        If Not Web_Exist(photo) Then
            Clear_Photo()
        ElseIf My.Settings.GET_PHOTOS_WEB_WAY Then
            WebBrowser1.Url = New Uri(photo)
        Else
            PictureBox1.Image = Image.FromStream(New IO.MemoryStream(New Net.WebClient().DownloadData(photo)))
        End If
    End Sub

    ''' <summary>
    ''' The photo page has loaded in the hidden browser: its first picture, copied through the clipboard, is shown; a
    ''' page that says 404 shows none.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim page As mshtml.IHTMLDocument2 = WebBrowser1.Document.DomDocument
        PictureBox1.Image = Nothing
        If page Is Nothing OrElse page.body.innerHTML.Contains("404") Then Exit Sub
        Dim picture = page.all.Cast(Of mshtml.IHTMLElement).FirstOrDefault(Function(el) el.GetType.ToString = "mshtml.HTMLImgClass")
        If picture Is Nothing Then Exit Sub
        Dim range As mshtml.IHTMLControlRange = CType(page.body, mshtml.IHTMLElement2).createControlRange
        range.add(picture)
        range.execCommand("Copy", False, Nothing)
        PictureBox1.Image = Clipboard.GetImage()
    End Sub

    ''' <summary>
    ''' PowerPoint (company user only): a presentation with one slide for each outlet of the list, titled with it and
    ''' showing its review as the form shows it (chart, photo and grid). The chosen outlet is selected again after.
    ''' </summary>
    Private Sub PowerPointToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PowerPointToolStripMenuItem.Click
        Dim presentation = CreateObject("PowerPoint.Application").Presentations.Add(1)
        Dim chosen = Cbo_OUTL_ID.SelectedIndex
        For i = 0 To Cbo_OUTL_ID.Items.Count - 1
            Cbo_OUTL_ID.SelectedIndex = i
            Application.DoEvents()
            Dim slide = presentation.Slides.Add(Index:=i + 1, Layout:=11)
            slide.Shapes.Title.TextFrame.TextRange.Text = Cbo_OUTL_ID.Text
            Clipboard.SetImage(GetFormScreenshot(Me))
            With slide.Shapes.PasteSpecial(DataType:=1)
                .LockAspectRatio = Microsoft.Office.Core.MsoTriState.msoCTrue
                .Height = 360
                .Top = 140
                .Left = (presentation.PageSetup.SlideWidth - .Width) / 2
            End With
        Next
        Cbo_OUTL_ID.SelectedIndex = chosen
    End Sub

    ''' <summary>
    ''' Prints the review as the form shows it, fitted into the page margins.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As PrintPageEventArgs) Handles pd.PrintPage
        formImage = GetFormScreenshot(Me)
        Dim scale = Math.Min(e.MarginBounds.Width / formImage.Width, e.MarginBounds.Height / formImage.Height)
        e.Graphics.DrawImage(formImage, e.MarginBounds.X, e.MarginBounds.Y, CSng(formImage.Width * scale), CSng(formImage.Height * scale))
    End Sub

#End Region

End Class
