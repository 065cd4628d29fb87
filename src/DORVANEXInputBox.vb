''' <summary>A multi-line input dialog: returns the edited text, "" on cancel.</summary>
Public Class DORVANEXInputBox
    Inherits Form

    Private ReadOnly txtInput As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .AcceptsReturn = True}

    Private Sub New(ByVal prompt As String, ByVal defaultText As String)
        Text = prompt
        Size = New Size(600, 360)
        StartPosition = FormStartPosition.CenterParent
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 36}
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
        Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        buttons.Controls.AddRange({cancel, ok})
        Controls.Add(txtInput)
        Controls.Add(New Label With {.Text = prompt, .Dock = DockStyle.Top})
        Controls.Add(buttons)
        AcceptButton = ok
        CancelButton = cancel
        txtInput.Text = defaultText
    End Sub

    Public Shared Function DORVANEXCollectDataInput1(ByVal prompt As String, ByVal defaultText As String) As String
        Using dlg As New DORVANEXInputBox(prompt, defaultText)
            Return If(dlg.ShowDialog() = DialogResult.OK, dlg.txtInput.Text, "")
        End Using
    End Function

End Class
