Imports System.IO

Public Class frmDownloadWeb

    Private Const URL_MESSAGE As String = "Enter URL of file here"
    Private Const DIR_MESSAGE As String = "Enter directory to download to here"

    Private WithEvents _Downloader As WebFileDownloader
    Private txtURL As Object = ""
    Private txtDownloadTo As String = ""
    Dim Filename As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub downloadIT(ByVal url As String, ByVal TO1 As String)
        txtURL = url
        txtDownloadTo = TO1
        If Directory.Exists(txtDownloadTo) = False Then

            MessageBox.Show("Not a valid directory to download to, please pick a valid directory", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        Try


            Filename = txtDownloadTo.TrimEnd("\") & GetFileNameFromURL(txtURL)

            _Downloader = New WebFileDownloader


            _Downloader.DownloadFileWithProgress(txtURL, txtDownloadTo.TrimEnd("\") & GetFileNameFromURL(txtURL))

        Catch ex As Exception

            MessageBox.Show("Error: " & ex.Message)

        End Try

    End Sub


    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.DoEvents()
        Application.Run(New frmDownloadWeb)
        Application.Exit()
    End Sub

    Private Sub txtURL_GotFocus(ByVal sender As Object, _
                    ByVal e As System.EventArgs)
        If txtURL = URL_MESSAGE Then _
         txtURL = String.Empty
    End Sub

    Private Sub txtURL_LostFocus(ByVal sender As Object, _
                     ByVal e As System.EventArgs)
        If txtURL = String.Empty Then _
        txtURL = URL_MESSAGE
    End Sub

    Private Sub txtDownloadTo_GotFocus(ByVal sender As Object, _
                 ByVal e As System.EventArgs)
        If txtDownloadTo = DIR_MESSAGE Then _
        txtDownloadTo = String.Empty
    End Sub

    Private Sub txtDownloadTo_LostFocus(ByVal sender As Object, _
                     ByVal e As System.EventArgs)
        If txtDownloadTo = String.Empty Then _
        txtDownloadTo = DIR_MESSAGE
    End Sub

    Private Function GetFileNameFromURL(ByVal URL As String) As String
        'Make sure we have at least one forward slash in the URL

        If URL.IndexOf("/"c) = -1 Then Return String.Empty

        'Return the filename
        Return "\" & URL.Substring(URL.LastIndexOf("/"c) + 1)
    End Function


    Private Sub _Downloader_FileDownloadSizeObtained(ByVal iFileSize As Long) _
        Handles _Downloader.FileDownloadSizeObtained

        'Progressbar settings
        ProgBar.Value = 0
        ProgBar.Maximum = Convert.ToInt32(iFileSize)

    End Sub

    Private Sub _Downloader_FileDownloadComplete() _
        Handles _Downloader.FileDownloadComplete

        'Progressbar settings
        ProgBar.Value = ProgBar.Maximum

        Process.Start(Filename)
        Me.Close()

    End Sub

    Private Sub _Downloader_FileDownloadFailed(ByVal ex As System.Exception) _
        Handles _Downloader.FileDownloadFailed

        MessageBox.Show("An error has occured during download: " & ex.Message)

    End Sub

    Private Sub _Downloader_AmountDownloadedChanged(ByVal iNewProgress As Long) _
        Handles _Downloader.AmountDownloadedChanged

        'Progressbar settings
        ProgBar.Value = Convert.ToInt32(iNewProgress)
        lblProgress.Text = _
            WebFileDownloader.FormatFileSize(iNewProgress) & _
            " of " & WebFileDownloader.FormatFileSize(ProgBar.Maximum) & _
            " downloaded"

        Application.DoEvents()

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, _
               ByVal e As System.EventArgs) Handles MyBase.Load
        lblProgress.Text = String.Empty
        txtURL = URL_MESSAGE
        txtDownloadTo = DIR_MESSAGE
        Show()
    End Sub

    Private Sub lnkForums_LinkClicked(ByVal sender As System.Object, _
                  ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("http://www.vbforums.com")
    End Sub

End Class
