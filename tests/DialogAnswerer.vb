''' <summary>
''' Answers the message boxes and input boxes that a path shows: a timer on the test's thread finds each modal dialog,
''' keeps its text, types the given text into its text box and clicks the given button (OK when none is left).
''' </summary>
Public Class DialogAnswerer
    Implements IDisposable

    Private WithEvents _timer As New Timer With {.Interval = 150}
    Private ReadOnly _answers As Queue(Of String)
    Public ReadOnly Seen As New List(Of String)

    ''' <param name="answers">Button texts ("Yes", "No", "OK", "Cancel", "Save"), or "text:..." to type into the dialog first (its
    ''' text box, or a file dialog's name box).</param>
    Public Sub New(ParamArray answers() As String)
        _answers = New Queue(Of String)(answers)
        _timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles _timer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
            ' A print preview makes its pages when it first paints, so it paints before it is answered.
            If TypeOf f Is PrintPreviewDialog Then DirectCast(f, PrintPreviewDialog).PrintPreviewControl.Refresh()
            Dim all = Descendants(f).ToList()
            ' Mono's message box draws its text itself and keeps it in a private field.
            Dim boxText = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)
            Seen.Add(String.Join(" | ", all.OfType(Of Label).Select(Function(l) l.Text).Concat({f.Text, CStr(boxText)})))
            Dim choice = If(_answers.Count > 0, _answers.Dequeue(), "OK")
            If choice.StartsWith("text:") Then
                Dim box = If(CType(all.OfType(Of TextBox).FirstOrDefault(), Control), all.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown))
                If box IsNot Nothing Then box.Text = choice.Substring(5)
                choice = If(_answers.Count > 0 AndAlso Not _answers.Peek().StartsWith("text:"), _answers.Dequeue(), "OK")
            End If
            Dim button = all.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "").Equals(choice, StringComparison.OrdinalIgnoreCase))
            If button IsNot Nothing Then
                button.PerformClick()
            Else
                f.DialogResult = If(choice = "Cancel" OrElse choice = "No", DialogResult.Cancel, DialogResult.OK)
            End If
        Next
    End Sub

    Private Shared Iterator Function Descendants(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each d In Descendants(child)
                Yield d
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        _timer.Dispose()
    End Sub
End Class
