''' <summary>
''' Shows a street-level image for a latitude/longitude, lets the user adjust heading, position,
''' field of view and pitch, and stores the current picture as a JPEG named after an outlet id plus
''' a letter. iniID must run before the form loads, because the Load handler copies its values into
''' the text boxes and builds the first request from them. Every view change rebuilds the request
''' URL from those text boxes and passes it to LoadWebImageToPictureBox. Upload resizes the
''' displayed image and then calls nextPhoto, which proposes the next free file name.
''' </summary>
Public Class Streetview_Image
    ''' <summary>
    ''' Starting coordinates and heading are kept in fields because the controls do not exist yet
    ''' when iniID runs; the Load handler copies them into the text boxes.
    ''' </summary>
    Private _mylat As Single = 0
    Private _mylon As Single = 0
    Private myOutlID As Integer = 0
    Private _myrotation As Single
    ''' <summary>
    ''' Folder or web base that nextPhoto probes for existing photos; if it contains "HTTP", Upload
    ''' sends the file by FTP instead of saving it locally.
    ''' </summary>
    Private Photos_Loc_Dir As String = ""
    ''' <summary>
    ''' Remote target prefix for FTP uploads, read from the SETTINGS table on load.
    ''' </summary>
    Private Path As String = ""
    ''' <summary>
    ''' Angle defaults to 100 when the caller gives no heading, so the first RotateLeft or
    ''' RotateRight click shows 90 or 110.
    ''' </summary>
    Public Sub iniID(ByVal Lat As Single, ByVal Lon As Single, ByVal outl_Id As Integer, Optional ByVal Angle As Single = 100.0)
        _mylat = Lat
        _mylon = Lon
        myOutlID = outl_Id
        _myrotation = Angle
    End Sub
    Private Sub Streetview_Image_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Reads the first column of the first row; if SETTINGS has no rows, the Rows(0) access
            ' throws and falls into the Catch below.
            Path = AccessFunctions.NZ(BD.QueryView("Select PHOTOS_UPLOAD_PATH FROM SETTINGS").Rows(0).Item(0), "")
            If Path = "" Then
                MsgBox("Please set the default path")
                ' Leaving here skips the rest of Load, so the text boxes stay empty and no image
                ' or file name is loaded.
                Exit Sub
            End If
        Catch ex As Exception
            ' Unlike the empty-path case, execution continues after this message, so the form
            ' still loads with an empty Path.
            MsgBox("Please set the default path")
        End Try

        Photos_Loc_Dir = Utilities.Photos_Dir

        txtLat.Text = _mylat
        txtlon.Text = _mylon
        ' Field of view starts at 120 and pitch at -1; the view-change buttons read these text
        ' boxes back when they rebuild the URL.
        TextBox2.Text = 120
        WidthRotation.Text = _myrotation
        Pitch.Text = -1
        ' The first request uses the literal heading 151.78 and fov 120, not the heading just
        ' written to WidthRotation; later requests read WidthRotation instead.
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=120&heading=151.78&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
        nextPhoto()
    End Sub
    ''' <summary>
    ''' Probes suffixes A through N, then T, then X, in that order, and writes the first name whose
    ''' JPG is missing. For example, with 42A.JPG and 42B.JPG present, the text becomes "42C". If
    ''' every suffix exists, txtfile keeps its previous text.
    ''' </summary>
    Sub nextPhoto()
        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "A.JPG") Then
            txtfile.Text = myOutlID & "A"
        Else
            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "B.JPG") Then
                txtfile.Text = myOutlID & "B"
            Else
                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "C.JPG") Then
                    txtfile.Text = myOutlID & "C"
                Else
                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "D.JPG") Then
                        txtfile.Text = myOutlID & "D"
                    Else
                        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "E.JPG") Then
                            txtfile.Text = myOutlID & "E"
                        Else
                            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "F.JPG") Then
                                txtfile.Text = myOutlID & "F"
                            Else
                                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "G.JPG") Then
                                    txtfile.Text = myOutlID & "G"
                                Else
                                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "H.JPG") Then
                                        txtfile.Text = myOutlID & "H"
                                    Else
                                        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "I.JPG") Then
                                            txtfile.Text = myOutlID & "I"
                                        Else
                                            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "J.JPG") Then
                                                txtfile.Text = myOutlID & "J"
                                            Else
                                                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "K.JPG") Then
                                                    txtfile.Text = myOutlID & "K"
                                                Else
                                                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "L.JPG") Then
                                                        txtfile.Text = myOutlID & "L"
                                                    Else
                                                        If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "M.JPG") Then
                                                            txtfile.Text = myOutlID & "M"
                                                        Else
                                                            If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "N.JPG") Then
                                                                txtfile.Text = myOutlID & "N"
                                                            Else
                                                                If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "T.JPG") Then
                                                                    txtfile.Text = myOutlID & "T"
                                                                Else
                                                                    If Not Utilities.Web_Exist(Photos_Loc_Dir & myOutlID & "X.JPG") Then
                                                                        txtfile.Text = myOutlID & "X"
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the request from whatever the user typed into all five boxes, so edited values take
    ''' effect without changing the heading.
    ''' </summary>
    Private Sub Redraw_Click(sender As Object, e As EventArgs) Handles Redraw.Click
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=" & TextBox2.Text & "&heading=" & WidthRotation.Text & "&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
    End Sub

    Private Sub RotateLeft_Click(sender As Object, e As EventArgs) Handles RotateLeft.Click
        ' CInt rounds a fractional heading before stepping, so 151.78 becomes 152 and then 142;
        ' the text box then holds an integer.
        WidthRotation.Text = CInt(WidthRotation.Text) - 10
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=" & TextBox2.Text & "&heading=" & WidthRotation.Text & "&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
    End Sub

    Private Sub RotateRight_Click(sender As Object, e As EventArgs) Handles RotateRight.Click

        WidthRotation.Text = CInt(WidthRotation.Text) + 10
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=" & TextBox2.Text & "&heading=" & WidthRotation.Text & "&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles butImport.Click
        Upload()
    End Sub
    ''' <summary>
    ''' A file name containing a quote, a double quote or a slash is rejected before any work, and
    ''' the method exits without calling nextPhoto.
    ''' </summary>
    Sub Upload()
        If txtfile.Text.ToString.Contains("'") Or txtfile.Text.ToString.Contains(Chr(34)) Or txtfile.Text.ToString.Contains("/") Then
            MsgBox("Please change the file name to one without this characters ' " & Chr(34) & " /")
            Exit Sub
        End If

        Try
            ' An empty name is reported inside the Try, so nextPhoto still runs afterward and
            ' fills in a proposed name.
            If txtfile.Text.Length > 0 Then
                If Photos_Loc_Dir.ToString.ToUpper.Contains("HTTP") Then
                    Dim ftp As New DRANENIX.Utility.FTP.FTPclient("ftp://ftp.photos.example", "FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")

                    Dim img As Bitmap = New Bitmap(ImageControl2.Image)
                    Dim docWidth As Integer = 1024
                    Dim docHeight As Integer = 768
                    Dim w As Integer = Val(docWidth)
                    Dim h As Integer = Val(docHeight)
                    Dim ratio As Single = 0
                    ' Scales the longer side to a target: wide images go to 1024 pixels wide,
                    ' others to 768 pixels high. For example, 2048x1024 gives a ratio of 2 and a
                    ' size of 1024x512, and the square 1024x1024 request gives a ratio of 1.333
                    ' and a size of 768x768.
                    If img.Width > img.Height Then
                        ratio = img.Width / docWidth
                        w = img.Width / ratio
                        h = img.Height / ratio
                    Else
                        ratio = img.Height / docHeight
                        w = img.Width / ratio
                        h = img.Height / ratio
                    End If
                    ' The FTP branch trims 23 pixels from the bottom: the source rectangle drops
                    ' the last 23 source rows and the target is 23 rows shorter. A 768x768 result
                    ' therefore becomes 768x745.
                    Dim thumb As New Bitmap(w, h - 23)
                    Dim g As Graphics = Graphics.FromImage(thumb)

                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(img, New Rectangle(0, 0, w, h - 23),
                                New Rectangle(0, 0, img.Width, img.Height - 23), GraphicsUnit.Pixel)
                    g.Dispose()
                    ' The image goes first to a fixed temporary name in the settings folder, which
                    ' is overwritten on each upload, and is then sent by FTP.
                    thumb.Save(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", Imaging.ImageFormat.Jpeg)

                    img.Dispose()
                    thumb.Dispose()
                    ' A missing temporary file means the folder was not writable; this exit leaves
                    ' the Try directly, so nextPhoto is not called.
                    If Not IO.File.Exists(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG") Then
                        MsgBox("the temp file can't be found, please check in the settings form if the public folder is correct and have admin permiss")

                        Exit Sub
                    End If
                    ' The remote name is Path followed by the chosen name and ".JPG"; the
                    ' temporary file is deleted only after Upload returns without throwing.
                    ftp.Upload(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG", Path & txtfile.Text & ".JPG")
                    Dim file1 = New System.IO.FileInfo(My.Settings.SettingPermissFolder & "NEWIMAGE.JPG")
                    file1.Delete()
                    MsgBox("File Uploaded")


                Else
                    Dim img As Bitmap = New Bitmap(ImageControl2.Image)
                    Dim docWidth As Integer = 1024
                    Dim docHeight As Integer = 768
                    Dim w As Integer = Val(docWidth)
                    Dim h As Integer = Val(docHeight)
                    Dim ratio As Single = 0
                    If img.Width > img.Height Then
                        ratio = img.Width / docWidth
                        w = img.Width / ratio
                        h = img.Height / ratio
                    Else
                        ratio = img.Height / docHeight
                        w = img.Width / ratio
                        h = img.Height / ratio
                    End If
                    ' The local branch keeps the full height and saves straight to the settings
                    ' folder under the chosen name, with no temporary file.
                    Dim thumb As New Bitmap(w, h)
                    Dim g As Graphics = Graphics.FromImage(thumb)

                    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    g.DrawImage(img, New Rectangle(0, 0, w, h),
                                New Rectangle(0, 0, img.Width, img.Height), GraphicsUnit.Pixel)

                    g.Dispose()
                    thumb.Save(My.Settings.SettingPermissFolder & txtfile.Text & ".JPG",
                               Imaging.ImageFormat.Jpeg)

                    img.Dispose()
                    thumb.Dispose()

                    MsgBox("File Uploaded")

                End If


            Else
                MsgBox("Please select a file")

            End If
        Catch ex As Exception
            ' Any failure while copying, resizing, saving or transferring is shown as its message;
            ' nextPhoto still runs afterward.
            MsgBox(ex.Message)
        End Try
        ' Refreshing the name after a save means a successful upload makes the just-used suffix
        ' count as existing, provided the probed folder is where the file went.
        nextPhoto()


    End Sub
    Private Sub butMoveRight_Click(sender As Object, e As EventArgs) Handles butMoveRight.Click
        ' The text box string is converted to a number, 0.0001 is added, and the sum is written
        ' back as text; this button changes txtLat, while the up and down buttons change txtlon.
        txtLat.Text += 0.0001
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=" & TextBox2.Text & "&heading=" & WidthRotation.Text & "&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
    End Sub

    Private Sub butMoveLeft_Click(sender As Object, e As EventArgs) Handles butMoveLeft.Click
        txtLat.Text -= 0.0001
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=" & TextBox2.Text & "&heading=" & WidthRotation.Text & "&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
    End Sub

    Private Sub butMoveUp_Click(sender As Object, e As EventArgs) Handles butMoveUp.Click
        txtlon.Text -= 0.0001
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=" & TextBox2.Text & "&heading=" & WidthRotation.Text & "&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
    End Sub

    Private Sub butMoveDown_Click(sender As Object, e As EventArgs) Handles butMoveDown.Click
        txtlon.Text += 0.0001
        Dim url As String = My.Settings.StreetView_URL & "?size=1024x1024&location=" & txtLat.Text & "," & txtlon.Text & "&fov=" & TextBox2.Text & "&heading=" & WidthRotation.Text & "&pitch=" & Pitch.Text
        LoadWebImageToPictureBox(ImageControl2, url)
    End Sub


    ''' <summary>
    ''' Has two modes, chosen by GET_PHOTOS_WEB_WAY. In browser mode it only starts navigation and
    ''' returns True at once; the picture is set later by the DocumentCompleted handler. Otherwise
    ''' it loads the image synchronously, either from the web or from a file path, and reports
    ''' failures through error1 and a False result.
    ''' </summary>
    Public Function LoadWebImageToPictureBox(ByRef pb As ImageControl, ByVal ImageURL As String, Optional ByRef error1 As String = "") As Boolean
        If My.Settings.GET_PHOTOS_WEB_WAY = True Then
            Try

                Me.WebBrowser1.Url = New Uri(ImageURL)

                ' True here only means navigation started, not that an image was received.
                Return True


            Catch ex As Exception

                Return False
            End Try

        Else
            Try
                ' A string shorter than four characters makes Substring throw, which is caught
                ' below, so it returns False with the exception message in error1.
                If ImageURL.Substring(0, 4).ToUpper = "HTTP" Then
                    Dim strUriString As String = Trim(ImageURL)
                    Dim WC As New System.Net.WebClient()
                    ' The whole response is downloaded into memory before it is decoded.
                    Dim MS As New IO.MemoryStream(WC.DownloadData(strUriString))
                    pb.Image = Image.FromStream(MS)
                    Return True
                Else
                    ' Any string that does not start with "HTTP" in any letter case is treated as
                    ' a local file path.
                    Using fs As New System.IO.FileStream(ImageURL, IO.FileMode.Open, IO.FileAccess.Read)
                        pb.Image = Image.FromStream(fs)
                    End Using
                    Return True

                End If

            Catch ex As Exception
                error1 = ex.Message
                Return False
            End Try
        End If


    End Function
    ''' <summary>
    ''' Completes the browser-mode load: it finds the first image element in the page, copies it
    ''' through the clipboard and puts the clipboard image into ImageControl2. This replaces the
    ''' user's clipboard contents.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim myDoc As mshtml.IHTMLDocument2 = WebBrowser1.Document.DomDocument
        ' Any "404" text in the page body counts as not found and clears the picture instead of
        ' copying.
        If myDoc.body.innerHTML.Contains("404") Then
            ImageControl2.Image = Nothing
        Else
            If Not myDoc Is Nothing Then
                For Each myObj As mshtml.IHTMLElement In myDoc.all
                    ' Matches elements by the runtime type name of the COM wrapper, so only image
                    ' elements are taken; Exit For stops after the first one.
                    If myObj.GetType.ToString = "mshtml.HTMLImgClass" Then
                        Dim myBodyElement As mshtml.IHTMLElement2 = myDoc.body
                        Dim ControlRange As mshtml.IHTMLControlRange = myBodyElement.createControlRange
                        ControlRange.add(myObj)
                        ' The control range selects the image element so the browser's Copy
                        ' command places that image on the clipboard.
                        ControlRange.execCommand("Copy", False, Nothing)
                        ImageControl2.Image = Clipboard.GetImage()
                        Exit For
                    End If
                Next
            End If

        End If
    End Sub
End Class
